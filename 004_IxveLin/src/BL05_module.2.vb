' Declares the state shared across BL05_module: combination limits, extremum and result arrays,
' section and geometry values, display options and status constants. Module members exist once for
' the whole run, so every procedure of the module that uses them works on the same copy.
Partial Module BL05_module

    Private ef5(,) As Single  ' ef5(na,iRdM)
    Public R5_NbMax As Short

    Public BL5_Aff_NuMax As Short
    '-------------------------------------------------------------
    ' constantes gestion des combinaisons
    '-------------------------------------------------------------
    Public Const MAXMAX As Short = 10
    Public Const MAX5_nbbou_cen As Short = 2
    ''' <summary>
    ''' The % type character makes this constant an Integer, unlike the Short limits beside it.
    ''' </summary>
    Public Const MAX5_nbbou% = 4
    Public Const MAX5_NDIAG As Short = 2

    ''' <summary>
    ''' Declared without bounds, so it must be sized with ReDim before any element is read or
    ''' written.
    ''' </summary>
    Public R5max() As t_R5max
    ' max,min de la fleche par cas R
    Private exc#(,), excMAX#(,)
    Private iCmbMaxExc As CmbAuto_Module.t_NewNuCmb, iCmbMinExc As CmbAuto_Module.t_NewNuCmb
    '
    Private lstcmb() As CmbAuto_Module.t_NewNuCmb
    '
    Private CodeCas As CmbAuto_Module.t_NewNuCmb()
    '
    Public Const verif_tous_cas As Boolean = True
    Public Const VERIF_CAS_Y As Boolean = False
    Private BL_out As Boolean, BR_out As Boolean, GS_out As Boolean
    Public BL5_Cot_Dist As Single
    Public BL5_COT_BOU As Short
    Public BL5_COT_PLA As Short
    Private xAxeBou1 As Single
    Private xbou1 As Single, xbou0 As Single
    Private xAxeBou0 As Single
    Private yl_pla As Single
    ''' <summary>
    ''' The ! suffix makes each of these fields a Single.
    ''' </summary>
    Private tf!, r0!, b0!, t0!, h0!, fe0!, e0!, tw!, hw!
    Private NbBarre As Short
    Const CvNewtonKg As Short = 1
    Const moduleE = 2.1 * 10 ^ 9
    ''' <summary>
    ''' Module constants with no access modifier are Private; zero and three distinct negative codes
    ''' keep the outcomes apart.
    ''' </summary>
    Const CALCUL_OK As Short = 0
    Const TYPE_PROFIL As Short = -1
    Const TYPE_ASSEMBLAGE As Short = -2
    Const HORS_NORME As Short = -3
    Const NB_MAX_RUINES As Short = 16

    Private p_ang_rad As Single
    Private lng_bar() As Single
    Private h_max As Single
    Private pEpure As Math2d.point2D
    Private l_axe As Math2d.t_line2d
    Private LP_axe As Math2d.t_line2d
    Private LD_axe() As Math2d.t_line2d
    Private LD_axe_trv() As Math2d.t_line2d
    Private ang_diag_prim() As Single
    Private ang_diag_global() As Single
    Private sgn_yl() As Short
    Private yl_mat() As Single

    Public O5_EdRes_Recap As Short
    Public BL5_EdRes_EffMaxElt As Short
    Public BL5_EdRes_EffMaxCmb As Short
    Public BL5_EdRes_Calcul As Short
    Public BL5_AffMemb_NomSec As Short
    Public BL5_affsec_memb As Short
    Public BL5_AffDiag_NomSec As Short
    Public BL5_affsec_diag As Short
    Public BL5_Aff_TxTrv As Short
    Public BL5_Aff_ElevPlat As Short
    Public BL5_D_SecMemb As Single
    Public BL5_D_SecDiag As Single
    Public BL5_D_ElevPla As Single

End Module
