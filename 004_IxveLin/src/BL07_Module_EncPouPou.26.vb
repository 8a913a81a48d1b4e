Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports VBRUN = Microsoft.VisualBasic.Compatibility.VB6.Constants
Partial Module BL07_Module_EncPouPou

#Region "Structures associées au deux éléments"

  'BOULONS par GROUPES -----------------------------------------------------------------------------------------
	Structure t07_GrpBou

		Dim RepartMode As e07_Bou_RepartMode
		Dim Origine As Byte
		Dim p0 As t07_PA
		Dim P0_dx As Single
		Dim p1 As t07_PA
		Dim P1_dx As Single
		Dim NbBou As Short
		Dim DistMax As Single 'Distance intérieure maxi, appliquée si la distance intérieure est dépassée  
		Dim dist As Single
		Dim nLstE As Byte
		''' <summary>
		''' These arrays stay Nothing until New or setFrom sizes them. A size of 10 means indexes 0
		''' to 10, eleven slots.
		''' </summary>
		<VBFixedArray(10)> Dim LstE_N() As Byte
		<VBFixedArray(10)> Dim LstE_D() As Single
    ''' <summary>
    ''' A structure cannot declare a parameterless Sub New, so this one takes an argument whose
    ''' value is ignored. A default t07_GrpBou has no arrays.
    ''' </summary>
    Public Sub New(ByVal dummy As Integer)
      ReDim LstE_N(10) : ReDim LstE_D(10)
    End Sub
    Public Sub setFrom(ByVal val As t07_GrpBou)
      RepartMode = val.RepartMode
      Origine = val.Origine
      p0 = val.p0
      P0_dx = val.P0_dx
      p1 = val.p1
      P1_dx = val.P1_dx
      NbBou = val.NbBou
      DistMax = val.DistMax
      dist = val.dist
      nLstE = val.nLstE
      ' Array bounds follow the source. val must have been built with New or filled by setFrom, or
      ' UBound fails.
      ReDim LstE_N(UBound(val.LstE_N))
      For i As Integer = 0 To UBound(val.LstE_N)
        LstE_N(i) = val.LstE_N(i)
      Next
      ReDim LstE_D(UBound(val.LstE_D))
      For i As Integer = 0 To UBound(val.LstE_D)
        LstE_D(i) = val.LstE_D(i)
      Next
    End Sub
  End Structure

#End Region



	''' <summary>
	''' Platine d'extrémité
	''' </summary>
	''' <revision>
	''' 16/05/08 - Correction d'un bug dans la propagation horizontale des raidisseurs bord à bord (BL07_platine_dim)
	''' </revision>
	Public Structure t07_Platine

#Region "Définition"
		Dim e_ini As Single
		Dim b_ini As Single
    Dim tp_t1min As Single
    Dim tp_t2min As Single
    Dim tw_min As Single
		Dim e As Single 'épaisseur 
    Dim b As Single 'largeur 
		Dim numat_ini As Byte
		Dim numat As Byte
		Dim iPA0 As Short 'index dans BarPou.PA
		Dim p0 As t07_PA '_____________________________________p0
		Dim P0_dx As Single
    Dim iPA1 As Short
    Dim p1 As t07_PA '_____________________________________p1
		Dim P1_dx As Single
    Dim lng As Single
    Dim Xinf As Single
    Dim Xsup As Single

    Dim BouExtSup_exist As Boolean
    Dim BouExtInf_exist As Boolean

		Dim WLDf_a As Single 'EPSEttE des soudures
		Dim WLDw_a As Single 'EPSEttE des soudures
		Dim WLD_numat As Short 'NUméro de MATériau des soudures
		Dim nWldF As Short ' Soudures horizontales (de gorge)
		<VBFixedArray(20)> Dim WldF() As BL_Soudures.t_weld
		Dim nWldW As Short ' Soudures verticales (sur wettE)
		<VBFixedArray(20)> Dim WldW() As BL_Soudures.t_weld

		Dim WLD_Iz As Single 'caractéristiques de l'ensemble
		Dim WLD_Sx As Single 'caractéristiques de l'ensemble
		Dim WLD_Sy As Single 'caractéristiques de l'ensemble
		Dim WLD_tx As Single 'caractéristiques de l'ensemble
		Dim WLD_Tx_Obj As String 'caractéristiques de l'ensemble
		Dim secRDM_Iz As Single 'caractéristiques de la section de RDM (corrigeant Iz des impacts de soudures)
		Dim secRDM_Sx As Single 'caractéristiques de la section de RDM (corrigeant Iz des impacts de soudures)
		Dim secRDM_tx As Single 'caractéristiques de la section de RDM (corrigeant Iz des impacts de soudures)
    Dim SymTraction As Boolean 'indique si la PLA est sollicitée symétriquement

		Dim N0adm As Single
		Dim N0max As Single
		Dim N0txtrv As Single 'taux de travail MAXI lié a la platine (y compris les soudures)
#End Region

		''' <summary>
		''' Use this constructor, or setFrom, before touching WldF or WldW. In a default t07_Platine
		''' both arrays are Nothing.
		''' </summary>
		Public Sub New(ByVal dummy As Integer)
			ReDim WldF(20), WldW(20)
		End Sub
		Public Sub setFrom(ByVal val As t07_Platine)
			e_ini = val.e_ini
			b_ini = val.b_ini
      tp_t1min = val.tp_t1min
      tp_t2min = val.tp_t2min
      tw_min = val.tw_min
      e = val.e
			b = val.b
			numat_ini = val.numat_ini
			numat = val.numat

			iPA0 = val.iPA0
			p0 = val.p0
			P0_dx = val.P0_dx

			iPA1 = val.iPA1
			p1 = val.p1
			P1_dx = val.P1_dx

			lng = val.lng
			Xinf = val.Xinf
			Xsup = val.Xsup

      BouExtSup_exist = val.BouExtSup_exist
      BouExtInf_exist = val.BouExtInf_exist

			WLDf_a = val.WLDf_a
			WLDw_a = val.WLDw_a
			WLD_numat = val.WLD_numat
			nWldF = val.nWldF
			' The weld arrays are rebuilt at the source's size, so this copy never shares them
			' with val.
			ReDim WldF(UBound(val.WldF))
			For i As Integer = 0 To UBound(val.WldF)
				WldF(i) = val.WldF(i)
			Next
			nWldW = val.nWldW
			ReDim WldW(UBound(val.WldW))
			For i As Integer = 0 To UBound(val.WldW)
				WldW(i) = val.WldW(i)
			Next

			WLD_Iz = val.WLD_Iz
			WLD_Sx = val.WLD_Sx
			WLD_Sy = val.WLD_Sy
			WLD_tx = val.WLD_tx
			WLD_Tx_Obj = val.WLD_Tx_Obj
			secRDM_Iz = val.secRDM_Iz
			secRDM_Sx = val.secRDM_Sx
			secRDM_tx = val.secRDM_tx

      SymTraction = val.SymTraction

			N0adm = val.N0adm
			N0max = val.N0max
			N0txtrv = val.N0txtrv
		End Sub
	End Structure

  ''' <summary>
  ''' Définition de l'attache
  ''' #######################################################################################################################
  ''' REMARQUES pour MODIFICATIONS
  ''' -----------------------------------------------------------------------------------------------------------------------
  ''' 1) toutes les positions sont exprimées en mm (et NON en m)
  ''' 2) Si modification de dimension, pour chaque pas de la fléche de modif (D1, D2, ....), faire un controle de compatibilité 
  '''    géométrique pour toutes les éléments liés aux raidisseurs, boulons et soudures (D7-.-2....)
  ''' 3) Les index des tableaux commencent à 0 sauf s'ils représentent des numéros qui commencent à 1 (n° de boulon)
  ''' 4) Le calcul des soudures est subordonnés au paramètre OPT.NumWld
  ''' #######################################################################################################################
  ''' </summary>
  ''' <remarks></remarks>
  Structure t07_val

#Region "LES PARAMETRES NON PARAMETRABLES"
    Dim NbGrpBou As Short 'NOMBRE DE GROUPES DE BOULONS parallèle
    ''' <summary>
    ''' VBFixedArray only records a size; it allocates nothing. GrpBou and the other fixed arrays
    ''' here stay Nothing until ReDim sizes them.
    ''' </summary>
    <VBFixedArray(9)> Dim GrpBou() As t07_GrpBou
    Dim Calcul_Wld As Boolean 'indique si le calcul des soudures est demandé
    Dim VerifSecRDM As Boolean 'indique si on doit vérifier les ame des PIP (CTO 1)
    Dim VerifSecRDM_WithExtStiffeners As Boolean 'indique si on doit vérifier la section de RDM avec les raidisseurs (CTO 1)
    Dim Verif_PLA_soudable As Boolean 'indique si on doit vérifier la sondabilité des platine
    Dim iniMSG_WLD_a_mini As Boolean 'Indique si le calcul a été fait sur toutes les valeurs de wld a au moins une fois
#End Region

#Region "POSITION DES LIAISONS  (mm) (f07Bou)"

    Dim BouFic As String '-(f07Bou)Indique le fichier des boulons utilisé (chXXXX.bou)
    Dim BouClasse As Tclas
    Dim BouDia As Tbou
    Dim BOU_PV As Single '-(f07Bou)force de précontrainte de boulons 
    Dim BouSym As Boolean '-(f07Bou)indique si la disposition des boulons est symétrique/Lim-gd-Haut
    Dim LimGdHaut As Short '-(f07Bou)Limite main gauche/main droite (n° de file)
    Dim BouJeu As Single '-(f07Bou)jeu diamétral du boulon FRANCE 3mm - Italie 1mm
    'dispo_boulons
    Dim NbFileV As Short '-(f07Bou)Nombre de boulons dans le sens vertical appelé aussi File 
    Dim FileV_DistInt_ini As Single '-(f07Bou)Distance maxi par rapport à l'extrémité de la pièce (entre l'axe du boulon et l'arrondi de la section) sur la première ligne de boulons en partant du bord de la platine 
    Dim FileV_DistInt As Single '-(f07Bou)Distance maxi par rapport à l'extrémité de la pièce (entre l'axe du boulon et l'arrondi de la section) sur la première ligne de boulons en partant du bord de la platine 
    Dim FileV_dIntExt As Single '-(f07Bou)Distance entre boulons sur les files extérieures
    Dim FileV_DistExt As Single '-(f07Bou)Distance maxi par rapport à l'extrémité de la platine. Représente le pas entre deux platines identiques en termes de percement (donc en général > FileV_DistInt)
    Dim AtmosProtégée As Boolean '-(f07Bou)Atmosphère protégée
    Dim Filetage_NoCis As Boolean '-(f07Bou)Avec Filetage hors cisaillement 
    Dim coef_frot As Single  '-(f07Bou)coefficient de frottement
    Dim ClasseAttHR As BL06_module_Eclissage.e_ClasseAtt

#End Region

#Region "PLATINES"
    Dim PLaD As t07_Platine
    Dim PLaG As t07_Platine
#End Region

#Region "BOULONS (f07Bou)"
    Dim NbBou As Short 'NOMBRE DE BOULONS
    ''' <summary>Vecteur des boulons</summary>
    <VBFixedArray(100)> Dim bou() As t07_Bou
    Dim Sym_Pla As Boolean 'indique si les PLA sont symétriques
#End Region

#Region "ELEMENTS DE TOLERIE"
    '-----------------------------------------------------------------------------------------
    Dim Sym_RenBouExt As Boolean 'Indique si les RENBOUEXT sont symétriques
    Dim Sym_RenAile As Boolean 'Indique si les RENAILE sont symétriques
    Dim Sym_Jar As Boolean 'Indique si les JARRETS (JARSUP et JARSUP) sont symétriques
#End Region

#Region "AFFICHE DE LA GEOMETRIE"
    Dim RenBouExt_chanfrein As Single
#End Region

#Region "CRITERES ET PARAMETRES GEOMETRIQUES"
    ''' <summary>Section MINI de la barre (mm²) (DOIT ETRE > 0)</summary>
    Dim sMINI As Single

    ''' <summary>(CGCO-459) string représentatif de la valeur sMINI pour restituer le message d'erreur correctement</summary>
    Dim wSMINI As String

    ''' <summary>Section MAXI de la barre (mm²)</summary>
    Dim sMAXI As Single

    ''' <summary>(CGCO-459) string représentatif de la valeur sMAXI pour restituer le message d'erreur correctement</summary>
    Dim wSMAXI As String

    ''' <summary>Angle MINI (en radian) entre 2 barres</summary>
    Dim aMINI As Single

    ''' <summary>(CGCO-459) string représentatif de la valeur aMINI pour restituer le message d'erreur correctement</summary>
    Dim wAMINI As String

    ''' <summary>Angle MAXI (en radian) entre 2 barres</summary>
    Dim aMAXI As Single

    ''' <summary>(CGCO-459) string représentatif de la valeur aMAXI pour restituer le message d'erreur correctement</summary>
    Dim wAMAXI As String


    ''' <summary>Epaisseur maxi AMEs, BWE et pLan en mm</summary>
    Dim eMAXI As Single

    ''' <summary>(CGCO-459) string représentatif de la valeur eMAXI pour restituer le message d'erreur correctement</summary>
    Dim wEMAXI As String

#End Region

#Region "CRITERES DE DIMENSIONNEMENT ET VERIFICATION"
    Dim txtrv As Single
    Dim txtrv_obj As String 'objet à la taux maxi sur la liaison
    Dim txtrv_pou As Short 'numéro de la poutre avec le taux maxi
    Dim nberr As Short
    <VBFixedArray(255)> Dim lsterr() As String
    Dim art91 As Short
    Dim nbColliBOU As Byte 'NIVEAU DE SUR-CONTRAINTES (de boulon)
    'DEBUG - OBSOLETE ===============================
    Dim nbColliCLE As Byte 'NIVEAU DE SUR-CONTRAINTES (de colliers)
    '================================================
    Dim MaxNb As Short
    <VBFixedArray(20)> Dim MaxNfo() As BOLERO1.t_MaxNfo
    <VBFixedArray(20, 3)> Dim MaxEff(,) As Single
    Dim vbou As mdl_verifBOU.t_verifBOU
    Dim HR_txVmax As Single 'Indique le taux de travail pour la combinaison donnant le maxi absolu de Vhr:...
    Dim HR_txVmax_somQadm As Single 'Somme de Qadm pour la combinaison Hr maxi
    Dim HR_txVmax_Ty As Single 'Force maxi dans le boulon le plus solicité
    Dim HR_txVmax_numax As Short 'Numero de combi
    Dim HR_txVmax_nupou As Short 'indice de poutre 
#End Region

    ''' <summary>
    ''' The source must have every array allocated, because UBound fails on an array that is
    ''' Nothing. The bounds copied are the source's, not the declared fixed sizes.
    ''' </summary>
    Public Sub setFrom(ByVal val As t07_val)
      NbGrpBou = val.NbGrpBou
      Calcul_Wld = val.Calcul_Wld
      VerifSecRDM = val.VerifSecRDM
      VerifSecRDM_WithExtStiffeners = val.VerifSecRDM_WithExtStiffeners
      Verif_PLA_soudable = val.Verif_PLA_soudable
      iniMSG_WLD_a_mini = val.iniMSG_WLD_a_mini
      BouFic = val.BouFic
      BouClasse = val.BouClasse
      BouDia = val.BouDia
      BOU_PV = val.BOU_PV
      BouSym = val.BouSym
      LimGdHaut = val.LimGdHaut
      BouJeu = val.BouJeu
      NbFileV = val.NbFileV
      FileV_DistInt_ini = val.FileV_DistInt_ini
      FileV_DistInt = val.FileV_DistInt
      FileV_dIntExt = val.FileV_dIntExt
      FileV_DistExt = val.FileV_DistExt
      AtmosProtégée = val.AtmosProtégée
      Filetage_NoCis = val.Filetage_NoCis
      coef_frot = val.coef_frot
      ClasseAttHR = val.ClasseAttHR
      PLaD.setFrom(val.PLaD)
      PLaG.setFrom(val.PLaG)
      NbBou = val.NbBou
      Sym_Pla = val.Sym_Pla
      Sym_RenBouExt = val.Sym_RenBouExt
      Sym_RenAile = val.Sym_RenAile
      Sym_Jar = val.Sym_Jar
      RenBouExt_chanfrein = val.RenBouExt_chanfrein
      sMINI = val.sMINI
      wSMINI = val.wSMINI
      sMAXI = val.sMAXI
      wSMAXI = val.wSMAXI
      aMINI = val.aMINI
      wAMINI = val.wAMINI
      aMAXI = val.aMAXI
      wAMAXI = val.wAMAXI
      eMAXI = val.eMAXI
      wEMAXI = val.wEMAXI
      txtrv = val.txtrv
      txtrv_obj = val.txtrv_obj
      txtrv_pou = val.txtrv_pou
      nberr = val.nberr
      art91 = val.art91
      HR_txVmax = val.HR_txVmax
      HR_txVmax_somQadm = val.HR_txVmax_somQadm
      HR_txVmax_Ty = val.HR_txVmax_Ty
      HR_txVmax_numax = val.HR_txVmax_numax
      HR_txVmax_nupou = val.HR_txVmax_nupou
      nbColliBOU = val.nbColliBOU
      nbColliCLE = val.nbColliCLE
      MaxNb = val.MaxNb
      vbou.setFrom(val.vbou)
      ' ReDim gives this value new arrays, so later writes to its slots never reach the source.
      ' Plain assignment of the structure would leave both values sharing the same arrays.
      ReDim GrpBou(UBound(val.GrpBou))
      For i As Integer = 0 To UBound(val.GrpBou)
        ' Calling setFrom on the array element changes it in place, because an array element of
        ' structure type is a variable. Calling it on a copy would change only the copy.
        GrpBou(i).setFrom(val.GrpBou(i))
      Next
      ReDim bou(UBound(val.bou))
      For i As Integer = 0 To UBound(val.bou)
        bou(i) = val.bou(i)
      Next
      ReDim lsterr(UBound(val.lsterr))
      For i As Integer = 0 To UBound(val.lsterr)
        lsterr(i) = val.lsterr(i)
      Next
      ReDim MaxNfo(UBound(val.MaxNfo))
      For i As Integer = 0 To UBound(val.MaxNfo)
        MaxNfo(i) = val.MaxNfo(i)
      Next
      ' Both dimensions take the source's bounds: 0 to 20 by 0 to 3 when the source has the
      ' declared size.
      ReDim MaxEff(UBound(val.MaxEff, 1), UBound(val.MaxEff, 2))
      For i As Integer = 0 To UBound(val.MaxEff, 1)
        For j As Integer = 0 To UBound(val.MaxEff, 2)
          MaxEff(i, j) = val.MaxEff(i, j)
        Next
      Next
    End Sub

  End Structure

#Region "############################### t07_RenBouExt ###############################"
  Structure t07_RenBouExt
    '===================================================================================
    Dim e_ini As Single
    Dim numat_ini As Short
    Dim lng_Ini As Single 'longueur fixée à la création ou depuis la RENaile 
    Dim H_ini As Single 'hauteur fixée à la création ou depuis la RENaile ?
    Dim e As Single 'épaisseur
    Dim numat As Short
    Dim lng As Single
    Dim h As Single
    Dim b As Single
    Dim s As Single
    Dim LngTout As Single
    Dim txRDM As Single
    Dim chanfrein As Single
    Dim Np As Byte
    <VBFixedArray(5)> Dim p() As Math2d.point2D
    Dim DO4_nuelt As Short
    Dim Esoud As Single 'epaisseur des soudures DE la renfo
    Dim nuWLD_g As Byte 'n° de soudure gauche
    Dim nuWLD_d As Byte 'n° de soudure droite

    '===================================================================================
    Public Sub New(ByVal dummy As Integer)
      ' Every point slot is filled with a new object, so p(0) to p(5) can be used right after
      ' construction.
      ReDim p(5)
      For i As Integer = 0 To UBound(p)
        p(i) = New Math2d.point2D
      Next
    End Sub
    Public Sub setFrom(ByVal val As t07_RenBouExt)
      e_ini = val.e_ini
      numat_ini = val.numat_ini
      lng_Ini = val.lng_Ini
      H_ini = val.H_ini
      e = val.e
      numat = val.numat
      lng = val.lng
      h = val.h
      b = val.b
      s = val.s
      LngTout = val.LngTout
      chanfrein = val.chanfrein
      Np = val.Np
      DO4_nuelt = val.DO4_nuelt
      Esoud = val.Esoud
      nuWLD_g = val.nuWLD_g
      nuWLD_d = val.nuWLD_d
      txRDM = val.txRDM
      ReDim p(UBound(val.p))
      For i As Integer = 0 To UBound(val.p)
        p(i) = val.p(i)
      Next
    End Sub
  End Structure


#End Region

#Region "############################### t07_Poutre ###############################"

    ''' <summary>
    ''' Une structure POUtre (poutre prin.langle)
    ''' </summary>
    Partial Public Structure t07_Poutre

        Dim sec As METAL.t_section 'SECtion
        Dim Ha_fin As Single
        Dim TypPou As e07_TypPou '06/10/2008 new
        Dim SecPosY As Short 'valeur de Y sélectionnée pour la table, la prise de cote etc....
        Dim SecDy As Single
        Dim numat As Short 'Numero de MATériau
        Dim nurev As Short 'NUméro de REVêtement dans le fichier materiau
        Dim PENTE As Single
        Dim ang As Single 'l'angle que fait la barre avec l'horizontale
        Dim lng_Ini As Single 'longueur initiale 
        Dim lng As Single 'longueur d'une poutre (notamment pour le sabot de poutre ) (m)
        Dim FinDx As Single 'position en x du point de poutre _________________________   finDx
        Dim FinDy As Single 'position en y du point de poutre _________________________   finDy
        Dim FinX As Single '_______________________________________________________x=finDx
        Dim FinY As Single 'y=-PENTE*finDy*5+d ?? d=1 vs d=5 ????????? ________________y=-pente*finDy+d
        '------------------------------------------------------------------------
        Dim PlaPlan As Math2d.t_line2d
        Dim L_epure As Math2d.t_line2d
        Dim L_axePOU As Math2d.t_line2d
        '------------------------------------------------------------------------
        Dim RenAileSup As t07_RenAile 'page06
        Dim RenAileInf As t07_RenAile 'page06
        Dim RenBouExtSup As t07_RenBouExt 'page10  
        Dim RenBouExtInf As t07_RenBouExt 'page10
        Dim JarretSup As t07_Jarret 'page02  
        Dim JarretInf As t07_Jarret 'page02  
        '------------------------------------------------------------------------
        Dim DO4_nueltAME As Short 'n° d'élément de l'ame
        Dim DO4_nueltAIL As Short 'n° d'élément de l'aile
        '------------------------------------------------------------------------
        Dim NbAile As Short
        Dim NbCal As Short
        <VBFixedArray(6)> Dim Aile() As t07_Aile '2 mini / 4 maxi
        '------------------------------------------------------------------------
        Dim NbAme As Short
        <VBFixedArray(7)> Dim Ame() As t07_Ame
        '------------------------------------------------------------------------
        Dim derNDXaile As Short
        Dim NbAileCAL As Short
        <VBFixedArray(6)> Dim AileCAL() As t07_Aile '4 mini / 6 maxi
        '------------------------------------------------------------------------
        Dim PIVsup As t07_pivot
        Dim PIVinf As t07_pivot
        Dim PIV_hp As Single
        '------------------------------------------------------------------------
        <VBFixedArray(100)> Dim BOUinf() As t07_bouCAL 'fonction de CONSTANT.e_PosH.PCP & CONSTANT.e_PosH.Droite  ==> CONSTANT.e_PosH.TAB0
        <VBFixedArray(100)> Dim BouAxe() As t07_bouCAL 'fonction de  CONSTANT.e_PosH.PCP & CONSTANT.e_PosH.Droite  ==> CONSTANT.e_PosH.TAB0
        Dim a As Single
        '------------------------------------------------------------------------
        Dim NcAdm As Single
        Dim Nadm91 As Single
        Dim Nadm91_f1 As String
        Dim Nadm91_f2 As String
        Dim Nmax91 As Single
        Dim Nmax91_numax As Integer

    End Structure

#End Region

  ''' <summary>
  ''' Picks one thickness from the METAL plate table and gives it to both end plates. It runs the
  ''' full calculation once per table entry, then once more for the chosen value.
  ''' </summary>
  Public Sub BL07_Predim_Epla()
    '=====================================================================
    Dim mini As Single
    Dim epMINI As Single
    Dim e As Single
    Dim nuep As Short
    '=====================================================================
    epMINI = 0
    ' If no thickness from the table passes, mini keeps this starting value. Both plates then go
    ' back to the right plate's thickness from before the search.
    mini = a07_VAL.PLaD.e_ini
    For nuep = 1 To METAL.nepl
      ' EPLAQ values are divided by 1000 here, and A07_Métré_LstBou multiplies e back by 1000. So
      ' e and e_ini hold the table value scaled by 1/1000.
      e = METAL.EPLAQ(nuep) / 1000
      a07_VAL.PLaD.e_ini = e
      ' Both plates always receive the same thickness during the search, whatever they held
      ' before.
      a07_VAL.PLaG.e_ini = e
      BL07_calcul()
      ' A thickness counts only when the calculation reports no error and a ratio strictly below
      ' 1. Among those, the highest ratio wins, and a tie keeps the thinner plate. Example: 8
      ' gives 1.05 and is rejected, 10 gives 0.95, 12 gives 0.70, so 10 is kept.
      If a07_VAL.nberr = 0 And a07_VAL.txtrv < 1 Then
        If a07_VAL.txtrv > epMINI Then 'si le taux de travail est meilleur
          epMINI = a07_VAL.txtrv
          mini = e
        ElseIf a07_VAL.txtrv = epMINI Then
          mini = Math2d.mini(mini, e)
        End If
      End If
    Next
    a07_VAL.PLaD.e_ini = mini
    a07_VAL.PLaG.e_ini = mini
    ' After the loop, a07_VAL still holds the results for the last table entry, not for the chosen
    ' one. The calculation runs again so ratios, errors and geometry match the retained thickness
    ' before redrawing.
    BL07_calcul()
    BL_GRAPH.redess()
  End Sub

  Public Sub BL07_SimpleReport(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
    Dim I As Short

    ' A ratio of exactly 1 is reported here as passing, while BL07_Predim_Epla accepts only ratios
    ' below 1.
    If a07_VAL.txtrv > 1 Or a07_VAL.nberr > 0 Then
      RTF_module.rtfPRINT(rtf, COMMUN.imagex(-8, 2), True, False, False)
      RTF_module.rtfSTL(rtf, 1)
      ' Error messages are stored from index 1 to nberr; slot 0 is not printed.
      For I = 1 To a07_VAL.nberr
        RTF_module.rtfPRINT(rtf, a07_VAL.lsterr(I), True, False, False)
      Next I
    Else
      RTF_module.rtfPRINT(rtf, COMMUN.imagex(-8, 1), True, False, False)
    End If
  End Sub

	Public Sub BL07_FullReport(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
    ' The ratio is printed first, followed by the same pass or failure block as the simple report.
    RTF_module.rtfPRINT(rtf, "taux de travail=" & RTF_module.FormatTX(a07_VAL.txtrv), True, False, False)
		RTF_module.rtfSTL(rtf, 1)
		BL07_SimpleReport(rtf)
	End Sub

#Region "!!! MODULES POUR PROGICIEL ATTACHES !!!"
#Region "Gestion des points d'accrochage PA"

  Public Sub BL07_PA_Get(ByRef f As BL07, ByRef pa As t07_PA, ByRef nu As Short)
    ' Each field takes the item data of the selected entry, so the values are the ones BL07_PA_Set
    ' loaded for the same index nu.
    pa.typ = CMB_ItemData(f.cmbPA_type(nu))
    pa.num = CMB_ItemData(f.cmbPA_num(nu))
    pa.PosV = CMB_ItemData(f.cmbPA_PosV(nu))
    pa.PosH = CMB_ItemData(f.cmbPA_PosH(nu))
  End Sub

  ''' <summary>
  ''' Positionne les differents combos associés à un point d'accroche sur la fenetre BL07 (f.Controls(prop & "Pa_typ_" & nu)...)
  ''' </summary>
  ''' <param name="f">Object fenetre</param>
  ''' <param name="pa">Object point d'accroche</param>
  ''' <param name="nu">indice du point d'accroche</param>
  ''' <param name="mskPla">Indique si on doit retirer le choix "platine" (surement depasser la barre en longueur ?)"</param>
  ''' <remarks></remarks>
  Public Sub BL07_PA_Set(ByRef f As BL07, ByRef pa As t07_PA, ByRef nu As Short, Optional ByRef mskPla As Boolean = False)
    With f
      .cmbPA_type(nu).Items.Clear()
      CMB_AddItemData(.cmbPA_type(nu), "#-644#", 1)
      ' With mskPla set, the platine choice, item data 2, is not offered.
      If Not mskPla Then
        CMB_AddItemData(.cmbPA_type(nu), "#-656#", 2)
      End If
      CMB_AddItemData(.cmbPA_type(nu), "#-665# n°", 3) 'AILE


      CMB_ListIndex_ItemData(.cmbPA_type(nu), pa.typ, -2)
      .cmbPA_num(nu).Items.Clear()
      iniCmbPlageNum(.cmbPA_num(nu), 1, 4, -999, "", True)
      ' The first entry of the number list is relabelled "sup" with item data 1, and an "inf"
      ' entry with item data 99 is added last. pa.num is matched against these item data values.
      .cmbPA_num(nu).Items(0) = "sup" : VB6.SetItemData(.cmbPA_num(nu), 0, 1)
      With .cmbPA_num(nu)
        .Items.Add("inf") : VB6.SetItemData(f.cmbPA_num(nu), .Items.Count - 1, 99)
      End With
      CMB_ListIndex_ItemData(.cmbPA_num(nu), pa.num, -2)

      .cmbPA_PosH(nu).Items.Clear()
      ' Horizontal and vertical positions both use item data -1, 0 and +1. BL07_PA_Get reads these
      ' same values back.
      CMB_AddItemData(.cmbPA_PosH(nu), "#-675#", -1)
      CMB_AddItemData(.cmbPA_PosH(nu), "#-504#", 0)
      CMB_AddItemData(.cmbPA_PosH(nu), "#-676#", 1)
      CMB_ListIndex_ItemData(.cmbPA_PosH(nu), pa.PosH, -2)

      .cmbPA_PosV(nu).Items.Clear()
      CMB_AddItemData(.cmbPA_PosV(nu), "#-664#", -1)
      CMB_AddItemData(.cmbPA_PosV(nu), "#-504#", 0)
      CMB_AddItemData(.cmbPA_PosV(nu), "#-663#", +1)
      CMB_ListIndex_ItemData(.cmbPA_PosV(nu), pa.PosV, -2)
    End With
  End Sub

  ''' <summary>
  ''' Most labels use the same #-nnn# message codes as the combos; "nul" and "épure" are plain text.
  ''' </summary>
  Public Function BL07_LibPA_type(ByRef paTYPE As e07_PA_typ) As String
    Dim cpt As String = ""
    Select Case paTYPE
      Case e07_PA_typ.PA_Nul : cpt = "nul"
      Case e07_PA_typ.PA_Poutre : cpt = "#-644#"
      Case e07_PA_typ.PA_Platine : cpt = "#-656#"
      Case e07_PA_typ.PA_aile : cpt = "#-665#"
      Case e07_PA_typ.PA_Boulon : cpt = "#-613#"
      Case e07_PA_typ.PA_Epure : cpt = "épure"
    End Select
    Return MsgNum(cpt, False)
  End Function

  Public Sub BL07_cmbPA_type_OnClick(ByRef f As BL07, ByRef nu As Short)
    Select Case CMB_ItemData(f.cmbPA_type(nu))
      ' The number list is shown only for flange and bolt points and is hidden for every other
      ' type.
      Case e07_PA_typ.PA_aile, e07_PA_typ.PA_Boulon : f.cmbPA_num(nu).Visible = True
      Case Else : f.cmbPA_num(nu).Visible = False
    End Select
  End Sub
#End Region
#End Region

  Private Sub A07_Métré_LstBou()
    BOLERO1.ATT_Métré_LstBou_ini()
    Dim s As Single
    s = (a07_VAL.PLaD.e + a07_VAL.PLaG.e) * 1000
    ' The bolt count is NbBou times the number of vertical rows: NbBou 4 and NbFileV 2 list 8
    ' bolts. s is the combined thickness of both plates scaled by 1000: 0.012 and 0.015 give 27.
    BOLERO1.ATT_Métré_LstBou_add(METAL.libbou, a07_VAL.NbBou * a07_VAL.NbFileV, a07_VAL.BouDia.diabou, a07_VAL.BouClasse.ClasBou, s)
  End Sub

  Private Sub A07_Métré_LstSec()
    BOLERO1.ATT_Métré_LstSec_ini()
    Dim ns As Short
    Dim PLR(10) As METAL.t_PLR
    Dim nPlr As Short
    ' Each plate and stiffener is listed with the coating number of its own beam, right beam
    ' first, then left beam.
    Dim nurevD As Short = a07_BAR.PouD.nurev
    Dim nurevG As Short = a07_BAR.PouG.nurev
    PLA_EmpilePLA(a07_VAL.PLaD, nurevD, nPlr, PLR)
    PLA_EmpilePLA(a07_VAL.PLaG, nurevG, nPlr, PLR)
    'RenAILE 
    PLA_EmpileRenAile(a07_BAR.PouD.RenAileInf, nurevD, nPlr, PLR)
    PLA_EmpileRenAile(a07_BAR.PouD.RenAileSup, nurevD, nPlr, PLR)
    'RenBOUEXT
    PLA_EmpileRBE(a07_BAR.PouD.RenBouExtInf, nurevD, nPlr, PLR)
    PLA_EmpileRBE(a07_BAR.PouD.RenBouExtSup, nurevD, nPlr, PLR)

    'RenAILE 
    PLA_EmpileRenAile(a07_BAR.PouG.RenAileInf, nurevG, nPlr, PLR)
    PLA_EmpileRenAile(a07_BAR.PouG.RenAileSup, nurevG, nPlr, PLR)
    'RenBOUEXT
    PLA_EmpileRBE(a07_BAR.PouG.RenBouExtInf, nurevG, nPlr, PLR)
    PLA_EmpileRBE(a07_BAR.PouG.RenBouExtSup, nurevG, nPlr, PLR)

    Dim sec As METAL.t_section
    ' Entries are read from index 1 to nPlr, so slot 0 of PLR is never listed.
    For ns = 1 To nPlr
      With PLR(ns)
        sec = UTI_pl2sec(.e, .b)
        ' Each stacked entry becomes a plate section of thickness e and width b. It is added with
        ' its material, coating, length and quantity.
        BOLERO1.ATT_Métré_LstSec_add(sec, .numat, .nurev, .l, .n, 1)
      End With
    Next ns
  End Sub

End Module
