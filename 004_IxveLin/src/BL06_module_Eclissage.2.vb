Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility

Partial Module BL06_module_Eclissage

    '*******************************************
    ' definition des OPTIONS d'Affichage
    '*******************************************
    ' section générique des rails
    ''' <summary>
    ''' Draws the top view around the origin (xv, yv) taken from Vue. Web holes come first and
    ''' flange holes last, so they sit over the axes and plates. Most parameters are ByRef scratch
    ''' values shared with the helpers, so i, X, Y, tmp, LorgHoriz, Pcota and nbPcota are
    ''' overwritten on return.
    ''' </summary>
    Private Sub dessus(ByRef PLaCaché As Boolean, _
                       ByRef b12 As Single, ByRef PenPLa As GRAPH.t_trait, ByRef PenPLe As GRAPH.t_trait, ByRef PenPLi As GRAPH.t_trait, _
                       ByRef fPLaG As Boolean, ByRef fPLaD As Boolean, ByRef tw02 As Single, ByRef ir As Short, ByRef zBaD As Single, ByRef zBaG As Single, ByRef AxePla As Math2d.t_line2d, ByRef typAXEbou As e6_typAXEbou, ByRef sensx As Short, ByRef xBa() As Single, ByRef xcot As Single, ByRef j2 As Single, ByRef xBs() As Single, ByRef zBs() As Single, ByRef nxBs As Short, ByRef nzBs As Short, ByRef Pcota() As Math2d.point2D, ByRef nbPcota As Short, _
                       ByRef ycot As Single, ByRef nxBa As Short, ByRef ixBa() As Short, ByRef r As Single, ByRef j As Short, ByRef i As Short, ByRef xv As Single, ByRef yv As Single, ByRef X As Single, ByRef Y As Single, ByRef Vue As BL06_module_Eclissage.t6_OptAff_Vue, ByRef Nbre_fibre As Short, ByRef fibre_y() As Single, ByRef AxeTmp As Math2d.t_line2d, ByRef AxePouD As Math2d.t_line2d, ByRef AxePouG As Math2d.t_line2d, ByRef AxePLe As Math2d.t_line2d, ByRef AxePLi As Math2d.t_line2d, ByRef PenPou As GRAPH.t_trait, ByRef sensy As Short, ByRef nPLE As Short, ByRef nPLI As Short, ByRef b02 As Single, ByRef iy As Short, ByRef CotaP0 As Math2d.point2D, ByRef CotaP1 As Math2d.point2D, ByRef Cota As GRAPH.t_NewCotation, ByRef DepassTraitRappel As Single, ByRef LorgHoriz As Short, ByRef tmp As Single)

        ' definition de la position du repere local par rapport au repere General
        xv = Vue.X : yv = Vue.Y

        ' visualisation des TROUS Bouchons Ame  (section circulaire)
        dessus_BouAme(True, Vue, fPLaG, zBaD, zBaG, fPLaD, ir, sensx, xv, tw02, yv, X, r, j, nxBa, i, ixBa)

        ' visualisation des GOUSSETS REPERES = Fibres intermédiaires (pas pour BISEAUTE)
        Lignes_Elev(pousec.pro, 90, True, Nbre_fibre, fibre_y)

        ' visualisation de l'AXE de la POUTRE
        If Not BL06_OptAff_Dessus.msk_PouD Then
            ' A copy is shifted into the view, so AxePouD keeps local coordinates. The axis and
            ' section lines below add xv, yv themselves.
            AxeTmp = AxePouD : GRAPH.Gtrait(PenPou) : AxeDecaleVue_gosub(AxeTmp, xv, yv) : Dessin_Ligne(AxeTmp.Deb, AxeTmp.fin, Nbre_fibre, fibre_y, True) : End If
        If Not BL06_OptAff_Dessus.msk_PouG Then
            AxeTmp = AxePouG : GRAPH.Gtrait(PenPou) : AxeDecaleVue_gosub(AxeTmp, xv, yv) : Dessin_Ligne(AxeTmp.Deb, AxeTmp.fin, Nbre_fibre, fibre_y) : End If

        ' visualisation de l'AXE EN PLAN ECLISSE + PLI
        PEN_set(penAXE)
        If Not BL06_OptAff_Dessus.msk_PouD Then
            ' Unlike the beam outline above, this axis line is hidden by the same beam mask but
            ' also needs OA.Elev_Axe_P.
            If OA.Elev_Axe_P Then GRAPH.gmove(AxePouD.Deb.x + xv, AxePouD.Deb.y + yv) : GRAPH.gdraw(AxePouD.fin.x + xv, AxePouD.fin.y + yv)
            ' The section mark overruns the half width b02 by 0.02 on each side. With b02 = 0.15
            ' it is 0.34 long.
            If Vue.TraitCoupe Then GRAPH.gmove(AxePouD.fin.x + xv, AxePouD.fin.y + yv - b02 - 0.02) : GRAPH.gdraw(AxePouD.fin.x + xv, AxePouD.fin.y + yv + b02 + 0.02)
        End If

        If Not BL06_OptAff_Dessus.msk_PouG Then
            If OA.Elev_Axe_P Then GRAPH.gmove(AxePouG.Deb.x + xv, AxePouG.Deb.y + yv) : GRAPH.gdraw(AxePouG.fin.x + xv, AxePouG.fin.y + yv)
            If Vue.TraitCoupe Then GRAPH.gmove(AxePouG.fin.x + xv, AxePouG.fin.y + yv - b02 - 0.02) : GRAPH.gdraw(AxePouG.fin.x + xv, AxePouG.fin.y + yv + b02 + 0.02)
        End If

        ' visualisation de l'ECLISSE + PLI + COTATION
        GRAPH.GDrawStyle(COMMUN.e_drawstyle.plein)

        ' The outer-plate mask also hides the inner plates and the plate-relative dimension
        ' chains. Nothing is drawn here when both plate counts are zero.
        If Not BL06_OptAff_Dessus.msk_PLe And (nPLE > 0 Or nPLI > 0) Then

            ' visualisation de la POINTE DU PLI EXTERIEUR
            If nPLE <> 0 Then

                ' visualisation des GOUSSETS REPERES = Fibres intermédiaires (pas pour BISEAUTE)
                Lignes_Elev(PLeSec.pro, 0, True, Nbre_fibre, fibre_y)

                AxeTmp = AxePLe : AxeDecaleVue_gosub(AxeTmp, xv, yv) : GRAPH.Gtrait(PenPLe) : Dessin_Ligne(AxeTmp.Deb, AxeTmp.fin, Nbre_fibre, fibre_y, True, True)

            End If

            ' visualisation des POINTES des PLI INTERIEURS
            If nPLI <> 0 Then

                GRAPH.Gtrait(PenPLi)

                ' iy takes only -1 and 1.
                For iy = -1 To 1 Step 2


                    ' visualisation des GOUSSETS REPERES = Fibres intermédiaires (pas pour BISEAUTE)

                    Lignes_Elev(PLiSec.pro, 0, True, Nbre_fibre, fibre_y)


                    ' The inner plates are mirrored about the longitudinal axis. PLI_x is used as
                    ' the y offset, first below (iy = -1), then above.
                    AxeTmp = AxePLi : AxeTmp.Deb.y = Eclisse.PLI_x * iy : AxeTmp.fin.y = Eclisse.PLI_x * iy
                    ' ------------------------------------------------------------------------------
                    AxeDecaleVue_gosub(AxeTmp, xv, yv)
                    Dessin_Ligne(AxeTmp.Deb, AxeTmp.fin, Nbre_fibre, fibre_y, True, True)

                Next ' iy
            End If

            If OA.AffCota Then

                ' visualisation des COTAGES bouAil / o°Axe LONGI éclisse
                If BL06_OptAff_Dessus.cotX_bouAIL_PLe Then
                    ' Eclisse.PLe chooses whether the chain is referred to the outer plate axis or
                    ' the inner plate axis.
                    If Eclisse.PLe Then Dessus_cotX_bouAIL_PLe(Cota, LorgHoriz, DepassTraitRappel, CotaP0, CotaP1, i, nxBs, xBs, AxePLe, ycot, yv, nbPcota, Pcota, xv) Else Dessus_cotX_bouAIL_PLi(Cota, LorgHoriz, DepassTraitRappel, CotaP0, CotaP1, i, nxBs, xBs, AxePLi, ycot, yv, nbPcota, Pcota, xv)
                End If
                ' visualisation des COTAGES bouAIL / o°Axe TRAVERS éclisse
                If BL06_OptAff_Dessus.cotY_bouAIL_PLe Then
                    ' Only the next transverse chain uses 2. Every chain routine resets LorgHoriz
                    ' to 0 after drawing.
                    LorgHoriz = 2
                    If Eclisse.PLe Then Dessus_cotY_bouAIL_PLe(AxePLe, i, xv, LorgHoriz, Cota, nzBs, zBs, nbPcota, xcot, yv, Pcota, tmp, DepassTraitRappel, CotaP0, CotaP1) Else Dessus_cotY_bouAIL_PLi(AxePLi, i, xv, LorgHoriz, Cota, nzBs, zBs, nbPcota, xcot, yv, Pcota, tmp, DepassTraitRappel, CotaP0, CotaP1)
                End If


            End If
        End If

        ' visualisation des COTAGES BouAil par rapport o°Poutre LONGI
        ' visualisation des COTAGES BouAil par rapport o°Poutre TRAVERS
        If OA.AffCota Then

            ' Beam-relative flange bolt chains are drawn only when there is an outer plate.
            If nPLE <> 0 Then

                If BL06_OptAff_Dessus.cotX_bouAIL_Pou Then Dessus_cotX_bouAIL_Pou(ycot, yv, nbPcota, i, Pcota, X, Y, nxBs, xBs, xv, j2, CotaP0, CotaP1, Cota, DepassTraitRappel, LorgHoriz)

                If BL06_OptAff_Dessus.cotY_bouAIL_Pou Then Dessus_cotY_bouAIL_Pou(AxePLe, xcot, yv, nbPcota, i, Pcota, X, Y, nzBs, zBs, xv, tmp, CotaP0, CotaP1, Cota, DepassTraitRappel, LorgHoriz)

            End If

        End If

        ' visualisation des COTAGES BouAme par rapport o°Poutre LONGI
        If OA.AffCota Then

            If BL06_OptAff_Dessus.cotX_bouAME_Pou Then Dessus_cotX_bouAME_Pou(ycot, yv, nbPcota, i, Pcota, X, Y, nxBa, xBa, xv, j2, CotaP0, CotaP1, Cota, DepassTraitRappel, LorgHoriz, b02)

            If BL06_OptAff_Dessus.cotX_bouAME_PLa Then Dessus_cotX_bouAME_PLa(AxePla, ycot, yv, nbPcota, i, Pcota, X, Y, nxBa, xBa, xv, CotaP0, CotaP1, Cota, DepassTraitRappel, LorgHoriz, b02)

        End If


        ' visualisation des axe, GOUSSET ET PLATINE AME
        If Not BL06_OptAff_Dessus.msk_PLa Then
            For sensy = -1 To 1 Step 2
                ' And binds tighter than Or, so this reads (sensy = -1 And fPLaD) Or (sensy = 1
                ' And fPLaG). Each side's plate is drawn only if its own flag is set.
                If sensy = -1 And fPLaD Or sensy = 1 And fPLaG Then

                    ' visualisation des GOUSSETS REPERES = Fibres intermédiaires (pas pour BISEAUTE)
                    Lignes_Elev(plasec.pro, 90 + 90 * sensy, True, Nbre_fibre, fibre_y)

                    ' The plate axis is shifted across by half the web thickness plus b12, below
                    ' for sensy = -1 and above for +1. With tw02 = 0.005 and b12 = 0.01 the shift
                    ' is ±0.015.
                    AxeTmp = AxePla : tmp = (tw02 + b12) * sensy : AxeTmp.Deb.y = AxeTmp.Deb.y + tmp : AxeTmp.fin.y = AxeTmp.fin.y + tmp

                    TracePLa(PLaCaché, yv, xv, AxeTmp, Nbre_fibre, fibre_y, PenPLa)

                End If
            Next sensy
        End If

        ' visualisation des TROUS Bouchons Ailes (section circulaire)
        dessus_BouAIL(True, r, i, yv, Y, sensx, xv, typAXEbou, Vue, X)

    End Sub
    ''' <summary>
    ''' Vertical chain of flange bolt positions, closed by the flange edges at -b/2 and +b/2 of the
    ''' beam profile.
    ''' </summary>
    Private Sub Dessus_cotY_bouAIL_Pou(ByRef AxePle As Math2d.t_line2d, ByRef xcot As Single, ByRef yv As Single, ByRef nbPcota As Short, ByRef i As Short, ByRef Pcota() As Math2d.point2D, ByRef X As Single, ByRef Y As Single, ByRef nzBs As Short, ByRef zbs() As Single, ByRef xv As Single, ByRef tmp As Single, ByRef CotaP0 As Math2d.point2D, ByRef CotaP1 As Math2d.point2D, ByRef Cota As GRAPH.t_NewCotation, ByRef DepassTraitRappel As Single, ByRef LorgHoriz As Short)

        ' definition de la LONGUEUR de la cotation par rapport o°Poutre TRAVERS Verticale
        ' ---------------------------------------------------------------------------------
        xcot = xv - AxePle.fin.x - 0.01

        ' definition de la MISE à l"ECHELLE et du CALAGE des ZBs du Dessus pour le tracé de COTE
        ' ---------------------------------------------------------------------------------
        tmp = pousec.pro.b / 2


        ' definition des POINTs de la COTATION
        ' ---------------------------------------
        nbPcota = 1 : Pcota(nbPcota).x = xcot : Pcota(nbPcota).y = yv - tmp

        ' Gives nzBs + 2 points. With b = 0.3 and two bolt rows: yv - 0.15, the two zbs values, yv
        ' + 0.15. Pcota must hold indexes up to nzBs + 2.
        For i = 1 To nzBs
            nbPcota = nbPcota + 1 : Pcota(nbPcota).x = xcot : Pcota(nbPcota).y = yv + zbs(i)
        Next i

        nbPcota = nbPcota + 1 : Pcota(nbPcota).x = xcot : Pcota(nbPcota).y = yv + tmp

        ' definition de la VISUALISATION de la cotation
        ' ---------------------------------------------
        DepassTraitRappel = -0.04
        ' P0 and P1 only fix a vertical dimension line at xcot - 0.04. Their y values are not
        ' offset by yv.
        CotaP0.x = xcot + DepassTraitRappel : CotaP0.y = -1
        CotaP1.x = xcot + DepassTraitRappel : CotaP1.y = 1
        Cota.setFrom(GRAPH.pt_NewCotation(CotaP0, CotaP1, nbPcota, Pcota))

        ' The dimension text is four times the option size.
        GRAPH.Gcsize(4 * OA.Cota_Csize, 0.6)
        ' LorgHoriz is consumed by this chain and cleared for the next one.
        GRAPH.GNewCotation(Cota, DepassTraitRappel, 0.0001, -1, 0, LorgHoriz) : LorgHoriz = 0

    End Sub
    ''' <summary>
    ''' Horizontal chain of web bolts over the whole web plate, from its start through both mirrored
    ''' sides to its end.
    ''' </summary>
    Private Sub Dessus_cotX_bouAME_PLa(ByRef AxePLa As Math2d.t_line2d, ByRef ycot As Single, ByRef yv As Single, ByRef nbPcota As Short, ByRef i As Short, ByRef Pcota() As Math2d.point2D, ByRef X As Single, ByRef Y As Single, ByRef nxBa As Short, ByRef xba() As Single, ByRef xv As Single, ByRef CotaP0 As Math2d.point2D, ByRef CotaP1 As Math2d.point2D, ByRef Cota As GRAPH.t_NewCotation, ByRef DepassTraitRappel As Single, ByRef LorgHoriz As Short, ByRef b02 As Single)


        ' definition de la LONGUEUR de la cotation par rapport o°PLaque AME
        ' ---------------------------------------------------------------------------------
        ycot = yv + b02 + 0.04

        ' definition des "POINTs" DISCRETIS de l'AXE PLa DROITE
        ' ---------------------------------------------------------
        nbPcota = 1 : Pcota(nbPcota).x = xv + AxePLa.Deb.x : Pcota(nbPcota).y = ycot

        ' Left holes are mirrored (xv - xba) and taken from the last index down. Right holes
        ' follow from the first index up. With the two plate ends the chain has 2 * nxBa + 2
        ' points.
        For i = nxBa To 1 Step -1 : nbPcota = nbPcota + 1 : Pcota(nbPcota).x = xv - xba(i) : Pcota(nbPcota).y = ycot : Next i
        For i = 1 To nxBa : nbPcota = nbPcota + 1 : Pcota(nbPcota).x = xv + xba(i) : Pcota(nbPcota).y = ycot : Next i

        nbPcota = nbPcota + 1 : Pcota(nbPcota).x = xv + AxePLa.fin.x : Pcota(nbPcota).y = ycot

        ' definition de la VISUALISATION de la cotation
        ' ---------------------------------------------
        DepassTraitRappel = -0.03 - b02
        CotaP0.x = xv - 1 : CotaP0.y = ycot + 0.01
        CotaP1.x = xv + 1 : CotaP1.y = CotaP0.y
        Cota.setFrom(GRAPH.pt_NewCotation(CotaP0, CotaP1, nbPcota, Pcota))

        GRAPH.Gcsize(4 * OA.Cota_Csize, 0.6)
        GRAPH.GNewCotation(Cota, DepassTraitRappel, 0.0001, -1, 0, LorgHoriz) : LorgHoriz = 0

    End Sub
    ''' <summary>
    ''' Web bolt chain on the right beam only, starting from the joint gap point xv + j2.
    ''' </summary>
    Private Sub Dessus_cotX_bouAME_Pou(ByRef ycot As Single, ByRef yv As Single, ByRef nbPcota As Short, ByRef i As Short, ByRef Pcota() As Math2d.point2D, ByRef X As Single, ByRef Y As Single, ByRef nxBa As Short, ByRef xba() As Single, ByRef xv As Single, ByRef j2 As Single, ByRef CotaP0 As Math2d.point2D, ByRef CotaP1 As Math2d.point2D, ByRef Cota As GRAPH.t_NewCotation, ByRef DepassTraitRappel As Single, ByRef LorgHoriz As Short, ByRef b02 As Single)

        ' definition de la LONGUEUR de la cotation par rapport o°Poutre LONGI
        ' ------------------------------------------------------------------
        ycot = yv + b02 + 0.04

        ' definition des "POINTs" DISCRETIS de l'AXE PouDROITE
        ' ------------------------------------------------------
        nbPcota = 1 : Pcota(nbPcota).x = xv + j2 : Pcota(nbPcota).y = ycot

        For i = 1 To nxBa : nbPcota = nbPcota + 1 : Pcota(nbPcota).x = xv + xba(i) : Pcota(nbPcota).y = ycot : Next i

        ' definition de la VISUALISATION de la cotation
        ' ---------------------------------------------
        DepassTraitRappel = -0.03 - b02
        CotaP0.x = xv - 1 : CotaP0.y = ycot + 0.01
        CotaP1.x = xv + 1 : CotaP1.y = CotaP0.y
        Cota.setFrom(GRAPH.pt_NewCotation(CotaP0, CotaP1, nbPcota, Pcota))

        GRAPH.Gcsize(4 * OA.Cota_Csize, 0.6)
        GRAPH.GNewCotation(Cota, DepassTraitRappel, 0.0001, -1, 0, LorgHoriz) : LorgHoriz = 0

    End Sub
    ''' <summary>
    ''' Flange bolt chain on the left beam only. It starts empty (nbPcota = 0) and ends at the gap
    ''' point xv - j2, so it has nxBs + 1 points.
    ''' </summary>
    Private Sub Dessus_cotX_bouAIL_Pou(ByRef ycot As Single, ByRef yv As Single, ByRef nbPcota As Short, ByRef i As Short, ByRef Pcota() As Math2d.point2D, ByRef X As Single, ByRef Y As Single, ByRef nxBs As Short, ByRef xbs() As Single, ByRef xv As Single, ByRef j2 As Single, ByRef CotaP0 As Math2d.point2D, ByRef CotaP1 As Math2d.point2D, ByRef Cota As GRAPH.t_NewCotation, ByRef DepassTraitRappel As Single, ByRef LorgHoriz As Short)

        ' definition de la LONGUEUR de la cotation par rapport o°Poutre LONGI
        ' ------------------------------------------------------------------
        ycot = yv + pousec.pro.b / 2 + 0.04

        ' definition des "POINTs" DISCRETIS de l'AXE PouGAUCHE + PouDroite BouAIL
        ' ------------------------------------------------------------------------
        nbPcota = 0

        ' Mirrored holes taken from the last index down, towards the joint.
        For i = nxBs To 1 Step -1 : nbPcota = nbPcota + 1 : Pcota(nbPcota).x = xv - xbs(i) : Pcota(nbPcota).y = ycot : Next i

        nbPcota = nbPcota + 1 : Pcota(nbPcota).x = xv - j2 : Pcota(nbPcota).y = ycot

        ' definition de la VISUALISATION de la cotation
        ' ---------------------------------------------
        DepassTraitRappel = -0.03
        CotaP0.x = xv - 1 : CotaP0.y = ycot + 0.01
        CotaP1.x = xv + 1 : CotaP1.y = CotaP0.y
        Cota.setFrom(GRAPH.pt_NewCotation(CotaP0, CotaP1, nbPcota, Pcota))

        GRAPH.Gcsize(4 * OA.Cota_Csize, 0.6)
        GRAPH.GNewCotation(Cota, DepassTraitRappel, 0.0001, -1, 0, LorgHoriz) : LorgHoriz = 0

    End Sub
    ''' <summary>
    ''' Draws the flange holes on both sides of the joint, their axes, labels and optionally their
    ''' centre of gravity.
    ''' </summary>
    Private Sub dessus_BouAIL(ByRef ok As Boolean, ByRef r As Single, ByRef i As Short, ByRef yv As Single, ByRef Y As Single, ByRef sensx As Short, ByRef xv As Single, ByRef typAXEbou As e6_typAXEbou, ByRef Vue As t6_OptAff_Vue, ByRef X As Single)

        ' visualisation des TROUS (section circulaire)
        r = (Eclisse.RESBOU_BouAil.DiaTrou / 1000) / 2
        For i = 1 To Eclisse.BouAil_Nb
            Trait_BouAil_i_gosub(i)

            Y = yv + Eclisse.BouAil_Lst(i).Y

            ' cas du trou BOUCHON AIL / l'axe Longi = non axe de la poutre
            ' ------------------------------------------------------------
            If Not BL06_OptAff_Dessus.msk_trouAIL Then
                For sensx = -1 To 1 Step 2
                    ok = False
                    Select Case sensx
                        ' A left-side hole stays visible while either the left beam or the outer
                        ' plate is shown.
                        Case -1 : ok = (Not BL06_OptAff_Dessus.msk_PouG Or Not BL06_OptAff_Dessus.msk_PLe)
                        Case 1 : ok = (Not BL06_OptAff_Dessus.msk_PouD Or Not BL06_OptAff_Dessus.msk_PLe)
                    End Select
                    ' Holes are mirrored about the joint line at ±X.
                    If ok Then X = xv + Eclisse.BouAil_Lst(i).X * sensx : GRAPH.Gcercle(X, Y, r)
                Next sensx
            End If

            ' visualisation des AXES des BOUCHONs AIL
            ' ---------------------------------------
            If Vue.BouAIL_Axe > 0 Then
                GRAPH.GDrawWidth(1)
                typAXEbou = Q_typAXEbou(Vue.BouAIL_Axe, Eclisse.BouAil_Lst(i).nugrp)

                For sensx = -1 To 1 Step 2
                    ok = False
                    Select Case sensx
                        Case -1 : ok = (Not BL06_OptAff_Dessus.msk_PouG Or Not BL06_OptAff_Dessus.msk_PLe)
                        Case 1 : ok = (Not BL06_OptAff_Dessus.msk_PouD Or Not BL06_OptAff_Dessus.msk_PLe)
                    End Select
                    If ok Then X = xv + Eclisse.BouAil_Lst(i).X * sensx : BL06_graph_BouAxe_Section(X, Y, r, typAXEbou)
                Next sensx
            End If

            ' visualisation de l'etiquette du Bouchon AIL i
            ' ---------------------------------------------
            GRAPH.gmove(xv + Eclisse.BouAil_Lst(i).X + r, Y)
            ' The pen was moved to the +X hole plus r. The label always sits beside the right-hand
            ' hole, even when that side is masked.
            BL06_graph_BouAIL_label(i, 2, Vue.BouAIL_Num, Vue.BouAIL_Tx)
        Next i

        ' visualisation du CDG du bouchon Ail
        If Vue.BouAIL_cdg Then PEN_set(COMMUN.penEFP) : GRAPH.Gpoint(xv + Eclisse.BouAil_cal.cdg_x, yv + Eclisse.BouAil_cal.cdg_y)
    End Sub
    ''' <summary>
    ''' Draws the web holes seen from above as pairs of edge lines through the web and plates, plus
    ''' their axes and labels.
    ''' </summary>
    Private Sub dessus_BouAme(ByRef ok As Boolean, ByRef Vue As t6_OptAff_Vue, ByRef fPLaG As Boolean, ByRef zBaD As Single, ByRef zBaG As Single, ByRef fPlaD As Boolean, ByRef ir As Short, ByRef sensx As Short, ByRef xv As Single, ByRef tw02 As Single, ByRef yv As Single, ByRef X As Single, ByRef r As Single, ByRef j As Short, ByRef nxBa As Short, ByRef i As Short, ByRef ixBa() As Short)

        ' Same scaling as the flange holes: DiaTrou / 1000 / 2.
        r = (Eclisse.RESBOU_BouAme.DiaTrou / 1000) / 2
        gldir(0)
        For j = 1 To nxBa
            ' ixBa gives the hole index i for display position j.
            i = ixBa(j)

            ' visualisation des Traits Ame par rapport o°Axe LONGI (visibles fauULé Masque PLa)
            ' ---------------------------------------------------------------------------
            For sensx = -1 To 1 Step 2
                ok = False
                Select Case sensx
                    ' A web hole side stays visible while either that beam or the web plate is
                    ' shown.
                    Case -1 : ok = (Not BL06_OptAff_Dessus.msk_PouG Or Not BL06_OptAff_Dessus.msk_PLa)
                    Case 1 : ok = (Not BL06_OptAff_Dessus.msk_PouD Or Not BL06_OptAff_Dessus.msk_PLa)
                End Select

                If ok Then
                    X = xv + Eclisse.BouAme_Lst(i).X * sensx : Trait_BouAme_i_gosub(i)

                    ' With Step 2 and an upper bound of 2, ir takes only -1 and 1: the two edges
                    ' of the hole at X - r and X + r.
                    For ir = -1 To 2 Step 2

                        ' visualisation des Traits Ame si masque PLa inactif
                        ' -----------------------------------------------
                        If Not BL06_OptAff_Dessus.msk_PLa And fPlaD Then GRAPH.GLine(X + r * ir, yv - zBaD, X + r * ir, yv - tw02)

                        ' visualisation des Traits Ame si Cas Trou Poutre Actif
                        ' ------------------------------------------------------
                        If Not BL06_OptAff_Dessus.msk_trouAME Then
                            ok = False
                            Select Case sensx
                                Case -1 : ok = Not BL06_OptAff_Dessus.msk_PouG
                                Case 1 : ok = Not BL06_OptAff_Dessus.msk_PouD
                            End Select
                            ' The segment through the web thickness, from -tw02 to +tw02, is drawn
                            ' only when that side's beam is shown.
                            If ok Then GRAPH.GLine(X + r * ir, yv - tw02, X + r * ir, yv + tw02)
                        End If

                        ' visualisation des Traits Ame si masque PLa inactif
                        ' --------------------------------------------------------------------
                        If Not BL06_OptAff_Dessus.msk_PLa And fPLaG Then GRAPH.GLine(X + r * ir, yv + tw02, X + r * ir, yv - zBaG)

                    Next ir

                    ' trait d'AXE  de BOUCHON AME / ElevV
                    BL06_graph_BouAxe_ElevV(X, yv - zBaD, yv - zBaG, r, Vue.BouAME_Axe)
                End If
            Next sensx

            ' visualisation de l'etiquette du Bouchon AME j
            GRAPH.gmove(xv + Eclisse.BouAme_Lst(i).X, yv - zBaG)
            ' The label is placed at the +X hole on the yv - zBaG line, whatever the masks.
            BL06_graph_BouAME_label(i, 4, Vue.BouAME_Num, Vue.BouAME_Tx)
        Next j

        ' visualisation du CDG du bouchon Ame
        If Vue.BouAME_cdg Then PEN_set(COMMUN.penEFP) : GRAPH.Gpoint(xv + Eclisse.BouAme_Cal.cdg_x, yv)

    End Sub
    ''' <summary>
    ''' Traces one web plate axis, already offset by the caller, in the view.
    ''' </summary>
    Private Sub TracePLa(ByRef PLaCaché As Boolean, ByRef yv As Single, ByRef xv As Single, ByRef AxeTmp As Math2d.t_line2d, ByRef Nbre_fibre As Short, ByRef fibre_y() As Single, ByRef PenPLa As GRAPH.t_trait)

        ' visualisation de l'AXE PLAQUE AME
        GRAPH.Gtrait(PenPLa)
        ' A hidden plate is drawn with width 1 and a dotted style.
        If PLaCaché Then GRAPH.GDrawWidth(1) : GRAPH.GDrawStyle(COMMUN.e_drawstyle.Point)
        AxeDecaleVue_gosub(AxeTmp, xv, yv) : Dessin_Ligne(AxeTmp.Deb, AxeTmp.fin, Nbre_fibre, fibre_y, True, True)
        ' Restores the solid style so later drawing is not left dotted.
        GRAPH.GDrawStyle(COMMUN.e_drawstyle.plein)
        ' PLaCaché is ByRef, so this clears the caller's flag. Within the two-sided loop, only the
        ' first plate traced gets the dotted hidden style.
        PLaCaché = False

    End Sub
End Module
