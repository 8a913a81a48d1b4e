<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PROP_GAM
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
    Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
    Public WithEvents lblNomGam As System.Windows.Forms.Label
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents chg_Mat As System.Windows.Forms.CheckBox
    Public WithEvents lblMat As System.Windows.Forms.Label
    Public WithEvents cmbMat As System.Windows.Forms.ComboBox
    Public WithEvents chg_Prix As System.Windows.Forms.CheckBox
    Public WithEvents lblPrix As System.Windows.Forms.Label
    Public WithEvents txtPrix As System.Windows.Forms.TextBox
    Public WithEvents cmbModePrix As System.Windows.Forms.ComboBox
    Public WithEvents lblMiniPou As System.Windows.Forms.Label
    Public WithEvents cmbMiniPou As System.Windows.Forms.ComboBox
    Public WithEvents lblMiniPot As System.Windows.Forms.Label
    Public WithEvents cmbMiniPot As System.Windows.Forms.ComboBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgQUITTER = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.lblNomGam = New System.Windows.Forms.Label
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.chg_Mat = New System.Windows.Forms.CheckBox
        Me.lblMat = New System.Windows.Forms.Label
        Me.cmbMat = New System.Windows.Forms.ComboBox
        Me.chg_Prix = New System.Windows.Forms.CheckBox
        Me.lblPrix = New System.Windows.Forms.Label
        Me.txtPrix = New System.Windows.Forms.TextBox
        Me.cmbModePrix = New System.Windows.Forms.ComboBox
        Me.lblMiniPou = New System.Windows.Forms.Label
        Me.cmbMiniPou = New System.Windows.Forms.ComboBox
        Me.lblMiniPot = New System.Windows.Forms.Label
        Me.cmbMiniPot = New System.Windows.Forms.ComboBox
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        Me.imgQUITTER.Name = "imgQUITTER"
        Me.imgQUITTER.Size = New System.Drawing.Size(32, 32)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(32, 32)
        '
        Me.lblNomGam.Location = New System.Drawing.Point(8, 44)
        Me.lblNomGam.Name = "lblNomGam"
        Me.lblNomGam.Size = New System.Drawing.Size(360, 18)
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Location = New System.Drawing.Point(8, 66)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(360, 120)
        '
        Me._SSTab1_TabPage0.Controls.Add(Me.chg_Mat)
        Me._SSTab1_TabPage0.Controls.Add(Me.lblMat)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmbMat)
        Me._SSTab1_TabPage0.Controls.Add(Me.chg_Prix)
        Me._SSTab1_TabPage0.Controls.Add(Me.lblPrix)
        Me._SSTab1_TabPage0.Controls.Add(Me.txtPrix)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmbModePrix)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Text = "Matériau et prix"
        '
        Me.chg_Mat.Location = New System.Drawing.Point(6, 14)
        Me.chg_Mat.Name = "chg_Mat"
        Me.chg_Mat.Size = New System.Drawing.Size(16, 16)
        Me.lblMat.Location = New System.Drawing.Point(26, 14)
        Me.lblMat.Name = "lblMat"
        Me.lblMat.Size = New System.Drawing.Size(110, 18)
        Me.lblMat.Text = "#-549#''Matériau"
        Me.cmbMat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMat.Location = New System.Drawing.Point(140, 10)
        Me.cmbMat.Name = "cmbMat"
        Me.cmbMat.Size = New System.Drawing.Size(200, 21)
        '
        Me.chg_Prix.Location = New System.Drawing.Point(6, 48)
        Me.chg_Prix.Name = "chg_Prix"
        Me.chg_Prix.Size = New System.Drawing.Size(16, 16)
        Me.lblPrix.Location = New System.Drawing.Point(26, 48)
        Me.lblPrix.Name = "lblPrix"
        Me.lblPrix.Size = New System.Drawing.Size(110, 18)
        Me.lblPrix.Text = "Prix par défaut"
        Me.txtPrix.Location = New System.Drawing.Point(140, 44)
        Me.txtPrix.Name = "txtPrix"
        Me.txtPrix.Size = New System.Drawing.Size(90, 20)
        Me.cmbModePrix.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModePrix.Location = New System.Drawing.Point(240, 44)
        Me.cmbModePrix.Name = "cmbModePrix"
        Me.cmbModePrix.Size = New System.Drawing.Size(100, 21)
        '
        Me._SSTab1_TabPage1.Controls.Add(Me.lblMiniPou)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbMiniPou)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblMiniPot)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbMiniPot)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Text = "Profil mini / optim"
        '
        Me.lblMiniPou.Location = New System.Drawing.Point(6, 14)
        Me.lblMiniPou.Name = "lblMiniPou"
        Me.lblMiniPou.Size = New System.Drawing.Size(130, 18)
        Me.lblMiniPou.Text = "Poutres"
        Me.cmbMiniPou.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMiniPou.Location = New System.Drawing.Point(140, 10)
        Me.cmbMiniPou.Name = "cmbMiniPou"
        Me.cmbMiniPou.Size = New System.Drawing.Size(200, 21)
        Me.lblMiniPot.Location = New System.Drawing.Point(6, 48)
        Me.lblMiniPot.Name = "lblMiniPot"
        Me.lblMiniPot.Size = New System.Drawing.Size(130, 18)
        Me.lblMiniPot.Text = "Poteaux"
        Me.cmbMiniPot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMiniPot.Location = New System.Drawing.Point(140, 44)
        Me.cmbMiniPot.Name = "cmbMiniPot"
        Me.cmbMiniPot.Size = New System.Drawing.Size(200, 21)
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(376, 194)
        Me.Controls.Add(Me.imgQUITTER)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.lblNomGam)
        Me.Controls.Add(Me.SSTab1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PROP_GAM"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "PROP_GAM"
        Me.Text = "Gamme de profilés"
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._SSTab1_TabPage0.PerformLayout()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me.SSTab1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
End Class
