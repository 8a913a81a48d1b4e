' Writes the connection to a DO4 export file and draws its elevation and perspective views.
' BL07_saveDo4 drives the export in this order: it recomputes with BL07_calcul, marks materials,
' stacks the groups and the stud section, and writes the group, material, section and attribute
' lists. It then writes the filament and shell elements, then the 3D geometry for each element
' number, and closes the file last. The element numbers it stores in the module-level beam records
' (a07_BAR) are shared state. BL07_saveDo4_Pou_WriteElt and BL07_saveDo4_Pou both read them, so
' each element and its polygon get the same number. The drawing routines read display flags from
' OA (set by ini_OA), live options from CMN_PTQ_ATT, and the shared point list a07_PA.
Partial Module BL07_Module_EncPouPou

#Region "saisie"

    ''' <summary>
    ''' Builds the whole DO4 file whose name is f. Every DO4_Empile_* call comes before the matching
    ''' DO4_Write_Lst* call, because each list is written from what has been stacked. The element
    ''' records are written before the geometry blocks, and the geometry reuses the same element
    ''' numbers.
    ''' </summary>
    Public Sub BL07_saveDo4(ByRef f As String)
        Dim Nc As Short
        Dim icou As Short

        Dim pc As METAL.t_section

        Dim u2, v2 As Math2d.point2D

        Dim matpouD, matpouG, matplaG, matplaD As Short
        Dim secAME As Short
        Dim PoutreG_nugrp, PlaD_nugrp, PlaG_nugrp, Bou_nugrp As Short
        Dim pPA As Math2d.point2D
        Dim nub As Short

        Dim angpla, cosinus, sinus, dx, dy, zbou As Single

        Dim ichar As String
        Dim iatt As Short

        Dim sensFV As Short


        '=================================
        BL07_calcul()
        '=================================

        angpla = Math2d.D2R(BL07_Module_EncPouPou.a07_BAR.angPLA)
        ' angPLA is converted to radians once, and the two offset vectors below share its cosine
        ' and sine.
        cosinus = Math.Cos(angpla)
        sinus = Math.Sin(angpla)

        ' v2 is the right-hand end offset of each stud: the right plate thickness plus 0.01, along
        ' (cos, -sin). With angPLA = 0 and PLaD.e = 0.02, v2 = (0.03, 0); with PLaG.e = 0.02, u2 =
        ' (-0.03, 0). Each stud then runs from one plate's thickness plus 0.01 on one side to the
        ' other's on the other.
        dx = BL07_Module_EncPouPou.a07_VAL.PLaD.e + 0.01
        v2.x = dx * cosinus
        v2.y = -dx * sinus

        dx = -BL07_Module_EncPouPou.a07_VAL.PLaG.e - 0.01
        u2.x = dx * cosinus
        u2.y = -dx * sinus

        '---------------------------------------------------------------------------------------------
        DO4_Export.DO4_init(f)
        '============================

        'Sélection des matériaux
        matpouD = BL07_Module_EncPouPou.a07_BAR.PouD.numat
        ' A reinforcement material is flagged only when its thickness e is above zero, so absent
        ' reinforcements add nothing to the material list. The beam and plate materials are always
        ' flagged.
        DO4_Export.DO4_SelMat(matpouD) = True
        If BL07_Module_EncPouPou.a07_BAR.PouD.RenAileInf.e > 0 Then DO4_Export.DO4_SelMat(BL07_Module_EncPouPou.a07_BAR.PouD.RenAileInf.numat) = True
        If BL07_Module_EncPouPou.a07_BAR.PouD.RenAileSup.e > 0 Then DO4_Export.DO4_SelMat(BL07_Module_EncPouPou.a07_BAR.PouD.RenAileSup.numat) = True
        If BL07_Module_EncPouPou.a07_BAR.PouD.RenBouExtInf.e > 0 Then DO4_Export.DO4_SelMat(BL07_Module_EncPouPou.a07_BAR.PouD.RenBouExtInf.numat) = True
        If BL07_Module_EncPouPou.a07_BAR.PouD.RenBouExtSup.e > 0 Then DO4_Export.DO4_SelMat(BL07_Module_EncPouPou.a07_BAR.PouD.RenBouExtSup.numat) = True

        matpouG = BL07_Module_EncPouPou.a07_BAR.PouG.numat
        DO4_Export.DO4_SelMat(matpouG) = True
        If BL07_Module_EncPouPou.a07_BAR.PouG.RenAileInf.e > 0 Then DO4_Export.DO4_SelMat(BL07_Module_EncPouPou.a07_BAR.PouG.RenAileInf.numat) = True
        If BL07_Module_EncPouPou.a07_BAR.PouG.RenAileSup.e > 0 Then DO4_Export.DO4_SelMat(BL07_Module_EncPouPou.a07_BAR.PouG.RenAileSup.numat) = True
        If BL07_Module_EncPouPou.a07_BAR.PouG.RenBouExtInf.e > 0 Then DO4_Export.DO4_SelMat(BL07_Module_EncPouPou.a07_BAR.PouG.RenBouExtInf.numat) = True
        If BL07_Module_EncPouPou.a07_BAR.PouG.RenBouExtSup.e > 0 Then DO4_Export.DO4_SelMat(BL07_Module_EncPouPou.a07_BAR.PouG.RenBouExtSup.numat) = True

        matplaD = BL07_Module_EncPouPou.a07_VAL.PLaD.numat
        DO4_Export.DO4_SelMat(matplaD) = True

        matplaG = BL07_Module_EncPouPou.a07_VAL.PLaG.numat
        DO4_Export.DO4_SelMat(matplaG) = True

        '============================
        ' Création des groupes
        PoutreG_nugrp = DO4_Export.DO4_Empile_GrpSUR("#-453#''Poutres", "COQUE", 0)
        ' The returned group numbers are the ids that the element writers use later. Both beams
        ' share PoutreG_nugrp. Stiffened flanges and end reinforcements go into the plate group of
        ' their side.
        PlaG_nugrp = DO4_Export.DO4_Empile_GrpSUR("Plats a gauche", "COQUE", 0)
        PlaD_nugrp = DO4_Export.DO4_Empile_GrpSUR("Plats a droite", "COQUE", 0)
        ' Studs form the only filament group (type "POUTRE"); the other groups are shell groups
        ' ("COQUE").
        Bou_nugrp = DO4_Export.DO4_Empile_GrpFIL("#-613#''Boulons", "POUTRE", 0)

        'empile secAME
        Dim d As Single
        ' The stud diameter is divided by 1000 to get d, and a solid circular section of diameter
        ' d is built. Every stud element points at secAME.
        d = BL07_Module_EncPouPou.a07_VAL.BouDia.diabou / 1000
        METAL.CarGeoO(pc.car, d, 0)
        pc.pro.typ = METAL.e_SectionForm.O
        pc.pro.h = d
        secAME = DO4_Export.DO4_Empile_Sec(pc)

        ' The group list can be written only here, after all four groups are stacked.
        DO4_Export.DO4_Write_LstGrp()

        '============================
        'écriture de la liste des matériaux
        DO4_Export.DO4_Write_LstMat()

        ' ichar is "Q" followed by the bolt class. It is both the bolt material line and the
        ' material reference of every stud element.
        ichar = "Q" & BL07_Module_EncPouPou.a07_VAL.BouClasse.ClasBou 'ind ichar
        DO4_Export.DO4_Write_LinMatBOU(ichar)

        'Ecriture de la liste des sections
        DO4_Export.DO4_Write_LstSec()

        'empile att
        iatt = DO4_Export.DO4_Empile_att_ART("", "")
        'écriture des attributs
        DO4_Export.DO4_Write_LstAtt()

        'attribution des numéros de ELT aile et âme
        BL07_Module_EncPouPou.a07_BAR.PouD.DO4_nueltAME = 210
        ' Fixed number bases. The right beam takes webs 211 and up, flanges 221 and up, and
        ' reinforcements 230/231. The left beam uses 311/321/330/331, studs 101 and up, and plates
        ' 13 and 23. Numbers stay distinct while NbAme is at most 10 and NbAile at most 9.
        BL07_Module_EncPouPou.a07_BAR.PouD.DO4_nueltAIL = 220

        BL07_Module_EncPouPou.a07_BAR.PouD.RenBouExtInf.DO4_nuelt = 230
        BL07_Module_EncPouPou.a07_BAR.PouD.RenBouExtSup.DO4_nuelt = 231

        BL07_Module_EncPouPou.a07_BAR.PouG.DO4_nueltAME = 310
        BL07_Module_EncPouPou.a07_BAR.PouG.DO4_nueltAIL = 320

        BL07_Module_EncPouPou.a07_BAR.PouG.RenBouExtInf.DO4_nuelt = 330
        BL07_Module_EncPouPou.a07_BAR.PouG.RenBouExtSup.DO4_nuelt = 331

        'ECRITURE DES ELEMENTS FILAIRES : GOUJONS
        nub = 100
        ' Writes NbBou × NbFileV stud elements numbered from 101. The geometry loop further down
        ' uses the same numbering, so both must give the same count.
        For Nc = 1 To BL07_Module_EncPouPou.a07_VAL.NbBou * BL07_Module_EncPouPou.a07_VAL.NbFileV
            nub = nub + 1
            ' Each stud uses the stud group, the bolt material, the circular section and the mid
            ' position at both ends.
            DO4_Export.DO4_Write_EltFIL(nub, Bou_nugrp, ichar, secAME, COMMUN.e_pos_z.mil, COMMUN.e_pos_z.mil, 1, 1, 0)
        Next Nc

        'ECRITURE DES ELEMENTS COQUES : Poutres
        BL07_saveDo4_Pou_WriteElt(BL07_Module_EncPouPou.a07_BAR.PouG, PoutreG_nugrp, matpouG, PlaG_nugrp)
        BL07_saveDo4_Pou_WriteElt(BL07_Module_EncPouPou.a07_BAR.PouD, PoutreG_nugrp, matpouD, PlaD_nugrp)

        'ECRITURE DES ELEMENTS COQUES : PLATINES
        DO4_Export.DO4_Write_EltSRF(13, PlaG_nugrp, matplaG, BL07_Module_EncPouPou.a07_VAL.PLaG.b)
        DO4_Export.DO4_Write_EltSRF(23, PlaD_nugrp, matplaD, BL07_Module_EncPouPou.a07_VAL.PLaD.b)

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'ECRITURE DES FORMES GEOMETRIQUES 2D
        If DO4_Export.DO4_nbsec > 0 Then
            DO4_Export.DO4_Write_LstForme2D()
        End If

        'Ecriture des goujons
        nub = 100
        ' For each bolt, pPA is taken from A07_P0 along A07_DIRPLA at the bolt's local X. The
        ' inner pair lies at ±FileV_DistInt/2. With four rows, the outer pair lies at
        ' ±FileV_DistExt/2. Example with 4 rows, DistInt 0.1, DistExt 0.2, bolt 1: 101 at -0.05,
        ' 102 at -0.1, 103 at +0.05, 104 at +0.1. Segments therefore match the elements above only
        ' when NbFileV is 2 or 4.
        For Nc = 1 To BL07_Module_EncPouPou.a07_VAL.NbBou
            pPA = Math2d.Point_axelocal_2pt(A07_P0, A07_DIRPLA, BL07_Module_EncPouPou.a07_VAL.bou(Nc).X, 0)
            For sensFV = -1 To 1 Step 2
                nub = nub + 1
                zbou = sensFV * BL07_Module_EncPouPou.a07_VAL.FileV_DistInt / 2
                Pers_Bou04(zbou, pPA, u2, v2, nub)

                If BL07_Module_EncPouPou.a07_VAL.NbFileV = 4 Then
                    nub = nub + 1
                    zbou = sensFV * BL07_Module_EncPouPou.a07_VAL.FileV_DistExt / 2
                    Pers_Bou04(zbou, pPA, u2, v2, nub)
                End If
            Next sensFV
        Next Nc
        '=========================================================================================================


        'ecriture des poutres avec DO4
        BL07_saveDo4_Pou(BL07_Module_EncPouPou.a07_BAR.PouD)
        BL07_saveDo4_Pou(BL07_Module_EncPouPou.a07_BAR.PouG)
        BL07_saveDo4_Pla(BL07_Module_EncPouPou.a07_VAL.PLaG, 13, 1)
        BL07_saveDo4_Pla(BL07_Module_EncPouPou.a07_VAL.PLaD, 23, -1)

        '=======================================================
        ' FERMETURE
        DO4_Export.DO4_Close()
    End Sub

    ''' <summary>
    ''' Writes one stud as a straight segment at constant depth zbou. The other two coordinates take
    ''' the plan point: the plan x gives the first one and the plan y the second. Each is shifted by
    ''' the matching component of the left or right offset vector.
    ''' </summary>
    Sub Pers_Bou04(ByRef zbou As Single, ByRef pbou As Math2d.point2D, ByRef dVG As Math2d.point2D, ByRef dVD As Math2d.point2D, ByRef n As Short)
        Dim d1, d2 As Single
        Dim x1, x2 As Single

        d1 = zbou
        d2 = zbou

        x1 = pbou.x + dVG.x
        x2 = pbou.x + dVD.x

        Dim y1, y2 As Single
        y1 = pbou.y + dVG.y
        y2 = pbou.y + dVD.y

        ' Example: pbou (1, 0.5), dVG (-0.03, 0), dVD (0.03, 0), zbou 0.05 give the segment (0.05,
        ' 0.97, 0.5) → (0.05, 1.03, 0.5).
        DO4_Export.DO4_Write_Segment3D(n, d1, x1, y1, d2, x2, y2)
    End Sub

    ''' <summary>
    ''' Webs are numbered DO4_nueltAME + i and flanges DO4_nueltAIL + i, the same sums that
    ''' BL07_saveDo4_Pou uses for the polygons. A flange whose ren flag is set goes to the plate
    ''' group instead of the beam group. It keeps the beam material.
    ''' </summary>
    Private Sub BL07_saveDo4_Pou_WriteElt(ByRef pou As t07_Poutre, ByRef Pou_nugrp As Short, ByRef POU_numat As Short, ByRef PLA_nugrp As Short)
        Dim i, nugrp As Short
        Dim nuelt As Short

        nuelt = pou.DO4_nueltAME 'numéro du premier élément ame
        ' ecriture des element ame
        For i = 1 To pou.NbAme
            DO4_Export.DO4_Write_EltSRF(nuelt + i, Pou_nugrp, POU_numat, pou.Ame(i).e)
        Next

        nuelt = pou.DO4_nueltAIL 'numéro du premier élément aile
        ' ecriture des element aile
        For i = 1 To pou.NbAile
            If pou.Aile(i).ren Then
                nugrp = PLA_nugrp
            Else
                nugrp = Pou_nugrp
            End If
            DO4_Export.DO4_Write_EltSRF(nuelt + i, nugrp, POU_numat, pou.Aile(i).b)
        Next

        ' A reinforcement is written only when its thickness is positive, with its own material
        ' and its stored number, 230/231 or 330/331.
        If pou.RenBouExtInf.e > 0 Then DO4_Export.DO4_Write_EltSRF(pou.RenBouExtInf.DO4_nuelt, PLA_nugrp, pou.RenBouExtInf.numat, pou.RenBouExtInf.e)
        If pou.RenBouExtSup.e > 0 Then DO4_Export.DO4_Write_EltSRF(pou.RenBouExtSup.DO4_nuelt, PLA_nugrp, pou.RenBouExtSup.numat, pou.RenBouExtSup.e)
    End Sub

    ''' <summary>
    ''' Nothing is written when either end point index is 0. The face line joins the two points, and
    ''' a parallel line offset by e × sens closes the four-point polygon. The polygon lies in the X
    ''' = 0 plane of the DO4 geometry and gets the plate's element number.
    ''' </summary>
    Private Sub BL07_saveDo4_Pla(ByRef pla As t07_Platine, ByRef PLA_nuelt As Short, ByRef sens As Single)
        Dim lfa0, lfa1 As Math2d.t_line2d
        Dim np As Short
        Dim lp3(4) As g3d.point3d

        If pla.iPA0 = 0 Or pla.iPA1 = 0 Then Exit Sub

        lfa0.Deb = a07_PA(pla.iPA0).p
        lfa0.fin = a07_PA(pla.iPA1).p
        lfa1 = Math2d.Parall_Line2d_Line2d(lfa0, pla.e * sens)

        'calcul des points 3d de la ligne faitiere
        g3d.LstP3D_2LINyz_X(0, lfa0, lfa1, lp3, np, False)
        'Envoi des points 3D canal DO4
        DO4_Export.DO4_Write_PGone3D_LstP3D(PLA_nuelt, 4, lp3)
    End Sub

    ''' <summary>
    ''' Writes each web and flange as a four-point polygon from its upper and lower lines. It uses
    ''' the same number sums as BL07_saveDo4_Pou_WriteElt, so every polygon lands on an element that
    ''' was written. lp3 is refilled on every pass.
    ''' </summary>
    Private Sub BL07_saveDo4_Pou(ByRef pou As t07_Poutre)
        Dim ip, ipg As Short
        Dim np As Short
        Dim lp3(10) As g3d.point3d

        'Ame
        ipg = pou.DO4_nueltAME

        For ip = 1 To pou.NbAme
            g3d.LstP3D_2LINyz_X(0, pou.Ame(ip).Lsup, pou.Ame(ip).Linf, lp3, np, False)
            DO4_Export.DO4_Write_PGone3D_LstP3D(ipg + ip, 4, lp3)
        Next ip

        'Aile
        ipg = pou.DO4_nueltAIL
        For ip = 1 To pou.NbAile
            g3d.LstP3D_2LINyz_X(0, pou.Aile(ip).Lsup, pou.Aile(ip).Linf, lp3, np, False)
            DO4_Export.DO4_Write_PGone3D_LstP3D(ipg + ip, 4, lp3)
        Next

        'Renfort de bouchon
        BL07_saveDo4_RenBouExt(pou.RenBouExtInf)
        BL07_saveDo4_RenBouExt(pou.RenBouExtSup)
    End Sub

    ''' <summary>
    ''' Copies the reinforcement outline into lp3 with X = 0, plan x as Y and plan y as Z, starting
    ''' at index 1. Np must stay at most 10 or the loop runs past lp3. Zero-thickness reinforcements
    ''' are skipped, as in the element writer.
    ''' </summary>
    Private Sub BL07_saveDo4_RenBouExt(ByRef ren As t07_RenBouExt)
        Dim i As Short
        Dim lp3(10) As g3d.point3d

        If ren.e > 0 Then
            'définition de la liste des points 3D
            For i = 1 To ren.Np
                lp3(i).X = 0
                lp3(i).Y = ren.p(i).x
                lp3(i).Z = ren.p(i).y
            Next

            'Envoi des points 3D canal DO4
            DO4_Export.DO4_Write_PGone3D_LstP3D(ren.DO4_nuelt, ren.Np, lp3)
        End If
    End Sub


#Region "graphisme"

    ''' <summary>
    ''' Draws the two side lines of a web or flange in elevation, then the start and end closing
    ''' strokes. A cut end is drawn only when the Pers_TraitCoupe option is on, and then at width 1.
    ''' An uncut end is drawn with trait, which is reapplied so that a width-1 stroke on the start
    ''' does not carry over to the end.
    ''' </summary>
    Sub BL07_graph_Elev_2Line(ByRef L0 As Math2d.t_line2d, ByRef l1 As Math2d.t_line2d, ByRef CoupeDeb As Boolean, ByRef CoupeFin As Boolean, ByRef Z As Single, ByRef trait As GRAPH.t_trait)
        Dim oktr As Boolean

        GRAPH.Gtrait(trait)
        GRAPH.GlineL(L0)
        GRAPH.GlineL(l1)

        'tracé du coté début (coupe)
        If CoupeDeb Then
            If CMN_PTQ_ATT.OptAffAtt(COMMUN.e_JType.Enc_PouPou).Pers_TraitCoupe Then
                oktr = True
                GRAPH.GDrawWidth1()
            Else
                oktr = False
            End If
        Else
            ' Reapplying the trait here undoes any width change from earlier drawing.
            GRAPH.Gtrait(trait)
            oktr = True
        End If
        If oktr Then
            GRAPH.GmoveP(L0.Deb)
            GRAPH.GdrawP(l1.Deb)
        End If

        'tracé du coté fin (coupe)
        If CoupeFin Then
            If CMN_PTQ_ATT.OptAffAtt(COMMUN.e_JType.Enc_PouPou).Pers_TraitCoupe Then
                oktr = True
                GRAPH.GDrawWidth1()
            Else
                oktr = False
            End If
        Else
            GRAPH.Gtrait(trait)
            oktr = True
        End If
        If oktr Then
            GRAPH.GmoveP(L0.fin)
            GRAPH.GdrawP(l1.fin)
        End If
    End Sub

    ''' <summary>
    ''' Perspective version of the same drawing. Each line is drawn at +Z and -Z, so a plate of
    ''' thickness 2Z shows both faces, and each end becomes a closed rectangle.
    ''' </summary>
    Private Sub BL07_graph_pers_2Line_sym(ByRef L0 As Math2d.t_line2d, ByRef l1 As Math2d.t_line2d, ByRef CoupeDeb As Boolean, ByRef CoupeFin As Boolean, ByRef Z As Single, ByRef trait As GRAPH.t_trait)
        Dim oktr As Boolean

        GRAPH.Gtrait(trait)
        g3d.G3D_LineZ(L0, Z)
        g3d.G3D_LineZ(l1, Z)
        g3d.G3D_LineZ(L0, -Z)
        g3d.G3D_LineZ(l1, -Z)

        'tracé du coté début (coupe)
        If CoupeDeb Then
            If CMN_PTQ_ATT.OptAffAtt(COMMUN.e_JType.Enc_PouPou).Pers_TraitCoupe Then
                oktr = True
                GRAPH.GDrawWidth1()
            Else
                oktr = False
            End If
        Else
            GRAPH.Gtrait(trait)
            oktr = True
        End If
        If oktr Then
            'Vu de dessus
            g3d.G3D_MovePZ(L0.Deb, Z)
            g3d.G3D_DrawPZ(l1.Deb, Z)
            g3d.G3D_DrawPZ(l1.Deb, -Z)
            g3d.G3D_DrawPZ(L0.Deb, -Z)
            g3d.G3D_DrawPZ(L0.Deb, Z)
        End If

        'tracé du coté fin (coupe)
        If CoupeFin Then
            If CMN_PTQ_ATT.OptAffAtt(COMMUN.e_JType.Enc_PouPou).Pers_TraitCoupe Then
                oktr = True
                GRAPH.GDrawWidth1()
            Else
                oktr = False
            End If
        Else
            GRAPH.Gtrait(trait)
            oktr = True
        End If
        If oktr Then
            'Vu de dessus
            g3d.G3D_MovePZ(L0.fin, Z)
            g3d.G3D_DrawPZ(l1.fin, Z)
            g3d.G3D_DrawPZ(l1.fin, -Z)
            g3d.G3D_DrawPZ(L0.fin, -Z)
            g3d.G3D_DrawPZ(L0.fin, Z)
        End If

    End Sub

    ''' <summary>
    ''' Loads the display options of this connection type into OA and initialises the shared BOLERO1
    ''' options. The drawing routines that test OA depend on this call.
    ''' </summary>
    Private Sub ini_OA()
        OA = CMN_PTQ_ATT.OptAffAtt(COMMUN.e_JType.Enc_PouPou)
        BOLERO1.BL_ini_OA(COMMUN.e_JType.Enc_PouPou)
    End Sub

    ''' <summary>
    ''' The construction sketch is drawn in lime only when Elev_Epure is on: a line from (xass,
    ''' yass) to the beam end, plus L_epure.
    ''' </summary>
    Private Sub BL07_graph_Elev_Pou_Epure(ByRef pou As t07_Poutre)
        If OA.Elev_Epure Then
            GRAPH.PEN_set(COMMUN.penAXE, False, False)
            GRAPH.Gcolor(System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Lime))
            GRAPH.GLine(xass, yass, pou.FinX, pou.FinY)
            GRAPH.GlineL(pou.L_epure)
        End If
    End Sub

    Private Sub BL07_graph_Elev_Pou_Axe(ByRef pou As t07_Poutre)
        ' The beam axis is drawn only when both the cached OA flag and the live Axe option are
        ' set.
        If OA.Elev_Axe_P And CMN_PTQ_ATT.OptAffAtt(COMMUN.e_JType.Enc_PouPou).Axe Then
            GRAPH.PEN_set(COMMUN.penAXE, False, False)
            GRAPH.GlineL(pou.L_axePOU)
        End If
    End Sub

    ''' <summary>
    ''' BL07_graph_test_affPA decides whether the point is shown and returns its label anchor in a.
    ''' The dot width is max(3 × bar width, 5), so width 1 gives 5 and width 2 gives 6. The label
    ''' gathers the number, the coordinates and, for flange points with num &gt; 0, the flange
    ''' number and thickness × width. It is drawn only when text remains after trimming.
    ''' </summary>
    Private Sub affPA_sub(ByRef iPA As Short, ByRef affPA As t07_AffPA, ByRef pPA As Math2d.point2D, ByRef pou As t07_Poutre)
        Dim a, ipa1 As Short
        Dim chaine As String


        If BL07_Module_EncPouPou.BL07_graph_test_affPA(iPA, affPA, a) Then

            GRAPH.Gcolor(System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red))
            GRAPH.GDrawWidth(CShort(Math2d.maxi(BL_GRAPH.BarTrait.DrawWidth * 3, 5)))

            'point du PA
            GRAPH.GpointP(pPA)

            'Texte éventuel
            chaine = ""

            'Numéro
            If affPA.nu Then chaine = iPA

            ' The coordinates come from a07_PA(iPA), not from pPA, so the label shows the stored
            ' values even when the point is drawn elsewhere (as Plat_PA does).
            ipa1 = iPA
            If affPA.xg Then chaine = chaine & " " & RTF_module.valDIM(a07_PA(ipa1).p.x, False, False)
            If affPA.yg Then chaine = chaine & " " & RTF_module.valDIM(a07_PA(ipa1).p.y, False, False)
            If affPA.xl Then chaine = chaine & " " & RTF_module.valDIM(a07_PA(ipa1).X, False, False)

            'Numéro éventuel de l'aile
            If a07_PA(ipa1).typ = e07_PA_typ.PA_aile And a07_PA(ipa1).num > 0 Then
                If affPA.nuAILE Then chaine = chaine & " " & CStr(a07_PA(ipa1).num)
                If affPA.dimAILE Then chaine = chaine & " " & RTF_module.valDIM(pou.Aile(a07_PA(ipa1).num).es, False, False) & "x" & RTF_module.valDIM(pou.Aile(a07_PA(ipa1).num).b, False, False)
            End If

            chaine = Trim(chaine)
            If chaine > "" Then
                GRAPH.glorg(CType(a, CONSTANT.e_lorg))
                GRAPH.GmoveP(pPA)
                GRAPH.Gtrait(BL_GRAPH.TxtTrait)
                GRAPH.glabel(" " & chaine & " ")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Elevation view: uses display settings entry 0 and draws each point at its plan position,
    ''' with text along angPLA - 90.
    ''' </summary>
    Private Sub Elev_PA(ByRef pou As t07_Poutre)

        Dim ip As Short
        Dim affPA As t07_AffPA

        affPA = A07_AffPA(0)

        GRAPH.gldir(BL07_Module_EncPouPou.a07_BAR.angPLA - 90)

        For ip = 1 To BL07_Module_EncPouPou.a07_PA_n
            affPA_sub(ip, affPA, BL07_Module_EncPouPou.a07_PA(ip).p, pou)
        Next
    End Sub

    ''' <summary>
    ''' The axis pen is highlighted only on screen output and only when the stud's group equals the
    ''' lit group BL_GRAPH.allum_nuGRPBOU. nubou is widened to Integer before indexing.
    ''' </summary>
    Private Sub Bou_CouleurAxe(ByRef qtyp As GRAPH.e_Periph_graph, ByVal nubou As Short)
        Dim a As Integer

        a = nubou

        'Couleur de l'axe des GOUJONS
        GRAPH.PEN_set(COMMUN.penAXE, False, (BL_GRAPH.allum_nuGRPBOU = BL07_Module_EncPouPou.a07_VAL.bou(a).nugrp) And qtyp = GRAPH.e_Periph_graph.ecran)

        'Couleur éventuelle de collision avant la couleur de sélection
        If BL07_Module_EncPouPou.a07_VAL.bou(a).Collision Then
            BOLERO1.Bou_CouleurCollision()
        End If
    End Sub
    ''' <summary>
    ''' Same rule as Bou_CouleurAxe, but with the stud surface pen penBOU.
    ''' </summary>
    Private Sub Bou_Couleur(ByRef qtyp As GRAPH.e_Periph_graph, ByVal nubou As Short)
        Dim a As Integer

        a = nubou

        'Couleur de la surface du GOUJON
        GRAPH.PEN_set(COMMUN.penBOU, False, (BL_GRAPH.allum_nuGRPBOU = BL07_Module_EncPouPou.a07_VAL.bou(a).nugrp) And qtyp = GRAPH.e_Periph_graph.ecran)

        'Couleur éventuelle de collision avant la couleur de sélection
        If BL07_Module_EncPouPou.a07_VAL.bou(a).Collision Then
            BOLERO1.Bou_CouleurCollision()
        End If
    End Sub


    ''' <summary>
    ''' Flat view: uses display settings entry 1 and stacks the points in a column at xvue, shifted
    ''' by their local X. With xvue 2, yvue 1 and X 0.3 the point is drawn at (2, 1.3).
    ''' </summary>
    Private Sub Plat_PA(ByRef pou As t07_Poutre, ByRef xvue As Single, ByRef yvue As Single)

        Dim ip As Short
        Dim p As Math2d.point2D
        Dim affPA As t07_AffPA

        affPA = A07_AffPA(1)

        GRAPH.gldir(BL07_Module_EncPouPou.a07_BAR.angPLA - 90)

        For ip = 1 To BL07_Module_EncPouPou.a07_PA_n
            p.x = xvue
            p.y = yvue + BL07_Module_EncPouPou.a07_PA(ip).X
            affPA_sub(ip, affPA, p, pou)
        Next
    End Sub


    ''' <summary>
    ''' Draws a face of width 2 × b2 on Lin: the line at +b2 and -b2, joined at both ends.
    ''' </summary>
    Private Sub BL07_Graph_Pers_Pla_Face(ByRef Lin As Math2d.t_line2d, ByRef b2 As Single)
        g3d.G3D_LineZ(Lin, b2)
        g3d.G3D_LineZ(Lin, -b2)
        g3d.G3D_MovePZ(Lin.Deb, -b2)
        g3d.G3D_DrawPZ(Lin.Deb, b2)
        g3d.G3D_MovePZ(Lin.fin, -b2)
        g3d.G3D_DrawPZ(Lin.fin, b2)
    End Sub

    ''' <summary>
    ''' Draws the plate's contact face and its face offset by e × sens. Lp0 runs from pB to pA, so
    ''' Lp1.fin is the offset of pA. The loop joins matching corners at the bottom (-b2) and top
    ''' (+b2). Welds are added only for sens = 1.
    ''' </summary>
    Private Sub BL07_Graph_Pers_Pla(ByRef pla As t07_Platine, ByRef sens As Short)
        Dim b, b2 As Single
        Dim i As Short
        Dim Lp0, Lp1 As Math2d.t_line2d
        Dim pA, pB As Math2d.point2D
        Dim e As Single
        Dim z As Single

        GRAPH.Gtrait(BL_GRAPH.PlaTrait)
        GRAPH.GDrawStyle(COMMUN.e_drawstyle.plein)

        If pla.iPA0 > 0 And pla.iPA1 > 0 Then

            e = pla.e
            b = pla.b
            b2 = b / 2
            pA = BL07_Module_EncPouPou.a07_PA(pla.iPA0).p
            pB = BL07_Module_EncPouPou.a07_PA(pla.iPA1).p
            Lp0.Deb = pB
            Lp0.fin = pA
            BL07_Graph_Pers_Pla_Face(Lp0, b2)

            Lp1 = Math2d.Parall_Line2d_Line2d(Lp0, e * sens)
            BL07_Graph_Pers_Pla_Face(Lp1, b2)

            'Affichage BAS/HAUT
            For i = -1 To 1 Step 2
                z = i * b2
                g3d.G3D_MovePZ(pA, z)
                g3d.G3D_DrawPZ(Lp1.fin, z)
                g3d.G3D_MovePZ(pB, z)
                g3d.G3D_DrawPZ(Lp1.Deb, z)
            Next

            If sens = 1 Then
                BL07_Graph_Pers_WLD(pla, sens)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Elevation of a plate: the contact line from B to A, its parallel at e × sens, and the two
    ''' end strokes. Nothing is drawn when either point index is 0.
    ''' </summary>
    Private Sub BL07_Graph_Elev_Pla(ByRef pla As t07_Platine, ByRef sens As Short)
        Dim lfa0, lfa1 As Math2d.t_line2d
        Dim A, B As Math2d.point2D

        GRAPH.Gtrait(BL_GRAPH.PlaTrait)
        GRAPH.GDrawStyle(COMMUN.e_drawstyle.plein)

        If pla.iPA0 > 0 And pla.iPA1 > 0 Then

            A = BL07_Module_EncPouPou.a07_PA(pla.iPA0).p
            B = BL07_Module_EncPouPou.a07_PA(pla.iPA1).p

            lfa0.Deb = B
            lfa0.fin = A

            'lignes faitieres
            GRAPH.GlineL(lfa0)
            lfa1 = Math2d.Parall_Line2d_Line2d(lfa0, pla.e * sens)
            GRAPH.GlineL(lfa1)
            GRAPH.GmoveP(B)
            GRAPH.GdrawP(lfa1.Deb)
            GRAPH.GmoveP(A)
            GRAPH.GdrawP(lfa1.fin)

        End If
    End Sub

    ''' <summary>
    ''' Picks the right plate's ratio when d is True, otherwise the left plate's. A ratio above 1
    ''' (say 1.05) gives the failure trait TraitRuin; exactly 1.0 still gives the normal bar trait.
    ''' </summary>
    Private Function fPenBEAM(ByVal d As Boolean) As GRAPH.t_trait
        Dim a As Single

        If d Then
            a = BL07_Module_EncPouPou.a07_VAL.PLaD.secRDM_tx
        Else
            a = BL07_Module_EncPouPou.a07_VAL.PLaG.secRDM_tx
        End If

        If a > 1 Then
            fPenBEAM = GRAPH.TraitRuin
        Else
            fPenBEAM = BL_GRAPH.BarTrait
        End If
    End Function

    ''' <summary>
    ''' Draws the sketch and axis first, then the webs with the ratio-based trait. Stiffened flanges
    ''' use the plate trait. After that come the section label and the end reinforcements.
    ''' </summary>
    Private Sub BL07_Graph_Elev_Pou(ByRef pou As t07_Poutre, ByRef d As Boolean)
        Dim i As Short
        Dim z As Single
        Dim tr0, tr As GRAPH.t_trait

        'l'épure
        BL07_graph_Elev_Pou_Epure(pou)

        'l'axe
        BL07_graph_Elev_Pou_Axe(pou)

        'Couleur et trait
        tr0 = fPenBEAM(d)

        GRAPH.GDrawStyle(COMMUN.e_drawstyle.plein)
        GRAPH.Gtrait(tr0)


        'Ame
        For i = 1 To pou.NbAme
            z = pou.Ame(i).e / 2
            BL07_graph_Elev_2Line(pou.Ame(i).Linf, pou.Ame(i).Lsup, pou.Ame(i).CDeb, pou.Ame(i).CFin, z, tr0)
        Next

        'Aile
        For i = 1 To pou.NbAile
            If pou.Aile(i).ren Then
                tr = BL_GRAPH.PlaTrait
            Else
                tr = tr0
            End If
            z = pou.Aile(i).b / 2
            BL07_graph_Elev_2Line(pou.Aile(i).Linf, pou.Aile(i).Lsup, pou.Aile(i).CDeb, pou.Aile(i).CFin, z, tr)
        Next

        'libellé section
        If OA.Elev_NomSec_P Then
            ' The right beam's section name is always labelled along its first flange. The left
            ' beam's name is labelled on the opposite side (-1), and only when ModePouG is 2.
            If d Then
                GRAPH.Glabel_line(METAL.LibelléSection(pou.sec, , , 1000, , -1), pou.Aile(1).Lsup, 1, 0)
            ElseIf BL07_Module_EncPouPou.a07_BAR.ModePouG = 2 Then
                GRAPH.Glabel_line(METAL.LibelléSection(pou.sec, , , 1000, , -1), pou.Aile(1).Lsup, -1, 0)
            End If
        End If


        'Renfort de bouchon
        BL07_Elev_RenBouExt(pou.RenBouExtInf)
        BL07_Elev_RenBouExt(pou.RenBouExtSup)
    End Sub

#End Region

#End Region

End Module
