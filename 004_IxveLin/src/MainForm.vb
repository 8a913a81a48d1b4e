' Declares one part of the designer-generated main window, holding its common dialogs, tooltip and
' menu items as fields alongside private state with no methods here. The menu items are declared
' WithEvents, so handler methods can bind to them through Handles clauses, while the dialogs are
' plain public fields with no event wiring. The private state covers a mouse position as two
' Single values, the Short constant MAXFICSTD set to 20, the nFicStd and LstFicStd arrays, the
' IsInitializing flag and a COMMUN.e_JType value. Both arrays are declared without bounds, so they
' stay Nothing until code allocates them with ReDim or assignment.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class MainForm
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public diahelpOpen As System.Windows.Forms.OpenFileDialog
    Public diahelpSave As System.Windows.Forms.SaveFileDialog
    Public diahelpFont As System.Windows.Forms.FontDialog
    Public diahelpColor As System.Windows.Forms.ColorDialog
    Public diahelpPrint As System.Windows.Forms.PrintDialog
    Public dia1Open As System.Windows.Forms.OpenFileDialog
    Public dia1Save As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnusTracerChq As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptAff_TextTurbo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit_LastNoteRTF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit_LastNoteTXT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExport_SendTo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTabPen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTabFnt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDrawingPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDrawingCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCalcul_CodeSteel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCalcul_CodeSteel_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFILE_ClearProject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNewSpliceJoint_Default2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPreferencesGamme As System.Windows.Forms.ToolStripMenuItem
#End Region

    Private xmouse As Single
    Private ymouse As Single

    Private Const MAXFICSTD As Short = 20
    Private nFicStd() As Short
    Private LstFicStd(,) As String

    Dim IsInitializing As Boolean
    Private jv As COMMUN.e_JType
End Class
