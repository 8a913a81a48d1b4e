Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Module Math2d

    'constantes libres utilisateur
    Private Const NULDEF As Int32 = -939393
    Public Const NON_CONFONDUS As Short = 0
    Public Const CONFONDUS As Short = 1
    Private Const EPSILON_CAO As Double = 0.001

    'sauvegarde système de coordonnées des données TRV
    Public plntrv_p As point2D
    Public plntrv_angle As Single
    Public plntrv_mode_dir As e_plntrv_mode_dir
    Public plntrv_dir As point2D
    Public plntrv_modif As Boolean

    'type point2d
    Public Structure point2D
        Dim x As Single
        Dim y As Single
    End Structure
    'type vecteur2D
    Public Structure vecteur2D
        Dim x As Single
        Dim y As Single
    End Structure
    'type t_line2d
    Public Structure t_line2d
        Dim Deb As point2D
        Dim fin As point2D
    End Structure
    Public Structure t_Torseur2D
        Dim rx As Single
        Dim ry As Single
        Dim Mz As Single
    End Structure
    Public Structure t_Torseur3D
        Dim rx As Single
        Dim ry As Single
        Dim rz As Single
        Dim mx As Single
        Dim my As Single
        Dim Mz As Single
    End Structure

    Public Enum e_plntrv_mode_dir
        angle = 0
        point = 1
    End Enum

    Public Enum e_PosSurPoly2d
        ext_Poly = -1
        sur_poly = 0
        int_poly = 1
    End Enum
    Public Enum e_PosSurSeg
        Pt_hors_Seg = 0
        Pt_debut_Seg = 1
        Pt_fin_Seg = 2
        Pt_Sur_Seg = 3
    End Enum

    'Fonctions d'utilisation GENERALE
    '################################



    'Calcul du point De coordonnée locale XY
    Public Function pt_repere_xy(ByRef p0 As Math2d.point2D, ByRef PX As Math2d.point2D, ByRef X As Single, ByRef Y As Single) As Math2d.point2D
        Dim alpha As Single
        Dim p1 As Math2d.point2D
        'pt_repere_xy=Point De coordonnée locale XY défini par le repere(P0-PX)

        'Angle de rotation
        alpha = angle_rad_2pt(p0, PX)

        'point dans le repere naturel
        p1.x = X
        p1.y = Y
        pt_repere_xy = ChgRepP(p1, p0, alpha)

    End Function

    'angle entre l'axe des X (repere normal) et la ligne L
    Public Function angle_ligne_rad(ByRef l As t_line2d) As Double

        angle_ligne_rad = angle_radian(l.fin.x - l.Deb.x, l.fin.y - l.Deb.y)

    End Function

    Public Function angle_degré(dX As Double, dy As Double) As Double
        angle_degré = R2D(CSng(angle_radian(dX, dy)))
    End Function
    Public Function angle_radian(dX As Double, dy As Double) As Double

        If dX = 0 Then
            angle_radian = 3.14159265358979 / 2 * Math.Sign(dy)
        Else
            angle_radian = Math.Atan(dy / dX)
            If dX < 0 Then angle_radian = angle_radian + 3.14159265358979
        End If

    End Function

    'angle de vecteur entre 2 points
    Public Function angle_deg_2pt(ByRef p1 As point2D, ByRef p2 As point2D) As Single
        angle_deg_2pt = R2D(CSng(angle_radian(p2.x - p1.x, p2.y - p1.y)))
    End Function
    Public Function angle_rad_2pt(ByRef p1 As point2D, ByRef p2 As point2D) As Single
        angle_rad_2pt = angle_radian(p2.x - p1.x, p2.y - p1.y)
    End Function

    'calcul d'un cercle passant par 3pts
    '-----------------------------------
    'xc,yc = centre
    'r = rayon
    'er = true si pas de solution
    Public Sub Cercle3pt(ByRef x1 As Single, ByRef y1 As Single, ByRef x2 As Single, ByRef y2 As Single, ByRef x3 As Single, ByRef y3 As Single, ByRef er As Boolean, ByRef xc As Single, ByRef yc As Single, ByRef r As Single)
        Dim xa, ya, xb, yb, xp1, yp1, xp2, yp2, X0, Y0, a, b, C, d, e, f As Single
        xa = (x1 + x2) / 2
        ya = (y1 + y2) / 2
        xb = (x2 + x3) / 2
        yb = (y2 + y3) / 2
        a = x1 - xa
        b = x2 - xb
        C = y1 - ya
        d = y2 - yb
        e = (a * d - b * C)
        If e = 0 Then
            er = True
        Else
            xp1 = a * xa + ya * C
            xp2 = b * xb + yb * d
            xc = (xp1 * d - C * xp2) / e
            yc = (a * xp2 - b * xp1) / e
            r = Math.Sqrt((xc - x1) * (xc - x1) + (yc - y1) * (yc - y1))
            er = False
        End If

    End Sub

    'changement de repere cartesien sur une liste de point
    Public Sub ChgRep(ByRef n As Short, ByRef x() As Single, ByRef y() As Single, ByRef xc As Single, ByRef yc As Single, ByVal angle_radian As Double)

        Dim ca As Single = Math.Cos(angle_radian)
        Dim sa As Single = Math.Sin(angle_radian)
        Dim i As Short
        Dim cx, cy As Single
        For i = 1 To n
            cx = x(i)
            cy = y(i)
            x(i) = xc + cx * ca - cy * sa
            y(i) = yc + cx * sa + cy * ca
        Next
    End Sub

    'changement de repere cartesien sur un point t_point2d
    Public Function ChgRepP(ByRef p0 As point2D, ByRef pc As point2D, ByVal angle_radian As Single) As point2D

        Dim ca As Single = Math.Cos(angle_radian)
        Dim sa As Single = Math.Sin(angle_radian)

        ChgRepP.x = pc.x + p0.x * ca - p0.y * sa
        ChgRepP.y = pc.y + p0.x * sa + p0.y * ca

    End Function

    'changement de repere cartesien sur un tableau de t_point2d
    Public Sub ChgRep_LstP(ByRef Np As Short, ByRef p() As point2D, ByRef pn As point2D, ByRef radians As Single)

        Dim i As Short

        For i = 1 To Np
            p(i) = ChgRepP(p(i), pn, radians)
        Next

    End Sub

    'changement de repere cartesien sur 1 point
    Public Sub ChgRep1(ByVal x0 As Single, ByVal y0 As Single, ByRef X As Single, ByRef Y As Single, ByVal xc As Single, ByVal yc As Single, ByVal angle_radian As Single)

        Dim ca As Single = Math.Cos(angle_radian)
        Dim sa As Single = Math.Sin(angle_radian)
        X = xc + x0 * ca - y0 * sa
        Y = yc + x0 * sa + y0 * ca

    End Sub

    'Conversion radians / degres
    '--------------------
    Public Function R2D(ByVal rad As Single) As Single
        R2D = rad / 3.14159265358979 * 180
    End Function

    'Conversion degres / radians
    '--------------------
    Public Function D2R(ByVal Degre As Single) As Single
        D2R = Degre / 180 * 3.14159265358979
    End Function

    'DEFINITION DISTANCES EN XY
    '--------------------------

    'distance entre les points de coordonnee p1x, p1y, p2x et p2y 
    Public Function DistXyXy(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single) As Single
        DistXyXy = Math.Sqrt((x1 - x2) ^ 2 + (y1 - y2) ^ 2)
    End Function

    'distance entre l'origine et la coordonnee x, y
    Public Function GetRayon0(ByRef x As Single, ByRef y As Single) As Single
        GetRayon0 = Math.Sqrt(x * x + y * y)
    End Function

    'distance entre l'origine et la coordonnee a
    Public Function GetDistance0(ByRef a As point2D) As Single
        GetDistance0 = Math.Sqrt(a.x * a.x + a.y * a.y)
    End Function

    'distance entre les coordonnees a et b
    Public Function GetDistance(ByRef a As point2D, ByRef b As point2D) As Single
        Dim xa, ya As Single
        xa = a.x - b.x
        ya = a.y - b.y
        GetDistance = Math.Sqrt(xa * xa + ya * ya)
    End Function

    'distance orthogonale entre le point p et la droite pdeb-pfin
    Public Function dist_1pt2d_seg2pt2d(ByRef p As point2D, ByRef pdeb As point2D, ByRef pfin As point2D) As Single

        dist_1pt2d_seg2pt2d = DistPtDt(pdeb.x, pdeb.y, pfin.x, pfin.y, p.x, p.y)

    End Function

    'distance orthogonale entre le point p et la droite p1p2
    Public Function DistPtDt(ByRef x1 As Single, ByRef y1 As Single, ByRef x2 As Single, ByRef y2 As Single, ByRef xp As Single, ByRef yp As Single) As Single

        Dim xProj, yProj As Single

        If x1 = x2 Then
            DistPtDt = Math.Abs(x1 - xp)
            Exit Function
        End If
        If y1 = y2 Then
            DistPtDt = Math.Abs(y1 - yp)
            Exit Function
        End If

        projPtDt(x1, y1, x2, y2, xp, yp, xProj, yProj)

        DistPtDt = Math.Sqrt(car(xp - xProj) + car(yp - yProj))

    End Function

    '-------------------------------------------------------
    'calcul distance d'un point à un segment MATHEMATIQUE
    '-------------------------------------------------------
    Public Function DistPtSeg(ByRef x1 As Single, ByRef y1 As Single, ByRef x2 As Single, ByRef y2 As Single, ByRef xp As Single, ByRef yp As Single, ByRef er As Boolean) As Single
        Dim xProj, yProj As Single

        er = False

        If x1 = x2 Then
            If y2 = y1 Then
                er = True
                Exit Function
            Else
                DistPtSeg = (yp - y1) / (y2 - y1)
                If (DistPtSeg >= 0) And (DistPtSeg <= 1) Then
                    DistPtSeg = Math.Abs(x1 - xp)
                Else
                    er = True
                End If
                Exit Function
            End If
        End If

        If y1 = y2 Then
            DistPtSeg = (xp - x1) / (x2 - x1)
            If DistPtSeg >= 0 And DistPtSeg <= 1 Then
                DistPtSeg = Math.Abs(y1 - yp)
            Else
                er = True
            End If
            Exit Function
        End If

        projPtDt(x1, y1, x2, y2, xp, yp, xProj, yProj)

        DistPtSeg = (xProj - x1) / (x2 - x1)
        If DistPtSeg >= 0 And DistPtSeg <= 1 Then
            DistPtSeg = Math.Sqrt((xp - xProj) ^ 2 + (yp - yProj) ^ 2)
        Else
            er = True
        End If

    End Function


    '------------------------------------------------------------
    'Resolution d'une equation de degre 3
    '------------------------------------------------------------
    '   par methode de la secante
    '   d3*x^3+d2*x^2+d1*x+d0=0
    '  xdeb , xfin : bornes inf et sup de x 
    '  precision:precision du x
    '  NombreMaxIteration = nb_iteration maxi autorisé 
    'RESULTAT:
    ' x (derniere borne inf atteinte si nombre maxi d'iterations atteint)
    '------------------------------------------------------------
    Public Function Equation3_MéthodeSécante(ByVal d3 As Single, ByVal d2 As Single, ByVal d1 As Single, ByVal d0 As Single, ByVal xdeb As Single, ByVal xfin As Single, ByVal precision As Single, Optional ByRef NombreMaxIteration As Short = 32000) As Single

        Dim fx, fxdeb, x, xsec, xsup, fxfin As Single
        Dim nib As Short

        '
        '       ON POSE DES CONDITIONS DE L'EQN DE 3 : RECHERCHE DE SA RACINE PAR LA MÉTHODE ITÉRATIVE DE LA SÉCANTE
        '
        x = xdeb
        _5900_gosub(fx, x, d0, d1, d2, d3)
        xsec = xdeb
        fxdeb = fx
        x = xfin
        _5900_gosub(fx, x, d0, d1, d2, d3)
        xsup = xfin
        fxfin = fx
        Do
            x = xsec - fxdeb * (xsup - xsec) / (fxfin - fxdeb)
            Do
                'SI x > racine alors sortie
                _5900_gosub(fx, x, d0, d1, d2, d3)
                If fx > 0 Then Exit Do
                xsec = x
                fxdeb = fx
                x = (xsec + xsup) / 2
                If (NombreMaxIteration > 0) And (NombreMaxIteration = nib) Then
                    'PROBLEME CALCUL pas de solution
                    Equation3_MéthodeSécante = xsec
                    Exit Function
                End If
                nib = nib + 1
            Loop
            xsup = x
            fxfin = fx
            ' SINON TEST SI x - xsec < PRECISION THEN FIN
            If (Math.Abs(x - xsec) < precision) Then
                Equation3_MéthodeSécante = xsec
                Exit Function
            End If
            If (NombreMaxIteration > 0) And (NombreMaxIteration = nib) Then
                'PROBLEME CALCUL pas de solution
                Equation3_MéthodeSécante = xsec
                Exit Function
            End If
            nib = nib + 1
        Loop

    End Function

    '------------------------------------------------------------
    'Resolution d'une equation de degre 3
    '------------------------------------------------------------
    '   par méthode de dichotomie
    '   d3*x^3+d2*x^2+d1*x+d0=0
    '  xdeb , xfin : bornes inf et sup de x 
    '  precision:precision du x
    '  NombreMaxIteration = nb_iteration maxi autorisé 
    'RESULTAT:
    ' x ou 0 si pas de solution
    '------------------------------------------------------------
    Public Function Equation3_MéthodeMilieu(ByVal d3 As Single, ByVal d2 As Single, ByVal d1 As Single, ByVal d0 As Single, ByVal xdeb As Single, ByVal xfin As Single, Optional ByVal precision As Single = 0, Optional ByRef NombreMaxIteration As Short = 0) As Single

        Dim fx, fxdeb, x, xsec, xsup, fxfin As Single
        Dim nib As Short

        If precision = 0 Then precision = (xfin - xdeb) / 100
        x = xdeb
        _5900_gosub(fx, x, d0, d1, d2, d3)
        xsec = xdeb
        fxdeb = fx
        x = xfin
        _5900_gosub(fx, x, d0, d1, d2, d3)
        xsup = xfin
        fxfin = fx
        Do
            x = (xsec + xsup) / 2
            _5900_gosub(fx, x, d0, d1, d2, d3)
            If (Math.Abs(xsup - xsec) < precision) Then
                Equation3_MéthodeMilieu = x
                Exit Function
            End If
            If (NombreMaxIteration > 0) And (NombreMaxIteration = nib) Then
                'PROBLEME CALCUL pas de solution
                Equation3_MéthodeMilieu = 0
                Exit Function
            End If
            If Math.Sign(fxdeb) = Math.Sign(fx) Then
                xsec = x
            Else
                xsup = x
            End If
            nib = nib + 1
        Loop

    End Function

    'CALCUL 
    '       EQUATION DE 3
    Private Sub _5900_gosub(ByRef fx As Single, ByRef x As Single, ByRef d0 As Single, ByRef d1 As Single, ByRef d2 As Single, ByRef d3 As Single)
        fx = ((d3 * x + d2) * x + d1) * x + d0
    End Sub

    'cherche maxi d'un tableau 
    Public Function Maxi_Lst(ByRef n As Short, ByRef v() As Single) As Single
        Dim i As Short
        Maxi_Lst = v(1)
        For i = 2 To n
            If Maxi_Lst < v(i) Then
                Maxi_Lst = v(i)
            End If
        Next
    End Function
    Public Function MaxiAbs_Lst(ByRef n As Short, ByRef v() As Single) As Single
        Dim i As Short
        MaxiAbs_Lst = v(1)
        For i = 2 To n
            If Math.Abs(MaxiAbs_Lst) < Math.Abs(v(i)) Then
                MaxiAbs_Lst = v(i)
            End If
        Next
    End Function

    'cherche mini d'un tableau
    Public Function Mini_Lst(ByRef n As Short, ByRef v() As Single) As Single
        Dim i As Short
        Mini_Lst = v(1)
        For i = 2 To n
            If Mini_Lst > v(i) Then
                Mini_Lst = v(i)
            End If
        Next
    End Function

    'cherche maxi entre a et b
    Public Function maxi(ByVal a As Double, ByVal b As Double) As Double
        maxi = IIf(a > b, a, b)
    End Function
    'MAXIMUM/MINIMUM D'UNE VALEUR
    '-----------------------------
    'modifie le max et le min
    Public Sub MaxMinAbs(ByVal v As Single, ByRef max As Single, ByRef min As Single, ByRef abs As Single, Optional ByRef ini As Boolean = True)
        If ini = False Then
            ini = True
            min = v
            max = v
            abs = v
            Exit Sub
        End If

        abs = MaxiAbs(abs, v)
        min = mini(min, v)
        max = maxi(max, v)

    End Sub

    'cherche maxi absolu entre a et b
    Public Function MaxiAbs(ByVal a As Double, ByVal b As Double) As Double
        If Math.Abs(a) > Math.Abs(b) Then
            MaxiAbs = a
        Else
            MaxiAbs = b
        End If
    End Function

    'modifie le max et le min
    Public Sub maxmin(ByVal x As Double, ByRef max As Single, ByRef Min As Single, Optional ByRef ini As Boolean = True)
        If ini = False Then
            ini = True
            Min = x
            max = x
            Exit Sub
        End If

        Min = mini(Min, x)
        max = maxi(max, x)

    End Sub

    'cherche mini entre a et b
    Public Function mini(ByVal a As Double, ByVal b As Double) As Double
        mini = IIf(a < b, a, b)
    End Function


    'cherche maxi non nul
    Public Function MaxiNonNul(ByVal V1 As Single, ByVal V2 As Single, Optional ByVal V3 As Single = 0, Optional ByVal v4 As Single = 0) As Single
        'cherche maxi non nul
        Dim avalider As Boolean
        Dim ValMaxi As Single

        '1er point
        If V1 <> 0 Then
            If V1 > ValMaxi Or avalider = False Then
                ValMaxi = V1
                avalider = True
            End If
        End If
        '2eme point
        If V2 <> 0 Then
            If V2 > ValMaxi Or avalider = False Then
                ValMaxi = V2
                avalider = True
            End If
        End If
        '3eme point
        If V3 <> 0 Then
            If V3 > ValMaxi Or avalider = False Then
                ValMaxi = V3
                avalider = True
            End If
        End If
        '4eme point
        If v4 <> 0 Then
            If v4 > ValMaxi Or avalider = False Then
                ValMaxi = v4
                avalider = True
            End If
        End If

        MaxiNonNul = ValMaxi

    End Function

    'cherche mini non nul
    Public Function MiniNonNul(ByVal V1 As Single, ByVal V2 As Single, Optional ByVal V3 As Single = 0, Optional ByVal v4 As Single = 0) As Single
        'cherche mini non nul
        Dim avalider As Boolean
        Dim ValMini As Single

        '1er point
        If V1 <> 0 Then
            If V1 < ValMini Or avalider = False Then
                ValMini = V1
                avalider = True
            End If
        End If
        '2eme point
        If V2 <> 0 Then
            If V2 < ValMini Or avalider = False Then
                ValMini = V2
                avalider = True
            End If
        End If
        '3eme point
        If V3 <> 0 Then
            If V3 < ValMini Or avalider = False Then
                ValMini = V3
                avalider = True
            End If
        End If
        '4eme point
        If v4 <> 0 Then
            If v4 < ValMini Or avalider = False Then
                ValMini = v4
                avalider = True
            End If
        End If

        MiniNonNul = ValMini

    End Function

    'cherche mini absolu entre a et b
    Public Function MiniAbs(ByVal a As Double, ByVal b As Double) As Double
        MiniAbs = IIf(Math.Abs(a) < Math.Abs(b), a, b)
    End Function

    'projection point sur une ligne perpendiculaire
    '------------------------------
    'x1,y1,x2,y2 coord ligne
    'xp,yp coord du point à projeter
    'x,y : coord du point projeté
    'xlocal,ylocal distance XY locales du projeté par rapport a x1,y1 sur L'ECHELLE SCU (ICI 1 METRE)
    Public Sub projPtDt(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal xp As Double, ByVal yp As Double, ByRef x As Single, ByRef y As Single, Optional ByRef xlocal As Single = -99999, Optional ByRef ylocal As Single = -99999)

        Dim a, b, xx, den As Double
        Dim di As Single

        'cas où la ligne est en X ou en Y
        If y2 = y1 Then
            x = xp
            y = y1
        ElseIf x2 = x1 Then
            x = x1
            y = yp

            'CAS OU ON EST DANS LE CAS GENERAL
        Else
            a = (y2 - y1) / (x2 - x1) 'COEF DIR
            b = y1 - x1 * a 'ORD A ORIGINE
            xx = yp + xp / a
            'calcul proprement dit        
            den = 1 + a * a
            x = a * (xx - b) / den
            y = (a * a * xx + b) / den
        End If

        'si il y a des variables PLNTRV(axe x du repere local)
        If xlocal <> -99999 Then

            Dim ax, ay, px, py As vecteur2D

            'calcul de la distance au point de ref(trv1=0) ,sur l'echelle 1meter du trv
            'ex : trv1=1.3 ---> Equivalent à 1.3 metre par rapport au pt de ref (x1,y1)
            ax.x = x2 - x1
            ax.y = y2 - y1
            px.x = x - x1
            px.y = y - y1
            di = Math.Sqrt(car(px.x) + car(px.y))
            xlocal = di * Math.Sign(PrdScal2D(ax, px))

            'calcul de la distance au trv1 par rapport a la ligne initiale,sur l'echelle 1meter du trv
            ylocal = di * Math.Sign(PrdVect2D(ax, px)) 'donne le sens - ou +

        End If
    End Sub
    Public Function ProjPtLine(ByRef Lin As t_line2d, ByRef p As point2D, Optional ByRef xlocal As Single = -999) As point2D
        'projection d'un point par rapport à une ligne
        'CoordLin = ligne à projeter
        'CoordProj = passage des coordonnees du point à projeter
        'dxLocal = passage des coordonnees du point à projeter dans le repere
        'du point de coord deb xy de la ligne - en metre
        Dim pProj As point2D
        projPtDt(Lin.Deb.x, Lin.Deb.y, Lin.fin.x, Lin.fin.y, p.x, p.y, pProj.x, pProj.y, xlocal)
        ProjPtLine = pProj
    End Function

    'inversion de 2 point2D
    Public Sub SWAP_P2D(ByRef p1 As point2D, ByRef p2 As point2D)
        swap(p1.x, p2.x)
        swap(p1.y, p2.y)
    End Sub

    'Echange de valeur de variables 
    '------------------------------
    Sub swapDBL(ByRef V1 As Double, ByRef V2 As Double)
        'double
        Dim SAVE As Double
        SAVE = V1
        V1 = V2
        V2 = SAVE
    End Sub

    Sub swapSNG(ByRef V1 As Single, ByRef V2 As Single)
        'single
        Dim SAVE As Single
        SAVE = V1
        V1 = V2
        V2 = SAVE
    End Sub

    Sub swapINT(ByRef V1 As Short, ByRef V2 As Short)
        'entier
        Dim SAVE As Short
        SAVE = V1
        V1 = V2
        V2 = SAVE
    End Sub

    Public Sub swap(ByRef V1 As Object, ByRef V2 As Object)
        'variable
        Dim SAVE As Object
        SAVE = V1
        V1 = V2
        V2 = SAVE
    End Sub

    'Tri
    '---
    'tri d'un tableau de chaines par ordre alphabetique
    'SupprDoublons = true pour supprimer les 2 premiers doublons suivants 
    '   ex : sur la liste 'A','A','A','A'
    '       le deuxieme 'A' sera effacé, mais pas le troisieme
    Public Sub TriStr(ByRef n As Short, ByRef v() As String, Optional ByVal SupprDoublons As Boolean = False)
        Dim IND1, IND2 As Short
        IND1 = 0
        Do While IND1 = 0
            IND1 = 1
            IND2 = 1
            Do Until IND2 > n - 1
                If UCase(v(IND2)) > UCase(v(IND2 + 1)) Then
                    swap(v(IND2), v(IND2 + 1))
                    IND1 = 0
                End If
                'gestion des doublons
                If SupprDoublons And UCase(v(IND2 + 1)) = UCase(v(IND2)) Then
                    swap(v(IND2), v(n))
                    n = n - 1
                    IND1 = 0
                End If
                IND2 = IND2 + 1
            Loop
        Loop
    End Sub

    'tri d'un tableau de valeur 
    Public Sub TriSng(ByRef n As Short, ByRef v() As Single, Optional ByVal SupprDoublons As Boolean = False, Optional ByVal eps As Single = 0)
        Dim ind1, ind2 As Short
        ind1 = 0
        Do While ind1 = 0
            ind1 = 1
            ind2 = 1
            Do Until ind2 > n - 1
                If v(ind2) > v(ind2 + 1) Then
                    swap(v(ind2), v(ind2 + 1))
                    ind1 = 0
                End If

                'enleve les doublons
                If SupprDoublons = True Then
                    If v(ind2 + 1) - v(ind2) <= eps Then
                        swap(v(ind2), v(n))
                        n = n - 1
                        ind1 = 0
                    End If
                End If

                ind2 = ind2 + 1
            Loop
        Loop
    End Sub

    'tri d'un tableau de valeur 
    Public Sub TriLng(ByRef n As Short, ByRef v() As Integer, Optional ByVal SupprDoublons As Boolean = False)
        Dim ind1, ind2 As Short
        ind1 = 0
        Do While ind1 = 0
            ind1 = 1
            ind2 = 1
            Do Until ind2 > n - 1
                If v(ind2) > v(ind2 + 1) Then
                    swap(v(ind2), v(ind2 + 1))
                    ind1 = 0
                End If

                'enleve les doublons
                If SupprDoublons = True Then
                    If v(ind2 + 1) = v(ind2) Then
                        swap(v(ind2), v(n))
                        n = n - 1
                        ind1 = 0
                    End If
                End If

                ind2 = ind2 + 1
            Loop
        Loop
    End Sub

    'tri d'un tableau de valeur 
    Public Sub TriInt(ByRef n As Short, ByRef v() As Short, Optional ByVal SupprDoublons As Boolean = False)
        Dim ind1, ind2 As Short
        ind1 = 0
        Do While ind1 = 0
            ind1 = 1
            ind2 = 1
            Do Until ind2 > n - 1
                If v(ind2) > v(ind2 + 1) Then
                    swap(v(ind2), v(ind2 + 1))
                    ind1 = 0
                End If
                'enleve les doublons
                If SupprDoublons = True Then
                    If v(ind2 + 1) = v(ind2) Then
                        swap(v(ind2), v(n))
                        n = n - 1
                        ind1 = 0
                    End If
                End If
                ind2 = ind2 + 1
            Loop
        Loop
    End Sub

    Public Sub TriDécroissant(ByRef n As Short, ByRef v() As Single, Optional ByVal SupprDoublons As Boolean = False, Optional ByVal eps As Single = 0)
        Dim ind() As Short
        Dim i As Short
        ReDim ind(n)
        For i = 1 To n
            v(i) = -v(i)
        Next
        tribul(n, v, ind, SupprDoublons, eps)
        For i = 1 To n
            v(i) = -v(i)
        Next

    End Sub

    'V=Vecteur de réel à trier
    'ind=Vecteur de rangement final
    Public Sub tribul2(ByRef n As Short, ByRef v() As Short, ByRef ind() As Short)
        Dim ind1, ind2 As Short
        ind1 = 0
        Do While ind1 = 0
            ind1 = 1
            ind2 = 1
            Do Until ind2 > n - 1
                If v(ind2) > v(ind2 + 1) Then
                    swap(v(ind2), v(ind2 + 1))
                    swap(ind(ind2), ind(ind2 + 1))
                    ind1 = 0
                End If
                'gestion des doublons
                If v(ind2 + 1) = v(ind2) Then
                    swap(v(ind2 + 1), v(n))
                    swap(ind(ind2 + 1), ind(n))
                    ind1 = 0
                    n = n - 1
                End If
                ind2 = ind2 + 1
            Loop
        Loop
    End Sub

    'TRI BULLE
    'Attention , ne modifie pas un tableau , mais construit un vecteur d'indice
    'V=Vecteur de réel à trier
    'ind=Vecteur de rangement final (tableau d'indice)
    '   sur une liste de référence v : (3;-5;-2;5), le vecteur indice ind créé est : 
    '   (2;3;4;1)
    '   on pourrait alors trier un tableau de reel 'vecref' d'un seul coup par (3;-5;-2;5)
    '   par vecref(ind(1),ind(2))
    Public Sub tribul(ByRef n As Short, ByRef v() As Single, ByRef ind() As Short, Optional ByVal SupprDoublons As Boolean = False, Optional ByVal eps As Single = 0)
        Dim ind1, ind2 As Short
        ind1 = 0
        Do While ind1 = 0
            ind1 = 1
            ind2 = 1
            Do Until ind2 > n - 1
                If v(ind2) > v(ind2 + 1) Then
                    swap(v(ind2), v(ind2 + 1))
                    swap(ind(ind2), ind(ind2 + 1))
                    ind1 = 0
                End If
                'enleve les doublons si le parametre est donné à true
                If SupprDoublons = True Then
                    If v(ind2 + 1) - v(ind2) <= eps Then
                        swap(v(ind2), v(n))
                        swap(ind(ind2), ind(n))
                        n = n - 1
                        ind1 = 0
                    End If
                End If
                ind2 = ind2 + 1
            Loop
        Loop
    End Sub

    'TRI BULLE
    'tri entier 
    Public Sub tribulINT(ByRef n As Short, ByRef v() As Short)
        Dim ind1, ind2 As Short
        ind1 = 0
        Do While ind1 = 0
            ind1 = 1
            ind2 = 1
            Do Until ind2 > n - 1
                If v(ind2) > v(ind2 + 1) Then
                    swap(v(ind2), v(ind2 + 1))
                    ind1 = 0
                End If
                ind2 = ind2 + 1
            Loop
        Loop
    End Sub

    'intersections
    '-------------
    'point d'intersection de 2 lignes 2D
    Public Function Pt_Intersection_2lignes(ByRef l1 As t_line2d, ByRef L2 As t_line2d, Optional ByRef er As Boolean = False) As point2D

        inter_dtes(l1.Deb.x, l1.Deb.y, l1.fin.x, l1.fin.y, L2.Deb.x, L2.Deb.y, L2.fin.x, L2.fin.y, Pt_Intersection_2lignes.x, Pt_Intersection_2lignes.y, er)

    End Function

    'calcule l'intersection d'une droite et d'un segment
    Public Function pt_inter_dte_seg(ByRef dte As t_line2d, ByRef seg As t_line2d, ByRef tol As Single, ByRef pos As e_PosSurSeg) As point2D

        'intersection entre droite dx,dy et un segment (ligne)s,ys,xf,yf
        'ip,jp = intersection
        'ni = true,si pas d'intersection
        'ni2 = true si le point d'inter est à l'exterieur du segment (+-tol)
        'pnew= coordonnees du point intersection si ni2 = false
        'pos = position du point sur le segment 
        '        pos_sur_seg(0) = point à l'extérieur
        '        pos_sur_seg(1) = point confondu avec ds
        '        pos_sur_seg(2) = point confondu avec sf
        '        pos_sur_seg(3) = point inclus dans ds , sf
        'tol = tolérance

        'pos = (0 tant que pas calculé) sinon 1,2 ou 3 

        Dim er As Boolean
        Dim pnew As point2D

        inter_dtes(dte.Deb.x, dte.Deb.y, dte.fin.x, dte.fin.y, seg.Deb.x, seg.Deb.y, seg.fin.x, seg.fin.y, pnew.x, pnew.y, er)

        If er Then
            pos = e_PosSurSeg.Pt_hors_Seg
        Else
            'verif si le point programme 'pnew' de coordonnée pnew.x,pnew.y est bien sur le segment ds,sf
            pos = PtSurSeg2D(pnew, seg.Deb, seg.fin, tol)
            pt_inter_dte_seg = pnew
            Exit Function
        End If

    End Function

    'calcule intersection de 2 droites - passant par 2 points 
    Public Sub inter_dtes(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal x3 As Single, ByVal y3 As Single, ByVal x4 As Single, ByVal y4 As Single, ByRef x As Single, ByRef y As Single, Optional ByRef er As Boolean = False)
        'er=true si pas solution  er=False Si solution
        'x,y = solution
        Dim a1, b1, a2, b2 As Single

        Dim c1 As Single
        Dim c2 As Single

        Dim d1 As Single
        Dim d2 As Single

        er = False

        If x1 = x2 Then

            If x3 = x4 Then
                'les 2 droites paralleles /x
                er = True
                Exit Sub
            End If

            'droite 1 verticale (porté par /Y)
            determ_equ2(x3, 1, y3, x4, 1, y4, b2, d2, er)
            If er Then Exit Sub

            x = x1
            y = b2 * x + d2
            Exit Sub
        End If

        'droite 2 verticale (portée par /Y)
        If x3 = x4 Then
            determ_equ2(x1, 1, y1, x2, 1, y2, a1, c1, er)
            If er Then Exit Sub

            x = x3
            y = a1 * x + c1
            Exit Sub
        End If

        ' cas général
        determ_equ2(x1, 1, y1, x2, 1, y2, a1, c1, er)
        If er Then Exit Sub

        determ_equ2(x3, 1, y3, x4, 1, y4, b2, d2, er)
        If er Then Exit Sub

        If a1 = b2 Then
            'pas d ' intersection
            'droites parallele
            er = True
            Exit Sub
        End If

        'calcul de l'intersection
        determ_equ2(a1, -1, -c1, b2, -1, -d2, x, y, er)

    End Sub

    'calcule l intersection de 2 SEGMENT 
    '-----------------------------------
    Public Function pt_inter_2seg(ByRef l1 As t_line2d, ByRef L2 As t_line2d, ByRef intersection As Boolean) As point2D
        Dim erInter, erP1, erp2 As Boolean
        Dim pinter As point2D
        Dim pos1, pos2 As e_PosSurSeg

        'intersection des 2 droites(portées par les 2 segments)
        inter_dtes(l1.Deb.x, l1.Deb.y, l1.fin.x, l1.fin.y, L2.Deb.x, L2.Deb.y, L2.fin.x, L2.fin.y, pinter.x, pinter.y, erInter)

        'si pas d'intersection ,il n y a pas intersection
        If erInter Then
            intersection = False
            Exit Function
        End If

        'cherche si le point d'inter se trouve bien sur le premier segment  (tol=+-1mm)
        pos1 = PtSurSeg2D(pinter, l1.Deb, l1.fin, 0.001)

        'cherche si le point d'inter se trouve bien sur le 2eme segment  (tol=+-1mm)
        pos2 = PtSurSeg2D(pinter, L2.Deb, L2.fin, 0.001)

        'il y a intersection si les points d'inter se trouvent sur les 2 segments 
        intersection = (pos1 <> e_PosSurSeg.Pt_hors_Seg) And (pos2 <> e_PosSurSeg.Pt_hors_Seg)

        pt_inter_2seg = pinter

    End Function

    Public Sub determ_equ2(ByVal a1 As Single, ByVal b1 As Single, ByVal C1 As Single, ByVal a2 As Single, ByVal b2 As Single, ByVal c2 As Single, ByRef x As Single, ByRef y As Single, ByRef er As Boolean)
        Dim D As Single
        D = a1 * b2 - a2 * b1
        If D = 0 Then
            er = True
            'PAS DE SOLUTION
            Exit Sub
        End If
        er = False
        x = (C1 * b2 - c2 * b1) / D
        y = (a1 * c2 - a2 * C1) / D

    End Sub

    'test si un point x,y est sur une droite processant par les points Deb,fin,
    'xy : point testé
    'Deb, fin : point dans repere global
    'precision en metre
    Public Function xy_on_line_precision(ByRef Deb As point2D, ByRef fin As point2D, ByVal X As Double, ByVal Y As Double, ByVal precision_metre As Single) As Boolean
        Dim l, l1, l2 As Single
        Dim x1, y1 As Single
        Dim x2, y2 As Single

        x1 = Deb.x
        y1 = Deb.y

        x2 = fin.x
        y2 = fin.y

        l = Math.Sqrt((x2 - x1) ^ 2 + (y2 - y1) ^ 2)

        l1 = Math.Sqrt((X - x1) ^ 2 + (Y - y1) ^ 2)

        l2 = Math.Sqrt((x2 - X) ^ 2 + (y2 - Y) ^ 2)

        xy_on_line_precision = Math.Abs(l - (l1 + l2)) < precision_metre

    End Function

    Public Function xy_on_line(ByRef Deb As point2D, ByRef fin As point2D, ByVal X As Double, ByVal Y As Double, Optional ByVal precision_metre As Single = 0.02) As Boolean
        xy_on_line = xy_on_line_precision(Deb, fin, X, Y, precision_metre)
    End Function

    'point en coordonnees locales X/Y
    Public Function Point_axelocal_2pt(ByRef p0 As point2D, ByRef p1 As point2D, ByVal x As Double, Optional ByVal y As Double = 0) As point2D
        'renvoi point x/y du repere (p0,p1) intensé en metre
        '(Pour un rectangle PAR EXEMPLE , x/y renvoi le point en face de la base et de la hauteur du rectangle)
        'positif en 1 et en dessous de 1
        Dim rapX, rapY, Longueur As Single
        Longueur = GetDistance(p0, p1)
        If Longueur = 0 Then
            Point_axelocal_2pt = p0
            Exit Function
        End If

        rapX = x / Longueur
        rapY = y / Longueur

        Point_axelocal_2pt.x = p0.x + (p1.x - p0.x) * rapX - (p1.y - p0.y) * rapY
        Point_axelocal_2pt.y = p0.y + (p1.x - p0.x) * rapY + (p1.y - p0.y) * rapX
    End Function

    'renvoi les points extremites d'une ligne1d
    'L : ligne 2d entrant
    'ratio : positif en 1 et en dessous de 1
    Public Function Point_xlocalrapport_line2d(ByRef l As t_line2d, ByVal rapport As Double) As point2D
        Point_xlocalrapport_line2d = Point_xlocalrapport_2pt(l.Deb, l.fin, rapport)
    End Function

    Public Function Point_proj_pt_2pt(ByRef p1 As point2D, ByRef p2 As point2D, ByRef pPROJ As point2D, Optional ByRef xlocal As Single = -99999, Optional ByRef ylocal As Single = -99999) As point2D
        'renvoi la projection du point pPROJ sur la droite p1,p2
        'pPROJ : point à projeté
        projPtDt(p1.x, p1.y, p2.x, p2.y, pPROJ.x, pPROJ.y, Point_proj_pt_2pt.x, Point_proj_pt_2pt.y, xlocal, ylocal)
    End Function


    Public Function Point_xlocalrapport_2pt(ByRef p0 As point2D, ByRef p1 As point2D, ByVal rapport As Double) As point2D
        'renvoi point de la ligne P0,p1 par rapport
        Dim difx, dify, Longueur As Single
        difx = p1.x - p0.x
        dify = p1.y - p0.y
        Longueur = GetDistance(p0, p1)
        If Longueur = 0 Then
            Point_xlocalrapport_2pt = p0
            Exit Function
        End If

        Longueur = Longueur * rapport / Longueur
        Point_xlocalrapport_2pt.x = p0.x + difx * Longueur
        Point_xlocalrapport_2pt.y = p0.y + dify * Longueur
    End Function

    Public Function Pt_milieu(ByRef p0 As point2D, ByRef p1 As point2D) As point2D
        'renvoi point milieu de 2 points
        Pt_milieu = Point_xlocalrapport_2pt(p0, p1, 0.5)
    End Function

    Public Function Pt_MilieuLigne(ByRef l As t_line2d) As point2D
        Pt_MilieuLigne = Point_xlocalrapport_2pt(l.Deb, l.fin, 0.5)
    End Function

    'parallèle à un point
    '--------------------
    'cree une ligne p1deb,p1fin parallele à la ligne p0deb,p0fin
    'à la distance dist

    'ligne parallele matheMatic
    '     ^p2  p4
    '     l1   l2   .p5
    '   p0✫ l3   l4  d1
    '     v p1 p3  .p6
    Public Sub Parall_2pt_2pt(ByRef p00deb As point2D, ByRef p00fin As point2D, ByVal dist As Double, ByRef p1deb As point2D, ByRef p1fin As point2D)

        Dim ox, oy As Single
        Dim dx, dy As Single
        With p00deb
            ox = .x
            oy = .y
        End With
        With p00fin
            dx = .x - ox
            dy = .y - oy
        End With

        'cas d'une ligne nulle
        If dx = 0 And dy = 0 Then
            p1deb = p00deb
            p1fin = p00fin
            Exit Sub
        End If

        Dim lui As Single
        lui = dist / Math.Sqrt(dx * dx + dy * dy)
        dy = dy * lui
        dx = dx * lui
        p1deb.x = ox - dy
        p1deb.y = oy + dx
        p1fin.x = p00fin.x - dy
        p1fin.y = p00fin.y + dx

    End Sub
    Public Sub Ligne_2dy_2pt(ByRef p00deb As point2D, ByRef p00fin As point2D, ByVal DYdeb As Single, ByVal DYfin As Single, ByRef p1deb As point2D, ByRef p1fin As point2D)
        Dim ox, oy As Single
        Dim dx, dy As Single
        Dim nx, ny As Single
        Dim xa, ya As Single
        With p00deb
            ox = .x
            oy = .y
        End With
        With p00fin
            dx = .x - ox
            dy = .y - oy
        End With

        'cas d'une ligne nulle
        If dx = 0 And dy = 0 Then
            p1deb = p00deb
            p1fin = p00fin
            Exit Sub
        End If
        Dim di As Single

        di = Math.Sqrt(dx * dx + dy * dy)

        Dim dy1 As Single
        dy1 = DYdeb / di
        nx = dy * dy1
        ny = dx * dy1
        p1deb.x = ox - nx
        p1deb.y = oy + ny
        dy1 = DYfin / di
        xa = dy * dy1
        ya = dx * dy1
        p1fin.x = p00fin.x - xa
        p1fin.y = p00fin.y + ya

    End Sub

    'ligne parallele matheMatic en fonction d'une autre ligne
    '        ^L0      ^L2
    '      p3--y2x2--p4
    '  L3  x2y1 (dp) y2x1   L1 
    '  d1  | x1y1 ³-x1y2|   d3
    '    x3y2 (b2) x4y1
    '      p2--x3x4--p1
    '     v    L4      v
    'x1y1,x2y2=coordonnees de la ligne 0
    'dist : +(Angoraire) ou - (horaire)
    '   l2 = +d3
    '   l4 = -d1
    Public Function Parall_Line2d_Line2d(ByRef L0 As t_line2d, ByVal dist As Double) As t_line2d
        Parall_2pt_2pt(L0.Deb, L0.fin, dist, Parall_Line2d_Line2d.Deb, Parall_Line2d_Line2d.fin)
    End Function
    Public Function Parall_Line2d_2pt2d(ByRef p0deb As point2D, ByRef p0fin As point2D, ByVal dist As Double) As t_line2d


        Parall_2pt_2pt(p0deb, p0fin, dist, Parall_Line2d_2pt2d.Deb, Parall_Line2d_2pt2d.fin)

    End Function

    '-----------------------------------------------------------------
    Public Function LineL_Parall_LineL_1P(ByRef L0 As t_line2d, ByRef p As point2D) As t_line2d
        'retourne la parallele à la ligne L0 passant par P
        '---------------------------------
        Dim dx, dy As Single
        Dim pp As t_line2d
        Dim pProj As point2D

        'calcul de la projection sur la ligne en X/Y
        pProj = Point_proj_pt_2pt(L0.Deb, L0.fin, p)

        'ecart en X/Y entre le projeté et le point
        dx = p.x - pProj.x
        dy = p.y - pProj.y

        'translation de chaque extremite de L0 du meme ecart
        pp = L0
        P0_add(pp.Deb, dx, dy)
        P0_add(pp.fin, dx, dy)

        LineL_Parall_LineL_1P = pp

    End Function

    Public Function LineL_Perpen_LineL_1P(ByRef L0 As t_line2d, ByRef p As point2D) As t_line2d
        'retourne la LineL_Perpen_LineL_1P à la ligne L0 passant par P
        '---------------------------------
        Dim dx, dy As Single
        Dim pp As t_line2d

        pp = L0
        'ecart en X/Y entre la fin de la ligne et son debut - invertion 
        dx = pp.fin.x - pp.Deb.x
        dy = pp.fin.y - pp.Deb.y
        pp.fin = Pt_add(pp.Deb, -dy, dx)

        LineL_Perpen_LineL_1P = LineL_Parall_LineL_1P(pp, p)

    End Function

    'VITESSE
    '------------
    'carrée
    Public Function car(ByVal X As Single) As Single
        car = X * X
    End Function

    'ordre 3
    Public Function cub(ByVal X As Single) As Single
        cub = X * X * X
    End Function

    'norme d'un vecteur 2D
    Public Function NormeQ2D(ByRef a As vecteur2D) As Single
        NormeQ2D = Math.Sqrt(a.x * a.x + a.y * a.y)
    End Function

    'calcule le vecteur normé de V
    Function VecteurNormé(ByRef v As vecteur2D) As vecteur2D
        Dim n As Single
        n = NormeQ2D(v)
        If n > 0 Then
            VecteurNormé.x = v.x / n
            VecteurNormé.y = v.y / n
        End If
    End Function

    'produit scalaire et vectoriel
    '-----------------------------------------------

    Public Function AngRAD_3p(ByRef pn As point2D, ByRef p0 As point2D, ByRef p As point2D) As Single
        'angle orienté entre trois points(sens trigo)
        Dim cos12, V1, V2 As vecteur2D
        V1.x = pn.x - p0.x
        V1.y = pn.y - p0.y
        V2.x = p.x - pn.x
        V2.y = p.y - pn.y
        AngRAD_3p = AngleVect2D(V1, V2)
    End Function

    'Angle entre 3 points
    Public Function Angle_3points(ByRef p0 As point2D, ByRef p1 As point2D, ByRef p2 As point2D, Optional ByRef NoModuloPI As Boolean = False, Optional ByRef cosV1V2 As Single = 0, Optional ByRef sinV1V2 As Single = 0) As Single

        Dim V1, V2 As vecteur2D
        V1.x = p1.x - p0.x
        V1.y = p1.y - p0.y
        V2.x = p2.x - p0.x
        V2.y = p2.y - p0.y

        Angle_3points = AngleVect2D(V1, V2, cosV1V2, sinV1V2)

        If NoModuloPI = False Then
            Select Case Angle_3points
                Case Is > 3.14159265358979
                    Angle_3points = 2 * 3.14159265358979 - Angle_3points
                Case Is < -3.14159265358979
                    Angle_3points = Angle_3points - 2 * 3.14159265358979
            End Select
        End If

    End Function

    'angle entre 2 droites en radians
    'angle = A1A2 | B1B2 = entre - PI et + PI
    Public Function Angle_2line(ByRef l1 As t_line2d, ByRef L2 As t_line2d, Optional ByRef cosV1V2 As Single = 0, Optional ByRef sinV1V2 As Single = 0) As Single
        Dim V1, V2 As vecteur2D
        V1.x = l1.fin.x - l1.Deb.x
        V1.y = l1.fin.y - l1.Deb.y
        V2.x = L2.fin.x - L2.Deb.x
        V2.y = L2.fin.y - L2.Deb.y
        Angle_2line = AngleVect2D(V1, V2, cosV1V2, sinV1V2)
    End Function

    Public Function AngleVect2D(ByRef V1 As vecteur2D, ByRef V2 As vecteur2D, Optional ByRef cosV1V2 As Single = 0, Optional ByRef sinV1V2 As Single = 0) As Single
        'angle entre 2 vecteurs V1V2
        '---------------------------
        'angle positif si angle dans le sens trigo (+ on va vers la droite, + on descend) 
        'angle en radian (0 à Pi) pour angle positif, (0 à -Pi) sinon
        'la convention 2 points est donc A1B1| A2B2
        Dim n1, n2 As Single
        n1 = NormeQ2D(V1)
        n2 = NormeQ2D(V2)
        If n1 < EPSILON_CAO Or n2 < EPSILON_CAO Then Exit Function

        'angle entre 2 vecteurs V1V2
        cosV1V2 = PrdScal2D(V1, V2) / (n1 * n2)
        sinV1V2 = PrdVect2D(V1, V2) / (n1 * n2)
        AngleVect2D = angle_radian(cosV1V2, sinV1V2)

    End Function

    Public Function PrdScal2D(ByRef a As vecteur2D, ByRef b As vecteur2D) As Single
        PrdScal2D = a.x * b.x + a.y * b.y
    End Function

    Public Function PrdVect2D(ByRef a As vecteur2D, ByRef b As vecteur2D) As Single
        PrdVect2D = a.x * b.y - a.y * b.x
    End Function

    'affectation , definition des points2d
    '------------------------------------
    Public Function xy2p(ByVal x As Single, ByVal y As Single) As point2D
        xy2p.x = x
        xy2p.y = y
    End Function

    'definition d'une ligne 2d à partir de 2 t_point2d
    Public Function c_2point2d_line2d(ByRef p0 As point2D, ByRef p1 As point2D) As t_line2d
        c_2point2d_line2d.Deb = p0
        c_2point2d_line2d.fin = p1
    End Function

    'symetrie d'un t_point2d par rapport à une ligne
    '       tP(xp,yp)
    '          /|\
    '           |
    '----tP11(xProj,yProj)----
    '           |
    '          \|/
    '       tPsym(2xProj-xp,2yProj-yp)
    Public Function Pt_SymLigne(ByRef p0 As point2D, ByRef p1 As point2D, ByRef PP As point2D) As point2D
        Dim ligne2d As t_line2d
        Dim pProj, pSym, lster As point2D
        lster = PP
        ligne2d = c_2point2d_line2d(p0, p1)
        'projection du point p sur la ligne L0
        pProj = ProjPtLine(ligne2d, lster)

        'symetrie du point
        lster.x = pProj.x + (pProj.x - lster.x)
        lster.y = pProj.y + (pProj.y - lster.y)
        Pt_SymLigne = lster
    End Function


    Public Function pt_zone(ByRef p As point2D, ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single) As Boolean
        pt_zone = (Xmin <= p.x And p.x <= Xmax And Ymin <= p.y And p.y <= Ymax)
    End Function

    Public Function dist(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single) As Single
        Dim dxj, dyj As Single
        'renvoi distance entre  2 points du plan
        dxj = x2 - x1
        dyj = y2 - y1
        dist = Math.Sqrt(dxj * dxj + dyj * dyj)
    End Function

    Public Function dist_2P(ByRef p1 As point2D, ByRef p2 As point2D) As Single
        'renvoi distance entre  2 points du plan
        dist_2P = dist(p1.x, p1.y, p2.x, p2.y)
    End Function

    Public Function PtSurVertexPoly2D(ByRef p As point2D, ByRef poly() As point2D, ByRef Np As Short, Optional ByRef tol As Single = 0.001) As Boolean
        'tol=tolerance = +- 1mm
        Dim iPoly As Short
        For iPoly = 1 To Np
            If PCONFONDUS(p, poly(iPoly), tol) Then Return True
        Next
        Return False
    End Function
    ' "Test si le point P est sur le bord d'un polygone"
    Public Function PtSurPoly2D(ByRef p As point2D, ByRef poly() As point2D, ByRef npoly As Short, Optional ByRef tol As Single = 0.001, Optional ByRef nubord As Short = 0) As e_PosSurPoly2d

        'tol=tolerance = +- 1mm
        'En sortie:
        '   ext_Poly le point est à l'extérieur du polygone
        '   sur_poly le point est confondu avec un bord ou un pt du bord du polygone
        '   int_poly le point est dans le polygone
        'nubord = Bord + Dir sur lequel se trouve le point
        'Comptage des passages

        Dim redu, isuiv, isgn As Short
        Dim c2(2) As Short
        Dim pos As e_PosSurSeg

        'Saut rapide si le point est hors de l'encombrement

        Dim pmin, pmax, segP1, segP2 As point2D

        Call EnvlpPoly2D(poly, npoly, pmin, pmax)

        If PtDansEnvlp2D(p, pmin, pmax, tol) = 0 Then
            PtSurPoly2D = e_PosSurPoly2d.ext_Poly
            Exit Function
        End If

        c2(0) = 0
        c2(1) = 0
        c2(2) = 0

        'Comparaison de le point P par rapport à tous les bords du poly
        For redu = 1 To npoly

            segP1 = poly(redu)
            isuiv = IIf(redu < npoly, redu + 1, 1)
            segP2 = poly(isuiv)

            'Position du point par rapport au segment
            pos = PtSurSeg2D(p, segP1, segP2, tol)

            If pos <> e_PosSurSeg.Pt_hors_Seg Then
                'Le point est confondu avec un bord ou un pt du bord du polygone
                PtSurPoly2D = e_PosSurPoly2d.sur_poly
                Select Case pos
                    Case e_PosSurSeg.Pt_Sur_Seg
                        nubord = redu
                    Case e_PosSurSeg.Pt_fin_Seg
                        nubord = -isuiv
                    Case e_PosSurSeg.Pt_debut_Seg
                        nubord = -redu
                End Select
                Exit Function
            End If

            'Comptage du cote du point par rapport à chaque segment
            Dim AP As vecteur2D
            Dim ab As vecteur2D
            AP = vecteur2D_Renamed(segP1, p)
            ab = vecteur2D_Renamed(segP1, segP2)
            isgn = Math.Sign(PrdVect2D(ab, AP))
            c2(isgn + 1) += 1

        Next

        'Si le point est toujours du meme cote de tous les segments,
        'il est interne au polygone. Sinon il est externe au polygone

        If c2(0) = 0 Or c2(2) = 0 Then
            PtSurPoly2D = e_PosSurPoly2d.int_poly
        Else
            PtSurPoly2D = e_PosSurPoly2d.ext_Poly
        End If

    End Function

    'RENVOIE VECTEUR P1->P2
    Public Function vecteur2D_Renamed(ByRef p1 As point2D, ByRef p2 As point2D) As vecteur2D
        vecteur2D_Renamed.x = p2.x - p1.x
        vecteur2D_Renamed.y = p2.y - p1.y
    End Function

    'Procedure de test de la position d'un point p sur le segment p1 p2
    'En sortie : position par rapport au segment
    '   0 si pas sur le segment
    '       P2
    ' vp2/   /vp1
    '   /P1
    '  /-vseg->
    'p3
    ' vp2*vp1 = positif et vp1*vseg negatif
    Public Function PtSurSeg2D(ByRef p As point2D, ByRef p1 As point2D, ByRef p2 As point2D, Optional ByRef tol As Single = 0.001) As e_PosSurSeg

        ' Test de l'envelloppe (le domaine)

        Dim pmin, pmax As point2D
        EnvlpSeg2D(p1, p2, pmin, pmax)
        If Not PtDansEnvlp2D(p, pmin, pmax, tol) Then
            PtSurSeg2D = e_PosSurSeg.Pt_hors_Seg
            Exit Function
        End If

        'on gere le cas ou le segment est sa confusion pres = point
        If PCONFONDUS(p, p1, tol) Then
            PtSurSeg2D = e_PosSurSeg.Pt_debut_Seg
            Exit Function
        End If
        If PCONFONDUS(p, p2, tol) Then
            PtSurSeg2D = e_PosSurSeg.Pt_fin_Seg
            Exit Function
        End If
        If PCONFONDUS(p1, p2, tol) Then
            PtSurSeg2D = e_PosSurSeg.Pt_hors_Seg
            Exit Function
        End If

        '       P2
        ' vp2/   /vp1
        '   /P1
        '  /-vseg->
        'p3

        Dim vP1, vp2, vseg, vSeg2 As vecteur2D
        Dim lseg, coef, coef2, PrdVect As Single


        vseg = vecteur2D_Renamed(p1, p2)
        vSeg2 = vecteur2D_Renamed(p2, p1)

        vP1 = vecteur2D_Renamed(p1, p)
        vp2 = vecteur2D_Renamed(p2, p)


        'Longueur du segment
        lseg = NormeQ2D(vseg)
        If lseg = 0 Then
            PtSurSeg2D = e_PosSurSeg.Pt_hors_Seg
            Exit Function
        End If

        'vp1*vseg
        coef = PrdScal2D(vseg, vP1) / lseg
        coef2 = PrdScal2D(vSeg2, vp2) / lseg
        'on test si le produit est positf
        If coef > 0 And coef2 > 0 Then

            'Calcul du produit vectoriel
            If coef < coef2 Then
                PrdVect = PrdVect2D(vseg, vP1) / lseg
            Else
                PrdVect = PrdVect2D(vSeg2, vp2) / lseg
            End If

            If Math.Abs(PrdVect) < tol Then
                PtSurSeg2D = e_PosSurSeg.Pt_Sur_Seg
                Exit Function
            End If
        End If

        'sortie
        PtSurSeg2D = e_PosSurSeg.Pt_hors_Seg

    End Function

    'Determination de l'envelloppe rectangulaire d'un polygone
    Public Sub EnvlpPoly2D(ByRef poly() As point2D, ByRef npoly As Short, ByRef Pmin As point2D, ByRef pmax As point2D)
        Dim iPnt As Short
        pmax.x = poly(1).x
        Pmin.x = poly(1).x
        pmax.y = poly(1).y
        Pmin.y = poly(1).y
        For iPnt = 2 To npoly
            Pmin.x = mini(Pmin.x, poly(iPnt).x)
            pmax.x = maxi(pmax.x, poly(iPnt).x)
            Pmin.y = mini(Pmin.y, poly(iPnt).y)
            pmax.y = maxi(pmax.y, poly(iPnt).y)
        Next
    End Sub

    Public Function PtDansEnvlp2D(ByRef p As point2D, ByRef Pmin As point2D, ByRef pmax As point2D, Optional ByRef tol As Single = 0.001) As Short

        If p.x > pmax.x + tol Then Return 0
        If p.x < Pmin.x - tol Then Return 0
        If p.y > pmax.y + tol Then Return 0
        If p.y < Pmin.y - tol Then Return 0
        Return 1

    End Function

    Public Sub EnvlpSeg2D(ByRef p1 As point2D, ByRef p2 As point2D, ByRef Pmin As point2D, ByRef pmax As point2D)
        If p1.x > p2.x Then
            pmax.x = p1.x
            Pmin.x = p2.x
        Else
            pmax.x = p2.x
            Pmin.x = p1.x
        End If

        If p1.y > p2.y Then
            pmax.y = p1.y
            Pmin.y = p2.y
        Else
            pmax.y = p2.y
            Pmin.y = p1.y
        End If
    End Sub


    'Addition de deux points
    '-----------------------
    'someOM,SOM(vecteur pos,vect directeur, vecteur coef)
    Public Function Pt_add_v(ByRef p0 As point2D, ByRef v As vecteur2D, Optional ByRef coef As Single = 1) As point2D
        Pt_add_v.x = p0.x + v.x * coef
        Pt_add_v.y = p0.y + v.y * coef
    End Function

    Public Function Pt_add_pol(ByRef p0 As point2D, ByVal r As Single, ByVal ang_degré As Single, Optional ByRef Unit_Is_Rad As Boolean = False) As point2D
        'p0 point de depart
        'ajoute la composante polaire rayon ang_degré r par rapport à l'axe Ox
        Dim ang_rad As Single
        If Unit_Is_Rad Then
            ang_rad = ang_degré
        Else
            ang_rad = D2R(ang_degré)
        End If

        Pt_add_pol.x = p0.x + r * Math.Cos(ang_rad)
        Pt_add_pol.y = p0.y + r * Math.Sin(ang_rad)
    End Function

    Public Sub P0_add(ByRef p0 As point2D, ByRef dX As Single, ByRef dy As Single)
        p0.x = p0.x + dX
        p0.y = p0.y + dy
    End Sub

    Public Function Pt_add(ByRef p0 As point2D, ByRef dX As Single, ByRef dy As Single) As point2D
        Pt_add.x = p0.x + dX
        Pt_add.y = p0.y + dy
    End Function

    'test si 2 segments p1p2 et p3p4 sont confondus
    Public Function SegConf2D(ByRef p1 As point2D, ByRef p2 As point2D, ByRef p3 As point2D, ByRef p4 As point2D, Optional ByRef tol As Single = 0.001) As Short

        If PCONFONDUS(p1, p3, tol) And PCONFONDUS(p2, p4, tol) Then Return 1
        If PCONFONDUS(p1, p4, tol) And PCONFONDUS(p2, p3, tol) Then Return 1

    End Function

    '                   P2                              P3
    '                  /                                 \
    '               p1/                                   \p4
    'test si 2 droites p1p2 et p3p4 sont confondues or n'ont pas de pt en commun
    Public Function DtConf2D(ByRef p1 As point2D, ByRef p2 As point2D, ByRef p3 As point2D, ByRef p4 As point2D, Optional ByRef tol As Single = 0.001) As Short
        Dim er As Boolean
        Dim pinter As point2D

        inter_dtes(p1.x, p1.y, p2.x, p2.y, p3.x, p3.y, p4.x, p4.y, pinter.x, pinter.y, er)

        If er Then
            'pas d'intersection
            If DistPtDt(p1.x, p1.y, p2.x, p2.y, p3.x, p3.y) < tol Then Return 1
        End If

    End Function

    'Coupure d'un polygone simple par un segment
    'Description
    '------------
    'Traiter le cas où le segment coupe le poly en un seul point 
    'Entrée
    'Np     = Nbre de points du polygone coupant
    'Poly   =liste des coordonnées du polygone coupant  
    'tol    = Tolérance
    'p1,p2  = Points definissant le segment
    'En Sortie
    'coupe=VRAI si le polygone est coupé en 2p: (p1P2)IntPoly(P1P2) = 2pts ou plus
    '       FAUX S'il n'y a pas suffisament de points d'intersection ( 1p , 0p,...)

    Public Sub CoupePolyParSeg2D(ByRef Np As Short, ByRef poly() As point2D, ByRef tol As Single, ByRef p1 As point2D, ByRef p2 As point2D, ByRef fcoupe As Boolean, ByRef np1 As Short, ByRef poly1() As point2D, ByRef np2 As Short, ByRef poly2() As point2D)

        Const NptSegMax As Short = 10
        Const NptPolyMAX As Short = 101
        Dim pt As point2D 'point d'intersection
        Dim CoordLigOK(NptSegMax) As t_line2d
        Dim ipt, psect() As point2D
        Dim indseg() As Short
        Dim n, nsect As Short
        Dim nu, nuptcreux As Short
        Dim er As Boolean
        Dim pos() As e_PosSurSeg
        Dim cdeb As Short
        Dim pnew() As point2D
        Dim cadr() As Short
        Dim cfin As Short
        Dim nuptint As Short
        Dim pos1, pos2 As e_PosSurPoly2d
        Dim VERIF As Boolean
        ReDim psect(NptSegMax), indseg(2), pos(2)
        ReDim pnew(NptPolyMAX + 1), cadr(NptPolyMAX + 1)
        'on teste tout les cas difficiles qui pourrait faire planté l'algo
        'segment et polygone présentant déjà des segments confondus

        fcoupe = False
        np1 = 0
        np2 = 0

        'tranformation du polygone en segments=t_line2d
        For n = 1 To Np
            CoordLigOK(n).Deb = poly(n)
            If n = Np Then
                CoordLigOK(n).fin = poly(1)
            Else
                CoordLigOK(n).fin = poly(n + 1)
            End If
        Next

        'cas où le seg coupant se trouve sur le seg coupé ou lui est coincident
        '------------------------
        'verif coincidence du segment coupanT avec les segments coupés.
        Dim ligne As t_line2d
        ligne.Deb = p1
        ligne.fin = p2
        For n = 1 To Np
            If DtConf2D(CoordLigOK(n).Deb, CoordLigOK(n).fin, ligne.Deb, ligne.fin, tol) = 1 Then Exit Sub
        Next

        Dim pdeb_int, pfun_int As e_PosSurPoly2d

        'si une extremite du segment est à l'interieur du polygone,
        'le segment est prolongé de part et d'autre
        '-------------------------------------------------------------
        '   PtSurPoly2D : ext_Poly le point est à l'extérieur du polygone
        '                 sur_poly le point est confondu avec un bord ou un pt du bord du polygone
        '                 int_poly le point est dans le polygone

        pdeb_int = PtSurPoly2D(p1, poly, Np, tol)
        pfun_int = PtSurPoly2D(p2, poly, Np, tol)

        If pdeb_int = e_PosSurPoly2d.int_poly Or pfun_int = e_PosSurPoly2d.int_poly Then
            ligne.Deb = Point_xlocalrapport_2pt(p2, p1, 50)
            ligne.fin = Point_xlocalrapport_2pt(p1, p2, 50)
        Else
            ligne.Deb = p1
            ligne.fin = p2

        End If

        '-------------------------------------------------------------------
        ' Cette deuxieme étape consiste à calculer les points d'inter 
        '   on test pour chaque ligne 
        '-------------------------------------------------------------------
        'boucle pour une ligne
        nsect = 0
        For n = 1 To Np
            'calcul du point d'inter
            ipt = pt_inter_2seg(CoordLigOK(n), ligne, er)

            If er Then
                'Verif si le point n'a pas deja été enregistré , auquel cas pas la peine de continuer
                VERIF = True
                For nu = 1 To nsect
                    If PCONFONDUS(ipt, psect(nu), tol) Then
                        VERIF = False
                        Exit For
                    End If
                Next
                'le pt d'inter existe , il a deja été enregistré,on le traite plus
                If VERIF = True Then
                    'Nouveau pt d'inter
                    nsect = nsect + 1
                    'score l'emplacementdu pt de découpage par rapport à CoordLigOK afin
                    ' de le repercuter dans poly1 et poly2
                    pos(nsect) = PtSurSeg2D(ipt, CoordLigOK(n).Deb, CoordLigOK(n).fin, tol)
                    psect(nsect) = ipt
                    indseg(nsect) = n
                    If nsect = 2 Then Exit For
                End If
            End If
        Next n

        'On n'autorise pas couper un poly avec 1 seul pt
        If nsect < 2 Then Exit Sub

        COMMUN.tmp_NoMsg = True

        '---------------------------------
        'Construction des 2 polys de decoupe
        'nsect=2   : on a le seg de coupe passant par psect(1),psect(2)
        '           : indseg(nsect)=ligne intersectée
        '           : pos(nsect)= position de ipt par rapport au segment
        nuptcreux = Np 'nuptcreux = nombre de points de pnew

        For n = 1 To Np
            pnew(n) = poly(n)
        Next

        For n = 1 To NptPolyMAX + 1
            cadr(n) = 0
        Next

        'Signe les points par cadran
        '           -1 = point de coupe
        '            2 = point de poly2
        '            0 = pas classé
        For nu = 1 To 2
            'poly avt suivant
            If indseg(nu) = nuptcreux Then
                cdeb = nuptcreux
                cfin = 1
            Else
                cdeb = indseg(nu)
                cfin = indseg(nu) + 1
            End If
            Select Case pos(nu)
                Case e_PosSurSeg.Pt_debut_Seg
                    'Si le Pt est confondu avec un point du bord 
                    cadr(cdeb) = -1
                Case e_PosSurSeg.Pt_Sur_Seg
                    'Ajout de ipt dans le amas
                    'decalage des valeurs de pnew(cfin à nuptcreux)
                    For n = nuptcreux To cfin Step -1
                        pnew(n + 1) = pnew(n)
                        cadr(n + 1) = cadr(n)
                    Next
                    'ajout de ptint
                    pnew(cfin) = psect(nu)
                    cadr(cfin) = -1
                    nuptcreux = nuptcreux + 1
                    'Evite l'autocroisement des 2 partie :
                    'indice supérieur à celui en cours
                    If nu = 1 Then indseg(2) += 1
                Case e_PosSurSeg.Pt_fin_Seg
                    cadr(cfin) = -1
            End Select
        Next

        'Partie 2 allant du premier point de coupe au suivant
        np2 = 0

        For n = 1 To nuptcreux
            If cadr(n) Then
                np2 = 1
                poly2(np2) = pnew(n)
                For nu = n + 1 To nuptcreux
                    np2 = np2 + 1
                    poly2(np2) = pnew(nu)
                    If cadr(nu) Then Exit For
                    cadr(nu) = 2
                Next
                Exit For
            End If
        Next

        'poly 1 est constitué de la partie restante
        np1 = 0
        For n = 1 To nuptcreux
            If cadr(n) <> 2 Then
                If np1 < UBound(poly1) Then
                    np1 = np1 + 1
                    poly1(np1) = pnew(n)
                End If
            End If
        Next

        fcoupe = (np1 > 2) And (np2 > 2)

    End Sub

    'gestion  des angles exprimés en radian dans le repere standard
    'teste si deux angles sont egaux (modulo PI)
    '--------------------------------------------
    Public Function AngleEgal(ByRef ang1 As Single, ByRef ang2 As Single, ByRef tol As Single) As Boolean
        Dim i As Short
        For i = -1 To 1
            If Math.Abs(ang1 - ang2 + 3.14159265358979 * i) < tol Then
                AngleEgal = True
                Exit Function
            End If
        Next
    End Function

    'Interpolations de points
    '------------------------
    'interpolation des valeurs de x entre (x1,y1) et (x2,y2)
    Public Function interpol_y(ByRef x As Single, ByRef x1 As Single, ByRef y1 As Single, ByRef x2 As Single, ByRef y2 As Single) As Single
        If x2 - x1 = 0 Then
            Exit Function
        End If
        interpol_y = y1 + (x - x1) / (x2 - x1) * (y2 - y1)
    End Function


    'interpolation lineaire des points d'une courbe donnée par interpolation
    Public Function interpol_courbeXY(ByRef X As Single, ByRef n As Short, ByRef XX() As Single, ByRef YY() As Single, Optional ByRef Interpol_HorsPoints As Boolean = False) As Single
        'courbe de n pts
        'X : != de XX()
        'xx(n)
        'interpol_HorsPoint = TRUE --> en dehors des points [xx(1)*xx(n)] , on interpole en fonction de la xx(1)-xx(2) ou xx(n-1)-xx(n)
        '-------------------

        'cas particulier du premier et dernier points
        If Interpol_HorsPoints Then
            If X <= XX(1) Then
                interpol_courbeXY = interpol_y(X, XX(1), YY(1), XX(2), YY(2))
                Exit Function
            ElseIf XX(n) <= X Then
                interpol_courbeXY = interpol_y(X, XX(n - 1), YY(n - 1), XX(n), YY(n))
                Exit Function
            End If
        End If

        Dim i As Short
        For i = 2 To n
            If XX(i - 1) <= X And X <= XX(i) Then
                interpol_courbeXY = interpol_y(X, XX(i - 1), YY(i - 1), XX(i), YY(i))
                Exit Function
            End If
        Next
    End Function

    Public Function val_courbeXY_system(ByRef nomcourbe As String, ByVal XX As Single) As Single
        'attention , limite à 100 pt
        Dim T1(), T2() As Single
        Dim np As Short
        ReDim T1(100)
        ReDim T2(100)
        Call LoadCourbeXY(nomcourbe, np, T1, T2)
        val_courbeXY_system = interpol_courbeXY(XX, np, T1, T2)
    End Function

    Public Function LoadCourbeXY(ByRef nomcourbe As String, ByRef nb_pt As Short, ByRef x() As Single, ByRef y() As Single, Optional ByRef afmsg As Boolean = True) As Boolean
        'charge la liste de points courbe nomcourbe
        'nomcourbe : nom de la courbe dans le fichier "SYSTEM.X"
        'nb_pt : renvoi le nombre de pt
        'x, y : coordonnees
        'dchier_sys : chemin du fichier
        'afmsg = true --> Affichage du msg d'erreur
        Dim i As Short
        Dim nclig As Short
        Dim lign As String
        Dim nfic As Short
        Dim dchier_sys As String

        dchier_sys = dprg & "SYSTEM." & rac & "X" 'Ouverture du fichier

        nb_pt = 0

        nfic = FreeFile()
        FileOpen(nfic, dchier_sys, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

        LoadCourbeXY = False
        Do While Not EOF(nfic)
            lign = LineInput(nfic) 'saisie ligne
            lign = NoBlanc(lign)

            If UCase(lign) = UCase(nomcourbe) Then
                Input(nfic, nb_pt)
                For i = 1 To mini(nb_pt, UBound(x))
                    Input(nfic, x(i))
                    Input(nfic, y(i))
                Next
                LoadCourbeXY = True
                Exit Do
            End If

        Loop 'boucle fichier

        If LoadCourbeXY = False And afmsg Then
            'Affichage du msg d'erreur
            nclig = -74
            affmsg(nclig, dchier_sys, nomcourbe, "", "")
        End If

        FileClose(nfic)

    End Function

    Public Function Courbe_LoadListXY(ByRef nomcourbe As String, ByRef Np As Short, ByRef x() As Single, ByRef y() As Single, Optional ByRef afmsg As Boolean = True) As Boolean
        'proc de saisie de pt x/y dans le fichier system.x pour lesquels le nom correspond à znom saisi
        'Np = nombre de points saisis renvoyé à la proc appelante
        'nomcourbe : nom de la courbe dans le fichier "SYSTEM.X"
        'dchier_sys : chemin du fichier
        'afmsg = true --> Affichage du msg d'erreur
        Dim nfic As Short
        Dim i, nu As Short
        Dim dchier_sys As String 'Nom du fichier texte
        Dim lig1 As String
        Dim nbchmp As Short
        Dim t1, t2(2) As String
        Dim vxy(2) As Single

        dchier_sys = dprg & "SYSTEM." & rac & "X" 'Ouverture du fichier

        Np = 0

        '-------
        'Lecture
        '-------
        nfic = FreeFile()
        FileOpen(nfic, dchier_sys, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

        Courbe_LoadListXY = False
        Do While Not EOF(nfic) 'boucle fichier
            lig1 = LineInput(nfic) 'saisie ligne
            lig1 = NoBlanc(lig1)

            If UCase(lig1) = UCase(nomcourbe) Then
                'Lecture des donnees , on saute la premire ligne
                Do
                    lig1 = LineInput(nfic) 'saisie ligne
                    lig1 = NoBlanc(lig1)
                    '   Test sur le test du champ et sur la fin du fichier
                    If EOF(nfic) Or lig1 = "" Then Exit Do
                    'decompostion ligne en 2p
                    DecompString(lig1, " ", 2, t2, nbchmp, True)
                    For i = 1 To nbchmp : vxy(i) = Val(t2(i)) : Next
                    Np = Np + 1
                    x(Np) = vxy(1)
                    y(Np) = vxy(2)
                Loop

                Courbe_LoadListXY = True
                Exit Do

            End If
        Loop 'boucle fichier

        If Courbe_LoadListXY = False And afmsg = True Then
            'Affichage du msg d'erreur
            nu = -74
            affmsg(nu, dchier_sys, nomcourbe, "", "")
        End If

        FileClose(nfic)

    End Function

    'definition COMPOSITION repere local : changement de configuration du PLNTRV
    Public Sub PlnTrv_2pt(ByRef p0 As point2D, ByRef p1 As point2D)

        plntrv_p = p0
        plntrv_dir = p1

        plntrv_mode_dir = e_plntrv_mode_dir.point

        plntrv_angle = angle_degré(p1.x - p0.x, p1.y - p0.y)

    End Sub

    Public Sub XYG2Trv(ByRef trv1 As Single, ByRef trv2 As Single, ByVal xglobal As Single, ByVal yglobal As Single, Optional ByRef no_arrondi As Boolean = False, Optional ByRef NoCoefDIS As Boolean = False)
        'DEBUT

        'recherche du trv1 et trv2 en fonction de x/yglobal et du plntrv,global.
        'le plntrv global ici est tiré du pointage

        Dim lx As Single
        Dim ly As Single


        'renvoi lx/ly à partir xy global
        ChgRep1(xglobal - plntrv_p.x, yglobal - plntrv_p.y, lx, ly, 0, 0, -D2R(plntrv_angle))

        'affichage a partir des valeurs xy trouvees
        Select Case COMMUN.plntrv_type

            Case COMMUN.e_plntrv.xy
                If NoCoefDIS Then
                    trv1 = lx
                    trv2 = ly
                Else
                    trv1 = lx / coef_DIS
                    trv2 = ly / coef_DIS
                End If

            Case COMMUN.e_plntrv.r
                trv1 = Math.Sqrt(lx * lx + ly * ly)
                If Not NoCoefDIS Then trv1 = trv1 / coef_DIS
                trv2 = angle_degré(lx, ly)
                If trv2 > 180 Then trv2 = trv2 - 360

        End Select

        'arrondi
        If no_arrondi = False Then
            trv1 = Math.Round(trv1, 3)
            trv2 = Math.Round(trv2, 4)
        End If

    End Sub

    Public Sub Trv2XYG(ByVal trv1 As Single, ByVal trv2 As Single, ByRef xglobal As Single, ByRef yglobal As Single, Optional ByRef no_arrondi As Boolean = False, Optional ByRef NoCoefDIS As Boolean = False)
        'DEBUT
        Dim lx, ly As Single
        Dim r, phi As Single

        Select Case COMMUN.plntrv_type

            Case COMMUN.e_plntrv.xy
                If NoCoefDIS Then
                    lx = trv1
                    ly = trv2
                Else
                    lx = trv1 * coef_DIS
                    ly = trv2 * coef_DIS
                End If

            Case COMMUN.e_plntrv.r
                If NoCoefDIS Then
                    r = trv1
                Else
                    r = trv1 * coef_DIS
                End If
                phi = D2R(trv2)
                lx = r * Math.Cos(phi)
                ly = r * Math.Sin(phi)

        End Select

        'renvoi x/y global
        ChgRep1(lx, ly, xglobal, yglobal, plntrv_p.x, plntrv_p.y, D2R(plntrv_angle))

        'arrondi
        If no_arrondi = False Then
            xglobal = Math.Round(xglobal, 3)
            yglobal = Math.Round(yglobal, 3)
        End If

    End Sub

    Public Function pt_trv2xyg(ByRef p_trv As point2D, Optional ByRef no_arrondi As Boolean = False, Optional ByRef NoCoefDIS As Boolean = False) As point2D
        'DEBUT
        Trv2XYG(p_trv.x, p_trv.y, pt_trv2xyg.x, pt_trv2xyg.y, no_arrondi, NoCoefDIS)
    End Function

    Public Function pt_xyg2trv(ByRef p_xyg As point2D, Optional ByRef no_arrondi As Boolean = False, Optional ByRef NoCoefDIS As Boolean = False) As point2D
        'DEBUT
        XYG2Trv(pt_xyg2trv.x, pt_xyg2trv.y, p_xyg.x, p_xyg.y, no_arrondi, NoCoefDIS)
    End Function

    'supprime les sommets formant un angle concave du polygone
    Public Sub suppr_sommet_concave(ByRef npoly As Short, ByRef poly() As point2D)
        Dim affaire As Boolean
        Dim ipt, n As Short
        affaire = True
        Do While affaire
            If npoly < 4 Then Exit Sub

            ipt = Test_Poly(npoly, poly, 0.001)
            If ipt < 1 Then Exit Sub

            For n = ipt + 1 To npoly
                poly(n - 1) = poly(n)
            Next
            npoly = npoly - 1

        Loop

    End Sub

    Public Sub suppr_sommet_colineaire(ByRef npoly As Short, ByRef poly() As point2D, Optional ByRef eps As Single = 0.001)
        Dim affaire As Boolean
        Dim ipt, n As Short
        affaire = True
        Do While affaire
            If npoly < 4 Then Exit Sub

            ipt = Test_Poly(npoly, poly, eps)
            If ipt > -1 Then Exit Sub
            ipt = Math.Abs(ipt)
            For n = ipt + 1 To npoly
                poly(n - 1) = poly(n)
            Next
            npoly = npoly - 1
        Loop

    End Sub

    'detection des sommets INUTILES d'un polygone = detecte les sommets COLINEAIRES
    'INUTILES = lignes cote 1----x----C----x----1
    'valeur retounée :
    'On retourne 
    'en sortie : un code
    '=0      : Aucune erreur détectée    
    '<0      : idptsus : Point superflus 
    '>0      : piptconcav = point concave detecté

    Public Function Test_Poly(ByRef npoly As Short, ByRef poly() As point2D, Optional ByVal eps As Single = 300) As Short
        Dim n As Short
        Dim v1, v2 As vecteur2D
        Dim pn As point2D
        Dim p_ori, AireTri As Single
        'produit vectoriel = aire du parralelogramme
        'p_ori =sens du produit vectoriel 
        'si p_ori>0 , indice de valeur positif , le signe doit rester identique
        'pour des points créateurs de poly convexe

        'init
        v1 = vecteur2D_Renamed(poly(npoly), poly(1))
        v2 = vecteur2D_Renamed(poly(1), poly(2))
        p_ori = PrdVect2D(v1, v2)
        For n = 1 To npoly
            If n > 1 Then v1 = vecteur2D_Renamed(poly(n - 1), poly(n))
            If n = npoly Then
                pn = poly(1)
            Else
                pn = poly(n + 1)
            End If
            v2 = vecteur2D_Renamed(poly(n), pn)
            AireTri = PrdVect2D(v1, v2)

            If p_ori * AireTri < 0 Then Return n

            If p_ori * AireTri >= -eps And p_ori * AireTri <= eps Then
                'points superflus identifie par un signe "-"
                Return -n
            End If
        Next
        Return 0
    End Function

    Public Function N2t(ByVal Newtons As Double) As Double
        Return Newtons / 9810
    End Function
    Public Function N2ton(ByVal ton As Double) As Double
        Return ton / 9810
    End Function
    Public Function MPa2ton(ByVal MPa As Double) As Double
        Return N2ton(MPa * 1000000)
    End Function
    Public Function ton2N(ByVal ton As Double) As Double
        Return ton * 9810
    End Function
    Public Function kg2DaN(ByVal kg As Double) As Double
        Return kg * 0.981
    End Function
    Public Function kg2N(ByVal kg As Double) As Double
        Return kg * 9.81
    End Function
    Public Function DaN2kg(ByVal DaN As Double) As Double
        Return DaN / 0.981
    End Function
    Public Function DaN2ton(ByVal DaN As Double) As Double
        Return DaN / 981
    End Function

    Public Function NombrePair(ByRef tnts As Single) As Boolean

        NombrePair = (tnts \ 2 = tnts / 2)

    End Function

    'renvoi max et min de chaque axe x et y d'une liste de point t_point
    Public Sub courbe_maxmin(ByRef Nbpoint As Short, ByRef lstpoint() As point2D, ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single, Optional ByRef ini As Boolean = True)
        Dim i As Short
        For i = 1 To Nbpoint
            If ini = True Then
                maxmin(lstpoint(i).x, Xmax, Xmin)
                maxmin(lstpoint(i).y, Ymax, Ymin)
            Else
                Xmin = lstpoint(i).x
                Xmax = lstpoint(i).x
                Ymin = lstpoint(i).y
                Ymax = lstpoint(i).y
                ini = True
            End If
        Next
    End Sub

    Public Sub Tri_QuickSort(ByRef Tableau() As Object, Optional ByVal debut As Integer = 1, Optional ByVal fin As Integer = 0, Optional ByVal sens As Boolean = True)
        'fin=tablo.Ubound

        Dim tps As Object
        Dim x As Object
        Dim indiceGauche As Integer = debut
        Dim indiceDroit As Integer = fin

        x = Tableau((debut + fin) \ 2)
        Do

            If sens Then
                'Tri par ordre croissant
                While Tableau(indiceGauche) < x
                    indiceGauche = indiceGauche + 1
                End While

                While x < Tableau(indiceDroit)
                    indiceDroit = indiceDroit - 1
                End While
            Else
                'Tri par ordre décroissant
                While Tableau(indiceGauche) > x
                    indiceGauche = indiceGauche + 1
                End While

                While x > Tableau(indiceDroit)
                    indiceDroit = indiceDroit - 1
                End While
            End If

            If indiceGauche <= indiceDroit Then
                tps = Tableau(indiceGauche)
                Tableau(indiceGauche) = Tableau(indiceDroit)
                Tableau(indiceDroit) = tps
                indiceGauche = indiceGauche + 1
                indiceDroit = indiceDroit - 1
            End If
        Loop While indiceGauche <= indiceDroit

        If debut < indiceDroit Then
            Tri_QuickSort(Tableau, debut, indiceDroit, sens)
        End If

        If indiceGauche < fin Then
            Tri_QuickSort(Tableau, indiceGauche, fin, sens)
        End If

    End Sub

    'init de la sauvegarde de la ligne courante(SCU) et du systeme de transformation de crdees
    Public Sub ini_plntrv()
        plntrv_type = e_plntrv.xy
        plntrv_p.x = 0
        plntrv_p.y = 0
        plntrv_angle = 0
        plntrv_mode_dir = e_plntrv_mode_dir.angle
        Call redess()
    End Sub

    'declare un repere local par rapport à p0,p1 qui a la même equation
    'equivalent à changement de repere rotation + translation pour un ensemble de point
    '   coord loc de p = P_local(p0,p1,p)
    Public Function P_local(ByRef p0 As point2D, ByRef p1 As point2D, ByRef p As point2D, Optional ByRef ini As Boolean = False) As point2D
        ' equivalent de plntgv , translation + rotation
        Static x0, y0, dx, dy, a, B, C, X, Y, Z, XI, YI, XA, YA, XB, YB, XC, YC As Single
        If ini = False Then
            dx = p1.x - p0.x
            dy = p1.y - p0.y
            a = Math.Sqrt(dx * dx + dy * dy)
            If a = 0 Then
                Exit Function
            End If
            dx = dx / a
            dy = dy / a
            B = -dy
            C = dx
            XI = dx
            YI = B
            x0 = p0.x
            X = dy
            Y = C
            y0 = p0.y
            Z = XI * Y - YI * X
            XA = Y / Z
            YA = -X / Z
            XB = -YI / Z
            YB = XI / Z
            XC = (YI * y0 - Y * x0) / Z
            YC = (X * x0 - XI * y0) / Z
            ini = True
        End If

        P_local.x = XA * p.x + XB * p.y + XC
        P_local.y = YA * p.x + YB * p.y + YC
    End Function

    'tri d'une liste de points par X croissant (doublons supprimés)
    Public Sub Tri_ListPt_XG(ByRef n As Short, ByRef p() As point2D)
        Dim i As Short
        Dim vecref() As Single
        Dim indref() As Short
        Dim psav() As point2D
        ReDim psav(n)

        ReDim vecref(n)
        ReDim indref(n)
        For i = 1 To n
            psav(i) = p(i)
            vecref(i) = p(i).x
            indref(i) = i
        Next
        tribul(n, vecref, indref, True, 0.001)
        For i = 1 To n
            p(i) = psav(indref(i))
        Next
    End Sub

    'tri d'une liste de points par X croissant dans le repere local p0,p1 (doublons supprimés)
    Public Sub Tri_ListPt_X01(ByRef n As Short, ByRef p() As point2D, ByRef p0 As point2D, ByRef p1 As point2D)
        Dim i As Short
        Dim vecref() As Single
        Dim indref() As Short
        Dim pl As point2D
        Dim psav() As point2D
        Dim br As Boolean

        ReDim vecref(n)
        ReDim indref(n)
        ReDim psav(n)
        For i = 1 To n
            pl = P_local(p0, p1, p(i), br)
            vecref(i) = pl.x
            indref(i) = i
            psav(i) = p(i)
        Next
        tribul(n, vecref, indref, True, 0.001)

        For i = 1 To n
            p(i) = psav(indref(i))
        Next
    End Sub

    'SI ECHELLE PLN TRV SORTIE 
    'vecteur en t -> g
    Public Sub Vec_t2g(ByVal dxT As Single, ByVal dyT As Single, ByRef dxg As Single, ByRef dyG As Single)
        ' de vec_c2t en remplacant alfaTRV par alfaTRV/echtrv=alfa
        Dim ra, ca, sa As Single
        Dim dzxt, dzyt, dzXg, dzyg As Single
        ra = D2R(plntrv_angle)
        ca = Math.Cos(ra)
        sa = Math.Sin(ra)
        dzxt = dxT
        dzyt = dyT
        dxg = dzxt * ca - dzyt * sa
        dyG = dzxt * sa + dzyt * ca
    End Sub

    Public Function Ligne_Rep2p(ByRef p0 As point2D, ByRef p1 As point2D, ByRef dy0 As Single, ByRef dy1 As Single) As t_line2d
        Dim ap, bp, c, nx, ny As Single
        ap = p1.x - p0.x
        bp = p1.y - p0.y
        c = Math.Sqrt(ap * ap + bp * bp)
        If c = 0 Then Exit Function
        nx = ap / c
        ny = bp / c
        Ligne_Rep2p.Deb.x = p0.x - ny * dy0
        Ligne_Rep2p.Deb.y = p0.y + nx * dy0
        Ligne_Rep2p.fin.x = p1.x - ny * dy1
        Ligne_Rep2p.fin.y = p1.y + nx * dy1
    End Function

    Public Function IsUINT(ByRef x As Single) As Boolean
        IsUINT = (0 < x) And (x < 2147483647)
    End Function
    Public Sub Torseur2D_ajout(ByRef Som As t_Torseur2D, ByRef r As t_Torseur2D, Optional ByRef coef As Single = 1)
        Som.rx = Som.rx + r.rx * coef
        Som.ry = Som.ry + r.ry * coef
        Som.Mz = Som.Mz + r.Mz * coef
    End Sub
    Public Sub Torseur3D_ajout(ByRef Som As t_Torseur3D, ByRef r As t_Torseur3D, Optional ByRef coef As Single = 1)
        Som.rx = Som.rx + r.rx * coef
        Som.ry = Som.ry + r.ry * coef
        Som.rz = Som.rz + r.rz * coef
        Som.mx = Som.mx + r.mx * coef
        Som.my = Som.my + r.my * coef
        Som.Mz = Som.Mz + r.Mz * coef
    End Sub
    Public Sub Torseur3D_Mat(ByRef t3d As t_Torseur3D, ByRef r() As Single)
        r(1) = t3d.rx
        r(2) = t3d.ry
        r(3) = t3d.rz
        r(4) = t3d.mx
        r(5) = t3d.my
        r(6) = t3d.Mz
    End Sub
    Public Function CompareTorseur3d(ByRef t1 As t_Torseur3D, ByRef t2 As t_Torseur3D, Optional ByRef tol As Single = 0.001) As Boolean
        CompareTorseur3d = (Math.Abs(t1.rx - t2.rx) < tol) And
            (Math.Abs(t1.ry - t2.ry) < tol) And
            (Math.Abs(t1.rz - t2.rz) < tol) And
            (Math.Abs(t1.mx - t2.mx) < tol) And
            (Math.Abs(t1.my - t2.my) < tol) And
            (Math.Abs(t1.Mz - t2.Mz) < tol)
    End Function
    Public Function Is_XY_in_Zone2D(ByRef X As Single, ByRef Y As Single, ByRef x0 As Single, ByRef y0 As Single, ByRef x1 As Single, ByRef y1 As Single) As Boolean
        Is_XY_in_Zone2D = Not ((X < x0) Or (X > x1) Or (Y < y0) Or (Y > y1))
    End Function
    Public Function test_3pt2d_align(ByRef p1 As point2D, ByRef p2 As point2D, ByRef p3 As point2D) As Boolean
        Dim v1, v2 As vecteur2D
        Dim cosT, sinT, a As Single
        v1 = vecteur2D_Renamed(p1, p2)
        v2 = vecteur2D_Renamed(p2, p3)
        a = Math.Round(AngleVect2D(v1, v2, cosT, sinT), 4)
        test_3pt2d_align = (a = 0)
    End Function
    Public Function arrondi_excés(ByVal valeur As Double, ByRef precision As Single) As Single
        Dim si As Short 'sign
        arrondi_excés = arrondi(Math.Abs(valeur), precision)
        si = Math.Sign(arrondi_excés)
        If si = 0 Then si = 1
        If CInt(valeur) <> arrondi_excés Then
            arrondi_excés = (Math.Abs(arrondi_excés) + precision) * si
        End If
    End Function
    Public Function arrondi(ByVal valeur As Double, ByRef precision As Single) As Single
        'renvoi d'une valeur arrondi par rapport à la precision
        arrondi = valeur
        On Error GoTo L1
        arrondi = CInt(valeur / precision) * precision
L0:
        On Error GoTo 0
        Exit Function
L1:
        Resume L0
    End Function
    Public Function Compare_ListInt(ByRef n0 As Short, ByRef Lst0() As Short, ByRef n1 As Short, ByRef Lst1() As Short) As Boolean
        Dim i As Short
        If n0 <> n1 Then
            Compare_ListInt = False
        Else
            For i = 1 To n0
                If Lst0(i) <> Lst1(i) Then
                    Compare_ListInt = False
                    Exit Function
                End If
            Next
            Compare_ListInt = True
        End If
    End Function
    Public Function Dec2Bin(ByVal v As Integer) As String
        'passage decimal -> binaire
        ' 255 = 11111111
        Dec2Bin = ""
        While v <> 0
            Dec2Bin = (v Mod 2).ToString & Dec2Bin
            v = v \ 2
        End While
        If Dec2Bin = "" Then Dec2Bin = "0"
    End Function
    Public Function Line_Inversée(ByRef l As t_line2d) As t_line2d
        Line_Inversée.Deb = l.fin
        Line_Inversée.fin = l.Deb
    End Function
    Public Sub Line_Inverse(ByRef l As t_line2d)
        Dim pt As point2D
        pt = l.Deb
        l.Deb = l.fin
        l.fin = pt
    End Sub

    Public Sub Line_dxdy(ByRef L0 As t_line2d, ByRef dX As Single, ByRef dy As Single)
        'translation de L0 de dx,dy
        P0_add(L0.Deb, dX, dy)
        P0_add(L0.fin, dX, dy)
    End Sub
    Public Function p_bisectrice_3p_v(ByRef p0 As point2D, ByRef p1 As point2D, ByRef p2 As point2D, ByRef v As vecteur2D) As point2D
        v = vec_bisectrice_3p(p0, p1, p2)
        p_bisectrice_3p_v = Pt_add_v(p0, v)
    End Function
    Public Function p_bisectrice_3p(ByRef p0 As point2D, ByRef p1 As point2D, ByRef p2 As point2D) As point2D
        Dim v As vecteur2D
        p_bisectrice_3p = p_bisectrice_3p_v(p0, p1, p2, v)
    End Function

    Public Function vec_bisectrice_3p(ByRef p0 As point2D, ByRef p1 As point2D, ByRef p2 As point2D) As vecteur2D
        'renvoi le vecteur BISECTRICE VECT(p_bisectrice,p0)

        Dim v1 As vecteur2D
        Dim v2 As vecteur2D
        Dim vb As vecteur2D
        Dim ap, ap2, prdvct As Single
        Dim signe As Boolean

        'calcul des 2 vecteurs normes
        v1 = vecteur2D_Renamed(p0, p1)
        v1 = VecteurNormé(v1)
        v2 = vecteur2D_Renamed(p0, p2)
        v2 = VecteurNormé(v2)

        'calcul de la norme (quelqur soit les x et y )
        'pour deviner si les vecteurs ont la meme longueur
        ap = NormeQ2D(v1)
        ap2 = NormeQ2D(v2)
        If ap < EPSILON_CAO Or ap2 < EPSILON_CAO Then

            'vecteurs nuls 
            signe = True

        Else

            'calcul du produit ventoriel sin(theta)=prdvectoriel(unitaire)
            'du cosinus entre 2 vecteurs
            prdvct = PrdVect2D(v1, v2) / (ap * ap2)
            'si alpha < 0.05 degré : constante > 20
            'si alpha < 0.5 degré : constante > 2
            'valeur arbitraire 0.1% de 1% soit 1mm sur 1m
            'valeur arbitraire 0.1% d'erreur par rapport à 1% definit 
            'le renfort par symerie,
            'erreur de 1m de renfort sur ligne de 1 m à 0.3m  
            signe = (Math.Abs(prdvct) < 1E-05)
        End If

        If signe Then
            'bisectrice = perpendiculaire à v1
            vb.x = -v1.y
            vb.y = v1.x
        Else
            'bisectrice des 2 vecteurs v1 et v2
            vb.x = (v1.x + v2.x) / 2
            vb.y = (v1.y + v2.y) / 2
        End If

        'renvoie en sortie de la sub
        vec_bisectrice_3p = vb

    End Function

    Public Sub SCU_WriteBloc(ByRef nu As Short)
        Call DecBlocUTI(nu, "SCU", 1, 5, 0, 0)
        WriteLine(nu, 1, plntrv_type, plntrv_p.x, plntrv_p.y, plntrv_angle, plntrv_mode_dir)
    End Sub
    Public Sub SCU_ReadBloc()
        Call UTILectLig()
        plntrv_type = xai(1)
        plntrv_p.x = xad(2)
        plntrv_p.y = xad(3)
        plntrv_angle = xad(4)
        plntrv_mode_dir = xai(5)
    End Sub

    'Calcul des coefficients d'une equation du 1er degré
    '--------------------------------------------
    'droite y=a*x+b passant par (x0;y0;x1;y1)
    Public Sub dt_coefs_2pt(ByRef x0 As Single, ByRef y0 As Single, ByRef x1 As Single, ByRef y1 As Single, ByRef a As Single, ByRef b As Single)

        Dim DiffX As Single

        If x0 = x1 Then
            'x1-x0=0 --> passe forcement par 0
            a = 0
            b = 0
            Exit Sub
        End If

        DiffX = x1 - x0

        a = (y1 - y0) / DiffX
        b = y0 - a * x0

    End Sub
    'inverse l'ordre des éléments dans un tableau de entier
    Public Sub InverseLstInt(ByVal Np As Short, ByRef p() As Short)
        Dim i As Short
        Dim psav() As Short
        ReDim psav(Np)

        For i = 1 To Np
            psav(Np - i + 1) = p(i)
        Next
        For i = 1 To Np
            p(i) = psav(i)
        Next
    End Sub
    'inverse l'ordre des éléments dans un tableau de point2D(x/y) 
    Public Sub InverseLstPoint2D(ByRef Np As Short, ByRef p() As point2D)
        Dim i As Short
        Dim psav() As point2D

        ReDim psav(Np)

        For i = 1 To Np
            psav(Np - i + 1) = p(i)
        Next
        For i = 1 To Np
            p(i) = psav(i)
        Next
    End Sub

    Private Function GetArea(ByRef a As point2D, ByRef b As point2D, ByRef c As point2D) As Single
        GetArea = ((b.x - a.x) * (c.y - a.y) - (c.x - a.x) * (b.y - a.y)) / 2
    End Function

    'renvoi l'aire du polygygone
    Public Function AireSgnPoly2D(ByRef p() As point2D, ByVal Np As Short) As Single
        Dim i, inext As Short
        AireSgnPoly2D = 0
        For i = 1 To Np
            inext = IIf(i = Np, 1, i + 1)
            AireSgnPoly2D = AireSgnPoly2D + (p(i).y + p(inext).y) * (p(inext).x - p(i).x)
        Next
        AireSgnPoly2D = -AireSgnPoly2D / 2
    End Function

    'ENVELOPPE CONVEXE 
    '-----------------
    'remplace la liste de points par son enveloppe convexe
    'np0 entrant sortant
    Public Function ENV_Polygon(ByRef np0 As Short, ByRef p0() As point2D) As String

        Dim oldA() As point2D
        Dim NewA() As point2D
        Dim Flag() As Boolean
        Dim cp, prm, sc, indr, nbem As Short 'counter pt, point primaire, point secondaire, point courant, NB PT NEW POLY
        Dim chmp As String 'Retour champ
        Dim GoRight, ptl As point2D
        Dim Area As Single
        Dim estEnv, avance As Boolean

        ReDim oldA(np0)
        ReDim NewA(np0)
        ReDim Flag(np0)

        chmp = ""

        'BOUCLE RECHERCHE DU POINT SUPERIEUR GAUCHE DU POLYGONE 
        'c'est forcement un point de l'enveloppe
        For cp = 1 To np0
            ptl = p0(cp)
            If cp = 1 Then
                'le premier point est meilleur car gauche haut
                GoRight = ptl
                indr = cp
            ElseIf ptl.y < GoRight.y Then
                'Haut trouvé
                GoRight = ptl
                indr = cp
            ElseIf ptl.y = GoRight.y And ptl.x < GoRight.x Then
                'Plus à gauche trouvé
                GoRight = ptl
                indr = cp
            Else
                'toujours le point du haut gauche avant
            End If
        Next

        If indr = 0 Then
            'pas de configuration
            ENV_Polygon = chmp
            Exit Function
        End If

        For cp = 1 To np0
            oldA(cp) = p0(cp)
        Next

        nbem = 1
        NewA(nbem) = GoRight
        Flag(indr) = True

        estEnv = False
        avance = True

        Do While avance
            avance = False

            For prm = 1 To np0

                If Flag(prm) = False Then

                    estEnv = True

                    For sc = 1 To np0

                        If prm <> sc And indr <> sc Then

                            Area = GetArea(oldA(indr), oldA(prm), oldA(sc))
                            If Area < 0 Then
                                estEnv = False
                            ElseIf Area = 0 Then
                                If GetDistance(oldA(indr), oldA(prm)) < GetDistance(oldA(indr), oldA(sc)) Then
                                    estEnv = False
                                End If
                            End If
                        End If 'visiter point primaire et scondaire
                    Next sc

                    If estEnv Then

                        indr = prm
                        nbem += 1
                        NewA(nbem) = oldA(indr)
                        Flag(indr) = True
                        avance = True

                    End If
                End If
            Next

        Loop

        np0 = nbem
        For cp = 1 To nbem
            p0(cp) = NewA(cp)
        Next

        ENV_Polygon = chmp

    End Function

    'reordonne les points d'un polygone
    'LngMax1 = true : le premier bord devient le bord le plus long
    'arrondi >= 0 : arrondi des coordonnees au nombre de decimales arrondi
    Public Sub Polygon_Arranger(ByRef Np As Short, ByRef p() As point2D, Optional ByRef arrondi As Short = -1, Optional ByRef LngMax1 As Boolean = True)
        Dim i, imax, inext, n As Short
        Dim lng, lngmax As Single
        Dim psav() As point2D

        If LngMax1 Then
            For i = 1 To Np
                inext = IIf(i = Np, 1, i + 1)
                lng = GetDistance(p(i), p(inext))
                If lng > lngmax Then
                    lngmax = lng
                    imax = i
                End If
            Next
            If imax > 1 Then
                ReDim psav(Np)
                n = 0
                For i = imax To Np
                    n = n + 1
                    psav(n) = p(i)
                Next
                For i = 1 To imax - 1
                    n = n + 1
                    psav(n) = p(i)
                Next
                For i = 1 To Np
                    p(i) = psav(i)
                Next
            End If
        End If

        If arrondi >= 0 Then
            For i = 1 To Np
                p(i).x = Math.Round(p(i).x, arrondi)
                p(i).y = Math.Round(p(i).y, arrondi)
            Next
        End If
    End Sub

    'suppression des bords
    Public Sub Polygon_SupprBords(ByRef Np As Short, ByRef p() As point2D, Optional ByRef lst As Short = 0)

        'supprime les bords d'un polygone.
        'attention si le polygone se repique quelquepart le long d'un de ses bords,
        'le nouveau point ajouté (commun à 5 polygones) sera du dernier au premier

        'la liste de point utilisée est celle des transformes geometriques.

        'lst : liste des bords à supprimer (1 bit par bord)

        Dim j, jm1, jp1, jp2 As Short
        Dim n As Short
        Dim itb() As Short
        ReDim itb(16)
        Dim p0 As point2D
        Dim p1, p3 As t_line2d

        Bit2MatI(lst, itb)

        For j = Np To 1 Step -1
            If itb(j) = 0 Then
                Continue For
            End If

            'point à supprimer
            If Np = 3 Then
                Exit For
            End If

            jm1 = IIf(j = 1, Np, j - 1)
            jp1 = IIf(j = Np, 1, j + 1)
            jp2 = IIf(jp1 = Np, 1, jp1 + 1)

            'dtes avant et apres
            p1.Deb = p(jm1)
            p1.fin = p(j)
            p3.Deb = p(jp1)
            p3.fin = p(jp2)

            p0 = Pt_Intersection_2lignes(p1, p3)

            p(j) = p0

            For n = jp1 + 1 To Np
                p(n - 1) = p(n)
            Next

            Np = Np - 1

        Next
    End Sub

    'renvoi les dimensions du rectangle d'angle valmode qui englobe le polygone p()
    'valmode = angle du rectangle
    'hmax = longeur horizontal
    'lmace = longeurv
    Public Sub Polygon_RectangleMax(ByRef Np As Short, ByRef p() As point2D, ByRef valmode As Single, ByRef HMax As Single, ByRef Lmax As Single)
        Dim i As Short
        Dim xmin, ymin, xmax, ymax As Single
        Dim p0 As point2D
        Dim psav As point2D
        Dim angsav As Single
        psav = plntrv_p
        angsav = plntrv_angle
        plntrv_p.x = 0
        plntrv_p.y = 0
        plntrv_angle = valmode

        For i = 1 To Np
            p0 = pt_xyg2trv(p(i), True, True)
            If i = 1 Then
                'on ajoute le premier point dans l'enveloppe
                xmin = p0.x
                xmax = p0.x
                ymin = p0.y
                ymax = p0.y
            Else
                'on ajoute le point dans l'enveloppe
                xmin = mini(xmin, p0.x)
                xmax = maxi(xmax, p0.x)
                ymin = mini(ymin, p0.y)
                ymax = maxi(ymax, p0.y)
            End If
        Next
        Lmax = xmax - xmin
        HMax = ymax - ymin

        plntrv_p = psav
        plntrv_angle = angsav
    End Sub

    'renvoi le rectangle qui compote la surface externe au polygone p()
    'valmode = angle du rectangle
    Public Sub Polygon_RectangleEnv(ByRef Np As Short, ByRef p() As point2D, ByRef valmode As Single)
        Dim p0 As point2D
        Dim psav As point2D
        Dim angsav As Single
        psav = plntrv_p
        angsav = plntrv_angle
        plntrv_p.x = 0
        plntrv_p.y = 0
        plntrv_angle = valmode

        Dim xmin, ymin, xmax, ymax As Single
        Dim i As Short
        For i = 1 To Np
            p0 = pt_xyg2trv(p(i), True, True)
            If i = 1 Then
                'on ajoute le premier point dans l'enveloppe
                xmin = p0.x
                xmax = p0.x
                ymin = p0.y
                ymax = p0.y
            Else
                'on ajoute le point dans l'enveloppe
                xmin = mini(xmin, p0.x)
                xmax = maxi(xmax, p0.x)
                ymin = mini(ymin, p0.y)
                ymax = maxi(ymax, p0.y)
            End If
        Next
        Np = 4
        p(1) = pt_trv2xyg(xy2p(xmin, ymin), True, True)
        p(2) = pt_trv2xyg(xy2p(xmax, ymin), True, True)
        p(3) = pt_trv2xyg(xy2p(xmax, ymax), True, True)
        p(4) = pt_trv2xyg(xy2p(xmin, ymax), True, True)

        plntrv_p = psav
        plntrv_angle = angsav
    End Sub

    'cherche maxi entre a et b
    Public Function maxis(ByVal a As Double, ByVal b As Double, Optional ByVal c As Double = NULDEF, Optional ByVal d As Double = NULDEF, Optional ByVal e As Double = NULDEF, Optional ByVal f As Double = NULDEF, Optional ByVal g As Double = NULDEF) As Double

        maxis = IIf(a > b, a, b)

        If c <> NULDEF And c > maxis Then maxis = c
        If d <> NULDEF And d > maxis Then maxis = d
        If e <> NULDEF And e > maxis Then maxis = e
        If f <> NULDEF And f > maxis Then maxis = f
        If g <> NULDEF And g > maxis Then maxis = g

    End Function
    Public Function minis(ByVal a As Double, ByVal b As Double, Optional ByVal c As Double = NULDEF, Optional ByVal d As Double = NULDEF, Optional ByVal e As Double = NULDEF, Optional ByVal f As Double = NULDEF, Optional ByVal g As Double = NULDEF) As Double

        minis = IIf(a < b, a, b)

        If c <> NULDEF And c < minis Then minis = c
        If d <> NULDEF And d < minis Then minis = d
        If e <> NULDEF And e < minis Then minis = e
        If f <> NULDEF And f < minis Then minis = f
        If g <> NULDEF And g < minis Then minis = g

    End Function

    Public Function div_max(ByVal d As Double, ByVal Dmax As Double, Optional ByRef ndivmax As Short = 32000) As Short

        '----------------------------------------------------------------------------------
        'renvoi le nombre de division nescessaire pour arriver au maxi à Dmax sur d
        'attention d doit forcement étre * par Dmax pour arriver au maxi
        'le resultat du nbre de division est entier
        '----------------------------------------------------------------------------------

        If Dmax <= 0.0001 Or d <= 0 Then
            'empéche d'avoir une exception en cas de division par Dmax=0
            Return 0
        End If

        Dim cpt As Single
        div_max = 1

        Do
            cpt = cpt + Dmax
            If (cpt - d > -0.001) Then
                Exit Do
            ElseIf div_max = ndivmax Then
                'cas ou la division ne ce fait pas
                Exit Do
            Else
                div_max = div_max + 1
            End If
        Loop

    End Function

    Public Sub p2xy(ByRef p As point2D, ByRef x As Single, ByRef y As Single)
        x = p.x
        y = p.y
    End Sub

    Public Sub p2xyz(ByRef p As g3d.point3d, ByRef x As Single, ByRef y As Single, ByRef z As Single)
        x = p.X
        y = p.Y
        z = p.Z
    End Sub

    'Multiplation par un coef de t_torseur3D
    Public Sub Torseur3D_coef(ByRef r As t_Torseur3D, ByVal coef As Single)
        r.rx = r.rx * coef
        r.ry = r.ry * coef
        r.rz = r.rz * coef
        r.mx = r.mx * coef
        r.my = r.my * coef
        r.Mz = r.Mz * coef
    End Sub
    'Multiplation par un coef de t_torseur2D
    Public Sub Torseur2D_coef(ByRef r As t_Torseur2D, ByVal coef As Single)
        r.rx = r.rx * coef
        r.ry = r.ry * coef
        r.Mz = r.Mz * coef
    End Sub

    'calcule du centre de gravité
    Public Function COG_LstP2(ByVal n As Short, ByVal p() As point2D) As point2D
        'renvoi le centre de gravité d'une liste de point2d
        'ici, uniquement moyenne arythmetique
        Dim i As Short
        Dim px, py As Single
        For i = 1 To n
            With p(i)
                px = px + .x
                py = py + .y
            End With
        Next
        COG_LstP2.x = px / n
        COG_LstP2.y = py / n
    End Function
    Public Function COG_LstP3(ByVal n As Short, ByVal p() As g3d.point3d) As g3d.point3d
        'renvoi le centre de gravité d'une liste de point3D
        'ici, uniquement moyenne arythmetique
        Dim i As Short
        Dim px, py, pz As Single
        For i = 1 To n
            With p(i)
                px = px + .X
                py = py + .Y
                pz = pz + .Z
            End With
        Next
        COG_LstP3.X = px / n
        COG_LstP3.Y = py / n
        COG_LstP3.Z = pz / n
    End Function

    Public Function Points2D_Aligned(ByRef p0 As point2D, ByRef p1 As point2D, ByVal p As point2D) As Boolean
        Dim v1, v2 As vecteur2D
        Dim cosT, sinT, a As Single
        v1.x = p.x - p0.x
        v1.y = p.y - p0.y
        v2.x = p1.x - p.x
        v2.y = p1.y - p.y
        a = AngleVect2D(v1, v2, cosT, sinT)
        Points2D_Aligned = (Math.Abs(a) < EPSILON_CAO)
    End Function
    Public Sub Aj_LstP2(ByVal p As point2D, ByRef nP As Short, ByRef lstP() As point2D)
        'n'ajoute pas p s'il est deja present ds lstP 
        If nP = UBound(lstP) Then Exit Sub
        Dim i As Short
        For i = 1 To nP
            If PCONFONDUS(p, lstP(i), 0.001) = 1 Then
                Exit Sub
            End If
        Next
        nP = nP + 1
        lstP(nP) = p
    End Sub

    Public Function LstP_cutX(ByRef np As Short, ByRef p() As g3d.point3d, ByVal xcut As Single, ByVal scut As Short) As Boolean
        Dim pr, p0, pi As g3d.point3d
        Dim ps() As g3d.point3d
        Dim nor, non As Short
        Dim pos0, pos1 As Short
        Dim i, i2, ipr, nos As Short

        'SCUT==> -1 : couper la bas du bloc du rocher (repere local Z vers le bas)
        '     ==> 1 : couper la bas du bloc du rocher (repere local Z vers le haut)

        'verification si au moins coupure
        nor = 0
        non = 0
        For i = 1 To np
            i2 = i
            If p(i2).X <= xcut Then nor = nor + 1
            If p(i2).X >= xcut Then non = non + 1
        Next
        If nor = 0 Or non = 0 Then
            'pas de coupure 
            Return False
        End If

        'coupure
        ReDim ps(10)
        nos = 0
        pr = p(1)
        For i = 1 To np

            ipr = IIf(i < np, i + 1, 1)
            pi = p(ipr)
            pos0 = Math.Sign(pr.X - xcut)
            If pos0 = 0 Or pos0 = scut Then
                'troncage du point somment de coupure
                LstP_AddStack(pr, nos, ps)
                pos1 = Math.Sign(pi.X - xcut)
                If pos1 = 0 Or pos1 = scut Then
                    'on rajoute juste le point
                    LstP_AddStack(pi, nos, ps)
                Else
                    'interpolation afin de rajouter point somment de coupure
                    p0.X = xcut
                    p0.Y = interpol_y(xcut, pr.X, pr.Y, pi.X, pi.Y)
                    p0.Z = interpol_y(xcut, pr.X, pr.Z, pi.X, pi.Z)
                    LstP_AddStack(p0, nos, ps)
                End If
            Else
                Select Case Math.Sign(pi.X - xcut)
                    Case 0
                        'on rajoute juste le point
                        LstP_AddStack(pi, nos, ps)
                    Case scut
                        'interpolation afin de rajouter point somment de coupure
                        p0.X = xcut
                        p0.Y = interpol_y(xcut, pr.X, pr.Y, pi.X, pi.Y)
                        p0.Z = interpol_y(xcut, pr.X, pr.Z, pi.X, pi.Z)
                        LstP_AddStack(p0, nos, ps)
                        LstP_AddStack(pi, nos, ps)
                End Select
            End If
            pr = pi
        Next

        'elimination premier dernier point s'il est superposé
        If PCONFONDUS(ps(1), ps(nos), 0.001) Then
            nos = nos - 1
        End If

        'renvoi des points
        np = nos
        For i = 1 To nos
            p(i) = ps(i)
        Next
        Return True
    End Function

    Public Function LstP_cutX(ByRef np As Short, ByRef p() As point2D, ByVal xcut As Single, ByVal scut As Short) As Boolean
        Dim pr, p0, pi As point2D
        Dim ps() As point2D
        Dim ypi As Single
        Dim nor, non As Short
        Dim pos0, pos1 As Short
        Dim i As Short
        Dim i2, ipr, nos As Short
        'SCUT==> -1 : couper la bas du bloc du rocher (repere local Z vers le bas)
        '     ==> 1 : couper la bas du bloc du rocher (repere local Z vers le haut)

        'verification si au moins coupure
        nor = 0
        non = 0
        For i = 1 To np
            i2 = i
            If p(i2).x <= xcut Then nor = nor + 1
            If p(i2).x >= xcut Then non = non + 1
        Next
        If nor = 0 Or non = 0 Then
            'pas de coupure 
            Return False
        End If

        'coupure
        ReDim ps(10)
        nos = 0
        pr = p(1)
        For i = 1 To np

            ipr = IIf(i < np, i + 1, 1)
            pi = p(ipr)
            pos0 = Math.Sign(pr.x - xcut)
            If pos0 = 0 Or pos0 = scut Then
                'troncage du point somment de coupure
                LstP_AddStack(pr, nos, ps)
                pos1 = Math.Sign(pi.x - xcut)
                If pos1 = 0 Or pos1 = scut Then
                    'on rajoute juste le point
                    LstP_AddStack(pi, nos, ps)
                Else
                    'interpolation afin de rajouter point somment de coupure
                    ypi = interpol_y(xcut, pr.x, pr.y, pi.x, pi.y)
                    p0 = xy2p(xcut, ypi)
                    LstP_AddStack(p0, nos, ps)
                End If
            Else
                Select Case Math.Sign(pi.x - xcut)
                    Case 0
                        'on rajoute juste le point
                        LstP_AddStack(pi, nos, ps)
                    Case scut
                        'interpolation afin de rajouter point somment de coupure
                        ypi = interpol_y(xcut, pr.x, pr.y, pi.x, pi.y)
                        p0 = xy2p(xcut, ypi)
                        LstP_AddStack(p0, nos, ps)
                        LstP_AddStack(pi, nos, ps)
                End Select
            End If
            pr = pi
        Next

        'elimination premier dernier point s'il est superposé
        If Math.Abs(ps(1).x - ps(nos).x) < EPSILON_CAO Then
            If Math.Abs(ps(1).y - ps(nos).y) < EPSILON_CAO Then
                nos = nos - 1
            End If
        End If

        'renvoi des points
        np = nos
        For i = 1 To nos
            p(i) = ps(i)
        Next
        Return True
    End Function

    Private Sub LstP_AddStack(ByVal p As point2D, ByRef n As Short, ByRef Stack() As point2D)
        If n > 1 Then
            If PCONFONDUS(Stack(n), p, 0.001) Then
                Exit Sub
            End If
        End If
        n = n + 1
        Stack(n) = p
    End Sub
    Private Sub LstP_AddStack(ByVal p As g3d.point3d, ByRef n As Short, ByRef Stack() As g3d.point3d)
        If n > 1 Then
            If PCONFONDUS(Stack(n), p, 0.001) Then
                Exit Sub
            End If
        End If
        n = n + 1
        Stack(n) = p
    End Sub

    Public Sub LstP2D_Remove_SuperposedPoints(ByRef n As Short, ByRef P() As point2D)
        'effacement des points superposés
        Dim i, j, id As Short
        Dim is_superposed() As Boolean
        ReDim is_superposed(n)
again:
        Mat_raz(is_superposed, False, -1, -1)
        Dim chg As Boolean = False
        For i = 1 To n
            For j = i + 1 To n
                If P(i).x = P(j).x And P(i).y = P(j).y Then
                    is_superposed(j) = True
                    chg = True
                End If
            Next
        Next

        'remplacement des points à enlever par le suivant
        If chg Then
            id = 0
            For i = 1 To n
                If Not is_superposed(i) Then
                    id += 1
                    P(id) = P(i)
                End If
            Next
            n = id
            GoTo again
        End If

    End Sub

    Public Function nLineOfTable(ByVal nCell As Short, ByVal nRow As Short) As Short
        'renvoi le nombre de ligne du tableau de cetout par line tel que 
        'nRow=nbre de colonne nCell
        nLineOfTable = nCell \ nRow
        If nCell Mod nRow <> 0 Then
            nLineOfTable = nLineOfTable + 1
        End If
    End Function

    'teste si le point a est confondu avec le point b
    Public Function PCONFONDUS(ByVal a As g3d.point3d, ByVal b As g3d.point3d, Optional ByRef tol As Single = 0.001) As Boolean
        '3D
        If Math.Abs(a.X - b.X) > tol Then Exit Function
        If Math.Abs(a.Y - b.Y) > tol Then Exit Function
        If Math.Abs(a.Z - b.Z) > tol Then Exit Function
        Return True
    End Function
    Public Function PCONFONDUS(ByRef a As point2D, ByRef b As point2D, Optional ByRef tol As Single = 0.001) As Short
        '2D
        If Math.Abs(a.x - b.x) > tol Then Exit Function
        If Math.Abs(a.y - b.y) > tol Then Exit Function
        Return 1
    End Function

    Public Function P2Z_2_P3(ByVal p As point2D, ByVal z As Single) As g3d.point3d
        P2Z_2_P3.X = p.x
        P2Z_2_P3.Y = p.y
        P2Z_2_P3.Z = z
    End Function

    Public Function ratio2str(ByVal r As Single) As String
        If Math.Round(r, 3) = Math.Round(1.0 / 3 * 4, 3) Then
            Return "*4/3"
        ElseIf Math.Round(r, 3) = Math.Round(1.0 / 3 * 2, 3) Then
            Return "*2/3"
        ElseIf Math.Round(r, 3) = Math.Round(1.0 / 3, 3) Then
            Return "/3"
        ElseIf r = 1.0 / 2 Then
            Return "/2"
        ElseIf r = 1 Then
            Return ""
        End If
        Return "*" & COMMUN.ChgComma(CStr(Math.Round(r, 2)), "", "", "", "", "", "")
    End Function



End Module
