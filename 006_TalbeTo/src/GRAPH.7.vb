' Offers drawing helpers that share one current graphics state (colour, line width, line style)
' and send it to either the on-screen image or the Printer, depending on the value of Qdessin(9).
' Profile-anchor and force-arrow routines compute offsets or arrow geometry before calling gmove
' and gdraw. Contour routines scale, stretch, reset and append segments to t_contour values in
' place, or map a 2D contour onto a plane at a fixed X, Y or Z and project it back to 2D through
' G3D_Point3DtoPoint2D. The extrusion routines build two projected copies of a contour and hand
' them to Gvolume, which draws both outlines and the edges joining matching vertices.
Partial Module GRAPH

    ''' <summary>
    ''' Position du repère en fonction de la position de la page et pourrait incliner.
    ''' l'objet ci dessus est dessinée soit avec une lorgueure de 1 / 2 (bouton R = 1m)
    ''' </summary>
    ''' <param name="p">Profilé</param>
    ''' <param name="dX">Décalage X</param>
    ''' <param name="dy">Décalage Y</param>
    ''' <param name="lorg">(Facultatif) Position du repère</param>
    ''' <param name="tourn">(Facultatif) Rotation ?</param>
    Public Sub LorgProf_PouOrtho(ByRef p As METAL.Tprof, _
                                 ByRef dX As Single, ByRef dy As Single, _
                                 Optional ByVal lorg As Short = -1, _
                                 Optional ByRef tourn As Boolean = False)


        ' Sets dX and dy to the offset from the section centre to the anchor point chosen by
        ' position_repere, using half of a section dimension on each axis. Left anchors give a
        ' negative dX and "sup" anchors give a negative dy. When p.typ is Q, or matches no case,
        ' dX and dy keep the values the caller passed in.
        Dim l As Single, h As Single
        Dim position_repere As CONSTANT.e_lorg

        ' The default of -1 means no anchor was given, so the setting Qdessin(24) is used instead.
        If lorg = -1 Then
            position_repere = Qdessin(24)
        Else
            position_repere = lorg
        End If

        'Retourne une lorgueure
        Select Case p.typ

            Case METAL.e_SectionForm.Q

                'On fait rien

            Case METAL.e_SectionForm.I
                If tourn Then

                    Select Case position_repere
                        Case CONSTANT.e_lorg.inf_gauche, CONSTANT.e_lorg.sup_gauche
                            dX = -p.h / 2
                        Case CONSTANT.e_lorg.inf_droite, CONSTANT.e_lorg.sup_droite
                            dX = p.h / 2
                        Case Else
                            dX = 0
                    End Select

                    Select Case position_repere
                        Case CONSTANT.e_lorg.sup_gauche, CONSTANT.e_lorg.sup_milieu, CONSTANT.e_lorg.sup_droite
                            dy = -p.b / 2
                        Case CONSTANT.e_lorg.inf_gauche, CONSTANT.e_lorg.inf_milieu, CONSTANT.e_lorg.inf_droite
                            dy = p.b / 2
                        Case Else
                            dy = 0
                    End Select

                Else

                    ' When not rotated, the middle-left and middle-right anchors use half the web
                    ' thickness tw rather than half of b. For example, with b = 200 and tw = 10,
                    ' inf_gauche gives dX = -100 but mil_gauche gives only -5.
                    Select Case position_repere
                        Case CONSTANT.e_lorg.inf_gauche, CONSTANT.e_lorg.sup_gauche
                            dX = -p.b / 2
                        Case CONSTANT.e_lorg.mil_gauche
                            dX = -p.tw / 2
                        Case CONSTANT.e_lorg.mil_droite
                            dX = p.tw / 2
                        Case CONSTANT.e_lorg.inf_droite, CONSTANT.e_lorg.sup_droite
                            dX = p.b / 2
                        Case Else
                            dX = 0
                    End Select

                    Select Case position_repere
                        Case CONSTANT.e_lorg.sup_gauche, CONSTANT.e_lorg.sup_milieu, CONSTANT.e_lorg.sup_droite
                            dy = -p.h / 2
                        Case CONSTANT.e_lorg.inf_gauche, CONSTANT.e_lorg.inf_milieu, CONSTANT.e_lorg.inf_droite
                            dy = p.h / 2
                        Case Else
                            dy = 0
                    End Select

                End If

            ' The numeric code -9 is grouped with these forms and handled the same way as L and C,
            ' with b on X and h on Y.
            Case METAL.e_SectionForm.K, METAL.e_SectionForm.R, CType(-9, METAL.e_SectionForm), _
                 METAL.e_SectionForm.L, METAL.e_SectionForm.C

                l = p.b
                h = p.h
                ' Only K and R swap their dimensions when rotated. For K with b = 100, h = 50,
                ' tourn set and anchor sup_droite, l becomes 50 and h becomes 100, so dX = 25 and
                ' dy = -50.
                If tourn And (p.typ = METAL.e_SectionForm.K Or p.typ = METAL.e_SectionForm.R) Then Math2d.swap(l, h)

                Select Case position_repere
                    Case CONSTANT.e_lorg.inf_gauche, CONSTANT.e_lorg.mil_gauche, CONSTANT.e_lorg.sup_gauche
                        dX = -l / 2
                    Case CONSTANT.e_lorg.inf_droite, CONSTANT.e_lorg.mil_droite, CONSTANT.e_lorg.sup_droite
                        dX = +l / 2
                    Case Else
                        dX = 0
                End Select

                Select Case position_repere
                    Case CONSTANT.e_lorg.sup_gauche, CONSTANT.e_lorg.sup_milieu, CONSTANT.e_lorg.sup_droite
                        dy = -h / 2
                    Case CONSTANT.e_lorg.inf_gauche, CONSTANT.e_lorg.inf_milieu, CONSTANT.e_lorg.inf_droite
                        dy = +h / 2
                    Case Else
                        dy = 0
                End Select

            ' U always uses h on X and b on Y, whatever the value of tourn.
            Case METAL.e_SectionForm.U

                Select Case position_repere
                    Case CONSTANT.e_lorg.inf_gauche, CONSTANT.e_lorg.mil_gauche, CONSTANT.e_lorg.sup_gauche
                        dX = -p.h / 2
                    Case CONSTANT.e_lorg.inf_droite, CONSTANT.e_lorg.mil_droite, CONSTANT.e_lorg.sup_droite
                        dX = p.h / 2
                    Case Else
                        dX = 0
                End Select

                Select Case position_repere
                    Case CONSTANT.e_lorg.sup_gauche, CONSTANT.e_lorg.sup_milieu, CONSTANT.e_lorg.sup_droite
                        dy = -p.b / 2
                    Case CONSTANT.e_lorg.inf_gauche, CONSTANT.e_lorg.inf_milieu, CONSTANT.e_lorg.inf_droite
                        dy = p.b / 2
                    Case Else
                        dy = 0
                End Select

            ' O uses b for both axes, so the anchor sits on a square of side b.
            Case METAL.e_SectionForm.O

                Select Case position_repere
                    Case CONSTANT.e_lorg.inf_gauche, CONSTANT.e_lorg.mil_gauche, CONSTANT.e_lorg.sup_gauche
                        dX = -p.b / 2
                    Case CONSTANT.e_lorg.inf_droite, CONSTANT.e_lorg.mil_droite, CONSTANT.e_lorg.sup_droite
                        dX = p.b / 2
                    Case Else
                        dX = 0
                End Select

                Select Case position_repere
                    Case CONSTANT.e_lorg.sup_gauche, CONSTANT.e_lorg.sup_milieu, CONSTANT.e_lorg.sup_droite
                        dy = -p.b / 2
                    Case CONSTANT.e_lorg.inf_gauche, CONSTANT.e_lorg.inf_milieu, CONSTANT.e_lorg.inf_droite
                        dy = p.b / 2
                    Case Else
                        dy = 0
                End Select

            ' The numeric code -6 is treated like T, with b on X and h on Y.
            Case CType(-6, METAL.e_SectionForm), METAL.e_SectionForm.T

                Select Case position_repere
                    Case CONSTANT.e_lorg.inf_gauche, CONSTANT.e_lorg.mil_gauche, CONSTANT.e_lorg.sup_gauche
                        dX = -p.b / 2
                    Case CONSTANT.e_lorg.inf_droite, CONSTANT.e_lorg.mil_droite, CONSTANT.e_lorg.sup_droite
                        dX = p.b / 2
                    Case Else
                        dX = 0
                End Select

                Select Case position_repere
                    Case CONSTANT.e_lorg.sup_gauche, CONSTANT.e_lorg.sup_milieu, CONSTANT.e_lorg.sup_droite
                        dy = -p.h / 2
                    Case CONSTANT.e_lorg.inf_gauche, CONSTANT.e_lorg.inf_milieu, CONSTANT.e_lorg.inf_droite
                        dy = p.h / 2
                    Case Else
                        dy = 0
                End Select

        End Select  '(p.typ)

    End Sub

    ''' <summary>
    ''' Dessiner un effort provoquant une contrainte ponctuelle
    ''' </summary>
    ''' <param name="x">Coordonnée X du point d'arrivé de la flèche</param>
    ''' <param name="y">Coordonnée Y du point d'arrivé de la flèche</param>
    ''' <param name="fx">Composant en X de l'effort</param>
    ''' <param name="fy">Composant en Y de l'effort</param>
    ''' <param name="TailleFleche">(Facultatif) Taille de la flèche</param>
    Public Sub DessinEffortPCT2(ByVal x As Single, _
                                ByVal y As Single, _
                                ByVal fx As Single, _
                                ByVal fy As Single, _
                                Optional ByVal TailleFleche As Single = 1)

        ' Starts the arrow at (x - fx, y - fy), so that DessinEffortPCT ends it exactly at (x, y).
        ' For example, x = 5 and fx = 2 draw the shaft from 3 to 5.
        GRAPH.DessinEffortPCT(x - fx, y - fy, fx, fy, TailleFleche)

    End Sub

    ''' <summary>
    ''' Dessiner un effort provoquant une contrainte ponctuelle
    ''' </summary>
    ''' <param name="x">Coordonnée X du point d'arrivé de la flèche</param>
    ''' <param name="y">Coordonnée Y du point d'arrivé de la flèche</param>
    ''' <param name="fx">Composant en X de l'effort</param>
    ''' <param name="fy">Composant en Y de l'effort</param>
    ''' <param name="TailleFleche">(Facultatif) Taille de la flèche</param>
    Public Sub DessinEffortPCT(ByVal x As Single, _
                               ByVal y As Single, _
                               ByVal fx As Single, _
                               ByVal fy As Single, _
                               Optional ByVal TailleFleche As Single = 1)

        ' Draws a shaft from (x, y) to (x + fx, y + fy) with a two-barbed head at the far end. The
        ' head size is proportional to the force magnitude and scaled by TailleFleche.
        Dim NormeF As Single, cosx As Single, cosy As Single
        Dim l As Single, h As Single
        Dim xX As Single, yY As Single

        NormeF = Math.Sqrt(fx * fx + fy * fy)
        ' A zero force has no direction, and cosx and cosy would need a division by zero, so
        ' nothing is drawn at all.
        If NormeF = 0 Then Exit Sub

        cosx = fx / NormeF
        cosy = fy / NormeF

        'Dessin de la droite portant la fleche.
        GRAPH.gmove(x, y)
        ' x and y are moved to the arrow tip here. All the head geometry below is measured back
        ' from that tip.
        y = y + fy
        x = x + fx
        GRAPH.gdraw(x, y)

        'Dessin de la fleche
        If TailleFleche = 0 Then Exit Sub

        ' l is the distance of the barb base back along the shaft, and h is the sideways spread of
        ' each barb. With fx = 10, fy = 0 and size 1: the norm is 10, l = 2, h = 1, and the barbs
        ' end at (tip x - 2, y - 1) and (tip x - 2, y + 1).
        l = NormeF / 5 * TailleFleche
        h = NormeF / 10 * TailleFleche

        xX = x - l * cosx
        yY = y - l * cosy
        ' This relies on the gdraw above leaving the pen at the tip, so the first barb starts from
        ' there. (cosy, -cosx) is the unit direction perpendicular to the force.
        GRAPH.gdraw(xX + h * cosy, yY - h * cosx)
        ' Returns to the tip so that the second barb also starts there. The final gmove leaves the
        ' pen at the tip for the caller.
        GRAPH.gmove(x, y)

        GRAPH.gdraw(xX - h * cosy, yY + h * cosx)
        GRAPH.gmove(x, y)

    End Sub

    ''' <summary>
    ''' Changer la taille d'un contour
    ''' </summary>
    ''' <param name="c">Le contour à modifier</param>
    ''' <param name="Ech">Échelle d'agrandissement</param>
    Public Sub Contour_ChangeTaille(ByRef c As t_contour, ByVal Ech As Single)
        ' Scales every polygon vertex and every segment end about the origin by Ech, changing c in
        ' place. Arrays are read from index 1 up to the stored counts. An Ech of 0 collapses
        ' everything to the origin, because here, unlike in Contour_Etirer, zero is not replaced.
        Dim i As Short, j As Short

        For i = 1 To c.Npolygones
            With c.Polygones(i)
                For j = 1 To .Npoints
                    .x(j) = .x(j) * Ech
                    .y(j) = .y(j) * Ech
                Next j
            End With
        Next i

        For i = 1 To c.Nsegments
            With c.Lignes(i)
                .Deb.x = .Deb.x * Ech
                .Deb.y = .Deb.y * Ech
                .fin.x = .fin.x * Ech
                .fin.y = .fin.y * Ech
            End With
        Next i

    End Sub

    ''' <summary>
    '''Dessine un trait dans l'environnement graphique
    ''' </summary>
    ''' <param name="t">Trait à dessiner</param>
    Public Sub Gtrait(ByRef t As t_trait)
        ' Only applies the colour and width of t, through Gcolor and GDrawWidth, and draws nothing
        ' itself. A negative DrawWidth is handled by GDrawWidth as a multiplier.
        Gcolor(t.DrawColor)
        GDrawWidth(t.DrawWidth)
    End Sub

    ''' <summary>
    ''' Modifier le style du traçage
    ''' </summary>
    ''' <param name="style">(Facultatif) Style de traçage</param>
    Public Sub GDrawStyle(Optional ByRef style As COMMUN.e_drawstyle = e_drawstyle.plein)

        ' A value of 1 stores the style on the Tag of the main form's background image, and 2 sets
        ' it on the Printer. Any other value changes nothing.
        Select Case Qdessin(9)
            Case 1
                MainForm.GRAPH.BackgroundImage.Tag.DrawStyle = style
            Case 2
                Printer.DrawStyle = style
        End Select

    End Sub

    ''' <summary>
    ''' Modifier la couleur du trait
    ''' </summary>
    ''' <param name="c">Couleur du traçage</param>
    Public Sub Gcolor(ByRef c As Integer)

        ' Sets the shared qcolor. When drawing to the Printer, the colour is used only if
        ' ImprGraphColor is set, and otherwise it is forced to black. A Qdessin(9) other than 1 or
        ' 2 leaves qcolor unchanged.
        Select Case Qdessin(9)
            Case 1 : qcolor = c
            Case 2
                If ImprGraphColor Then
                    qcolor = c
                Else
                    qcolor = vbBlack
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Modifier l'épaisseur du trait avec une épaisseur de 1
    ''' </summary>
    Public Sub GDrawWidth1()
        ' Temporarily sets GrapTrait to 1 so that the printer branch of GDrawWidth computes 1 * 1
        ' = 1 instead of scaling by GrapTrait. The old value is restored afterwards, so later
        ' calls still use it.
        Dim j As Short
        j = GrapTrait
        GrapTrait = 1
        GDrawWidth(1)
        GrapTrait = j
    End Sub

    ''' <summary>
    ''' Modifier l'épaisseur du trait
    ''' </summary>
    ''' <param name="i">Largeur du traçage</param>
    Public Sub GDrawWidth(ByVal i As Short)
        ' A negative width means a multiple of the current width of the active target. For
        ' example, a current width of 2 with i = -3 gives 6.
        If i < 0 Then   'Choix de l'epaisseur
            Select Case Qdessin(9)
                Case 1 : i = MainForm.GRAPH.BackgroundImage.Tag.DrawWidth * -i
                Case 2 : i = Printer.DrawWidth * -i
            End Select
        End If

        'Si l'epaisseur du trait est egale oy inferioy a 0 oy mis a 0 , alors 1 est une epaisseur de trait minimale
        If i < 1 Then i = 1

        ' On screen, mode 2 forces a width of 1. On the Printer, mode 1 ignores i and uses
        ' GrapTrait alone, and any other mode multiplies: i = 3 with GrapTrait = 2 gives 6.
        Select Case Qdessin(9)
            Case 1
                'EpAxe_tj_1: Si vrai , l'epaisseur de trait = 1
                If GraphDrawWidthMode = 2 Then
                    MainForm.GRAPH.BackgroundImage.Tag.DrawWidth = 1
                Else
                    MainForm.GRAPH.BackgroundImage.Tag.DrawWidth = i
                End If

            Case 2

                t = 1
                With Printer
                    If GraphDrawWidthMode = 1 Then
                        .DrawWidth = GrapTrait
                    Else
                        .DrawWidth = i * GrapTrait
                    End If

                    ' This override runs after the width has been computed, so when EpAxe_tj_1 is
                    ' set and the Printer draw style is 3, the width is always 1.
                    If EpAxe_tj_1 And .DrawStyle = 3 Then .DrawWidth = 1
                End With
        End Select
    End Sub


    ''' <summary>
    ''' Unpacks the point for gmove; GdrawP below does the same for gdraw.
    ''' </summary>
    Public Sub GmoveP(ByRef p As Math2d.point2D)

        GRAPH.gmove(p.x, p.y)

    End Sub

    Public Sub GdrawP(ByRef p As Math2d.point2D)

        GRAPH.gdraw(p.x, p.y)

    End Sub

    ''' <summary>
    ''' Returns a new contour in which each 2D point is placed on the plane X = x, with 2D x
    ''' becoming Z and 2D y becoming Y, and then projected back to 2D. c itself is not changed. The
    ''' result copies the polygon and segment counts, so it indexes the same vertices.
    ''' </summary>
    Public Function Contour_2D_3D_axeX(ByRef c As t_contour, ByVal x As Single) As t_contour
        Dim i As Short, j As Short, p3 As point3d, p2 As Math2d.point2D

        Contour_2D_3D_axeX = New t_contour(0)

        ' X is the fixed coordinate, so it is set once here. Inside the loops only Z and Y are
        ' overwritten for each point.
        p3.X = x

        Contour_2D_3D_axeX.Npolygones = c.Npolygones
        For i = 1 To c.Npolygones

            Contour_2D_3D_axeX.Polygones(i).Npoints = c.Polygones(i).Npoints

            For j = 1 To c.Polygones(i).Npoints
                p3.Z = c.Polygones(i).x(j)
                p3.Y = c.Polygones(i).y(j)
                p2 = G3D_Point3DtoPoint2D(p3)
                Contour_2D_3D_axeX.Polygones(i).x(j) = p2.x
                Contour_2D_3D_axeX.Polygones(i).y(j) = p2.y
            Next j

        Next i

        Contour_2D_3D_axeX.Nsegments = c.Nsegments
        For i = 1 To c.Nsegments
            p3.Z = c.Lignes(i).Deb.x
            p3.Y = c.Lignes(i).Deb.y
            Contour_2D_3D_axeX.Lignes(i).Deb = G3D_Point3DtoPoint2D(p3)
            p3.Z = c.Lignes(i).fin.x
            p3.Y = c.Lignes(i).fin.y
            Contour_2D_3D_axeX.Lignes(i).fin = G3D_Point3DtoPoint2D(p3)
        Next i

    End Function

    ''' <summary>
    ''' Same scheme as Contour_2D_3D_axeX, but the plane is Y = y, 2D x maps to X and 2D y maps to
    ''' Z.
    ''' </summary>
    Public Function Contour_2D_3D_axeY(ByRef c As t_contour, ByVal y As Single) As t_contour
        Dim i As Short, j As Short, p3 As point3d, p2 As Math2d.point2D

        Contour_2D_3D_axeY = New t_contour(0)

        p3.Y = y

        Contour_2D_3D_axeY.Npolygones = c.Npolygones
        For i = 1 To c.Npolygones

            Contour_2D_3D_axeY.Polygones(i).Npoints = c.Polygones(i).Npoints

            For j = 1 To c.Polygones(i).Npoints
                p3.X = c.Polygones(i).x(j)
                p3.Z = c.Polygones(i).y(j)
                p2 = G3D_Point3DtoPoint2D(p3)
                Contour_2D_3D_axeY.Polygones(i).x(j) = p2.x
                Contour_2D_3D_axeY.Polygones(i).y(j) = p2.y
            Next j

        Next i

        Contour_2D_3D_axeY.Nsegments = c.Nsegments
        For i = 1 To c.Nsegments
            p3.X = c.Lignes(i).Deb.x
            p3.Z = c.Lignes(i).Deb.y
            Contour_2D_3D_axeY.Lignes(i).Deb = G3D_Point3DtoPoint2D(p3)
            p3.X = c.Lignes(i).fin.x
            p3.Z = c.Lignes(i).fin.y
            Contour_2D_3D_axeY.Lignes(i).fin = G3D_Point3DtoPoint2D(p3)
        Next i

    End Function

    ''' <summary>
    ''' Same scheme again with the plane Z = Z, where 2D x and y map directly to X and Y.
    ''' </summary>
    Public Function Contour_2D_3D_axeZ(ByRef c As t_contour, ByVal Z As Single) As t_contour
        Dim i As Short, j As Short, p3 As point3d, p2 As Math2d.point2D

        Contour_2D_3D_axeZ = New t_contour(0)

        p3.Z = Z

        Contour_2D_3D_axeZ.Npolygones = c.Npolygones
        For i = 1 To c.Npolygones

            Contour_2D_3D_axeZ.Polygones(i).Npoints = c.Polygones(i).Npoints

            For j = 1 To c.Polygones(i).Npoints
                p3.X = c.Polygones(i).x(j)
                p3.Y = c.Polygones(i).y(j)
                p2 = G3D_Point3DtoPoint2D(p3)
                Contour_2D_3D_axeZ.Polygones(i).x(j) = p2.x
                Contour_2D_3D_axeZ.Polygones(i).y(j) = p2.y
            Next j

        Next i

        Contour_2D_3D_axeZ.Nsegments = c.Nsegments
        For i = 1 To c.Nsegments
            p3.X = c.Lignes(i).Deb.x
            p3.Y = c.Lignes(i).Deb.y
            Contour_2D_3D_axeZ.Lignes(i).Deb = G3D_Point3DtoPoint2D(p3)
            p3.X = c.Lignes(i).fin.x
            p3.Y = c.Lignes(i).fin.y
            Contour_2D_3D_axeZ.Lignes(i).fin = G3D_Point3DtoPoint2D(p3)
        Next i

    End Function

    ''' <summary>
    ''' Draws c at two heights, Z = NivInf and Z = NivSup, then joins each polygon vertex of the
    ''' lower copy to the same vertex of the upper copy. Segments from c.Lignes appear in both
    ''' outlines but are not joined.
    ''' </summary>
    Public Sub Gcontour3D_vertical(ByRef c As t_contour, ByRef NivInf As Single, ByRef NivSup As Single, ByRef traits_base As t_trait, ByRef autres_traits As t_trait)
        Dim cinf As New t_contour(0), csup As New t_contour(0), i As Short, j As Short

        cinf.setFrom(Contour_2D_3D_axeZ(c, NivInf))

        ' A pen with a width of 0 or less is not applied, so the lower outline keeps whatever
        ' colour and width are already active.
        If traits_base.DrawWidth > 0 Then
            Gtrait(traits_base)
        End If
        GRAPH.Gcontour(cinf)

        If autres_traits.DrawWidth > 0 Then
            Gtrait(autres_traits)
        End If

        ' The upper outline and all the vertical edges are drawn with autres_traits, or with the
        ' active settings if that pen was skipped.
        csup.setFrom(Contour_2D_3D_axeZ(c, NivSup))
        GRAPH.Gcontour(csup)

        ' Since both copies were projected from the same c, they share polygon and point counts,
        ' so index (i, j) refers to the same vertex in each.
        For i = 1 To c.Npolygones
            For j = 1 To c.Polygones(i).Npoints
                gmove(cinf.Polygones(i).x(j), cinf.Polygones(i).y(j))
                gdraw(csup.Polygones(i).x(j), csup.Polygones(i).y(j))
            Next j
        Next i

    End Sub

    ''' <summary>
    ''' Extrudes c2D along X from x0 to x1 by projecting it onto both planes and passing the two
    ''' copies to Gvolume with the same pen, detail flags, cut flags and edge mode.
    ''' </summary>
    Public Sub Gcontour3D_z0z1(ByRef c2D As t_contour, ByRef x0 As Single, ByRef x1 As Single, _
                               ByRef Pen As t_trait, ByRef dc As t_DétailContour, _
                               Optional ByRef cut0 As Boolean = False, Optional ByRef cut1 As Boolean = False, _
                               Optional ByRef Aretes As Short = 2)

        Dim c0 As New t_contour(0), c1 As New t_contour(0)

        c0.setFrom(Contour_2D_3D_axeX(c2D, x0))
        c1.setFrom(Contour_2D_3D_axeX(c2D, x1))
        Gvolume(c0, c1, Pen, dc, cut0, cut1, Aretes)

    End Sub

    ''' <summary>
    ''' Draws the polygon p(1..Np) twice in 3D, first on the plane Y = y0 and then on Y = y1, with
    ''' 2D x mapped to X and 2D y mapped to Z. It then joins each vertex of the two layers. Np must
    ''' not exceed the upper bound of p.
    ''' </summary>
    Public Sub G_PolyXY2XZ(ByRef p() As Math2d.point2D, ByRef Np As Short, ByRef y0 As Single, ByRef y1 As Single, ByRef Pen As t_trait)
        ' G_PolyXY: dessine un polygone quelconque modifié.
        ' Permets de faire des hachures.
        ' Cette routine es surtout utlisée pour dessiner des BAO (erreur) en XY.
        ' Car on veux voi les acier passifs et actifs sur la 3eme dimention.
        ' Cette piece de code peu aussi s"avoer utiles pour le ancient code qui était fait sous AUTOCAD
        ' (Guardez-le !!)

        ' "Enlever la 3eme dimention differentes couches dessinées
        Dim j As Short, k As Short, y As Single
        y = y0
        ' The loop variable runs only over -1 and 1, so exactly two layers are drawn. The value of
        ' y switches from y0 to y1 at the end of the first pass.
        For j = -1 To 1 Step 2
            '  dessiner une coucher
            Gtrait(Pen)
            For k = 1 To Np
                If (k = 1) Then
                    g3d.Gmove3D(p(k).x, y, p(k).y)
                Else
                    g3d.Gdraw3D(p(k).x, y, p(k).y)
                End If
            Next k
            ' Fermeture
            GDrawWidth(1)
            ' The closing edge back to p(1) is drawn at width 1 after the pen was applied, so it
            ' can be thinner than the other edges of the layer.
            g3d.Gdraw3D(p(1).x, y, p(1).y)
            ' Couche suivante
            y = y1
        Next j
        ' Bords (seulement des segments si minces
        GDrawWidth(1)
        ' The joining edges are drawn at width 1 from y0 to y1, one for each vertex.
        For k = 1 To Np
            g3d.Gmove3D(p(k).x, y0, p(k).y)
            g3d.Gdraw3D(p(k).x, y1, p(k).y)
        Next k
    End Sub

    ''' <summary>
    ''' Same as G_PolyXY2XZ, but the two layers lie on Z = z0 and Z = z1, with 2D x and y mapped
    ''' directly to X and Y.
    ''' </summary>
    Public Sub G_PolyXY(ByRef p() As Math2d.point2D, ByRef Np As Short, ByRef z0 As Single, ByRef z1 As Single, ByRef Pen As t_trait)
        ' G_PolyXY: dessine un polygone quelconque modifié.
        ' Permets de faire des hachures.
        ' Cette routine es surtout utlisée pour dessiner des BAO (erreur) en XY.
        ' Car on veux voi les acier passifs et actifs sur la 3eme dimention.
        ' Cette piece de code peu aussi s"avoer utiles pour le ancient code qui était fait sous AUTOCAD
        ' (Guardez-le !!)

        ' "Enlever la 3eme dimention differentes couches dessinées
        Dim j As Short, k As Short, z As Single
        z = z0
        For j = -1 To 1 Step 2
            '  dessiner une coucher
            Gtrait(Pen)
            For k = 1 To Np
                If (k = 1) Then
                    g3d.Gmove3D(p(k).x, p(k).y, z)
                Else
                    g3d.Gdraw3D(p(k).x, p(k).y, z)
                End If
            Next k
            ' Fermeture
            GDrawWidth(1)
            g3d.Gdraw3D(p(1).x, p(1).y, z)
            ' Couche suivante
            z = z1
        Next j
        ' Bords (seulement des segments si minces
        GDrawWidth(1)
        For k = 1 To Np
            g3d.Gmove3D(p(k).x, p(k).y, z0)
            g3d.Gdraw3D(p(k).x, p(k).y, z1)
        Next k
    End Sub
    ''' <summary>
    ''' Extrudes c2D along Z from z0 to z1 through Contour_2D_3D_axeZ, then draws the result with
    ''' Gvolume.
    ''' </summary>
    Public Sub Gcontour3D_x0x1(ByRef c2D As t_contour, ByRef z0 As Single, ByRef z1 As Single, _
                            ByRef Pen As t_trait, ByRef dc As t_DétailContour, _
                            Optional ByRef cut0 As Boolean = False, Optional ByRef cut1 As Boolean = False, _
                            Optional ByRef Aretes As Short = 2)

        Dim c0 As New t_contour(0), c1 As New t_contour(0)

        c0.setFrom(Contour_2D_3D_axeZ(c2D, z0))
        c1.setFrom(Contour_2D_3D_axeZ(c2D, z1))
        Gvolume(c0, c1, Pen, dc, cut0, cut1, Aretes)

    End Sub

    ''' <summary>
    ''' Extrudes c2D along Y from y0 to y1 through Contour_2D_3D_axeY, then draws the result with
    ''' Gvolume.
    ''' </summary>
    Public Sub Gcontour3D_y0y1(ByRef c2D As t_contour, ByRef y0 As Single, ByRef y1 As Single, _
                               ByRef Pen As t_trait, ByRef dc As t_DétailContour, _
                               Optional ByRef cut0 As Boolean = False, Optional ByRef cut1 As Boolean = False, _
                               Optional ByRef Aretes As Short = 2)

        Dim c0 As New t_contour(0), c1 As New t_contour(0)

        c0.setFrom(Contour_2D_3D_axeY(c2D, y0))
        c1.setFrom(Contour_2D_3D_axeY(c2D, y1))
        Gvolume(c0, c1, Pen, dc, cut0, cut1, Aretes)

    End Sub

    ''' <summary>
    ''' aretes=0 no invisible lines
    ''' aretes=1 draw visible and invisible lines
    ''' aretes=2 draw only visible lines
    ''' aretes faciultatif , 2 par defaut
    ''' </summary>
    Public Sub Gvolume(ByRef c0 As t_contour, ByRef C1 As t_contour, ByRef Pen As t_trait, ByRef dc As t_DétailContour, Optional ByRef cut0 As Boolean = False, Optional ByRef cut1 As Boolean = False, Optional ByRef Aretes As Short = 2)

        ' Draws the outline of c0 and then of C1, each at width 1 when its cut flag is set. The
        ' pen is re-applied before each part because GDrawWidth(1) changes the shared width. When
        ' Pen.DrawWidth is 0 or less, the active settings are used and nothing is thinned.
        If Pen.DrawWidth > 0 Then
            Gtrait(Pen)
            If cut0 Then GDrawWidth(1)
        End If
        Gcontour(c0)

        If Pen.DrawWidth > 0 Then
            Gtrait(Pen)
            If cut1 Then GDrawWidth(1)
        End If
        Gcontour(C1)

        ' With Aretes = 0, only the two outlines are drawn and no joining edges.
        If Aretes = 0 Then Exit Sub

        Dim i As Short, j As Short

        ' C1 is indexed by the counts of c0, so both contours must have the same polygons and
        ' points. Each vertex of c0 is joined to the matching vertex of C1.
        For i = 1 To c0.Npolygones
            With c0.Polygones(i)
                For j = 1 To .Npoints
                    If Pen.DrawWidth > 0 Then
                        Gtrait(Pen)
                        ' With Aretes = 1, every joining edge is thin. Otherwise an edge is thin
                        ' only where the detail flag dc.p(i, j) is set.
                        If (dc.p(i, j) Or Aretes = 1) Then GDrawWidth(1)
                    End If
                    With c0.Polygones(i)
                        gmove(.x(j), .y(j))
                    End With
                    With C1.Polygones(i)
                        gdraw(.x(j), .y(j))
                    End With
                Next j
            End With
        Next i

        ' Each segment contributes two joining edges, one from its start and one from its end, and
        ' thinness is chosen by dc.l(i) in the same way.
        For i = 1 To c0.Nsegments
            If Pen.DrawWidth > 0 Then
                Gtrait(Pen)
                If (dc.l(i) Or Aretes = 1) Then GDrawWidth(1)
            End If
            gmove(c0.Lignes(i).Deb.x, c0.Lignes(i).Deb.y)
            gdraw(C1.Lignes(i).Deb.x, C1.Lignes(i).Deb.y)

            gmove(c0.Lignes(i).fin.x, c0.Lignes(i).fin.y)
            gdraw(C1.Lignes(i).fin.x, C1.Lignes(i).fin.y)
        Next i

    End Sub

    ''' <summary>
    ''' Scales X and Y by separate factors in place. A factor of 0 is replaced by 1, so it leaves
    ''' that axis unchanged. For example, with coefficients 2 and 0, a point (10, 5) becomes (20,
    ''' 5).
    ''' </summary>
    Public Sub Contour_Etirer(ByRef c As t_contour, _
                              Optional ByVal coef_etirement_X As Single = 1, _
                              Optional ByVal coef_etirement_Y As Single = 1)

        Dim i As Short, j As Short

        If coef_etirement_X = 0 Then coef_etirement_X = 1
        If coef_etirement_Y = 0 Then coef_etirement_Y = 1

        For i = 1 To c.Npolygones
            With c.Polygones(i)
                For j = 1 To .Npoints
                    .x(j) = .x(j) * coef_etirement_X
                    .y(j) = .y(j) * coef_etirement_Y
                Next j
            End With
        Next i

        For i = 1 To c.Nsegments
            With c.Lignes(i)
                .Deb.x = .Deb.x * coef_etirement_X
                .Deb.y = .Deb.y * coef_etirement_Y
                .fin.x = .fin.x * coef_etirement_X
                .fin.y = .fin.y * coef_etirement_Y
            End With
        Next i

    End Sub

    ''' <summary>
    ''' Only the counts are cleared. The arrays keep their old contents, but every loop here is
    ''' bounded by Npolygones and Nsegments, so that data is ignored.
    ''' </summary>
    Public Sub Contour_Reset(ByRef c As t_contour)

        c.Npolygones = 0
        c.Nsegments = 0

    End Sub

    ''' <summary>
    ''' Appends two segments from x0 to x1, one at y - r and one at y + r. For example, y = 50 and r
    ''' = 8 give lines at 42 and 58.
    ''' </summary>
    Public Sub Contour_AjBou(ByRef c As t_contour, ByRef x0 As Single, ByRef x1 As Single, ByRef y As Single, ByRef r As Single)

        'Ajouter un boulon. Multi Bou. segment.

        Dim i As Short

        For i = -1 To 1 Step 2
            ' Each segment is added only while there is room below the upper bound of Lignes. If
            ' just one slot is free, only the line at y - r is added, and a full contour is left
            ' unchanged.
            If c.Nsegments < UBound(c.Lignes) Then
                c.Nsegments = c.Nsegments + 1

                With c.Lignes(c.Nsegments)
                    .Deb.x = x0
                    .Deb.y = y + r * i
                    .fin.x = x1
                    .fin.y = .Deb.y
                End With
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Appends one segment along y that extends r past both x0 and x1, and only if there is room in
    ''' Lignes.
    ''' </summary>
    Public Sub Contour_AjAxeBou(ByRef c As t_contour, ByRef x0 As Single, ByRef x1 As Single, ByRef y As Single, ByRef r As Single)
        Dim i As Short

        'Ajouter un axe de boulon au contour
        If c.Nsegments < UBound(c.Lignes) Then
            c.Nsegments = c.Nsegments + 1

            ' The sign gives the direction from x0 to x1, so the extension always points outward.
            ' For example, x0 = 0, x1 = 100 and r = 5 give -5 to 105, and x0 = 100, x1 = 0 give
            ' 105 to -5. When x0 equals x1, the sign is 0 and the segment has zero length.
            i = Math.Sign(x1 - x0)
            With c.Lignes(c.Nsegments)
                .Deb.x = x0 - r * i
                .Deb.y = y
                .fin.x = x1 + r * i
                .fin.y = .Deb.y
            End With
        End If

    End Sub

End Module
