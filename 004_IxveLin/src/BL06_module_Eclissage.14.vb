Partial Module BL06_module_Eclissage

  '________________________________________________BL_06_Eclissage

#Region "Sauvegarde 3D"
  ''' <summary>
  ''' Every group, material and section is stacked before its list is written, and element ids here
  ''' are reused as geometry ids below.
  ''' </summary>
  Sub BL06_saveDo4(ByRef f As String)
    Dim d As Single
    Dim n1, n2, i, j As Short
    Dim nElt As Short
    Dim sec1 As t_section
    Dim sec2 As t_section
    Dim grp0 As Short
    Dim grp1 As Short
    Dim grp2, grp3 As Short
    Dim grp4 As Short
    Dim grp5 As Short
    Dim grp6 As Short
    Dim Section2de As Boolean
    Dim lames As Boolean
    Dim BouAilOK As Boolean
    Dim p1 As Single
    Dim p2 As Single
    Dim tsr As Single
    Dim tsp As Single
    Dim x_ame As Single
    Dim tsame As Single
    Dim MatBou As String
    Dim p4 As Single
    Dim j2 As Single
    Dim l1 As Single
    Dim l2 As Single
    Dim ptVr12() As g3d.point3d
    Dim jeu As Single
    Dim bord1d As Boolean
    Dim bord2d As Boolean
    Dim tha As Single
    Dim tAme As Single
    Dim h1 As Single

    DO4_Export.DO4_init(f)

    ' Les Matériaux
    DO4_Export.DO4_SelMat(Eclisse.POU_numat) = True

    Section2de = Eclisse.POU_sec.pro.typ = METAL.e_SectionForm.I

    lames = Eclisse.PLa_sec.pro.typ = METAL.e_SectionForm.C

    DO4_Export.DO4_SelMat(Eclisse.PLA_numat) = True

    ' récupération des groupes de plaque sur support
    grp2 = DO4_Export.DO4_Empile_GrpSUR("#-644# 1", "COQUE", 0)

    ' max e de la lambda et des lames si C
    grp3 = DO4_Export.DO4_Empile_GrpSUR("#-644# 2", "COQUE", 0)

    grp4 = DO4_Export.DO4_Empile_GrpSUR("Eclisses d'Ame", "COQUE", 0)

    If Section2de Then
      If Eclisse.PLe Then
        ' "extérieures" is added only when inner plates exist too, to tell the two flange groups
        ' apart.
        grp5 = DO4_Export.DO4_Empile_GrpSUR("Eclisses " & IIf(Eclisse.PLi, "extérieures ", "") & "d'Ailes", "COQUE", 0)
        DO4_SelMat(Eclisse.PLe_numat) = True
      End If
      If Eclisse.PLi Then
        grp6 = DO4_Export.DO4_Empile_GrpSUR("Eclisses " & IIf(Eclisse.PLi, "intérieures ", "") & "d'Ailes", "COQUE", 0)
        DO4_SelMat(Eclisse.PLi_numat) = True
      End If
    End If

    ' groupes de boulons
    grp0 = DO4_Export.DO4_Empile_GrpFIL("Boulons d'Ame", "POUTRE", 0)
    If Section2de AndAlso (Eclisse.PLe Or Eclisse.PLi) Then
      grp1 = DO4_Empile_GrpFIL("Boulons d'Ailes", "POUTRE", 0)
    End If

    'calculs préalables

    ' négatif cote semelles longue 
    bord1d = Eclisse.PLa_pos <> -1

    ' positif cote semelles courte
    bord2d = Eclisse.PLa_pos <> 1

    ' demi hauteur âme et semelles section principale
    p4 = Eclisse.POU_sec.pro.h / 2.0#

    'epaisseur semelles
    j2 = Eclisse.POU_sec.pro.tf

    ' diametre boulons d'âme
    d = Eclisse.BouAme_Dia / 1000.0#

    ' section des boulons d'âme
    METAL.CarGeoO(sec1.car, d, 0)
    sec1.pro.typ = METAL.e_SectionForm.O
    sec1.pro.h = d
    n1 = DO4_Empile_Sec(sec1)

    ' section des boulons d'ailes
    BouAilOK = Eclisse.BouAil_Nb > 0
    If BouAilOK Then
      ' Diameters are in mm and converted to m: 20 mm gives 0.02.
      d = Eclisse.BouAil_Dia / 1000.0#
      METAL.CarGeoO(sec2.car, d, 0)
      sec2.pro.typ = METAL.e_SectionForm.O
      sec2.pro.h = d
      n2 = DO4_Empile_Sec(sec2)
    End If

    ' ecriture des groupes
    DO4_Export.DO4_Write_LstGrp()
    ' ecriture des Matériaux
    DO4_Export.DO4_Write_LstMat()
    MatBou = "Q" & Eclisse.BouCls
    DO4_Export.DO4_Write_LinMatBOU(MatBou)

    ' ecriture des Formes
    DO4_Export.DO4_Write_LstSec()

    Dim ATN_2 As Short
    'gestion des attributs d'âme 
    ATN_2 = DO4_Export.DO4_Empile_att_ART("", "")
    '***********************************************
    DO4_Export.DO4_Write_LstAtt()

    ' boulons
    ' ailes 0 à 90
    ' ailes 180 à 90
    ' ailes 0 à 270
    ' ailes 180 à 270

    'boulons d'âme
    nElt = 1000
    ' Element properties are identical, so only the count matters: 2*BouAme_Nb ids from 1001. They
    ' must stay below 2001, where flange bolt ids start.
    For tsr = -1 To 1 Step 2
      For j = 1 To Eclisse.BouAme_Nb
        nElt = nElt + 1
        DO4_Export.DO4_Write_EltFIL(nElt, grp0, MatBou, n1, COMMUN.e_pos_z.mil, COMMUN.e_pos_z.mil, 1, 1, 0)
      Next
    Next

    'Boulons d'ailes
    If BouAilOK Then
      nElt = 2000
      For tsp = -1 To 1 Step 2
        For tsr = -1 To 1 Step 2
          For j = 1 To Eclisse.BouAil_Nb
            nElt = nElt + 1
            DO4_Export.DO4_Write_EltFIL(nElt, grp1, MatBou, n2, COMMUN.e_pos_z.mil, COMMUN.e_pos_z.mil, 1, 1, 0)
          Next
        Next
      Next
    End If
    'plaque sur âme

    'Semelle sur âme
    DO4_Export.DO4_Write_EltSRF(10, grp3, Eclisse.POU_numat, Eclisse.POU_sec.pro.tw)
    If Section2de Then
      DO4_Export.DO4_Write_EltSRF(11, grp3, Eclisse.POU_numat, Eclisse.POU_sec.pro.tf)
      DO4_Export.DO4_Write_EltSRF(12, grp3, Eclisse.POU_numat, Eclisse.POU_sec.pro.tf)
    End If

    'Section principale

    'âme 
    DO4_Export.DO4_Write_EltSRF(20, grp2, Eclisse.POU_numat, Eclisse.POU_sec.pro.tw)
    If Section2de Then
      DO4_Export.DO4_Write_EltSRF(21, grp2, Eclisse.POU_numat, Eclisse.POU_sec.pro.tf)
      DO4_Export.DO4_Write_EltSRF(22, grp2, Eclisse.POU_numat, Eclisse.POU_sec.pro.tf)
    End If

    'lambda et lames cotes semelles longues
    If bord2d Then
      DO4_Export.DO4_Write_EltSRF(40, grp4, Eclisse.PLA_numat, Eclisse.PLa_sec.pro.tw)
      If lames Then
        DO4_Export.DO4_Write_EltSRF(41, grp4, Eclisse.PLA_numat, Eclisse.PLa_sec.pro.tf)
        DO4_Export.DO4_Write_EltSRF(42, grp4, Eclisse.PLA_numat, Eclisse.PLa_sec.pro.tf)
      End If
    End If

    'lambda et lames cotes semelles courtes
    If bord1d Then
      DO4_Export.DO4_Write_EltSRF(50, grp4, Eclisse.PLA_numat, Eclisse.PLa_sec.pro.tw)
      If lames Then
        DO4_Export.DO4_Write_EltSRF(51, grp4, Eclisse.PLA_numat, Eclisse.PLa_sec.pro.tf)
        DO4_Export.DO4_Write_EltSRF(52, grp4, Eclisse.PLA_numat, Eclisse.PLa_sec.pro.tf)
      End If
    End If

    'gestion des Ailes
    If Eclisse.PLe Then
      'aile 90
      DO4_Export.DO4_Write_EltSRF(61, grp5, Eclisse.PLe_numat, Eclisse.PLe_sec.pro.tw)

      'aile 270
      DO4_Export.DO4_Write_EltSRF(62, grp5, Eclisse.PLe_numat, Eclisse.PLe_sec.pro.tw)
    End If
    If Eclisse.PLi Then
      For i = 1 To 4
        DO4_Export.DO4_Write_EltSRF(70 + i, grp6, Eclisse.PLi_numat, Eclisse.PLi_sec.pro.tw)
      Next
    End If

    '************************************************
    'Gestion de l'écriture de la géométrie
    '************************************************
    l2 = Eclisse.POU_sec.pro.tw / 2.0#
    l1 = -l2
    ' calcul de x extremum des lames/plaque cote d'âme
    If Eclisse.PLa_pos < 1 Then l1 = l1 - Eclisse.PLa_sec.pro.tw
    If Eclisse.PLa_pos > -1 Then l2 = l2 + Eclisse.PLa_sec.pro.tw
    tsame = 0.003F  ' marge création des solides contact
    l1 = l1 - tsame
    l2 = l2 + tsame

    ' creation des segments entretoise compris entre les boulons d'âme
    nElt = 1000
    For j = 1 To Eclisse.BouAme_Nb
      ' hauteur de trou 
      x_ame = Eclisse.BouAme_Lst(j).x

      ' coordonnée y du boulons 
      d = Eclisse.BouAme_Lst(j).y

      For i = -1 To 1 Step 2
        nElt = nElt + 1
        ' Each web bolt gives two segments, mirrored at +x and -x either side of the joint, so ids
        ' 1001 onward pair up with the 2*BouAme_Nb elements written above. The segment crosses the
        ' web, any plates and the margin: tw 0.01, plate 0.008, PLa_pos 0 gives l1 -0.016 and l2
        ' 0.016.
        DO4_Export.DO4_Write_Segment3D(nElt, l1, d, x_ame * i, l2, d, x_ame * i)
      Next
    Next

    If BouAilOK Then
      ' demi hauteur d'âme de la lambda couvre joint
      p2 = p4

      ' demi hauteur central de l'âme de la section principale
      p1 = p4 - Eclisse.POU_sec.pro.tf

      ' demi hauteur de la lambda couvre joint de la lambda extérieure
      If Eclisse.PLe Then
        p2 = p2 + Eclisse.PLe_sec.pro.tw
      End If
      If Eclisse.PLi Then
        p1 = p1 - Eclisse.PLi_sec.pro.tw
      End If

      ' marge création des solides contact
      p2 = p2 + tsame
      ' With h 0.3 and tf 0.015, p1 is 0.135 and p2 0.15. An outer plate of 0.012 and an inner one
      ' of 0.01 plus the margin give p2 0.165 and p1 0.122.
      p1 = p1 - tsame

      nElt = 2000

      For j = 1 To Eclisse.BouAil_Nb
        ' position en x du boulons 
        x_ame = Eclisse.BouAil_Lst(j).x

        ' coordonnée y du boulons 
        d = Eclisse.BouAil_Lst(j).y

        For tsp = -1 To 1 Step 2
          For i = -1 To 1 Step 2
            nElt = nElt + 1
            ' Four segments per flange bolt, in the order top/bottom flange then joint side,
            ' matching the 4*BouAil_Nb elements from id 2001. They run from the inner face (minus
            ' any inner plate) to the outer face (plus any outer plate).
            DO4_Export.DO4_Write_Segment3D(nElt, d, p1 * tsp, x_ame * i, d, p2 * tsp, x_ame * i)
          Next
        Next
      Next
    End If

    ' Ecriture des lignes
    If DO4_Export.DO4_nbsec > 0 Then DO4_Export.DO4_Write_LstForme2D()

    '*************************************************
    tsame = Eclisse.jeu / 2.0#  'jeu
    p1 = Eclisse.PLa_long_cal / 2.0#  'demi longueur lambda @me côté semelle courte
    p2 = p1
    If Eclisse.PLe Then p2 = Maxi(p2, Eclisse.PLe_long_cal / 2.0#)
    If Eclisse.PLi Then p2 = Maxi(p2, Eclisse.PLi_long_cal / 2.0#)

    l2 = p2 + OA.BarP_amorce
    ' Each half of the main section runs from the gap face past the longest plate by its own
    ' lead-in length.
    l1 = -(p2 + OA.BarS_amorce)
    jeu = Eclisse.PLa_long_cal / 2.0#
    tha = Eclisse.PLe_long_cal / 2.0#
    tAme = Eclisse.PLi_long_cal / 2.0#

    ReDim ptVr12(4)

    'face 1 5000 trapèze : barre principale (2 couches)

    ' epaisseur
    ' position/axes y et z des barres

    h1 = (Eclisse.POU_sec.pro.h - 2.0# * Eclisse.POU_sec.pro.tf) / 2.0#
    ' The web spans only the clear depth between flanges, (h-2tf)/2, while the flanges sit at
    ' their mid-plane, (h-tf)/2. With h 0.3 and tf 0.015 these are 0.135 and 0.1425.
    LstP3D_RECTyz_X(0.0#, tsame, -h1, l2, h1, ptVr12, 0)

    ' Polygon ids must match the surface ids declared with DO4_Write_EltSRF. 20-22 and 10-12 are
    ' the two halves of the main section on either side of the gap.
    DO4_Export.DO4_Write_PGone3D_LstP3D(20, 4, ptVr12)

    'face 1 5000 trapèze : barre principale (2 couches)
    If Section2de Then

      ' epaisseur
      ' position/axes y et z des barres
      h1 = (Eclisse.POU_sec.pro.h - Eclisse.POU_sec.pro.tf) / 2.0#
      d = Eclisse.POU_sec.pro.b / 2.0#
      LstP3D_RECTxy_z(h1, d, tsame, -d, l2, ptVr12, 0)
      DO4_Export.DO4_Write_PGone3D_LstP3D(21, 4, ptVr12)
      LstP3D_chg_z(4, ptVr12, -h1)
      DO4_Export.DO4_Write_PGone3D_LstP3D(22, 4, ptVr12)
    End If

    h1 = (Eclisse.POU_sec.pro.h - 2.0# * Eclisse.POU_sec.pro.tf) / 2.0#
    LstP3D_RECTyz_X(0.0#, -tsame, -h1, l1, h1, ptVr12, 0)
    DO4_Export.DO4_Write_PGone3D_LstP3D(10, 4, ptVr12)

    'face 4 5000 trapèze : barre principale (2)
    If Section2de Then
      ' epaisseur
      ' position/axes y et z des barres
      h1 = (Eclisse.POU_sec.pro.h - Eclisse.POU_sec.pro.tf) / 2.0#
      d = Eclisse.POU_sec.pro.b / 2.0#
      LstP3D_RECTxy_z(h1, d, -tsame, -d, l1, ptVr12, 0)
      DO4_Export.DO4_Write_PGone3D_LstP3D(11, 4, ptVr12)
      LstP3D_chg_z(4, ptVr12, -h1)
      DO4_Export.DO4_Write_PGone3D_LstP3D(12, 4, ptVr12)
    End If

    ' colonne 3 : les lambda et lames des pièces

    ' demi épaisseur du cote d'âme de la section principale
    jeu = Eclisse.POU_sec.pro.tw / 2.0#

    ' Position y dy boulon de lambda
    d = jeu + Eclisse.PLa_sec.pro.tw / 2.0#

    ' For a C plate the web stops between its two flanges; a flat plate uses its full height.
    If Eclisse.PLa_sec.pro.typ = METAL.e_SectionForm.C Then
      ' demi hauteur 
      h1 = (Eclisse.PLa_sec.pro.h - 2.0# * Eclisse.PLa_sec.pro.tf) / 2.0#
    Else
      ' demi hauteur 
      h1 = Eclisse.PLa_sec.pro.h / 2.0#
    End If

    ' Passage en 3D
    LstP3D_RECTyz_X(d, -p1, -h1, p1, h1, ptVr12, 0)

    ' lambda
    If bord1d Then DO4_Export.DO4_Write_PGone3D_LstP3D(50, 4, ptVr12)
    ' The same outline is moved to -d so the negative-side plate (40) reuses the rectangle of
    ' plate 50.
    LstP3D_chg_X(4, ptVr12, -d)

    ' lambda sans lames coté semelle longue
    If bord2d Then DO4_Export.DO4_Write_PGone3D_LstP3D(40, 4, ptVr12)

    If Eclisse.PLa_sec.pro.typ = METAL.e_SectionForm.C Then

      ' hauteur de la lame
      h1 = (Eclisse.PLa_sec.pro.h - Eclisse.PLa_sec.pro.tf) / 2.0#

      If bord1d Then
        ' Passage en 3D
        ' semelles
        LstP3D_RECTxy_z(h1, Eclisse.PLa_sec.pro.tw / 2.0#, -p1, Eclisse.PLa_sec.pro.tw / 2.0# + Eclisse.PLa_sec.pro.b, p1, ptVr12, 0)
        DO4_Export.DO4_Write_PGone3D_LstP3D(51, 4, ptVr12)
        LstP3D_chg_z(4, ptVr12, -h1)
        DO4_Export.DO4_Write_PGone3D_LstP3D(52, 4, ptVr12)
      End If

      If bord2d Then
        ' Passage en 3D
        ' semelles extérieures
        LstP3D_RECTxy_z(h1, -Eclisse.PLa_sec.pro.tw / 2.0#, -p1, -(Eclisse.PLa_sec.pro.tw / 2.0# + Eclisse.PLa_sec.pro.b), p1, ptVr12, 0)
        DO4_Export.DO4_Write_PGone3D_LstP3D(41, 4, ptVr12)
        LstP3D_chg_z(4, ptVr12, -h1)
        DO4_Export.DO4_Write_PGone3D_LstP3D(42, 4, ptVr12)
      End If
    End If

    ' colonne 2  des les lambdas et lames des ailes
    ' colonne 4

    If Eclisse.PLe Then
      ' Demi hauteur de la lambda
      h1 = Eclisse.PLe_sec.pro.h / 2.0#

      ' The outer plate mid-plane lies half its thickness outside the flange's outer face.
      LstP3D_RECTxy_z(p4 + Eclisse.PLe_sec.pro.tw / 2.0#, -h1, -tha, h1, tha, ptVr12, 0)
      DO4_Export.DO4_Write_PGone3D_LstP3D(61, 4, ptVr12)
      LstP3D_chg_z(4, ptVr12, -(p4 + Eclisse.PLe_sec.pro.tw / 2.0#))
      DO4_Export.DO4_Write_PGone3D_LstP3D(62, 4, ptVr12)
    End If
    If Eclisse.PLi Then
      ' Position de la rangée de pinces sur lamme
      d = Eclisse.PLI_x

      ' epaisseur de la lambda 
      jeu = p4 - j2 - Eclisse.PLi_sec.pro.tw / 2.0#

      ' hauteur de la lambda 
      h1 = Eclisse.PLi_sec.pro.h / 2.0#

      i = 0
      For tsp = -1 To 1 Step 2
        For tsr = -1 To 1 Step 2
          i = i + 1
          ' i runs 1 to 4 here, as in the declaration loop, giving ids 71-74. These are two inner
          ' plates per flange, one each side of the web. With PLI_x 0.06 and width 0.08 a plate
          ' spans 0.02 to 0.1.
          LstP3D_RECTxy_z(jeu * tsp, (d - h1) * tsr, -tAme, (d + h1) * tsr, tAme, ptVr12, 0)
          DO4_Export.DO4_Write_PGone3D_LstP3D(70 + i, 4, ptVr12)
        Next
      Next
    End If

    DO4_Export.DO4_Close()
  End Sub
#End Region

#Region "Gestion des Pinces et collisions "

  ''' <summary>
  ''' Flags bolts whose x or y lies outside [Min, max], split into too low and too high. Pmin serves
  ''' only in the message, and pb_pince is set but never cleared.
  ''' </summary>
  Private Sub BL06_VerifPince(ByRef sens As COMMUN.e_sens, ByVal Min As Single, ByVal max As Single, ByRef n As Short, ByRef bou() As t6_ResBou, ByRef BoltGrpName As String, ByRef PartName As String, ByRef Pmin As Single)

    Dim c, n1, n2 As Short
    ' Indexed by bolt number 1 to n, so n must not exceed 50.
    Dim lstpincem() As Short = New Short(50) {}
    Dim lstpincep() As Short = New Short(50) {}
    Dim tsr As Single

    Dim tsXY As String = IIf(sens = COMMUN.e_sens.x, "X", "Y")
    ' déclaration de variable tampon Min et max 
    If Min > max Then swap(Min, max)

    ' initialisation  nb de boulons trop à droite (-) ou trop à gauche (+)
    n1 = 0 : n2 = 0

    ' listage des boulons trop à droite  trouvé
    ' listage des boulons trop à gauche trouvé
    For c = 1 To n
      With bou(c)
        tsr = IIf(sens = COMMUN.e_sens.x, .x, .y)
        If tsr < Min Or max < tsr Then
          If tsr < Min Then
            lstpincem(c) = -1
            n1 = n1 + 1
          Else
            lstpincep(c) = -1
            n2 = n2 + 1
          End If
          .pb_pince = True
        End If
      End With
    Next

    ' Affichage des erreurs de pinces 

    If n1 > 0 Then BL06_AjErr(PartName, "Boulons " & cvLstElt(n, lstpincem, ",", "à", "p") & " " & BoltGrpName & " pince " & tsXY & "- mini (" & Format_DIM(Pmin, False, RTF_module.e_ZeroMode.formated) & ") non respectée")
    If n2 > 0 Then BL06_AjErr(PartName, "Boulons " & cvLstElt(n, lstpincep, ",", "à", "p") & " " & BoltGrpName & " pince " & tsXY & "+ mini (" & Format_DIM(Pmin, False, RTF_module.e_ZeroMode.formated) & ") non respectée")

  End Sub

  Private Sub BL06_VerifColli(ByRef sens As COMMUN.e_sens, ByVal Min As Single, ByVal max As Single, ByRef n As Short, ByRef bou() As t6_ResBou, ByRef BoltGrpName As String, ByRef PartName As String, Optional ByRef Colli_Part As Boolean = False)
    Dim c As Short
    ' Indexed by bolt number 1 to n, so n must not exceed 50.
    Dim ColliCouple() As Short = New Short(50) {}
    Dim n1 As Short
    Dim tsr As Single
    Dim tstxt As String

    Dim tsXY As String = IIf(sens = COMMUN.e_sens.x, "X", "Y")

    ' déclaration de variable tampon Min et max 

    If Min > max Then swap(Min, max)

    ' initialisation  nb de boulons en collision 'interne
    n1 = 0

    ' listage des boulons en collision interne trouvé
    For c = 1 To n
      With bou(c)
        tsr = IIf(sens = COMMUN.e_sens.x, .x, .y)
        ' The interval is open, so a bolt exactly on Min or max is not a collision.
        If Min < tsr And tsr < max Then
          tstxt = tsXY & IIf(tsr < Min, "-", "+")
          ColliCouple(c) = -1 : n1 = n1 + 1
          .pb_colli = True
          ' Colli_Part is only ever set True here, so the caller must pass False to detect a new
          ' collision.
          Colli_Part = True
        End If
      End With
    Next

    ' Affichage des erreurs de  collision interne's

    If n1 > 0 Then BL06_AjErr(PartName, "Boulons " & cvLstElt(n, ColliCouple, ",", "à", "p") & " " & BoltGrpName & " Collision avec " & PartName)

  End Sub

#End Region

  Sub BL06_Graph_LstErr()

    BL_GRAPH.BL_Graph_LstErr(Eclisse.nberr, Eclisse.lsterr, CMN_PTQ_ATT.OptAffAtt(6).Aff_NbErr)

  End Sub

  Private Sub BL06_ValPinceXmax(ByRef dtrm As Single, ByRef epmin As Single, ByRef PiècesPincées As Boolean, ByRef PinceMax As Single, ByRef wPinceMax As String)

    ' par défault Xmax = PiècesbPincées*4.5 sans PiècesbPincées*3
    ' si pièces Pinces
    'PiècesbPincées = True ==> PinceMax = 4*dtrm
    'PiècesbPincées = False ==> ValER = Minimum (2.5*dtrm  OU   6*ep) 

    Dim ostr As String = "d" & RTFindice("tr")

    ' wPinceMax always carries the text of the formula used for PinceMax.
    If kPVs > 0 And Eclisse.ClasseAttHR = e_ClasseAtt.Soignée Then

      ' cas cornières non Pincés
      If PiècesPincées Then
        PinceMax = 4.0 * dtrm
        wPinceMax = "4*" & ostr

      Else
        PinceMax = 2.5 * dtrm
        wPinceMax = "2.5*" & ostr

      End If

    Else 'cas cornières  Pincées  et cas non soignées 

      If PiècesPincées Then
        PinceMax = 4.0 * dtrm
        wPinceMax = "4*" & ostr

      Else
        ' Pce ss 3 trusquins letrm à 2.5* , SI LE SOUDEUR Y PARVIENT
        If 2.5 * dtrm < 6 * epmin Then
          PinceMax = 2.5 * dtrm
          wPinceMax = "2.5*" & ostr

        Else
          PinceMax = 6.0 * epmin
          wPinceMax = "6*e" & RTFindice("ext")

        End If
      End If
    End If

  End Sub

End Module
