' Produces the printed or RTF report for a joint of welded tube bars: one chord, shown as Bar0,
' and `.nbdiag` diagonals held in `Att11`. `BL11_Ed` is the entry point. Each section is printed
' only when its flag in `AttOptED(11)` is set. It runs `BL11_calcul` between the input sections
' and the result sections, so the later sections read freshly computed values.
' `BL11_Ed_DetailsRuine` and `BL11_PrintValRuine` share the module field `colWARNING`, which the
' first sets when it builds each table and the second reads when it fills a row.
' `DetermTypeAssemblage` classifies the joint from the diagonal angles and stores the folded
' angles that the report prints.
Imports IxveLin.CMN_PTQ_ATT

Partial Module BL11_Module_AttTUBE_Soudés

    ''' <summary>
    ''' Filled by `ini_OA` from entry 11 of `OptAffAtt`, the same index `BL11_Ed` uses for
    ''' `AttOptED`.
    ''' </summary>
    Dim OA As t_OptAffAtt  'br Options d'impression et d'edition de la barre en cours 
    ''' <summary>
    ''' Index of the optional warning column in the RTF failure table; a value of 0 or less means no
    ''' "!!!!!" marker is written.
    ''' </summary>
    Dim colWARNING As Short

#Region "Edition"

    ''' <summary>
    ''' When `uRTF` is set, each section is built as an RTF table in `rtf`; otherwise lines go to
    ''' the `Nued` channel through message texts looked up by number. Both paths print the same data
    ''' in the same order.
    ''' </summary>
    Public Sub BL11_Ed(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)

        'br Edition des donnees et resultats de l'assemblage par soudure de traverses en tube
        Dim i As Short
        Dim j As Integer
        Dim n As Integer
        Dim m As Short
        ' Flags the materials used by the chord and diagonals, indexed by material number, so
        ' `ImprMatSel` lists each material once; material numbers must stay within 0 to 100.
        Dim wMAT(100) As Boolean
        Dim txt As String
        Dim texte As String
        Dim wCol1 As Single

        Const RET As Boolean = True
        Const NO_RET As Boolean = False
        Const sREP As Boolean = False

        ' 11 is this joint type's index into `AttOptED`; it is set again before the result
        ' sections.
        j = 11
        If AttOptED(j).lieu Then Call BOLERO1.BL_EdDon_Lieu(rtf)

        With Att11

            'br ............. Edition ...............
            If AttOptED(j).BarSec Then
                'Barres et sections
                'br ''''''''''''''''
                txt = "Bar0"
                ' The RTF table is opened with 4 columns and gets one row for the chord, then one
                ' row per diagonal in the loop below.
                If uRTF Then
                    'br mode RTF
                    Call rtfSTL(rtf)
                    Call Calcul_Attaches_Planchers.RTFtab_TabSec_ini(rtf, "", 4, False)
                    Call Calcul_Attaches_Planchers.RTFtab_TabSec_lin(rtf, txt, .P_SEC, .P_numat, False, 1)
                Else
                    Call BOLERO1.ImprSec(txt, .P_SEC, RET, sREP, .P_numat, NO_RET)
                End If
                wMAT(.P_numat) = True
                For i = 1 To .nbdiag
                    n = i
                    txt = "Bar" & i
                    If uRTF Then
                        Call Calcul_Attaches_Planchers.RTFtab_TabSec_lin(rtf, txt, .diag(n).SEC, .diag(n).numat, NO_RET, 1)
                    Else
                        Call BOLERO1.ImprSec(txt, .diag(n).SEC, NO_RET, sREP, .diag(n).numat, NO_RET)
                    End If
                    wMAT(.diag(n).numat) = True
                Next i
                Call RTFtab_end(rtf)

                'br affichage des angles
                Call rtfSTL(rtf)
                ' In the angle table, column 1 holds the row label and columns 2 to `nbdiag`+1
                ' hold one diagonal each, so diagonal i goes in column 1+i. With 2 diagonals the
                ' table has 3 columns.
                If uRTF Then
                    Call RTFtab_Raz()
                    m = 1
                    Call RTFtab_inicol(m, "", 8, "", "", 1, "G", 5)
                    For i = 1 To .nbdiag
                        m = 1 + i
                        Call RTFtab_inicol_ROT(m, "Bar" & i, 0)
                    Next i
                    Call RTFtab_Start(rtf, "", True, True, (Ed_Unit <> 0), 0)
                    RTFtab_text(1) = "Angles par rapport à Bar0"
                    For i = 1 To .nbdiag
                        n = i
                        m = 1 + i
                        ' Both RTF rows pass radians, the same unit `DetermTypeAssemblage` gives
                        ' `AngleMembLimite`. The text branch below prints the stored angle
                        ' directly and converts the calculation angle with `R2D`.
                        Call RTFtab_val(m, D2R(.diag(n).angle), 0, False, e_ZeroMode.formated)
                    Next i
                    Call RTFtab_WriteLine(rtf, NO_RET, NO_RET, False, 0)   'br ligne d'en tête

                    'br Edition des angles de calcul
                    RTFtab_text(1) = "Angles de calcul"
                    For i = 1 To .nbdiag
                        m = 1 + i
                        Call RTFtab_val(m, .diag(i).AngleMembLimite, 0, False, e_ZeroMode.formated)
                    Next i
                    Call RTFtab_WriteLine(rtf, NO_RET, NO_RET, False, 0)   'br ligne d'en tête

                    Call RTFtab_end(rtf)
                Else
                    Call Print(Nued, imag(380, False, False))
                    texte = imag(381, False, False)
                    For i = 1 To .nbdiag
                        n = i
                        ' `v` is the shared placeholder array that `usin` substitutes into the
                        ' message text, here the diagonal number and its angle.
                        v(1) = i : v(2) = .diag(n).angle
                        Call Print(Nued, usin(texte))
                    Next i
                    Call rtfSTL(rtf)

                    'br Edition des angles de calcul
                    Call Print(Nued, imag(411, False, False))
                    texte = imag(425, False, False)
                    For i = 1 To .nbdiag
                        v(1) = R2D(.diag(i).AngleMembLimite)
                        Call Print(Nued, usin(texte))
                    Next i

                    Call PrintLine(Nued, "")
                End If

                ' Eccentricity is shown only for a two-diagonal joint with a nonzero initial
                ' value.
                If .nbdiag = 2 And .exc_ini <> 0 Then
                    If uRTF Then
                        Call rtfSTL(rtf)
                        Call rtfPRINT(rtf, "Excentricité =" & Format_DIM(.exc_ini), True, False, False)
                    Else
                        Call PusinV(475, .exc_ini)
                    End If
                End If

                'br Matériau
                If AttOptED(j).BarSecMat Then
                    Call ImprMatSel(wMAT, rtf)
                End If
            End If

            If AttOptED(j).CHAgen Then Call BL_Ed_CHAgen(e_JType.TubeSoudure, rtf)
            If AttOptED(j).CHAeff1 Or AttOptED(j).CHAeff2 Then Call BL_Ed_CHAeff_treillis(e_JType.TubeSoudure, rtf, RET, .nbdiag)
            If AttOptED(j).CmbPerso Then Call editRDMcmb(rtf, 0)
            ' The result sections below read values this call computes, so it must stay after the
            ' input sections and before them.
            Call BL11_calcul()

            j = 11
            If AttOptED(j).CmbAuto Then Call ATT_EdCmbAuto(rtf)

            If AttOptED(j).EffMax Then
                Call BL_Ed_EFFmax_treillis(.MaxNb, .MaxNfo, 2, .MaxEf0, .nbdiag, .MaxEff, e_JType.TubeSoudure, rtf)
            End If

            If AttOptED(j).Pieces Then Call BL11_Ed_Recap(rtf)

            If AttOptED(j).PiecesRES2 Then
                'br Impression des tubes et soudures
                '''''''''''''''''''''''''
                Call rtfSTL(rtf)
                ' Overlap details apply only to two-diagonal K or N joints. A negative
                ' `LongRecouvrement` marks an overlap, printed as its positive length with its
                ' height; otherwise the gap is printed as stored.
                If .nbdiag = 2 AndAlso (.TypeAssemblage = t_type_assemblage.K Or .TypeAssemblage = t_type_assemblage.N) Then
                    If .LongRecouvrement < 0 Then
                        Call rtfPusinDIM(rtf, 367, -.LongRecouvrement, .HautRecouvrement)
                        ' The relative overlap is held as a fraction and printed as a percentage,
                        ' so 0.35 shows as 35.
                        Call rtfPusinV(rtf, 228, .RecouvrRelatif * 100)
                        ' Mean width of the two bars divided by `b0`; widths 100 and 80 with `b0`
                        ' = 200 give 180 / 2 / 200 = 0.45.
                        wCol1 = (.barre(2).LARGEUR + .barre(1).LARGEUR) / 2 / b0
                        Call rtfPusinV(rtf, 227, wCol1) 'largeur de recouvrement
                        If .L2 > 0 Then Call rtfPusinS(rtf, 161, Format_DIM(.L2))
                        For i = 1 To .nbdiag
                            v(1) = i
                            n = i
                            ' `s(2)` is filled on every pass, but the line is written only for a
                            ' diagonal whose length is positive.
                            s(2) = Format_DIM(.diag(n).ResRuineBarre.l1)
                            If .diag(n).ResRuineBarre.l1 > 0 Then Call rtfPusin(rtf, 160, RET)
                        Next i
                    Else
                        Call rtfPusinDIM(rtf, 368, .LongRecouvrement)
                    End If
                End If
                Call BL11_Ed_DetailsRuine(rtf)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Prints one block per failure mode, numbered 0 to 16, listing the chord and each diagonal
    ''' with computed value, allowed value, combination number and ratio.
    ''' </summary>
    Private Sub BL11_Ed_DetailsRuine(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)

        'br détail des calculs - mise en page de l'impression du detail des calculs des pieces par tubes et soudures
        Dim RunBar As Boolean
        Dim nomMode As String
        Dim b As Short
        Dim i As Short
        Dim j As Short
        Dim nubar As String
        Dim tx As Single
        Dim maxi As Single
        Dim maxr As Single
        Dim texte As String
        Dim CmbSurcharge As Boolean

        Const RET As Boolean = True
        Const NO_RET As Boolean = False

        nomMode = imag(353)

        'br Mode d'analyse
        j = CShort(IIf(Att11.SBAR_NoVerif, 1, 0))
        ' Sets `CmbSurcharge` if any bar has a maximum ratio above 1, which adds a warning column
        ' to every table.
        For i = j To 16
            RunBar = False
            If Att11.ResRuineMemb.txMAX > 1 Then CmbSurcharge = True
            With Att11
                For b = 1 To .nbdiag
                    If .diag(b).ResRuineBarre.txMAX > 1 Then CmbSurcharge = True
                Next b
            End With
        Next i

        For i = j To 16
            RunBar = False
            ' A mode is printed only if the chord or at least one diagonal has a failure type for
            ' it.
            If Att11.ResRuineMemb.fRuine(i) <> t_fRuine.fr_nul Then RunBar = True
            For b = 1 To Att11.nbdiag
                If Att11.diag(b).ResRuineBarre.fRuine(i) <> t_fRuine.fr_nul Then RunBar = True
            Next b

            If RunBar Then
                Call rtfSTL(rtf)
                texte = ""
                ' Title building example: mode 3 with no article number in text mode gives spaces
                ' as wide as `nomMode`, then "Mode 3", a space and the mode title. The padding
                ' keeps text lines aligned, and under RTF a "\par" puts the title on its own line.
                If Att11.NuArticle(i) > 0 Then
                    texte = usinS(nomMode, Att11.NuArticle(i))
                ElseIf uRTF = False Then
                    'br mettre décallage sous RTF, réglable par décompte de blanc
                    texte = Space(Len(nomMode))
                End If
                If i > 0 Then texte &= "Mode " & i
                If uRTF And texte > "" Then texte &= "\par"
                texte = RTrim(If(texte > "", texte & " ", "") & imag(nuTitreModeRuine(i)))
                If uRTF Then   'br RTF
                    Call RTFtab_Raz()
                    Call RTFtab_inicol(1, "éléments", 2.5, "", "", 1, "G", 5)
                    Call RTFtab_inicol(2, " ", 1, "", "", 1, "C", 5)
                    Call RTFtab_inicol(3, "maximum", 2.5, "", "", 1, "D")
                    Call RTFtab_inicol(4, "numax", 2, "", "", 1, "C")
                    Call RTFtab_inicol(5, "admissible", 2.5, "", "", 1, "D")
                    Call RTFtab_inicol_tx(6, "taux", 1.3, 5)
                    ' `colWARNING` is reset before each table, and the column call receives it.
                    ' `BL11_PrintValRuine` fills the warning cell only when it ends above 0.
                    colWARNING = 0 : If CmbSurcharge Then Call RTFtab_inicol(colWARNING, "", 2, "", "", 1, "G")
                    Call RTFtab_Start(rtf, texte, NO_RET, RET, NO_RET, 0)
                Else
                    Call PrintLine(Nued, texte)
                End If
                nubar = "Bar0"
                ' The chord row is always requested; `BL11_PrintValRuine` itself drops it when
                ' there is no failure type or the ratio is 0.
                Call BL11_PrintValRuine(Att11.ResRuineMemb, i, rtf, nubar)
                For b = 1 To Att11.nbdiag
                    nubar = "Bar" & b
                    With Att11.diag(b).ResRuineBarre
                        tx = .txRuine(i) : maxi = .ValRuine(i) : maxr = .ValMaxRuine(i)
                        ' A stored ratio of -1 means the ratio must be derived as the absolute
                        ' value over the allowed value; for example, -30 and 40 give 0.75.
                        ' Diagonals whose ratio is 0 are left out.
                        If tx = -1 And maxr > 0 Then tx = Math.Abs(maxi) / maxr
                        If Att11.diag(b).ResRuineBarre.fRuine(i) <> t_fRuine.fr_nul And tx <> 0 Then
                            Call BL11_PrintValRuine(Att11.diag(b).ResRuineBarre, i, rtf, nubar)
                        End If
                    End With
                Next b
            End If
            If uRTF Then Call RTFtab_end(rtf)
        Next i

    End Sub


    ''' <summary>
    ''' Writes one row of the failure table for the bar results `pRRuine` in mode `nuruine`. The
    ''' layout depends on the failure type: a normal force, shear, moment or section quantity, each
    ''' with its own formatter, or a unitless value.
    ''' </summary>
    Private Sub BL11_PrintValRuine(ByRef pRRuine As t_res_ruine, ByRef nuruine As Short, ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef wNOMBAR As String)

        'br Calcul des items de mise en page du détail des calculs des pièces par tubes et cornières de MISES
        Dim tx As Single
        Dim fc As Single
        Dim fr As Single
        Dim fMaximumRuine As t_fRuine
        Dim casruine As Short
        Dim texte As String
        Dim mul As Single

        Const RET As Boolean = True
        Const NO_RET As Boolean = False

        tx = pRRuine.txRuine(nuruine)
        fc = pRRuine.ValRuine(nuruine)
        fr = pRRuine.ValMaxRuine(nuruine)
        casruine = pRRuine.CasRuine(nuruine)
        fMaximumRuine = pRRuine.fRuine(nuruine)
        ' Both early exits return before any table cell is set, so no row is written.
        If fMaximumRuine = t_fRuine.fr_nul Then Exit Sub

        If tx = -1 And fr > 0 Then tx = Math.Abs(fc) / fr
        If tx = 0 Then Exit Sub

        texte = IIf(tx > 1, "!!!!!", "")
        ' In text mode, force, moment and section values are multiplied by 1000 before printing;
        ' unitless values are printed unscaled.
        mul = 1000

        If uRTF Then
            'br Demande 617
            Call RTFtab_init_Text()
            RTFtab_text(1) = wNOMBAR
            ' Column 4 receives the load combination number and column 6 the ratio, whatever the
            ' failure type.
            Call RTFtab_val(4, casruine, 0, False, e_ZeroMode.formated)
            Call RTFtab_val(6, tx, 0, False, e_ZeroMode.formated)
            If colWARNING > 0 Then RTFtab_text(colWARNING) = texte
        End If

        Select Case fMaximumRuine
            Case t_fRuine.fr_nul
                If uRTF = False Then Call stl()
            Case t_fRuine.fr_NoUNIT
                If uRTF Then
                    RTFtab_text(3) = fc
                    RTFtab_text(5) = fr
                Else
                    v(1) = fc : v(2) = fr : v(3) = tx
                    s(4) = texte
                    Call rtfPusin(rtf, 347, RET)
                End If
            Case t_fRuine.fr_n
                If uRTF Then
                    RTFtab_text(2) = "N"
                    RTFtab_text(3) = Format_EFP(fc)
                    RTFtab_text(5) = Format_EFP(fr)
                Else
                    v(1) = fc * mul : v(2) = fr * mul : v(3) = tx
                    s(4) = texte
                    Call rtfPusin(rtf, 348, RET)
                End If
            Case t_fRuine.fr_v
                If uRTF Then
                    RTFtab_text(2) = "V"
                    RTFtab_text(3) = Format_EFP(fc)
                    RTFtab_text(5) = Format_EFP(fr)
                Else
                    v(1) = fc * mul : v(2) = fr * mul : v(3) = tx
                    s(4) = texte
                    Call rtfPusin(rtf, 349, RET)
                End If
            ' In RTF mode only the name, combination and ratio columns set above are filled for
            ' this type.
            Case t_fRuine.fr_AssBug
                If uRTF Then   'br RTF
                Else
                    s(1) = texte
                    Call rtfPusin(rtf, 350, RET)
                End If
            Case t_fRuine.fr_M
                If uRTF Then
                    RTFtab_text(2) = "M"
                    RTFtab_text(3) = Format_MOM(fc)
                    RTFtab_text(5) = Format_MOM(fr)
                Else
                    v(1) = fc * mul : v(2) = fr * mul : v(3) = tx
                    s(4) = texte
                    Call rtfPusin(rtf, 351, RET)
                End If
            Case t_fRuine.fr_S
                If uRTF Then
                    RTFtab_text(2) = "S"
                    RTFtab_text(3) = Format_SEC(fc)
                    RTFtab_text(5) = Format_SEC(fr)
                Else
                    v(1) = fc * mul : v(2) = fr * mul : v(3) = tx
                    s(4) = texte
                    Call rtfPusin(rtf, 352, RET)
                End If
        End Select

        ' The row is written once, after the cells set by the matching case.
        If uRTF Then Call RTFtab_WriteLine(rtf, NO_RET, NO_RET, False, 0)

    End Sub

#End Region

    ''' <summary>
    ''' Classifies the joint as T, Y, N, K or X from the diagonal angles, converted with `D2R` and
    ''' compared against pi values. The result is left as unknown when no rule matches.
    ''' </summary>
    Private Sub DetermTypeAssemblage()

        'br Determination du type d'assemblage
        Dim aINT1 As Single
        Dim aINT2 As Single

        With Att11
            .TypeAssemblage = t_type_assemblage.inconnu
            aINT1 = D2R(.diag(1).angle)
            aINT2 = D2R(.diag(2).angle)

            ' A first angle below 0.001 rad exits early: the type stays unknown and the stored
            ' angles are not updated.
            If Math.Abs(aINT1) < 0.001 Then Exit Sub

            Select Case .nbdiag
                Case 1
                    ' Angles above pi are brought into the range -pi to pi; 270° becomes -90°,
                    ' then 90°, which gives T.
                    If aINT1 > 3.14159265358979 Then aINT1 = -6.28318530717958 + aINT1
                    If aINT1 < 0 Then aINT1 = -aINT1
                    ' Only a perpendicular diagonal, within 1e-5 rad, gives T; any other angle
                    ' gives Y.
                    If Math.Abs(Math.Abs(aINT1) - 1.570796326794895) < 0.00001 Then .TypeAssemblage = t_type_assemblage.T Else .TypeAssemblage = t_type_assemblage.Y
                Case 2
                    'br Recouvrement si aINT1 ou aINT2 = PI/2
                    If Math.Abs(aINT2) < 0.001 Then Exit Sub
                    If aINT1 > 3.14159265358979 Then aINT1 = -6.28318530717958 + aINT1
                    If aINT2 > 3.14159265358979 Then aINT2 = -6.28318530717958 + aINT2
                    'br Si deux angles negatifs : retournement des 2 barres
                    If aINT1 < 0 And aINT2 < 0 Then aINT1 = -aINT1 : aINT2 = -aINT2
                    ' Same-sign angles are folded to their acute value (120° gives 60°). It is N
                    ' if one angle is pi/2 within 1e-5, otherwise K.
                    If Math.Sign(aINT1) = Math.Sign(aINT2) Then
                        If aINT1 > 1.570796326794895 Then aINT1 = 3.14159265358979 - aINT1
                        If aINT2 > 1.570796326794895 Then aINT2 = 3.14159265358979 - aINT2
                        If Math.Abs(aINT1 - 1.570796326794895) < 0.00001 Or Math.Abs(aINT2 - 1.570796326794895) < 0.00001 Then
                            .TypeAssemblage = t_type_assemblage.N
                        Else
                            .TypeAssemblage = t_type_assemblage.K
                        End If
                    Else
                        ' Opposite-sign angles form an X only when they differ by pi, as with 60°
                        ' and -120°. Any other pair leaves the type unknown.
                        If aINT1 > 0 Then
                            If (Math.Abs(aINT2 + 3.14159265358979 - aINT1) < 0.00001) Then .TypeAssemblage = t_type_assemblage.X
                        Else
                            If (Math.Abs(aINT1 + 3.14159265358979 - aINT2) < 0.00001) Then .TypeAssemblage = t_type_assemblage.X
                        End If
                    End If
            End Select
            ' The normalized or folded angles are stored for both bars even for one diagonal,
            ' where the second angle is only converted. `BL11_Ed` prints these values as the
            ' calculation angles.
            .barre(1).AngleMembrure = aINT1 : .diag(1).AngleMembLimite = aINT1
            .barre(2).AngleMembrure = aINT2 : .diag(2).AngleMembLimite = aINT2
        End With

    End Sub

    ''' <summary>
    ''' Sets up the welded-tube print options through `BL_ini_OA`, then copies entry 11 into `OA`.
    ''' </summary>
    Private Sub ini_OA()
        'br Options d'impression et d'edition de la barre en cours
        Call BOLERO1.BL_ini_OA(e_JType.TubeSoudure)
        OA = CMN_PTQ_ATT.OptAffAtt(11)
    End Sub

End Module
