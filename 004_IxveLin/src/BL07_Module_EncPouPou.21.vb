' Saves the connection data of each attachment into the user file, and checks the plate section
' and its welds. BL07_SaveUTI runs BL07_calcul and calls delBlocUTI for every attachment number.
' It then opens the file for append and writes, per attachment, a DON_ATT block of ten-value rows
' through savUTI_WLin and the BL07_SaveUTI_* writers. The file number savUTI_nufic, the row
' counter savUTI_nulin and the column count savUTI_NbColN are module state shared by these
' writers, so they work only between FileOpen and FileClose. BL07_Calcul_SectionRDM uses AjSurf to
' build rectangular strips clipped to the plate span, then derives area, centroid, inertia and a
' stress ratio per strip; w_a_cal and the Aj_Wld_* routines size weld throats and store weld
' segments in 20-slot plate arrays.
Partial Module BL07_Module_EncPouPou

    '***************************************************************************************
    Public Sub BL07_SaveUTI()
        '***************************************************************************************
        Dim attX As Short
        Dim attNUM As Short
        Dim nbCol As Short
        Dim i As Short

        ' When the file does not exist the routine returns at once, with no calculation and no
        ' writing.
        If FichierExiste(ficlia, False) = False Then Exit Sub

        'calcul
        Call BL07_calcul()
        '
        'suppression du bloc de l'attache
        For attX = 1 To nbAtt
            ' Runs before the file is reopened for append, once for each attachment number; the
            ' block name pattern is passed as it stands.
            Call delBlocUTI(ficlia, "???_ATT", ATT_info(attX).att_num)
        Next attX
        '
        'sauvegarde de la liste MATERIAUX et BOULONS
        Call A07_Métré_LstBou()
        ' Both list routines are called once, before the attachment loop; their per-attachment
        ' writers run later inside the loop.
        Call A07_Métré_LstSec()
        ' The handle is kept in module state because savUTI_WLin and DecBlocUTI write through it;
        ' it stays open for the whole loop and is closed only after the last attachment.
        savUTI_nufic = FreeFile()
        FileOpen(savUTI_nufic, ficlia, OpenMode.Append, OpenAccess.Default, OpenShare.Default, -1)
        ' Every savUTI_WLin call in this routine passes exactly ten numeric values after the two
        ' name strings, which matches this column count.
        savUTI_NbColN = 10
        '
        For attX = 1 To nbAtt
            ' The attachment number tags every block written in this pass.
            attNUM = ATT_info(attX).att_num
            'lng max de sauvegarde de chaque bloc
            '
            nbCol = 0
            '
            nbCol = nbCol + 1
            ' Each increment is the number of rows written further down for one group: 3 option
            ' rows, 10 plate rows (5 per side), 1 PLA_OPT row, 4 bolt rows, 1 message row, 8
            ' flange-stiffener rows, 4 external-stiffener rows. Adding or removing a row below
            ' requires changing this count.
            nbCol = nbCol + 2
            nbCol = nbCol + 10
            nbCol = nbCol + 1
            nbCol = nbCol + 4
            nbCol = nbCol + 1
            nbCol = nbCol + 8
            nbCol = nbCol + 4
            ' Each bolt group writes five rows (REPART, P0, P1, ECART_D, ECART_N). For example, 2
            ' groups and 6 bolts give nbCol = 32 + 10 + 1 + 6 = 49.
            nbCol = nbCol + (a07_VAL.NbGrpBou * 5)
            nbCol = nbCol + 1
            nbCol = nbCol + a07_VAL.NbBou

            ''REMPLISSAGE
            'entete lignes communes
            Call DecBlocUTI(savUTI_nufic, "DON_ATT", nbCol, savUTI_NbColN, 2, attNUM)
            ' The row counter restarts for each new block.
            savUTI_nulin = 0
            '
            'entete - OPTIONS
            Call savUTI_WLin("OPT_SYM", "", CShort(a07_VAL.Sym_RenBouExt), CShort(a07_VAL.Sym_RenAile), CShort(a07_VAL.Sym_Pla), CShort(a07_VAL.Sym_Jar), 0, 0, 0, 0, 0, 0)
            '
            'entete - OPTIONS
            Call savUTI_WLin("OPT_CAL1", "", CShort(a07_VAL.AtmosProtégée), CShort(a07_VAL.Filetage_NoCis), 0.0#, CShort(a07_VAL.ClasseAttHR), a07_VAL.coef_frot, a07_VAL.RenBouExt_chanfrein, CShort(a07_VAL.Calcul_Wld), CShort(a07_VAL.VerifSecRDM), a07_VAL.LimGdHaut, a07_VAL.art91)
            '
            Call savUTI_WLin("OPT_CAL2", "", CShort(a07_VAL.Verif_PLA_soudable), CShort(a07_VAL.VerifSecRDM_WithExtStiffeners), 0, 0, 0, 0, 0, 0, 0, 0)
            '
            'entete - PLATINES
            Call BL07_SaveUTI_PLA("D", a07_VAL.PLaD)
            ' Each side writes five rows through BL07_SaveUTI_PLA: right plate first, then left.
            Call BL07_SaveUTI_PLA("G", a07_VAL.PLaG)
            '
            'entete - Param complementaire poutre
            Call savUTI_WLin("PLA_OPT", "", a07_BAR.dirPLA, 0, 0, 0, 0, 0, 0, 0, 0, 0)
            '
            'entete - BOULONS CLasse
            Call savUTI_WLin("BOU", a07_VAL.BouFic, a07_VAL.BouClasse.ClasBou, a07_VAL.BouClasse.sig, a07_VAL.BouJeu, 0, 0, 0, 0, 0, 0, 0)
            '
            'entete - BOULONS dimensions
            Call savUTI_WLin("BOU_DIA", "", a07_VAL.BouDia.diabou, a07_VAL.BouDia.DiaCle, a07_VAL.BouDia.DiaRond, a07_VAL.BouDia.DiaTrou, a07_VAL.BouDia.EpRond, a07_VAL.BouDia.Hcle, a07_VAL.BouDia.surf, 0, 0, 0)
            '
            'entete - OPTIONS
            Call savUTI_WLin("BOU_OPT", "", A07_OptGenBou_tri, CShort(A07_SupprBouCollision), A07_EpsBouCollision, 0, 0, 0, 0, 0, 0, 0)
            '
            'entete - file BOULONS HORIZONTAUX
            Call savUTI_WLin("BOU_HOR", "", CShort(a07_VAL.BouSym), a07_VAL.NbFileV, a07_VAL.FileV_DistInt_ini, a07_VAL.FileV_dIntExt, a07_VAL.FileV_DistExt, a07_VAL.FileV_DistInt, 0, 0, 0, 0)
            '
            'entete - OPTIONS
            Call savUTI_WLin("MSG_OPT", "", CShort(A07_MsgDétailCollision), CShort(A07_MsgRappelsConstructifs), 0, 0, 0, 0, 0, 0, 0, 0)
            'entete - RAIDISSEUR
            'GAUCHE
            Call BL07_SaveUTI_RenAile("G.SUP", a07_BAR.PouG.RenAileSup)
            ' The eight stiffener calls give 2 rows per flange stiffener and 1 row per external
            ' stiffener: left side first, then right, with top before bottom.
            Call BL07_SaveUTI_RenAile("G.INF", a07_BAR.PouG.RenAileInf)
            Call BL07_SaveUTI_RenBouExt("G.SUP", a07_BAR.PouG.RenBouExtSup)
            Call BL07_SaveUTI_RenBouExt("G.INF", a07_BAR.PouG.RenBouExtInf)
            'DROIT
            Call BL07_SaveUTI_RenAile("D.SUP", a07_BAR.PouD.RenAileSup)
            Call BL07_SaveUTI_RenAile("D.INF", a07_BAR.PouD.RenAileInf)
            Call BL07_SaveUTI_RenBouExt("D.SUP", a07_BAR.PouD.RenBouExtSup)
            Call BL07_SaveUTI_RenBouExt("D.INF", a07_BAR.PouD.RenBouExtInf)
            '
            'file de BOULONS
            For i = 1 To a07_VAL.NbGrpBou
                '
                'entete - File de BOULONS
                Call savUTI_WLin("GRPBOU" & i, "REPART", CShort(a07_VAL.GrpBou(i).RepartMode), a07_VAL.GrpBou(i).Origine, a07_VAL.GrpBou(i).DistMax, a07_VAL.GrpBou(i).dist, a07_VAL.GrpBou(i).NbBou, a07_VAL.GrpBou(i).nLstE, 0, 0, 0, 0)
                'entete - File de BOULONS
                Call BL07_SaveUTI_PA("GRPBOU" & i, "P0", a07_VAL.GrpBou(i).p0, a07_VAL.GrpBou(i).P0_dx)
                'entete - File de BOULONS
                Call BL07_SaveUTI_PA("GRPBOU" & i, "P1", a07_VAL.GrpBou(i).p1, a07_VAL.GrpBou(i).P1_dx)
                'DISTANCE
                Call savUTI_WLin("GRPBOU" & i, "ECART_D", a07_VAL.GrpBou(i).LstE_D(1), a07_VAL.GrpBou(i).LstE_D(2), a07_VAL.GrpBou(i).LstE_D(3), a07_VAL.GrpBou(i).LstE_D(4), a07_VAL.GrpBou(i).LstE_D(5), a07_VAL.GrpBou(i).LstE_D(6), a07_VAL.GrpBou(i).LstE_D(7), a07_VAL.GrpBou(i).LstE_D(8), a07_VAL.GrpBou(i).LstE_D(9), a07_VAL.GrpBou(i).LstE_D(10))
                ' Only entries 1 to 10 of LstE_D and LstE_N are stored, one per column; the count
                ' nLstE goes in the REPART row.
                Call savUTI_WLin("GRPBOU" & i, "ECART_N", a07_VAL.GrpBou(i).LstE_N(1), a07_VAL.GrpBou(i).LstE_N(2), a07_VAL.GrpBou(i).LstE_N(3), a07_VAL.GrpBou(i).LstE_N(4), a07_VAL.GrpBou(i).LstE_N(5), a07_VAL.GrpBou(i).LstE_N(6), a07_VAL.GrpBou(i).LstE_N(7), a07_VAL.GrpBou(i).LstE_N(8), a07_VAL.GrpBou(i).LstE_N(9), a07_VAL.GrpBou(i).LstE_N(10))
                '
            Next i
            '
            Call savUTI_WLin("RES_DIV1", "", a07_VAL.nberr, a07_VAL.nbColliBOU, a07_VAL.nbColliCLE, 0, 0, 0, 0, 0, 0, 0)
            '
            'RESULTATS
            For i = 1 To a07_VAL.NbBou
                ' One row per bolt, holding its index i and its data; the Collision flag is stored
                ' as a Short.
                Call savUTI_WLin("RES_BOU", "", i, a07_VAL.bou(i).IndeX, a07_VAL.bou(i).nugrp, a07_VAL.bou(i).X, CShort(a07_VAL.bou(i).Collision), a07_VAL.bou(i).iPA, 0, 0, 0, 0)
            Next i
            '
            Call savUTIRES(e_JType.Enc_PouPou, attNUM, a07_VAL.txtrv, a07_VAL.nberr = 0, a07_VAL.nberr)
            '
            Call ATT_Métré_LstBou_SaveUTI(attNUM)
            ' The quantity lists are written after the result rows, for the same attachment
            ' number.
            Call ATT_Métré_LstSec_SaveUTI(attNUM)
            '
            'affichage
            If OptAffAtt(7).AutoSave Then Call BL07_SaveUTI_aff(attNUM)
            '
        Next attX
        '
        FileClose(savUTI_nufic)
        '
    End Sub
    ''' <summary>
    ''' Called from inside the attachment loop while savUTI_nufic is still open, and only when
    ''' AutoSave is set for display option 7.
    ''' </summary>
    Private Sub BL07_SaveUTI_aff(ByRef attNUM As Short)
        'affichage
        Dim lig As Short : lig = 27
        ' Sets the column count again and opens a new AFF_ATT block, so the row counter must
        ' restart at zero for it.
        savUTI_NbColN = 10
        Call DecBlocUTI(savUTI_nufic, "AFF_ATT", lig, savUTI_NbColN, 2, attNUM)
        savUTI_nulin = 0
        Call savUTI_WLin("PLA.COT_DEBORDS", "", A07_Pla_Debordsup_Cot, A07_Pla_Debordinf_Cot, 0, 0, 0, 0, 0, 0, 0, 0)
        Call savUTI_WLin("PLA.POS2", "", A07_XVuePlat, A07_YVuePlat, 0, 0, 0, 0, 0, 0, 0, 0)
        ' The Boolean flags are stored as Shorts, which keeps every value numeric in the
        ' ten-column row.
        Call savUTI_WLin("NOTA", "", CShort(BL07_NotasBOU_D_MzSup), CShort(BL07_NotasBOU_D_Mzinf), CShort(BL07_NotasBOU_D_nx), CShort(BL07_NotasBOU_G_MzSup), CShort(BL07_NotasBOU_G_Mzinf), CShort(BL07_NotasBOU_G_nx), 0, 0, 0, 0)
        Call savUTI_WLin("DIV", "", A07_AffPointAccroch, CShort(A07_NoErrPouG), A07_ElevBou_axes, A07_ElevBou_trous, A07_ElevBou_Cotations, 0, 0, 0, 0, 0)
        ' The display options are saved last, after the four rows above.
        Call OptAffAtt_SaveUTI()


    End Sub
    '
    Private Sub PLA_EmpileRenAile(ByRef ren As t07_RenAile, ByRef nurev As Short, ByRef n As Short, ByRef pla() As t_PLR)
        ' A flange stiffener is skipped only when its thickness is exactly zero.
        If ren.e = 0 Then Exit Sub
        Call PLA_Empile(ren.b, ren.e, ren.l, ren.numat, nurev, n, pla, 1)
    End Sub
    '
    Private Sub PLA_EmpilePLA(ByRef Platine As t07_Platine, ByRef nurev As Short, ByRef n As Short, ByRef pla() As t_PLR)
        ' The plate is always pushed, with no dimension checks.
        Call PLA_Empile(Platine.b, Platine.e, Platine.lng, Platine.numat, nurev, n, pla, 1)
    End Sub
    '
    Private Sub PLA_EmpileRBE(ByRef ren As t07_RenBouExt, ByRef nurev As Short, ByRef n As Short, ByRef pla() As t_PLR)
        ' An external stiffener is pushed only when thickness, width and overall length are all
        ' positive; any zero or negative value drops it.
        If ren.e <= 0 Then Exit Sub
        If ren.b <= 0 Then Exit Sub
        If ren.LngTout <= 0 Then Exit Sub
        Call PLA_Empile(ren.b, ren.e, ren.LngTout, ren.numat, nurev, n, pla, 1)
    End Sub
    '
    Private Sub BL07_SaveUTI_PLA(ByRef nom As String, ByRef pla As t07_Platine)
        ' A nom of "D" gives rows named PLAD_DIM, PLAD_DIV, PLAD_P0, PLAD_P1 and PLAD_WLD: five
        ' rows in total.
        Dim Nom0 As String : Nom0 = "PLA" & nom
        savUTI_WLin(Nom0 & "_DIM", "", pla.e_ini, pla.b_ini, pla.e, pla.b, 0, 0, 0, 0, 0, 0)
        savUTI_WLin(Nom0 & "_DIV", "", pla.lng, pla.numat, pla.numat_ini, pla.iPA0, pla.iPA1, 0, 0, 0, 0, 0)
        Call BL07_SaveUTI_PA(Nom0 & "_P0", "", pla.p0, pla.P0_dx)
        Call BL07_SaveUTI_PA(Nom0 & "_P1", "", pla.p1, pla.P1_dx)
        savUTI_WLin(Nom0 & "_WLD", "", pla.WLDf_a, pla.WLDw_a, pla.WLD_numat, 0, 0, 0, 0, 0, 0, 0)
    End Sub
    '
    Private Sub BL07_SaveUTI_RenAile(ByRef pos As String, ByRef ren As t07_RenAile)
        ' Writes two rows, for example "REN.AILE_G.SUP_SEC" and "REN.AILE_G.SUP_DIV".
        Dim Nom0 As String : Nom0 = "REN.AILE_" & pos
        savUTI_WLin(Nom0 & "_SEC", "", ren.e_ini, ren.b_ini, ren.e, ren.b, 0, 0, 0, 0, 0, 0)
        savUTI_WLin(Nom0 & "_DIV", "", ren.typ, ren.L_ini, ren.l, ren.numat_ini, ren.numat, 0, 0, 0, 0, 0)
    End Sub
    '
    Private Sub BL07_SaveUTI_RenBouExt(ByRef pos As String, ByRef ren As t07_RenBouExt)
        ' All ten values go into one row whose name carries the position, for example
        ' "REN.BOU.EXT_D.INF".
        Dim Nom0 As String : Nom0 = "REN.BOU.EXT_" & pos
        savUTI_WLin(Nom0, "", ren.e_ini, ren.lng_Ini, ren.lng, ren.numat_ini, ren.numat, ren.e, ren.H_ini, ren.h, ren.s, ren.LngTout)
    End Sub
    '
    Private Sub BL07_SaveUTI_PA(ByRef Nom1 As String, ByRef Nom2 As String, ByRef pa As t07_PA, ByRef dX As Single)
        ' The type and position fields are stored as Shorts, and the offset dX goes in the fourth
        ' column.
        Call savUTI_WLin(Nom1, Nom2, CShort(pa.typ), CShort(pa.PosH), pa.num, dX, CShort(pa.PosV), 0, 0, 0, 0, 0)
    End Sub
    '
    Private Sub BL07_Calcul_SectionRDM(ByRef pla As t07_Platine, ByRef pou As t07_Poutre, ByRef coté As String)
        'MODULE de CALCUL des SECTIONS AILEs+AMEs du PLATINAGE
        '
        Dim ang As Single
        Dim v As Single
        Dim Mx As Single
        Dim My As Single
        Dim e As Single
        Dim s As Single
        Dim s_nom As String
        Dim sig As Single
        Dim itp As Short
        Dim itpX As Short
        Dim iaX As Short
        Dim Nsec As Short
        ' Nsec starts at 0 and AjSurf increments it before writing, so strips fill indices 1 to
        ' 20.
        Dim sec(20) As METAL.t_plaPRS
        Dim j_ame As String : j_ame = ""
        Dim j_sec As String
        Dim dY As Single
        Dim Xinf As Single
        Dim Xsup As Single
        '
        'Recherche des bornes Potentielles de la platine du platinage
        Dim PLA_Xinf As Single : If pla.iPA0 > 0 Then PLA_Xinf = a07_PA(pla.iPA0).X
        ' A missing anchor index leaves its bound at 0; after the swap PLA_Xinf <= PLA_Xsup, the
        ' span used to clip every strip.
        Dim PLA_Xsup As Single : If pla.iPA1 > 0 Then PLA_Xsup = a07_PA(pla.iPA1).X
        If PLA_Xinf > PLA_Xsup Then Call swap(PLA_Xinf, PLA_Xsup)
        '
        '***********************************************************************
        'AILEs
        Dim dim_e As Single : dim_e = pla.b
        ' Only flanges flagged cal become strips; each strip width is the smaller of the flange
        ' width and the plate width.
        For itpX = 1 To pou.NbAile
            itp = itpX
            If pou.Aile(itp).cal Then
                e = MINI(pou.Aile(itp).b, dim_e)
                Xsup = pou.Aile(itp).Xsup
                Xinf = pou.Aile(itp).Xinf
                sig = pou.Aile(itp).fy
                s_nom = "F" & itp
                Call AjSurf(PLA_Xinf, PLA_Xsup, Nsec, e, sig, s_nom, sec, Xinf, Xsup)
            End If
        Next itpX

        '***********************************************************************
        If a07_VAL.VerifSecRDM_WithExtStiffeners Then
            ' The ratio is reset here so that the MAXI accumulation in the load loop starts from
            ' zero; it is reset only when the option is on.
            pou.RenBouExtSup.txRDM = 0.0#
            If pou.RenBouExtSup.e > 0.0# Then
                e = pou.RenBouExtSup.e
                ' The top stiffener strip starts at the upper edge of the first calculated flange
                ' and extends upward by its height h.
                Xinf = pou.AileCAL(1).Xsup : Xsup = Xinf + pou.RenBouExtSup.h
                sig = Materiau(pou.RenBouExtSup.numat).fy
                s_nom = "S"
                Call AjSurf(PLA_Xinf, PLA_Xsup, Nsec, e, sig, s_nom, sec, Xinf, Xsup)
            End If
        End If
        '***********************************************************************
        'AMEs + RENFORTs d'AMEs
        'AMEs
        sig = Materiau(pou.numat).fy
        ' All web strips use the yield strength of the beam material.
        For itpX = 1 To pou.NbAme
            itp = itpX
            e = pou.Ame(itp).e
            Xinf = pou.Ame(itp).Xinf
            Xsup = pou.Ame(itp).Xsup
            s_nom = "W" & itp
            Call AjSurf(PLA_Xinf, PLA_Xsup, Nsec, e, sig, s_nom, sec, Xinf, Xsup)
        Next itpX

        'RAIDISSEUR
        If a07_VAL.VerifSecRDM_WithExtStiffeners Then
            pou.RenBouExtInf.txRDM = 0.0#
            If pou.RenBouExtInf.e > 0.0# Then
                e = pou.RenBouExtInf.e
                ' The bottom stiffener strip ends at the lower edge of the last calculated flange
                ' and extends downward by its height h.
                Xsup = pou.AileCAL(pou.NbAileCAL).Xinf : Xinf = Xsup - pou.RenBouExtInf.h
                sig = Materiau(pou.RenBouExtInf.numat).fy
                s_nom = "I"
                Call AjSurf(PLA_Xinf, PLA_Xsup, Nsec, e, sig, s_nom, sec, Xinf, Xsup)
            End If
        End If
        '
        '***********************************************************************
        'propriétés de la section
        Dim DMz As Single
        Dim Sum_SmY As Single
        Dim xxmax As Single
        Dim xxmin As Single
        Dim vi As Single
        Dim y_g As Single
        'sx
        Sum_SmY = 0.0#
        DMz = 0.0#
        xxmax = -999 : xxmin = 999
        For itpX = 1 To Nsec
            itp = itpX

            'xinf et xsup de la section itp
            dY = sec(itp).h / 2

            ' Sx is the strip area b*h, so Sum_SmY is the total area and DMz is its first moment.
            Sum_SmY = Sum_SmY + sec(itp).Sx
            DMz = DMz + sec(itp).Sx * sec(itp).Y
            '
            xxmax = MAXI(xxmax, sec(itp).Y + dY)
            xxmin = MINI(xxmin, sec(itp).Y - dY)
        Next itpX

        ' Centroid = sum(A*Y)/sum(A). For example, areas 100 at Y=0 and 300 at Y=0.2 give y_g =
        ' 60/400 = 0.15. With no strips, y_g stays 0.
        If Sum_SmY <> 0 Then y_g = DMz / Sum_SmY

        'iz
        Dim Izi As Single : Izi = 0
        For itpX = 1 To Nsec
            itp = itpX
            ' Parallel-axis sum: each strip's own inertia plus its area times the squared distance
            ' from the centroid.
            Izi = Izi + sec(itp).Iz + sec(itp).Sx * Math.Pow((sec(itp).Y - y_g), 2)
        Next itpX

        pla.secRDM_Iz = Izi
        pla.secRDM_Sx = Sum_SmY

        '
        '***********************************
        'sollicitation
        ang = D2R(a07_BAR.angPLA - pou.ang)
        Dim txX As Single
        Dim txM As Single
        Dim TX As Single : TX = 0.0#
        ' Each load case supplies columns 1 to 3 of MaxEff as e, s and V; these are rotated by the
        ' angle between the plate and the beam to get Mx.
        For itpX = 1 To a07_VAL.MaxNb
            itp = itpX
            e = a07_VAL.MaxEff(itp, 1)
            s = a07_VAL.MaxEff(itp, 2)
            V = a07_VAL.MaxEff(itp, 3)
            Mx = e * Math.Sin(ang) - s * Math.Cos(ang)
            My = e * Math.Cos(ang) + s * Math.Sin(ang)
            For iaX = 1 To Nsec

                'methode_2 (simlifiée)
                dY = sec(iaX).h / 2
                ' vi is the distance from the centroid to whichever edge of the strip is farther
                ' away.
                vi = MaxiAbs(sec(iaX).Y + dY - y_g, sec(iaX).Y - dY - y_g)
                'methode1
                If Sum_SmY = 0 Or Izi = 0 Then
                    ' With no area or no inertia, the ratio is forced to 2, so the check below
                    ' reports a failure.
                    txX = 2 * sec(iaX).fy
                Else
                    ' Stress = |Mx/A + V*vi/I|. For example, Mx=1000, A=0.01, V=50, I=1e-4 and
                    ' vi=0.1 give 1e5 + 5e4 = 1.5e5.
                    txX = Math.Abs(Mx / Sum_SmY + V / Izi * vi)
                End If
                txM = txX / sec(iaX).fy
                '
                Select Case Left(sec(iaX).nom, 1)
                    Case "I"
                        pou.RenBouExtInf.txRDM = Math2d.MAXI(pou.RenBouExtInf.txRDM, txM)
                        j_sec = "Raid BouExtInf"
                    Case "S"
                        pou.RenBouExtSup.txRDM = Math2d.MAXI(pou.RenBouExtSup.txRDM, txM)
                        j_sec = "Raid BouExtSup"
                    Case "F"
                        itp = CShort(Val(Mid(sec(iaX).nom, 2)))
                        pou.Aile(itp).txRDM = Math2d.MAXI(pou.Aile(itp).txRDM, txM)
                        j_sec = "Aile" & itp
                    Case "W"
                        itp = CShort(Val(Mid(sec(iaX).nom, 2)))
                        pou.Ame(itp).txRDM = Math2d.MAXI(pou.Ame(itp).txRDM, txM)
                        j_sec = "Ame" & itp
                    Case Else
                        j_sec = "???"
                End Select
                'verification
                If txM > TX Then
                    j_ame = j_sec
                    TX = txM
                End If
            Next iaX
        Next itpX
        pla.secRDM_tx = TX
        ' A ratio above 1 means the stress exceeds fy, and an error is added.
        If TX > 1 Then
            Call BL07_AjErr("ContrainteRDM " & j_ame, "taux=" & Format_TX(TX, False) & " >" & Format_TX(1, False))
        End If
    End Sub
    ''' <summary>
    ''' Coordinates are ByRef, so the swap and the clipping change the caller's variables; the
    ''' caller reloads them before each call.
    ''' </summary>
    Private Sub AjSurf(ByRef PLA_Xinf As Single, ByRef PLA_Xsup As Single, ByRef nsec As Short, ByRef b As Single, ByRef fy As Single, ByRef nom As String, ByRef sec() As METAL.t_plaPRS, ByRef xinf As Single, ByRef xsup As Single)
        Dim ds As Single
        'ordonné XInf<XSup
        If xinf > xsup Then Call swap(xinf, xsup)
        'verif de limite de platine
        If xsup < PLA_Xinf Then Exit Sub
        If xinf > PLA_Xsup Then Exit Sub
        'calcul l'intersection
        If xsup > PLA_Xsup Then xsup = PLA_Xsup
        If xinf < PLA_Xinf Then xinf = PLA_Xinf
        'controle avant traitement
        ds = xsup - xinf
        ' After clipping, an empty or inverted range is dropped and nsec is unchanged.
        If ds <= 0 Then Exit Sub
        '
        nsec = nsec + 1
        With sec(nsec)

            .b = b
            .h = xsup - xinf
            .Y = (xsup + xinf) / 2
            ' Rectangle about its own centre: Iz = b*h^3/12. For example, b=0.01 and h=0.2 give Iz
            ' ≈ 6.67e-6 and Sx = 0.002.
            .Iz = .b * Math.Pow(.h, 3) / 12
            .Sx = .b * .h
            '
            .fy = fy
            .align = CONSTANT.e_alignt_vertical.MILIEU
            .nom = nom
        End With
    End Sub

    ''' <summary>
    ''' A zero a_ini gives a throat of 0.7*e. A negative a_ini is a factor of e (for example -0.5
    ''' with e=0.012 gives 0.006). A positive a_ini is used as the throat itself.
    ''' </summary>
    Private Sub w_a_cal(ByRef w As BL_Soudures.t_weld, ByVal e As Single)
        Dim aa_ini As Single : aa_ini = w.a_ini
        If aa_ini = 0 Then
            w.a_cal = 0.7 * e

        ElseIf aa_ini < 0 Then
            w.a_cal = -w.a_ini * e
        Else
            w.a_cal = w.a_ini
        End If
        ' The throat is floored at 0.003. The reminder appears only once, through the iniMSG flag,
        ' and only for an explicit positive a_ini with reminders enabled.
        If w.a_cal < 0.003 Then
            If A07_MsgRappelsConstructifs And a07_VAL.iniMSG_WLD_a_mini = False And w.a_ini > 0 Then
                a07_VAL.iniMSG_WLD_a_mini = True
                Call BL07_AjErr("#-757#", "épaisseur minimum des cordons=" & FormatDIM(0.003))
            End If
            w.a_cal = 0.003
        End If

        ' Strength factors are derived after the final throat is fixed, so they reflect the
        ' floored value.
        w.alpha = WLD_coef_alpha(w.a_cal, "", "")
        w.matk = BL_Soudures.WLD_coef_k(w.matnu)
        w.matfy = Materiau(w.matnu).fy
    End Sub
    '
    Private Sub Aj_Wld_Aile(ByRef w As BL_Soudures.t_weld, ByRef pla As t07_Platine, ByRef nu_AjWld_d As Short, ByRef nu_AjWld_g As Short, ByRef ini_MsgWld As Boolean, ByRef coté As String, ByVal b As Single, ByVal ea As Single)


        ' Zero means that no segment was stored, which is what the caller sees when the 20-slot
        ' limit is reached.
        nu_AjWld_g = 0 : nu_AjWld_d = 0
        If ea > 0 Then
            ' When a web is present, the flange weld is split on either side of it. For example,
            ' b=0.2 and ea=0.01 give segments -0.1..-0.005 and 0.005..0.1, each 0.095 long.
            w.p0.x = -b / 2 : w.p1.x = -ea / 2
            w.lng = (b - ea) / 2
            '
            If pla.nWldF = 20 Then MsgWld(ini_MsgWld, coté) : Exit Sub
            pla.nWldF = CShort(pla.nWldF + 1)
            nu_AjWld_g = pla.nWldF
            pla.WldF(pla.nWldF) = w
            '
            w.p0.x = ea / 2 : w.p1.x = b / 2
            '
            If pla.nWldF = 20 Then MsgWld(ini_MsgWld, coté) : Exit Sub
            pla.nWldF = CShort(pla.nWldF + 1)
            nu_AjWld_d = pla.nWldF
            pla.WldF(pla.nWldF) = w
        Else
            ' With no web, one full-width segment is stored and its index is reported as the right
            ' one.
            w.p0.x = -b / 2 : w.p1.x = b / 2
            w.lng = b
            If pla.nWldF = 20 Then MsgWld(ini_MsgWld, coté) : Exit Sub
            pla.nWldF = CShort(pla.nWldF + 1)
            nu_AjWld_d = pla.nWldF
            pla.WldF(pla.nWldF) = w
        End If

    End Sub

    ''' <summary>
    ''' Two vertical welds are placed at x = -tw2 (left) and x = +tw2 (right) along the web range
    ''' clipped to the plate span.
    ''' </summary>
    Private Sub Aj_Wld_Ame(ByRef w As BL_Soudures.t_weld, ByRef pla As t07_Platine, ByRef nu_AjWld_d As Short, ByRef nu_AjWld_g As Short, ByRef ini_MsgWld As Boolean, ByRef coté As String, ByRef tw2 As Single, ByRef Xinf As Single, ByRef Xsup As Single, ByRef PLA_Xinf As Single, ByRef PLA_Xsup As Single)
        Dim igd As Short
        ' ByRef clipping changes the caller's Xinf and Xsup.
        If Xinf > Xsup Then Call swap(Xinf, Xsup)
        If Xsup > PLA_Xsup Then Xsup = PLA_Xsup
        If Xinf < PLA_Xinf Then Xinf = PLA_Xinf
        '
        nu_AjWld_g = 0 : nu_AjWld_d = 0
        ' Nothing is added when the clipped range is empty.
        If Xsup > Xinf Then
            For igd = -1 To 1 Step 2

                w.p0.y = Xsup : w.p1.y = Xinf
                w.p0.x = tw2 * igd : w.p1.x = tw2 * igd
                ' Both ends share x, so the length equals Xsup - Xinf.
                w.lng = GetDistance(w.p0, w.p1)
                '
                If pla.nWldW = 20 Then MsgWld(ini_MsgWld, coté) : Exit Sub
                pla.nWldW = CShort(pla.nWldW + 1)
                pla.WldW(pla.nWldW) = w
                '
                Select Case igd
                    Case -1
                        nu_AjWld_g = pla.nWldW
                    Case 1
                        nu_AjWld_d = pla.nWldW
                End Select
            Next igd
        End If
    End Sub

#Region "CELUI QUE C RECOPIER / MAIS DE PAS ACQ"

#End Region

#Region "RECOPIE DU MODULE"

    'Declaration de var
    '*************------------------------------------------------------------********************************

    '***************************************************************************
#Region "DECLARATION DES VARIABLES -AFFICHAGE"
    'BOULON de collision

    '

    '***************************************************************************
#End Region

#End Region

#Region "MODULE 7 CALCULs"

#End Region

End Module
