Partial Class BL04_OptAff
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.chkElev_NuDiag = New System.Windows.Forms.CheckBox
		Me.chkBOU_Dist = New System.Windows.Forms.CheckBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.dOpen = New System.Windows.Forms.OpenFileDialog
		Me.dSave = New System.Windows.Forms.SaveFileDialog
		Me.dFont = New System.Windows.Forms.FontDialog
		Me.dColor = New System.Windows.Forms.ColorDialog
		Me.dPrint = New System.Windows.Forms.PrintDialog
		Me.SSTab1 = New System.Windows.Forms.TabControl
		Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
		Me.SSTab2 = New System.Windows.Forms.TabControl
		Me._SSTab2_TabPage0 = New System.Windows.Forms.TabPage
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.lbl_ELEV_BAR_texts = New System.Windows.Forms.Label
		Me.frmELEV_aff = New System.Windows.Forms.GroupBox
		Me.lblALL_frmELEV_aff = New System.Windows.Forms.Label
		Me.chkElev_AffSec_P = New System.Windows.Forms.CheckBox
		Me.chkElev_AffSec_S = New System.Windows.Forms.CheckBox
		Me.lblElev_AffSec = New System.Windows.Forms.Label
		Me.lblELEV_Num = New System.Windows.Forms.Label
		Me.frmELEV_MSK = New System.Windows.Forms.GroupBox
		Me.lblALL_frmELEV_MSK = New System.Windows.Forms.Label
		Me.chkElev_mskPLA_S = New System.Windows.Forms.CheckBox
		Me.chkElev_mskPLA_P = New System.Windows.Forms.CheckBox
		Me.lblElev_MskPIECES = New System.Windows.Forms.Label
		Me.chkElev_Soud = New System.Windows.Forms.CheckBox
		Me.chkBAR_TxTrv = New System.Windows.Forms.CheckBox
		Me.chkBOU_lib = New System.Windows.Forms.CheckBox
		Me._SSTab2_TabPage1 = New System.Windows.Forms.TabPage
		Me.frmELEV_Gousset = New System.Windows.Forms.GroupBox
		Me.chk_GOU_LinBloc = New System.Windows.Forms.CheckBox
		Me.cmbTXT_PWLD = New System.Windows.Forms.ComboBox
		Me.chk_PGOU_ini = New System.Windows.Forms.CheckBox
		Me.chkElevPBou_Trous = New System.Windows.Forms.CheckBox
		Me.chkElevPBou_Axes = New System.Windows.Forms.CheckBox
		Me.cmbTXTGOU_COIN = New System.Windows.Forms.ComboBox
		Me.cmbTXTGOU_BOU = New System.Windows.Forms.ComboBox
		Me.cmbTXTGOU_BORD = New System.Windows.Forms.ComboBox
		Me.lblElevPWld_Txt = New System.Windows.Forms.Label
		Me.lblElev_PBOU = New System.Windows.Forms.Label
		Me.lblELEV_GousCoins = New System.Windows.Forms.Label
		Me.lblELEV_GousBords = New System.Windows.Forms.Label
		Me.lblElevBou_Txt = New System.Windows.Forms.Label
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.cmbELEV_PBOU_cotY = New System.Windows.Forms.ComboBox
		Me.cmbELEV_PBOU_cotX = New System.Windows.Forms.ComboBox
		Me.cmbELEV_PGOU_CotY_Points = New System.Windows.Forms.ComboBox
		Me.cmbELEV_PGOU_CotX_Points = New System.Windows.Forms.ComboBox
		Me.cmbELEV_PGOU_CotY_Maxi = New System.Windows.Forms.ComboBox
		Me.cmbELEV_PGOU_CotX_Maxi = New System.Windows.Forms.ComboBox
		Me.cmbELEV_PGOU_CotAv = New System.Windows.Forms.ComboBox
		Me.cmbELEV_PGOU_CotAr = New System.Windows.Forms.ComboBox
		Me.chkELEV_Pcot_TextTjHoriz = New System.Windows.Forms.CheckBox
		Me.lblELEV_PBOU_cotY = New System.Windows.Forms.Label
		Me.lblELEV_PBOU_cotX = New System.Windows.Forms.Label
		Me.lblElev_PCotaBOU = New System.Windows.Forms.Label
		Me.lblELEV_PGOU_CotY_Points = New System.Windows.Forms.Label
		Me.lblELEV_PGOU_CotX_Points = New System.Windows.Forms.Label
		Me.lblELEV_PGOU_CotY_Maxi = New System.Windows.Forms.Label
		Me.lblELEV_PGOU_CotX_Maxi = New System.Windows.Forms.Label
		Me.lblELEV_PGOU_CotAv = New System.Windows.Forms.Label
		Me.lblELEV_PGOU_CotAr = New System.Windows.Forms.Label
		Me.lblElev_PCotaGOU = New System.Windows.Forms.Label
		Me._SSTab2_TabPage2 = New System.Windows.Forms.TabPage
		Me.lblElev_SBOU = New System.Windows.Forms.Label
		Me.lblElev_SCota = New System.Windows.Forms.Label
		Me.lbl_ElevS_Corn = New System.Windows.Forms.Label
		Me.chkElevSBou_Axes = New System.Windows.Forms.CheckBox
		Me.chkElevSBou_Trous = New System.Windows.Forms.CheckBox
		Me.chkELEV_SGOU_cotX = New System.Windows.Forms.CheckBox
		Me.chkELEV_SBOU_cotX = New System.Windows.Forms.CheckBox
		Me.chkELEV_SBOU_cotY = New System.Windows.Forms.CheckBox
		Me.chkELEV_SGOU_cotY = New System.Windows.Forms.CheckBox
		Me.chk_ElevS_axeNE = New System.Windows.Forms.CheckBox
		Me.chk_ElevS_axeTQ = New System.Windows.Forms.CheckBox
		Me.imgAUTOCALCUL_ON = New System.Windows.Forms.PictureBox
		Me.imgAUTOCALCUL_OFF = New System.Windows.Forms.PictureBox
		Me.imgTPL = New System.Windows.Forms.PictureBox
		Me.imgUNIT = New System.Windows.Forms.PictureBox
		Me.imgSAVE = New System.Windows.Forms.PictureBox
		Me.imgLOAD = New System.Windows.Forms.PictureBox
		Me.imgIMPR = New System.Windows.Forms.PictureBox
		Me.imgCOULEURS = New System.Windows.Forms.PictureBox
		Me.imgMINI = New System.Windows.Forms.PictureBox
		Me.imgMAXI = New System.Windows.Forms.PictureBox
		Me.imgAIDE = New System.Windows.Forms.PictureBox
		Me.imgAPPLIQUER = New System.Windows.Forms.PictureBox
		Me.imgVALIDER = New System.Windows.Forms.PictureBox
		Me.imgQUIT = New System.Windows.Forms.PictureBox
		Me.lblTitreDessin = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.SSTab1.SuspendLayout()
		Me._SSTab1_TabPage1.SuspendLayout()
		Me.SSTab2.SuspendLayout()
		Me._SSTab2_TabPage0.SuspendLayout()
		Me.frmELEV_aff.SuspendLayout()
		Me.frmELEV_MSK.SuspendLayout()
		Me._SSTab2_TabPage1.SuspendLayout()
		Me.frmELEV_Gousset.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me._SSTab2_TabPage2.SuspendLayout()
		CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgTPL, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgUNIT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgLOAD, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgCOULEURS, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTitreDessin, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'chkElev_NuDiag
		'
		Me.chkElev_NuDiag.BackColor = System.Drawing.Color.Transparent
		Me.chkElev_NuDiag.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkElev_NuDiag.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkElev_NuDiag.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkElev_NuDiag.Location = New System.Drawing.Point(152, 60)
		Me.chkElev_NuDiag.Name = "chkElev_NuDiag"
		Me.chkElev_NuDiag.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkElev_NuDiag.Size = New System.Drawing.Size(14, 13)
		Me.chkElev_NuDiag.TabIndex = 14
		Me.ToolTip1.SetToolTip(Me.chkElev_NuDiag, "Diagonales")
		Me.chkElev_NuDiag.UseVisualStyleBackColor = False
		'
		'chkBOU_Dist
		'
		Me.chkBOU_Dist.AutoSize = True
		Me.chkBOU_Dist.BackColor = System.Drawing.Color.Transparent
		Me.chkBOU_Dist.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkBOU_Dist.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkBOU_Dist.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkBOU_Dist.Location = New System.Drawing.Point(12, 198)
		Me.chkBOU_Dist.Name = "chkBOU_Dist"
		Me.chkBOU_Dist.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkBOU_Dist.Size = New System.Drawing.Size(146, 18)
		Me.chkBOU_Dist.TabIndex = 38
		Me.chkBOU_Dist.Text = "pince/ecart/pince + trusq"
		Me.ToolTip1.SetToolTip(Me.chkBOU_Dist, "Affichage des distances de boulons")
		Me.chkBOU_Dist.UseVisualStyleBackColor = False
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(8, 16)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(44, 14)
		Me.Label6.TabIndex = 10
		Me.Label6.Text = "Textes"
		Me.ToolTip1.SetToolTip(Me.Label6, "clic=vider")
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
		Me.SSTab1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab1.Location = New System.Drawing.Point(0, 32)
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 1
		Me.SSTab1.Size = New System.Drawing.Size(523, 358)
		Me.SSTab1.TabIndex = 0
		'
		'_SSTab1_TabPage1
		'
		Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage1.Controls.Add(Me.SSTab2)
		Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
		Me._SSTab1_TabPage1.Size = New System.Drawing.Size(515, 332)
		Me._SSTab1_TabPage1.TabIndex = 1
		Me._SSTab1_TabPage1.Text = "Elévation"
		Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
		'
		'SSTab2
		'
		Me.SSTab2.Controls.Add(Me._SSTab2_TabPage0)
		Me.SSTab2.Controls.Add(Me._SSTab2_TabPage1)
		Me.SSTab2.Controls.Add(Me._SSTab2_TabPage2)
		Me.SSTab2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab2.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab2.Location = New System.Drawing.Point(4, 15)
		Me.SSTab2.Name = "SSTab2"
		Me.SSTab2.SelectedIndex = 1
		Me.SSTab2.Size = New System.Drawing.Size(500, 294)
		Me.SSTab2.TabIndex = 4
		'
		'_SSTab2_TabPage0
		'
		Me._SSTab2_TabPage0.BackColor = System.Drawing.Color.Transparent
		Me._SSTab2_TabPage0.Controls.Add(Me.Label5)
		Me._SSTab2_TabPage0.Controls.Add(Me.Label4)
		Me._SSTab2_TabPage0.Controls.Add(Me.lbl_ELEV_BAR_texts)
		Me._SSTab2_TabPage0.Controls.Add(Me.frmELEV_aff)
		Me._SSTab2_TabPage0.Controls.Add(Me.frmELEV_MSK)
		Me._SSTab2_TabPage0.Controls.Add(Me.chkElev_Soud)
		Me._SSTab2_TabPage0.Controls.Add(Me.chkBAR_TxTrv)
		Me._SSTab2_TabPage0.Controls.Add(Me.chkBOU_Dist)
		Me._SSTab2_TabPage0.Controls.Add(Me.chkBOU_lib)
		Me._SSTab2_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab2_TabPage0.Name = "_SSTab2_TabPage0"
		Me._SSTab2_TabPage0.Size = New System.Drawing.Size(492, 268)
		Me._SSTab2_TabPage0.TabIndex = 0
		Me._SSTab2_TabPage0.Text = "Barres"
		Me._SSTab2_TabPage0.UseVisualStyleBackColor = True
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(8, 74)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(106, 14)
		Me.Label5.TabIndex = 23
		Me.Label5.Text = "#-779#''Secondaires"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(8, 55)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(53, 14)
		Me.Label4.TabIndex = 24
		Me.Label4.Text = "principale"
		'
		'lbl_ELEV_BAR_texts
		'
		Me.lbl_ELEV_BAR_texts.AutoSize = True
		Me.lbl_ELEV_BAR_texts.BackColor = System.Drawing.Color.Transparent
		Me.lbl_ELEV_BAR_texts.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_ELEV_BAR_texts.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_ELEV_BAR_texts.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_ELEV_BAR_texts.Location = New System.Drawing.Point(9, 137)
		Me.lbl_ELEV_BAR_texts.Name = "lbl_ELEV_BAR_texts"
		Me.lbl_ELEV_BAR_texts.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_ELEV_BAR_texts.Size = New System.Drawing.Size(102, 14)
		Me.lbl_ELEV_BAR_texts.TabIndex = 39
		Me.lbl_ELEV_BAR_texts.Text = "sur chaque barre"
		'
		'frmELEV_aff
		'
		Me.frmELEV_aff.BackColor = System.Drawing.Color.Transparent
		Me.frmELEV_aff.Controls.Add(Me.lblALL_frmELEV_aff)
		Me.frmELEV_aff.Controls.Add(Me.chkElev_AffSec_P)
		Me.frmELEV_aff.Controls.Add(Me.chkElev_AffSec_S)
		Me.frmELEV_aff.Controls.Add(Me.chkElev_NuDiag)
		Me.frmELEV_aff.Controls.Add(Me.lblElev_AffSec)
		Me.frmELEV_aff.Controls.Add(Me.lblELEV_Num)
		Me.frmELEV_aff.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmELEV_aff.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmELEV_aff.Location = New System.Drawing.Point(232, 12)
		Me.frmELEV_aff.Name = "frmELEV_aff"
		Me.frmELEV_aff.Padding = New System.Windows.Forms.Padding(0)
		Me.frmELEV_aff.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmELEV_aff.Size = New System.Drawing.Size(233, 85)
		Me.frmELEV_aff.TabIndex = 13
		Me.frmELEV_aff.TabStop = False
		Me.frmELEV_aff.Text = "#-500#''Afficher"
		'
		'lblALL_frmELEV_aff
		'
		Me.lblALL_frmELEV_aff.AutoSize = True
		Me.lblALL_frmELEV_aff.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblALL_frmELEV_aff.Location = New System.Drawing.Point(7, 13)
		Me.lblALL_frmELEV_aff.Name = "lblALL_frmELEV_aff"
		Me.lblALL_frmELEV_aff.Size = New System.Drawing.Size(54, 14)
		Me.lblALL_frmELEV_aff.TabIndex = 19
		Me.lblALL_frmELEV_aff.Text = "Tout/Rien"
		'
		'chkElev_AffSec_P
		'
		Me.chkElev_AffSec_P.BackColor = System.Drawing.Color.Transparent
		Me.chkElev_AffSec_P.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkElev_AffSec_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkElev_AffSec_P.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkElev_AffSec_P.Location = New System.Drawing.Point(8, 44)
		Me.chkElev_AffSec_P.Name = "chkElev_AffSec_P"
		Me.chkElev_AffSec_P.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkElev_AffSec_P.Size = New System.Drawing.Size(21, 17)
		Me.chkElev_AffSec_P.TabIndex = 16
		Me.chkElev_AffSec_P.Tag = "BL5_AffSec_Diag"
		Me.chkElev_AffSec_P.UseVisualStyleBackColor = False
		'
		'chkElev_AffSec_S
		'
		Me.chkElev_AffSec_S.BackColor = System.Drawing.Color.Transparent
		Me.chkElev_AffSec_S.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkElev_AffSec_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkElev_AffSec_S.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkElev_AffSec_S.Location = New System.Drawing.Point(8, 60)
		Me.chkElev_AffSec_S.Name = "chkElev_AffSec_S"
		Me.chkElev_AffSec_S.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkElev_AffSec_S.Size = New System.Drawing.Size(25, 17)
		Me.chkElev_AffSec_S.TabIndex = 15
		Me.chkElev_AffSec_S.Tag = "BL5_AffSec_Memb"
		Me.chkElev_AffSec_S.UseVisualStyleBackColor = False
		'
		'lblElev_AffSec
		'
		Me.lblElev_AffSec.AutoSize = True
		Me.lblElev_AffSec.BackColor = System.Drawing.Color.Transparent
		Me.lblElev_AffSec.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblElev_AffSec.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblElev_AffSec.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblElev_AffSec.Location = New System.Drawing.Point(8, 28)
		Me.lblElev_AffSec.Name = "lblElev_AffSec"
		Me.lblElev_AffSec.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblElev_AffSec.Size = New System.Drawing.Size(50, 14)
		Me.lblElev_AffSec.TabIndex = 18
		Me.lblElev_AffSec.Text = "Coupes"
		'
		'lblELEV_Num
		'
		Me.lblELEV_Num.AutoSize = True
		Me.lblELEV_Num.BackColor = System.Drawing.Color.Transparent
		Me.lblELEV_Num.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblELEV_Num.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblELEV_Num.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblELEV_Num.Location = New System.Drawing.Point(132, 28)
		Me.lblELEV_Num.Name = "lblELEV_Num"
		Me.lblELEV_Num.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblELEV_Num.Size = New System.Drawing.Size(98, 14)
		Me.lblELEV_Num.TabIndex = 17
		Me.lblELEV_Num.Text = "#-766#''Numéros"
		'
		'frmELEV_MSK
		'
		Me.frmELEV_MSK.BackColor = System.Drawing.Color.Transparent
		Me.frmELEV_MSK.Controls.Add(Me.lblALL_frmELEV_MSK)
		Me.frmELEV_MSK.Controls.Add(Me.chkElev_mskPLA_S)
		Me.frmELEV_MSK.Controls.Add(Me.chkElev_mskPLA_P)
		Me.frmELEV_MSK.Controls.Add(Me.lblElev_MskPIECES)
		Me.frmELEV_MSK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmELEV_MSK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmELEV_MSK.Location = New System.Drawing.Point(88, 12)
		Me.frmELEV_MSK.Name = "frmELEV_MSK"
		Me.frmELEV_MSK.Padding = New System.Windows.Forms.Padding(0)
		Me.frmELEV_MSK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmELEV_MSK.Size = New System.Drawing.Size(145, 85)
		Me.frmELEV_MSK.TabIndex = 19
		Me.frmELEV_MSK.TabStop = False
		Me.frmELEV_MSK.Text = "#-435#''Masquer"
		'
		'lblALL_frmELEV_MSK
		'
		Me.lblALL_frmELEV_MSK.AutoSize = True
		Me.lblALL_frmELEV_MSK.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblALL_frmELEV_MSK.Location = New System.Drawing.Point(3, 13)
		Me.lblALL_frmELEV_MSK.Name = "lblALL_frmELEV_MSK"
		Me.lblALL_frmELEV_MSK.Size = New System.Drawing.Size(54, 14)
		Me.lblALL_frmELEV_MSK.TabIndex = 23
		Me.lblALL_frmELEV_MSK.Text = "Tout/Rien"
		'
		'chkElev_mskPLA_S
		'
		Me.chkElev_mskPLA_S.BackColor = System.Drawing.Color.Transparent
		Me.chkElev_mskPLA_S.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkElev_mskPLA_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkElev_mskPLA_S.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkElev_mskPLA_S.Location = New System.Drawing.Point(64, 60)
		Me.chkElev_mskPLA_S.Name = "chkElev_mskPLA_S"
		Me.chkElev_mskPLA_S.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkElev_mskPLA_S.Size = New System.Drawing.Size(17, 13)
		Me.chkElev_mskPLA_S.TabIndex = 21
		Me.chkElev_mskPLA_S.UseVisualStyleBackColor = False
		Me.chkElev_mskPLA_S.Visible = False
		'
		'chkElev_mskPLA_P
		'
		Me.chkElev_mskPLA_P.BackColor = System.Drawing.Color.Transparent
		Me.chkElev_mskPLA_P.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkElev_mskPLA_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkElev_mskPLA_P.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkElev_mskPLA_P.Location = New System.Drawing.Point(64, 44)
		Me.chkElev_mskPLA_P.Name = "chkElev_mskPLA_P"
		Me.chkElev_mskPLA_P.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkElev_mskPLA_P.Size = New System.Drawing.Size(17, 13)
		Me.chkElev_mskPLA_P.TabIndex = 20
		Me.chkElev_mskPLA_P.UseVisualStyleBackColor = False
		'
		'lblElev_MskPIECES
		'
		Me.lblElev_MskPIECES.AutoSize = True
		Me.lblElev_MskPIECES.BackColor = System.Drawing.Color.Transparent
		Me.lblElev_MskPIECES.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblElev_MskPIECES.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblElev_MskPIECES.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblElev_MskPIECES.Location = New System.Drawing.Point(64, 28)
		Me.lblElev_MskPIECES.Name = "lblElev_MskPIECES"
		Me.lblElev_MskPIECES.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblElev_MskPIECES.Size = New System.Drawing.Size(44, 14)
		Me.lblElev_MskPIECES.TabIndex = 22
		Me.lblElev_MskPIECES.Text = "Pièces"
		'
		'chkElev_Soud
		'
		Me.chkElev_Soud.AutoSize = True
		Me.chkElev_Soud.BackColor = System.Drawing.Color.Transparent
		Me.chkElev_Soud.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkElev_Soud.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkElev_Soud.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkElev_Soud.Location = New System.Drawing.Point(11, 108)
		Me.chkElev_Soud.Name = "chkElev_Soud"
		Me.chkElev_Soud.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkElev_Soud.Size = New System.Drawing.Size(130, 18)
		Me.chkElev_Soud.TabIndex = 25
		Me.chkElev_Soud.Text = "#-757# [W]''Soudures"
		Me.chkElev_Soud.UseVisualStyleBackColor = False
		'
		'chkBAR_TxTrv
		'
		Me.chkBAR_TxTrv.AutoSize = True
		Me.chkBAR_TxTrv.BackColor = System.Drawing.Color.Transparent
		Me.chkBAR_TxTrv.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkBAR_TxTrv.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkBAR_TxTrv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkBAR_TxTrv.Location = New System.Drawing.Point(12, 154)
		Me.chkBAR_TxTrv.Name = "chkBAR_TxTrv"
		Me.chkBAR_TxTrv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkBAR_TxTrv.Size = New System.Drawing.Size(94, 18)
		Me.chkBAR_TxTrv.TabIndex = 37
		Me.chkBAR_TxTrv.Text = "taux de travail"
		Me.chkBAR_TxTrv.UseVisualStyleBackColor = False
		'
		'chkBOU_lib
		'
		Me.chkBOU_lib.AutoSize = True
		Me.chkBOU_lib.BackColor = System.Drawing.Color.Transparent
		Me.chkBOU_lib.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkBOU_lib.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkBOU_lib.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkBOU_lib.Location = New System.Drawing.Point(12, 174)
		Me.chkBOU_lib.Name = "chkBOU_lib"
		Me.chkBOU_lib.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkBOU_lib.Size = New System.Drawing.Size(91, 18)
		Me.chkBOU_lib.TabIndex = 40
		Me.chkBOU_lib.Text = "texte boulons"
		Me.chkBOU_lib.UseVisualStyleBackColor = False
		'
		'_SSTab2_TabPage1
		'
		Me._SSTab2_TabPage1.BackColor = System.Drawing.Color.Transparent
		Me._SSTab2_TabPage1.Controls.Add(Me.frmELEV_Gousset)
		Me._SSTab2_TabPage1.Controls.Add(Me.Frame1)
		Me._SSTab2_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTab2_TabPage1.Name = "_SSTab2_TabPage1"
		Me._SSTab2_TabPage1.Size = New System.Drawing.Size(492, 268)
		Me._SSTab2_TabPage1.TabIndex = 1
		Me._SSTab2_TabPage1.Text = "#-762#''Gousset"
		Me._SSTab2_TabPage1.UseVisualStyleBackColor = True
		'
		'frmELEV_Gousset
		'
		Me.frmELEV_Gousset.BackColor = System.Drawing.Color.Transparent
		Me.frmELEV_Gousset.Controls.Add(Me.chk_GOU_LinBloc)
		Me.frmELEV_Gousset.Controls.Add(Me.cmbTXT_PWLD)
		Me.frmELEV_Gousset.Controls.Add(Me.chk_PGOU_ini)
		Me.frmELEV_Gousset.Controls.Add(Me.chkElevPBou_Trous)
		Me.frmELEV_Gousset.Controls.Add(Me.chkElevPBou_Axes)
		Me.frmELEV_Gousset.Controls.Add(Me.cmbTXTGOU_COIN)
		Me.frmELEV_Gousset.Controls.Add(Me.cmbTXTGOU_BOU)
		Me.frmELEV_Gousset.Controls.Add(Me.cmbTXTGOU_BORD)
		Me.frmELEV_Gousset.Controls.Add(Me.lblElevPWld_Txt)
		Me.frmELEV_Gousset.Controls.Add(Me.lblElev_PBOU)
		Me.frmELEV_Gousset.Controls.Add(Me.lblELEV_GousCoins)
		Me.frmELEV_Gousset.Controls.Add(Me.lblELEV_GousBords)
		Me.frmELEV_Gousset.Controls.Add(Me.Label6)
		Me.frmELEV_Gousset.Controls.Add(Me.lblElevBou_Txt)
		Me.frmELEV_Gousset.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmELEV_Gousset.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmELEV_Gousset.Location = New System.Drawing.Point(8, 8)
		Me.frmELEV_Gousset.Name = "frmELEV_Gousset"
		Me.frmELEV_Gousset.Padding = New System.Windows.Forms.Padding(0)
		Me.frmELEV_Gousset.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmELEV_Gousset.Size = New System.Drawing.Size(249, 233)
		Me.frmELEV_Gousset.TabIndex = 5
		Me.frmELEV_Gousset.TabStop = False
		'
		'chk_GOU_LinBloc
		'
		Me.chk_GOU_LinBloc.AutoSize = True
		Me.chk_GOU_LinBloc.BackColor = System.Drawing.Color.Transparent
		Me.chk_GOU_LinBloc.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_GOU_LinBloc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_GOU_LinBloc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_GOU_LinBloc.Location = New System.Drawing.Point(8, 149)
		Me.chk_GOU_LinBloc.Name = "chk_GOU_LinBloc"
		Me.chk_GOU_LinBloc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_GOU_LinBloc.Size = New System.Drawing.Size(170, 18)
		Me.chk_GOU_LinBloc.TabIndex = 47
		Me.chk_GOU_LinBloc.Text = "lignes d'arrachement de blocs"
		Me.chk_GOU_LinBloc.UseVisualStyleBackColor = False
		'
		'cmbTXT_PWLD
		'
		Me.cmbTXT_PWLD.BackColor = System.Drawing.SystemColors.Window
		Me.cmbTXT_PWLD.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbTXT_PWLD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbTXT_PWLD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTXT_PWLD.Location = New System.Drawing.Point(64, 104)
		Me.cmbTXT_PWLD.Name = "cmbTXT_PWLD"
		Me.cmbTXT_PWLD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbTXT_PWLD.Size = New System.Drawing.Size(177, 22)
		Me.cmbTXT_PWLD.TabIndex = 46
		Me.cmbTXT_PWLD.Text = "Combo1"
		'
		'chk_PGOU_ini
		'
		Me.chk_PGOU_ini.AutoSize = True
		Me.chk_PGOU_ini.BackColor = System.Drawing.Color.Transparent
		Me.chk_PGOU_ini.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_PGOU_ini.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_PGOU_ini.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_PGOU_ini.Location = New System.Drawing.Point(8, 132)
		Me.chk_PGOU_ini.Name = "chk_PGOU_ini"
		Me.chk_PGOU_ini.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_PGOU_ini.Size = New System.Drawing.Size(91, 18)
		Me.chk_PGOU_ini.TabIndex = 41
		Me.chk_PGOU_ini.Text = "gousset initial"
		Me.chk_PGOU_ini.UseVisualStyleBackColor = False
		'
		'chkElevPBou_Trous
		'
		Me.chkElevPBou_Trous.AutoSize = True
		Me.chkElevPBou_Trous.BackColor = System.Drawing.Color.Transparent
		Me.chkElevPBou_Trous.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkElevPBou_Trous.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkElevPBou_Trous.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkElevPBou_Trous.Location = New System.Drawing.Point(8, 192)
		Me.chkElevPBou_Trous.Name = "chkElevPBou_Trous"
		Me.chkElevPBou_Trous.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkElevPBou_Trous.Size = New System.Drawing.Size(89, 18)
		Me.chkElevPBou_Trous.TabIndex = 28
		Me.chkElevPBou_Trous.Text = "#-736#''trous"
		Me.chkElevPBou_Trous.UseVisualStyleBackColor = False
		'
		'chkElevPBou_Axes
		'
		Me.chkElevPBou_Axes.AutoSize = True
		Me.chkElevPBou_Axes.BackColor = System.Drawing.Color.Transparent
		Me.chkElevPBou_Axes.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkElevPBou_Axes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkElevPBou_Axes.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkElevPBou_Axes.Location = New System.Drawing.Point(8, 214)
		Me.chkElevPBou_Axes.Name = "chkElevPBou_Axes"
		Me.chkElevPBou_Axes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkElevPBou_Axes.Size = New System.Drawing.Size(90, 18)
		Me.chkElevPBou_Axes.TabIndex = 27
		Me.chkElevPBou_Axes.Text = "#-125#''Axes"
		Me.chkElevPBou_Axes.UseVisualStyleBackColor = False
		'
		'cmbTXTGOU_COIN
		'
		Me.cmbTXTGOU_COIN.BackColor = System.Drawing.SystemColors.Window
		Me.cmbTXTGOU_COIN.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbTXTGOU_COIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbTXTGOU_COIN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTXTGOU_COIN.Location = New System.Drawing.Point(64, 32)
		Me.cmbTXTGOU_COIN.Name = "cmbTXTGOU_COIN"
		Me.cmbTXTGOU_COIN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbTXTGOU_COIN.Size = New System.Drawing.Size(177, 22)
		Me.cmbTXTGOU_COIN.TabIndex = 8
		Me.cmbTXTGOU_COIN.Text = "Combo1"
		'
		'cmbTXTGOU_BOU
		'
		Me.cmbTXTGOU_BOU.BackColor = System.Drawing.SystemColors.Window
		Me.cmbTXTGOU_BOU.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbTXTGOU_BOU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbTXTGOU_BOU.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTXTGOU_BOU.Location = New System.Drawing.Point(64, 80)
		Me.cmbTXTGOU_BOU.Name = "cmbTXTGOU_BOU"
		Me.cmbTXTGOU_BOU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbTXTGOU_BOU.Size = New System.Drawing.Size(177, 22)
		Me.cmbTXTGOU_BOU.TabIndex = 7
		Me.cmbTXTGOU_BOU.Text = "Combo1"
		'
		'cmbTXTGOU_BORD
		'
		Me.cmbTXTGOU_BORD.BackColor = System.Drawing.SystemColors.Window
		Me.cmbTXTGOU_BORD.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbTXTGOU_BORD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbTXTGOU_BORD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTXTGOU_BORD.Location = New System.Drawing.Point(64, 56)
		Me.cmbTXTGOU_BORD.Name = "cmbTXTGOU_BORD"
		Me.cmbTXTGOU_BORD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbTXTGOU_BORD.Size = New System.Drawing.Size(177, 22)
		Me.cmbTXTGOU_BORD.TabIndex = 6
		Me.cmbTXTGOU_BORD.Text = "Combo1"
		'
		'lblElevPWld_Txt
		'
		Me.lblElevPWld_Txt.AutoSize = True
		Me.lblElevPWld_Txt.BackColor = System.Drawing.Color.Transparent
		Me.lblElevPWld_Txt.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblElevPWld_Txt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblElevPWld_Txt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblElevPWld_Txt.Location = New System.Drawing.Point(8, 104)
		Me.lblElevPWld_Txt.Name = "lblElevPWld_Txt"
		Me.lblElevPWld_Txt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblElevPWld_Txt.Size = New System.Drawing.Size(92, 14)
		Me.lblElevPWld_Txt.TabIndex = 45
		Me.lblElevPWld_Txt.Text = "#-757#''Soudures"
		'
		'lblElev_PBOU
		'
		Me.lblElev_PBOU.AutoSize = True
		Me.lblElev_PBOU.BackColor = System.Drawing.Color.Transparent
		Me.lblElev_PBOU.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblElev_PBOU.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblElev_PBOU.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblElev_PBOU.Location = New System.Drawing.Point(5, 175)
		Me.lblElev_PBOU.Name = "lblElev_PBOU"
		Me.lblElev_PBOU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblElev_PBOU.Size = New System.Drawing.Size(92, 14)
		Me.lblElev_PBOU.TabIndex = 26
		Me.lblElev_PBOU.Text = "#-613#''boulons"
		'
		'lblELEV_GousCoins
		'
		Me.lblELEV_GousCoins.AutoSize = True
		Me.lblELEV_GousCoins.BackColor = System.Drawing.Color.Transparent
		Me.lblELEV_GousCoins.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblELEV_GousCoins.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblELEV_GousCoins.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblELEV_GousCoins.Location = New System.Drawing.Point(8, 32)
		Me.lblELEV_GousCoins.Name = "lblELEV_GousCoins"
		Me.lblELEV_GousCoins.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblELEV_GousCoins.Size = New System.Drawing.Size(34, 14)
		Me.lblELEV_GousCoins.TabIndex = 12
		Me.lblELEV_GousCoins.Text = "Coins"
		'
		'lblELEV_GousBords
		'
		Me.lblELEV_GousBords.AutoSize = True
		Me.lblELEV_GousBords.BackColor = System.Drawing.Color.Transparent
		Me.lblELEV_GousBords.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblELEV_GousBords.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblELEV_GousBords.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblELEV_GousBords.Location = New System.Drawing.Point(8, 56)
		Me.lblELEV_GousBords.Name = "lblELEV_GousBords"
		Me.lblELEV_GousBords.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblELEV_GousBords.Size = New System.Drawing.Size(36, 14)
		Me.lblELEV_GousBords.TabIndex = 11
		Me.lblELEV_GousBords.Text = "Bords"
		'
		'lblElevBou_Txt
		'
		Me.lblElevBou_Txt.AutoSize = True
		Me.lblElevBou_Txt.BackColor = System.Drawing.Color.Transparent
		Me.lblElevBou_Txt.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblElevBou_Txt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblElevBou_Txt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblElevBou_Txt.Location = New System.Drawing.Point(8, 80)
		Me.lblElevBou_Txt.Name = "lblElevBou_Txt"
		Me.lblElevBou_Txt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblElevBou_Txt.Size = New System.Drawing.Size(35, 14)
		Me.lblElevBou_Txt.TabIndex = 9
		Me.lblElevBou_Txt.Text = "Trous"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.Color.Transparent
		Me.Frame1.Controls.Add(Me.cmbELEV_PBOU_cotY)
		Me.Frame1.Controls.Add(Me.cmbELEV_PBOU_cotX)
		Me.Frame1.Controls.Add(Me.cmbELEV_PGOU_CotY_Points)
		Me.Frame1.Controls.Add(Me.cmbELEV_PGOU_CotX_Points)
		Me.Frame1.Controls.Add(Me.cmbELEV_PGOU_CotY_Maxi)
		Me.Frame1.Controls.Add(Me.cmbELEV_PGOU_CotX_Maxi)
		Me.Frame1.Controls.Add(Me.cmbELEV_PGOU_CotAv)
		Me.Frame1.Controls.Add(Me.cmbELEV_PGOU_CotAr)
		Me.Frame1.Controls.Add(Me.chkELEV_Pcot_TextTjHoriz)
		Me.Frame1.Controls.Add(Me.lblELEV_PBOU_cotY)
		Me.Frame1.Controls.Add(Me.lblELEV_PBOU_cotX)
		Me.Frame1.Controls.Add(Me.lblElev_PCotaBOU)
		Me.Frame1.Controls.Add(Me.lblELEV_PGOU_CotY_Points)
		Me.Frame1.Controls.Add(Me.lblELEV_PGOU_CotX_Points)
		Me.Frame1.Controls.Add(Me.lblELEV_PGOU_CotY_Maxi)
		Me.Frame1.Controls.Add(Me.lblELEV_PGOU_CotX_Maxi)
		Me.Frame1.Controls.Add(Me.lblELEV_PGOU_CotAv)
		Me.Frame1.Controls.Add(Me.lblELEV_PGOU_CotAr)
		Me.Frame1.Controls.Add(Me.lblElev_PCotaGOU)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(256, 8)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(209, 233)
		Me.Frame1.TabIndex = 48
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "#-447#''Cotations"
		'
		'cmbELEV_PBOU_cotY
		'
		Me.cmbELEV_PBOU_cotY.BackColor = System.Drawing.SystemColors.Window
		Me.cmbELEV_PBOU_cotY.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbELEV_PBOU_cotY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbELEV_PBOU_cotY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbELEV_PBOU_cotY.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbELEV_PBOU_cotY.Location = New System.Drawing.Point(80, 208)
		Me.cmbELEV_PBOU_cotY.Name = "cmbELEV_PBOU_cotY"
		Me.cmbELEV_PBOU_cotY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbELEV_PBOU_cotY.Size = New System.Drawing.Size(113, 22)
		Me.cmbELEV_PBOU_cotY.TabIndex = 58
		'
		'cmbELEV_PBOU_cotX
		'
		Me.cmbELEV_PBOU_cotX.BackColor = System.Drawing.SystemColors.Window
		Me.cmbELEV_PBOU_cotX.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbELEV_PBOU_cotX.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbELEV_PBOU_cotX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbELEV_PBOU_cotX.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbELEV_PBOU_cotX.Location = New System.Drawing.Point(80, 189)
		Me.cmbELEV_PBOU_cotX.Name = "cmbELEV_PBOU_cotX"
		Me.cmbELEV_PBOU_cotX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbELEV_PBOU_cotX.Size = New System.Drawing.Size(113, 22)
		Me.cmbELEV_PBOU_cotX.TabIndex = 57
		'
		'cmbELEV_PGOU_CotY_Points
		'
		Me.cmbELEV_PGOU_CotY_Points.BackColor = System.Drawing.SystemColors.Window
		Me.cmbELEV_PGOU_CotY_Points.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbELEV_PGOU_CotY_Points.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbELEV_PGOU_CotY_Points.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbELEV_PGOU_CotY_Points.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbELEV_PGOU_CotY_Points.Location = New System.Drawing.Point(80, 107)
		Me.cmbELEV_PGOU_CotY_Points.Name = "cmbELEV_PGOU_CotY_Points"
		Me.cmbELEV_PGOU_CotY_Points.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbELEV_PGOU_CotY_Points.Size = New System.Drawing.Size(113, 22)
		Me.cmbELEV_PGOU_CotY_Points.TabIndex = 56
		'
		'cmbELEV_PGOU_CotX_Points
		'
		Me.cmbELEV_PGOU_CotX_Points.BackColor = System.Drawing.SystemColors.Window
		Me.cmbELEV_PGOU_CotX_Points.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbELEV_PGOU_CotX_Points.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbELEV_PGOU_CotX_Points.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbELEV_PGOU_CotX_Points.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbELEV_PGOU_CotX_Points.Location = New System.Drawing.Point(80, 88)
		Me.cmbELEV_PGOU_CotX_Points.Name = "cmbELEV_PGOU_CotX_Points"
		Me.cmbELEV_PGOU_CotX_Points.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbELEV_PGOU_CotX_Points.Size = New System.Drawing.Size(113, 22)
		Me.cmbELEV_PGOU_CotX_Points.TabIndex = 55
		'
		'cmbELEV_PGOU_CotY_Maxi
		'
		Me.cmbELEV_PGOU_CotY_Maxi.BackColor = System.Drawing.SystemColors.Window
		Me.cmbELEV_PGOU_CotY_Maxi.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbELEV_PGOU_CotY_Maxi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbELEV_PGOU_CotY_Maxi.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbELEV_PGOU_CotY_Maxi.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbELEV_PGOU_CotY_Maxi.Location = New System.Drawing.Point(80, 67)
		Me.cmbELEV_PGOU_CotY_Maxi.Name = "cmbELEV_PGOU_CotY_Maxi"
		Me.cmbELEV_PGOU_CotY_Maxi.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbELEV_PGOU_CotY_Maxi.Size = New System.Drawing.Size(113, 22)
		Me.cmbELEV_PGOU_CotY_Maxi.TabIndex = 54
		'
		'cmbELEV_PGOU_CotX_Maxi
		'
		Me.cmbELEV_PGOU_CotX_Maxi.BackColor = System.Drawing.SystemColors.Window
		Me.cmbELEV_PGOU_CotX_Maxi.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbELEV_PGOU_CotX_Maxi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbELEV_PGOU_CotX_Maxi.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbELEV_PGOU_CotX_Maxi.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbELEV_PGOU_CotX_Maxi.Location = New System.Drawing.Point(80, 48)
		Me.cmbELEV_PGOU_CotX_Maxi.Name = "cmbELEV_PGOU_CotX_Maxi"
		Me.cmbELEV_PGOU_CotX_Maxi.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbELEV_PGOU_CotX_Maxi.Size = New System.Drawing.Size(113, 22)
		Me.cmbELEV_PGOU_CotX_Maxi.TabIndex = 53
		'
		'cmbELEV_PGOU_CotAv
		'
		Me.cmbELEV_PGOU_CotAv.BackColor = System.Drawing.SystemColors.Window
		Me.cmbELEV_PGOU_CotAv.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbELEV_PGOU_CotAv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbELEV_PGOU_CotAv.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbELEV_PGOU_CotAv.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbELEV_PGOU_CotAv.Location = New System.Drawing.Point(80, 128)
		Me.cmbELEV_PGOU_CotAv.Name = "cmbELEV_PGOU_CotAv"
		Me.cmbELEV_PGOU_CotAv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbELEV_PGOU_CotAv.Size = New System.Drawing.Size(113, 22)
		Me.cmbELEV_PGOU_CotAv.TabIndex = 52
		'
		'cmbELEV_PGOU_CotAr
		'
		Me.cmbELEV_PGOU_CotAr.BackColor = System.Drawing.SystemColors.Window
		Me.cmbELEV_PGOU_CotAr.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbELEV_PGOU_CotAr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbELEV_PGOU_CotAr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbELEV_PGOU_CotAr.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbELEV_PGOU_CotAr.Location = New System.Drawing.Point(80, 147)
		Me.cmbELEV_PGOU_CotAr.Name = "cmbELEV_PGOU_CotAr"
		Me.cmbELEV_PGOU_CotAr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbELEV_PGOU_CotAr.Size = New System.Drawing.Size(113, 22)
		Me.cmbELEV_PGOU_CotAr.TabIndex = 51
		'
		'chkELEV_Pcot_TextTjHoriz
		'
		Me.chkELEV_Pcot_TextTjHoriz.AutoSize = True
		Me.chkELEV_Pcot_TextTjHoriz.BackColor = System.Drawing.Color.Transparent
		Me.chkELEV_Pcot_TextTjHoriz.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkELEV_Pcot_TextTjHoriz.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkELEV_Pcot_TextTjHoriz.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkELEV_Pcot_TextTjHoriz.Location = New System.Drawing.Point(11, 14)
		Me.chkELEV_Pcot_TextTjHoriz.Name = "chkELEV_Pcot_TextTjHoriz"
		Me.chkELEV_Pcot_TextTjHoriz.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkELEV_Pcot_TextTjHoriz.Size = New System.Drawing.Size(86, 18)
		Me.chkELEV_Pcot_TextTjHoriz.TabIndex = 49
		Me.chkELEV_Pcot_TextTjHoriz.Text = "Horizontales"
		Me.chkELEV_Pcot_TextTjHoriz.UseVisualStyleBackColor = False
		'
		'lblELEV_PBOU_cotY
		'
		Me.lblELEV_PBOU_cotY.AutoSize = True
		Me.lblELEV_PBOU_cotY.BackColor = System.Drawing.Color.Transparent
		Me.lblELEV_PBOU_cotY.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblELEV_PBOU_cotY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblELEV_PBOU_cotY.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblELEV_PBOU_cotY.Location = New System.Drawing.Point(8, 216)
		Me.lblELEV_PBOU_cotY.Name = "lblELEV_PBOU_cotY"
		Me.lblELEV_PBOU_cotY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblELEV_PBOU_cotY.Size = New System.Drawing.Size(53, 14)
		Me.lblELEV_PBOU_cotY.TabIndex = 67
		Me.lblELEV_PBOU_cotY.Text = "Points YP"
		'
		'lblELEV_PBOU_cotX
		'
		Me.lblELEV_PBOU_cotX.AutoSize = True
		Me.lblELEV_PBOU_cotX.BackColor = System.Drawing.Color.Transparent
		Me.lblELEV_PBOU_cotX.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblELEV_PBOU_cotX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblELEV_PBOU_cotX.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblELEV_PBOU_cotX.Location = New System.Drawing.Point(8, 192)
		Me.lblELEV_PBOU_cotX.Name = "lblELEV_PBOU_cotX"
		Me.lblELEV_PBOU_cotX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblELEV_PBOU_cotX.Size = New System.Drawing.Size(52, 14)
		Me.lblELEV_PBOU_cotX.TabIndex = 66
		Me.lblELEV_PBOU_cotX.Text = "Points XP"
		'
		'lblElev_PCotaBOU
		'
		Me.lblElev_PCotaBOU.AutoSize = True
		Me.lblElev_PCotaBOU.BackColor = System.Drawing.Color.Transparent
		Me.lblElev_PCotaBOU.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblElev_PCotaBOU.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblElev_PCotaBOU.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblElev_PCotaBOU.Location = New System.Drawing.Point(8, 172)
		Me.lblElev_PCotaBOU.Name = "lblElev_PCotaBOU"
		Me.lblElev_PCotaBOU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblElev_PCotaBOU.Size = New System.Drawing.Size(92, 14)
		Me.lblElev_PCotaBOU.TabIndex = 65
		Me.lblElev_PCotaBOU.Text = "#-613#''boulons"
		'
		'lblELEV_PGOU_CotY_Points
		'
		Me.lblELEV_PGOU_CotY_Points.AutoSize = True
		Me.lblELEV_PGOU_CotY_Points.BackColor = System.Drawing.Color.Transparent
		Me.lblELEV_PGOU_CotY_Points.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblELEV_PGOU_CotY_Points.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblELEV_PGOU_CotY_Points.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblELEV_PGOU_CotY_Points.Location = New System.Drawing.Point(8, 112)
		Me.lblELEV_PGOU_CotY_Points.Name = "lblELEV_PGOU_CotY_Points"
		Me.lblELEV_PGOU_CotY_Points.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblELEV_PGOU_CotY_Points.Size = New System.Drawing.Size(53, 14)
		Me.lblELEV_PGOU_CotY_Points.TabIndex = 64
		Me.lblELEV_PGOU_CotY_Points.Text = "Points YP"
		'
		'lblELEV_PGOU_CotX_Points
		'
		Me.lblELEV_PGOU_CotX_Points.AutoSize = True
		Me.lblELEV_PGOU_CotX_Points.BackColor = System.Drawing.Color.Transparent
		Me.lblELEV_PGOU_CotX_Points.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblELEV_PGOU_CotX_Points.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblELEV_PGOU_CotX_Points.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblELEV_PGOU_CotX_Points.Location = New System.Drawing.Point(8, 88)
		Me.lblELEV_PGOU_CotX_Points.Name = "lblELEV_PGOU_CotX_Points"
		Me.lblELEV_PGOU_CotX_Points.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblELEV_PGOU_CotX_Points.Size = New System.Drawing.Size(52, 14)
		Me.lblELEV_PGOU_CotX_Points.TabIndex = 63
		Me.lblELEV_PGOU_CotX_Points.Text = "Points XP"
		'
		'lblELEV_PGOU_CotY_Maxi
		'
		Me.lblELEV_PGOU_CotY_Maxi.AutoSize = True
		Me.lblELEV_PGOU_CotY_Maxi.BackColor = System.Drawing.Color.Transparent
		Me.lblELEV_PGOU_CotY_Maxi.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblELEV_PGOU_CotY_Maxi.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblELEV_PGOU_CotY_Maxi.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblELEV_PGOU_CotY_Maxi.Location = New System.Drawing.Point(8, 64)
		Me.lblELEV_PGOU_CotY_Maxi.Name = "lblELEV_PGOU_CotY_Maxi"
		Me.lblELEV_PGOU_CotY_Maxi.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblELEV_PGOU_CotY_Maxi.Size = New System.Drawing.Size(46, 14)
		Me.lblELEV_PGOU_CotY_Maxi.TabIndex = 62
		Me.lblELEV_PGOU_CotY_Maxi.Text = "Maxi YP"
		'
		'lblELEV_PGOU_CotX_Maxi
		'
		Me.lblELEV_PGOU_CotX_Maxi.AutoSize = True
		Me.lblELEV_PGOU_CotX_Maxi.BackColor = System.Drawing.Color.Transparent
		Me.lblELEV_PGOU_CotX_Maxi.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblELEV_PGOU_CotX_Maxi.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblELEV_PGOU_CotX_Maxi.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblELEV_PGOU_CotX_Maxi.Location = New System.Drawing.Point(8, 48)
		Me.lblELEV_PGOU_CotX_Maxi.Name = "lblELEV_PGOU_CotX_Maxi"
		Me.lblELEV_PGOU_CotX_Maxi.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblELEV_PGOU_CotX_Maxi.Size = New System.Drawing.Size(45, 14)
		Me.lblELEV_PGOU_CotX_Maxi.TabIndex = 61
		Me.lblELEV_PGOU_CotX_Maxi.Text = "Maxi XP"
		'
		'lblELEV_PGOU_CotAv
		'
		Me.lblELEV_PGOU_CotAv.AutoSize = True
		Me.lblELEV_PGOU_CotAv.BackColor = System.Drawing.Color.Transparent
		Me.lblELEV_PGOU_CotAv.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblELEV_PGOU_CotAv.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblELEV_PGOU_CotAv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblELEV_PGOU_CotAv.Location = New System.Drawing.Point(8, 136)
		Me.lblELEV_PGOU_CotAv.Name = "lblELEV_PGOU_CotAv"
		Me.lblELEV_PGOU_CotAv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblELEV_PGOU_CotAv.Size = New System.Drawing.Size(34, 14)
		Me.lblELEV_PGOU_CotAv.TabIndex = 60
		Me.lblELEV_PGOU_CotAv.Text = "avant"
		'
		'lblELEV_PGOU_CotAr
		'
		Me.lblELEV_PGOU_CotAr.AutoSize = True
		Me.lblELEV_PGOU_CotAr.BackColor = System.Drawing.Color.Transparent
		Me.lblELEV_PGOU_CotAr.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblELEV_PGOU_CotAr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblELEV_PGOU_CotAr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblELEV_PGOU_CotAr.Location = New System.Drawing.Point(8, 152)
		Me.lblELEV_PGOU_CotAr.Name = "lblELEV_PGOU_CotAr"
		Me.lblELEV_PGOU_CotAr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblELEV_PGOU_CotAr.Size = New System.Drawing.Size(39, 14)
		Me.lblELEV_PGOU_CotAr.TabIndex = 59
		Me.lblELEV_PGOU_CotAr.Text = "arrière"
		'
		'lblElev_PCotaGOU
		'
		Me.lblElev_PCotaGOU.AutoSize = True
		Me.lblElev_PCotaGOU.BackColor = System.Drawing.Color.Transparent
		Me.lblElev_PCotaGOU.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblElev_PCotaGOU.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblElev_PCotaGOU.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblElev_PCotaGOU.Location = New System.Drawing.Point(8, 31)
		Me.lblElev_PCotaGOU.Name = "lblElev_PCotaGOU"
		Me.lblElev_PCotaGOU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblElev_PCotaGOU.Size = New System.Drawing.Size(94, 14)
		Me.lblElev_PCotaGOU.TabIndex = 50
		Me.lblElev_PCotaGOU.Text = "#-762#''Gousset"
		'
		'_SSTab2_TabPage2
		'
		Me._SSTab2_TabPage2.BackColor = System.Drawing.Color.Transparent
		Me._SSTab2_TabPage2.Controls.Add(Me.lblElev_SBOU)
		Me._SSTab2_TabPage2.Controls.Add(Me.lblElev_SCota)
		Me._SSTab2_TabPage2.Controls.Add(Me.lbl_ElevS_Corn)
		Me._SSTab2_TabPage2.Controls.Add(Me.chkElevSBou_Axes)
		Me._SSTab2_TabPage2.Controls.Add(Me.chkElevSBou_Trous)
		Me._SSTab2_TabPage2.Controls.Add(Me.chkELEV_SGOU_cotX)
		Me._SSTab2_TabPage2.Controls.Add(Me.chkELEV_SBOU_cotX)
		Me._SSTab2_TabPage2.Controls.Add(Me.chkELEV_SBOU_cotY)
		Me._SSTab2_TabPage2.Controls.Add(Me.chkELEV_SGOU_cotY)
		Me._SSTab2_TabPage2.Controls.Add(Me.chk_ElevS_axeNE)
		Me._SSTab2_TabPage2.Controls.Add(Me.chk_ElevS_axeTQ)
		Me._SSTab2_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._SSTab2_TabPage2.Name = "_SSTab2_TabPage2"
		Me._SSTab2_TabPage2.Size = New System.Drawing.Size(492, 268)
		Me._SSTab2_TabPage2.TabIndex = 2
		Me._SSTab2_TabPage2.Text = "#-779#''Secondaires"
		Me._SSTab2_TabPage2.UseVisualStyleBackColor = True
		'
		'lblElev_SBOU
		'
		Me.lblElev_SBOU.AutoSize = True
		Me.lblElev_SBOU.BackColor = System.Drawing.Color.Transparent
		Me.lblElev_SBOU.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblElev_SBOU.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblElev_SBOU.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblElev_SBOU.Location = New System.Drawing.Point(8, 71)
		Me.lblElev_SBOU.Name = "lblElev_SBOU"
		Me.lblElev_SBOU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblElev_SBOU.Size = New System.Drawing.Size(92, 14)
		Me.lblElev_SBOU.TabIndex = 31
		Me.lblElev_SBOU.Text = "#-613#''boulons"
		'
		'lblElev_SCota
		'
		Me.lblElev_SCota.AutoSize = True
		Me.lblElev_SCota.BackColor = System.Drawing.Color.Transparent
		Me.lblElev_SCota.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblElev_SCota.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblElev_SCota.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblElev_SCota.Location = New System.Drawing.Point(256, 15)
		Me.lblElev_SCota.Name = "lblElev_SCota"
		Me.lblElev_SCota.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblElev_SCota.Size = New System.Drawing.Size(98, 14)
		Me.lblElev_SCota.TabIndex = 32
		Me.lblElev_SCota.Text = "#-447#''cotations"
		'
		'lbl_ElevS_Corn
		'
		Me.lbl_ElevS_Corn.AutoSize = True
		Me.lbl_ElevS_Corn.BackColor = System.Drawing.Color.Transparent
		Me.lbl_ElevS_Corn.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_ElevS_Corn.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_ElevS_Corn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_ElevS_Corn.Location = New System.Drawing.Point(8, 7)
		Me.lbl_ElevS_Corn.Name = "lbl_ElevS_Corn"
		Me.lbl_ElevS_Corn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_ElevS_Corn.Size = New System.Drawing.Size(61, 14)
		Me.lbl_ElevS_Corn.TabIndex = 43
		Me.lbl_ElevS_Corn.Text = "cornières"
		'
		'chkElevSBou_Axes
		'
		Me.chkElevSBou_Axes.AutoSize = True
		Me.chkElevSBou_Axes.BackColor = System.Drawing.Color.Transparent
		Me.chkElevSBou_Axes.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkElevSBou_Axes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkElevSBou_Axes.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkElevSBou_Axes.Location = New System.Drawing.Point(8, 87)
		Me.chkElevSBou_Axes.Name = "chkElevSBou_Axes"
		Me.chkElevSBou_Axes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkElevSBou_Axes.Size = New System.Drawing.Size(90, 18)
		Me.chkElevSBou_Axes.TabIndex = 29
		Me.chkElevSBou_Axes.Text = "#-125#''Axes"
		Me.chkElevSBou_Axes.UseVisualStyleBackColor = False
		'
		'chkElevSBou_Trous
		'
		Me.chkElevSBou_Trous.AutoSize = True
		Me.chkElevSBou_Trous.BackColor = System.Drawing.Color.Transparent
		Me.chkElevSBou_Trous.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkElevSBou_Trous.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkElevSBou_Trous.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkElevSBou_Trous.Location = New System.Drawing.Point(8, 109)
		Me.chkElevSBou_Trous.Name = "chkElevSBou_Trous"
		Me.chkElevSBou_Trous.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkElevSBou_Trous.Size = New System.Drawing.Size(89, 18)
		Me.chkElevSBou_Trous.TabIndex = 30
		Me.chkElevSBou_Trous.Text = "#-736#''trous"
		Me.chkElevSBou_Trous.UseVisualStyleBackColor = False
		'
		'chkELEV_SGOU_cotX
		'
		Me.chkELEV_SGOU_cotX.AutoSize = True
		Me.chkELEV_SGOU_cotX.BackColor = System.Drawing.Color.Transparent
		Me.chkELEV_SGOU_cotX.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkELEV_SGOU_cotX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkELEV_SGOU_cotX.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkELEV_SGOU_cotX.Location = New System.Drawing.Point(256, 31)
		Me.chkELEV_SGOU_cotX.Name = "chkELEV_SGOU_cotX"
		Me.chkELEV_SGOU_cotX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkELEV_SGOU_cotX.Size = New System.Drawing.Size(161, 18)
		Me.chkELEV_SGOU_cotX.TabIndex = 33
		Me.chkELEV_SGOU_cotX.Text = "#-762# - Longueur''Gousset"
		Me.chkELEV_SGOU_cotX.UseVisualStyleBackColor = False
		Me.chkELEV_SGOU_cotX.Visible = False
		'
		'chkELEV_SBOU_cotX
		'
		Me.chkELEV_SBOU_cotX.AutoSize = True
		Me.chkELEV_SBOU_cotX.BackColor = System.Drawing.Color.Transparent
		Me.chkELEV_SBOU_cotX.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkELEV_SBOU_cotX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkELEV_SBOU_cotX.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkELEV_SBOU_cotX.Location = New System.Drawing.Point(256, 71)
		Me.chkELEV_SBOU_cotX.Name = "chkELEV_SBOU_cotX"
		Me.chkELEV_SBOU_cotX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkELEV_SBOU_cotX.Size = New System.Drawing.Size(145, 18)
		Me.chkELEV_SBOU_cotX.TabIndex = 34
		Me.chkELEV_SBOU_cotX.Text = "#-613# (X local)''boulons"
		Me.chkELEV_SBOU_cotX.UseVisualStyleBackColor = False
		'
		'chkELEV_SBOU_cotY
		'
		Me.chkELEV_SBOU_cotY.AutoSize = True
		Me.chkELEV_SBOU_cotY.BackColor = System.Drawing.Color.Transparent
		Me.chkELEV_SBOU_cotY.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkELEV_SBOU_cotY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkELEV_SBOU_cotY.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkELEV_SBOU_cotY.Location = New System.Drawing.Point(256, 95)
		Me.chkELEV_SBOU_cotY.Name = "chkELEV_SBOU_cotY"
		Me.chkELEV_SBOU_cotY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkELEV_SBOU_cotY.Size = New System.Drawing.Size(146, 18)
		Me.chkELEV_SBOU_cotY.TabIndex = 35
		Me.chkELEV_SBOU_cotY.Text = "#-613# (Y local)''boulons"
		Me.chkELEV_SBOU_cotY.UseVisualStyleBackColor = False
		'
		'chkELEV_SGOU_cotY
		'
		Me.chkELEV_SGOU_cotY.AutoSize = True
		Me.chkELEV_SGOU_cotY.BackColor = System.Drawing.Color.Transparent
		Me.chkELEV_SGOU_cotY.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkELEV_SGOU_cotY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkELEV_SGOU_cotY.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkELEV_SGOU_cotY.Location = New System.Drawing.Point(256, 53)
		Me.chkELEV_SGOU_cotY.Name = "chkELEV_SGOU_cotY"
		Me.chkELEV_SGOU_cotY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkELEV_SGOU_cotY.Size = New System.Drawing.Size(153, 18)
		Me.chkELEV_SGOU_cotY.TabIndex = 36
		Me.chkELEV_SGOU_cotY.Text = "#-762# - Largeur''Gousset"
		Me.chkELEV_SGOU_cotY.UseVisualStyleBackColor = False
		Me.chkELEV_SGOU_cotY.Visible = False
		'
		'chk_ElevS_axeNE
		'
		Me.chk_ElevS_axeNE.AutoSize = True
		Me.chk_ElevS_axeNE.BackColor = System.Drawing.Color.Transparent
		Me.chk_ElevS_axeNE.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_ElevS_axeNE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ElevS_axeNE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_ElevS_axeNE.Location = New System.Drawing.Point(8, 23)
		Me.chk_ElevS_axeNE.Name = "chk_ElevS_axeNE"
		Me.chk_ElevS_axeNE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_ElevS_axeNE.Size = New System.Drawing.Size(142, 18)
		Me.chk_ElevS_axeNE.TabIndex = 42
		Me.chk_ElevS_axeNE.Text = "axes neutres élastiques"
		Me.chk_ElevS_axeNE.UseVisualStyleBackColor = False
		'
		'chk_ElevS_axeTQ
		'
		Me.chk_ElevS_axeTQ.AutoSize = True
		Me.chk_ElevS_axeTQ.BackColor = System.Drawing.Color.Transparent
		Me.chk_ElevS_axeTQ.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_ElevS_axeTQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_ElevS_axeTQ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_ElevS_axeTQ.Location = New System.Drawing.Point(8, 43)
		Me.chk_ElevS_axeTQ.Name = "chk_ElevS_axeTQ"
		Me.chk_ElevS_axeTQ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_ElevS_axeTQ.Size = New System.Drawing.Size(116, 18)
		Me.chk_ElevS_axeTQ.TabIndex = 44
		Me.chk_ElevS_axeTQ.Text = "axes trusquinages"
		Me.chk_ElevS_axeTQ.UseVisualStyleBackColor = False
		'
		'imgAUTOCALCUL_ON
		'
		Me.imgAUTOCALCUL_ON.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAUTOCALCUL_ON.Location = New System.Drawing.Point(104, 0)
		Me.imgAUTOCALCUL_ON.Name = "imgAUTOCALCUL_ON"
		Me.imgAUTOCALCUL_ON.Size = New System.Drawing.Size(17, 19)
		Me.imgAUTOCALCUL_ON.TabIndex = 1
		Me.imgAUTOCALCUL_ON.TabStop = False
		'
		'imgAUTOCALCUL_OFF
		'
		Me.imgAUTOCALCUL_OFF.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAUTOCALCUL_OFF.Location = New System.Drawing.Point(120, 0)
		Me.imgAUTOCALCUL_OFF.Name = "imgAUTOCALCUL_OFF"
		Me.imgAUTOCALCUL_OFF.Size = New System.Drawing.Size(17, 19)
		Me.imgAUTOCALCUL_OFF.TabIndex = 2
		Me.imgAUTOCALCUL_OFF.TabStop = False
		'
		'imgTPL
		'
		Me.imgTPL.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgTPL.Location = New System.Drawing.Point(0, 0)
		Me.imgTPL.Name = "imgTPL"
		Me.imgTPL.Size = New System.Drawing.Size(25, 25)
		Me.imgTPL.TabIndex = 3
		Me.imgTPL.TabStop = False
		'
		'imgUNIT
		'
		Me.imgUNIT.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgUNIT.Location = New System.Drawing.Point(336, 21)
		Me.imgUNIT.Name = "imgUNIT"
		Me.imgUNIT.Size = New System.Drawing.Size(33, 22)
		Me.imgUNIT.TabIndex = 4
		Me.imgUNIT.TabStop = False
		'
		'imgSAVE
		'
		Me.imgSAVE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgSAVE.Location = New System.Drawing.Point(376, 0)
		Me.imgSAVE.Name = "imgSAVE"
		Me.imgSAVE.Size = New System.Drawing.Size(25, 25)
		Me.imgSAVE.TabIndex = 5
		Me.imgSAVE.TabStop = False
		'
		'imgLOAD
		'
		Me.imgLOAD.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgLOAD.Location = New System.Drawing.Point(232, 0)
		Me.imgLOAD.Name = "imgLOAD"
		Me.imgLOAD.Size = New System.Drawing.Size(17, 17)
		Me.imgLOAD.TabIndex = 6
		Me.imgLOAD.TabStop = False
		'
		'imgIMPR
		'
		Me.imgIMPR.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgIMPR.Location = New System.Drawing.Point(344, 8)
		Me.imgIMPR.Name = "imgIMPR"
		Me.imgIMPR.Size = New System.Drawing.Size(25, 17)
		Me.imgIMPR.TabIndex = 7
		Me.imgIMPR.TabStop = False
		'
		'imgCOULEURS
		'
		Me.imgCOULEURS.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgCOULEURS.Location = New System.Drawing.Point(256, 8)
		Me.imgCOULEURS.Name = "imgCOULEURS"
		Me.imgCOULEURS.Size = New System.Drawing.Size(25, 25)
		Me.imgCOULEURS.TabIndex = 8
		Me.imgCOULEURS.TabStop = False
		'
		'imgMINI
		'
		Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgMINI.Location = New System.Drawing.Point(184, 4)
		Me.imgMINI.Name = "imgMINI"
		Me.imgMINI.Size = New System.Drawing.Size(25, 25)
		Me.imgMINI.TabIndex = 9
		Me.imgMINI.TabStop = False
		'
		'imgMAXI
		'
		Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgMAXI.Location = New System.Drawing.Point(160, 4)
		Me.imgMAXI.Name = "imgMAXI"
		Me.imgMAXI.Size = New System.Drawing.Size(25, 25)
		Me.imgMAXI.TabIndex = 10
		Me.imgMAXI.TabStop = False
		'
		'imgAIDE
		'
		Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAIDE.Location = New System.Drawing.Point(304, 4)
		Me.imgAIDE.Name = "imgAIDE"
		Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
		Me.imgAIDE.TabIndex = 11
		Me.imgAIDE.TabStop = False
		'
		'imgAPPLIQUER
		'
		Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAPPLIQUER.Location = New System.Drawing.Point(72, 4)
		Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
		Me.imgAPPLIQUER.Size = New System.Drawing.Size(25, 25)
		Me.imgAPPLIQUER.TabIndex = 12
		Me.imgAPPLIQUER.TabStop = False
		'
		'imgVALIDER
		'
		Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgVALIDER.Location = New System.Drawing.Point(40, 4)
		Me.imgVALIDER.Name = "imgVALIDER"
		Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
		Me.imgVALIDER.TabIndex = 13
		Me.imgVALIDER.TabStop = False
		'
		'imgQUIT
		'
		Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgQUIT.Location = New System.Drawing.Point(8, 4)
		Me.imgQUIT.Name = "imgQUIT"
		Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
		Me.imgQUIT.TabIndex = 14
		Me.imgQUIT.TabStop = False
		'
		'BL04_OptAff
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(524, 392)
		Me.ControlBox = False
		Me.Controls.Add(Me.SSTab1)
		Me.Controls.Add(Me.imgAUTOCALCUL_ON)
		Me.Controls.Add(Me.imgAUTOCALCUL_OFF)
		Me.Controls.Add(Me.imgTPL)
		Me.Controls.Add(Me.imgUNIT)
		Me.Controls.Add(Me.imgSAVE)
		Me.Controls.Add(Me.imgLOAD)
		Me.Controls.Add(Me.imgIMPR)
		Me.Controls.Add(Me.imgCOULEURS)
		Me.Controls.Add(Me.imgMINI)
		Me.Controls.Add(Me.imgMAXI)
		Me.Controls.Add(Me.imgAIDE)
		Me.Controls.Add(Me.imgAPPLIQUER)
		Me.Controls.Add(Me.imgVALIDER)
		Me.Controls.Add(Me.imgQUIT)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(211, 264)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "BL04_OptAff"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Tag = "OPT_AFF"
		Me.Text = "#-501# - #-907# - #-753#''aff opt2 attCORN_gousset"
		Me.SSTab1.ResumeLayout(False)
		Me._SSTab1_TabPage1.ResumeLayout(False)
		Me.SSTab2.ResumeLayout(False)
		Me._SSTab2_TabPage0.ResumeLayout(False)
		Me._SSTab2_TabPage0.PerformLayout()
		Me.frmELEV_aff.ResumeLayout(False)
		Me.frmELEV_aff.PerformLayout()
		Me.frmELEV_MSK.ResumeLayout(False)
		Me.frmELEV_MSK.PerformLayout()
		Me._SSTab2_TabPage1.ResumeLayout(False)
		Me.frmELEV_Gousset.ResumeLayout(False)
		Me.frmELEV_Gousset.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me._SSTab2_TabPage2.ResumeLayout(False)
		Me._SSTab2_TabPage2.PerformLayout()
		CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgTPL, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgUNIT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgLOAD, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgCOULEURS, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTitreDessin, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
