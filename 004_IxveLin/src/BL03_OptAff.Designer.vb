<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class BL03_OptAff
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		IsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public dOpen As System.Windows.Forms.OpenFileDialog
	Public dSave As System.Windows.Forms.SaveFileDialog
	Public dFont As System.Windows.Forms.FontDialog
	Public dColor As System.Windows.Forms.ColorDialog
	Public dPrint As System.Windows.Forms.PrintDialog
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.dOpen = New System.Windows.Forms.OpenFileDialog
		Me.dSave = New System.Windows.Forms.SaveFileDialog
		Me.dFont = New System.Windows.Forms.FontDialog
		Me.dColor = New System.Windows.Forms.ColorDialog
		Me.dPrint = New System.Windows.Forms.PrintDialog
		Me.sstab1 = New System.Windows.Forms.TabControl
		Me._sstab1_TabPage0 = New System.Windows.Forms.TabPage
		Me.lblopted = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.chkVueAttache_SolPou_cote = New System.Windows.Forms.CheckBox
		Me.chkVueAttache_SolPou_Dessus = New System.Windows.Forms.CheckBox
		Me.chkVueAttache_SolPou_Elev = New System.Windows.Forms.CheckBox
		Me.chkVueAttache_PouPot_Elev = New System.Windows.Forms.CheckBox
		Me.chkVueAttache_PouPot_Dessus = New System.Windows.Forms.CheckBox
		Me.chkVueAttache_PouPot_cote = New System.Windows.Forms.CheckBox
		Me._sstab1_TabPage1 = New System.Windows.Forms.TabPage
		Me.urtf_dim = New System.Windows.Forms.Label
		Me.lbl03_LngS_Coupe = New System.Windows.Forms.Label
		Me.lblELEV_CoupesNettes = New System.Windows.Forms.Label
		Me.lblELEV_Solive = New System.Windows.Forms.Label
		Me.txt03_LngS_Coupe = New System.Windows.Forms.TextBox
		Me.cmbELEV_CoupesNettes = New System.Windows.Forms.ComboBox
		Me._sstab1_TabPage2 = New System.Windows.Forms.TabPage
		Me.lblCOUPE_CoupesNettes = New System.Windows.Forms.Label
		Me.lblCOUPE_Solive = New System.Windows.Forms.Label
		Me.chkBL06_VueCoupe_DessinCongés = New System.Windows.Forms.CheckBox
		Me.cmbCOUPE_CoupesNettes = New System.Windows.Forms.ComboBox
		Me._sstab1_TabPage5 = New System.Windows.Forms.TabPage
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.chkVueAtt_Prof_Name = New System.Windows.Forms.CheckBox
		Me.txtVueAtt_Prof_Csize = New System.Windows.Forms.TextBox
		Me.txtVueAtt_Nota_Interligne = New System.Windows.Forms.TextBox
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
		Me.sstab1.SuspendLayout()
		Me._sstab1_TabPage0.SuspendLayout()
		Me._sstab1_TabPage1.SuspendLayout()
		Me._sstab1_TabPage2.SuspendLayout()
		Me._sstab1_TabPage5.SuspendLayout()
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
		'sstab1
		'
		Me.sstab1.Controls.Add(Me._sstab1_TabPage0)
		Me.sstab1.Controls.Add(Me._sstab1_TabPage1)
		Me.sstab1.Controls.Add(Me._sstab1_TabPage2)
		Me.sstab1.Controls.Add(Me._sstab1_TabPage5)
		Me.sstab1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.sstab1.ItemSize = New System.Drawing.Size(42, 18)
		Me.sstab1.Location = New System.Drawing.Point(0, 35)
		Me.sstab1.Name = "sstab1"
		Me.sstab1.SelectedIndex = 5
		Me.sstab1.Size = New System.Drawing.Size(472, 250)
		Me.sstab1.TabIndex = 0
		'
		'_sstab1_TabPage0
		'
		Me._sstab1_TabPage0.BackColor = System.Drawing.Color.Transparent
		Me._sstab1_TabPage0.Controls.Add(Me.lblopted)
		Me._sstab1_TabPage0.Controls.Add(Me.Label3)
		Me._sstab1_TabPage0.Controls.Add(Me.Label6)
		Me._sstab1_TabPage0.Controls.Add(Me.chkVueAttache_SolPou_cote)
		Me._sstab1_TabPage0.Controls.Add(Me.chkVueAttache_SolPou_Dessus)
		Me._sstab1_TabPage0.Controls.Add(Me.chkVueAttache_SolPou_Elev)
		Me._sstab1_TabPage0.Controls.Add(Me.chkVueAttache_PouPot_Elev)
		Me._sstab1_TabPage0.Controls.Add(Me.chkVueAttache_PouPot_Dessus)
		Me._sstab1_TabPage0.Controls.Add(Me.chkVueAttache_PouPot_cote)
		Me._sstab1_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._sstab1_TabPage0.Name = "_sstab1_TabPage0"
		Me._sstab1_TabPage0.Size = New System.Drawing.Size(464, 224)
		Me._sstab1_TabPage0.TabIndex = 0
		Me._sstab1_TabPage0.Text = "Mise en page"
		Me._sstab1_TabPage0.UseVisualStyleBackColor = True
		'
		'lblopted
		'
		Me.lblopted.AutoSize = True
		Me.lblopted.BackColor = System.Drawing.Color.Transparent
		Me.lblopted.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblopted.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblopted.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblopted.Location = New System.Drawing.Point(424, 203)
		Me.lblopted.Name = "lblopted"
		Me.lblopted.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblopted.Size = New System.Drawing.Size(39, 14)
		Me.lblopted.TabIndex = 11
		Me.lblopted.Text = "Label4"
		Me.lblopted.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(6, 10)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(80, 14)
		Me.Label3.TabIndex = 25
		Me.Label3.Text = "Solive/Poutre"
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(142, 10)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(85, 14)
		Me.Label6.TabIndex = 26
		Me.Label6.Text = "Poutre/Poteau"
		'
		'chkVueAttache_SolPou_cote
		'
		Me.chkVueAttache_SolPou_cote.BackColor = System.Drawing.Color.Transparent
		Me.chkVueAttache_SolPou_cote.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkVueAttache_SolPou_cote.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkVueAttache_SolPou_cote.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkVueAttache_SolPou_cote.Location = New System.Drawing.Point(6, 58)
		Me.chkVueAttache_SolPou_cote.Name = "chkVueAttache_SolPou_cote"
		Me.chkVueAttache_SolPou_cote.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkVueAttache_SolPou_cote.Size = New System.Drawing.Size(121, 17)
		Me.chkVueAttache_SolPou_cote.TabIndex = 19
		Me.chkVueAttache_SolPou_cote.Tag = "VueAttache_SolPou_cote"
		Me.chkVueAttache_SolPou_cote.Text = "Vue de côté"
		Me.chkVueAttache_SolPou_cote.UseVisualStyleBackColor = False
		'
		'chkVueAttache_SolPou_Dessus
		'
		Me.chkVueAttache_SolPou_Dessus.BackColor = System.Drawing.Color.Transparent
		Me.chkVueAttache_SolPou_Dessus.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkVueAttache_SolPou_Dessus.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkVueAttache_SolPou_Dessus.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkVueAttache_SolPou_Dessus.Location = New System.Drawing.Point(6, 42)
		Me.chkVueAttache_SolPou_Dessus.Name = "chkVueAttache_SolPou_Dessus"
		Me.chkVueAttache_SolPou_Dessus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkVueAttache_SolPou_Dessus.Size = New System.Drawing.Size(121, 17)
		Me.chkVueAttache_SolPou_Dessus.TabIndex = 20
		Me.chkVueAttache_SolPou_Dessus.Tag = "VueAttache_SolPou_Dessus"
		Me.chkVueAttache_SolPou_Dessus.Text = "Vue de dessus"
		Me.chkVueAttache_SolPou_Dessus.UseVisualStyleBackColor = False
		'
		'chkVueAttache_SolPou_Elev
		'
		Me.chkVueAttache_SolPou_Elev.BackColor = System.Drawing.Color.Transparent
		Me.chkVueAttache_SolPou_Elev.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkVueAttache_SolPou_Elev.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkVueAttache_SolPou_Elev.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkVueAttache_SolPou_Elev.Location = New System.Drawing.Point(6, 26)
		Me.chkVueAttache_SolPou_Elev.Name = "chkVueAttache_SolPou_Elev"
		Me.chkVueAttache_SolPou_Elev.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkVueAttache_SolPou_Elev.Size = New System.Drawing.Size(129, 17)
		Me.chkVueAttache_SolPou_Elev.TabIndex = 21
		Me.chkVueAttache_SolPou_Elev.Tag = "VueAttache_SolPou_Elev"
		Me.chkVueAttache_SolPou_Elev.Text = "Vue en élévation"
		Me.chkVueAttache_SolPou_Elev.UseVisualStyleBackColor = False
		'
		'chkVueAttache_PouPot_Elev
		'
		Me.chkVueAttache_PouPot_Elev.BackColor = System.Drawing.Color.Transparent
		Me.chkVueAttache_PouPot_Elev.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkVueAttache_PouPot_Elev.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkVueAttache_PouPot_Elev.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkVueAttache_PouPot_Elev.Location = New System.Drawing.Point(142, 26)
		Me.chkVueAttache_PouPot_Elev.Name = "chkVueAttache_PouPot_Elev"
		Me.chkVueAttache_PouPot_Elev.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkVueAttache_PouPot_Elev.Size = New System.Drawing.Size(129, 17)
		Me.chkVueAttache_PouPot_Elev.TabIndex = 22
		Me.chkVueAttache_PouPot_Elev.Tag = "VueAttache_PouPot_Elev"
		Me.chkVueAttache_PouPot_Elev.Text = "Vue en élévation"
		Me.chkVueAttache_PouPot_Elev.UseVisualStyleBackColor = False
		'
		'chkVueAttache_PouPot_Dessus
		'
		Me.chkVueAttache_PouPot_Dessus.BackColor = System.Drawing.Color.Transparent
		Me.chkVueAttache_PouPot_Dessus.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkVueAttache_PouPot_Dessus.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkVueAttache_PouPot_Dessus.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkVueAttache_PouPot_Dessus.Location = New System.Drawing.Point(142, 42)
		Me.chkVueAttache_PouPot_Dessus.Name = "chkVueAttache_PouPot_Dessus"
		Me.chkVueAttache_PouPot_Dessus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkVueAttache_PouPot_Dessus.Size = New System.Drawing.Size(121, 17)
		Me.chkVueAttache_PouPot_Dessus.TabIndex = 23
		Me.chkVueAttache_PouPot_Dessus.Tag = "VueAttache_PouPot_Dessus"
		Me.chkVueAttache_PouPot_Dessus.Text = "Vue de dessus"
		Me.chkVueAttache_PouPot_Dessus.UseVisualStyleBackColor = False
		'
		'chkVueAttache_PouPot_cote
		'
		Me.chkVueAttache_PouPot_cote.BackColor = System.Drawing.Color.Transparent
		Me.chkVueAttache_PouPot_cote.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkVueAttache_PouPot_cote.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkVueAttache_PouPot_cote.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkVueAttache_PouPot_cote.Location = New System.Drawing.Point(142, 58)
		Me.chkVueAttache_PouPot_cote.Name = "chkVueAttache_PouPot_cote"
		Me.chkVueAttache_PouPot_cote.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkVueAttache_PouPot_cote.Size = New System.Drawing.Size(121, 17)
		Me.chkVueAttache_PouPot_cote.TabIndex = 24
		Me.chkVueAttache_PouPot_cote.Tag = "VueAttache_PouPot_cote"
		Me.chkVueAttache_PouPot_cote.Text = "Vue de côté"
		Me.chkVueAttache_PouPot_cote.UseVisualStyleBackColor = False
		'
		'_sstab1_TabPage1
		'
		Me._sstab1_TabPage1.BackColor = System.Drawing.Color.Transparent
		Me._sstab1_TabPage1.Controls.Add(Me.urtf_dim)
		Me._sstab1_TabPage1.Controls.Add(Me.lbl03_LngS_Coupe)
		Me._sstab1_TabPage1.Controls.Add(Me.lblELEV_CoupesNettes)
		Me._sstab1_TabPage1.Controls.Add(Me.lblELEV_Solive)
		Me._sstab1_TabPage1.Controls.Add(Me.txt03_LngS_Coupe)
		Me._sstab1_TabPage1.Controls.Add(Me.cmbELEV_CoupesNettes)
		Me._sstab1_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._sstab1_TabPage1.Name = "_sstab1_TabPage1"
		Me._sstab1_TabPage1.Size = New System.Drawing.Size(464, 224)
		Me._sstab1_TabPage1.TabIndex = 1
		Me._sstab1_TabPage1.Text = "Elévation"
		Me._sstab1_TabPage1.UseVisualStyleBackColor = True
		'
		'urtf_dim
		'
		Me.urtf_dim.AutoSize = True
		Me.urtf_dim.BackColor = System.Drawing.Color.Transparent
		Me.urtf_dim.Cursor = System.Windows.Forms.Cursors.Default
		Me.urtf_dim.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.urtf_dim.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_dim.Location = New System.Drawing.Point(241, 32)
		Me.urtf_dim.Name = "urtf_dim"
		Me.urtf_dim.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.urtf_dim.Size = New System.Drawing.Size(39, 14)
		Me.urtf_dim.TabIndex = 7
		Me.urtf_dim.Text = "Label4"
		'
		'lbl03_LngS_Coupe
		'
		Me.lbl03_LngS_Coupe.AutoSize = True
		Me.lbl03_LngS_Coupe.BackColor = System.Drawing.Color.Transparent
		Me.lbl03_LngS_Coupe.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl03_LngS_Coupe.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl03_LngS_Coupe.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl03_LngS_Coupe.Location = New System.Drawing.Point(9, 32)
		Me.lbl03_LngS_Coupe.Name = "lbl03_LngS_Coupe"
		Me.lbl03_LngS_Coupe.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl03_LngS_Coupe.Size = New System.Drawing.Size(139, 14)
		Me.lbl03_LngS_Coupe.TabIndex = 8
		Me.lbl03_LngS_Coupe.Text = "Longueur droite avant arrêt"
		'
		'lblELEV_CoupesNettes
		'
		Me.lblELEV_CoupesNettes.AutoSize = True
		Me.lblELEV_CoupesNettes.BackColor = System.Drawing.Color.Transparent
		Me.lblELEV_CoupesNettes.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblELEV_CoupesNettes.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblELEV_CoupesNettes.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblELEV_CoupesNettes.Location = New System.Drawing.Point(9, 56)
		Me.lblELEV_CoupesNettes.Name = "lblELEV_CoupesNettes"
		Me.lblELEV_CoupesNettes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblELEV_CoupesNettes.Size = New System.Drawing.Size(77, 14)
		Me.lblELEV_CoupesNettes.TabIndex = 13
		Me.lblELEV_CoupesNettes.Text = "Coupes nettes"
		'
		'lblELEV_Solive
		'
		Me.lblELEV_Solive.AutoSize = True
		Me.lblELEV_Solive.BackColor = System.Drawing.Color.Transparent
		Me.lblELEV_Solive.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblELEV_Solive.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblELEV_Solive.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblELEV_Solive.Location = New System.Drawing.Point(9, 8)
		Me.lblELEV_Solive.Name = "lblELEV_Solive"
		Me.lblELEV_Solive.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblELEV_Solive.Size = New System.Drawing.Size(80, 14)
		Me.lblELEV_Solive.TabIndex = 16
		Me.lblELEV_Solive.Text = "#-638#''Solive"
		'
		'txt03_LngS_Coupe
		'
		Me.txt03_LngS_Coupe.AcceptsReturn = True
		Me.txt03_LngS_Coupe.BackColor = System.Drawing.SystemColors.Window
		Me.txt03_LngS_Coupe.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt03_LngS_Coupe.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt03_LngS_Coupe.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt03_LngS_Coupe.Location = New System.Drawing.Point(177, 32)
		Me.txt03_LngS_Coupe.MaxLength = 0
		Me.txt03_LngS_Coupe.Name = "txt03_LngS_Coupe"
		Me.txt03_LngS_Coupe.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt03_LngS_Coupe.Size = New System.Drawing.Size(57, 20)
		Me.txt03_LngS_Coupe.TabIndex = 1
		Me.txt03_LngS_Coupe.Text = "Text1"
		'
		'cmbELEV_CoupesNettes
		'
		Me.cmbELEV_CoupesNettes.BackColor = System.Drawing.SystemColors.Window
		Me.cmbELEV_CoupesNettes.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbELEV_CoupesNettes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbELEV_CoupesNettes.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbELEV_CoupesNettes.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbELEV_CoupesNettes.Location = New System.Drawing.Point(105, 56)
		Me.cmbELEV_CoupesNettes.Name = "cmbELEV_CoupesNettes"
		Me.cmbELEV_CoupesNettes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbELEV_CoupesNettes.Size = New System.Drawing.Size(153, 22)
		Me.cmbELEV_CoupesNettes.TabIndex = 14
		'
		'_sstab1_TabPage2
		'
		Me._sstab1_TabPage2.BackColor = System.Drawing.Color.Transparent
		Me._sstab1_TabPage2.Controls.Add(Me.lblCOUPE_CoupesNettes)
		Me._sstab1_TabPage2.Controls.Add(Me.lblCOUPE_Solive)
		Me._sstab1_TabPage2.Controls.Add(Me.chkBL06_VueCoupe_DessinCongés)
		Me._sstab1_TabPage2.Controls.Add(Me.cmbCOUPE_CoupesNettes)
		Me._sstab1_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._sstab1_TabPage2.Name = "_sstab1_TabPage2"
		Me._sstab1_TabPage2.Size = New System.Drawing.Size(464, 224)
		Me._sstab1_TabPage2.TabIndex = 2
		Me._sstab1_TabPage2.Text = "Coupe"
		Me._sstab1_TabPage2.UseVisualStyleBackColor = True
		'
		'lblCOUPE_CoupesNettes
		'
		Me.lblCOUPE_CoupesNettes.AutoSize = True
		Me.lblCOUPE_CoupesNettes.BackColor = System.Drawing.Color.Transparent
		Me.lblCOUPE_CoupesNettes.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCOUPE_CoupesNettes.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCOUPE_CoupesNettes.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCOUPE_CoupesNettes.Location = New System.Drawing.Point(1, 64)
		Me.lblCOUPE_CoupesNettes.Name = "lblCOUPE_CoupesNettes"
		Me.lblCOUPE_CoupesNettes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCOUPE_CoupesNettes.Size = New System.Drawing.Size(77, 14)
		Me.lblCOUPE_CoupesNettes.TabIndex = 15
		Me.lblCOUPE_CoupesNettes.Text = "Coupes nettes"
		'
		'lblCOUPE_Solive
		'
		Me.lblCOUPE_Solive.AutoSize = True
		Me.lblCOUPE_Solive.BackColor = System.Drawing.Color.Transparent
		Me.lblCOUPE_Solive.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCOUPE_Solive.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCOUPE_Solive.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCOUPE_Solive.Location = New System.Drawing.Point(1, 40)
		Me.lblCOUPE_Solive.Name = "lblCOUPE_Solive"
		Me.lblCOUPE_Solive.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCOUPE_Solive.Size = New System.Drawing.Size(80, 14)
		Me.lblCOUPE_Solive.TabIndex = 17
		Me.lblCOUPE_Solive.Text = "#-638#''Solive"
		'
		'chkBL06_VueCoupe_DessinCongés
		'
		Me.chkBL06_VueCoupe_DessinCongés.BackColor = System.Drawing.Color.Transparent
		Me.chkBL06_VueCoupe_DessinCongés.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkBL06_VueCoupe_DessinCongés.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkBL06_VueCoupe_DessinCongés.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkBL06_VueCoupe_DessinCongés.Location = New System.Drawing.Point(4, 16)
		Me.chkBL06_VueCoupe_DessinCongés.Name = "chkBL06_VueCoupe_DessinCongés"
		Me.chkBL06_VueCoupe_DessinCongés.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkBL06_VueCoupe_DessinCongés.Size = New System.Drawing.Size(225, 21)
		Me.chkBL06_VueCoupe_DessinCongés.TabIndex = 6
		Me.chkBL06_VueCoupe_DessinCongés.Text = "Dessiner les congés des profilés"
		Me.chkBL06_VueCoupe_DessinCongés.UseVisualStyleBackColor = False
		'
		'cmbCOUPE_CoupesNettes
		'
		Me.cmbCOUPE_CoupesNettes.BackColor = System.Drawing.SystemColors.Window
		Me.cmbCOUPE_CoupesNettes.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbCOUPE_CoupesNettes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbCOUPE_CoupesNettes.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbCOUPE_CoupesNettes.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbCOUPE_CoupesNettes.Location = New System.Drawing.Point(84, 61)
		Me.cmbCOUPE_CoupesNettes.Name = "cmbCOUPE_CoupesNettes"
		Me.cmbCOUPE_CoupesNettes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbCOUPE_CoupesNettes.Size = New System.Drawing.Size(225, 22)
		Me.cmbCOUPE_CoupesNettes.TabIndex = 18
		'
		'_sstab1_TabPage5
		'
		Me._sstab1_TabPage5.BackColor = System.Drawing.Color.Transparent
		Me._sstab1_TabPage5.Controls.Add(Me.Label13)
		Me._sstab1_TabPage5.Controls.Add(Me.Label14)
		Me._sstab1_TabPage5.Controls.Add(Me.chkVueAtt_Prof_Name)
		Me._sstab1_TabPage5.Controls.Add(Me.txtVueAtt_Prof_Csize)
		Me._sstab1_TabPage5.Controls.Add(Me.txtVueAtt_Nota_Interligne)
		Me._sstab1_TabPage5.Location = New System.Drawing.Point(4, 22)
		Me._sstab1_TabPage5.Name = "_sstab1_TabPage5"
		Me._sstab1_TabPage5.Size = New System.Drawing.Size(464, 224)
		Me._sstab1_TabPage5.TabIndex = 5
		Me._sstab1_TabPage5.Text = "Général"
		Me._sstab1_TabPage5.UseVisualStyleBackColor = True
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.Color.Transparent
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(275, 12)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(129, 17)
		Me.Label13.TabIndex = 9
		Me.Label13.Text = "Interlignes pour notas"
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.Label14.BackColor = System.Drawing.Color.Transparent
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(30, 90)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(115, 14)
		Me.Label14.TabIndex = 10
		Me.Label14.Text = "hauteur de caractères"
		'
		'chkVueAtt_Prof_Name
		'
		Me.chkVueAtt_Prof_Name.BackColor = System.Drawing.Color.Transparent
		Me.chkVueAtt_Prof_Name.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkVueAtt_Prof_Name.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkVueAtt_Prof_Name.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkVueAtt_Prof_Name.Location = New System.Drawing.Point(8, 64)
		Me.chkVueAtt_Prof_Name.Name = "chkVueAtt_Prof_Name"
		Me.chkVueAtt_Prof_Name.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkVueAtt_Prof_Name.Size = New System.Drawing.Size(105, 19)
		Me.chkVueAtt_Prof_Name.TabIndex = 2
		Me.chkVueAtt_Prof_Name.Text = "noms profilés"
		Me.chkVueAtt_Prof_Name.UseVisualStyleBackColor = False
		'
		'txtVueAtt_Prof_Csize
		'
		Me.txtVueAtt_Prof_Csize.AcceptsReturn = True
		Me.txtVueAtt_Prof_Csize.BackColor = System.Drawing.SystemColors.Window
		Me.txtVueAtt_Prof_Csize.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtVueAtt_Prof_Csize.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtVueAtt_Prof_Csize.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtVueAtt_Prof_Csize.Location = New System.Drawing.Point(164, 87)
		Me.txtVueAtt_Prof_Csize.MaxLength = 0
		Me.txtVueAtt_Prof_Csize.Name = "txtVueAtt_Prof_Csize"
		Me.txtVueAtt_Prof_Csize.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtVueAtt_Prof_Csize.Size = New System.Drawing.Size(41, 20)
		Me.txtVueAtt_Prof_Csize.TabIndex = 3
		'
		'txtVueAtt_Nota_Interligne
		'
		Me.txtVueAtt_Nota_Interligne.AcceptsReturn = True
		Me.txtVueAtt_Nota_Interligne.BackColor = System.Drawing.SystemColors.Window
		Me.txtVueAtt_Nota_Interligne.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtVueAtt_Nota_Interligne.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtVueAtt_Nota_Interligne.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtVueAtt_Nota_Interligne.Location = New System.Drawing.Point(411, 12)
		Me.txtVueAtt_Nota_Interligne.MaxLength = 0
		Me.txtVueAtt_Nota_Interligne.Name = "txtVueAtt_Nota_Interligne"
		Me.txtVueAtt_Nota_Interligne.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtVueAtt_Nota_Interligne.Size = New System.Drawing.Size(41, 20)
		Me.txtVueAtt_Nota_Interligne.TabIndex = 4
		'
		'imgAUTOCALCUL_ON
		'
		Me.imgAUTOCALCUL_ON.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAUTOCALCUL_ON.Location = New System.Drawing.Point(104, 8)
		Me.imgAUTOCALCUL_ON.Name = "imgAUTOCALCUL_ON"
		Me.imgAUTOCALCUL_ON.Size = New System.Drawing.Size(25, 22)
		Me.imgAUTOCALCUL_ON.TabIndex = 1
		Me.imgAUTOCALCUL_ON.TabStop = False
		'
		'imgAUTOCALCUL_OFF
		'
		Me.imgAUTOCALCUL_OFF.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAUTOCALCUL_OFF.Location = New System.Drawing.Point(128, 8)
		Me.imgAUTOCALCUL_OFF.Name = "imgAUTOCALCUL_OFF"
		Me.imgAUTOCALCUL_OFF.Size = New System.Drawing.Size(25, 22)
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
		'BL03_OptAff
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(484, 287)
		Me.ControlBox = False
		Me.Controls.Add(Me.sstab1)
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
		Me.Name = "BL03_OptAff"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Tag = "OPT_AFF"
		Me.Text = "#-501# - #-907# - #-531#''affichage options secondaires artPouCorn"
		Me.sstab1.ResumeLayout(False)
		Me._sstab1_TabPage0.ResumeLayout(False)
		Me._sstab1_TabPage0.PerformLayout()
		Me._sstab1_TabPage1.ResumeLayout(False)
		Me._sstab1_TabPage1.PerformLayout()
		Me._sstab1_TabPage2.ResumeLayout(False)
		Me._sstab1_TabPage2.PerformLayout()
		Me._sstab1_TabPage5.ResumeLayout(False)
		Me._sstab1_TabPage5.PerformLayout()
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
	Public WithEvents lblopted As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents chkVueAttache_SolPou_cote As System.Windows.Forms.CheckBox
	Public WithEvents chkVueAttache_SolPou_Dessus As System.Windows.Forms.CheckBox
	Public WithEvents chkVueAttache_SolPou_Elev As System.Windows.Forms.CheckBox
	Public WithEvents chkVueAttache_PouPot_Elev As System.Windows.Forms.CheckBox
	Public WithEvents chkVueAttache_PouPot_Dessus As System.Windows.Forms.CheckBox
	Public WithEvents chkVueAttache_PouPot_cote As System.Windows.Forms.CheckBox
	Public WithEvents _sstab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents urtf_dim As System.Windows.Forms.Label
	Public WithEvents lbl03_LngS_Coupe As System.Windows.Forms.Label
	Public WithEvents lblELEV_CoupesNettes As System.Windows.Forms.Label
	Public WithEvents lblELEV_Solive As System.Windows.Forms.Label
	Public WithEvents txt03_LngS_Coupe As System.Windows.Forms.TextBox
	Public WithEvents cmbELEV_CoupesNettes As System.Windows.Forms.ComboBox
	Public WithEvents _sstab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents lblCOUPE_CoupesNettes As System.Windows.Forms.Label
	Public WithEvents lblCOUPE_Solive As System.Windows.Forms.Label
	Public WithEvents chkBL06_VueCoupe_DessinCongés As System.Windows.Forms.CheckBox
	Public WithEvents cmbCOUPE_CoupesNettes As System.Windows.Forms.ComboBox
	Public WithEvents _sstab1_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents chkVueAtt_Prof_Name As System.Windows.Forms.CheckBox
	Public WithEvents txtVueAtt_Prof_Csize As System.Windows.Forms.TextBox
	Public WithEvents txtVueAtt_Nota_Interligne As System.Windows.Forms.TextBox
	Public WithEvents _sstab1_TabPage5 As System.Windows.Forms.TabPage
	Public WithEvents sstab1 As System.Windows.Forms.TabControl
	Public WithEvents imgAUTOCALCUL_ON As System.Windows.Forms.PictureBox
	Public WithEvents imgAUTOCALCUL_OFF As System.Windows.Forms.PictureBox
	Public WithEvents imgTPL As System.Windows.Forms.PictureBox
	Public WithEvents imgUNIT As System.Windows.Forms.PictureBox
	Public WithEvents imgSAVE As System.Windows.Forms.PictureBox
	Public WithEvents imgLOAD As System.Windows.Forms.PictureBox
	Public WithEvents imgIMPR As System.Windows.Forms.PictureBox
	Public WithEvents imgCOULEURS As System.Windows.Forms.PictureBox
	Public WithEvents imgMINI As System.Windows.Forms.PictureBox
	Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents imgAPPLIQUER As System.Windows.Forms.PictureBox
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
	Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
	Public WithEvents lblTitreDessin As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
#End Region 
End Class
