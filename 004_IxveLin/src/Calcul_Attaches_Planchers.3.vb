' Draws the side and top views of a secondary member bolted to a primary member through angle
' cleats, adds dimension chains, grows the overall drawing bounds, and fills option controls on a
' form. DessinSoliveCote and DessinSoliveDessus read one t_At3_don record and draw into the
' current graphic context, so pen, font and line style are set as global state before each group
' of primitives. DessinSoliveCote passes its bolt positions to AffAtt_Cot_h and AffAtt_Cot_v,
' which label the gaps between consecutive points. DessinSoliveDessus draws each bolt through the
' primary member with bou_prim. Most drawing routines end by restoring the solid line style, which
' later drawing relies on.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.Math
Partial Module Calcul_Attaches_Planchers
	
	
	
    ''' <summary>
    ''' Draws a vertical dimension chain on the line at abscissa X. Y is read from index 1 to n, so
    ''' index 0 is ignored. With n = 0 nothing is drawn, and with n = 1 only a tick appears, with no
    ''' label. Each gap is labelled with |Y(i) - Y(i-1)| multiplied by 1000 and rounded to one
    ''' decimal. For example, Y(1) = 0.2 and Y(2) = 0.32 give the label 120 at ordinate 0.26.
    ''' </summary>
    Public Sub AffAtt_Cot_v(ByRef n As Short, ByRef X As Single, ByRef Y() As Single)
        ' ******************************************************************
        ' Cotation des entraxes des attaches verticales
        ' n est le nombre de points à afficher
        ' X est l'abscisse du trait de rappel qui à la côte
        ' Y table des ordonnées des dimensions à afficher
        ' ******************************************************************
        Dim i As Short
        Dim val_cvdr As Single
        Dim grCaction As Single
		
        Gcsize(5 * CotAtt_Taille, 0.6)
        ' The tick length is scaled by the current character height relative to the dimension font
        ' size, so ticks grow and shrink with the text set just above.
        grCaction = Ghcar / 1000 * Cot_Taille_Fleche / FNT_tab(fntCOT).CSize / 10
        PEN_set(penCOT, False, False)
        For i = 1 To n
            gmove(X - grCaction / 2, Y(i))
            Gidraw(grCaction, 0)
        Next 
        ' The guide line spans Y(1) to Y(n), so it covers the whole chain only when Y runs
        ' monotonically.
        If n > 0 Then GLine(X, Y(1), X, Y(n))
        FNT_set(fntCOT)
        For i = 2 To n
            val_cvdr = Abs(Y(i) - Y(i - 1)) * 1000
            val_cvdr = Round(val_cvdr, 1)
            gmove(X, (Y(i) + Y(i - 1)) / 2)
            glabel(VB6.Format(val_cvdr))
        Next 
    End Sub
	
    ''' <summary>
    ''' Horizontal counterpart of AffAtt_Cot_v: ticks are vertical and centred on ordinate Y, and
    ''' X(1..n) gives the points. The label value goes into an Integer, so the product by 1000 is
    ''' rounded to a whole number when it is converted. The vertical chain keeps one decimal.
    ''' </summary>
    Public Sub AffAtt_Cot_h(ByRef n As Short, ByRef X() As Single, ByRef Y As Single)
        ' ******************************************************************
        ' Cotation des entraxes des attaches horizontales
        ' n est le nombre de points à afficher
        ' X table des abscisses des dimensions à afficher
        ' Y ordonnée du trait de rappel qui à la côte
        ' ******************************************************************
        Dim i As Short
        Dim val_cvdr As Integer
        Dim grCaction As Single
		
        Gcsize(5 * CotAtt_Taille, 0.6)
        grCaction = Ghcar / 1000 * Cot_Taille_Fleche / FNT_tab(fntCOT).CSize / 10
        PEN_set(penCOT, False, False)
        For i = 1 To n
            gmove(X(i), Y - grCaction / 2)
            Gidraw(0, grCaction)
        Next 
        If n > 0 Then GLine(X(1), Y, X(n), Y)
        FNT_set(fntCOT)
        For i = 2 To n
            val_cvdr = Abs(X(i) - X(i - 1)) * 1000
            gmove((X(i) + X(i - 1)) / 2, Y)
            glabel(VB6.Format(val_cvdr))
        Next 
    End Sub
	
    ''' <summary>
    ''' Draws the side view of the connection at (xv, yv). The primary member is drawn only when it
    ''' is a POU type. Then come the secondary section, its axis, the cleat legs and the bolts. For
    ''' an angle cleat, dimension chains are added when the Sol_Attache display option asks for
    ''' them.
    ''' </summary>
    Public Sub DessinSoliveCote(ByRef att As t_At3_don, ByRef sens As Short, ByRef xv As Single, ByRef yv As Single, ByRef ang_radian As Single, ByVal affAxe As Boolean, ByRef res As t_Att3_res)
        Dim x_cot As Single
        Dim c As Single
        Dim b As e_pos_elt_connec
        Dim s As Tprof
        Dim Pprim As Tprof
        Dim i As Short
        Dim j As Short
        Dim nbPt As Short
		
        Dim bc As t_bou_att
        Dim pt As Math2d.point2D()
        Dim dy_sol As Single
        Dim b_pou As Single
        ReDim pt(100)
        Dim XP(10) As Single
        Dim yP(10) As Single
        Dim X2 As Single
        Dim X1 As Single
        Dim X3 As Single
        Dim y_bou As Single
        Dim y_bou_h As Single
        Dim y_bou_b As Single
		
        Dim Zref As Single
        Dim Zsup As Single
        Dim Zinf As Single
        Dim ydeb As Single
		
        Pprim = att.S_sec.pro
        bc = att.P_BOU
        s = att.C_Sec.pro
        b = att.c_pos
		
        ' Zsup and Zinf are the top and bottom of the cleat: C_dz_sup below the secondary's
        ' reference level, then C_lng lower. Both the cleat rectangles and the vertical dimensions
        ' use them.
        Zref = yv + att.dz
        Zsup = Zref - att.C_dz_sup
        Zinf = Zsup - att.C_lng
        If att.P_typ = TypObjetML.POU Then
            GRAPH.TraitTx(res.txtrv_P, BarTrait, att.P_pb_colli)
            ' The primary is drawn as four horizontal lines, its outer faces and its flange inner
            ' faces, spread over width h around xv.
            X1 = xv - att.P_SEC.pro.h / 2
            X2 = xv + att.P_SEC.pro.h / 2
            GLine(X1, yv, X2, yv)
            ydeb = (yv - att.P_SEC.pro.tf)
            GLine(X1, ydeb, X2, ydeb)
            ydeb = (yv - att.P_SEC.pro.h)
            GLine(X1, ydeb, X2, ydeb)
            ydeb = (yv - att.P_SEC.pro.h + att.P_SEC.pro.tf)
            GLine(X1, ydeb, X2, ydeb)
            If affAxe Then
                ydeb = (yv - att.P_SEC.pro.h / 2)
                GDrawStyle_Axe()
                Gtrait(PouAxe_draw)
                GLine((VueCote.X - VueCote.dxg), ydeb, (VueCote.X + VueCote.DxD), ydeb)
                GDrawStyle(e_drawstyle.plein)
            End If
        End If
        ' b_pou is the half web thickness of the secondary, so xv ± b_pou are the web faces
        ' against which the cleat legs sit.
        b_pou = (Pprim.tw / 2)
        TraitTx(res.txtrv_S, PouSec_draw, att.S_pb_colli)
        'Dessin de la section
        GRAPH.glorg(e_lorg.sup_milieu)
        gmove(xv, yv + att.dz)
        gldir(0)
        Rforme(Pprim, True)
        'Dessin de l'axe
        If affAxe Then
            GDrawStyle_Axe()
            TraitTx(res.txtrv_S, PouAxe_draw, False)
            gmove(xv, (yv - Pprim.h * 1.5))
            Gidraw(0, (Pprim.h * 2))
            GDrawStyle(e_drawstyle.plein)
        End If
        TraitTx(res.txtrv_C, AttLin_Draw, att.C_pb_colli)
        Select Case att.c_typ
            Case e_typ_elt_connec.corniere
                ' dessin de l'aile prise par le doigt
                If b <> e_pos_elt_connec.DROITE Then
                    TraitTx(res.txtrv_C, AttLin_Draw, att.C_pb_colli)
                    Grectangle(xv + b_pou, xv + b_pou + s.b, Zsup, Zinf, 0, 0)
                    X3 = (xv + b_pou + s.tf)
                    gmove(X3, Zsup)
                    gdraw(X3, Zinf)
                    X2 = (xv + b_pou + s.tf)
                Else
                    X2 = (xv + b_pou)
                End If
                ' Mirror of the block above for the -x side. X1 becomes the left end of the
                ' secondary bolt lines.
                If b <> e_pos_elt_connec.GAUCHE Then
                    TraitTx(res.txtrv_C, AttLin_Draw, att.C_pb_colli)
                    Grectangle(xv - b_pou, xv - (b_pou + s.b), Zsup, Zinf, 0, 0)
                    X3 = (xv - (b_pou + s.tf))
                    gmove(X3, Zsup)
                    gdraw(X3, Zinf)
                    X1 = (xv - (b_pou + s.tf))
                Else
                    X1 = (xv - b_pou)
                End If
                ' dessin des boulons de l'attache
                BL03_GPen_Bou1(att)
                BL03_Bou1_P2D(att, nbPt, pt)
                ' P_BOU.dia is divided by 2000 to give a radius in drawing units. For example, a
                ' diameter of 20 gives a radius of 0.01.
                c = att.P_BOU.dia / 2000
                For i = 1 To nbPt
                    Gcercle(xv + pt(i).x, yv + pt(i).y, c)
                Next i
                'boulons du sol
                BL03_GPen_Bou2(att)
                BL03_Bou2_P2D(att, sens, 0, nbPt, pt)
                c = att.S_bou.dia / 2000
                For i = 1 To nbPt
                    ' A secondary bolt is seen side-on, as two horizontal lines at ±radius running
                    ' from X1 to X2 through the web and legs.
                    For j = -1 To 1 Step 2
                        dy_sol = pt(i).y + (j) * c
                        GLine(X2, dy_sol, X1, dy_sol)
                    Next j
                Next 'boulons du sol
                If CMN_PTQ_ATT.OptAffAtt(e_typatt.Sol_Attache).AffCota Then
                    If att.P_BOU.dia > 0 Then
                        ' The horizontal chain sits 0.05 above yv.
                        y_bou = (yv + 5 / 100)
                        ' With more than one bolt row, the rows are set pince_cal inside each end
                        ' of the cleat. With a single row, both ordinates fall at mid-length, so
                        ' the chain then has three distinct points.
                        If att.P_BOU.nbre_cal > 1 Then
                            y_bou_h = Zsup - att.P_BOU.pince_cal
                            y_bou_b = Zinf + att.P_BOU.pince_cal
                        Else
                            y_bou_h = Zsup - att.C_lng / 2
                            y_bou_b = y_bou_h
                        End If
                        glorg(e_lorg.inf_milieu)
                        ' For GAUCHE or ensemble, the chain starts at the +x web face and runs
                        ' outward. Example: b_pou = 0.004 and trusq_cal = 0.05 give points
                        ' xv+0.004 and xv+0.054, labelled 50.
                        If b = e_pos_elt_connec.GAUCHE Or b = e_pos_elt_connec.ensemble Then
                            XP(1) = xv + b_pou
                            XP(2) = XP(1) + att.P_BOU.trusq_cal
                            i = 2
                            If att.P_BOU.Dist_H_cal > 0 Then
                                i = 3
                                XP(3) = XP(2) + att.P_BOU.Dist_H_cal
                            End If
                            AffAtt_Cot_h(i, XP, y_bou)
                        Else
                            ' Otherwise the chain is filled from the last index downwards, so X
                            ' stays ascending on the -x side. With Dist_H_cal > 0 there are three
                            ' points, ending at the web face xv-b_pou.
                            i = 2
                            If att.P_BOU.Dist_H_cal > 0 Then i = 3
                            XP(i) = xv - b_pou
                            XP(i - 1) = XP(i) - att.P_BOU.trusq_cal
                            If att.P_BOU.Dist_H_cal > 0 Then XP(1) = XP(2) - att.P_BOU.Dist_H_cal
                            AffAtt_Cot_h(i, XP, y_bou)
                        End If
                        glorg(e_lorg.mil_gauche)
                        ' The vertical chain runs from the cleat bottom through the bolt row or
                        ' rows and ends at ordinate 0.
                        yP(1) = Zinf
                        yP(2) = y_bou_b
                        i = 2
                        If att.P_BOU.nbre_cal > 1 Then
                            ' dim d'entraxe quand il y a 2 boulons en vertical
                            i = i + 1
                            yP(i) = y_bou_h
                        End If
                        i = i + 1
                        yP(i) = 0
                        ' b_pou is reused here as the half-width beyond which the vertical chain
                        ' is placed. It takes the largest of the outer cleat face, half the
                        ' secondary flange and, for a POT primary, half the primary's width or
                        ' depth depending on the connected face.
                        b_pou = Maxi(b_pou + s.b, Pprim.b / 2)
                        If att.P_typ = TypObjetML.POT Then
                            If att.face_prof_porteur = e_face_profil.aile Then
                                b_pou = Maxi(b_pou, att.P_SEC.pro.b / 2)
                            Else
                                b_pou = Maxi(b_pou, att.P_SEC.pro.h / 2)
                            End If
                        End If
                        x_cot = xv + b_pou + 5 / 100
                        AffAtt_Cot_v(i, x_cot, yP)
                    End If
                End If 'cotation 
            Case e_typ_elt_connec.Raidisseur
            Case e_typ_elt_connec.plat_plié
        End Select
    End Sub

    ''' <summary>
    ''' Draws the plan view of the connection. The secondary's flange outline is drawn, with copes
    ''' when there are any, then its web lines and the angle cleats. Bolts through the primary go
    ''' through bou_prim, and secondary bolts are drawn when there is more than one row. sens flips
    ''' the drawing about xv.
    ''' </summary>
    Public Sub DessinSoliveDessus(ByRef att As t_At3_don, ByRef sens As Short, ByRef xv As Single, ByRef yv As Single, ByRef ang_radian As Single, ByVal affAxe As Boolean, ByRef res As t_Att3_res)
        Dim rayon As Single
        Dim demi_ame As Single
        Dim ang_rot As Single
        Dim C1 As GRAPH.t_contour
        Dim C2 As GRAPH.t_contour
        Dim c As Single
        Dim Xg, Xd, XG3 As Single
        Dim Y As Single
        Dim Yinf As Single
        Dim grug_sup, grug_lat, grug_inf As t_grugeage
        Dim Xcoup As Single
        Dim b_cornière As Single
        Dim Pprim As Tprof
        Dim etat_c As Single
        Dim Sprim, C0 As Tprof
        Dim C0g As Tprof
        Dim x_bou_d As Single
        Dim x_bou_g As Single
        Dim b_p As Single
        Dim yw As Single
        Dim XP(10), yP(10) As Single
        Dim i As Short
		
        Sprim = att.P_SEC.pro
        Pprim = att.S_sec.pro
        C0 = att.C_Sec.pro
        grug_lat = att.grug_lat
        grug_sup = att.grug_sup
        grug_inf = att.grug_inf
        rayon = Sprim.tw / 2
        demi_ame = Pprim.tw / 2
        b_cornière = Pprim.b / 2
        etat_c = Pprim.tw / 2
        ' Xcoup is the signed drawn length of the secondary from xv. Every outline starts and ends
        ' at xv + Xcoup, left open on that side.
        Xcoup = sens * Solive_Xcoup(att)
        Yinf = yv
        If affAxe Then
            Gtrait(PouAxe_draw)
            GDrawStyle_Axe()
            GLine(xv, yv, xv + Xcoup, Yinf)
            GDrawStyle(e_drawstyle.plein)
        End If
        TraitTx(res.txtrv_S, BarTrait, att.S_pb_colli)
        'dessin des plats en pointe
        If grug_lat.h > 0 Then
            b_cornière = (Pprim.b / 2)
            XP(1) = xv + Xcoup
            yP(1) = (yv + b_cornière)
            c = (att.jeu + grug_lat.l)
            XP(2) = (xv + c)
            yP(2) = yP(1)
            XP(3) = XP(2)
            yP(3) = (yP(1) - grug_lat.h)
            c = att.jeu
            XP(4) = (xv + c)
            yP(4) = yP(3)
            XP(5) = XP(4)
            yP(5) = (yv - b_cornière + grug_lat.h)
            XP(6) = XP(3)
            yP(6) = yP(5)
            XP(7) = XP(2)
            yP(7) = (yv - b_cornière)
            XP(8) = XP(1)
            yP(8) = yP(7)
            i = 8
            GpolylineOpen(i, XP, yP)
        Else
            XP(1) = xv + Xcoup
            yP(1) = (Yinf + b_cornière)
            ' Without a lateral cope, the flange end stands at jeu + grug_sup.l from xv, in the
            ' direction of sens.
            c = sens * (att.jeu + grug_sup.l)
            Y = yv
            XP(2) = (xv + c)
            yP(2) = (Y + b_cornière)
            XP(3) = XP(2)
            yP(3) = (Y - b_cornière)
            XP(4) = XP(1)
            yP(4) = (Yinf - b_cornière)
            i = 4
            GpolylineOpen(i, XP, yP)
            ' When the top cope has height and the bottom cope length differs, a second end line
            ' is drawn at jeu + grug_inf.l. Points 1 and 4 are reused from the outline just drawn.
            If grug_sup.h > 0 And Not grug_sup.l = grug_inf.l Then
                'petits plats en dessous souslive
                c = sens * (att.jeu + grug_inf.l)
                Y = yv
                XP(2) = (xv + c)
                yP(2) = (Y + b_cornière)
                XP(3) = XP(2)
                yP(3) = (Y - b_cornière)
                i = 4
                GpolylineOpen(i, XP, yP)
            End If
        End If
        'dessin des pattes
        XP(1) = xv + Xcoup
        ' The web faces, at ±tw/2 of the secondary, stop at the clearance jeu from xv.
        yP(1) = (Yinf + etat_c)
        c = sens * att.jeu
        Y = yv
        XP(2) = (xv + c)
        yP(2) = (Y + etat_c)
        XP(3) = XP(2)
        yP(3) = (Y - etat_c)
        XP(4) = XP(1)
        yP(4) = (Yinf - etat_c)
        i = 4
        GpolylineOpen(i, XP, yP)
        Gtrait(AttLin_Draw)
        'dessin des cornières
        Select Case att.c_typ
            Case e_typ_elt_connec.corniere
                ' ang_rot is 0 for sens = 1 and -π for sens = -1, so the cleat contours turn half
                ' a revolution with the drawing direction.
                ang_rot = (sens - 1) / 2 * 3.14159265358979
                C1 = ContourL(att.C_Sec.pro, False)
                If att.c_pos = e_pos_elt_connec.DROITE Or att.c_pos = e_pos_elt_connec.ensemble Then
                    'cornière placée à droite
                    TraitTx(res.txtrv_C, AttLin_Draw, att.C_pb_colli)
                    C2 = C1
                    ' The right cleat is placed with its heel against the web face below the axis
                    ' and turned a quarter revolution. Xd keeps the offset of its outer leg face,
                    ' -(demi_ame + tf), which bounds the secondary bolt lines.
                    Contour_ChangeRepere(C2, xv + sens * (C0.h / 2), yv - sens * (demi_ame + C0.b / 2), -(3.14159265358979 / 2) + ang_rot)
                    Xd = -demi_ame - C0.tf
                    Gcontour(C2)
                    b_p = yv - sens * (demi_ame + att.P_BOU.trusq_cal)
                    ' bou_prim takes i as its ByRef loop counter and changes it. i is reassigned
                    ' before its next use.
                    bou_prim(att, x_bou_g, xv, Sprim, x_bou_d, sens, C0, i, yw, b_p)
                Else
                    Xd = -demi_ame
                End If
                If att.c_pos = e_pos_elt_connec.GAUCHE Or att.c_pos = e_pos_elt_connec.ensemble Then
                    'cornière à gauche
                    TraitTx(res.txtrv_C, AttLin_Draw, att.C_pb_colli)
                    C0g = C0
                    ' Swapping b with h and tf with tw mirrors the angle profile for the left
                    ' side, so no second rotation is needed. Xg then uses the swapped tf.
                    Math2d.swap(C0g.b, C0g.h)
                    Math2d.swap(C0g.tf, C0g.tw)
                    C2 = ContourL(C0g, False)
                    Contour_ChangeRepere(C2, xv + sens * (C0g.b / 2), yv + sens * (demi_ame + C0g.h / 2), 0 + ang_rot)
                    Xg = demi_ame + C0g.tf
                    Gcontour(C2)
                    b_p = yv + sens * (demi_ame + att.P_BOU.trusq_cal)
                    bou_prim(att, x_bou_g, xv, Sprim, x_bou_d, sens, C0, i, yw, b_p)
                Else
                    Xg = demi_ame
                End If
                ' Secondary bolts are shown only with a diameter and more than one row. Each is
                ' two lines at trusq_cal ± radius from xv that cross the web and the cleat legs,
                ' from yv + Xd to yv + Xg.
                If att.S_bou.dia > 0 And att.S_bou.nbre_cal > 1 Then
                    BL03_GPen_Bou2(att)
                    For i = -1 To 1 Step 2
                        XG3 = (xv + sens * (att.S_bou.trusq_cal + (i * att.S_bou.dia) / 2000))
                        GLine(XG3, yv + Xg, XG3, yv + Xd)
                    Next i
                End If
            Case e_typ_elt_connec.plat_plié
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Draws one bolt through the primary as two lines at y_bou ± dia/2000. They start inside the
    ''' primary at its flange thickness for a POT connected on its flange face, and at its web
    ''' thickness otherwise. They end at the cleat leg thickness from xv in the direction of sens.
    ''' x_bou_g, x_bou_d, j and yw are returned to the caller through ByRef.
    ''' </summary>
    Public Sub bou_prim(ByRef att As t_At3_don, ByRef x_bou_g As Single, ByRef xv As Single, ByRef P_pro As Tprof, ByRef x_bou_d As Single, ByRef sens As Short, ByRef C_pro As Tprof, ByRef j As Short, ByRef yw As Single, ByRef y_bou As Single)
        BL03_GPen_Bou1(att)
        If att.P_typ = TypObjetML.POT And att.face_prof_porteur = e_face_profil.aile Then
            x_bou_g = xv - P_pro.tf
        Else
            x_bou_g = xv - P_pro.tw
        End If
        x_bou_d = xv + sens * C_pro.tf
        For j = -1 To 1 Step 2
            yw = y_bou + (j * att.P_BOU.dia) / 2000
            GLine(x_bou_g, yw, x_bou_d, yw)
        Next j
    End Sub
	
    ''' <summary>
    ''' Extends the global bounds RC_Xmin, RC_Xmax, RC_Ymin and RC_Ymax to take in this view plus
    ''' half the spacing between views. The bounds only ever grow, so they must be reset before a
    ''' new set of views. The top margin is a full DyEntreVue when Aff_Tpl(nutpl) is nonzero, and
    ''' half of it otherwise. For example, Y = 2, DySup = 1 and DyEntreVue = 0.4 give 3.4 or 3.2.
    ''' </summary>
    Public Sub MaxiVue(ByRef Vue As TVue)
        Dim Y0 As Single
        If Aff_Tpl(nutpl) <> 0 Then
            Y0 = DyEntreVue
        Else
            Y0 = DyEntreVue / 2
        End If
        RC_Xmax = Maxi(RC_Xmax, (Vue.X + Vue.DxD + DxEntreVue / 2))
        RC_Xmin = Mini(RC_Xmin, (Vue.X - Vue.dxg - DxEntreVue / 2))
        RC_Ymax = Maxi(RC_Ymax, (Vue.Y + Vue.DySup + Abs(Y0)))
        RC_Ymin = Mini(RC_Ymin, (Vue.Y - Vue.DyInf - DyEntreVue / 2))
    End Sub
	
    ''' <summary>
    ''' Draws a profile seen along its flange width, with outer edges at x0 ± b/2 from y0 to Y1 and
    ''' end lines wherever fDEB or fFIN equals 1. X1 is used only for the axis.
    ''' </summary>
    Public Sub DessinProfilCote(ByRef x0 As Single, ByRef y0 As Single, ByRef X1 As Single, ByRef Y1 As Single, ByRef p As Tprof, ByRef fDEB As Short, ByRef fFIN As Short, ByRef affAxe As Boolean, Optional ByVal AffLignesCachées As Boolean = True)
        Dim i As Short
        Dim dy As Single, dx As Single
		
        dx = p.b / 2
        Gtrait(PouSec_draw)
        For i = -1 To 1 Step 2
            dy = x0 + i * dx
            GLine(dy, y0, dy, Y1)
        Next i
        If fDEB = 1 Then GLine(x0 - dx, y0, x0 + dx, y0)
        If fFIN = 1 Then GLine(x0 - dx, Y1, x0 + dx, Y1)
        If AffLignesCachées Then
            Select Case p.typ
                Case e_SectionForm.I
                    dx = p.tw / 2
                Case e_SectionForm.K
                    dx = p.b / 2 - p.tw
				Case Else
            End Select
            GDrawStyle(e_drawstyle.Tiret)
            For i = -1 To 1 Step 2
                dy = x0 + i * dx
                GLine(dy, y0, dy, Y1)
            Next i
        End If
        If affAxe Then
            Gtrait(PouAxe_draw)
            GDrawStyle_Axe()
            GLine(x0, y0, X1, Y1)
        End If
        GDrawStyle(e_drawstyle.plein)
    End Sub
	
    ''' <summary>
    ''' Lists every bolt diameter from bou(1) to bou(nbou). With Nul_Enabled, a leading Nul_Caption
    ''' entry shifts the indices, so SelectedIndex k matches bou(k). Without it, SelectedIndex k
    ''' matches bou(k+1).
    ''' </summary>
    Public Sub inicmbDiaBou(ByRef cmb As System.Windows.Forms.ComboBox, Optional ByRef Nul_Enabled As Boolean = False, Optional ByRef Nul_Caption As String = "")
        Dim i As Short
        With cmb
            .Items.Clear()
            If Nul_Enabled Then .Items.Add(CStr(Nul_Caption))
            For i = 1 To nbou
                .Items.Add(CStr(bou(i).diabou))
            Next i
        End With
    End Sub
	
    ''' <summary>
    ''' Copies the display settings into a late-bound form. The drawing-mode and error-count
    ''' controls are filled only when rac is "JV".
    ''' </summary>
    Public Sub BL03_Aff_OptAff(ByRef frm)
        With frm
            If rac = "JV" Then
                .cmb_ModeDessin.items.Clear()
                ' The two mode entries come from text ids -723 and -724. ModeDessin is used
                ' directly as the list index, so it must be 0 or 1.
                COMMUN.Cmb_AddLstItem(.cmb_ModeDessin, CStr(-723), CStr(-724), "", "", "")
                .cmb_ModeDessin.SelectedIndex = CMN_PTQ_ATT.OptAffAtt(e_typatt.Sol_Attache).ModeDessin
                .txtNbErr.text = Abs(CMN_PTQ_ATT.OptAffAtt(e_typatt.Sol_Attache).Aff_NbErr)
            End If
			
            ' A view checkbox is ticked whenever its flag is nonzero, so flags stored as -1 or 1
            ' both count as on.
            .chkVueAttache_SolPou_Elev.Checked = 0 <> Abs(AffVueAtt_SolPou_elev)
            .chkVueAttache_SolPou_Dessus.Checked = 0 <> Abs(AffVueAtt_SolPou_Dessus)
            .chkVueAttache_SolPou_cote.Checked = 0 <> Abs(AffVueAtt_SolPou_Cote)

            .chkVueAttache_PouPot_Elev.Checked = 0 <> Abs(AffVueAtt_PouPot_elev)
            .chkVueAttache_PouPot_Dessus.Checked = 0 <> Abs(AffVueAtt_PouPot_Dessus)
            .chkVueAttache_PouPot_cote.Checked = 0 <> Abs(AffVueAtt_PouPot_Cote)
			
            .txtVueAtt_Nota_Interligne.Text = VueAtt_Nota_Interligne.ToString
            .chkVueAtt_Prof_Name.Checked = 0 <> Abs(CInt(CMN_PTQ_ATT.OptAffAtt(e_typatt.Sol_Attache).Elev_NomSec_P))
            .txtVueAtt_Prof_Csize.Text = VueAtt_Prof_csize.ToString
			
            ' The cut length is formatted by valDIM rather than by ToString, unlike the
            ' neighbouring numeric fields.
            .txt03_LngS_Coupe.Text = RTF_module.valDIM(BL03_LngSol_Coupe, True, False)
        End With
    End Sub
End Module
