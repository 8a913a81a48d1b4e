Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility.VB6
Partial Module GRAPH


    Sub g_bloc_textes_font(ByRef n As Short, ByRef t() As String, ByRef useFlags As Boolean, ByRef flags() As Short, ByRef couleurNormal As Integer, ByRef couleurRuine As Integer)
        Dim xx As Single, yy As Single
        With MainForm.GRAPH
            ' Memo currents x,y
            xx = .BackgroundImage.Tag.CurrentX
            yy = .BackgroundImage.Tag.CurrentY
            Call COMMUN.DrawTextEx(.BackgroundImage, .Font, .ForeColor, "", True, 0)
            ' RaZ curent x
            .BackgroundImage.Tag.CurrentX = xx
            ' Set Initial Font & Color
            If Not useFlags Then .ForeColor = ColorTranslator.FromOle(couleurNormal)
            Dim i As Short
            For i = 1 To n
                If useFlags Then
                    ' Select Font & Color
                    Select Case flags(i)
                        Case 0
                            ' disable underline
                            .Font = FontChangeUnderline(.Font, False)
                            .ForeColor = ColorTranslator.FromOle(couleurNormal)
                        Case 1
                            ' enable underline
                            .Font = FontChangeUnderline(.Font, True)
                            .ForeColor = ColorTranslator.FromOle(couleurNormal)
                        Case -1
                            ' disable underline
                            .Font = FontChangeUnderline(.Font, False)
                            .ForeColor = ColorTranslator.FromOle(couleurRuine)
                    End Select
                End If
                ' Each line gets a leading space.
                Call COMMUN.DrawTextEx(.BackgroundImage, .Font, .ForeColor, " " & t(i), True, 0)
                ' RaZ curent x
                .BackgroundImage.Tag.CurrentX = xx
            Next i
        End With
    End Sub
    Sub g_bloc_textes(ByVal n As Short,
                      ByRef t() As String,
                      Optional ByVal base As Short = 1,
                      Optional ByVal useColor As Boolean = False)
        Dim iy, xdec, ydec As Single
        Dim a1 As Single
        Dim a2 As Single
        Dim i As Short
        Dim tx1 As Single
        Dim ty2 As Single
        tx1 = Qdessin(37)
        ty2 = Qdessin(38)
        a1 = Qdessin(42) * Qdessin(44)
        a2 = Qdessin(43) * Qdessin(45)
        ' Line pitch in text heights, for example interl = 5 gives 1.5.
        iy = 1.0 + interl / 10.0
        ' n = 0 means every entry from base up to the last index. In any case the loop stops at
        ' the end of the array.
        If (n = 0) Then n = UBound(t, 1) + 1 - base

        For i = base To mini(n - 1 + base, UBound(t, 1))
            If useColor Then
                ' GBlockText_color must be indexed like t.
                Call Gcolor(GBlockText_color(i))
            End If
            Call glabel((t(i)))
            ' décalage ligne
            xdec = iy * a2
            ydec = iy * a1
            tx1 = tx1 + xdec
            ty2 = ty2 + ydec
            ' glabel has moved the pen to the end of the text. Resetting it to the running line
            ' origin makes every line start under the first.
            Qdessin(37) = tx1
            Qdessin(38) = ty2
        Next i
    End Sub

    Sub Giplot(ByRef qx As Single, ByRef qy As Single, ByRef qp As Short)
        ' The offset is relative to Qdessin(39/40), which glabel sets to the end of the last text.
        Gplot(Qdessin(39) + qx, Qdessin(40) + qy, qp)
    End Sub
    ''' <summary>remplissage unicolor rectangle</summary>
    Sub GIrectangle(ByVal x As Single, ByVal y As Single, ByVal larg As Single, ByVal haut As Single)
        Grectangle(x, x + larg, y, y + haut, 0, 0)
    End Sub
    ''' <summary> Impression d'une chaine de caracteres </summary>
    ''' Pour cette sub une encoche a l'extremite de certains textes est ignoree
    ''' Paramètre supplementaire: caracteres speciaux se traduisent par une lettre
    Sub glabel(ByVal qqq As String)
        Dim qdeb As Single, qfin As Single
        Dim i As Short, j As Short
        Dim Sup_tem As Single, inf_tem As Single
        Dim qp2 As Short
        Dim xco1 As Single, yco1 As Single
        Dim xco2 As Single, yco2 As Single
        Dim xsuiv As Single, ysuiv As Single
        Dim lxxx As Single
        Dim dy_tex As Single
        Dim xx, yy As Single
        Dim xco1_orginal As Single, yco1_original As Single
        Dim qdev As Single, qo As Short
        Dim l1 As Single
        Dim qper As e_Periph_graph
        Dim tablo() As String
        Dim l As Short
        Dim l2, l3, lxx As Single
        Dim qLorg As Short
        qper = Qdessin(9)   '(num_par)
        wStrLeft(qqq, ";")
        ' A ";" in the text makes one line per field, with blanks trimmed. They are drawn as a
        ' block from index 0.
        If InStr(qqq, ";") <> 0 Then
            tablo = Split(qqq, ";")
            For l = 0 To UBound(tablo, 1)
                tablo(l) = Trim(tablo(l))
            Next l
            g_bloc_textes(0, tablo, 0)
        Else
            qLorg = Qdessin(24)
            qdev = Qdessin(41)    '(deviat)
            xco1 = Qdessin(42)    '(suis_co1x)
            yco1 = Qdessin(43)    '(suis_co1y)
            ' Past a quarter turn, the direction is reversed and the justification code mirrored
            ' (1 becomes 9, 5 stays 5), so the text is not drawn upside down.
            If Math.Abs(qdev) > PI / 2 + 0.0001 Then
                qLorg = 10 - qLorg
                xco1 = -xco1
                yco1 = -yco1
            End If
DEBUT:
            ' Each "§" followed by five digits becomes the single character Chr(n), so the string
            ' gets 5 characters shorter. The loop runs until no "§" is left, and the length is
            ' measured only after that.
            j = InStr(qqq, "§")
            If j = 0 Then GoTo GLABE1
            i = Val(Mid(qqq, j + 1, 5))
            qqq = Left(qqq, j - 1) & Chr(i) & Mid(qqq, j + 6)
            GoTo DEBUT
GLABE1:
            qo = Qdessin(26)
            ' Text is drawn with a solid line; the previous line type qo is put back at the end.
            Call Gltype(0)
            lxxx = Len(qqq)
            ' Start offset in character units: codes 1-3 start at the point, 4-6 are centred
            ' (-len/2) and 7-9 end at the point (-len).
            If qLorg > 6 Then
                qdeb = -lxxx
            ElseIf qLorg > 3 Then
                qdeb = -lxxx / 2.0#
            Else
                qdeb = 0
            End If
            If qper < 3 Or qper = e_Periph_graph.fic_dxf Then
                qfin = 0
                ' Vertical offset from qLorg mod 3: 1 gives 0, 2 gives half a height, 0 gives a
                ' full height.
                If qLorg Mod 3 = 2 Then qfin = -0.5
                If qLorg Mod 3 = 0 Then qfin = -1.0
                Gcplt(qdeb, qfin, xco1, yco1)
            End If
            ' The next position is the end of the text: length times direction times Qdessin(44).
            ' Qdessin(14) carries the y sign.
            xsuiv = Qdessin(37) + lxxx * xco1 * Qdessin(44)
            ysuiv = Qdessin(38) + Qdessin(14) * lxxx * yco1 * Qdessin(44)
            If Qdessin(14) < 0 Then
                inf_tem = Qdessin(8)
                Sup_tem = Qdessin(7)
            Else
                inf_tem = Qdessin(7)
                Sup_tem = Qdessin(8)
            End If
            ' As in Gmodif, the HPGL file's window may come with its y limits inverted.
            If qper = e_Periph_graph.fic_hpgl And Sup_tem < inf_tem Then swap(inf_tem, Sup_tem)
            Select Case qper
                Case e_Periph_graph.fic_dxf
                    PrintLine(nuGraOut, "0 " & cr & "TEXT")
                    PrintLine(nuGraOut, "8 " & cr & Uformat(Qdessin(91)))
                    PrintLine(nuGraOut, "10" & cr & Uformat(Qdessin(39) * DXF_Export_Scale))
                    PrintLine(nuGraOut, "20" & cr & Uformat(Qdessin(40) * DXF_Export_Scale))
                    PrintLine(nuGraOut, "30" & cr & Uformat(0))
                    PrintLine(nuGraOut, "1 " & cr & qqq)
                    '40	Text height 	(double-precision floating-point scalar)
                    PrintLine(nuGraOut, "40" & cr & Uformat(Qdessin(45) * DXF_Export_Csize))
                    '41	Text width 	(double-precision floating-point scalar)
                    PrintLine(nuGraOut, "41" & cr & Uformat(Qdessin(44) / Qdessin(45)))
                    '50	Rotation angle 	(double-precision floating-point scalar)
                    PrintLine(nuGraOut, "50" & cr & Uformat(Qdessin(41) * 180 / PI))
                    '62	Color number 	Integer
                    If qcolor >= 0 Then
                        PrintLine(nuGraOut, "62" & cr & qcolor)
                    End If
                Case 3 To 5, e_Periph_graph.fic_hpgl
                    qfin = 0.1
                    If (qLorg Mod 3 = 2) Then qfin = -0.25
                    If (qLorg Mod 3 = 0) Then qfin = -0.6
                    dy_tex = Qdessin(44) * 0.2
                    xco1_orginal = xco1
                    yco1_original = yco1
                    xx = Qdessin(37)
                    yy = Qdessin(38)
                    xco2 = xsuiv + dy_tex * yco1_original
                    yco2 = ysuiv - dy_tex * xco1_orginal
                    ' On HPGL the label is left out when its start point lies outside the window.
                    ' The pen still moves past it below.
                    qp2 = (xx < Qdessin(5) Or xx > Qdessin(6))
                    If yy < inf_tem Or yy > Sup_tem Then qp2 = True
                    If Not qp2 Then
                        PrintLine(nuGraOut, "CP" & Uformat(qdeb) & "," & Uformat(qfin) & ";")
                        PrintLine(nuGraOut, "NDLE" & qqq & Chr(3) & ";")
                    End If
                Case e_Periph_graph.ecran, e_Periph_graph.impr
                    xx = Qdessin(37)
                    yy = Qdessin(38)
                    Gcarac(qqq, xx, yy, xco1, yco1)
            End Select
            l1 = Gxphylog(xx)
            l2 = GyPhyLog(yy)
            l3 = Gxphylog(xco2)
            lxx = GyPhyLog(yco2)
            Qdessin(37) = xsuiv
            Qdessin(38) = ysuiv
            Qdessin(39) = Gxphylog(Qdessin(37))
            Qdessin(40) = GyPhyLog(Qdessin(38))
            Qdessin(23) = 0
            ' Keeps a running count of the characters written.
            Qdessin(46) = Qdessin(46) + lxxx
            Gltype(qo)
        End If
    End Sub
    ''' <summary>
    ''' Definition du plan courant
    ''' autre que n° option (No_Of_Option)
    ''' </summary>
    Sub Glayer(ByRef plan As Short)
        Dim pp As Short
        pp = plan
        ' A negative plan is looked up in the layer table row |plan|. The result is the DXF layer
        ' that glabel writes with group 8.
        If (plan < 0) Then pp = table(e_Pt_Tab.qplan, Math.Abs(plan)).pln
        Qdessin(91) = pp
    End Sub
    ''' <summary>Définition de la direction de traçage</summary>
    ''' <param name="degrés">Angle de l'axe en degrés/radians avec l'horizontal</param>
    Sub gldir(Optional ByVal degrés As Single = 0)
        Dim xv1, yv1, ln_vecteur_xy, cos_alpha, sin_alpha As Single
        Dim alpha As Single, qper As e_Periph_graph
        qper = Qdessin(9)
        alpha = degrés
        ' A nonzero Qdessin(19) means the angle is given in degrees.
        If Qdessin(19) Then alpha = D2R(degrés)
        Qdessin(41) = alpha
        If qper = e_Periph_graph.fic_hpgl Then
            cos_alpha = Math.Cos(alpha)
            sin_alpha = Math.Sin(alpha)
            PrintLine(nuGraOut, "DI" & Uformat(cos_alpha) & "," & Uformat(sin_alpha) & ";")
        Else
            ' The unit direction is mapped through Xltrad/Yltrad and then normalised again. The
            ' stored direction therefore follows the mapped axes, not the raw angle.
            xv1 = Xltrad(Math.Cos(alpha)) - Xltrad(0)
            yv1 = Yltrad(Math.Sin(alpha)) - Yltrad(0)
            ln_vecteur_xy = Math.Sqrt(xv1 * xv1 + yv1 * yv1)
            ' A zero-length mapped vector keeps the previous direction.
            If ln_vecteur_xy Then
                cos_alpha = xv1 / ln_vecteur_xy
                sin_alpha = (yv1 / ln_vecteur_xy) * Qdessin(14)
            Else
                cos_alpha = Qdessin(42)
                sin_alpha = Qdessin(43)
            End If
        End If
        Qdessin(42) = cos_alpha
        Qdessin(43) = sin_alpha
    End Sub
    ''' <summary>
    ''' lecture du fichier de definition des couleurs
    ''' </summary>
    Sub GLectCfgColor()
        Dim lc As String
        Dim i As Short
        Dim lt, no, nf, T, v As Short
        Dim nfich As Short
        ''   sub lit les couleurs dans un fichier cfg actuellement dans le projet mais peut etre fonction de la presence ou
        ''    de l'absence d'un numero de serie.
        lc = dprg & "cact-col.cfg"
        '   initialisation couleur soft graph
        For i = 1 To 16
            table(e_Pt_Tab.qstylos, i).col = 1
            table(e_Pt_Tab.qplan, i).col = 7
        Next
        If Dir(lc) > "" Then
            nfich = FreeFile()
            FileOpen(nfich, lc, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
            ' Input new lines
            ' Loop on line
            While Not EOF(nfich)
                ' Each record is five fields: table, index, colour, an unused value, layer.
                Input(nfich, lt)
                Input(nfich, no)
                Input(nfich, T)
                Input(nfich, v)
                Input(nfich, nf)
                ' Only tables 2..3 and indexes 1..16 are applied. Other records are read and
                ' dropped.
                If (1 < lt And lt <= 3) And (0 < no And no <= 16) Then
                    table(lt, no).col = T
                    If lt = e_Pt_Tab.qplan Then table(lt, no).pln = nf
                End If
            End While
            FileClose(nfich)
        End If
    End Sub
    ''' <summary>Découpage graphique par fenêtre: définition fenêtre</summary>
    ''' <remarks>les limites XY slectione la zone d'affichage </remarks>
    Sub Glimit()
        ' The x limit is scaled by the width/height ratio from Gmaxlim. Example: a 40 x 20 sheet
        ' gives ratio 2, so x runs to 199.98.
        Gview(0.01, 99.99 * Qdessin(20), 0.01, 99.99)
    End Sub
    ''' <summary>[flag MacVB] Tracé d'un segment</summary> 
    ''' <param name="xd">x d'origine</param>
    ''' <param name="yd">y d'origine</param> 
    ''' <param name="xf">x d'extremite</param>
    ''' <param name="Yf">y d'extremite</param>
    ''' <remarks>le trait est dessine suivant la couleur courante</remarks>
    Sub GLine(ByVal xd As Single, ByVal yd As Single, _
              ByVal xf As Single, ByVal Yf As Single)
        gmove(xd, yd)
        gdraw(xf, Yf)
    End Sub

    Sub GlineP(ByRef Deb As Math2d.point2D, ByRef fin As Math2d.point2D)
        GmoveP(Deb)
        GdrawP(fin)
    End Sub

    Sub GlineL(ByRef l2d As Math2d.t_line2d)
        GmoveP(l2d.Deb)
        GdrawP(l2d.fin)
    End Sub

    ''' <summary>
    ''' sub de tracage d'un trait entre 2 points avec decoupage si necessaire
    ''' </summary> 
    ''' <param name="x1">coordonnees du premier point du segment</param>
    ''' <param name="y1"></param>
    ''' <param name="x2">coordonnees du deuxieme point du segment</param>
    ''' <param name="y2"></param>
    ''' <remarks>le decoupage est assuree 
    ''' par la sub gmodif qui modifie les coordonnees extremes des segmnts 
    ''' de telle sorte que ces extremes soient dans le cadre si celle-ci 
    ''' coupe des limites etablies par la procedure Gview</remarks>
    Private Sub gLine0(ByRef x1 As Single, ByRef y1 As Single, _
                ByRef x2 As Single, ByRef y2 As Single)
        Dim ps As Short
        Dim f1 As Double

        Dim color_loc As Integer

        ' The two special colour codes are replaced by the colours of the ruin and over-dimension
        ' line styles.
        Select Case qcolor
            Case TCOLOR.ECOL_QUOT
                color_loc = GRAPH.TraitRuin.DrawColor
            Case TCOLOR.ECOL_SUR
                color_loc = GRAPH.TraitSurDim.DrawColor
            Case Else
                color_loc = qcolor
        End Select

        f1 = Qdessin(9)    '(num_par)

        Select Case f1
            Case e_Periph_graph.ecran
                If IsUINT(x1) And IsUINT(x2) And IsUINT(y1) And IsUINT(y2) Then
                    With MainForm.GRAPH
                        Call COMMUN.DrawLineEx(.BackgroundImage, x1, y1, x2, y2, color_loc, -1, 0)
                    End With
                End If
            Case e_Periph_graph.impr
                With COMMUN.Printer
                    ps = .DrawWidth
                    ' EpAxe_tj_1 vaut 1 si la fonction est ax,lgcqut,lgctxt,lgtraite
                    If (EpAxe_tj_1 And (.DrawStyle = 3)) Then .DrawWidth = 1
                    ' Suppress offset pour le PrintPreview
                    .Line(False, y1, pheight - x1, False, y2, pheight - x2, color_loc, False, False)
                    .DrawWidth = ps
                End With
        End Select
    End Sub


    Function PosHV_2_Lorg(PosH As CONSTANT.e_PosH, PosV As CONSTANT.e_PosV) As CONSTANT.e_lorg

        ' Horizontal positions map to the opposite side of the anchor. Text to the left of the
        ' point, for example, is justified to the right. "Dessus" maps to the inf_ codes.
        Select Case PosV
            Case CONSTANT.e_PosV.Dessus
                Select Case PosH
                    Case CONSTANT.e_PosH.left
                        Return CONSTANT.e_lorg.inf_droite
                    Case CONSTANT.e_PosH.middle
                        Return CONSTANT.e_lorg.inf_milieu
                    Case CONSTANT.e_PosH.right
                        Return CONSTANT.e_lorg.inf_gauche
                End Select
            Case CONSTANT.e_PosV.middle
                Select Case PosH
                    Case CONSTANT.e_PosH.left
                        Return CONSTANT.e_lorg.mil_droite
                    Case CONSTANT.e_PosH.middle
                        Return CONSTANT.e_lorg.mil_milieu
                    Case CONSTANT.e_PosH.right
                        Return CONSTANT.e_lorg.mil_gauche
                End Select
            Case CONSTANT.e_PosV.Dessous
                Select Case PosH
                    Case CONSTANT.e_PosH.left
                        Return CONSTANT.e_lorg.sup_droite
                    Case CONSTANT.e_PosH.middle
                        Return CONSTANT.e_lorg.sup_milieu
                    Case CONSTANT.e_PosH.right
                        Return CONSTANT.e_lorg.sup_gauche
                End Select
        End Select

        ' Fallback for combinations not matched above.
        Return CONSTANT.e_lorg.mil_milieu

    End Function

    Sub glorg(PosH As CONSTANT.e_PosH, PosV As CONSTANT.e_PosV)

        ' conversion
        glorg(PosHV_2_Lorg(PosH, PosV))

    End Sub

    Sub glorg(qx As CONSTANT.e_lorg)

        Qdessin(24) = qx

    End Sub

    ''' <summary>
    ''' sub de definiton du type de trait a venir 
    ''' (trait plein, pointille, trait mixte, etc...)
    ''' </summary>
    ''' <param name="qdes1">variable soit a 0 (trait plein),soit entre 
    ''' 1 et 6 et -6 et -1</param>
    Sub Gltype(ByRef qdes1 As Short)
        Dim f0 As String
        Dim nparam As e_Periph_graph

        nparam = Qdessin(9)    '(num_par)
        f0 = ""
        ' 0 is stored as -1, the solid line. The parameter is ByRef, so a caller's variable
        ' holding 0 also becomes -1.
        If qdes1 = 0 Then qdes1 = -1
        Select Case nparam
            Case 3, 5
                ' HPGL: "LT;" for solid or for values beyond ±6; otherwise Str() puts a leading
                ' space before positive values.
                f0 = Str(qdes1)
                If qdes1 > 6 Or qdes1 < -6 Or qdes1 = -1 Then f0 = ""
                PrintLine(nuGraOut, "LT" & f0 & ";")
            ' DXF gets no line type output, but Qdessin(26) is still updated.
            Case e_Periph_graph.fic_dxf
            Case Else
                Select Case qdes1
                    Case -1 : Qdessin(28) = 65535 '1111 XXXX XXXX
                    Case 1 : Qdessin(28) = 32768 '1000 0000 0000 0000
                    Case 2 : Qdessin(28) = 61455 '1111 0000 0000 1111
                    Case 3 : Qdessin(28) = 64575 '1111 1100 0000 0111
                    Case 4 : Qdessin(28) = 63807 '1111 1000 0000 1111
                    Case 5 : Qdessin(28) = 63903 '1111 1000 0101 1111
                    Case 6 : Qdessin(28) = 58983 '1110 0111 0110 0111
                    Case 7 : Qdessin(28) = 15420 '0011 1100 0011 1100
                    Case 8 : Qdessin(28) = 26214 '0110 0110 0110 0110
                    Case 9 : Qdessin(28) = 8738 '0010 0010 0010 0010
                    Case 10 : Qdessin(28) = 43690 '1010 1010 1010 1010
                    ' Values outside -1 and 1..10 leave here without updating Qdessin(26), so the
                    ' previous line type stays current.
                    Case 0 : Exit Sub
                    Case Else
                        Exit Sub
                End Select
        End Select
        Qdessin(26) = qdes1
    End Sub

    ''' <summary>
    ''' Definition du cadre de visee en utilisant les procedure gzone
    ''' pour les listings et tables traçantes.
    ''' Definit le cadre pour l'ecran via GView Xmin&amp;Xmax&amp;Ymin&amp;Ymax
    ''' A n'utiliser qu'une seule fois par module.
    ''' </summary>
    ''' <param name="Xmin">textes</param> 
    ''' <param name="Xmax">textes</param>
    ''' <param name="Ymin">textes</param>
    ''' <param name="Ymax">textes</param>
    ''' <remarks>A n'utiliser qu'une seule fois par module.</remarks>
    Sub Gzone(ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single)
        'La deuxieme version garde pour la lisibilite,les adaptations 
        'se font principalement au niveau de l'appel et de l'entree des parametres.
        'ldf_xxx = x originelle de la zone
        'ldf_yyy = y originelle de la zone
        'ldf_hh = largeur de la zone
        'ldf_bb = hauteur de la zone
        'mxmin  = x du coin inferieur gauche de la zone
        'mymin  = y du coin inferieur gauche de la zone
        'mxmax  = x du coin superieur droit de la zone.
        'mymin  = y du coin superieur droit de la zone.
        ''Il y a 2 modes principaux de fonctionnement,sauvegarde
        'et restitution./ [write]
        'en mode lecture,on donne une des dimensions de la zone souhaitee / [read]
    End Sub

    ''' <summary>
    ''' Definition de la zone utile,c'est a dire des limites physiques de la feuille,
    ''' ecran ou table traçante, et non de la zone de trace.
    ''' </summary>
    ''' <param name="qdes1">limite x min</param>
    ''' <param name="Qdes2">limite x max</param>
    ''' <param name="Qdes3">limite y min</param>
    ''' <param name="Qdes4">limite y max</param>
    ''' <remarks>A n'utiliser qu'une fois par module de  programme,
    ''' generalement lors de l'initialisation. Attention au procedures de sauvegarde
    ''' et restitution</remarks>
    Sub Gmaxlim(ByVal qdes1 As Single, ByVal Qdes2 As Single, _
                ByVal Qdes3 As Single, ByVal Qdes4 As Single)
        Dim mxmax, mxmin, mymin, mymax As Single
        Dim nparam As e_Periph_graph
        nparam = Qdessin(9)
        Select Case nparam ' type de periferique
            ' Screen and printer leave here with every limit unchanged.
            Case Is <= e_Periph_graph.impr
                Exit Sub
            Case 3, 5, e_Periph_graph.fic_dxf, e_Periph_graph.fic_hpgl
                mxmin = qdes1
                mxmax = Qdes2
                mymin = Qdes3
                mymax = Qdes4
        End Select
        Qdessin(1) = mxmin
        Qdessin(2) = mxmax
        Qdessin(3) = mymin
        Qdessin(4) = mymax
        ' The clip window starts equal to the physical limits.
        Qdessin(5) = Qdessin(1)
        Qdessin(6) = Qdessin(2)
        Qdessin(7) = Qdessin(3)
        Qdessin(8) = Qdessin(4)
        ''   dimensions maximales
        Qdessin(11) = Qdessin(6) - Qdessin(5) 'dimlim_x
        Qdessin(12) = Qdessin(8) - Qdessin(7) 'dimlim_y
        ''   symetrie
        Qdessin(35) = 0
        Qdessin(36) = 0
        ''   facteurs de conversion
        ''   initialisations diverses
        Qdessin(33) = Qdessin(11) / 100.0# 'lectur_x
        Qdessin(34) = Qdessin(12) / 100.0# 'lectur_y
        ''   position de la plume au repos
        Qdessin(31) = Qdessin(1)
        Qdessin(32) = Qdessin(3)
        Qdessin(37) = Qdessin(1)
        Qdessin(38) = Qdessin(3)
        Qdessin(39) = 0
        Qdessin(40) = 0
        Qdessin(20) = Qdessin(11) / Qdessin(12) 'ratio
    End Sub
    ''' <summary>
    ''' conversion mode physique ==> mode logique
    ''' </summary>
    ''' <remarks>procedure servant a etablir le cadre de visee defini par les
    ''' utilisateurs via les sub gview</remarks>
    Private Sub Gmodif(ByRef x1 As Single, ByRef x2 As Single, ByRef y1 As Single, ByRef y2 As Single, ByRef qcor As Boolean)
        ' Clips segment (x1,y1)-(x2,y2) to the window Qdessin(5..8) in place. qcor starts True,
        ' meaning "do not draw", and becomes False only when the clipped second end lies inside
        ' the window. Example with x limits 0..10: (-5,0)-(5,10) gives y1 = 10 +
        ' (0-10)/(-5-5)*(0-5) = 5, so the first end becomes (0,5).
        Dim f1 As Single, f2 As Single
        Dim sup_tem As Single, inf_tem As Single
        Dim yp As Single, xp As Single
        Dim q1 As Boolean
        Dim q2 As Boolean
        qcor = True
        q1 = False
        q2 = False
        f1 = Qdessin(5)
        f2 = Qdessin(6)
        ' A negative Qdessin(14) means y runs downward, so the lower and upper y limits trade
        ' places. The same rule is used in glabel.
        If Qdessin(14) < 0 Then
            inf_tem = Qdessin(8)
            sup_tem = Qdessin(7)
        Else
            inf_tem = Qdessin(7)
            sup_tem = Qdessin(8)
        End If
        ' Inversion pour la palette
        If Math.Abs(Qdessin(9)) = 9 Or Qdessin(9) = e_Periph_graph.fic_hpgl Then
            If sup_tem < inf_tem Then
                swap(inf_tem, sup_tem)
            End If
        End If
        ' The first end is clipped on x, then on y. The second end is then clipped against the
        ' already-moved first end, so this order must stay.
        If x1 < f1 Or x1 > f2 Then
            q1 = True
            ' A vertical segment with an end outside the x range cannot be brought inside. Leaving
            ' here keeps qcor True and also avoids dividing by zero.
            If x1 = x2 Then Exit Sub
            yp = f2
            If x1 < f1 Then yp = f1
            y1 = y2 + (y1 - y2) / (x1 - x2) * (yp - x2)
            x1 = yp
        End If
        If y1 < inf_tem Or y1 > sup_tem Then
            q1 = True
            If y1 = y2 Then Exit Sub
            xp = sup_tem
            If y1 < inf_tem Then xp = inf_tem
            x1 = x2 + (x1 - x2) / (y1 - y2) * (xp - y2)
            y1 = xp
        End If
        If x2 < f1 Or x2 > f2 Then
            q2 = True
            If x1 = x2 Then Exit Sub
            yp = f2
            If x2 < f1 Then yp = f1
            y2 = y1 + (y2 - y1) / (x2 - x1) * (yp - x1)
            x2 = yp
        End If
        If y2 < inf_tem Or y2 > sup_tem Then
            q2 = True
            If y1 = y2 Then Exit Sub
            xp = sup_tem
            If y2 < inf_tem Then xp = inf_tem
            x2 = x1 + (x2 - x1) / (y2 - y1) * (xp - y1)
            y2 = xp
        End If
        ' If both ends were moved and what remains is no more than 1 unit in each direction, the
        ' segment is dropped.
        If (q1) And (q2) And (Math.Abs(x2 - x1) <= 1 And Math.Abs(y2 - y1) <= 1) Then Exit Sub
        If x2 < f1 Or x2 > f2 Then Exit Sub
        If y2 < inf_tem Or y2 > sup_tem Then Exit Sub
        qcor = False
    End Sub
    ''' <summary>
    ''' sub de deplacement de la plume
    ''' utilisée par la procedure Gplot.
    ''' </summary>
    ''' <param name="qx">facultatif: coordonnees x de deplacement en cm</param>
    ''' <param name="qy">facultatif: coordonnees y de deplacement en cm</param>
    ''' <remarks>elle ne gere pas le montage de la pen</remarks>
    Sub gmove(Optional ByVal qx As Single = 0, Optional ByVal qy As Single = 0)
        ' -2 lifts the pen before moving, so nothing is traced.
        Gplot(qx, qy, -2)
    End Sub
    ''' <summary> Changement plume </summary>
    Sub Gpen(ByVal plume As Integer, Optional ByRef coef As Short = 1)
        Dim ncur As Short
        Dim ncol As Integer
        Dim qtr As Short
        Dim qlu As String
        Dim nop As Integer
        Dim nparam As e_Periph_graph

        ncol = plume
        nparam = Qdessin(9)
        ' A negative plume is a 1-based index into a pen table, and the table depends on the
        ' device: qplumes for screen and printer, qstylos for HPGL, qplan for DXF.
        If ncol < 0 Then
            ncur = Math.Abs(ncol)
            Select Case nparam
                Case e_Periph_graph.ecran
                    qcolor = table(e_Pt_Tab.qplumes, ncur).col
                    If GraphDrawWidthMode = 2 Then
                        MainForm.GRAPH.BackgroundImage.Tag.DrawWidth = 1
                    Else
                        MainForm.GRAPH.BackgroundImage.Tag.DrawWidth = maxi((table(e_Pt_Tab.qplumes, ncur).ep), 1) * coef
                    End If
                    Exit Sub
                Case e_Periph_graph.impr
                    If GraphDrawWidthMode = 1 Then
                        Printer.DrawWidth = GrapTrait
                    Else
                        Printer.DrawWidth = maxi((table(e_Pt_Tab.qplumes, ncur).ep), 1) * GrapTrait * coef
                    End If
                    If (EpAxe_tj_1 And (Printer.DrawStyle = 3)) Then Printer.DrawWidth = 1
                    ' With colour printing on, this returns before the comparison with the current
                    ' colour below, so qcolor is always reloaded.
                    If ImprGraphColor Then
                        qcolor = table(e_Pt_Tab.qplumes, ncur).col
                        Exit Sub
                    Else
                        qtr = e_Pt_Tab.qplumes
                    End If
                Case e_Periph_graph.fic_hpgl
                    qtr = e_Pt_Tab.qstylos
                Case e_Periph_graph.fic_dxf
                    qtr = e_Pt_Tab.qplan
            End Select
            If qtr > 0 Then
                ncol = table(qtr, ncur).col
            End If
        End If
        If ncol = qcolor Then Exit Sub
        If nparam < 3 Then
            If ncol = TCOLOR.ECOL_QUOT Or ncol = TCOLOR.ECOL_SUR Then
                nop = ncol
            Else
                nop = ncol
                ' Colour numbers above Qdessin(21) wrap around. Example with Qdessin(21)=8: 10
                ' gives (9 mod 8)+1 = 2.
                If (nop > Qdessin(21)) Then
                    nop = (ncol - 1) Mod CInt(Qdessin(21)) + 1
                End If
            End If
            Gcolor(nop)
        Else
            ' HPGL
            If ncol Then
                ncur = CShort(ncol - 1) Mod CShort(Qdessin(21)) + 1
                qlu = "SP" & Str(ncur) & ";"
            Else
                ncur = 0
                qlu = "SP;"
            End If
            If ((nparam = 3) Or (nparam = 5) Or (nparam = e_Periph_graph.fic_hpgl)) Then
                PrintLine(nuGraOut, qlu)
            End If
            qcolor = ncur
        End If
    End Sub

    ''' <summary>Décôllage de la plume </summary>
    Sub Gpenup()
        Dim nparam As e_Periph_graph
        nparam = Qdessin(9)
        If (nparam = 3) Or (nparam = 5) Or (nparam = e_Periph_graph.fic_hpgl) Then
            PrintLine(nuGraOut, "PU;")
        End If
        ' The pen is marked up for every device; "PU;" is written only for devices 3, 5 and the HPGL file.
        Qdessin(23) = 0
    End Sub
    ''' <summary>
    ''' Vérifie si la polyline est dans la Zone de dessin
    ''' </summary>
    Function GplineDansZone(ByRef Nb As Short, ByRef x() As Single, ByRef y() As Single) As Boolean
        Dim i As Short
        ' x and y are 1-based. Nb = 0 gives True.
        For i = 1 To Nb
            If Not GpointDansZone(x(i), y(i)) Then Return False
        Next i
        Return True
    End Function
    ''' <summary>
    ''' Vérifie si le point est dans la Zone de dessin
    ''' </summary>
    Function GpointDansZone(ByRef x As Single, ByRef y As Single) As Boolean
        ' limite x min
        If x < Qdessin(5) Then Return False
        ' limite x max
        If x > Qdessin(6) Then Return False
        ' limite y min
        If y < Qdessin(7) Then Return False
        ' limite y max
        If y > Qdessin(8) Then Return False
        Return True
    End Function
    ''' <summary>tracé graphique proprement dit, sub gnérale de tracage</summary> 
    ''' <param name="qx">coordonnees x de deplacement en cm</param>
    ''' <param name="qy">coordonnees y de deplacement en cm</param>
    ''' <param name="qp">
    ''' -1 ouvre le crayon seulement et ne trace pas, pour le crayon
    '''  0 trace un point de coordonnees qx,qy
    '''  1 relevé du stylo
    '''  2 trace une droite entre point courant et qx,qy
    ''' </param>
    ''' <remarks>l'impression d'un point courant ECOLFull 250, 250, 2</remarks>
    Sub Gplot(ByRef qx As Single, ByRef qy As Single, ByRef qp As Short)
        'Type quelconque de table traçante
        Dim lq As Short
        Dim qlu As String
        Dim nparam As e_Periph_graph
        nparam = Qdessin(9)    '(num_par)
        If qp <= -1 Then
            ' For qp <= -1 the pen state is set before the move: -1 gives down (|2-1| mod 2 = 1)
            ' and -2 gives up. The routine then returns without a second pen change.
            lq = Int(Math.Abs(2 + qp)) Mod 2
            If ((nparam = 3) Or (nparam = 5) Or (nparam = e_Periph_graph.fic_hpgl)) Then
                qlu = "PU;"
                If lq = 1 Then qlu = "PD;"
                PrintLine(nuGraOut, qlu)
            End If
            Qdessin(23) = lq
        End If
        Gplot0(qx, qy)
        If qp <= -1 Then Exit Sub
        ' For qp >= 0 the move comes first and the pen state follows the parity of qp: even lifts,
        ' odd lowers. Qdessin(23) keeps 1 for down and 0 for up.
        lq = Int(qp) Mod 2
        If ((nparam = 3) Or (nparam = 5) Or (nparam = e_Periph_graph.fic_hpgl)) Then
            qlu = "PU;"
            If lq = 1 Then qlu = "PD;"
            PrintLine(nuGraOut, qlu)
        End If
        Qdessin(23) = lq
    End Sub
End Module
