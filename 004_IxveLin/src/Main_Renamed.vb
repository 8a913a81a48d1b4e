' Declares the components, dialogs, menu items and working fields of a Windows Forms window, as
' one part of a partial form class. Two separate sets of open and save dialogs are held. Menu
' items are WithEvents, so Handles clauses can bind to their click events.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Main_Renamed
#Region "Déclaration des Variables Globales"
    Inherits System.Windows.Forms.Form

    'UPGRADE_NOTE: DefInt A-Z statement was removed. Variables were explicitly declared as type Short. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="92AFD2B5-47BB-4B88-AC77-ADCC15AF15D9"'
#End Region

    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public diahelpOpen As System.Windows.Forms.OpenFileDialog
    Public diahelpSave As System.Windows.Forms.SaveFileDialog
    Public diahelpFont As System.Windows.Forms.FontDialog
    Public diahelpColor As System.Windows.Forms.ColorDialog
    Public diahelpPrint As System.Windows.Forms.PrintDialog
    Public dia1Open As System.Windows.Forms.OpenFileDialog
    Public dia1Save As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new item moves any Handles-bound handlers
    ''' to it automatically.
    ''' </summary>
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

    ''' <summary>
    ''' The mouse coordinates use Single, the same type WinForms graphics uses for drawing
    ''' positions, and both start at zero.
    ''' </summary>
    Dim xmouse As Single
    Dim ymouse As Single

#Region "Déclaration des Variables Globales"
    'Chemin et noms des fichiers standards.
    Const MAXFICSTD As Short = 20

    ''' <summary>
    ''' Defaults to False until the form code sets it.
    ''' </summary>
    Private IsInitializing As Boolean

#End Region

    ''' <summary>
    ''' An enum field starts at its zero-valued member until it is assigned.
    ''' </summary>
    Dim kf As CMN_PTQ_ATT.e_TypAtt

End Class
