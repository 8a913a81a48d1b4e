<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptAff_Tpl
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Public WithEvents imgVALIDE As System.Windows.Forms.PictureBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents optAUCUN As System.Windows.Forms.RadioButton
    Public WithEvents optSTANDARD As System.Windows.Forms.RadioButton
    Public WithEvents optFICHIER As System.Windows.Forms.RadioButton
    Public WithEvents txtFICHIER As System.Windows.Forms.TextBox
    Public WithEvents cmdFICHIER As System.Windows.Forms.Button
    Public WithEvents cmdEDITER As System.Windows.Forms.Button
    Public WithEvents dlgFICHIER As System.Windows.Forms.OpenFileDialog

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.imgVALIDE = New System.Windows.Forms.PictureBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.optAUCUN = New System.Windows.Forms.RadioButton
        Me.optSTANDARD = New System.Windows.Forms.RadioButton
        Me.optFICHIER = New System.Windows.Forms.RadioButton
        Me.txtFICHIER = New System.Windows.Forms.TextBox
        Me.cmdFICHIER = New System.Windows.Forms.Button
        Me.cmdEDITER = New System.Windows.Forms.Button
        Me.dlgFICHIER = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()

        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Location = New System.Drawing.Point(8, 4)
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDE.Name = "imgVALIDE"
        Me.imgVALIDE.Location = New System.Drawing.Point(40, 4)
        Me.imgVALIDE.Size = New System.Drawing.Size(25, 25)

        Me.Frame1.Name = "Frame1"
        Me.Frame1.Text = "Cartouche"
        Me.Frame1.Location = New System.Drawing.Point(8, 34)
        Me.Frame1.Size = New System.Drawing.Size(440, 130)
        Me.optAUCUN.Name = "optAUCUN"
        Me.optAUCUN.Text = "Aucun (titre seul)"
        Me.optAUCUN.Location = New System.Drawing.Point(12, 20)
        Me.optAUCUN.Size = New System.Drawing.Size(300, 20)
        Me.optSTANDARD.Name = "optSTANDARD"
        Me.optSTANDARD.Text = "Cartouche standard"
        Me.optSTANDARD.Location = New System.Drawing.Point(12, 44)
        Me.optSTANDARD.Size = New System.Drawing.Size(300, 20)
        Me.optFICHIER.Name = "optFICHIER"
        Me.optFICHIER.Text = "Fichier de cartouche"
        Me.optFICHIER.Location = New System.Drawing.Point(12, 68)
        Me.optFICHIER.Size = New System.Drawing.Size(300, 20)
        Me.txtFICHIER.Name = "txtFICHIER"
        Me.txtFICHIER.Location = New System.Drawing.Point(30, 94)
        Me.txtFICHIER.Size = New System.Drawing.Size(300, 20)
        Me.cmdFICHIER.Name = "cmdFICHIER"
        Me.cmdFICHIER.Text = "..."
        Me.cmdFICHIER.Location = New System.Drawing.Point(336, 93)
        Me.cmdFICHIER.Size = New System.Drawing.Size(28, 22)
        Me.cmdEDITER.Name = "cmdEDITER"
        Me.cmdEDITER.Text = "Modifier"
        Me.cmdEDITER.Location = New System.Drawing.Point(368, 93)
        Me.cmdEDITER.Size = New System.Drawing.Size(64, 22)
        Me.Frame1.Controls.AddRange(New System.Windows.Forms.Control() {Me.optAUCUN, Me.optSTANDARD, Me.optFICHIER, Me.txtFICHIER, Me.cmdFICHIER, Me.cmdEDITER})

        Me.dlgFICHIER.Title = "Fichier de cartouche"

        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.imgQUIT, Me.imgVALIDE, Me.Frame1})
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(456, 172)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "OptAff_Tpl"
        Me.Text = "Cartouche"
        Me.ResumeLayout(False)
    End Sub
End Class
