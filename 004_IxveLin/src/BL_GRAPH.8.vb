' Draws the elevation of a gusset plate: a closed polygon of corner points, its bolts, optional
' text labels at corners, edges and bolts, and optional dimension lines. ElevGou_Dessin first
' picks the longest edge as the local axis, or uses axis points supplied by the caller. It
' projects the corners and bolt centres into that local frame, then draws in a fixed order: corner
' labels, edge labels, outline, bolt holes, axes and labels, then the dimensioning through the
' CotX_ and CotY_ routines, which all receive the same scratch arrays. Text templates hold {…}
' placeholders that are replaced for each item, and ";" separates the lines of a text block.
' ElevGOU_OPTGRA_Save writes the display options to an open file as keyword lines prefixed
' "ELEV.GOU".
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module BL_GRAPH

	'======================================================================================================
	'   Dessin de l'élevation d'un goussé
	'======================================================================================================
    '------------------------------------------------------------------------------------------------------
    'Références :
    '   ELEV_GOUSSET
    '------------------------------------------------------------------------------------------------------

    '-----------------------------------------
    '   Dessin d'une élévation de goussé
    '-----------------------------------------
    Public Sub ElevGou_Dessin(ByRef Np As Short, _
                              ByRef p() As Math2d.point2D, _
                              ByRef NbBou As Short, _
                              ByRef bou() As BL_GRAPH.t_BOUgou, _
                              ByRef optaff As BL_GRAPH.t_OptAffGOUSSET, _
                              Optional ByRef ruine As Boolean = False, _
                              Optional ByRef COTcvDIM As Single = -1, _
                              Optional ByRef autoSCU As Boolean = True, _
                              Optional ByVal scuP0x As Single = 0, _
                              Optional ByVal scuP0y As Single = 0, _
                              Optional ByVal scuP1x As Single = 0, _
                              Optional ByVal scuP1y As Single = 0)
        '------------------------------------------------------------------------------------------------------
        'Références :
        '   ELEV_GOUSSET
        '------------------------------------------------------------------------------------------------------
        '--------------------------
        'DECLARATION DES VARIABLES
        '--------------------------
        Dim p_l() As Math2d.point2D
        ' Passed to every P_local call, so corners and bolt centres are all projected with the
        ' same orientation flag.
        Dim b_sensNeg As Boolean
        Dim DistMax As Single
        Dim iPmax As Short
        Dim jPmax As Short
        Dim ip As Short
        Dim i As Short
        ' Receives up to UBound(bloc) text lines split from a template; DecompString is given that
        ' bound as its limit.
        Dim bloc(10) As String
        Dim nupts() As Short
        ' nupts and z are scratch buffers of 100 entries that are only handed on to the
        ' dimensioning routines.
        ReDim nupts(100)
        Dim texte As String
        Dim trait As Math2d.t_line2d
        Dim z(100) As Single
        Dim nbpts As Short
        Dim trx_L() As Math2d.t_line2d
        Dim pos_mini_av As Short
        Dim pos_maxi_ar As Short
        Dim pos_mini_h As Short
        Dim pos_maxi_b As Short
        Dim alignV As Short
        Dim pos_txt As Short
        Dim trxt As Short
        Dim p0 As Math2d.point2D
        Dim p1 As Math2d.point2D
        Dim pl() As Math2d.point2D
        Dim pb() As Math2d.point2D
        Dim txtr() As Math2d.point2D
        Dim sens_L() As Short
        Dim bartXG2 As Short
        Dim bartXD2 As Short
        Dim baseY As Short
        Dim npt0 As Short

        Dim Unite As String
        Unite = RTF_module.Unit_DIM

        '------------------------------------------------------------ INITIALISATION
        '----------------------------------------------
        '   Détermination du sens du dessin
        '----------------------------------------------
        Dim pons As Short
        ' Finds the longest edge of the closed polygon, with the last corner wrapping to the
        ' first. For Np=3 the edges tested are 1-2, 2-3 and 3-1. The pons = 1 test seeds DistMax
        ' with the first edge, and the strict ">" keeps the earliest edge on ties.
        For pons = 1 To Np
            Dim pk As Short
            pk = IIf(pons = Np, 1, pons + 1)
            Dim dist As Single
            dist = Math2d.GetDistance(p(pons), p(pk))
            If pons = 1 Or dist > DistMax Then
                DistMax = dist
                iPmax = pons
                jPmax = pk
            End If
        Next pons
        '-----------------------------------------------
        '   Calcul des transformés des pts GOUSSET
        '-----------------------------------------------
        ReDim p_l(Np)
        ReDim pl(NbBou)
        ReDim pb(NbBou)
        ' The caller's axis points are used when autoSCU is False, or when Np is below 1, because
        ' the loop then never runs and iPmax stays 0.
        If autoSCU And (iPmax > 0 And jPmax > 0) Then
            p0 = p(iPmax)
            p1 = p(jPmax)
        Else
            p0 = Math2d.xy2p(scuP0x, scuP0y)
            p1 = Math2d.xy2p(scuP1x, scuP1y)
        End If
        ' p_l is filled from index 1 to Np, matching p, so index 0 stays unused.
        For pons = 1 To Np
            p_l(pons) = Math2d.P_local(p0, p1, p(pons), b_sensNeg)
        Next pons
        '-----------------------------------------------
        '   Calcul des axes des BOU
        '-----------------------------------------------
        '   Transformés pour quadrillage des dessins
        '------------------------------------------
        For pons = 1 To NbBou
            ' Bolt centres are turned into points pl (global) and pb (local) so that labels and
            ' dimensions can read both frames by bolt index.
            Dim ib As Short
            ib = pons
            pl(pons) = Math2d.xy2p(bou(ib).xg, bou(ib).yg)
            pb(pons) = Math2d.P_local(p0, p1, pl(pons), b_sensNeg)
        Next pons

        '------------------------------------ AFFICHAGE AUTOMATIQUE
        Call GCsizeTXT()
        Call Gtrait(TxtTrait)
        If ruine Then Call Gtrait(TraitRuin)
        Call gldir(0)
        '--------------------------
        '   Affichage des points
        '--------------------------
        For pons = 1 To Np
            Dim kh As Short
            ' kh is the previous corner and kb the next one, both wrapping around, so corner 1
            ' pairs with corners Np and 2.
            kh = IIf(pons = 1, Np, pons - 1)
            Dim kb As Short
            kb = IIf(pons = Np, 1, pons + 1)
            texte = optaff.txtGOU_COIN
            ' trxt is reset for each corner, so a corner with no template draws no block instead
            ' of repeating the previous one.
            trxt = 0
            If texte > "" Then
                '-------------------------------------------
                '   Traitement de la chaîne
                '-------------------------------------------
                texte = Replace(texte, "{NUM}", pons) 'Numéro
                texte = Replace(texte, "{UDIM}", Unite) 'Unite de dimension
                texte = Replace(texte, "{XG}", valDIM(p(pons).x)) 'X globaux
                texte = Replace(texte, "{YG}", valDIM(p(pons).y)) 'Y globaux
                texte = Replace(texte, "{XL}", valDIM(p_l(pons).x)) 'X local
                texte = Replace(texte, "{YL}", valDIM(p_l(pons).y)) 'Y local
                ' {XR} is the distance of the corner from the global origin, formatted by valDIM.
                If InStr(texte, "{XR}") <> 0 Then 'Rayon par rapport a l'O du SCG
                    ang = Math2d.GetDistance0(p(pons))
                    texte = Replace(texte, "{XR}", valDIM(ang))
                End If
                ' {DIR} is the polar angle of the corner rounded to whole degrees, with values
                ' above 180 shifted down by 360: 270 becomes -90, while 180 stays 180.
                If InStr(texte, "{DIR}") <> 0 Then 'Direction depuis l'O du SCU = Direction[-180°; 180°[
                    ang = System.Math.Round(Math2d.angle_degré(p(pons).x, p(pons).y), 0)
                    If ang > 180 Then ang = -360 + ang
                    texte = Replace(texte, "{DIR}", ang)
                End If
                ' {ANG} is the angle between the vectors from this corner to the next and to the
                ' previous corner, converted by R2D and rounded to whole degrees.
                If InStr(texte, "{ANG}") <> 0 Then 'Angle entre les branches du coin
                    Dim u1 As Math2d.vecteur2D
                    u1 = Math2d.vecteur2D_Renamed(p(pons), p(kb))
                    Dim u2 As Math2d.vecteur2D
                    u2 = Math2d.vecteur2D_Renamed(p(pons), p(kh))
                    Dim x0 As Single
                    Dim y0 As Single
                    x0 = 0 : y0 = 0
                    ang = System.Math.Round(Math2d.R2D(AngleVect2D(u1, u2, x0, y0)), 0)
                    texte = Replace(texte, "{ANG}", ang)
                End If
                '---------------------
                'Decomposition String
                '---------------------
                Call DecompString(texte, ";", UBound(bloc), bloc, trxt)
            End If
            '---------------------------------------
            ' EDITION  DU BLOC ou LA FLECHE D'AXE
            '---------------------------------------
            If trxt > 0 Then
                ' The corner block is anchored on the corner itself with a lower-left origin.
                GmoveP(p(pons)) 'Positionnement textuel
                glorg(e_lorg.inf_gauche)
                Call g_bloc_textes(trxt, bloc, 1, False)
            End If
        Next pons

        '-------------------------------------
        '   Affichage des textes des bords
        '-------------------------------------
        '---------------------------------
        '   Choix de la pos du texte
        '---------------------------------
        If optaff.txtGOU_BORD > "" Then
            ' Bracket tags are removed from the edge template and set the layout. alignH 0 follows
            ' each edge, 1 is horizontal and 2 is vertical; alignV 4, 5 or 6 places the text
            ' inside, in the middle or outside. The tags are tested in order, so a later one wins:
            ' with both [TXTDIRH] and [TXTDIRV], alignH is 2.
            texte = optaff.txtGOU_BORD
            Dim alignH As Short
            alignH = 0
            alignV = 4
            If InStr(texte, "[TXTDIRL]") <> 0 Then
                alignH = 0
                texte = Replace(texte, "[TXTDIRL]", "")
            End If
            If InStr(texte, "[TXTDIRH]") <> 0 Then
                alignH = 1
                texte = Replace(texte, "[TXTDIRH]", "")
            End If
            If InStr(texte, "[TXTDIRV]") <> 0 Then
                alignH = 2
                texte = Replace(texte, "[TXTDIRV]", "")
            End If
            If InStr(texte, "[TXTPOSI]") <> 0 Then
                alignV = 4 ' à l'intérieur
                texte = Replace(texte, "[TXTPOSI]", "")
            End If
            If InStr(texte, "[TXTPOSM]") <> 0 Then
                alignV = 5 ' au milieu
                texte = Replace(texte, "[TXTPOSM]", "")
            End If
            If InStr(texte, "[TXTPOSE]") <> 0 Then
                alignV = 6 ' à l'extérieur
                texte = Replace(texte, "[TXTPOSE]", "")
            End If
            '--------------------------
            '   Traitement des textes
            '--------------------------
            Dim textebd As String
            ' Keeps the cleaned template so each edge starts again from the unfilled text.
            textebd = texte

            ' The fixed directions are set once before the loop; mode 0 instead sets the edge's
            ' own direction on each pass.
            Select Case alignH
                Case 1
                    Call gldir(0)
                Case 2
                    Call gldir(90)
            End Select
            For pons = 1 To Np
                Dim kb As Short
                kb = IIf(pons = Np, 1, pons + 1)
                texte = textebd
                trxt = 0
                '-------------------------------------------
                '   Traitement de la chaîne
                '-------------------------------------------
                ang = angle_deg_2pt(p(pons), p(kb))
                If texte > "" Then
                    If alignH = 0 Then Call gldir(ang)
                    ang = System.Math.Round(ang)
                    texte = Replace(texte, "{NUM}", pons) 'Numéro
                    texte = Replace(texte, "{UDIM}", Unite) 'Unite de dimension
                    ' Testing "{LNG" catches both {LNG} and {LNG1}.
                    If InStr(texte, "{LNG") <> 0 Then 'Longueur de la branche
                        Dim long_brch As Single
                        long_brch = Math2d.GetDistance(p(pons), p(kb))
                        texte = Replace(texte, "{LNG}", valDIM(long_brch)) 'Longueur
                        ' {LNG1} and {ANG1} are filled only on edge 1 and emptied on every other
                        ' edge, so that value appears once per plate.
                        texte = Replace(texte, "{LNG1}", IIf(pons = 1, valDIM(long_brch), "")) 'Longueur
                    End If
                    If InStr(texte, "{ANG") <> 0 Then 'ANGLE (de la branche) 
                        texte = Replace(texte, "{ANG}", ang)
                        texte = Replace(texte, "{ANG1}", IIf(pons = 1, ang, ""))
                    End If
                    '---------------------
                    'Decomposition String
                    '---------------------
                    Call DecompString(texte, ";", UBound(bloc), bloc, trxt)
                    '---------------------------------------
                    ' EDITION  DU BLOC ou LA FLECHE D'AXE
                    '---------------------------------------
                    Dim pm As Math2d.point2D
                    ' Each edge block is anchored at the midpoint of its edge.
                    pm = Math2d.Pt_milieu(p(pons), p(kb))
                    Call GmoveP(pm)
                    ' In mode 0 the origin is the alignV code. In the fixed modes a single-line
                    ' label gets an origin picked from the rounded edge angle, while a multi-line
                    ' label keeps origin 1. Select Case takes the first matching case, so the
                    ' exact values 0, 90, 180 and 270 are caught before the ranges: 45 gives 3,
                    ' 135 gives 1, 200 gives 7, and -30 gives 9.
                    Select Case alignH
                        Case 0
                            Call glorg(alignV)
                        Case Else
                            'Position selon l'angle
                            pos_txt = 1
                            If trxt = 1 Then
                                Select Case ang
                                    Case 0
                                        pos_txt = 6
                                    Case 90
                                        pos_txt = 2
                                    Case 180
                                        pos_txt = 4
                                    Case 270
                                        pos_txt = 8
                                    Case 0 To 90
                                        pos_txt = 3
                                    Case 90 To 180
                                        pos_txt = 1
                                    Case 180 To 270
                                        pos_txt = 7
                                    Case 270 To 360, -90 To 0
                                        pos_txt = 9
                                End Select
                            End If
                            Call glorg(pos_txt)
                    End Select
                    '------------------------------
                    '   Edition du bloc de textes
                    '------------------------------
                    Call g_bloc_textes(trxt, bloc, 1, False)
                End If
            Next pons
        End If
        '----------------------------------
        '   Affichage du contour du goussé
        '----------------------------------
        Call Gtrait(PlaTrait)
        If ruine Then Call Gtrait(TraitRuin)
        GmoveP(p(1))
        For pons = 2 To Np
            GdrawP(p(pons))
        Next pons
        GdrawP(p(1))
        '--------------------------
        '   Affichage des BOU
        '--------------------------
        Dim ibou As Short
        For ibou = 1 To NbBou
            Dim ff As Boolean
            ' ff is True for a bolt lying outside the polygon or with txtrv above 1; its hole and
            ' axes then switch to the ruin pen.
            ff = Not (bou(ibou).pos = e_PosSurPoly2d.int_poly) Or bou(ibou).txtrv > 1 'Texte inversé ou hors du contour
            Dim bourd As Single
            ' The hole radius is half of dtr, and each arm of the axis cross is 1.5 times the
            ' radius. For dtr=20: a circle of radius 10, a horizontal line from xg-15 to xg+15,
            ' and, because ybourd is 0, a vertical line from yg+15 to yg-15.
            bourd = bou(ibou).dtr / 2
            Dim xbourd As Single
            Dim ybourd As Single
            xbourd = bourd * 1.5
            ybourd = 0
            If optaff.B_trou Then
                Call pen_set(penBOU, False, False)
                If ff Then Call Gtrait(TraitRuin)
                Call Gcercle(bou(ibou).xg, bou(ibou).yg, bourd) 'Trou
            End If
            ' The axis cross needs both the gusset option and the Axe flag of the shared
            ' OptAffAtt(ATT_typ) entry.
            If optaff.B_axe And OptAffAtt(ATT_typ).Axe Then
                Call pen_set(penAXE, False, False)
                If ff Then Call Gtrait(TraitRuin)
                Call gmove(bou(ibou).xg - xbourd, bou(ibou).yg - ybourd)
                Call gdraw(bou(ibou).xg + xbourd, bou(ibou).yg + ybourd)
                Call gmove(bou(ibou).xg - ybourd, bou(ibou).yg + xbourd)
                Call gdraw(bou(ibou).xg + ybourd, bou(ibou).yg - xbourd)
            End If
            texte = optaff.txtGOU_BOU
            If texte > "" Then
                '-------------------------------------------
                '   Traitement de la chaîne
                '-------------------------------------------
                texte = Replace(texte, "{NUM}", ibou) 'Numéro
                texte = Replace(texte, "{GRP}", bou(ibou).nuelt) 'Numéro de l'élément
                texte = Replace(texte, "{UDIM}", Unite) 'Unite de dimension
                texte = Replace(texte, "{NDX}", bou(ibou).IndeX) 'INDEX d'identification
                '-------------------------------------------------------------------
                '   BOUROND appartient au même Ensemble de boulons répétés 
                '       (alignés sur le même couple d'Idx)
                '-------------------------------------------------------------------
                Dim nbou As Short
                ' {NBOUGRP} counts the bolts with the same nuelt, including this one. With nuelt
                ' values 5, 5, 7, the first two bolts get 2 and the third gets 1.
                nbou = 0
                For i = 1 To NbBou
                    If bou(i).nuelt = bou(ibou).nuelt Then nbou = nbou + 1
                Next i
                texte = Replace(texte, "{NBOUGRP}", nbou) 'Nbre de BOU / BOU
                texte = Replace(texte, "{NBOU}", NbBou) 'Nbre de boulons du pan
                texte = Replace(texte, "{XG}", valDIM(bou(ibou).xg)) 'X globaux (centre du BOU)
                texte = Replace(texte, "{YG}", valDIM(bou(ibou).yg)) 'Y globaux (centre du BOU)
                texte = Replace(texte, "{DIA}", valDIM(bou(ibou).dia)) 'Diamètre de percage
                texte = Replace(texte, "{DTR}", valDIM(bou(ibou).dtr)) 'Diamètre de trou
                texte = Replace(texte, "{XL}", valDIM(pb(ibou).x)) 'X local
                texte = Replace(texte, "{YL}", valDIM(pb(ibou).y)) 'Y local
                ' {TXTRV} shows txtrv as a rounded percentage, so 0.25 gives "25%"; zero or
                ' negative values give an empty string.
                texte = Replace(texte, "{TXTRV}", IIf(bou(ibou).txtrv > 0, System.Math.Round(bou(ibou).txtrv * 100) & "%", "")) 'Texte reversé (relevé)
                If InStr(texte, "{XR}") <> 0 Then 'Rayon par rapport a l'O du SCG
                    Dim p_bou As Math2d.point2D
                    p_bou = Math2d.xy2p(bou(ibou).xg, bou(ibou).yg)
                    ang = Math2d.GetDistance0(p_bou)
                    texte = Replace(texte, "{XR}", valDIM(ang))
                End If
                If InStr(texte, "{DIR}") <> 0 Then 'Direction depuis l'O du SCU = Direction[-180°; 180°[
                    ang = System.Math.Round(Math2d.angle_degré(bou(ibou).xg, bou(ibou).yg), 0)
                    If ang > 180 Then ang = -360 + ang
                    texte = Replace(texte, "{DIR}", ang)
                End If
                '-------------------
                'Decomposition String
                '---------------------
                Call DecompString(texte, ";", UBound(bloc), bloc, trxt)
                '--------------------
                '   Edition du BLOC
                '--------------------
                If trxt > 0 Then
                    ' Pen, direction and origin are reset before each bolt block, because the hole
                    ' and axis drawing above changed the pen.
                    Call Gtrait(TxtTrait)
                    Call gldir(0)
                    Call glorg(e_lorg.inf_gauche)
                    Call gmove(bou(ibou).xg, bou(ibou).yg)
                    Call g_bloc_textes(trxt, bloc, 1, False)
                End If
            End If
        Next ibou

        ' trx_L and sens_L are used at indexes 1 to 4, and txtr is a 100-entry scratch buffer for
        ' the dimensioning routines.
        ReDim trx_L(4)
        ReDim sens_L(4)
        ReDim txtr(100)
        If OptAffAtt(ATT_typ).AffCota Then
            '----------------------------------------------
            '   Dimensionnement de la cotation
            '--------------------------------------------------
            Dim cot_textHoriz As Short
            ' CShort of a True Boolean is -1, so Abs turns the option into 1 for True and 0 for
            ' False.
            cot_textHoriz = System.Math.Abs(CShort(optaff.cotTxtTjHoriz))
            pos_mini_av = 1
            pos_maxi_ar = 1
            pos_mini_h = 1
            pos_maxi_b = 1
            ' Finds the corners with the smallest and largest local X and Y, starting from corner
            ' 1; ties keep the earliest corner.
            For ip = 2 To Np
                If p_l(ip).x < p_l(pos_mini_av).x Then pos_mini_av = ip
                If p_l(ip).y < p_l(pos_mini_h).y Then pos_mini_h = ip
                If p_l(ip).x > p_l(pos_maxi_ar).x Then pos_maxi_ar = ip
                If p_l(ip).y > p_l(pos_maxi_b).y Then pos_maxi_b = ip
            Next ip
            ' A Cota_Csize of zero or less is replaced by 1 in the shared options themselves, so
            ' the change persists. Text size is 4 times it and dc is 0.05 times it: Cota_Csize=2
            ' gives a size of 8 and dc=0.1.
            If OptAffAtt(ATT_typ).Cota_Csize <= 0 Then OptAffAtt(ATT_typ).Cota_Csize = 1
            Dim csize1 As Single
            csize1 = 4 * OptAffAtt(ATT_typ).Cota_Csize
            Call Gcsize(csize1, 0.6)
            '----------------------------------------------
            '   Tracé des lignes de cotes
            '--------------------------------------------------
            '   trx_L(1) = trait parallèle passant par le pt mini des Y
            '   trx_L(2) = trait parallèle passant par le pt maxi des Y
            '   trx_L(3) = trait perpendiculaire passant par le pt mini des X
            '   trx_L(4) = trait perpendiculaire passant par le pt maxi des X
            '--------------------------------------------------
            trait = Math2d.Parall_Line2d_2pt2d(p0, p1, 0)
            trx_L(1) = Math2d.LineL_Parall_LineL_1P(trait, p(pos_mini_h))
            sens_L(1) = -1
            trx_L(2) = Math2d.LineL_Parall_LineL_1P(trait, p(pos_maxi_b))
            sens_L(2) = 1
            trx_L(3) = Math2d.LineL_Perpen_LineL_1P(trait, p(pos_mini_av))
            sens_L(3) = 1
            trx_L(4) = Math2d.LineL_Perpen_LineL_1P(trait, p(pos_maxi_ar))
            sens_L(4) = -1
            Dim dc As Single
            dc = 0.05 * OptAffAtt(ATT_typ).Cota_Csize

            ' The X dimensions (overall size, corners, bolts) are drawn before the Y ones, and
            ' every routine receives the same scratch variables and buffers.
            Call CotX_GOU_maxi(bartXG2, bartXD2, p, optaff, COTcvDIM, cot_textHoriz, dc, pos_mini_av, pos_maxi_ar, trx_L, nbpts, npt0, sens_L, txtr)

            Call CotX_GOU_Points(bartXG2, bartXD2, baseY, Np, p, optaff, COTcvDIM, ip, nupts, z, p_l, cot_textHoriz, dc, pos_mini_av, pos_maxi_ar, trx_L, nbpts, npt0, sens_L, txtr)

            Call CotX_BOU(pl, bartXG2, pb, NbBou, bartXD2, baseY, p, optaff, COTcvDIM, ip, nupts, z, cot_textHoriz, dc, pos_mini_av, pos_maxi_ar, trx_L, nbpts, npt0, sens_L, txtr, bou)

            Call CotY_GOU_maxi(bartXG2, bartXD2, p, optaff, COTcvDIM, cot_textHoriz, dc, pos_mini_h, pos_maxi_b, trx_L, nbpts, npt0, sens_L, txtr)

            Call CotY_GOU_Points(bartXG2, baseY, bartXD2, Np, p, optaff, COTcvDIM, ip, nupts, z, p_l, cot_textHoriz, dc, pos_mini_h, pos_maxi_b, trx_L, nbpts, npt0, sens_L, txtr)

            Call CotY_GOU_Av(bartXG2, baseY, bartXD2, Np, p, optaff, COTcvDIM, ip, nupts, z, p_l, cot_textHoriz, dc, pos_mini_h, pos_maxi_b, trx_L, nbpts, npt0, sens_L, txtr)
           
            Call CotY_GOU_Ar(bartXG2, baseY, bartXD2, Np, p, optaff, COTcvDIM, ip, nupts, z, p_l, cot_textHoriz, dc, pos_mini_h, pos_maxi_b, trx_L, nbpts, npt0, sens_L, txtr)

            Call CotY_BOU(pl, ibou, pb, bou, NbBou, bartXG2, baseY, bartXD2, p, optaff, COTcvDIM, ip, nupts, z, cot_textHoriz, dc, pos_mini_h, pos_maxi_b, trx_L, nbpts, npt0, sens_L, txtr)

        End If


    End Sub


    '-----------------------------------------------------------------------------
    '	Sauvegarde des paramètres d'affichage
    '-----------------------------------------------------------------------------
    Public Sub ElevGOU_OPTGRA_Save(ByRef nufic As Short, _
                                    ByRef o As t_OptAffGOUSSET)
        '-----------------------------------------------------------------------------
        'Références :
        '   Dessin.Bas
        '-----------------------------------------------------------------------------
        Dim p As String
        ' Every line starts with this prefix and is followed by a keyword and its values separated
        ' by spaces.
        p = "ELEV.GOU "
        ' Booleans are written through CShort, giving -1 for True and 0 for False.
        Call PrintLine(nufic, p & "BOU     " _
                                & CShort(o.B_axe) & " " _
                                & CShort(o.B_trou))
        ' Spaces in the template become underscores, so the template is written as one field after
        ' its keyword.
        Call PrintLine(nufic, p & "BOUTXT  " & Replace(o.txtGOU_BOU, " ", "_"))
        Call PrintLine(nufic, p & "COTBOU  " _
                                & o.cotBouX & " " _
                                & o.cotBouY)
        ' Four dimension flags for the gusset (overall X, overall Y, X points, Y points) share one
        ' line, in this order.
        Call PrintLine(nufic, p & "COTGOU  " _
                                & o.cotGouX_Maxi & " " _
                                & o.cotGouY_Maxi & " " _
                                & o.cotGouX_Points & " " _
                                & o.cotGouY_Points)
        Call PrintLine(nufic, p & "COTGOU2 " _
                                & o.cotGouY_Av & " " _
                                & o.cotGouY_Ar)
        Call PrintLine(nufic, p & "COINTXT " & Replace(o.txtGOU_COIN, " ", "_"))
        Call PrintLine(nufic, p & "BORDTXT " & Replace(o.txtGOU_BORD, " ", "_"))
        ' The always-horizontal flag for dimension text is written with the same -1/0 encoding as
        ' the bolt flags.
        Call PrintLine(nufic, p & "COTTXT_DIRH " & CShort(o.cotTxtTjHoriz))
    End Sub
End Module
