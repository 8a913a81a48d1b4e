<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL01_POT
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents imgVAL As System.Windows.Forms.PictureBox
    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Public WithEvents lblGAM As System.Windows.Forms.Label
    Public WithEvents txtGAM As System.Windows.Forms.TextBox
    Public WithEvents lblREF As System.Windows.Forms.Label
    Public WithEvents txtREF As System.Windows.Forms.TextBox
    Public WithEvents lblMAT As System.Windows.Forms.Label
    Public WithEvents cmbMAT As System.Windows.Forms.ComboBox
    Public WithEvents lblCON As System.Windows.Forms.Label
    Public WithEvents cmbCON As System.Windows.Forms.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgVAL = New System.Windows.Forms.PictureBox()
        Me.imgQUIT = New System.Windows.Forms.PictureBox()
        Me.SuspendLayout()
        Me.imgVAL.SetBounds(4, 4, 24, 24)
        Me.imgQUIT.SetBounds(32, 4, 24, 24)
        Me.Controls.Add(Me.imgVAL)
        Me.Controls.Add(Me.imgQUIT)
        Me.lblGAM = New System.Windows.Forms.Label()
        Me.txtGAM = New System.Windows.Forms.TextBox()
        Me.lblGAM.Name = "lblGAM"
        Me.lblGAM.Text = "Gamme du profilé"
        Me.lblGAM.SetBounds(8, 39, 150, 17)
        Me.txtGAM.Name = "txtGAM"
        Me.txtGAM.SetBounds(162, 36, 80, 20)
        Me.Controls.Add(Me.lblGAM)
        Me.Controls.Add(Me.txtGAM)
        Me.lblREF = New System.Windows.Forms.Label()
        Me.txtREF = New System.Windows.Forms.TextBox()
        Me.lblREF.Name = "lblREF"
        Me.lblREF.Text = "Référence"
        Me.lblREF.SetBounds(8, 65, 150, 17)
        Me.txtREF.Name = "txtREF"
        Me.txtREF.SetBounds(162, 62, 80, 20)
        Me.Controls.Add(Me.lblREF)
        Me.Controls.Add(Me.txtREF)
        Me.lblMAT = New System.Windows.Forms.Label()
        Me.cmbMAT = New System.Windows.Forms.ComboBox()
        Me.lblMAT.Name = "lblMAT"
        Me.lblMAT.Text = "Matériau"
        Me.lblMAT.SetBounds(8, 91, 150, 17)
        Me.cmbMAT.Name = "cmbMAT"
        Me.cmbMAT.SetBounds(162, 88, 120, 20)
        Me.Controls.Add(Me.lblMAT)
        Me.Controls.Add(Me.cmbMAT)
        Me.cmbMAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblCON = New System.Windows.Forms.Label()
        Me.cmbCON = New System.Windows.Forms.ComboBox()
        Me.lblCON.Name = "lblCON"
        Me.lblCON.Text = "Continuité"
        Me.lblCON.SetBounds(8, 117, 150, 17)
        Me.cmbCON.Name = "cmbCON"
        Me.cmbCON.SetBounds(162, 114, 120, 20)
        Me.Controls.Add(Me.lblCON)
        Me.Controls.Add(Me.cmbCON)
        Me.cmbCON.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ClientSize = New System.Drawing.Size(300, 148)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "BL01_POT"
        Me.Text = "Poteau"
        Me.ResumeLayout(False)
    End Sub
End Class
