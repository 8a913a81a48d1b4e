' Provides drawing primitives that send the same calls to the screen, the printer or a DXF text
' file, chosen by the device code in Qdessin(9). Qdessin is the shared state for every routine:
' window limits, pen position, character steps, angle step and degree mode all live in its slots.
' Arcs, circles and level marks are turned into point lists that go through Gpolyline, Gcourbe or
' Gplot, unless the DXF device can take a native entity. Text is drawn either with a system font
' (turbo screen mode) or as strokes read once from a font file. galpha must end each output, since
' it closes the printer document or writes the DXF trailer before closing the file.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Module GRAPH
    '
    '    Module GRAPHIQUES
    '
    '===========================================================================
    '  = REGLAGE GENERAL
    '===========================================================================
    Public GBlockText_color() As Integer
    Public ExistAffRea As Boolean
    Public TURBO_MODE As Boolean
    Public NomSeqTrac As String

    ''' <summary>
    ''' Upper bound for the debug line and point lists below, whose fill counts are debug_Nl and
    ''' debug_Np.
    ''' </summary>
    Public Const debug_max As Short = 100
    Public debug_Nl As Short
    Public debug_Lin() As Math2d.t_line2d
    Public debug_Np As Short
    Public debug_Point() As Math2d.point2D

    Public Const hstd As Short = 5 ' hauteur standard des caractéres, en mm

    ''' <summary>
    ''' Usable drawing zone in the 0..100 frame units, set by cartouche to the area left inside the
    ''' title block.
    ''' </summary>
    Public G_Gzon As Boolean
    Public G_Gzon_y0 As Integer
    Public G_Gzon_x0 As Integer
    Public G_Gzon_x1 As Integer
    Public G_Gzon_y1 As Integer
    Public G_nuGzon As Short

    Public Qperiph_H As Integer, Qperiph_B As Integer
    Public Titre_Graphiq As String
    Public interl As Single
    Public TPLtxt As t_trait
    Public TPLlin As t_trait
    Public TPLtit As t_trait
    Public TraitRuin As t_trait
    Public TraitSurDim As t_trait
    Public NoePb_Draw As t_trait
    Public DXF_Export_Scale As Single
    Public DXF_Export_Csize As Single
    Public Const MAX_P_NEWCOT As Short = 100

    Public DétailContour As t_DétailContour
    Public ImprGraphColor As Short
    Public GrapTrait As Short
    Public GraphDrawWidthMode As Short
    Public EpAxe_tj_1 As Short

    Private Const MAXTABG As Short = 16

    Public Qdessin() As Double
    Public table(,) As Ttable
    ''' <summary>
    ''' Becomes 1 once the stroke font file has been read into qcar, so Gcarac reads the file only
    ''' on its first call.
    ''' </summary>
    Private nbutil As Short
    Private qcar() As String
    Private pheight As Single       ' hauteur des caracteres en mm
    Public Const cPOINT As Short = -14
    Public Const cAPPUI As Short = -16
    Private kcar As Single

    Public NclickXY As Short
    Public clickX1 As Single
    Public clickY1 As Single
    Public clickX2 As Single
    Public clickY2 As Single

    ''' <summary>
    ''' Colour codes 999 and 998 are not real colours; Gcarac swaps them for the colours of
    ''' TraitRuin and TraitSurDim.
    ''' </summary>
    Private qcolor As Integer           'en cours :la couleur en cours ; spéciale : 999=TraitRuin, ;  998=TraitSurDim
    Public GraphBackColor As Integer
    Private nuGraOut As Short
    Private TraPARALL As Short        ' flag de tracé de polylignes // aux axes
    Public BL1_AffNzz As Short         'copie de COMMUN.param.affnZZ

    ''' <summary>
    ''' Draws the page title block on a 0..100 by 0..100 scale: outer frame, a bottom rule at y=5
    ''' and a top rule at y=95 when a top title is given. The bottom text holds the program title
    ''' and can add the study, date, time and client. It then publishes the remaining usable zone in
    ''' the G_Gzon fields.
    ''' </summary>
    Sub cartouche(ByRef TitreHaut As String, Optional ByRef TitreEtude_ds_Bas As Boolean = True, Optional ByRef LorgTitreHaut As CONSTANT.e_lorg = CONSTANT.e_lorg.sup_gauche)
        Dim ligbas, ligbasN As String
        Dim xmin, xmax, ymin, ymax As Single
        Dim Periph As e_Periph_graph
        Dim PageNo As Short
        Dim Client As String

        ' If reading Printer.Page raises an error, the handler sets PageNo to 1 and resumes at L0,
        ' so drawing goes on.
        On Error GoTo L1
        PageNo = Printer.Page
        If Periph = e_Periph_graph.ecran Then PageNo = PageNo - 1
L0:
        On Error GoTo 0

        ligbasN = ""
        If EntNFic = 1 Then ligbasN = ficref & " " & ligbasN
        ligbas = " " & COMMUN.titre_prog

        ' The study name goes in the bottom line only when the caller allows it, no linked file is
        ' set, and the graph title has no %TITRE% placeholder.
        If Etude > "" And TitreEtude_ds_Bas And (ficlia = "") And InStr(Titre_Graphiq, "%TITRE%") = 0 Then
            ligbas = ligbas & " / " & COMMUN.Etude
        End If
        If EntDATe = 1 Then
            ligbas = ligbas & " " & VB6.Format(VB.Today, "dd/mm/yyyy")
        End If
        If EntTIMe = 1 Then
            ligbas = ligbas & " " & VB6.Format(TimeOfDay, "hh:mm")
        End If
        Client = COMMUN.Hasp_NomClient
        ' A non-empty COMMUN.client overrides the name from Hasp_NomClient; a name of "." is
        ' treated like an empty one and left out.
        If COMMUN.client > "" Then Client = COMMUN.client
        If Client > "" And Client <> "." Then
            ligbas = ligbas & " / " & Client
        End If

        xmin = 0 : xmax = 100 : ymin = 0 : ymax = 100
        Gscale(xmin, xmax, ymin, ymax)
        gldir(0)
        Call GDrawStyle(e_drawstyle.plein)
        Call Gtrait(TPLlin)
        Call Gframe()
        Call GLine(0, 5, 100, 5)
        If TitreHaut <> "" Then
            Call GLine(0, 95, 100, 95)
            Select Case LorgTitreHaut
                Case e_lorg.sup_milieu : gmove(50, 100) : glorg(e_lorg.sup_milieu)
                Case e_lorg.sup_droite : gmove(100, 100) : glorg(e_lorg.sup_droite)
                Case Else : gmove(0, 100) : glorg(e_lorg.sup_gauche)
            End Select
            Call Gtrait(TPLtxt)
            glabel(TitreHaut)
        End If
        Call Gtrait(TPLtxt)
        glorg(e_lorg.inf_gauche)
        If ligbas > "" Then
            gmove(0, 0)
            glabel(ligbas)
        End If
        G_Gzon = True
        G_Gzon_x0 = 1
        G_Gzon_x1 = 99
        ' The zone starts at y=6 when bottom text was drawn, so it stays above the rule at y=5.
        ' Otherwise it starts at y=1.
        G_Gzon_y0 = CInt(VB.IIf(ligbas > "" Or ligbasN > "", 6, 1))
        ' The zone stops at y=94, under the top rule, when a top title exists or sys(20)=1.
        ' Otherwise it reaches y=99.
        G_Gzon_y1 = CInt(VB.IIf(TitreHaut > "" Or sys(20) = 1, 94, 99))
        If ligbasN <> "" Then
            glorg(e_lorg.inf_droite)
            gmove(99, 0)
            glabel(ligbasN)
        End If
        glorg(e_lorg.inf_gauche)
        Exit Sub
L1:
        PageNo = 1
        Resume L0
    End Sub

    Public Sub ZoomAvant()
        cmdZoom(-1)
    End Sub

    Public Sub ZoomArriere()
        cmdZoom(1)
    End Sub
    Public Sub ZoomInit(Optional ByRef NoRedess As Boolean = False)
        cmdZoom(0, NoRedess)
    End Sub

    ''' <summary>
    ''' Zoom=0 resets the view to the limits from ML_LimStr. Any other value scales the current
    ''' window about its centre by 1+0.3*Zoom. For example, Zoom=-1 turns a 100-unit wide window
    ''' into a 70-unit one (zoom in), and Zoom=1 turns it into a 130-unit one.
    ''' </summary>
    Public Sub cmdZoom(Optional ByRef Zoom As Short = 0, Optional ByRef NoRedess As Boolean = False)
        Dim xz, yz As Single
        Dim xc, yc As Single
        If Zoom = 0 Then
            Call ML_LimStr(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        Else
            xc = CSng((xminZoom + xmaxZoom) / 2)
            yc = CSng((yminZoom + ymaxZoom) / 2)
            xz = CSng(Math.Abs(xminZoom - xmaxZoom) * (1 + Zoom * 0.3))
            yz = CSng(Math.Abs(yminZoom - ymaxZoom) * (1 + Zoom * 0.3))
            ' The zoom step is refused when it would bring either side under DimZoomMini. The
            ' window then stays as it was and no redraw happens.
            If xz < DimZoomMini Or yz < DimZoomMini Then Exit Sub
            xminZoom = xc - xz / 2 : xmaxZoom = xc + xz / 2
            yminZoom = yc - yz / 2 : ymaxZoom = yc + yz / 2
            NoZoomAuto = True
        End If
        If Not NoRedess Then Call redess()
    End Sub
    ''' <summary>
    ''' Ends the current output. For the printer (code 2) it counts a page and ends the document.
    ''' For DXF (code 9) it writes the ENDSEC and EOF group pairs. The output channel is then closed
    ''' in both cases.
    ''' </summary>
    Public Sub galpha()
        Dim Periph As Double
        Periph = Qdessin(9)
        If Periph = 2 Then
            NbPagImp = NbPagImp + 1
            Printer.EndDoc()
        ElseIf Periph = 9 Then
            PrintLine(nuGraOut, "0" & cr & "ENDSEC")
            PrintLine(nuGraOut, "0" & cr & "EOF")
        End If
        Call CloseF(nuGraOut)
    End Sub

    ''' <summary>
    ''' Sets the angular step used for arcs and circles. A zero step would divide by zero in garc
    ''' and Gcercle, so 5 is used in its place.
    ''' </summary>
    Public Sub Gangle(ByRef ang As Single)
        Qdessin(49) = ang
        If ang = 0 Then Qdessin(49) = 5
    End Sub

    ''' <summary>
    ''' Draws an arc as a polyline from angle a00 to a11. The angles are in degrees when Qdessin(19)
    ''' is non-zero and in radians otherwise. sens=1 steps from the start angle and sens=-1 steps
    ''' back from the end angle, covering the same points.
    ''' </summary>
    Public Sub garc(ByRef xc As Single, ByRef yc As Single, ByRef r As Single, ByRef a00 As Single, ByRef a11 As Single, ByRef sens As Short)
        Dim i, nbarc As Short
        Dim a, a0, a1, arc_B As Single
        Dim X2() As Single
        Dim Y2() As Single
        If Qdessin(19) <> 0 Then
            a0 = CSng(a00 / 180 * 3.14159265358979)
            a1 = CSng(a11 / 180 * 3.14159265358979)
        Else
            a0 = a00
            a1 = a11
        End If
        ' When the end angle is below the start, 2π is added so the arc sweeps through zero. For
        ' example, 350° to 10° gives a 20° sweep, not -340°.
        If a1 < a0 Then a1 = CSng(a1 + 6.28318530717958)
        arc_B = Math.Abs(a1 - a0)
        ' The point count is the sweep divided by the step, rounded, plus one. With a π/2 sweep
        ' and a step of 0.1 this gives 16+1=17 points. A count of 1 means the arc is shorter than
        ' about half a step, and nothing is drawn.
        nbarc = CShort(arc_B / Qdessin(49)) + 1
        If nbarc = 1 Then Exit Sub
        arc_B = Math.Abs(a1 - a0) / (nbarc - 1) * sens
        ReDim X2(nbarc + 2)
        ReDim Y2(nbarc + 2)
        a = a0 : If sens = -1 Then a = a1
        For i = 1 To nbarc
            X2(i) = CSng(xc + r * Math.Cos(a))
            Y2(i) = CSng(yc + r * Math.Sin(a))
            a = a + arc_B
        Next
        Call Gpolyline(nbarc, X2, Y2, True)
    End Sub

    ''' <summary>
    ''' Draws one string at (Qxi,Qyi) rotated by the given cosine and sine. In turbo screen mode it
    ''' uses the form's font directly. Otherwise it builds each character from pen strokes read from
    ''' the font file.
    ''' </summary>
    Private Sub Gcarac(ByVal qqq As String, ByRef Qxi As Single, ByRef Qyi As Single, ByRef qcos As Single, ByRef qsin As Single)
        'qxi et qyi, en logphy
        Dim c1 As String, c2 As String
        Dim inci As Single, incj As Single
        Dim avar As Short
        Dim caral As Short, caramax As Short
        Dim Periph As e_Periph_graph
        Dim vartxt As String
        Dim x2, y2, x0, y0 As Single
        Dim xcur, ycur As Single
        Dim iutil, dser, carac, nqcar, nufic As Short
        Dim texte As String
        Dim c3 As String, gordeg As String
        Dim pph, pvh As Single

        Periph = CInt(Qdessin(9))
        If TURBO_MODE And Periph = e_Periph_graph.ecran Then
            '---------mode turbo
            Dim qcol1 As Integer
            Dim ff As Font
            ff = MainForm.GRAPH.Font
            Dim ps As Integer
            ' The font size comes from the horizontal character step Qdessin(45) divided by 25,
            ' with a minimum of 8 points.
            ps = CInt(Qdessin(45) / 25)
            If ps < 8 Then ps = 8
            With MainForm.GRAPH
                If (.BackgroundImage.Tag.DrawWidth > 1) Then
                    .Font = New Font(ff, FontStyle.Bold)
                End If
                .Font = New Font(.Font.FontFamily, ps, .Font.Style)
                .BackgroundImage.Tag.CurrentX = Qxi
                .BackgroundImage.Tag.CurrentY = Qyi - COMMUN.getTextHeight(.BackgroundImage, qqq, .Font)
                Select Case qcolor
                    Case 999 ' Traits ruine
                        qcol1 = TraitRuin.DrawColor
                    Case 998 ' Traits SurDimensionnement
                        qcol1 = TraitSurDim.DrawColor
                    Case Else
                        qcol1 = qcolor
                End Select
                Dim ang As Single
                ' The rotation angle is rebuilt from the cosine alone, so the sign of the sine
                ' decides the direction. When both cosine and sine are positive, the angle is
                ' negated for DrawTextEx.
                ang = CSng(180 / Math.PI * Math.Acos(qcos))
                If Not (Math.Abs(ang Mod 90.0) < 0.001) Then
                    If qcos < 0 And qsin < 0 Then
                    ElseIf qcos < 0 And qsin > 0 Then
                    ElseIf qcos > 0 And qsin > 0 Then
                        ang = -ang
                    End If
                End If
                COMMUN.DrawTextEx(.BackgroundImage, MainForm.GRAPH.Font, ColorTranslator.FromOle(qcol1), qqq, False, ang)
                .Font = ff
            End With
            Exit Sub
        End If

        Dim sortie, bord As Boolean

        vartxt = ""
        sortie = Qdessin(41) <> 0 ' sortie verticale (Qdessin(41)=1 ou ###')
        sortie = True
        caral = 255 '     tableau des caractères
        ' The font file starts with the first and last valid codes. Every slot in that range is
        ' preset to "M80", a plain move. The slots are then overwritten by the code/stroke pairs
        ' that follow; codes outside the range are ignored.
        If nbutil = 0 Then
            nufic = CShort(FreeFile())
            FileOpen(nufic, dprg & "POLICE.MLX", OpenMode.Input)
            Input(nufic, caramax)
            Input(nufic, nqcar)
            ReDim qcar(nqcar)
            For avar = caramax To nqcar
                qcar(avar) = "M80"
            Next
            While Not EOF(nufic)
                Input(nufic, avar)
                Input(nufic, vartxt)
                If caramax <= avar And avar <= nqcar Then
                    qcar(avar) = vartxt
                End If
            End While
            nbutil = 1
            FileClose(nufic)
        End If
        xcur = Qxi : ycur = Qyi
        Call gmove(xcur, ycur)
        ' The stroke units are scaled separately: vertical offsets by Qdessin(44)/8 and horizontal
        ' ones by Qdessin(45)/9.
        pvh = CSng(Qdessin(44) / 8)  ' pvh : pas du plot vertical / pvh=1 sur le tabmin
        pph = CSng(Qdessin(45) / 9)  ' pph : pas du plot horizontal / pph=longueur de chaque trait au tarcanpl
        ' normalement 0.75pv 0.8ph
        texte = ""
        For iutil = 1 To Len(qqq)
            c1 = Mid(qqq, iutil, 1)
            Select Case c1
                ' Accented i letters are drawn with the plain i glyph. Any code outside 1..255 is
                ' drawn as a space (32).
                Case "î", "ï"
                    c1 = "i"
            End Select
            carac = Asc(c1)
            If carac < 1 Or carac > caral Then carac = 32
            texte = qcar(carac)
            dser = 1
            While dser <= Len(texte)
                c2 = Mid(texte, dser, 1)
                ' Stroke grammar: b/y/x/h are half-unit moves. X/H/Y/B take a following digit as a
                ' positive or negative offset, so "X3" gives +3 and "H3" gives -3. D/E/F/G are
                ' unit diagonals. M and R take two digits, each optionally preceded by "-". Every
                ' code except M draws a line to the new point.
                Select Case c2
                    Case "b"
                        c2 = "M" : inci = 0 : incj = -0.5
                    Case "y"
                        c2 = "M" : inci = 0 : incj = 0.5
                    Case "x"
                        c2 = "M" : inci = 0.5 : incj = 0
                    Case "h"
                        c2 = "M" : inci = -0.5 : incj = 0
                    Case "X"
                        dser = dser + 1 : inci = Asc(Mid(texte, dser, 1)) - 48 : incj = 0
                    Case "H"
                        dser = dser + 1 : inci = 48 - Asc(Mid(texte, dser, 1)) : incj = 0
                    Case "Y"
                        dser = dser + 1 : inci = 0 : incj = Asc(Mid(texte, dser, 1)) - 48
                    Case "B"
                        dser = dser + 1 : inci = 0 : incj = 48 - Asc(Mid(texte, dser, 1))
                    Case "D"
                        inci = 1 : incj = 1
                    Case "E"
                        inci = 1 : incj = -1
                    Case "F"
                        inci = -1 : incj = 1
                    Case "G"
                        inci = -1 : incj = -1
                    Case "M", "R"
                        dser = dser + 1
                        c3 = Mid(texte, dser, 1)
                        If c3 = "-" Then
                            dser = dser + 1 : inci = 48 - Asc(Mid(texte, dser, 1))
                        Else
                            inci = Asc(c3) - 48
                        End If
                        dser = dser + 1
                        gordeg = Mid(texte, dser, 1)
                        If gordeg = "-" Then
                            dser = dser + 1 : incj = 48 - Asc(Mid(texte, dser, 1))
                        Else
                            incj = Asc(gordeg) - 48
                        End If
                End Select
                inci = inci * pvh
                incj = incj * pph

                dser = dser + 1
                x2 = xcur : y2 = ycur                    '    x en log.phy
                If sortie Then
                    ' Rotates the step by the text direction. For example, with qcos=1, qsin=0,
                    ' inci=2 and incj=3, the pen moves +2 steps in x and -3 steps in y.
                    x0 = CSng(xcur + inci * qcos - incj * qsin) : y0 = CSng(ycur - inci * qsin - incj * qcos)
                Else
                    x0 = CSng(xcur + inci) : y0 = CSng(ycur - incj)
                End If
                xcur = x0 : ycur = y0
                ' Gmodif may clip the segment to the window. It sets bord when nothing should be
                ' drawn, and the pen still advances.
                Call Gmodif(x2, x0, y2, y0, bord)
                If (c2 <> "M") And Not bord Then gLine0(x2, y2, x0, y0)
            End While
        Next
    End Sub

    ''' <summary>
    ''' Fills x() and y() from index 1 with points of an ellipse with radii RAYON and ry. It starts
    ''' at angle an and advances by 2π/nseg until it passes an+DaN, going clockwise when DaN is
    ''' negative. On return, nseg holds the number of points written.
    ''' </summary>
    Public Sub Gcercl(ByRef xc As Single, ByRef yc As Single, ByRef an As Single, ByRef DaN As Single, ByRef RAYON As Single, ByRef ry As Single, ByRef nseg As Short, ByRef x() As Single, ByRef y() As Single)
        Dim anx, aann, biseg As Single
        Dim N1 As Single
        biseg = CSng(6.28318530717958 / nseg)
        x(1) = CSng(RAYON * Math.Cos(an) + xc)
        y(1) = CSng(ry * Math.Sin(an) + yc)
        anx = an : aann = DaN + an : N1 = 2
        ' A full turn with nseg=72 takes 72 steps after the first point, so nseg comes back as 73,
        ' with the last point closing on the first. The caller's arrays need room beyond the
        ' requested segment count.
        If anx <= aann Then
            Do While anx < aann
                anx = anx + biseg
                x(N1) = CSng(RAYON * Math.Cos(anx) + xc)
                y(N1) = CSng(ry * Math.Sin(anx) + yc)
                N1 = N1 + 1
            Loop
        Else
            Do While anx > aann
                anx = anx - biseg
                x(N1) = CSng(RAYON * Math.Cos(anx) + xc)
                y(N1) = CSng(ry * Math.Sin(anx) + yc)
                N1 = N1 + 1
            Loop
        End If
        nseg = CShort(N1 - 1)
        ' The last point is stored as the current pen position, both as given (37, 38) and
        ' converted with Gxlogphy/Gylogphy (39, 40).
        Qdessin(37) = x(nseg)
        Qdessin(38) = y(nseg)
        Qdessin(39) = Gxlogphy(CSng(Qdessin(37)))
        Qdessin(40) = Gylogphy(CSng(Qdessin(38)))
    End Sub

    Public Sub Gcercle(ByVal xc As Single, ByVal yc As Single, ByVal RAYON As Single)
        Dim ang1, RyRAYON As Single
        Dim topdxf As Boolean
        Dim nc As Short
        Dim X2(), Y2() As Single
        ' A native DXF CIRCLE is written only when the device is DXF and the whole circle lies
        ' inside the window. Otherwise the circle is drawn as a polygon, which the drawing
        ' routines can clip.
        topdxf = Qdessin(9) = 9 And GcercleDansZone(xc, yc, RAYON)
        If topdxf Then
            '####################################################  e X P O R T   D X F
            PrintLine(nuGraOut, "CIRCLE")
            GdxfCMN()
            ' DXF group codes: 10/20/30 give the centre X/Y/Z, 40 the radius and 62 the colour
            ' index.
            PrintLine(nuGraOut, "10" & cr & Uformat(Xltrad(xc)))
            PrintLine(nuGraOut, "20" & cr & Uformat(Yltrad(yc)))
            PrintLine(nuGraOut, "30" & cr & Uformat(0))
            PrintLine(nuGraOut, "40" & cr & Uformat(Xltrad(RAYON)))
            PrintLine(nuGraOut, "62" & cr & qcolor)
        Else
            ' The side count is 360 divided by the angular step. For example, a step of 5 gives 72
            ' sides.
            nc = CShort(Int(360 / Qdessin(49)))    ' nombre de côtés (environ 5 degrés d'incrèment)
            ReDim X2(nc + 2), Y2(nc + 2)
            ang1 = CSng(2 * Math.PI)        ' angle au centre à balayer  /  = 360 ° (en RD)
            RyRAYON = RAYON                        ' pour un cercle ry = RAYON
            Call Gcercl(xc, yc, 0, ang1, RAYON, RyRAYON, nc, X2, Y2)
            Call Gpolyline(nc, X2, Y2, True)
            Array.Clear(X2, 0, X2.Length)
            Array.Clear(Y2, 0, Y2.Length)
        End If
    End Sub

    ''' <summary>
    ''' Returns -1 (VB True) when the circle's bounding square fits inside the window limits
    ''' Qdessin(5)..(6) in x and (8)..(7) in y, and 0 otherwise.
    ''' </summary>
    Public Function GcercleDansZone(ByRef xc As Single, ByRef yc As Single, ByRef r As Single) As Single
        GcercleDansZone = -1
        If xc - r < Qdessin(5) Then GcercleDansZone = 0
        If xc + r > Qdessin(6) Then GcercleDansZone = 0
        If yc - r < Qdessin(8) Then GcercleDansZone = 0
        If yc + r > Qdessin(7) Then GcercleDansZone = 0
    End Function

    ''' <summary>
    ''' Clears the screen (code 1) or starts a new printer page (code 2). In every case it then
    ''' lifts the pen and resets the clipping limits.
    ''' </summary>
    Public Sub Gclear()
        Select Case Qdessin(9)
            Case 1
                Call COMMUN.clearGraphics(MainForm.GRAPH)
            Case 2
                Printer.NewPage()
        End Select
        Call Gpenup() : Call Glimit()
    End Sub

    ''' <summary>
    ''' Draws a level mark at (x,y): a leader of length dX, a flag-shaped outline and the level text
    ''' yA. The sign of dX chooses the side of the mark. With dX=0 no leader is drawn and the mark
    ''' goes to the right.
    ''' </summary>
    Public Sub GCotAlt(ByRef x As Single, ByRef y As Single, ByRef dX As Single, ByRef yA As Single)
        Dim pv, p2 As Single
        Dim sens As Short
        Dim Periph As e_Periph_graph
        Dim code3, decim, ip As Short
        Dim ANNO As String
        Dim x5(4), y5(4) As Single

        Periph = CInt(Qdessin(9))
        ' Values at or near -2^31 mean that no level is set, so nothing is drawn.
        If yA = -2147484.0# Or Math.Abs(yA + 2147483648.0#) < 1000 Then Exit Sub

        Call Gltype(-1)
        Call PEN_set(COMMUN.penCOT, False, False)
        sens = Math.Sign(dX)
        pv = CSng(Ghcar() / gqdessin(33%))
        ' Devices 3 and 5 get larger vertical offsets (×11) and narrower horizontal ones (×0.7).
        If Periph = 3 Or Periph = 5 Then pv = pv * 11
        p2 = (pv / gqdessin(45%)) * gqdessin(44%)
        If Periph = 3 Or Periph = 5 Then p2 = CSng(p2 * 0.7)
        If sens Then
            Call gmove(x, y)
            Call gidraw(CSng(dX + (p2 * sens)), 0.0#)
        Else
            sens = 1
        End If
        code3 = 7
        If sens = 1 Then code3 = 1
        decim = CShort(Qdessin(30))
        If decim <= 0 Then decim = 3
        ' yA is an integer in units of 10^-decim, where decim defaults to 3. For example, yA=500
        ' gives "0.5", then "0.500", then "+0.500". yA=2000 gives "2", then "2.000", then
        ' "+2.000".
        ANNO = CStr(Math.Round(yA) / (10 ^ decim))
        RemplaceComma(ANNO)
        If StrLeft(ANNO, ".", False) Then ANNO = "0" & ANNO
        ip = InStr(ANNO, ".")
        If ip = 0 Then
            ANNO = ANNO & "." & New String("0"c, decim)
        Else
            ANNO = ANNO & New String("0"c, decim - (Len(ANNO) - ip))
        End If
        If Not StrLeft(ANNO, "-", False) Then ANNO = "+" & ANNO
        Call glorg(CType(code3, e_lorg))
        Call gldir(0.0#)
        ' The four points run from the far end of the text back along a line pv above the point.
        ' They then drop to the mark point and rise to 2·pv above it.
        x5(1) = CSng(x + dX + (Len(ANNO) + 1) * p2 * sens) : y5(1) = y + pv
        x5(2) = CSng(x + dX - ((p2 * sens) / 2)) : y5(2) = y5(1)                   ' implantation du texte en x=xi+dx  y=yi+pv
        x5(3) = x + dX : y5(3) = y
        x5(4) = x5(3) : y5(4) = y + pv + pv
        Call Gcourbe(4, x5, y5)
        Call gmove(x + dX + ((p2 / 2) * sens), y + pv)
        Call FNT_set(COMMUN.fntCOT)
        Call glabel(ANNO)
    End Sub

    ''' <summary>
    ''' Draws an open polyline through points 1..Nb. It uses one DXF polyline when every point is
    ''' inside the window, and otherwise a pen-up move followed by joined Gplot segments.
    ''' </summary>
    Public Sub Gcourbe(ByRef Nb As Short, ByRef x() As Single, ByRef y() As Single)
        Dim i As Short
        If Qdessin(9) = 9 And GplineDansZone(Nb, x, y) Then
            GDxfPline(Nb, x, y, 0)
        Else
            Call Gplot(x(1), y(1), -2)    ' pose un pt. en x(1),y(1)
            For i = 2 To Nb
                Call Gplot(x(i), y(i), -1)           ' joint le pt. i-1 au pt i.
            Next
        End If
    End Sub

    ''' <summary>
    ''' Turns the offset (x,y) into a pen-up move relative to Qdessin(37)/(38). The offset is scaled
    ''' by the character steps (44, 45), rotated by qcos/qsin, and its y part is multiplied by the
    ''' sign in Qdessin(14).
    ''' </summary>
    Private Sub Gcplt(ByRef x As Single, ByRef y As Single, ByRef qcos As Single, ByRef qsin As Single)
        Dim X2, y2, vx, vy As Single
        vx = CSng(x * qcos * Qdessin(44%) - y * qsin * Qdessin(45%))
        vy = CSng(x * qsin * Qdessin(44%) + y * qcos * Qdessin(45%))
        X2 = CSng(Qdessin(37%) + vx)
        y2 = CSng(Qdessin(38%) + vy * Qdessin(14%))
        Call Gplot(Gxphylog(X2), GyPhyLog(y2), -2)
    End Sub

End Module
