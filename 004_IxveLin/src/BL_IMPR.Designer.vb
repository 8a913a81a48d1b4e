<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL_IMPR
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
    Public WithEvents lblTYP As System.Windows.Forms.Label
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents tabGEN As System.Windows.Forms.TabPage
    Public WithEvents tabENC As System.Windows.Forms.TabPage
    Public WithEvents tabTUB As System.Windows.Forms.TabPage
    ' note options common to every joint type (AttOptED)
    Public WithEvents lbl_Données As System.Windows.Forms.Label
    Public WithEvents lbl_Resultats As System.Windows.Forms.Label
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
    ' encastrement (BL01)
    Public WithEvents chg_ENC_Don As System.Windows.Forms.CheckBox
    Public WithEvents chg_ENC_DonAtt As System.Windows.Forms.CheckBox
    Public WithEvents chg_ENC_Res As System.Windows.Forms.CheckBox
    Public WithEvents chg_ENC_ResNorm As System.Windows.Forms.CheckBox
    Public WithEvents chg_ENC_ResSoud As System.Windows.Forms.CheckBox
    Public WithEvents chg_ENC_ResBou As System.Windows.Forms.CheckBox
    Public WithEvents chg_ENC_VerifBouOrdi As System.Windows.Forms.CheckBox
    Public WithEvents chg_ENC_LstCmbAuto As System.Windows.Forms.CheckBox
    Public WithEvents chg_ENC_Conseils As System.Windows.Forms.CheckBox
    ' tubes (BL05)
    Public WithEvents chg_TUB_EffMaxElt As System.Windows.Forms.CheckBox
    Public WithEvents chg_TUB_EffMaxCmb As System.Windows.Forms.CheckBox
    Public WithEvents chg_TUB_Recap As System.Windows.Forms.CheckBox
    Public WithEvents chg_TUB_Calcul As System.Windows.Forms.CheckBox

    Private Function NewChk(ByVal parent As System.Windows.Forms.Control, ByVal name As String, ByVal text As String, ByVal x As Integer, ByVal y As Integer) As System.Windows.Forms.CheckBox
        Dim c As New System.Windows.Forms.CheckBox
        c.Name = name
        c.Text = text
        c.Location = New System.Drawing.Point(x, y)
        c.Size = New System.Drawing.Size(260, 18)
        parent.Controls.Add(c)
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
        Me.lblTYP = New System.Windows.Forms.Label
        Me.lblTYP.Name = "lblTYP"
        Me.lblTYP.Location = New System.Drawing.Point(176, 10)
        Me.lblTYP.Size = New System.Drawing.Size(380, 18)
        Me.Controls.Add(Me.lblTYP)

        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.Location = New System.Drawing.Point(8, 36)
        Me.SSTab1.Size = New System.Drawing.Size(560, 336)
        Me.tabGEN = New System.Windows.Forms.TabPage("Note")
        Me.tabENC = New System.Windows.Forms.TabPage("Encastrement")
        Me.tabTUB = New System.Windows.Forms.TabPage("Tubes")
        Me.tabGEN.Name = "tabGEN" : Me.tabENC.Name = "tabENC" : Me.tabTUB.Name = "tabTUB"
        Me.SSTab1.TabPages.AddRange(New System.Windows.Forms.TabPage() {Me.tabGEN, Me.tabENC, Me.tabTUB})
        Me.Controls.Add(Me.SSTab1)

        Me.lbl_Données = New System.Windows.Forms.Label
        Me.lbl_Données.Name = "lbl_Données"
        Me.lbl_Données.Text = "Données"
        Me.lbl_Données.Font = New System.Drawing.Font(Me.lbl_Données.Font, System.Drawing.FontStyle.Bold)
        Me.lbl_Données.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_Données.Location = New System.Drawing.Point(8, 8)
        Me.lbl_Données.Size = New System.Drawing.Size(260, 18)
        Me.tabGEN.Controls.Add(Me.lbl_Données)
        Me.chg_Gen = NewChk(Me.tabGEN, "chg_Gen", "Généralités", 16, 30)
        Me.chg_Lieu = NewChk(Me.tabGEN, "chg_Lieu", "Lieux des attaches", 16, 52)
        Me.chg_BarSec = NewChk(Me.tabGEN, "chg_BarSec", "Sections des barres", 16, 74)
        Me.chg_BarSecMat = NewChk(Me.tabGEN, "chg_BarSecMat", "Matériaux des barres", 16, 96)
        Me.chg_CHAgen = NewChk(Me.tabGEN, "chg_CHAgen", "Cas de charges", 16, 118)
        Me.chg_CHAeff1 = NewChk(Me.tabGEN, "chg_CHAeff1", "Efforts par cas", 16, 140)
        Me.chg_CHAeff2 = NewChk(Me.tabGEN, "chg_CHAeff2", "Efforts par barre", 16, 162)
        Me.chg_CmbPerso = NewChk(Me.tabGEN, "chg_CmbPerso", "Combinaisons personnalisées", 16, 184)
        Me.chg_Pieces = NewChk(Me.tabGEN, "chg_Pieces", "Pièces", 16, 206)
        Me.lbl_Resultats = New System.Windows.Forms.Label
        Me.lbl_Resultats.Name = "lbl_Resultats"
        Me.lbl_Resultats.Text = "Résultats"
        Me.lbl_Resultats.Font = New System.Drawing.Font(Me.lbl_Resultats.Font, System.Drawing.FontStyle.Bold)
        Me.lbl_Resultats.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_Resultats.Location = New System.Drawing.Point(284, 8)
        Me.lbl_Resultats.Size = New System.Drawing.Size(260, 18)
        Me.tabGEN.Controls.Add(Me.lbl_Resultats)
        Me.chg_CmbAuto = NewChk(Me.tabGEN, "chg_CmbAuto", "Combinaisons automatiques", 292, 30)
        Me.chg_EffMax = NewChk(Me.tabGEN, "chg_EffMax", "Efforts maximaux", 292, 52)
        Me.chg_LstErr = NewChk(Me.tabGEN, "chg_LstErr", "Liste des erreurs", 292, 74)
        Me.chg_MetreBOU = NewChk(Me.tabGEN, "chg_MetreBOU", "Liste des boulons", 292, 96)
        Me.chg_MetreSEC = NewChk(Me.tabGEN, "chg_MetreSEC", "Liste des sections", 292, 118)

        Me.chg_ENC_Don = NewChk(Me.tabENC, "chg_ENC_Don", "Données", 16, 12)
        Me.chg_ENC_DonAtt = NewChk(Me.tabENC, "chg_ENC_DonAtt", "Données de l'attache", 16, 34)
        Me.chg_ENC_Res = NewChk(Me.tabENC, "chg_ENC_Res", "Résultats acier", 16, 56)
        Me.chg_ENC_ResNorm = NewChk(Me.tabENC, "chg_ENC_ResNorm", "Vérification des normes", 16, 78)
        Me.chg_ENC_ResSoud = NewChk(Me.tabENC, "chg_ENC_ResSoud", "Dimensionnement des soudures", 16, 100)
        Me.chg_ENC_ResBou = NewChk(Me.tabENC, "chg_ENC_ResBou", "Vérification des boulons", 16, 122)
        Me.chg_ENC_VerifBouOrdi = NewChk(Me.tabENC, "chg_ENC_VerifBouOrdi", "Vérification des boulons ordinaires", 16, 144)
        Me.chg_ENC_LstCmbAuto = NewChk(Me.tabENC, "chg_ENC_LstCmbAuto", "Liste des combinaisons automatiques", 16, 166)
        Me.chg_ENC_Conseils = NewChk(Me.tabENC, "chg_ENC_Conseils", "Conseils", 16, 188)

        Me.chg_TUB_EffMaxElt = NewChk(Me.tabTUB, "chg_TUB_EffMaxElt", "Efforts maximaux par élément", 16, 12)
        Me.chg_TUB_EffMaxCmb = NewChk(Me.tabTUB, "chg_TUB_EffMaxCmb", "Efforts maximaux par combinaison", 16, 34)
        Me.chg_TUB_Recap = NewChk(Me.tabTUB, "chg_TUB_Recap", "Récapitulatif", 16, 56)
        Me.chg_TUB_Calcul = NewChk(Me.tabTUB, "chg_TUB_Calcul", "Détail du calcul", 16, 78)

        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(576, 380)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "BL_IMPR"
        Me.Text = "Options d'édition de la note"
        Me.ResumeLayout(False)
    End Sub
End Class
