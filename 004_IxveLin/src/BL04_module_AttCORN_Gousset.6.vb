' Produces the calculation note for a de04 gusset attachment, which joins a primary bar to
' Att04.nbre_diag secondary bars. Output goes to RTF tables when uRTF is set and to plain printed
' lines otherwise. BL04_Ed reads its section switches from the de04 edit options and the ED04_
' flags. It echoes bars, materials and applied forces, then runs BL04_calcul before printing
' combinations, extreme forces, bolt results, errors, bolt detail, weld and block-tearing checks,
' points and quantities. State is shared through the module-level Att04 record and prim_type, and
' every RTF table opened here is closed with RTFtab_end before the next section starts.
Option Strict Off
Option Explicit On

Partial Module BL04_module_AttCORN_Gousset

    ' dialoguer EDition attache POTEAU DALLE

    Public Sub BL04_Ed(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
        Dim EC3_VerifBloc As tEC3_VerifBloc
        Dim EnTete As Boolean
        Dim Noeud As t_bl4_bou_res
        ' Indexed by material number: the primary bar and each diagonal set the flag of their own
        ' material, so two bars of one material set the same flag and ImprMatSel receives one flag
        ' per material, not one per bar.
        Dim lst_msec(100) As Boolean
        ' Stays empty in RTF mode; in printed mode the extreme-force and recap sections fill it
        ' from COMMUN.imag and pass it to every row printer of that section.
        Dim cmat As String = ""
        ' The same variable is handed to every BL04_calcul_NbrBou call in the detail section, so
        ' all bars share it.
        Dim uPRef3_3_10_3 As Boolean

        ' Option snapshot taken once for de04; the section-quantity switch near the end reads the
        ' option table again instead of this copy.
        Dim AttOptED As BOLERO1.t_AttOptED = BOLERO1.AttOptED(e_typeAtt.de04)
        ' Decides the layout: membrure adds two primary-member rows (Principal 1 and 2) to the
        ' force and bolt sections, while poteau enables the weld section instead.
        prim_type = BL04_TypePrim(True)

        uLong_Renamed = 1

        ' Shared by both primary-member bolt calculations in the detail section; each diagonal
        ' passes its own C_Bloc in that slot instead.
        EC3_VerifBloc = Nothing

        If AttOptED.BarSec Then
            ' True only for a C or L primary section and passed as the primary row's flag; for a
            ' diagonal the same slot receives whether its position is both.
            Dim pro_FormSteel As Boolean = (Att04.prim_section.pro.typ = e_SectionForm.C Or Att04.prim_section.pro.typ = e_SectionForm.L)
            RTF_module.rtfPtitre(rtf, "Barres attachées")
            Dim colonne As String = "Principal"
            If uRTF Then
                RTFtab_TabSec_ini(rtf)
                RTFtab_TabSec_lin(rtf, colonne, Att04.prim_section, Att04.prim_numat, pro_FormSteel)
                ' Diagonals are numbered from 1, so with nbre_diag = 0 the table holds only the
                ' primary row.
                For i As Short = 1 To Att04.nbre_diag
                    RTFtab_TabSec_lin(rtf, "Secondaire " & i, Att04.diag(i).section, Att04.diag(i).numat, Att04.diag(i).POsition = e_pos_l.both)
                Next
                RTFtab_end(rtf)
            Else
                Call BOLERO1.ImprSec(colonne, Att04.prim_section, True, pro_FormSteel, Att04.prim_numat, False, 1000)
                For i As Short = 1 To Att04.nbre_diag
                    Call BOLERO1.ImprSec("diag " & i, Att04.diag(i).section, False, Att04.diag(i).POsition = e_pos_l.both, Att04.diag(i).numat, True, 1)
                Next

            End If
        End If

        If AttOptED.BarSecMat Then
            RTF_module.rtfSTL(rtf, 1)
            lst_msec(Att04.prim_numat) = True
            For i As Short = 1 To Att04.nbre_diag
                lst_msec(Att04.diag(i).numat) = True
            Next
            Call RTF_module.ImprMatSel(lst_msec, rtf)
        End If

        ' Applied forces on the primary members are echoed only for membrure; a poteau primary has
        ' no Fx01/Fx02 block.
        If AttOptED.CHAeff1 AndAlso prim_type = e04_prim_type.membrure Then
            RTF_module.rtfPtitre(rtf, 297)
            If uRTF Then
                Call BOLERO1.ini_rtftab_eff("", rtf, "Fx01", "Fx02", "", True)
            Else
                Call RTF_module.rtfPimag(rtf, 300)
            End If
            Call BOLERO1.PrnEff(rtf, BOLERO1.effg)
        End If

        If AttOptED.CHAeff2 Then
            RTF_module.rtfPtitre(rtf, 298)
            If uRTF Then
                ' Column headers follow the diagonal count: with nbre_diag = 2, IIf yields Fx1,
                ' Fx2 and an empty third header.
                Call BOLERO1.ini_rtftab_eff("", rtf, "Fx1", IIf(Att04.nbre_diag > 1, "Fx2", ""), IIf(Att04.nbre_diag > 2, "Fx3", ""), True)
            Else
                Call RTF_module.rtfPimag(rtf, 299)
            End If
            Call BOLERO1.PrnEff(rtf, BOLERO1.effd)
        End If

        If AttOptED.CmbPerso Then
            Call CBU_Module.editRDMcmb(rtf)
        End If


        ' The sections above echo input data, while everything below prints fields such as MaxEff,
        ' bou_res, nberr and lsterr, so the calculation runs at this point.
        BL04_calcul()


        If AttOptED.CmbAuto Then
            BOLERO1.ATT_EdCmbAuto(rtf)
        End If

        If AttOptED.EffMax Then
            RTF_module.rtfPtitre(rtf, 301)
            If uRTF Then
                Call BOLERO1.ini_rtftab_effmax("", rtf, "", "Fx", "", True, "", 4)
            Else
                Call RTF_module.rtfPimag(rtf, 302)
                cmat = COMMUN.imag(303)
            End If

            If prim_type = e04_prim_type.membrure Then

                ' Each member gets two rows, its maximum and its minimum Fx, each printed with the
                ' combination that produced it.
                Call BL04_Ed_MaxFx(rtf, "Principal 1", "MaxFx", Att04.memb1_MaxEff.CmbMaxFx, Att04.memb1_MaxEff.MaxFx, cmat)
                Call BL04_Ed_MaxFx(rtf, "Principal 1", "MinFx", Att04.memb1_MaxEff.CmbMinFx, Att04.memb1_MaxEff.MinFx, cmat)

                Call BL04_Ed_MaxFx(rtf, "Principal 2", "MaxFx", Att04.memb2_MaxEff.CmbMaxFx, Att04.memb2_MaxEff.MaxFx, cmat)
                Call BL04_Ed_MaxFx(rtf, "Principal 2", "MinFx", Att04.memb2_MaxEff.CmbMinFx, Att04.memb2_MaxEff.MinFx, cmat)
            End If
            For i As Short = 1 To Att04.nbre_diag
                Call BL04_Ed_MaxFx(rtf, "Diag " & i, "MaxFx", Att04.diag(i).MaxEff.CmbMaxFx, Att04.diag(i).MaxEff.MaxFx, cmat)
                Call BL04_Ed_MaxFx(rtf, "Diag " & i, "MinFx", Att04.diag(i).MaxEff.CmbMinFx, Att04.diag(i).MaxEff.MinFx, cmat)
            Next

            Call RTF_module.RTFtab_end(rtf)
        End If

        'RECAPITULATIF des EFFORTS
        If ED04_Recap Then
            RTF_module.rtfPtitre(rtf, 304)
            If uRTF Then
                Call RTF_module.RTFtab_Raz()
                ' Column 1 names the element and columns 2 to 6 hold ratios, grouped under a
                ' shared Taux heading by the second title row.
                Call RTF_module.RTFtab_inicol(1, "Eléments", 3, "", "", 1, "G", 5)
                Call RTF_module.RTFtab_inicol_tx(2, "BCis", 2, 5)
                Call RTF_module.RTFtab_inicol_tx(3, "PdiaG", 2, 5)
                Call RTF_module.RTFtab_inicol_tx(4, "PdiaL", 2, 5)
                Call RTF_module.RTFtab_inicol_tx(5, "Lnet", 2, 5)
                Call RTF_module.RTFtab_inicol_tx(6, "Max", 2, 5)

                Call RTF_module.RTFtab_Xtitre(1, "", 1)
                Call RTF_module.RTFtab_Xtitre(2, "Taux", 2, 6)
                Call RTF_module.RTFtab_Start(rtf, "", False, True, Ed_Unit, 3)
            Else
                Call RTF_module.rtfPimag(rtf, 305)
                Call RTF_module.rtfPimag(rtf, 306)
                cmat = COMMUN.imag(307)
            End If

            If prim_type = e04_prim_type.membrure Then
                ' The same Noeud variable is passed to every row here and is then printed itself
                ' as the Maximum row.
                Call BL04_Ed_BouRes(rtf, "Principal 1", Att04.memb1_bou_res, cmat, Noeud)
                Call BL04_Ed_BouRes(rtf, "Principal 2", Att04.memb2_bou_res, cmat, Noeud)
            End If

            For i As Short = 1 To Att04.nbre_diag
                Call BL04_Ed_BouRes(rtf, "Diag " & i, Att04.diag(i).bou_res, cmat, Noeud)
            Next

            Call BL04_Ed_BouRes(rtf, "Maximum", Noeud, cmat, Noeud)

            Call RTF_module.RTFtab_end(rtf)


        End If

        ' The error list is printed only when the option is set and at least one error was
        ' recorded.
        If AttOptED.lsterr And Att04.nberr > 0 Then
            Call BOLERO1.Ed_LstErr(Att04.nberr, Att04.lsterr, rtf)
        End If

        'DETAIL REPETITION DES BOULONS

        If ED04_BouDon Then
            If uRTF Then

                RTF_module.rtfPtitre(rtf, "#-613#")

                ' These notes are written before the bolt table so they appear under its title.
                If Att04.FiletageNoCis Then
                    Call RTF_module.rtfPimag(rtf, -60)
                End If

                If Att04.DeformationGenante Then
                    Call RTF_module.rtfPimag(rtf, -61)
                End If
                'PREPARE LES COLONNES DU TABLEAU RTF
                'effectue une remise à zéro du tableau RTF
                RTF_module.RTFtab_Raz()

                Call RTF_module.RTFtab_inicol(1, "Eléments", 3, "", "", 1, "G", 5)
                Call RTF_module.RTFtab_inicol(2, "Qualité", 2, "", "", 1, "G", 5)
                Call RTF_module.RTFtab_inicol_DIM(3, "Diam", 1.5)
                Call RTF_module.RTFtab_inicol_DIM(4, "Trou", 1.5)
                Call RTF_module.RTFtab_inicol_num(5, "Nbre", 1.5, "C")
                Call RTF_module.RTFtab_inicol_DIM(6, "Trusq.", 1.5)
                Call RTF_module.RTFtab_inicol_DIM(7, "Pince1", 1.8)
                Call RTF_module.RTFtab_inicol_DIM(8, "Dist.", 1.5)
                Call RTF_module.RTFtab_inicol_DIM(9, "Pince2", 1.8)

                Call RTF_module.RTFtab_Start(rtf, "", True, True, Ed_Unit)

                If prim_type = e04_prim_type.membrure Then
                    Call BL04_Ed_BouRes2(rtf, "Principal 1", Att04.memb1_bou_cal, Att04.memb1_bou_res)
                    Call BL04_Ed_BouRes2(rtf, "Principal 2", Att04.memb2_bou_cal, Att04.memb2_bou_res)
                End If


                For i As Short = 1 To Att04.nbre_diag
                    Call BL04_Ed_BouRes2(rtf, "Secondaire " & i, Att04.diag(i).bou_cal, Att04.diag(i).bou_res)
                Next
                Call RTF_module.RTFtab_end(rtf)

            End If

        End If

        'DETAIL NOMBRE DE BOULLONS
        '-------------------------
        If ED04_Detail Then
            If uRTF Then
                RTF_module.rtfPtitre(rtf, -7)
            End If
            ini_EC3_3_10_3 = False     'init la reference du document
            If prim_type = e04_prim_type.membrure Then
                ' The label taken from imagex is used both for the printed titles and, suffixed
                ' with 1 or 2, as the row label given to the calculation.
                Dim colonne As String = COMMUN.imagex(308, 1)
                ' In printed mode each bar gets its own title; in RTF mode the -7 heading above
                ' covers all bars.
                If Not uRTF Then Call RTF_module.rtfPtitre(rtf, "Principal " & colonne & " 1")
                Call BL04_calcul_NbrBou(Att04.memb1_bou_cal, Att04.memb1_MaxEff.MaxFx, Att04.memb1_MaxEff.MinFx, True, Att04.prim_section, Att04.prim_numat, Att04.memb1_bou_res, EC3_VerifBloc, True, rtf, colonne & " 1", uPRef3_3_10_3)
                If Not uRTF Then Call RTF_module.rtfPtitre(rtf, "Principal " & colonne & " 2")
                Call BL04_calcul_NbrBou(Att04.memb2_bou_cal, Att04.memb2_MaxEff.MaxFx, Att04.memb2_MaxEff.MinFx, True, Att04.prim_section, Att04.prim_numat, Att04.memb2_bou_res, EC3_VerifBloc, True, rtf, colonne & " 2", uPRef3_3_10_3)
            End If

            For i As Short = 1 To Att04.nbre_diag
                If Not uRTF Then Call RTF_module.rtfPtitre(rtf, "Secondaire " & i)
                Call BL04_calcul_NbrBou(Att04.diag(i).bou_cal, Att04.diag(i).MaxEff.MaxFx, Att04.diag(i).MaxEff.MinFx, Att04.diag(i).POsition = e_pos_l.both, Att04.diag(i).section, Att04.diag(i).numat, Att04.diag(i).bou_res, Att04.diag(i).C_Bloc, True, rtf, "Secondaire " & i, uPRef3_3_10_3)
            Next

            ' Runs once, after every bar's bolt count has been calculated and written.
            Call BL04_Ed_VerifBloc(rtf)

        End If

        ' Weld and gusset-on-weld results are written only for a poteau primary and only in RTF
        ' mode.
        If prim_type = e04_prim_type.poteau And ED04_Weld And uRTF Then
            Call BL_Soudures.WELD_Ed(Att04.weld, rtf, "#-757#")
            Call RTF_module.RTFTab_LineStart(rtf, "vérification du gousset sur soudure", False, True, 4, 2, "-320", 7)
            Call RTF_module.RTFTab_LineDIM(rtf, "épaisseur", Att04.PGOU_e, "", 0)
            Call RTF_module.RTFTab_Line(rtf, "matériau", NomMateriau(Att04.PGOU_numat), , , 0)
            Call RTF_module.RTFTab_LineTX(rtf, "taux de travail", Att04.PGOU_txWPOT, "", 3)
            Call RTF_module.RTFtab_end(rtf)
        End If
        ' The block-tearing section is skipped when PGOU_BlockShearing equals 1; otherwise only
        ' diagonals with a positive BlocTxTrv are reported.
        If (Att04.PGOU_BlockShearing <> 1) Then
            Dim ED04_BlocTx As Boolean = False
            For i As Short = 1 To Att04.nbre_diag
                With Att04.diag(i)
                    If .BlocTxTrv > 0.0# Then
                        ' The title is written once, at the first reported diagonal: if diagonal 1
                        ' has ratio 0 and diagonal 2 has 0.4, the title appears just before
                        ' diagonal 2's table.
                        If ED04_BlocTx = False Then
                            ED04_BlocTx = True
                            Call RTF_module.rtfPtitre(rtf, "vérification gousset par arrachement de blocs")
                            ' Without RTF, a notice is printed and the loop ends, so no diagonal
                            ' table is produced in printed mode.
                            If (uRTF = False) Then
                                COMMUN.Print(Nued, "uniquement dans la note RTF")
                                Call COMMUN.stl()
                                Exit For
                            End If

                        End If
                        ' One small table per reported diagonal: traction force, the two failure
                        ' lines, the von Mises stress and the resulting ratio.
                        Call RTF_module.RTFTab_LineStart(rtf, "secondaire " & i, True, True, 6, 2, "-320", 7)
                        Call RTF_module.RTFTab_LineEFP(rtf, "effort maxi de traction (Ft,Ed)", .MaxEff.MaxFx, "", 0)
                        Call Gusset_FailureLine_Ed(1, .Line1, rtf)
                        Call Gusset_FailureLine_Ed(2, .Line2, rtf)
                        Call RTF_module.RTFTab_LinePRS(rtf, "contrainte de von mises", .BlocSigV)
                        Call RTF_module.RTFTab_LineTX(rtf, "taux de travail", .BlocTxTrv)
                        Call RTF_module.RTFtab_end(rtf)
                    End If
                End With
            Next
        End If
        'Point de vérification TABLEAU RECAPITULATIF EPURE par POINT
        '-----------------------------------------------------------
        If ED04_Points Then Call BL04_Ed_Points(rtf)

        ' The bolt list is built first and then printed, so its print call depends on this build
        ' step.
        If AttOptED.MétréBOU Then
            Call A04_Métré_LstBou()
            Call BOLERO1.ATT_Métré_LstBou_Ed(rtf)
        End If

        ' As with bolts, the section list is assembled before it is printed.
        If BOLERO1.AttOptED(e_typeAtt.de04).MétréSEC Then
            Call A04_Métré_LstSec()
            Call BOLERO1.ATT_Métré_LstSec_Ed(rtf)
        End If

    End Sub

End Module
