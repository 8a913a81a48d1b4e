Imports RTFENGINECOMLib

Partial Module GRAPH

#Region "structures"
    Public Structure t_trait
        Dim DrawColor As Integer
        Dim DrawWidth As Integer
        Dim DrawStyle As e_drawstyle

    End Structure
    Structure Ttable  'table vierge
        Dim col As Integer
        Dim pln As Short
        Dim ep As Short
    End Structure
    Public Enum e_Periph_graph As Integer
        ecran = 1
        impr = 2
        microfiche = 3  ' small copies of a drawing: no frame and no title block
        calque = 4      ' tracing layer over another drawing: no frame and no title block
        fic_hpgl = 6
        fic_dxf = 9
        tableur = 10
        PDF = 11
        exceldde = 12
        ' Devices that only some drawings test for, to leave parts out.
        e_minigr = 7
        mfich = microfiche
        ' Edition targets of the document list (GDoc_Edit): the devices above.
        e_EDT_DISK = ecran
        e_EDT_PRINT = impr
        e_EDT_EXCEL = tableur
        e_EDT_PDF = PDF
    End Enum
    Structure t_NewCotation
        Dim p0 As Math2d.point2D
        Dim p1 As Math2d.point2D
        Dim Nb As Byte
        <VBFixedArray(100)> Dim p() As Math2d.point2D
        <VBFixedArray(100)> Dim pini() As Math2d.point2D
        <VBFixedArray(100)> Dim xl() As Single
        ''' <summary>
        ''' A VB structure cannot declare a parameterless Sub New, so the dummy argument only
        ''' selects this constructor. VBFixedArray does not allocate, so the ReDims are required
        ''' before use.
        ''' </summary>
        Sub New(ByVal dummy As Integer)
            ReDim p(100)
            ReDim pini(100)
            ReDim xl(100)
        End Sub
        Sub setFrom(ByVal val As t_NewCotation)
            Dim i As Integer
            With val
                p0 = .p0
                p1 = .p1
                Nb = .Nb
                ReDim p(100)
                ReDim pini(100)
                ReDim xl(100)
                ' Copies up to UBound of the source into 101-element arrays. A source array longer
                ' than 101 elements fails, and a source array never allocated (no Sub New call)
                ' fails on UBound.
                For i = 0 To UBound(.p)
                    p(i) = .p(i)
                Next i
                For i = 0 To UBound(.pini)
                    pini(i) = .pini(i)
                Next i
                For i = 0 To UBound(.xl)
                    xl(i) = .xl(i)
                Next i
            End With
        End Sub
    End Structure
    Structure t_polygone 'permet de décrire un contour (ex : un plat sans trous doit avoir un seul polygone)
#Region "privées"
        Sub New(ByVal dummy As Integer)
            ReDim x(30)
            ReDim y(30)
            Npoints = 0
            ouvert = False
        End Sub
        Sub setFrom(ByVal val As t_polygone)
            Dim i As Integer
            With val
                Npoints = .Npoints
                ouvert = .ouvert
                ReDim x(30)
                ReDim y(30)
                ' Copies indices 0..Npoints into 31-element arrays, so Npoints above 30 fails with
                ' an index error.
                For i = 0 To Npoints
                    x(i) = .x(i)
                    y(i) = .y(i)
                Next i
            End With
        End Sub
#End Region
        Dim Npoints As Short
        <VBFixedArray(30)> Dim x() As Single
        <VBFixedArray(30)> Dim y() As Single
        Dim ouvert As Boolean  'polygone ouvert dans le cas ou indique un pik sur un flanc
    End Structure
    Structure t_contour
        Dim nuprf As Byte
        Dim Npolygones As Short
        <VBFixedArray(7)> Dim Polygones() As t_polygone
        Dim Nsegments As Short
        <VBFixedArray(20)> Dim Lignes() As Math2d.t_line2d
        Sub New(ByVal dummy As Integer)
            Dim i As Short
            ReDim Polygones(7)
            ReDim Lignes(20)
            For i = 0 To 7
                Polygones(i) = New t_polygone(0)
            Next i
        End Sub
        Sub setFrom(ByVal val As t_contour)
            Dim i As Short
            With val
                nuprf = .nuprf
                Npolygones = .Npolygones
                ' The arrays are resized to the source bounds and each polygon is copied through
                ' its own setFrom, so the copy does not share point arrays with val.
                ReDim Polygones(UBound(.Polygones))
                ReDim Lignes(UBound(.Lignes))
                For i = 0 To UBound(.Polygones)
                    Polygones(i).setFrom(.Polygones(i))
                Next i
                Nsegments = .Nsegments
                For i = 0 To UBound(.Lignes)
                    Lignes(i) = .Lignes(i)
                Next i

            End With
        End Sub
    End Structure
    Structure t_DétailContour 'nécessaire pour dessiner un contour (un segment (ligne) peut être invisible, ou affiche uniquement la cote )
        ''' <summary>
        ''' The bounds match t_contour: first index is polygon 0..7, second is point 0..30, and l
        ''' matches Lignes 0..20.
        ''' </summary>
        <VBFixedArray(7, 30)> Dim p(,) As Boolean
        <VBFixedArray(20)> Dim l() As Boolean
        Sub New(ByVal dummy As Integer)
            ReDim p(7, 30)
            ReDim l(20)
        End Sub
        Sub setFrom(ByVal val As t_DétailContour)
            Dim i As Integer
            Dim j As Integer
            With val
                ReDim p(7, 30)
                ReDim l(20)
                For i = 0 To 7
                    For j = 0 To 30
                        p(i, j) = .p(i, j)
                    Next
                Next i
                For i = 0 To 20
                    l(i) = .l(i)
                Next i

            End With
        End Sub
    End Structure
#End Region

#Region "methodes privées"
    ''' <summary>
    ''' retourne la section d'un profil discretisé 
    ''' </summary>
    ''' <param name="x">formule donnant surface : ex 200*20+15*260 pour un profil carré de 200x20 + section de l'âme 15 x 260</param>
    ''' <param name="prf">profil dont la section doit être calculée</param>
    ''' <param name="yi">valeur basse du terme variable Y lorsque le profil n'est pas tout tout entier pris en compte</param>
    ''' <param name="ys">idem partie haute</param>
    ''' <returns></returns>
    ''' <remarks>EA : épaisseur d'âme</remarks>
    Private Function FicSec_Calcul(ByRef x As String, ByRef prf As METAL.Tprof, ByRef yi As Single, ByRef ys As Single) As Single
        x = Replace(x, "EA", CStr(prf.tw))
        Dim hA As Single
        Dim b As Single, h As Single
        hA = prf.h - 2 * prf.tf
        b = prf.b / 2
        h = prf.h / 2
        Dim tw As Single : tw = prf.tw / 2
        x = Replace(x, "HA", CStr(hA))
        x = Replace(x, "HT", CStr(prf.h))
        x = Replace(x, "DH", CStr(h))
        x = Replace(x, "DB", CStr(b))
        x = Replace(x, "YI", CStr(yi))
        x = Replace(x, "YS", CStr(ys))
        ' Every compound token (HA, HT, DH, DB, YI, YS) must be replaced before the bare H and B;
        ' otherwise "HA" would turn into the height followed by "A". Keep new multi-letter tokens
        ' above this line.
        x = Replace(x, "H", CStr(prf.h))
        x = Replace(x, "B", CStr(prf.b))
        x = Replace(x, "ES", CStr(prf.tf))
        x = Replace(x, "TF", CStr(prf.tf))
        x = Replace(x, "EA", CStr(prf.tw))
        x = Replace(x, "TW", CStr(prf.tw))
        x = Replace(x, "dA", CStr(tw))
        ' R is replaced last, so no token handled earlier may contain an R that is still
        ' unreplaced at that point.
        x = Replace(x, "R", CStr(prf.r))
        Return (cmn_ml_jv.caltxt("(" & x & ")", False, True))
    End Function
#End Region
#Region "Methodes Partagées"

    ''' <summary>
    ''' Sauve la configuration Graphique
    ''' </summary>
    ''' <param name="cle">libelle cle de configuration</param>
    ''' <param name="Pen">Trait dont les attributs doivent être sauvés</param>
    ''' <remarks>il faut que  CommonBases.wcfgSTR soit configuré</remarks>
    Public Sub OldPen_Wcfg(ByRef cle As String, ByRef Pen As t_trait)
        ' Only colour and width are stored. DrawStyle is neither saved here nor loaded by
        ' OldPen_Gcfg, so a loaded pen has the enum's zero value.
        WcfgLng(Prog, cle & ".DrawColor", Pen.DrawColor)
        wcfgInt(Prog, cle & ".DrawWidth", Pen.DrawWidth)
    End Sub
    ''' <summary>
    ''' charge une configuration graphique
    ''' </summary>
    ''' <param name="Prog">chaine transmise vers les caractère du fichier à analyser</param>
    ''' <param name="cle">libelle cle de configuration</param>
    ''' <param name="Default_DrawColor">critère de couleur de substitution</param>
    ''' <param name="Default_DrawWidth">critère d'épaisseur de substitution</param>
    ''' <remarks></remarks>
    Public Function OldPen_Gcfg(ByRef Prog As String, ByRef cle As String, ByRef Default_DrawColor As Integer, ByRef Default_DrawWidth As Short) As t_trait
        OldPen_Gcfg.DrawColor = GcfgLng(Prog, cle & ".DrawColor", Default_DrawColor)
        OldPen_Gcfg.DrawWidth = GCfgInt(Prog, cle & ".DrawWidth", Default_DrawWidth)
    End Function
    '''<summary>
    ''' détecte si un point "px,py" se situe à l'interieur d'un contour
    '''</summary>
    '''<param name="contour">Contour qui décrit la surface sous test</param>
    '''<param name="tol">float : distance de tolérance à la frontiere du contour</param>
    '''<returns>e_PosSurPoly2d :</returns>
    '''<remarks>le resultat est donné par PtSurPoly2D</remarks>
    Public Function PtsurContour(ByRef contour As t_contour, ByRef x As Single, ByRef y As Single, Optional ByRef tol As Single = 0.001) As Math2d.e_PosSurPoly2d
        Dim p As Math2d.point2D
        Dim poly(100) As Math2d.point2D
        Dim i, j As Short
        Dim ptF As Math2d.e_PosSurPoly2d
        p.x = x
        p.Y = y
        PtsurContour = e_PosSurPoly2d.ext_Poly
        ' Polygons and vertices are 1-based. The first polygon whose result is not ext_Poly
        ' decides the answer, and later polygons are not tested.
        For i = 1 To contour.Npolygones
            With contour.Polygones(i)
                For j = 1 To .Npoints
                    poly(j).x = .x(j)
                    poly(j).y = .y(j)
                Next
                ' After the loop j equals Npoints+1, so this repeats the first vertex there and
                ' closes the ring for PtSurPoly2D. Npoints must stay at or below 99 to fit in
                ' poly(0..100).
                poly(j).x = .x(1)
                poly(j).y = .y(1)
                ptF = PtSurPoly2D(p, poly, .Npoints, tol, 0)
                If ptF <> e_PosSurPoly2d.ext_Poly Then
                    PtsurContour = ptF
                    Exit For
                End If
            End With
        Next i
    End Function

    Public Sub GSystemCommonPen(ByRef PenName As String)
        ' Matching is exact and case-sensitive, and an unknown name leaves the current pen
        ' unchanged.
        Select Case PenName
            Case "TPLLIN" : Gtrait(TPLlin)
            Case "TPLTXT" : Gtrait(TPLtxt)
            Case "TPLTIT" : Gtrait(TPLtit)
        End Select
    End Sub
    ''' <summary>
    ''' cadran d'un vecteur
    ''' </summary>
    ''' <param name="dX"></param>
    ''' <param name="dy"></param>
    ''' <param name="eps">precision sur la nullité d'un terme</param>
    ''' <returns></returns>
    ''' <remarks>en allant d'ouest (angle nul) jusqu'aux cadrans nord-est, sud-est etc</remarks>
    Public Function LorgVecteur(ByRef dX As Single, ByRef dy As Single, Optional ByRef eps As Single = 0.000001) As Short

        ' Returns 1..3 for dX>0 (dy up, level, down), 4..6 for dX near zero and 7..9 for dX<0. A
        ' zero vector gives 5. Values within eps of zero count as zero.
        Select Case dX
            Case Is < -eps
                Select Case dy
                    Case Is < -eps
                        Return 9

                    Case Is > eps
                        Return 7

                    Case Else
                        Return 8

                End Select
            Case Is > eps
                Select Case dy
                    Case Is < -eps
                        Return 3

                    Case Is > eps
                        Return 1

                    Case Else
                        Return 2

                End Select

            Case Else
                Select Case dy
                    Case Is < -eps
                        Return 6

                    Case Is > eps
                        Return 4

                    Case Else
                        Return 5

                End Select
        End Select
    End Function
    Public Sub Debug_AddLINE_2p(ByRef Deb As Math2d.point2D, ByRef fin As Math2d.point2D)
        Dim l As Math2d.t_line2d
        l.Deb = Deb
        l.fin = fin
        Debug_AddLINE(l)
    End Sub
    Public Sub Debug_AddLINE(ByRef l As Math2d.t_line2d)
        ' At most 100 lines are kept and further calls are silently dropped. Slot 0 is never used,
        ' so debug_Lin must be dimensioned to at least 100 before the first call.
        If debug_Nl = 100 Then Exit Sub
        debug_Nl = debug_Nl + 1
        debug_Lin(debug_Nl) = l
    End Sub
    Public Sub Debug_AddPOINT(ByRef p As Math2d.point2D)
        ' Same cap as for lines: 100 points in slots 1..100, with extras dropped.
        If debug_Np = 100 Then Exit Sub
        debug_Np = debug_Np + 1
        debug_Point(debug_Np) = p
    End Sub
    ''' <summary>
    ''' The counters are never reset here, so markers accumulate across calls. The black pen and
    ''' width 3 stay active afterwards.
    ''' </summary>
    Public Sub Debug_draw()
        Dim i As Short
        Gcolor(vbBlack)
        GDrawWidth(3)
        For i = 1 To debug_Nl
            GlineL(debug_Lin(i))
        Next
        For i = 1 To debug_Np
            GpointP(debug_Point(i))
        Next i
    End Sub

    Public Sub G_plaPRS(ByRef n As Short, ByRef p() As METAL.t_plaPRS, ByRef xv As Single, ByRef yv As Single)
        Dim i As Short
        Dim cur As Integer
        Dim d As Single
        'affiche une platine calculée Xcalcxxx
        Gcolor(ColorTranslator.ToOle(Color.Red))
        GDrawWidth(1)
        ' The sign of b marks the kind of plate and its absolute value is the width. Negative
        ' plates are drawn first, thin and crossed, so the thick outlines of positive plates are
        ' drawn over them. The array is read from 1 to n.
        For i = 1 To n
            cur = i
            With p(cur)
                If .b < 0 Then
                    d = Math.Abs(.b) / 2
                    Grectangle(xv - d, xv + d, yv + .Yinf, yv + .ySUP, 0, 0)
                    GLine(xv - d, yv + .Yinf, xv + d, yv + .ySUP)
                    GLine(xv - d, yv + .ySUP, xv + d, yv + .Yinf)
                End If
            End With
        Next
        GDrawWidth(3)

        For i = 1 To n
            cur = i
            With p(cur)
                If .b > 0 Then
                    d = Math.Abs(.b) / 2
                    Grectangle(xv - d, xv + d, yv + .Yinf, yv + .ySUP, 0, 0)
                End If
            End With
        Next
    End Sub
    ''' <summary>
    ''' trace le système d'axe (3 coteaux 3D)
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub G_Scu3D()
        ' Each axis restarts from the origin, and its label is drawn at the axis tip.
        Gmove3D(0, 0, 0)
        'Axe X
        Gdraw3D(1, 0, 0)
        glabel("X")
        'Axe Y
        Gmove3D(0, 0, 0)
        Gdraw3D(0, 0.5, 0)
        glabel("Y")
        'Axe Z
        Gmove3D(0, 0, 0)
        Gdraw3D(0, 0, 0.25)
        glabel("Z")
    End Sub
    Public Sub GTXTWLD(Optional ByVal CoefCSize As Single = 1)
        GFNT_init(fntWLD, CoefCSize)
    End Sub
    Private Sub GFNT_init(ByRef nu As Short, Optional ByVal CoefCSize As Single = 1)
        'police Windows
        With FNT_tab(nu)

            Gcsize(.CSize * CoefCSize, .RSize)
            GDrawWidth(.Width)
            Gcolor(.Color)

        End With
    End Sub
    ''' <summary>
    ''' Gives the opposite code to the arrow direction, with 0.001 as the zero tolerance. For
    ''' example, fx&lt;0 and fy&lt;0 give 1, where LorgVecteur gives 9. A zero vector matches no
    ''' case and returns 0.
    ''' </summary>
    Public Function Lorg_Fleche_Debut(ByRef fx As Single, ByRef fy As Single) As Short
        Select Case fx
            Case Is < -0.001
                Select Case fy
                    Case Is < -0.001
                        Lorg_Fleche_Debut = 1
                    Case Is > 0.001
                        Lorg_Fleche_Debut = 3
                    Case Else
                        Lorg_Fleche_Debut = 2
                End Select
            Case Is > 0.001
                Select Case fy
                    Case Is < -0.001
                        Lorg_Fleche_Debut = 7
                    Case Is > 0.001
                        Lorg_Fleche_Debut = 9
                    Case Else
                        Lorg_Fleche_Debut = 8
                End Select
            Case Else
                Select Case fy
                    Case Is < -0.001
                        Lorg_Fleche_Debut = 4
                    Case Is > 0.001
                        Lorg_Fleche_Debut = 6
                End Select
        End Select
    End Function
    ''' <summary>
    ''' Same mapping as LorgVecteur but with a 0.01 tolerance, and a zero vector returns 0 instead
    ''' of 5.
    ''' </summary>
    Public Function Lorg_Fleche_Fin(ByRef fx As Single, ByRef fy As Single) As Short
        Select Case fx
            Case Is < -0.01
                Select Case fy
                    Case Is < -0.01
                        Lorg_Fleche_Fin = 9
                    Case Is > 0.01
                        Lorg_Fleche_Fin = 7
                    Case Else
                        Lorg_Fleche_Fin = 8
                End Select
            Case Is > 0.01
                Select Case fy
                    Case Is < -0.01
                        Lorg_Fleche_Fin = 3
                    Case Is > 0.01
                        Lorg_Fleche_Fin = 1
                    Case Else
                        Lorg_Fleche_Fin = 2
                End Select
            Case Else
                Select Case fy
                    Case Is < -0.01
                        Lorg_Fleche_Fin = 6
                    Case Is > 0.01
                        Lorg_Fleche_Fin = 4
                End Select
        End Select
    End Function


    Public Sub Exec_SeqTraçage(ByRef c As String, ByRef device As e_SeqDraw_device)
        Dim ed As New GrRtfDocumentEngine
        Dim trucRTF As String
        ' RTF_Landscape is a shared setting, so it is saved and restored around the sequence. RTF
        ' and PDF both first write disc & c & ".RTF" and differ only in how the document is
        ' closed.
        Dim sauve_RTF_Landscape As Boolean : sauve_RTF_Landscape = RTF_Landscape
        RTF_Landscape = (SeqDraw_Orientation = e_SeqDraw_Orientation.Landscape)
        Select Case device
            Case e_SeqDraw_device.HPGL
            Case e_SeqDraw_device.RTF, e_SeqDraw_device.PDF
                trucRTF = disc & c & ".RTF"
                RTF_OpenDoc(trucRTF, ed)
            Case e_SeqDraw_device.Printer

        End Select

        ' ed is created for every device but is opened only for RTF and PDF.
        Exec_SeqTraçageRTF(c, device, ed)
        Select Case device
            Case e_SeqDraw_device.HPGL
            Case e_SeqDraw_device.RTF
                Close_EdRTF(ed, e_periphRTF.editor)
            Case e_SeqDraw_device.PDF
                Close_EdRTF(ed, e_periphRTF.PDF)
            Case e_SeqDraw_device.Printer

        End Select
        RTF_Landscape = sauve_RTF_Landscape
    End Sub

    ''' <summary>
    ''' positionne un label en fonction du point "corner" dans l'aera englobée dans le rectangle "dimAera"
    ''' si le point corner se trouve hors de la zone, pour le moment il se trouve affecté au bord du rectangle
    ''' choisi le label le plus proche
    ''' </summary>
    ''' <param name="pCORNER">point concerné (sommet, centre de cercle etc, ) </param>
    ''' <param name="cdgAERA">point qui délimite à l'aide d'un rectangle la zone à traiter </param>
    ''' <remarks></remarks>
    Public Sub Glorg_InCornerOfAera(ByVal pCORNER As Math2d.point2D, ByVal cdgAERA As Math2d.point2D)
        Dim D As Single
        Dim H As Single

        ' Exact comparisons with zero: H=0 or D=0 is chosen only when the coordinates are exactly
        ' equal. The label is placed on the side facing away from cdgAERA.
        D = pCORNER.x - cdgAERA.x
        If D > 0 Then
            H = pCORNER.Y - cdgAERA.Y
            If H < 0 Then
                glorg(e_lorg.inf_droite)
            ElseIf H = 0 Then
                glorg(e_lorg.mil_droite)
            ElseIf H > 0 Then
                glorg(e_lorg.sup_droite)
            End If
            Exit Sub
        ElseIf D = 0 Then
            H = pCORNER.Y - cdgAERA.Y
            If H < 0 Then
                glorg(e_lorg.inf_milieu)
            ElseIf H = 0 Then
                glorg(e_lorg.mil_milieu)
            ElseIf H > 0 Then
                glorg(e_lorg.sup_milieu)
            End If
            Exit Sub
        ElseIf D < 0 Then
            H = pCORNER.Y - cdgAERA.Y
            If H < 0 Then
                glorg(e_lorg.inf_gauche)
            ElseIf H = 0 Then
                glorg(e_lorg.mil_gauche)
            ElseIf H > 0 Then
                glorg(e_lorg.sup_gauche)
            End If
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' construit un label à partir du texte fourni et positionné au point "lieu" l'extrémité p1 ou p2 de la ligne l
    ''' </summary>
    ''' <param name="w"></param>
    ''' <param name="l"></param>
    ''' <param name="lieu"></param>
    ''' <param name="lorg"></param>
    ''' <remarks></remarks>
    Public Sub Glabel_line(ByRef w As String, ByRef l As Math2d.t_line2d, ByRef lieu As Short, Optional ByRef lorg As Short = 0)
        Dim angL As Single
        Dim nwLorg As Short
        angL = angle_degré(l.fin.x - l.Deb.x, l.fin.Y - l.Deb.Y)
        ' Only lieu -1 (start point, default lorg 1) and 1 (end point, default 7) set position and
        ' direction. Any other value draws w at the current position with the current lorg and
        ' angle.
        Select Case lieu
                'left/BOTTOM AVEC ORIENTATION
            Case -1
                nwLorg = IIf(lorg > 0, lorg, 1)
                glorg(nwLorg)
                GmoveP(l.Deb)
                gldir(angL)
                'right/TOP
            Case 1
                nwLorg = IIf(lorg > 0, lorg, 7)
                glorg(nwLorg)
                GmoveP(l.fin)
                gldir(angL)
        End Select
        glabel(w)
    End Sub
    ''' <summary>
    ''' permet de traite une chaine de caractères multilignes " ab0bc0cdod" est traité comme 3 lignes ab bc cd 
    ''' recoit la chaine délimitée par des points virgules g_label traite les pointsvirgules comme des lignes de textes
    ''' multiples qu'il affiche en multilignes
    ''' </summary>
    ''' <param name="w">chaine originale à laquelle des caractères de fin de ligne doivent substitués les pts virgules  </param>
    ''' <remarks>g_bloc_textes_ traite les chaines multilignes avec retour chariot et avec interlignes</remarks>
    Public Sub gLabelSplit(ByVal w As String)
        Dim tabstr() As String ''' tableau des substrings  de longueur maxi
        Dim nblign As Short ''' nombre de lignes >0
        ''' décomposition en lignes
        tabstr = Split(w, ";") : nblign = UBound(tabstr) + 1
        '' traitement multilignes des textes (données stockées dans le commontextes de module.common)
        g_bloc_textes(nblign, tabstr, 0, False)
    End Sub

    Public Sub FNT_set(ByVal fnt As Short)
        ' Font and pen tables are 1-based, and an index outside 1..nFNT or 1..nPEN is ignored
        ' without changing the current settings.
        If fnt < 1 Or fnt > nFNT Then Exit Sub
        Xfnt(FNT_tab(fnt))
    End Sub

    Public Sub PEN_set(ByVal pen As Short, Optional ByVal failed As Boolean = False, Optional ByVal selected As Boolean = False)
        If pen < 1 Or pen > nPEN Then Exit Sub
        Xpen(PEN_tab(pen), failed, selected)
    End Sub

    Public Sub Xfnt(ByVal fnt As t_FNT)
        Dim csz As Single
        Dim rsz As Single
        Gcolor(fnt.Color)
        GDrawWidth(fnt.Width)
        csz = fnt.CSize
        ' Defaults: a non-positive CSize becomes 0.5 and RSize 0 becomes 0.6. A negative RSize is
        ' an absolute size turned into a ratio of the already scaled csz; for example, RSize -0.3
        ' with csz 0.5 gives 0.6.
        If csz <= 0 Then csz = 0.5
        If Qdessin(9) = 2 Then csz = csz * FNT_PrintRatio
        rsz = fnt.RSize
        Select Case rsz
            Case 0
                rsz = 0.6
            Case Is < 0
                rsz = -rsz / csz
        End Select
        ' The character size sent is five times csz, so csz 0.5 gives 2.5.
        Gcsize(5 * csz, rsz)
        GDrawStyle(e_drawstyle.plein)
    End Sub

    Public Sub Xpen(ByVal pen As t_PEN, Optional ByVal failed As Boolean = False, Optional ByVal selected As Boolean = False)
        ' failed replaces only the colour; width and style still come from the pen. selected
        ' doubles the width, so width 2 becomes 4.
        If failed Then
            GColRuin()
        Else
            Gcolor(pen.Color)
        End If
        If selected Then
            GDrawWidth(pen.Width * 2)
        Else
            GDrawWidth(pen.Width)
        End If
        GDrawStyle(pen.Style)
    End Sub

    Public Sub LicenseEDU_GraphicMSG()
        If LicenseType = e_LicenseType.EDUC Then
            ' The size, width, style, origin and angle set here are not restored afterwards, so
            ' later drawing inherits them.
            gmove(50, 90)
            gldir(0)
            Gcsize(10, 0.6)
            GDrawWidth(2)
            GDrawStyle(e_drawstyle.plein)
            glorg(e_lorg.mil_milieu)
            glabel("VERSION " & LicenseType_Title())
        End If
    End Sub

#End Region


End Module
