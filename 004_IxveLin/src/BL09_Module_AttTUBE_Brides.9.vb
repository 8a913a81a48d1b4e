Partial Module BL09_Module_AttTUBE_Brides

    ''' <summary>
    ''' Being a structure, plain assignment copies the fields but leaves lsterr, MaxNfo and MaxEff
    ''' shared between both copies, since arrays are reference types. Use setFrom when the copy must
    ''' own its arrays.
    ''' </summary>
    Public Structure t09_att
        'données section acier indépendante de l'attache
        Dim sec As METAL.t_section  'acier profil tube rond creux réél
        Dim tourne As Boolean       'indique qu'elle est tourné à 45° dans le plan (y inversé)
        Dim TUB_numat As Short      'numero du materiau acier
        Dim TUB_fy As Single        'limite élastique de l'acier fy
        Dim TUB_nurev As Short      'n° du revêtement a l'intérieur du tube
        Dim TUB_ClasseEC3 As Short  'classe de la section transversale selon l'EC3
        Dim TUB_EC3_Sx As Single    'module de flexion (après prise en compte du revetement selon EC3)
        Dim TUB_Np As Single        'Effort résistant plastique reduit en compression 
        Dim TUB_Nr As Single        'Effort normal resistant normatif au flambement
        'données attache par boulons
        Dim BouFic As String        'nom fichier donnees boulons assembles
        Dim BouClasse As METAL.Tclas      'enumation resume de la classe des boulons
        Dim BouDia As METAL.Tbou          'type du diametre boulon (enumeration)
        Dim BouJeu As Single        'jeu du boulon 
        'données brides
        Dim BRD_numat_ini As Short  'numero du materiau brides initial
        Dim BRD_numat As Short      'numero du materiau brides
        Dim BRD_e_ini As Single     'epaisseur de bride initiale
        Dim BRD_e As Single         'epaisseur de bride
        Dim Brd_fy As Single        'la limite elastique minimal de la brides
        Dim BOU_e1_ini As Single    'axe boulons/tranche de la brides initiale
        Dim BOU_e1 As Single        'axe boulons/tranche de la brides définitive
        Dim BOU_e1_min As Single    'axe boulons/tranche de la brides minimal
        Dim BOU_e2 As Single        'axe boulons/axe brides suivant z
        Dim BOU_e2_min As Single    'axe boulons/axe brides suivant z minimal
        'données attache circulaire
        Dim BrdC_Bou_NbIni As Short     'nombre de boulon circonférencel initial
        Dim BrdC_Bou_Nb As Short        'nombre de boulon circonférencel
        Dim BrdC_Dia_ini As Single      'diametre exterieur initial de la brides circulaire
        Dim BrdC_Dia As Single          'diametre exterieur de la brides circulaire
        Dim BrdC_NbBou_Pair As Boolean  'pair le nombre de boulon
        Dim BrdC_Bou_NbMin As Short     'nombre mini de boulon circonférencel
        Dim BrdC_Bou_dist As Single     'distance bord/boulon
        Dim BrdC_E_min As Single        'espacement mini entre boulon
        'données attache rectangulaire
        Dim BrdR_Bou_NbIni As Short         'nombre de boulon rectangulaire initial
        Dim BrdR_Bou_Nb As Short            'nombre de boulon rectangulaire
        Dim BrdR_Bou_PosIni As e09_bou_pos  'position des boulons par rapport au profils initiales
        Dim BrdR_Bou_Pos As e09_bou_pos     'position des boulons par rapport au profils
        Dim BrdR_H_ini As Single            'hauteur de la brides initiale
        Dim BrdR_H As Single                'hauteur de la brides
        Dim BrdR_B_ini As Single            'largeur de la brides initiale
        Dim BrdR_B As Single                'largeur de la brides
        Dim BrdR_Bou_dist_ini As Single     'distance bord/boulon initiale
        Dim BrdR_Bou_dist As Single         'distance bord/boulon
        Dim BrdR_EpLimit As Boolean         'epaisseur limite ou pas
        'donnees cordon de soudure
        Dim WLD_a_ini As Single     'epaisseur de cordon de soudure
        Dim WLD_a As Single         'epaisseur de cordon de soudure
        Dim WLD_numat_ini As Single 'numero de matériau d'apport initial
        Dim WLD_numat As Short      'numero de matériau d'apport
        Dim WLD_fy As Single        'limite elastique metal d'apport
        Dim WLD_lng As Single       'longueur contour brid/tube
        Dim WLD_alpha As Single     'facteur de corrélation brides
        Dim WLD_sigma As Single     'calcul contrainte normale
        Dim WLD_txtrv As Single     'travail de soudure
        Dim WLD_Nr As Single        'Effort résistant total du cordon de soudure

        Dim BrdR_E_min As Single    'espacement mini entre boulons
        Dim BrdR_E_max As Single    'espacement maxi entre boulon
        Dim BridR_Np As Single      'Effort plastique de la brides rectangulaire
        'POUR MEMORISE LES EFFORT MIN/MAX
        Dim MaxFx As Single         'Effort Max Fx pris en compte
        Dim MaxFx_nucmb As t_NewNuCmb   'Combinaison 
        Dim MinFx As Single         'Effort Min Fx pris en compte
        Dim MinFx_nucmb As t_NewNuCmb   'Combinaison 
        Dim MaxNb As Short
        ''' <summary>
        ''' VBFixedArray only fixes the size for VB file reads and writes. It allocates nothing; the
        ''' array stays Nothing until New or setFrom runs.
        ''' </summary>
        <VBFixedArray(20)> Dim MaxNfo() As BOLERO1.t_MaxNfo
        <VBFixedArray(20, 3)> Dim MaxEff(,) As Single
        'données de calculs
        Dim NbBou As Short          '                 nombre de boulons retenu
        Dim Bride_Sigma As Single   '[MPa]            contrainte normale de la brides
        Dim TUB_txtrv As Single
        Dim TUB_colli As Boolean
        Dim BRD_txtrv As Single
        Dim Bou_Sigma As Single     '[MPa]            contrainte normale du boulon
        Dim Bou_txtrv As Single     '[ ]              travail de la boulonnerie
        Dim nr As Single            '[ ]              coefficient d'utilisation de la brides
        Dim txtrv As Single         '                 taux de vérification de l'attache
        Dim nberr As Short          '                 nombre d'erreur recencé
        <VBFixedArray(20)> Dim lsterr() As String      '[  ]             liste stockant les erreurs
        Dim cal As Boolean          '                 réaliser les calculs de vérifications
        Dim pb_collision As Boolean '                 probleme de collision de boulon avec la 2eb
        Dim pb_pince As Boolean     '                 probleme lors du calcul de pince de la bride
        ''' <summary>
        ''' Structures cannot declare a parameterless constructor, so the unused argument only
        ''' exists to reach this code. A record made with Dim alone has its three arrays set to
        ''' Nothing.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            ' ReDim with bound 20 gives 21 slots, 0 to 20, matching the VBFixedArray bounds.
            ReDim MaxNfo(20)
            ' 21 by 4 values, indices 0 to 20 and 0 to 3.
            ReDim MaxEff(20, 3)
            ReDim lsterr(20)
        End Sub
        ''' <summary>
        ''' Because this changes Me, calling it on a copy returned by a property or function updates
        ''' only that copy. The caller's record stays unchanged.
        ''' </summary>
        Public Sub setFrom(val As t09_att)
            Me.sec = val.sec
            Me.tourne = val.tourne
            Me.TUB_numat = val.TUB_numat
            Me.TUB_fy = val.TUB_fy
            Me.TUB_nurev = val.TUB_nurev
            Me.TUB_ClasseEC3 = val.TUB_ClasseEC3
            Me.TUB_EC3_Sx = val.TUB_EC3_Sx
            Me.TUB_Np = val.TUB_Np
            Me.TUB_Nr = val.TUB_Nr
            Me.BouFic = val.BouFic
            Me.BouClasse = val.BouClasse
            Me.BouDia = val.BouDia
            Me.BouJeu = val.BouJeu
            Me.BRD_numat_ini = val.BRD_numat_ini
            Me.BRD_numat = val.BRD_numat
            Me.BRD_e_ini = val.BRD_e_ini
            Me.BRD_e = val.BRD_e
            Me.Brd_fy = val.Brd_fy
            Me.BOU_e1_ini = val.BOU_e1_ini
            Me.BOU_e1 = val.BOU_e1
            Me.BOU_e1_min = val.BOU_e1_min
            Me.BOU_e2 = val.BOU_e2
            Me.BOU_e2_min = val.BOU_e2_min
            Me.BrdC_Bou_NbIni = val.BrdC_Bou_NbIni
            Me.BrdC_Bou_Nb = val.BrdC_Bou_Nb
            Me.BrdC_Dia_ini = val.BrdC_Dia_ini
            Me.BrdC_Dia = val.BrdC_Dia
            Me.BrdC_NbBou_Pair = val.BrdC_NbBou_Pair
            Me.BrdC_Bou_NbMin = val.BrdC_Bou_NbMin
            Me.BrdC_Bou_dist = val.BrdC_Bou_dist
            Me.BrdC_E_min = val.BrdC_E_min
            Me.BrdR_Bou_NbIni = val.BrdR_Bou_NbIni
            Me.BrdR_Bou_Nb = val.BrdR_Bou_Nb
            Me.BrdR_Bou_PosIni = val.BrdR_Bou_PosIni
            Me.BrdR_Bou_Pos = val.BrdR_Bou_Pos
            Me.BrdR_H_ini = val.BrdR_H_ini
            Me.BrdR_H = val.BrdR_H
            Me.BrdR_B_ini = val.BrdR_B_ini
            Me.BrdR_B = val.BrdR_B
            Me.BrdR_Bou_dist_ini = val.BrdR_Bou_dist_ini
            Me.BrdR_Bou_dist = val.BrdR_Bou_dist
            Me.BrdR_EpLimit = val.BrdR_EpLimit
            Me.WLD_a_ini = val.WLD_a_ini
            Me.WLD_a = val.WLD_a
            Me.WLD_numat_ini = val.WLD_numat_ini
            Me.WLD_numat = val.WLD_numat
            Me.WLD_fy = val.WLD_fy
            Me.WLD_lng = val.WLD_lng
            Me.WLD_alpha = val.WLD_alpha
            Me.WLD_sigma = val.WLD_sigma
            Me.WLD_txtrv = val.WLD_txtrv
            Me.WLD_Nr = val.WLD_Nr
            Me.BrdR_E_min = val.BrdR_E_min
            Me.BrdR_E_max = val.BrdR_E_max
            Me.BridR_Np = val.BridR_Np
            Me.MaxFx = val.MaxFx
            Me.MaxFx_nucmb = val.MaxFx_nucmb
            Me.MinFx = val.MinFx
            Me.MinFx_nucmb = val.MinFx_nucmb
            Me.MaxNb = val.MaxNb
            Me.NbBou = val.NbBou
            Me.Bride_Sigma = val.Bride_Sigma
            Me.TUB_txtrv = val.TUB_txtrv
            Me.TUB_colli = val.TUB_colli
            Me.BRD_txtrv = val.BRD_txtrv
            Me.Bou_Sigma = val.Bou_Sigma
            Me.Bou_txtrv = val.Bou_txtrv
            Me.nr = val.nr
            Me.txtrv = val.txtrv
            Me.nberr = val.nberr
            Me.cal = val.cal
            Me.pb_collision = val.pb_collision
            Me.pb_pince = val.pb_pince
            ' val must have all three arrays allocated, or UBound raises an error. The new arrays
            ' take the source bounds, not the fixed 20.
            ReDim lsterr(UBound(val.lsterr))
            ReDim MaxNfo(UBound(val.MaxNfo))
            ReDim MaxEff(UBound(val.MaxEff, 1), UBound(val.MaxEff, 2))
            ' Both i and j are Integer here.
            Dim i, j As Integer
            ' Copying element by element keeps the two records independent. Assigning the array
            ' itself would share it again.
            For i = 0 To UBound(val.lsterr)
                Me.lsterr(i) = val.lsterr(i)
            Next
            For i = 0 To UBound(val.MaxNfo)
                Me.MaxNfo(i) = val.MaxNfo(i)
            Next
            ' Both dimensions are walked, e.g. 21 by 4 gives 84 copies.
            For i = 0 To UBound(val.MaxEff, 1)
                For j = 0 To UBound(val.MaxEff, 2)
                    Me.MaxEff(i, j) = val.MaxEff(i, j)
                Next
            Next
        End Sub
    End Structure

    'donnees geometrique
    Enum e09_bou_pos
        ''' <summary>
        ''' Zero is the default, so a record that never had a position set reads as auto.
        ''' </summary>
        auto = 0
        dessus_dessous = 1
        gauche_droit = 2
    End Enum

End Module
