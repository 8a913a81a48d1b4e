<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL_UTI2
    Inherits System.Windows.Forms.Form

    Private repeatCMDuti As String = "" 'action mémorisée pour refaire (go_to_next step sans rappeler show_form sauf si 1ière fois')'
    Private indexMnuDrawEachToDevice As Short 'contient l'index de l'élément dans le menu pour chaque device'
    Private StructureTitle As String 'titre du dessin des éléments de portique pour l'imprimer ns tracer (dimStructureDraw)'

    '--definition de la structure à travailler:
    Private S1_ActiveJointType As COMMUN.e_JType ' numéro de structure utilisé par le MultiS1grConfigDraw(obsolete)
    Private S1_OBJtyp As TypObjetUTI 'type à dessiner'
    Private S1_OBJnum As Short 'num de l'obj de ce type'
    Private S1_etape As Short 'etape à dessiner'
    Private S1_Num() As Short = New Short(10) {}

    Private IsInitializing As Boolean 'objet en cours de construction'
    Private S1mode As e_S1mode
    Private Rel(,,) As Short = New Short(8, 1, 3) {} 'relation entre les travées et les nbr d'axe  '
    Private Zportiq As Single, UTI_BL4_DeformationGenante As Short
    Private UTI_BL4_NbBouMini As Short
    Private BL4_PosL(300) As BL04_module_AttCORN_Gousset.e_pos_l
    Private BL4_EpG(300), BL4_DiaBou(300), BL4_NbrBou(300) As Short 'dim explicite rustine/ancien type utilisable en BL pour 300'

    Private EntraxePortique, LongBatiment As Single
    Private NbrePortique As Short

    Dim dycm(300), dxcm(300) As Single

    Dim rslt As Short  ' code erreur renvoyé par GW'
    Dim nlin As Short '-- nombre de lignes lues ou écrites (dim de GW)'

    Dim PopupMnuCMD As String ' memoire de la ctrl cliqué en menu popup'

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        IsInitializing = True
        InitializeComponent()
        COMMUN.initializeImage(CType(Pic, Control))
        IsInitializing = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Public WithEvents Pic As Panel

    Public ToolTip1 As ToolTip
    Public WithEvents FicNul2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFicRAZ As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents FicNul3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuHypGen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeqNote_Att As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSendTo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDisplay_Options1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDisplayOptions1_ActiveJoint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDisplayOptions1_AllJoints As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDisplay_Options2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDisplayOptions2_ActiveJoint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents POP_OptAff1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents POP_OptAff2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mnuAffOpt1_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDrawing_TablePen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDrawing_TableFon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDrawingCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDrawingPrint As ToolStripMenuItem
End Class
