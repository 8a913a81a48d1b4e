' Draws joint diagrams and their dimension lines. MLgraph sets the module's pens and fonts,
' reloads the joint type's template file when needed, stores the drawing title and hands the
' drawing to a routine chosen by ATT_typ. LimStr picks the drawing limits by the same type and
' sets the spacings dc and dg. The dimension routines GcotH, GCotq and GcotV size their ticks and
' offsets from dc, so LimStr has to run before them or those lengths stay zero. Dessin_Ligne
' traces the parallel fibres of a member, and the BL_Calcul routines fill 1-based point arrays for
' a beam, its haunch, plates and stiffener rows, which callers then draw.
Option Strict Off
Option Explicit On
Partial Module BL_GRAPH
    
    ''' <summary>
    ''' dc is set in LimStr from Ghcar2 and dg is three times dc. dc is the tick and offset unit of
    ''' the dimension routines, and dg is passed on to BL01_limStr.
    ''' </summary>
    Dim dg, dc As Single ' définition de sultures globales pour le module
    Public inclure_RECADRER As Boolean

    ''' <summary>
    ''' Copied by MLgraph into the three dimension sizes CotAtt_Taille, Cot_Taille_Fleche and
    ''' Cot_Taille on every drawing.
    ''' </summary>
    Public taille As Single

    Public allumDIAG As Boolean
    Public allum_nudiag As Short
    Public allum_nuGRPBOU As Short

    ''' <summary>
    ''' Line styles used for drawing. MLgraph assigns SecTrait to PouSec_draw and PlaTrait to
    ''' AttLin_Draw, and A13_ElevRaidRex draws with BarTrait.
    ''' </summary>
    Public BarTrait As GRAPH.t_trait
    Public PlaTrait As GRAPH.t_trait
    Public TxtTrait As GRAPH.t_trait
    Public SecTrait As GRAPH.t_trait

    Public Const MAXPOINTGOUSSET As Short = 10
    Public Const PLAN_XY As Short = 0
    Public Const PLAN_YZ As Short = 1
    Public Const PLAN_ZX As Short = 2

    ''' <summary>
    ''' Indexed by joint type (0 to 30) and template slot. MLgraph copies the entry into Aff_Tpl
    ''' and, when it is 2, resolves the file named at the same indices in BL_TPL_FileName.
    ''' </summary>
    Public BL_Tpl(30, 1) As Short
    Public BL_TPL_FileName(30, 1) As String

    ''' <summary>
    ''' Scaled values filled by iniNz from index 1, so the row count passed to it must not exceed
    ''' 100.
    ''' </summary>
    Private nz(100) As Single


    Public Sub MLcartouche(ByRef qtyp As GRAPH.e_Periph_graph)
        Dim TitreHaut As String = ""
        ' Joint types not listed here keep an empty default title.
        Select Case ATT_typ


            Case COMMUN.e_JType.AngleGusset
                TitreHaut = BL4_TitreHaut_cartouche()
            Case COMMUN.e_JType.Tube
                TitreHaut = BL5_TitreHaut_cartouche()


        End Select
        ' A drawing title that MLgraph took from the options replaces the default one after
        ' TPL_ReplaceCode expands its template codes.
        If Titre_Graphiq > "" Then TitreHaut = TPL_ReplaceCode(qtyp, Titre_Graphiq, "")

        Call GRAPH.cartouche(TitreHaut, True, CONSTANT.e_lorg.sup_gauche)


    End Sub

    ''' <summary>
    ''' Title of the block for a gusset joint (BL04): " Noeud n" for the node the joint sits on,
    ''' as BL5_TitreHaut_cartouche does for the tube joints; empty when no node is given.
    ''' </summary>
    Public Function BL4_TitreHaut_cartouche() As String
        Dim titre As String = ""
        If ATT_info(1).noe_num > 0 Then titre = " Noeud " & CStr(ATT_info(1).noe_num)
        Return titre
    End Function

    'dessin d'un groupe de boulons alignés dans un plan
    '---------------------------------------------------
    Public Sub MLgraph(ByRef qtyp As GRAPH.e_Periph_graph, Optional ByRef qfic As String = "")
        ' Static values keep the joint type, template path and file time of the previous call.
        ' Together they decide whether the template must be reloaded.
        Static nutpl_ATT As Short
        Static kr_FicTplATT As String
        Static kx_FicTplATT As Date


        'gestion des templates
        Ini_nuTpl()
        ' PouSec_draw and AttLin_Draw are assigned again further down from SecTrait and PlaTrait,
        ' so those later values are the ones the drawing routines see.
        PouSec_draw = BarTrait
        PotSec_Draw = BarTrait

        PouAxe_draw.DrawColor = PEN_tab(penAXE).Color
        PouAxe_draw.DrawWidth = PEN_tab(penAXE).Width

        PotAxe_draw = PouAxe_draw

        PouTxt_draw.DrawColor = FNT_tab(fntBAR).Color
        PouTxt_draw.DrawWidth = FNT_tab(fntBAR).Width

        AttLin_Draw.DrawColor = PEN_tab(penCM2).Color
        AttLin_Draw.DrawWidth = PEN_tab(penCM2).Color

        AttTxt_draw.DrawColor = FNT_tab(fntBAR).Color
        AttTxt_draw.DrawWidth = FNT_tab(fntBAR).Width

        CotAtt_Taille = taille
        Cot_Taille_Fleche = taille
        Cot_Taille = taille

        uLong_Renamed = 0.001

        PouAxe_draw.DrawColor = PEN_tab(penAXE).Color
        PouAxe_draw.DrawWidth = PEN_tab(penAXE).Width
        PouAxe_draw.DrawStyle = PEN_tab(penAXE).Style

        PouSec_draw = SecTrait
        AttLin_Draw = PlaTrait

        ' A type of zero or less clears the title and loads no template.
        If ATT_typ > 0 Then
            Titre_Graphiq = OptAffAtt(ATT_typ).TitreDessin


            Aff_Tpl(nutpl) = BL_Tpl(ATT_typ, nutpl)
            ' Only the table value 2 leads to resolving and loading a template file. Other values
            ' just stay in Aff_Tpl.
            If Aff_Tpl(nutpl) = 2 Then
                Dim ficTpl As String
                ficTpl = FichierDossiers(BL_TPL_FileName(ATT_typ, nutpl), True, True, True)
                ' The resolved path must exist and must not end in a backslash, so a bare folder
                ' is never loaded.
                If FichierExiste(ficTpl) And Right(ficTpl, 1) <> "\" Then
                    TPL_FileName(nutpl) = ficTpl
                    Dim ks As Date
                    ' The file time is read on every call, and the template reloaded when the type
                    ' or the path differs from the previous call or that time differs from the
                    ' stored one.
                    ks = FileDateTime(ficTpl)
                    If nutpl_ATT <> ATT_typ Or kr_FicTplATT <> ficTpl Or kx_FicTplATT <> ks Then
                        TPL_Load(nutpl)
                    End If
                    nutpl_ATT = ATT_typ
                    kr_FicTplATT = ficTpl
                    kx_FicTplATT = ks
                End If
            End If
        Else
            Titre_Graphiq = ""
        End If

        ' Each joint type has its own drawing routine, and all of them receive the output device
        ' and the file name unchanged.
        Select Case ATT_typ

            Case COMMUN.e_JType.Base_Isection
                Call BL02_Graph(qtyp, qfic)
            Case COMMUN.e_JType.enc

                ' Moment joints are split by their sub-type. Any typ_enc1 value not listed draws
                ' nothing here.
                Select Case BL01_module.typ_enc1

                    Case BL01_module.e_typ_enc1.POUPOU, BL01_module.e_typ_enc1.POUPOT
                        BL01_module.MLgraph_BL(qtyp, qfic)


                    Case BL01_module.e_typ_enc1.POTPOU
                        Call BL01_Graph_POTsousPOU(qtyp, qfic)

                End Select


            Case COMMUN.e_JType.Clip_AngleSimple
                Call BL03_graph(qtyp, qfic)

            Case COMMUN.e_JType.AngleGusset
                BL04_graph(qtyp, qfic)

            Case COMMUN.e_JType.Tube
                BL05_graph(qtyp, qfic)

            Case COMMUN.e_JType.Splice1, COMMUN.e_JType.Splice2
                BL06_graph(qtyp, qfic)

            Case COMMUN.e_JType.Enc_PouPou
                BL07_graph(qtyp, qfic)

            Case COMMUN.e_JType.TubeBride
                BL09_graph(qtyp, qfic)

            Case COMMUN.e_JType.TubeGusset
                BL10_graph(qtyp, qfic)

            Case COMMUN.e_JType.TubeSoudure
                BL11_graph(qtyp, qfic)

            Case COMMUN.e_JType.Base_RectTube

                BL12_graph(qtyp, qfic)

            Case COMMUN.e_JType.Pied_TubeCirc_PLA
                BL13_graph(qtyp, qfic)
            Case COMMUN.e_JType.Pied_TubeCirc_BRD
                BL14_graph(qtyp, qfic)

            Case COMMUN.e_JType.Tool_PlaqNyMxMy
                BL15_graph(qtyp, qfic)
            Case COMMUN.e_JType.Tool_GrpBou_Cis
                BL16_graph(qtyp, qfic)

            Case Else

                ' Unknown types only get an initialised output with a fixed window of -1000 to
                ' 1000 on both axes.
                Ginit(qtyp, qfic)

                GRAPH.Gshow(-1000, 1000, -1000, 1000)

        End Select

    End Sub
    '-----------------------------------------------------------------------------------------------------------
    'TRACE DES SEGMENTS PARALLELES
    Public Sub Dessin_Ligne(ByRef pdeb As Math2d.point2D, ByRef pfin As Math2d.point2D, _
                            ByRef Nbre_fibre As Short, ByRef fibre_y() As Single, _
                            Optional ByRef arret_deb As Boolean = True, Optional ByRef arret_fin As Boolean = True, _
                            Optional ByRef dx_deb As Single = 0, Optional ByRef dx_fin As Single = 0, _
                            Optional ByRef arret_biais_deb As Boolean = False, Optional ByRef coupe_deb_degré As Single = 0, _
                            Optional ByRef arret_biais_fin As Boolean = False, Optional ByRef coupe_fin_degré As Single = 0)

        Dim B As Boolean
        Dim i As Short
        Dim ptemp, pdeb_First As Math2d.t_line2d

        Dim porig, pext As Math2d.point2D
        Dim l1, l2 As Math2d.t_line2d

        ' With no trimming the fibres start and end exactly at pdeb and pfin. Otherwise each end
        ' is moved by dx_deb or dx_fin along the local axis of the two points.
        If dx_deb = 0 Then
            porig = pdeb
        Else
            porig = Math2d.Point_axelocal_2pt(pdeb, pfin, dx_deb, 0)
        End If
        If arret_biais_deb Then
            ' A short segment of length 0.2 through the end point, at the cut angle. The fibres
            ' are later intersected with it as an infinite line, so its length does not matter.
            l1.Deb = Pt_add_pol(porig, 0.1, coupe_deb_degré, False)
            l1.fin = Pt_add_pol(porig, -0.1, coupe_deb_degré, False)
        End If

        If dx_fin = 0 Then
            pext = pfin
        Else
            pext = Math2d.Point_axelocal_2pt(pfin, pdeb, -dx_fin, 0)
        End If

        If arret_biais_fin Then
            l2.Deb = Pt_add_pol(pext, 0.1, coupe_fin_degré, False)
            l2.fin = Pt_add_pol(pext, -0.1, coupe_fin_degré, False)
        End If
        ' Each fibre i is the line parallel to porig–pext at offset fibre_y(i). fibre_y is read
        ' from index 1 to Nbre_fibre.
        For i = 1 To Nbre_fibre
            ptemp = Math2d.Parall_Line2d_2pt2d(porig, pext, fibre_y(i))
            If arret_biais_deb Then ptemp.Deb = Math2d.Pt_Intersection_2lignes(ptemp, l1, B)
            If arret_biais_fin Then ptemp.fin = Math2d.Pt_Intersection_2lignes(ptemp, l2, B)

            Call GRAPH.GlineL(ptemp)
            ' The first fibre is kept so that the end caps can join it to the last fibre (still in
            ' ptemp after the loop).
            If i = 1 Then pdeb_First = ptemp
        Next i


        ' The end caps join only the first and last fibres. With no fibres nothing at all is
        ' drawn.
        If Nbre_fibre > 0 Then
            If arret_deb Then Call GRAPH.GLine(ptemp.Deb.x, ptemp.Deb.y, pdeb_First.Deb.x, pdeb_First.Deb.y)
            If arret_fin Then Call GRAPH.GLine(ptemp.fin.x, ptemp.fin.y, pdeb_First.fin.x, pdeb_First.fin.y)
        End If
    End Sub
    '-----------------------------------------------------------------------------------------------------------
    Public Sub GcotH(ByRef ncot As Short, ByRef Y As Single, ByRef X() As Single, _
                     Optional ByRef precision As Short = 0, _
                     Optional ByRef coef_dim As Single = 1)
        Dim i As Short
        Dim valu As Single

        '--------------------------------------------------------------------------
        Call PEN_set(penCOT, False, False)
        '--------------------------------------------------------------------------
        Call GRAPH.Gltype(-1)
        ' X must hold ncot+1 positions from index 1. The baseline runs from the first to the last
        ' one, with a tick of height dc centred on Y at every position.
        Call GRAPH.gmove(X(1), Y)
        Call GRAPH.gdraw(X(ncot + 1), Y)
        Call GRAPH.gldir(0)
        Call GRAPH.gmove(X(1), (Y) - (0.5 * dc))
        Call GRAPH.gidraw(0, dc)
        For i = 1 To ncot
            ' A negative precision formats the raw distance through valDIM and ignores coef_dim.
            ' Otherwise the distance is scaled and rounded. Example: X = 0, 100, 250 with coef_dim
            ' 0.1 and precision 1 gives labels 10 and 15, at x = 50 and x = 175.
            Select Case precision
                Case Is < 0
                    valu = Math.Abs(X(i + 1) - X(i))
                    valu = DBLval(valDIM(valu, False, False))

                Case Is >= 0

                    valu = Math.Abs(X(i + 1) - X(i)) * coef_dim
                    valu = Math.Round(valu, precision)

            End Select
            Call GRAPH.gmove((X(i) + X(i + 1)) / 2, Y)
            '----------------------------------------------------------------------------
            Call FNT_set(fntCOT)
            Call glabel(valu)
            '----------------------------------------------------------------------------
            Call PEN_set(penCOT, False, False)
            Call GRAPH.gmove(X(i + 1), (Y) - (0.5 * dc))
            Call GRAPH.gidraw(0, dc)
            '----------------------------------------------------------------------------
        Next i

    End Sub
    '------------------------------------------------------------------------------------------------------------
    Public Sub GCotq(ByRef x1 As Single, ByRef y1 As Single, ByRef x2 As Single, ByRef y2s As Single)
        Dim sina, cosa, ang, lng As Single
        Dim xdec, ydec, xo, yo, Xf, yF As Single
        Dim xa, ya, xb, yb As Single

        Dim DX As Single = x2 - x1
        Dim dy As Single = y2s - y1
        ' The vector is flipped so that DX is never negative. The angle then stays between -90 and
        ' 90 degrees and the text reads left to right, and the offset always falls on the same
        ' side of that direction.
        If DX < 0 Then
            DX = -DX
            dy = -dy
        End If
        lng = Math.Sqrt(DX * DX + dy * dy)
        ' For two equal points cosa and sina stay zero, so the dimension line is drawn on the
        ' points themselves with zero-length ticks.
        If lng > 0 Then
            cosa = DX / lng
            sina = dy / lng

        End If
        If DX = 0 Then
            ang = 90
        Else
            ang = Math.Atan(dy / DX) * 180 / Math.PI

        End If

        Call GRAPH.gldir(ang)
        xdec = dc * cosa
        ydec = dc * sina

        ' The dimension line is shifted 2·dc perpendicular to the measured segment. Example: (0,0)
        ' to (30,40) with dc = 1 gives lng 50, cosa 0.6, sina 0.8, an angle near 53.13°, an offset
        ' of (+1.6, -1.2) and the label 50.
        xo = x1 + 2 * ydec
        yo = y1 - 2 * xdec
        Xf = x2 + 2 * ydec
        yF = y2s - 2 * xdec
        Call FNT_set(fntCOT)
        Call GRAPH.gmove((xo + Xf) / 2, (yo + yF) / 2)

        ' The label is the true length converted to Short, so it is rounded to a whole number.
        Call GRAPH.glabel(CShort(lng))
        ' ------------------------------------------------------------------------
        Call PEN_set(penCOT, False, False)
        Call GLine(xo, yo, Xf, yF)
        xa = xo + ydec
        ya = yo - xdec
        xb = xo - ydec
        yb = yo + xdec
        ' End ticks run across the dimension line through each of its ends, reaching dc on each
        ' side.
        Call GLine(xa, ya, xb, yb)
        xa = Xf + ydec
        ya = yF - xdec
        xb = Xf - ydec
        yb = yF + xdec
        Call GLine(xa, ya, xb, yb)
    End Sub
    '-----------------------------------------------------------------------------------------------------------
    Public Sub GcotV(ByRef ncot As Short, ByRef Y() As Single, ByRef X As Single, ByRef l As Short, _
                            Optional ByRef TailleRappelG As Single = 0.5, Optional ByRef TailleRappelD As Single = 0.5, _
                            Optional ByRef precision As Short = 0, Optional ByRef ldir As Short = 90, _
                            Optional ByRef coef_dim As Single = 1)
        Dim dxo As Single
        Dim i As Short
        ' l sets the label anchor and ldir the text angle, 90 degrees by default, for every label
        ' of the chain.
        Call GRAPH.glorg(l)
        Call PEN_set(penCOT, False, False)
        Call GRAPH.gldir(ldir)
        '--------------------------------------------------------------------------
        Call GRAPH.gmove(X, Y(1))
        Call GRAPH.gdraw(X, Y(ncot + 1))

        ' Ticks run horizontally from TailleRappelG·dc left of X to TailleRappelD·dc right of it.
        ' The 0.5 defaults give a tick of length dc centred on the line.
        Call GRAPH.gmove(X - (TailleRappelG * dc), Y(1))
        Call GRAPH.gidraw((TailleRappelG + TailleRappelD) * dc, 0)
        For i = 1 To ncot
            dxo = Math.Abs(Y(i + 1) - Y(i))
            Call GRAPH.gmove(X, (Y(i) + Y(i + 1)) / 2)
            Call FNT_set(fntCOT)

            '----------------------------------------------------------------------------
            Call GRAPH.glabel(Math.Round(dxo * coef_dim, precision))
            '----------------------------------------------------------------------------
            Call PEN_set(penCOT, False, False)
            Call GRAPH.gmove(X - (TailleRappelG * dc), Y(i + 1))
            Call GRAPH.gidraw((TailleRappelG + TailleRappelD) * dc, 0)
        Next i


    End Sub
    '----------------------------------------------------------------------------------------------------------
    Public Sub iniNz(ByRef nr As Short, ByVal ep As Single)
        Dim i As Short
        Dim R, nzmax As Single

        nzmax = 0
        For i = 1 To nr
            ' Each raw value is the product of three BL01_module tables for row i, taking the
            ' BL1_AffNzz column where indexed.
            nz(i) = BL01_module.nzz(i) * BL01_module.dnzz(i, BL1_AffNzz) * BL01_module.dnz2(i, BL1_AffNzz)
            nzmax = maxi(nz(i), nzmax)
        Next i
        ' Values are scaled so that the largest becomes 5·ep. Example: values 20 and 10 with ep =
        ' 2 give R = 0.5 and scaled values 10 and 5. When every value is zero or negative, nothing
        ' is scaled.
        If nzmax > 0 Then
            R = (5 * ep / nzmax)
            For i = 1 To nr
                nz(i) = nz(i) * R
            Next i
        Else
            R = 0
        End If

'LIMITES DES STRUCTURES
'----------------------------------------------------------------------------------------------------------------------

    End Sub
    Public Sub LimStr3d(ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single)


    End Sub
    Public Sub LimStr(ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single)

        ' dc must be set here before any dimension routine runs, because they all measure ticks
        ' and offsets in dc.
        dc = Ghcar2()
        dg = dc * 3

        Select Case ATT_typ

            Case COMMUN.e_JType.Clip_AngleSimple
                ' The option of entry 3 chooses between the stored RC limits and a custom
                ' computation from At3_don.
                Select Case OptAffAtt(3).ModeDessin


                    ' gestion des limites de structures dans le plan xy
                    'rechercher le max et min
                    Case 0
                        Xmax = Calcul_Attaches_Planchers.RC_Xmax
                        Xmin = Calcul_Attaches_Planchers.RC_Xmin
                        Ymax = Calcul_Attaches_Planchers.RC_Ymax
                        Ymin = Calcul_Attaches_Planchers.RC_Ymin


                    Case 1
                        Calcul_Attaches_Planchers.BL03_LimStr_Pers(Xmin, Xmax, Ymin, Ymax, At3_don)
                End Select

            Case COMMUN.e_JType.TubeSoudure
                Call BL11_limStr(Xmin, Xmax, Ymin, Ymax)

            Case COMMUN.e_JType.TubeGusset
                Call BL10_limStr(Xmin, Xmax, Ymin, Ymax)

            Case COMMUN.e_JType.TubeBride
                Call BL09_limstr(Xmin, Xmax, Ymin, Ymax)

            Case COMMUN.e_JType.AngleGusset

                Call BL04_limStr(Xmin, Xmax, Ymin, Ymax)

            Case COMMUN.e_JType.Tube
                Call BL05_limStr(Xmin, Xmax, Ymin, Ymax)

            Case COMMUN.e_JType.enc
                Call BL01_limStr(Xmin, Xmax, Ymin, Ymax, dg, dc)

            Case COMMUN.e_JType.Splice1, COMMUN.e_JType.Splice2
                Call BL06_limstr(Xmin, Xmax, Ymin, Ymax)

            Case COMMUN.e_JType.Enc_PouPou
                Call BL07_limstr(Xmin, Xmax, Ymin, Ymax)
            Case COMMUN.e_JType.Base_RectTube
                Call BL12_limstr(Xmin, Xmax, Ymin, Ymax)
                ' For these three joint types dc is divided by 1000 after the limits are found, so
                ' the ticks and offsets drawn afterwards are 1000 times smaller.
                dc /= 1000
            Case COMMUN.e_JType.Pied_TubeCirc_PLA
                Call BL13_limstr(Xmin, Xmax, Ymin, Ymax)
                dc /= 1000
            Case COMMUN.e_JType.Pied_TubeCirc_BRD
                Call BL14_limstr(Xmin, Xmax, Ymin, Ymax)
                dc /= 1000
            Case COMMUN.e_JType.Tool_PlaqNyMxMy
                Call BL15_limstr(Xmin, Xmax, Ymin, Ymax)

            Case COMMUN.e_JType.Tool_GrpBou_Cis
                Call BL16_limstr(Xmin, Xmax, Ymin, Ymax)

            Case Else
                Xmax = Calcul_Attaches_Planchers.RC_Xmax
                Xmin = Calcul_Attaches_Planchers.RC_Xmin
                Ymax = Calcul_Attaches_Planchers.RC_Ymax
                Ymin = Calcul_Attaches_Planchers.RC_Ymin

        End Select

    End Sub

    Public Sub redess()
        ' Redraws the current joint on the screen device, then refreshes the main form's graph
        ' control so the new picture shows.
        Call MLgraph(GRAPH.e_Periph_graph.ecran, "")
        MainForm.graph.Refresh()
    End Sub

    Public Function RepElt(ByRef g As Short, ByRef gam As String, ByRef ref As Single, ByRef p As Tprof, Optional ByVal Nround As Short = -1) As String

        Dim l1 As String = ""
        Dim sect As t_section
        ' A non-empty range name gives the name followed by Str(ref). Str puts a space before
        ' positive numbers, so "IPE" with 200 gives "IPE 200", and Trim removes any space at the
        ' ends.
        If gam > "" Then
            If g > 0 Then l1 = l1 & " "
            l1 = l1 & gam & Str(ref)
        Else
            ' Without a range name the label comes from LibelléSection of the profile. It stays
            ' empty when the profile height is zero or less.
            If p.h > 0 Then
                sect.pro = p

                l1 = LibelléSection(sect, False, 1, 1, False, Nround)
            End If
        End If


        Return Trim(l1)


    End Function


    Public Sub A13_ElevRaidRex(ByRef ang As Single, ByRef Rex As BL01_module.Trex, ByRef X As Single, ByRef Y As Single, ByRef p As Short)

        Dim i As Short
        Dim b, cosa, sina, tga As Single
        Dim xp(5), yp(5) As Single

        ' ang is in radians here. p is multiplied into every horizontal step, so it sets the side
        ' on which the stiffener is drawn.
        cosa = Math.Cos(ang)
        sina = Math.Sin(ang)
        tga = Math.Tan(ang)

        ' Example: ang = 0, Rex.b = 100, Rex.l = 200, p = 1, start (0,0) gives the points (0,0),
        ' (0,-200), (50,-200), (100,-150) and (100,0).
        xp(1) = X
        yp(1) = Y

        xp(2) = xp(1)
        yp(2) = yp(1) - Rex.l
        b = Rex.b / 2 * cosa
        xp(3) = xp(2) + b * p
        yp(3) = yp(2)
        xp(5) = xp(1) + Rex.b * cosa * p
        yp(5) = yp(1) + Rex.b * sina * p
        xp(4) = xp(5)
        yp(4) = yp(3) + b
        Gtrait(BarTrait)
        i = 5
        ' When FormRaidExt is 1, point 3 takes point 5's place and only three points are drawn, so
        ' the shape is a triangle.
        If FormRaidExt = 1 Then
            xp(3) = xp(5)
            yp(3) = yp(5)
            i = 3
        End If
        GRAPH.Gpolyline(i, xp, yp, True)

    End Sub


    Public Sub BL_CalculRen(ByRef pla As BL01_module.Tpla, _
                            ByRef tra As Tprof, _
                            ByRef X As Single, ByRef Y As Single, _
                            ByRef ang As Single, ByRef ren As BL01_module.TRen, _
                            ByRef M As Short, _
                            ByRef xAR() As Single, ByRef yAR() As Single, _
                            ByRef xSR() As Single, ByRef ySR() As Single, _
                            ByRef xrr() As Single, ByRef yrr() As Single, ByRef xRT() As Single, ByRef yRT() As Single)
        Dim i As Short
        Dim u, DX, dy, e, hu, px, py, lng As Single

        ' The haunch is built only when it has both a height and a length. Otherwise only a plate
        ' rectangle is computed, and only when pla.ers is positive.
        If ren.sec.h > 0 And ren.lng > 0 Then
            ' hu is how much the beam rises or falls over the haunch length, and u is the slope of
            ' the haunch's lower flange. M is passed with the sign the caller gives, so it is
            ' multiplied into every length along x.
            lng = ren.lng * M
            hu = Math.Tan(ang) * lng
            u = Math.Atan((hu + ren.sec.h) / lng)

            ' The flange thickness measured vertically on the inclined flange (tf / cos u) and the
            ' angle u are written back into ren, so the caller's ren is changed.
            ren.sec.tf = ren.tf / Math.Cos(u)
            ' e is the fraction of the haunch length that the flange line covers before it reaches
            ' depth h − tf. Since ren.sec.h > 0 here, this division is always defined.
            e = (ren.sec.h - ren.sec.tf) / ren.sec.h
            ren.ang = u
            xAR(1) = X
            yAR(1) = Y

            xAR(2) = xAR(1)
            yAR(2) = yAR(1) - ren.sec.h + ren.sec.tf
            xAR(3) = xAR(1) + lng * e
            yAR(3) = yAR(1) + hu * e
            ' (DX, dy) is the flange thickness laid perpendicular to the slope u. It offsets
            ' points 2 and 3 into the four corners of the flange in xSR.
            DX = ren.tf * Math.Sin(u)
            dy = -ren.tf * Math.Cos(u)
            xSR(2) = xAR(2)
            ySR(2) = yAR(2)
            xSR(3) = xAR(3)
            ySR(3) = yAR(3)
            xSR(1) = xSR(2) + DX
            ySR(1) = ySR(2) + dy
            xSR(4) = xSR(3) + DX
            ySR(4) = ySR(3) + dy
            If pla.ers > 0 Then
                xrr(1) = 0
                yrr(1) = 0

                ' The plate rectangle is 2·b long and ers thick. ChgRep moves it to the foot of
                ' the haunch at angle u, and index 5 of xrr then holds that angle in degrees, so
                ' xrr needs room for 5 entries.
                xrr(2) = 2 * ren.sec.b * M
                yrr(2) = 0

                xrr(3) = 2 * ren.sec.b * M
                yrr(3) = -pla.ers

                xrr(4) = 0
                yrr(4) = -pla.ers

                i = 4

                Call ChgRep(i, xrr, yrr, X, Y - ren.sec.h, u)
                xrr(5) = u / Math.PI * 180
            End If
            ' The stiffener rectangle starts at the haunch's end point, moved by the beam flange
            ' thickness perpendicular to the beam. Its height is the clear web height divided by
            ' (1 + ren.rdt.Ty).
            px = xAR(3) - tra.tf * Math.Sin(ang)
            py = yAR(3) + tra.tf * Math.Cos(ang)

            xRT(1) = 0
            yRT(1) = 0

            xRT(2) = ren.rdt.ep
            yRT(2) = yRT(1)
            xRT(3) = ren.rdt.ep
            yRT(3) = (tra.h - (2 * tra.tf)) / (1 + ren.rdt.Ty)
            xRT(4) = 0
            yRT(4) = yRT(3)
            i = 4
            Call ChgRep(i, xRT, yRT, px, py, ang)
        ElseIf pla.ers > 0 Then
            xrr(1) = 0
            yrr(1) = 0

            xrr(2) = 2 * tra.b * M
            yrr(2) = 0

            xrr(3) = 2 * tra.b * M
            yrr(3) = -pla.ers

            xrr(4) = 0
            yrr(4) = -pla.ers

            i = 4

            Call ChgRep(i, xrr, yrr, X, Y, ang)
            xrr(5) = ang / Math.PI * 180
        End If

    End Sub


    Public Sub BL_CalculTrav(ByRef Y As Single, ByRef M As Short, _
                             ByRef ang As Single, ByRef angr As Single, _
                             ByRef ren As BL01_module.TRen, _
                             ByRef pla As BL01_module.Tpla, _
                             ByRef tg As Single, ByRef cs As Single, _
                             ByRef tra As Tprof, ByRef trb As Tprof, _
                             ByRef xt() As Single, ByRef yt() As Single)
        Dim i As Short
        Dim hp, e As Single
        ' ang arrives in degrees. Its radian value, tangent and cosine are returned through angr,
        ' tg and cs for the caller to reuse.
        angr = ang / 180 * Math.PI
        tg = Math.Tan(angr)
        cs = Math.Cos(angr)
        trb = tra
        ' Dividing by the cosine gives the vertical cut height and flange thickness of the
        ' inclined beam. Only trb changes, and tra stays as it was.
        trb.h = tra.h / cs
        trb.tf = tra.tf / cs
        hp = trb.h / 2
        e = poto.h / 2 + hp
        Dim hu = 0.0F
        ' hu becomes the longest of the haunch length, twice the beam width (plate), and the upper
        ' and lower stiffener lengths. If none of them applies, it becomes the half height.
        If ren.lng > 0 And ren.sec.h > 0 Then hu = ren.lng
        If pla.ers > 0 Then hu = maxi(hu, 2 * tra.b)
        If pla.rxs.e > 0 Then hu = maxi(hu, pla.rxs.l)
        If pla.rxi.e > 0 Then hu = maxi(hu, pla.rxi.l)
        If hu = 0 Then hu = hp
        e = e + hu

        i = pla.e

        ' Example: ang = 0, h = 300, tf = 10, poto.h = 200, pla.e = 20, M = 1, with no haunch,
        ' plate or stiffener. Then hp = 150, hu = 150, e = 400, so xt(1) = 400 and xt(2) = 120
        ' with the top at Y+150 and the bottom at Y−150.
        xt(1) = (e) * M
        yt(1) = Y + xt(1) * tg + hp

        xt(2) = (i + poto.h / 2) * M
        yt(2) = Y + xt(2) * tg + hp

        xt(3) = xt(2)
        yt(3) = yt(2) - trb.h
        xt(4) = xt(1)
        yt(4) = yt(1) - trb.h
        ' Points 5 to 8 are the inner faces of both flanges, point 9 is mid-height at the far end,
        ' and point 10 is the origin (0, Y).
        xt(5) = xt(1)
        yt(5) = yt(1) - trb.tf
        xt(6) = xt(2)
        yt(6) = yt(2) - trb.tf
        xt(7) = xt(3)
        yt(7) = yt(3) + trb.tf
        xt(8) = xt(4)
        yt(8) = yt(4) + trb.tf
        xt(9) = xt(1)
        yt(9) = (yt(1) + yt(4)) / 2
        xt(10) = 0
        yt(10) = Y
    End Sub
    ''' <summary>
    ''' Row ordinates are stacked from index 1 in a fixed order: upper outer, sr1, sr2, src, lower
    ''' outer. The resulting count is stored in pla.nr.
    ''' </summary>
    Public Sub BL_CalculYb(ByRef yb() As Single, ByRef ren As BL01_module.TRen, ByRef pla As BL01_module.Tpla)
        Dim nra As Short = 0
        If pla.srxs.a > 0 Then
            nra = nra + 1
            yb(nra) = pla.srxs.Y
        End If

        ' The running count is passed on to BL_CalculYb2 for rows sr1 and sr2. sr2 is only taken
        ' when the haunch has a height.
        If pla.sr1.a > 0 Then Call BL_CalculYb2(nra, yb, pla.sr1)
        If ren.sec.h > 0 And pla.sr2.a > 0 Then Call BL_CalculYb2(nra, yb, pla.sr2)
        If pla.src.a > 0 Then
            nra = nra + 1
            yb(nra) = pla.src.Y
        End If
        If pla.srxi.a > 0 Then
            nra = nra + 1
            yb(nra) = pla.srxi.Y
        End If
        pla.nr = nra
    End Sub

End Module
