' Checks and draws the base of a circular tube column welded onto a square base plate held by four
' anchor rods, with an optional bêche (BCH), a grout layer (CAL_e) and a pre-sealing layer
' (PRE_e). All state lives in the module-level record PiedCirc_PLA. BL13_Data_Def sets defaults,
' BL13_Load fills the *_ini inputs from a block-structured text file, and BL13_Save writes them
' back in the same block order. BL13_calcul resolves the inputs into real dimensions, runs the
' bêche, rod, plate, tube-wall and weld checks, and collects work rates and error messages.
' BL13_graph, BL13_Ed and BL13_Predim_Epla call BL13_calcul first so they use fresh results.
' Display options come from configuration or a companion BLG13 file and go into the OA13_ flags
' and the OA copy.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.VisualBasic.PowerPacks
Imports VB = Microsoft.VisualBasic ' Pour rendre accessible les anciennes fonctions de manipulation de chaines.
Imports Microsoft.Win32

Module BL13_PiedCirc_PLA
    ''' <summary>
    ''' attTYP is the attachment type number passed to OPTGRA_Save_Cmn; nprg is the configuration
    ''' section read by every GCfg* call in this module.
    ''' </summary>
    Const attTYP As Short = 13
    Const nprg As String = "ML_ATT13"
    'module dédié aux pieds de poteaux circulaires sur plateau
    'positions des vues
    Dim OA As t_OptAffAtt
    Dim Vue(2) As TVue ' the elevation (1) and the plan (2)
    '
    Public PiedCirc_PLA As t_PiedCirc_PLA
    Dim VueELEV_p As Math2d.point2D
    Dim VuePLAT_p As Math2d.point2D
    'options d'affichage propres au pied circulaire
    Public OA13_AffPlaquettes As Boolean
    Public OA13_Elev_Cot_BCH As Boolean
    Public OA13_Elev_AffCot_BarAncr As Boolean
    Public OA13_Dessus_secPOT As Boolean
    Public OA13_Dessus_secBCH As Boolean

    ''' <summary>
    ''' The *_ini fields keep values as entered or loaded, where 0 or a negative number asks for a
    ''' default or a multiple. BL13_calcul copies them into the working fields (PLA_b, PLA_e,
    ''' Tig_Dis, WLD_a, PLA_numat, PLA_nurev), so the *_ini values are saved and the working values
    ''' are drawn and reported. The other fields are results rebuilt on each calculation.
    ''' </summary>
    Structure t_PiedCirc_PLA
        'structure d'une attache de pied de poteau circulaire sur plaque
        ' a partir de données régist ou saisies (fichier BLF)
        'Sections : poteau
        Dim POT As mdl_pieds.t_PiedPoteau
        ''' <summary>
        ''' Admissible tension on the tube wall; the _w1 string holds the formula text and the _w2
        ''' string holds the same formula with numbers, both printed in the report.
        ''' </summary>
        Dim POT_NjAdm As Single
        Dim POT_NjAdm_w1, POT_NjAdm_w2 As String
        Dim POT_NjTX As Single
        ''' <summary>
        ''' When true, BL13_calcul compares the tube wall with the minimum thicknesses tp_t1min and
        ''' tp_t2min derived from the plate thickness. When false, those two minima and tw_min are
        ''' set to zero.
        ''' </summary>
        Dim Verif_PLA_soudable As Boolean
        Dim tp_t1min As Single
        Dim tp_t2min As Single
        Dim tw_min As Single
        'remplissage de la plaque d'assise
        Dim PLA_numat_ini As Short
        Dim PLA_numat As Short
        Dim PLA_fy As Single
        Dim PLA_nurev_ini As Short 'numero de revêtement
        Dim PLA_nurev As Short 'numero de revêtement
        Dim PLA_b_ini As Single
        Dim PLA_b As Single
        Dim PLA_e_ini As Single
        Dim PLA_e As Single
        Dim PLA_tpmin As Single
        ''' <summary>
        ''' Only 1 and 1.185 survive BL13_calcul: any other value becomes 1, and 1.185 raises a "not
        ''' implemented" error.
        ''' </summary>
        Dim PLA_ksi As Single
        Dim PLA_tx As Single
        ''' <summary>
        ''' CAL_e lifts the plate above the origin in the drawing and enters the rod eccentricity.
        ''' PRE_e is drawn below the origin. Both add to the rod length Lsup.
        ''' </summary>
        Dim CAL_e As Single
        Dim PRE_e As Single
        Dim PRE_Pdia_tx As Single
        '
        'position des tiges, données tiges, tiges maxi résultantes
        Dim TIG As mdl_pieds.t_PiedTige
        ''' <summary>
        ''' Tig_Pos chooses how Tig_Dis is read (cases 0 to 3 in BL13_calcul). After calculation,
        ''' Tig_Dis is the centre-to-centre spacing of the rods parallel to a plate side and Tig_s1
        ''' is the rod edge distance. Tig_a2 is the distance along the diagonal from a rod centre to
        ''' the tube outer face, and Tig_a1 is a2 minus the weld projection.
        ''' </summary>
        Dim Tig_Pos As Short
        Dim Tig_DisINI As Single
        Dim Tig_Dis As Single
        Dim Tig_s1 As Single
        Dim Tig_a1 As Single
        Dim Tig_a2 As Single
        ''' <summary>
        ''' Copy of the rod verification with the highest rate, plus the extreme number
        ''' (TIGmax_numax) and rod number (TIGmax_nutig) that produced it; both stay 0 when no rod
        ''' has a positive rate.
        ''' </summary>
        Dim TIGmax As mdl_pieds.t_PiedTige
        Dim TIGmax_numax, TIGmax_nutig As Short
        '
        'calcul des tiges et des soudures
        Dim PLA_s As Single
        Dim PLA_s_w1, PLA_s_w2 As String
        ''' <summary>
        ''' Largest rod tension over all rods and all extremes, with tension positive; it stays 0
        ''' when every rod is in compression.
        ''' </summary>
        Dim NjMax As Single
        Dim PLA_NjAdm As Single
        Dim PLA_NjAdm_w1, PLA_NjAdm_w2 As String
        Dim PLA_Nj_tpmin As Single
        '
        'résultats verifications section1
        Dim lineCD_pm As Single
        Dim lineCD_MOMmax As Single
        Dim lineCD_MOMadm As Single
        Dim lineCD_tx As Single
        Dim lineCD_tpmin As Single
        '
        ' résultats verifications section2
        Dim lineFG_pm As Single
        Dim lineFG_MOMmax As Single
        Dim lineFG_MOMadm As Single
        Dim lineFG_tx As Single
        Dim lineFG_tpmin As Single
        '
        ' résultats verifications section3
        Dim lineAB_MOMmax As Single
        Dim lineAB_MOMadm As Single
        Dim lineAB_tx As Single
        Dim lineAB_tpmin As Single
        '
        'béches
        Dim BCH As mdl_pieds.t_PiedBeche
        '
        'soudures
        Dim WLD_a_ini As Single
        ''' <summary>
        ''' WLD_a is the throat actually used, and WLD_a_min is the required throat, floored at
        ''' 0.004 after the rate is taken. WLD_coef_k comes from BL_Soudures for the weld material.
        ''' </summary>
        Dim WLD_a As Single
        Dim WLD_a_min As Single
        Dim WLD_numat As Short
        Dim WLD_fy As Single
        Dim WLD_tx As Single
        Dim WLD_coef_k As Single
        '
        'semelle de béton
        Dim BET As mdl_pieds.t_PiedBeton
        Dim SML_b As Single
        '
        Dim txtrv As Single
        Dim nberr As Short
        <VBFixedArray(20)> Dim lsterr() As String
        '
        Dim MaxNb As Short
        <VBFixedArray(20)> Dim MaxNfo() As BOLERO1.t_MaxNfo
        <VBFixedArray(20, 6)> Dim MaxEff(,) As Single
        '
        'PLATINE résulats de l'etude
        '
        Dim PlatD As BL15_PlaqBou_NyMxMz.t_PiedPlat_Datas
        <VBFixedArray(20)> Dim GrpBouCis() As BL16_GrpBou_Cis.t_GrpBou_Cis_Results
        <VBFixedArray(20)> Dim PlatR() As BL15_PlaqBou_NyMxMz.t_PiedPlat_Results
        '
        Overloads Sub setFrom(ByVal val As t_PiedCirc_PLA)
            'methode permettant de fixer une variable à une autre
            '
            POT = val.POT
            ' Copies every field from val: scalars by assignment, nested records through their own
            ' setFrom, and arrays element by element into freshly dimensioned storage. A plain
            ' structure assignment would leave both records sharing the same array objects, so
            ' later writes through one would show in the other.
            POT_NjAdm = val.POT_NjAdm
            POT_NjAdm_w1 = val.POT_NjAdm_w1
            POT_NjAdm_w2 = val.POT_NjAdm_w2
            POT_NjTX = val.POT_NjTX
            Verif_PLA_soudable = val.Verif_PLA_soudable
            tp_t1min = val.tp_t1min
            tp_t2min = val.tp_t2min
            tw_min = val.tw_min
            PLA_numat_ini = val.PLA_numat_ini
            PLA_numat = val.PLA_numat
            PLA_fy = val.PLA_fy
            PLA_nurev_ini = val.PLA_nurev_ini
            PLA_nurev = val.PLA_nurev
            PLA_b_ini = val.PLA_b_ini
            PLA_b = val.PLA_b
            PLA_e_ini = val.PLA_e_ini
            PLA_e = val.PLA_e
            PLA_tpmin = val.PLA_tpmin
            PLA_ksi = val.PLA_ksi
            PLA_tx = val.PLA_tx
            CAL_e = val.CAL_e
            PRE_e = val.PRE_e
            PRE_Pdia_tx = val.PRE_Pdia_tx
            Tig_Pos = val.Tig_Pos
            Tig_DisINI = val.Tig_DisINI
            Tig_Dis = val.Tig_Dis
            Tig_s1 = val.Tig_s1
            Tig_a1 = val.Tig_a1
            Tig_a2 = val.Tig_a2
            TIGmax_numax = val.TIGmax_numax
            TIGmax_nutig = val.TIGmax_nutig
            PLA_s = val.PLA_s
            PLA_s_w1 = val.PLA_s_w1
            PLA_s_w2 = val.PLA_s_w2
            NjMax = val.NjMax
            PLA_NjAdm = val.PLA_NjAdm
            PLA_NjAdm_w1 = val.PLA_NjAdm_w1
            PLA_NjAdm_w2 = val.PLA_NjAdm_w2
            PLA_Nj_tpmin = val.PLA_Nj_tpmin
            lineCD_pm = val.lineCD_pm
            lineCD_MOMmax = val.lineCD_MOMmax
            lineCD_MOMadm = val.lineCD_MOMadm
            lineCD_tx = val.lineCD_tx
            lineCD_tpmin = val.lineCD_tpmin
            lineFG_pm = val.lineFG_pm
            lineFG_MOMmax = val.lineFG_MOMmax
            lineFG_MOMadm = val.lineFG_MOMadm
            lineFG_tx = val.lineFG_tx
            lineFG_tpmin = val.lineFG_tpmin
            lineAB_MOMmax = val.lineAB_MOMmax
            lineAB_MOMadm = val.lineAB_MOMadm
            lineAB_tx = val.lineAB_tx
            lineAB_tpmin = val.lineAB_tpmin
            BCH = val.BCH
            WLD_a_ini = val.WLD_a_ini
            WLD_a = val.WLD_a
            WLD_a_min = val.WLD_a_min
            WLD_numat = val.WLD_numat
            WLD_fy = val.WLD_fy
            WLD_tx = val.WLD_tx
            WLD_coef_k = val.WLD_coef_k
            BET = val.BET
            SML_b = val.SML_b
            txtrv = val.txtrv
            nberr = val.nberr
            MaxNb = val.MaxNb
            TIG.setFrom(val.TIG)
            TIGmax.setFrom(val.TIGmax)
            PlatD.setFrom(val.PlatD)
            ' Each array is redimensioned to the source's bounds before copying, so the target
            ' never keeps an old, differently sized array.
            ReDim lsterr(UBound(val.lsterr))
            ReDim MaxNfo(UBound(val.MaxNfo))
            ReDim PlatR(UBound(val.PlatR))
            ReDim GrpBouCis(UBound(val.GrpBouCis))
            ReDim MaxEff(UBound(val.MaxEff, 1), UBound(val.MaxEff, 2))
            ' Copies start at index 0, so slot 0 is carried over although the calculation loops
            ' start at 1.
            For I As Integer = 0 To UBound(val.lsterr)
                lsterr(I) = val.lsterr(I)
            Next
            For I As Integer = 0 To UBound(val.MaxNfo)
                MaxNfo(I) = val.MaxNfo(I)
            Next
            ' UBound(val.MaxEff) without a dimension gives the upper bound of the first dimension,
            ' so rows and columns are both covered.
            For I As Integer = 0 To UBound(val.MaxEff)
                For j As Integer = 0 To UBound(val.MaxEff, 2)
                    MaxEff(I, j) = val.MaxEff(I, j)
                Next
            Next
            For I As Integer = 0 To UBound(val.PlatR)
                PlatR(I) = val.PlatR(I)
            Next
            For I As Integer = 0 To UBound(val.GrpBouCis)
                GrpBouCis(I).setFrom(val.GrpBouCis(I))
            Next
        End Sub
        '
    End Structure

    ''' <summary>
    ''' Resets PiedCirc_PLA to default inputs. BL13_Load calls it before reading unless it is
    ''' merging, so any key absent from the file keeps these values.
    ''' </summary>
    Sub BL13_Data_Def()
        With PiedCirc_PLA
            ' The lists (errors, extreme forces, one plate result and bolt group per extreme) and
            ' the rod records get their storage here, before anything writes to them.
            ReDim .lsterr(20)
            ReDim .MaxNfo(20)
            ReDim .MaxEff(20, 6)
            ReDim .PlatR(20)
            ReDim .GrpBouCis(20)
            ' Slots 0 to 20 are each constructed on their own, so BL13_Calcul_PLATIG can fill slot
            ' n for extreme n.
            For i As Short = 0 To 20
                .GrpBouCis(i) = New BL16_GrpBou_Cis.t_GrpBou_Cis_Results(0)
            Next
            .PlatD = New BL15_PlaqBou_NyMxMz.t_PiedPlat_Datas(0)
            .TIG = New mdl_pieds.t_PiedTige(0)
            .TIGmax = New mdl_pieds.t_PiedTige(0)
            ' The configuration default is -1, so the weldability check is on unless the
            ' configuration stores 0.
            .Verif_PLA_soudable = (GCfgInt(nprg, "VERIF.PLA_SOUDABLE", -1) <> 0)
            mdl_pieds.POT_Data_Def(.POT, e_JType.Pied_TubeCirc_PLA)
            ' .PLA realisation:
            .PLA_numat_ini = numat_S235
            .PLA_nurev = 0
            .PLA_ksi = 0
            ' A zero throat makes BL13_calcul use one tube-wall thickness.
            .WLD_a_ini = 0
            ' The weld material name comes from configuration with default "S235"; a lookup that
            ' yields 0 falls back to S235.
            .WLD_numat = NuMaterio(GCfgStr(nprg, "WLD.MAT", "S235"), True, -2147484)
            If .WLD_numat = 0 Then .WLD_numat = S235.nu
            mdl_pieds.BET_Data_Def(.BET, e_JType.Pied_TubeCirc_PLA)
            '
            .SML_b = 0
            .CAL_e = 0
            ' Of the layer thicknesses, only PRE_e takes a configured default; CAL_e and the grout
            ' width SML_b start at 0.
            .PRE_e = GcfgSng(nprg, "PRE.E", 0)
            .PRE_Pdia_tx = 0
            '
            .txtrv = 0
            .nberr = 0
            '
            mdl_pieds.TIG_Data_Def(.TIG, e_JType.Pied_TubeCirc_PLA)
            mdl_pieds.BCH_Data_Def(.BCH, e_JType.Pied_TubeCirc_PLA)
        End With
    End Sub

    ''' <summary>
    ''' Works in a fixed order. First it resolves the *_ini inputs into dimensions. Then it checks
    ''' edge distances, bêche clash, plate size and weldability, and computes the force extremes.
    ''' Last it runs the bêche check and the plate/rod check. The geometry must come first because
    ''' BL13_Calcul_PLATIG reads Tig_s1, Tig_a2, PLA_b and WLD_a. Rates and the error count are
    ''' reset at the start, so repeated calls never keep earlier maxima or messages.
    ''' </summary>
    Sub BL13_calcul()
        ' description 
        '  -Retour: tx:=taux de travail remplissage da la plaque d'assise
        '           tp:=epaisseur de la plaque a partir de la tige d'ancrage
        '
        ' en entreé
        '  - e := [CAl.e]
        '  - b := coté plaque d'assise
        '  - dtr := diametre de la tige d'ancrage
        '  - fy := acier de la plaque d'assises
        ' description
        '  verification du comportement de la plaque d'assise et des tige d'ancrage
        '
        Dim C0_ As New GRAPH.t_contour(0)
        Dim b, f, g, h, j, k, l, n As Single
        Dim aRot As Single
        With PiedCirc_PLA.POT.sec.pro
            ' j is the tube's outer diameter (the section height), halved just below into the tube
            ' radius.
            j = .h
            '
            PiedCirc_PLA.POT.fy = Materiau(PiedCirc_PLA.POT.numat).fy
            PiedCirc_PLA.POT.tx = 0!
            '
            Dim Rposteau As Single = j / 2 'rayon du poteau
            ' RposTige is provisional here because Tig_Dis is not yet resolved; it is recomputed
            ' from the final spacing before the bêche test uses it.
            Dim RposTige As Single = PiedCirc_PLA.Tig_Dis / 2 'rayon position des tiges 
            Dim Rtige As Single = PiedCirc_PLA.TIG.dia / 2 ' rayon de la tige
            '
            'controle donnees
            ' valeurs par defaut au premier calcul
            If PiedCirc_PLA.WLD_numat = 0 Then PiedCirc_PLA.WLD_numat = S235.nu
            PiedCirc_PLA.WLD_fy = Materiau(PiedCirc_PLA.WLD_numat).fy
            ' Throat rule: 0 becomes -1, and a negative value means a multiple of the tube wall.
            ' For example, WLD_a_ini 0 with tw 0.005 gives WLD_a 0.005.
            PiedCirc_PLA.WLD_a = PiedCirc_PLA.WLD_a_ini
            If PiedCirc_PLA.WLD_a = 0 Then PiedCirc_PLA.WLD_a = -1
            If PiedCirc_PLA.WLD_a < 0 Then PiedCirc_PLA.WLD_a = -PiedCirc_PLA.WLD_a * PiedCirc_PLA.POT.sec.pro.tw
            ' Any ksi other than exactly 1.185 is forced to 1, so only those two values reach the
            ' plastic-adaptation test further down.
            If PiedCirc_PLA.PLA_ksi <> 1.185 Then PiedCirc_PLA.PLA_ksi = 1 'types d'element fini dans le calcul schema en Q4 ou 1.185
            '
            'initialisation des resultats des verifications de resistance
            'initialise taux de travail
            PiedCirc_PLA.txtrv = 0
            PiedCirc_PLA.PLA_tx = 0
            PiedCirc_PLA.POT.tx = 0
            PiedCirc_PLA.BCH.tx = 0
            PiedCirc_PLA.nberr = 0
            PiedCirc_PLA.PRE_Pdia_tx = 0
            '
            'initialisation
            PiedCirc_PLA.PLA_numat = PiedCirc_PLA.PLA_numat_ini
            ' A plate material or coating of 0 inherits the tube's, so a file without MAT or REV
            ' lines follows the column.
            If PiedCirc_PLA.PLA_numat = 0 Then PiedCirc_PLA.PLA_numat = PiedCirc_PLA.POT.numat
            PiedCirc_PLA.PLA_fy = Materiau(PiedCirc_PLA.PLA_numat).fy
            PiedCirc_PLA.PLA_nurev = PiedCirc_PLA.PLA_nurev_ini
            If PiedCirc_PLA.PLA_nurev = 0 Then PiedCirc_PLA.PLA_nurev = PiedCirc_PLA.POT.nurev
            PiedCirc_PLA.PLA_b = PiedCirc_PLA.PLA_b_ini
            ' Width rule: 0 becomes -0.05, and a negative value is an overhang on each side of the
            ' tube. For example, tube height 0.2 with PLA_b_ini 0 gives 0.2 - 2*(-0.05) = 0.3.
            If PiedCirc_PLA.PLA_b = 0 Then PiedCirc_PLA.PLA_b = -0.05
            If PiedCirc_PLA.PLA_b < 0 Then PiedCirc_PLA.PLA_b = .h - 2 * PiedCirc_PLA.PLA_b
            '
            'constantes geometriques de la plaque suite
            With PiedCirc_PLA
                b = PiedCirc_PLA.PLA_b
                aRot = b / 2
            End With
            '
            'donnees plaque
            PiedCirc_PLA.PLA_e = PiedCirc_PLA.PLA_e_ini
            ' Thickness rule: 0 gives 0.01, and a negative value is a multiple of the tube wall.
            ' For example, -4 with tw 0.005 gives 0.02.
            If PiedCirc_PLA.PLA_e = 0 Then PiedCirc_PLA.PLA_e = 0.01
            If PiedCirc_PLA.PLA_e < 0 Then PiedCirc_PLA.PLA_e = -PiedCirc_PLA.PLA_e * .tw
            '
            'initialisation du coefficient d'adherence
            mdl_pieds.BET_ini_nfo(PiedCirc_PLA.BET, PiedCirc_PLA.TIG.coefadh)
            'initialise les valeur de la tige
            mdl_pieds.TIG_ini_nfo(PiedCirc_PLA.TIG, PiedCirc_PLA.BET)
            f = PiedCirc_PLA.TIG.dia_nfo.DiaTrou
            '
            'initialise valeur par defaut de la position des tiges
            '
            PiedCirc_PLA.Tig_Dis = PiedCirc_PLA.Tig_DisINI
            ' A spacing of 0 or the sentinel -2147484 becomes -1.5, and a negative value is a
            ' multiple of the hole diameter. For example, DiaTrou 0.022 gives 0.033.
            If PiedCirc_PLA.Tig_Dis = 0 Or PiedCirc_PLA.Tig_Dis = -2147484 Then PiedCirc_PLA.Tig_Dis = -1.5
            If PiedCirc_PLA.Tig_Dis < 0 Then PiedCirc_PLA.Tig_Dis = -PiedCirc_PLA.Tig_Dis * PiedCirc_PLA.TIG.dia_nfo.DiaTrou
            '
            'verif si positionné en periph du pied ou vers interieur ou exterieur
            Select Case PiedCirc_PLA.Tig_Pos
                ' Case 0 reads Tig_Dis as the edge distance and turns it into the spacing. For
                ' example, b 0.3 with edge 0.033 gives 0.3 - 0.066 = 0.234.
                Case 0 'toutes les tiges
                    PiedCirc_PLA.Tig_Dis = b - 2 * PiedCirc_PLA.Tig_Dis
                Case 1 'du haut
                    ' Case 1 keeps a user-given spacing and only replaces the default one, using
                    ' the same midway placement as case 3.
                    Select Case PiedCirc_PLA.Tig_DisINI
                        Case 0, -2147484
                            PiedCirc_PLA.Tig_Dis = ((aRot / 0.707 - Rposteau) / 2 + (Rposteau)) * 0.707 * 2
                    End Select
                Case 2 'vers exterieur
                    ' Case 2 reads Tig_Dis as a clear distance beyond the tube along the diagonal;
                    ' 0.707 approximates cos 45°. For example, radius 0.1 with 0.033 gives
                    ' 0.133*1.414 = 0.188.
                    PiedCirc_PLA.Tig_Dis = (Rposteau + PiedCirc_PLA.Tig_Dis) * 0.707 * 2
                Case 3 'vers interieur
                    ' Case 3 places the rod halfway between the tube face and the plate corner
                    ' along the diagonal; aRot/0.707 is the half-diagonal. For example, b 0.3
                    ' gives 0.2122, the midpoint is at 0.1561, and the spacing is 0.2207.
                    PiedCirc_PLA.Tig_Dis = ((aRot / 0.707 - Rposteau) / 2 + (Rposteau)) * 0.707 * 2
            End Select
            ' Spacing is kept positive, for instance when a case-0 edge distance larger than b/2
            ' gives a negative result.
            If PiedCirc_PLA.Tig_Dis < 0 Then PiedCirc_PLA.Tig_Dis = -PiedCirc_PLA.Tig_Dis
            '
            'position de la tige 1
            PiedCirc_PLA.Tig_s1 = (b - PiedCirc_PLA.Tig_Dis) / 2
            RposTige = PiedCirc_PLA.Tig_Dis / 2
            'controles parametres
            ' pince correcte
            '
            Const errL1 As String = "#-896#", errL2 As String = "#-776#="
            '
            If PiedCirc_PLA.Tig_s1 < 1.5 * f - 0.0001 Then 'il est necessaire de mettre "- 0.0001" pour les egalité a cause des erreurs d'arrondi
                BL13_AjErr(errL1, errL2 & RTF_module.Format_DIM(PiedCirc_PLA.Tig_s1) & "<1.5*dtr=" & RTF_module.Format_DIM(1.5 * f))
            End If
            '
            'position de la tige 2 (mesuré a partir du tube)
            g = PiedCirc_PLA.Tig_Dis / 0.707 / 2 - Rposteau
            PiedCirc_PLA.Tig_a2 = g
            '
            'distance entre la generatrice de la tige 2 et la generatrice du tube
            h = 1.5 * f
            If g < h Then
                BL13_AjErr(errL1, "#-740# #-645#=" & RTF_module.Format_DIM(g) & "<1.5*dtr=" & RTF_module.Format_DIM(h))
            End If
            '
            'verif béches
            Dim xangl As Single
            ' The bêche contour is turned by 90° unless BCH.tourne is set, then the rod at
            ' (+RposTige, +RposTige) with radius Rtige must lie fully outside it; any other
            ' position result adds an error.
            If PiedCirc_PLA.BCH.lng > 0 Then
                xangl = IIf(PiedCirc_PLA.BCH.tourne, 0, PI / 2) 'optionnel
                C0_ = GRAPH.contour(PiedCirc_PLA.BCH.sec.pro, False)
                '
                'positionne le contour de la bêche
                GRAPH.Contour_ChangeRepere(C0_, 0!, 0!, xangl)
                '
                'controle la compatibilité du profil avec la position des tiges
                If GRAPH.PtsurContour(C0_, RposTige, RposTige, Rtige) <> Math2d.e_PosSurPoly2d.ext_Poly Then
                    BL13_AjErr("#-905#", "#-896#-#111#")
                End If
                '
            End If
            '
            'verif si la platine depasse le tube
            If .h > b Then
                BL13_AjErr("#-656#", "#-715#=" & RTF_module.Format_DIM(b) & " < #-645#=" & RTF_module.Format_DIM(.h))
            End If
            '
            If PiedCirc_PLA.Verif_PLA_soudable Then
                '
                Q_T1T2min_m(PiedCirc_PLA.PLA_e, PiedCirc_PLA.tp_t1min, PiedCirc_PLA.tp_t2min)
                PiedCirc_PLA.tw_min = PiedCirc_PLA.POT.sec.pro.tw
                '
                Dim nop As Boolean = False
                If PiedCirc_PLA.tp_t1min > 0.0# And PiedCirc_PLA.tw_min < PiedCirc_PLA.tp_t1min Then
                    nop = True
                End If
                If PiedCirc_PLA.tp_t2min > 0.0# And PiedCirc_PLA.tw_min < PiedCirc_PLA.tp_t2min Then
                    nop = True
                End If
                If nop Then
                    BL13_AjErr("#116#", msgout(117, Format_DIM(PiedCirc_PLA.PLA_e)))
                End If
            Else
                PiedCirc_PLA.tp_t1min = 0
                PiedCirc_PLA.tp_t2min = 0
                PiedCirc_PLA.tw_min = 0
            End If
            '
            'on teste que les moments Mx et Mz sont nuls
            'pas de prise en compte de Mx ou Mz
            '
            Dim ctx1 As String
            Dim nuAtt, cas As Short
            '
            For nuAtt = 1 To BOLERO1.nbAtt
                For cas = 1 To Cmn_CM.nbcas
                    If BOLERO1.ATT_info(nuAtt).eff(1, cas, 4) <> 0 Or BOLERO1.ATT_info(nuAtt).eff(1, cas, 6) <> 0 Then
                        ctx1 = "chantier"
                        BL13_AjErr(ctx1, "moments Mx et Mz pas implantés")
                        GoTo p_ERR
                    End If
                Next
            Next
p_ERR:
            'verification adaptation plastique
            If PiedCirc_PLA.PLA_ksi <> 1 Then
                ctx1 = "chantier"
                BL13_AjErr(ctx1, "adaptation plastique pas implantée")
            End If
            '
            'calcul de tous les maximums des efforts
            mdl_pieds.REA3D_CalculMAX(PiedCirc_PLA.MaxNb, PiedCirc_PLA.MaxNfo, PiedCirc_PLA.MaxEff)
            k = PiedCirc_PLA.CAL_e
            n = PiedCirc_PLA.PRE_e
            l = PiedCirc_PLA.PLA_e
            ' exc flexion
            Select Case PiedCirc_PLA.TIG.FlexionMode
                Case e_PiedFlexionMode.Non
                    PiedCirc_PLA.TIG.exc = 0
                    PiedCirc_PLA.TIG.exc_F2 = ""
                Case e_PiedFlexionMode.DessusBéton
                    PiedCirc_PLA.TIG.exc = k
                    PiedCirc_PLA.TIG.exc_F2 = "Ecal"
                Case e_PiedFlexionMode.DessusPlaque
                    PiedCirc_PLA.TIG.exc = k + l
                    PiedCirc_PLA.TIG.exc_F2 = "Ecal+Epla"
            End Select
            ' The rod length above the anchorage adds the layers, the plate, the washer plate and
            ' twice diabou/1000 (the same scaling the drawing uses for the rod radius). For
            ' example, 0.01 + 0.03 + 0.02 + 0.01 + 2*0.024 = 0.118.
            PiedCirc_PLA.TIG.Lsup = n + k + l + PiedCirc_PLA.TIG.Plaquette_e + 2 * PiedCirc_PLA.TIG.dia_nfo.diabou / 1000
            '
            'calcul des béches
            BL13_Calcul_BCH(PiedCirc_PLA)
            If PiedCirc_PLA.BCH.tx1A > 1 Or PiedCirc_PLA.BCH.tx2A > 1 Then
                BL13_AjErr("#111#", "section trop faible")
            End If
            If PiedCirc_PLA.BCH.tx1B > 1 Or PiedCirc_PLA.BCH.tx2B > 1 Then
                BL13_AjErr("#111#", "section ou longueur trop faible")
            End If
            ' The plate must be wider than the bêche section height plus 1.4 times its flange
            ' thickness, and wider than its width.
            If b < PiedCirc_PLA.BCH.sec.pro.h + 1.4 * PiedCirc_PLA.BCH.sec.pro.tf Or b < PiedCirc_PLA.BCH.sec.pro.b Then
                BL13_AjErr("#111#", "section trop grande pour platine")
            End If
            ' txtrv is raised by the bêche rate here and by the worst rod below;
            ' BL13_Calcul_PLATIG also raises it with the plate, tube and weld rates.
            If PiedCirc_PLA.BCH.tx > PiedCirc_PLA.txtrv Then PiedCirc_PLA.txtrv = PiedCirc_PLA.BCH.tx
            '
            'calcul de la platine et des tiges
            BL13_Calcul_PLATIG(PiedCirc_PLA)
            If PiedCirc_PLA.TIGmax.tx > PiedCirc_PLA.txtrv Then PiedCirc_PLA.txtrv = PiedCirc_PLA.TIGmax.tx
        End With

    End Sub
    '

    Public Sub BL13_Calcul_BCH(ByRef pied As t_PiedCirc_PLA)
        ' Runs the bêche check once per force extreme, after BCH_calcul_ini has reset its results.
        ' Ny (component 1) and Cic (component 3) are swapped when the bêche is turned, so
        ' BCH_Calcul always receives them in the bêche's own axes; each call is labelled with the
        ' extreme's combination.
        Dim nmx As Short
        Dim effNy, effCic As Single
        '
        mdl_pieds.BCH_calcul_ini(pied.BCH)
        For nmx = 1 To pied.MaxNb
            effNy = pied.MaxEff(nmx, 1)
            effCic = pied.MaxEff(nmx, 3)
            If pied.BCH.tourne Then
                Swap(effNy, effCic)
            End If
            mdl_pieds.BCH_Calcul(pied.BCH, pied.BET, False, False, effNy, effCic, BOLERO1.CasMax_Libellé(pied.MaxNfo(nmx).nucmb), True)
            'mise a jour taux de travail maxi faite dans BCH_Calcul
        Next
    End Sub
    '

    Private Sub BL13_Calcul_PLATIG(ByRef pied As t_PiedCirc_PLA)
        ' Builds a plate with four rods at (±t, ±t). For each extreme it gets the rod shears and
        ' the linear pressure plane, verifies every rod, and tracks the largest rod tension and
        ' the largest corner and side pressures. After all extremes it computes the plate sections
        ' CD, FG and AB, the rod-tension resistance, the tube wall and the weld, and raises PLA_tx
        ' and txtrv.
        Dim nmx As Short
        Dim effNy, effMx, effMy, effMz, effNt, effCic As Single
        Dim Rbou As Single
        Dim NjMax As Single
        '
        Dim bp, e2, t As Single
        '
        bp = pied.PLA_b
        e2 = bp / 2
        ' t is half the rod spacing, which equals b/2 - s1. For example, (0.3 - 2*0.033)/2 =
        ' 0.117.
        t = (bp - 2 * pied.Tig_s1) / 2
        '
        'construction de la platine fictive pour les tiges
        pied.PlatD.Lx = bp
        pied.PlatD.Lz = bp
        pied.PlatD.dia = pied.TIG.dia
        pied.PlatD.dtr = pied.TIG.dia_nfo.DiaTrou
        ' Rbou is the rod area taken from dia_nfo.surf; it turns the plane value at a rod into a
        ' force.
        Rbou = pied.TIG.dia_nfo.surf
        pied.PlatD.eAB = 1
        pied.PlatD.Nb = 0
        ' The rods are numbered 1 (-,-), 2 (-,+), 3 (+,-), 4 (+,+); this fixed count of four is
        ' why BL13_TplCodes reports TIG_N as 4.
        For no1 As Short = -1 To 1 Step 2
            For no2 As Short = -1 To 1 Step 2

                pied.PlatD.Nb = pied.PlatD.Nb + 1
                pied.PlatD.bX(pied.PlatD.Nb) = t * no1
                pied.PlatD.bZ(pied.PlatD.Nb) = t * no2
                pied.PlatD.Bgrp(pied.PlatD.Nb) = 1
                pied.PlatD.Bndx(pied.PlatD.Nb) = pied.PlatD.Nb
            Next
        Next
        '
        Dim nbbou, nubou As Short
        nbbou = pied.PlatD.Nb
        ' Worst-rod tracking, per-rod rates and the extreme maxima all start at zero, so a rerun
        ' never keeps values from a previous calculation.
        pied.TIGmax.tx = 0
        pied.TIGmax.txA = 0
        pied.TIGmax.txB = 0
        pied.TIGmax.nberr = 0
        '
        'initialise les taux des tiges
        For nubou = 1 To nbbou
            pied.PlatD.Btaux(nubou) = 0
        Next
        pied.TIGmax_numax = 0
        pied.TIGmax_nutig = 0
        '
        'intialise les efforts max extremes sur la platine:
        pied.NjMax = 0
        pied.lineCD_pm = 0
        pied.lineFG_pm = 0
        '
        '******************************************************************************************************************************
        '  Boucle sur les cas d'efforts, calcul des groupes de boulons, verif tiges
        '******************************************************************************************************************************
        '
        Dim PossiblePblFixe As Boolean = False
        '
        Dim Z0 As Single
        Dim RayTig, xi, zj As Single
        '
        For nmx = 1 To pied.MaxNb
            effNy = pied.MaxEff(nmx, 1)
            effCic = pied.MaxEff(nmx, 3)
            effMy = pied.MaxEff(nmx, 5)
            effMx = pied.MaxEff(nmx, 2)
            effNt = pied.MaxEff(nmx, 4)
            effMz = pied.MaxEff(nmx, 6)
            '
            'determination des efforts maxi sur groupe de boulon
            BL16_GrpBou_Cis.calcul_GrpBou_Cis(pied.PlatD, pied.GrpBouCis(nmx), effNy, effCic, effMy)
            ' A nonzero My while BL01_module.Nb is below 2 flags a case that is reported once
            ' after the loop.
            If effMy <> 0 And BL01_module.Nb < 2 Then
                PossiblePblFixe = True 'tige en flexion
            End If
            '
            'determine les coefficients de la pression sur la platine
            BL15_PlaqBou_NyMxMz.Calcul_Plaq3D(pied.PlatD, effMx, effNt, effMz, pied.PlatR(nmx))
            '
            'determination de la tige la plus chargée et le max des taux de travail sur toutes les tiges
            For nubou = 1 To nbbou
                With pied.GrpBouCis(nmx)
                    ' RayTig is the resultant of the rod's two shear components.
                    RayTig = Math2d.GetRayon0(.Btx(nubou), .Btz(nubou))
                End With
                xi = pied.PlatD.bX(nubou)
                zj = pied.PlatD.bZ(nubou)
                With pied.PlatR(nmx)
                    Z0 = .cx * xi + .cz * zj + .c0
                End With
                '
                ' calcul des efforts maximum sur les tige
                NjMax = -Z0 * Rbou 'traction positive
                pied.NjMax = Maxi(NjMax, pied.NjMax)      'valeur maxi de traction sur toutes les tiges
                'verification de la tige
                pied.TIG.tx = 0
                pied.TIG.txA = 0
                pied.TIG.txB = 0
                pied.TIG.nberr = 0
                mdl_pieds.TIG_verif(pied.TIG, pied.BET, NjMax, RayTig, "")
                '
                'remplacement de la tige de plus fort taux de travail du pied de poteau
                If pied.TIG.tx > pied.TIGmax.tx Then
                    pied.TIGmax.setFrom(pied.TIG)
                    pied.TIGmax_numax = nmx
                    pied.TIGmax_nutig = nubou
                End If
                '
                'mise à jour du taux de travail sur les tiges
                If pied.TIG.tx > pied.PlatD.Btaux(nubou) Then
                    pied.PlatD.Btaux(nubou) = pied.TIG.tx
                End If
                '
            Next
            '
            'recherche de la pression maxi aux coins de la platine
            For no1 As Short = -1 To 1 Step 2
                xi = e2 * no1
                For no2 As Short = -1 To 1 Step 2
                    zj = e2 * no2
                    With pied.PlatR(nmx)
                        Z0 = .cx * xi + .cz * zj + .c0
                    End With
                    pied.lineCD_pm = Maxi(pied.lineCD_pm, Z0) 'determination de la pression maxi sur la platine
                Next
            Next
            'recherche pression maxi sur la plaque (dessous) section FG
            For no1 As Short = -1 To 1 Step 2
                Dim pmP, pmM As Single
                xi = e2 * no1
                With pied.PlatR(nmx)
                    pmP = .cx * xi + .cz * e2 + .c0
                    pmM = .cx * xi + .cz * -e2 + .c0
                End With
                Z0 = (pmP + pmM) / 2
                pied.lineFG_pm = Maxi(pied.lineFG_pm, Z0) 'determination de la pression maxi sur la section FG 
            Next
            'recherche pression maxi dans l'autre direction
            For no2 As Short = -1 To 1 Step 2
                Dim pmP, pmM As Single
                zj = e2 * no2
                With pied.PlatR(nmx)
                    pmP = .cx * e2 + .cz * zj + .c0
                    pmM = .cx * -e2 + .cz * zj + .c0
                End With
                Z0 = (pmP + pmM) / 2
                pied.lineFG_pm = Maxi(pied.lineFG_pm, Z0)
            Next
        Next
        '
        pied.TIG.tx = 0
        pied.TIG.txA = 0
        pied.TIG.txB = 0
        pied.TIG.nberr = 0
        If PossiblePblFixe Then
            Dim ty As String
            ty = "chantier"
            BL13_AjErr(ty, "reprise de torsion par tiges pas implantée")
        End If

        '
        'remontée des valeurs dans le type "pied"
        With pied
            ' a1 shortens a2 by the weld leg projection, WLD_a*√2. It falls back to a2 when the
            ' result is exactly 0 or exceeds a2 (a negative throat). For example, 0.0655 -
            ' 0.005*1.414 = 0.0584.
            Dim s2, a1, a2 As Single
            s2 = .Tig_s1
            a2 = .Tig_a2
            a1 = a2 - .WLD_a * Math.Sqrt(2)
            If a1 = 0 Or a1 > a2 Then a1 = a2
            .Tig_a1 = a1
            '
            Dim RPO As Single = .POT.sec.pro.h / 2 'rayon du poteau
            Dim bpp, acier, rayon As Single
            bpp = bp - 2 * s2
            acier = PI * a2
            rayon = 2 * RPO / Math.Sqrt(1 + 2 * RPO / a2)
            .PLA_s_w1 = "=mini(b-2*s1;PI*a2;2R/rac(1+2R/a2))"
            .PLA_s_w2 = "=mini(" & RTF_module.valDIM(bpp) & ";" & RTF_module.valDIM(acier) & ";" & RTF_module.valDIM(rayon) & ")"
            .PLA_s = Minis(bpp, acier, rayon)
            '
            'effort admissible
            .PLA_NjAdm = DaN2ton(375 * .PLA_e * 1000 * (a2 / a1 * .PLA_s / (.PLA_s + a2)))      '(en Dan)
            .PLA_NjAdm_w1 = "=375*t*(a2/a1*s/(s+a2))" '(sans Fs)"
            .PLA_NjAdm_w2 = "=375*" & RTF_module.valDIM(.PLA_e) & "*(" & RTF_module.valDIM(a2) & "/" & RTF_module.valDIM(a1) & "*" & RTF_module.valDIM(.PLA_s) & "/(" & RTF_module.valDIM(.PLA_s) & "+" & RTF_module.valDIM(a2) & "))"
            ' PLA_tx was reset in BL13_calcul, so it collects only this run's plate ratios.
            .PLA_tx = Maxi(.PLA_tx, .NjMax / .PLA_NjAdm)
            If .NjMax > 0 Then
                ' The thickness that would make NjMax exactly admissible, scaled linearly from the
                ' actual one; it is 0 when no rod is in tension.
                .PLA_Nj_tpmin = .PLA_e * .NjMax / .PLA_NjAdm
            Else
                .PLA_Nj_tpmin = 0
            End If

            '
            'calcul du moment sur les coupes 
            'on vérifie les lignes : A-B-C-D-F-G
            'section C-D:
            .lineCD_MOMmax = 1 / 3 * pied.lineCD_pm * (bp / Math.Sqrt(2) - pied.POT.sec.pro.h / 2) ^ 3
            .lineCD_MOMadm = .PLA_fy * .PLA_e ^ 2 / 6 * 2 * (bp / Math.Sqrt(2) - pied.POT.sec.pro.h / 2)
            .lineCD_tx = .lineCD_MOMmax / .lineCD_MOMadm
            .PLA_tx = Maxi(.PLA_tx, .lineCD_tx)
            .lineCD_tpmin = (pied.PLA_b / Math.Sqrt(2) - pied.POT.sec.pro.h / 2) * Math.Sqrt(pied.lineCD_pm / pied.PLA_fy)

            'calcul du moment sur section FG
            .lineFG_MOMmax = 0.5 * pied.lineCD_pm * bp * (bp / 2 - pied.POT.sec.pro.h / 2) ^ 2
            .lineFG_MOMadm = (.PLA_fy * bp * .PLA_e ^ 2 / 6)
            .lineFG_tx = .lineFG_MOMmax / .lineFG_MOMadm
            .PLA_tx = Maxi(.PLA_tx, .lineFG_tx)
            .lineFG_tpmin = (pied.PLA_b / 2 - pied.POT.sec.pro.h / 2) * Math.Sqrt(3 * pied.lineCD_pm / pied.PLA_fy)

            'calcul du moment sur section AB
            .lineAB_MOMmax = pied.NjMax * a2
            .lineAB_MOMadm = (.PLA_fy * .PLA_e ^ 2 / 6 * 2 * (bp / Math.Sqrt(2) - pied.POT.sec.pro.h / 2))
            .lineAB_tx = .lineAB_MOMmax / .lineAB_MOMadm
            .PLA_tx = Maxi(.PLA_tx, .lineAB_tx)
            .lineAB_tpmin = Math.Sqrt(3 * pied.NjMax * a2 / (pied.PLA_fy * (bp / Math.Sqrt(2) - pied.POT.sec.pro.h / 2)))
            ' The required plate thickness is the largest of the four minima, and a thinner plate
            ' adds an error message in addition to the rates.
            .PLA_tpmin = Maxis(.lineCD_tpmin, .lineFG_tpmin, .lineAB_tpmin, .PLA_Nj_tpmin)
            'verif epaisseur plaque
            If .PLA_e < .PLA_tpmin Then
                BL13_AjErr("Platine", "épaisseur insuffisante=" & RTF_module.valDIM(.PLA_e) & "<" & Format_DIM(.PLA_tpmin))
            End If
            '
            .txtrv = Maxi(.txtrv, .PLA_tx)
            '
            'effort admissible sur le poteau
            .POT_NjAdm = .PLA_s * .POT.sec.pro.tw * .POT.fy
            .POT_NjAdm_w1 = "=s*tc*fyc"
            .POT_NjAdm_w2 = "=" & RTF_module.valDIM(.PLA_s) & "*" & RTF_module.valDIM(.POT.sec.pro.tw) & "*" & RTF_module.valPRS(.POT.fy)
            .POT_NjTX = .NjMax / .POT_NjAdm
            .POT.tx = Maxi(.POT.tx, .POT_NjTX)
            .txtrv = Maxi(.txtrv, .POT_NjTX)
            '
            'verif des soudures
            .WLD_coef_k = BL_Soudures.WLD_coef_k(.WLD_numat)
            .WLD_a_min = .WLD_coef_k * Math.Sqrt(2) * .NjMax / .PLA_s / .WLD_fy
            .WLD_tx = .WLD_a_min / .WLD_a
            .WLD_a_min = Maxi(.WLD_a_min, 4 / 1000)
            .txtrv = Maxi(.txtrv, .WLD_tx)


        End With
        '

    End Sub
    '

    Sub BL13_Load(ByRef f As String, Optional ByRef SaveName_LastNames As Boolean = True, Optional ByRef NoLoad_All As Boolean = False, Optional ByRef Merge As Boolean = False)
        ' Reads an attachment file made of keyed blocks (GEN, PLA, TIG, POT, BCH, SML, each ended
        ' by FIN), per-attachment forces introduced by ATT.NUM, and optional combination blocks.
        ' Unless Merge is set, program data and defaults are reset first. NoLoad_All skips the
        ' combination blocks. A file name ending in .BLF13 also becomes the current file and may
        ' pull in its BLG13 display options.
        Dim xc, xcFR As String
        Dim nufichi, dcp, nbl, nu As Short
        Dim a, ficdon As String
        Dim DemAuCalcul As Single
        ' description
        ' ouverture fichier .blf en lecture
        ' decodage des lignes d'entrees
        ' remise en place des memoire de travail
        '****************************************************************************************
        '
        If Not FichierExiste(f, True) Then Exit Sub
        a = ""
        xc = ""
        ficdon = ""
        xcFR = ""
        Dim nul, ndic As String
        nul = ""
        ndic = ""
        'init avant lecture du fichier dans le cas ou il ne faut pas le merger
        If Not Merge Then
            ' The reset and BL13_Data_Def run only for a full load, so a merge overlays the file's
            ' values on the current data.
            init_données_prog(True)
            If StrRight(f, ".BLF13") Then fic = f
            BL13_Data_Def()
        End If
        '
        '
        ATT_typ = e_JType.Pied_TubeCirc_PLA
        ATT_nbbar = 1
        If nbAtt = 0 Then nbAtt = 1 'tjs 1 attache minimum pour une structure inconnue
        '
        SetCurrentCursor(Windows.Forms.Cursors.WaitCursor)
        nu = 1
        nufichi = FreeFile()
        ' Record length -1 is passed to FileOpen.
        FileOpen(nufichi, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        Try
        ' The first line is parsed by InputLine1 and the second line is the attachment title; nbl
        ' starts at 2 to count those two lines.
        InputLine1(nufichi, xc, ficdon, DemAuCalcul)
        Input(nufichi, TitreAttache)
        nbl = 2
        'lecture données
        Do While Not EOF(nufichi)
            ' LectDecode splits the line into the shared xac/xai/xas/xad arrays that every block
            ' reader inspects; lines whose first word starts with a quote are comments.
            LectDecode(nufichi, True, False)
            nbl = nbl + 1
            If Not StrLeft(xac(1), "'") Then
                Select Case xac(1)
                    Case "ATT.NUM"
                        ' ATT.NUM sets the attachment number that the next force block and ATT.*
                        ' keys apply to.
                        nu = xai(2)
                        '
                    Case ""
                    Case "FIN"
                    Case "GEN" : LectGEN_gosub(nufichi, nbl, a, nu, NoLoad_All)
                    Case "PLA" : LectPLA_gosub(nufichi, nbl)
                    Case "TIG" : LectTIG_gosub(nufichi, nbl)
                    Case "POT" : LectPot_gosub(nufichi, nbl)
                    Case "BCH" : LectBCH_gosub(nufichi, nbl)
                    Case "SML" : LectSML_gosub(nufichi, nbl)
                    Case "REA", "EFF1" 'lecture des efforts
                        ' The attachment count grows to cover nu but never exceeds 40, and forces
                        ' are stored only for numbers 1 to 40.
                        nbAtt = Mini(Maxi(nu, nbAtt), 40)
                        'enregistrement des efforts
                        If 0 < nu And nu <= 40 Then ATT_Load_eff(nu, 1)
                    Case "CMB"
                        ' With NoLoad_All, combination blocks are skipped up to their FIN line so
                        ' the reader stays in step.
                        If Not NoLoad_All Then
                            CBU_Module.CBU_InputFile(nufichi, dcp)
                        Else
                            PasserLignes_JusquA(nufichi, "FIN")
                        End If
                    Case "CBA"
                        If Not NoLoad_All Then
                            CmbAuto_Module.CmbAuto_InputFile(nufichi)
                        Else
                            PasserLignes_JusquA(nufichi, "FIN")
                        End If
                    Case Else 'PROBLEME DE PARAMETRES NON ENREGISTRES
                        ' Unknown top-level keys are ignored unless they start with ATT., which go
                        ' to ATT_Load_INFO for the current attachment.
                        a = xac(1)   'nom commande sur xac(1)
                        If wStrLeft(a, "ATT.") Then
                            ATT_Load_INFO(a, nu)
                        End If
                End Select ' erreur sur xac(1)
            End If ' fin <> '
        Loop
        '
        If Not Merge Then
            ' dcp is set only by CBU_InputFile; a positive value is shown as a message after a
            ' full load.
            If nbAtt = 0 Then nbAtt = 1
            '
            If dcp > 0 Then affmsg(-300, CStr(dcp))
        End If
        '
        Catch
            ' On failure the wait cursor is restored before the exception is rethrown; the Finally
            ' block closes the file either way.
            SetCurrentCursor(Windows.Forms.Cursors.Default)
            Throw
        Finally
        ' fermeture fichier
        FileClose(nufichi)
        End Try
        '
        ' affectation titre projet et pages graphiques à partir du fichier .blf
        If StrRight(f, ".BLF13") And Not Merge Then
            ' Only a full load of a .BLF13 file becomes the current project: recent-file entry,
            ' window caption and, outside A:, B: and the dSTANDARD folder, a savDisc call.
            fic = f
            DecompNomFic(f, nul, a, ficref, ndic)
            If MnuDer_FicBLF Then 'pas de sauvegarde dans le cas d'une ouverture generale
                saveder(f)
                maincaption(f)
                ' sauvegarde disquette standard
                If nul <> "A:" And nul <> "B:" And Not StrLeft(UCase(f), UCase(dSTANDARD)) Then
                    ' c'est un fichier pas encore standard
                    disc = nul & a 'on va sauvegarder la disquette
                    savDisc("")
                End If
            End If
            'test le fichier OPTGRA
            If CMN_PTQ_ATT.OptAffAtt(13).AutoLoad Then
                ' StrDelRight drops the last five characters (the BLF13 extension), so PIED.BLF13
                ' looks for PIED.BLG13 beside it.
                xc = StrDelRight(f, 5) & "BLG13"
                If FichierExiste(xc) Then BL13_OPTGRA_Load(xc)
            End If
        End If
        SetCurrentCursor(Windows.Forms.Cursors.Default)
    End Sub

    ''' <summary>
    ''' Reads the GEN block until FIN or end of file. VERIF.PLA_SOUDABLE is handled here, ATT.* keys
    ''' go to the current attachment, and every other key is passed to BL_LoadGen_Cmn.
    ''' </summary>
    Private Sub LectGEN_gosub(ByRef nufic As Short, ByRef nlf As Short, ByRef w As String, ByRef nuatt As Short, ByRef NoLoad_All As Boolean)
        ' lecture commandes "GEN" jusqu'à rencontre commande "FIN"
        Do While Not EOF(nufic) ' tant que pas de commande "FIN" rencontree..
            LectDecode(nufic, True) ' lecture et decodage nouvelle ligne
            nlf = nlf + 1
            If StrLeft(xac(1), "'") Then Continue Do ' commentaire: on passe a la ligne suivante
            Select Case xac(1)
                Case ""
                    Continue Do ' pas d'instruction: on passe a la ligne suivante
                Case "VERIF.PLA_SOUDABLE"
                    PiedCirc_PLA.Verif_PLA_soudable = (xai(2) <> 0)
                    Continue Do
                Case "FIN"
                    Exit Sub ' fin du chargement
            End Select
            '
            w = xac(1)
            If wStrLeft(w, "ATT.") Then
                ATT_Load_INFO(w, nuatt)
            Else
                BL_LoadGen_Cmn(NoLoad_All, e_JType.Pied_TubeCirc_PLA)
            End If
        Loop
    End Sub
    '
    Private Sub LectSML_gosub(ByRef nufic As Short, ByRef nlf As Short)
        ' lecture commandes "SML" jusqu'à rencontre commande "FIN"
        Do While Not EOF(nufic) ' tant que pas de commande "FIN" rencontree..
            ' Reads the SML block: BET.* keys go to BET_Load and B sets the grout width SML_b;
            ' other keys are ignored.
            LectDecode(nufic, True) ' lecture et decodage nouvelle ligne
            nlf = nlf + 1
            If Not StrLeft(xac(1), "'") Then ' commentaire: on passe a la ligne suivante
                If wStrLeft(xac(1), "BET.") Then
                    BET_Load(PiedCirc_PLA.BET)
                Else
                    Select Case xac(1)
                        Case "" ' pas d'instruction: on passe a la ligne suivante
                        Case "B"
                            PiedCirc_PLA.SML_b = xas(2)
                        Case "FIN"
                            Exit Sub ' fin du chargement
                    End Select
                End If
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Reads the TIG block: TIG.* keys go to TIG_Load and POS sets Tig_Pos, which BL13_calcul reads
    ''' as cases 0 to 3.
    ''' </summary>
    Private Sub LectTIG_gosub(ByRef nufic As Short, ByRef nlf As Short)
        ' lecture commandes "TIG" jusqu'à rencontre commande "FIN"
        Do While Not EOF(nufic) ' tant que pas de commande "FIN" rencontree..
            LectDecode(nufic, True) ' lecture et decodage nouvelle ligne
            nlf = nlf + 1
            If Not StrLeft(xac(1), "'") Then ' commentaire: on passe a la ligne suivante
                If wStrLeft(xac(1), "TIG.") Then
                    TIG_Load(PiedCirc_PLA.TIG)
                Else
                    Select Case xac(1)
                        Case "" ' pas d'instruction: on passe a la ligne suivante
                        Case "POS"
                            PiedCirc_PLA.Tig_Pos = xai(2)
                        Case "FIN"
                            Exit Sub ' fin du chargement
                    End Select
                End If
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Reads the BCH block; every non-empty key except FIN, prefixed or not, is passed to BCH_Load.
    ''' </summary>
    Private Sub LectBCH_gosub(ByRef nufic As Short, ByRef nlf As Short)
        ' lecture commandes "BCH" jusqu'à rencontre commande "FIN"
        Do While Not EOF(nufic) ' tant que pas de commande "FIN" rencontree..
            LectDecode(nufic, True) ' lecture et decodage nouvelle ligne
            nlf = nlf + 1
            If Not StrLeft(xac(1), "'") Then ' commentaire: on passe a la ligne suivante
                If wStrLeft(xac(1), "BCH.") Then
                    BCH_Load(PiedCirc_PLA.BCH)
                Else
                    Select Case xac(1)
                        Case "" ' pas d'instruction: on passe a la ligne suivante
                        Case "FIN"
                            Exit Sub ' fin du chargement
                        Case Else
                            ' BCH_save writes TOURN without the BCH. prefix.
                            BCH_Load(PiedCirc_PLA.BCH)
                    End Select
                End If
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Reads the PLA block into the *_ini fields (and PRE_e, CAL_e, PLA_ksi directly). Keys that
    ''' BL13_Save writes as comments, such as 'TX, are skipped, so saved results never come back as
    ''' inputs.
    ''' </summary>
    Private Sub LectPLA_gosub(ByRef nufic As Short, ByRef nlf As Short)
        ' lecture commandes "PLA" jusqu'à rencontre commande "FIN"
        Do While Not EOF(nufic) ' tant que pas de commande "FIN" rencontree..
            LectDecode(nufic, True) ' lecture et decodage nouvelle ligne
            nlf = nlf + 1
            If Not StrLeft(xac(1), "'") Then ' commentaire: on passe a la ligne suivante
                Select Case xac(1)
                    Case "" ' pas d'instruction: on passe a la ligne suivante
                    Case "MAT"
                        PiedCirc_PLA.PLA_numat_ini = NuMaterio(xac(2), True, -2147484)
                    Case "REV"
                        PiedCirc_PLA.PLA_nurev_ini = METAL.REV_Name2nu(xac(2), True)
                    Case "B"
                        PiedCirc_PLA.PLA_b_ini = xad(2)
                    Case "E"
                        PiedCirc_PLA.PLA_e_ini = xad(2)
                    Case "PRE.E"
                        PiedCirc_PLA.PRE_e = xad(2)
                    Case "CAL.E"
                        PiedCirc_PLA.CAL_e = xad(2)
                    Case "KSI"
                        PiedCirc_PLA.PLA_ksi = xad(2)
                    Case "FIN"
                        Exit Sub ' fin du chargement
                End Select
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Reads the POT block: POT.* and unprefixed keys other than WLD.A and WLD.MAT go to POT_Load.
    ''' A weld material that does not resolve falls back to S235.
    ''' </summary>
    Private Sub LectPot_gosub(ByRef nufic As Short, ByRef nlf As Short) 'POT
        ' lecture commandes "POT" jusqu'à rencontre commande "FIN"
        Do While Not EOF(nufic) ' tant que pas de commande "FIN" rencontree..
            LectDecode(nufic, True) ' lecture et decodage nouvelle ligne
            nlf = nlf + 1
            If Not StrLeft(xac(1), "'") Then ' commentaire: on passe a la ligne suivante
                If wStrLeft(xac(1), "POT.") Then
                    POT_Load(PiedCirc_PLA.POT)
                Else
                    Select Case xac(1)
                        Case "WLD.A"
                            PiedCirc_PLA.WLD_a_ini = xas(2)
                        Case "WLD.MAT"
                            PiedCirc_PLA.WLD_numat = NuMaterio(xac(2), False, -2147484)
                            If PiedCirc_PLA.WLD_numat = 0 Then PiedCirc_PLA.WLD_numat = S235.nu
                        Case "" ' pas d'instruction: on passe a la ligne suivante
                        Case "FIN"
                            Exit Sub ' fin du chargement
                        Case Else
                            ' POT_Save writes MAT, SEC, REV and TOURN without the POT. prefix.
                            POT_Load(PiedCirc_PLA.POT)
                    End Select
                End If
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Writes the attachment file in the order BL13_Load expects: GEN keys, then (for a full file)
    ''' the POT block and each attachment's forces, then the PLA, TIG, BCH and SML blocks,
    ''' combinations, and bill-of-material items. ATT_Save_Deb opens the file on nusav and sets
    ''' OnSavFicBLF and Dsav, which decide which optional parts are written.
    ''' </summary>
    Sub BL13_Save(ByRef fx As String)
        Dim I As Short
        Dim OnSavFicBLF As Boolean
        Dim Dsav As Boolean
        '
        ATT_Save_Deb(fx, e_JType.Pied_TubeCirc_PLA, OnSavFicBLF, nusav, Dsav, False)
        '
        If sys(20) = 1 And Not Dsav Then
            'sauvegarde du message d'erreur
            BL_Save_taux(nusav, PiedCirc_PLA.txtrv, "")
            ' Results are written as lines starting with a quote, which the loader treats as
            ' comments.
            PrintLine(nusav, "   'NBERR " & CStr(PiedCirc_PLA.nberr))
            PrintLine(nusav, "   'REGLE CM66")
            If PiedCirc_PLA.nberr > 0 Then
                BL_SavBlkERR(nusav, PiedCirc_PLA.nberr, PiedCirc_PLA.lsterr)
            End If
        End If
        'Sauvegarde des caractéristiques générales
        PrintLine(nusav, "  VERIF.PLA_SOUDABLE " & CStr(CShort(PiedCirc_PLA.Verif_PLA_soudable)))
        ' This FIN closes the GEN block read by LectGEN_gosub.
        PrintLine(nusav, "FIN")
        '
        'Sauvegarde du poteau et attaches
        '
        If OnSavFicBLF Then
            ' The column, weld and force data go only into a full attachment file.
            PrintLine(nusav, "")
            PrintLine(nusav, "POT")
            'sauvegarde des données poteau
            mdl_pieds.POT_Save(BOLERO1.nusav, PiedCirc_PLA.POT)
            'sauvegarde des données attaches
            PrintLine(nusav, "  WLD.A   " + ChgComma(PiedCirc_PLA.WLD_a_ini))
            If PiedCirc_PLA.WLD_numat = 0 Then PiedCirc_PLA.WLD_numat = S235.nu
            PrintLine(nusav, "  WLD.MAT " + NomMateriau(PiedCirc_PLA.WLD_numat))
            PrintLine(nusav, "FIN")
            '
            For I = 1 To nbAtt
                ' Each attachment's forces are introduced by ATT.NUM so the loader routes them to
                ' the right number.
                PrintLine(nusav, "")
                PrintLine(nusav, "  ATT.NUM " & CStr(I))
                ATT_Save_Rea3D(nusav, I)
                PrintLine(nusav, "")
            Next
        End If
        '
        'Sauvegarde des paramètres d'assemblage
        PrintLine(nusav, "")
        PrintLine(nusav, "PLA")
        ' MAT and REV are written only when set, so a reload keeps them at 0 and the plate again
        ' inherits the tube's material and coating.
        If PiedCirc_PLA.PLA_numat_ini > 0 Then PrintLine(nusav, "  MAT   " + NomMateriau(PiedCirc_PLA.PLA_numat_ini))
        If PiedCirc_PLA.PLA_nurev_ini > 0 Then PrintLine(nusav, "  REV   " & rev(PiedCirc_PLA.PLA_nurev_ini).nom)
        PrintLine(nusav, "  B     " + ChgComma(PiedCirc_PLA.PLA_b_ini, PiedCirc_PLA.PLA_b))
        PrintLine(nusav, "  E     " + ChgComma(PiedCirc_PLA.PLA_e_ini, PiedCirc_PLA.PLA_e))
        PrintLine(nusav, "  KSI   " + ChgComma(PiedCirc_PLA.PLA_ksi))
        ' The rate is written as a comment line, so it is for reading only and is ignored on
        ' reload.
        PrintLine(nusav, "  'TX   " + ChgComma(PiedCirc_PLA.PLA_tx))
        PrintLine(nusav, "  PRE.E " + ChgComma(PiedCirc_PLA.PRE_e))
        PrintLine(nusav, "  CAL.E " + ChgComma(PiedCirc_PLA.CAL_e))
        PrintLine(nusav, "FIN")
        '
        'Sauvegarde des tiges
        '
        PrintLine(nusav, "")
        PrintLine(nusav, "TIG")
        ' POS is written after the TIG.* lines, inside the same block, where LectTIG_gosub expects
        ' it.
        mdl_pieds.TIG_save(BOLERO1.nusav, PiedCirc_PLA.TIG)
        PrintLine(nusav, "  POS   " + CStr(PiedCirc_PLA.Tig_Pos))
        PrintLine(nusav, "FIN")
        'sauvegarde des béches
        PrintLine(nusav, "")
        PrintLine(nusav, "BCH")
        mdl_pieds.BCH_save(BOLERO1.nusav, PiedCirc_PLA.BCH)
        PrintLine(nusav, "FIN")
        '
        'Sauvegarde du massif
        PrintLine(nusav, "")
        PrintLine(nusav, "SML")
        mdl_pieds.BET_save(BOLERO1.nusav, PiedCirc_PLA.BET)
        PrintLine(nusav, "  B   " + CStr(PiedCirc_PLA.SML_b))
        PrintLine(nusav, "FIN")

        'sauvegarde chargement général
        If OnSavFicBLF Then
            ' Combination blocks follow the SML block only in a full file, matching the CMB and
            ' CBA cases of the loader.
            CBU_Module.CBU_PrintFile(nusav, True)
            CmbAuto_Module.CmbAuto_PrintFile(nusav)
        End If

        'sauvegarde items du métré
        If Not Dsav Then
            ' Bill-of-material items are rebuilt from the current plate before being written, and
            ' are skipped when Dsav is set.
            A13_Métré_LstBou()
            ATT_Métré_LstBou_SaveBLF(nusav)
            A13_Métré_LstSec()
            ATT_Métré_LstSec_SaveBLF(nusav)
        End If
        '
        FileClose(nusav)
        ' The file is closed before the confirmation message and before OnSaveBLF.
        affmsg(-17, fx)
        'sauvegarde fichier de fonctions du logiciel
        If OnSavFicBLF Then OnSaveBLF(fx)
    End Sub

    Sub A13_Métré_LstBou()
    End Sub

    ''' <summary>
    ''' Lists one plate section of thickness PLA_e and width PLA_b, in the resolved plate material
    ''' and coating, with length PLA_b.
    ''' </summary>
    Sub A13_Métré_LstSec()
        ATT_Métré_LstSec_ini()
        Dim s As METAL.t_section = BL_Liaison_UTI.UTI_pl2sec(PiedCirc_PLA.PLA_e, PiedCirc_PLA.PLA_b)
        ATT_Métré_LstSec_add(s, PiedCirc_PLA.PLA_numat, PiedCirc_PLA.PLA_nurev, PiedCirc_PLA.PLA_b, 1, 0.001)
    End Sub
    ''' <summary>
    ''' Loads display options from a BLG13 file. A bare file name is looked up in dSTANDARD first,
    ''' then in dprg, and a missing file only shows a message. Common keys go to BL_GRAPH; the GEN,
    ''' PLAT and ELEV keys set the OA13_ flags. A DIV line that sets dcp triggers a redraw and zoom
    ''' reset.
    ''' </summary>
    Sub BL13_OPTGRA_Load(ByVal f As String)
        Dim dcp As Boolean
        '
        If Not FichierExiste(f) And InStr(f, ":") = 0 And InStr(f, "\") = 0 Then
            ' The folder search applies only when the name has no drive or backslash and is not
            ' found as given.
            If FichierExiste(dSTANDARD & f) Then
                f = dSTANDARD & f
            Else
                f = dprg & f
            End If
        End If
        '
        If Not FichierExiste(f) Then
            affmsg(-19, f)
            Exit Sub
        End If
        Dim nufic As Short = FreeFile()
        FileOpen(nufic, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        Dim a, SKey As String
        Do While Not EOF(nufic)
            a = LineInput(nufic)
            ' Commas become dots before parsing, so decimal values written with either separator
            ' read the same.
            remplace(a, ",", ".")
            a = Trim(a)
            If Not (StrLeft(a, "'") Or a = "") Then
                'extraction valeurs
                DecompLineInput(a)
                ' A key ending in * has the stars in its value turned into spaces and its own
                ' trailing star dropped, for example LABEL* A*B giving key LABEL and value A B.
                If StrRight(xac(1), "*") Then
                    remplace(xac(2), "*", " ")
                    xac(1) = Left(xac(1), Len(xac(1)) - 1)
                End If
                xac(1) = UCase(xac(1))
                SKey = xac(1)
                Select Case SKey
                    ' Option values read as true when nonzero, which matches the -1 that
                    ' BL13_OPTGRA_save writes for True.
                    Case "DIV"
                        BL_GRAPH.OPTGRA_Load_LineDiv(dcp)
                    Case "PEN"
                        BL_GRAPH.OPTGRA_Load_LinePen()
                    Case "GEN"
                        Select Case xac(2)
                            Case "PLASER" : OA13_AffPlaquettes = (xai(3) <> 0)
                        End Select
                    Case "PLAT"
                        Select Case xac(2)
                            Case "SEC.POT" : OA13_Dessus_secPOT = (xai(3) <> 0)
                            Case "SEC.BCH" : OA13_Dessus_secBCH = (xai(3) <> 0)
                        End Select
                    Case "ELEV"
                        Select Case xac(2)
                            Case "COTV.BCH" : OA13_Elev_Cot_BCH = (xai(3) <> 0)
                            Case "COTV.BAR" : OA13_Elev_AffCot_BarAncr = (xai(3) <> 0)
                        End Select
                    Case "PERS"
                        Select Case xac(2)
                            Case Else
                        End Select
                    Case Else
                        BL_GRAPH.OPTGRA_Load_Cmn(e_JType.Pied_TubeCirc_PLA)
                End Select
            End If
        Loop
        ' The options file name is remembered and, when MnuDer_FicAFF is set, added to the recent
        ' list.
        OptAff_FileName = f
        If MnuDer_FicAFF Then
            saveder(f)
        End If
        '
        If dcp Then
            ' The redraw and zoom reset happen only when a division line asked for it through dcp.
            redess()
            GRAPH.ZoomInit(False)
        End If
        '
        FileClose(nufic)
        '
    End Sub

    ''' <summary>
    ''' Tries every plate thickness in the EPLAQ table (values divided by 1000) through a full
    ''' BL13_calcul. It keeps the one with no errors and the highest overall rate still below 1,
    ''' taking the thinner one on equal rates. For example, rates 1.2, 0.85 and 0.6 for 10, 12 and
    ''' 15 pick 12. If none qualifies, the initial thickness is kept.
    ''' </summary>
    Sub BL13_Predim_Epla()
        Dim I As Short
        Dim ep, Mtx, Metx As Single
        Mtx = 0 ' sauvegarde tx maxi
        ep = PiedCirc_PLA.PLA_e_ini ' ep := epaisseur initiale
        For I = 1 To nepl
            Metx = EPLAQ(I) / 1000.0
            PiedCirc_PLA.PLA_e_ini = Metx
            BL13_calcul()
            If PiedCirc_PLA.nberr = 0 And PiedCirc_PLA.txtrv < 1 Then
                If PiedCirc_PLA.txtrv > Mtx Then
                    Mtx = PiedCirc_PLA.txtrv
                    ep = Metx
                ElseIf PiedCirc_PLA.txtrv = Mtx Then
                    ep = Mini(ep, Metx)
                End If
            End If
        Next
        ' A last calculation with the chosen thickness leaves PiedCirc_PLA consistent with it
        ' before the redraw.
        PiedCirc_PLA.PLA_e_ini = ep ' use la valeur mini
        BL13_calcul()
        '
        'affichage optimisation
        redess()
    End Sub
    ''' <summary>
    ''' Refreshes the common options, copies OptAffAtt(13) into OA and resolves the visible column
    ''' length BarP_amorce from its initial value.
    ''' </summary>
    Private Sub ini_OA()
        '
        BL_ini_OA(e_JType.Pied_TubeCirc_PLA)
        OA = OptAffAtt(13)
        '
        With PiedCirc_PLA.POT.sec.pro
            Dim Hpot As Single = .h
            '
            OA.BarP_amorce = OA.BarP_amorceINI
            Select Case OA.BarP_amorce
                ' 0 gives 0.5; a negative value is a multiple of the tube height, for example -2
                ' with height 0.2 giving 0.4.
                Case 0 : OA.BarP_amorce = 1 / 2
                Case Is < 0 : OA.BarP_amorce = -OA.BarP_amorce * Hpot
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Draws the attachment on screen, to a file or to a printer. It recalculates first, picks 2D
    ''' views (elevation plus plan) or a perspective from OA.ModeDessin, draws the title block and
    ''' either the error list or the notes, sets the zoom window, and then draws the views.
    ''' </summary>
    Sub BL13_graph(ByRef qtyp As GRAPH.e_Periph_graph, Optional ByRef qfic As String = "")
        '
        Dim I As Short
        Dim contPOT, contBCH As GRAPH.t_contour
        Dim xcot, ycot, decalage, xtig, ytig, H2, X, xv, yv, B2, ep, bp, rtr, dtr, Rbou, d2 As Single
        Dim y0 As Single
        Dim yBCHsup, yBCHinf As Single
        Dim ix, Iz, nutig As Short
        Dim yPOTsup, yPOTinf, yPLAsup, yPLAinf As Single
        Dim PlaSer2 As Single 'demi-longueur de la plaquette de scellement
        Dim Cota As GRAPH.t_NewCotation
        Dim L_cota As Math2d.t_line2d
        Dim Pcota() As Math2d.point2D
        Dim nbPcota As Short
        Dim zv As String = ""
        contBCH = New GRAPH.t_contour(0)
        contPOT = New GRAPH.t_contour(0)
        ReDim Pcota(100)
        Cota = New GRAPH.t_NewCotation(0)
        decalage = 1 / 20
        '
        BL13_calcul()
        ' ini_OA runs after BL13_calcul so BarP_amorce is based on the section just used in the
        ' calculation.
        ini_OA()
        '
        Select Case OA.ModeDessin
            ' Mode 0 draws the elevation and the plan with page margins; mode 1 draws a
            ' perspective after G3D_InitCoefView.
            Case 0
                VuePers = False
                MiseEnPage_MargeDEF(e_JType.Pied_TubeCirc_PLA)
            Case 1
                VuePers = True
                G3D_InitCoefView()
        End Select
        '
        G_Gzon = False
        GRAPH.Ginit(qtyp, qfic)
        If qtyp = GRAPH.e_Periph_graph.ecran Then GRAPH.Gclear()
        LicenseEDU_GraphicMSG()
        GRAPH.Gdegre()
        ' message si l'assemblage passe pas
        MsgAssOK(Math.Round(PiedCirc_PLA.txtrv * 100), (PiedCirc_PLA.nberr = 0))
        'calcul maxi/mini du graph
        G_Gzon = False
        ep = PiedCirc_PLA.PLA_e
        bp = PiedCirc_PLA.PLA_b
        B2 = bp / 2
        d2 = PiedCirc_PLA.Tig_Dis / 2
        '
        yPOTinf = PiedCirc_PLA.CAL_e + ep
        ' Heights above the origin: the plate runs from CAL_e to CAL_e + e, and the tube starts on
        ' the plate and extends by BarP_amorce.
        yPOTsup = yPOTinf + OA.BarP_amorce
        yPLAinf = PiedCirc_PLA.CAL_e
        yPLAsup = yPOTinf
        '
        rtr = PiedCirc_PLA.TIG.dia_nfo.diabou / 2 / 1000
        ' rtr is the rod radius (diabou scaled by 1/1000), while Rbou, set just below, is half the
        ' hole diameter.
        dtr = PiedCirc_PLA.TIG.dia_nfo.DiaTrou

        PlaSer2 = PiedCirc_PLA.TIG.Plaquette_b / 2
        If PiedCirc_PLA.TIG.Plaquette_e = 0 Then PlaSer2 = 0
        Rbou = dtr / 2
        '
        yBCHsup = -PiedCirc_PLA.PRE_e
        ' The bêche hangs below the pre-sealing layer: from -PRE_e down by its length.
        yBCHinf = yBCHsup - PiedCirc_PLA.BCH.lng
        If PiedCirc_PLA.BCH.tourne Then
            y0 = -PiedCirc_PLA.BCH.sec.pro.b / 2
        Else
            y0 = -PiedCirc_PLA.BCH.sec.pro.h / 2
        End If
        '
        'contour de la bêche
        Dim Rx As Single
        '
        If PiedCirc_PLA.BCH.lng > 0 Then
            ' The bêche contour is turned the same way as in the clash test of BL13_calcul, so the
            ' plan shows the geometry that was checked.
            Rx = IIf(PiedCirc_PLA.BCH.tourne, 0, PI / 2)
            contBCH = GRAPH.contour(PiedCirc_PLA.BCH.sec.pro, False)
            '
            'positionne le contour de la bêche
            GRAPH.Contour_ChangeRepere(contBCH, 0!, 0!, Rx)
            '
        End If
        '
        ' template
        Select Case Math.Abs(qtyp)
            ' DXF output gets neither the title block nor the notes.
            Case GRAPH.e_Periph_graph.fic_dxf
            Case Else
                Select Case template.Aff_Tpl(template.nutpl)
                    Case 2
                        template.TPL_draw(qtyp)
                    Case 1 'on affiche le cartouche en plus simple et sans possibilités d'editions de débit
                        BL_GRAPH.MLcartouche(qtyp)
                    Case 0
                        Aff_Titre_Graphique(qtyp)
                End Select
                '
                If template.Aff_Tpl(template.nutpl) <> 2 Then
                    ' Unless the full template is drawn, the error list (when errors exist and
                    ' Aff_NbErr > 0) or else the notes are written from the top left.
                    GRAPH.Gpoint(0, 99)
                    GRAPH.glorg(e_lorg.sup_gauche)
                    GRAPH.FNT_set(fntNOTA)
                    If (OA.Aff_NbErr > 0) And (PiedCirc_PLA.nberr > 0) Then
                        ' trace du message d'erreur
                        BL13_Graph_LstErr()

                    Else 'pas d'erreur

                        If OA.notas Then
                            ' trace des notas
                            BL13_Graph_Notas()
                            '
                        End If
                    End If
                End If
        End Select
        '
        If Not NoZoomAuto Then
            BL_GRAPH.LimStr(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        End If
        '
        GRAPH.Gshow(xminZoom, xmaxZoom, yminZoom, ymaxZoom)
        '
        'affiche le taux de travail des boulons
        GRAPH.Gcsize(8 * taille, 0.6)
        ' VueElev_gosub receives Rbou (half the hole diameter) in its rtr parameter. VuePlat
        ' receives Rbou in rtr and the rod radius in Rbou, so the names swap inside the callee.
        Select Case OA.ModeDessin
            Case 0
                VueElev_gosub(Cota, xcot, L_cota, Pcota, nbPcota, decalage, xv, yv, B2, yPLAinf, yPLAsup, yPOTsup, zv, H2, I, yPOTinf, X, ix, Rbou, yBCHinf, yBCHsup, nutig, PlaSer2, xtig, ytig) 'optionnelle
                VuePlat(xcot, L_cota, Cota, decalage, nbPcota, Pcota, ycot, contBCH, xv, yv, B2, ix, xtig, Iz, PlaSer2, ytig, Rbou, nutig, rtr, d2)

            Case 1
                Persp(contBCH, yBCHsup, yBCHinf, B2, dtr, ix, Iz, contPOT, yPOTinf, yPOTsup, bp, yPLAinf, yPLAsup)
        End Select
        'affichage cache taille du graphisme
        If qtyp <> GRAPH.e_Periph_graph.ecran Then
            ' galpha runs only for output other than the screen.
            GRAPH.galpha()
        End If
    End Sub
    ''' <summary>
    ''' Draws the elevation at Vue(1). In order it draws the pre-sealing layer, the plate, the tube
    ''' walls and axis, dashed hole lines through the plate, the bêche, then each side's rods
    ''' coloured by their worst rate, and finally the dimension lines. Elements with a rate above 1
    ''' are drawn with TraitRuin.
    ''' </summary>
    Private Sub VueElev_gosub(ByRef Cota As GRAPH.t_NewCotation, ByRef xcot As Single, ByRef L_cota As Math2d.t_line2d, ByRef Pcota() As Math2d.point2D, ByRef nbPcota As Short, _
                              ByRef decalageCota As Single, ByRef xv As Single, ByRef yv As Single, ByRef b2 As Single, ByRef yPLAinf As Single, ByRef yPLAsup As Single, ByRef Ypotsup As Single, ByRef w As String, _
                              ByRef H2 As Single, ByRef i As Short, ByRef yPOTinf As Single, ByRef X As Single, ByRef ix As Short, ByRef rtr As Single, ByRef yBCHinf As Single, ByRef yBCHsup As Single, ByRef nutig As Short, _
                              ByRef PlaSer2 As Single, ByRef xtig As Single, ByRef ytig As Single)

        Dim Angle As Single
        Dim tig As t_PiedTige
        Dim nuvue As Short = 1
        '
        xv = Vue(nuvue).X
        yv = Vue(nuvue).Y
        GRAPH.Gtrait(PlaTrait)
        ' The pre-sealing layer is drawn under the plate, from the origin down by PRE_e, across
        ' the plate width.
        If PiedCirc_PLA.PRE_e > 0 Then
            GRAPH.Grectangle(xv - b2, xv + b2, yv, yv - PiedCirc_PLA.PRE_e)
        End If
        '
        ' affichage platines
        If PiedCirc_PLA.PLA_tx > 1 Then GRAPH.Gtrait(TraitRuin)
        ' The plate sits on the grout, from CAL_e to CAL_e + e, across the full width b.
        GRAPH.Grectangle(xv - b2, xv + b2, yv + yPLAinf, yv + yPLAsup)
        '
        'affichage poteau
        GRAPH.Gtrait(PlaTrait)
        tig = New t_PiedTige(0)
        GRAPH.Gtrait(TxtTrait)
        If PiedCirc_PLA.POT.tx > 1 Then GRAPH.Gtrait(TraitRuin) 'zone critique  
        If OA.Elev_NomSec_P Then
            GRAPH.glorg(e_lorg.inf_milieu)
            GRAPH.gmove(xv, yv + Ypotsup)
            w = LibelléSection(PiedCirc_PLA.POT.sec)
            If PiedCirc_PLA.POT.numat <> nuMatAcier Then w = w & " " & NomMateriau(PiedCirc_PLA.POT.numat)
            glabel(w)
        End If
        '

        'parois du poteau
        If Not OA.Elev_mskBAR_P Then
            ' The tube's outer walls are drawn at ±h/2 unless the bars are masked.
            GRAPH.Gtrait(BarTrait)
            If PiedCirc_PLA.POT.tx > 1 Then GRAPH.Gtrait(TraitRuin) 'zone critique  
            H2 = PiedCirc_PLA.POT.sec.pro.h / 2
            For i = -1 To 1 Step 2
                X = xv + i * H2
                GRAPH.GLine(X, yv + yPOTinf, X, yv + Ypotsup)
            Next
        End If
        '
        If OA.ElevP_LigneCaché AndAlso Not OA.Elev_mskBAR_P Then
            ' Dashed lines at ±(h/2 - tw) show the tube's inner walls.
            GRAPH.Gtrait(BarTrait)
            If PiedCirc_PLA.POT.tx > 1 Then GRAPH.Gtrait(TraitRuin) 'zone critique  
            GRAPH.GDrawWidth1()
            GRAPH.GDrawStyle(e_drawstyle.Tiret)
            H2 = PiedCirc_PLA.POT.sec.pro.h / 2 - PiedCirc_PLA.POT.sec.pro.tw
            For ix = -1 To 1 Step 2
                X = xv + H2 * ix
                GRAPH.GLine(X, yv + yPOTinf, X, yv + Ypotsup)
            Next
        End If
        'axe du poteau
        If OA.Elev_Axe_P Then
            If OA.Axe Then
                GRAPH.PEN_set(penAXE, False, False)
                GRAPH.GLine(xv, yv + yPOTinf, xv, yv + Ypotsup)
                GRAPH.GDrawStyle(e_drawstyle.plein)
            End If
        End If
        ' Here rtr holds half the hole diameter, so the dashed pairs at ±Tig_Dis/2 outline the
        ' holes through the plate thickness.
        If OA.ElevS_LigneCaché Then
            GRAPH.Gtrait(PlaTrait)
            If PiedCirc_PLA.PLA_tx > 1 Then GRAPH.Gtrait(TraitRuin) 'zone critique  
            GRAPH.GDrawWidth1()
            GRAPH.GDrawStyle(e_drawstyle.Tiret)
            For ix = -1 To 1 Step 2
                For i = -1 To 1 Step 2
                    X = xv + (PiedCirc_PLA.Tig_Dis / 2) * ix + rtr * i
                    GRAPH.GLine(X, yv + yPLAinf, X, yv + yPLAsup)
                Next
            Next
            GRAPH.GDrawStyle(e_drawstyle.plein)
        End If
        'affichage bêche
        If PiedCirc_PLA.BCH.lng > 0 Then
            ' A turned bêche shows its width b, with its flange thickness as dashed lines;
            ' otherwise it shows its height h with inner lines at h/2 - tw.
            If PiedCirc_PLA.BCH.tourne Then
                GRAPH.Gtrait(PlaTrait)
                If PiedCirc_PLA.BCH.tx > 1 Then GRAPH.Gtrait(TraitRuin) 'zone critique  
                H2 = PiedCirc_PLA.BCH.sec.pro.b / 2
                For ix = -1 To 1 Step 2
                    X = xv + H2 * ix
                    GRAPH.GLine(X, yv + yBCHinf, X, yv + yBCHsup)
                Next
                GRAPH.GLine(xv - H2, yv + yBCHinf, xv + H2, yv + yBCHinf)
                If OA.ElevP_LigneCaché Then
                    GRAPH.GDrawWidth1()
                    GRAPH.GDrawStyle(e_drawstyle.Tiret)
                    H2 = PiedCirc_PLA.BCH.sec.pro.tf / 2
                    For ix = -1 To 1 Step 2
                        X = xv + H2 * ix
                        GRAPH.GLine(X, yv + yBCHinf, X, yv + yBCHsup)
                    Next
                    GRAPH.GDrawStyle(e_drawstyle.plein)
                End If
            Else
                GRAPH.Gtrait(PlaTrait)
                If PiedCirc_PLA.BCH.tx > 1 Then GRAPH.Gtrait(TraitRuin) 'zone critique  
                H2 = PiedCirc_PLA.BCH.sec.pro.h / 2
                For ix = -1 To 1 Step 2
                    X = xv + H2 * ix
                    GRAPH.GLine(X, yv + yBCHinf, X, yv + yBCHsup)
                Next
                GRAPH.GLine(xv - H2, yv + yBCHinf, xv + H2, yv + yBCHinf)
                H2 = PiedCirc_PLA.BCH.sec.pro.h / 2 - PiedCirc_PLA.BCH.sec.pro.tw
                For ix = -1 To 1 Step 2
                    X = xv + H2 * ix
                    GRAPH.GLine(X, yv + yBCHinf, X, yv + yBCHsup)
                Next
            End If        'affichage notation bêche
            ' The bêche length dimension runs on the left of the plate, from its top to its
            ' bottom.
            If OA.AffCota And OA13_Elev_Cot_BCH Then
                'cotation mesures bêche
                nbPcota = 2
                xcot = xv - b2 - decalageCota
                Pcota(1).x = xcot : Pcota(1).y = yv + yBCHsup
                Pcota(2).x = xcot : Pcota(2).y = yv + yBCHinf
                L_cota.Deb = Math2d.xy2p(xcot, 0)
                L_cota.fin = Math2d.xy2p(xcot, 1)
                Cota.setFrom(GRAPH.pt_NewCotation(L_cota.Deb, L_cota.fin, nbPcota, Pcota))
                GRAPH.Gcsize(4 * OA.Cota_Csize, 0.6)
                GRAPH.GNewCotation(Cota, decalageCota - 0.02, 0.01, -1, OA.LngCotaCourt, 8) ' AFF Elev BCH
            End If
            If OA.Elev_NomSec_S Then
                GRAPH.gmove(xv, yv + yBCHinf)
                GRAPH.glorg(e_lorg.sup_milieu)
                GRAPH.Gtrait(TxtTrait)
                GRAPH.glabel(LibelléSection(PiedCirc_PLA.BCH.sec))
            End If
        End If
        '
        ' affichage des tiges et de leurs taux de travail
        Dim TegLarg As Single
        ' Angle actually holds a work rate: the largest Btaux among the rods whose x matches this
        ' side.
        Angle = 0
        For ix = -1 To 1 Step 2
            xtig = xv + (b2 - PiedCirc_PLA.Tig_s1) * ix
            TegLarg = 0
            Angle = 0
            nutig = 1
            Do While nutig <= PiedCirc_PLA.PlatD.Nb
                ' xtig includes xv while PlatD.bX is measured from the plate centre; they match
                ' because BL13_limstr places Vue(1) at X = 0. Two rods share each side.
                If Math.Abs(xtig - PiedCirc_PLA.PlatD.bX(nutig)) < 0.0001 Then
                    TegLarg = TegLarg + 1
                    Angle = Maxi(Angle, PiedCirc_PLA.PlatD.Btaux(nutig))
                End If
                nutig = nutig + 1
            Loop
            ' When no rod matched, the side is drawn with the worst rod rate overall.
            If TegLarg = 0 Then
                Angle = PiedCirc_PLA.TIGmax.tx
            End If
            ' A copy of the rod record carries the side's rate, so TIG_DessinElev can colour it
            ' without altering PiedCirc_PLA.TIG.
            tig.setFrom(PiedCirc_PLA.TIG)
            tig.tx = Angle
            mdl_pieds.TIG_DessinElev(xtig, yv + yBCHsup, tig, CShort(PiedCirc_PLA.TIG.SensCrosses * ix), (OA.AffCota And OA13_Elev_AffCot_BarAncr))

            'dessin des plaquettes de scellement

            If OA13_AffPlaquettes Then
                ' Washer plates are drawn on top of the plate, with half-width PlaSer2 (0 when the
                ' washer thickness is 0).
                GRAPH.Gtrait(PlaTrait)
                If Angle > 1 Then GRAPH.Gtrait(TraitRuin) 'zone critique            
                GRAPH.Grectangle(xtig - PlaSer2, xtig + PlaSer2, yPLAsup, yPLAsup + PiedCirc_PLA.TIG.Plaquette_e)
            End If
        Next
        '
        If OA.AffCota And OA13_Elev_AffCot_BarAncr Then
            'cotation barre d'ancrage
            nbPcota = 2
            ' The rod length dimension runs on the right, from the bêche top level down by TIG.h.
            xcot = xv + b2 + decalageCota
            Pcota(1).x = xcot : Pcota(1).y = yv + yBCHsup
            Pcota(2).x = xcot : Pcota(2).y = CSng(yv + yBCHsup - PiedCirc_PLA.TIG.h)
            L_cota.Deb = Math2d.xy2p(xcot, 0)
            L_cota.fin = Math2d.xy2p(xcot, 1)
            Cota.setFrom(GRAPH.pt_NewCotation(L_cota.Deb, L_cota.fin, nbPcota, Pcota))
            GRAPH.Gcsize(4 * OA.Cota_Csize, 0.6)
            GRAPH.GNewCotation(Cota, decalageCota - 0.04, 0.04, -1, OA.LngCotaCourt, 2) 'aff scellements
        End If
    End Sub


    ''' <summary>
    ''' Draws the plan at Vue(2): the tube circles, the square plate, the rods, the washers, the
    ''' dashed bêche outline and up to four dimension chains. Because of the caller's argument
    ''' order, rtr here holds half the hole diameter and Rbou the rod radius.
    ''' </summary>
    Public Sub VuePlat(ByRef xcot As Single, ByRef L_cota As Math2d.t_line2d, ByRef Cota As GRAPH.t_NewCotation, ByRef decalageCota As Single, ByRef nbPcota As Short, ByRef Pcota() As Math2d.point2D, _
                       ByRef ycot As Single, ByRef BCH_con As GRAPH.t_contour, ByRef xv As Single, ByRef yv As Single, ByRef b2 As Single, ByRef ix As Short, ByRef xtig As Single, ByRef Iz As Short, _
                       ByRef PlaSer2 As Single, ByRef ytig As Single, ByRef rtr As Single, ByRef nutig As Short, ByRef Rbou As Single, ByRef d2 As Single) '
        '
        ' dessin
        ' vue du plan
        '
        ' position du point
        Dim nuvue As Short = 2
        xv = Vue(nuvue).X
        yv = Vue(nuvue).Y
        '
        'affiche la section du poteau 
        If OA13_Dessus_secPOT Then
            GRAPH.Gtrait(BarTrait)
            If PiedCirc_PLA.POT.tx > 1 Then GRAPH.Gtrait(TraitRuin) 'zone critique  
            GRAPH.Gcercle(xv, yv, PiedCirc_PLA.POT.sec.pro.h / 2)
            GRAPH.Gcercle(xv, yv, CSng(PiedCirc_PLA.POT.sec.pro.h / 2 - PiedCirc_PLA.POT.sec.pro.tw))
        End If
        'affiche le dessin de la platine
        GRAPH.Gtrait(PlaTrait)
        If PiedCirc_PLA.PLA_tx > 1 Then GRAPH.Gtrait(TraitRuin) 'zone critique  
        GRAPH.Grectangle(xv - b2, xv + b2, yv - b2, yv + b2)
        'affiche les tiges
        For ix = -1 To 1 Step 2
            ' The first pass draws a hole circle at (±(b/2 - s1), ±(b/2 - s1)), the same points as
            ' PlatD's (±t, ±t).
            xtig = xv + (b2 - PiedCirc_PLA.Tig_s1) * ix
            For Iz = -1 To 1 Step 2
                ytig = yv + (b2 - PiedCirc_PLA.Tig_s1) * Iz
                GRAPH.Gcercle(xtig, ytig, rtr)
                '
                'plaquette
                If OA13_AffPlaquettes Then
                    If PlaSer2 > 0 Then
                        GRAPH.Gtrait(PlaTrait)
                        '
                        GRAPH.Grectangle(xtig - PlaSer2, xtig + PlaSer2, ytig - PlaSer2, ytig + PlaSer2)
                    End If
                End If
            Next
        Next
        ' The second pass redraws each PlatD rod with pens chosen from its worst rate, drawing the
        ' rod circle (Rbou) and then the hole circle (rtr).
        nutig = 1
        Do While nutig <= PiedCirc_PLA.PlatD.Nb
            xtig = xv + PiedCirc_PLA.PlatD.bX(nutig)
            ytig = yv + PiedCirc_PLA.PlatD.bZ(nutig)
            ' Rods above a rate of 1 use TraitRuin; the others use the bolt pen for the rod and
            ' the plate pen for the hole.
            If PiedCirc_PLA.PlatD.Btaux(nutig) > 1 Then GRAPH.Gtrait(TraitRuin) Else GRAPH.PEN_set(penBOU, False)
            GRAPH.Gcercle(xtig, ytig, Rbou)
            '
            If PiedCirc_PLA.PlatD.Btaux(nutig) > 1 Then GRAPH.Gtrait(TraitRuin) Else GRAPH.Gtrait(PlaTrait)
            GRAPH.Gcercle(xtig, ytig, rtr)
            If OA13_AffPlaquettes Then
                If PlaSer2 > 0 Then
                    GRAPH.Gtrait(PlaTrait)
                    GRAPH.Grectangle(xtig - PlaSer2, xtig + PlaSer2, ytig - PlaSer2, ytig + PlaSer2)
                End If
            End If
            nutig = nutig + 1
        Loop
        'affichage bêche
        If PiedCirc_PLA.BCH.lng > 0 And OA13_Dessus_secBCH Then
            ' The bêche outline, prepared in BL13_graph, is moved to the plan centre and drawn
            ' dashed, only when the bêche exists and its display flag is on.
            GRAPH.Gtrait(PlaTrait)
            If PiedCirc_PLA.BCH.tx > 1 Then GRAPH.Gtrait(TraitRuin) 'zone critique  
            GRAPH.GDrawWidth1()
            GRAPH.GDrawStyle(e_drawstyle.Tiret)
            GRAPH.Contour_ChangeRepere(BCH_con, xv, yv)
            GRAPH.Gcontour(BCH_con)
            GRAPH.GDrawStyle(e_drawstyle.plein)
        End If

        ' Each chain is separate. Rod chains mark plate edge, rod, rod, plate edge at ±b/2 and
        ' ±Tig_Dis/2. Plate chains mark only the two edges.
        If OA.AffCota Then 'affichage cote platine(true defaut)
            ' The horizontal rod chain lies above the plate, offset by decalageCota.
            If OA.VPLA_bou_CotH Then 'cotation tiges horizontale
                nbPcota = 4
                ycot = yv + b2 + decalageCota
                Pcota(1).x = xv - b2 : Pcota(1).y = ycot
                Pcota(2).x = xv - d2 : Pcota(2).y = ycot
                Pcota(3).x = xv + d2 : Pcota(3).y = ycot
                Pcota(4).x = xv + b2 : Pcota(4).y = ycot
                L_cota.Deb = Math2d.xy2p(0, ycot)
                L_cota.fin = Math2d.xy2p(1, ycot)
                Cota.setFrom(GRAPH.pt_NewCotation(L_cota.Deb, L_cota.fin, nbPcota, Pcota))
                GRAPH.Gcsize(4 * OA.Cota_Csize, 0.6)
                GRAPH.GNewCotation(Cota, decalageCota - 0.04, 0.01, -1, OA.LngCotaCourt, 4)
            End If

            ' The vertical rod chain lies to the right of the plate.
            If OA.VPLA_bou_cotV Then 'cotation tiges verticale
                nbPcota = 4
                xcot = xv + b2 + decalageCota
                Pcota(1).x = xcot : Pcota(1).y = yv - b2
                Pcota(2).x = xcot : Pcota(2).y = yv - d2
                Pcota(3).x = xcot : Pcota(3).y = yv + d2
                Pcota(4).x = xcot : Pcota(4).y = yv + b2
                L_cota.Deb = Math2d.xy2p(xcot, 0)
                L_cota.fin = Math2d.xy2p(xcot, 1)
                Cota.setFrom(GRAPH.pt_NewCotation(L_cota.Deb, L_cota.fin, nbPcota, Pcota))
                GRAPH.Gcsize(4 * OA.Cota_Csize, 0.6)
                GRAPH.GNewCotation(Cota, decalageCota - 0.02, 0.01, -1, OA.LngCotaCourt, 2)
                '
            End If
            ' The vertical plate dimension line is placed to the left of the plate.
            If OA.VPLA_pla_CotV Then 'cotation platine verticale
                'cotation platine
                nbPcota = 2
                Pcota(1).x = xcot : Pcota(1).y = yv - b2
                Pcota(2).x = xcot : Pcota(2).y = yv + b2
                xcot = xv - b2 - decalageCota
                L_cota.Deb = Math2d.xy2p(xcot, 0)
                L_cota.fin = Math2d.xy2p(xcot, 1)
                Cota.setFrom(GRAPH.pt_NewCotation(L_cota.Deb, L_cota.fin, nbPcota, Pcota))
                GRAPH.Gcsize(4 * OA.Cota_Csize, 0.6)
                GRAPH.GNewCotation(Cota, decalageCota - 0.02, 0.01, -1, OA.LngCotaCourt, 8)
            End If
            ' The horizontal plate dimension line lies below the plate.
            If OA.VPLA_pla_CotH Then 'cotation platine horizontale
                'cotation platine
                ycot = yv - b2 - decalageCota
                Pcota(1).x = xv - b2 : Pcota(1).y = ycot
                nbPcota = 2
                Pcota(2).x = xv + b2 : Pcota(2).y = ycot
                L_cota.Deb = Math2d.xy2p(0, ycot)
                L_cota.fin = Math2d.xy2p(1, ycot)
                Cota.setFrom(GRAPH.pt_NewCotation(L_cota.Deb, L_cota.fin, nbPcota, Pcota))
                GRAPH.Gcsize(4 * OA.Cota_Csize, 0.6)
                GRAPH.GNewCotation(Cota, 0.01, 0.01, -1, OA.LngCotaCourt, 6)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Draws the perspective. The tube contour is extruded between yPOTinf and yPOTsup and the
    ''' plate as a b×b rectangular section between yPLAinf and yPLAsup. Four round sections of
    ''' diameter dtr are cut through the plate at the rod positions, and the bêche contour is
    ''' extruded between its levels. Pens switch to TraitRuin for parts with a rate above 1.
    ''' </summary>
    Public Sub Persp(ByRef BCH_con As GRAPH.t_contour, ByRef yBCHsup As Single, ByRef yBCHinf As Single, ByRef b2 As Single, ByRef dtr As Single, ByRef ix As Short, ByRef Iz As Short, _
                     ByRef con As GRAPH.t_contour, ByRef yPOTinf As Single, ByRef YpotSup As Single, ByRef b As Single, ByRef yPLAinf As Single, ByRef yPLAsup As Single)

        Dim DetCon As GRAPH.t_DétailContour
        Dim Trait As GRAPH.t_trait
        Dim Pata As METAL.Tprof
        '
        DetCon = New GRAPH.t_DétailContour(0)
        Pata = New METAL.Tprof()
        '
        'affichage du repere g3d
        If OA.Pers_RepereXYZ Then
            BL_GRAPH.ATT_AffRepereXYZ(1)
        End If
        '
        'dessin du poteau
        '
        con = GRAPH.contour(PiedCirc_PLA.POT.sec.pro, OA.Pers_LigneCaché)
        ' The tube contour is built with hidden lines when OA.Pers_LigneCaché is set.
        If PiedCirc_PLA.POT.tx > 1 Then
            Trait = GRAPH.TraitRuin
        Else
            Trait = BarTrait
        End If
        GRAPH.Gcontour3D_y0y1(con, yPOTinf, YpotSup, Trait, DetCon, True, False, 2)
        '
        'dessin plaque
        If PiedCirc_PLA.PLA_tx > 1 Then
            Trait = GRAPH.TraitRuin
        Else
            Trait = PlaTrait
        End If
        ' A rectangular section with h and tw both set to b gives the square plate outline.
        With Pata
            .typ = METAL.e_SectionForm.R
            .h = b
            .tw = b
        End With
        con = GRAPH.contour(Pata)
        GRAPH.Gcontour3D_y0y1(con, yPLAinf, yPLAsup, Trait, DetCon, True, True, 2)
        '
        'definition du contour du rondin
        With Pata
            ' Reusing Pata as a round section of diameter dtr and zero thickness gives the hole
            ' contour.
            .typ = METAL.e_SectionForm.O
            .h = dtr
            .tw = 0
        End With
        '
        For ix = -1 To 1 Step 2
            ' Each hole takes the plate's pen and is shifted to (±(b/2 - s1), ±(b/2 - s1)) before
            ' extrusion.
            For Iz = -1 To 1 Step 2
                con = GRAPH.contour(Pata)
                GRAPH.Contour_ChangeRepere(con, (b2 - PiedCirc_PLA.Tig_s1) * ix, (b2 - PiedCirc_PLA.Tig_s1) * Iz)
                GRAPH.Gcontour3D_y0y1(con, yPLAinf, yPLAsup, Trait, DetCon, True, True, 1)
            Next
        Next
        '
        'dessin de la bêche
        If PiedCirc_PLA.BCH.lng > 0 Then
            ' The bêche contour is the one built and turned in BL13_graph.
            If PiedCirc_PLA.BCH.tx > 1 Then
                Trait = GRAPH.TraitRuin
            Else
                Trait = PlaTrait
            End If
            GRAPH.Gcontour3D_y0y1(BCH_con, yBCHinf, yBCHsup, Trait, DetCon, True, True, 1)
            '
        End If
    End Sub

    ''' <summary>
    ''' Shows at most OptAffAtt(13).Aff_NbErr of the collected error messages.
    ''' </summary>
    Sub BL13_Graph_LstErr()
        ' DESCRIPTION :Tracé des N premiers messages d'erreur
        '
        BL_Graph_LstErr(PiedCirc_PLA.nberr, PiedCirc_PLA.lsterr, OptAffAtt(13).Aff_NbErr)
    End Sub

    Sub BL13_Graph_Notas()
        '
        ' DESCRIPTION : tracé des notas explicatifs des variables
        '               au fil des calculs
        Dim xlf(100) As Short
        Dim Lin(100) As String
        Dim nlin As Short
        '
        BL13_Lin_Notas(nlin, Lin, xlf)
        BL_GRAPH.BL_G_Notas(nlin, Lin, xlf)
    End Sub
    Private Sub BL13_Lin_Notas(ByRef nlin As Short, ByRef Lin() As String, ByRef flags() As Short)
    End Sub
    ''' <summary>
    ''' Sets the extents of each view and then the drawing limits. The elevation reaches b/2 on each
    ''' side, CAL_e + e upward (plus the column stub when shown), and down to the deepest of
    ''' pre-sealing, bêche and rod. The plan is a b/2 square. Mode 0 adds the plan only when
    ''' VPLA_Pos is nonzero. Mode 1 projects a 3D box around the elevation.
    ''' </summary>
    Sub BL13_limstr(ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single)
        Dim bp, b2, ep, req, y0, dx, dz As Single
        Dim I, nh, nv, ni As Short
        Dim point As Math2d.point2D
        Dim PP As g3d.point3d
        Dim ini As Boolean
        MiseEnPage_MargeDEF(e_JType.Pied_TubeCirc_PLA)
        ini_OA()
        ep = PiedCirc_PLA.PLA_e
        bp = PiedCirc_PLA.PLA_b
        b2 = bp / 2
        I = 1
        Vue(I).X = 0 : Vue(I).Y = 0
        Vue(I).DxD = b2
        Vue(I).dxg = b2
        ' The upward extent gains BarP_amorce when the axis is shown or the bars are not masked,
        ' the same conditions under which VueElev_gosub draws the column.
        Vue(1).DySup = PiedCirc_PLA.CAL_e + ep ' image point sup plaque
        If OA.Axe And OA.Elev_Axe_P Or Not OA.Elev_mskBAR_P Then Vue(1).DySup += OA.BarP_amorce
        ' For example, PRE_e 0.01, bêche length 0.15 and rod length 0.4 give a downward extent of
        ' 0.41.
        Vue(1).DyInf = Maxis(PiedCirc_PLA.PRE_e, PiedCirc_PLA.PRE_e + PiedCirc_PLA.BCH.lng, PiedCirc_PLA.PRE_e + PiedCirc_PLA.TIG.h)
        I = 2
        Vue(I).DxD = b2
        Vue(I).dxg = b2
        Vue(I).DyInf = b2
        Vue(I).DySup = b2
        '
        Select Case OA.ModeDessin
            Case 0
                Dim nbvue As Short = 1
                ' MiseEnPage_VuePLAT moves only Vue(2); the elevation stays at the origin.
                If OA.VPLA_Pos <> 0 Then
                    nbvue = 2
                    MiseEnPage_VuePLAT(Vue(1), Vue(2), OA.VPLA_Pos, OA.VPLA_Dis)
                End If
                MiseEnPage_Marges(nbvue, Vue, OA, Xmin, Xmax, Ymin, Ymax)
            Case 1
                'boite englobante de la vue en perspective
                I = 1
                ' The box is 1.2 times the elevation's half-height and 1.2*b/2 in plan; its eight
                ' corners are projected and merged by max.
                req = (Vue(I).DySup - Vue(I).DyInf) / 2 * 1.2
                y0 = Vue(I).Y + (Vue(I).DySup - Vue(I).DyInf) / 2
                dx = b2 * 1.2
                dz = dx
                ini = False
                For nh = -1 To 1 Step 2
                    For nv = -1 To 1 Step 2
                        For ni = -1 To 1 Step 2
                            PP = G3D.XYZ_Point3D(dx * nh, y0 + req * nv, dz * ni)
                            point = G3D.G3D_Point3DtoPoint2D(PP)
                            BL13_PiedCirc_PLA.max(point, ini, Xmax, Ymax, Xmin, Ymin)
                        Next
                    Next
                Next
                '
        End Select
    End Sub
    ''' <summary>
    ''' Grows a bounding box: the first point sets all four limits and flips ini, and later points
    ''' widen them through maxmin.
    ''' </summary>
    Sub max(ByRef p2 As Math2d.point2D, ByRef ini As Boolean, ByRef Xmax As Single, ByRef Ymax As Single, ByRef Xmin As Single, ByRef Ymin As Single) '
        '
        If Not ini Then
            Xmin = p2.x : Xmax = p2.x
            Ymin = p2.y : Ymax = p2.y
            ini = True
        Else
            maxmin(p2.x, Xmax, Xmin)
            maxmin(p2.y, Ymax, Ymin)
        End If
    End Sub
    '
    Public Sub MiseEnPage_VuePLAT(ByRef Elev As TVue, ByRef PLAT As TVue, ByRef PosPla As Short, ByRef DisPla As Single)
        '
        'calcule la position de la vue de platine en fonction de la vue élévation
        ' en tenant compte de l'emplacement caracterisé par PosPla= [Dessous/Dessus/Gauche/Droite] de la vue
        ' de la distance DisPla separant l'elevation de la platine
        Select Case PosPla
            ' Places the plan next to the elevation, DisPla apart, using each view's own extents.
            ' For example, Elev.Y 0, DySup 0.05, DisPla 0.1 and plan DyInf 0.15 give PLAT.Y = 0.3.
            ' Any PosPla other than ±1 and ±2 leaves the plan unchanged.
            Case 2 'Dessus
                PLAT.X = Elev.X
                PLAT.Y = Elev.Y + Elev.DySup + DisPla + PLAT.DyInf
            Case -2 'Dessous
                PLAT.X = Elev.X
                PLAT.Y = Elev.Y - Elev.DyInf - DisPla - PLAT.DySup
            Case 1 'Droite
                PLAT.Y = Elev.Y
                PLAT.X = Elev.X + Elev.DxD + DisPla + PLAT.dxg
            Case -1 'Gauche
                PLAT.Y = Elev.Y
                PLAT.X = CSng(Elev.X - Elev.dxg - DisPla - PLAT.DxD)
        End Select
    End Sub

    ''' <summary>
    ''' Takes the union of the boxes of views 1 to nbvue, each centre minus or plus its extents,
    ''' then widens it by the four page margins in OA.
    ''' </summary>
    Public Sub MiseEnPage_Marges(ByRef nbvue As Short, ByRef Vue() As TVue, ByRef OA As t_OptAffAtt, _
                          ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single)
        Dim I As Short
        Dim premier As Boolean
        'Marges du dessin prennent en compte les marges d'ecart
        ' des vues majorees pour prendre en compte les cotations
        For I = 1 To nbvue
            With Vue(I)
                ' The first view sets the limits directly so no sentinel values are needed.
                If Not premier Then
                    Xmin = .X - .dxg
                    Xmax = .X + .DxD
                    Ymin = .Y - .DyInf
                    Ymax = .Y + .DySup
                    premier = True
                Else
                    maxmin(.X - .dxg, Xmax, Xmin)
                    maxmin(.X + .DxD, Xmax, Xmin)
                    maxmin(.Y - .DyInf, Ymax, Ymin)
                    maxmin(.Y + .DySup, Ymax, Ymin)
                End If
            End With
        Next
        'Marges réelles du dessin
        Xmax = Xmax + OA.MargeD
        ' With nbvue 0 the loop never sets the limits, so the margins are applied to the values
        ' passed in.
        Xmin = Xmin - OA.MargeG
        Ymax = Ymax + OA.MargeS
        Ymin = Ymin - OA.MargeI
    End Sub
    '
    Sub BL13_Load_Cfg()
        ' Loads the common display options and the weldability flag from configuration. The three
        ' OA13 lists use "-1" defaults, so every specific option starts enabled.
        With PiedCirc_PLA
            BL_GRAPH.OptAffAtt_Gcfg(e_JType.Pied_TubeCirc_PLA)
            .Verif_PLA_soudable = (GCfgInt(nprg, "VERIF.PLA_SOUDABLE", -1) <> 0)
        End With
        '
        GCfgLstBln(nprg, "OA2.GEN", "-1", OA13_AffPlaquettes)
        GCfgLstBln(nprg, "OA2.VUE_ELEV", "-1 -1", OA13_Elev_Cot_BCH, OA13_Elev_AffCot_BarAncr)
        GCfgLstBln(nprg, "OA2.VUE_DESSUS", "-1 -1", OA13_Dessus_secPOT, OA13_Dessus_secBCH)
    End Sub
    ''' <summary>
    ''' All checks report through this helper, so messages collect in PiedCirc_PLA.lsterr with the
    ''' count in nberr.
    ''' </summary>
    Private Sub BL13_AjErr(ByRef lieu As String, ByVal msgerr As String)
        BL_AjErr(lieu, msgerr, PiedCirc_PLA.nberr, PiedCirc_PLA.lsterr)
    End Sub
    ''' <summary>
    ''' Maps a template code to text by its prefix (POT., PLA., PRE., SML., CAL., TIG., WLD., BCH.,
    ''' OPT.AFF_, MAXREA.) or by a bare name. Plate and weld codes read the resolved working values,
    ''' not the inputs. A code that nothing matches is returned unchanged.
    ''' </summary>
    Function BL13_TplCodes(ByRef c As String) As String
        Dim MTC As String
        '
        With PiedCirc_PLA
            MTC = c
            If wStrLeft(c, "POT.") Then
                MTC = mdl_pieds.POT_TplCodes(c, PiedCirc_PLA.POT)
            ElseIf wStrLeft(c, "PLA.") Then
                Select Case c
                    Case "B" : MTC = RTF_module.valDIM(PiedCirc_PLA.PLA_b)
                    Case "E", "T" : MTC = RTF_module.valDIM(PiedCirc_PLA.PLA_e)
                    Case "TX" : MTC = RTF_module.valTX(PiedCirc_PLA.PLA_tx)
                    Case "MAT" : MTC = NomMateriau(PiedCirc_PLA.PLA_numat)
                    Case Else
                        If wStrLeft(c, "MAT.") Then MTC = METAL.TplCode_Mat(c, PiedCirc_PLA.PLA_numat)
                End Select
            ElseIf wStrLeft(c, "PRE.") Then
                Select Case c
                    Case "E", "T" : MTC = RTF_module.valDIM((PiedCirc_PLA.PRE_e))
                End Select
            ElseIf wStrLeft(c, "SML.") Then
                If wStrLeft(c, "MAT.") Then
                    MTC = METAL.TplCode_Mat(c, PiedCirc_PLA.BET.numat)
                Else
                    Select Case c
                        Case "MAT" : MTC = NomMateriau(PiedCirc_PLA.BET.numat)
                        Case "B" : MTC = RTF_module.valDIM(PiedCirc_PLA.SML_b)
                    End Select
                End If
            ElseIf wStrLeft(c, "CAL.") Then
                Select Case c
                    Case "E", "T" : MTC = RTF_module.valDIM((PiedCirc_PLA.CAL_e))
                End Select
            ElseIf wStrLeft(c, "TIG.") Then
                Select Case c
                    Case "TX" : MTC = RTF_module.valTX(PiedCirc_PLA.TIGmax.tx)
                    Case Else
                        MTC = mdl_pieds.TIG_TplCodes(c, PiedCirc_PLA.TIG)
                End Select
            ElseIf wStrLeft(c, "WLD.") Then
                Select Case c
                    Case "A" : MTC = RTF_module.valDIM(PiedCirc_PLA.WLD_a)
                    Case "A_MIN" : MTC = RTF_module.valDIM(PiedCirc_PLA.WLD_a_min)
                    Case "TX" : MTC = RTF_module.valTX(PiedCirc_PLA.WLD_tx)
                    Case "MAT" : MTC = NomMateriau(PiedCirc_PLA.WLD_numat)
                End Select
            ElseIf wStrLeft(c, "BCH.") Then
                MTC = mdl_pieds.BCH_TplCodes(c, PiedCirc_PLA.BCH)
            ElseIf wStrLeft(c, "OPT.AFF_") Then
                MTC = BL_GRAPH.OptAffAtt_TplCodes(c)
            ElseIf wStrLeft(c, "MAXREA.") Then
                MTC = mdl_pieds.REA3D_MAX_TplCodes(c, PiedCirc_PLA.MaxNb, PiedCirc_PLA.MaxEff)
            Else
                Select Case c
                    Case "NJMAX" : MTC = RTF_module.valEFP((PiedCirc_PLA.NjMax))
                    ' The rod count is fixed at 4, matching the four rods built by
                    ' BL13_Calcul_PLATIG.
                    Case "TIG_N" : MTC = CStr(4)
                    Case "TITRE_STRUCTURE" : MTC = TitreStructure
                    Case "TITRE_ATTACHE" : MTC = TitreAttache
                    Case "NBERR" : MTC = CStr(PiedCirc_PLA.nberr)
                    Case "TXTRV" : MTC = RTF_module.FormatTX(PiedCirc_PLA.txtrv)
                End Select
            End If
            BL13_TplCodes = MTC
        End With
        '
    End Function

    ''' <summary>
    ''' Writes the common options, then the five OA13 flags with the same keys BL13_OPTGRA_Load
    ''' reads. CInt(True) writes -1, which reads back as true.
    ''' </summary>
    Sub BL13_OPTGRA_save(ByRef f As String)
        Dim nufic As Short
        ' sauvegarde fichier *.BLG
        '
        ' ouverture du fichier en ecriture
        '
        nufic = FreeFile()
        FileOpen(nufic, f, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        BL_GRAPH.OPTGRA_Save_Cmn(nufic, attTYP, "")
        '
        PrintLine(nufic, "GEN  PLASER  " & CStr(CInt(OA13_AffPlaquettes)))
        PrintLine(nufic, "ELEV COTV.BCH " & CStr(CInt(OA13_Elev_Cot_BCH)))
        PrintLine(nufic, "ELEV COTV.BAR " & CStr(CInt(OA13_Elev_AffCot_BarAncr)))
        PrintLine(nufic, "PLAT SEC.POT " & CStr(CInt(OA13_Dessus_secPOT)))
        PrintLine(nufic, "PLAT SEC.BCH " & CStr(CInt(OA13_Dessus_secBCH)))
        '
        FileClose(nufic)
        '
    End Sub

    ''' <summary>
    ''' Prints the report. It recalculates first, then prints the options chosen in AttOptED(13):
    ''' location, a section table with materials, loads, combinations, extreme forces, and part
    ''' details with the plate results from BL13_Ed_PLA.
    ''' </summary>
    Sub BL13_Ed(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
        ' description imprime script RTF
        '
        Dim Is2 As Boolean
        Dim attEdOpt As BOLERO1.t_AttOptED
        Dim tabMatiaux(100) As Boolean
        Dim Sm As METAL.t_section
        '
        attEdOpt = BOLERO1.AttOptED(13)
        '
        Is2 = True
        BL13_calcul()
        '
        If attEdOpt.lieu Then BL_EdDon_Lieu(rtf)
        '
        ' ecriture paramètres du pied
        '
        'affichage profils
        If attEdOpt.BarSec Then
            ' The section table lists the tube and the plate as a plate section of thickness e and
            ' width b. The pre-sealing layer is listed only when thicker than 0, and the bêche
            ' only when it has length.
            Calcul_Attaches_Planchers.RTFtab_TabSec_ini(rtf)
            '   section du poteau
            Calcul_Attaches_Planchers.RTFtab_TabSec_lin(rtf, "#-645#", PiedCirc_PLA.POT.sec, PiedCirc_PLA.POT.numat)
            ' platine
            Sm = BL_Liaison_UTI.UTI_pl2sec(PiedCirc_PLA.PLA_e, PiedCirc_PLA.PLA_b)
            Calcul_Attaches_Planchers.RTFtab_TabSec_lin(rtf, "#-656#", Sm, PiedCirc_PLA.PLA_numat, , , PiedCirc_PLA.PLA_b)
            ' prescellement
            If PiedCirc_PLA.PRE_e > 0.0 Then
                Sm = BL_Liaison_UTI.UTI_pl2sec(PiedCirc_PLA.PRE_e, PiedCirc_PLA.PLA_b)
                Calcul_Attaches_Planchers.RTFtab_TabSec_lin(rtf, "#113#", Sm, PiedCirc_PLA.PLA_numat, , , PiedCirc_PLA.PRE_e)
            End If
            'bêche
            '
            If PiedCirc_PLA.BCH.lng > 0 Then
                Calcul_Attaches_Planchers.RTFtab_TabSec_lin(rtf, "#111#", PiedCirc_PLA.BCH.sec, PiedCirc_PLA.BCH.numat, , , PiedCirc_PLA.BCH.lng)
                ' tabMatiaux is indexed by material number and marks each material used, so
                ' ImprMatSel prints each one once.
                tabMatiaux(PiedCirc_PLA.BCH.numat) = True
            End If
            RTF_module.RTFtab_end(rtf)
            'matériaux du poteau et de la platine
            tabMatiaux(PiedCirc_PLA.POT.numat) = True
            tabMatiaux(PiedCirc_PLA.PLA_numat) = True
            '
            If attEdOpt.BarSecMat Then 'ajoute les matériaux
                RTF_module.ImprMatSel(tabMatiaux, rtf)
            End If
        End If
        'charge automatique (en RTF)
        If attEdOpt.CHAgen Then BOLERO1.BL_Ed_CHAgen(e_JType.Pied_TubeCirc_PLA, rtf)
        'affichage des efforts de la structure
        If attEdOpt.CHAeff1 Then
            ' Once the structure forces are printed, Is2 becomes false for the extreme-force
            ' table.
            REA3D_EdDon(rtf)
            Is2 = False
        End If
        ' ecriture des cas de charges retenues
        If attEdOpt.CmbPerso Then CBU_Module.editRDMcmb(rtf, 0)

        'affichage des combinaisons automatiques
        If attEdOpt.CmbAuto Then BOLERO1.ATT_EdCmbAuto(rtf)
        'affichage des efforts maxi de la structure
        If attEdOpt.EffMax Then
            ' With a single ELU case the extremes table is left out.
            If CMN_CM.nbcas = 1 And CMN_CM.nat(1) = e_CaseType.ELU Then
                'seule les valeurs maxi des ELU sont conservées
            Else
                REA3D_EdMax(PiedCirc_PLA.MaxNb, PiedCirc_PLA.MaxNfo, PiedCirc_PLA.MaxEff, rtf, Is2)
            End If
        End If
        '
        ' ecriture caracteristique des pieces (optionnelles)
        If attEdOpt.Pieces Then
            ' Rod data always print in the parts section; the worst rod (with its extreme and rod
            ' number) and the per-rod table print only with PiecesRES2.
            If attEdOpt.PiecesDON2 Then mdl_pieds.BET_Ed(PiedCirc_PLA.BET, rtf)
            mdl_pieds.TIG_Ed(PiedCirc_PLA.TIG, PiedCirc_PLA.BET, rtf, True, attEdOpt.PiecesDON2, False, 0, 0)
            If attEdOpt.PiecesRES2 Then
                mdl_pieds.TIG_Ed(PiedCirc_PLA.TIGmax, PiedCirc_PLA.BET, rtf, False, False, True, PiedCirc_PLA.TIGmax_numax, PiedCirc_PLA.TIGmax_nutig)
                mdl_pieds.PLATIG_Ed_Tige_Res2(PiedCirc_PLA.PlatD, rtf, "#-896#")
            End If
            mdl_pieds.BCH_Ed(PiedCirc_PLA.BCH, PiedCirc_PLA.BET, rtf, attEdOpt.PiecesDON2, attEdOpt.PiecesRES2)
            If PiedCirc_PLA.Verif_PLA_soudable Then mdl_pieds.Ed_VerifSoudabilité(PiedCirc_PLA.tw_min, PiedCirc_PLA.tp_t1min, PiedCirc_PLA.tp_t2min, rtf)
            'affichage des resultats
            BL13_Ed_PLA(rtf, attEdOpt.PiecesRES2)
        End If
    End Sub
    ''' <summary>
    ''' Prints the plate verification. Without EdRes2 it gives one table with the CD and AB rates,
    ''' the tube wall rate and the weld. With EdRes2 it splits into tables for concrete pressure,
    ''' rod tension, the tube wall and the welds, and adds pressures, moments, minimum thicknesses
    ''' and the formula strings stored during the calculation.
    ''' </summary>
    Sub BL13_Ed_PLA(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing, Optional ByRef EdRes2 As Boolean = False)
        '
        Dim zp As String
        '
        RTF_module.rtfPtitre(rtf, "Vérification de la platine (taux " & Format_TX(PiedCirc_PLA.PLA_tx) & ")")
        ' acier platine
        RTF_module.RTFTab_LineStart(rtf, "", True, False, 8, 2, "-320", 5)
        RTF_module.RTFTab_LineDIM(rtf, "coté (b)", PiedCirc_PLA.PLA_b)
        RTF_module.RTFTab_LineDIM(rtf, "épaisseur (t)", PiedCirc_PLA.PLA_e)
        RTF_module.RTFTab_LinePRS(rtf, "contrainte admissible (fy)", PiedCirc_PLA.PLA_fy)
        If EdRes2 Then
            '
            RTF_module.RTFTab_LineDIM(rtf, "épaisseur minimum", PiedCirc_PLA.PLA_tpmin)
            RTF_module.RTFTab_LineDIM(rtf, "Pince (s1)", PiedCirc_PLA.Tig_s1)
            RTF_module.RTFTab_LineDIM(rtf, "Distance tige-soudure (a1)", PiedCirc_PLA.Tig_a1)
            RTF_module.RTFTab_LineDIM(rtf, "Distance tige-tube (a2)", PiedCirc_PLA.Tig_a2)
            RTF_module.RTFTab_LineDIM(rtf, "Rayon tube (R)", PiedCirc_PLA.POT.sec.pro.h / 2)
            RTF_module.RTFtab_end(rtf, True)
            'resistance de la platine compression sur béton
            RTF_module.RTFTab_LineStart(rtf, "Résistance de la platine (compression sur béton)", True, False, 8, 2, "-320", 5)
        End If

        RTF_module.RTFTab_LineTX(rtf, "vérification section CD", PiedCirc_PLA.lineCD_tx)
        If EdRes2 Then
            RTF_module.RTFTab_LinePRS(rtf, "- pression maximum", PiedCirc_PLA.lineCD_pm)
            RTF_module.RTFTab_LineMOM(rtf, "- moment maximum", PiedCirc_PLA.lineCD_MOMmax)
            RTF_module.RTFTab_LineMOM(rtf, "- moment admissible", PiedCirc_PLA.lineCD_MOMadm)
            RTF_module.RTFTab_LineDIM(rtf, "- épaisseur minimum", PiedCirc_PLA.lineCD_tpmin)

            RTF_module.RTFTab_LineTX(rtf, "vérification section FG", PiedCirc_PLA.lineFG_tx)
            RTF_module.RTFTab_LinePRS(rtf, "- pression maximum", PiedCirc_PLA.lineFG_pm)
            RTF_module.RTFTab_LineMOM(rtf, "- moment maximum", PiedCirc_PLA.lineFG_MOMmax)
            RTF_module.RTFTab_LineMOM(rtf, "- moment admissible", PiedCirc_PLA.lineFG_MOMadm)
            RTF_module.RTFTab_LineDIM(rtf, "- épaisseur minimum", PiedCirc_PLA.lineFG_tpmin)
            RTF_module.RTFtab_end(rtf, True)
            'resistance de la platine traction efforts dans les tiges
            RTF_module.RTFTab_LineStart(rtf, "Résistance de la platine (traction dans tige)", True, False, 8, 2, "-320", 5)
        End If
        'calcul taux de travail section AB
        RTF_module.RTFTab_LineTX(rtf, "vérification section AB", PiedCirc_PLA.lineAB_tx)
        If EdRes2 Then
            RTF_module.RTFTab_LineEFP(rtf, "- effort maxi dans tiges", PiedCirc_PLA.NjMax)
            RTF_module.RTFTab_LineMOM(rtf, "- moment maximum", PiedCirc_PLA.lineAB_MOMmax)
            RTF_module.RTFTab_LineMOM(rtf, "- moment admissible", PiedCirc_PLA.lineAB_MOMadm)
            RTF_module.RTFTab_LineDIM(rtf, "- épaisseur minimum", PiedCirc_PLA.lineAB_tpmin)
            ' The stiffness rate is recomputed here as NjMax/PLA_NjAdm, the same ratio that
            ' entered PLA_tx.
            RTF_module.RTFTab_LineTX(rtf, "vérification rigidité", PiedCirc_PLA.NjMax / PiedCirc_PLA.PLA_NjAdm)

            zp = PiedCirc_PLA.PLA_s_w1 & "\par " & PiedCirc_PLA.PLA_s_w2
            RTF_module.RTFTab_LineDIM(rtf, "- largeur utile de platine (s)", PiedCirc_PLA.PLA_s, zp)
            RTF_module.RTFTab_LineEFP(rtf, "- effort maxi dans tiges", PiedCirc_PLA.NjMax)

            zp = PiedCirc_PLA.PLA_NjAdm_w1 & "\par " & PiedCirc_PLA.PLA_NjAdm_w2
            RTF_module.RTFTab_LineEFP(rtf, "- effort admissible", PiedCirc_PLA.PLA_NjAdm, zp)
            RTF_module.RTFTab_LineDIM(rtf, "- épaisseur minimum", PiedCirc_PLA.PLA_Nj_tpmin)
            RTF_module.RTFtab_end(rtf, True)
            '
            RTF_module.RTFTab_LineStart(rtf, "Résistance du poteau (traction dans tige)", True, False, 8, 2, "-320", 5)
        End If
        'calcul de l'effort admisible dans la paroi du tube
        RTF_module.RTFTab_LineTX(rtf, "vérification de la paroi du tube", PiedCirc_PLA.POT_NjTX)
        If EdRes2 Then
            RTF_module.RTFTab_LineDIM(rtf, "- épaisseur tube (tc)", PiedCirc_PLA.POT.sec.pro.tw)
            zp = PiedCirc_PLA.POT_NjAdm_w1 & "\par " & PiedCirc_PLA.POT_NjAdm_w2
            RTF_module.RTFTab_LineEFP(rtf, "- effort admissible", PiedCirc_PLA.POT_NjAdm, zp)
            RTF_module.RTFtab_end(rtf, True)
            '
            RTF_module.RTFTab_LineStart(rtf, "Vérification des soudures", True, False, 8, 2, "-320", 5)
        End If
        ' The weld rate, throat and material always print; the minimum throat only with EdRes2.
        RTF_module.RTFTab_LineTX(rtf, "soudure tube-platine\par (vérification locale)", PiedCirc_PLA.WLD_tx)
        RTF_module.RTFTab_LineDIM(rtf, "- gorge (aw)", PiedCirc_PLA.WLD_a)
        RTF_module.RTFTab_Line(rtf, "- matériau ", NomMateriau(PiedCirc_PLA.WLD_numat))
        If EdRes2 Then RTF_module.RTFTab_LineDIM(rtf, "- gorge minimum", PiedCirc_PLA.WLD_a_min)
        RTF_module.RTFtab_end(rtf)
    End Sub
    ''' <summary>
    ''' Reads a note options file line by line: EDCMN_ words go to the common note loader, ED. words
    ''' go to this attachment's print options, and RES lines are ignored. Words are split on spaces
    ''' (up to 30), and their numeric values are passed alongside them.
    ''' </summary>
    Sub BL13_NoteLoad(ByRef f As String)
        Dim V000, lig As String
        Dim nufic, ncar, nu, ien As Short
        Dim xac(30) As String
        Dim xia(30) As Single
        Dim xa As Single
        '
        '*** OUVERTURE FICHIER
        nufic = FreeFile()
        FileOpen(nufic, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        'mise à jour des notas
        Do While Not EOF(nufic) ' BOUCLE DE LECTURE DES LIGNES VALEURS

            lig = LineInput(nufic)
            lig = Trim(lig)
            ncar = InStr(lig, " ")
            If ncar <> 0 Then
                V000 = Trim(Mid(lig, ncar))
            Else
                V000 = ""
            End If
            DecompString(lig, " ", 30, xac, nu)
            For ien = 1 To nu
                xia(ien) = Val(xac(ien))
            Next
            xa = xia(2)
            If xac(1) = "RES" Then    'resultat numerique
            ElseIf wStrLeft(xac(1), "EDCMN_") Then
                RTF_module.Note_Load_CMN(xac, xia)
            ElseIf wStrLeft(xac(1), "ED.") Then
                BOLERO1.Note_Load_ATTOPT(xac, xia, e_JType.Pied_TubeCirc_PLA)
            End If
        Loop
        FileClose(nufic)
    End Sub
    ''' <summary>
    ''' Writes this attachment's print options and, when EdSavMisePage is set, the page layout.
    ''' </summary>
    Sub BL13_NoteSave(ByRef f As String)
        Dim nufic As Short

        ' sauvegarde fichier *.dat
        '
        nufic = FreeFile()
        FileOpen(nufic, f, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        ' sauvegarde notas
        AttOptED_SaveNote(nufic, e_JType.Pied_TubeCirc_PLA)
        If RTF_module.EdSavMisePage Then RTF_module.SaveMisePage(nufic)
        '
        FileClose(nufic)
    End Sub

End Module
