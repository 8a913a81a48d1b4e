Partial Class BL12
    Inherits System.Windows.Forms.Form
    ' The controls the form's code reads and writes that BL12.Designer.vb does not declare, and
    ' the creation and placing of every control.
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents txtTitre_Etude As System.Windows.Forms.TextBox
    Public WithEvents txtTitre_Structure As System.Windows.Forms.TextBox
    Public WithEvents txtTitre_Attache As System.Windows.Forms.TextBox
    Public WithEvents txtRepChapitre As System.Windows.Forms.TextBox
    Public WithEvents txtRepChapitr2 As System.Windows.Forms.TextBox
    Public WithEvents lblOptEd As System.Windows.Forms.Label
    Public WithEvents lblPOTSEC As System.Windows.Forms.Label
    Public WithEvents cmdPOTsec As System.Windows.Forms.Label
    Public WithEvents imgPSEC_Moins As System.Windows.Forms.PictureBox
    Public WithEvents imgPSEC_PLUS As System.Windows.Forms.PictureBox
    Public WithEvents cmbPOTmat As System.Windows.Forms.ComboBox
    Public WithEvents txtPLA_h As System.Windows.Forms.TextBox
    Public WithEvents cmbPLA_E As System.Windows.Forms.ComboBox
    Public WithEvents cmbEPRE As System.Windows.Forms.ComboBox
    Public WithEvents cmbECAL As System.Windows.Forms.ComboBox

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        ' The change handlers return at once while InitializeComponent sets the controls.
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
        Dim lblTitre_Etude As New System.Windows.Forms.Label
        Dim lblTitre_Structure As New System.Windows.Forms.Label
        Dim lblTitre_Attache As New System.Windows.Forms.Label
        Dim lblRepChapitre As New System.Windows.Forms.Label
        Dim lblPOTmat As New System.Windows.Forms.Label
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.imgAPPLIQUER = New System.Windows.Forms.PictureBox
        Me.imgAUTOCALCUL_ON = New System.Windows.Forms.PictureBox
        Me.imgAUTOCALCUL_OFF = New System.Windows.Forms.PictureBox
        Me.imgSAVE = New System.Windows.Forms.PictureBox
        Me.imgEFFORTS = New System.Windows.Forms.PictureBox
        Me.imgNOTE = New System.Windows.Forms.PictureBox
        Me.imgTRACER = New System.Windows.Forms.PictureBox
        Me.imgVISION = New System.Windows.Forms.PictureBox
        Me.imgDISP = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
        Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage
        Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage
        Me._SSTab1_TabPage5 = New System.Windows.Forms.TabPage
        Me.txtTitre_Etude = New System.Windows.Forms.TextBox
        Me.txtTitre_Structure = New System.Windows.Forms.TextBox
        Me.txtTitre_Attache = New System.Windows.Forms.TextBox
        Me.txtRepChapitre = New System.Windows.Forms.TextBox
        Me.txtRepChapitr2 = New System.Windows.Forms.TextBox
        Me.lblOptEd = New System.Windows.Forms.Label
        Me.lblPOTSEC = New System.Windows.Forms.Label
        Me.cmdPOTsec = New System.Windows.Forms.Label
        Me.imgPSEC_Moins = New System.Windows.Forms.PictureBox
        Me.imgPSEC_PLUS = New System.Windows.Forms.PictureBox
        Me.cmbPOTmat = New System.Windows.Forms.ComboBox
        Me.lblPLAMAT = New System.Windows.Forms.Label
        Me.cmbPLAmat = New System.Windows.Forms.ComboBox
        Me.lblPLAREV = New System.Windows.Forms.Label
        Me.cmbPLArev = New System.Windows.Forms.ComboBox
        Me.lblPLA_h = New System.Windows.Forms.Label
        Me.txtPLA_h = New System.Windows.Forms.TextBox
        Me.lblPLA_b = New System.Windows.Forms.Label
        Me.txtPLA_b = New System.Windows.Forms.TextBox
        Me._URTF_DIM_1 = New System.Windows.Forms.Label
        Me.lbl_PLA_e = New System.Windows.Forms.Label
        Me.cmbPLA_E = New System.Windows.Forms.ComboBox
        Me._URTF_DIM_5 = New System.Windows.Forms.Label
        Me.imgPREDIM_EPLA = New System.Windows.Forms.PictureBox
        Me.lblEPRE = New System.Windows.Forms.Label
        Me.cmbEPRE = New System.Windows.Forms.ComboBox
        Me.lblEpPRE = New System.Windows.Forms.Label
        Me.lblECAL = New System.Windows.Forms.Label
        Me.cmbECAL = New System.Windows.Forms.ComboBox
        Me.lblTIG_mat = New System.Windows.Forms.Label
        Me.cmbTIG_CLS = New System.Windows.Forms.ComboBox
        Me.lblTIG_dia = New System.Windows.Forms.Label
        Me.cmbTIG_DIA = New System.Windows.Forms.ComboBox
        Me._URTF_DIM_0 = New System.Windows.Forms.Label
        Me.lblTYPE = New System.Windows.Forms.Label
        Me.cmbTIG_TYP = New System.Windows.Forms.ComboBox
        Me.lblADHERENCE = New System.Windows.Forms.Label
        Me.cmbTIG_ADHERENCE = New System.Windows.Forms.ComboBox
        Me.lblTIG_H = New System.Windows.Forms.Label
        Me.txtTIG_H = New System.Windows.Forms.TextBox
        Me._URTF_DIM_2 = New System.Windows.Forms.Label
        Me.lblTIG_ModeFlexion = New System.Windows.Forms.Label
        Me.cmbTIG_ModeFlexion = New System.Windows.Forms.ComboBox
        Me.lbl_Plaquettes = New System.Windows.Forms.Label
        Me.lbl_EpPlaquette = New System.Windows.Forms.Label
        Me.cmb_EpPlaquette = New System.Windows.Forms.ComboBox
        Me.lblPLAQUETTE_b = New System.Windows.Forms.Label
        Me.txtPLAQUETTE_b = New System.Windows.Forms.TextBox
        Me.lbl_SensCrosses = New System.Windows.Forms.Label
        Me.cmb_SensCrosses = New System.Windows.Forms.ComboBox
        Me.lblBCHSEC = New System.Windows.Forms.Label
        Me.cmdSECTION_BECHE = New System.Windows.Forms.Label
        Me.imgSEC_BECHE = New System.Windows.Forms.PictureBox
        Me.imgSEC_BECHE_Moins = New System.Windows.Forms.PictureBox
        Me.imgSEC_BECHE_PLUS = New System.Windows.Forms.PictureBox
        Me.lblBCHmat = New System.Windows.Forms.Label
        Me.cmbBCH_MAT = New System.Windows.Forms.ComboBox
        Me.lblBCH_lng = New System.Windows.Forms.Label
        Me.txtBCH_lng = New System.Windows.Forms.TextBox
        Me._URTF_DIM_3 = New System.Windows.Forms.Label
        Me.chk_BCH_tourner = New System.Windows.Forms.CheckBox
        Me.lblSML_mat = New System.Windows.Forms.Label
        Me.cmbSML_mat = New System.Windows.Forms.ComboBox
        Me.URTF_DIM = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.SuspendLayout()
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_0, CType(0, Short))
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_1, CType(1, Short))
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_2, CType(2, Short))
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_3, CType(3, Short))
        Me.URTF_DIM.SetIndex(Me._URTF_DIM_5, CType(5, Short))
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
        Me.imgEFFORTS.Name = "imgEFFORTS"
        Me.imgEFFORTS.Location = New System.Drawing.Point(172, 4)
        Me.imgEFFORTS.Size = New System.Drawing.Size(24, 24)
        Me.imgEFFORTS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgEFFORTS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgEFFORTS)
        Me.imgNOTE.Name = "imgNOTE"
        Me.imgNOTE.Location = New System.Drawing.Point(200, 4)
        Me.imgNOTE.Size = New System.Drawing.Size(24, 24)
        Me.imgNOTE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgNOTE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgNOTE)
        Me.imgTRACER.Name = "imgTRACER"
        Me.imgTRACER.Location = New System.Drawing.Point(228, 4)
        Me.imgTRACER.Size = New System.Drawing.Size(24, 24)
        Me.imgTRACER.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgTRACER.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgTRACER)
        Me.imgVISION.Name = "imgVISION"
        Me.imgVISION.Location = New System.Drawing.Point(256, 4)
        Me.imgVISION.Size = New System.Drawing.Size(24, 24)
        Me.imgVISION.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgVISION.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgVISION)
        Me.imgDISP.Name = "imgDISP"
        Me.imgDISP.Location = New System.Drawing.Point(284, 4)
        Me.imgDISP.Size = New System.Drawing.Size(24, 24)
        Me.imgDISP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgDISP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgDISP)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Location = New System.Drawing.Point(312, 4)
        Me.imgAIDE.Size = New System.Drawing.Size(24, 24)
        Me.imgAIDE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.imgAIDE)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.Location = New System.Drawing.Point(4, 34)
        Me.SSTab1.Size = New System.Drawing.Size(432, 360)
        Me.Controls.Add(Me.SSTab1)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(424, 334)
        Me._SSTab1_TabPage0.Text = "Général"
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(424, 334)
        Me._SSTab1_TabPage1.Text = "Poteau"
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(424, 334)
        Me._SSTab1_TabPage2.Text = "Platine"
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(424, 334)
        Me._SSTab1_TabPage3.Text = "Tiges"
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
        Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
        Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage4.Size = New System.Drawing.Size(424, 334)
        Me._SSTab1_TabPage4.Text = "Bêche"
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
        Me._SSTab1_TabPage5.Name = "_SSTab1_TabPage5"
        Me._SSTab1_TabPage5.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage5.Size = New System.Drawing.Size(424, 334)
        Me._SSTab1_TabPage5.Text = "Massif"
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage5)
        lblTitre_Etude.Name = "lblTitre_Etude"
        lblTitre_Etude.Location = New System.Drawing.Point(8, 13)
        lblTitre_Etude.Size = New System.Drawing.Size(138, 17)
        lblTitre_Etude.Text = "Etude"
        Me._SSTab1_TabPage0.Controls.Add(lblTitre_Etude)
        Me.txtTitre_Etude.Name = "txtTitre_Etude"
        Me.txtTitre_Etude.Location = New System.Drawing.Point(150, 10)
        Me.txtTitre_Etude.Size = New System.Drawing.Size(250, 21)
        Me.txtTitre_Etude.Text = ""
        Me._SSTab1_TabPage0.Controls.Add(Me.txtTitre_Etude)
        lblTitre_Structure.Name = "lblTitre_Structure"
        lblTitre_Structure.Location = New System.Drawing.Point(8, 39)
        lblTitre_Structure.Size = New System.Drawing.Size(138, 17)
        lblTitre_Structure.Text = "Structure"
        Me._SSTab1_TabPage0.Controls.Add(lblTitre_Structure)
        Me.txtTitre_Structure.Name = "txtTitre_Structure"
        Me.txtTitre_Structure.Location = New System.Drawing.Point(150, 36)
        Me.txtTitre_Structure.Size = New System.Drawing.Size(250, 21)
        Me.txtTitre_Structure.Text = ""
        Me._SSTab1_TabPage0.Controls.Add(Me.txtTitre_Structure)
        lblTitre_Attache.Name = "lblTitre_Attache"
        lblTitre_Attache.Location = New System.Drawing.Point(8, 65)
        lblTitre_Attache.Size = New System.Drawing.Size(138, 17)
        lblTitre_Attache.Text = "Attache"
        Me._SSTab1_TabPage0.Controls.Add(lblTitre_Attache)
        Me.txtTitre_Attache.Name = "txtTitre_Attache"
        Me.txtTitre_Attache.Location = New System.Drawing.Point(150, 62)
        Me.txtTitre_Attache.Size = New System.Drawing.Size(250, 21)
        Me.txtTitre_Attache.Text = ""
        Me._SSTab1_TabPage0.Controls.Add(Me.txtTitre_Attache)
        lblRepChapitre.Name = "lblRepChapitre"
        lblRepChapitre.Location = New System.Drawing.Point(8, 91)
        lblRepChapitre.Size = New System.Drawing.Size(138, 17)
        lblRepChapitre.Text = "Chapitre"
        Me._SSTab1_TabPage0.Controls.Add(lblRepChapitre)
        Me.txtRepChapitre.Name = "txtRepChapitre"
        Me.txtRepChapitre.Location = New System.Drawing.Point(150, 88)
        Me.txtRepChapitre.Size = New System.Drawing.Size(80, 21)
        Me.txtRepChapitre.Text = ""
        Me._SSTab1_TabPage0.Controls.Add(Me.txtRepChapitre)
        Me.txtRepChapitr2.Name = "txtRepChapitr2"
        Me.txtRepChapitr2.Location = New System.Drawing.Point(234, 88)
        Me.txtRepChapitr2.Size = New System.Drawing.Size(80, 21)
        Me.txtRepChapitr2.Text = ""
        Me._SSTab1_TabPage0.Controls.Add(Me.txtRepChapitr2)
        Me.lblOptEd.Name = "lblOptEd"
        Me.lblOptEd.Location = New System.Drawing.Point(150, 116)
        Me.lblOptEd.Size = New System.Drawing.Size(120, 17)
        Me.lblOptEd.Text = "Page"
        Me._SSTab1_TabPage0.Controls.Add(Me.lblOptEd)
        Me.lblPOTSEC.Name = "lblPOTSEC"
        Me.lblPOTSEC.Location = New System.Drawing.Point(8, 13)
        Me.lblPOTSEC.Size = New System.Drawing.Size(138, 17)
        Me.lblPOTSEC.Text = "Section"
        Me._SSTab1_TabPage1.Controls.Add(Me.lblPOTSEC)
        Me.cmdPOTsec.Name = "cmdPOTsec"
        Me.cmdPOTsec.Location = New System.Drawing.Point(150, 10)
        Me.cmdPOTsec.Size = New System.Drawing.Size(200, 21)
        Me.cmdPOTsec.Text = ""
        Me.cmdPOTsec.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cmdPOTsec.Cursor = System.Windows.Forms.Cursors.Hand
        Me._SSTab1_TabPage1.Controls.Add(Me.cmdPOTsec)
        Me.imgPSEC_Moins.Name = "imgPSEC_Moins"
        Me.imgPSEC_Moins.Location = New System.Drawing.Point(354, 10)
        Me.imgPSEC_Moins.Size = New System.Drawing.Size(20, 20)
        Me.imgPSEC_Moins.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgPSEC_Moins.Cursor = System.Windows.Forms.Cursors.Hand
        Me._SSTab1_TabPage1.Controls.Add(Me.imgPSEC_Moins)
        Me.imgPSEC_PLUS.Name = "imgPSEC_PLUS"
        Me.imgPSEC_PLUS.Location = New System.Drawing.Point(376, 10)
        Me.imgPSEC_PLUS.Size = New System.Drawing.Size(20, 20)
        Me.imgPSEC_PLUS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgPSEC_PLUS.Cursor = System.Windows.Forms.Cursors.Hand
        Me._SSTab1_TabPage1.Controls.Add(Me.imgPSEC_PLUS)
        lblPOTmat.Name = "lblPOTmat"
        lblPOTmat.Location = New System.Drawing.Point(8, 39)
        lblPOTmat.Size = New System.Drawing.Size(138, 17)
        lblPOTmat.Text = "Matériau"
        Me._SSTab1_TabPage1.Controls.Add(lblPOTmat)
        Me.cmbPOTmat.Name = "cmbPOTmat"
        Me.cmbPOTmat.Location = New System.Drawing.Point(150, 36)
        Me.cmbPOTmat.Size = New System.Drawing.Size(120, 21)
        Me.cmbPOTmat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbPOTmat)
        Me.lblPLAMAT.Name = "lblPLAMAT"
        Me.lblPLAMAT.Location = New System.Drawing.Point(8, 13)
        Me.lblPLAMAT.Size = New System.Drawing.Size(138, 17)
        Me.lblPLAMAT.Text = "Matériau"
        Me._SSTab1_TabPage2.Controls.Add(Me.lblPLAMAT)
        Me.cmbPLAmat.Name = "cmbPLAmat"
        Me.cmbPLAmat.Location = New System.Drawing.Point(150, 10)
        Me.cmbPLAmat.Size = New System.Drawing.Size(120, 21)
        Me.cmbPLAmat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbPLAmat)
        Me.lblPLAREV.Name = "lblPLAREV"
        Me.lblPLAREV.Location = New System.Drawing.Point(8, 39)
        Me.lblPLAREV.Size = New System.Drawing.Size(138, 17)
        Me.lblPLAREV.Text = "Revêtement"
        Me._SSTab1_TabPage2.Controls.Add(Me.lblPLAREV)
        Me.cmbPLArev.Name = "cmbPLArev"
        Me.cmbPLArev.Location = New System.Drawing.Point(150, 36)
        Me.cmbPLArev.Size = New System.Drawing.Size(120, 21)
        Me.cmbPLArev.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbPLArev)
        Me.lblPLA_h.Name = "lblPLA_h"
        Me.lblPLA_h.Location = New System.Drawing.Point(8, 65)
        Me.lblPLA_h.Size = New System.Drawing.Size(138, 17)
        Me.lblPLA_h.Text = "Longueur h"
        Me._SSTab1_TabPage2.Controls.Add(Me.lblPLA_h)
        Me.txtPLA_h.Name = "txtPLA_h"
        Me.txtPLA_h.Location = New System.Drawing.Point(150, 62)
        Me.txtPLA_h.Size = New System.Drawing.Size(80, 21)
        Me.txtPLA_h.Text = ""
        Me._SSTab1_TabPage2.Controls.Add(Me.txtPLA_h)
        Me.lblPLA_b.Name = "lblPLA_b"
        Me.lblPLA_b.Location = New System.Drawing.Point(8, 91)
        Me.lblPLA_b.Size = New System.Drawing.Size(138, 17)
        Me.lblPLA_b.Text = "Largeur b"
        Me._SSTab1_TabPage2.Controls.Add(Me.lblPLA_b)
        Me.txtPLA_b.Name = "txtPLA_b"
        Me.txtPLA_b.Location = New System.Drawing.Point(150, 88)
        Me.txtPLA_b.Size = New System.Drawing.Size(80, 21)
        Me.txtPLA_b.Text = ""
        Me._SSTab1_TabPage2.Controls.Add(Me.txtPLA_b)
        Me._URTF_DIM_1.Name = "_URTF_DIM_1"
        Me._URTF_DIM_1.Location = New System.Drawing.Point(234, 91)
        Me._URTF_DIM_1.Size = New System.Drawing.Size(40, 17)
        Me._URTF_DIM_1.Text = "m"
        Me._SSTab1_TabPage2.Controls.Add(Me._URTF_DIM_1)
        Me.lbl_PLA_e.Name = "lbl_PLA_e"
        Me.lbl_PLA_e.Location = New System.Drawing.Point(8, 117)
        Me.lbl_PLA_e.Size = New System.Drawing.Size(138, 17)
        Me.lbl_PLA_e.Text = "Epaisseur"
        Me._SSTab1_TabPage2.Controls.Add(Me.lbl_PLA_e)
        Me.cmbPLA_E.Name = "cmbPLA_E"
        Me.cmbPLA_E.Location = New System.Drawing.Point(150, 114)
        Me.cmbPLA_E.Size = New System.Drawing.Size(80, 21)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbPLA_E)
        Me._URTF_DIM_5.Name = "_URTF_DIM_5"
        Me._URTF_DIM_5.Location = New System.Drawing.Point(234, 117)
        Me._URTF_DIM_5.Size = New System.Drawing.Size(40, 17)
        Me._URTF_DIM_5.Text = "m"
        Me._SSTab1_TabPage2.Controls.Add(Me._URTF_DIM_5)
        Me.imgPREDIM_EPLA.Name = "imgPREDIM_EPLA"
        Me.imgPREDIM_EPLA.Location = New System.Drawing.Point(280, 114)
        Me.imgPREDIM_EPLA.Size = New System.Drawing.Size(24, 24)
        Me.imgPREDIM_EPLA.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgPREDIM_EPLA.Cursor = System.Windows.Forms.Cursors.Hand
        Me._SSTab1_TabPage2.Controls.Add(Me.imgPREDIM_EPLA)
        Me.lblEPRE.Name = "lblEPRE"
        Me.lblEPRE.Location = New System.Drawing.Point(8, 143)
        Me.lblEPRE.Size = New System.Drawing.Size(138, 17)
        Me.lblEPRE.Text = "Epaisseur prédalle"
        Me._SSTab1_TabPage2.Controls.Add(Me.lblEPRE)
        Me.cmbEPRE.Name = "cmbEPRE"
        Me.cmbEPRE.Location = New System.Drawing.Point(150, 140)
        Me.cmbEPRE.Size = New System.Drawing.Size(80, 21)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbEPRE)
        Me.lblEpPRE.Name = "lblEpPRE"
        Me.lblEpPRE.Location = New System.Drawing.Point(234, 143)
        Me.lblEpPRE.Size = New System.Drawing.Size(40, 17)
        Me.lblEpPRE.Text = "m"
        Me._SSTab1_TabPage2.Controls.Add(Me.lblEpPRE)
        Me.lblECAL.Name = "lblECAL"
        Me.lblECAL.Location = New System.Drawing.Point(8, 169)
        Me.lblECAL.Size = New System.Drawing.Size(138, 17)
        Me.lblECAL.Text = "Epaisseur calage"
        Me._SSTab1_TabPage2.Controls.Add(Me.lblECAL)
        Me.cmbECAL.Name = "cmbECAL"
        Me.cmbECAL.Location = New System.Drawing.Point(150, 166)
        Me.cmbECAL.Size = New System.Drawing.Size(80, 21)
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbECAL)
        Me.lblTIG_mat.Name = "lblTIG_mat"
        Me.lblTIG_mat.Location = New System.Drawing.Point(8, 13)
        Me.lblTIG_mat.Size = New System.Drawing.Size(138, 17)
        Me.lblTIG_mat.Text = "Classe"
        Me._SSTab1_TabPage3.Controls.Add(Me.lblTIG_mat)
        Me.cmbTIG_CLS.Name = "cmbTIG_CLS"
        Me.cmbTIG_CLS.Location = New System.Drawing.Point(150, 10)
        Me.cmbTIG_CLS.Size = New System.Drawing.Size(80, 21)
        Me.cmbTIG_CLS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbTIG_CLS)
        Me.lblTIG_dia.Name = "lblTIG_dia"
        Me.lblTIG_dia.Location = New System.Drawing.Point(8, 39)
        Me.lblTIG_dia.Size = New System.Drawing.Size(138, 17)
        Me.lblTIG_dia.Text = "Diamètre"
        Me._SSTab1_TabPage3.Controls.Add(Me.lblTIG_dia)
        Me.cmbTIG_DIA.Name = "cmbTIG_DIA"
        Me.cmbTIG_DIA.Location = New System.Drawing.Point(150, 36)
        Me.cmbTIG_DIA.Size = New System.Drawing.Size(80, 21)
        Me.cmbTIG_DIA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbTIG_DIA)
        Me._URTF_DIM_0.Name = "_URTF_DIM_0"
        Me._URTF_DIM_0.Location = New System.Drawing.Point(234, 39)
        Me._URTF_DIM_0.Size = New System.Drawing.Size(40, 17)
        Me._URTF_DIM_0.Text = "m"
        Me._SSTab1_TabPage3.Controls.Add(Me._URTF_DIM_0)
        Me.lblTYPE.Name = "lblTYPE"
        Me.lblTYPE.Location = New System.Drawing.Point(8, 65)
        Me.lblTYPE.Size = New System.Drawing.Size(138, 17)
        Me.lblTYPE.Text = "Type"
        Me._SSTab1_TabPage3.Controls.Add(Me.lblTYPE)
        Me.cmbTIG_TYP.Name = "cmbTIG_TYP"
        Me.cmbTIG_TYP.Location = New System.Drawing.Point(150, 62)
        Me.cmbTIG_TYP.Size = New System.Drawing.Size(160, 21)
        Me.cmbTIG_TYP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbTIG_TYP)
        Me.lblADHERENCE.Name = "lblADHERENCE"
        Me.lblADHERENCE.Location = New System.Drawing.Point(8, 91)
        Me.lblADHERENCE.Size = New System.Drawing.Size(138, 17)
        Me.lblADHERENCE.Text = "Adhérence"
        Me._SSTab1_TabPage3.Controls.Add(Me.lblADHERENCE)
        Me.cmbTIG_ADHERENCE.Name = "cmbTIG_ADHERENCE"
        Me.cmbTIG_ADHERENCE.Location = New System.Drawing.Point(150, 88)
        Me.cmbTIG_ADHERENCE.Size = New System.Drawing.Size(80, 21)
        Me.cmbTIG_ADHERENCE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbTIG_ADHERENCE)
        Me.lblTIG_H.Name = "lblTIG_H"
        Me.lblTIG_H.Location = New System.Drawing.Point(8, 117)
        Me.lblTIG_H.Size = New System.Drawing.Size(138, 17)
        Me.lblTIG_H.Text = "Longueur scellement"
        Me._SSTab1_TabPage3.Controls.Add(Me.lblTIG_H)
        Me.txtTIG_H.Name = "txtTIG_H"
        Me.txtTIG_H.Location = New System.Drawing.Point(150, 114)
        Me.txtTIG_H.Size = New System.Drawing.Size(80, 21)
        Me.txtTIG_H.Text = ""
        Me._SSTab1_TabPage3.Controls.Add(Me.txtTIG_H)
        Me._URTF_DIM_2.Name = "_URTF_DIM_2"
        Me._URTF_DIM_2.Location = New System.Drawing.Point(234, 117)
        Me._URTF_DIM_2.Size = New System.Drawing.Size(40, 17)
        Me._URTF_DIM_2.Text = "m"
        Me._SSTab1_TabPage3.Controls.Add(Me._URTF_DIM_2)
        Me.lblTIG_ModeFlexion.Name = "lblTIG_ModeFlexion"
        Me.lblTIG_ModeFlexion.Location = New System.Drawing.Point(8, 143)
        Me.lblTIG_ModeFlexion.Size = New System.Drawing.Size(138, 17)
        Me.lblTIG_ModeFlexion.Text = "Flexion"
        Me._SSTab1_TabPage3.Controls.Add(Me.lblTIG_ModeFlexion)
        Me.cmbTIG_ModeFlexion.Name = "cmbTIG_ModeFlexion"
        Me.cmbTIG_ModeFlexion.Location = New System.Drawing.Point(150, 140)
        Me.cmbTIG_ModeFlexion.Size = New System.Drawing.Size(200, 21)
        Me.cmbTIG_ModeFlexion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._SSTab1_TabPage3.Controls.Add(Me.cmbTIG_ModeFlexion)
        Me.lbl_Plaquettes.Name = "lbl_Plaquettes"
        Me.lbl_Plaquettes.Location = New System.Drawing.Point(8, 170)
        Me.lbl_Plaquettes.Size = New System.Drawing.Size(300, 17)
        Me.lbl_Plaquettes.Text = "Plaquettes"
        Me._SSTab1_TabPage3.Controls.Add(Me.lbl_Plaquettes)
        Me.lbl_EpPlaquette.Name = "lbl_EpPlaquette"
        Me.lbl_EpPlaquette.Location = New System.Drawing.Point(8, 193)
        Me.lbl_EpPlaquette.Size = New System.Drawing.Size(138, 17)
        Me.lbl_EpPlaquette.Text = "Epaisseur"
        Me._SSTab1_TabPage3.Controls.Add(Me.lbl_EpPlaquette)
        Me.cmb_EpPlaquette.Name = "cmb_EpPlaquette"
        Me.cmb_EpPlaquette.Location = New System.Drawing.Point(150, 190)
        Me.cmb_EpPlaquette.Size = New System.Drawing.Size(80, 21)
        Me._SSTab1_TabPage3.Controls.Add(Me.cmb_EpPlaquette)
        Me.lblPLAQUETTE_b.Name = "lblPLAQUETTE_b"
        Me.lblPLAQUETTE_b.Location = New System.Drawing.Point(8, 219)
        Me.lblPLAQUETTE_b.Size = New System.Drawing.Size(138, 17)
        Me.lblPLAQUETTE_b.Text = "Côté"
        Me._SSTab1_TabPage3.Controls.Add(Me.lblPLAQUETTE_b)
        Me.txtPLAQUETTE_b.Name = "txtPLAQUETTE_b"
        Me.txtPLAQUETTE_b.Location = New System.Drawing.Point(150, 216)
        Me.txtPLAQUETTE_b.Size = New System.Drawing.Size(80, 21)
        Me.txtPLAQUETTE_b.Text = ""
        Me._SSTab1_TabPage3.Controls.Add(Me.txtPLAQUETTE_b)
        Me.lbl_SensCrosses.Name = "lbl_SensCrosses"
        Me.lbl_SensCrosses.Location = New System.Drawing.Point(8, 245)
        Me.lbl_SensCrosses.Size = New System.Drawing.Size(138, 17)
        Me.lbl_SensCrosses.Text = "Sens des crosses"
        Me._SSTab1_TabPage3.Controls.Add(Me.lbl_SensCrosses)
        Me.cmb_SensCrosses.Name = "cmb_SensCrosses"
        Me.cmb_SensCrosses.Location = New System.Drawing.Point(150, 242)
        Me.cmb_SensCrosses.Size = New System.Drawing.Size(120, 21)
        Me.cmb_SensCrosses.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._SSTab1_TabPage3.Controls.Add(Me.cmb_SensCrosses)
        Me.lblBCHSEC.Name = "lblBCHSEC"
        Me.lblBCHSEC.Location = New System.Drawing.Point(8, 13)
        Me.lblBCHSEC.Size = New System.Drawing.Size(138, 17)
        Me.lblBCHSEC.Text = "Section"
        Me._SSTab1_TabPage4.Controls.Add(Me.lblBCHSEC)
        Me.cmdSECTION_BECHE.Name = "cmdSECTION_BECHE"
        Me.cmdSECTION_BECHE.Location = New System.Drawing.Point(150, 10)
        Me.cmdSECTION_BECHE.Size = New System.Drawing.Size(170, 21)
        Me.cmdSECTION_BECHE.Text = ""
        Me.cmdSECTION_BECHE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cmdSECTION_BECHE.Cursor = System.Windows.Forms.Cursors.Hand
        Me._SSTab1_TabPage4.Controls.Add(Me.cmdSECTION_BECHE)
        Me.imgSEC_BECHE.Name = "imgSEC_BECHE"
        Me.imgSEC_BECHE.Location = New System.Drawing.Point(324, 10)
        Me.imgSEC_BECHE.Size = New System.Drawing.Size(20, 20)
        Me.imgSEC_BECHE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgSEC_BECHE.Cursor = System.Windows.Forms.Cursors.Hand
        Me._SSTab1_TabPage4.Controls.Add(Me.imgSEC_BECHE)
        Me.imgSEC_BECHE_Moins.Name = "imgSEC_BECHE_Moins"
        Me.imgSEC_BECHE_Moins.Location = New System.Drawing.Point(348, 10)
        Me.imgSEC_BECHE_Moins.Size = New System.Drawing.Size(20, 20)
        Me.imgSEC_BECHE_Moins.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgSEC_BECHE_Moins.Cursor = System.Windows.Forms.Cursors.Hand
        Me._SSTab1_TabPage4.Controls.Add(Me.imgSEC_BECHE_Moins)
        Me.imgSEC_BECHE_PLUS.Name = "imgSEC_BECHE_PLUS"
        Me.imgSEC_BECHE_PLUS.Location = New System.Drawing.Point(372, 10)
        Me.imgSEC_BECHE_PLUS.Size = New System.Drawing.Size(20, 20)
        Me.imgSEC_BECHE_PLUS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgSEC_BECHE_PLUS.Cursor = System.Windows.Forms.Cursors.Hand
        Me._SSTab1_TabPage4.Controls.Add(Me.imgSEC_BECHE_PLUS)
        Me.lblBCHmat.Name = "lblBCHmat"
        Me.lblBCHmat.Location = New System.Drawing.Point(8, 39)
        Me.lblBCHmat.Size = New System.Drawing.Size(138, 17)
        Me.lblBCHmat.Text = "Matériau"
        Me._SSTab1_TabPage4.Controls.Add(Me.lblBCHmat)
        Me.cmbBCH_MAT.Name = "cmbBCH_MAT"
        Me.cmbBCH_MAT.Location = New System.Drawing.Point(150, 36)
        Me.cmbBCH_MAT.Size = New System.Drawing.Size(120, 21)
        Me.cmbBCH_MAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._SSTab1_TabPage4.Controls.Add(Me.cmbBCH_MAT)
        Me.lblBCH_lng.Name = "lblBCH_lng"
        Me.lblBCH_lng.Location = New System.Drawing.Point(8, 65)
        Me.lblBCH_lng.Size = New System.Drawing.Size(138, 17)
        Me.lblBCH_lng.Text = "Longueur"
        Me._SSTab1_TabPage4.Controls.Add(Me.lblBCH_lng)
        Me.txtBCH_lng.Name = "txtBCH_lng"
        Me.txtBCH_lng.Location = New System.Drawing.Point(150, 62)
        Me.txtBCH_lng.Size = New System.Drawing.Size(80, 21)
        Me.txtBCH_lng.Text = ""
        Me._SSTab1_TabPage4.Controls.Add(Me.txtBCH_lng)
        Me._URTF_DIM_3.Name = "_URTF_DIM_3"
        Me._URTF_DIM_3.Location = New System.Drawing.Point(234, 65)
        Me._URTF_DIM_3.Size = New System.Drawing.Size(40, 17)
        Me._URTF_DIM_3.Text = "m"
        Me._SSTab1_TabPage4.Controls.Add(Me._URTF_DIM_3)
        Me.chk_BCH_tourner.Name = "chk_BCH_tourner"
        Me.chk_BCH_tourner.Location = New System.Drawing.Point(8, 90)
        Me.chk_BCH_tourner.Size = New System.Drawing.Size(300, 20)
        Me.chk_BCH_tourner.Text = "Bêche tournée"
        Me._SSTab1_TabPage4.Controls.Add(Me.chk_BCH_tourner)
        Me.lblSML_mat.Name = "lblSML_mat"
        Me.lblSML_mat.Location = New System.Drawing.Point(8, 13)
        Me.lblSML_mat.Size = New System.Drawing.Size(138, 17)
        Me.lblSML_mat.Text = "Béton"
        Me._SSTab1_TabPage5.Controls.Add(Me.lblSML_mat)
        Me.cmbSML_mat.Name = "cmbSML_mat"
        Me.cmbSML_mat.Location = New System.Drawing.Point(150, 10)
        Me.cmbSML_mat.Size = New System.Drawing.Size(120, 21)
        Me.cmbSML_mat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._SSTab1_TabPage5.Controls.Add(Me.cmbSML_mat)
        Me.KeyPreview = True
        Me.ClientSize = New System.Drawing.Size(440, 400)
        Me.Text = "Pied de poteau tube rectangulaire"
        Me.Name = "BL12"
        Me.ResumeLayout(False)
    End Sub
End Class
