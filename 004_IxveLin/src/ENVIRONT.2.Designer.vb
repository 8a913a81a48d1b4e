Partial Friend Class ENVIRONT
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Label19 = New System.Windows.Forms.Label
		Me.Label20 = New System.Windows.Forms.Label
		Me.Label21 = New System.Windows.Forms.Label
		Me.SSTab1 = New System.Windows.Forms.TabControl
		Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
		Me.chk_AlwaysSaveBL01_ForAS = New System.Windows.Forms.CheckBox
		Me.chkOpenData_OnFileByCmdLine = New System.Windows.Forms.CheckBox
		Me.chk_Open01by07 = New System.Windows.Forms.CheckBox
		Me.cmdENCAS_fenCTRL = New System.Windows.Forms.Button
		Me.chkNoMsgDefGraph = New System.Windows.Forms.CheckBox
		Me.chkOpenData_OnMnuNew = New System.Windows.Forms.CheckBox
		Me.chkLock_ML_val = New System.Windows.Forms.CheckBox
		Me.lblOPEN_FEN_PROP = New System.Windows.Forms.Label
		Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
		Me.lbl_Fond_DS3 = New System.Windows.Forms.Label
		Me.lbl_Fond_DS1 = New System.Windows.Forms.Label
		Me.lbl_Fond = New System.Windows.Forms.Label
		Me.lblNotaFont = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.cmb_Fond_DS3 = New System.Windows.Forms.ComboBox
		Me.cmb_Fond_DS1 = New System.Windows.Forms.ComboBox
		Me.chkUseFont = New System.Windows.Forms.CheckBox
		Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
		Me.cmb_DefaultSettings = New System.Windows.Forms.ComboBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.frmICO_PROPSAV = New System.Windows.Forms.GroupBox
		Me.cmbIcoPROPSAVE_S1 = New System.Windows.Forms.ComboBox
		Me.cmbIcoPROPSAVE_S2 = New System.Windows.Forms.ComboBox
		Me.cmbIcoPROPSAVE_S3 = New System.Windows.Forms.ComboBox
		Me.cmbICO = New System.Windows.Forms.ComboBox
		Me.frmICO_PROPSAV_AD = New System.Windows.Forms.GroupBox
		Me.cmbIcoPROPSAVE_AD_S3 = New System.Windows.Forms.ComboBox
		Me.cmbIcoPROPSAVE_AD_S2 = New System.Windows.Forms.ComboBox
		Me.cmbIcoPROPSAVE_AD_S1 = New System.Windows.Forms.ComboBox
		Me.frmICO_PROPSAV_MP = New System.Windows.Forms.GroupBox
		Me.cmbIcoPROPSAVE_MP_S1 = New System.Windows.Forms.ComboBox
		Me.cmbIcoPROPSAVE_MP_S2 = New System.Windows.Forms.ComboBox
		Me.cmbIcoPROPSAVE_MP_S3 = New System.Windows.Forms.ComboBox
		Me.frmICO_PROPSAV_AS = New System.Windows.Forms.GroupBox
		Me.cmbIcoPROPSAVE_AS_S3 = New System.Windows.Forms.ComboBox
		Me.cmbIcoPROPSAVE_AS_S2 = New System.Windows.Forms.ComboBox
		Me.cmbIcoPROPSAVE_AS_S1 = New System.Windows.Forms.ComboBox
		Me.frmICO_PROPQUIT = New System.Windows.Forms.GroupBox
		Me.cmbIcoPROPQUIT_S1 = New System.Windows.Forms.ComboBox
		Me.cmbIcoPROPQUIT_S2 = New System.Windows.Forms.ComboBox
		Me.cmbIcoPROPQUIT_S3 = New System.Windows.Forms.ComboBox
		Me.frmICO_PROPQUIT_MP = New System.Windows.Forms.GroupBox
		Me.cmbIcoPROPQUIT_MP_S1 = New System.Windows.Forms.ComboBox
		Me.cmbIcoPROPQUIT_MP_S2 = New System.Windows.Forms.ComboBox
		Me.cmbIcoPROPQUIT_MP_S3 = New System.Windows.Forms.ComboBox
		Me.frmICO_PROPQUIT_AS = New System.Windows.Forms.GroupBox
		Me.cmbIcoPROPQUIT_AS_S1 = New System.Windows.Forms.ComboBox
		Me.cmbIcoPROPQUIT_AS_S2 = New System.Windows.Forms.ComboBox
		Me.cmbIcoPROPQUIT_AS_S3 = New System.Windows.Forms.ComboBox
		Me.frmICO_PROPQUIT_AD = New System.Windows.Forms.GroupBox
		Me.cmbIcoPROPQUIT_AD_S1 = New System.Windows.Forms.ComboBox
		Me.cmbIcoPROPQUIT_AD_S2 = New System.Windows.Forms.ComboBox
		Me.cmbIcoPROPQUIT_AD_S3 = New System.Windows.Forms.ComboBox
		Me.chkMnuDer_FicAff = New System.Windows.Forms.CheckBox
		Me.chkCalculerFicDer = New System.Windows.Forms.CheckBox
		Me.chkMnuDer_FicBLF = New System.Windows.Forms.CheckBox
		Me.chkMnuDer_FicUTI = New System.Windows.Forms.CheckBox
		Me.cmbAD_onSAVE_Note = New System.Windows.Forms.ComboBox
		Me.frmICO_PROPDISP = New System.Windows.Forms.GroupBox
		Me.cmbIcoPROPDISP_S3 = New System.Windows.Forms.ComboBox
		Me.cmbIcoPROPDISP_S2 = New System.Windows.Forms.ComboBox
		Me.cmbIcoPROPDISP_S1 = New System.Windows.Forms.ComboBox
		Me.frmICO_OPEN = New System.Windows.Forms.GroupBox
		Me.cmbIcoOPEN_S3 = New System.Windows.Forms.ComboBox
		Me.cmbIcoOPEN_S2 = New System.Windows.Forms.ComboBox
		Me.cmbIcoOPEN_S1 = New System.Windows.Forms.ComboBox
		Me.frmICO_DISP = New System.Windows.Forms.GroupBox
		Me.cmbIcoDISP_S3 = New System.Windows.Forms.ComboBox
		Me.cmbIcoDISP_S2 = New System.Windows.Forms.ComboBox
		Me.cmbIcoDISP_S1 = New System.Windows.Forms.ComboBox
		Me.frmICO_PROPNOTE = New System.Windows.Forms.GroupBox
		Me.cmbIcoPROPNOTE_S3 = New System.Windows.Forms.ComboBox
		Me.cmbIcoPROPNOTE_S2 = New System.Windows.Forms.ComboBox
		Me.cmbIcoPROPNOTE_S1 = New System.Windows.Forms.ComboBox
		Me.frmICO_NOTE = New System.Windows.Forms.GroupBox
		Me.cmbIcoNOTE_S3 = New System.Windows.Forms.ComboBox
		Me.cmbIcoNOTE_S2 = New System.Windows.Forms.ComboBox
		Me.cmbIcoNOTE_S1 = New System.Windows.Forms.ComboBox
		Me.dOpen = New System.Windows.Forms.OpenFileDialog
		Me.dSave = New System.Windows.Forms.SaveFileDialog
		Me.dFont = New System.Windows.Forms.FontDialog
		Me.dColor = New System.Windows.Forms.ColorDialog
		Me.dPrint = New System.Windows.Forms.PrintDialog
		Me.imgAIDE = New System.Windows.Forms.PictureBox
		Me.imgVALIDER = New System.Windows.Forms.PictureBox
		Me.imgQUITTER = New System.Windows.Forms.PictureBox
		Me.SSTab1.SuspendLayout()
		Me._SSTab1_TabPage0.SuspendLayout()
		Me._SSTab1_TabPage1.SuspendLayout()
		Me._SSTab1_TabPage2.SuspendLayout()
		Me.frmICO_PROPSAV.SuspendLayout()
		Me.frmICO_PROPSAV_AD.SuspendLayout()
		Me.frmICO_PROPSAV_MP.SuspendLayout()
		Me.frmICO_PROPSAV_AS.SuspendLayout()
		Me.frmICO_PROPQUIT.SuspendLayout()
		Me.frmICO_PROPQUIT_MP.SuspendLayout()
		Me.frmICO_PROPQUIT_AS.SuspendLayout()
		Me.frmICO_PROPQUIT_AD.SuspendLayout()
		Me.frmICO_PROPDISP.SuspendLayout()
		Me.frmICO_OPEN.SuspendLayout()
		Me.frmICO_DISP.SuspendLayout()
		Me.frmICO_PROPNOTE.SuspendLayout()
		Me.frmICO_NOTE.SuspendLayout()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Label19
		'
		Me.Label19.AutoSize = True
		Me.Label19.BackColor = System.Drawing.Color.Transparent
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(8, 102)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(52, 14)
		Me.Label19.TabIndex = 21
		Me.Label19.Text = "#-802#''D"
		Me.ToolTip1.SetToolTip(Me.Label19, "fonction pour clic droit")
		'
		'Label20
		'
		Me.Label20.AutoSize = True
		Me.Label20.BackColor = System.Drawing.Color.Transparent
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(8, 78)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(53, 14)
		Me.Label20.TabIndex = 22
		Me.Label20.Text = "#-815#''M"
		Me.ToolTip1.SetToolTip(Me.Label20, "fonction pour clic milieu")
		'
		'Label21
		'
		Me.Label21.AutoSize = True
		Me.Label21.BackColor = System.Drawing.Color.Transparent
		Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label21.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label21.Location = New System.Drawing.Point(8, 54)
		Me.Label21.Name = "Label21"
		Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label21.Size = New System.Drawing.Size(53, 14)
		Me.Label21.TabIndex = 23
		Me.Label21.Text = "#-801#''G"
		Me.ToolTip1.SetToolTip(Me.Label21, "fonction pour clic gauche")
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
		Me.SSTab1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab1.Location = New System.Drawing.Point(0, 37)
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 2
		Me.SSTab1.Size = New System.Drawing.Size(405, 347)
		Me.SSTab1.TabIndex = 0
		'
		'_SSTab1_TabPage0
		'
		Me._SSTab1_TabPage0.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage0.Controls.Add(Me.chk_AlwaysSaveBL01_ForAS)
		Me._SSTab1_TabPage0.Controls.Add(Me.chkOpenData_OnFileByCmdLine)
		Me._SSTab1_TabPage0.Controls.Add(Me.chk_Open01by07)
		Me._SSTab1_TabPage0.Controls.Add(Me.cmdENCAS_fenCTRL)
		Me._SSTab1_TabPage0.Controls.Add(Me.chkNoMsgDefGraph)
		Me._SSTab1_TabPage0.Controls.Add(Me.chkOpenData_OnMnuNew)
		Me._SSTab1_TabPage0.Controls.Add(Me.chkLock_ML_val)
		Me._SSTab1_TabPage0.Controls.Add(Me.lblOPEN_FEN_PROP)
		Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
		Me._SSTab1_TabPage0.Size = New System.Drawing.Size(397, 321)
		Me._SSTab1_TabPage0.TabIndex = 0
		Me._SSTab1_TabPage0.Text = "Divers"
		Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
		'
		'chk_AlwaysSaveBL01_ForAS
		'
		Me.chk_AlwaysSaveBL01_ForAS.Location = New System.Drawing.Point(8, 188)
		Me.chk_AlwaysSaveBL01_ForAS.Name = "chk_AlwaysSaveBL01_ForAS"
		Me.chk_AlwaysSaveBL01_ForAS.Size = New System.Drawing.Size(385, 38)
		Me.chk_AlwaysSaveBL01_ForAS.TabIndex = 16
		Me.chk_AlwaysSaveBL01_ForAS.Text = "Toujours sauver les enc pot-pou dans ancien format BL1 (compatible avec Advance M" & _
		"étal)"
		Me.chk_AlwaysSaveBL01_ForAS.UseVisualStyleBackColor = True
		'
		'chkOpenData_OnFileByCmdLine
		'
		Me.chkOpenData_OnFileByCmdLine.AutoSize = True
		Me.chkOpenData_OnFileByCmdLine.BackColor = System.Drawing.Color.Transparent
		Me.chkOpenData_OnFileByCmdLine.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkOpenData_OnFileByCmdLine.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkOpenData_OnFileByCmdLine.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkOpenData_OnFileByCmdLine.Location = New System.Drawing.Point(9, 120)
		Me.chkOpenData_OnFileByCmdLine.Name = "chkOpenData_OnFileByCmdLine"
		Me.chkOpenData_OnFileByCmdLine.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkOpenData_OnFileByCmdLine.Size = New System.Drawing.Size(316, 18)
		Me.chkOpenData_OnFileByCmdLine.TabIndex = 15
		Me.chkOpenData_OnFileByCmdLine.Text = "sur les fichiers d'attaches passés par lignes de commandes"
		Me.chkOpenData_OnFileByCmdLine.UseVisualStyleBackColor = False
		'
		'chk_Open01by07
		'
		Me.chk_Open01by07.AutoSize = True
		Me.chk_Open01by07.BackColor = System.Drawing.Color.Transparent
		Me.chk_Open01by07.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_Open01by07.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_Open01by07.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_Open01by07.Location = New System.Drawing.Point(9, 135)
		Me.chk_Open01by07.Name = "chk_Open01by07"
		Me.chk_Open01by07.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_Open01by07.Size = New System.Drawing.Size(368, 18)
		Me.chk_Open01by07.TabIndex = 5
		Me.chk_Open01by07.Text = "ouvrir ancien fichier enc pou-pou (01) avec nouveau enc pou-pou (07)"
		Me.chk_Open01by07.UseVisualStyleBackColor = False
		'
		'cmdENCAS_fenCTRL
		'
		Me.cmdENCAS_fenCTRL.BackColor = System.Drawing.Color.Transparent
		Me.cmdENCAS_fenCTRL.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdENCAS_fenCTRL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdENCAS_fenCTRL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdENCAS_fenCTRL.Location = New System.Drawing.Point(9, 232)
		Me.cmdENCAS_fenCTRL.Name = "cmdENCAS_fenCTRL"
		Me.cmdENCAS_fenCTRL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdENCAS_fenCTRL.Size = New System.Drawing.Size(173, 32)
		Me.cmdENCAS_fenCTRL.TabIndex = 4
		Me.cmdENCAS_fenCTRL.Text = "fenêtre de contrôles de calcul ..."
		Me.cmdENCAS_fenCTRL.UseVisualStyleBackColor = False
		'
		'chkNoMsgDefGraph
		'
		Me.chkNoMsgDefGraph.BackColor = System.Drawing.Color.Transparent
		Me.chkNoMsgDefGraph.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkNoMsgDefGraph.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkNoMsgDefGraph.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkNoMsgDefGraph.Location = New System.Drawing.Point(9, 9)
		Me.chkNoMsgDefGraph.Name = "chkNoMsgDefGraph"
		Me.chkNoMsgDefGraph.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkNoMsgDefGraph.Size = New System.Drawing.Size(321, 34)
		Me.chkNoMsgDefGraph.TabIndex = 3
		Me.chkNoMsgDefGraph.Text = "Ne pas afficher le message ""Définition graphique insuffisante"" au démarrage"
		Me.chkNoMsgDefGraph.UseVisualStyleBackColor = False
		'
		'chkOpenData_OnMnuNew
		'
		Me.chkOpenData_OnMnuNew.AutoSize = True
		Me.chkOpenData_OnMnuNew.BackColor = System.Drawing.Color.Transparent
		Me.chkOpenData_OnMnuNew.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkOpenData_OnMnuNew.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkOpenData_OnMnuNew.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkOpenData_OnMnuNew.Location = New System.Drawing.Point(9, 101)
		Me.chkOpenData_OnMnuNew.Name = "chkOpenData_OnMnuNew"
		Me.chkOpenData_OnMnuNew.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkOpenData_OnMnuNew.Size = New System.Drawing.Size(190, 18)
		Me.chkOpenData_OnMnuNew.TabIndex = 2
		Me.chkOpenData_OnMnuNew.Tag = "OpenData_OnMnuNew"
		Me.chkOpenData_OnMnuNew.Text = "sur les menus Fichier/Nouveau/...."
		Me.chkOpenData_OnMnuNew.UseVisualStyleBackColor = False
		'
		'chkLock_ML_val
		'
		Me.chkLock_ML_val.AutoSize = True
		Me.chkLock_ML_val.BackColor = System.Drawing.Color.Transparent
		Me.chkLock_ML_val.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkLock_ML_val.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkLock_ML_val.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkLock_ML_val.Location = New System.Drawing.Point(9, 49)
		Me.chkLock_ML_val.Name = "chkLock_ML_val"
		Me.chkLock_ML_val.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkLock_ML_val.Size = New System.Drawing.Size(262, 18)
		Me.chkLock_ML_val.TabIndex = 1
		Me.chkLock_ML_val.Text = "Protéger les valeurs venant de MELODY Portique"
		Me.chkLock_ML_val.UseVisualStyleBackColor = False
		'
		'lblOPEN_FEN_PROP
		'
		Me.lblOPEN_FEN_PROP.AutoSize = True
		Me.lblOPEN_FEN_PROP.BackColor = System.Drawing.Color.Transparent
		Me.lblOPEN_FEN_PROP.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOPEN_FEN_PROP.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOPEN_FEN_PROP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOPEN_FEN_PROP.Location = New System.Drawing.Point(9, 84)
		Me.lblOPEN_FEN_PROP.Name = "lblOPEN_FEN_PROP"
		Me.lblOPEN_FEN_PROP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOPEN_FEN_PROP.Size = New System.Drawing.Size(176, 14)
		Me.lblOPEN_FEN_PROP.TabIndex = 14
		Me.lblOPEN_FEN_PROP.Text = "Ouvrir la fenêtre de propriétés"
		'
		'_SSTab1_TabPage1
		'
		Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage1.Controls.Add(Me.lbl_Fond_DS3)
		Me._SSTab1_TabPage1.Controls.Add(Me.lbl_Fond_DS1)
		Me._SSTab1_TabPage1.Controls.Add(Me.lbl_Fond)
		Me._SSTab1_TabPage1.Controls.Add(Me.lblNotaFont)
		Me._SSTab1_TabPage1.Controls.Add(Me.Label1)
		Me._SSTab1_TabPage1.Controls.Add(Me.cmb_Fond_DS3)
		Me._SSTab1_TabPage1.Controls.Add(Me.cmb_Fond_DS1)
		Me._SSTab1_TabPage1.Controls.Add(Me.chkUseFont)
		Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
		Me._SSTab1_TabPage1.Size = New System.Drawing.Size(397, 321)
		Me._SSTab1_TabPage1.TabIndex = 1
		Me._SSTab1_TabPage1.Text = "Dessins"
		Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
		'
		'lbl_Fond_DS3
		'
		Me.lbl_Fond_DS3.AutoSize = True
		Me.lbl_Fond_DS3.BackColor = System.Drawing.Color.Transparent
		Me.lbl_Fond_DS3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Fond_DS3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Fond_DS3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Fond_DS3.Location = New System.Drawing.Point(13, 53)
		Me.lbl_Fond_DS3.Name = "lbl_Fond_DS3"
		Me.lbl_Fond_DS3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Fond_DS3.Size = New System.Drawing.Size(65, 14)
		Me.lbl_Fond_DS3.TabIndex = 8
		Me.lbl_Fond_DS3.Text = "#-608#''DS3"
		'
		'lbl_Fond_DS1
		'
		Me.lbl_Fond_DS1.AutoSize = True
		Me.lbl_Fond_DS1.BackColor = System.Drawing.Color.Transparent
		Me.lbl_Fond_DS1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Fond_DS1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Fond_DS1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Fond_DS1.Location = New System.Drawing.Point(13, 25)
		Me.lbl_Fond_DS1.Name = "lbl_Fond_DS1"
		Me.lbl_Fond_DS1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Fond_DS1.Size = New System.Drawing.Size(65, 14)
		Me.lbl_Fond_DS1.TabIndex = 9
		Me.lbl_Fond_DS1.Text = "#-604#''DS1"
		'
		'lbl_Fond
		'
		Me.lbl_Fond.AutoSize = True
		Me.lbl_Fond.BackColor = System.Drawing.Color.Transparent
		Me.lbl_Fond.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Fond.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Fond.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Fond.Location = New System.Drawing.Point(13, 9)
		Me.lbl_Fond.Name = "lbl_Fond"
		Me.lbl_Fond.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Fond.Size = New System.Drawing.Size(78, 14)
		Me.lbl_Fond.TabIndex = 10
		Me.lbl_Fond.Text = "#-658#''écran"
		'
		'lblNotaFont
		'
		Me.lblNotaFont.AutoSize = True
		Me.lblNotaFont.BackColor = System.Drawing.Color.Transparent
		Me.lblNotaFont.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblNotaFont.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNotaFont.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNotaFont.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNotaFont.Location = New System.Drawing.Point(13, 121)
		Me.lblNotaFont.Name = "lblNotaFont"
		Me.lblNotaFont.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNotaFont.Size = New System.Drawing.Size(67, 16)
		Me.lblNotaFont.TabIndex = 12
		Me.lblNotaFont.Text = "fonte_notas"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(13, 85)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(165, 14)
		Me.Label1.TabIndex = 13
		Me.Label1.Text = "Notas (à l'écran uniquement)"
		'
		'cmb_Fond_DS3
		'
		Me.cmb_Fond_DS3.BackColor = System.Drawing.SystemColors.Window
		Me.cmb_Fond_DS3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmb_Fond_DS3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmb_Fond_DS3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmb_Fond_DS3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmb_Fond_DS3.Location = New System.Drawing.Point(93, 53)
		Me.cmb_Fond_DS3.Name = "cmb_Fond_DS3"
		Me.cmb_Fond_DS3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmb_Fond_DS3.Size = New System.Drawing.Size(137, 22)
		Me.cmb_Fond_DS3.TabIndex = 6
		'
		'cmb_Fond_DS1
		'
		Me.cmb_Fond_DS1.BackColor = System.Drawing.SystemColors.Window
		Me.cmb_Fond_DS1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmb_Fond_DS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmb_Fond_DS1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmb_Fond_DS1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmb_Fond_DS1.Location = New System.Drawing.Point(93, 25)
		Me.cmb_Fond_DS1.Name = "cmb_Fond_DS1"
		Me.cmb_Fond_DS1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmb_Fond_DS1.Size = New System.Drawing.Size(137, 22)
		Me.cmb_Fond_DS1.TabIndex = 7
		'
		'chkUseFont
		'
		Me.chkUseFont.BackColor = System.Drawing.Color.Transparent
		Me.chkUseFont.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkUseFont.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkUseFont.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkUseFont.Location = New System.Drawing.Point(13, 101)
		Me.chkUseFont.Name = "chkUseFont"
		Me.chkUseFont.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkUseFont.Size = New System.Drawing.Size(217, 17)
		Me.chkUseFont.TabIndex = 11
		Me.chkUseFont.Text = "Polices de caractères windows"
		Me.chkUseFont.UseVisualStyleBackColor = False
		'
		'_SSTab1_TabPage2
		'
		Me._SSTab1_TabPage2.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage2.Controls.Add(Me.cmb_DefaultSettings)
		Me._SSTab1_TabPage2.Controls.Add(Me.Label6)
		Me._SSTab1_TabPage2.Controls.Add(Me.Label19)
		Me._SSTab1_TabPage2.Controls.Add(Me.Label20)
		Me._SSTab1_TabPage2.Controls.Add(Me.Label21)
		Me._SSTab1_TabPage2.Controls.Add(Me.Label4)
		Me._SSTab1_TabPage2.Controls.Add(Me.Label2)
		Me._SSTab1_TabPage2.Controls.Add(Me.Label3)
		Me._SSTab1_TabPage2.Controls.Add(Me.Label5)
		Me._SSTab1_TabPage2.Controls.Add(Me.frmICO_PROPSAV)
		Me._SSTab1_TabPage2.Controls.Add(Me.cmbICO)
		Me._SSTab1_TabPage2.Controls.Add(Me.frmICO_PROPSAV_AD)
		Me._SSTab1_TabPage2.Controls.Add(Me.frmICO_PROPSAV_MP)
		Me._SSTab1_TabPage2.Controls.Add(Me.frmICO_PROPSAV_AS)
		Me._SSTab1_TabPage2.Controls.Add(Me.frmICO_PROPQUIT)
		Me._SSTab1_TabPage2.Controls.Add(Me.frmICO_PROPQUIT_MP)
		Me._SSTab1_TabPage2.Controls.Add(Me.frmICO_PROPQUIT_AS)
		Me._SSTab1_TabPage2.Controls.Add(Me.frmICO_PROPQUIT_AD)
		Me._SSTab1_TabPage2.Controls.Add(Me.chkMnuDer_FicAff)
		Me._SSTab1_TabPage2.Controls.Add(Me.chkCalculerFicDer)
		Me._SSTab1_TabPage2.Controls.Add(Me.chkMnuDer_FicBLF)
		Me._SSTab1_TabPage2.Controls.Add(Me.chkMnuDer_FicUTI)
		Me._SSTab1_TabPage2.Controls.Add(Me.cmbAD_onSAVE_Note)
		Me._SSTab1_TabPage2.Controls.Add(Me.frmICO_PROPDISP)
		Me._SSTab1_TabPage2.Controls.Add(Me.frmICO_OPEN)
		Me._SSTab1_TabPage2.Controls.Add(Me.frmICO_DISP)
		Me._SSTab1_TabPage2.Controls.Add(Me.frmICO_PROPNOTE)
		Me._SSTab1_TabPage2.Controls.Add(Me.frmICO_NOTE)
		Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
		Me._SSTab1_TabPage2.Size = New System.Drawing.Size(397, 321)
		Me._SSTab1_TabPage2.TabIndex = 2
		Me._SSTab1_TabPage2.Text = "Interface"
		Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
		'
		'cmb_DefaultSettings
		'
		Me.cmb_DefaultSettings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmb_DefaultSettings.FormattingEnabled = True
		Me.cmb_DefaultSettings.Location = New System.Drawing.Point(135, 248)
		Me.cmb_DefaultSettings.Name = "cmb_DefaultSettings"
		Me.cmb_DefaultSettings.Size = New System.Drawing.Size(155, 22)
		Me.cmb_DefaultSettings.TabIndex = 79
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.Location = New System.Drawing.Point(8, 256)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(121, 14)
		Me.Label6.TabIndex = 78
		Me.Label6.Text = "Paramétrage par défaut"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(8, 14)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(41, 14)
		Me.Label4.TabIndex = 24
		Me.Label4.Text = "#-343#"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 150)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(112, 14)
		Me.Label2.TabIndex = 53
		Me.Label2.Text = "Menu fichiers récents"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(232, 150)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(123, 14)
		Me.Label3.TabIndex = 58
		Me.Label3.Text = "Liaison Advance Design"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(232, 169)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(87, 14)
		Me.Label5.TabIndex = 59
		Me.Label5.Text = "Note sur SAUVE"
		'
		'frmICO_PROPSAV
		'
		Me.frmICO_PROPSAV.BackColor = System.Drawing.Color.Transparent
		Me.frmICO_PROPSAV.Controls.Add(Me.cmbIcoPROPSAVE_S1)
		Me.frmICO_PROPSAV.Controls.Add(Me.cmbIcoPROPSAVE_S2)
		Me.frmICO_PROPSAV.Controls.Add(Me.cmbIcoPROPSAVE_S3)
		Me.frmICO_PROPSAV.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmICO_PROPSAV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmICO_PROPSAV.Location = New System.Drawing.Point(56, 38)
		Me.frmICO_PROPSAV.Name = "frmICO_PROPSAV"
		Me.frmICO_PROPSAV.Padding = New System.Windows.Forms.Padding(0)
		Me.frmICO_PROPSAV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmICO_PROPSAV.Size = New System.Drawing.Size(185, 97)
		Me.frmICO_PROPSAV.TabIndex = 16
		Me.frmICO_PROPSAV.TabStop = False
		'
		'cmbIcoPROPSAVE_S1
		'
		Me.cmbIcoPROPSAVE_S1.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPSAVE_S1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPSAVE_S1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPSAVE_S1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPSAVE_S1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPSAVE_S1.Location = New System.Drawing.Point(8, 16)
		Me.cmbIcoPROPSAVE_S1.Name = "cmbIcoPROPSAVE_S1"
		Me.cmbIcoPROPSAVE_S1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPSAVE_S1.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPSAVE_S1.TabIndex = 19
		'
		'cmbIcoPROPSAVE_S2
		'
		Me.cmbIcoPROPSAVE_S2.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPSAVE_S2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPSAVE_S2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPSAVE_S2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPSAVE_S2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPSAVE_S2.Location = New System.Drawing.Point(8, 40)
		Me.cmbIcoPROPSAVE_S2.Name = "cmbIcoPROPSAVE_S2"
		Me.cmbIcoPROPSAVE_S2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPSAVE_S2.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPSAVE_S2.TabIndex = 18
		'
		'cmbIcoPROPSAVE_S3
		'
		Me.cmbIcoPROPSAVE_S3.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPSAVE_S3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPSAVE_S3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPSAVE_S3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPSAVE_S3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPSAVE_S3.Location = New System.Drawing.Point(8, 64)
		Me.cmbIcoPROPSAVE_S3.Name = "cmbIcoPROPSAVE_S3"
		Me.cmbIcoPROPSAVE_S3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPSAVE_S3.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPSAVE_S3.TabIndex = 17
		'
		'cmbICO
		'
		Me.cmbICO.BackColor = System.Drawing.SystemColors.Window
		Me.cmbICO.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbICO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbICO.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbICO.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbICO.Location = New System.Drawing.Point(56, 14)
		Me.cmbICO.Name = "cmbICO"
		Me.cmbICO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbICO.Size = New System.Drawing.Size(185, 22)
		Me.cmbICO.TabIndex = 20
		'
		'frmICO_PROPSAV_AD
		'
		Me.frmICO_PROPSAV_AD.BackColor = System.Drawing.Color.Transparent
		Me.frmICO_PROPSAV_AD.Controls.Add(Me.cmbIcoPROPSAVE_AD_S3)
		Me.frmICO_PROPSAV_AD.Controls.Add(Me.cmbIcoPROPSAVE_AD_S2)
		Me.frmICO_PROPSAV_AD.Controls.Add(Me.cmbIcoPROPSAVE_AD_S1)
		Me.frmICO_PROPSAV_AD.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmICO_PROPSAV_AD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmICO_PROPSAV_AD.Location = New System.Drawing.Point(56, 38)
		Me.frmICO_PROPSAV_AD.Name = "frmICO_PROPSAV_AD"
		Me.frmICO_PROPSAV_AD.Padding = New System.Windows.Forms.Padding(0)
		Me.frmICO_PROPSAV_AD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmICO_PROPSAV_AD.Size = New System.Drawing.Size(185, 97)
		Me.frmICO_PROPSAV_AD.TabIndex = 25
		Me.frmICO_PROPSAV_AD.TabStop = False
		'
		'cmbIcoPROPSAVE_AD_S3
		'
		Me.cmbIcoPROPSAVE_AD_S3.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPSAVE_AD_S3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPSAVE_AD_S3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPSAVE_AD_S3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPSAVE_AD_S3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPSAVE_AD_S3.Location = New System.Drawing.Point(8, 64)
		Me.cmbIcoPROPSAVE_AD_S3.Name = "cmbIcoPROPSAVE_AD_S3"
		Me.cmbIcoPROPSAVE_AD_S3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPSAVE_AD_S3.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPSAVE_AD_S3.TabIndex = 28
		'
		'cmbIcoPROPSAVE_AD_S2
		'
		Me.cmbIcoPROPSAVE_AD_S2.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPSAVE_AD_S2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPSAVE_AD_S2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPSAVE_AD_S2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPSAVE_AD_S2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPSAVE_AD_S2.Location = New System.Drawing.Point(8, 40)
		Me.cmbIcoPROPSAVE_AD_S2.Name = "cmbIcoPROPSAVE_AD_S2"
		Me.cmbIcoPROPSAVE_AD_S2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPSAVE_AD_S2.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPSAVE_AD_S2.TabIndex = 27
		'
		'cmbIcoPROPSAVE_AD_S1
		'
		Me.cmbIcoPROPSAVE_AD_S1.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPSAVE_AD_S1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPSAVE_AD_S1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPSAVE_AD_S1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPSAVE_AD_S1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPSAVE_AD_S1.Location = New System.Drawing.Point(8, 16)
		Me.cmbIcoPROPSAVE_AD_S1.Name = "cmbIcoPROPSAVE_AD_S1"
		Me.cmbIcoPROPSAVE_AD_S1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPSAVE_AD_S1.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPSAVE_AD_S1.TabIndex = 26
		'
		'frmICO_PROPSAV_MP
		'
		Me.frmICO_PROPSAV_MP.BackColor = System.Drawing.Color.Transparent
		Me.frmICO_PROPSAV_MP.Controls.Add(Me.cmbIcoPROPSAVE_MP_S1)
		Me.frmICO_PROPSAV_MP.Controls.Add(Me.cmbIcoPROPSAVE_MP_S2)
		Me.frmICO_PROPSAV_MP.Controls.Add(Me.cmbIcoPROPSAVE_MP_S3)
		Me.frmICO_PROPSAV_MP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmICO_PROPSAV_MP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmICO_PROPSAV_MP.Location = New System.Drawing.Point(56, 38)
		Me.frmICO_PROPSAV_MP.Name = "frmICO_PROPSAV_MP"
		Me.frmICO_PROPSAV_MP.Padding = New System.Windows.Forms.Padding(0)
		Me.frmICO_PROPSAV_MP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmICO_PROPSAV_MP.Size = New System.Drawing.Size(185, 97)
		Me.frmICO_PROPSAV_MP.TabIndex = 29
		Me.frmICO_PROPSAV_MP.TabStop = False
		'
		'cmbIcoPROPSAVE_MP_S1
		'
		Me.cmbIcoPROPSAVE_MP_S1.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPSAVE_MP_S1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPSAVE_MP_S1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPSAVE_MP_S1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPSAVE_MP_S1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPSAVE_MP_S1.Location = New System.Drawing.Point(8, 16)
		Me.cmbIcoPROPSAVE_MP_S1.Name = "cmbIcoPROPSAVE_MP_S1"
		Me.cmbIcoPROPSAVE_MP_S1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPSAVE_MP_S1.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPSAVE_MP_S1.TabIndex = 32
		'
		'cmbIcoPROPSAVE_MP_S2
		'
		Me.cmbIcoPROPSAVE_MP_S2.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPSAVE_MP_S2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPSAVE_MP_S2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPSAVE_MP_S2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPSAVE_MP_S2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPSAVE_MP_S2.Location = New System.Drawing.Point(8, 40)
		Me.cmbIcoPROPSAVE_MP_S2.Name = "cmbIcoPROPSAVE_MP_S2"
		Me.cmbIcoPROPSAVE_MP_S2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPSAVE_MP_S2.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPSAVE_MP_S2.TabIndex = 31
		'
		'cmbIcoPROPSAVE_MP_S3
		'
		Me.cmbIcoPROPSAVE_MP_S3.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPSAVE_MP_S3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPSAVE_MP_S3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPSAVE_MP_S3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPSAVE_MP_S3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPSAVE_MP_S3.Location = New System.Drawing.Point(8, 64)
		Me.cmbIcoPROPSAVE_MP_S3.Name = "cmbIcoPROPSAVE_MP_S3"
		Me.cmbIcoPROPSAVE_MP_S3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPSAVE_MP_S3.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPSAVE_MP_S3.TabIndex = 30
		'
		'frmICO_PROPSAV_AS
		'
		Me.frmICO_PROPSAV_AS.BackColor = System.Drawing.Color.Transparent
		Me.frmICO_PROPSAV_AS.Controls.Add(Me.cmbIcoPROPSAVE_AS_S3)
		Me.frmICO_PROPSAV_AS.Controls.Add(Me.cmbIcoPROPSAVE_AS_S2)
		Me.frmICO_PROPSAV_AS.Controls.Add(Me.cmbIcoPROPSAVE_AS_S1)
		Me.frmICO_PROPSAV_AS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmICO_PROPSAV_AS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmICO_PROPSAV_AS.Location = New System.Drawing.Point(56, 38)
		Me.frmICO_PROPSAV_AS.Name = "frmICO_PROPSAV_AS"
		Me.frmICO_PROPSAV_AS.Padding = New System.Windows.Forms.Padding(0)
		Me.frmICO_PROPSAV_AS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmICO_PROPSAV_AS.Size = New System.Drawing.Size(185, 97)
		Me.frmICO_PROPSAV_AS.TabIndex = 33
		Me.frmICO_PROPSAV_AS.TabStop = False
		'
		'cmbIcoPROPSAVE_AS_S3
		'
		Me.cmbIcoPROPSAVE_AS_S3.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPSAVE_AS_S3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPSAVE_AS_S3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPSAVE_AS_S3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPSAVE_AS_S3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPSAVE_AS_S3.Location = New System.Drawing.Point(8, 64)
		Me.cmbIcoPROPSAVE_AS_S3.Name = "cmbIcoPROPSAVE_AS_S3"
		Me.cmbIcoPROPSAVE_AS_S3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPSAVE_AS_S3.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPSAVE_AS_S3.TabIndex = 36
		'
		'cmbIcoPROPSAVE_AS_S2
		'
		Me.cmbIcoPROPSAVE_AS_S2.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPSAVE_AS_S2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPSAVE_AS_S2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPSAVE_AS_S2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPSAVE_AS_S2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPSAVE_AS_S2.Location = New System.Drawing.Point(8, 40)
		Me.cmbIcoPROPSAVE_AS_S2.Name = "cmbIcoPROPSAVE_AS_S2"
		Me.cmbIcoPROPSAVE_AS_S2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPSAVE_AS_S2.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPSAVE_AS_S2.TabIndex = 35
		'
		'cmbIcoPROPSAVE_AS_S1
		'
		Me.cmbIcoPROPSAVE_AS_S1.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPSAVE_AS_S1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPSAVE_AS_S1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPSAVE_AS_S1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPSAVE_AS_S1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPSAVE_AS_S1.Location = New System.Drawing.Point(8, 16)
		Me.cmbIcoPROPSAVE_AS_S1.Name = "cmbIcoPROPSAVE_AS_S1"
		Me.cmbIcoPROPSAVE_AS_S1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPSAVE_AS_S1.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPSAVE_AS_S1.TabIndex = 34
		'
		'frmICO_PROPQUIT
		'
		Me.frmICO_PROPQUIT.BackColor = System.Drawing.Color.Transparent
		Me.frmICO_PROPQUIT.Controls.Add(Me.cmbIcoPROPQUIT_S1)
		Me.frmICO_PROPQUIT.Controls.Add(Me.cmbIcoPROPQUIT_S2)
		Me.frmICO_PROPQUIT.Controls.Add(Me.cmbIcoPROPQUIT_S3)
		Me.frmICO_PROPQUIT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmICO_PROPQUIT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmICO_PROPQUIT.Location = New System.Drawing.Point(56, 38)
		Me.frmICO_PROPQUIT.Name = "frmICO_PROPQUIT"
		Me.frmICO_PROPQUIT.Padding = New System.Windows.Forms.Padding(0)
		Me.frmICO_PROPQUIT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmICO_PROPQUIT.Size = New System.Drawing.Size(185, 97)
		Me.frmICO_PROPQUIT.TabIndex = 37
		Me.frmICO_PROPQUIT.TabStop = False
		'
		'cmbIcoPROPQUIT_S1
		'
		Me.cmbIcoPROPQUIT_S1.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPQUIT_S1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPQUIT_S1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPQUIT_S1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPQUIT_S1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPQUIT_S1.Location = New System.Drawing.Point(8, 16)
		Me.cmbIcoPROPQUIT_S1.Name = "cmbIcoPROPQUIT_S1"
		Me.cmbIcoPROPQUIT_S1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPQUIT_S1.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPQUIT_S1.TabIndex = 40
		'
		'cmbIcoPROPQUIT_S2
		'
		Me.cmbIcoPROPQUIT_S2.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPQUIT_S2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPQUIT_S2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPQUIT_S2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPQUIT_S2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPQUIT_S2.Location = New System.Drawing.Point(8, 40)
		Me.cmbIcoPROPQUIT_S2.Name = "cmbIcoPROPQUIT_S2"
		Me.cmbIcoPROPQUIT_S2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPQUIT_S2.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPQUIT_S2.TabIndex = 39
		'
		'cmbIcoPROPQUIT_S3
		'
		Me.cmbIcoPROPQUIT_S3.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPQUIT_S3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPQUIT_S3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPQUIT_S3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPQUIT_S3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPQUIT_S3.Location = New System.Drawing.Point(8, 64)
		Me.cmbIcoPROPQUIT_S3.Name = "cmbIcoPROPQUIT_S3"
		Me.cmbIcoPROPQUIT_S3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPQUIT_S3.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPQUIT_S3.TabIndex = 38
		'
		'frmICO_PROPQUIT_MP
		'
		Me.frmICO_PROPQUIT_MP.BackColor = System.Drawing.Color.Transparent
		Me.frmICO_PROPQUIT_MP.Controls.Add(Me.cmbIcoPROPQUIT_MP_S1)
		Me.frmICO_PROPQUIT_MP.Controls.Add(Me.cmbIcoPROPQUIT_MP_S2)
		Me.frmICO_PROPQUIT_MP.Controls.Add(Me.cmbIcoPROPQUIT_MP_S3)
		Me.frmICO_PROPQUIT_MP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmICO_PROPQUIT_MP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmICO_PROPQUIT_MP.Location = New System.Drawing.Point(56, 38)
		Me.frmICO_PROPQUIT_MP.Name = "frmICO_PROPQUIT_MP"
		Me.frmICO_PROPQUIT_MP.Padding = New System.Windows.Forms.Padding(0)
		Me.frmICO_PROPQUIT_MP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmICO_PROPQUIT_MP.Size = New System.Drawing.Size(185, 97)
		Me.frmICO_PROPQUIT_MP.TabIndex = 41
		Me.frmICO_PROPQUIT_MP.TabStop = False
		'
		'cmbIcoPROPQUIT_MP_S1
		'
		Me.cmbIcoPROPQUIT_MP_S1.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPQUIT_MP_S1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPQUIT_MP_S1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPQUIT_MP_S1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPQUIT_MP_S1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPQUIT_MP_S1.Location = New System.Drawing.Point(8, 16)
		Me.cmbIcoPROPQUIT_MP_S1.Name = "cmbIcoPROPQUIT_MP_S1"
		Me.cmbIcoPROPQUIT_MP_S1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPQUIT_MP_S1.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPQUIT_MP_S1.TabIndex = 44
		'
		'cmbIcoPROPQUIT_MP_S2
		'
		Me.cmbIcoPROPQUIT_MP_S2.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPQUIT_MP_S2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPQUIT_MP_S2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPQUIT_MP_S2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPQUIT_MP_S2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPQUIT_MP_S2.Location = New System.Drawing.Point(8, 40)
		Me.cmbIcoPROPQUIT_MP_S2.Name = "cmbIcoPROPQUIT_MP_S2"
		Me.cmbIcoPROPQUIT_MP_S2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPQUIT_MP_S2.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPQUIT_MP_S2.TabIndex = 43
		'
		'cmbIcoPROPQUIT_MP_S3
		'
		Me.cmbIcoPROPQUIT_MP_S3.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPQUIT_MP_S3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPQUIT_MP_S3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPQUIT_MP_S3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPQUIT_MP_S3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPQUIT_MP_S3.Location = New System.Drawing.Point(8, 64)
		Me.cmbIcoPROPQUIT_MP_S3.Name = "cmbIcoPROPQUIT_MP_S3"
		Me.cmbIcoPROPQUIT_MP_S3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPQUIT_MP_S3.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPQUIT_MP_S3.TabIndex = 42
		'
		'frmICO_PROPQUIT_AS
		'
		Me.frmICO_PROPQUIT_AS.BackColor = System.Drawing.Color.Transparent
		Me.frmICO_PROPQUIT_AS.Controls.Add(Me.cmbIcoPROPQUIT_AS_S1)
		Me.frmICO_PROPQUIT_AS.Controls.Add(Me.cmbIcoPROPQUIT_AS_S2)
		Me.frmICO_PROPQUIT_AS.Controls.Add(Me.cmbIcoPROPQUIT_AS_S3)
		Me.frmICO_PROPQUIT_AS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmICO_PROPQUIT_AS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmICO_PROPQUIT_AS.Location = New System.Drawing.Point(56, 38)
		Me.frmICO_PROPQUIT_AS.Name = "frmICO_PROPQUIT_AS"
		Me.frmICO_PROPQUIT_AS.Padding = New System.Windows.Forms.Padding(0)
		Me.frmICO_PROPQUIT_AS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmICO_PROPQUIT_AS.Size = New System.Drawing.Size(185, 97)
		Me.frmICO_PROPQUIT_AS.TabIndex = 45
		Me.frmICO_PROPQUIT_AS.TabStop = False
		'
		'cmbIcoPROPQUIT_AS_S1
		'
		Me.cmbIcoPROPQUIT_AS_S1.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPQUIT_AS_S1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPQUIT_AS_S1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPQUIT_AS_S1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPQUIT_AS_S1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPQUIT_AS_S1.Location = New System.Drawing.Point(8, 16)
		Me.cmbIcoPROPQUIT_AS_S1.Name = "cmbIcoPROPQUIT_AS_S1"
		Me.cmbIcoPROPQUIT_AS_S1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPQUIT_AS_S1.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPQUIT_AS_S1.TabIndex = 49
		'
		'cmbIcoPROPQUIT_AS_S2
		'
		Me.cmbIcoPROPQUIT_AS_S2.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPQUIT_AS_S2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPQUIT_AS_S2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPQUIT_AS_S2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPQUIT_AS_S2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPQUIT_AS_S2.Location = New System.Drawing.Point(8, 40)
		Me.cmbIcoPROPQUIT_AS_S2.Name = "cmbIcoPROPQUIT_AS_S2"
		Me.cmbIcoPROPQUIT_AS_S2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPQUIT_AS_S2.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPQUIT_AS_S2.TabIndex = 48
		'
		'cmbIcoPROPQUIT_AS_S3
		'
		Me.cmbIcoPROPQUIT_AS_S3.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPQUIT_AS_S3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPQUIT_AS_S3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPQUIT_AS_S3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPQUIT_AS_S3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPQUIT_AS_S3.Location = New System.Drawing.Point(8, 64)
		Me.cmbIcoPROPQUIT_AS_S3.Name = "cmbIcoPROPQUIT_AS_S3"
		Me.cmbIcoPROPQUIT_AS_S3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPQUIT_AS_S3.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPQUIT_AS_S3.TabIndex = 47
		'
		'frmICO_PROPQUIT_AD
		'
		Me.frmICO_PROPQUIT_AD.BackColor = System.Drawing.Color.Transparent
		Me.frmICO_PROPQUIT_AD.Controls.Add(Me.cmbIcoPROPQUIT_AD_S1)
		Me.frmICO_PROPQUIT_AD.Controls.Add(Me.cmbIcoPROPQUIT_AD_S2)
		Me.frmICO_PROPQUIT_AD.Controls.Add(Me.cmbIcoPROPQUIT_AD_S3)
		Me.frmICO_PROPQUIT_AD.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmICO_PROPQUIT_AD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmICO_PROPQUIT_AD.Location = New System.Drawing.Point(56, 38)
		Me.frmICO_PROPQUIT_AD.Name = "frmICO_PROPQUIT_AD"
		Me.frmICO_PROPQUIT_AD.Padding = New System.Windows.Forms.Padding(0)
		Me.frmICO_PROPQUIT_AD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmICO_PROPQUIT_AD.Size = New System.Drawing.Size(185, 97)
		Me.frmICO_PROPQUIT_AD.TabIndex = 46
		Me.frmICO_PROPQUIT_AD.TabStop = False
		'
		'cmbIcoPROPQUIT_AD_S1
		'
		Me.cmbIcoPROPQUIT_AD_S1.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPQUIT_AD_S1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPQUIT_AD_S1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPQUIT_AD_S1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPQUIT_AD_S1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPQUIT_AD_S1.Location = New System.Drawing.Point(8, 16)
		Me.cmbIcoPROPQUIT_AD_S1.Name = "cmbIcoPROPQUIT_AD_S1"
		Me.cmbIcoPROPQUIT_AD_S1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPQUIT_AD_S1.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPQUIT_AD_S1.TabIndex = 52
		'
		'cmbIcoPROPQUIT_AD_S2
		'
		Me.cmbIcoPROPQUIT_AD_S2.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPQUIT_AD_S2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPQUIT_AD_S2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPQUIT_AD_S2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPQUIT_AD_S2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPQUIT_AD_S2.Location = New System.Drawing.Point(8, 40)
		Me.cmbIcoPROPQUIT_AD_S2.Name = "cmbIcoPROPQUIT_AD_S2"
		Me.cmbIcoPROPQUIT_AD_S2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPQUIT_AD_S2.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPQUIT_AD_S2.TabIndex = 51
		'
		'cmbIcoPROPQUIT_AD_S3
		'
		Me.cmbIcoPROPQUIT_AD_S3.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPQUIT_AD_S3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPQUIT_AD_S3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPQUIT_AD_S3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPQUIT_AD_S3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPQUIT_AD_S3.Location = New System.Drawing.Point(8, 64)
		Me.cmbIcoPROPQUIT_AD_S3.Name = "cmbIcoPROPQUIT_AD_S3"
		Me.cmbIcoPROPQUIT_AD_S3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPQUIT_AD_S3.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPQUIT_AD_S3.TabIndex = 50
		'
		'chkMnuDer_FicAff
		'
		Me.chkMnuDer_FicAff.BackColor = System.Drawing.Color.Transparent
		Me.chkMnuDer_FicAff.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkMnuDer_FicAff.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkMnuDer_FicAff.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkMnuDer_FicAff.Location = New System.Drawing.Point(8, 166)
		Me.chkMnuDer_FicAff.Name = "chkMnuDer_FicAff"
		Me.chkMnuDer_FicAff.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkMnuDer_FicAff.Size = New System.Drawing.Size(121, 17)
		Me.chkMnuDer_FicAff.TabIndex = 54
		Me.chkMnuDer_FicAff.Text = "#-870# (*.BLG..)"
		Me.chkMnuDer_FicAff.UseVisualStyleBackColor = False
		'
		'chkCalculerFicDer
		'
		Me.chkCalculerFicDer.BackColor = System.Drawing.Color.Transparent
		Me.chkCalculerFicDer.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCalculerFicDer.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkCalculerFicDer.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCalculerFicDer.Location = New System.Drawing.Point(8, 214)
		Me.chkCalculerFicDer.Name = "chkCalculerFicDer"
		Me.chkCalculerFicDer.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkCalculerFicDer.Size = New System.Drawing.Size(201, 17)
		Me.chkCalculerFicDer.TabIndex = 55
		Me.chkCalculerFicDer.Text = "Lancer le calcul"
		Me.chkCalculerFicDer.UseVisualStyleBackColor = False
		'
		'chkMnuDer_FicBLF
		'
		Me.chkMnuDer_FicBLF.BackColor = System.Drawing.Color.Transparent
		Me.chkMnuDer_FicBLF.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkMnuDer_FicBLF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkMnuDer_FicBLF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkMnuDer_FicBLF.Location = New System.Drawing.Point(8, 182)
		Me.chkMnuDer_FicBLF.Name = "chkMnuDer_FicBLF"
		Me.chkMnuDer_FicBLF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkMnuDer_FicBLF.Size = New System.Drawing.Size(193, 17)
		Me.chkMnuDer_FicBLF.TabIndex = 56
		Me.chkMnuDer_FicBLF.Text = "#-389# (*.BLF..)"
		Me.chkMnuDer_FicBLF.UseVisualStyleBackColor = False
		'
		'chkMnuDer_FicUTI
		'
		Me.chkMnuDer_FicUTI.BackColor = System.Drawing.Color.Transparent
		Me.chkMnuDer_FicUTI.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkMnuDer_FicUTI.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkMnuDer_FicUTI.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkMnuDer_FicUTI.Location = New System.Drawing.Point(8, 198)
		Me.chkMnuDer_FicUTI.Name = "chkMnuDer_FicUTI"
		Me.chkMnuDer_FicUTI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkMnuDer_FicUTI.Size = New System.Drawing.Size(161, 17)
		Me.chkMnuDer_FicUTI.TabIndex = 57
		Me.chkMnuDer_FicUTI.Text = "Résultats (*.UTI)"
		Me.chkMnuDer_FicUTI.UseVisualStyleBackColor = False
		'
		'cmbAD_onSAVE_Note
		'
		Me.cmbAD_onSAVE_Note.BackColor = System.Drawing.SystemColors.Window
		Me.cmbAD_onSAVE_Note.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbAD_onSAVE_Note.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbAD_onSAVE_Note.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbAD_onSAVE_Note.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbAD_onSAVE_Note.Location = New System.Drawing.Point(320, 166)
		Me.cmbAD_onSAVE_Note.Name = "cmbAD_onSAVE_Note"
		Me.cmbAD_onSAVE_Note.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbAD_onSAVE_Note.Size = New System.Drawing.Size(73, 22)
		Me.cmbAD_onSAVE_Note.TabIndex = 60
		'
		'frmICO_PROPDISP
		'
		Me.frmICO_PROPDISP.BackColor = System.Drawing.Color.Transparent
		Me.frmICO_PROPDISP.Controls.Add(Me.cmbIcoPROPDISP_S3)
		Me.frmICO_PROPDISP.Controls.Add(Me.cmbIcoPROPDISP_S2)
		Me.frmICO_PROPDISP.Controls.Add(Me.cmbIcoPROPDISP_S1)
		Me.frmICO_PROPDISP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmICO_PROPDISP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmICO_PROPDISP.Location = New System.Drawing.Point(56, 38)
		Me.frmICO_PROPDISP.Name = "frmICO_PROPDISP"
		Me.frmICO_PROPDISP.Padding = New System.Windows.Forms.Padding(0)
		Me.frmICO_PROPDISP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmICO_PROPDISP.Size = New System.Drawing.Size(185, 97)
		Me.frmICO_PROPDISP.TabIndex = 61
		Me.frmICO_PROPDISP.TabStop = False
		'
		'cmbIcoPROPDISP_S3
		'
		Me.cmbIcoPROPDISP_S3.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPDISP_S3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPDISP_S3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPDISP_S3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPDISP_S3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPDISP_S3.Location = New System.Drawing.Point(8, 64)
		Me.cmbIcoPROPDISP_S3.Name = "cmbIcoPROPDISP_S3"
		Me.cmbIcoPROPDISP_S3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPDISP_S3.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPDISP_S3.TabIndex = 64
		'
		'cmbIcoPROPDISP_S2
		'
		Me.cmbIcoPROPDISP_S2.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPDISP_S2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPDISP_S2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPDISP_S2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPDISP_S2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPDISP_S2.Location = New System.Drawing.Point(8, 40)
		Me.cmbIcoPROPDISP_S2.Name = "cmbIcoPROPDISP_S2"
		Me.cmbIcoPROPDISP_S2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPDISP_S2.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPDISP_S2.TabIndex = 63
		'
		'cmbIcoPROPDISP_S1
		'
		Me.cmbIcoPROPDISP_S1.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPDISP_S1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPDISP_S1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPDISP_S1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPDISP_S1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPDISP_S1.Location = New System.Drawing.Point(8, 16)
		Me.cmbIcoPROPDISP_S1.Name = "cmbIcoPROPDISP_S1"
		Me.cmbIcoPROPDISP_S1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPDISP_S1.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPDISP_S1.TabIndex = 62
		'
		'frmICO_OPEN
		'
		Me.frmICO_OPEN.BackColor = System.Drawing.Color.Transparent
		Me.frmICO_OPEN.Controls.Add(Me.cmbIcoOPEN_S3)
		Me.frmICO_OPEN.Controls.Add(Me.cmbIcoOPEN_S2)
		Me.frmICO_OPEN.Controls.Add(Me.cmbIcoOPEN_S1)
		Me.frmICO_OPEN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmICO_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmICO_OPEN.Location = New System.Drawing.Point(56, 38)
		Me.frmICO_OPEN.Name = "frmICO_OPEN"
		Me.frmICO_OPEN.Padding = New System.Windows.Forms.Padding(0)
		Me.frmICO_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmICO_OPEN.Size = New System.Drawing.Size(185, 97)
		Me.frmICO_OPEN.TabIndex = 65
		Me.frmICO_OPEN.TabStop = False
		'
		'cmbIcoOPEN_S3
		'
		Me.cmbIcoOPEN_S3.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoOPEN_S3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoOPEN_S3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoOPEN_S3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoOPEN_S3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoOPEN_S3.Location = New System.Drawing.Point(8, 64)
		Me.cmbIcoOPEN_S3.Name = "cmbIcoOPEN_S3"
		Me.cmbIcoOPEN_S3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoOPEN_S3.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoOPEN_S3.TabIndex = 68
		'
		'cmbIcoOPEN_S2
		'
		Me.cmbIcoOPEN_S2.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoOPEN_S2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoOPEN_S2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoOPEN_S2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoOPEN_S2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoOPEN_S2.Location = New System.Drawing.Point(8, 40)
		Me.cmbIcoOPEN_S2.Name = "cmbIcoOPEN_S2"
		Me.cmbIcoOPEN_S2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoOPEN_S2.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoOPEN_S2.TabIndex = 67
		'
		'cmbIcoOPEN_S1
		'
		Me.cmbIcoOPEN_S1.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoOPEN_S1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoOPEN_S1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoOPEN_S1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoOPEN_S1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoOPEN_S1.Location = New System.Drawing.Point(8, 16)
		Me.cmbIcoOPEN_S1.Name = "cmbIcoOPEN_S1"
		Me.cmbIcoOPEN_S1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoOPEN_S1.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoOPEN_S1.TabIndex = 66
		'
		'frmICO_DISP
		'
		Me.frmICO_DISP.BackColor = System.Drawing.Color.Transparent
		Me.frmICO_DISP.Controls.Add(Me.cmbIcoDISP_S3)
		Me.frmICO_DISP.Controls.Add(Me.cmbIcoDISP_S2)
		Me.frmICO_DISP.Controls.Add(Me.cmbIcoDISP_S1)
		Me.frmICO_DISP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmICO_DISP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmICO_DISP.Location = New System.Drawing.Point(56, 38)
		Me.frmICO_DISP.Name = "frmICO_DISP"
		Me.frmICO_DISP.Padding = New System.Windows.Forms.Padding(0)
		Me.frmICO_DISP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmICO_DISP.Size = New System.Drawing.Size(185, 97)
		Me.frmICO_DISP.TabIndex = 69
		Me.frmICO_DISP.TabStop = False
		'
		'cmbIcoDISP_S3
		'
		Me.cmbIcoDISP_S3.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoDISP_S3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoDISP_S3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoDISP_S3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoDISP_S3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoDISP_S3.Location = New System.Drawing.Point(8, 64)
		Me.cmbIcoDISP_S3.Name = "cmbIcoDISP_S3"
		Me.cmbIcoDISP_S3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoDISP_S3.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoDISP_S3.TabIndex = 72
		'
		'cmbIcoDISP_S2
		'
		Me.cmbIcoDISP_S2.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoDISP_S2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoDISP_S2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoDISP_S2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoDISP_S2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoDISP_S2.Location = New System.Drawing.Point(8, 40)
		Me.cmbIcoDISP_S2.Name = "cmbIcoDISP_S2"
		Me.cmbIcoDISP_S2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoDISP_S2.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoDISP_S2.TabIndex = 71
		'
		'cmbIcoDISP_S1
		'
		Me.cmbIcoDISP_S1.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoDISP_S1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoDISP_S1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoDISP_S1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoDISP_S1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoDISP_S1.Location = New System.Drawing.Point(8, 16)
		Me.cmbIcoDISP_S1.Name = "cmbIcoDISP_S1"
		Me.cmbIcoDISP_S1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoDISP_S1.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoDISP_S1.TabIndex = 70
		'
		'frmICO_PROPNOTE
		'
		Me.frmICO_PROPNOTE.BackColor = System.Drawing.Color.Transparent
		Me.frmICO_PROPNOTE.Controls.Add(Me.cmbIcoPROPNOTE_S3)
		Me.frmICO_PROPNOTE.Controls.Add(Me.cmbIcoPROPNOTE_S2)
		Me.frmICO_PROPNOTE.Controls.Add(Me.cmbIcoPROPNOTE_S1)
		Me.frmICO_PROPNOTE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmICO_PROPNOTE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmICO_PROPNOTE.Location = New System.Drawing.Point(56, 38)
		Me.frmICO_PROPNOTE.Name = "frmICO_PROPNOTE"
		Me.frmICO_PROPNOTE.Padding = New System.Windows.Forms.Padding(0)
		Me.frmICO_PROPNOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmICO_PROPNOTE.Size = New System.Drawing.Size(185, 97)
		Me.frmICO_PROPNOTE.TabIndex = 73
		Me.frmICO_PROPNOTE.TabStop = False
		'
		'cmbIcoPROPNOTE_S3
		'
		Me.cmbIcoPROPNOTE_S3.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPNOTE_S3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPNOTE_S3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPNOTE_S3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPNOTE_S3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPNOTE_S3.Location = New System.Drawing.Point(8, 64)
		Me.cmbIcoPROPNOTE_S3.Name = "cmbIcoPROPNOTE_S3"
		Me.cmbIcoPROPNOTE_S3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPNOTE_S3.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPNOTE_S3.TabIndex = 76
		'
		'cmbIcoPROPNOTE_S2
		'
		Me.cmbIcoPROPNOTE_S2.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPNOTE_S2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPNOTE_S2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPNOTE_S2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPNOTE_S2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPNOTE_S2.Location = New System.Drawing.Point(8, 40)
		Me.cmbIcoPROPNOTE_S2.Name = "cmbIcoPROPNOTE_S2"
		Me.cmbIcoPROPNOTE_S2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPNOTE_S2.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPNOTE_S2.TabIndex = 75
		'
		'cmbIcoPROPNOTE_S1
		'
		Me.cmbIcoPROPNOTE_S1.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoPROPNOTE_S1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoPROPNOTE_S1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoPROPNOTE_S1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoPROPNOTE_S1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoPROPNOTE_S1.Location = New System.Drawing.Point(8, 16)
		Me.cmbIcoPROPNOTE_S1.Name = "cmbIcoPROPNOTE_S1"
		Me.cmbIcoPROPNOTE_S1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoPROPNOTE_S1.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoPROPNOTE_S1.TabIndex = 74
		'
		'frmICO_NOTE
		'
		Me.frmICO_NOTE.BackColor = System.Drawing.Color.Transparent
		Me.frmICO_NOTE.Controls.Add(Me.cmbIcoNOTE_S3)
		Me.frmICO_NOTE.Controls.Add(Me.cmbIcoNOTE_S2)
		Me.frmICO_NOTE.Controls.Add(Me.cmbIcoNOTE_S1)
		Me.frmICO_NOTE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmICO_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmICO_NOTE.Location = New System.Drawing.Point(56, 38)
		Me.frmICO_NOTE.Name = "frmICO_NOTE"
		Me.frmICO_NOTE.Padding = New System.Windows.Forms.Padding(0)
		Me.frmICO_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmICO_NOTE.Size = New System.Drawing.Size(185, 97)
		Me.frmICO_NOTE.TabIndex = 77
		Me.frmICO_NOTE.TabStop = False
		'
		'cmbIcoNOTE_S3
		'
		Me.cmbIcoNOTE_S3.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoNOTE_S3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoNOTE_S3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoNOTE_S3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoNOTE_S3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoNOTE_S3.Location = New System.Drawing.Point(8, 64)
		Me.cmbIcoNOTE_S3.Name = "cmbIcoNOTE_S3"
		Me.cmbIcoNOTE_S3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoNOTE_S3.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoNOTE_S3.TabIndex = 80
		'
		'cmbIcoNOTE_S2
		'
		Me.cmbIcoNOTE_S2.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoNOTE_S2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoNOTE_S2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoNOTE_S2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoNOTE_S2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoNOTE_S2.Location = New System.Drawing.Point(8, 40)
		Me.cmbIcoNOTE_S2.Name = "cmbIcoNOTE_S2"
		Me.cmbIcoNOTE_S2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoNOTE_S2.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoNOTE_S2.TabIndex = 79
		'
		'cmbIcoNOTE_S1
		'
		Me.cmbIcoNOTE_S1.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIcoNOTE_S1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIcoNOTE_S1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIcoNOTE_S1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIcoNOTE_S1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIcoNOTE_S1.Location = New System.Drawing.Point(8, 16)
		Me.cmbIcoNOTE_S1.Name = "cmbIcoNOTE_S1"
		Me.cmbIcoNOTE_S1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIcoNOTE_S1.Size = New System.Drawing.Size(169, 22)
		Me.cmbIcoNOTE_S1.TabIndex = 78
		'
		'imgAIDE
		'
		Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAIDE.Location = New System.Drawing.Point(136, 8)
		Me.imgAIDE.Name = "imgAIDE"
		Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
		Me.imgAIDE.TabIndex = 1
		Me.imgAIDE.TabStop = False
		'
		'imgVALIDER
		'
		Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgVALIDER.Location = New System.Drawing.Point(80, 8)
		Me.imgVALIDER.Name = "imgVALIDER"
		Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
		Me.imgVALIDER.TabIndex = 2
		Me.imgVALIDER.TabStop = False
		'
		'imgQUITTER
		'
		Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgQUITTER.Location = New System.Drawing.Point(40, 8)
		Me.imgQUITTER.Name = "imgQUITTER"
		Me.imgQUITTER.Size = New System.Drawing.Size(25, 25)
		Me.imgQUITTER.TabIndex = 3
		Me.imgQUITTER.TabStop = False
		'
		'ENVIRONT
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(405, 383)
		Me.ControlBox = False
		Me.Controls.Add(Me.SSTab1)
		Me.Controls.Add(Me.imgAIDE)
		Me.Controls.Add(Me.imgVALIDER)
		Me.Controls.Add(Me.imgQUITTER)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(4, 23)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "ENVIRONT"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Tag = "Environt_3"
		Me.Text = "Options\Environnement"
		Me.SSTab1.ResumeLayout(False)
		Me._SSTab1_TabPage0.ResumeLayout(False)
		Me._SSTab1_TabPage0.PerformLayout()
		Me._SSTab1_TabPage1.ResumeLayout(False)
		Me._SSTab1_TabPage1.PerformLayout()
		Me._SSTab1_TabPage2.ResumeLayout(False)
		Me._SSTab1_TabPage2.PerformLayout()
		Me.frmICO_PROPSAV.ResumeLayout(False)
		Me.frmICO_PROPSAV_AD.ResumeLayout(False)
		Me.frmICO_PROPSAV_MP.ResumeLayout(False)
		Me.frmICO_PROPSAV_AS.ResumeLayout(False)
		Me.frmICO_PROPQUIT.ResumeLayout(False)
		Me.frmICO_PROPQUIT_MP.ResumeLayout(False)
		Me.frmICO_PROPQUIT_AS.ResumeLayout(False)
		Me.frmICO_PROPQUIT_AD.ResumeLayout(False)
		Me.frmICO_PROPDISP.ResumeLayout(False)
		Me.frmICO_OPEN.ResumeLayout(False)
		Me.frmICO_DISP.ResumeLayout(False)
		Me.frmICO_PROPNOTE.ResumeLayout(False)
		Me.frmICO_NOTE.ResumeLayout(False)
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
