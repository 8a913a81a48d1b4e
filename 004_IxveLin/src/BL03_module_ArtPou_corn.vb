' Holds the shared input At3_don and results At3_res of one bolted connection, where a connecting
' section C_Sec joins member sections P_SEC and S_sec through bolt groups P_BOU and S_bou. It sets
' defaults, loads and saves the .BLF03 data file and its .BLG03 display options, calculates, and
' draws a plan or perspective view. It also writes RTF reports, answers template codes, appends
' result blocks to ficlia and runs trial-and-error optimisers. BL03_calcul is the hub: it builds
' force envelopes over every node and bar, then reruns BL03_calcul_Att on At3_don and sets cal.
' Readers dispatch each decoded line on xac(1) and write straight into At3_don and module globals.
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports IxveLin.COMMUN
Imports IxveLin.CMN_PTQ_ATT
Imports IxveLin.RTF_module
Imports IxveLin.GRAPH
Imports IxveLin.uti
Imports IxveLin.bl_graph
Imports RTFENGINECOMLib

''' <summary>
''' Every public routine here works on the single pair At3_don and At3_res held below, so only one
''' connection's data is live in this module at a time.
''' </summary>
Module BL03_module_ArtPou_corn

    '------------------------------------------------------------------------------------------BL03
    Const attTYP As Short = 3
    ''' <summary>
    ''' Configuration section name passed to GcfgSng and DecompCfgStr when this connection's
    ''' settings are read.
    ''' </summary>
    Const nprg As String = "ML_ATT03"

    ''' <summary>
    ''' Display options for this connection type, loaded from OptAffAtt(attTYP) by ini_OA;
    ''' BL03_graph refreshes it before drawing, so the drawing routines read the current options.
    ''' </summary>
    Private OA As t_OptAffAtt

    ''' <summary>
    ''' Data file offered by default; BL03_Load_Cfg fills it from the configuration, proposing the
    ''' standard sample file only when that file exists and an empty name otherwise.
    ''' </summary>
    Public UTI2_A03_DefaultFile As String

    ''' <summary>
    ''' Input of the connection, read and written in place by nearly every routine here; BL03_calcul
    ''' also writes its envelope fields (MaxNb, MaxEff, MaxNx, MinNx, MaxAbsRy) and cal back into
    ''' it.
    ''' </summary>
    Public At3_don As t_At3_don
    ''' <summary>
    ''' Results of the last BL03_calcul_Att run on At3_don; read by the drawing, reports, template
    ''' codes and the ficlia blocks.
    ''' </summary>
    Public At3_res As t_Att3_res


    ''' <summary>
    ''' Sets the defaults of a new connection. P_typ picks the layout: POU gives a right angle
    ''' between the members and is drawn by G_ART_POUPOU, any other value gives angle 0 and, for
    ''' POT, G_ART_POUPOt. Lengths are held in metres, so jeu of 10 mm is stored as 0.01. NoInitData
    ''' skips the global data reset done by init_données_prog. The routine ends with redess so the
    ''' new defaults are shown at once.
    ''' </summary>
    Public Sub BL03_init(ByRef P_typ As TypObjetML, Optional ByRef NoInitData As Boolean = False)

        Dim dum As Short

        If Not NoInitData Then
            init_données_prog(True, False)
        End If

        ' uLong_Renamed is set to 1.0 here and again in BL03_graph before any geometry is built.
        uLong_Renamed = 1.0

        ATT_typ = e_JType.Clip_AngleSimple

        LireFicBou("ORDINAIR", False)

        With At3_don
            'le métal doux -------------------------------------------------------------------
            .C_numat = S235.nu
            .Classe_bou = 8.8
            .P_typ = P_typ
            If .P_typ = TypObjetML.POU Then
                .angle = PI / 2
            Else
                .angle = 0
            End If
            ' Only these _INI notch values are restored by BL03_Load_SEC1; the GRUG_SUP, GRUG_INF
            ' and GRUG_LAT lines written by BL03_Save are skipped on reading.
            .grug_sup_ini.h = 0
            .grug_sup_ini.l = 0
            .grug_inf_ini.h = 0
            .grug_inf_ini.l = 0
            .grug_lat_ini.h = 0
            .grug_lat_ini.l = 0


            ' profcar_metre fills the number, characteristics and profile data of the connecting
            ' section in one call; dum receives an output that is not used here.
            profcar_metre("CAI", "120", .C_Sec.nuprf, .C_Sec.car, .C_Sec.pro, dum)
            .GdAile_Porteur = False

            ' Overlap tolerance between profiles, read from key OPT.CAL_RECOUVR of section nprg
            ' with 0 passed as default value.
            .ProfilesCollisionTolerance = GcfgSng(nprg, "OPT.CAL_RECOUVR", 0)

            'le corn--------------------------------------------------------------------------
            .c_typ = e_typ_elt_connec.corniere
            .c_pos = e_pos_elt_connec.ensemble
            .jeu = 10 / 1000
            .C_Dz = 0
            .C_PosZ = 2 ' position verticale du corn relativement à la maille supplémentaire
            .C_lng_ini = 0

            .DoubleSolive = True

            ' Bolt defaults: S_bou has 3 bolts of diameter 12 at a 25 mm pince, P_BOU 2 bolts of
            ' 12 at 30 mm; distances are stored in metres, diameters as plain numbers.
            .S_bou.dia = 12
            .S_bou.nbre = 3
            .S_bou.pince = 25 / 1000
            .S_bou.trusq = -500 / 1000

            .P_BOU.dia = 12
            .P_BOU.nbre = 2
            .P_BOU.pince = 30 / 1000
            .P_BOU.trusq = -500 / 1000
            .dz = 0

            'le vertical porté par l'horizontal
            profcar_metre("IPE", 300, .P_SEC.nuprf, .P_SEC.car, .P_SEC.pro, dum)
            .P_numat = nuMatAcier

            'le horizontal porté par le vertical (services)
            profcar_metre("IPE", 240, .S_sec.nuprf, .S_sec.car, .S_sec.pro, dum)
            .S_numat = nuMatAcier

        End With

        redess()


    End Sub
    ''' <summary>
    ''' Makes sure the shared display option table is initialised for this connection type through
    ''' BL_ini_OA, then loads OA from entry attTYP.
    ''' </summary>
    Private Sub ini_OA()

        BL_ini_OA(e_JType.Clip_AngleSimple)
        OA = OptAffAtt(attTYP)

    End Sub
    ''' <summary>
    ''' Draws the plan view when P_typ is POT. Notches are computed first, the device is set up and
    ''' cleared for the screen, and the frame or title is drawn unless the output is a layer. Then
    ''' come the check message, pince and trusq values with a 1/1000 factor, the face of P_SEC, and
    ''' the view that matches that face. dz and the gaps DyEntreVue and DxEntreVue are changed only
    ''' for the drawing and put back at the end, so later calculations see their former values.
    ''' </summary>
    Public Sub G_ART_POUPOt(ByRef qtyp As e_Periph_graph, Optional ByRef qfic As String = "")

        BL03_calcul_grugeage(At3_don)

        Dim yuk, xuk, zuk As Single

        Ginit(qtyp, qfic)
        If qtyp = e_Periph_graph.ecran Then
            Gclear()
        End If
        LicenseEDU_GraphicMSG()
        Gdegre()


        G_Gzon = False
        ' Abs makes both calque and its negative value skip the frame and, further down, the check
        ' message.
        If Abs(qtyp) <> e_Periph_graph.calque Then
            ' Aff_Tpl(nutpl) chooses the frame: 2 a template, 1 the MLcartouche block, 0 a bare
            ' title; any other value draws none of them.
            Select Case Aff_Tpl(nutpl)
                Case 2
                    TPL_draw(qtyp)
                Case 1
                    MLcartouche(qtyp)
                Case 0
                    Aff_Titre_Graphique(qtyp)
            End Select
        End If

        Dim ikuk As Short = 0
        GCsizeTXT(ikuk)

        'raz warning opt affichage ---------------------------------------------------------

        zuk = At3_don.dz
        ' The vertical offset dz is kept in zuk and zeroed so the view is drawn with no offset; it
        ' is restored right after the view call.
        At3_don.dz = 0

        'erreurs ou warning opt affichage ---------------------------------------------------------

        If At3_don.cal And Abs(qtyp) <> e_Periph_graph.calque Then
            ' The check is shown only after a calculation (cal): the ratio txtrv goes in as a
            ' percentage, e.g. 0.874 gives 87, and the OK flag needs neither a pince problem nor a
            ' collision.
            MsgAssOK(Round(At3_don.txtrv * 100), At3_don.pb_pince = False And At3_don.pb_colli = False, "")


        End If

        BL03_calcul_pince_trusq(At3_don, 1 / 1000)

        ' xuk keeps DyEntreVue and yuk keeps DxEntreVue; the end of the routine puts them back
        ' crosswise, which returns each to its own value. Meanwhile the gaps are divided by 1000,
        ' e.g. 50 becomes 0.05, the same scale as the metre values in At3_don.
        xuk = DyEntreVue
        yuk = DxEntreVue
        DyEntreVue /= 1000
        DxEntreVue /= 1000


        ' face_prof_porteur must be set before it is tested just below; A03_Métré_LstBou reads the
        ' same field to choose the P_SEC value for the bolt grip.
        BL03_INI_FacePorteur(At3_don)

        If At3_don.face_prof_porteur = e_face_profil.ame Then
            ' Each axis flag is the general OA.Axe switch combined with the per-member one, so a
            ' member axis is drawn only when both are on.
            VuePlan_Attache_Poutre_Poteau_Ame(At3_don, 0, OA.Axe And OA.Elev_Axe_S, OA.Axe And OA.Elev_Axe_P, OA.notas, -1, At3_res)
        Else
            VuePlan_Attache_Poutre_Poteau_Aile(At3_don, OA.notas, 0, OA.Axe And OA.Elev_Axe_S, OA.Axe And OA.Elev_Axe_P, -1, At3_res)
        End If

        At3_don.dz = zuk

        ' galpha is called for every device except the screen.
        If qtyp <> e_Periph_graph.ecran Then  'trace de alpha
            galpha()
        End If

        DyEntreVue = xuk
        DxEntreVue = yuk

    End Sub
    ''' <summary>
    ''' Same sequence as G_ART_POUPOt for P_typ POU, without the dz reset and the face test, but
    ''' with an error list added to the frame; VuePlan_Attache_Solives_Poutre draws the single plan
    ''' view.
    ''' </summary>
    Public Sub G_ART_POUPOU(ByRef qtyp As e_Periph_graph, Optional ByRef qfic As String = "")

        BL03_calcul_grugeage(At3_don)

        Dim yuk, xuk As Single

        Ginit(qtyp, qfic)
        If qtyp = e_Periph_graph.ecran Then
            Gclear()
        End If
        LicenseEDU_GraphicMSG()
        Gdegre()

        'cartouche------------------------------------------------------------------------------
        If Abs(qtyp) <> e_Periph_graph.calque Then
            G_Gzon = False

            Select Case Aff_Tpl(nutpl)
                Case 2
                    TPL_draw(qtyp)
                Case 1
                    MLcartouche(qtyp)
                Case 0
                    Aff_Titre_Graphique(qtyp)
            End Select

            ' The error list is printed only when no template frame is used, the display option
            ' asks for errors and the last calculation recorded at least one error.
            If Aff_Tpl(nutpl) <> 2 And OA.Aff_NbErr > 0 And At3_don.nberr > 0 Then
                Gpoint(0, 99)
                glorg(CONSTANT.e_lorg.sup_gauche)
                Gtrait(TPLtxt)
                Gcsize(3.0, 0.6)

                BL03_Graph_LstErr(At3_don)
            End If

        End If

        Dim ikuk As Short = 0
        GCsizeTXT(ikuk)

        'erreurs ou warning opt affichage ---------------------------------------------------------

        If At3_don.cal And Abs(qtyp) <> e_Periph_graph.calque Then
            MsgAssOK(Round(At3_don.txtrv * 100), At3_don.pb_pince = False And At3_don.pb_colli = False, "")


        End If

        BL03_calcul_pince_trusq(At3_don, 1 / 1000)

        xuk = DyEntreVue
        yuk = DxEntreVue
        DyEntreVue /= 1000
        DxEntreVue /= 1000


        VuePlan_Attache_Solives_Poutre(At3_don, OA.Axe, OA.notas, -1, At3_res)

        If qtyp <> e_Periph_graph.ecran Then  'trace de alpha
            galpha()
        End If

        DyEntreVue = xuk
        DxEntreVue = yuk

    End Sub
    '****************************
    '*AFFICHAGE OPTIONS ÉCRAN**
    '****************************

    Public Sub BL03_Load_Cfg()

        ' Reads the drawing title, the two view numbers and the default data file of this
        ' connection type from the configuration, then the shared option set and the view options.
        With OptAffAtt(attTYP)
            .TitreDessin = GCfgStr(Prog, "BL3_TITRE.DESSIN", "", False)
        End With

        ' After each DecompCfgStr call xai(1) is taken as the view number, with "0" passed as the
        ' default text.
        DecompCfgStr("OptAff_Elev.DIV", "0", False, nprg)
        A03_Elev_nuCoupe = xai(1)
        DecompCfgStr("OptAff_Coupe.DIV", "0", False, nprg)
        A03_coupe_nuCoupe = xai(1)

        Dim t As String

        ' The sample Poutre sur poteau.BLF03 in dSTANDARD becomes the default only if it exists;
        ' otherwise the configured default falls back to an empty name.
        t = "Poutre sur poteau"
        If FichierExiste(dSTANDARD & t & ".BLF03", False) = False Then
            t = ""
        End If

        UTI2_A03_DefaultFile = GCfgStr(Prog, "UTI2_A03_DEFAULT.FILE", t, False)


        BL_GRAPH.OptAffAtt_Gcfg(e_JType.Clip_AngleSimple)

        BL03_Load_OptVue()


    End Sub


    ''' <summary>
    ''' Writes the RTF report chapters chosen in AttOptED(attTYP): location, data and combination
    ''' chapters first, then BL03_calcul, so that messages, results, maximum forces, piece details,
    ''' error list and bolt and section quantities reflect the current data. rtf may be Nothing; it
    ''' is handed unchanged to every rtf helper.
    ''' </summary>
    Public Sub BL03_Ed(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)

        Dim NumImageMSG As String

        With AttOptED(attTYP)
            If .lieu Then
                ' emplacement
                BL_EdDon_Lieu(rtf)
                Att_Ed_Lieu(rtf)
            End If

            '****************************
            '* CHAPITRE CARACTERISTIQUES
            '****************************
            If .CHAeff1 Then
                rtfPtitre(rtf, 318, "", False, False, False, False, False, False)
                Ed_EffDon(rtf, True, True)
            End If

            If .CmbPerso Then
                editRDMcmb(rtf, 0)  'edite les combinaisons perso
            End If


            BL03_calcul()

            At3_EdMsg(rtf, At3_don)

            '****************************
            '* CHAPITRE RES1
            '****************************

            At3_Ed_Cmn(rtf, At3_don, At3_res, .BarSec)

            '****************************
            '* CHAPITRE cmb
            '****************************
            If .CmbAuto Then
                ATT_EdCmbAuto(rtf)
            End If

            '****************************
            '* CHAPITRE EFF
            '****************************

            If .EffMax Then
                rtfPtitre(rtf, 301, "", False, False, False, False, False, False)
                ' With uRTF the maximum forces are written as a table from MaxNb, MaxNfo and
                ' MaxEff; without it an image reference is printed instead.
                If uRTF Then
                    Max_EditerEff(At3_don.MaxNb, At3_don.MaxNfo, At3_don.MaxEff, rtf)
                Else
                    rtfPimag(rtf, 302, True, 0, 0, 0)
                    NumImageMSG = imag(303, False, False)
                End If
            End If

            If .PiecesRES2 Then
                At3_EdRes_Detail(rtf, At3_don, At3_res)
            End If

            If .lsterr And At3_don.nberr > 0 Then
                ' msg is sized 0 to nberr and filled from 1, matching the 1-based numsg list; slot
                ' 0 stays empty.
                Dim msg(At3_don.nberr) As String
                For nmsg As Short = 1 To At3_don.nberr
                    msg(nmsg) = msgout(At3_don.numsg(nmsg), "", "", "")
                Next nmsg
                Ed_LstErr(At3_don.nberr, msg, rtf, False)
            End If

            ' Each quantity list is rebuilt just before it is written, so it follows the state
            ' left by the BL03_calcul call above.
            If .MétréBOU Then
                A03_Métré_LstBou()
                ATT_Métré_LstBou_Ed(rtf)
            End If

            If .MétréSEC Then
                A03_Métré_LstSec()
                ATT_Métré_LstSec_Ed(rtf)
            End If

        End With

    End Sub
    ''' <summary>
    ''' Builds the force envelope and then runs the final check. A first pass with MaxNb set to 0
    ''' only supplies S_bou.eN and S_bou.eV, used below as multipliers. For each node and bar, the
    ''' forces of every load case are combined by calculCMB and the extremes go into seven named
    ''' groups. Non-zero groups are stacked into MaxNfo and turned into MaxEff, whose extremes feed
    ''' the real BL03_calcul_Att run on At3_don.
    ''' </summary>
    Public Sub BL03_calcul()

        BL03_Ini_calcul(At3_don)

        Dim nCmbA, nCmbB, nCmbC, nCmbD, nCmbE As t_NewNuCmb

        Dim maxFx_grp As t_MaxNfo
        Dim minFx_grp As t_MaxNfo
        Dim maxFy_grp As t_MaxNfo
        Dim minFy_grp As t_MaxNfo
        Dim MaxRxyz_grp As t_MaxNfo
        Dim maxMz_grp As t_MaxNfo
        Dim minMz_grp As t_MaxNfo

        Dim nCmbMaxFx, nCmbMinFx, nCmbMaxFy, nCmbMinFy, nCmbMaxR, nCmbMaxMz, nCmbMinMz As t_NewNuCmb

        Dim sxbou As Single
        Dim sybou As Single

        Dim icas, ibar, inoe, inoe_Voile As Short
        ' One row per load case, so at most 80 cases; columns 1 and 3 hold the two force
        ' components and column 2 their resultant.
        Dim EffGRP(80, 3), CmbGRP(80, 3) As Double

        maxFx_grp.nom = "MaxFx" : minFx_grp.nom = "MinFx"
        maxFy_grp.nom = "MaxFy" : minFy_grp.nom = "MinFy"
        MaxRxyz_grp.nom = "Max|Rxy|" : maxMz_grp.nom = "MaxMzBou2" : minMz_grp.nom = "MinMzBou2"

        ' The first pass runs on xAt3_don and xAt3_res, filled by setFrom with MaxNb 0, and only
        ' sxbou and sybou are kept from it.
        Dim xAt3_don As New t_At3_don(0)
        Dim xAt3_res As New t_Att3_res
        xAt3_don.setFrom(At3_don)
        xAt3_don.MaxNb = 0

        BL03_calcul_Att(xAt3_don, xAt3_res)

        sxbou = xAt3_don.S_bou.eN
        sybou = xAt3_don.S_bou.eV

        '------------------------------------------------------------
        '-----------chgt general---------------------------------
        '------------------------------------------------------------
        With At3_don
            .MaxNb = 0
            ' A bar count of 0 is taken as 2, so each node is scanned for bars 1 and 2.
            If ATT_nbbar = 0 Then ATT_nbbar = 2
            For inoe = 1 To nbAtt
                For ibar = 1 To ATT_nbbar
                    inoe_Voile = inoe
                    ' Effort axial et cisaillement fléchissant  : Ix1 et iy1
                    For icas = 1 To nbcas
                        ' For each load case, component 1 of ATT_info(..).eff goes to column 1 and
                        ' component 2 to column 3.
                        EffGRP(icas, 1) = ATT_info(inoe_Voile).eff(ibar, icas, 1)
                        EffGRP(icas, 3) = ATT_info(inoe_Voile).eff(ibar, icas, 2)
                    Next
                    ' Of the calculCMB output, rows 1 and 2 of column 1 are read as minimum and
                    ' maximum of the first component, rows 5 and 4 of column 3 as minimum and
                    ' maximum of the second, and row 3 of column 2 as the maximum resultant.
                    calculCMB(EffGRP, CmbGRP, nCmbMaxFx, nCmbMinFx, nCmbA, nCmbMaxFy, nCmbMinFy)

                    ' Each group is updated with the combined value, the combination, the node and
                    ' the bar that produced it.
                    Max_MinGRP(minFx_grp, CmbGRP(1, 1), nCmbMinFx, inoe, ibar)
                    Max_MaxGRP(maxFx_grp, CmbGRP(2, 1), nCmbMaxFx, inoe, ibar)
                    Max_MinGRP(minFy_grp, CmbGRP(5, 3), nCmbMinFy, inoe, ibar)
                    Max_MaxGRP(maxFy_grp, CmbGRP(4, 3), nCmbMaxFy, inoe, ibar)

                    '⇒ EffGRP(ix3)  max de  racine ( Rx²+Ry²)
                    For icas = 1 To nbcas
                        ' Column 2 gets the resultant of each case, e.g. components 3 and 4 give
                        ' 5; only its maximum, row 3, is kept.
                        EffGRP(icas, 2) = Sqrt(ATT_info(inoe_Voile).eff(ibar, icas, 1) ^ 2 +
                                               ATT_info(inoe_Voile).eff(ibar, icas, 2) ^ 2)
                    Next icas
                    calculCMB(EffGRP, CmbGRP, nCmbB, nCmbC, nCmbMaxR, nCmbD, nCmbE)

                    Max_MaxGRP(MaxRxyz_grp, CmbGRP(3, 2), nCmbMaxR, inoe, ibar)
                    '----
                    If sxbou <> 0 Or sybou <> 0 Then
                        'reaction de l'encastrement du au cisaillement
                        For icas = 1 To nbcas
                            ' Column 1 is reused for component 1 times sxbou plus component 2
                            ' times sybou, e.g. 10 and 5 with 0.05 and 0.02 give 0.6. This block
                            ' runs only when at least one of the two multipliers is non-zero.
                            EffGRP(icas, 1) = ATT_info(inoe_Voile).eff(ibar, icas, 1) * sxbou +
                                              ATT_info(inoe_Voile).eff(ibar, icas, 2) * sybou
                        Next icas
                        calculCMB(EffGRP, CmbGRP, nCmbMaxMz, nCmbMinMz, nCmbB, nCmbC, nCmbD)

                        Max_MinGRP(minMz_grp, CmbGRP(1, 1), nCmbMinMz, inoe, ibar)
                        Max_MaxGRP(maxMz_grp, CmbGRP(2, 1), nCmbMaxMz, inoe, ibar)
                    End If 'sxbou <> 0 Or sybou <> 0 Then
                Next ibar   'barre et groupe de barre
            Next inoe   'noeud(s)

            '-------------------------
            'maxiqueMENT ENVELOPPE
            If minFx_grp.v <> 0 Then Max_Empile_nuCmb(.MaxNb, .MaxNfo, minFx_grp)
            ' A group whose retained value is exactly 0 adds no row to MaxNfo, so MaxNb counts
            ' only the non-zero groups, seven at most.
            If maxFx_grp.v <> 0 Then Max_Empile_nuCmb(.MaxNb, .MaxNfo, maxFx_grp)
            If minFy_grp.v <> 0 Then Max_Empile_nuCmb(.MaxNb, .MaxNfo, minFy_grp)
            If maxFy_grp.v <> 0 Then Max_Empile_nuCmb(.MaxNb, .MaxNfo, maxFy_grp)
            If MaxRxyz_grp.v <> 0 Then Max_Empile_nuCmb(.MaxNb, .MaxNfo, MaxRxyz_grp)
            If minMz_grp.v <> 0 Then Max_Empile_nuCmb(.MaxNb, .MaxNfo, minMz_grp)
            If maxMz_grp.v <> 0 Then Max_Empile_nuCmb(.MaxNb, .MaxNfo, maxMz_grp)
            Max_CalculEff(.MaxNb, .MaxNfo, .MaxEff, 3)

            ' MaxNx and MinNx start at 0, so MaxNx is never negative and MinNx never positive;
            ' e.g. rows with component 1 of 5 and 12 give MaxNx 12 and MinNx 0. MaxAbsRy is the
            ' largest absolute component 2.
            .MaxAbsRy = 0
            .MaxNx = 0
            .MinNx = 0
            For icas = 1 To .MaxNb
                .MaxAbsRy = maxi(.MaxAbsRy, Abs(.MaxEff(icas, 2)))
                .MaxNx = maxi(.MaxNx, .MaxEff(icas, 1))
                .MinNx = mini(.MinNx, .MaxEff(icas, 1))
            Next icas


        End With
        ' The real calculation runs with the envelope just stored in At3_don; cal then tells the
        ' drawing and message code that calculated values are present.
        BL03_calcul_Att(At3_don, At3_res)

        At3_don.cal = True

    End Sub
    ''' <summary>
    ''' Writes display options as keyword lines that BL03_OPTGRA_Load reads back: the shared part
    ''' through OPTGRA_Save_Cmn, then VUE_SOLPOU, VUE_POUPOT, TXT, SOL, ELEV.DIV and COUPE.DIV.
    ''' Output mode replaces any existing file at f.
    ''' </summary>
    Public Sub BL03_OPTGRA_save(ByRef f As String)

        '------------------------------------------------------------
        '-----------sauvegarde des options de graphisme-----------
        '------------------------------------------------------------
        Dim nusav As Short = FreeFile()
        FileOpen(nusav, f, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)

        OPTGRA_Save_Cmn(nusav, e_JType.Clip_AngleSimple, "")

        PrintLine(nusav, "VUE_SOLPOU " & AffVueAtt_SolPou_elev & " " & AffVueAtt_SolPou_Dessus & " " & AffVueAtt_SolPou_Cote)
        PrintLine(nusav, "VUE_POUPOT " & AffVueAtt_PouPot_elev & " " & AffVueAtt_PouPot_Dessus & " " & AffVueAtt_PouPot_Cote)
        PrintLine(nusav, "TXT        " & VueAtt_Nota_Interligne & " " & VueAtt_Prof_csize)
        PrintLine(nusav, "SOL        " & BL03_LngSol_Coupe)
        PrintLine(nusav, "ELEV.DIV   " & A03_Elev_nuCoupe)
        PrintLine(nusav, "COUPE.DIV  " & A03_coupe_nuCoupe)

        FileClose(nusav)


    End Sub
    '****************************
    '* sauvedRDM. fichier DONn'ées
    '   (.BLF attache article corn)
    '****************************
    Public Sub BL03_Save(ByRef fx As String)

        Dim opt_complete As Boolean
        Dim save_tout As Boolean
        Dim nusav As Short

        ' ATT_Save_Deb supplies the file number nusav and the flags opt_complete and save_tout;
        ' opt_complete adds the member blocks, connection type, forces and combinations, while
        ' save_tout False adds the result lines and quantity lists.
        ATT_Save_Deb(fx, e_JType.Clip_AngleSimple, opt_complete, nusav, save_tout, False)

        If opt_complete Then
            If At3_don.P_typ = TypObjetML.POU Then
                PrintLine(nusav, "  TYPE_ATT POU/POU")
            Else
                PrintLine(nusav, "  TYPE_ATT POU/POT")
            End If
        End If
        ' Booleans are written through CShort, so True becomes -1 and False 0; BL03_Load_GEN reads
        ' them back with a non-zero test.
        PrintLine(nusav, "  OPT_CALCUL " & CShort(At3_don.DeformationGenante) _
                  & " " & CShort(At3_don.FiletageNoCis) _
                  & " " & ChgComma(At3_don.ProfilesCollisionTolerance, "", "", "", "", "", ""))

        Dim T_I As String = ""

        ' Result lines are written only when save_tout is False, before the first FIN.
        If save_tout = False Then


            PrintLine(nusav, "")
            BL_Save_taux(nusav, At3_don.txtrv, "")

            PrintLine(nusav, "  'NBERR " & At3_don.nberr)

            PrintLine(nusav, "   'REGLE CM66")
        End If

        PrintLine(nusav, "FIN")

        '----------------------------
        'poteau ou poutre (porteur)
        '----------------------------
        If opt_complete Then
            ' The PRIM block holds the material and section of P_SEC; BL03_Load_PRIM reads it back
            ' up to its FIN.
            PrintLine(nusav, "PRIM")
            PrintLine(nusav, "  MAT   " & NomMateriau(At3_don.P_numat))

            SaveSec(nusav, "SECTION", At3_don.P_SEC, False)

            PrintLine(nusav, "FIN")
        End If

        '------------------------------------------------------------
        '-----------1ère piéce------------------------------
        '-----------sec 1(solives, chevrons, ailantes)------------
        '------------------------------------------------------------
        PrintLine(nusav, "SEC_1")
        If opt_complete Then
            ' The angle is stored in degrees through R2D and read back with D2R, so PI/2 is
            ' written as 90.
            PrintLine(nusav, "  ANGLE " & R2D(At3_don.angle))
            PrintLine(nusav, "  POS_Z " & ChgComma(At3_don.dz, "", "", "", "", "", ""))

            PrintLine(nusav, "  JEU   " & ChgComma(At3_don.jeu, "", "", "", "", "", ""))
            PrintLine(nusav, "  MAT   " & NomMateriau(At3_don.S_numat))
        End If
        ' le corniere
        Select Case At3_don.c_typ
            ' CONNEC_TYPE carries both c_typ and GdAile_Porteur: for corniere the flag picks
            ' L_GD_AILE or L_PT_AILE, the two values BL03_Load_SEC1 maps back. For a c_typ outside
            ' the four cases T_I keeps its empty start value.
            Case e_typ_elt_connec.Raidisseur : T_I = "RAID"
            Case e_typ_elt_connec.platine_about : T_I = "PLAT_ABOUT"
            Case e_typ_elt_connec.plat_plié : T_I = "PLAT_PLIE"
            Case e_typ_elt_connec.corniere : T_I = IIf(At3_don.GdAile_Porteur, "L_GD_AILE", "L_PT_AILE")
        End Select
        PrintLine(nusav, "  CONNEC_TYPE " & T_I)

        Select Case At3_don.c_pos
            Case e_pos_elt_connec.ensemble : T_I = "DOUBLE"
            Case e_pos_elt_connec.GAUCHE : T_I = "GAUCHE"
            Case e_pos_elt_connec.DROITE : T_I = "DROITE"
        End Select
        PrintLine(nusav, "  CONNEC_POS " & T_I)
        ' Written under the key CONNEC.POSZ with one value; the loader also accepts CONNEC_POSZ
        ' carrying the offset as a second value.
        PrintLine(nusav, "  CONNEC.POSZ " & At3_don.C_PosZ)
        PrintLine(nusav, "  CONNEC_DZ " & ChgComma(At3_don.C_Dz, "", "", "", "", "", ""))

        PrintLine(nusav, "  CONNEC_LNG  " & ChgComma(At3_don.C_lng_ini, "", "", "", "", "", ""))
        PrintLine(nusav, "  CONNEC_MAT " & NomMateriau(At3_don.C_numat))

        ' The last argument is True only when Called equals e_Called.CalledBy_AD.
        SaveSec(nusav, "CONNEC_SEC", At3_don.C_Sec, Called = e_Called.CalledBy_AD)
        'bou
        BL03_SaveBou(nusav, "BOU1", At3_don.P_BOU, At3_don.Classe_bou)
        PrintLine(nusav, "  DOUBLE_SOLIVE " & CShort(At3_don.DoubleSolive))

        BL03_SaveBou(nusav, "BOU2", At3_don.S_bou, At3_don.Classe_bou)
        ' The computed notches are written as well as the _INI values, but BL03_Load_SEC1 skips
        ' GRUG_SUP, GRUG_INF and GRUG_LAT and restores only the _INI lines.
        BL03_SaveGrug(nusav, "GRUG_SUP", At3_don.grug_sup)
        BL03_SaveGrug(nusav, "GRUG_INF", At3_don.grug_inf)
        BL03_SaveGrug(nusav, "GRUG_LAT", At3_don.grug_lat)

        BL03_SaveGrug(nusav, "GRUG_SUP_INI", At3_don.grug_sup_ini)
        BL03_SaveGrug(nusav, "GRUG_INF_INI", At3_don.grug_inf_ini)
        BL03_SaveGrug(nusav, "GRUG_LAT_INI", At3_don.grug_lat_ini)

        '2eme pièce
        If opt_complete Then
            SaveSec(nusav, "SECTION", At3_don.S_sec, False)            'sec 1
        End If

        '------------------------------------------------------------
        '-----------2ème piéce------------------------------
        '-----------sec 2(poutre, linteau ou poteau)-------------
        '------------------------------------------------------------
        Dim inoe As Short
        ' For each attachment from 1 to nbAtt an ATT.NUM line precedes its forces; BL03_Load_SEC1
        ' uses that line to route the following EFF lines to the right attachment.
        If opt_complete Then
            For inoe = 1 To nbAtt
                PrintLine(nusav, "")
                PrintLine(nusav, "  ATT.NUM " & inoe)
                ATT_Save_eff(nusav, inoe, 1)
                PrintLine(nusav, "")
            Next inoe      '-----fin de section globale

        End If

        PrintLine(nusav, "FIN")

        ' The combination data written here is read back by the CMB and CBA cases of BL03_Load.
        If opt_complete Then
            CBU_PrintFile(nusav, True)
            CmbAuto_PrintFile(nusav)
        End If

        '****************************
        '*EDITION METRE SECTION
        '****************************
        If Not save_tout Then

            ' Quantity lists are rebuilt from the current At3_don just before they are written.
            A03_Métré_LstBou()
            ATT_Métré_LstBou_SaveBLF(nusav)

            A03_Métré_LstSec()
            ATT_Métré_LstSec_SaveBLF(nusav)

        End If

        ' The file is closed before the save message and OnSaveBLF are called.
        FileClose(nusav)
        affmsg(-17, fx, "", "", "")
        If opt_complete Then
            OnSaveBLF(fx)
        End If

    End Sub
    ''' <summary>
    ''' Writes one bolt group as six lines prefixed with nom and a dot, e.g. BOU1.DIA, BOU1.NX,
    ''' BOU1.P1, BOU1.TQ, BOU1.MAT and BOU1.EY; class_bou goes in the MAT line.
    ''' </summary>
    Private Sub BL03_SaveBou(ByRef nusav As Short, ByRef nom As String, _
                            ByRef bou As t_bou_att, ByRef class_bou As Single)
        Dim t As String = "  " & nom & "."
        PrintLine(nusav, t & "DIA  " & bou.dia)
        PrintLine(nusav, t & "NX   " & bou.nbre)
        PrintLine(nusav, t & "P1   " & ChgComma(bou.pince, "", "", "", "", "", ""))
        PrintLine(nusav, t & "TQ   " & ChgComma(bou.trusq, "", "", "", "", "", ""))
        PrintLine(nusav, t & "MAT  " & ChgComma(class_bou, "", "", "", "", "", ""))
        PrintLine(nusav, t & "EY   " & ChgComma(bou.Dist_H, "", "", "", "", "", ""))
    End Sub
    ''' <summary>
    ''' One line per notch: the auto flag as -1 or 0, then h, l, chamfer type and chamfer value
    ''' passed together through ChgComma; BL03_LoadGrug reads them back at positions 2 to 6.
    ''' </summary>
    Private Sub BL03_SaveGrug(ByRef nusav As Short, ByRef nom As String, ByRef grug As t_grugeage)
        PrintLine(nusav, "  " & nom & " " & CShort(grug.auto) & " " _
                  & ChgComma(grug.h & " " & grug.l & " " & grug.typ_chanfrein & " " & grug.val_chamfrein, "", "", "", "", "", ""))
    End Sub

    Private Sub BL03_LoadGrug(ByRef grug As t_grugeage, ByRef old As Boolean)

        ' In a file older than version 2006.07 (old) every notch is marked automatic whatever its
        ' stored flag.
        grug.auto = xai(2) <> 0 Or old
        grug.h = xad(3)
        grug.l = xad(4)
        grug.typ_chanfrein = xai(5)
        grug.val_chamfrein = xad(6)

    End Sub
    ''' <summary>
    ''' Reads the single-line bolt format BOU_PRIM or BOU_SEC: diameter, count, pince, trusq, bolt
    ''' class and Dist_H at positions 2 to 7.
    ''' </summary>
    Private Sub BL03_LoadBou_1(ByRef bou As t_bou_att, ByRef class_bou As Single)
        bou.dia = xai(2)
        bou.nbre = xai(3)
        bou.pince = xad(4)
        bou.trusq = xad(5)
        class_bou = xad(6)
        bou.Dist_H = xad(7)

    End Sub
    ''' <summary>
    ''' Sets one bolt field per line, chosen by the key k, from the value at position 2.
    ''' </summary>
    Private Sub BL03_LoadBou_2(ByRef k As String, ByRef bou As t_bou_att, ByRef class_bou As Single)
        Select Case k
            Case "DIA" : bou.dia = xai(2)
            Case "NX" : bou.nbre = xai(2)
            Case "P1" : bou.pince = xad(2)
            Case "TQ" : bou.trusq = xad(2)
            Case "MAT" : class_bou = xad(2)
            Case "EY" : bou.Dist_H = xad(2)
        End Select

    End Sub
    '****************************
    '* lecture FICHIER DONNEES (.dtn)
    '   (.bl1 attache ou .bl3 article)
    '****************************

    Public Sub BL03_Load(ByRef f As String, Optional ByRef SaveName_LastNames As Boolean = True, _
                         Optional ByRef NoLoadAll As Boolean = False, Optional ByRef Merge As Boolean = False)

        ' Reads a .BLF03 data file into At3_don and the globals. Unless Merge, all data are reset
        ' first and some connection fields get defaults a file may not contain. Each top-level
        ' keyword opens a block whose reader stops at its own FIN. After reading, a .BLF03 name
        ' becomes the current file and may enter the recent list, its .BLG03 options may be
        ' loaded, and unless NoLoadAll the connection is calculated and redrawn.
        Dim cle As String = ""
        Dim avers As String = ""
        Dim averd As Single
        Dim ires As Short
        Dim oldfic As Boolean
        Dim nuatt As Short

        Dim z_l_lect As String = ""
        Dim drv_l_lect As String = ""
        Dim fic_l_lect As String = "" 'nom de fichier

        ' A missing file ends the call before any data is reset.
        If FichierExiste(f, True) = False Then Exit Sub

        '------------------------------------------------------------
        '-----------INITIALISATION DES DONNEES par effacement du fichier de données
        '------------------------------------------------------------
        If Not Merge Then
            init_données_prog(True, False)
            ' fic is set this early only for .BLF03 names, so messages issued while reading, such
            ' as the -62 report in BL03_Load_SEC1, name the file.
            If StrRight(f, ".BLF03", False) Then
                fic = f
            End If

        End If

        '------------------------------------------------------------
        '-----------OUVERTURE DU FICHIER DONNEES
        '------------------------------------------------------------
        SetCurrentCursor(Cursors.WaitCursor)

        Dim nufic As Short = FreeFile()



        FileOpen(nufic, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        ' On any reading error the cursor is reset and the exception rethrown, so the code after
        ' End Try does not run; the Finally block closes the file in both cases.
        Try

        InputLine1(nufic, cle, avers, averd)
        ' Val of the version token below 2006.07 marks an old file, e.g. 2005.1 is old and 2006.07
        ' is not; only the notch loader uses the flag.
        oldfic = Val(avers) < 2006.07

        Input(nufic, TitreAttache)

        ' Defaults for fields a file may not contain; a merge keeps the current values instead.
        If Not Merge Then

            'longueur de notice du corniere ML v2000
            At3_don.C_lng_ini = 0

            At3_don.C_PosZ = 2
            At3_don.C_Dz = 0

            At3_don.S_numat = numat_S235

            At3_don.C_numat = numat_S235 'initialisation nécessaire car
            'en cas de données à 0, la section du corn n'apparaîtra pas
            ATT_nbbar = 1
            ' One bar and one attachment are assumed until lines read below change them.
            nbAtt = 1


        End If

        ATT_typ = e_JType.Clip_AngleSimple

        While Not EOF(nufic)

            LectDecode(nufic, True, False)
            ' Each top-level keyword hands the open file to its block reader, which consumes lines
            ' up to its own FIN; unknown keywords at this level are skipped without a message.
            Select Case xac(1)
                '------------------------------------------------------------ 
                Case "GEN"
                    BL03_Load_GEN(NoLoadAll, nufic, nuatt)
                Case "PRIM"
                    BL03_Load_PRIM(nufic)
                    '------------------------------------------------------------ 
                Case "SEC_1"
                    BL03_Load_SEC1(NoLoadAll, nufic, nuatt, oldfic)

                    '-----------------------------------------------------------
                Case "CMB"
                    CBU_InputFile(nufic, ires)
                Case "CBA"
                    CmbAuto_InputFile(nufic)
                Case ""
            End Select

        End While      '-----------boucle while

        ' A file that leaves nbAtt at 0 still yields one attachment.
        If nbAtt = 0 Then
            nbAtt = 1
        End If


        ' A NeigeCoefExtrem of 0 after reading is replaced by 1.66.
        If NeigeCoefExtrem = 0 Then
            NeigeCoefExtrem = 1.66
        End If
        ' Here ires is passed only to CBU_InputFile; a positive value is reported.
        If ires > 0 Then affmsg(-300, ires, "", "", "")
        Catch
            SetCurrentCursor(Cursors.Default)
            Throw
        Finally
            FileClose(nufic)
        End Try

        'on sauve le nom du fichier dans les fichiers dernier ----------------------------
        If StrRight(f, ".BLF03", False) And Not Merge Then
            ' Only a non-merged .BLF03 becomes the current file and, with SaveName_LastNames,
            ' enters the recent list and the window caption; its folder becomes the default disc
            ' unless it is on A:, B: or under dSTANDARD.
            fic = f

            DecompNomFic(f, z_l_lect, drv_l_lect, ficref, fic_l_lect)

            If SaveName_LastNames Then
                saveder(f)
                maincaption(f)

                If z_l_lect <> "A:" And z_l_lect <> "B:" And Not StrLeft(UCase(f), UCase(dSTANDARD), False) Then
                    disc = z_l_lect & drv_l_lect
                    savDisc("")
                End If
            End If

            'chargement des options d'affichage pour les optiondess articulations et les attaches
            With OptAffAtt(attTYP)
                If .AutoLoad Then
                    ' The display options file shares the base name: StrDelRight drops the last
                    ' five characters, so PROJ.BLF03 gives PROJ.BLG03.
                    fic_l_lect = StrDelRight(f, 5) & "BLG03"
                    If FichierExiste(fic_l_lect, False) Then
                        BL03_OPTGRA_Load(fic_l_lect)
                    End If
                End If
            End With
        End If

        ' NoLoadAll skips both the force lines in SEC_1 and the calculation and redraw here.
        If NoLoadAll = False Then
            BL03_calcul()
            redess()
        End If
        SetCurrentCursor(Cursors.Default)

    End Sub
    ''' <summary>
    ''' Reads the GEN block up to FIN: connection type, calculation options, node number and
    ''' coordinates of attachment 1. Keys starting with ATT. go to ATT_Load_INFO with nuatt; any
    ''' other key goes to BL_LoadGen_Cmn.
    ''' </summary>
    Private Sub BL03_Load_GEN(ByRef NoLoadAll As Boolean, ByRef nufic As Short, ByRef nuatt As Short)

        While Not EOF(nufic)
            LectDecode(nufic, True, False)

            ' Keys are upper-cased here, unlike in the SEC_1 and PRIM readers, which compare them
            ' as read.
            Select Case UCase(xac(1))

                Case "TYPE_ATT"
                    Select Case xac(2)
                        ' A TYPE_ATT value other than POU/POU or POU/POT leaves P_typ unchanged.
                        Case "POU/POU" : At3_don.P_typ = TypObjetML.POU
                        Case "POU/POT" : At3_don.P_typ = TypObjetML.POT
                    End Select
                Case "OPT_CALCUL"
                    At3_don.DeformationGenante = xai(2) <> 0
                    At3_don.FiletageNoCis = xai(3) <> 0
                    At3_don.ProfilesCollisionTolerance = xad(4)

                ' NOEUD_NUM and NOEUD_XYZ always fill ATT_info(1).
                Case "NOEUD_NUM" : ATT_info(1).noe_num = xai(2)
                Case "NOEUD_XYZ" : With ATT_info(1)
                        .noe_X = xad(2)
                        .noe_Y = xad(3)
                        .noe_Z = xad(4)
                    End With

                Case "" ' lecture peu performante mais de toutes façons c'est pas ça qui va tout ralentir
                Case "FIN" : Exit While
                Case Else

                    Dim s As String = xac(1)
                    If wStrLeft(s, "ATT.") Then
                        ATT_Load_INFO(s, nuatt)
                    Else
                        'modifier BL_LoadGen si modif
                        BL_LoadGen_Cmn(NoLoadAll, e_JType.Clip_AngleSimple)
                    End If

            End Select

        End While      '-----------boucle while
    End Sub

    ''' <summary>
    ''' Reads the SEC_1 block up to FIN: S_sec and its material, geometry, connecting element, both
    ''' bolt groups in two formats, initial notches and, unless NoLoadAll, the forces. nuatt starts
    ''' at 1 and each ATT.NUM line switches it, so EFF lines load into the attachment last named.
    ''' Unknown keys are reported and reading continues.
    ''' </summary>
    Private Sub BL03_Load_SEC1(ByRef NoLoadAll As Boolean, ByRef nufic As Short, ByRef nuatt As Short, ByRef old As Boolean)
        '------------------------------------------------------------
        '-----------lecture 2ème piéce------------------------------
        '-----------sec 1(solives, chevrons, ailantes)------------
        '------------------------------------------------------------
        Dim s As String
        Dim ix As Short
        nuatt = 1
        While Not EOF(nufic)

            LectDecode(nufic, True, False)
            Select Case xac(1)
                Case "EFF1", "EFF"
                    If NoLoadAll = False Then ATT_Load_eff(nuatt, 1)

                Case "ATT.NUM" : nuatt = xai(2)
                Case "BARRE_NUM", "GROUP_NUM"
                    ' supposé deja lu

                Case "MAT" : At3_don.S_numat = NuMaterio(xac(2), False, -2147484)
                Case "SECTION" : LoadSec_m(At3_don.S_sec, "", 0, 2, 1)
                Case ""

                Case "ANGLE" : At3_don.angle = D2R(xad(2))
                Case "POS_Z" : At3_don.dz = xad(2)
                Case "JEU" : At3_don.jeu = xad(2)
                Case "CONNEC_TYPE"
                    ' GdAile_Porteur is reset to True on each CONNEC_TYPE line; only L_PT_AILE
                    ' sets it False, so any other type leaves it True.
                    At3_don.GdAile_Porteur = True
                    Select Case xac(2)
                        Case "RAID" : At3_don.c_typ = e_typ_elt_connec.Raidisseur
                        Case "PLAT_ABOUT" : At3_don.c_typ = e_typ_elt_connec.platine_about
                        Case "PLAT_PLIE" : At3_don.c_typ = e_typ_elt_connec.plat_plié
                        Case "L_GD_AILE" : At3_don.c_typ = e_typ_elt_connec.corniere
                        Case "L_PT_AILE" : At3_don.c_typ = e_typ_elt_connec.corniere : At3_don.GdAile_Porteur = False

                    End Select
                Case "CONNEC_POS"
                    Select Case xac(2)
                        Case "DOUBLE" : At3_don.c_pos = e_pos_elt_connec.ensemble
                        Case "GAUCHE" : At3_don.c_pos = e_pos_elt_connec.GAUCHE
                        Case "DROITE" : At3_don.c_pos = e_pos_elt_connec.DROITE
                    End Select

                ' Two keys set the vertical position: CONNEC_POSZ with the offset at position 3,
                ' and CONNEC.POSZ, the form BL03_Save writes, with the offset on a separate
                ' CONNEC_DZ line.
                Case "CONNEC_POSZ" : At3_don.C_PosZ = xai(2) : At3_don.C_Dz = xad(3)
                Case "CONNEC.POSZ"
                    At3_don.C_PosZ = xai(2)
                Case "CONNEC_DZ" : At3_don.C_Dz = xad(2)

                Case "CONNEC_LNG" : At3_don.C_lng_ini = xad(2)
                Case "DOUBLE_SOLIVE" : At3_don.DoubleSolive = xai(2) <> 0
                Case "CONNEC_MAT" : At3_don.C_numat = NuMaterio(xac(2), False, -2147484)
                Case "CONNEC_SEC" : LoadSec_m(At3_don.C_Sec, "", 0, 2, 1)

                ' Both single-line bolt formats write into the one shared Classe_bou, so the line
                ' read last decides the class.
                Case "BOU_PRIM" : BL03_LoadBou_1(At3_don.P_BOU, At3_don.Classe_bou)
                Case "BOU_SEC" : BL03_LoadBou_1(At3_don.S_bou, At3_don.Classe_bou)

                ' Computed notch lines are accepted and ignored.
                Case "GRUG_SUP"
                Case "GRUG_INF"
                Case "GRUG_LAT"

                Case "GRUG_SUP_INI" : BL03_LoadGrug(At3_don.grug_sup_ini, old)
                Case "GRUG_INF_INI" : BL03_LoadGrug(At3_don.grug_inf_ini, old)
                Case "GRUG_LAT_INI" : BL03_LoadGrug(At3_don.grug_lat_ini, old)

                Case "FIN" : Exit While
                Case Else
                    s = xac(1)
                    ' Keys starting with BOU1. apply to P_BOU and BOU2. to S_bou, matching the
                    ' names BL03_SaveBou writes.
                    If wStrLeft(s, "BOU1.") Then
                        BL03_LoadBou_2(s, At3_don.P_BOU, At3_don.Classe_bou)
                    ElseIf wStrLeft(s, "BOU2.") Then
                        BL03_LoadBou_2(s, At3_don.S_bou, At3_don.Classe_bou)
                    Else
                        ' Any other key is reported through his with message -62, naming the file
                        ' and the key, and reading goes on.
                        ix = -62
                        his(msgout(ix, fic, "", xac(1)), False, False)
                    End If
            End Select

        End While     'FIN SEC_1...

    End Sub
    ''' <summary>
    ''' Reads the PRIM block up to FIN into P_SEC and its material; BARRE_NUM and GROUP_NUM lines
    ''' are skipped and unknown keys are reported with affmsg -62.
    ''' </summary>
    Private Sub BL03_Load_PRIM(ByRef nufic As Short)
        While Not EOF(nufic)

            LectDecode(nufic, True, False)
            Select Case xac(1)
                Case "BARRE_NUM", "GROUP_NUM"
                    'supposé deja analysé
                Case "MAT" : At3_don.P_numat = NuMaterio(xac(2), False, -2147484)
                Case "SECTION" : LoadSec_m(At3_don.P_SEC, "", 0, 2, 1)

                Case "" ' lecture peu performante mais de toutes façons c'est pas ça qui va tout ralentir
                Case "FIN" : Exit While
                Case Else
                    affmsg(-62, fic, "", xac(1), "")
            End Select

        End While     'FIN SEC_1...


    End Sub


    ''' <summary>
    ''' Resets At3_don from a freshly built t_At3_don(0), then restores the defaults also set by
    ''' BL03_init and BL03_Load: C_PosZ 2, zero length and offset, and DoubleSolive.
    ''' </summary>
    Public Sub BL03_raz()
        'initialisation de la saisie de donnees fonction du type de projet
        Dim r As New t_At3_don(0)
        At3_don.setFrom(r)
        At3_don.C_lng_ini = 0
        At3_don.C_PosZ = 2
        At3_don.C_Dz = 0
        At3_don.DoubleSolive = True
    End Sub

    'saisie des donnees par defaut
    Public Sub BL03_Data_Def()


        ' Clears the titles and every A03_CoupeNette entry from index 0 to its upper bound.
        Etude = ""
        TitreStructure = ""
        TitreAttache = ""
        For i As Short = 0 To UBound(A03_CoupeNette)
            A03_CoupeNette(i) = New t_CoupeNette(0)
        Next

    End Sub
    '****************************
    '*SAUVEGARDE RESULTAT
    ' par UTI
    ' attache+article
    '****************************


    Public Sub BL03_SaveUTI()
        ' Appends the results of each attachment to ficlia, which must already exist; otherwise
        ' nothing is written. Earlier ???_ATT blocks of the same attachment numbers are deleted
        ' first, so a rerun does not leave duplicates. Each attachment gets a DON_ATT block, its
        ' result line, its quantity lists and, with AutoSave, an AFF_ATT block.
        If Not FichierExiste(ficlia, False) Then
            Exit Sub 'output!
        End If


        Dim av_nlg As Short
        Dim attNUM As Short
        Dim nuvoil, inumbarre As Short
        For nuvoil = 1 To nbAtt
            attNUM = nuvoil
            delBlocUTI(ficlia, "???_ATT", ATT_info(attNUM).att_num)
        Next nuvoil

        savUTI_nufic = FreeFile()
        FileOpen(savUTI_nufic, ficlia, OpenMode.Append, OpenAccess.Default, OpenShare.Default, -1)

        ' Quantity lists are built once, before the loop, from At3_don, so every attachment block
        ' carries the same lists.
        A03_Métré_LstBou()
        A03_Métré_LstSec()

        For nuvoil = 1 To nbAtt
            attNUM = ATT_info(nuvoil).att_num
            inumbarre = 1
            ' inumbarre is 1, so the declared size is 4 + 4 + 6 + 6 + 3 + 1 = 24 lines for
            ' DON_ATT, with 7 numeric columns.
            av_nlg = 4 + 4 * inumbarre + 6 + 6 + 3
            av_nlg = av_nlg + 1
            savUTI_nulin = 0
            savUTI_NbColN = 7
            DecBlocUTI(savUTI_nufic, "DON_ATT", av_nlg, savUTI_NbColN, 2, attNUM)

            ' Each line is a key, one text field and numeric fields; Booleans pass through CInt as
            ' -1 or 0 and unused slots are 0.
            savUTI_WLin("CAL1", NomMateriau(At3_don.C_numat), CInt(At3_don.DeformationGenante), At3_don.C_dz_sup, At3_don.C_lng, At3_don.C_lng_ini, _
                        At3_don.face_prof_porteur, CInt(At3_don.C_pb_colli), At3_don.c_pos, 0, 0, 0)
            savUTI_WLin("CAL2", IIf(At3_don.nurev > 0, rev(At3_don.nurev).nom, ""), At3_don.C_Dz, At3_don.C_PosZ, At3_don.c_typ, CInt(At3_don.cal), _
                        At3_don.Classe_bou, CInt(At3_don.DoubleSolive), _
                        At3_don.dz, 0, 0, 0)

            savUTI_WLin("CAL3", "", CInt(At3_don.GdAile_Porteur), At3_don.jeu, _
                        At3_don.nberr, CInt(At3_don.P_pb_colli), CInt(At3_don.pb_colli), CInt(At3_don.pb_pince), _
                        0, 0, 0, 0)

            savUTI_WLin("CAL4", "", CInt(At3_don.S_pb_colli), CInt(At3_don.FiletageNoCis), _
                        At3_don.sigmared_bou, At3_don.txtrv_bou_prm, At3_don.txtrv_bou_sec, At3_don.ProfilesCollisionTolerance, _
                        0, 0, 0, 0)


            savUTI_WSec("CSEC", At3_don.C_Sec)
            BL03_SaveUTIBOU("PBOU", At3_don.P_BOU)
            BL03_SaveUTIBOU("SBOU", At3_don.S_bou)
            BL03_SaveUTIGRU("GRUG.INF", At3_don.grug_inf)
            BL03_SaveUTIGRU("GRUG.INF_INI", At3_don.grug_inf_ini)
            BL03_SaveUTIGRU("GRUG.SUP", At3_don.grug_sup)
            BL03_SaveUTIGRU("GRUG.SUP_INI", At3_don.grug_sup_ini)
            BL03_SaveUTIGRU("GRUG.LAT", At3_don.grug_lat)
            BL03_SaveUTIGRU("GRUG.LAT_INI", At3_don.grug_lat_ini)

            ' numsg entries 1 to 20 are spread over three lines of at most seven values.
            savUTI_WLin("MSG1", "", At3_don.numsg(1), At3_don.numsg(2), At3_don.numsg(3), At3_don.numsg(4), At3_don.numsg(5), At3_don.numsg(6), At3_don.numsg(7), 0, 0, 0)
            savUTI_WLin("MSG2", "", At3_don.numsg(8), At3_don.numsg(9), At3_don.numsg(10), At3_don.numsg(11), At3_don.numsg(12), At3_don.numsg(13), At3_don.numsg(14), 0, 0, 0)
            savUTI_WLin("MSG3", "", At3_don.numsg(15), At3_don.numsg(16), At3_don.numsg(17), At3_don.numsg(18), At3_don.numsg(19), At3_don.numsg(20), 0, 0, 0, 0)

            savUTI_WLin("TXTRV/OBJ", At3_res.txtrv_P, At3_res.txtrv_S, At3_res.txtrv_C, 0, 0, 0, 0, 0, 0, 0, 0)

            ' The pass flag needs no errors, no edge-distance problem, no collision, and txtrv at
            ' or under 1.
            savUTIRES(e_JType.Clip_AngleSimple, attNUM, At3_don.txtrv, At3_don.nberr = 0 And At3_don.pb_colli = False And At3_don.pb_pince = False And At3_don.txtrv <= 1, At3_don.nberr)
            ATT_Métré_LstBou_SaveUTI(attNUM)
            ATT_Métré_LstSec_SaveUTI(attNUM)

            ' The display block follows each attachment's results only when AutoSave is set for
            ' this connection type.
            If OptAffAtt(attTYP).AutoSave Then
                BL03_SaveUTI_aff(attNUM)
            End If

        Next nuvoil      '-----fin de boucle attache---------------

        FileClose(savUTI_nufic)


    End Sub
    ''' <summary>
    ''' Writes an AFF_ATT block declared as 26 lines and 10 columns: three view lines here, then the
    ''' shared options through OptAffAtt_SaveUTI.
    ''' </summary>
    Private Sub BL03_SaveUTI_aff(ByRef attNUM As Short)

        Dim nlg As Short = 26
        savUTI_NbColN = 10
        DecBlocUTI(savUTI_nufic, "AFF_ATT", nlg, savUTI_NbColN, 2, attNUM)

        savUTI_nulin = 0

        savUTI_WLin("VUE_SOLPOU", "", AffVueAtt_SolPou_elev, AffVueAtt_SolPou_Dessus, AffVueAtt_SolPou_Cote, 0, 0, 0, 0, 0, 0, 0)
        savUTI_WLin("VUE_POUPOT", "", AffVueAtt_PouPot_elev, AffVueAtt_PouPot_Dessus, AffVueAtt_PouPot_Cote, 0, 0, 0, 0, 0, 0, 0)
        savUTI_WLin("DIV", "", VueAtt_Nota_Interligne, VueAtt_Prof_csize, A03_Elev_nuCoupe, A03_coupe_nuCoupe, _
                    BL03_LngSol_Coupe, 0, 0, 0, 0, 0)

        OptAffAtt_SaveUTI()

    End Sub

    ''' <summary>
    ''' Lists the bolts for quantities. The grip of P_BOU is the P_SEC value chosen below plus
    ''' C_Sec.pro.tf, twice with DoubleSolive, converted to mm; the grip of S_bou is S_sec.pro.tw
    ''' plus C_Sec.pro.tw, twice when c_pos is ensemble. A group is listed only when its nbre_total
    ''' is positive.
    ''' </summary>
    Private Sub A03_Métré_LstBou()

        ATT_Métré_LstBou_ini()

        ' pds carries the bolt class into ATT_Métré_LstBou_add.
        Dim pds As Single = At3_don.Classe_bou

        Dim L As Single

        ' POU, and POT with an ame face, use P_SEC.pro.tw; POT with an aile face uses
        ' P_SEC.pro.tf; any other P_typ leaves L at 0.
        Select Case At3_don.P_typ
            Case TypObjetML.POU : L = At3_don.P_SEC.pro.tw
            Case TypObjetML.POT
                'pour poutre sur poteau contreplaque l aile

                If At3_don.face_prof_porteur = e_face_profil.aile Then
                    L = At3_don.P_SEC.pro.tf
                Else
                    L = At3_don.P_SEC.pro.tw
                End If

        End Select

        Dim q As Single

        Dim v As Short = IIf(At3_don.DoubleSolive, 2, 1)

        ' E.g. tw 0.0071 with C_Sec tf 0.011 and DoubleSolive give (0.0071 + 2 × 0.011) × 1000 =
        ' 29.1.
        L = (L + v * At3_don.C_Sec.pro.tf) * 1000

        If At3_don.P_BOU.nbre_total > 0 Then
            ATT_Métré_LstBou_add(libbou, _
                                  At3_don.P_BOU.nbre_total, _
                                  At3_don.P_BOU.dia, pds, L)
        End If

        v = IIf(At3_don.c_pos = e_pos_elt_connec.ensemble, 2, 1)
        q = (At3_don.S_sec.pro.tw + v * At3_don.C_Sec.pro.tw) * 1000

        If At3_don.S_bou.nbre_total > 0 Then
            ATT_Métré_LstBou_add(libbou, _
                                  At3_don.S_bou.nbre_total, _
                                  At3_don.S_bou.dia, pds, q)
        End If
    End Sub

    ''' <summary>
    ''' Lists C_Sec once at its computed length C_lng, passing 2 when c_pos is ensemble and 1
    ''' otherwise.
    ''' </summary>
    Private Sub A03_Métré_LstSec()
        ATT_Métré_LstSec_ini()
        ATT_Métré_LstSec_add(At3_don.C_Sec, _
                              At3_don.C_numat, _
                              At3_don.nurev, _
                              At3_don.C_lng, _
                              IIf(At3_don.c_pos = e_pos_elt_connec.ensemble, 2, 1), _
                              1)
    End Sub


    ''' <summary>
    ''' One line per notch, the key suffixed with 1, e.g. GRUG.INF1.
    ''' </summary>
    Private Sub BL03_SaveUTIGRU(ByRef key As String, ByRef grug As t_grugeage)
        Dim k As String = key & "1"
        savUTI_WLin(k, "", grug.h, grug.l, grug.typ_chanfrein, grug.val_chamfrein, CInt(grug.auto), _
                        0, 0, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' Writes a bolt group as three lines with the key suffixed 1 to 3, e.g. PBOU1, PBOU2 and
    ''' PBOU3, holding both input and computed values.
    ''' </summary>
    Private Sub BL03_SaveUTIBOU(ByRef key As String, ByRef bou As t_bou_att)
        Dim k As String = key & "1"
        savUTI_WLin(k, "", bou.dia, bou.dia_trou, bou.Dist_H, bou.Dist_H_cal, bou.eV, bou.nbre, bou.nbre_cal, _
                       0, 0, 0)

        'BOU2

        k = key & "2"
        savUTI_WLin(k, "", CInt(bou.pb_colli), CInt(bou.pb_pince), bou.pince, bou.pince_cal, bou.surf, _
                                      bou.T1b, bou.trusq, 0, 0, 0)
        k = key & "3"
        savUTI_WLin(k, "", bou.trusq_cal, bou.eN, 0, 0, 0, 0, 0, 0, 0, 0)
    End Sub
    '****************************
    '* lecture FICHIER DONNEES (.dtn)
    '   (.stx editeur de texte courant)
    '****************************
    Public Sub BL03_NoteLoad(ByRef f As String)


        ' Reads report options from a note file: each line is split on spaces into at most 30
        ' tokens, their Val values go into a local xad array, and lines whose first token starts
        ' with EDCMN_ or ED. go to the shared loaders; RES and all other lines are ignored.
        Dim L As Short

        Dim s As String
        Dim c As String
        Dim nb As Short
        Dim nuvoil As Short

        Const MaxArg As Short = 30
        Dim ri_f(MaxArg) As String
        Dim xad(MaxArg), sf As Single

        Dim nufic As Short = FreeFile()

        FileOpen(nufic, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        While Not EOF(nufic)
            s = LineInput(nufic)
            s = Trim(s)
            L = InStr(s, " ")
            If L Then
                c = Trim(Mid(s, L))
            Else
                c = ""
            End If

            DecompString(s, " ", MaxArg, ri_f, nb, False)

            For nuvoil = 1 To nb
                xad(nuvoil) = Val(ri_f(nuvoil))
            Next nuvoil
            sf = xad(2)

            Select Case ri_f(1)

                Case "RES"

                Case Else
                    If wStrLeft(ri_f(1), "EDCMN_") Then
                        Note_Load_CMN(ri_f, xad)
                    ElseIf wStrLeft(ri_f(1), "ED.") Then
                        Note_Load_ATTOPT(ri_f, xad, e_JType.Clip_AngleSimple)
                    End If
            End Select
        End While
        FileClose(nufic)


    End Sub
    '****************************
    '* sauvedRDM. fichier DONNEES (.dtn)
    '   (.stx editeur de texte courant)
    '****************************

    Public Sub BL03_NoteSave(ByRef f As String)


        ' Writes the report options of this connection type to f, replacing it, with the page
        ' setup only when EdSavMisePage is set; BL03_NoteLoad reads the ED lines back.
        Dim nunote As Short = FreeFile()

        FileOpen(nunote, f, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)

        AttOptED_SaveNote(nunote, e_JType.Clip_AngleSimple)

        If EdSavMisePage Then SaveMisePage(nunote)

        FileClose(nunote)


    End Sub
    ''' <summary>
    ''' Loads display options. A name with no drive or folder that is not found as given is looked
    ''' up in dSTANDARD, else prefixed with dprg. Each non-empty, non-comment line is split on
    ''' spaces after commas become dots; known keys set the view globals and the rest go to
    ''' OPTGRA_Load_Cmn. The file name is then kept and, with MnuDer_FicAFF, added to the recent
    ''' list.
    ''' </summary>
    Public Sub BL03_OPTGRA_Load(ByVal f As String)

        If FichierExiste(f, False) = False And InStr(f, ":") = 0 And InStr(f, "\") = 0 Then
            'cherche dans dSTANDARD
            'puis dans dprg
            If FichierExiste(dSTANDARD & f, False) Then
                f = dSTANDARD & f
            Else
                f = dprg & f
            End If
        End If

        ' If the resolved path is still missing, a message names it and nothing is read.
        If FichierExiste(f, False) = False Then affmsg(-19, f, "", "", "") : Exit Sub


        Dim avOK As Boolean = False
        Dim s As String

        Dim nuo As Short = FreeFile()
        FileOpen(nuo, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        While Not EOF(nuo)

            s = LineInput(nuo)
            ' Commas become dots before splitting, so 1,5 and 1.5 are read alike.
            remplace(s, ",", ".", -1)
            s = Trim(s)


            If Not StrLeft(s, "'", False) And s > "" Then

                DecompLineInput(s, " ")

                ' A key ending in * marks a value whose spaces were written as *: TITRE* A*B gives
                ' key TITRE and value A B.
                If StrRight(xac(1), "*", False) Then
                    remplace(xac(2), "*", " ", -1)
                    xac(1) = Left$(xac(1), Len(xac(1)) - 1)
                End If

                xac(1) = UCase(xac(1))
                Select Case xac(1)
                    'cas particulier
                    '--------------------------------------------------------------------------------
                    Case "VUE_SOLPOU"
                        AffVueAtt_SolPou_elev = xai(2)
                        AffVueAtt_SolPou_Dessus = xai(3)
                        AffVueAtt_SolPou_Cote = xai(4)
                    Case "VUE_POUPOT"
                        AffVueAtt_PouPot_elev = xai(2)
                        AffVueAtt_PouPot_Dessus = xai(3)
                        AffVueAtt_PouPot_Cote = xai(4)

                    Case "TXT"
                        VueAtt_Nota_Interligne = xad(2)
                        ' Abs keeps the text size positive even when the file holds a negative
                        ' value.
                        VueAtt_Prof_csize = Abs(xad(3))


                    Case "SOL" : BL03_LngSol_Coupe = xad(2)
                    Case "ELEV.DIV" : A03_Elev_nuCoupe = xai(2)
                    Case "COUPE.DIV" : A03_coupe_nuCoupe = xai(2)

                    Case Else
                        'si modif modif de OPTGRA_Load
                        OPTGRA_Load_Cmn(e_JType.Clip_AngleSimple)
                End Select
            End If
        End While

        OptAff_FileName = f
        If MnuDer_FicAFF Then saveder(f)

        If avOK Then
            redess()
            ZoomInit(False)
        End If

        FileClose(nuo)


    End Sub
    ''' <summary>
    ''' Returns the text for a template code. The prefix chooses the object: BOU2. the S_bou group,
    ''' BOU_ the shared bolt data, ELT1. P_SEC, ELT2. S_sec, ATT. C_Sec, BOU1. P_BOU, GRU_ the
    ''' notches, and anything else the general results. Unknown codes give an empty string, and
    ''' every result has its commas replaced by dots.
    ''' </summary>
    Public Function BL03_TplCodes(ByVal c As String) As String

        Dim s As String = ""

        If wStrLeft(c, "BOU2.") Then

            Select Case c

                Case "TX" : s = FormatTX(At3_don.txtrv_bou_sec)

                Case Else
                    s = BL03_TplCodes_Bou(c, At3_don.S_bou, 1)
            End Select

        ElseIf wStrLeft(c, "BOU_") Then

            Select Case c
                Case "FIC" : s = ficbou
                Case "CLS" : s = At3_don.Classe_bou
                Case "SIGADM" : s = valPRS(At3_don.sigmared_bou * 1000)
            End Select


        ElseIf wStrLeft(c, "ELT1.") Then

            If wStrLeft(c, "MAT.") Then
                s = TplCode_Mat(c, At3_don.P_numat)
            ElseIf wStrLeft(c, "SEC.") Then

                wSECTION(c, s, At3_don.P_SEC.pro, 1000)
            ElseIf wStrLeft(c, "NUBAR") Then
                ' NUBAR and NUGRP take the attachment number from Val(c) and answer only for 1 to
                ' nbAtt, e.g. 3 with nbAtt 2 gives an empty string; bar 1 serves ELT1 and bar 2
                ' ELT2.
                Dim n As Short
                n = Val(c)
                If 0 < n And n <= nbAtt Then
                    s = ATT_info(n).bar(1).num
                End If

            ElseIf wStrLeft(c, "NUGRP") Then
                Dim n As Short
                n = Val(c)
                If 0 < n And n <= nbAtt Then
                    s = ATT_info(n).bar(1).GRP
                End If
            Else
                Dim lng As Short
                Select Case c

                    Case "TX" : s = FormatTX(At3_res.txtrv_P)

                    Case "NOM"
                        ' The member name is a message text whose number depends on P_typ.
                        lng = IIf(At3_don.P_typ = TypObjetML.POU, -644, -645)
                        s = msgout(lng, "", "", "")

                    Case "SEC_NOM" : s = LibelléSection(At3_don.P_SEC, False, 1, 1000, False, -1)

                    Case "MAT"
                        If At3_don.P_numat > 0 Then
                            s = NomMateriau(At3_don.P_numat)
                        End If

                End Select


            End If

        ElseIf wStrLeft(c, "ELT2.") Then
            If wStrLeft(c, "MAT.") Then
                s = TplCode_Mat(c, At3_don.S_numat)
            ElseIf wStrLeft(c, "SEC.") Then

                wSECTION(c, s, At3_don.S_sec.pro, 1000)

            ElseIf wStrLeft(c, "NUBAR") Then
                Dim n As Short
                n = Val(c)
                If 0 < n And n <= nbAtt Then
                    s = ATT_info(n).bar(2).num
                End If

            ElseIf wStrLeft(c, "NUGRP") Then
                Dim n As Short
                n = Val(c)
                If 0 < n And n <= nbAtt Then
                    s = ATT_info(n).bar(2).GRP
                End If
            Else
                Dim lng As Short
                Select Case c

                    Case "TX" : s = FormatTX(At3_res.txtrv_S)


                    Case "JEU" : s = valDIM(At3_don.jeu, False, False)
                    Case "NOM"
                        lng = IIf(At3_don.P_typ = TypObjetML.POU, -638, -644)
                        s = msgout(lng, "", "", "")
                    Case "MAT" : s = NomMateriau(At3_don.S_numat)
                    Case "SEC_NOM" : s = LibelléSection(At3_don.S_sec, False, 1, 1000, False, -1)

                    Case "LSTBAR" : s = ATT_Info_LstBar(1)
                    Case "LSTGRP" : s = ATT_Info_Lstgrp(1)

                End Select
            End If
        ElseIf wStrLeft(c, "ATT.") Then
            If wStrLeft(c, "MAT.") Then
                s = TplCode_Mat(c, At3_don.C_numat)
            ElseIf wStrLeft(c, "SEC.") Then

                wSECTION(c, s, At3_don.C_Sec.pro, 1000)

            Else


                Select Case c

                    Case "N"
                        s = IIf(At3_don.c_pos = e_pos_elt_connec.ensemble, "2", "1")

                    Case "LNG" : s = valDIM(At3_don.C_lng, False, False)
                    Case "LNG_INI" : s = valDIM(At3_don.C_lng_ini, False, False)

                    Case "MAT" : s = NomMateriau(At3_don.C_numat)

                    ' SEC_NNOM puts 2 before the section label when c_pos is ensemble.
                    Case "SEC_NNOM" : s = IIf(At3_don.c_pos = e_pos_elt_connec.ensemble, "2", "") & _
                       LibelléSection(At3_don.C_Sec, False, 1, 1000, False, -1)
                    Case "SEC_NOM" : s = LibelléSection(At3_don.C_Sec, False, 1, 1000, False, -1)

                    Case "TX" : s = FormatTX(At3_res.txtrv_C)

                End Select
            End If
        Else

            If wStrLeft(c, "BOU1.") Then

                Select Case c

                    Case "TX" : s = FormatTX(At3_don.txtrv_bou_prm)
                    Case Else
                        ' P_BOU codes pass 2 as group count when c_pos is ensemble and 1
                        ' otherwise.
                        s = BL03_TplCodes_Bou(c, At3_don.P_BOU, IIf(At3_don.c_pos = e_pos_elt_connec.ensemble, 2, 1))

                End Select


            ElseIf wStrLeft(c, "GRU_INF_INI.") Then

                s = BL03_TplCode_Gru(c, At3_don.grug_inf_ini)
            ElseIf wStrLeft(c, "GRU_INF.") Then

                s = BL03_TplCode_Gru(c, At3_don.grug_inf)

            ElseIf wStrLeft(c, "GRU_SUP_INI.") Then

                s = BL03_TplCode_Gru(c, At3_don.grug_sup_ini)
            ElseIf wStrLeft(c, "GRU_SUP.") Then

                s = BL03_TplCode_Gru(c, At3_don.grug_sup)

            ElseIf wStrLeft(c, "GRU_LAT_INI.") Then

                s = BL03_TplCode_Gru(c, At3_don.grug_lat_ini)
            ElseIf wStrLeft(c, "GRU_LAT.") Then

                s = BL03_TplCode_Gru(c, At3_don.grug_lat)

            Else

                Select Case c
                    Case "N1" : s = valEFP(At3_res.n1, False)
                    Case "TXTRV" : s = FormatTX(At3_don.txtrv)
                    Case "EFF.MAXABS_TY" : s = valEFP(At3_don.MaxAbsRy, False)
                    Case "EFF.MIN_NX" : s = valEFP(At3_don.MinNx, False)
                    Case "EFF.MAX_NX" : s = valEFP(At3_don.MaxNx, False)

                    Case "NBERR" : s = At3_don.nberr
                    Case "TITRE_STRUCTURE" : s = TitreStructure
                    Case "TITRE_ATTACHE" : s = TitreAttache

                End Select
            End If


        End If

        Return Replace(s, ",", ".", 1, -1, CompareMethod.Binary)

    End Function
    ''' <summary>
    ''' Notch codes: NOM gives h x l only when h is positive, otherwise an empty string; H and L
    ''' give each size alone.
    ''' </summary>
    Private Function BL03_TplCode_Gru(ByRef c As String, ByRef gru As t_grugeage) As String
        Dim s As String = ""
        Select Case c

            Case "NOM"
                If gru.h > 0 Then
                    s = valDIM(gru.h, False, False) & "x" & valDIM(gru.l, False, False)
                End If

            Case "H" : s = valDIM(gru.h, False, False)
            Case "L" : s = valDIM(gru.l, False, False)

        End Select
        Return s
    End Function
    ''' <summary>
    ''' Bolt codes: the _INI variants show input values and the others computed ones; lengths go
    ''' through valDIM and counts are converted directly.
    ''' </summary>
    Private Function BL03_TplCodes_Bou(ByVal c As String, ByRef bou As t_bou_att, Optional ByRef NbGrpBou As Short = 1) As String

        Dim s As String = ""

        Select Case c

            Case "PINCE_INI" : s = valDIM(bou.pince, True, False)
            Case "PINCE" : s = valDIM(bou.pince_cal, False, False)

            Case "T1B" : s = valEFP(bou.T1b, False)

            Case "SURF" : s = bou.surf

            ' A Boolean times -1 gives 1 for True and 0 for False, and Abs keeps it there, so the
            ' code yields 1 or 0.
            Case "PB_PINCE" : s = Abs(bou.pb_pince * -1)
            Case "NV" : s = bou.nbre_cal
            Case "NV_INI" : s = bou.nbre
            Case "PB_COLLI" : s = Abs(bou.pb_colli * -1)
            Case "TQ" : s = valDIM(bou.trusq_cal, False, False)
            Case "TQ_INI" : s = valDIM(bou.trusq, True, False)

            Case "DH_INI" : s = valDIM(bou.Dist_H, True, False)
            Case "DH" : s = valDIM(bou.Dist_H_cal, False, False)
            Case "DV" : s = valDIM(bou.Dist_V_cal, False, False)

            ' A positive Dist_H_cal gives NH 2 and REPARTH 2x followed by its valDIM text;
            ' otherwise both give 1.
            Case "NH" : s = IIf(bou.Dist_H_cal > 0, 2, 1)
            Case "DIA" : s = bou.dia
            Case "DTR" : s = bou.dia_trou

            Case "EXC_X" : s = valDIM(bou.eV, False, False)
            Case "EXC_Y" : s = valDIM(bou.eN, False, False)
            Case "N" : s = bou.nbre_total

            Case "REPARTH"
                If bou.Dist_H_cal > 0 Then
                    s = "2x" & valDIM(bou.Dist_H_cal, False, False)
                Else
                    s = "1"
                End If
            ' REPARTV gives count x spacing only for more than one bolt, e.g. nbre_cal 3 gives 3x
            ' followed by the valDIM text of Dist_V_cal.
            Case "REPARTV"
                If bou.nbre_cal > 1 Then
                    s = bou.nbre_cal & "x" & valDIM(bou.Dist_V_cal, False, False)
                Else
                    s = "1"
                End If

        End Select

        Return s

    End Function
    '****************************
    '* graphisme DE la solive
    '****************************
    Public Sub BL03_graph(ByRef qtyp As e_Periph_graph, Optional ByRef qfic As String = "")

        ' Drawing entry point: OA is refreshed first, then ModeDessin 0 draws the plan matching
        ' P_typ and ModeDessin 1 the perspective; any other value draws nothing.
        uLong_Renamed = 1.0
        ini_OA()


        Select Case OA.ModeDessin
            Case 0
                g3d.VuePers = False
                Select Case At3_don.P_typ
                    Case TypObjetML.POT : G_ART_POUPOt(qtyp, qfic)
                    Case TypObjetML.POU : G_ART_POUPOU(qtyp, qfic)
                End Select
            Case 1
                g3d.VuePers = True
                g3d.G3D_InitCoefView()
                BL03_Graph_Pers(At3_don, At3_res, qtyp, qfic)
        End Select

    End Sub

    ''' <summary>
    ''' Short verdict from the stored values, without recalculating: failure when txtrv exceeds 1 or
    ''' an error exists, followed by each message in order; otherwise the pass text.
    ''' </summary>
    Public Sub BL03_SimpleReport(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        If At3_don.txtrv > 1 Or At3_don.nberr > 0 Then
            rtfPRINT(rtf, imagex(-8, 2), True, False, False)
            rtfSTL(rtf, 1)
            For i As Short = 1 To At3_don.nberr
                rtfPRINT(rtf, msgout(At3_don.numsg(i), "", "", ""), True, False, False)
            Next i
        Else
            rtfPRINT(rtf, imagex(-8, 1), True, False, False)
        End If
    End Sub
    ''' <summary>
    ''' Adds the ratio line before the verdict of BL03_SimpleReport.
    ''' </summary>
    Public Sub BL03_FullReport(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        rtfPRINT(rtf, "taux de travail=" & FormatTX(At3_don.txtrv), True, False, False)
        rtfSTL(rtf, 1)
        BL03_SimpleReport(rtf)
    End Sub

    ''' <summary>
    ''' Searches C_lng_ini over multiples of Incrément, 0.05 for zero or negative input: 0.05, 0.10
    ''' and so on, each with a full BL03_calcul. It stops at the first length with txtrv at most 1
    ''' and no error. The test follows each calculation, so the first length above S_sec.pro.h is
    ''' still tried. On failure the former length is restored, recalculated and a message shown.
    ''' </summary>
    Public Sub BL03_Optim_Corn_Lng(ByVal Incrément As Single)
        If Incrément <= 0 Then
            Incrément = 50 / 1000
        End If
        Dim L0 As Single = At3_don.C_lng_ini
        At3_don.C_lng_ini = 0
        Do
            At3_don.C_lng_ini += Incrément
            BL03_calcul()
            If At3_don.txtrv <= 1 And At3_don.nberr = 0 Then Exit Sub
        Loop While At3_don.C_lng_ini <= At3_don.S_sec.pro.h
        'si incrément > h/2 ca cumule 2 solutions
        ' ne passe pas par modif_AD et la la maj en auto des combo et relvant n'est pas fait

        At3_don.C_lng_ini = L0
        BL03_calcul()

        affmsg(-838, "", "", "", "")

    End Sub
    Public Sub BL03_Optim_Corn_Sec()
        ' A section number of 0 gives no range to walk.
        If At3_don.C_Sec.nuprf = 0 Then Exit Sub

        '-------------------------------------------------------------
        ' parcours des profils de la gamme du corn
        ' jusqu'à trouver une solution (TX<=1 en pince et colli)
        ' si  exist=false cela signifie qu'aucune des solutions de la gamme du corn n'est valablse
        ' il est donc préférable d'entendre pour changer d'optoins !!!!
        '-------------------------------------------------------------


        BL03_calcul()
        ' When the current section already fails, a message is shown before the search starts.
        Dim av As Boolean = (At3_don.txtrv > 1 Or At3_don.nberr > 0)
        If av Then
            MsgBox(MsgNum("#-838# : #-841#", False))
        End If

        Dim i As Short
        Dim nuprf As Short = At3_don.C_Sec.nuprf
        ' ngam is |nuprf| \ 101 and the search tries ngam × 101 + 1 up to ngam × 101 +
        ' gam(ngam).nref; e.g. nuprf 510 gives ngam 5 and numbers from 506.
        Dim ngam As Short = Abs(At3_don.C_Sec.nuprf) \ 101

        With At3_don.C_Sec

            For i = 1 To gam(ngam).nref
                .nuprf = CShort(ngam * 101) + i

                ' Each candidate is loaded into C_Sec and checked by a full calculation; the first
                ' with txtrv at most 1 and no error is kept.
                profcar_metre("?", 0, .nuprf, .car, .pro, 0)

                BL03_calcul()

                If At3_don.txtrv <= 1 And At3_don.nberr = 0 Then
                    Exit Sub
                End If

            Next i


            ' When no candidate passes, the former section is reloaded and recalculated, with no
            ' further message.
            .nuprf = nuprf
            profcar_metre("?", 0, .nuprf, .car, .pro, 0)
        End With
        BL03_calcul()

    End Sub
    Public Sub BL03_Optim_Dia1()
        BL03_Optim_Dia(At3_don.P_BOU)
    End Sub
    Public Sub BL03_Optim_Dia2()
        BL03_Optim_Dia(At3_don.S_bou)
    End Sub
    ''' <summary>
    ''' Tries every diameter of the bolt table on xbou, which is P_BOU or S_bou passed by reference,
    ''' so each trial changes At3_don. Among passing diameters it keeps the one with the highest
    ''' ratio, the first on a tie. If none passes, the former diameter returns and, when the start
    ''' already failed, a message is shown. Ends with a calculation on the kept diameter.
    ''' </summary>
    Private Sub BL03_Optim_Dia(ByRef xbou As t_bou_att)

        ' A group with no bolts has nothing to size; a message is shown and nothing changes.
        If xbou.nbre = 0 Then
            MsgBox(MsgNum("#-838# : #-842#", False))
            Exit Sub
        End If

        Dim i As Short
        BL03_calcul()
        Dim av As Boolean = (At3_don.txtrv > 1 Or At3_don.nberr > 0)
        Dim wok As Boolean
        Dim d As Short = xbou.dia
        Dim t As Single

        For i = 1 To nbou
            xbou.dia = bou(i).diabou
            BL03_calcul()

            If At3_don.txtrv <= 1 And At3_don.nberr = 0 Then
                wok = True
                ' t starts at 0, e.g. passing ratios 0.62 at diameter 16 and 0.91 at 12 keep 12.
                If t < At3_don.txtrv Then
                    t = At3_don.txtrv
                    d = xbou.dia
                End If
            End If
        Next i


        If av And Not wok Then
            affmsg(-828, "", "", "", "")
        End If
        xbou.dia = d
        BL03_calcul()

    End Sub

End Module
