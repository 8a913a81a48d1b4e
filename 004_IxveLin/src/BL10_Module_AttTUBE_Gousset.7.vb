' Sets up default data for a tube-to-gusset connection held in the shared att10 record, reads
' clevis and gusset settings for one diagonal from parsed keyword lines, folds the computed work
' ratios into governing maxima, and writes the report. BL10_Init sets the joint type and then
' calls BL10_Data_Def. BL10_Data_Def and BL10_Load_Gchp both read values that DecompCfgStr or an
' earlier parse has left in the shared xac/xas/xad/xai token arrays, where index 1 is the first
' token. BL10_Init_Gchp copies the O5_GChp_* globals as they stand when it is called. BL10_Ed runs
' BL10_calcul before the sections that print computed results.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility
Imports RTFENGINECOMLib


Partial Module BL10_Module_AttTUBE_Gousset



#Region "Inclusion du module de calcul"


    ''' <summary>
    ''' Rebuilds att10 from scratch: an IPE 300 main section, one active diagonal at 45 degrees with
    ''' a second prepared at -45, bolt and weld materials, and the O5_GChp_* clevis defaults read
    ''' from configuration.
    ''' </summary>
    Sub BL10_Data_Def()
        Dim nu As Short

        ' Replaces the whole record, so nothing from a previous joint survives, and resizes sgn_yl
        ' and LD_axe to A10_MAXDIAG.
        att10 = New t_att10(0)
        ReDim sgn_yl(A10_MAXDIAG), LD_axe(A10_MAXDIAG)
        uLong_Renamed = 1

        ''les soudures
        WELD_Init(att10.PWLD)

        ' Loads section number and properties for IPE 300 into sec_ini.
        Profcar_metre("IPE", 300, att10.sec_ini.nuprf, att10.sec_ini.car, att10.sec_ini.pro, 0)

        'general

        With att10
            .PGOU_NoVerifPince = False
            .NoVerif_EpChp = False
            .PGOU_numat_ini = S235.nu

            .BouFic = "ORDINAIR"
            .BouClasse.ClasBou = 8.8

            .prim_tourne = False

            ' The weld material is looked up by its name "E36".
            .P_numat = nuMatAcier : .WLD_numat = NuMaterio("E36", False, -2147484)
            .PGOU_dx_avant = 0# : .PGOU_dx_arriere = 0#
            .PGOU_PostTrait = 0

            ' nbre_diag is 2 only while diagonal 1 is built and copied into slot 2; it is set back
            ' to 1 further down.
            .nbre_diag = 2
            nu = 1
            With .diag(nu)
                .numat = nuMatAcier
                .angle = 45
                .tourne = False
                Profcar_metre("TCARF", 1003, .sec_ini.nuprf, .sec_ini.car, .sec_ini.pro, 0)
                ' BL10_Init_Gchp reads the O5_GChp_* globals as they are now; the configuration
                ' reload at the end of this routine only affects later calls.
                BL10_Init_Gchp(.gchp)
                .gchp.debord = 0#
                .gchp.Bou_Pince1_ini = -1.5 : .gchp.Bou_Pince2_ini = -1.5
                .gchp.Jeu_Chape = 0.01 : .gchp.jeu_prim = 0.01
                .gchp.BouDiaIni = 12
                .gchp.Bou_NX = 1
                .gchp.Bou_NY = 1
                .gchp.Gou_Pen = False
                .gchp.Chp_E_ini = 0.01
                .gchp.Gou_E_ini = 0.01
                .gchp.Gou_Asoud_ini = -0.7
                .gchp.Chp_Asoud_ini = -0.7
                ' This second assignment overrides the earlier 12, so the diagonal starts with
                ' BouDiaIni = 14.
                .gchp.BouDiaIni = 14
                .gchp.BouJeu = -2147484
                .CopieDiag1 = True ' True: pour ne pas editer les diagonales 2,3,4 etc ...
            End With
            ' Diagonal 2 takes diagonal 1's settings, except for its angle.
            .diag(2) = .diag(1) : .diag(2).angle = 135
            .prim_angle = 90
            ' Only diagonal 1 stays active, with diagonal 2 mirrored at -45 degrees, ready if
            ' nbre_diag is raised.
            .nbre_diag = 1
            .diag(1).angle = 45
            .diag(2).angle = -45

        End With

        att10.GOU_e = 0.01

        Etude = ""
        TitreStructure = ""
        TitreAttache = ""
        ATT_nbbar = 1


        With att10
            .P_nurev = 0
            .prim_tourne = False


            ' Reads the BL10_BOU entry, with "ORDINAIR 8.8" as the default text, into the token
            ' arrays. Token 1 replaces BouFic and token 2 replaces ClasBou, overriding the values
            ' set above.
            DecompCfgStr("BL10_BOU", "ORDINAIR 8.8", False, "")
            .BouFic = xac(1)
            .BouClasse.ClasBou = xas(2)
            .P_numat = nuMatAcier
            .WLD_numat_ini = NuMaterio("S235", False, -2147484)

        End With

        ' The six tokens map in order to the O5_GChp_* globals. If the default text is what gets
        ' parsed, EChp_mini = 0.01, EGou_Def = 0, GOU_PEN = 0, Lng_PEN = 0.1, Bou_Dia = 12 and
        ' NbBouX = 1.
        DecompCfgStr("BL10_DEFAUT_GCHP", ".01 0 0 0.100  12 1", False, "")
        O5_GChp_EChp_mini = xad(1)
        O5_GChp_EGou_Def = xas(2)
        O5_Gchp_GOU_PEN = xai(3)
        O5_Gchp_Lng_PEN = xas(4)
        O5_Gchp_Bou_Dia = xai(5)
        O5_GChp_NbBouX = xai(6)
        ' A count of zero is raised to 1, so at least one bolt column is always kept.
        If O5_GChp_NbBouX = 0 Then O5_GChp_NbBouX = 1



    End Sub




    ''' <summary>
    ''' Sets the joint type before loading defaults; a zoom redraw happens only when fRedess is
    ''' True.
    ''' </summary>
    Sub BL10_Init(Optional ByRef fRedess As Boolean = False)

        ATT_typ = e_JType.TubeGusset
        BL10_Data_Def()
        If fRedess Then cmdZoom(0, False)

    End Sub



    ''' <summary>
    ''' Applies one parsed keyword line to gchp. Token 2 selects the group and tokens 3 onward give
    ''' its values. For example, BOU_X 2 60 40 40 sets Bou_NX = 2, Bou_dx_ini = 60 and both
    ''' Bou_Pince values to 40. An unknown keyword leaves gchp unchanged.
    ''' </summary>
    Sub BL10_Load_Gchp(ByRef gchp As t10_GChp)
        Dim s As String
        'lecture des parametres
        s = xac(2)
        Select Case s

            Case "PENETR"
                With gchp
                    ' Under Option Strict Off the integer token is converted to Boolean, so any
                    ' nonzero value turns penetration on.
                    .Gou_Pen = xai(3)
                    .Pen_L_ini = xas(4)
                End With

            Case "GOU_DIM"
                With gchp
                    .Gou_E_ini = xad(3)
                    .Gou_B_ini = xad(4)
                    .Gou_H_ini = xad(5)
                    .Gou_Coin = xad(6)
                End With

            Case "GOU_POS"
                With gchp
                    .Gou_Nb = xai(3)
                    .Gou_Pos = xai(4)
                    .GOU_numat = xai(5)
                End With


            Case "BOU_DIA"
                gchp.BouDiaIni = xai(3)


            Case "BOU_X"
                With gchp
                    .Bou_NX = xai(3)
                    .Bou_dx_ini = xad(4)
                    .Bou_Pince1_ini = xad(5)
                    .Bou_Pince2_ini = xad(6)
                End With

            Case "BOU_Y"
                With gchp
                    .Bou_NY = xai(3)
                    .Bou_dy_ini = xad(4)
                End With

            Case "CHP_DIM"
                With gchp
                    .Chp_E_ini = xad(3)
                    .Chp_B_ini = xad(4)
                    .Chp_H_ini = xad(5)
                End With

            Case "SOUDURE"
                gchp.Chp_Asoud_ini = xad(3)
                gchp.Gou_Asoud_ini = xad(4)

            Case "JEUX"
                gchp.Jeu_Chape = xad(3)
                gchp.jeu_prim = xad(4)

        End Select

    End Sub

    ''' <summary>
    ''' Works out the governing work ratio for each diagonal and for the whole joint. zmax is not
    ''' reset between diagonals, so diag(i).txtrv is the largest ratio found over diagonals 1 to i.
    ''' iZmax and numour record which check governed, coded as -i*10 minus a check number; for
    ''' example, the screw check on diagonal 2 gives -24.
    ''' </summary>
    Private Sub BL10_CalTxMax()


        Dim numour As Short
        Dim i As Short
        Dim j As Single
        Dim iZmax As Short
        Dim jx As Single ' Px ou Pcis
        Dim clasZmax As Single
        Dim jBlocMax As Single
        Dim zmax As Single


        iZmax = 0
        numour = -1 : jx = 0.0# : jBlocMax = 0.0#

        zmax = 0.0#
        With att10
            For i = 1 To .nbre_diag
                ' blocage
                jBlocMax = maxi(jBlocMax, .diag(i).P_Bloc.txtrv)

                'plaque
                jx = maxi(jx, .diag(i).gchp.PGOU_Pdia)

                'vis
                If zmax < .diag(i).gchp.SGOU_txtrv Then zmax = .diag(i).gchp.SGOU_txtrv : iZmax = 13 : numour = -i * 10 - 4

                'gousset
                If .diag(i).gchp.Gou_Pen Then
                    If zmax < .diag(i).gchp.Pen_Sou_txtrv Then zmax = .diag(i).gchp.Pen_Sou_txtrv : iZmax = 14 : numour = -i * 10 - 7
                    If zmax < .diag(i).gchp.Pen_Tub_txtrv Then zmax = .diag(i).gchp.Pen_Tub_txtrv : iZmax = 10 : numour = i
                Else
                    If zmax < j Then zmax = j : iZmax = 11 : numour = -i * 10 - 8
                    If zmax < .diag(i).gchp.W_TubChp_txtrv Then zmax = .diag(i).gchp.W_TubChp_txtrv : iZmax = 14 : numour = -i * 10 - 7
                    If zmax < .diag(i).gchp.W_ChpGou_txtrv Then zmax = .diag(i).gchp.W_ChpGou_txtrv : iZmax = 14 : numour = -i * 10 - 7
                End If

                ' The bolt ratio is stress over class strength; for example, 320/640 gives 0.5.
                ' With no positive strength it is forced to 2, which avoids a division by zero and
                ' makes the check exceed 1.
                If .BouClasse.sig > 0 Then
                    j = .diag(i).gchp.Bou_Sigma / .BouClasse.sig
                Else
                    j = 2
                End If

                If zmax < j Then zmax = j : iZmax = 12 : numour = -i * 10 - 5
                .diag(i).txtrv = zmax

            Next i

            .PGOU_PdiaMAX = jx

            ' The plate ratio is the largest plate value divided by coefPdia and PGOU_fy; for
            ' example, 200/1/235 gives about 0.85. It then competes with the largest block-shear
            ' ratio.
            .PGOU_txtrv = maxis(jx / .coefPdia / .PGOU_fy, jBlocMax, -939393, -939393, -939393, -939393, -939393)
            If zmax < .PGOU_txtrv Then zmax = .PGOU_txtrv : iZmax = 13 : numour = -4

            '--------------------------------------------------------------


            .txtrv = .PGOU_txtrv
            ' The joint ratio is the largest of the plate ratio and every diagonal ratio.
            For i = 1 To .nbre_diag
                .txtrv = maxi(.txtrv, .diag(i).txtrv)
            Next i

        End With

    End Sub


    ''' <summary>
    ''' Resets one clevis/gusset group to the O5_GChp_* defaults plus fixed spacing, gap, count and
    ''' position values. A zero NbBouX is also corrected in the global itself.
    ''' </summary>
    Sub BL10_Init_Gchp(ByRef g As t10_GChp)
        With g
            .GOU_numat = S235.nu
            .Chp_E_ini = O5_GChp_EChp_mini
            .Gou_E_ini = O5_GChp_EGou_Def
            .Gou_Pen = (O5_Gchp_GOU_PEN <> 0)
            .Pen_L_ini = O5_Gchp_Lng_PEN
            .BouDiaIni = O5_Gchp_Bou_Dia
            .Bou_Pince1_ini = -1.5
            .Bou_Pince2_ini = -1.5
            If O5_GChp_NbBouX = 0 Then O5_GChp_NbBouX = 1
            .Bou_NX = O5_GChp_NbBouX
            .Bou_NY = 1
            .Bou_dx_ini = -3
            .Bou_dy_ini = -3
            .Jeu_Chape = 0.01
            .jeu_prim = 0.01
            .Gou_Nb = 1
            .Gou_Pos = e_alignt_plan.Devant
        End With

    End Sub
#Region "Protocole"

    ''' <summary>
    ''' Writes the joint report. Each section is switched by an AttOptED(10) flag or an ED10_*
    ''' global. uRTF chooses between RTF tables and the ImprSec plain output.
    ''' </summary>
    Sub BL10_Ed(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        ' Indexed by material number, so every material number used must lie between 0 and 100.
        Dim imat(100) As Boolean

        Dim i As Short
        Dim j As Integer
        Dim iu As Short
        Dim sTitre As String
        Dim iColDiag, iColBar, iFx, iEffMaxa, iFymin As Short

        With AttOptED(10)


            If .lieu Then BL_EdDon_Lieu(rtf)

            ' barres et contreventement
            If .BarSec Then

                rtfPtitre(rtf, "Barres attachées", "", False, False, False, False, False, False)

                sTitre = "Principal"
                If uRTF Then
                    RTFtab_TabSec_ini(rtf, "", 4, False)
                    RTFtab_TabSec_lin(rtf, sTitre, att10.sec, att10.P_numat, False, 1, -2147484)
                    For i = 1 To att10.nbre_diag
                        iu = i
                        RTFtab_TabSec_lin(rtf, "Secondaire " & i, att10.diag(iu).sec, att10.diag(iu).numat, False, 1, -2147484)
                    Next
                    RTFtab_end(rtf, False)
                Else
                    ImprSec(sTitre, att10.sec, True, True, att10.P_numat, False, 1)
                    For i = 1 To att10.nbre_diag
                        iu = i
                        ImprSec("Secondaire " & i, att10.diag(iu).sec, False, False, att10.diag(iu).numat, False, 1)
                    Next
                End If
            End If

            ' matériaux
            If .BarSecMat Then
                ' les matériaux utilisés : barres + goussets
                '---------------------------------------
                imat(att10.P_numat) = True
                ' Plate and weld materials are marked only when set (positive); diagonal materials
                ' are always marked.
                If att10.PGOU_numat > 0 Then imat(att10.PGOU_numat) = True
                If att10.WLD_numat > 0 Then imat(att10.WLD_numat) = True
                For i = 1 To att10.nbre_diag
                    iu = i
                    imat(att10.diag(iu).numat) = True
                    imat(att10.diag(iu).gchp.GOU_numat_cal) = True
                Next i
                ImprMatSel(imat, rtf)

            End If

            'effort dans chaque diagonale
            If .CHAeff1 Or .CHAeff2 Then
                rtfSTL(rtf, 1)
                Ed_EffDonDiag(rtf)
            End If

            '' cmb perso (RDM6
            If .CmbPerso Then editRDMcmb(rtf, 0)


            '' cmb auto
            BL10_calcul(Nothing)
            If .CmbAuto Then ATT_EdCmbAuto(rtf)


            'Efforts maxi
            If .EffMax And uRTF Then

                rtfPtitre(rtf, "efforts maxi", "", False, False, False, False, False, False)

                RTFtab_Raz()
                iColDiag = 0
                RTFtab_inicol_num(iColDiag, "Diag", 1.5, "C")
                iColBar = 0
                RTFtab_inicol_num(iColBar, "Barre", 1.5, "C")
                iFx = 0
                RTFtab_inicol_EFP(iFx, "FxMin", 0)

                iEffMaxa = 0
                If EffMax_NomMax Then RTFtab_inicol(iEffMaxa, "Types de maximum", 2.5, "", "", 1, "G", 5)
                iFymin = 0
                If EffMax_LibCmb Then RTFtab_inicol(iFymin, "Détails combinaisons", 8.5, "", "", 1, "G", 5)

                RTFtab_Start(rtf, "", True, True, Ed_Unit <> 0, 0)
                ' Each diagonal gives one row for a positive MaxFx and one for a negative MinFx; a
                ' diagonal with both at zero gives no row.
                For i = 1 To att10.nbre_diag
                    If iColDiag <> 0 Then RTFtab_val(iColDiag, i, 0, False, e_ZeroMode.formated)
                    If iColBar <> 0 Then RTFtab_val(iColBar, ATT_info(1).bar(i).num, 0, False, e_ZeroMode.formated)
                    j = i ' efforts Max

                    If att10.diag(j).MaxFx > 0 Then
                        RTFtab_val(iFx, att10.diag(j).MaxFx, 0, False, e_ZeroMode.formated)
                        If iEffMaxa > 0 Then RTFtab_text(iEffMaxa) = "MaxFx"
                        If iFymin > 0 Then RTFtab_text(iFymin) = CasMax_Libellé(att10.diag(j).MaxFx_nucmb)
                        RTFtab_WriteLine(rtf, False, False, False, 0, False)
                        RTFtab_init_Text()
                    End If
                    If att10.diag(j).MinFx < 0 Then
                        RTFtab_val(iFx, att10.diag(j).MinFx, 0, False, e_ZeroMode.formated)
                        If iEffMaxa > 0 Then RTFtab_text(iEffMaxa) = "MinFx"
                        If iFymin > 0 Then RTFtab_text(iFymin) = CasMax_Libellé(att10.diag(j).MinFx_nucmb)
                        RTFtab_WriteLine(rtf, False, False, False, 0, False)
                    End If
                Next i
                RTFtab_end(rtf, True)
            End If

            ' ''  résultats des calculs
            If ED10_Res_Calcul Then
                ' The secondary-bar check is printed unless SBAR_NoVerif is set; BL10_Cal_Diag is
                ' then called with True and the report target.
                If att10.SBAR_NoVerif = False Then BL10_Ed_Verif_SBAR(rtf)

                BL10_Cal_Diag(True, rtf)
                BL10_Ed_VerifBloc(rtf)

            End If

            ' '' verif soudures au brut
            If ED10_PWLD Then
                WELD_Ed(att10.PWLD, rtf, "#-757#")

                ' After the weld report comes a small table for the gusset on its weld: thickness
                ' GOU_e, material PGOU_numat and ratio PGOU_txWPOT.
                RTFTab_LineStart(rtf, "vérification du gousset sur soudure", False, True, 4, 2, "-320", 7)
                RTFTab_LineDIM(rtf, "épaisseur", att10.GOU_e, "", 0)
                RTFTab_Line(rtf, "matériau", NomMateriau(att10.PGOU_numat), "", "", 0, "")
                RTFTab_LineTX(rtf, "taux de travail", att10.PGOU_txWPOT, "", 3)
                RTFtab_end(rtf, False)

            End If

            '' les points
            If ED10_Points Then BL10_Ed_Points(rtf)

            ' metre des boulons
            If .MétréBOU Then
                A10_Métré_LstBou()
                ATT_Métré_LstBou_Ed(rtf)
            End If


            If .MétréSEC Then
                A10_Métré_LstSec()
                ATT_Métré_LstSec_Ed(rtf)
            End If



        End With

    End Sub

    ''' <summary>
    ''' Prints block-shear tables only for diagonals whose P_Bloc or S_Bloc ratio is positive.
    ''' titreOk makes the heading appear once, just before the first such diagonal.
    ''' </summary>
    Private Sub BL10_Ed_VerifBloc(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        Dim titreOk, Zok As Boolean
        Dim i, iu As Short

        For i = 1 To att10.nbre_diag
            iu = i

            Zok = False
            With att10.diag(iu)
                If .P_Bloc.txtrv > 0 Or .S_Bloc.txtrv > 0 Then Zok = True

                ' '' etat du bloc plaque
                If Zok Then
                    If Not titreOk Then
                        titreOk = True
                        rtfPtitre(rtf, "#-787# (EC3 1-8 3.10.2)", "", False, False, False, False, False, False)
                    End If

                    RTFTab_LineStart(rtf, "#-778# " & i, True, True, 9, 2, "-320", 7)
                    ' The main-side block uses the joint gusset thickness att10.GOU_e; the
                    ' diagonal side uses that diagonal's gchp.GOU_e.
                    EC3_BlocCis_Editer(.P_Bloc, rtf, att10.GOU_e)

                    EC3_BlocCis_Editer(.S_Bloc, rtf, att10.diag(iu).gchp.GOU_e)

                    RTFtab_end(rtf, False)
                End If
            End With
        Next i

    End Sub


    ''' <summary>
    ''' Lists the plate outline points and then the bolts, with hole diameters. It only writes
    ''' anything in RTF mode.
    ''' </summary>
    Private Sub BL10_Ed_Points(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        Dim i As Short
        Dim iPosBou As Short
        Dim iX, iY As Short
        Dim iTrou As Short
        Dim jj As Short


        rtfPtitre(rtf, "Liste des points", "", False, False, False, False, False, False)

        If uRTF Then
            RTFtab_Raz()
            ' Column 1 is fixed, so the section labels and numbering below are written straight to
            ' index 1.
            RTFtab_inicol_num(1, "num", 3, "C")
            RTFtab_inicol_DIM(iX, "XG", 2)
            RTFtab_inicol_DIM(iY, "YG", 2)
            RTFtab_inicol_DIM(iTrou, "\symbol f" & RTFindice("tr"), 2)
            ' Adds the remarks column only if at least one bolt lies outside the interior of the
            ' outline, and stops at the first such bolt.
            For i = 1 To att10.nbou
                If att10.bou(i).pos <> e_PosSurPoly2d.int_poly Then
                    RTFtab_inicol(iPosBou, "Remarques", 5, "", "", 1, "G", 5)
                    Exit For
                End If
            Next
            RTFtab_Start(rtf, "", False, True, True, 0)
            RTFtab_init_Text()
            RTFtab_text(1) = msgout(-762, "", "", "")
            RTFtab_WriteLine(rtf, False, False, False, 1, False)
            For i = 1 To att10.PGOU_np
                RTFtab_init_Text()
                RTFtab_val(1, i, 0, False, e_ZeroMode.formated)
                RTFtab_val(iX, att10.PGOU(i).x, 0, False, e_ZeroMode.formated)
                RTFtab_val(iY, att10.PGOU(i).y, 0, False, e_ZeroMode.formated)
                RTFtab_WriteLine(rtf, False, False, False, 0, False)
            Next i


            RTFtab_init_Text()
            RTFtab_text(1) = msgout(-613, "", "", "")
            RTFtab_WriteLine(rtf, False, False, False, 1, False)
            For i = 1 To att10.nbou
                jj = i
                RTFtab_init_Text()
                RTFtab_val(1, i, 0, False, e_ZeroMode.formated)
                RTFtab_val(iX, att10.bou(jj).xg, 0, False, e_ZeroMode.formated)
                RTFtab_val(iY, att10.bou(jj).yg, 0, False, e_ZeroMode.formated)
                RTFtab_val(iTrou, att10.bou(jj).dtr, 0, False, e_ZeroMode.formated)

                If iPosBou > 0 Then
                    ' Bolts inside the outline get no remark; bolts on it or outside it are
                    ' flagged.
                    Select Case att10.bou(jj).pos
                        Case e_PosSurPoly2d.sur_poly
                            RTFtab_text(iPosBou) = "Pince!!!"
                        Case e_PosSurPoly2d.ext_Poly
                            RTFtab_text(iPosBou) = "En dehors!!!"
                    End Select
                End If
                RTFtab_WriteLine(rtf, False, False, False, 0, False)
            Next i
            RTFtab_end(rtf, False)
        End If

    End Sub
#End Region

#End Region


End Module
