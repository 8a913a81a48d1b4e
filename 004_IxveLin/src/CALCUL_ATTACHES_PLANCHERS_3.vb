' Defines the data and result structures for a floor-beam connection calculation, plus two
' routines that use them. t_At3_don holds the input and working values: sections, bolts, notches,
' angle, collision flags and force envelopes. t_Att3_res holds the computed work ratios and
' effective values. BL03_Graph_Pers draws a cross-section of the connection. It reads dimensions
' from att and ratios and flags from att and res, and passes the positions produced by
' BL03_S_Plats, BL03_Bou2_P2D and BL03_Bou1_P2D to the GRAPH and g3d drawing calls.
' BL03_INI_FacePorteur derives the welded face of the supporting profile from att.angle. Both
' structures with arrays must be built with New(0) or filled through setFrom before their arrays
' are used.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module Calcul_Attaches_Planchers


    ''' <summary>
    ''' Computed results of the connection check. Fields suffixed _x, _numax, _val… or _formule
    ''' accompany the value of the same prefix.
    ''' </summary>
    Public Structure t_Att3_res

        '"C" structure t_COMMUN
        Public txtrv_sec_cis As Single 'risque de poinçonnement
        Public txtrv_sec_pdia_sec As Single
        Public txtrv_sec_pdia_att As Single
        Public txtrv_sec_Ame1 As Single
        Public txtrv_sec_Ame1_x As Single
        Public txtrv_sec_Ame1_numax As Short
        Public txtrv_sec_Ame2 As Single
        Public txtrv_sec_Ame2_x As Single
        Public txtrv_sec_Ame2_numax As Short
        Public txtrv_sec_AmeGs As Single
        Public txtrv_sec_AmeGs_x As Single
        Public txtrv_sec_AmeGs_numax As Short
        Public txtrv_sec_AmeGi As Single
        Public txtrv_sec_AmeGi_x As Single
        Public txtrv_sec_AmeGi_numax As Short
        Public txtrv_sec_AmeL As Single
        Public txtrv_sec_AmeL_x As Single
        Public txtrv_sec_AmeL_numax As Short
        Public txtrv_sec_bloc As Single
        Public txtrv_c2_bloc As Single
        Public txtrv_c1_bloc As Single
        Public txtrv_Lsec_bou1 As Single
        Public txtrv_Lsec_bou1_x As Single
        Public txtrv_Lsec_bou1_numax As Short
        Public txtrv_Lsec_bou2 As Single
        Public txtrv_Lsec_bou2_x As Single
        Public txtrv_Lsec_bou2_numax As Short

        'taux de travail / complementaire Parpaing
        Public P_txtrxMAX_Ty As Single
        Public P_txtrxMAX_Ty_numax As Short
        Public P_txtrxMAX_Ty_valTb As Single
        Public P_txtrxMAX_Ty_valTy As Single
        Public P_txtrxMAX_Nx As Single
        Public P_txtrxMAX_Nx_numax As Short
        Public P_txtrxMAX_Nx_valNb As Single
        Public P_txtrxMAX_Nx_valNx As Single
        Public P_txtrxMAX_N1 As Single
        Public P_txtrxMAX_N1_valADM As Single
        Public P_txtrxMAX_N1_formule As String
        Public P_txtrxMAX_N1_numax As Short
        Public P_txtrxMAX_N1_valNb As Single
        Public P_txtrxMAX_NT As Single
        Public P_txtrxMAX_NT_numax As Short
        Public P_txtrxMAX_NT_valTb As Single
        Public P_txtrxMAX_NT_valNb As Single
        Public P_txtrxMAX_NT_valNx As Single
        Public P_txtrxMAX_NT_valTy As Single

        'fin "C"

        'taux de travail / preimer element
        Public txtrv_prm_pdia_att As Single
        Public txtrv_prm_pdia_prm As Single

        ''' <summary>
        ''' In BL03_Graph_Pers a value above 1 is treated as ruin, and the plates are then drawn
        ''' with the ruin pen.
        ''' </summary>
        Public txtrv_C As Single 'consolidée
        Public txtrv_P As Single 'parpaing
        Public txtrv_S As Single 'complementaire Sécurité Parasismique

        'Bloc2 Avec/ss Epaulement
        Public Bloc2_AvEffSUP As Single
        Public Bloc2_VeffSUP As Single
        Public Bloc2_AvEffINF As Single
        Public Bloc2_VeffINF As Single
        Public Bloc2_AnEff As Single
        Public Bloc2_Neff As Single

        'blocC2  2/Soudure 1/Scellé et T/P rigide
        Public BlocC2_AvEff As Single
        Public BlocC2_Veff As Single
        Public BlocC2_AnEff As Single
        Public BlocC2_Neff As Single

        'blocC1  2/Soudure seulement
        Public BlocC1_AvEff As Single
        Public BlocC1_Veff As Single

        'parpaing!!!
        Public C1N1 As Single ' N1 dans corps creux
        Public PfN1 As Single 'N1 dans fourrure remplie
        Public Pv As Single ' effort par vis
        Public n1 As Single 'nb de vis


    End Structure

    '--------------------------------------------------------------------------------

    Public Structure t_CoupeNette
        Public npla As Short
        ''' <summary>
        ''' VBFixedArray(20) gives bounds 0 to 20, but the array stays Nothing until New(dummy) or
        ''' setFrom runs ReDim.
        ''' </summary>
        <VBFixedArray(20)> Public pla() As METAL.t_plaPRS
        Public X As Single
        Public yCDG As Single

        Public hSUP As Single
        Public hINF As Single
        Public Ymax As Single
        Public Ymin As Single

        ''' <summary>
        ''' A structure cannot declare a parameterless constructor, so the integer argument is
        ''' ignored and only serves to allocate pla.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            ReDim pla(20)
        End Sub

        ''' <summary>
        ''' Copies val field by field. pla is reallocated first so this instance does not share
        ''' val's array, as a plain structure assignment would. val.pla must be allocated with at
        ''' most 21 entries, otherwise the loop indexes past pla(20).
        ''' </summary>
        Public Sub setFrom(ByVal val As t_CoupeNette)
            npla = val.npla
            ReDim pla(20)
            Dim i As Integer
            For i = 0 To UBound(val.pla)
                pla(i) = val.pla(i)
            Next
            X = val.X
            yCDG = val.yCDG
            hSUP = val.hSUP
            hINF = val.hINF
            Ymax = val.Ymax
            Ymin = val.Ymin
        End Sub

    End Structure

    '--------------------------------------------------------------------------------

    'coupe brute selon XY

    Public Structure TVue
        ''' <summary>
        ''' Rectangle around a point (X, Y), given by separate left, right, upper and lower offsets.
        ''' </summary>
        Public X As Single
        Public Y As Single
        Public dxg As Single
        Public DxD As Single
        Public DySup As Single
        Public DyInf As Single
    End Structure

    '--------------------------------------------------------------------------------

    Public Enum e_typ_chanfrein
        aucun
        coin
        arrondi
    End Enum

    ''' <summary>
    ''' Notch description with its length l, height h and chamfer kind and value. auto is only a
    ''' flag here.
    ''' </summary>
    Public Structure t_grugeage
        Public auto As Boolean
        Public l As Single
        Public h As Single
        Public typ_chanfrein As e_typ_chanfrein
        Public val_chamfrein As Single
    End Structure

    ''' <summary>
    ''' Bolt group data for one side of the connection. All fields are value types, so assigning the
    ''' structure copies it completely.
    ''' </summary>
    Public Structure t_bou_att
        ''' <summary>
        ''' BL03_Graph_Pers divides this by 2000 to get the drawn radius, e.g. 16 gives 0.008.
        ''' </summary>
        Public dia As Short      'diametre du boulon
        Public dia_trou As Short 'diametre percage rond boulon
        Public trusq As Single   'entraxe entre 2 boulons
        Public trusq_cal As Single    'entraxe calculée
        Public pince As Single        '                    entre 2 boulons=pl dc /2 dist bords
        Public pince_cal As Single    'pince calculée
        ''' <summary>
        ''' pb_pince and pb_colli switch the bolt pen to the ruin color in the drawing.
        ''' </summary>
        Public pb_pince As Boolean
        Public pb_colli As Boolean
        Public Dist_H As Single
        Public Dist_H_cal As Single
        Public Dist_V_cal As Single
        Public nbre As Short
        Public nbre_cal As Short

        '"C"
        Public surf As Single           'surface reprise par un boulon
        Public nbre_total As Short      'nbre de boulons pour reprendre l'effort aux appuis

        '"C" 161215
        'BLOC2
        Public eV As Single            ' effort vertical (bloc 2)
        Public T1b As Single
        Public T1b_numax As Short
        Public eN As Single             ' effort normal(bloc2)

    End Structure

    ''' <summary>
    ''' Input and working data for one connection. It is read by the drawing routine and updated by
    ''' BL03_INI_FacePorteur.
    ''' </summary>
    Public Structure t_At3_don
        Public nuatt_parent As Short

        Public jeu As Single


        ' "B"
        Public DeformationGenante As Boolean
        Public FiletageNoCis As Boolean
        Public DoubleSolive As Boolean
        '/ "B"

        'grugeage
        Public grug_sup_ini As t_grugeage
        Public grug_sup As t_grugeage
        Public grug_inf_ini As t_grugeage
        Public grug_inf As t_grugeage
        Public grug_lat As t_grugeage
        Public grug_lat_ini As t_grugeage 'uniquement pour vérif DO

        'connexion
        Public c_typ As METAL.e_typ_elt_connec
        Public GdAile_Porteur As Boolean

        Public nurev As Short

        'pos / connec A1,Atr,...
        Public c_pos As METAL.e_pos_elt_connec

        'acier
        Public C_Sec As METAL.t_section
        Public C_numat As Short

        Public C_PosZ As Short


        Public C_Dz As Single 'hauteur forfaitaire tronçon     'Prof Tempo 
        Public C_lng_ini As Single
        Public C_dz_sup As Single
        Public C_lng As Single

        Public nbAtt As Short

        Public P_SEC As METAL.t_section
        Public P_pb_colli As Boolean
        Public S_pb_colli As Boolean
        Public C_pb_colli As Boolean

        Public S_sec As METAL.t_section

        'materiaux
        Public S_numat As Short
        Public P_numat As Short

        '-----------------------------------------
        Public P_typ As BOLERO1.TypObjetML
        Public face_prof_porteur As METAL.e_face_profil
        ''' <summary>
        ''' Compared in radians by BL03_INI_FacePorteur; the drawing rotates the POT section by
        ''' angle + π/2.
        ''' </summary>
        Public angle As Single 'angle en radian
        ''' <summary>
        ''' Level of the top of the supported profile in the drawing; the plates, flanges and axis
        ''' are positioned from it.
        ''' </summary>
        Public dz As Single

        'résultats
        'classe
        Public Classe_bou As Single  '4.6 ou autres
        Public sigmared_bou As Single 'limite resistance

        Public S_bou As t_bou_att
        Public P_BOU As t_bou_att


        '"C" VARIABLES DE TRAVAIL
        Public cal As Boolean
        Public nberr As Short
        ''' <summary>
        ''' Fixed 0 to 20 bounds, allocated only by New(dummy) or setFrom.
        ''' </summary>
        <VBFixedArray(20)> Public numsg() As Short

        Public pb_colli As Boolean
        Public pb_pince As Boolean

        Public txtrv As Single

        Public txtrv_bou_sec As Single
        Public txtrv_bou_prm As Single

        Public MaxAbsRy As Single
        Public MaxAbsRy_nuext As Byte
        Public MaxAbsRy_nupou As Short

        Public MaxNx As Single
        Public MinNx As Single
        Public MaxNb As Short

        Public ProfilesCollisionTolerance As Single

        <VBFixedArray(20)> Public MaxNfo() As BOLERO1.t_MaxNfo 'enveloppe des efft Max sur le 1er prim !!!
        '                      0:max N(0-5)   60:min 61 Max 62 Min
        <VBFixedArray(20, 3)> Public MaxEff(,) As Single
        '      nuext            0:CasDeCharge 1:Nx   2:Ty  3:Tz

        Public Sub New(ByVal dummy As Integer)
            ' The integer argument is ignored; these ReDim calls give the three fixed arrays their
            ' declared sizes.
            ReDim numsg(20)
            ReDim MaxNfo(20)
            ReDim MaxEff(20, 3)
        End Sub

        ''' <summary>
        ''' Copies every field of val into this instance, reallocating the three arrays so none is
        ''' shared with val.
        ''' </summary>
        Public Sub setFrom(ByVal val As t_At3_don)

            nuatt_parent = val.nuatt_parent

            jeu = val.jeu


            ' "B"
            DeformationGenante = val.DeformationGenante
            FiletageNoCis = val.FiletageNoCis
            DoubleSolive = val.DoubleSolive
            '/ "B"

            'grugeage
            grug_sup_ini = val.grug_sup_ini
            grug_sup = val.grug_sup
            grug_inf_ini = val.grug_inf_ini
            grug_inf = val.grug_inf
            grug_lat = val.grug_lat
            grug_lat_ini = val.grug_lat_ini 'uniquement pour vérif DO

            'connexion
            c_typ = val.c_typ
            GdAile_Porteur = val.GdAile_Porteur

            nurev = val.nurev

            'pos / connec A1,Atr,...
            c_pos = val.c_pos

            'acier
            C_Sec = val.C_Sec
            C_numat = val.C_numat

            C_PosZ = val.C_PosZ


            C_Dz = val.C_Dz 'hauteur forfaitaire tronçon     'Prof Tempo 
            C_lng_ini = val.C_lng_ini
            C_dz_sup = val.C_dz_sup
            C_lng = val.C_lng

            nbAtt = val.nbAtt

            P_SEC = val.P_SEC
            P_pb_colli = val.P_pb_colli
            S_pb_colli = val.S_pb_colli
            C_pb_colli = val.C_pb_colli

            S_sec = val.S_sec

            'materiaux
            S_numat = val.S_numat
            P_numat = val.P_numat

            '-----------------------------------------
            P_typ = val.P_typ
            face_prof_porteur = val.face_prof_porteur
            angle = val.angle 'angle en radian
            dz = val.dz

            'résultats
            'classe
            Classe_bou = val.Classe_bou  '4.6 ou autres
            sigmared_bou = val.sigmared_bou 'limite resistance

            ' S_bou and P_BOU contain only value fields, so these assignments make independent
            ' copies.
            S_bou = val.S_bou
            P_BOU = val.P_BOU


            '"C" VARIABLES DE TRAVAIL
            cal = val.cal
            nberr = val.nberr
            ' val.numsg must be allocated with at most 21 entries, or the copy loop runs past
            ' numsg(20).
            ReDim numsg(20)
            Dim i As Integer
            For i = 0 To UBound(val.numsg)
                numsg(i) = val.numsg(i)
            Next

            pb_colli = val.pb_colli
            pb_pince = val.pb_pince

            txtrv = val.txtrv

            txtrv_bou_sec = val.txtrv_bou_sec
            txtrv_bou_prm = val.txtrv_bou_prm

            MaxAbsRy = val.MaxAbsRy
            MaxAbsRy_nuext = val.MaxAbsRy_nuext
            MaxAbsRy_nupou = val.MaxAbsRy_nupou

            MaxNx = val.MaxNx
            MinNx = val.MinNx
            MaxNb = val.MaxNb

            ProfilesCollisionTolerance = val.ProfilesCollisionTolerance

            ReDim MaxNfo(20)
            For i = 0 To UBound(val.MaxNfo)
                MaxNfo(i) = val.MaxNfo(i)
            Next
            ' Unlike the loops above, the bounds come from this instance's MaxEff (20 and 3), so
            ' val.MaxEff must be at least 21 by 4 or indexing fails.
            ReDim MaxEff(20, 3)
            For i = 0 To UBound(MaxEff)
                Dim j As Integer
                For j = 0 To UBound(MaxEff, 2)
                    MaxEff(i, j) = val.MaxEff(i, j)
                Next
            Next
            '"C" / VARIABLES DE TRAVAIL

        End Sub

    End Structure

    ''' <summary>
    ''' Draws the section view: title block, supporting profile, supported profile flanges and web,
    ''' the two plates and both bolt groups. Members in ruin (ratio above 1, edge distance or
    ''' collision flag) are drawn with the ruin pen.
    ''' </summary>
    Public Sub BL03_Graph_Pers(ByRef att As Calcul_Attaches_Planchers.t_At3_don, ByRef res As Calcul_Attaches_Planchers.t_Att3_res, ByRef qtyp As GRAPH.e_Periph_graph, Optional ByRef qfic As String = "")

        ' The device is initialised first; only the screen is cleared, so a file output starts
        ' from whatever Ginit prepares.
        GRAPH.Ginit(qtyp, qfic)
        If qtyp = GRAPH.e_Periph_graph.ecran Then GRAPH.Gclear()
        'legende des variables / MSG1
        GRAPH.LicenseEDU_GraphicMSG()

        GRAPH.Gdegre()

        '---  CARTOUCHE
        Select Case template.Aff_Tpl(template.nutpl)
            ' 2 draws a template, 1 a title block, 0 a page title; any other value draws none of
            ' them.
            Case 2
                'affiche un template (gabarit) à la place du cartouche
                template.TPL_draw(qtyp)
            Case 1
                'affiche un cartouche
                BL_GRAPH.MLcartouche(qtyp)
            Case 0
                'exporte un titre en entete de la page
                GRAPH.Aff_Titre_Graphique(qtyp)
        End Select


        '-----------------------------------------

        Dim i As Short, xsf, zsf As Single
        Dim dprs As Single

        Dim pp0, pp1, pp2 As GRAPH.t_contour

        Dim ys1 As Single, ys2 As Single, ys3 As Single, dym As Single

        Dim detail As GRAPH.t_DétailContour
        Dim tw2 As Single, tf2 As Single

        Dim rPa As METAL.Tprof
        Dim Pa1L As Single

        Dim Sa2Ls As Single
        Dim Sa2Ts As Single
        Dim Sa2Gs As Single
        Dim Sa2Ls_y As Single

        Dim r1 As METAL.Tprof
        Dim r2 As METAL.Tprof

        Dim pc As GRAPH.t_trait
        Dim pS As GRAPH.t_trait
        Dim pC1 As GRAPH.t_trait

        Dim p As Math2d.point2D()

        Dim pv1 As g3d.point3d()
        Dim pv2 As g3d.point3d()
        Dim pv3 As g3d.point3d()

        Dim nPv1 As Short, nPv3 As Short
        Dim nPv2 As Short

        Dim epM As Single

        Dim y1, y2 As Single

        Dim dXtrait As Single

        '"C" 121214
        Dim xp As Single


        CMN_PTQ_ATT.GCsizeTXT(3)

        ' Zoom limits are recomputed only when auto zoom is on; Gshow applies whatever limits
        ' COMMUN holds.
        If COMMUN.NoZoomAuto = False Then BL_GRAPH.LimStr(COMMUN.xminZoom, COMMUN.xmaxZoom, COMMUN.yminZoom, COMMUN.ymaxZoom)
        GRAPH.Gshow(COMMUN.xminZoom, COMMUN.xmaxZoom, COMMUN.yminZoom, COMMUN.ymaxZoom)


        pp0 = New GRAPH.t_contour(0)
        pp1 = New GRAPH.t_contour(0)
        pp2 = New GRAPH.t_contour(0)

        detail = New GRAPH.t_DétailContour(0)

        'le profile porteur
        '------------------------------------------------
        rPa = att.P_SEC.pro
        ' Half height and half web thickness of the supporting profile; tf2 holds the full flange
        ' thickness.
        Pa1L = rPa.h / 2
        tw2 = rPa.tw / 2
        tf2 = rPa.tf

        'le profile porté
        '------------------------------------------------
        r1 = att.S_sec.pro
        ' Sa2Ls is the full height of the supported profile, Sa2Ts half its web and Sa2Gs its
        ' flange thickness.
        Sa2Ls = r1.h
        Sa2Ls_y = r1.h / 2
        Sa2Ts = r1.tw / 2
        Sa2Gs = r1.tf

        dprs = att.dz

        ' Mid-height level of the supported profile, e.g. dz 0 and h 0.3 give -0.15; the
        ' horizontal axis is drawn there.
        zsf = att.dz - Sa2Ls_y

        'le profile Tempo
        '-----------------------------------------------
        r2 = att.C_Sec.pro

        epM = r2.tf

        'ordonnées des différents espaces
        '-----------------------------------------------

        ys1 = dprs - att.C_dz_sup
        dym = ys1 - att.C_lng

        '-----------------------------------------------

        If att.P_typ = BOLERO1.TypObjetML.POU Then
            xsf = tw2
        Else
            If Math2d.R2D(att.angle) <> 0 Then
                xsf = tw2
            Else
                xsf = Pa1L
            End If
        End If

        'le decalage est pas defaut de leur interface
        xp = xsf + Solive_Xcoup(att)

        pp0 = GRAPH.contour(rPa, False, 0)


        'dessin de la coupe de la solive ou du profilé
        '--------------------------------------------

        'le profilé porteur
        '------------------------------------------------
        pc = BL03_Pen_Bar1(att, res)

        'le profilé porté
        '------------------------------------------------
        pC1 = BL03_Pen_Bar2(att, res)

        ' Plate pen: default line, replaced by the ruin pen when the plate ratio exceeds 1 or a
        ' plate collision is flagged.
        pS = BOLERO1.AttLin_Draw
        'si en contrainte ruine
        If res.txtrv_C > 1 Or att.C_pb_colli Then pS = GRAPH.TraitRuin

        Dim u_Porteur As GRAPH.t_trait
        Dim u_Porte As GRAPH.t_trait

        ' Both bolt pens start from the bolt pen; in ruin only color and width change, the style
        ' is kept.
        u_Porteur.DrawColor = COMMUN.PEN_tab(COMMUN.penBOU).Color
        u_Porteur.DrawStyle = COMMUN.PEN_tab(COMMUN.penBOU).Style
        u_Porteur.DrawWidth = COMMUN.PEN_tab(COMMUN.penBOU).Width
        u_Porte.DrawColor = COMMUN.PEN_tab(COMMUN.penBOU).Color
        u_Porte.DrawStyle = COMMUN.PEN_tab(COMMUN.penBOU).Style
        u_Porte.DrawWidth = COMMUN.PEN_tab(COMMUN.penBOU).Width

        If att.txtrv_bou_prm > 1 Or att.P_BOU.pb_pince Or att.P_BOU.pb_colli Then
            u_Porteur.DrawColor = GRAPH.TraitRuin.DrawColor
            u_Porteur.DrawWidth = GRAPH.TraitRuin.DrawWidth
        End If

        If att.txtrv_bou_sec > 1 Or att.S_bou.pb_pince Or att.S_bou.pb_colli Then
            u_Porte.DrawColor = GRAPH.TraitRuin.DrawColor
            u_Porte.DrawWidth = GRAPH.TraitRuin.DrawWidth
        End If

        'le profilé tempo
        '-----------------------------------------------
        pp1 = GRAPH.contour(r2, False, 0)
        GRAPH.Contour_ChangeRepere(pp1, 0, 0, Math.PI / 2)
        GRAPH.Contour_Déplacer(pp1, xsf + r2.h / 2, -(r2.b / 2 + Sa2Ts))

        'via sym/Y
        pp2 = GRAPH.Contour_Sym_Y(pp1)


        'C" 010915 pb invisible donc agrandir les dim des trait des profilées
        dXtrait = r1.b / 2 + 0.1
        Dim pou As Integer
        pou = 3

        '"C" 010915
        CMN_PTQ_ATT.OptAffAtt(pou).Pers_PouAxe = True
        CMN_PTQ_ATT.OptAffAtt(pou).Pers_Epure = True

        ' ys2 and ys3 bound the POT vertically, 0.2 above dz and 0.4 below the supported profile.
        ' A POU is instead shifted down by half its height.
        Select Case att.P_typ
            Case BOLERO1.TypObjetML.POT
                ys2 = att.dz + 0.2
                ys3 = att.dz - att.S_sec.pro.h - 0.4
            Case BOLERO1.TypObjetML.POU
                GRAPH.Contour_ChangeRepere(pp0, 0, -Pa1L, 0)
        End Select

        'le POU est coté numerisé donc on trace la cote
        If CMN_PTQ_ATT.OptAffAtt(3).Axe And CMN_PTQ_ATT.OptAffAtt(3).Pers_PouAxe Then
            GRAPH.Gtrait(BOLERO1.PouAxe_draw)
            GRAPH.GDrawStyle_Axe()

            Select Case att.P_typ
                Case BOLERO1.TypObjetML.POT
                    g3d.Gmove3D(0, ys3, 0)
                    g3d.Gdraw3D(0, ys2, 0)
                Case BOLERO1.TypObjetML.POU
                    g3d.Gmove3D(0, -Pa1L, -dXtrait)
                    g3d.Gdraw3D(0, -Pa1L, dXtrait)
            End Select

            ' Horizontal axis of the supported profile from the origin to xp.
            g3d.Gmove3D(0, zsf, 0)
            g3d.Gdraw3D(xp, zsf, 0)

            'retour au plein pour ne pas baver
            GRAPH.GDrawStyle(COMMUN.e_drawstyle.plein)

        End If


        ' A POT is rotated by angle + π/2 and extruded vertically between ys3 and ys2; a POU is
        ' extruded across between ±dXtrait.
        Select Case att.P_typ
            Case BOLERO1.TypObjetML.POT
                'rotation du  POT
                GRAPH.Contour_ChangeRepere(pp0, 0, 0, att.angle + (Math.PI / 2))

                GRAPH.Gcontour3D_y0y1(pp0, ys3, ys2, pc, detail, True, True, 2)

            Case BOLERO1.TypObjetML.POU
                GRAPH.Gcontour3D_x0x1(pp0, -dXtrait, dXtrait, pc, detail, True, True, 2)
        End Select


        'dessin du triangle d'appservice   2oct2014
        '---------------------------------------------------------
        ReDim p(10)
        ReDim pv2(10)
        ReDim pv3(10)
        ReDim pv1(10)


        BL03_S_Plats(att, xsf, nPv2, pv2, nPv1, pv1, nPv3, pv3)

        'en ruine
        GRAPH.Gtrait(pC1)

        'point 3D en point 2D
        For i = 1 To nPv3
            p(i).x = -pv3(i).Y
            p(i).y = pv3(i).X
        Next

        ' Upper flange polygon, drawn between the top level dprs and dprs minus the flange
        ' thickness.
        y1 = dprs - Sa2Gs

        GRAPH.G_PolyXY2XZ(p, nPv3, dprs, y1, pC1)


        For i = 1 To nPv1
            p(i).x = -pv1(i).Y
            p(i).y = pv1(i).Z
        Next

        ' The web polygon is extruded across the web, between -Sa2Ts and +Sa2Ts.
        GRAPH.G_PolyXY(p, nPv1, -Sa2Ts, Sa2Ts, pC1)


        For i = 1 To nPv2
            p(i).x = -pv2(i).Y
            p(i).y = pv2(i).X
        Next

        ' Lower flange polygon, from the bottom of the supported profile up by one flange
        ' thickness.
        y1 = dprs - Sa2Ls
        y2 = dprs - Sa2Ls + Sa2Gs


        GRAPH.G_PolyXY2XZ(p, nPv2, y1, y2, pC1)

        'dessin des plats de renforcèment
        '-------------------------------------------------------

        If att.c_pos <> METAL.e_pos_elt_connec.GAUCHE Then
            GRAPH.Gcontour3D_y0y1(pp1, dym, ys1, pS, detail, False, False, 2)
        End If
        If att.c_pos <> METAL.e_pos_elt_connec.DROITE Then
            GRAPH.Gcontour3D_y0y1(pp2, dym, ys1, pS, detail, False, False, 2)
        End If

        'les bou.
        '---------------------------------------------------
        ReDim p(100)

        Dim sbou As Short
        Dim pt_pl As METAL.t_section
        Dim c2 As New GRAPH.t_contour(0)
        Dim c3 As New GRAPH.t_contour(0)
        Dim e As New GRAPH.t_contour(0)

        BL03_Bou2_P2D(att, 1, xsf, sbou, p)

        '-----------------------------------------------

        'tracé d'une coupe vs
        Dim pbou As Single
        pbou = att.S_bou.dia / 2000
        Dim yDroit, yGauche As Single

        ' The bolt length spans the web and adds a plate thickness on each side where a plate is
        ' drawn. For example, Sa2Ts 0.003 and epM 0.01 with both plates give +0.013 and -0.013.
        yDroit = Sa2Ts
        yGauche = -Sa2Ts

        If att.c_pos <> METAL.e_pos_elt_connec.DROITE Then
            yDroit = yDroit + epM
        End If

        If att.c_pos <> METAL.e_pos_elt_connec.GAUCHE Then
            yGauche = yGauche - epM
        End If

        pt_pl.pro.h = 2 * pbou
        pt_pl.pro.typ = METAL.e_SectionForm.O

        ' Circle contour for one bolt. Each bolt first resets e from it, because
        ' Contour_ChangeRepere moves the contour in place and the offsets would otherwise add up.
        c2 = GRAPH.ContourO(pt_pl.pro, False, 12)
        For i = 1 To sbou

            'd'apres mise en position
            '------------------------------------------------
            e.setFrom(c2)
            GRAPH.Contour_ChangeRepere(e, p(i).x, p(i).y, 0)

            GRAPH.Gcontour3D_x0x1(e, yDroit, yGauche, u_Porte, detail, False, False, 2)

        Next


        '"C" 130814
        BL03_Bou1_P2D(att, sbou, p)

        pbou = att.P_BOU.dia / 2000

        ' cas particulier du POT avec rotation nulle
        If att.P_typ = BOLERO1.TypObjetML.POT And att.angle = 0 Then
            yDroit = Pa1L + epM
            yGauche = Pa1L - tf2
        Else
            yDroit = tw2 + epM
            yGauche = -tw2
        End If

        pt_pl.pro.h = 2 * pbou
        pt_pl.pro.typ = METAL.e_SectionForm.O

        c3 = GRAPH.ContourO(pt_pl.pro, False, 12)
        For i = 1 To sbou

            'd'apres mise en position
            '------------------------------------------------
            e.setFrom(c3)
            GRAPH.Contour_ChangeRepere(e, p(i).x, p(i).y, 0)

            GRAPH.Gcontour3D_z0z1(e, yDroit, yGauche, u_Porteur, detail, False, False, 2)

        Next

        ' Only non-screen devices get this final call.
        If qtyp <> GRAPH.e_Periph_graph.ecran Then
            GRAPH.galpha()
        End If

    End Sub


    ''' <summary>
    ''' Sets the face of the supporting profile to which the stiffener is welded, from don03.angle.
    ''' </summary>
    Public Sub BL03_INI_FacePorteur(ByRef don03 As Calcul_Attaches_Planchers.t_At3_don)


        Dim pi2 As Single
        Dim angle As Single

        pi2 = Math.PI / 2

        '1/ Raidisseur par rapport au Profil porteur, indique sa face de soudure    "C"

        angle = don03.angle

        ' 0, and ±π within 0.001, select the flange; ±π/2 within 0.001 selects the web. For
        ' example 1.5705 falls in 1.5698 to 1.5718. The integer cases also match values given in
        ' degrees. 0 has no tolerance, and any other angle leaves face_prof_porteur unchanged.
        Select Case angle
            Case 0, 180, -180, Math.PI - 0.001 To Math.PI + 0.001, -Math.PI - 0.001 To -Math.PI + 0.001
                don03.face_prof_porteur = METAL.e_face_profil.aile
            Case pi2 - 0.001 To pi2 + 0.001, -pi2 - 0.001 To -pi2 + 0.001, 90, -90
                don03.face_prof_porteur = METAL.e_face_profil.ame
        End Select

    End Sub

End Module
