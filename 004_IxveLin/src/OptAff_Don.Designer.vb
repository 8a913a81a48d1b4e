<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptAff_Don
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
    Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents pnlOpt As System.Windows.Forms.Panel
    Public WithEvents chkAxe As System.Windows.Forms.CheckBox
    Public WithEvents chkWld As System.Windows.Forms.CheckBox
    Public WithEvents chkNotas As System.Windows.Forms.CheckBox
    Public WithEvents lblInterligne As System.Windows.Forms.Label
    Public WithEvents txtInterligne As System.Windows.Forms.TextBox
    Public WithEvents chkCota As System.Windows.Forms.CheckBox
    Public WithEvents lblCotaCsize As System.Windows.Forms.Label
    Public WithEvents txtCotaCsize As System.Windows.Forms.TextBox
    Public WithEvents lblCotaCourt As System.Windows.Forms.Label
    Public WithEvents txtCotaCourt As System.Windows.Forms.TextBox
    Public WithEvents lblNbErr As System.Windows.Forms.Label
    Public WithEvents txtNbErr As System.Windows.Forms.TextBox
    Public WithEvents lblTitre As System.Windows.Forms.Label
    Public WithEvents txtTitre As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgQUITTER = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me.pnlOpt = New System.Windows.Forms.Panel
        Me.chkAxe = New System.Windows.Forms.CheckBox
        Me.chkWld = New System.Windows.Forms.CheckBox
        Me.chkNotas = New System.Windows.Forms.CheckBox
        Me.lblInterligne = New System.Windows.Forms.Label
        Me.txtInterligne = New System.Windows.Forms.TextBox
        Me.chkCota = New System.Windows.Forms.CheckBox
        Me.lblCotaCsize = New System.Windows.Forms.Label
        Me.txtCotaCsize = New System.Windows.Forms.TextBox
        Me.lblCotaCourt = New System.Windows.Forms.Label
        Me.txtCotaCourt = New System.Windows.Forms.TextBox
        Me.lblNbErr = New System.Windows.Forms.Label
        Me.txtNbErr = New System.Windows.Forms.TextBox
        Me.lblTitre = New System.Windows.Forms.Label
        Me.txtTitre = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        Me.imgQUITTER.Name = "imgQUITTER"
        Me.imgQUITTER.Size = New System.Drawing.Size(32, 32)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(32, 32)
        ' The tabs only choose the joint type; the options below them belong to that type.
        Me.SSTab1.Location = New System.Drawing.Point(8, 44)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.Size = New System.Drawing.Size(360, 24)
        Me.pnlOpt.Location = New System.Drawing.Point(8, 70)
        Me.pnlOpt.Name = "pnlOpt"
        Me.pnlOpt.Size = New System.Drawing.Size(360, 190)
        Me.chkAxe.Name = "chkAxe"
        Me.chkAxe.Location = New System.Drawing.Point(8, 10)
        Me.chkAxe.Size = New System.Drawing.Size(200, 20)
        Me.chkAxe.Text = "#-125#''Axes"
        Me.pnlOpt.Controls.Add(Me.chkAxe)
        Me.chkWld.Name = "chkWld"
        Me.chkWld.Location = New System.Drawing.Point(8, 34)
        Me.chkWld.Size = New System.Drawing.Size(200, 20)
        Me.chkWld.Text = "#-757#''soudures"
        Me.pnlOpt.Controls.Add(Me.chkWld)
        Me.chkNotas.Name = "chkNotas"
        Me.chkNotas.Location = New System.Drawing.Point(8, 58)
        Me.chkNotas.Size = New System.Drawing.Size(120, 20)
        Me.chkNotas.Text = "#-854#''notas"
        Me.pnlOpt.Controls.Add(Me.chkNotas)
        Me.lblInterligne.Name = "lblInterligne"
        Me.lblInterligne.Location = New System.Drawing.Point(140, 60)
        Me.lblInterligne.Size = New System.Drawing.Size(80, 20)
        Me.lblInterligne.Text = "Interlignes"
        Me.pnlOpt.Controls.Add(Me.lblInterligne)
        Me.txtInterligne.Name = "txtInterligne"
        Me.txtInterligne.Location = New System.Drawing.Point(230, 56)
        Me.txtInterligne.Size = New System.Drawing.Size(60, 20)
        Me.pnlOpt.Controls.Add(Me.txtInterligne)
        Me.chkCota.Name = "chkCota"
        Me.chkCota.Location = New System.Drawing.Point(8, 82)
        Me.chkCota.Size = New System.Drawing.Size(120, 20)
        Me.chkCota.Text = "#-447#''cotations"
        Me.pnlOpt.Controls.Add(Me.chkCota)
        Me.lblCotaCsize.Name = "lblCotaCsize"
        Me.lblCotaCsize.Location = New System.Drawing.Point(140, 84)
        Me.lblCotaCsize.Size = New System.Drawing.Size(80, 20)
        Me.lblCotaCsize.Text = "Taille texte"
        Me.pnlOpt.Controls.Add(Me.lblCotaCsize)
        Me.txtCotaCsize.Name = "txtCotaCsize"
        Me.txtCotaCsize.Location = New System.Drawing.Point(230, 80)
        Me.txtCotaCsize.Size = New System.Drawing.Size(60, 20)
        Me.pnlOpt.Controls.Add(Me.txtCotaCsize)
        Me.lblCotaCourt.Name = "lblCotaCourt"
        Me.lblCotaCourt.Location = New System.Drawing.Point(140, 108)
        Me.lblCotaCourt.Size = New System.Drawing.Size(80, 20)
        Me.lblCotaCourt.Text = "Longueur mini"
        Me.pnlOpt.Controls.Add(Me.lblCotaCourt)
        Me.txtCotaCourt.Name = "txtCotaCourt"
        Me.txtCotaCourt.Location = New System.Drawing.Point(230, 104)
        Me.txtCotaCourt.Size = New System.Drawing.Size(60, 20)
        Me.pnlOpt.Controls.Add(Me.txtCotaCourt)
        Me.lblNbErr.Name = "lblNbErr"
        Me.lblNbErr.Location = New System.Drawing.Point(8, 134)
        Me.lblNbErr.Size = New System.Drawing.Size(200, 20)
        Me.lblNbErr.Text = "Nombre d'erreurs affichées"
        Me.pnlOpt.Controls.Add(Me.lblNbErr)
        Me.txtNbErr.Name = "txtNbErr"
        Me.txtNbErr.Location = New System.Drawing.Point(230, 130)
        Me.txtNbErr.Size = New System.Drawing.Size(60, 20)
        Me.pnlOpt.Controls.Add(Me.txtNbErr)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Location = New System.Drawing.Point(8, 160)
        Me.lblTitre.Size = New System.Drawing.Size(120, 20)
        Me.lblTitre.Text = "Titre du dessin"
        Me.pnlOpt.Controls.Add(Me.lblTitre)
        Me.txtTitre.Name = "txtTitre"
        Me.txtTitre.Location = New System.Drawing.Point(140, 156)
        Me.txtTitre.Size = New System.Drawing.Size(200, 20)
        Me.pnlOpt.Controls.Add(Me.txtTitre)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(376, 268)
        Me.Controls.Add(Me.imgQUITTER)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.pnlOpt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptAff_Don"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "OptAff_Don"
        Me.Text = "Options d'affichage des données"
        Me.ResumeLayout(False)
    End Sub
End Class
