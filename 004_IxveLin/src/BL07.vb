Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ML_CalcA.fonctions
Imports ML_CalcL.Cls_Assemblage

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class BL07
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' This single ToolTip instance serves every control on the form, with text attached per
    ''' control through SetToolTip. A control that has never been given text shows no tip.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Value is a Decimal kept within Minimum..Maximum. Setting it from code raises ValueChanged
    ''' just as a user change does, so its handler also runs while the form is being filled.
    ''' </summary>
    Friend WithEvents upDown_BoltsDiameter As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Despite its txt prefix, this field is a NumericUpDown. Its number is the Decimal Value, held
    ''' within Minimum..Maximum, and assigning Value outside that range raises
    ''' ArgumentOutOfRangeException. Converting Value to Short rounds half to even.
    ''' </summary>
    Friend WithEvents txtBOU_nbBOU As System.Windows.Forms.NumericUpDown
    Friend WithEvents imgBoltWizard As System.Windows.Forms.PictureBox
    Friend WithEvents chk_Haunch_in_StandardFiles As System.Windows.Forms.CheckBox
    Friend WithEvents chk_VerifSecRDM_WithExtStiffeners As System.Windows.Forms.CheckBox
    Friend WithEvents cmbFROT As System.Windows.Forms.ComboBox

	''' <summary>
	''' A Const declared without an access modifier is Private to BL07. Its value is substituted
	''' into each use at compile time.
	''' </summary>
	Const attTYP As Short = 7 ' Poteau/poutre
	Const nprg As String = "ML_ATT07"
	''' <summary>
	''' The field holds Nothing until it is assigned, and Nothing matches neither "D" nor "M" when
	''' compared with "=".
	''' </summary>
	Private wPouD As String ' == "D"    -> Dimensionnement des poutres
	' == "M"    -> elements liés par une même plaques d'âme
	Private RenBouExt As BL07_Module_EncPouPou.t07_RenBouExt


	''' <summary>
	''' The sections of the two beams and haunches: index 0 the right one, 1 the left one.
	''' </summary>
	Dim POU_sec(1) As METAL.t_section
	Dim JarSup_Sec(1) As METAL.t_section
	Dim JarInf_Sec(1) As METAL.t_section

	''' <summary>
	''' A Single holds about seven significant digits, so comparing it with a Double using "=" can
	''' fail. For example, 8.8 kept as Single widens to about 8.8000001907, which is not equal to
	''' the Double 8.8.
	''' </summary>
	Dim BouCls_ini As Single
	''' <summary>
	''' BouDia_ini is a Short, while BouCls_ini beside it is a Single. A diameter assigned here
	''' loses any fraction by round half to even, so 20.5 is stored as 20.
	''' </summary>
	Dim BouDia_ini As Short
	Dim iniSS As Boolean

	''' <summary>
	''' This index is held apart from lvwBOU's own selection. Clearing or refilling the list leaves
	''' it unchanged until it is assigned again.
	''' </summary>
	Dim nuGRPBOUselec As Short ' Ligne selectionnée dans le tableau des boulons (ListView)
	Dim NbGrpBou As Short ' Nombre de groupes de boulons
	Dim nulinTABBOU As Short ' numéro de ligne du tableau des boulons
	''' <summary>
	''' The bolt groups being edited, 1 to NbGrpBou. NbGrpBou is a separate field and is not
	''' derived from the array's length.
	''' </summary>
	Dim GrpBou(A07_MAXGRPBOU) As BL07_Module_EncPouPou.t07_GrpBou

	' variables temporaires de saisie d'un groupe de boulons
	Dim TabBou_RepartMode As Short
	''' <summary>
	''' TabBou_Dist is a Short, so under Option Strict Off a fractional distance stored here is
	''' rounded silently, half to even: 12.5 becomes 12 and 13.5 becomes 14. Any value above 32767
	''' raises OverflowException instead of being clipped.
	''' </summary>
	Dim TabBou_Dist As Short
	''' <summary>
	''' These input temporaries start at 0 and keep the values of the previous group until they are
	''' assigned again. A new entry has to set each of them, or it inherits the last one's values.
	''' </summary>
	Dim TabBou_P_nuobj As Short
	Dim TabBou_P_posV As Short
	Dim TabBou_P_type As Short
	Dim TabBou_P_posH As Short
	''' <summary>
	''' TabBou_P_dx is a Short and rounds the same way as TabBou_Dist: 6.5 is stored as 6 and 7.5 as
	''' 8. Widen the type before a fractional offset has to survive.
	''' </summary>
	Dim TabBou_P_dx As Short

	'  Référence au mode Modification ou Consultation
	Dim ModifBOU As Boolean

	' True  -> boulons créés ou modifiés par l'assistant de création des boulons
	' False -> boulons créés ou modifiés manuellement
	Dim ModifBolt_ByWizard As Boolean
	''' <summary>
	''' Set while InitializeComponent runs (New) and while the form is filled, so the handlers of
	''' the controls skip their work until the form is complete.
	''' </summary>
	Dim IsInitializing As Boolean 'indicates if the page is loading or not (prevent triggering events during the Load)

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		IsInitializing = True
		InitializeComponent()
		IsInitializing = False
	End Sub

End Class
