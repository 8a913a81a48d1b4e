<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL_TRA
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
    Public WithEvents lblANG As System.Windows.Forms.Label
    Public WithEvents txtANG As System.Windows.Forms.TextBox
    Public WithEvents lblDY As System.Windows.Forms.Label
    Public WithEvents txtDY As System.Windows.Forms.TextBox
    Public WithEvents lblREN_LNG As System.Windows.Forms.Label
    Public WithEvents txtREN_LNG As System.Windows.Forms.TextBox
    Public WithEvents lblREN_H As System.Windows.Forms.Label
    Public WithEvents txtREN_H As System.Windows.Forms.TextBox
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
        Me.lblANG = New System.Windows.Forms.Label()
        Me.txtANG = New System.Windows.Forms.TextBox()
        Me.lblANG.Name = "lblANG"
        Me.lblANG.Text = "Pente (°)"
        Me.lblANG.SetBounds(8, 117, 150, 17)
        Me.txtANG.Name = "txtANG"
        Me.txtANG.SetBounds(162, 114, 80, 20)
        Me.Controls.Add(Me.lblANG)
        Me.Controls.Add(Me.txtANG)
        Me.lblDY = New System.Windows.Forms.Label()
        Me.txtDY = New System.Windows.Forms.TextBox()
        Me.lblDY.Name = "lblDY"
        Me.lblDY.Text = "Décalage vertical (mm)"
        Me.lblDY.SetBounds(8, 143, 150, 17)
        Me.txtDY.Name = "txtDY"
        Me.txtDY.SetBounds(162, 140, 80, 20)
        Me.Controls.Add(Me.lblDY)
        Me.Controls.Add(Me.txtDY)
        Me.lblREN_LNG = New System.Windows.Forms.Label()
        Me.txtREN_LNG = New System.Windows.Forms.TextBox()
        Me.lblREN_LNG.Name = "lblREN_LNG"
        Me.lblREN_LNG.Text = "Longueur du renfort (mm)"
        Me.lblREN_LNG.SetBounds(8, 169, 150, 17)
        Me.txtREN_LNG.Name = "txtREN_LNG"
        Me.txtREN_LNG.SetBounds(162, 166, 80, 20)
        Me.Controls.Add(Me.lblREN_LNG)
        Me.Controls.Add(Me.txtREN_LNG)
        Me.lblREN_H = New System.Windows.Forms.Label()
        Me.txtREN_H = New System.Windows.Forms.TextBox()
        Me.lblREN_H.Name = "lblREN_H"
        Me.lblREN_H.Text = "Hauteur du renfort (mm)"
        Me.lblREN_H.SetBounds(8, 195, 150, 17)
        Me.txtREN_H.Name = "txtREN_H"
        Me.txtREN_H.SetBounds(162, 192, 80, 20)
        Me.Controls.Add(Me.lblREN_H)
        Me.Controls.Add(Me.txtREN_H)
        Me.ClientSize = New System.Drawing.Size(300, 226)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "BL_TRA"
        Me.Text = "Traverse"
        Me.ResumeLayout(False)
    End Sub
End Class
