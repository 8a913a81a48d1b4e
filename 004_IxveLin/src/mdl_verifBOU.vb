''' <summary>
''' Checks a bolt under shear and tension and then writes the check into an RTF document. The
''' t_verifBOU structure carries the inputs: bolt class and dimensions, forces V and N, shear planes
''' and coefficients. VBOU_verif fills in the rest of it: capacities, the ratios tx and tx2, the
''' formula strings that display them, and up to 20 error messages added through AjErr. The sign of
''' kPVs chooses one of two rule sets, and the chosen name is stored in norme. VBOU_verif must run
''' before VBOU_editRTF, which prints the inputs as table rows and passes ratios and messages to
''' res.
''' </summary>
Module mdl_verifBOU

    Public Structure t_verifBOU
        Public titre As String     'titre du document
        Public BouFic As String    'boulon

        Public BouCls As METAL.Tclas
        Public BouDia As METAL.Tbou

        Public kPVs As Single    'ETS
        Public kPVu As Single    'ELU
        Public nuf As Single

        Public ClasseAtt As BL06_module_Eclissage.e_ClasseAtt
        Public coefClasseAtt As Single

        Public Filetage_NoCis As Boolean    'True si le plan de cisaillement ne passe pas par le filetage

        Public nb_PlanCis As Short
        Public V As Single       'effort tranchant par boulon en Newton
        Public V_f1 As String    'V=F/m/n
        Public V_f2 As String    'V=F/m/n

        Public N As Single        'traction en Newton
        Public N_f1 As String     'N=F/n
        Public N_f2 As String     'N=F/n

        'bou
        Public a As Single      'section pleine
        Public Pv As Single     'resistance au poinçonnage en Newton
        Public Pv_f1 As String  'Pv
        Public Pv_f2 As String  'Pv

        'condition combinée de traction et de cisaillement
        Public tx As Single       'tx=N/Pt+V/Pv
        Public tx_f1 As String    'N/Np
        Public tx_f2 As String    'V/Pv
        Public tx_f3 As String    'N=xx<1 => Pn=yy => PN= zzz kN

        Public tx2 As Single          'tx=N/Pt-N/Pv=>no cisaillement (si pas de filetage dans le plan)
        Public tx2_f1 As String
        Public tx2_f2 As String
        Public tx2_f3 As String

        Public norme As String

        Public nberr As Short     'nb of default messages
        ''' <summary>
        ''' Error messages are stored from index 1 up to nberr, so index 0 is never used and at most
        ''' 20 messages fit in the 0..20 bounds.
        ''' </summary>
        <VBFixedArray(20)> Public LstErr() As String     'list of default messages
        ''' <summary>
        ''' A structure constructor needs a parameter, so dummy only selects this overload. It
        ''' allocates the 21-slot message array and sets every formula string to empty so later
        ''' string comparisons and concatenations start from a known value.
        ''' </summary>
        Sub New(ByVal dummy As Integer)
            ReDim LstErr(20) : V_f1 = "" : V_f2 = "" : N_f1 = "" : N_f2 = "" : Pv_f1 = "" : Pv_f2 = "" : tx_f1 = "" : tx_f2 = "" : tx_f3 = "" : tx2_f1 = "" : tx2_f2 = "" : tx2_f3 = "" : norme = ""
        End Sub

        ''' <summary>
        ''' Assigning a structure copies the array reference and not its contents. The array is
        ''' therefore reallocated to the source's upper bound and filled element by element, so the
        ''' copy and the source do not share the same message list.
        ''' </summary>
        Public Sub setFrom(ByVal val As t_verifBOU)
            'copy
            titre = val.titre : BouFic = val.BouFic : BouCls = val.BouCls : BouDia = val.BouDia : kPVs = val.kPVs : kPVu = val.kPVu : nuf = val.nuf : ClasseAtt = val.ClasseAtt : coefClasseAtt = val.coefClasseAtt : Filetage_NoCis = val.Filetage_NoCis : nb_PlanCis = val.nb_PlanCis : V = val.V
            V_f1 = val.V_f1 : V_f2 = val.V_f2 : N = val.N : N_f1 = val.N_f1 : N_f2 = val.N_f2 : a = val.a : Pv = val.Pv : Pv_f1 = val.Pv_f1 : Pv_f2 = val.Pv_f2 : tx = val.tx : tx_f1 = val.tx_f1 : tx_f2 = val.tx_f2 : tx_f3 = val.tx_f3
            tx2 = val.tx2 : tx2_f1 = val.tx2_f1 : tx2_f2 = val.tx2_f2 : tx2_f3 = val.tx2_f3 : norme = val.norme : nberr = val.nberr
            'array
            ReDim LstErr(UBound(val.LstErr)) : For i As Integer = 0 To UBound(val.LstErr) : LstErr(i) = val.LstErr(i) : Next
        End Sub
    End Structure

#Region "calcul"
    ''' <summary>
    ''' Computes the governing ratio into bou.tx and, when two checks compete, keeps the other one
    ''' in bou.tx2. The formula strings hold three forms of each ratio: symbolic, with values
    ''' substituted, and the final division. V is taken as an absolute value and a negative N is
    ''' treated as zero, so compression gives no tension check.
    ''' </summary>
    Public Sub VBOU_verif(ByRef bou As t_verifBOU)

        Dim dia, sect, tn, av, Pve, kPVe, Pvu, kPVu, tx, sig, v, n, tx2, cls As Single
        Dim txt, txt1, txt2, txt3 As String

        v = Math.Abs(bou.V) : n = bou.N : If n < 0 Then n = 0
        dia = bou.BouDia.diabou / 1000
        sect = bou.BouDia.surf
        av = Math.PI * dia ^ 2 / 4

        ' Results from an earlier call are cleared here, while Pv, V and N strings and norme are
        ' not cleared and keep old values until this run overwrites them.
        bou.a = av : bou.nberr = 0 : bou.tx = 0 : bou.tx_f1 = "" : bou.tx_f2 = "" : bou.tx_f3 = "" : bou.tx2 = 0 : bou.tx2_f1 = "" : bou.tx2_f2 = "" : bou.tx2_f3 = ""
        Dim nb_PlanCis As Short = bou.nb_PlanCis, sig_abc As Single = bou.BouCls.sig

        '---------verif error---------
        If dia <= 0 Then AjErr(bou, "#-879# : #-732#=" & Format_DIM(dia))
        If sect <= 0 Then AjErr(bou, "#-879# : section filetée=" & Format_SEC(sect))
        If sig_abc <= 0 Then AjErr(bou, "#-879# : \symbol s\sub adm \nosupersub =" & Format_PRS(sig_abc))

        ' A missing plane count with a non-zero shear is logged and replaced by 1 in the local
        ' copy only, so bou.nb_PlanCis keeps its stored value.
        If (nb_PlanCis <= 0 And bou.V <> 0) Then
            nb_PlanCis = 1 : AjErr(bou, "#-879# : #-880#=" & nb_PlanCis)
        End If

        txt1 = "V" : txt2 = valEFP(v)
        ' Shear is split over the planes. For example, V=20000 with 2 planes gives v=10000, txt1
        ' "V/m" and txt2 the formatted 20000 followed by "/2".
        If nb_PlanCis > 1 Then v = v / nb_PlanCis : txt1 += "/m" : txt2 &= "/" & nb_PlanCis

        If bou.kPVs > 0 Then
            'NF P22-460
            bou.norme = "NFP22-460"
            Dim sig1 As String = "\symbol s\sub eb \nosupersub ", x As String
            ' A missing or non-positive nuf is reported and replaced by 0.3 for this run; bou.nuf
            ' itself is left unchanged.
            kPVu = bou.nuf : If kPVu <= 0 Then AjErr(bou, "#-879# : #-882#=" & kPVu) : kPVu = 0.3   'si non renseigné u=0.3 valeur pour coeff ELU

            Select Case bou.ClasseAtt
                Case BL06_module_Eclissage.e_ClasseAtt.Soignée
                    bou.coefClasseAtt = 1.1
                Case BL06_module_Eclissage.e_ClasseAtt.Courante
                    bou.coefClasseAtt = 1.0
                Case Else
                    bou.coefClasseAtt = 1.0 : AjErr(bou, "#-879# : classe d'attache=" & bou.ClasseAtt)
            End Select
            ' x prefixes the coefficient into the formula text only when it differs from 1.
            x = "" : If bou.coefClasseAtt <> 1 Then x = bou.coefClasseAtt & "*"

            bou.Pv = bou.kPVs * sig_abc * sect
            bou.Pv_f1 = bou.kPVs & "*" & sig1 & "*As"
            bou.Pv_f2 = bou.kPVs & "*" & valPRS(sig_abc) & "*" & valSEC(sect)

            If n > 0 And v > 0 Then       'traction + cisaillement
                ' When tension already exceeds Pv, the remaining shear capacity Pv-N would be
                ' negative, so only the tension ratio is reported.
                If n > bou.Pv Then GoTo et_trac   'pas de cisaillement
                'en ELU
                tx2 = bou.coefClasseAtt * kPVu * (bou.Pv - n)
                txt = x & "*\symbol m\sub f \nosupersub *(Pv-N)"
                txt3 = x & "*" & kPVu & "*(" & valEFP(bou.Pv) & "-" & valEFP(n) & ")"

            ElseIf n = 0 And v > 0 Then       'cisaillement seul
                'en ELU
                tx2 = bou.coefClasseAtt * kPVu * bou.Pv
                txt = x & "*\symbol m\sub f \nosupersub *Pv"
                txt3 = x & "*" & kPVu & "*" & valEFP(bou.Pv)
            ElseIf n > 0 And v = 0 Then       'traction seule
                GoTo et_trac
            Else
                ' With neither shear nor tension, Pv is still set but tx stays 0.
                Exit Sub
            End If

            bou.tx = v / tx2
            bou.tx_f1 = txt1 & " / " & txt
            bou.tx_f2 = txt2 & " / " & txt3
            bou.tx_f3 = valEFP(v) & " / " & valEFP(tx2)
            If bou.tx > 1 Then AjErr(bou, "Q/boulon =" & Format_EFP(v) & " > Qadm=" & Format_EFP(tx2))
            ' The shear ratio is kept as the secondary tx2 only when tension governs; the code
            ' then falls into et_trac, which overwrites tx with N/Pv. In the example, 0.556 is not
            ' below 10000/40000=0.25, so shear stays in tx and the method returns.
            If bou.tx < n / bou.Pv Then
                bou.tx2 = bou.tx : bou.tx2_f1 = bou.tx_f1 : bou.tx2_f2 = bou.tx_f2 : bou.tx2_f3 = bou.tx_f3
            Else
                Exit Sub
            End If
et_trac:
            bou.tx = n / bou.Pv
            bou.tx_f1 = "N / Pv" : bou.tx_f2 = "N / " & bou.Pv_f2 : bou.tx_f3 = valEFP(n) & " / " & valEFP(bou.Pv)
            If n > bou.Pv Then AjErr(bou, "#-746# > Pv=" & Format_EFP(bou.Pv))
        Else
            'Ancien règlement boulonnerie
            bou.norme = "NFP22-230"
            Dim sig1 As String = "\symbol s\sub red \nosupersub "
            ' The local tx2 here is the tension capacity As*stress/1.25, used both for the
            ' tension-only ratio and to decide which ratio governs under combined load.
            tx2 = sect * sig_abc / 1.25   'Trac/cis 3eme colonne

            If n > 0 And v > 0 Then       'traction + cisaillement
                ' Combined force: N=10000 and v=5000 give √(1e8+2.36*2.5e7)=√1.59e8≈12610.
                tn = Math.Sqrt((n) ^ 2 + 2.36 * (v) ^ 2)

                txt1 = "\symbol Ö(N²+2.36*(" & txt1 & ")²)"
                txt2 = "\symbol Ö(" & valEFP(n) & "²+2.36*(" & txt2 & ")²)"

                ' The full section A is used when the thread lies outside the shear plane;
                ' otherwise the threaded section As is used.
                If bou.Filetage_NoCis Then cls = bou.a : txt3 = "A" Else cls = sect : txt3 = "As"
                txt = valSEC(cls) & "*" & valPRS(sig_abc)
                cls = cls * sig_abc
                txt3 = txt3 & "*" & sig1

                bou.tx_f1 = txt1 & " / " & txt3
                bou.tx_f2 = txt2 & " / " & txt
                bou.tx_f3 = valEFP(tn) & " / " & valEFP(cls)

                If cls > 0 Then
                    bou.tx = tn / cls
                    If bou.tx > 1 Then AjErr(bou, "#-477# #-878#")
                Else    'pas de filetage dans le cisaillement
                    ' 99.99 marks a missing resisting section instead of dividing by zero.
                    bou.tx = 99.99
                End If

                If tx2 > 0 Then
                    ' When the tension ratio N/tx2 exceeds the combined ratio, the combined one
                    ' moves to tx2 and tx is rewritten with the tension ratio at et_trac2;
                    ' otherwise Fin keeps the combined ratio.
                    If n / tx2 > bou.tx Then
                        bou.tx2 = bou.tx : bou.tx2_f1 = bou.tx_f1 : bou.tx2_f2 = bou.tx_f2 : bou.tx2_f3 = bou.tx_f3
                        GoTo et_trac2
                    Else
                        GoTo Fin
                    End If
                Else
                    GoTo Fin
                End If

            ElseIf n = 0 And v > 0 Then       'cisaillement seul
                If bou.Filetage_NoCis Then cls = bou.a : txt3 = "A" Else cls = sect : txt3 = "As"
                txt = valSEC(cls) & "*" & valPRS(sig_abc) & "/1.54"
                cls = cls * sig_abc / 1.54
                txt3 = txt3 & "*" & sig1 & "/1.54"

                bou.tx_f1 = txt1 & " / " & txt3
                bou.tx_f2 = txt2 & " / " & txt
                bou.tx_f3 = valEFP(v) & " / " & valEFP(cls)

                If cls > 0 Then
                    bou.tx = v / cls
                    If bou.tx > 1 Then AjErr(bou, "#-877# #-878#")
                Else    'pas de filetage dans le cisaillement
                    bou.tx = 99.99
                End If
            ElseIf n > 0 And v = 0 Then       'traction seul
et_trac2:
                bou.tx = n / tx2
                bou.tx_f1 = "N / " & sig1 & "*As/1.25"
                bou.tx_f2 = valEFP(n) & " / " & valPRS(sig_abc) & "*" & valSEC(sect) & "/1.25"
                bou.tx_f3 = valEFP(n) & " / " & valEFP(tx2)
                If bou.tx > 1 Then AjErr(bou, "#-746# #-878#")
            End If
' Only this rule set checks ductility; Normal and Faible pass and any other value is reported.
' When both forces are zero, the code reaches here with tx still 0.
Fin:
            Select Case bou.BouCls.ductilité
                Case METAL.e_ductilité.Normal, METAL.e_ductilité.Faible
                Case Else                                               'elle devrait etre normale > à 20% minimum
                    AjErr(bou, "#-879# : #-887#=" & bou.BouCls.ductilité)
            End Select
        End If
    End Sub

    Private Sub AjErr(ByRef bou As t_verifBOU, ByRef msgerr As String)
        ' When the list is full, new messages are dropped silently, so the earliest 20 are kept.
        If bou.nberr = UBound(bou.LstErr) Then Exit Sub
        bou.nberr += 1 : bou.LstErr(bou.nberr) = msgerr
    End Sub
#End Region

#Region "edition RTF"

    ''' <summary>
    ''' In preview mode (Aperçu), results go above the data table and formulas show only their
    ''' symbolic form; otherwise results follow the table with full substituted formulas.
    ''' NoPrintNullValues hides rows whose value is zero and that have no formula text.
    ''' </summary>
    Public Sub VBOU_editRTF(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef bou As t_verifBOU, Optional ByRef Aperçu As Boolean = False, Optional ByVal NoPrintNullValues As Boolean = False)
        Dim t1 As String = "#-449# 1 #-612# - #-885# " & bou.norme, t2 As String = ""

        '--------header--------
        If bou.titre > "" Then
            rtfPtitre(rtf, bou.titre) : rtfPRINT(rtf, t1, True) : rtfSTL(rtf)
        Else
            rtfPtitre(rtf, t1)
        End If
        ' Aperçu is ByRef here and in res, but neither method assigns it.
        If Aperçu Then Call res(rtf, bou, Aperçu, NoPrintNullValues) : rtfSTL(rtf)

        '--------data--------
        RTFTab_LineStart(rtf, "#-613# " & bou.BouFic)
        RTFTab_Line(rtf, "#-615#", bou.BouCls.ClasBou, , , 2)

        RTFTab_LineDIM(rtf, "#-732#" & " (d)", bou.BouDia.diabou / 1000, , 2)
        RTFTab_LinePRS(rtf, "->" & " #-744# fyb", bou.BouCls.sig)
        If bou.a = 0 AndAlso NoPrintNullValues Then
            'nop
        Else
            RTFTab_LineSEC(rtf, "-> Section pleine (A)", bou.a, "=\symbol p*d²/4")
        End If
        RTFTab_LineSEC(rtf, "-> Section filetée (As)", bou.BouDia.surf)

        If bou.kPVs > 0 Then
            RTFTab_Line(rtf, "#-882#", bou.nuf)
            ' Any class other than Soignée is labelled with the second text, even though
            ' VBOU_verif reports such other values as errors.
            RTFTab_Line(rtf, "#-388#", IIf(bou.ClasseAtt = BL06_module_Eclissage.e_ClasseAtt.Soignée, "#-884#", "#-883#"))
        Else
            ' The flag is inverted so the row answers whether the thread is sheared.
            RTFTab_Line(rtf, "Filetage Cisaillé", Not bou.Filetage_NoCis)
        End If
        If bou.kPVs > 0 Then
            t2 = VBou_rem(Aperçu, bou.Pv_f1, bou.Pv_f2) : RTFTab_LineEFP(rtf, "#-886#" & " (Pv)", bou.Pv, t2)
        End If
        t2 = VBou_rem(Aperçu, bou.N_f1, bou.N_f2)
        If bou.N = 0 AndAlso t2 = "" AndAlso NoPrintNullValues Then
            'nop
        Else
            RTFTab_LineEFP(rtf, "#-477# - #-746#" & " (N)", bou.N, t2)
        End If
        t2 = VBou_rem(Aperçu, bou.V_f1, bou.V_f2)
        If bou.V = 0 AndAlso t2 = "" AndAlso NoPrintNullValues Then
            'nop
        Else
            RTFTab_LineEFP(rtf, "#-477# - #-877#" & " (V)", bou.V, t2)
        End If
        If bou.V <> 0 Then
            ' This prints the stored plane count, not the value 1 that VBOU_verif substitutes for
            ' a missing count.
            RTFTab_Line(rtf, "#-880#" & " (m)", bou.nb_PlanCis)
        End If
        RTFtab_end(rtf)
        If Aperçu = False Then rtfSTL(rtf) : res(rtf, bou, Aperçu, NoPrintNullValues)

    End Sub

    ''' <summary>
    ''' Builds the remark cell for a value. For example, f1 "V/m" and f2 "20000/2" give "=V/m\par
    ''' =20000/2" in full mode but only "=V/m" in preview, where "\par " is an RTF paragraph break.
    ''' </summary>
    Private Function VBou_rem(ByVal Aperçu As Boolean, ByVal f1 As String, ByVal f2 As String) As String
        Dim t As String = ""
        If Aperçu Then
            If f1 > "" Then t = "=" & f1
        Else
            If f1 > "" Then t = "=" & f1
            If t > "" And f2 > "" Then t &= "\par "
            If f2 > "" Then t &= "=" & f2
        End If
        Return t
    End Function

    ''' <summary>
    ''' Prints the error list first, then the ratio rows. In preview, each formula string gets its
    ''' own row; in full mode, they are joined in one cell separated by RTF paragraph breaks. The
    ''' tx2 block appears only when a secondary ratio was kept.
    ''' </summary>
    Private Sub res(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef bou As t_verifBOU, ByRef Aperçu As Boolean, Optional ByVal NoPrintNullValues As Boolean = False)
        Dim i As Short, t As String
        If bou.nberr > 0 Then
            rtfPtitre(rtf, "#-768#") : For i = 1 To bou.nberr : rtfPRINT(rtf, bou.LstErr(i), True, , ) : Next
        End If
        ' Errors are already printed before this exit, so a run with only errors and zero ratios
        ' still lists its messages.
        If bou.tx = 0 And bou.tx2 = 0 Then If NoPrintNullValues Then Exit Sub
        RTFTab_LineStart(rtf)
        If Aperçu Then
            t = "" : If bou.tx_f1 > "" Then t = "=" & bou.tx_f1
            RTFTab_LineTX(rtf, "", bou.tx, t, 2)
            If bou.tx_f2 > "" Then RTFTab_Line(rtf, "", , , "=" & bou.tx_f2)
            If bou.tx_f3 > "" Then RTFTab_Line(rtf, "", , , "=" & bou.tx_f3)
        Else
            t = "" : If bou.tx_f1 > "" Then t = "=" & bou.tx_f1
            If t > "" And bou.tx_f2 > "" Then t &= "\par "
            If bou.tx_f2 > "" Then t &= "=" & bou.tx_f2
            If t > "" And bou.tx_f3 > "" Then t &= "\par "
            If bou.tx_f3 > "" Then t &= "=" & bou.tx_f3
            RTFTab_LineTX(rtf, "", bou.tx, t)
        End If
        If bou.tx2 > 0 Then
            If Aperçu Then
                t = "" : If bou.tx2_f1 > "" Then t = "=" & bou.tx2_f1
                RTFTab_LineTX(rtf, "", bou.tx2, t, 2)
                If bou.tx2_f2 > "" Then RTFTab_Line(rtf, "", , , "=" & bou.tx2_f2)
                If bou.tx2_f3 > "" Then RTFTab_Line(rtf, "", , , "=" & bou.tx2_f3)
            Else
                t = "" : If bou.tx2_f1 > "" Then t = "=" & bou.tx2_f1
                If t > "" And bou.tx2_f2 > "" Then t &= "\par "
                If bou.tx2_f2 > "" Then t &= "=" & bou.tx2_f2
                If t > "" And bou.tx2_f3 > "" Then t &= "\par "
                If bou.tx2_f3 > "" Then t &= "=" & bou.tx2_f3
                RTFTab_LineTX(rtf, "", bou.tx2, t)
            End If
        End If
        RTFtab_end(rtf)
    End Sub

#End Region


End Module
