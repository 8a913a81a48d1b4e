' Writes the results report for the attachment, either as RTF tables through the
' GrRtfDocumentEngine (when uRTF is set) or as plain formatted lines to the Nued output. BL07_Ed
' is the entry point: it checks the AttOptED(7) options and the ED07_ flags, then calls each
' section writer in a fixed order. BL07_Ed_TabPA and BL07_ed_ResRecap read the shared a07_
' records. Every RTF table follows the same sequence: RTFtab_Raz, column setup, RTFtab_Start, one
' RTFtab_WriteLine per row, then RTFtab_end.
Option Strict Off
Option Explicit On

Imports RTFENGINECOMLib

Partial Module BL07_Module_EncPouPou

    ''' <summary>
    ''' Lists the a07_PA entries 1 to a07_PA_n that pass BL07_graph_test_affPA with the A07_edPA
    ''' options. The title and table header are written on the first passing entry, so nothing at
    ''' all is printed when no entry passes.
    ''' </summary>
    Private Sub BL07_Ed_TabPA(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        Dim i As Short

        Dim NomPA, NomPos, NomPosH, titre As String
        Dim editpos As Boolean
        Dim edpvD, edpvM, edpvG As Boolean
        Dim k_ndx As Integer
        ' The row code writes a column only when its index variable is non-zero, and all of these
        ' start at zero.
        Dim ColNum, ColNomPA, ColPos, ColTxt, ColPoutreX, ColX, colxD, colxG, colY As Short
        Dim Form_T, Form_S As String
        Form_T = ""
        NomPA = ""
        NomPos = ""
        NomPosH = ""
        Form_S = ""
        Dim xd, xg As Single
        ' In the pivot columns, xd (the lower pivot X of the right beam) and xg (its upper pivot
        ' X) are the reference points. For example, PIVinf.X = 0.1, PIVsup.X = 0.5 and an entry X
        ' = 0.3 give 0.2 in "Pivot-" and 0.2 in "Pivot+".
        xd = a07_BAR.PouD.PIVinf.X
        xg = a07_BAR.PouD.PIVsup.X

        titre = "Liste des points d'accrochage"
        Form_T = ""
        editpos = False
        For i = 1 To a07_PA_n
            If BL07_graph_test_affPA(i, A07_edPA, 0) Then
                k_ndx = i
                If Not editpos Then
                    editpos = True
                    If uRTF Then
                        rtfPtitre(rtf, titre, "", False, False, False, False, False, False)
                        RTFtab_Raz()
                        If A07_edPA.nu Then
                            RTFtab_inicol_num(ColNum, "Num", 1.2, "C")
                        End If
                        RTFtab_inicol(ColNomPA, "Type", 5, "", "", 1, "G", 5)
                        RTFtab_inicol(ColPos, "plan\par poutre", 2, "", "", 1, "G", 5)
                        If A07_edPA.xl Then RTFtab_inicol_DIM(ColPoutreX, "X\par local", 2)
                        If A07_edPA.xg Then RTFtab_inicol_DIM(ColX, "X\par global", 2)
                        If A07_edPA.yg Then RTFtab_inicol_DIM(colY, "Y\par global", 2)
                        If ED07_PA_colXpivINF Then RTFtab_inicol_DIM(colxG, "X\par Pivot-", 2)
                        If ED07_PA_colXpivSUP Then RTFtab_inicol_DIM(colxD, "X\par Pivot+", 2)
                        RTFtab_Start(rtf, "", True, True, CBool(Ed_Unit), 0)
                    Else
                        ptitre(titre, False, True)
                        PrintLine(Nued, "Num;  XL;Type")
                        ' The plain-text format has three semicolon-separated fields, matching
                        ' v(1), v(2) and s(3) filled in the else branch.
                        Form_T = "###;###0;&"
                    End If
                End If
                '--------------------
                NomPos = Lib_PosV(a07_PA(k_ndx).PosV)
                NomPA = BL07_LibPA_type(a07_PA(k_ndx).typ)
                ' Names are built by type: a bolt gets its ndx and its group number, an "aile"
                ' entry gets its num and the vertical position, and plate and beam entries get
                ' only the vertical position.
                Select Case a07_PA(k_ndx).typ
                    Case e07_PA_typ.PA_Platine
                        NomPA = NomPA & " " & NomPos
                    Case e07_PA_typ.PA_Boulon
                        NomPA = NomPA & " " & a07_PA(k_ndx).ndx & " groupe " & a07_PA(k_ndx).num
                    Case e07_PA_typ.PA_Poutre
                        NomPA = NomPA & " " & NomPos
                    Case e07_PA_typ.PA_Epure
                        NomPA = NomPA & " "
                    Case e07_PA_typ.PA_aile
                        NomPA = NomPA & " " & a07_PA(k_ndx).num & " " & NomPos
                End Select
                ' The edpv flags are local, so they reset on each call. The first entry on a side
                ' shows the full word and later ones show a single letter: two right entries print
                ' "Droite" then "D". Bolt entries set the flag too, even though their label is
                ' blanked just below.
                Select Case a07_PA(k_ndx).PosH
                    Case e_PosH.right
                        NomPosH = IIf(edpvD, "D", "Droite")
                        edpvD = True
                    Case e_PosH.middle
                        NomPosH = IIf(edpvM, "M", "Milieu")
                        edpvM = True
                    Case e_PosH.left
                        NomPosH = IIf(edpvG, "G", "Gauche")
                        edpvG = True
                End Select
                If a07_PA(k_ndx).typ = e07_PA_typ.PA_Boulon Then
                    NomPosH = ""
                End If

                If uRTF Then
                    RTFtab_init_Text()
                    If ColNum Then RTFtab_val(ColNum, i, 0, False, e_ZeroMode.formated)
                    RTFtab_text(ColNomPA) = NomPA
                    RTFtab_text(ColPos) = NomPosH
                    ' Alignment style codes per side are middle 3, left 1 and right 2.
                    Select Case a07_PA(k_ndx).PosH
                        Case e_PosH.middle
                            RTFtab_AlignStyle(ColPos) = 3
                        Case e_PosH.left
                            RTFtab_AlignStyle(ColPos) = 1
                        Case e_PosH.right
                            RTFtab_AlignStyle(ColPos) = 2
                    End Select
                    If ColTxt Then
                        RTFtab_text(ColTxt) = Form_S
                    End If
                    If ColPoutreX Then
                        RTFtab_val(ColPoutreX, a07_PA(k_ndx).X, 0, False, e_ZeroMode.formated)
                    End If
                    If ColX Then
                        RTFtab_val(ColX, a07_PA(k_ndx).p.x, 0, False, e_ZeroMode.formated)
                    End If
                    If colY Then
                        RTFtab_val(colY, a07_PA(k_ndx).p.y, 0, False, e_ZeroMode.formated)
                    End If
                    If colxG Then
                        RTFtab_val(colxG, a07_PA(k_ndx).X - xd, 0, False, e_ZeroMode.formated)
                    End If
                    If colxD Then
                        RTFtab_val(colxD, xg - a07_PA(k_ndx).X, 0, False, e_ZeroMode.formated)
                    End If
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)
                Else
                    v(1) = i
                    ' X is multiplied by 1000 only in plain mode; in RTF mode RTFtab_val receives
                    ' the raw value.
                    v(2) = a07_PA(k_ndx).X * 1000
                    s(3) = NomPA
                    Pusin(Form_T, True)
                End If
            End If
        Next i
        ' The table is closed only if the header was opened, which matches the single opening
        ' inside the loop.
        If editpos And uRTF Then
            RTFtab_end(rtf, False)
        End If
    End Sub

    ''' <summary>
    ''' Sections are emitted in the order written here, and each one depends only on its own option
    ''' flag. The rtf engine is passed through unchanged to every writer.
    ''' </summary>
    Public Sub BL07_Ed(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        Dim Titre As String

        With AttOptED(7)

            '=== Ed resultats generaux
            If .Gen Then BL07_ed_gen(rtf)

            If .BarSec Then
                ' With Sym_Pla set, only the right beam is reported. The same rule applies below
                ' to pivots and weldability.
                If Not a07_VAL.Sym_Pla Then
                    BL07_Ed_TabSec("Poutre de gauche", a07_BAR.PouG, a07_VAL.PLaG, rtf)
                End If
                BL07_Ed_TabSec("Poutre de droite", a07_BAR.PouD, a07_VAL.PLaD, rtf)
            End If

            If ED07_DistMinMax Then BL07_ed_DistMinMax(rtf)

            If .CHAeff1 Or .CHAeff2 Then Ed_EffDon(rtf, .CHAeff1, .CHAeff2)

            If .CmbPerso Then editRDMcmb(rtf, 0)
            If .CmbAuto Then ATT_EdCmbAuto(rtf)
            If .EffMax Then BL07_Ed_EffMax(rtf)
            If ED07_tabbou1 Then BL07_Ed_TabBou(rtf, 1)
            If ED07_tabbou2 Then BL07_Ed_TabBou(rtf, 2)
            If ED07_tabbou3 Then BL07_Ed_TabBou(rtf, 3)

            If ED07_tabPA Then BL07_Ed_TabPA(rtf)

            If ED07_WLD Then BL07_Ed_Welds(rtf)

            If ED07_SecPlaD Then
                Titre = msgout(84, "", "", "")
                BL07_Ed_SecPla(a07_BAR.PouD, rtf, Titre)
            End If

            If ED07_SecPlag Then
                Titre = msgout(85, "", "", "")
                BL07_Ed_SecPla(a07_BAR.PouG, rtf, Titre)
            End If
            '----- Ed pivots 
            If ED07_Pivots Then
                ' Err_Piv is reset before each beam, so an error flag from the right beam's pivots
                ' does not carry into the left beam. The same variable is shared by the upper and
                ' lower pivot calls of one beam. The second argument is 1 for the right beam and
                ' -1 for the left, and the fourth is 1 for the upper pivot and -1 for the lower.
                Dim Err_Piv As Boolean
                Err_Piv = False
                BL07_Ed_Pivot(a07_BAR.PouD, 1, a07_BAR.PouD.PIVsup, 1, "#84#", Err_Piv, rtf)
                BL07_Ed_Pivot(a07_BAR.PouD, 1, a07_BAR.PouD.PIVinf, -1, "#84#", Err_Piv, rtf)
                If Not a07_VAL.Sym_Pla Then
                    Err_Piv = False
                    BL07_Ed_Pivot(a07_BAR.PouG, -1, a07_BAR.PouG.PIVsup, 1, "#85#", Err_Piv, rtf)
                    BL07_Ed_Pivot(a07_BAR.PouG, -1, a07_BAR.PouG.PIVinf, -1, "#85#", Err_Piv, rtf)
                End If
            End If

            '=== Ed erreurs et messages
            If .lsterr And (a07_VAL.nberr > 0) Then
                ' The error list is printed only when the option is on and nberr is positive.
                Ed_LstErr(a07_VAL.nberr, a07_VAL.lsterr, rtf, False)
            End If

            '=== Ed resultats generaux des pieds
            If ED07_ResRecap Then BL07_ed_ResRecap(rtf)

            '=== Ed verif soudabilite 
            If a07_VAL.Verif_PLA_soudable Then
                ' Weldability uses the right plate's minimum thicknesses, and the left plate's too
                ' when the plates differ.
                mdl_pieds.Ed_VerifSoudabilité(a07_VAL.PLaD.tw_min, a07_VAL.PLaD.tp_t1min, a07_VAL.PLaD.tp_t2min, rtf)
                If Not a07_VAL.Sym_Pla Then mdl_pieds.Ed_VerifSoudabilité(a07_VAL.PLaG.tw_min, a07_VAL.PLaG.tp_t1min, a07_VAL.PLaG.tp_t2min, rtf)
            End If

            '=== Ed verif BOULON
            If ED07_vbou Then
                VBOU_editRTF(rtf, a07_VAL.vbou, False, True)
                Dim Kclasse As String = ""
                ' The class factor is shown only when it differs from 1. For example, 0.8 makes
                ' the formula read "0.8*" before the μf term.
                If a07_VAL.vbou.coefClasseAtt <> 1 Then
                    Kclasse = CStr(a07_VAL.vbou.coefClasseAtt) & "*"
                End If
                Dim Mess1 As String = "=\symbol Si [" & Kclasse & "\symbol m\sub f \nosupersub *(Pv-Ni*Mc/Mr)]"

                ' The friction shear block appears only when kPVs is positive. Its three rows are
                ' the maximum ratio with its index, the applied shear with its formula text, and
                ' the resisting shear.
                If a07_VAL.vbou.kPVs > 0 Then
                    RTFTab_LineStart(rtf, "reprise tranchant par frottement", True, False, 7, 2, "-320", 5)
                    RTFTab_LineTX(rtf, "Taux", a07_VAL.HR_txVmax, "maximum n°" & a07_VAL.HR_txVmax_numax, 0)

                    RTFTab_LineEFP(rtf, "Effort tranchant appliqué", a07_VAL.HR_txVmax_Ty, "=Nx" & a07_VAL.HR_txVmax_numax & " *Cos(ang)+Ty" & a07_VAL.HR_txVmax_numax & "*Sin(ang)", 0)
                    RTFTab_LineEFP(rtf, "Effort tranchant résistant", a07_VAL.HR_txVmax_somQadm, Mess1, 0)
                    RTFtab_end(rtf, False)
                End If
            End If

            '=== listes des boulons
            If .MétréBOU Then
                ' Each list is built first and then edited, so the build call must come before its
                ' edit call.
                A07_Métré_LstBou()
                ATT_Métré_LstBou_Ed(rtf)
            End If

            '=== listes des auxillaires de charpentes
            If .MétréSEC Then
                A07_Métré_LstSec()
                ATT_Métré_LstSec_Ed(rtf)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Produces the summary table, one row per pivot with a non-zero calculated moment. The whole
    ''' section is skipped unless at least one of the four MzCAL values is positive.
    ''' </summary>
    Private Sub BL07_ed_ResRecap(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        Dim pas_pD_G As Boolean        '  les pivots poutre droite et gauche
        Dim wpou As String

        If a07_BAR.PouD.PIVsup.MzCAL > 0 Or a07_BAR.PouG.PIVsup.MzCAL > 0 Or a07_BAR.PouD.PIVinf.MzCAL > 0 Or a07_BAR.PouG.PIVinf.MzCAL > 0 Then
            ' pas_pD_G is true when both the upper and lower MzCAL match between the right and
            ' left beams. In that case the left beam rows are not repeated.
            pas_pD_G = a07_BAR.PouD.PIVsup.MzCAL = a07_BAR.PouG.PIVsup.MzCAL And
            a07_BAR.PouD.PIVinf.MzCAL = a07_BAR.PouG.PIVinf.MzCAL

            '   titre
            rtfPtitre(rtf, "Récapitulatif norme NFP22-460", "", False, False, False, False, False, False)

            If uRTF Then
                RTFtab_Raz()

                '  preparation
                RTFtab_inicol(1, " ", 6, "", "", 1, "G", 5)
                ' Six columns are set up here, and BL07_ed_ResRecap_PIV fills all six for each
                ' row.
                RTFtab_inicol(2, "Nt", 2, Unit_EFP(), "", 1, "D", 5)
                RTFtab_inicol(3, "Nc", 2, Unit_EFP(), "", 1, "D", 5)
                RTFtab_inicol(4, "Mz" & RTFindice("résistant"), 2, Unit_MOM(), "", 1, "D", 5)
                RTFtab_inicol(5, "Mz" & RTFindice("calcul"), 2, Unit_MOM(), "", 1, "D", 5)
                RTFtab_inicol_tx(6, "taux", 1.3, 5)
                RTFtab_Start(rtf, "", False, True, True, 0)
            Else
                ' In plain mode the header comes from message image 495 instead of a table.
                Pimag(495, True)
            End If

            '--------------------------   Affichage   --------------------------

            wpou = "Poutre à droite"
            ' These tests use MzCAL as a Boolean, so any non-zero value prints a row, negative
            ' ones included, while the entry test above requires a positive value.
            If a07_BAR.PouD.PIVsup.MzCAL Then
                ' The upper pivot labels its bolts "inférieurs" and its compressed zone
                ' "supérieure"; the lower pivot swaps them.
                BL07_ed_ResRecap_PIV(a07_BAR.PouD.PIVsup, wpou, "inférieurs", "supérieure", rtf)
            End If
            If a07_BAR.PouD.PIVinf.MzCAL Then
                BL07_ed_ResRecap_PIV(a07_BAR.PouD.PIVinf, wpou, "supérieurs", "inférieure", rtf)
            End If

            If pas_pD_G = False Then
                '      poutre gauche
                wpou = "Poutre à gauche"
                If a07_BAR.PouG.PIVsup.MzCAL Then
                    BL07_ed_ResRecap_PIV(a07_BAR.PouG.PIVsup, wpou, "inférieurs", "supérieure", rtf)
                End If
                If a07_BAR.PouG.PIVinf.MzCAL Then
                    BL07_ed_ResRecap_PIV(a07_BAR.PouG.PIVinf, wpou, "supérieurs", "inférieure", rtf)
                End If
            End If
            If uRTF Then
                RTFtab_end(rtf, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds one table row whose first column stacks the beam name and three labelled lines joined
    ''' by "\par". Every other column starts with "\par" so its values line up with those three
    ''' lines: bolt force in column 2, compressed-zone capacity in column 3, and the moments with
    ''' their ratio in columns 4 to 6.
    ''' </summary>
    Private Sub BL07_ed_ResRecap_PIV(ByRef PIV As t07_pivot, ByRef wpou As String, ByRef wNt As String, ByRef wNc As String, Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        Dim wtxMz As Single
        Dim wMznt As String
        Dim wMznttx As String
        Dim rmNt As String

        wtxMz = 0.0#
        wMznt = ""
        wMznttx = ""
        ' The ratio stays 0 when MzRES is zero. For example, MzCAL 30 and MzRES 40 give 0.75,
        ' which plain mode prints as 75.
        If PIV.MzRES Then wtxMz = PIV.MzCAL / PIV.MzRES
        Dim rmNc As String = ""
        Dim rmMz As String = ""
        Dim Txrmtx As String = ""

        If uRTF Then
            '           corps
            rmNt = wpou
            rmNt = rmNt & "\par - boulons (" & wNt & ")"
            wMznt = wMznt & "\par " & valEFP(PIV.somN1cal, False)
            rmMz = rmMz & "\par "
            wMznttx = wMznttx & "\par "
            rmNc = rmNc & "\par "
            Txrmtx = Txrmtx & "\par "

            rmNt = rmNt & "\par - zone comprimée (" & wNc & ")"
            wMznt = wMznt & "\par "
            rmMz = rmMz & "\par " & valEFP(PIV.NcAdm, False)
            wMznttx = wMznttx & "\par "
            rmNc = rmNc & "\par "
            Txrmtx = Txrmtx & "\par "

            rmNt = rmNt & "\par - moments"
            wMznt = wMznt & "\par "
            rmMz = rmMz & "\par "
            wMznttx = wMznttx & "\par " & valMOM(PIV.MzRES, False)
            rmNc = rmNc & "\par " & valMOM(PIV.MzCAL, False)
            Txrmtx = Txrmtx & "\par " & valTX(wtxMz)

            RTFtab_text(1) = rmNt
            RTFtab_text(2) = wMznt
            RTFtab_text(3) = rmMz
            RTFtab_text(4) = wMznttx
            RTFtab_text(5) = rmNc
            RTFtab_text(6) = Txrmtx

            RTFtab_WriteLine(rtf, False, False, False, 0, False)
        Else
            ' Plain mode prints the beam name, then one line per item through message numbers 496
            ' to 498.
            PrintLine(Nued, wpou)
            PusinS1V(496, "- boulons (" & wNt & ")", PIV.somN1cal, 0, 0, 0, 0, 0)
            PusinS1V(497, "- zone comprimée (" & wNc & ")", PIV.NcAdm, 0, 0, 0, 0, 0)
            PusinS1V(498, "- moments", PIV.MzRES, PIV.MzCAL, wtxMz * 100, 0, 0, 0)
        End If
    End Sub

End Module
