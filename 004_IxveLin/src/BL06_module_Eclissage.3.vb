' Draws the elevation view of a bolted web splice: both beam ends, the plates, the web bolt holes
' with optional force vectors, and horizontal and vertical dimension chains. Elev drives
' everything; it places all geometry relative to the view origin (xv, yv) and skips any part whose
' BL06_OptAff_Elev mask flag is set. The dimension helpers fill the Pcota point array and the
' nbPcota counter, build a t_NewCotation from them and pass it to GNewCotation. Most parameters
' (i, X, Y, Pcota, nbPcota, tmp, LorgHoriz and similar) are ByRef scratch shared by all routines,
' so each call overwrites what the previous one left.
Imports IxveLin.GRAPH

Partial Module BL06_module_Eclissage

    '<2002> elev bouAME

    Private Sub Elev(ByRef tf0 As Single, ByRef AxePLi As Math2d.t_line2d, ByRef PenPLi As GRAPH.t_trait, ByRef PenPLe As GRAPH.t_trait, ByRef nPLE As Short, ByRef nPLI As Short, ByRef ok As Boolean, ByRef h02 As Single, ByRef typAXEbou As e6_typAXEbou, ByRef fPlaD As Boolean, ByRef PenPou As GRAPH.t_trait, ByRef AxePouD As Math2d.t_line2d, ByRef AxePouG As Math2d.t_line2d, ByRef Vue As t6_OptAff_Vue, ByRef AxePle As Math2d.t_line2d, ByRef j2 As Single, ByRef tmp As Single, ByRef xcot As Single, ByRef yBa() As Single, ByRef nyBa As Short, ByRef r As Single, ByRef j As Short, ByRef nxBs As Short, ByRef ixBs() As Short, ByRef sensx As Short, ByRef sensy As Short, ByRef yBs0 As Single, ByRef yBs1 As Single, ByRef ir As Short, ByRef xBs() As Single, ByRef nxBa As Short, ByRef xBa() As Single, ByRef DepassTraitRappe1 As Single, ByRef CotaP0 As Math2d.point2D, ByRef CotaP1 As Math2d.point2D, ByRef Pcota() As Math2d.point2D, ByRef nbPcota As Short, ByRef ycot As Single, ByRef AxePla As Math2d.t_line2d, ByRef Cota As GRAPH.t_NewCotation, ByRef PenPLa As GRAPH.t_trait, ByRef fibre_y() As Single, ByVal Nbre_fibre As Short, ByRef AxeTmp As Math2d.t_line2d, ByVal PLaCaché As Boolean, ByRef i As Short, ByRef xv As Single, ByRef yv As Single, ByRef X As Single, ByRef Y As Single, ByRef LorgHoriz As Short)
        ' Mz, FyBou and VBou are set only when a load case is selected; the bolt loop reuses them
        ' to redraw the same per-bolt forces it used to find the maximum.
        Dim Mz As Single, DDx As Single, DDy As Single, FyBou As Single, VBou As Single

        ' max_Lcot becomes True as soon as one web bolt has a non-zero Y, so vertical dimension
        ' chains are skipped when every web bolt lies on Y = 0.
        Dim max_Lcot As Boolean = False
        For i = 1 To Eclisse.BouAme_Nb
            If Eclisse.BouAme_Lst(i).Y <> 0 Then max_Lcot = True : Exit For
        Next

        'Boucle principale: dessine les lignes de l'assemblage

        xv = Vue.X
        yv = Vue.Y

        ' Fills fibre_y from the beam profile; both beam Dessin_Ligne calls read it, and the plate
        ' block refills it, so the beams must be drawn first.
        Lignes_Elev(pousec.pro, 0, True, Nbre_fibre, fibre_y)

        '_______________________________________________ Poutre droite choix (o/n)
        If Not BL06_OptAff_Elev.msk_PouD Then
            ' The view offset is applied to AxeTmp, not to AxePouD; the axis and cut lines drawn
            ' later add xv and yv to AxePouD themselves.
            AxeTmp = AxePouD
            GRAPH.Gtrait(PenPou)
            Call AxeDecaleVue_gosub(AxeTmp, xv, yv)
            Call Dessin_Ligne(AxeTmp.Deb, AxeTmp.fin, Nbre_fibre, fibre_y, True, False, 0, 0, False, 0, False, 0)
        End If
        '_______________________________________________ Poutre gauche choix (o/n)
        If Not BL06_OptAff_Elev.msk_PouG Then
            AxeTmp = AxePouG
            GRAPH.Gtrait(PenPou)
            Call AxeDecaleVue_gosub(AxeTmp, xv, yv)
            Call Dessin_Ligne(AxeTmp.Deb, AxeTmp.fin, Nbre_fibre, fibre_y, True, False, 0, 0, False, 0, False, 0)
        End If

        '_______________________________________________ Platine d'about
        If Not BL06_OptAff_Elev.msk_PLa Then
            Lignes_Elev(plasec.pro, 0, True, Nbre_fibre, fibre_y)
            ' The plate is handed to TracePLa as hidden whenever fPlaD is False.
            PLaCaché = Not fPlaD
            AxeTmp = AxePla
            Call TracePLa(PLaCaché, yv, xv, AxeTmp, Nbre_fibre, fibre_y, PenPLa)
        End If

        '_______________________________________________ cotations

        If OA.AffCota Then
            'cotations horizontales
            '_____________________ PLa (et Pou D)
            If Not BL06_OptAff_Elev.msk_PLa Then
                '_____________________ PLa
                If BL06_OptAff_Elev.cotX_bouAME_PLa Then Call Elev_cotX_bouAME_PLa(Cota, AxePla, ycot, yv, xv, nbPcota, Pcota, X, Y, i, nxBa, xBa, DepassTraitRappe1, CotaP0, CotaP1, LorgHoriz)
                '_____________________ PLa
                If BL06_OptAff_Elev.cotY_bouAME_PLa And max_Lcot Then
                    ' tmp is half the plate height, so the chain runs from yv - tmp through each
                    ' bolt row to yv + tmp; for h = 0.3 its ends are yv - 0.15 and yv + 0.15. xcot
                    ' puts it 0.01 beyond the plate end.
                    tmp = plasec.pro.h / 2
                    xcot = xv + AxePla.fin.x + 0.01
                    cotY_bouAME_PLa(i, xv, X, LorgHoriz, Cota, nyBa, yBa, nbPcota, xcot, yv, Pcota, tmp, DepassTraitRappe1, CotaP0, CotaP1)
                End If
            End If
            '_____________________ Pou D
            If BL06_OptAff_Elev.cotX_bouAME_Pou Then Call Elev_cotX_bouAME_Pou(LorgHoriz, Cota, CotaP0, CotaP1, X, Y, DepassTraitRappe1, j2, ycot, yv, nbPcota, Pcota, xv, xBa, i, nxBa)
            '_____________________ Pou D
            If BL06_OptAff_Elev.cotY_bouAME_Pou And max_Lcot Then
                tmp = pousec.pro.h / 2
                ' With the plate masked, the beam chain sits 0.01 left of xv - j2; otherwise it
                ' sits 0.01 left of the mirrored plate end, xv - AxePla.fin.x.
                If BL06_OptAff_Elev.msk_PLa Then
                    xcot = xv - j2 - 0.01
                Else
                    xcot = xv - AxePla.fin.x - 0.01
                End If
                cotY_bouAME_Pou(Cota, LorgHoriz, nbPcota, Pcota, X, Y, xcot, yv, tmp, i, nyBa, yBa, DepassTraitRappe1, CotaP0, CotaP1)
            End If
            If BL06_OptAff_Elev.cotX_bouAIL_PLe Then Call Elev_cotX_bouAIL_PLe(Cota, CotaP0, CotaP1, DepassTraitRappe1, X, Y, ycot, yv, nbPcota, Pcota, xv, i, nxBs, xBs, LorgHoriz, AxePle)
            If BL06_OptAff_Elev.cotX_bouAIL_Pou Then Call Elev_cotX_bouAIL_Pou(ycot, yv, nbPcota, i, nxBs, Pcota, xv, xBs, DepassTraitRappe1, CotaP0, CotaP1, Cota, LorgHoriz, j2)
            '_____________________________________
        End If

        'dessin des boulons
        r = Eclisse.RESBOU_BouAme.DiaTrou / 1000 / 2
        GRAPH.gldir(0) 'Pour affichages des forces
        Dim DDmax_cdg As Double = 0 'pour tracer les max

        'force max
        If BL06_OptAff_Max_BouAME_vec > 0 Then
            'force max doit être calculé
            'détermine les efforts max
            Select Case BL06_OptAff_Max_nu
                ' A positive BL06_OptAff_Max_nu picks load case i from MaxEff. Column 1 times
                ' QuotePartNx_Ame gives Fy, column 2 gives V, and column 3 times QuotePartMz_Ame
                ' gives Mz.
                Case 1 To Eclisse.MaxNb
                    i = BL06_OptAff_Max_nu
                    Dim Fy As Single, V As Single, MzV As Single
                    'efforts globaux
                    Fy = Eclisse.MaxEff(i, 1) * Eclisse.QuotePartNx_Ame
                    V = Eclisse.MaxEff(i, 2)
                    Mz = Eclisse.MaxEff(i, 3) * Eclisse.QuotePartMz_Ame
                    'effort global ramené à la géométrie
                    MzV = V * Eclisse.BouAme_Cal.cdg_x
                    Mz = MaxiAbs(Mz + MzV, Mz - MzV)
                    'force max par boulon
                    If Eclisse.BouAme_Nb > 0 Then
                        VBou = V / Eclisse.BouAme_Nb
                        FyBou = Fy / Eclisse.BouAme_Nb
                    Else
                        VBou = V
                        FyBou = Fy
                    End If
                    For i = 1 To Eclisse.BouAme_Nb
                        'calcule DD par boulon
                        DDx = Mz * Eclisse.BouAme_Lst(i).Tx_kMz + FyBou
                        DDy = Mz * Eclisse.BouAme_Lst(i).Ty_kMz + VBou
                        DDmax_cdg = maxi(DDmax_cdg, Math.Sqrt(car(DDx) + car(DDy)))
                    Next
                ' 0 means no vectors: DDmax_cdg stays 0 and the Max_nu <> 0 test below skips
                ' drawing them.
                Case 0
                ' -1 uses the bare Tx_kMz and Ty_kMz coefficients, without any load, as the
                ' vectors.
                Case -1
                    For i = 1 To Eclisse.BouAme_Nb
                        DDmax_cdg = maxi(DDmax_cdg, Math.Sqrt(car(Eclisse.BouAme_Lst(i).Tx_kMz) + car(Eclisse.BouAme_Lst(i).Ty_kMz)))
                    Next
                ' Any other value is reset to 0, so the vector block in the bolt loop is then
                ' skipped.
                Case Else
                    'pour les versions antérieures à AttCh130. le MaxNb n'a pas été fixé dans atr
                    BL06_OptAff_Max_nu = 0
            End Select
            DDmax_cdg = DDmax_cdg * r * 1000
        End If

        'trous âmes
        For i = 1 To Eclisse.BouAme_Nb
            With Eclisse.BouAme_Lst(i)
                ' Y stays the same for both mirrored holes of this bolt and for its label.
                Y = yv + .Y
                Dim BouAME_kMz As Single
                'dessine les vecteurs
                If BL06_OptAff_Max_BouAME_vec > 0 And BL06_OptAff_Max_nu <> 0 Then
                    GRAPH.PEN_set(COMMUN.penEFP, False, False)
                    If BL06_OptAff_Max_nu = -1 Then
                        DDx = .Tx_kMz : DDy = .Ty_kMz
                    ElseIf BL06_OptAff_Max_nu > 0 Then
                        ' Repeats the per-bolt formula of the maximum pass, using the Mz, FyBou
                        ' and VBou it left.
                        DDx = Mz * .Tx_kMz + FyBou : DDy = Mz * .Ty_kMz + VBou
                    End If
                    GRAPH.Gcsize(4 * OA.Cota_Csize, 0.6!)
                    Select Case BL06_OptAff_Max_BouAME_vec
                        Case 1 'affiche les vecteurs max
                            gmove(xv + .X, Y)
                            ' Lengths are relative to DDmax_cdg, so a bolt carrying half the
                            ' maximum resultant gets half the vector length.
                            GRAPH.gidraw(DDx / DDmax_cdg, DDy / DDmax_cdg)
                            BouAME_kMz = car(DDx) + car(DDy)
                            ' A label is written only for a non-zero resultant. Coefficient mode
                            ' (-1) prints the value rounded to 2 decimals; load-case mode formats
                            ' it with FormatEFP.
                            If BL06_OptAff_Max_BouAME_val And BouAME_kMz > 0 Then
                                BouAME_kMz = Math.Sqrt(BouAME_kMz)
                                GRAPH.glorg(LorgVecteur(DDx, DDy, 0.000001!))
                                If BL06_OptAff_Max_nu = -1 Then
                                    glabel(CStr(Math.Round(BouAME_kMz, 2)))
                                ElseIf BL06_OptAff_Max_nu > 0 Then
                                    glabel(FormatEFP(BouAME_kMz, RTF_module.e_ZeroMode.formated))
                                End If
                            End If
                        ' Draws the horizontal and vertical components as separate vectors,
                        ' skipping a zero one. LorgVecteur gives each label an alignment based on
                        ' its direction.
                        Case 2 'affiche avec les vecteurs horiz et verti
                            'affiche le vecteur horiz.
                            If DDx <> 0 Then
                                gmove(xv + .X, Y)
                                GRAPH.gidraw(DDx / DDmax_cdg, 0)
                                If BL06_OptAff_Max_BouAME_val Then
                                    GRAPH.glorg(LorgVecteur(DDx, 0, 0.000001!))
                                    If BL06_OptAff_Max_nu = -1 Then
                                        glabel(CStr(Math.Round(DDx, 2)))
                                    ElseIf BL06_OptAff_Max_nu > 0 Then
                                        glabel(FormatEFP(DDx, RTF_module.e_ZeroMode.formated))
                                    End If
                                End If
                            End If
                            If DDy <> 0 Then
                                'affiche le vecteur verti
                                gmove(xv + .X, Y)
                                GRAPH.gidraw(0, DDy / DDmax_cdg)
                                If BL06_OptAff_Max_BouAME_val Then
                                    GRAPH.glorg(LorgVecteur(0, DDy, 0.000001!))
                                    If BL06_OptAff_Max_nu = -1 Then
                                        glabel(CStr(Math.Round(DDy, 2)))
                                    ElseIf BL06_OptAff_Max_nu > 0 Then
                                        glabel(FormatEFP(DDy, RTF_module.e_ZeroMode.formated))
                                    End If
                                End If
                            End If
                    End Select
                End If
                Trait_BouAme_i_gosub(i)
                If Not BL06_OptAff_Elev.msk_trouAME Then
                    ' sensx takes -1, then 1, then 3, which ends the loop, so each bolt gets a
                    ' hole at xv - .X and one at xv + .X. The left hole is hidden only when both
                    ' PouG and PLa are masked, and the right hole only when both PouD and PLa are
                    ' masked.
                    sensx = -1
                    Do
                        ok = False
                        Select Case sensx
                            Case -1
                                ok = Not BL06_OptAff_Elev.msk_PouG Or Not BL06_OptAff_Elev.msk_PLa
                            Case 1
                                ok = Not BL06_OptAff_Elev.msk_PouD Or Not BL06_OptAff_Elev.msk_PLa
                        End Select

                        If ok Then
                            X = xv + .X * sensx
                            GRAPH.Gcercle((X), (Y), (r))
                        End If
                        sensx = sensx + 2
                    Loop While sensx <= 1
                End If

                '__________________________ trou_axe
                If Vue.BouAME_Axe > 0 Then
                    GRAPH.GDrawWidth(1)
                    ' The axis mark style depends on the view setting and the bolt's group .nugrp;
                    ' the same mirrored two-pass rule as for the holes decides which copies are
                    ' drawn.
                    typAXEbou = Q_typAXEbou(Vue.BouAME_Axe, .nugrp)
                    sensx = -1
                    Do
                        ok = False
                        Select Case sensx
                            Case -1
                                ok = Not BL06_OptAff_Elev.msk_PouG Or Not BL06_OptAff_Elev.msk_PLa
                            Case 1
                                ok = Not BL06_OptAff_Elev.msk_PouD Or Not BL06_OptAff_Elev.msk_PLa
                        End Select

                        If ok Then
                            X = xv + .X * sensx
                            BL06_graph_BouAxe_Section(X, Y, r, typAXEbou)
                        End If
                        sensx = sensx + 2
                    Loop While sensx <= 1
                End If
                '__________________________ BouÂme numéro
                gmove(xv + .X, Y - r)
                BL06_graph_BouAME_label(i, 6, Vue.BouAME_Num, Vue.BouAME_Tx)
            End With
        Next i
        'cdg
        If Vue.BouAME_cdg Then GRAPH.PEN_set(COMMUN.penEFP, False, False) : GRAPH.Gpoint(xv + Eclisse.BouAme_Cal.cdg_x, yv + Eclisse.BouAme_Cal.cdg_y)
        ' elev_bouAIL draws the flange bolts and reuses X, i, sensx, sensy and ir as scratch, so
        ' their values from the web loop are gone after this call.
        elev_bouAIL(Vue, X, xv, yv, r, j, i, nxBs, ixBs, sensx, sensy, xBs, ir, yBs0, yBs1)

        Call GRAPH.PEN_set(COMMUN.penAXE, False, False)

        If Not BL06_OptAff_Elev.msk_PouD Then

            If OA.Elev_Axe_P Then
                gmove(AxePouD.Deb.x + xv, AxePouD.Deb.y + yv)
                GRAPH.gdraw(AxePouD.fin.x + xv, AxePouD.fin.y + yv)
            End If


            If Vue.TraitCoupe Then
                ' The cut mark is a vertical line at the beam end spanning h02 + 0.02 above and
                ' below the axis height.
                gmove(AxePouD.fin.x + xv, AxePouD.fin.y + yv - h02 - 0.02)
                GRAPH.gdraw(AxePouD.fin.x + xv, AxePouD.fin.y + yv + h02 + 0.02)
            End If

        End If

        If Not BL06_OptAff_Elev.msk_PouG Then

            If OA.Elev_Axe_P Then
                gmove(AxePouG.Deb.x + xv, AxePouG.Deb.y + yv)
                GRAPH.gdraw(AxePouG.fin.x + xv, AxePouG.fin.y + yv)
            End If


            If Vue.TraitCoupe Then
                gmove(AxePouG.fin.x + xv, AxePouG.fin.y + yv - h02 - 0.02)
                GRAPH.gdraw(AxePouG.fin.x + xv, AxePouG.fin.y + yv + h02 + 0.02)
            End If

        End If

        '_______________________________________________ Platine d'extrémité

        GRAPH.GDrawStyle(COMMUN.e_drawstyle.plein)

        If Not BL06_OptAff_Elev.msk_PLe Then

            ' nPLE is a Short tested as a Boolean, so any non-zero value draws the plates.
            If nPLE Then

                GRAPH.Gtrait(PenPLe)
                AxeTmp = AxePle

                'ATTENTION PLE : VERSION EN JOINTS D'EXTREMITE
                For sensy = -1 To 1 Step 2
                    Lignes_Elev(PLeSec.pro, 90, True, Nbre_fibre, fibre_y)
                    Decaler_Lignes_Elev(Nbre_fibre, fibre_y, sensy * (h02 + PLeSec.pro.tw / 2))
                    Call Dessin_Ligne(AxeTmp.Deb, AxeTmp.fin, Nbre_fibre, fibre_y, True, True, 0, 0, False, 0, False, 0)
                Next
            End If

            If nPLI Then

                '_____________________________________ PLi déposée
                GRAPH.Gtrait(PenPLi)
                AxeTmp = AxePLi

                For sensy = -1 To 1 Step 2
                    Lignes_Elev(PLiSec.pro, 90, True, Nbre_fibre, fibre_y)
                    ' These plates sit inside the flange: h02 - tf0 - tw / 2, for example 0.15 -
                    ' 0.012 - 0.005 = 0.133 either side of the axis.
                    Decaler_Lignes_Elev(Nbre_fibre, fibre_y, sensy * (h02 - tf0 - PLiSec.pro.tw / 2))
                    Call Dessin_Ligne(AxeTmp.Deb, AxeTmp.fin, Nbre_fibre, fibre_y, True, True, 0, 0, False, 0, False, 0)
                Next

            End If

        End If

    End Sub

    '<OUT> DepassTraitRappel,nbPcota,Pcota(),LorgHoriz
    Private Sub Elev_cotX_bouAIL_PLe(ByRef Cota As t_NewCotation, ByRef CotaP0 As Math2d.point2D, ByRef CotaP1 As Math2d.point2D, ByRef DepassTraitRappel As Single, ByRef X As Single, ByRef Y As Single, ByRef ycot As Single, ByRef yv As Single, ByRef nbPcota As Short, ByRef Pcota() As Math2d.point2D, ByRef xv As Single, ByRef i As Short, ByRef nxBs As Short, ByRef xBs() As Single, ByRef LorgHoriz As Short, ByRef AxePle As Math2d.t_line2d)
        ' The chain lies below the beam at half height plus plate thickness plus 0.06. It has 2 *
        ' nxBs + 2 points: the plate start, the bolts from -xBs(nxBs) to -xBs(1), then from
        ' +xBs(1) to +xBs(nxBs), and the plate end. nxBs = 2 gives 6 points, and Pcota must have
        ' room for them.
        ycot = yv - (pousec.pro.h / 2 + PLeSec.pro.tw + 0.06)
        nbPcota = 1
        Pcota(1).x = xv + AxePle.Deb.x
        Pcota(1).y = ycot
        For i = nxBs To 1 Step -1
            nbPcota = nbPcota + 1
            Pcota(nbPcota).x = xv - xBs(i)
            Pcota(nbPcota).y = ycot
        Next i
        For i = 1 To nxBs
            nbPcota = nbPcota + 1
            Pcota(nbPcota).x = xv + xBs(i)
            Pcota(nbPcota).y = ycot
        Next i
        nbPcota = nbPcota + 1
        Pcota(nbPcota).x = xv + AxePle.fin.x
        Pcota(nbPcota).y = ycot
        DepassTraitRappel = 0.03
        CotaP0.x = xv - 1
        CotaP0.y = ycot + 0.01
        CotaP1.x = xv + 1
        CotaP1.y = CotaP0.y
        Cota.setFrom(pt_NewCotation(CotaP0, CotaP1, nbPcota, Pcota))
        GRAPH.Gcsize(4 * OA.Cota_Csize, 0.6!)
        GNewCotation(Cota, DepassTraitRappel, 0.0001, -1, 0, LorgHoriz)
        ' LorgHoriz is cleared after use so the next chain does not inherit its label alignment.
        LorgHoriz = 0
    End Sub

    '<OUT> DepassTraitRappel,nbPcota,Pcota(),LorgHoriz
    Private Sub Dessus_cotX_bouAIL_PLi(ByRef Cota As t_NewCotation, ByRef LorgHoriz As Short, ByRef depassTraitRappel As Single, ByRef CotaP0 As Math2d.point2D, ByRef CotaP1 As Math2d.point2D, ByRef i As Short, ByRef nxBs As Short, ByRef xBs() As Single, ByRef AxePli As Math2d.t_line2d, ByRef ycot As Single, ByRef yv As Single, ByRef nbPcota As Short, ByRef Pcota() As Math2d.point2D, ByRef xv As Single)
        ' Builds the same mirrored chain as the elevation plate chain, but for a plan view: ycot
        ' uses the beam width b instead of its height, and the ends come from the AxePli axis.
        ycot = yv - (pousec.pro.b / 2 + 0.06)
        nbPcota = 1
        Pcota(1).x = xv + AxePli.Deb.x
        Pcota(1).y = ycot
        For i = nxBs To 1 Step -1
            nbPcota = nbPcota + 1
            Pcota(nbPcota).x = xv - xBs(i)
            Pcota(nbPcota).y = ycot
        Next i
        For i = 1 To nxBs
            nbPcota = nbPcota + 1
            Pcota(nbPcota).x = xv + xBs(i)
            Pcota(nbPcota).y = ycot
        Next i
        nbPcota = nbPcota + 1
        Pcota(nbPcota).x = xv + AxePli.fin.x
        Pcota(nbPcota).y = ycot
        depassTraitRappel = 0.03
        CotaP0.x = xv - 1
        CotaP0.y = ycot + 0.01
        CotaP1.x = xv + 1
        CotaP1.y = CotaP0.y
        Cota.setFrom(pt_NewCotation(CotaP0, CotaP1, nbPcota, Pcota))
        GRAPH.Gcsize(4 * OA.Cota_Csize, 0.6!)
        GNewCotation(Cota, depassTraitRappel, 0.0001, -1, 0, LorgHoriz)
        LorgHoriz = 0
    End Sub

    '<OUT> DepassTraitRappel,nbPcota,Pcota(),LorgHoriz
    Private Sub Dessus_cotX_bouAIL_PLe(ByRef Cota As t_NewCotation, ByRef LorgHoriz As Short, ByRef depassTraitRappel As Single, ByRef CotaP0 As Math2d.point2D, ByRef CotaP1 As Math2d.point2D, ByRef i As Short, ByRef nxBs As Short, ByRef xBs() As Single, ByRef AxePle As Math2d.t_line2d, ByRef ycot As Single, ByRef yv As Single, ByRef nbPcota As Short, ByRef Pcota() As Math2d.point2D, ByRef xv As Single)
        ' Same plan-view chain, but its ends come from the AxePle axis instead of AxePli.
        ycot = yv - (pousec.pro.b / 2 + 0.06)
        nbPcota = 1
        Pcota(1).x = xv + AxePle.Deb.x
        Pcota(1).y = ycot
        For i = nxBs To 1 Step -1
            nbPcota = nbPcota + 1
            Pcota(nbPcota).x = xv - xBs(i)
            Pcota(nbPcota).y = ycot
        Next i
        For i = 1 To nxBs
            nbPcota = nbPcota + 1
            Pcota(nbPcota).x = xv + xBs(i)
            Pcota(nbPcota).y = ycot
        Next i
        nbPcota = nbPcota + 1
        Pcota(nbPcota).x = xv + AxePle.fin.x
        Pcota(nbPcota).y = ycot
        depassTraitRappel = 0.03
        CotaP0.x = xv - 1
        CotaP0.y = ycot + 0.01
        CotaP1.x = xv + 1
        CotaP1.y = CotaP0.y
        Cota.setFrom(pt_NewCotation(CotaP0, CotaP1, nbPcota, Pcota))
        GRAPH.Gcsize(4 * OA.Cota_Csize, 0.6!)
        GNewCotation(Cota, depassTraitRappel, 0.0001, -1, 0, LorgHoriz)
        LorgHoriz = 0
    End Sub

    ''' <summary>
    ''' Dimensions only the left-side bolts, from -xBs(nxBs) to -xBs(1), then the point xv - j2, so
    ''' there are nxBs + 1 points. The chain lies above the beam at +h / 2 + tw + 0.04.
    ''' DepassTraitRappel is -0.03 here, while the chains below the beam use +0.03.
    ''' </summary>
    Private Sub Elev_cotX_bouAIL_Pou(ByRef ycot As Single, ByRef yv As Single, ByRef nbPcota As Short, ByRef i As Short, ByRef nxBs As Short, ByRef Pcota() As Math2d.point2D, ByRef xv As Single, ByRef xBs() As Single, ByRef DepassTraitRappel As Single, ByRef CotaP0 As Math2d.point2D, ByRef CotaP1 As Math2d.point2D, ByRef Cota As GRAPH.t_NewCotation, ByRef LorgHoriz As Short, ByRef j2 As Single)
        ycot = yv + pousec.pro.h / 2 + PLeSec.pro.tw + 0.04
        nbPcota = 0
        For i = nxBs To 1 Step -1
            nbPcota = nbPcota + 1
            Pcota(nbPcota).x = xv - xBs(i)
            Pcota(nbPcota).y = ycot
        Next i
        nbPcota = nbPcota + 1
        Pcota(nbPcota).x = xv - j2
        Pcota(nbPcota).y = ycot
        DepassTraitRappel = -0.03
        CotaP0.x = xv - 1
        CotaP0.y = ycot + 0.01
        CotaP1.x = xv + 1
        CotaP1.y = CotaP0.y
        Cota.setFrom(pt_NewCotation(CotaP0, CotaP1, nbPcota, Pcota))
        GRAPH.Gcsize(4 * OA.Cota_Csize, 0.6!)
        GNewCotation(Cota, DepassTraitRappel, 0.0001, -1, 0, LorgHoriz)
        LorgHoriz = 0
    End Sub

    ''' <summary>
    ''' Builds a vertical chain at xcot with nyBa + 2 points: yv - tmp, each yv + yBa(i) in array
    ''' order, then yv + tmp. The reference line CotaP0–CotaP1 is vertical, offset from xcot by
    ''' DepassTraitRappel (-0.04) and running from y = -1 to y = 1.
    ''' </summary>
    Private Sub cotY_bouAME_Pou(ByRef Cota As GRAPH.t_NewCotation, ByRef LorgHoriz As Short, ByRef nbPcota As Short, ByRef Pcota() As Math2d.point2D, ByRef X As Single, ByRef Y As Single, ByRef xcot As Single, ByRef yv As Single, ByRef tmp As Single, ByRef i As Short, ByRef nyBa As Short, ByRef yBa() As Single, ByRef DepassTraitRappel As Single, ByRef CotaP0 As Math2d.point2D, ByRef CotaP1 As Math2d.point2D)
        nbPcota = 1
        Pcota(nbPcota).x = xcot
        Pcota(nbPcota).y = yv - tmp

        For i = 1 To nyBa
            nbPcota = nbPcota + 1
            Pcota(nbPcota).x = xcot
            Pcota(nbPcota).y = yv + yBa(i)
        Next i

        nbPcota = nbPcota + 1
        Pcota(nbPcota).x = xcot
        Pcota(nbPcota).y = yv + tmp

        DepassTraitRappel = -0.04
        CotaP0.x = xcot + DepassTraitRappel
        CotaP0.y = -1
        CotaP1.x = xcot + DepassTraitRappel
        CotaP1.y = 1
        Cota.setFrom(pt_NewCotation(CotaP0, CotaP1, nbPcota, Pcota))
        GRAPH.Gcsize(4 * OA.Cota_Csize, 0.6!)
        GNewCotation(Cota, DepassTraitRappel, 0.0001, -1, 0, LorgHoriz)
        LorgHoriz = 0
    End Sub
End Module
