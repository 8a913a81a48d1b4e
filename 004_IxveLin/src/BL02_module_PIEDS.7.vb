' Holds routines for a column base (pied): saving display options, filling the bolt and section
' take-off lists, writing one qval record, resetting the working values, placing the anchor-rod
' rows, and drawing the elevation view. The routines share module state, chiefly row 2 of qval,
' Vimpose, and the pied, poto, don2 and OA records. BL02_raz clears qval row 2 and Vimpose before
' they are filled, and Init_TigesFiles builds the TTige rows that RC_VueElevation hands on to
' Elev_Tiges. ini_OA loads the OA options read by the drawing routines. RC_VueElevation draws the
' column, plate, rods, stiffeners and bêche, then the dimensions.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports IxveLin.Calcul_Attaches_Planchers
Imports IxveLin.Math2d

Partial Module BL02_module_PIEDS

    '===========================================================================
    '  OPTIONS D'AFFICHAGE
    '===========================================================================

    '---AffTige

    '===========================================================================
    Private Sub BL02_SaveUTI_aff(ByRef attNUM As Short)
        '===========================================================================
        Dim numbloc As Short = 27
        ' The column count is set before DecBlocUTI receives it, together with block number 27 and
        ' the label "AFF_ATT".
        savUTI_NbColN = 10
        DecBlocUTI(savUTI_nufic, "AFF_ATT", numbloc, savUTI_NbColN, 2, attNUM)
        ' The row counter is zeroed after the block header is declared, ahead of the savUTI_WLin
        ' rows written below.
        savUTI_nulin = 0

        Const LinMET As String = "MISEPAGE"
        ' The MISEPAGE row carries the three view flags, DxEntreVue, the literal 200 and
        ' BL2_CotPot, in that order.
        savUTI_WLin(LinMET, BL2_VueElev, BL2_VueCote, BL2_VueDessus, DxEntreVue, 200, BL2_CotPot)

        Const LinAXE As String = "ELEV"
        ' The ELEV row starts with a literal 0 before the elevation flags, so later readers must
        ' skip that column.
        savUTI_WLin(LinAXE, 0, BL2_Elev_AffCot_Niveau, BL2_Elev_AffCot_LongBeche, BL2_Elev_AffCot_BarAncr, BL2_Elev_AffPlaquettes, BL2_AffTige)

        '-----------------------
        Const LinELE As String = "DESSUS"
        ' The rows vary in length (five values here, two for COTE), while the block was declared
        ' with savUTI_NbColN = 10.
        savUTI_WLin(LinELE, BL2_Dessus_DessinPoteau, BL2_Dessus_AffCot_DimPlatine, BL2_Dessus_Beche, BL2_Dessus_Tiges, BL2_Dessus_Plaquettes)

        '-----------------------
        Const LinCOT As String = "COTE"
        savUTI_WLin(LinCOT, BL2_Côté_AffLignesCachées, BL2_Coté_AffPlaquettes)

        ' OptAffAtt_SaveUTI runs only after the four rows of this block have been written.
        OptAffAtt_SaveUTI()

    End Sub

    '***************************************************************************
    Private Sub A02_Métré_LstBou()
        '***************************************************************************
        Dim nbb, nbv As Short
        Dim diaB, P_diaTR As Single
        Dim NB_Courant As String

        ' Starts the bolt list with ATT_Métré_LstBou_ini before the single entry below is added.
        ATT_Métré_LstBou_ini()

        nbb = CShort(qval(2, 5))
        ' The value is scaled by 10, so qval(2, 23) = 2 gives diaB = 20.
        diaB = qval(2, 23) * 10
        ' qval(2, 9), qval(2, 14) and qval(2, 19) are the same counts Init_TigesFiles uses for the
        ' exterior, interior and central rows. For example, 2, 2 and 2 give (2 + 2) * 2 + 2 = 10.
        nbv = CShort((qval(2, 9) + qval(2, 14)) * 2 + qval(2, 19))
        P_diaTR = qval(2, 6)
        NB_Courant = "TG" & pied.TIG.typ & "."
        ATT_Métré_LstBou_add(NB_Courant, nbv, nbb, P_diaTR, diaB)

    End Sub

    '***************************************************************************
    Private Sub A02_Métré_LstSec()
        '***************************************************************************
        ' cette routine complete les listes des sections et des boulons

        Dim ep, hau, han As Single 'epaisseur, hauteur poteau
        Dim s As METAL.t_section
        Dim R_art_pos As Short
        Dim x1, x2 As Single

        ' The section list is started afresh before the column plate, optional extra plate, bêche
        ' and stiffeners are appended in that order.
        ATT_Métré_LstSec_ini()

        '----------poteau
        ep = qval(2, 3) / 100
        ' Width is the smaller and length the larger of qval(2, 1) and qval(2, 2). For example, 30
        ' and 20 give han = 0.2 and hau = 0.3, with thickness qval(2, 3) / 100.
        han = mini(qval(2, 2), qval(2, 1)) / 100
        hau = maxi(qval(2, 2), qval(2, 1)) / 100

        s = UTI_pl2sec(ep, han)
        ATT_Métré_LstSec_add(s, Pied_numat, 0, hau, 1, 1)


        ' A second plate is listed only when PRE_e > 0. It reuses the column plate's width and
        ' length, with thickness PRE_e / 100.
        If pied.PRE_e > 0 Then
            ep = pied.PRE_e / 100
            s = UTI_pl2sec(ep, han)
            ATT_Métré_LstSec_add(s, Pied_numat, 0, hau, 1, 1)
        End If


        '----------Bêche
        If pBECHE.h > 0 And pied.Beche_Lng > 0 Then
            ' Both conditions must be positive for a bêche entry. profcar_metre gets the bêche
            ' family and reference with the fields of s, and the entry uses pied.Beche_Lng as
            ' length and Beche_numat as material.
            profcar_metre(gamBECHE, refBECHE, s.nuprf, s.car, s.pro, 0)
            ATT_Métré_LstSec_add(s, Beche_numat, 0, pied.Beche_Lng, 1, 1)
        End If

        '----------encastrement
        If BL2_encas Then
            ' In the encastré case, each of the two stiffener sets is listed only when its own
            ' qval flag (41 or 47) is positive. The sets are counted 2 and 4.
            If qval(2, 41) > 0 Then
                x1 = qval(2, 43) / 100
                x2 = qval(2, 42) / 100
                ' The swap keeps the smaller dimension as plate width and the larger as length.
                ' For example, 0.25 and 0.15 become width 0.15 and length 0.25.
                If x1 > x2 Then swap(x1, x2)
                ep = qval(2, 44) / 100
                s = UTI_pl2sec(ep, x1)
                ATT_Métré_LstSec_add(s, Pied_numat, 0, x2, 2, 1)
            End If
            If qval(2, 47) > 0 Then
                x1 = qval(2, 49) / 100
                x2 = qval(2, 48) / 100
                If x1 > x2 Then swap(x1, x2)
                ep = qval(2, 50) / 100
                s = UTI_pl2sec(ep, x1)
                ATT_Métré_LstSec_add(s, Pied_numat, 0, x2, 4, 1)
            End If
        Else
            ' Otherwise, the articulation stiffener is listed only when d_ext_raid_cal is below
            ' poto.h. Its dimensions are divided by 1000, where the qval values above are divided
            ' by 100.
            If don2.R_Art.d_ext_raid_cal < poto.h Then
                x1 = don2.R_Art.larg_cal / 1000
                x2 = don2.R_Art.haut_cal / 1000
                If x1 > x2 Then swap(x1, x2)

                ep = don2.R_Art.ep_obliq / 1000
                s = UTI_pl2sec(ep, x1)
                ' The count is 4 for a MILIEU position and 2 for any other position.
                R_art_pos = CShort(IIf(don2.R_Art.pos = e_alignt_vertical.MILIEU, 4, 2))
                ATT_Métré_LstSec_add(s, Pied_numat, 0, x2, R_art_pos, 1)

                '-------------------contre-fiche ?
                If don2.R_Art.ang < 90 And don2.R_Art.ep_horiz > 0 Then
                    ' The horizontal plate fits between the flanges. For example, poto.h = 300 and
                    ' tf = 10 give (300 - 20) / 1000 = 0.28, and the swap may still turn this into
                    ' the width.
                    x2 = (poto.h - 2 * poto.tf) / 1000
                    x1 = don2.R_Art.larg_cal / 1000
                    If x1 > x2 Then swap(x1, x2)
                    ep = don2.R_Art.ep_horiz / 1000
                    s = UTI_pl2sec(ep, x1)
                    ATT_Métré_LstSec_add(s, Pied_numat, 0, x2, 2, 1)
                End If
            End If
        End If

    End Sub

    '***************************************************************************
    Private Sub WriteQval(ByRef nuficOUT As Short,
                          ByRef numligne As Short, ByRef nom As String,
                          ByRef i0 As Short, ByRef i1 As Short,
                          ByRef Nb As Short)
        '***************************************************************************
        Dim guil As String = ChrW(34)
        ' guil is the double-quote character, used to quote the name and the flag string.
        Dim Lin As String
        Dim i As Short
        Dim val As Single
        ' Print adds no line end, so the record grows across the calls below until PrintLine
        ' closes it.
        Print(nuficOUT, VB6.Format(numligne) & "," & guil & nom & guil & ",")
        '-----------ligne état imposé
        Lin = ""
        ' One character per index from i0 to i1, '?' or '!' depending on Vimpose(i), quoted as a
        ' single field.
        For i = i0 To i1
            If Not Vimpose(i) Then
                Lin = Lin & "?"
            Else
                Lin = Lin & "!"
            End If
        Next
        ' When the range ends at 35, the bêche family name is appended to the flag string.
        If i1 = 35 Then
            Lin = Lin & gamBECHE
        End If
        Print(nuficOUT, guil & Lin & guil)

        '-----------ligne valeurs
        For i = i0 To i1
            ' Index 35 writes refBECHE in place of qval(2, 35), pairing with gamBECHE in the flag
            ' string.
            If i <> 35 Then
                val = qval(2, i)
            Else
                val = refBECHE
            End If
            Print(nuficOUT, "," & Uformat(val))
        Next
        ' Pads with zeros so the record always holds Nb values. For example, i0 = 1, i1 = 35 and
        ' Nb = 40 write 35 values, then zeros for i = 36 to 40. Nothing is padded when the range
        ' already fills Nb.
        For i = i1 - i0 + 2 To Nb
            Print(nuficOUT, ",0")
        Next
        PrintLine(nuficOUT, "")

    End Sub

    '***************************************************************************
    Public Sub BL02_raz()
        '***************************************************************************
        Dim i As Short

        '---------------Tiges
        pied.PRE_e = 0
        ' Resets the tie-rod, wedge and mass values before the qval table is cleared.
        pied.PRE_Pdia_tx = 0
        pied.Calage_Ep = 0
        '---------------------
        pied.TIG.typ = e_TypeTige.crosse2D
        '-----------------------------
        hmas = 0 : lmas = 0 : rotmax = 0

        '------------------------------tableau des variables
        For i = 1 To UBound(qval, 2)
            ' Clears row 2 of qval and the Vimpose flags from index 1 upward; index 0 is left
            ' untouched.
            qval(2, i) = 0 : Vimpose(i) = 0
        Next

        ' Set after the loop so the clearing does not overwrite it.
        qval(2, 22) = 1      'rotation=90
        ATT_nbbar = 1
    End Sub

    '***************************************************************************
    Private Sub BL02_DxPlatine(ByRef PLdx As Single, ByRef ixD As Short, ByRef ixG As Short)
        '***************************************************************************
        Dim e As Single
        ' These defaults are returned unchanged when encastré, or when d_ext_raid_cal is 0 or not
        ' below poto.h.
        ixG = -1  ' valeurs par defaut
        ixD = 1
        PLdx = 0   ' Décallage du profilé Platine par rapport au Poteau
        If Not BL2_encas And poto.h > don2.R_Art.d_ext_raid_cal And don2.R_Art.d_ext_raid_cal > 0 Then
            ' e is half the height difference. For example, poto.h = 400 and d_ext_raid_cal = 300
            ' give e = 50: DESSUS yields PLdx = 50 with ixD = 0, DESSOUS yields -50 with ixG = 0,
            ' and other positions keep the defaults.
            e = (poto.h - don2.R_Art.d_ext_raid_cal) / 2
            Select Case don2.R_Art.pos
                Case e_alignt_vertical.DESSUS
                    PLdx = e
                    ixD = 0
                Case e_alignt_vertical.DESSOUS
                    PLdx = -e
                    ixG = 0
            End Select
        End If
    End Sub

    '***************************************************************************
    Private Sub Init_TigesFiles(ByRef FileEXT As TTige, ByRef FileInt As TTige,
                              ByRef FileCen As TTige,
                              Optional ByRef cDIM As Single = Nothing,
                              Optional ByRef BAR_lng As Single = Nothing)
        '***************************************************************************
        Dim i As Short
        ' cDIM and BAR_lng default to Nothing, which is 0 for Single, so every scaling step below
        ' is skipped when cDIM is omitted.
        Dim g, nbcol As Single
        Dim entr, larg, pdx_bar As Single
        '-------------------file extérieure
        entr = qval(2, 3) * 10
        ' qval values are multiplied by 10 here, the same unit change applied to the offsets
        ' below.
        larg = qval(2, 1) * 10

        '------------------------------------
        pdx_bar = qval(2, 2) * 10

        ' Déss. ext.
        FileEXT.d = qval(2, 5)
        ' The length above the plate is twice d plus epcal, entr and the plaquette thickness
        ' divided by 1000.
        FileEXT.Lsup = FileEXT.d * 2 + epcal + entr + pied.Plaquette_Ep / 1000
        FileEXT.dtr = pied.Platine_DiaTrou_ValCal * 1000
        FileEXT.n = qval(2, 9)
        ' A zero qval(2, 23) empties every row, so no rods are placed or drawn.
        If qval(2, 23) = 0 Then FileEXT.n = 0      ' défaut de diamètre
        If FileEXT.n > 0 Then
            FileEXT.xg = larg / 2 - qval(2, 10) * 10
            ' For example, qval(2, 2) = 30 gives pdx_bar = 300. Then qval(2, 11) = 5 gives g =
            ' 100, and qval(2, 12) = 10 gives nbcol = 50, so four rods sit at -100, -50, 50 and
            ' 100. Counts other than 1 to 4 leave zg unset.
            g = pdx_bar / 2 - qval(2, 11) * 10
            nbcol = qval(2, 12) / 2 * 10
            Select Case FileEXT.n
                Case 1
                    ' Strict
                    FileEXT.zg(1) = 0
                Case 2
                    FileEXT.zg(1) = -g
                    FileEXT.zg(2) = g
                Case 3
                    FileEXT.zg(1) = -g
                    FileEXT.zg(2) = 0
                    FileEXT.zg(3) = g
                Case 4
                    ' nbbar=0 OR nbbar=1 OR nbbar>=4
                    FileEXT.zg(1) = -g
                    FileEXT.zg(2) = -nbcol
                    FileEXT.zg(3) = nbcol
                    FileEXT.zg(4) = g
            End Select
        End If
        ' Scaling covers Lsup, dtr and zg; xg and d stay unscaled.
        If cDIM > 0 Then
            FileEXT.Lsup = FileEXT.Lsup * cDIM
            FileEXT.dtr = FileEXT.dtr * cDIM
            For i = 1 To FileEXT.n
                FileEXT.zg(i) = FileEXT.zg(i) * cDIM
            Next i
        End If

        '-------------------file intérieure ( tableaux : zg et xg )
        FileInt = FileEXT
        FileInt.n = qval(2, 14)
        If qval(2, 23) = 0 Then FileInt.n = 0       ' défaut de diamètre
        If FileInt.n > 0 Then
            FileInt.xg = larg / 2 - qval(2, 15) * 10
            i = 0
            g = pdx_bar / 2 - qval(2, 16) * 10
            nbcol = qval(2, 17) / 2 * 10
            Select Case FileInt.n
                Case 2
                    FileInt.zg(1) = -g
                    FileInt.zg(2) = g
                Case 4
                    'nbbar=0 OR nbbar=1 OR nbbar>=4'
                    FileInt.zg(1) = -g
                    FileInt.zg(2) = -nbcol
                    FileInt.zg(3) = nbcol
                    FileInt.zg(4) = g
            End Select
        End If
        If cDIM > 0 Then
            ' Lsup and dtr are rebuilt from unscaled terms rather than multiplied again. The
            ' inherited values already include cDIM, and multiplying them would apply it twice.
            FileInt.Lsup = (FileInt.d * 2 + epcal + entr + pied.Plaquette_Ep / 1000) * cDIM
            FileInt.dtr = pied.Platine_DiaTrou_ValCal * 1000 * cDIM
            For i = 1 To FileInt.n
                FileInt.zg(i) = FileInt.zg(i) * cDIM
            Next i
        End If

        '-------------------file centrale
        FileCen = FileEXT
        FileCen.n = qval(2, 19)


        If qval(2, 23) = 0 Then FileCen.n = 0                    ' défaut de diamètre
        If FileCen.n > 0 Then
            i = 0
            g = pdx_bar / 2 - qval(2, 21) * 10
            ' The loop always fills exactly zg(1) = -g and zg(2) = g, whatever FileCen.n is, while
            ' the scaling loop runs to FileCen.n.
            For j As Short = -1 To 1 Step 2
                i = i + 1
                FileCen.zg(i) = g * j
            Next j
            If cDIM > 0 Then
                For i = 1 To FileCen.n
                    FileCen.zg(i) = FileCen.zg(i) * cDIM
                Next i
            End If
        End If
        ' Lng maxi (utilisée pour le dessin de la barre d'ancrage)
        BAR_lng = 2 * (g + 100)
        If cDIM > 0 Then BAR_lng = BAR_lng * cDIM

    End Sub

    '***************************************************************************
    Private Sub ini_OA()
        '***************************************************************************

        MiseEnPage_MargeDEF(e_JType.Base_Isection)
        ' Margins and BL_ini_OA must run for Base_Isection before OA is read from OptAffAtt(2).
        BL_ini_OA(e_JType.Base_Isection)
        OA = CMN_PTQ_ATT.OptAffAtt(2)
        With OA
            .VPLA_Dis = .VPLA_Dis * 1000                     ' longueur de vue de la platine

            '--------------- amorce de la barre
            .BarP_amorce = .BarP_amorceINI
            Select Case .BarP_amorce
                Case Is = 0 : .BarP_amorce = 500
                ' A negative setting is a fraction of the column height. For example, -0.5 with
                ' poto.h = 300 gives 150, a positive setting is multiplied by 1000, and 0 becomes
                ' 500.
                Case Is < 0 : .BarP_amorce = .BarP_amorce * -poto.h
                Case Is > 0 : .BarP_amorce = .BarP_amorce * 1000
            End Select
        End With
    End Sub

    '***************************************************************************
    Public Sub RC_VueElevation(ByRef hpla As Single, ByRef PLAT_ruine As Boolean,
                               ByRef yPotoInf As Single, ByRef NraidLong As Short,
                               ByRef X() As Single, ByRef Y() As Single,
                               ByRef POTO_ruine As Boolean, ByRef rlon As Single,
                               ByRef hlon As Single, ByRef rtra As Single,
                               ByRef htra As Single, ByRef ypotosup As Single,
                               ByRef TigeFileInt As TTige, ByRef TigeFileExt As TTige,
                               ByRef TigeFileCen As TTige, ByRef raidlong() As TPlatContour,
                               ByRef RaidTra() As TPlatContour, ByRef BECHE_ruine As Boolean,
                               ByRef Lbeche As Single, ByRef BECHE_dx As Single,
                               ByRef ibeche As Short, ByRef ncot As Short)
        '***************************************************************************
        Dim xv, yv, haut As Single
        ' Every part below is positioned relative to the elevation-view origin taken from VueElev.
        xv = VueElev.X
        yv = VueElev.Y

        '--------poteau
        Elev_Poteau(NraidLong, X, Y, POTO_ruine, rlon, hlon, rtra, htra, yPotoInf, ypotosup, xv, yv, haut)

        '--------platine
        GRAPH.Gtrait(BL_GRAPH.PlaTrait)
        If pied.PRE_e > 0 Then
            ' The pre-plate spans y from 0 down to -PRE_e * 10, with the plate width shifted by
            ' DxPlatine.
            GRAPH.Grectangle(-hpla / 2 + DxPlatine, hpla / 2 + DxPlatine, 0, -pied.PRE_e * 10, 0, 0)
        End If
        If hpla > 0 Then
            If PLAT_ruine Then GRAPH.Gtrait(GRAPH.TraitRuin)
            ' The main plate sits between epcal and epcal + Epla, using the rupture style when
            ' PLAT_ruine is set.
            GRAPH.Grectangle(-hpla / 2 + DxPlatine, hpla / 2 + DxPlatine, epcal, epcal + Epla, 0, 0)
        End If
        ' Restores the plate style so the rupture style does not carry over to the rods and
        ' stiffeners.
        GRAPH.Gtrait(BL_GRAPH.PlaTrait)

        '------------------------Tiges
        Elev_Tiges(TigeFileInt, TigeFileExt, TigeFileCen, xv, yv)

        '------------------------Raidisseurs Long
        Elev_RaidL(NraidLong, raidlong, yPotoInf, xv, yv)

        '------------------------Raidisseurs Trav
        Elev_RaidT(RaidTra, rtra, yPotoInf, xv, yv)

        '------------------------Bêche
        Elev_Beche(BECHE_ruine, Lbeche, BECHE_dx, xv, yv)

        '-------------Section Réelle du Raidisseur de Hadrier-----------
        If 0 < don2.R_Art.d_ext_raid_cal And don2.R_Art.d_ext_raid_cal < poto.h And Not BL2_encas Then
            ' Uses the same test as BL02_DxPlatine and the section list: not encastré and 0 <
            ' d_ext_raid_cal < poto.h.
            BL2_ElevRaidArt(xv, yv + yPotoInf, hpla)
        End If

        '----------------------Cotation
        If OA.AffCota Then
            CotaElev(hpla, rlon, hlon, ibeche, Lbeche, xv, yv, ncot, yPotoInf)
        End If

    End Sub

    '***************************************************************************
    Private Sub Elev_Tiges(ByRef TigeFileInt As TTige, ByRef TigeFileExt As TTige, ByRef TigeFileCen As TTige,
                       ByRef xv As Single, ByRef yv As Single)
        '***************************************************************************
        ' fonction copiée et modifiée pour gérer le décallage de la platine/poteau

        GRAPH.PEN_set(COMMUN.penBOU, False, False)

        '--------------------------------Tige extérieure : dessin contour et esquisse
        If TigeFileExt.n > 0 Then DessinTigesElev(xv + DxPlatine, yv, TigeFileExt)


        '--------------------------------Tige intérieure : dessin contour et esquisse
        If TigeFileInt.n > 0 Then DessinTigesElev(xv + DxPlatine, yv, TigeFileInt)


        '--------------------------------Tige Centrale : dessin contour et esquisse
        If TigeFileCen.n > 0 Then DessinTigesElev(xv + DxPlatine, yv, TigeFileCen)

        ' Each rod row and its plaquettes are drawn at xv + DxPlatine so they follow the plate
        ' offset. Rows with n = 0 are skipped, and plaquettes need both the display flag and a
        ' positive thickness.
        If BL2_Elev_AffPlaquettes And pied.Plaquette_Ep > 0 Then
            GRAPH.Gtrait(BL_GRAPH.PlaTrait)
            '----------------------------plaquette(s)------

            If TigeFileExt.n > 0 Then DessinPlaquettesElev(xv + DxPlatine, yv, TigeFileExt)
            If TigeFileInt.n > 0 Then DessinPlaquettesElev(xv + DxPlatine, yv, TigeFileInt)
            If TigeFileCen.n > 0 Then DessinPlaquettesElev(xv + DxPlatine, yv, TigeFileCen)
        End If
    End Sub

    '***************************************************************************
    Private Sub Elev_Beche(ByRef BECHE_ruine As Boolean, ByRef Lbeche As Single,
                           ByRef BECHE_dx As Single, ByRef xv As Single,
                           ByRef yv As Single)
        '***************************************************************************
        ' fonction copiée et modifiée pour gérer le décallage de la platine/poteau

        If Lbeche > 0 Then          'BECHE
            ' Nothing is drawn when Lbeche is 0 or less. The bêche hangs from yPLAinf down by
            ' Lbeche, shifted by DxPlatine + BECHE_dx.
            GRAPH.Gtrait(BL_GRAPH.PlaTrait)

            If BECHE_ruine Then GRAPH.Gtrait(GRAPH.TraitRuin)
            DessinProfilElev(xv + DxPlatine + BECHE_dx, yv + yPLAinf, xv + DxPlatine + BECHE_dx, yv + yPLAinf - Lbeche, pBECHE, 1, 1, False)

            '---------------------cotation sigle Bêche
            If OA.Elev_NomSec_S Then
                ' The label is placed at the bêche's lower end and is written only when
                ' OA.Elev_NomSec_S is set.
                GRAPH.Gtrait(BL_GRAPH.TxtTrait)
                If BECHE_ruine Then GRAPH.Gtrait(GRAPH.TraitRuin)
                Dim y As Single = yv + yPLAinf - Lbeche
                Dim x As Single = xv + DxPlatine + BECHE_dx
                If BL2_encas Then
                    ' The anchor and the half-depth shift follow BL2_ENC_Beche_Pos. For example,
                    ' -1 anchors top-left at x + h/2, 0 centres at x, and 1 anchors top-right at x
                    ' - h/2. Other values set no anchor but still shift by h/2 times the value.
                    Select Case BL2_ENC_Beche_Pos
                        Case -1 : glorg(e_lorg.sup_gauche)
                        Case 0 : glorg(e_lorg.sup_milieu)
                        Case 1 : glorg(e_lorg.sup_droite)
                    End Select
                    x = x - (pBECHE.h / 2 * BL2_ENC_Beche_Pos)
                Else
                    ' When not encastré, the label always sits half a depth to the right with a
                    ' top-left anchor.
                    glorg(e_lorg.sup_gauche)
                    x = x + pBECHE.h / 2
                End If

                gmove(x, y)
                Dim rep As String = gamBECHE & refBECHE
                ' The material name is appended only when the bêche is not made of the default
                ' steel.
                If Beche_numat <> COMMUN.nuMatAcier Then rep = rep & " " & COMMUN.NomMateriau(Beche_numat)
                glabel(rep)
            End If
        End If
    End Sub

    '***************************************************************************
    Private Sub Elev_Poteau(ByRef NRaidLong As Short, ByRef X() As Single,
                            ByRef Y() As Single, ByRef POTO_ruine As Boolean,
                            ByRef rlon As Single, ByRef hlon As Single,
                            ByRef rtra As Single, ByRef htra As Single,
                            ByRef YPotoInf As Single, ByRef ypotosup As Single,
                            ByRef xv As Single, ByRef yv As Single,
                            ByRef haut As Single)
        '***************************************************************************
        ' Uniquement modification du signe inf des coordonnées de la Verticale

        Dim i As Short
        Dim xx As Single
        Dim rep As String

        '---------------------cotation sigle poteau
        GRAPH.Gtrait(BL_GRAPH.TxtTrait)
        If POTO_ruine Then GRAPH.Gtrait(GRAPH.TraitRuin)
        ' The column label is anchored bottom-left at the top of the column, and only when RepElt
        ' returns a non-empty text.
        If OA.Elev_NomSec_P Then
            rep = BL_GRAPH.RepElt(BOLERO1.gpoto, pgam, pref, poto, -1)
            If rep > "" Then
                GRAPH.glorg(e_lorg.inf_gauche)
                GRAPH.gmove(xv, yv + ypotosup)
                If poto_numat <> nuMatAcier Then rep = rep & " " & NomMateriau(poto_numat)
                GRAPH.glabel(rep)
            End If
        End If

        '---------------------dessin poteau
        GRAPH.Gtrait(BL_GRAPH.BarTrait)
        If POTO_ruine Then GRAPH.Gtrait(GRAPH.TraitRuin)
        ' With rlon = 0 the whole profile is drawn by DessinProfilElev. Otherwise the outline is
        ' built by hand in X and Y from corners 1 to 4.
        If rlon = 0 Then
            DessinProfilElev(xv, yv + YPotoInf, xv, yv + ypotosup, poto, 1, 0, OA.Elev_Axe_P And OA.Axe)
        Else
            X(1) = xv - poto.h / 2
            Y(1) = yv + ypotosup
            X(2) = X(1)
            Y(2) = yv + YPotoInf
            X(3) = xv + poto.h / 2
            Y(3) = Y(2)
            X(4) = X(3)
            Y(4) = Y(1)
            haut = 0 ' y-max
            ' haut lifts the start of the column lines above the stiffeners. It is raised to hlon
            ' for a single longitudinal stiffener, and to htra when that is higher.
            If rlon = 1 And NRaidLong = 1 Then haut = hlon
            If rtra = 1 And htra > haut Then haut = htra 'htra = traverses
            'semelle
            For i = -1 To 1 Step 2
                ' xx = xv - i * h/2 gives the two outer flange faces at ±h/2.
                xx = xv + i * (X(1) - xv)
                GRAPH.gmove(xx, yv + YPotoInf + haut)
                GRAPH.gdraw(xx, Y(1))
            Next
            'ame
            For i = -1 To 1 Step 2
                ' Adding tf gives the inner flange faces. For example, h = 300 and tf = 10 put
                ' lines at xv ± 140.
                xx = xv + i * (X(1) - xv + poto.tf)
                GRAPH.gmove(xx, yv + YPotoInf + haut)
                GRAPH.gdraw(xx, Y(1))
            Next
            '---------------------axe poteau
            If OA.Elev_Axe_P And OA.Axe Then
                ' In this branch the axis runs from yv up to the column top, and the draw style is
                ' then reset to solid.
                GRAPH.PEN_set(COMMUN.penAXE, POTO_ruine, False)
                GRAPH.GLine(xv, yv, xv, Y(1))
                GRAPH.GDrawStyle(COMMUN.e_drawstyle.plein)
            End If

        End If
    End Sub

    '***************************************************************************
    Private Sub Elev_RaidL(ByRef NRaidLong As Short,
                           ByRef raidlong() As BL_GRAPH.TPlatContour,
                           ByRef YPotoInf As Single,
                           ByRef xv As Single, ByRef yv As Single)
        '***************************************************************************
        ' fonction copiée et modifiée : ne traite pas poto.twb ni twt

        Dim i As Short
        GRAPH.Gtrait(BL_GRAPH.PlaTrait)
        ' The rupture style applies to all longitudinal stiffeners when ENC_RAIDL_txtrv exceeds 1.
        ' A NRaidLong of 0 draws none.
        If pied.ENC_RAIDL_txtrv > 1 Then GRAPH.Gtrait(GRAPH.TraitRuin)
        For i = 1 To NRaidLong
            DessinPlatElev(xv, yv + YPotoInf, raidlong(i))
        Next
    End Sub

    '***************************************************************************
    Private Sub Elev_RaidT(ByRef RaidTra() As BL_GRAPH.TPlatContour,
                           ByRef rtra As Single, ByRef YPotoInf As Single,
                           ByRef xv As Single, ByRef yv As Single)
        '***************************************************************************
        ' fonction copiée et modifiée : ne traite pas poto.twb ni twt

        If rtra > 0 Then
            ' Only when rtra > 0, exactly two transverse stiffeners are drawn with DessinPlatCote,
            ' using the rupture style when ENC_RAIDT_txtrv exceeds 1.
            GRAPH.Gtrait(BL_GRAPH.PlaTrait)
            If pied.ENC_RAIDT_txtrv > 1 Then GRAPH.Gtrait(GRAPH.TraitRuin)
            DessinPlatCote(xv, yv + YPotoInf, RaidTra(1))
            DessinPlatCote(xv, yv + YPotoInf, RaidTra(2))
        End If
    End Sub

End Module
