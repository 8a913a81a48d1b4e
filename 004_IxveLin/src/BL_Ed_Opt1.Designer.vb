<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL_Ed_Opt1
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
    Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
    Public WithEvents imgMINI As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents lstTYP As System.Windows.Forms.ListBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents chg_Gen As System.Windows.Forms.CheckBox
    Public WithEvents chg_Lieu As System.Windows.Forms.CheckBox
    Public WithEvents chg_BarSec As System.Windows.Forms.CheckBox
    Public WithEvents chg_BarSecMat As System.Windows.Forms.CheckBox
    Public WithEvents chg_CHAgen As System.Windows.Forms.CheckBox
    Public WithEvents chg_CHAeff1 As System.Windows.Forms.CheckBox
    Public WithEvents chg_CHAeff2 As System.Windows.Forms.CheckBox
    Public WithEvents chg_CmbPerso As System.Windows.Forms.CheckBox
    Public WithEvents chg_CmbAuto As System.Windows.Forms.CheckBox
    Public WithEvents chg_EffMax As System.Windows.Forms.CheckBox
    Public WithEvents chg_LstErr As System.Windows.Forms.CheckBox
    Public WithEvents chg_MetreBOU As System.Windows.Forms.CheckBox
    Public WithEvents chg_MetreSEC As System.Windows.Forms.CheckBox
    Public WithEvents chg_Pieces As System.Windows.Forms.CheckBox

    Private Function NewChk(ByVal name As String, ByVal text As String, ByVal x As Integer, ByVal y As Integer) As System.Windows.Forms.CheckBox
        Dim c As New System.Windows.Forms.CheckBox
        c.Name = name
        c.Text = text
        c.ThreeState = True
        c.Location = New System.Drawing.Point(x, y)
        c.Size = New System.Drawing.Size(230, 18)
        Me.Frame1.Controls.Add(c)
        Return c
    End Function

    Private Function NewImg(ByVal name As String, ByVal x As Integer) As System.Windows.Forms.PictureBox
        Dim p As New System.Windows.Forms.PictureBox
        p.Name = name
        p.Location = New System.Drawing.Point(x, 4)
        p.Size = New System.Drawing.Size(25, 25)
        p.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(p)
        Return p
    End Function

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        Me.imgQUIT = NewImg("imgQUIT", 8)
        Me.imgVALIDE = NewImg("imgVALIDE", 40)
        Me.imgMAXI = NewImg("imgMAXI", 72)
        Me.imgMINI = NewImg("imgMINI", 104)
        Me.imgAIDE = NewImg("imgAIDE", 136)

        Me.lstTYP = New System.Windows.Forms.ListBox
        Me.lstTYP.Name = "lstTYP"
        Me.lstTYP.Location = New System.Drawing.Point(8, 36)
        Me.lstTYP.Size = New System.Drawing.Size(200, 290)
        Me.lstTYP.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.Controls.Add(Me.lstTYP)

        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Text = "Chapitres de la note"
        Me.Frame1.Location = New System.Drawing.Point(216, 32)
        Me.Frame1.Size = New System.Drawing.Size(250, 340)
        Me.Controls.Add(Me.Frame1)
        Me.chg_Gen = NewChk("chg_Gen", "Généralités", 10, 20)
        Me.chg_Lieu = NewChk("chg_Lieu", "Lieux des attaches", 10, 42)
        Me.chg_BarSec = NewChk("chg_BarSec", "Sections des barres", 10, 64)
        Me.chg_BarSecMat = NewChk("chg_BarSecMat", "Matériaux des barres", 10, 86)
        Me.chg_CHAgen = NewChk("chg_CHAgen", "Cas de charges", 10, 108)
        Me.chg_CHAeff1 = NewChk("chg_CHAeff1", "Efforts par cas", 10, 130)
        Me.chg_CHAeff2 = NewChk("chg_CHAeff2", "Efforts par barre", 10, 152)
        Me.chg_CmbPerso = NewChk("chg_CmbPerso", "Combinaisons personnalisées", 10, 174)
        Me.chg_CmbAuto = NewChk("chg_CmbAuto", "Combinaisons automatiques", 10, 196)
        Me.chg_EffMax = NewChk("chg_EffMax", "Efforts maximaux", 10, 218)
        Me.chg_LstErr = NewChk("chg_LstErr", "Liste des erreurs", 10, 240)
        Me.chg_MetreBOU = NewChk("chg_MetreBOU", "Liste des boulons", 10, 262)
        Me.chg_MetreSEC = NewChk("chg_MetreSEC", "Liste des sections", 10, 284)
        Me.chg_Pieces = NewChk("chg_Pieces", "Pièces", 10, 306)

        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(476, 380)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "BL_Ed_Opt1"
        Me.Text = "Options d'édition des attaches"
        Me.ResumeLayout(False)
    End Sub
End Class
