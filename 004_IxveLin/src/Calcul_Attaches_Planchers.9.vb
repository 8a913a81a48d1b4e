' Writes the detailed verification results for one connection into an RTF document, reading its
' inputs from the connection data (a) and the computed ratios and admissible values (r). Each
' section is printed in one of two styles chosen by uRTF: tables built from RTFTab_LineStart, row
' calls and RTFtab_end, or paragraph lines built with rtfPusinV, P_TxTrv and rtfPimag. The bolt
' groups S_bou and P_BOU each get a section only when their diameter is positive. A block-tearing
' section and a bolt-tension section follow, and only the table style prints them.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility
Imports RTFEng = RTFENGINECOMLib
Partial Module Calcul_Attaches_Planchers
#Region "Edition des résultats - Attaches3 détail des vérifications"

    ''' <summary>
    ''' Both structures are passed ByRef but only read. The routine needs a ready document engine
    ''' and a filled result structure. Each table it opens is closed with RTFtab_end inside the same
    ''' branch.
    ''' </summary>
    Public Sub At3_EdRes_Detail(ByRef rtf As RTFEng.GrRtfDocumentEngine, ByRef a As t_At3_don, ByRef r As t_Att3_res)
        ' b and h are the profile dimensions scaled by 1000. The table style divides them by 1000
        ' again before calling RTFTab_LineDIM, while the paragraph style passes the scaled values
        ' directly. For example, pro.h = 0.09 gives h = 90.
        Dim b, h As Single
        Dim corn As Boolean

        'détail du connecteur boulonné
        b = a.C_Sec.pro.b * 1000
        h = a.C_Sec.pro.h * 1000

        ' A cornière with equal dimensions (b = h) leaves corn False, so the extra width row is
        ' printed only when the two dimensions differ. For example, 80 and 60 give True, and 80
        ' and 80 give False.
        corn = a.c_typ = METAL.e_typ_elt_connec.corniere And b <> h

        Call rtfPtitre(rtf, -7, "")
        ' The S_bou section is skipped entirely when its diameter is zero or negative.
        If a.S_bou.dia > 0 Then
            ' Table style: eV and eN go to RTFTab_LineDIM unscaled, whereas the paragraph branch
            ' below multiplies them by 1000.
            If uRTF Then
                Call RTFTab_LineStart(rtf, -9, True, True, , , "-320")
                Call RTFTab_Line(rtf, "9945", a.S_bou.surf, "mm²")

                Select Case a.c_typ
                    Case METAL.e_typ_elt_connec.corniere
                        If corn Then
                            Call RTFTab_LineDIM(rtf, "Largeur connecteur", h / 1000)
                        End If
                End Select
                Call RTFTab_LineDIM(rtf, "9941", a.S_bou.eV)
                ' The 0.0001 tolerance hides an eN row whose value is zero apart from rounding. A
                ' value of 0.00005 is not printed, but -0.002 is, because the absolute value is
                ' tested.
                If Math.Abs(a.S_bou.eN) > 0.0001 Then Call RTFTab_LineDIM(rtf, "9931", a.S_bou.eN)
                Call RTFTab_LineEFP(rtf, "9943", a.S_bou.T1b, "numax=" & a.S_bou.T1b_numax)
                Call RTFTab_LineTX(rtf, "Taux Cisaillement boulons", r.txtrv_sec_cis)
                Call RTFTab_LineTX(rtf, "9988", r.txtrv_sec_pdia_sec)
                Call RTFTab_LineTX(rtf, "Taux Pression diam / ame connecteur", r.txtrv_sec_pdia_att)

                ' The beam-web rows are printed only when the first web ratio is positive. The
                ' second ratio is then checked inside this block, so it never appears on its own.
                If r.txtrv_sec_Ame1 > 0 Then
                    Call RTFTab_Line(rtf, "taux âme poutre")
                    ' Rows between RTFtab_set_Align(2, 1) and RTFtab_set_Align(1, 1) use the
                    ' second alignment. The reset at the end of the block is what returns later
                    ' rows to the default.
                    Call RTFtab_set_Align(2, 1)
                    Call RTFTab_LineTX(rtf, "9867", r.txtrv_sec_Ame1, "numax=" & r.txtrv_sec_Ame1_numax & " x=" & Format_DIM(r.txtrv_sec_Ame1_x))
                    If r.txtrv_sec_Ame2 > 0 Then
                        Call RTFTab_LineTX(rtf, "9866", r.txtrv_sec_Ame2, "numax=" & r.txtrv_sec_Ame2_numax & " x=" & Format_DIM(r.txtrv_sec_Ame2_x))
                    End If
                    ' When the top and bottom notch checks share the same positive position x, one
                    ' combined row shows the top value. Otherwise each ratio gets its own row, and
                    ' only if it is positive. For example, both x = 0.12 gives one row, while 0.12
                    ' and 0.30 give two rows.
                    If r.txtrv_sec_AmeGs_x = r.txtrv_sec_AmeGi_x And r.txtrv_sec_AmeGs_x > 0 Then
                        Call RTFTab_LineTX(rtf, "à la fin des grugeages", r.txtrv_sec_AmeGs, "numax=" & r.txtrv_sec_AmeGs_numax & " x=" & Format_DIM(r.txtrv_sec_AmeGs_x))
                    Else
                        If r.txtrv_sec_AmeGs > 0 Then
                            Call RTFTab_LineTX(rtf, "9865", r.txtrv_sec_AmeGs, "numax=" & r.txtrv_sec_AmeGs_numax & " x=" & Format_DIM(r.txtrv_sec_AmeGs_x))
                        End If
                        If r.txtrv_sec_AmeGi > 0 Then
                            Call RTFTab_LineTX(rtf, "9864", r.txtrv_sec_AmeGi, "numax=" & r.txtrv_sec_AmeGi_numax & " x=" & Format_DIM(r.txtrv_sec_AmeGi_x))
                        End If
                    End If
                    If r.txtrv_sec_AmeL > 0 Then
                        Call RTFTab_LineTX(rtf, "9863", r.txtrv_sec_AmeL, "numax=" & r.txtrv_sec_AmeL_numax & " x=" & Format_DIM(r.txtrv_sec_AmeL_x))
                    End If
                    Call RTFtab_set_Align(1, 1)


                End If
                ' The connector-web rows are independent of the beam-web rows and are still
                ' printed when txtrv_sec_Ame1 is zero.
                If r.txtrv_Lsec_bou1 > 0 Then
                    Call RTFTab_Line(rtf, "Taux âme connecteur")
                    Call RTFtab_set_Align(2, 1)
                    Call RTFTab_LineTX(rtf, "9867", r.txtrv_Lsec_bou1, "numax=" & r.txtrv_Lsec_bou1_numax & " x=" & Format_DIM(r.txtrv_Lsec_bou1_x))
                    If r.txtrv_Lsec_bou2 > 0 Then
                        Call RTFTab_LineTX(rtf, "9866", r.txtrv_Lsec_bou2, "numax=" & r.txtrv_Lsec_bou2_numax & " x=" & Format_DIM(r.txtrv_Lsec_bou2_x))
                    End If
                    Call RTFtab_set_Align(1, 1)
                End If
                Call RTFtab_end(rtf)
            Else
                ' Paragraph style: lengths are multiplied by 1000 here, and the width uses the
                ' already scaled h.
                Call rtfPimag(rtf, -9, True)
                Call rtfPusinV(rtf, -55, a.S_bou.surf)
                Select Case a.c_typ
                    Case METAL.e_typ_elt_connec.corniere
                        If corn Then
                            Call rtfPusinV(rtf, -63, h)
                        End If
                End Select
                Call rtfPusinV(rtf, -59, a.S_bou.eV * 1000)
                Call rtfPusinV(rtf, -57, a.S_bou.T1b * 1000)
                If Math.Abs(a.S_bou.eN) > 0.0001 Then Call rtfPusinV(rtf, -69, a.S_bou.eN * 1000)

                Call P_TxTrv(rtf, -11, r.txtrv_sec_cis)
                Call P_TxTrv(rtf, -12, r.txtrv_sec_pdia_sec)
                Call P_TxTrv(rtf, -13, r.txtrv_sec_pdia_att)
                ' Unlike the table style, this branch has no combined notch row and prints both
                ' notch ratios separately whenever they are positive.
                If r.txtrv_sec_Ame1 > 0 Then
                    Call rtfPusin(rtf, -14, True)
                    Call P_TxTrv(rtf, -133, r.txtrv_sec_Ame1)
                    If r.txtrv_sec_Ame2 > 0 Then
                        Call P_TxTrv(rtf, -134, r.txtrv_sec_Ame2)
                    End If
                    If r.txtrv_sec_AmeGs > 0 Then
                        Call P_TxTrv(rtf, -135, r.txtrv_sec_AmeGs)
                    End If
                    If r.txtrv_sec_AmeGi > 0 Then
                        Call P_TxTrv(rtf, -136, r.txtrv_sec_AmeGi)
                    End If
                    If r.txtrv_sec_AmeL > 0 Then
                        Call P_TxTrv(rtf, -137, r.txtrv_sec_AmeL)
                    End If
                End If
                If r.txtrv_Lsec_bou1 > 0 Then
                    Call rtfPusin(rtf, -138, True)
                    Call RTFtab_set_Align(2, 1)
                    Call P_TxTrv(rtf, -133, r.txtrv_Lsec_bou1)
                    If r.txtrv_Lsec_bou2 > 0 Then
                        Call P_TxTrv(rtf, -134, r.txtrv_Lsec_bou2)
                    End If
                    Call RTFtab_set_Align(1, 1)
                End If
                ' When the pb_pince flag is set, an extra image paragraph is appended after the
                ' ratios.
                If a.S_bou.pb_pince Then
                    Call rtfPimag(rtf, -62, True, 0, 0, 0)
                End If
            End If
        End If

        ' The P_BOU section starts with rtfSTL and, like the S_bou section, is skipped when the
        ' diameter is not positive.
        If a.P_BOU.dia > 0 Then
            Call rtfSTL(rtf, 1)

            If uRTF Then
                Call RTFTab_LineStart(rtf, -17, True, True, , , "-320")
                Call RTFTab_Line(rtf, "9945", a.P_BOU.surf, "mm²")

                Select Case a.c_typ
                    Case METAL.e_typ_elt_connec.corniere
                        ' For the P_BOU bolts, the width row uses b, whereas the S_bou section
                        ' used h.
                        If corn Then Call RTFTab_LineDIM(rtf, "9937", b / 1000)
                End Select
                ' The vertical spacing eV is left out when the connector position is ensemble.
                If a.c_pos <> e_pos_elt_connec.ensemble Then
                    Call RTFTab_LineDIM(rtf, "9941", a.P_BOU.eV)
                End If
                Call RTFTab_LineEFP(rtf, "9943", a.P_BOU.T1b)

                ' In the table style, the pure-shear row and the two bearing rows appear only when
                ' T1b is positive. The paragraph style prints them unconditionally.
                If a.P_BOU.T1b > 0 Then
                    Call RTFTab_LineTX(rtf, "taux maxi cisaillement pur" & RTF_CRLF & "(effort dans boulon: T=" & valEFP(r.P_txtrxMAX_Ty_valTb, True) & ")",
                        r.P_txtrxMAX_Ty, "numax=" & r.P_txtrxMAX_Ty_numax & RTF_CRLF & "Ty=" & valEFP(r.P_txtrxMAX_Ty_valTy, True))

                    Call RTFTab_LineTX(rtf, "9988", r.txtrv_prm_pdia_prm)
                    Call RTFTab_LineTX(rtf, "9987", r.txtrv_prm_pdia_att)

                End If

                If r.P_txtrxMAX_Nx > 0 Then
                    Call RTFTab_LineTX(rtf, "taux maxi traction pure" & RTF_CRLF & "(effort dans boulon: N=" & valEFP(r.P_txtrxMAX_Nx_valNb, True) & ")",
                    r.P_txtrxMAX_Nx, "numax=" & r.P_txtrxMAX_Nx_numax & RTF_CRLF & "Nx=" & valEFP(r.P_txtrxMAX_Nx_valNx, True))
                End If
                ' The combined shear and tension row also needs a positive Nx_valNx. A positive NT
                ' ratio with zero axial force therefore shows nothing.
                If r.P_txtrxMAX_NT > 0 And r.P_txtrxMAX_Nx_valNx > 0 Then
                    Call RTFTab_LineTX(rtf, "taux maxi cisaillement+traction" & RTF_CRLF & "(effort dans boulon: T=" & valEFP(r.P_txtrxMAX_Ty_valTb, True) &
                                            RTF_CRLF & "N=" & valEFP(r.P_txtrxMAX_Nx_valNb, True) & " )",
                                            r.P_txtrxMAX_NT, "numax=" & r.P_txtrxMAX_NT_numax & RTF_CRLF & "Ty=" & valEFP(r.P_txtrxMAX_Ty_valTy, True) & RTF_CRLF & "Nx=" & valEFP(r.P_txtrxMAX_Nx_valNx, True))
                End If
                ' The last argument is 2 when the N1 ratio exceeds 1 and 0 otherwise. For example,
                ' 1.05 passes 2 and 0.8 passes 0. The row's caption text carries the stored
                ' formula and the admissible value.
                If r.P_txtrxMAX_N1 > 0 Then Call RTFTab_LineTX(rtf, "taux maxi N1 (flexion aile cornière)" & RTF_CRLF & "=" & r.P_txtrxMAX_N1_formule & RTF_CRLF & "=" & valEFP(r.P_txtrxMAX_N1_valADM, True),
                                     r.P_txtrxMAX_N1, "numax=" & r.P_txtrxMAX_N1_numax & RTF_CRLF & "N=" & valEFP(r.P_txtrxMAX_N1_valNb, True), IIf(r.P_txtrxMAX_N1 > 1, 2, 0))

                ' This table is closed with the extra True argument, unlike the other tables in
                ' this routine.
                Call RTFtab_end(rtf, True)
            Else
                Call rtfPusin(rtf, -17, True)
                Call rtfPusinV(rtf, -55, a.P_BOU.surf)
                Select Case a.c_typ
                    Case METAL.e_typ_elt_connec.corniere
                        If corn Then Call rtfPusinV(rtf, -63, b)
                End Select
                If a.c_pos <> e_pos_elt_connec.ensemble Then
                    Call rtfPusinV(rtf, -59, a.P_BOU.eV * 1000)
                End If
                Call rtfPusinV(rtf, -57, a.P_BOU.T1b * 1000)

                ' The paragraph style uses shorter captions, without the bolt forces shown in the
                ' table style.
                Call P_TxTrv(rtf, "taux maxi cisaillement pur", r.P_txtrxMAX_Ty, "numax=" & r.P_txtrxMAX_Ty_numax)

                Call RTFTab_LineTX(rtf, "9988", r.txtrv_prm_pdia_prm)
                Call RTFTab_LineTX(rtf, "9987", r.txtrv_prm_pdia_att)

                If r.P_txtrxMAX_Nx > 0 Then
                    Call RTFTab_LineTX(rtf, "taux maxi traction pure", r.P_txtrxMAX_Nx, "numax=" & r.P_txtrxMAX_Nx_numax)
                End If
                If r.P_txtrxMAX_NT > 0 And r.P_txtrxMAX_Nx_valNx > 0 Then
                    Call RTFTab_LineTX(rtf, "taux maxi cisaillement+traction", r.P_txtrxMAX_NT, "numax=" & r.P_txtrxMAX_NT_numax)
                End If
                If a.P_BOU.pb_pince Then
                    Call rtfPimag(rtf, -62, True, 0, 0, 0)
                End If
            End If

            ' For a DoubleSolive connection, an extra paragraph is printed after the P_BOU section
            ' in either style.
            If a.DoubleSolive Then
                Call rtfPRINT(rtf, -132, True)
            End If
        End If

        ' The block-tearing and bolt-tension sections exist only in the table style. With uRTF
        ' False, nothing more is written.
        If uRTF Then
            ' The block-tearing table is opened when any one of the three ratios is positive. Once
            ' opened, the beam-web row and the carried-connector row are printed even if their own
            ' ratio is zero.
            If (r.txtrv_sec_bloc > 0 Or r.txtrv_c2_bloc > 0 Or r.txtrv_c1_bloc > 0) Then
                Call RTFTab_LineStart(rtf, "Arrachement par bloc (EC3 6.5.2.2)", True, True, , , "-320")

                Call RTFTab_LineTX(rtf, "Ame Poutre Portée", r.txtrv_sec_bloc, "", 999)
                Call RTFtab_set_Align(2, 1)
                ' Identical admissible values for both signs of Fy give a single row. Otherwise a
                ' row for Fy>0 and a row for Fy<0 are printed, each with its own effective area.
                If r.Bloc2_VeffSUP = r.Bloc2_VeffINF Then
                    Call RTFTab_LineEFP(rtf, "Fy Adm", r.Bloc2_VeffSUP, "Av.eff=" & Format_SEC(r.Bloc2_AvEffSUP))
                Else
                    Call RTFTab_LineEFP(rtf, "Fy Adm pour Fy>0", r.Bloc2_VeffSUP, "Av.eff=" & Format_SEC(r.Bloc2_AvEffSUP))
                    Call RTFTab_LineEFP(rtf, "Fy Adm pour Fy<0", r.Bloc2_VeffINF, "Av.eff=" & Format_SEC(r.Bloc2_AvEffINF))
                End If
                ' Rows for the admissible axial force Fx appear only when the connection has a
                ' positive maximum axial force MaxNx.
                If a.MaxNx > 0 Then
                    Call RTFTab_LineEFP(rtf, "Fx Adm pour Fx>0", r.Bloc2_Neff, "Av.eff=" & Format_SEC(r.Bloc2_AnEff))
                End If
                Call RTFtab_set_Align(1, 1)

                Call RTFTab_LineTX(rtf, "Ame Connecteurs (élément porté)", r.txtrv_c2_bloc, "", 999)
                Call RTFtab_set_Align(2, 1)
                Call RTFTab_LineEFP(rtf, "Fy Adm", r.BlocC2_Veff, "Av.eff=" & Format_SEC(r.BlocC2_AvEff))
                If a.MaxNx > 0 Then
                    Call RTFTab_LineEFP(rtf, "Fx Adm pour Fx>0", r.BlocC2_Neff, "Av.eff=" & Format_SEC(r.BlocC2_AnEff))
                End If
                Call RTFtab_set_Align(1, 1)

                ' The supporting-side connector leg is checked only when there are P_BOU bolts.
                If a.P_BOU.dia > 0 Then
                    Call RTFTab_LineTX(rtf, "Aile Connecteurs (élément porteur)", r.txtrv_c1_bloc, "", 999)
                    Call RTFtab_set_Align(2, 1)
                    Call RTFTab_LineEFP(rtf, "Fy Adm", r.BlocC1_Veff, "Av.eff=" & Format_SEC(r.BlocC1_AvEff))
                    Call RTFtab_set_Align(1, 1)
                End If
                Call RTFtab_end(rtf)
            End If

            ' The bolt-tension table needs both a positive MaxNx and P_BOU bolts. It lists the
            ' candidate N1 values as indented rows, with the pillar-flange value printed only when
            ' it is positive.
            If a.MaxNx > 0 And a.P_BOU.dia > 0 Then
                'traction boulons
                Call RTFTab_LineStart(rtf, "Traction dans les boulons porteurs", True, True, , , "-320")
                Call RTFtab_set_Align(2, 1)
                Call RTFTab_LineEFP(rtf, "N1 boulon", r.Pv, "=0.8*\symbol s" & RTFindice("adm") & "*As")
                Call RTFTab_LineEFP(rtf, "N1 cornière", r.C1N1)
                If r.PfN1 > 0 Then Call RTFTab_LineEFP(rtf, "N1 aile poteau", r.PfN1)
                Call RTFtab_set_Align(1, 1)
                ' r.n1 is printed unindented after the candidates, as the admissible N1 retained
                ' by the calculation.
                Call RTFTab_LineEFP(rtf, "N1 admissible", r.n1)
                Call RTFtab_end(rtf)
            End If

        End If
    End Sub

#End Region
End Module
