' Drawing back end that sends the same plotting calls to the screen, a printer, a DXF file or an
' HPGL file, according to the device code that Ginit stores in Qdessin(9). The module keeps its
' state in globals shared by every routine: the Qdessin parameter array (frame, scale, character
' size, layer, angle mode), the output file number nuGraOut, the line separator cr and the current
' colour qcolor. Ginit must run first: it closes any previous output, fills Qdessin and, for DXF
' and HPGL, opens the file and writes its header. The DXF writers then emit group-code/value
' pairs, and GHachure turns a hatch into GLine calls.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module GRAPH

    ''' <summary>
    ''' Sets the character size from a nominal size qdes1 and a width-to-height factor Qdes2, and
    ''' stores height in Qdessin(44) and width in Qdessin(45). Ghcar reads Qdessin(45) back.
    ''' </summary>
    Sub Gcsize(ByRef qdes1 As Single, Optional ByVal Qdes2 As Single = 0.6)
        Dim Qy As Single
        Dim Qx As Single
        Dim k As Single

        ' An explicit zero would give zero-height characters, so it falls back to the same 0.6
        ' default as an omitted argument.
        If Qdes2 = 0 Then
            Qdes2 = 0.6
        End If
        'k=echelle horizontale du diessin
        k = (Qdessin(6) - Qdessin(5)) / (Qdessin(2) - Qdessin(1)) * kcar
        ' Worked case: if the frame and page widths are equal and kcar is 1, then k is 1. With
        ' qdes1 = 6 and Qdessin(15) = 0.0025, Qx = 2400, and with ratio Qdessin(13) = 1, Qy = 2400
        ' * 0.6 = 1440.
        Qx = qdes1 * k / Qdessin(15)
        Qy = Qx * Qdes2 / Qdessin(13)
        ' Device codes 3 and 5 also get an HPGL "SI" size command written to the output with the
        ' reduced values. The values are then rescaled before being stored.
        Select Case Qdessin(9)
            Case 3, 5
                Qy = Qy * 0.00018
                Qx = Qx * 0.00019
                PrintLine(nuGraOut, "SI" & Qy & "," & Qx & ";")
                Qx = Qx * 290
                Qy = Qy * 620
        End Select
        ' Qy goes into index 44 and Qx into 45, so the width stored at 45 drives Ghcar.
        Qdessin(44) = Qy
        Qdessin(45) = Qx

    End Sub

    ''' <summary>
    ''' Any nonzero Qdessin(19) makes GHachure read its angle in degrees and convert it to radians.
    ''' </summary>
    Sub Gdegre()
        Qdessin(19) = 1
    End Sub

    ''' <summary>
    ''' Pen code -1 is the same value gidraw passes to Giplot, while Gimove passes -2.
    ''' </summary>
    Sub gdraw(Optional ByVal qx As Single = 0, Optional ByVal qy As Single = 0)
        Gplot(qx, qy, -1)
    End Sub
    ''' <summary>
    ''' Writes the group codes shared by DXF entities. Code 6 is the linetype, sent only when
    ''' Qdessin(26) is positive (Ginit sets it to -1). Code 8 is the layer taken from Qdessin(91).
    ''' Code 62 is the colour, skipped when qcolor is negative.
    ''' </summary>
    Sub GdxfCMN()
        If Qdessin(26) > 0 Then PrintLine(nuGraOut, "6" & cr & Uformat(Qdessin(26)))
        PrintLine(nuGraOut, "8 " & cr & Uformat(Qdessin(91)))
        If qcolor >= 0 Then PrintLine(nuGraOut, "62" & cr & qcolor)
    End Sub
    ''' <summary>
    ''' Writes the DXF TABLES section: a linetype table with three fixed patterns and a layer table
    ''' with one layer per distinct plane number. It is called once, only when a new DXF file is
    ''' created.
    ''' </summary>
    Sub GDxfentete()

        ' ecriture de toutes les couleurs 
        'puis les calques d'axe ou les couleurs sont superposées en noir 

        Dim ncal, k, i As Short
        Dim tapi(16) As Integer
        i = 0
        ' Collects the distinct .pln values of table(3, 1..16) into tapi(1..i), with k = -1
        ' marking one already seen. For example, plane values 0, 1, 0, 1, ... give tapi = {0, 1}
        ' and i = 2.
        For ncal = 1 To 16
            With table(3, ncal)
                k = 0
                For n As Short = 1 To i
                    If .pln = tapi(n) Then
                        k = -1 : Exit For
                    End If
                Next
                If k = 0 Then
                    i = i + 1
                    tapi(i) = .pln
                End If
            End With
        Next

        ' With cr = vbCrLf, each PrintLine writes a group code line followed by its value line, as
        ' DXF requires.
        PrintLine(nuGraOut, "0" & cr & "SECTION")
        PrintLine(nuGraOut, "2" & cr & "TABLES")

        PrintLine(nuGraOut, "0" & cr & "TABLE")
        PrintLine(nuGraOut, "2" & cr & "LTYPE")
        ' The count 3 matches the three LTYPE entries written below.
        PrintLine(nuGraOut, "70" & cr & 3)


        PrintLine(nuGraOut, "0" & cr & "LTYPE")
        PrintLine(nuGraOut, "2" & cr & "CONTINU")
        PrintLine(nuGraOut, "70" & cr & "0")
        PrintLine(nuGraOut, "3" & cr & "trait continu pour couleur DUPLAN")
        ' 72 = 65 is the ASCII code of 'A', the alignment flag. 73 is the number of dash elements
        ' and 40 is the total pattern length.
        PrintLine(nuGraOut, "72" & cr & 65) 'A
        PrintLine(nuGraOut, "73" & cr & 0)
        PrintLine(nuGraOut, "40" & cr & 0)
        PrintLine(nuGraOut, "0" & cr & "LTYPE")
        PrintLine(nuGraOut, "2" & cr & "2")
        PrintLine(nuGraOut, "70" & cr & "0")
        PrintLine(nuGraOut, "3" & cr & "trait pointille")
        PrintLine(nuGraOut, "72" & cr & 65)
        PrintLine(nuGraOut, "73" & cr & 2)
        ' Pattern "2" has two elements, a dash of 2 and a gap of -2, so its total length is |2| +
        ' |-2| = 4.
        PrintLine(nuGraOut, "40" & cr & 4)
        PrintLine(nuGraOut, "49" & cr & 2)
        PrintLine(nuGraOut, "49" & cr & -2)
        PrintLine(nuGraOut, "0" & cr & "LTYPE")
        PrintLine(nuGraOut, "2" & cr & "4")
        PrintLine(nuGraOut, "70" & cr & "0")
        PrintLine(nuGraOut, "3" & cr & "trait mixte pour axe")
        PrintLine(nuGraOut, "72" & cr & 65)
        PrintLine(nuGraOut, "73" & cr & 4)
        ' Pattern "4" sums 3 + 1.5 + 0 + 1.5 = 6. The 0 element is a dot.
        PrintLine(nuGraOut, "40" & cr & 6)
        PrintLine(nuGraOut, "49" & cr & 3)
        PrintLine(nuGraOut, "49" & cr & Uformat(-1.5))
        PrintLine(nuGraOut, "49" & cr & 0)
        PrintLine(nuGraOut, "49" & cr & Uformat(-1.5))
        PrintLine(nuGraOut, "0" & cr & "ENDTAB")

        PrintLine(nuGraOut, "0" & cr & "TABLE")
        PrintLine(nuGraOut, "2" & cr & "LAYER")
        ' The layer count is i, the number of distinct planes found above. Every layer is given
        ' colour 7 and the CONTINU linetype, and each layer name is the plane number.
        PrintLine(nuGraOut, "70" & cr & i)
        For ncal = 1 To i
            PrintLine(nuGraOut, "0" & cr & "LAYER")
            PrintLine(nuGraOut, "2" & cr & VB6.Format(tapi(ncal)))
            PrintLine(nuGraOut, "70" & cr & "0")
            PrintLine(nuGraOut, "62" & cr & "7")
            PrintLine(nuGraOut, "6" & cr & "CONTINU")
        Next

        PrintLine(nuGraOut, "0" & cr & "ENDTAB")


        PrintLine(nuGraOut, "0" & cr & "ENDSEC")

    End Sub

    ''' <summary>
    ''' Coordinates are multiplied by DXF_Export_Scale and z is fixed at 0 for both endpoints.
    ''' </summary>
    Sub GDxfLine(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single)
        'trace d'un vecteur DXF2000
        PrintLine(nuGraOut, "0 " & cr & "LINE")
        If Qdessin(26) > 0 Then PrintLine(nuGraOut, "6" & cr & Qdessin(26))
        PrintLine(nuGraOut, "8" & cr & Uformat(Qdessin(91)))
        If qcolor >= 0 Then PrintLine(nuGraOut, "62" & cr & qcolor)
        PrintLine(nuGraOut, "10" & cr & Uformat(x1 * DXF_Export_Scale))
        PrintLine(nuGraOut, "20" & cr & Uformat(y1 * DXF_Export_Scale))
        PrintLine(nuGraOut, "30" & cr & Uformat(0))
        PrintLine(nuGraOut, "11" & cr & Uformat(x2 * DXF_Export_Scale))
        PrintLine(nuGraOut, "21" & cr & Uformat(y2 * DXF_Export_Scale))
        PrintLine(nuGraOut, "31" & cr & Uformat(0))

    End Sub

    ''' <summary>
    ''' x and y are read from index 1 to nseg, so element 0 is ignored. With nseg = 0, only the
    ''' header and SEQEND are written.
    ''' </summary>
    Sub GDxfPline(ByRef nseg As Short, ByRef x() As Single, ByRef y() As Single, ByRef ferm As Short)
        'trace d'une polyline 3d
        PrintLine(nuGraOut, "0 " & cr & "POLYLINE")
        GdxfCMN()
        ' 66 = 1 tells readers that VERTEX entities follow. 70 = 1 marks the polyline as closed
        ' when ferm is nonzero.
        PrintLine(nuGraOut, "66" & cr & 1)
        If ferm Then  ' ligne fermee
            PrintLine(nuGraOut, "70" & cr & 1)
        End If
        Dim i As Short
        For i = 1 To nseg
            PrintLine(nuGraOut, "0 " & cr & "VERTEX")
            PrintLine(nuGraOut, "8 " & cr & Uformat(Qdessin(91)))
            PrintLine(nuGraOut, "10" & cr & Uformat(x(i) * DXF_Export_Scale))
            PrintLine(nuGraOut, "20" & cr & Uformat(y(i) * DXF_Export_Scale))
            PrintLine(nuGraOut, "30" & cr & Uformat(0))
        Next
        ' SEQEND ends the vertex list and is placed on the same layer as the vertices.
        PrintLine(nuGraOut, "0" & cr & "SEQEND")
        PrintLine(nuGraOut, "8 " & cr & Uformat(Qdessin(91)))
    End Sub


    ''' <summary>
    ''' Outlines the current frame (Qdessin 5 to 8) after converting it through Gxphylog and
    ''' GyPhyLog.
    ''' </summary>
    Sub Gframe()
        Grectangle(Gxphylog(Qdessin(5) + 1), Gxphylog(Qdessin(6)), GyPhyLog(Qdessin(7)), GyPhyLog(Qdessin(8)), 0, 0)
    End Sub

    ''' <summary>
    ''' Fills a rectangle with parallel lines of slope tan(ang), one every pas along x. Each line is
    ''' clipped by hand against the rectangle's edges and passed to GLine.
    ''' </summary>
    Sub GHachure(ByRef Qx1 As Single, ByRef Qy1 As Single, ByRef Qx2 As Single, ByRef Qy2 As Single, ByRef ang As Single, ByRef pas As Single)
        Dim Pdx As Single 'largeur du rectangle a hachurer
        Dim py As Single     'hauteur du rectangle a hachurer
        Dim alpha As Single  'angle de la hachure
        Dim f As Single      ' f(x)= sa pente
        Dim t2, t1, tdeb, tx, ty, tfin As Single 'variable pour hachure
        'indice de parcours
        Dim ix1, ix2 As Single
        Dim xmi, xma, ymi, yma As Single 'mini et maxi du rectangle


        ' The corners may be given in either order, so they are reduced to min/max bounds first.
        If Qx2 < Qx1 Then
            xmi = Qx2
            xma = Qx1
        Else
            xmi = Qx1
            xma = Qx2
        End If

        If Qy2 < Qy1 Then
            ymi = Qy2
            yma = Qy1
        Else
            ymi = Qy1
            yma = Qy2
        End If

        alpha = ang
        If Qdessin(19) Then alpha = ang * Math.PI / 180
        py = yma - ymi
        Pdx = xma - xmi
        f = System.Math.Tan(alpha) ' f(x)= sa pente
        ' t1 is the x on the bottom edge from which a line of slope f reaches the top-left corner,
        ' since t1 + py / f = xmi. t2 = t1 + Pdx does the same for the top-right corner.
        t1 = xmi - py / f
        t2 = t1 + Pdx

        'hachure 45 degre ou peu importe avec Pdx>py
        If Pdx >= py Then
            ' When ang is not positive, pas is negated below. pas is ByRef, so its sign is
            ' restored after the loops.
            If ang > 0 Then
                'hachure gauche bas vers droit haut
                tdeb = t1
                ' Lines starting between tdeb and tx end on the top edge. Those between tx and ty
                ' cross from bottom to top. Those between ty and tfin end on the right or left
                ' edge.
                tx = xmi
                ty = t2
                tfin = xma
            Else
                'hachure gauche haut vers droit bas  

                pas = -pas
                ' A negative slope puts t1 and t2 to the right of the box, so the sweep starts at
                ' t2 and runs leftward with a negative step.
                tdeb = t2
                tx = xma
                ty = t1
                tfin = xmi
            End If


            '1er triangle en depart en angle
            For ix1 = tdeb To tx Step pas
                ' Worked case: a box 0..10 by 0..4 at 45 degrees with pas = 2 gives f = 1, t1 = -4
                ' and t2 = 6. This loop draws (0,4)-(0,4), (0,2)-(2,4) and (0,0)-(4,4).
                ix2 = ymi + (tx - ix1) * f
                GLine(tx, ix2, tx + (yma - ix2) / f, yma)
            Next
            ' Each following loop resumes from the value ix1 has after the previous loop, so
            ' spacing stays even across the three zones. In the example: (2,0)-(6,4), (4,0)-(8,4),
            ' (6,0)-(10,4), then (8,0)-(10,2) and (10,0)-(10,0).
            For ix1 = ix1 To ty Step pas
                GLine(ix1, ymi, ix1 + py / f, yma)
            Next
            '2eme triangle en fin en angle
            For ix1 = ix1 To tfin Step pas
                ' Lines in the last zone run from the bottom edge and are cut at the side x =
                ' tfin.
                GLine(ix1, ymi, tfin, ymi + (tfin - ix1) * f)
            Next
            If ang <= 0 Then pas = -pas

        Else
            'hachure normale gauche bas vers droit haut
            If ang > 0 Then
                ' For a box taller than it is wide, lines from t1 to t2 join the left edge to the
                ' top. Lines up to xmi cross from the left edge to the right edge. The rest run
                ' from the bottom to the right edge.
                For ix1 = t1 To t2 Step pas
                    ix2 = ymi + (xmi - ix1) * f
                    GLine(xmi, ix2, xmi + (yma - ix2) / f, yma)
                Next
                ' Here both ends lie on vertical edges, so the right end is the left height plus
                ' Pdx * f.
                For ix1 = ix1 To xmi Step pas
                    ix2 = ymi + (xmi - ix1) * f
                    GLine(xmi, ix2, xma, ix2 + Pdx * f)
                Next
                For ix1 = ix1 To xma Step pas
                    GLine(ix1, ymi, xma, ymi + (xma - ix1) * f)
                Next
            Else
                'hachure normale gauche haut vers droit bas

                For ix1 = xmi To xma Step pas
                    GLine(ix1, ymi, xmi, ymi - (ix1 - xmi) * f)
                Next
                ' For the falling direction, after the bottom-to-left lines, this band joins the
                ' left edge to the right edge. The last loop joins the right edge to the top.
                For ix1 = ix1 To t1 Step pas
                    ix2 = ymi + (xmi - ix1) * f
                    GLine(xmi, ix2, xma, ix2 + Pdx * f)
                Next
                For ix1 = ix1 To t2 Step pas
                    ix2 = ymi - (ix1 - xma) * f
                    GLine(xma, ix2, ix1 + py / f, yma)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the character height from the width stored in Qdessin(45) by Gcsize or Ginit.
    ''' Devices 3 and 5 use a fixed factor, and other devices divide by the printer scale kcar.
    ''' </summary>
    Function Ghcar() As Single
        Dim j As e_Periph_graph
        j = Qdessin(9)
        Select Case j
            Case 3, 5
                Ghcar = 0.14519 * Qdessin(45)
            Case Else
                Ghcar = Qdessin(45) / kcar
                'trace des caracteres sans les metafiles
        End Select
    End Function


    ''' <summary>
    ''' Rescales Ghcar by Qdessin(15) relative to 165 / (graph control height in pixels + 1). On
    ''' screen, Ginit sets Qdessin(15) to 165 / (height in twips + 1), so the result is Ghcar *
    ''' (pixels + 1) / (twips + 1).
    ''' </summary>
    Function Ghcar2() As Single
        Ghcar2 = Ghcar() * Qdessin(15) / (165.0F / (MainForm.GRAPH.ClientRectangle.Height + 1.0F))

    End Function

    Sub gidraw(ByRef qx As Single, ByRef qy As Single)
        Giplot(qx, qy, -1)
    End Sub
    Sub Gimove(ByRef qx As Single, ByRef qy As Single)
        Giplot(qx, qy, -2)
    End Sub
    ''' <summary>
    ''' Returns the device code. Ginit stores it as the absolute value of the requested type, so
    ''' append-mode negative codes come back positive.
    ''' </summary>
    Function gperiph() As e_Periph_graph
        gperiph = Qdessin(9)
    End Function
    ''' <summary>
    ''' Sets up an HPGL output and returns its plotting limits, pen count, step and axis ratio
    ''' through the ByRef arguments. The order is Xmin, Xmax, Ymax, Ymin, and the caller must match
    ''' it.
    ''' </summary>
    Private Sub GinitHPGL(ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymax As Single, ByRef Ymin As Single, ByVal qtyp As e_Periph_graph, ByRef ratio As Single, ByRef axeY As Short, ByRef Ncol As Short, ByRef pas As Single, ByVal Qdirect As Short, ByRef qqq As Single)
        Dim Toto As String

        'initialisation de la traduction au format HPGL
        Toto = ""
        ' HPGL IN (initialise) is sent only for a new file. A negative qtyp appends to an existing
        ' plot, which keeps its earlier initialisation. SP 1 selects pen 1 in both cases.
        If qtyp > 0 Then PrintLine(nuGraOut, "IN;")
        PrintLine(nuGraOut, "SP 1;")

        ' Ginit passes 0 for Qdirect, so this block does not run on that path.
        If Qdirect Then
            PrintLine(nuGraOut, "OP;")
            Do
                qqq = Loc(28)
            Loop Until qqq = 0
            Do
                FileClose(nuGraOut)
                FileOpen(nuGraOut, Toto, OpenMode.Random, OpenAccess.Default, OpenShare.Default, -1)
                PrintLine(nuGraOut, "IN;")
                PrintLine(nuGraOut, "SP 1;")
                qqq = Loc(28)
            Loop Until qqq = 0
        End If

        ' The fixed plotter window and step returned here become Qdessin(1) to (4) and Qdessin(15)
        ' in Ginit.
        pas = 0.0025
        Ncol = 8
        Xmax = 11400
        Xmin = 20
        Ymax = 7300
        Ymin = 20
        ratio = 1
        axeY = 1
    End Sub

    ''' <summary>
    ''' Opens a graphics device and resets the drawing state. Type values below 3 in magnitude are
    ''' screen or printer. The DXF and HPGL file types are positive to create fic and negative to
    ''' append to it.
    ''' </summary>
    Sub Ginit(ByRef qqtyp As e_Periph_graph, Optional ByRef fic As String = "")
        Dim ik As Short
        Dim ndim As String
        Dim nupen As Short
        Dim rat As Single
        Dim pxmin As Single
        Dim pymax As Single
        Dim pymin As Single
        Dim px As Single
        Dim pas As Single
        Dim qtyp As e_Periph_graph

        'utilitaires global
        'initialisation des coordonee
        qtyp = qqtyp
        ' Stored as a magnitude, so later tests on Qdessin(9) make no difference between create
        ' and append.
        Qdessin(9) = Math.Abs(qtyp)
        kcar = 1  'facteur d'echelle sur le caractere

        ' Bit 0 of Qdessin(93) records that the colour map has been read, so GLectCfgColor runs at
        ' most once across calls.
        If (CLng(Qdessin(93)) And &H1) = 0 Then
            GLectCfgColor()   'Lecture de la carte des couleurs
            Qdessin(93) = CLng(Qdessin(93)) Or &H1
        End If
        ' Any file left by an earlier Ginit is closed before the new device is chosen.
        CloseF(nuGraOut) 'fermeture ancien fichier courant
        qcolor = 1
        Qdessin(23) = 0
        Qdessin(24) = 1 ' nombre arbitraire a augmenter pour division des arcs de cercle,ellipse
        Qdessin(19) = 1   'mode trigo math
        Qdessin(25) = 0 'seg continuitre
        Qdessin(30) = 3 'chevron=triangle inconnu a l'epoque
        Qdessin(49) = 5 'chevron=losange
        Qdessin(26) = -1 'calque texte par default
        Qdessin(41) = 0
        Qdessin(42) = 1
        Qdessin(43) = 0
        '*s choix du periph
        If Math.Abs(qtyp) < 3 Then     ' impr + ecran
            ' On screen, the page size is the graph control's client area converted to twips.
            Qdessin(14) = -1
            pxmin = 0
            pymin = 0
            If qtyp = e_Periph_graph.ecran Then
                px = VB6.PixelsToTwipsX(MainForm.GRAPH.ClientRectangle.Width)
                pymax = VB6.PixelsToTwipsY(MainForm.GRAPH.ClientRectangle.Height)
            ElseIf qtyp = e_Periph_graph.impr Then
                'selection de l'imprimante adequatz
                IniPrinter(GraphPrinterId)
                On Error GoTo er_pset
                Printer.PSet(0, 0)        'pour initialiser le flux scalex
                On Error GoTo 0            'remis it 0 des gestionnaires d erreurs pour ce sub ...
                Printer.ScaleMode = 3 '3=pixel ne pas mettre 5 pour avoir le scale identique
                ' The printer works in pixels. Its width becomes pymax and its height becomes px.
                ' kcar is the ratio of printer width to screen width, and Ghcar later divides by
                ' it.
                pymax = Printer.ScaleWidth
                px = Printer.ScaleHeight
                pheight = Printer.ScaleHeight
                kcar = Printer.ScaleWidth / VB6.PixelsToTwipsX(MainForm.GRAPH.ClientRectangle.Width)
            End If
            ' Qdessin(11) and (12) are set one unit inside the device size. The default character
            ' sizes 44 and 45 are then derived from them.
            Qperiph_H = pymax  'periph frame size
            Qperiph_B = px
            Qdessin(70) = 1    '1 grafcet !
            Qdessin(11) = px - 1   'fixation du cadre du papier P0 -P2
            Qdessin(12) = pymax - 1
            Qdessin(31) = 0
            Qdessin(1) = 0
            Qdessin(28) = 65535
            Qdessin(32) = pymax - 1
            Qdessin(35) = 0
            Qdessin(36) = 0
            Qdessin(33) = Qdessin(11) / 100
            Qdessin(34) = Qdessin(12) / 100
            Qdessin(37) = 0
            Qdessin(38) = 0
            Qdessin(39) = 0
            Qdessin(40) = 0
            Qdessin(44) = Qdessin(11) / 80
            Qdessin(45) = Qdessin(12) / 25

            ' The Qdessin(13) value set in this If is replaced just after it by the page aspect
            ' ratio times 0.65.
            If Math.Abs(qtyp) = 2 Then
                Qdessin(13) = 1
                Qdessin(21) = 1
                qcolor = 7
            Else
                Qdessin(13) = 1
                Qdessin(21) = 16
                If Qdessin(21) = 0 Then Qdessin(21) = 1   ' cas particulier
                qcolor = Qdessin(21)
            End If

            'r apport pour garder le rectangle standard img /monitor

            Qdessin(13) = (px - pxmin) / (pymax - pymin) * 0.65
            ' Example: an 800 by 600 pixel control at 15 twips per pixel gives px = 12000 and
            ' pymax = 9000. Qdessin(13) is then 12000 / 9000 * 0.65, about 0.867.
            Qdessin(20) = Qdessin(11) / Qdessin(12) * Qdessin(13)
            'cadre
            Qdessin(1) = 0
            Qdessin(2) = Qdessin(11)
            Qdessin(3) = Qdessin(12)
            Qdessin(4) = 0
            Qdessin(5) = 0
            Qdessin(6) = Qdessin(11)
            Qdessin(7) = Qdessin(12)
            Qdessin(8) = 0
            ' With the same 9000-twip height, Qdessin(15) = 165 / 9001, about 0.0183, which Ghcar2
            ' uses to rescale text.
            Qdessin(15) = 165 / (VB6.PixelsToTwipsY(MainForm.GRAPH.ClientRectangle.Height) + 1)
            ' Screen and printer return here, so Gcsize(6) below runs only for file devices. They
            ' keep the default sizes set in Qdessin(44) and (45).
            Exit Sub
        Else

            CloseF(nuGraOut)
            Select Case qtyp

                ' A DXF file is created with its table header and an open ENTITIES section, or
                ' appended to without a header. Its limits come from the dxf structure.
                Case e_Periph_graph.fic_dxf, -9

                    ' Setting cr to vbCrLf makes every group code and value that follows land on
                    ' separate lines.
                    cr = vbCrLf
                    If qtyp > 0 Then
                        nuGraOut = FreeFile()
                        FileOpen(nuGraOut, fic, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
                        ndim = dprg & DebFicDxf & ".DXF"
                        GDxfentete() 'ecriture calques et l entete dxf
                        PrintLine(nuGraOut, "0" & cr & "SECTION")
                        PrintLine(nuGraOut, "2" & cr & "ENTITIES")
                    Else
                        ' In append mode no new file number is taken, so the number nuGraOut
                        ' already holds is reused.
                        FileOpen(nuGraOut, fic, OpenMode.Append, OpenAccess.Default, OpenShare.Default, -1)
                    End If
                    Qdessin(91) = 0 ' calque de travail DXF
                    rat = 1
                    ik = 1
                    pas = 1
                    nupen = dxf.Ncol
                    px = dxf.Xmax
                    pxmin = dxf.Xmin
                    pymax = dxf.Ymax
                    pymin = dxf.Ymin

                ' An HPGL file gets a new file number in both modes. GinitHPGL writes the start
                ' commands and returns the fixed limits.
                Case e_Periph_graph.fic_hpgl, -6
                    'fichier HPGL
                    nuGraOut = FreeFile()
                    If qtyp > 0 Then
                        FileOpen(nuGraOut, fic, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
                    Else
                        FileOpen(nuGraOut, fic, OpenMode.Append, OpenAccess.Default, OpenShare.Default, -1)
                    End If
                    GinitHPGL(pxmin, px, pymax, pymin, qtyp, rat, ik, nupen, pas, 0, 0)

                Case Else
                    Exit Sub

            End Select

            ' For both file types, the step, pen count and limits are copied into Qdessin and
            ' passed to Gmaxlim before the axis ratio and flag are set.
            Qdessin(15) = pas
            Qdessin(21) = nupen
            Qdessin(1) = pxmin
            Qdessin(2) = px
            Qdessin(3) = pymin
            Qdessin(4) = pymax
            Gmaxlim(Qdessin(1), Qdessin(2), Qdessin(3), Qdessin(4))
            Qdessin(13) = rat 'rapport des axes
            Qdessin(14) = ik
        End If
        'mise en echelle initiales
        Gcsize(6)

        ' Keeps the normal path from falling into the error handler below.
        Exit Sub
' If the printer cannot draw, only the caller's qqtyp is switched to screen. The local qtyp keeps
' the printer type, and Resume Next continues the printer setup from the following statement.
er_pset: MsgBox(ErrorToString) : qqtyp = e_Periph_graph.ecran
        Resume Next
    End Sub

End Module
