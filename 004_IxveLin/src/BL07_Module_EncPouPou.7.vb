' Checks bolt edge distances and spacing, sorts the bolts, turns them into anchor points, draws
' their dimension chains in the plate view and the elevation, and looks up stored anchor points.
' All routines share module state: a07_VAL holds the bolts, plate data and error list, and a07_PA
' with a07_PA_n holds the anchor points. Each drawing routine needs the plate's end anchor indices
' PLaD.iPA0 and PLaD.iPA1 set to nonzero values, or it draws nothing. Any failed check sets the
' bolt's Collision flag and adds a message through BL07_AjErr.
Imports VB = Microsoft.VisualBasic
Imports IxveLin.BL07_Module_EncPouPou
Imports System.Math
Imports IxveLin.CMN_PTQ_ATT
Imports IxveLin.CMN_PTQ_ATT.e_SectionOptimisation
Imports IxveLin.CMN_PTQ_ATT.e_Det_CotaRive
Imports IxveLin.RH01_Rheo_ProfCouch
Imports IxveLin.BL07_Module_EncPouPou.e07_PA_typ


Partial Module BL07_Module_EncPouPou

    '============================ uSplpl ============================
    '----- Parmètre pour pose au Fil Près_Plaque -----> &G057175 ---

    '----- Parmètre pour Construction des plaques avec verification du serrage.

    '0--> sans retour
    '3--> retour simple

    ' = 0 continu <= 10

    Private Sub verif_pince_ext(ByRef w As String, ByRef aLNG As Single, ByRef m_OutPL As String, _
                                ByRef nubou As Short, ByRef aMAXI As Single, ByRef RenBouExt_exist As Boolean, ByRef msgSmaxExt_ini As Boolean)

        ' The measured length is appended to the caller's label w, so later error messages include
        ' it.
        w += "=" & Format_DIM(aLNG)

        ' A negative length does not raise an error message here. Instead the bolt number is added
        ' to the caller's m_OutPL list. The ElseIf means the aMINI check runs only for lengths of
        ' zero or more.
        If aLNG < 0 Then
            m_OutPL += " " & CStr(nubou)
            a07_VAL.bou(nubou).Collision = True

        ElseIf aLNG < a07_VAL.aMINI Then
            BL07_AjErr("#-613#", w & " insuffisante < " & Format_DIM(a07_VAL.aMINI))
            a07_VAL.bou(nubou).Collision = True
        End If

        '''' verif si Pince sup < aMAXI

        If aLNG > aMAXI Then
            ' This upper-bound check is independent of the lower ones, so both a message and the
            ' collision mark can come from either side.
            BL07_AjErr("#-613#", w & " trop importante > " & Format_DIM(aMAXI))
            a07_VAL.bou(nubou).Collision = True
        End If

        '''' verif si entraxe >sMAXI < 0.85hAme
        If Not (RenBouExt_exist) Then
            ' msgSmaxExt_ini is ByRef, so the caller's flag makes this message appear once per run
            ' while every checked bolt is still marked.
            If a07_VAL.FileV_DistInt > a07_VAL.sMAXI Then
                If Not msgSmaxExt_ini Then
                    BL07_AjErr("Boulons extérieurs", "distance horizontal trop importante > " & Format_DIM(a07_VAL.sMAXI))
                    msgSmaxExt_ini = True
                End If
                a07_VAL.bou(nubou).Collision = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes the two neighbouring entries i-1 and i of ind, so i must be at least the lowest index
    ''' plus one.
    ''' </summary>
    Private Sub nubou12(ByRef nubou1 As Short, ByRef nubou2 As Short, ByRef ind() As Short, ByRef i As Short)
        nubou1 = ind(i - 1)
        nubou2 = ind(i)
        ' After the swap, nubou1 is the smaller bolt number. Both bolts are then marked as
        ' colliding.
        If nubou1 > nubou2 Then
            swap(nubou1, nubou2)
        End If
        a07_VAL.bou(nubou1).Collision = True
        a07_VAL.bou(nubou2).Collision = True
    End Sub


    '============= Graphique ==============

    Private Sub BL07_GraphPlat_Cota()
        '''''''''''''''''''''''''''''''''''
        ' graphique de la position des boulons
        ' la cotte de la largeur de platine est reporté suivant l'axe des rive

        Dim XC As Single ' decalage suivant l'axe x des lignes des cotes

        Dim CK As Single ' decallage suivant l'axe x des cordons d'angle
        ' Dimension points are stored from index 1, so the arrays of 101 entries hold at most 100
        ' points.
        Dim cota As New GRAPH.t_NewCotation(0)
        Dim Lign As Math2d.t_line2d
        '***********************************************************************************
        Dim Pcota(100) As Math2d.point2D
        Dim X(100) As Single
        Dim nbPcota As Short
        Dim i As Short
        Dim x0Plat, xpl As Single

        CK = 0.06
        ' Half the plate width b, so the plate edges sit at A07_XVuePlat ± x0Plat.
        x0Plat = a07_VAL.PLaD.b / 2
        '''''''''''''''''''''''''
        If (a07_VAL.PLaD.iPA0 = 0 Or a07_VAL.PLaD.iPA1 = 0) Then Exit Sub
        Dim x1, x2 As Single
        Dim k As Short


        x1 = a07_PA(a07_VAL.PLaD.iPA0).X : x2 = a07_PA(a07_VAL.PLaD.iPA1).X
        ' The swap makes x1 the lower plate end and x2 the upper one, whatever order the anchors
        ' were stored in.
        If x1 > x2 Then swap(x1, x2)

        '''''''''''cotation dimension des boulons
        'est ce que les boulons sont tous du meme coté ?
        Dim j As Short
        If OA.VPLA_bou_cotV Then

            ' The bolt chain is placed CK to the right of the plate's right edge.
            XC = A07_XVuePlat + x0Plat + CK
            nbPcota = 0
            ' ajout les boulons intermediaires
            nbPcota += 1 : X(nbPcota) = x1

            For j = 1 To a07_VAL.NbBou
                ' The cap at 99 leaves room for x2 after the loop, so the chain never exceeds 100
                ' points and fits in X(100).
                If nbPcota >= 99 Then Exit For
                i = j
                nbPcota += 1 : X(nbPcota) = a07_VAL.bou(i).X
            Next j
            nbPcota += 1 : X(nbPcota) = x2
            ' ajouter les extremitées
            TriSng(nbPcota, X, True, 0)
            For k = 1 To nbPcota
                i = k
                ' Chain values are plate-local, so A07_YVuePlat is added here. Each point shares
                ' the vertical line at XC.
                Pcota(i).x = XC : Pcota(i).y = A07_YVuePlat + X(k)
            Next k
            ' The two points only give the direction of the line; the dimension positions come
            ' from Pcota.
            Lign.Deb = xy2p(XC, 0) : Lign.fin = xy2p(XC, 1)
            cota.setFrom(pt_NewCotation(Lign.Deb, Lign.fin, nbPcota, Pcota))
            Dim cs As Single
            cs = 4 * OptAffAtt(CONSTANT.e_GR_Att_ProductionDetaillee.PLA_mp_bou_ep1_num).Cota_Csize
            Gcsize(cs, 0.6)
            GNewCotation(cota, CK - 0.02, 0.01, -1, OptAffAtt(CONSTANT.e_GR_Att_ProductionDetaillee.PLA_mp_bou_ep1_num).LngCotaCourt, 2)
        End If
        '''''''''''Cotation de la largeur de plat
        XC = A07_XVuePlat - x0Plat
        If OA.VPLA_pla_CotV Then
            ' The width dimension goes on the left, one CK outside the plate edge.
            XC = A07_XVuePlat - x0Plat - CK
            nbPcota = 2
            ' ajouter les extremitées


            X(1) = A07_YVuePlat + x1 : X(2) = A07_YVuePlat + x2
            CotVG(nbPcota, XC, X, Lign, cota, Pcota, CK)

        End If
        ' If the width dimension was drawn, XC is now two CK outside the left edge; otherwise one
        ' CK. The overhang dimensions therefore never overlap it. Example: XVuePlat=1, b=0.3 gives
        ' 0.79 then 0.73.
        XC -= CK
        'Cotations de la demie longeuer de platine au niveau du debordement de l'aile
        If A07_Pla_Debordsup_Cot Then
            nbPcota = 2

            X(1) = A07_YVuePlat + a07_BAR.PouD.Aile(1).Xsup : X(2) = A07_YVuePlat + x2
            ' Skipped when the first flange's top X equals the plate end, which would give a
            ' zero-length dimension.
            If X(1) <> X(2) Then CotVG(nbPcota, XC, X, Lign, cota, Pcota, CK)
        End If
        If A07_Pla_Debordinf_Cot Then
            nbPcota = 2

            X(1) = A07_YVuePlat + x1
            ' Uses the last flange (index NbAile) of PouD, paired with the lower plate end x1.
            X(2) = A07_YVuePlat + a07_BAR.PouD.Aile(a07_BAR.PouD.NbAile).Xinf
            If X(1) <> X(2) Then CotVG(nbPcota, XC, X, Lign, cota, Pcota, CK)

        End If
        '''''''''''Cotation de la largeur de plat
        If OA.VPLA_pla_CotH Then
            ' The horizontal plate width sits CK above the upper plate end x2.
            xpl = A07_YVuePlat + x2 + CK
            ' ajouter les extremitées
            nbPcota = 2
            X(1) = -x0Plat : X(2) = x0Plat
            For k = 1 To nbPcota
                i = k
                Pcota(i).x = A07_XVuePlat + X(k) : Pcota(i).y = xpl
            Next k
            Lign.Deb = xy2p(0, xpl) : Lign.fin = xy2p(1, xpl)
            cota.setFrom(pt_NewCotation(Lign.Deb, Lign.fin, nbPcota, Pcota))
            Dim cs As Single
            cs = 4 * OptAffAtt(CONSTANT.e_GR_Att_ProductionDetaillee.PLA_mp_bou_ep1_num).Cota_Csize
            Gcsize(cs, 0.6)
            GNewCotation(cota, -CK + 0.02, -0.01, -1, OptAffAtt(CONSTANT.e_GR_Att_ProductionDetaillee.PLA_mp_bou_ep1_num).LngCotaCourt, 4)
        End If

        '''''''''''Cotation de la largeur entre boulons internes
        If OA.VPLA_bou_CotH Then
            ' The bolt-row spacing sits CK below the lower plate end x1. It is symmetric about the
            ' view axis at ±FileV_DistInt/2.
            xpl = A07_YVuePlat + x1 - CK
            ' ajouter les extremitées
            nbPcota = 2
            X(1) = -a07_VAL.FileV_DistInt / 2 : X(2) = a07_VAL.FileV_DistInt / 2
            ' With four vertical rows, only the positive outer row is added, giving three points.
            If a07_VAL.NbFileV = 4 Then
                nbPcota += 1 : X(nbPcota) = a07_VAL.FileV_DistExt / 2
            End If
            For k = 1 To nbPcota
                i = k
                Pcota(i).x = A07_XVuePlat + X(k) : Pcota(i).y = xpl
            Next k
            Lign.Deb = xy2p(0, xpl) : Lign.fin = xy2p(1, xpl)
            cota.setFrom(pt_NewCotation(Lign.Deb, Lign.fin, nbPcota, Pcota))
            Dim cs As Single
            cs = 4 * OptAffAtt(CONSTANT.e_GR_Att_ProductionDetaillee.PLA_mp_bou_ep1_num).Cota_Csize
            Gcsize(cs, 0.6)
            GNewCotation(cota, CK - 0.02, 0.01, -1, OptAffAtt(CONSTANT.e_GR_Att_ProductionDetaillee.PLA_mp_bou_ep1_num).LngCotaCourt, 4)
        End If

    End Sub


    ''' <summary>
    ''' Draws a vertical dimension at xcot. Unlike the bolt chain, the caller must already have
    ''' added A07_YVuePlat to X. The arrays are filled from index 1, and decalageCota sets the text
    ''' offset.
    ''' </summary>
    Private Sub CotVG(ByRef nbPcota As Short, ByRef xcot As Single, ByRef X() As Single, ByRef L_cota As Math2d.t_line2d, ByRef Cota As GRAPH.t_NewCotation, ByRef Pcota() As Math2d.point2D, ByRef decalageCota As Single)

        Dim k, i As Short
        For k = 1 To nbPcota
            i = k
            Pcota(i).x = xcot : Pcota(i).y = X(k)
        Next k
        L_cota.Deb = xy2p(xcot, 0) : L_cota.fin = xy2p(xcot, 1)
        Cota.setFrom(pt_NewCotation(L_cota.Deb, L_cota.fin, nbPcota, Pcota))
        Dim cs As Single
        cs = 4 * OptAffAtt(CONSTANT.e_GR_Att_ProductionDetaillee.PLA_mp_bou_ep1_num).Cota_Csize
        Gcsize(cs, 0.6)
        GNewCotation(Cota, -decalageCota + 0.02, -0.01, -1, OptAffAtt(CONSTANT.e_GR_Att_ProductionDetaillee.PLA_mp_bou_ep1_num).LngCotaCourt, 8)
    End Sub


    ''' <summary>
    ''' Draws the elevation chain from the lower plate anchor, through every bolt, to the upper
    ''' plate anchor. Positions are measured along the plate axis from A07_P0 in direction
    ''' A07_DIRPLA.
    ''' </summary>
    Private Sub BL07_GraphElev_Bou_Cota()
        '''''''''''''''''''''''''''''''''''
        ' graphique de la position des boulons

        Dim decalageCota As Single
        Dim Cota As New GRAPH.t_NewCotation(0)
        Dim Lign As Math2d.t_line2d
        '***********************************************************************************
        Dim Pcota(100) As Math2d.point2D
        Dim X(100) As Single
        Dim nbPcota As Short
        Dim i, j As Short
        '***********************************************************************************
        decalageCota = 0.1

        nbPcota = 0
        ''''''''''cotation dimension des boulons
        '======================================

        If (a07_VAL.PLaD.iPA0 = 0 Or a07_VAL.PLaD.iPA1 = 0) Then Exit Sub

        ' ajout les boulons intermediaires
        nbPcota += 1 : X(nbPcota) = a07_PA(a07_VAL.PLaD.iPA0).X

        For j = 1 To a07_VAL.NbBou
            i = j
            ' The count is checked before adding, which caps the bolts so the final plate anchor
            ' still fits in 100 points.
            If nbPcota >= 99 Then Exit For
            nbPcota += 1 : X(nbPcota) = a07_VAL.bou(i).X
        Next j
        nbPcota += 1 : X(nbPcota) = a07_PA(a07_VAL.PLaD.iPA1).X
        TriSng(nbPcota, X, True, 0)
        ' ajouter les extremitées

        For j = 1 To nbPcota
            ' Each sorted abscissa X(j) becomes a drawing point on the plate axis, with zero
            ' offset across it.
            Pcota(j) = Point_axelocal_2pt(A07_P0, A07_DIRPLA, X(j), 0)
        Next j
        Lign.Deb = a07_PA(a07_VAL.PLaD.iPA0).p
        Lign.fin = a07_PA(a07_VAL.PLaD.iPA1).p
        ' The reference line joins the two plate anchors in their stored order and is shifted
        ' parallel by 0.1, so the chain stands off the plate.
        Lign = Parall_Line2d_Line2d(Lign, -decalageCota)
        Cota.setFrom(pt_NewCotation(Lign.Deb, Lign.fin, nbPcota, Pcota))
        Dim cs As Single
        cs = 4 * OptAffAtt(CONSTANT.e_GR_Att_ProductionDetaillee.PLA_mp_bou_ep1_num).Cota_Csize
        Gcsize(cs, 0.6)
        GNewCotation(Cota, decalageCota, 0.01, -1, OptAffAtt(CONSTANT.e_GR_Att_ProductionDetaillee.PLA_mp_bou_ep1_num).LngCotaCourt, -2)
    End Sub


    ''' <summary>
    ''' Stores one anchor point of type PA_Boulon per bolt at its X along the plate axis. The index
    ''' BL07_Stock_PA returns is written back into bou(i).iPA.
    ''' </summary>
    Private Sub BL07_Bou_GenPA()
        '=========================
        ' Génération des points d'ancrage
        Dim k, i As Short
        Dim pa As Math2d.point2D
        For k = 1 To a07_VAL.NbBou
            i = k
            pa = Point_axelocal_2pt(A07_P0, A07_DIRPLA, a07_VAL.bou(i).X, 0)
            a07_VAL.bou(i).iPA = BL07_Stock_PA(pa, PA_Boulon, CONSTANT.e_PosV.middle, a07_VAL.bou(i).nugrp, 0, 0, a07_VAL.bou(i).IndeX)
        Next k
    End Sub

    '=========================
    Private Sub BL07_Bou_Tri()
        '=========================
        'Application d'un tri sur les boulons
        '1- élimination des boulons en double
        '2- ordre croissant ou décroissante
        '3- élimination uniquemet des doublons

        Dim bouTMP(100) As t07_Bou
        ' The bolts are copied to bouTMP first because the final loops overwrite a07_VAL.bou in
        ' place in the new order.
        Dim nubou1, nubou2 As Short
        Dim Eps As Single
        Dim X(100) As Single
        Dim Tri(100) As Short
        Dim k As Short
        Dim nubou As Short

        For k = 1 To a07_VAL.NbBou
            nubou = k
            bouTMP(nubou) = a07_VAL.bou(nubou)
            X(nubou) = a07_VAL.bou(nubou).X
            ' Tri starts as the identity permutation; tribul rearranges it according to the X
            ' values.
            Tri(nubou) = nubou
        Next k

        ' appel de la fonction de tri
        Select Case A07_EpsBouCollision
            Case Is < 0
                ' A negative setting scales the hole diameter. For example, -1.5 with DiaTrou 22
                ' gives Eps 33. A positive setting is used as an absolute length. Zero matches
                ' neither case, so Eps stays 0.
                Eps = -A07_EpsBouCollision * a07_VAL.BouDia.DiaTrou
            Case Is > 0
                Eps = A07_EpsBouCollision
        End Select
        ' Both rebuild loops read a07_VAL.NbBou after this call.
        Math2d.tribul(a07_VAL.NbBou, X, Tri, A07_SupprBouCollision, Eps)

        ' mise en place des boulons
        Dim ii As Short
        If A07_OptGenBou_tri < 0 Then
            For k = 1 To a07_VAL.NbBou
                ii = k
                ' A negative option reverses the order. With NbBou=3, slot 1 takes Tri(3), slot 2
                ' takes Tri(2) and slot 3 takes Tri(1).
                nubou = Tri(a07_VAL.NbBou + 1 - ii)
                a07_VAL.bou(ii) = bouTMP(nubou)
            Next k
        Else
            For k = 1 To a07_VAL.NbBou
                ii = k
                nubou = Tri(ii)
                a07_VAL.bou(ii) = bouTMP(nubou)
            Next k
        End If
    End Sub



    'VB2005a
    Private Sub BL07_AjErr(ByRef lieu As String, ByVal msgerr As String)
        '================
        BL_AjErr(lieu, msgerr, a07_VAL.nberr, a07_VAL.lsterr)
    End Sub

    '----- vérifier 'l'existance d'un point d'ancrage 'FONCTION------
    'VB2005a
    Public Function BL07_RecherchePA(ByRef pa As t07_PA, Optional ByRef Test_nAilMax As Boolean = True) As Short
        '''' Test_nAilMax --> 
        ''''         on n'a pas plus de 2 point d'ancrage qui ont même X - le premier est bar aile , l'autre est element complementaire
        ''''         cela concerne que les poutres bordées : la powio, le raidisseur ou la platine  2em ou 3em ange
        '=======================
        Dim nubard As Short
        ' Holds the last flange index of the beam on the chosen side. It caps the flange number
        ' being searched.
        Dim dernAile As Short

        Select Case pa.typ
            Case PA_Poutre, PA_Platine
                ' pa is ByRef, so turning middle into right also changes the caller's anchor.
                ' Middle and right are then searched as the same side.
                If pa.PosH = CONSTANT.e_PosH.middle Then pa.PosH = CONSTANT.e_PosH.right
            Case PA_aile
                nubard = pa.num
                If pa.PosH = CONSTANT.e_PosH.middle Then pa.PosH = CONSTANT.e_PosH.right
                If Test_nAilMax Then
                    Select Case pa.PosH
                        Case CONSTANT.e_PosH.right
                            dernAile = a07_BAR.PouD.derNDXaile
                        Case CONSTANT.e_PosH.left
                            dernAile = a07_BAR.PouG.derNDXaile
                    End Select
                    ' Only a flange number above the side's last flange index is lowered to that
                    ' index. Lower numbers are kept as given.
                    If nubard > dernAile Then nubard = dernAile
                End If
        End Select

        ' A linear scan returns the first stored point whose type and PosH match. PosV must match
        ' too, and for flanges the capped number as well.
        For i As Short = 1 To a07_PA_n
            If a07_PA(i).typ = pa.typ And a07_PA(i).PosH = pa.PosH Then
                Select Case pa.typ
                    Case PA_aile
                        If a07_PA(i).num = nubard And a07_PA(i).PosV = pa.PosV Then
                            Return i
                        End If
                    Case Else
                        If a07_PA(i).PosV = pa.PosV Then
                            Return i
                        End If
                End Select
            End If
        Next i
        ' Zero means no match, since stored anchor points are numbered from 1.
        Return 0
    End Function
End Module
