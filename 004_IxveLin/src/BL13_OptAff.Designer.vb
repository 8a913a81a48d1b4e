<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class BL13_OptAff
    Inherits System.Windows.Forms.Form
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
    Public WithEvents imgAPPLIQUER As System.Windows.Forms.PictureBox
    Public WithEvents imgAUTOCALCUL_ON As System.Windows.Forms.PictureBox
    Public WithEvents imgAUTOCALCUL_OFF As System.Windows.Forms.PictureBox
    Public WithEvents imgSAVE As System.Windows.Forms.PictureBox
    Public WithEvents imgLOAD As System.Windows.Forms.PictureBox
    Public WithEvents imgTPL As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents cmbModeDessin As System.Windows.Forms.ComboBox
    Public WithEvents cmbVPLA_Pos As System.Windows.Forms.ComboBox
    Public WithEvents chk_Notas As System.Windows.Forms.CheckBox
    Public WithEvents chk_AffCota As System.Windows.Forms.CheckBox
    Public WithEvents chk_AffPlaquettes As System.Windows.Forms.CheckBox
    Public WithEvents chk_Elev_Cot_BCH As System.Windows.Forms.CheckBox
    Public WithEvents chk_Elev_AffCot_BarAncr As System.Windows.Forms.CheckBox
    Public WithEvents chk_Dessus_secPOT As System.Windows.Forms.CheckBox
    Public WithEvents chk_Dessus_secBCH As System.Windows.Forms.CheckBox

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim lblModeDessin As New System.Windows.Forms.Label
        Dim lblVPLA_Pos As New System.Windows.Forms.Label
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.imgAPPLIQUER = New System.Windows.Forms.PictureBox
        Me.imgAUTOCALCUL_ON = New System.Windows.Forms.PictureBox
        Me.imgAUTOCALCUL_OFF = New System.Windows.Forms.PictureBox
        Me.imgSAVE = New System.Windows.Forms.PictureBox
        Me.imgLOAD = New System.Windows.Forms.PictureBox
        Me.imgTPL = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.cmbModeDessin = New System.Windows.Forms.ComboBox
        Me.cmbVPLA_Pos = New System.Windows.Forms.ComboBox
        Me.chk_Notas = New System.Windows.Forms.CheckBox
        Me.chk_AffCota = New System.Windows.Forms.CheckBox
        Me.chk_AffPlaquettes = New System.Windows.Forms.CheckBox
        Me.chk_Elev_Cot_BCH = New System.Windows.Forms.CheckBox
        Me.chk_Elev_AffCot_BarAncr = New System.Windows.Forms.CheckBox
        Me.chk_Dessus_secPOT = New System.Windows.Forms.CheckBox
        Me.chk_Dessus_secBCH = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Location = New System.Drawing.Point(4, 4)
        Me.imgQUIT.Size = New System.Drawing.Size(24, 24)
        Me.imgQUIT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgQUIT)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Location = New System.Drawing.Point(32, 4)
        Me.imgVALIDER.Size = New System.Drawing.Size(24, 24)
        Me.imgVALIDER.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgVALIDER)
        Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
        Me.imgAPPLIQUER.Location = New System.Drawing.Point(60, 4)
        Me.imgAPPLIQUER.Size = New System.Drawing.Size(24, 24)
        Me.imgAPPLIQUER.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgAPPLIQUER)
        Me.imgAUTOCALCUL_ON.Name = "imgAUTOCALCUL_ON"
        Me.imgAUTOCALCUL_ON.Location = New System.Drawing.Point(88, 4)
        Me.imgAUTOCALCUL_ON.Size = New System.Drawing.Size(24, 24)
        Me.imgAUTOCALCUL_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgAUTOCALCUL_ON.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgAUTOCALCUL_ON)
        Me.imgAUTOCALCUL_OFF.Name = "imgAUTOCALCUL_OFF"
        Me.imgAUTOCALCUL_OFF.Location = New System.Drawing.Point(116, 4)
        Me.imgAUTOCALCUL_OFF.Size = New System.Drawing.Size(24, 24)
        Me.imgAUTOCALCUL_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgAUTOCALCUL_OFF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgAUTOCALCUL_OFF)
        Me.imgSAVE.Name = "imgSAVE"
        Me.imgSAVE.Location = New System.Drawing.Point(144, 4)
        Me.imgSAVE.Size = New System.Drawing.Size(24, 24)
        Me.imgSAVE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgSAVE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgSAVE)
        Me.imgLOAD.Name = "imgLOAD"
        Me.imgLOAD.Location = New System.Drawing.Point(172, 4)
        Me.imgLOAD.Size = New System.Drawing.Size(24, 24)
        Me.imgLOAD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgLOAD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgLOAD)
        Me.imgTPL.Name = "imgTPL"
        Me.imgTPL.Location = New System.Drawing.Point(200, 4)
        Me.imgTPL.Size = New System.Drawing.Size(24, 24)
        Me.imgTPL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgTPL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgTPL)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Location = New System.Drawing.Point(228, 4)
        Me.imgAIDE.Size = New System.Drawing.Size(24, 24)
        Me.imgAIDE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgAIDE)
        lblModeDessin.Name = "lblModeDessin"
        lblModeDessin.Location = New System.Drawing.Point(8, 43)
        lblModeDessin.Size = New System.Drawing.Size(150, 17)
        lblModeDessin.Text = "Dessin"
        Me.Controls.Add(lblModeDessin)
        Me.cmbModeDessin.Name = "cmbModeDessin"
        Me.cmbModeDessin.Location = New System.Drawing.Point(160, 40)
        Me.cmbModeDessin.Size = New System.Drawing.Size(170, 21)
        Me.cmbModeDessin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.Add(Me.cmbModeDessin)
        lblVPLA_Pos.Name = "lblVPLA_Pos"
        lblVPLA_Pos.Location = New System.Drawing.Point(8, 69)
        lblVPLA_Pos.Size = New System.Drawing.Size(150, 17)
        lblVPLA_Pos.Text = "Vue de la platine"
        Me.Controls.Add(lblVPLA_Pos)
        Me.cmbVPLA_Pos.Name = "cmbVPLA_Pos"
        Me.cmbVPLA_Pos.Location = New System.Drawing.Point(160, 66)
        Me.cmbVPLA_Pos.Size = New System.Drawing.Size(170, 21)
        Me.cmbVPLA_Pos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.Add(Me.cmbVPLA_Pos)
        Me.chk_Notas.Name = "chk_Notas"
        Me.chk_Notas.Location = New System.Drawing.Point(8, 92)
        Me.chk_Notas.Size = New System.Drawing.Size(330, 20)
        Me.chk_Notas.Text = "Notas"
        Me.Controls.Add(Me.chk_Notas)
        Me.chk_AffCota.Name = "chk_AffCota"
        Me.chk_AffCota.Location = New System.Drawing.Point(8, 116)
        Me.chk_AffCota.Size = New System.Drawing.Size(330, 20)
        Me.chk_AffCota.Text = "Cotations"
        Me.Controls.Add(Me.chk_AffCota)
        Me.chk_AffPlaquettes.Name = "chk_AffPlaquettes"
        Me.chk_AffPlaquettes.Location = New System.Drawing.Point(8, 140)
        Me.chk_AffPlaquettes.Size = New System.Drawing.Size(330, 20)
        Me.chk_AffPlaquettes.Text = "Plaquettes de scellement"
        Me.Controls.Add(Me.chk_AffPlaquettes)
        Me.chk_Elev_Cot_BCH.Name = "chk_Elev_Cot_BCH"
        Me.chk_Elev_Cot_BCH.Location = New System.Drawing.Point(8, 164)
        Me.chk_Elev_Cot_BCH.Size = New System.Drawing.Size(330, 20)
        Me.chk_Elev_Cot_BCH.Text = "Elévation : cote de la bêche"
        Me.Controls.Add(Me.chk_Elev_Cot_BCH)
        Me.chk_Elev_AffCot_BarAncr.Name = "chk_Elev_AffCot_BarAncr"
        Me.chk_Elev_AffCot_BarAncr.Location = New System.Drawing.Point(8, 188)
        Me.chk_Elev_AffCot_BarAncr.Size = New System.Drawing.Size(330, 20)
        Me.chk_Elev_AffCot_BarAncr.Text = "Elévation : cotes des tiges"
        Me.Controls.Add(Me.chk_Elev_AffCot_BarAncr)
        Me.chk_Dessus_secPOT.Name = "chk_Dessus_secPOT"
        Me.chk_Dessus_secPOT.Location = New System.Drawing.Point(8, 212)
        Me.chk_Dessus_secPOT.Size = New System.Drawing.Size(330, 20)
        Me.chk_Dessus_secPOT.Text = "Dessus : section du poteau"
        Me.Controls.Add(Me.chk_Dessus_secPOT)
        Me.chk_Dessus_secBCH.Name = "chk_Dessus_secBCH"
        Me.chk_Dessus_secBCH.Location = New System.Drawing.Point(8, 236)
        Me.chk_Dessus_secBCH.Size = New System.Drawing.Size(330, 20)
        Me.chk_Dessus_secBCH.Text = "Dessus : section de la bêche"
        Me.Controls.Add(Me.chk_Dessus_secBCH)
        Me.KeyPreview = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ClientSize = New System.Drawing.Size(340, 270)
        Me.Text = "Pied tube circulaire - options d'affichage"
        Me.Name = "BL13_OptAff"
        Me.ResumeLayout(False)
    End Sub
End Class
