Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports Microsoft.VisualBasic.Compatibility
Partial Module METAL
    Private Const EPS_BoltGrade As Single = 0.0001

    '-------------------------------------------------------
    'pour le programme i_caission (découpe créneaux) => laisser tel que
    Public PRFftr_on As Boolean
    Public Const BlocPRO_Ncola As Short = 1                     'nombre maxi de lignes (1)
    Public Const BlocPRO_Ncoln As Short = 6                     'nombre maxi de colonnes (6)
    Public PRFftr(9) As T_PRFftr                                'profil au mètre avec  proportions réductrices associées
    '-----------------------------------------------------------------------------


    'Mode de calcul de longueur de flambement des semelles
    Public BuckLenFR_Mode As e_BuckLen_Mode                     'Ka Kb ou n1 n2
    Public BuckLenFR_NoPerfectBases As Boolean                  'True: reprise de longueur de flambement à 0.4+N*l = n*L

    'Mode de calcul de longueur de flambement des entretoises
    Public BuckLenEC_Mode As e_BuckLen_Mode                     'Ka Kb ou n1 n2
    Public BuckLenEC_NoPerfectBases As Boolean                  'True: reprise de longueur de flambement à 0.4+N*l = n*L

    Public BuckLen_Mode As e_BuckLen_Mode

    Public ficPLATS As String                            'nom du Fichier des plats (sans l'extension)
    Public Const MAX_LPLAQ As Short = 20                 'Nbre de longueur de plat définissable
    Public Const MAX_EPLAQ As Short = 20                 'Nbre d'épaisseur de plat définissable
    Public EPLAQ(MAX_EPLAQ) As Short                     'tableau des épaisseur possibles visualisables ( mm)
    Public tp_t1min(MAX_EPLAQ) As Single                 'tableau des épaisseur minimum pour 1ère passe (i/10 mm)
    Public tp_t2min(MAX_EPLAQ) As Single                 'tableau des épaisseur minimum pour 2ème passe (i/10 mm)
    Public nepl As Short                                 'Nbre actuel d'épaisseur de plat visualisables

    Private Const NbColSectionCar As Short = 12          '12 colonnes de caractéristiques sections
    Private Const NbColSectionPrf As Short = 6           '6 colonnes de profils dans les bases de l'éditeur de données
    Public EdDetail_Formules As Short                    'affichage des équations
    Public EdDetail_RefNorme As Short                    'affichage des équations
    Public EdDetail_FormulesCalcul As Short              'affichage des équations
    'Répartition des différents types de vérification relativement au moment Mxy
    Public RéglesCM As t_RèglesCM

    'rails
    Public Const MAXRAIL As Short = 30                   'nbre maxi d'enrgt du fic des rails
    Public Const NUPRF0_rail As Short = 30000            'N° rail s'il n'y a pas de rail ; N° rail visserie
    Public NbRail As Short
    Public tab_rail(MAXRAIL) As t_rail
    Public nufic_prx_prf As Short
    Public nufic_vis_prf As Short

    'modules XST
    Public Const XSTDEF As Integer = -2147484
    Public Const XSTDEF_long As Double = -2147483648.0#

    'table des revêtements
    Public Const NBMAXREV As Short = 100                 'nbre maxi d'enregt du fic des revêtements
    Public NbRev As Short
    Public rev(NBMAXREV) As t_rev
    Public FicRevetement As String

    'section gousset
    Public Const Mx_Trusq_L As Short = 20
    Public Trusq_L(Mx_Trusq_L) As t_trusq_L
    Public Nb_Trusq_L As Short

    'Classes
    Public libbou As String
    Public ficbou As String
    Public libbouXST As String
    Public kPVs As Single                                       'pression moyenne admissible portance social (Pa)
    Public kPVu As Single                                      'pression moyenne admissible portance ultime (Pa)
    Public Const MAXCLS As Short = 12
    Public Const MAXBOU As Short = 12
    Public nbou As Short
    Public bou(MAXBOU) As Tbou
    Public nclas As Short
    Public Clas(MAXCLS) As Tclas                           'table des classes

    'types de profils
    Public Const MAXGAM As Short = 300
    Public Const LENPRF As Short = 131
    Public Const MAXREF As Short = 101
    Public Const CODMIN_IC As e_SectionForm = e_SectionForm.Q   'nus formes de section des profils conçus
    Public Const CODMAX_IC As e_SectionForm = e_SectionForm.C
    Public Const CODMIN_IV As Short = 21
    Public Const CODMAX_IV As Short = 25
    Public NomProfAlias(MAXGAM) As String                 '300  noms d'affichage des profils laminés par l'utilisateur
    Public NomProfExport(MAXGAM) As String                '300  noms d'affichage des profils laminés pour exportation
    Public titretypsec(9) As String
    Public section_tmp As t_section
    Public ficpro As String
    Public nuFicPRO As Short
    Public ngam As Short
    Public gam(MAXGAM) As tGAM
    Public Const MAXGAMREF As Short = 30000
    Public gamref(MAXGAMREF) As tREF
    Public Use_FicCvPrf_Aff As Short
    Public Fic_CvPrf_Aff As String
    Public Fic_CvPrf_ExportPLN As String
    Public Fic_CvPrf_Export As String
    Public Fic_CvPrf_ExportADV As String
    Public Fic_CvMat_ExportPLN As String
    Public Fic_CvMat_Export As String
    Public Fic_CvMat_ExportADV As String
    'Profil_Fournisseur
    '   0=Matchec
    '   1=ProfilARBED
    '   2=CRM
    Public Profil_Fournisseur As String

    'longueur des champs du fichier des longueurs de mise à disposition/profils vis-à-vis des ateliers
    Public Const LenEnrRef_Id As Short = 7
    Public Const LenEnrRef_A As Short = 6             'cm2
    Public Const LenEnrRef_I1 As Short = 9            'cm4
    Public Const LenEnrRef_Wel1 As Short = 8          'cm3
    Public Const LenEnrRef_I2 As Short = 9            'cm4
    Public Const LenEnrRef_Wel2 As Short = 8          'cm3
    Public Const LenEnrRef_It As Short = 7            'cm4
    Public Const LenEnrRef_h As Short = 5             'mm
    Public Const LenEnrRef_b As Short = 5             'mm
    Public Const LenEnrRef_tw As Short = 5            'mm
    Public Const LenEnrRef_tf As Short = 6            'mm
    Public Const LenEnrRef_r As Short = 6             'mm
    Public Const LenEnrRef_sp As Short = 6            'cm
    Public Const LenEnrRef_Wpl1 As Short = 7          'cm3
    Public Const LenEnrRef_Wpl2 As Short = 7          'cm3
    Public Const LenEnrRef_Avy As Short = 7           'cm2
    Public Const LenEnrRef_Avz As Short = 7           'cm2
    Public Const LenEnrRef_Wt As Short = 7            'cm3
    Public Const LenEnrRef_Iw As Short = 7            'cm2


    '-----------------------------------------------------------------------------------------

    'clacul des caractéristiques GEOMETRIQUE d'une section de profil laminé defini par son hauteur
    Sub CarGeo(ByVal code As Short, ByVal ht As Double, ByVal ea As Double, ByVal hs As Double, ByVal es As Double, ByRef c As Tcar)

        'ht: hauteur de l'âme (tête du rail pour un rail PRxxx)
        'ea : épaisseur de l'âme
        'hs : hauteur de la semelle
        'es : épaisseur de la semelle

        On Error GoTo L0
        Dim WelTmp As Single
        ' Codes: 1 I, 2 PRxxx rail, 3 box, 4 tube or round bar, 5 solid rectangle, 6 and 7 T, 8
        ' and 9 channel. A negative code flips the section top to bottom, which swaps only the two
        ' fibre moduli. Any other code leaves c unchanged.
        Select Case code
            Case 1
                carGeoI(c, ht, ea, hs, es)
            Case 2      '(cas des rails PRxxx d'Arcelor)
                CarGeoH(c, ht, ea, hs, es)
            Case 3
                CarGeoK(c, ht, ea, hs, es)
            Case 4
                CarGeoO(c, ht, ea)
            Case 5
                CarGeoR(c, ht, ea)
            Case -6, 6
                CarGeoT(c, ht, ea, hs, es)
                If code = -6 Then
                    swap(c.WelYi, c.WelYs)                 '  rotation 180 autour de l'axe x de la section
                End If

            Case -8, 8
                CarGeoU(c, ht, ea, hs, es)
                If code = -8 Then
                    swap(c.WelYi, c.WelYs)                 '  rotation 180 autour de l'axe x de la section
                End If
            Case -9, 9
                CarGeoU(c, ht, ea, hs, es)
                ' Code 9 is the channel turned a quarter turn. Axes, shear areas and plastic
                ' moduli trade places. The unsymmetric axis keeps the smaller of its two fibre
                ' moduli, and both y fibre moduli take the former symmetric-axis value.
                swap(c.iy, c.Iz)                           ' rotation -90°
                swap(c.Avz, c.Avy)
                WelTmp = c.WelZ
                c.WelZ = mini(c.WelYi, c.WelYs)
                c.WelYi = WelTmp
                c.WelYs = WelTmp
                swap(c.Wplz, c.Wply)
            Case 7
                CarGeoT(c, ht, ea, hs, es)
        End Select

        On Error GoTo 0
        Exit Sub
' Any runtime error in the chosen routine lands here and zeroes area, shear areas, inertias,
' moduli and perimeter. It, Wt and Iw keep whatever they held.
L0:
        c.a = 0
        c.Avy = 0
        c.iy = 0
        c.WelYs = 0
        c.WelYi = 0
        c.Iz = 0
        c.WelZ = 0
        c.Avz = 0
        c.sp = 0
        c.WelZ = 0
        c.Wply = 0
        c.Wplz = 0
        On Error GoTo 0

    End Sub


    'cas des rails PRxxx d'Arcelor
    Sub CarGeoH(ByRef c As Tcar, ByVal ht As Double, ByVal ea As Double, ByVal hs As Double, ByVal es As Double) 'ht: hauteur tête, ea: épaisseur âme, hs : hauteur d'un congé, es : largeur d'un congé  
        carGeoI(c, ht, ea, hs, es)
        swap(c.iy, c.Iz)
        swap(c.WelYs, c.WelZ)
        c.WelYi = c.WelYs
        swap(c.Avy, c.Avz)
        swap(c.Wply, c.Wplz)
    End Sub

    Sub carGeoI(ByRef c As Tcar, ByVal h As Double, ByVal tw As Double, ByVal b As Double, ByVal tf As Double)
        Dim ht As Double
        ' ht is the clear web height between the flanges. Example: h = 0.300 and tf = 0.010 give
        ' ht = 0.280.
        ht = h - 2 * tf
        c.a = (ht * tw) + (2 * b * tf)
        c.Avz = ht * tw
        c.iy = (cub(h) * b - cub(ht) * (b - tw)) / 12   'm4
        c.WelYs = (2 * c.iy) / h                        'm3
        c.WelYi = c.WelYs
        c.Iz = ((cub(tw) * ht) + (2 * cub(b) * tf)) / 12    'm4
        ' A zero flange width gives WelZ = 0 instead of a division by zero.
        If b > 0 Then
            c.WelZ = (2 * c.Iz) / b     'm3
        Else
            c.WelZ = 0
        End If
        c.Avy = 2 * b * tf
        c.sp = 2 * (ht + 2 * (b + tf) - tw)             'm
        c.Wply = 2 * (ht * ht / 8 * tw + b * tf * (ht + tf) / 2)        'm3
        c.Wplz = 2 * (tw * tw / 8 * ht + tf * b * b / 4)                'm3

        c.It = (2 * b * cub(tf) + ht * cub(tw)) / 3
        ' Torsional modulus uses the thicker plate, where the open-section shear stress peaks.
        c.Wt = c.It / maxi(tf, tw)
        Dim haut As Double
        ' haut is the distance between flange mid-planes, so Iw = Iz·haut²/4 for a doubly
        ' symmetric I.
        haut = h - tf
        c.Iw = c.Iz * haut * haut / 4                   'm6
    End Sub

    Sub CarGeoK(ByRef c As Tcar, ByVal h As Double, ByVal ea As Double, ByVal b As Double, ByVal es As Double)
        'h : hauteur, ea : épaisseur âme, b : largeur, es : épaisseur semelle
        Dim ht As Double
        ' Two webs of thickness ea and two flanges of thickness es, hence the factor 2 on both
        ' plate areas.
        ht = h - 2 * es
        c.a = 2 * (ht * ea + b * es)
        c.Avz = 2 * ht * ea

        c.iy = (h ^ 3 * b - ht ^ 3 * (b - 2 * ea)) / 12      'm4
        c.WelYs = (2 * c.iy) / h                             'm3
        c.WelYi = c.WelYs

        c.Iz = (h * b ^ 3 - ht * (b - 2 * ea) ^ 3) / 12   'm4
        c.WelZ = 2 * c.Iz / b                       'm3

        c.Avy = 2 * b * es
        ' Plastic moduli are the outer rectangle minus the inner void, each from WplRec =
        ' width·height²/4.
        c.Wply = WplRec(h, b) - WplRec(h - 2 * es, b - 2 * ea)              'm3
        c.Wplz = WplRec(b, h) - WplRec(b - 2 * ea, h - 2 * es)              'm3

        'PERIMETRE EXTERIEUR
        c.sp = 2 * (b + h)

        'annexe 3 de DTU P22.701
        Dim u As Single
        u = 2 * es * ea * car(b - ea) * car(h - es)
        Dim av As Single
        av = b * ea + h * es - car(ea) - car(es)
        c.It = u / av

        Dim r1, r2, be, a1, zg, hs2, h1 As Single
        h1 = (ea * h + es * b) / (h + b)
        be = (r1 + r2) / 2
        a1 = (b - h1) * (h - h1) - be ^ 2 * 0.85840734641021   'm
        hs2 = 2 * (b - h1 + (h - h1) - 2 * be * 0.85840734641021)     'm
        zg = 2 * a1 * h1 / hs2
        c.Wt = c.It / (h1 + zg / h1)
    End Sub
    Function WplRec(ByVal haut As Double, ByVal larg As Double) As Double
        WplRec = larg * haut * haut / 4              'm3
    End Function
    Sub CarGeoO(ByRef c As Tcar, ByVal dia As Double, ByVal epx As Double)
        Dim ep As Double
        ' A zero or too-large wall thickness is taken as a solid bar, since ep = dia/2 makes the
        ' inner diameter zero. Example: dia = 0.1 and epx = 0 give a ≈ 0.00785.
        If epx = 0 Or epx > dia / 2 Then
            ep = dia / 2
        Else
            ep = epx
        End If
        c.a = 3.14159265358979 / 4 * (dia ^ 2 - (dia - 2 * ep) ^ 2)
        ' The shear-area factor runs from 0.5 for a very thin wall to 0.9 for a solid bar, where
        ' ep/dia = 0.5.
        c.Avz = c.a * (0.5 + 0.8 * ep / dia)      ' Calcul-élément fin 1 P8 équation 14

        c.iy = 3.14159265358979 / 64 * (dia ^ 4 - (dia - 2 * ep) ^ 4)     'm4
        c.WelYs = (2 * c.iy) / dia                       'm3
        c.WelYi = c.WelYs

        c.Iz = c.iy     'm4
        c.WelZ = c.WelYs            'm3

        c.Avy = c.Avz
        c.sp = 3.14159265358979 * dia                                     'm
        c.Wply = (WplCer(dia) - WplCer(dia - 2 * ep))
        c.Wplz = c.Wply
        ' For a circular section It is the polar moment 2·Iy, and Wt = It/(dia/2).
        c.It = c.iy * 2
        c.Wt = 4 * c.iy / dia
    End Sub
    Public Function WplCer(ByVal dia As Double) As Double
        WplCer = dia ^ 3 / 6      'm3
    End Function

    Sub CarGeoR(ByRef c As Tcar, ByVal haut As Double, ByVal larg As Double)
        Dim u As Single
        Dim v As Single

        c.a = haut * larg
        ' The solid rectangle takes 5/6 of the gross area as shear area in both directions.
        c.Avz = 5 * c.a / 6
        c.iy = c.a * haut * haut / 12     'm4
        c.Iz = c.a * larg * larg / 12     'm4

        c.WelYs = WelRec(c.iy, haut)
        c.WelYi = c.WelYs
        c.WelZ = WelRec(c.Iz, larg)
        c.Avy = c.Avz
        c.sp = 2 * (haut + larg)
        c.Wply = WplRec(haut, larg)
        c.Wplz = WplRec(larg, haut)
        ' u is the longer side and v the shorter, whatever the orientation. A square of side 1
        ' gives It ≈ 0.141.
        u = maxi(haut, larg)
        v = mini(haut, larg)
        c.It = u * v ^ 3 / 16 * (16 / 3 - 3.36 * v / u * (1 - (v / u) ^ 4 / 12))
    End Sub
    Private Function WelRec(ByVal I As Single, ByVal h As Single) As Single
        ' Zero height returns 0 rather than raising a division error.
        If h <> 0 Then WelRec = I / (h / 2!) Else WelRec = 0
    End Function
    Sub CarGeoIrenf(ByRef CarI As Tcar, ByRef CarT As Tcar, ByRef car As Tcar)
        'I simple renforcé par un Té
        Dim hci As Single
        Dim hct As Single
        Dim zgt As Single
        Dim d4 As Single
        Dim zgsre As Single
        Dim d2 As Single
        Dim d5 As Single

        ' Heights come from each section's own inertia and fibre moduli, so both inputs need
        ' nonzero WelYi and WelYs.
        hci = HSecCar(CarI)
        hct = HSecCar(CarT)
        ' zgt is the distance from the T centroid to its WelYi face, which is set against the
        ' underside of the I.
        zgt = CarT.iy / CarT.WelYi
        car.a = CarI.a + CarT.a
        car.Avz = CarI.Avz + CarT.Avz
        car.Avy = CarI.Avy + CarT.Avy
        car.sp = CarI.sp + CarT.sp
        zgsre = (CarI.a * hci / 2 + CarT.a * (hci + zgt)) / car.a 'barycentre du renfort
        d2 = hci / 2 - zgsre
        d4 = hci + zgt - zgsre
        car.iy = CarI.iy + CarI.a * d2 * d2 + CarT.iy + CarT.a * d4 * d4
        d5 = hci + hct - zgsre
        car.WelYs = car.iy / zgsre
        car.WelYi = car.iy / d5
        ' Both parts share the vertical axis, so Iz is a plain sum. WelZ and the plastic moduli
        ' are set to 0, and It, Wt and Iw are not written.
        car.Iz = CarI.Iz + CarT.Iz
        car.WelZ = 0
        car.Wply = 0
        car.Wplz = 0
    End Sub
    Public Function HSecCar(ByRef car As Tcar) As Single
        ' Rounded to four decimals so float noise in Iy/W does not shift the height.
        HSecCar = Math.Round(car.iy / car.WelYi + car.iy / car.WelYs, 4)
    End Function
    Public Sub CarGeoT(ByRef c As Tcar, ByVal ht As Double, ByVal ea As Double, ByVal hs As Double, ByVal es As Double)
        'ht: hauteur de l'âme (tête du rail pour un rail)
        'ea : épaisseur de l'âme
        'hs : hauteur de la semelle
        'es : largeur de la semelle


        Dim a As Double
        Dim mx As Double
        Dim b As Double
        Dim c2 As Double
        ' a is the web length outside the flange thickness es, and hs is the flange width.
        ' Distances run from the free end of the web, so the flange centroid is at a + es/2.
        a = ht - es
        c.a = a * ea + hs * es
        c.Avz = a * ea

        mx = 0
        mx = mx + (a * ea) * (a / 2)                   'moment statique âme
        mx = mx + hs * es * (es / 2 + a)               'moment statique semelle

        ' c2 is the centroid distance from the web tip; WelYi uses that fibre and WelYs the outer
        ' face of the flange. Example: ht = 0.2, ea = 0.01, hs = 0.1, es = 0.02 gives a = 0.18,
        ' area 0.0038 and c2 ≈ 0.1426.
        If (c.a > 0) Then
            c2 = mx / c.a
            b = (hs * es ^ 3 + a ^ 3 * ea) / 12        'I pur
            b = b + a * ea * (a / 2) ^ 2               'apport Huygens
            b = b + hs * es * (es / 2 + a) ^ 2         'apport Huygens
            c.iy = b - c.a * c2 ^ 2
            c.WelYi = c.iy / c2
            c.WelYs = c.iy / (es + a - c2)   'c1
        Else
            c.iy = 0
            c.WelYs = 0
            c.WelYi = 0
        End If
        c.Iz = (ea ^ 3 * a + hs ^ 3 * es) / 12    'm4
        If hs > 0 Then
            c.WelZ = (2 * c.Iz) / hs               'm3
        Else
            c.WelZ = 0
        End If
        c.Avy = hs * es
        c.sp = 2 * a + 2 * (hs + es)   'm
    End Sub

    Public Sub CarGeoU(ByRef c As Tcar, ByVal ht As Double, ByVal tw As Double, ByVal b As Double, ByVal tf As Double)
        'tw : épaisseur âme, tf : épaisseur semelle, ht : hauteur - sans prendre en compte les courbures, b: largeur semelle, 
        Dim haut As Double
        Dim co As Single
        Dim c2 As Single

        ' Avz is the flange area and Avy the web area, because iy here is about the axis parallel
        ' to the web.
        haut = ht - 2 * tf
        c.a = haut * tw + 2 * b * tf    'm2
        c.Avz = 2 * b * tf
        c.Avy = haut * tw
        c.sp = 2 * (haut + 2 * (b + tf) - tw)    'm

        ' co is the first moment of area about the flange tips: the full ht×b rectangle minus the
        ' cut-out between the flanges. So c2 is the centroid distance from the tips, WelYs is the
        ' modulus at the tips and WelYi the one at the back of the web.
        co = ht * b ^ 2 / 2 - (ht - 2 * tf) * (b - tw) ^ 2 / 2   'moment statique
        c2 = co / c.a
        c.iy = (ht * b ^ 3 - (ht - 2 * tf) * (b - tw) ^ 3) / 12
        ' Parallel-axis shift of both the full rectangle and the cut-out to the centroid at c2. In
        ' this routine iy is about the axis parallel to the web.
        c.iy = c.iy + ht * b * (c2 - b / 2) ^ 2 - (ht - 2 * tf) * (b - tw) * (c2 - (b - tw) / 2) ^ 2
        c.WelYs = c.iy / c2                           'm3
        c.WelYi = c.iy / (b - c2)

        ' No plastic modulus about the unsymmetric axis; the code-9 rotation moves this zero to
        ' Wplz.
        c.Wply = 0
        c.Iz = (ht ^ 3 * b - haut ^ 3 * (b - tw)) / 12    'm4
        c.WelZ = 2 * c.Iz / ht            'm3
        c.Wplz = 2 * (haut * haut / 8 * tw + b * tf * (haut + tf) / 2)               'm3

        'annexe 3 du  document DTU P22.701
        Dim alp1, d1, r1, zg As Single
        Dim e0 As Single
        e0 = -zg + tw / 2 - (b - tf / 2) ^ 2 * (ht - tf) ^ 2 * tf / (4 * c.iy)
        ' With r1 held at 0 the fillet radius drops out of d1 and alp1.
        r1 = 0
        d1 = 2 * (3 * r1 + tw + tf - Math.Sqrt(2 * (2 * r1 + tw) * (2 * r1 + tf)))
        alp1 = -0.0908 + 0.2621 * tw / tf + 0.1231 * r1 / tf - 0.0752 * tw * r1 / tf ^ 2 - 0.0945 * (tw / tf) ^ 2
        c.It = 2 * b * tf ^ 3 / 3 + (ht - 2 * tf) * tw ^ 3 / 3 + 2 * alp1 * d1 ^ 4 - 0.42 * tf ^ 4
        c.Wt = c.It / maxi(tf, tw)
    End Sub

    Sub CoefKd_LngDev(ByVal MomDeb As Single, ByVal MomFin As Single, ByVal LngDevSup As Single, ByVal LngDevInf As Single, ByRef SmlDev As String, ByRef LngDev As Single, Optional ByRef EDITION As Boolean = False)
        SmlDev = " "
        LngDev = 0
        ' With both end moments zero no side is chosen: SmlDev stays blank and LngDev stays 0.
        If MomDeb = 0 And MomFin = 0 Then Exit Sub     'epure nulle

        'cas réel
        If MomDeb >= 0 And MomFin >= 0 Then
            GoTo sup
        ElseIf MomDeb <= 0 And MomFin <= 0 Then
        ElseIf MomDeb >= 0 And MomFin <= 0 Then
            If Not (-MomFin > MomDeb) Then GoTo sup
        ElseIf MomDeb <= 0 And MomFin >= 0 Then
            If MomFin > -MomDeb Then GoTo sup
        Else
            Exit Sub
        End If
        LngDev = LngDevInf
        SmlDev = "i"
        Exit Sub
sup:
        LngDev = LngDevSup
        SmlDev = "s"
    End Sub

    'Cette fonction calcule le coef correcteur "kf" du déversement introduit
    Function coefKf(ByRef mdeb As Single, ByRef mfin As Single, ByRef mu As Single, Optional ByRef FormuleKF As String = "") As Single
        ' End moments below 0.001 in magnitude count as zero and select one of three formulas. mu
        ' must not be 1.3. Example: mu = 2 with both ends zero gives 2.03/0.7 ≈ 2.9.
        If Math.Abs(mdeb) < 0.001 And Math.Abs(mfin) < 0.001 Then
            coefKf = (mu + 0.03) / (mu - 1.3)
            FormuleKF = "(mu+0.03)/(mu-1.3)"
        ElseIf Math.Abs(mdeb) < 0.001 Or Math.Abs(mfin) < 0.001 Then
            coefKf = (mu - 0.18) / (mu - 1.3)
            FormuleKF = "(mu-0.18)/(mu-1.3)"
        Else
            coefKf = (mu + 0.25) / (mu - 1.3)
            FormuleKF = "(mu+0.25)/(mu-1.3)"
        End If

    End Function

    'Cette fonction calcule le coef "kK" de bi-encastrement du poteau
    Function CoefKKqq(ByRef RigGauche As Single, ByRef RigDroite As Single, ByRef RigSup As Single, ByRef RigInf As Single) As Single
        Dim Rigtot As Single
        Rigtot = RigGauche + RigDroite + RigSup + RigInf
        ' No stiffness at all returns 0 instead of dividing by zero.
        If Rigtot = 0 Then
            CoefKKqq = 0
            Exit Function
        End If
        ' n1n2 takes the share of the upper and lower stiffnesses, KaKb that of the left and right
        ' ones. Any other mode returns 0.
        Select Case BuckLen_Mode
            Case e_BuckLen_Mode.n1n2
                CoefKKqq = (RigSup + RigInf) / Rigtot
            Case e_BuckLen_Mode.KaKb
                CoefKKqq = (RigGauche + RigDroite) / Rigtot
        End Select

    End Function
    'Cette fonction calcule le coef "l/Lo" de bi-encastrement du poteau
    Function coefLfLo(ByRef ka As Single, ByRef kb As Single) As Single
        Dim coef1 As Single
        Dim coef2 As Single

        'si poutre encastrée
        If ka = 0 And kb = 0 And BuckLen_Mode = e_BuckLen_Mode.KaKb Then
            coefLfLo = 1
            Exit Function
        End If

        If ka = 1 And kb = 1 And BuckLen_Mode = e_BuckLen_Mode.n1n2 Then
            coefLfLo = 1
            Exit Function
        End If

        ' The result depends on the globals BuckLen_Mode and StructureNoeDep, and a non-positive
        ' denominator returns 100. Example: KaKb with StructureNoeDep false and ka = kb = 1 gives
        ' 0.64/1.28 = 0.5. n1n2 with StructureNoeDep false and ka = kb = 0.5 gives 0.695.
        Select Case BuckLen_Mode
            Case e_BuckLen_Mode.n1n2
                If StructureNoeDep Then
                    coef1 = 1 - 0.2 * (ka + kb) - 0.12 * ka * kb
                    coef2 = 1 - 0.8 * (ka + kb) + 0.6 * ka * kb
                    If coef2 <= 0 Then coefLfLo = 100 : Exit Function
                    coefLfLo = Math.Sqrt(coef1 / coef2)
                Else
                    coefLfLo = 0.5 + 0.14 * (ka + kb) + 0.055 * (ka + kb) ^ 2
                End If
            Case e_BuckLen_Mode.KaKb
                If StructureNoeDep Then
                    coef1 = 1.6 + 2.4 * (ka + kb) + 1.1 * ka * kb
                    coef2 = (ka + kb) + 5.5 * ka * kb
                    If coef2 <= 0 Then coefLfLo = 100 : Exit Function
                    coefLfLo = Math.Sqrt(coef1 / coef2)
                Else
                    coef1 = 3 - 1.6 * (ka + kb) + 0.84 * ka * kb
                    coef2 = 3 - (ka + kb) + 0.28 * ka * kb
                    If coef2 <= 0 Then coefLfLo = 100 : Exit Function
                    coefLfLo = coef1 / coef2
                End If
        End Select

    End Function
    Public Sub cvDimProf_mmTOm(ByRef prfCONS As Tprof)
        ' Divides in place, so a second call on the same profile scales it down again.
        prfCONS.h = prfCONS.h / 1000
        prfCONS.b = prfCONS.b / 1000
        prfCONS.tf = prfCONS.tf / 1000
        prfCONS.tw = prfCONS.tw / 1000
        prfCONS.r = prfCONS.r / 1000
    End Sub

    Public Function cvSECTION_mm2m(ByRef sec_mm As t_section) As t_section
        cvSECTION_mm2m = cvSECTION(sec_mm, 0.001)
    End Function
    Public Function cvSECTION_m2mm(ByRef sec_mm As t_section) As t_section
        cvSECTION_m2mm = cvSECTION(sec_mm, 1000)
    End Function
    ''' <summary>
    ''' Profile dimensions scale by coef and CAR_coef gets 1/coef. nuprf is copied unchanged, with
    ''' no rounding.
    ''' </summary>
    Public Function cvSECTION(ByRef sec As t_section, ByRef coef As Single) As t_section   'sans arrondi
        Dim a1, a2, a3, a4 As Single
        a1 = coef
        a2 = a1 * a1
        a3 = a2 * a1
        a4 = a3 * a1
        cvSECTION.nuprf = sec.nuprf
        cvSECTION.pro = PROF_ECHELLE(sec.pro, a1)
        cvSECTION.car = CAR_coef(sec.car, 1 / a1)
    End Function


    Public Sub Prof_ListAlias(ByRef nugam As Short, ByRef ListAlias() As String)
        'retourne les noms d'affichage des profils laminés par l'utilisateur
        Dim car As Tcar
        Dim nuref As Short
        Dim v As Single, [lib] As String
        Dim EnrRef As TEnrRefProf
        Dim prfCONS As Tprof
        Dim nugamref As Short
        Dim s1 As String
        Dim uLongSav As Single

        prfCONS = New Tprof
        car = New Tcar
        EnrRef = New TEnrRefProf

        ' uLong_Renamed is forced to 1 while names are built and restored at the end.
        uLongSav = uLong_Renamed
        uLong_Renamed = 1
        s1 = ""
        Select Case gam(nugam).TYP
            Case e_SectionForm.O
                s1 = "%D%x%E%"
            Case e_SectionForm.K
                s1 = "%H%x%B%x%E%"
        End Select

        ' When the alias file is in use, its pattern replaces the built-in ones for every form.
        If Use_FicCvPrf_Aff = 1 Then
            s1 = NomProfAlias(nugam)
        End If

        'boucle sur les profils proprement dits
        For nuref = 1 To gam(nugam).nref
            ' A range's references sit in consecutive records after record gam(nugam).cumul.
            FileGet(nuFicPRO, EnrRef, gam(nugam).cumul + nuref)
            ' Keep 101 in step with MAXREF, which this numbering assumes.
            nugamref = nugam * 101 + nuref              '101=MAXREF
            v = CSng(Val(EnrRef.Ref))
            ' References of 99999 or more give an empty entry; with no pattern the entry is just
            ' the number.
            If v < 99999! Then
                [lib] = CStr(v)
                If s1 > "" Then
                    profcar_metre("?", 0, nugamref, car, prfCONS, 0)
                    If Use_FicCvPrf_Aff = 0 And gam(nugam).TYP = e_SectionForm.K Then
                        ' Square boxes drop the width from the name.
                        If prfCONS.b = prfCONS.h Then
                            s1 = "%H%x%E%"
                        Else
                            s1 = "%H%x%B%x%E%"
                        End If
                    End If
                    ListAlias(nuref) = NomOTUAprof(s1, prfCONS, nugamref, 1000)  'avec ajustement
                Else
                    ListAlias(nuref) = [lib]
                End If
            Else
                ListAlias(nuref) = ""
            End If
        Next nuref
        uLong_Renamed = uLongSav
    End Sub

    Public Sub iniCmbProfref(ByRef cmbGAM As ComboBox, ByRef cmbREF As ComboBox, ByRef RefDefaut As Single, Optional ByRef ajdim As Boolean = False, Optional ByRef UseItemData As Boolean = False, Optional ByVal DisplayOldProfile As Boolean = False)
        Dim EnrRef As TEnrRefProf
        Dim i As Short, IndDeb As Short, nuref As Short, UnProfil As String
        Dim NomGam As String, GAMnref As Single
        Dim UneRef As String
        Dim v As Single, DifV As Single, MinDifV As Single
        Dim NomOMU(101) As String     'aliases (collection d'item du cmbREF)
        Dim NuProf As Short
        EnrRef = New TEnrRefProf

        IndDeb = 0
        DifV = 99999.0#
        MinDifV = DifV

        With cmbGAM
            If .DropDownStyle = ComboBoxStyle.DropDown Then
                ' The range name is the first word of the combo text or of the selected item.
                NomGam = Str1ierMot(.Text, " ")
            Else
                NomGam = Str1ierMot(VB6.GetItemString(cmbGAM, .SelectedIndex), " ")
            End If
        End With
        NuProf = QnuGam(NomGam)
        ' An unknown range leaves cmbREF untouched.
        If NuProf = 0 Then Exit Sub

        With cmbREF
            If UseItemData Then
                ' The current reference is read before the list is cleared, from ItemData or from
                ' the leading number of the text. A value of 0 falls back to RefDefaut.
                If .SelectedIndex > -1 Then GAMnref = CMB_ItemData(cmbREF)
            Else
                UneRef = .Text
                i = InStr(UneRef, " ")
                If i Then UneRef = Left(UneRef, i - 1)
                GAMnref = CSng(Val(UneRef))
            End If
            If GAMnref = 0 Then GAMnref = RefDefaut
            .Items.Clear()
            If NuProf = 0 Then Exit Sub

            Prof_ListAlias(NuProf, NomOMU) 'retourne les noms d'aliases des profs laminés

            'boucle sur profils proprement dits 
            For nuref = 1 To gam(NuProf).nref
                ' Hidden references are listed only with DisplayOldProfile, and PRFftr_test can
                ' exclude more.
                If ProRef_Visible(NuProf, nuref) Or DisplayOldProfile Then
                    FileGet(nuFicPRO, EnrRef, gam(NuProf).cumul + nuref)
                    v = CSng(Val(EnrRef.Ref))
                    If v < 99999.0# And PRFftr_test(NuProf, nuref) Then
                        With .Items
                            If UseItemData Then
                                .Add(NomOMU(nuref))
                            Else
                                UnProfil = Uformat(v)
                                If ajdim Then
                                    ' With ajdim the name follows the reference, padded to column
                                    ' 8, when the two differ.
                                    If UnProfil <> NomOMU(nuref) Then UnProfil = UnProfil & Space(8 - Len(UnProfil)) & NomOMU(nuref)
                                End If
                                .Add(UnProfil)
                            End If
                            ' ItemData holds the reference rounded to an integer.
                            VB6.SetItemData(cmbREF, .Count - 1, CInt(v))
                            DifV = Math.Abs(v - GAMnref)
                            ' Strict < keeps the first of equally close references. If nothing is
                            ' added the index stays 0.
                            If DifV < MinDifV Then
                                MinDifV = DifV
                                IndDeb = .Count - 1
                            End If
                        End With
                    End If
                End If
            Next nuref
        End With
        cmb_ListIndex(cmbREF, IndDeb)
        ' A reference of 99999 selects the last entry.
        If GAMnref = 99999.0# Then
            cmbREF.SelectedIndex = cmbREF.Items.Count - 1
        End If

    End Sub
    Public Function nuprf2ref(ByVal nuprf As Short) As Single
        Dim EnrRef As TEnrRefProf
        EnrRef = New TEnrRefProf
        Dim nugam As Short, nuref As Short
        nuprf2nugamref(nuprf, nugam, nuref)
        ' The sign of nuref is dropped before the record is read.
        nuref = Math.Abs(nuref)
        FileGet(nuFicPRO, EnrRef, gam(nugam).cumul + nuref)
        nuprf2ref = CSng(Val(EnrRef.Ref))
    End Function
End Module
