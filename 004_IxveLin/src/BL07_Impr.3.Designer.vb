Partial Class BL07_Impr
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.chk_tabbou3_col_XPiv = New System.Windows.Forms.CheckBox
		Me.chk_TabBou3_Notas = New System.Windows.Forms.CheckBox
		Me.chk_tabbou2_col_TYPE = New System.Windows.Forms.CheckBox
		Me.chk_tabbou2_col_XPiv = New System.Windows.Forms.CheckBox
		Me.chk_TabBou2_Notas = New System.Windows.Forms.CheckBox
		Me._chk_PA_xl_1 = New System.Windows.Forms.CheckBox
		Me._chk_PA_Pla_1 = New System.Windows.Forms.CheckBox
		Me._chk_PA_PlanD_1 = New System.Windows.Forms.CheckBox
		Me._chk_PA_PlanG_1 = New System.Windows.Forms.CheckBox
		Me._chk_PA_PlanJ_1 = New System.Windows.Forms.CheckBox
		Me.chk_TabBou1_Notas = New System.Windows.Forms.CheckBox
		Me._frmDétails_5 = New System.Windows.Forms.GroupBox
		Me.chk_tabbou3_col_n1reduit = New System.Windows.Forms.CheckBox
		Me.chk_tabbou3_col_reduc = New System.Windows.Forms.CheckBox
		Me.chk_TabBou3_colGRP = New System.Windows.Forms.CheckBox
		Me.chk_TabBou3_colNUM = New System.Windows.Forms.CheckBox
		Me.chk_tabbou3_col_n1f2 = New System.Windows.Forms.CheckBox
		Me.chk_tabbou3_col_n1f1 = New System.Windows.Forms.CheckBox
		Me.chk_tabbou3_col_n1f0 = New System.Windows.Forms.CheckBox
		Me.chk_tabbou3_col_n1 = New System.Windows.Forms.CheckBox
		Me.chk_tabbou3_col_TYPE = New System.Windows.Forms.CheckBox
		Me.lbl_tabbou_TracSUP = New System.Windows.Forms.Label
		Me.imgTABBOU3_maxi = New System.Windows.Forms.PictureBox
		Me.imgTABBOU3_mini = New System.Windows.Forms.PictureBox
		Me._frmDétails_2 = New System.Windows.Forms.GroupBox
		Me.chk_tabbou2_col_n1reduit = New System.Windows.Forms.CheckBox
		Me.chk_tabbou2_col_reduc = New System.Windows.Forms.CheckBox
		Me.chk_TabBou2_colGRP = New System.Windows.Forms.CheckBox
		Me.chk_TabBou2_colNUM = New System.Windows.Forms.CheckBox
		Me.chk_tabbou2_col_n1f2 = New System.Windows.Forms.CheckBox
		Me.chk_tabbou2_col_n1f1 = New System.Windows.Forms.CheckBox
		Me.chk_tabbou2_col_n1f0 = New System.Windows.Forms.CheckBox
		Me.chk_tabbou2_col_n1 = New System.Windows.Forms.CheckBox
		Me._lbl_tabbou_TracINF_0 = New System.Windows.Forms.Label
		Me.imgTABBOU2_maxi = New System.Windows.Forms.PictureBox
		Me.imgTABBOU2_mini = New System.Windows.Forms.PictureBox
		Me._frmDétails_4 = New System.Windows.Forms.GroupBox
		Me._chk_PA_Pou_1 = New System.Windows.Forms.CheckBox
		Me.chk_PA_xl_PIVsup = New System.Windows.Forms.CheckBox
		Me.chk_PA_xl_PIVinf = New System.Windows.Forms.CheckBox
		Me._chk_PA_dimAILE_1 = New System.Windows.Forms.CheckBox
		Me._chk_PA_Used_1 = New System.Windows.Forms.CheckBox
		Me._chk_PA_yg_1 = New System.Windows.Forms.CheckBox
		Me._chk_PA_xg_1 = New System.Windows.Forms.CheckBox
		Me._chk_PA_nu_1 = New System.Windows.Forms.CheckBox
		Me._chk_PA_Epure_1 = New System.Windows.Forms.CheckBox
		Me._chk_PA_Bou_1 = New System.Windows.Forms.CheckBox
		Me._chk_PA_AxePou_1 = New System.Windows.Forms.CheckBox
		Me._chk_PA_AxeAile_1 = New System.Windows.Forms.CheckBox
		Me._chk_PA_Aile_1 = New System.Windows.Forms.CheckBox
		Me._chk_PA_nuAILE_1 = New System.Windows.Forms.CheckBox
		Me._lblPA_Textes_1 = New System.Windows.Forms.Label
		Me._lblPA_Lignes_1 = New System.Windows.Forms.Label
		Me._lblPA_Plans_1 = New System.Windows.Forms.Label
		Me._frmDétails_1 = New System.Windows.Forms.GroupBox
		Me.Frame5 = New System.Windows.Forms.GroupBox
		Me.chg_VBOU = New System.Windows.Forms.CheckBox
		Me.chg_RECAP = New System.Windows.Forms.CheckBox
		Me._cmd_détail_5 = New System.Windows.Forms.Button
		Me.chg_TabBou3 = New System.Windows.Forms.CheckBox
		Me._cmd_détail_2 = New System.Windows.Forms.Button
		Me.chg_TabBou2 = New System.Windows.Forms.CheckBox
		Me.chg_Pivots = New System.Windows.Forms.CheckBox
		Me.chg_WLD = New System.Windows.Forms.CheckBox
		Me.chg_DistMinMax = New System.Windows.Forms.CheckBox
		Me.chg_SecPlaG = New System.Windows.Forms.CheckBox
		Me.chg_SecPlaD = New System.Windows.Forms.CheckBox
		Me._cmd_détail_4 = New System.Windows.Forms.Button
		Me.chg_TabPA = New System.Windows.Forms.CheckBox
		Me.chg_GrpBou = New System.Windows.Forms.CheckBox
		Me._cmd_détail_1 = New System.Windows.Forms.Button
		Me.chg_TabBou1 = New System.Windows.Forms.CheckBox
		Me._cmd_détail_3 = New System.Windows.Forms.Button
		Me.lbl_tabBOU = New System.Windows.Forms.Label
		Me.lbl_Données = New System.Windows.Forms.Label
		Me.lbl_Resultats = New System.Windows.Forms.Label
		Me._frmDétails_3 = New System.Windows.Forms.GroupBox
		Me.chk_tabbou1_colXPivINF = New System.Windows.Forms.CheckBox
		Me.chk_tabbou1_colXPivSUP = New System.Windows.Forms.CheckBox
		Me.chk_tabbou1_colXPlaSUP = New System.Windows.Forms.CheckBox
		Me.chk_tabbou1_colXPlaINF = New System.Windows.Forms.CheckBox
		Me.chk_tabbou1_nuPA = New System.Windows.Forms.CheckBox
		Me.chk_tabbou1_colXL = New System.Windows.Forms.CheckBox
		Me.chk_TabBou1_colGRP = New System.Windows.Forms.CheckBox
		Me.chk_TabBou1_ColPB = New System.Windows.Forms.CheckBox
		Me.imgTABBOU1_maxi = New System.Windows.Forms.PictureBox
		Me.imgTABBOU1_mini = New System.Windows.Forms.PictureBox
		Me.imgVALIDE = New System.Windows.Forms.PictureBox
		Me.imgMINI = New System.Windows.Forms.PictureBox
		Me.imgMAXI = New System.Windows.Forms.PictureBox
		Me.imgAIDE = New System.Windows.Forms.PictureBox
		Me.imgQUIT = New System.Windows.Forms.PictureBox
		Me.chk_PA_Aile = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chk_PA_AxeAile = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chk_PA_AxePou = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chk_PA_Bou = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chk_PA_Epure = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chk_PA_Pla = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chk_PA_PlanD = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chk_PA_PlanG = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chk_PA_PlanJ = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chk_PA_Pou = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chk_PA_Used = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chk_PA_dimAILE = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chk_PA_nu = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chk_PA_nuAILE = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chk_PA_xg = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chk_PA_xl = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chk_PA_yg = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.cmd_détail = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
		Me.frmDétails = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
		Me.lblPA_Lignes = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblPA_Plans = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblPA_Textes = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lbl_tabbou_TracINF = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.chk_tabbou2_col_MZcal = New System.Windows.Forms.CheckBox
		Me.chk_tabbou3_col_MZcal = New System.Windows.Forms.CheckBox
		Me._frmDétails_5.SuspendLayout()
		CType(Me.imgTABBOU3_maxi, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgTABBOU3_mini, System.ComponentModel.ISupportInitialize).BeginInit()
		Me._frmDétails_2.SuspendLayout()
		CType(Me.imgTABBOU2_maxi, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgTABBOU2_mini, System.ComponentModel.ISupportInitialize).BeginInit()
		Me._frmDétails_4.SuspendLayout()
		Me.Frame5.SuspendLayout()
		Me._frmDétails_3.SuspendLayout()
		CType(Me.imgTABBOU1_maxi, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgTABBOU1_mini, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgVALIDE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chk_PA_Aile, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chk_PA_AxeAile, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chk_PA_AxePou, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chk_PA_Bou, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chk_PA_Epure, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chk_PA_Pla, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chk_PA_PlanD, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chk_PA_PlanG, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chk_PA_PlanJ, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chk_PA_Pou, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chk_PA_Used, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chk_PA_dimAILE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chk_PA_nu, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chk_PA_nuAILE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chk_PA_xg, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chk_PA_xl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chk_PA_yg, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmd_détail, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.frmDétails, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPA_Lignes, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPA_Plans, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPA_Textes, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lbl_tabbou_TracINF, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'chk_tabbou3_col_XPiv
		'
		Me.chk_tabbou3_col_XPiv.AutoSize = True
		Me.chk_tabbou3_col_XPiv.BackColor = System.Drawing.Color.Transparent
		Me.chk_tabbou3_col_XPiv.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_tabbou3_col_XPiv.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_tabbou3_col_XPiv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_tabbou3_col_XPiv.Location = New System.Drawing.Point(8, 65)
		Me.chk_tabbou3_col_XPiv.Name = "chk_tabbou3_col_XPiv"
		Me.chk_tabbou3_col_XPiv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_tabbou3_col_XPiv.Size = New System.Drawing.Size(81, 18)
		Me.chk_tabbou3_col_XPiv.TabIndex = 62
		Me.chk_tabbou3_col_XPiv.Text = "Y / pivot inf"
		Me.ToolTip1.SetToolTip(Me.chk_tabbou3_col_XPiv, "Y / Pivot inf")
		Me.chk_tabbou3_col_XPiv.UseVisualStyleBackColor = False
		'
		'chk_TabBou3_Notas
		'
		Me.chk_TabBou3_Notas.AutoSize = True
		Me.chk_TabBou3_Notas.BackColor = System.Drawing.Color.Transparent
		Me.chk_TabBou3_Notas.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_TabBou3_Notas.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_TabBou3_Notas.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_TabBou3_Notas.Location = New System.Drawing.Point(8, 265)
		Me.chk_TabBou3_Notas.Name = "chk_TabBou3_Notas"
		Me.chk_TabBou3_Notas.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_TabBou3_Notas.Size = New System.Drawing.Size(85, 18)
		Me.chk_TabBou3_Notas.TabIndex = 53
		Me.chk_TabBou3_Notas.Text = "Notas perso"
		Me.ToolTip1.SetToolTip(Me.chk_TabBou3_Notas, "Fichier ""Ed_Att07_TabBou3_Notas.txt""")
		Me.chk_TabBou3_Notas.UseVisualStyleBackColor = False
		'
		'chk_tabbou2_col_TYPE
		'
		Me.chk_tabbou2_col_TYPE.AutoSize = True
		Me.chk_tabbou2_col_TYPE.BackColor = System.Drawing.Color.Transparent
		Me.chk_tabbou2_col_TYPE.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_tabbou2_col_TYPE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_tabbou2_col_TYPE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_tabbou2_col_TYPE.Location = New System.Drawing.Point(16, 88)
		Me.chk_tabbou2_col_TYPE.Name = "chk_tabbou2_col_TYPE"
		Me.chk_tabbou2_col_TYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_tabbou2_col_TYPE.Size = New System.Drawing.Size(53, 18)
		Me.chk_tabbou2_col_TYPE.TabIndex = 56
		Me.chk_tabbou2_col_TYPE.Text = "types"
		Me.ToolTip1.SetToolTip(Me.chk_tabbou2_col_TYPE, "extérieurs/intérieurs/centraux")
		Me.chk_tabbou2_col_TYPE.UseVisualStyleBackColor = False
		'
		'chk_tabbou2_col_XPiv
		'
		Me.chk_tabbou2_col_XPiv.AutoSize = True
		Me.chk_tabbou2_col_XPiv.BackColor = System.Drawing.Color.Transparent
		Me.chk_tabbou2_col_XPiv.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_tabbou2_col_XPiv.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_tabbou2_col_XPiv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_tabbou2_col_XPiv.Location = New System.Drawing.Point(16, 72)
		Me.chk_tabbou2_col_XPiv.Name = "chk_tabbou2_col_XPiv"
		Me.chk_tabbou2_col_XPiv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_tabbou2_col_XPiv.Size = New System.Drawing.Size(87, 18)
		Me.chk_tabbou2_col_XPiv.TabIndex = 54
		Me.chk_tabbou2_col_XPiv.Text = "Y / pivot sup"
		Me.ToolTip1.SetToolTip(Me.chk_tabbou2_col_XPiv, "Y / Pivot sup")
		Me.chk_tabbou2_col_XPiv.UseVisualStyleBackColor = False
		'
		'chk_TabBou2_Notas
		'
		Me.chk_TabBou2_Notas.BackColor = System.Drawing.Color.Transparent
		Me.chk_TabBou2_Notas.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_TabBou2_Notas.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_TabBou2_Notas.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_TabBou2_Notas.Location = New System.Drawing.Point(8, 280)
		Me.chk_TabBou2_Notas.Name = "chk_TabBou2_Notas"
		Me.chk_TabBou2_Notas.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_TabBou2_Notas.Size = New System.Drawing.Size(105, 17)
		Me.chk_TabBou2_Notas.TabIndex = 51
		Me.chk_TabBou2_Notas.Text = "Notas perso"
		Me.ToolTip1.SetToolTip(Me.chk_TabBou2_Notas, "Fichier ""Ed_Att07_TabBou2_Notas.txt""")
		Me.chk_TabBou2_Notas.UseVisualStyleBackColor = False
		'
		'_chk_PA_xl_1
		'
		Me._chk_PA_xl_1.AutoSize = True
		Me._chk_PA_xl_1.BackColor = System.Drawing.Color.Transparent
		Me._chk_PA_xl_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chk_PA_xl_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chk_PA_xl_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_PA_xl.SetIndex(Me._chk_PA_xl_1, CType(1, Short))
		Me._chk_PA_xl_1.Location = New System.Drawing.Point(120, 120)
		Me._chk_PA_xl_1.Name = "_chk_PA_xl_1"
		Me._chk_PA_xl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chk_PA_xl_1.Size = New System.Drawing.Size(39, 18)
		Me._chk_PA_xl_1.TabIndex = 32
		Me._chk_PA_xl_1.Text = "XL"
		Me.ToolTip1.SetToolTip(Me._chk_PA_xl_1, "Abscisse locale")
		Me._chk_PA_xl_1.UseVisualStyleBackColor = False
		'
		'_chk_PA_Pla_1
		'
		Me._chk_PA_Pla_1.AutoSize = True
		Me._chk_PA_Pla_1.BackColor = System.Drawing.Color.Transparent
		Me._chk_PA_Pla_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chk_PA_Pla_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chk_PA_Pla_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_PA_Pla.SetIndex(Me._chk_PA_Pla_1, CType(1, Short))
		Me._chk_PA_Pla_1.Location = New System.Drawing.Point(8, 136)
		Me._chk_PA_Pla_1.Name = "_chk_PA_Pla_1"
		Me._chk_PA_Pla_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chk_PA_Pla_1.Size = New System.Drawing.Size(63, 18)
		Me._chk_PA_Pla_1.TabIndex = 26
		Me._chk_PA_Pla_1.Text = "Platines"
		Me.ToolTip1.SetToolTip(Me._chk_PA_Pla_1, "Dessus&dessous platines")
		Me._chk_PA_Pla_1.UseVisualStyleBackColor = False
		'
		'_chk_PA_PlanD_1
		'
		Me._chk_PA_PlanD_1.AutoSize = True
		Me._chk_PA_PlanD_1.BackColor = System.Drawing.Color.Transparent
		Me._chk_PA_PlanD_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chk_PA_PlanD_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chk_PA_PlanD_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_PA_PlanD.SetIndex(Me._chk_PA_PlanD_1, CType(1, Short))
		Me._chk_PA_PlanD_1.Location = New System.Drawing.Point(104, 32)
		Me._chk_PA_PlanD_1.Name = "_chk_PA_PlanD_1"
		Me._chk_PA_PlanD_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chk_PA_PlanD_1.Size = New System.Drawing.Size(33, 18)
		Me._chk_PA_PlanD_1.TabIndex = 22
		Me._chk_PA_PlanD_1.Text = "D"
		Me.ToolTip1.SetToolTip(Me._chk_PA_PlanD_1, "Plan Platine Droite")
		Me._chk_PA_PlanD_1.UseVisualStyleBackColor = False
		'
		'_chk_PA_PlanG_1
		'
		Me._chk_PA_PlanG_1.AutoSize = True
		Me._chk_PA_PlanG_1.BackColor = System.Drawing.Color.Transparent
		Me._chk_PA_PlanG_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chk_PA_PlanG_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chk_PA_PlanG_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_PA_PlanG.SetIndex(Me._chk_PA_PlanG_1, CType(1, Short))
		Me._chk_PA_PlanG_1.Location = New System.Drawing.Point(16, 32)
		Me._chk_PA_PlanG_1.Name = "_chk_PA_PlanG_1"
		Me._chk_PA_PlanG_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chk_PA_PlanG_1.Size = New System.Drawing.Size(34, 18)
		Me._chk_PA_PlanG_1.TabIndex = 21
		Me._chk_PA_PlanG_1.Text = "G"
		Me.ToolTip1.SetToolTip(Me._chk_PA_PlanG_1, "Plan Platine Gauche")
		Me._chk_PA_PlanG_1.UseVisualStyleBackColor = False
		'
		'_chk_PA_PlanJ_1
		'
		Me._chk_PA_PlanJ_1.AutoSize = True
		Me._chk_PA_PlanJ_1.BackColor = System.Drawing.Color.Transparent
		Me._chk_PA_PlanJ_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chk_PA_PlanJ_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chk_PA_PlanJ_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_PA_PlanJ.SetIndex(Me._chk_PA_PlanJ_1, CType(1, Short))
		Me._chk_PA_PlanJ_1.Location = New System.Drawing.Point(64, 32)
		Me._chk_PA_PlanJ_1.Name = "_chk_PA_PlanJ_1"
		Me._chk_PA_PlanJ_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chk_PA_PlanJ_1.Size = New System.Drawing.Size(31, 18)
		Me._chk_PA_PlanJ_1.TabIndex = 20
		Me._chk_PA_PlanJ_1.Text = "J"
		Me.ToolTip1.SetToolTip(Me._chk_PA_PlanJ_1, "Plan du joint")
		Me._chk_PA_PlanJ_1.UseVisualStyleBackColor = False
		'
		'chk_TabBou1_Notas
		'
		Me.chk_TabBou1_Notas.BackColor = System.Drawing.Color.Transparent
		Me.chk_TabBou1_Notas.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_TabBou1_Notas.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_TabBou1_Notas.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_TabBou1_Notas.Location = New System.Drawing.Point(8, 194)
		Me.chk_TabBou1_Notas.Name = "chk_TabBou1_Notas"
		Me.chk_TabBou1_Notas.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_TabBou1_Notas.Size = New System.Drawing.Size(113, 17)
		Me.chk_TabBou1_Notas.TabIndex = 16
		Me.chk_TabBou1_Notas.Text = "Notas perso"
		Me.ToolTip1.SetToolTip(Me.chk_TabBou1_Notas, "Fichier ""Ed_Att07_TabBou1_Notas.txt""")
		Me.chk_TabBou1_Notas.UseVisualStyleBackColor = False
		'
		'_frmDétails_5
		'
		Me._frmDétails_5.BackColor = System.Drawing.Color.Transparent
		Me._frmDétails_5.Controls.Add(Me.chk_tabbou3_col_MZcal)
		Me._frmDétails_5.Controls.Add(Me.chk_tabbou3_col_n1reduit)
		Me._frmDétails_5.Controls.Add(Me.chk_tabbou3_col_reduc)
		Me._frmDétails_5.Controls.Add(Me.chk_TabBou3_colGRP)
		Me._frmDétails_5.Controls.Add(Me.chk_TabBou3_colNUM)
		Me._frmDétails_5.Controls.Add(Me.chk_tabbou3_col_n1f2)
		Me._frmDétails_5.Controls.Add(Me.chk_tabbou3_col_n1f1)
		Me._frmDétails_5.Controls.Add(Me.chk_tabbou3_col_n1f0)
		Me._frmDétails_5.Controls.Add(Me.chk_tabbou3_col_n1)
		Me._frmDétails_5.Controls.Add(Me.chk_tabbou3_col_XPiv)
		Me._frmDétails_5.Controls.Add(Me.chk_tabbou3_col_TYPE)
		Me._frmDétails_5.Controls.Add(Me.chk_TabBou3_Notas)
		Me._frmDétails_5.Controls.Add(Me.lbl_tabbou_TracSUP)
		Me._frmDétails_5.Controls.Add(Me.imgTABBOU3_maxi)
		Me._frmDétails_5.Controls.Add(Me.imgTABBOU3_mini)
		Me._frmDétails_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmDétails_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmDétails.SetIndex(Me._frmDétails_5, CType(5, Short))
		Me._frmDétails_5.Location = New System.Drawing.Point(495, 377)
		Me._frmDétails_5.Name = "_frmDétails_5"
		Me._frmDétails_5.Padding = New System.Windows.Forms.Padding(0)
		Me._frmDétails_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frmDétails_5.Size = New System.Drawing.Size(249, 307)
		Me._frmDétails_5.TabIndex = 52
		Me._frmDétails_5.TabStop = False
		Me._frmDétails_5.Text = " #-613# - Détails tableau 3"
		'
		'chk_tabbou3_col_n1reduit
		'
		Me.chk_tabbou3_col_n1reduit.AutoSize = True
		Me.chk_tabbou3_col_n1reduit.BackColor = System.Drawing.Color.Transparent
		Me.chk_tabbou3_col_n1reduit.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_tabbou3_col_n1reduit.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_tabbou3_col_n1reduit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_tabbou3_col_n1reduit.Location = New System.Drawing.Point(8, 143)
		Me.chk_tabbou3_col_n1reduit.Name = "chk_tabbou3_col_n1reduit"
		Me.chk_tabbou3_col_n1reduit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_tabbou3_col_n1reduit.Size = New System.Drawing.Size(69, 18)
		Me.chk_tabbou3_col_n1reduit.TabIndex = 77
		Me.chk_tabbou3_col_n1reduit.Text = "N1 réduit"
		Me.chk_tabbou3_col_n1reduit.UseVisualStyleBackColor = False
		'
		'chk_tabbou3_col_reduc
		'
		Me.chk_tabbou3_col_reduc.AutoSize = True
		Me.chk_tabbou3_col_reduc.BackColor = System.Drawing.Color.Transparent
		Me.chk_tabbou3_col_reduc.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_tabbou3_col_reduc.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_tabbou3_col_reduc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_tabbou3_col_reduc.Location = New System.Drawing.Point(8, 121)
		Me.chk_tabbou3_col_reduc.Name = "chk_tabbou3_col_reduc"
		Me.chk_tabbou3_col_reduc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_tabbou3_col_reduc.Size = New System.Drawing.Size(102, 18)
		Me.chk_tabbou3_col_reduc.TabIndex = 76
		Me.chk_tabbou3_col_reduc.Text = "réduction de N1"
		Me.chk_tabbou3_col_reduc.UseVisualStyleBackColor = False
		'
		'chk_TabBou3_colGRP
		'
		Me.chk_TabBou3_colGRP.AutoSize = True
		Me.chk_TabBou3_colGRP.BackColor = System.Drawing.Color.Transparent
		Me.chk_TabBou3_colGRP.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_TabBou3_colGRP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_TabBou3_colGRP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_TabBou3_colGRP.Location = New System.Drawing.Point(8, 48)
		Me.chk_TabBou3_colGRP.Name = "chk_TabBou3_colGRP"
		Me.chk_TabBou3_colGRP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_TabBou3_colGRP.Size = New System.Drawing.Size(66, 18)
		Me.chk_TabBou3_colGRP.TabIndex = 73
		Me.chk_TabBou3_colGRP.Text = "groupes"
		Me.chk_TabBou3_colGRP.UseVisualStyleBackColor = False
		'
		'chk_TabBou3_colNUM
		'
		Me.chk_TabBou3_colNUM.AutoSize = True
		Me.chk_TabBou3_colNUM.BackColor = System.Drawing.Color.Transparent
		Me.chk_TabBou3_colNUM.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_TabBou3_colNUM.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_TabBou3_colNUM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_TabBou3_colNUM.Location = New System.Drawing.Point(8, 32)
		Me.chk_TabBou3_colNUM.Name = "chk_TabBou3_colNUM"
		Me.chk_TabBou3_colNUM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_TabBou3_colNUM.Size = New System.Drawing.Size(68, 18)
		Me.chk_TabBou3_colNUM.TabIndex = 72
		Me.chk_TabBou3_colNUM.Text = "numéros"
		Me.chk_TabBou3_colNUM.UseVisualStyleBackColor = False
		'
		'chk_tabbou3_col_n1f2
		'
		Me.chk_tabbou3_col_n1f2.AutoSize = True
		Me.chk_tabbou3_col_n1f2.BackColor = System.Drawing.Color.Transparent
		Me.chk_tabbou3_col_n1f2.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_tabbou3_col_n1f2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_tabbou3_col_n1f2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_tabbou3_col_n1f2.Location = New System.Drawing.Point(8, 223)
		Me.chk_tabbou3_col_n1f2.Name = "chk_tabbou3_col_n1f2"
		Me.chk_tabbou3_col_n1f2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_tabbou3_col_n1f2.Size = New System.Drawing.Size(102, 18)
		Me.chk_tabbou3_col_n1f2.TabIndex = 67
		Me.chk_tabbou3_col_n1f2.Text = "formule 2 de N1"
		Me.chk_tabbou3_col_n1f2.UseVisualStyleBackColor = False
		'
		'chk_tabbou3_col_n1f1
		'
		Me.chk_tabbou3_col_n1f1.AutoSize = True
		Me.chk_tabbou3_col_n1f1.BackColor = System.Drawing.Color.Transparent
		Me.chk_tabbou3_col_n1f1.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_tabbou3_col_n1f1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_tabbou3_col_n1f1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_tabbou3_col_n1f1.Location = New System.Drawing.Point(8, 204)
		Me.chk_tabbou3_col_n1f1.Name = "chk_tabbou3_col_n1f1"
		Me.chk_tabbou3_col_n1f1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_tabbou3_col_n1f1.Size = New System.Drawing.Size(102, 18)
		Me.chk_tabbou3_col_n1f1.TabIndex = 66
		Me.chk_tabbou3_col_n1f1.Text = "formule 1 de N1"
		Me.chk_tabbou3_col_n1f1.UseVisualStyleBackColor = False
		'
		'chk_tabbou3_col_n1f0
		'
		Me.chk_tabbou3_col_n1f0.AutoSize = True
		Me.chk_tabbou3_col_n1f0.BackColor = System.Drawing.Color.Transparent
		Me.chk_tabbou3_col_n1f0.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_tabbou3_col_n1f0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_tabbou3_col_n1f0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_tabbou3_col_n1f0.Location = New System.Drawing.Point(8, 184)
		Me.chk_tabbou3_col_n1f0.Name = "chk_tabbou3_col_n1f0"
		Me.chk_tabbou3_col_n1f0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_tabbou3_col_n1f0.Size = New System.Drawing.Size(73, 18)
		Me.chk_tabbou3_col_n1f0.TabIndex = 65
		Me.chk_tabbou3_col_n1f0.Text = "détails N1"
		Me.chk_tabbou3_col_n1f0.UseVisualStyleBackColor = False
		'
		'chk_tabbou3_col_n1
		'
		Me.chk_tabbou3_col_n1.AutoSize = True
		Me.chk_tabbou3_col_n1.BackColor = System.Drawing.Color.Transparent
		Me.chk_tabbou3_col_n1.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_tabbou3_col_n1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_tabbou3_col_n1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_tabbou3_col_n1.Location = New System.Drawing.Point(8, 106)
		Me.chk_tabbou3_col_n1.Name = "chk_tabbou3_col_n1"
		Me.chk_tabbou3_col_n1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_tabbou3_col_n1.Size = New System.Drawing.Size(75, 18)
		Me.chk_tabbou3_col_n1.TabIndex = 64
		Me.chk_tabbou3_col_n1.Text = "Efforts N1"
		Me.chk_tabbou3_col_n1.UseVisualStyleBackColor = False
		'
		'chk_tabbou3_col_TYPE
		'
		Me.chk_tabbou3_col_TYPE.AutoSize = True
		Me.chk_tabbou3_col_TYPE.BackColor = System.Drawing.Color.Transparent
		Me.chk_tabbou3_col_TYPE.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_tabbou3_col_TYPE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_tabbou3_col_TYPE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_tabbou3_col_TYPE.Location = New System.Drawing.Point(8, 85)
		Me.chk_tabbou3_col_TYPE.Name = "chk_tabbou3_col_TYPE"
		Me.chk_tabbou3_col_TYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_tabbou3_col_TYPE.Size = New System.Drawing.Size(53, 18)
		Me.chk_tabbou3_col_TYPE.TabIndex = 61
		Me.chk_tabbou3_col_TYPE.Text = "types"
		Me.chk_tabbou3_col_TYPE.UseVisualStyleBackColor = False
		'
		'lbl_tabbou_TracSUP
		'
		Me.lbl_tabbou_TracSUP.AutoSize = True
		Me.lbl_tabbou_TracSUP.BackColor = System.Drawing.Color.Transparent
		Me.lbl_tabbou_TracSUP.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_tabbou_TracSUP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_tabbou_TracSUP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_tabbou_TracSUP.Location = New System.Drawing.Point(8, 16)
		Me.lbl_tabbou_TracSUP.Name = "lbl_tabbou_TracSUP"
		Me.lbl_tabbou_TracSUP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_tabbou_TracSUP.Size = New System.Drawing.Size(223, 14)
		Me.lbl_tabbou_TracSUP.TabIndex = 63
		Me.lbl_tabbou_TracSUP.Text = "Moment>0 : Traction SUP et Compression INF"
		'
		'imgTABBOU3_maxi
		'
		Me.imgTABBOU3_maxi.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgTABBOU3_maxi.Location = New System.Drawing.Point(224, 241)
		Me.imgTABBOU3_maxi.Name = "imgTABBOU3_maxi"
		Me.imgTABBOU3_maxi.Size = New System.Drawing.Size(17, 17)
		Me.imgTABBOU3_maxi.TabIndex = 78
		Me.imgTABBOU3_maxi.TabStop = False
		'
		'imgTABBOU3_mini
		'
		Me.imgTABBOU3_mini.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgTABBOU3_mini.Location = New System.Drawing.Point(200, 241)
		Me.imgTABBOU3_mini.Name = "imgTABBOU3_mini"
		Me.imgTABBOU3_mini.Size = New System.Drawing.Size(17, 17)
		Me.imgTABBOU3_mini.TabIndex = 79
		Me.imgTABBOU3_mini.TabStop = False
		'
		'_frmDétails_2
		'
		Me._frmDétails_2.BackColor = System.Drawing.Color.Transparent
		Me._frmDétails_2.Controls.Add(Me.chk_tabbou2_col_MZcal)
		Me._frmDétails_2.Controls.Add(Me.chk_tabbou2_col_n1reduit)
		Me._frmDétails_2.Controls.Add(Me.chk_tabbou2_col_reduc)
		Me._frmDétails_2.Controls.Add(Me.chk_TabBou2_colGRP)
		Me._frmDétails_2.Controls.Add(Me.chk_TabBou2_colNUM)
		Me._frmDétails_2.Controls.Add(Me.chk_tabbou2_col_n1f2)
		Me._frmDétails_2.Controls.Add(Me.chk_tabbou2_col_n1f1)
		Me._frmDétails_2.Controls.Add(Me.chk_tabbou2_col_n1f0)
		Me._frmDétails_2.Controls.Add(Me.chk_tabbou2_col_n1)
		Me._frmDétails_2.Controls.Add(Me.chk_tabbou2_col_TYPE)
		Me._frmDétails_2.Controls.Add(Me.chk_tabbou2_col_XPiv)
		Me._frmDétails_2.Controls.Add(Me.chk_TabBou2_Notas)
		Me._frmDétails_2.Controls.Add(Me._lbl_tabbou_TracINF_0)
		Me._frmDétails_2.Controls.Add(Me.imgTABBOU2_maxi)
		Me._frmDétails_2.Controls.Add(Me.imgTABBOU2_mini)
		Me._frmDétails_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmDétails_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmDétails.SetIndex(Me._frmDétails_2, CType(2, Short))
		Me._frmDétails_2.Location = New System.Drawing.Point(495, 64)
		Me._frmDétails_2.Name = "_frmDétails_2"
		Me._frmDétails_2.Padding = New System.Windows.Forms.Padding(0)
		Me._frmDétails_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frmDétails_2.Size = New System.Drawing.Size(249, 307)
		Me._frmDétails_2.TabIndex = 50
		Me._frmDétails_2.TabStop = False
		Me._frmDétails_2.Text = " #-613# - Détails tableau 2"
		'
		'chk_tabbou2_col_n1reduit
		'
		Me.chk_tabbou2_col_n1reduit.AutoSize = True
		Me.chk_tabbou2_col_n1reduit.BackColor = System.Drawing.Color.Transparent
		Me.chk_tabbou2_col_n1reduit.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_tabbou2_col_n1reduit.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_tabbou2_col_n1reduit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_tabbou2_col_n1reduit.Location = New System.Drawing.Point(16, 136)
		Me.chk_tabbou2_col_n1reduit.Name = "chk_tabbou2_col_n1reduit"
		Me.chk_tabbou2_col_n1reduit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_tabbou2_col_n1reduit.Size = New System.Drawing.Size(69, 18)
		Me.chk_tabbou2_col_n1reduit.TabIndex = 75
		Me.chk_tabbou2_col_n1reduit.Text = "N1 réduit"
		Me.chk_tabbou2_col_n1reduit.UseVisualStyleBackColor = False
		'
		'chk_tabbou2_col_reduc
		'
		Me.chk_tabbou2_col_reduc.AutoSize = True
		Me.chk_tabbou2_col_reduc.BackColor = System.Drawing.Color.Transparent
		Me.chk_tabbou2_col_reduc.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_tabbou2_col_reduc.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_tabbou2_col_reduc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_tabbou2_col_reduc.Location = New System.Drawing.Point(16, 120)
		Me.chk_tabbou2_col_reduc.Name = "chk_tabbou2_col_reduc"
		Me.chk_tabbou2_col_reduc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_tabbou2_col_reduc.Size = New System.Drawing.Size(102, 18)
		Me.chk_tabbou2_col_reduc.TabIndex = 74
		Me.chk_tabbou2_col_reduc.Text = "réduction de N1"
		Me.chk_tabbou2_col_reduc.UseVisualStyleBackColor = False
		'
		'chk_TabBou2_colGRP
		'
		Me.chk_TabBou2_colGRP.AutoSize = True
		Me.chk_TabBou2_colGRP.BackColor = System.Drawing.Color.Transparent
		Me.chk_TabBou2_colGRP.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_TabBou2_colGRP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_TabBou2_colGRP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_TabBou2_colGRP.Location = New System.Drawing.Point(16, 48)
		Me.chk_TabBou2_colGRP.Name = "chk_TabBou2_colGRP"
		Me.chk_TabBou2_colGRP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_TabBou2_colGRP.Size = New System.Drawing.Size(66, 18)
		Me.chk_TabBou2_colGRP.TabIndex = 71
		Me.chk_TabBou2_colGRP.Text = "groupes"
		Me.chk_TabBou2_colGRP.UseVisualStyleBackColor = False
		'
		'chk_TabBou2_colNUM
		'
		Me.chk_TabBou2_colNUM.AutoSize = True
		Me.chk_TabBou2_colNUM.BackColor = System.Drawing.Color.Transparent
		Me.chk_TabBou2_colNUM.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_TabBou2_colNUM.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_TabBou2_colNUM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_TabBou2_colNUM.Location = New System.Drawing.Point(16, 32)
		Me.chk_TabBou2_colNUM.Name = "chk_TabBou2_colNUM"
		Me.chk_TabBou2_colNUM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_TabBou2_colNUM.Size = New System.Drawing.Size(68, 18)
		Me.chk_TabBou2_colNUM.TabIndex = 70
		Me.chk_TabBou2_colNUM.Text = "numéros"
		Me.chk_TabBou2_colNUM.UseVisualStyleBackColor = False
		'
		'chk_tabbou2_col_n1f2
		'
		Me.chk_tabbou2_col_n1f2.AutoSize = True
		Me.chk_tabbou2_col_n1f2.BackColor = System.Drawing.Color.Transparent
		Me.chk_tabbou2_col_n1f2.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_tabbou2_col_n1f2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_tabbou2_col_n1f2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_tabbou2_col_n1f2.Location = New System.Drawing.Point(16, 213)
		Me.chk_tabbou2_col_n1f2.Name = "chk_tabbou2_col_n1f2"
		Me.chk_tabbou2_col_n1f2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_tabbou2_col_n1f2.Size = New System.Drawing.Size(102, 18)
		Me.chk_tabbou2_col_n1f2.TabIndex = 60
		Me.chk_tabbou2_col_n1f2.Text = "formule 2 de N1"
		Me.chk_tabbou2_col_n1f2.UseVisualStyleBackColor = False
		'
		'chk_tabbou2_col_n1f1
		'
		Me.chk_tabbou2_col_n1f1.AutoSize = True
		Me.chk_tabbou2_col_n1f1.BackColor = System.Drawing.Color.Transparent
		Me.chk_tabbou2_col_n1f1.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_tabbou2_col_n1f1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_tabbou2_col_n1f1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_tabbou2_col_n1f1.Location = New System.Drawing.Point(16, 193)
		Me.chk_tabbou2_col_n1f1.Name = "chk_tabbou2_col_n1f1"
		Me.chk_tabbou2_col_n1f1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_tabbou2_col_n1f1.Size = New System.Drawing.Size(102, 18)
		Me.chk_tabbou2_col_n1f1.TabIndex = 59
		Me.chk_tabbou2_col_n1f1.Text = "formule 1 de N1"
		Me.chk_tabbou2_col_n1f1.UseVisualStyleBackColor = False
		'
		'chk_tabbou2_col_n1f0
		'
		Me.chk_tabbou2_col_n1f0.AutoSize = True
		Me.chk_tabbou2_col_n1f0.BackColor = System.Drawing.Color.Transparent
		Me.chk_tabbou2_col_n1f0.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_tabbou2_col_n1f0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_tabbou2_col_n1f0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_tabbou2_col_n1f0.Location = New System.Drawing.Point(16, 169)
		Me.chk_tabbou2_col_n1f0.Name = "chk_tabbou2_col_n1f0"
		Me.chk_tabbou2_col_n1f0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_tabbou2_col_n1f0.Size = New System.Drawing.Size(73, 18)
		Me.chk_tabbou2_col_n1f0.TabIndex = 58
		Me.chk_tabbou2_col_n1f0.Text = "détails N1"
		Me.chk_tabbou2_col_n1f0.UseVisualStyleBackColor = False
		'
		'chk_tabbou2_col_n1
		'
		Me.chk_tabbou2_col_n1.AutoSize = True
		Me.chk_tabbou2_col_n1.BackColor = System.Drawing.Color.Transparent
		Me.chk_tabbou2_col_n1.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_tabbou2_col_n1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_tabbou2_col_n1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_tabbou2_col_n1.Location = New System.Drawing.Point(16, 104)
		Me.chk_tabbou2_col_n1.Name = "chk_tabbou2_col_n1"
		Me.chk_tabbou2_col_n1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_tabbou2_col_n1.Size = New System.Drawing.Size(75, 18)
		Me.chk_tabbou2_col_n1.TabIndex = 57
		Me.chk_tabbou2_col_n1.Text = "efforts N1"
		Me.chk_tabbou2_col_n1.UseVisualStyleBackColor = False
		'
		'_lbl_tabbou_TracINF_0
		'
		Me._lbl_tabbou_TracINF_0.AutoSize = True
		Me._lbl_tabbou_TracINF_0.BackColor = System.Drawing.Color.Transparent
		Me._lbl_tabbou_TracINF_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_tabbou_TracINF_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_tabbou_TracINF_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_tabbou_TracINF.SetIndex(Me._lbl_tabbou_TracINF_0, CType(0, Short))
		Me._lbl_tabbou_TracINF_0.Location = New System.Drawing.Point(16, 16)
		Me._lbl_tabbou_TracINF_0.Name = "_lbl_tabbou_TracINF_0"
		Me._lbl_tabbou_TracINF_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_tabbou_TracINF_0.Size = New System.Drawing.Size(223, 14)
		Me._lbl_tabbou_TracINF_0.TabIndex = 55
		Me._lbl_tabbou_TracINF_0.Text = "Moment<0 : Traction INF et Compression SUP"
		'
		'imgTABBOU2_maxi
		'
		Me.imgTABBOU2_maxi.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgTABBOU2_maxi.Location = New System.Drawing.Point(224, 280)
		Me.imgTABBOU2_maxi.Name = "imgTABBOU2_maxi"
		Me.imgTABBOU2_maxi.Size = New System.Drawing.Size(17, 17)
		Me.imgTABBOU2_maxi.TabIndex = 76
		Me.imgTABBOU2_maxi.TabStop = False
		'
		'imgTABBOU2_mini
		'
		Me.imgTABBOU2_mini.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgTABBOU2_mini.Location = New System.Drawing.Point(200, 280)
		Me.imgTABBOU2_mini.Name = "imgTABBOU2_mini"
		Me.imgTABBOU2_mini.Size = New System.Drawing.Size(17, 17)
		Me.imgTABBOU2_mini.TabIndex = 77
		Me.imgTABBOU2_mini.TabStop = False
		'
		'_frmDétails_4
		'
		Me._frmDétails_4.BackColor = System.Drawing.Color.Transparent
		Me._frmDétails_4.Controls.Add(Me._chk_PA_Pou_1)
		Me._frmDétails_4.Controls.Add(Me.chk_PA_xl_PIVsup)
		Me._frmDétails_4.Controls.Add(Me.chk_PA_xl_PIVinf)
		Me._frmDétails_4.Controls.Add(Me._chk_PA_dimAILE_1)
		Me._frmDétails_4.Controls.Add(Me._chk_PA_Used_1)
		Me._frmDétails_4.Controls.Add(Me._chk_PA_xl_1)
		Me._frmDétails_4.Controls.Add(Me._chk_PA_yg_1)
		Me._frmDétails_4.Controls.Add(Me._chk_PA_xg_1)
		Me._frmDétails_4.Controls.Add(Me._chk_PA_nu_1)
		Me._frmDétails_4.Controls.Add(Me._chk_PA_Epure_1)
		Me._frmDétails_4.Controls.Add(Me._chk_PA_Bou_1)
		Me._frmDétails_4.Controls.Add(Me._chk_PA_Pla_1)
		Me._frmDétails_4.Controls.Add(Me._chk_PA_AxePou_1)
		Me._frmDétails_4.Controls.Add(Me._chk_PA_AxeAile_1)
		Me._frmDétails_4.Controls.Add(Me._chk_PA_Aile_1)
		Me._frmDétails_4.Controls.Add(Me._chk_PA_PlanD_1)
		Me._frmDétails_4.Controls.Add(Me._chk_PA_PlanG_1)
		Me._frmDétails_4.Controls.Add(Me._chk_PA_PlanJ_1)
		Me._frmDétails_4.Controls.Add(Me._chk_PA_nuAILE_1)
		Me._frmDétails_4.Controls.Add(Me._lblPA_Textes_1)
		Me._frmDétails_4.Controls.Add(Me._lblPA_Lignes_1)
		Me._frmDétails_4.Controls.Add(Me._lblPA_Plans_1)
		Me._frmDétails_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmDétails_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmDétails.SetIndex(Me._frmDétails_4, CType(4, Short))
		Me._frmDétails_4.Location = New System.Drawing.Point(239, 257)
		Me._frmDétails_4.Name = "_frmDétails_4"
		Me._frmDétails_4.Padding = New System.Windows.Forms.Padding(0)
		Me._frmDétails_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frmDétails_4.Size = New System.Drawing.Size(249, 233)
		Me._frmDétails_4.TabIndex = 17
		Me._frmDétails_4.TabStop = False
		Me._frmDétails_4.Text = "Détails tableau points d'accroch"
		'
		'_chk_PA_Pou_1
		'
		Me._chk_PA_Pou_1.AutoSize = True
		Me._chk_PA_Pou_1.BackColor = System.Drawing.Color.Transparent
		Me._chk_PA_Pou_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chk_PA_Pou_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chk_PA_Pou_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_PA_Pou.SetIndex(Me._chk_PA_Pou_1, CType(1, Short))
		Me._chk_PA_Pou_1.Location = New System.Drawing.Point(8, 104)
		Me._chk_PA_Pou_1.Name = "_chk_PA_Pou_1"
		Me._chk_PA_Pou_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chk_PA_Pou_1.Size = New System.Drawing.Size(63, 18)
		Me._chk_PA_Pou_1.TabIndex = 79
		Me._chk_PA_Pou_1.Text = "Poutres"
		Me._chk_PA_Pou_1.UseVisualStyleBackColor = False
		'
		'chk_PA_xl_PIVsup
		'
		Me.chk_PA_xl_PIVsup.AutoSize = True
		Me.chk_PA_xl_PIVsup.BackColor = System.Drawing.Color.Transparent
		Me.chk_PA_xl_PIVsup.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_PA_xl_PIVsup.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_PA_xl_PIVsup.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_PA_xl_PIVsup.Location = New System.Drawing.Point(120, 184)
		Me.chk_PA_xl_PIVsup.Name = "chk_PA_xl_PIVsup"
		Me.chk_PA_xl_PIVsup.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_PA_xl_PIVsup.Size = New System.Drawing.Size(92, 18)
		Me.chk_PA_xl_PIVsup.TabIndex = 43
		Me.chk_PA_xl_PIVsup.Text = "XL / Pivot sup"
		Me.chk_PA_xl_PIVsup.UseVisualStyleBackColor = False
		'
		'chk_PA_xl_PIVinf
		'
		Me.chk_PA_xl_PIVinf.AutoSize = True
		Me.chk_PA_xl_PIVinf.BackColor = System.Drawing.Color.Transparent
		Me.chk_PA_xl_PIVinf.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_PA_xl_PIVinf.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_PA_xl_PIVinf.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_PA_xl_PIVinf.Location = New System.Drawing.Point(120, 168)
		Me.chk_PA_xl_PIVinf.Name = "chk_PA_xl_PIVinf"
		Me.chk_PA_xl_PIVinf.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_PA_xl_PIVinf.Size = New System.Drawing.Size(86, 18)
		Me.chk_PA_xl_PIVinf.TabIndex = 42
		Me.chk_PA_xl_PIVinf.Text = "XL / Pivot inf"
		Me.chk_PA_xl_PIVinf.UseVisualStyleBackColor = False
		'
		'_chk_PA_dimAILE_1
		'
		Me._chk_PA_dimAILE_1.AutoSize = True
		Me._chk_PA_dimAILE_1.BackColor = System.Drawing.Color.Transparent
		Me._chk_PA_dimAILE_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chk_PA_dimAILE_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chk_PA_dimAILE_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_PA_dimAILE.SetIndex(Me._chk_PA_dimAILE_1, CType(1, Short))
		Me._chk_PA_dimAILE_1.Location = New System.Drawing.Point(120, 152)
		Me._chk_PA_dimAILE_1.Name = "_chk_PA_dimAILE_1"
		Me._chk_PA_dimAILE_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chk_PA_dimAILE_1.Size = New System.Drawing.Size(69, 18)
		Me._chk_PA_dimAILE_1.TabIndex = 37
		Me._chk_PA_dimAILE_1.Text = "Dim Ailes"
		Me._chk_PA_dimAILE_1.UseVisualStyleBackColor = False
		'
		'_chk_PA_Used_1
		'
		Me._chk_PA_Used_1.AutoSize = True
		Me._chk_PA_Used_1.BackColor = System.Drawing.Color.Transparent
		Me._chk_PA_Used_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chk_PA_Used_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chk_PA_Used_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_PA_Used.SetIndex(Me._chk_PA_Used_1, CType(1, Short))
		Me._chk_PA_Used_1.Location = New System.Drawing.Point(8, 216)
		Me._chk_PA_Used_1.Name = "_chk_PA_Used_1"
		Me._chk_PA_Used_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chk_PA_Used_1.Size = New System.Drawing.Size(91, 18)
		Me._chk_PA_Used_1.TabIndex = 36
		Me._chk_PA_Used_1.Text = "Points utilisés"
		Me._chk_PA_Used_1.UseVisualStyleBackColor = False
		'
		'_chk_PA_yg_1
		'
		Me._chk_PA_yg_1.AutoSize = True
		Me._chk_PA_yg_1.BackColor = System.Drawing.Color.Transparent
		Me._chk_PA_yg_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chk_PA_yg_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chk_PA_yg_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_PA_yg.SetIndex(Me._chk_PA_yg_1, CType(1, Short))
		Me._chk_PA_yg_1.Location = New System.Drawing.Point(120, 104)
		Me._chk_PA_yg_1.Name = "_chk_PA_yg_1"
		Me._chk_PA_yg_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chk_PA_yg_1.Size = New System.Drawing.Size(42, 18)
		Me._chk_PA_yg_1.TabIndex = 31
		Me._chk_PA_yg_1.Text = "YG"
		Me._chk_PA_yg_1.UseVisualStyleBackColor = False
		'
		'_chk_PA_xg_1
		'
		Me._chk_PA_xg_1.AutoSize = True
		Me._chk_PA_xg_1.BackColor = System.Drawing.Color.Transparent
		Me._chk_PA_xg_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chk_PA_xg_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chk_PA_xg_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_PA_xg.SetIndex(Me._chk_PA_xg_1, CType(1, Short))
		Me._chk_PA_xg_1.Location = New System.Drawing.Point(120, 88)
		Me._chk_PA_xg_1.Name = "_chk_PA_xg_1"
		Me._chk_PA_xg_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chk_PA_xg_1.Size = New System.Drawing.Size(41, 18)
		Me._chk_PA_xg_1.TabIndex = 30
		Me._chk_PA_xg_1.Text = "XG"
		Me._chk_PA_xg_1.UseVisualStyleBackColor = False
		'
		'_chk_PA_nu_1
		'
		Me._chk_PA_nu_1.AutoSize = True
		Me._chk_PA_nu_1.BackColor = System.Drawing.Color.Transparent
		Me._chk_PA_nu_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chk_PA_nu_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chk_PA_nu_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_PA_nu.SetIndex(Me._chk_PA_nu_1, CType(1, Short))
		Me._chk_PA_nu_1.Location = New System.Drawing.Point(120, 72)
		Me._chk_PA_nu_1.Name = "_chk_PA_nu_1"
		Me._chk_PA_nu_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chk_PA_nu_1.Size = New System.Drawing.Size(37, 18)
		Me._chk_PA_nu_1.TabIndex = 29
		Me._chk_PA_nu_1.Text = "N°"
		Me._chk_PA_nu_1.UseVisualStyleBackColor = False
		'
		'_chk_PA_Epure_1
		'
		Me._chk_PA_Epure_1.AutoSize = True
		Me._chk_PA_Epure_1.BackColor = System.Drawing.Color.Transparent
		Me._chk_PA_Epure_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chk_PA_Epure_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chk_PA_Epure_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_PA_Epure.SetIndex(Me._chk_PA_Epure_1, CType(1, Short))
		Me._chk_PA_Epure_1.Location = New System.Drawing.Point(8, 168)
		Me._chk_PA_Epure_1.Name = "_chk_PA_Epure_1"
		Me._chk_PA_Epure_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chk_PA_Epure_1.Size = New System.Drawing.Size(60, 18)
		Me._chk_PA_Epure_1.TabIndex = 28
		Me._chk_PA_Epure_1.Text = "Epures"
		Me._chk_PA_Epure_1.UseVisualStyleBackColor = False
		'
		'_chk_PA_Bou_1
		'
		Me._chk_PA_Bou_1.AutoSize = True
		Me._chk_PA_Bou_1.BackColor = System.Drawing.Color.Transparent
		Me._chk_PA_Bou_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chk_PA_Bou_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chk_PA_Bou_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_PA_Bou.SetIndex(Me._chk_PA_Bou_1, CType(1, Short))
		Me._chk_PA_Bou_1.Location = New System.Drawing.Point(8, 152)
		Me._chk_PA_Bou_1.Name = "_chk_PA_Bou_1"
		Me._chk_PA_Bou_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chk_PA_Bou_1.Size = New System.Drawing.Size(65, 18)
		Me._chk_PA_Bou_1.TabIndex = 27
		Me._chk_PA_Bou_1.Text = "Boulons"
		Me._chk_PA_Bou_1.UseVisualStyleBackColor = False
		'
		'_chk_PA_AxePou_1
		'
		Me._chk_PA_AxePou_1.AutoSize = True
		Me._chk_PA_AxePou_1.BackColor = System.Drawing.Color.Transparent
		Me._chk_PA_AxePou_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chk_PA_AxePou_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chk_PA_AxePou_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_PA_AxePou.SetIndex(Me._chk_PA_AxePou_1, CType(1, Short))
		Me._chk_PA_AxePou_1.Location = New System.Drawing.Point(8, 120)
		Me._chk_PA_AxePou_1.Name = "_chk_PA_AxePou_1"
		Me._chk_PA_AxePou_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chk_PA_AxePou_1.Size = New System.Drawing.Size(92, 18)
		Me._chk_PA_AxePou_1.TabIndex = 25
		Me._chk_PA_AxePou_1.Text = "Axes Poutres"
		Me._chk_PA_AxePou_1.UseVisualStyleBackColor = False
		'
		'_chk_PA_AxeAile_1
		'
		Me._chk_PA_AxeAile_1.AutoSize = True
		Me._chk_PA_AxeAile_1.BackColor = System.Drawing.Color.Transparent
		Me._chk_PA_AxeAile_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chk_PA_AxeAile_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chk_PA_AxeAile_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_PA_AxeAile.SetIndex(Me._chk_PA_AxeAile_1, CType(1, Short))
		Me._chk_PA_AxeAile_1.Location = New System.Drawing.Point(8, 88)
		Me._chk_PA_AxeAile_1.Name = "_chk_PA_AxeAile_1"
		Me._chk_PA_AxeAile_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chk_PA_AxeAile_1.Size = New System.Drawing.Size(72, 18)
		Me._chk_PA_AxeAile_1.TabIndex = 24
		Me._chk_PA_AxeAile_1.Text = "Axe Ailes"
		Me._chk_PA_AxeAile_1.UseVisualStyleBackColor = False
		'
		'_chk_PA_Aile_1
		'
		Me._chk_PA_Aile_1.AutoSize = True
		Me._chk_PA_Aile_1.BackColor = System.Drawing.Color.Transparent
		Me._chk_PA_Aile_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chk_PA_Aile_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chk_PA_Aile_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_PA_Aile.SetIndex(Me._chk_PA_Aile_1, CType(1, Short))
		Me._chk_PA_Aile_1.Location = New System.Drawing.Point(8, 72)
		Me._chk_PA_Aile_1.Name = "_chk_PA_Aile_1"
		Me._chk_PA_Aile_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chk_PA_Aile_1.Size = New System.Drawing.Size(50, 18)
		Me._chk_PA_Aile_1.TabIndex = 23
		Me._chk_PA_Aile_1.Text = "Ailes"
		Me._chk_PA_Aile_1.UseVisualStyleBackColor = False
		'
		'_chk_PA_nuAILE_1
		'
		Me._chk_PA_nuAILE_1.AutoSize = True
		Me._chk_PA_nuAILE_1.BackColor = System.Drawing.Color.Transparent
		Me._chk_PA_nuAILE_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chk_PA_nuAILE_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chk_PA_nuAILE_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_PA_nuAILE.SetIndex(Me._chk_PA_nuAILE_1, CType(1, Short))
		Me._chk_PA_nuAILE_1.Location = New System.Drawing.Point(120, 136)
		Me._chk_PA_nuAILE_1.Name = "_chk_PA_nuAILE_1"
		Me._chk_PA_nuAILE_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chk_PA_nuAILE_1.Size = New System.Drawing.Size(73, 18)
		Me._chk_PA_nuAILE_1.TabIndex = 19
		Me._chk_PA_nuAILE_1.Text = "Num Ailes"
		Me._chk_PA_nuAILE_1.UseVisualStyleBackColor = False
		Me._chk_PA_nuAILE_1.Visible = False
		'
		'_lblPA_Textes_1
		'
		Me._lblPA_Textes_1.AutoSize = True
		Me._lblPA_Textes_1.BackColor = System.Drawing.Color.Transparent
		Me._lblPA_Textes_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPA_Textes_1.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPA_Textes_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPA_Textes.SetIndex(Me._lblPA_Textes_1, CType(1, Short))
		Me._lblPA_Textes_1.Location = New System.Drawing.Point(120, 56)
		Me._lblPA_Textes_1.Name = "_lblPA_Textes_1"
		Me._lblPA_Textes_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPA_Textes_1.Size = New System.Drawing.Size(44, 14)
		Me._lblPA_Textes_1.TabIndex = 35
		Me._lblPA_Textes_1.Text = "Textes"
		'
		'_lblPA_Lignes_1
		'
		Me._lblPA_Lignes_1.AutoSize = True
		Me._lblPA_Lignes_1.BackColor = System.Drawing.Color.Transparent
		Me._lblPA_Lignes_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPA_Lignes_1.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPA_Lignes_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPA_Lignes.SetIndex(Me._lblPA_Lignes_1, CType(1, Short))
		Me._lblPA_Lignes_1.Location = New System.Drawing.Point(8, 56)
		Me._lblPA_Lignes_1.Name = "_lblPA_Lignes_1"
		Me._lblPA_Lignes_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPA_Lignes_1.Size = New System.Drawing.Size(42, 14)
		Me._lblPA_Lignes_1.TabIndex = 34
		Me._lblPA_Lignes_1.Text = "Points"
		'
		'_lblPA_Plans_1
		'
		Me._lblPA_Plans_1.AutoSize = True
		Me._lblPA_Plans_1.BackColor = System.Drawing.Color.Transparent
		Me._lblPA_Plans_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPA_Plans_1.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPA_Plans_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPA_Plans.SetIndex(Me._lblPA_Plans_1, CType(1, Short))
		Me._lblPA_Plans_1.Location = New System.Drawing.Point(8, 16)
		Me._lblPA_Plans_1.Name = "_lblPA_Plans_1"
		Me._lblPA_Plans_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPA_Plans_1.Size = New System.Drawing.Size(37, 14)
		Me._lblPA_Plans_1.TabIndex = 33
		Me._lblPA_Plans_1.Text = "Plans"
		Me._lblPA_Plans_1.Visible = False
		'
		'_frmDétails_1
		'
		Me._frmDétails_1.BackColor = System.Drawing.Color.Transparent
		Me._frmDétails_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmDétails_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmDétails.SetIndex(Me._frmDétails_1, CType(1, Short))
		Me._frmDétails_1.Location = New System.Drawing.Point(495, 32)
		Me._frmDétails_1.Name = "_frmDétails_1"
		Me._frmDétails_1.Padding = New System.Windows.Forms.Padding(0)
		Me._frmDétails_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frmDétails_1.Size = New System.Drawing.Size(249, 22)
		Me._frmDétails_1.TabIndex = 11
		Me._frmDétails_1.TabStop = False
		Me._frmDétails_1.Text = "Détails tableau groupes de boulons"
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.Color.Transparent
		Me.Frame5.Controls.Add(Me.chg_VBOU)
		Me.Frame5.Controls.Add(Me.chg_RECAP)
		Me.Frame5.Controls.Add(Me._cmd_détail_5)
		Me.Frame5.Controls.Add(Me.chg_TabBou3)
		Me.Frame5.Controls.Add(Me._cmd_détail_2)
		Me.Frame5.Controls.Add(Me.chg_TabBou2)
		Me.Frame5.Controls.Add(Me.chg_Pivots)
		Me.Frame5.Controls.Add(Me.chg_WLD)
		Me.Frame5.Controls.Add(Me.chg_DistMinMax)
		Me.Frame5.Controls.Add(Me.chg_SecPlaG)
		Me.Frame5.Controls.Add(Me.chg_SecPlaD)
		Me.Frame5.Controls.Add(Me._cmd_détail_4)
		Me.Frame5.Controls.Add(Me.chg_TabPA)
		Me.Frame5.Controls.Add(Me.chg_GrpBou)
		Me.Frame5.Controls.Add(Me._cmd_détail_1)
		Me.Frame5.Controls.Add(Me.chg_TabBou1)
		Me.Frame5.Controls.Add(Me._cmd_détail_3)
		Me.Frame5.Controls.Add(Me.lbl_tabBOU)
		Me.Frame5.Controls.Add(Me.lbl_Données)
		Me.Frame5.Controls.Add(Me.lbl_Resultats)
		Me.Frame5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(8, 32)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(225, 387)
		Me.Frame5.TabIndex = 4
		Me.Frame5.TabStop = False
		'
		'chg_VBOU
		'
		Me.chg_VBOU.BackColor = System.Drawing.Color.Transparent
		Me.chg_VBOU.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_VBOU.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_VBOU.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_VBOU.Location = New System.Drawing.Point(8, 337)
		Me.chg_VBOU.Name = "chg_VBOU"
		Me.chg_VBOU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_VBOU.Size = New System.Drawing.Size(161, 25)
		Me.chg_VBOU.TabIndex = 80
		Me.chg_VBOU.Text = "Détails taux max boulon"
		Me.chg_VBOU.UseVisualStyleBackColor = False
		'
		'chg_RECAP
		'
		Me.chg_RECAP.BackColor = System.Drawing.Color.Transparent
		Me.chg_RECAP.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_RECAP.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_RECAP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_RECAP.Location = New System.Drawing.Point(8, 190)
		Me.chg_RECAP.Name = "chg_RECAP"
		Me.chg_RECAP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_RECAP.Size = New System.Drawing.Size(137, 23)
		Me.chg_RECAP.TabIndex = 78
		Me.chg_RECAP.Text = "Récapitulatif"
		Me.chg_RECAP.UseVisualStyleBackColor = False
		'
		'_cmd_détail_5
		'
		Me._cmd_détail_5.BackColor = System.Drawing.Color.Transparent
		Me._cmd_détail_5.CausesValidation = False
		Me._cmd_détail_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmd_détail_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmd_détail_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_détail.SetIndex(Me._cmd_détail_5, CType(5, Short))
		Me._cmd_détail_5.Location = New System.Drawing.Point(112, 264)
		Me._cmd_détail_5.Name = "_cmd_détail_5"
		Me._cmd_détail_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmd_détail_5.Size = New System.Drawing.Size(25, 15)
		Me._cmd_détail_5.TabIndex = 49
		Me._cmd_détail_5.TabStop = False
		Me._cmd_détail_5.Tag = "6"
		Me._cmd_détail_5.Text = "---"
		Me._cmd_détail_5.UseVisualStyleBackColor = False
		'
		'chg_TabBou3
		'
		Me.chg_TabBou3.BackColor = System.Drawing.Color.Transparent
		Me.chg_TabBou3.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_TabBou3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_TabBou3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_TabBou3.Location = New System.Drawing.Point(24, 264)
		Me.chg_TabBou3.Name = "chg_TabBou3"
		Me.chg_TabBou3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_TabBou3.Size = New System.Drawing.Size(81, 17)
		Me.chg_TabBou3.TabIndex = 48
		Me.chg_TabBou3.Text = "tableau 3"
		Me.chg_TabBou3.UseVisualStyleBackColor = False
		'
		'_cmd_détail_2
		'
		Me._cmd_détail_2.BackColor = System.Drawing.Color.Transparent
		Me._cmd_détail_2.CausesValidation = False
		Me._cmd_détail_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmd_détail_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmd_détail_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_détail.SetIndex(Me._cmd_détail_2, CType(2, Short))
		Me._cmd_détail_2.Location = New System.Drawing.Point(112, 248)
		Me._cmd_détail_2.Name = "_cmd_détail_2"
		Me._cmd_détail_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmd_détail_2.Size = New System.Drawing.Size(25, 15)
		Me._cmd_détail_2.TabIndex = 47
		Me._cmd_détail_2.TabStop = False
		Me._cmd_détail_2.Tag = "5"
		Me._cmd_détail_2.Text = "---"
		Me._cmd_détail_2.UseVisualStyleBackColor = False
		'
		'chg_TabBou2
		'
		Me.chg_TabBou2.BackColor = System.Drawing.Color.Transparent
		Me.chg_TabBou2.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_TabBou2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_TabBou2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_TabBou2.Location = New System.Drawing.Point(24, 248)
		Me.chg_TabBou2.Name = "chg_TabBou2"
		Me.chg_TabBou2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_TabBou2.Size = New System.Drawing.Size(81, 15)
		Me.chg_TabBou2.TabIndex = 46
		Me.chg_TabBou2.Text = "tableau 2"
		Me.chg_TabBou2.UseVisualStyleBackColor = False
		'
		'chg_Pivots
		'
		Me.chg_Pivots.BackColor = System.Drawing.Color.Transparent
		Me.chg_Pivots.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_Pivots.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_Pivots.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_Pivots.Location = New System.Drawing.Point(8, 361)
		Me.chg_Pivots.Name = "chg_Pivots"
		Me.chg_Pivots.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_Pivots.Size = New System.Drawing.Size(185, 19)
		Me.chg_Pivots.TabIndex = 44
		Me.chg_Pivots.Text = "Détails Pivots"
		Me.chg_Pivots.UseVisualStyleBackColor = False
		'
		'chg_WLD
		'
		Me.chg_WLD.BackColor = System.Drawing.Color.Transparent
		Me.chg_WLD.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_WLD.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_WLD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_WLD.Location = New System.Drawing.Point(8, 319)
		Me.chg_WLD.Name = "chg_WLD"
		Me.chg_WLD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_WLD.Size = New System.Drawing.Size(161, 18)
		Me.chg_WLD.TabIndex = 41
		Me.chg_WLD.Text = "#-757#''soudures"
		Me.chg_WLD.UseVisualStyleBackColor = False
		'
		'chg_DistMinMax
		'
		Me.chg_DistMinMax.BackColor = System.Drawing.Color.Transparent
		Me.chg_DistMinMax.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_DistMinMax.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_DistMinMax.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_DistMinMax.Location = New System.Drawing.Point(8, 280)
		Me.chg_DistMinMax.Name = "chg_DistMinMax"
		Me.chg_DistMinMax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_DistMinMax.Size = New System.Drawing.Size(209, 17)
		Me.chg_DistMinMax.TabIndex = 40
		Me.chg_DistMinMax.Text = "Conditions pinces && distances"
		Me.chg_DistMinMax.UseVisualStyleBackColor = False
		'
		'chg_SecPlaG
		'
		Me.chg_SecPlaG.BackColor = System.Drawing.Color.Transparent
		Me.chg_SecPlaG.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_SecPlaG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_SecPlaG.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_SecPlaG.Location = New System.Drawing.Point(8, 158)
		Me.chg_SecPlaG.Name = "chg_SecPlaG"
		Me.chg_SecPlaG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_SecPlaG.Size = New System.Drawing.Size(177, 26)
		Me.chg_SecPlaG.TabIndex = 39
		Me.chg_SecPlaG.Text = "Section / Platine gauche"
		Me.chg_SecPlaG.UseVisualStyleBackColor = False
		'
		'chg_SecPlaD
		'
		Me.chg_SecPlaD.BackColor = System.Drawing.Color.Transparent
		Me.chg_SecPlaD.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_SecPlaD.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_SecPlaD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_SecPlaD.Location = New System.Drawing.Point(8, 134)
		Me.chg_SecPlaD.Name = "chg_SecPlaD"
		Me.chg_SecPlaD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_SecPlaD.Size = New System.Drawing.Size(169, 28)
		Me.chg_SecPlaD.TabIndex = 38
		Me.chg_SecPlaD.Text = "Section / Platine droite"
		Me.chg_SecPlaD.UseVisualStyleBackColor = False
		'
		'_cmd_détail_4
		'
		Me._cmd_détail_4.BackColor = System.Drawing.Color.Transparent
		Me._cmd_détail_4.CausesValidation = False
		Me._cmd_détail_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmd_détail_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmd_détail_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_détail.SetIndex(Me._cmd_détail_4, CType(4, Short))
		Me._cmd_détail_4.Location = New System.Drawing.Point(168, 298)
		Me._cmd_détail_4.Name = "_cmd_détail_4"
		Me._cmd_détail_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmd_détail_4.Size = New System.Drawing.Size(25, 15)
		Me._cmd_détail_4.TabIndex = 18
		Me._cmd_détail_4.TabStop = False
		Me._cmd_détail_4.Tag = "4"
		Me._cmd_détail_4.Text = "---"
		Me._cmd_détail_4.UseVisualStyleBackColor = False
		'
		'chg_TabPA
		'
		Me.chg_TabPA.BackColor = System.Drawing.Color.Transparent
		Me.chg_TabPA.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_TabPA.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_TabPA.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_TabPA.Location = New System.Drawing.Point(8, 298)
		Me.chg_TabPA.Name = "chg_TabPA"
		Me.chg_TabPA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_TabPA.Size = New System.Drawing.Size(169, 22)
		Me.chg_TabPA.TabIndex = 13
		Me.chg_TabPA.Text = "Liste des points d'accroch"
		Me.chg_TabPA.UseVisualStyleBackColor = False
		'
		'chg_GrpBou
		'
		Me.chg_GrpBou.BackColor = System.Drawing.Color.Transparent
		Me.chg_GrpBou.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_GrpBou.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_GrpBou.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_GrpBou.Location = New System.Drawing.Point(8, 23)
		Me.chg_GrpBou.Name = "chg_GrpBou"
		Me.chg_GrpBou.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_GrpBou.Size = New System.Drawing.Size(137, 22)
		Me.chg_GrpBou.TabIndex = 8
		Me.chg_GrpBou.Text = "groupes de Boulons"
		Me.chg_GrpBou.UseVisualStyleBackColor = False
		'
		'_cmd_détail_1
		'
		Me._cmd_détail_1.BackColor = System.Drawing.Color.Transparent
		Me._cmd_détail_1.CausesValidation = False
		Me._cmd_détail_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmd_détail_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmd_détail_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_détail.SetIndex(Me._cmd_détail_1, CType(1, Short))
		Me._cmd_détail_1.Location = New System.Drawing.Point(144, 25)
		Me._cmd_détail_1.Name = "_cmd_détail_1"
		Me._cmd_détail_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmd_détail_1.Size = New System.Drawing.Size(25, 17)
		Me._cmd_détail_1.TabIndex = 7
		Me._cmd_détail_1.TabStop = False
		Me._cmd_détail_1.Tag = "1"
		Me._cmd_détail_1.Text = "---"
		Me._cmd_détail_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me._cmd_détail_1.UseVisualStyleBackColor = False
		'
		'chg_TabBou1
		'
		Me.chg_TabBou1.BackColor = System.Drawing.Color.Transparent
		Me.chg_TabBou1.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_TabBou1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_TabBou1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_TabBou1.Location = New System.Drawing.Point(24, 232)
		Me.chg_TabBou1.Name = "chg_TabBou1"
		Me.chg_TabBou1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_TabBou1.Size = New System.Drawing.Size(81, 15)
		Me.chg_TabBou1.TabIndex = 6
		Me.chg_TabBou1.Text = "tableau 1"
		Me.chg_TabBou1.UseVisualStyleBackColor = False
		'
		'_cmd_détail_3
		'
		Me._cmd_détail_3.BackColor = System.Drawing.Color.Transparent
		Me._cmd_détail_3.CausesValidation = False
		Me._cmd_détail_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmd_détail_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmd_détail_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_détail.SetIndex(Me._cmd_détail_3, CType(3, Short))
		Me._cmd_détail_3.Location = New System.Drawing.Point(112, 232)
		Me._cmd_détail_3.Name = "_cmd_détail_3"
		Me._cmd_détail_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmd_détail_3.Size = New System.Drawing.Size(25, 15)
		Me._cmd_détail_3.TabIndex = 5
		Me._cmd_détail_3.TabStop = False
		Me._cmd_détail_3.Tag = "3"
		Me._cmd_détail_3.Text = "---"
		Me._cmd_détail_3.UseVisualStyleBackColor = False
		'
		'lbl_tabBOU
		'
		Me.lbl_tabBOU.AutoSize = True
		Me.lbl_tabBOU.BackColor = System.Drawing.Color.Transparent
		Me.lbl_tabBOU.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_tabBOU.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_tabBOU.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_tabBOU.Location = New System.Drawing.Point(5, 214)
		Me.lbl_tabBOU.Name = "lbl_tabBOU"
		Me.lbl_tabBOU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_tabBOU.Size = New System.Drawing.Size(68, 14)
		Me.lbl_tabBOU.TabIndex = 45
		Me.lbl_tabBOU.Text = "#-613#''bou"
		'
		'lbl_Données
		'
		Me.lbl_Données.AutoSize = True
		Me.lbl_Données.BackColor = System.Drawing.Color.Transparent
		Me.lbl_Données.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Données.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Données.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Données.Location = New System.Drawing.Point(8, 8)
		Me.lbl_Données.Name = "lbl_Données"
		Me.lbl_Données.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Données.Size = New System.Drawing.Size(96, 14)
		Me.lbl_Données.TabIndex = 10
		Me.lbl_Données.Text = "#-518#''données"
		'
		'lbl_Resultats
		'
		Me.lbl_Resultats.AutoSize = True
		Me.lbl_Resultats.BackColor = System.Drawing.Color.Transparent
		Me.lbl_Resultats.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Resultats.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Resultats.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Resultats.Location = New System.Drawing.Point(8, 120)
		Me.lbl_Resultats.Name = "lbl_Resultats"
		Me.lbl_Resultats.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Resultats.Size = New System.Drawing.Size(97, 14)
		Me.lbl_Resultats.TabIndex = 9
		Me.lbl_Resultats.Text = "#-519#''résultats"
		'
		'_frmDétails_3
		'
		Me._frmDétails_3.BackColor = System.Drawing.Color.Transparent
		Me._frmDétails_3.Controls.Add(Me.chk_tabbou1_colXPivINF)
		Me._frmDétails_3.Controls.Add(Me.chk_tabbou1_colXPivSUP)
		Me._frmDétails_3.Controls.Add(Me.chk_TabBou1_Notas)
		Me._frmDétails_3.Controls.Add(Me.chk_tabbou1_colXPlaSUP)
		Me._frmDétails_3.Controls.Add(Me.chk_tabbou1_colXPlaINF)
		Me._frmDétails_3.Controls.Add(Me.chk_tabbou1_nuPA)
		Me._frmDétails_3.Controls.Add(Me.chk_tabbou1_colXL)
		Me._frmDétails_3.Controls.Add(Me.chk_TabBou1_colGRP)
		Me._frmDétails_3.Controls.Add(Me.chk_TabBou1_ColPB)
		Me._frmDétails_3.Controls.Add(Me.imgTABBOU1_maxi)
		Me._frmDétails_3.Controls.Add(Me.imgTABBOU1_mini)
		Me._frmDétails_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmDétails_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmDétails.SetIndex(Me._frmDétails_3, CType(3, Short))
		Me._frmDétails_3.Location = New System.Drawing.Point(240, 32)
		Me._frmDétails_3.Name = "_frmDétails_3"
		Me._frmDétails_3.Padding = New System.Windows.Forms.Padding(0)
		Me._frmDétails_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frmDétails_3.Size = New System.Drawing.Size(249, 219)
		Me._frmDétails_3.TabIndex = 0
		Me._frmDétails_3.TabStop = False
		Me._frmDétails_3.Text = " #-613# - Détails tableau 1"
		'
		'chk_tabbou1_colXPivINF
		'
		Me.chk_tabbou1_colXPivINF.AutoSize = True
		Me.chk_tabbou1_colXPivINF.BackColor = System.Drawing.Color.Transparent
		Me.chk_tabbou1_colXPivINF.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_tabbou1_colXPivINF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_tabbou1_colXPivINF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_tabbou1_colXPivINF.Location = New System.Drawing.Point(8, 152)
		Me.chk_tabbou1_colXPivINF.Name = "chk_tabbou1_colXPivINF"
		Me.chk_tabbou1_colXPivINF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_tabbou1_colXPivINF.Size = New System.Drawing.Size(81, 18)
		Me.chk_tabbou1_colXPivINF.TabIndex = 69
		Me.chk_tabbou1_colXPivINF.Text = "Y / Pivot inf"
		Me.chk_tabbou1_colXPivINF.UseVisualStyleBackColor = False
		'
		'chk_tabbou1_colXPivSUP
		'
		Me.chk_tabbou1_colXPivSUP.AutoSize = True
		Me.chk_tabbou1_colXPivSUP.BackColor = System.Drawing.Color.Transparent
		Me.chk_tabbou1_colXPivSUP.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_tabbou1_colXPivSUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_tabbou1_colXPivSUP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_tabbou1_colXPivSUP.Location = New System.Drawing.Point(8, 136)
		Me.chk_tabbou1_colXPivSUP.Name = "chk_tabbou1_colXPivSUP"
		Me.chk_tabbou1_colXPivSUP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_tabbou1_colXPivSUP.Size = New System.Drawing.Size(87, 18)
		Me.chk_tabbou1_colXPivSUP.TabIndex = 68
		Me.chk_tabbou1_colXPivSUP.Text = "Y / Pivot sup"
		Me.chk_tabbou1_colXPivSUP.UseVisualStyleBackColor = False
		'
		'chk_tabbou1_colXPlaSUP
		'
		Me.chk_tabbou1_colXPlaSUP.AutoSize = True
		Me.chk_tabbou1_colXPlaSUP.BackColor = System.Drawing.Color.Transparent
		Me.chk_tabbou1_colXPlaSUP.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_tabbou1_colXPlaSUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_tabbou1_colXPlaSUP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_tabbou1_colXPlaSUP.Location = New System.Drawing.Point(8, 48)
		Me.chk_tabbou1_colXPlaSUP.Name = "chk_tabbou1_colXPlaSUP"
		Me.chk_tabbou1_colXPlaSUP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_tabbou1_colXPlaSUP.Size = New System.Drawing.Size(144, 18)
		Me.chk_tabbou1_colXPlaSUP.TabIndex = 15
		Me.chk_tabbou1_colXPlaSUP.Text = "Y / Dessus Platine droite"
		Me.chk_tabbou1_colXPlaSUP.UseVisualStyleBackColor = False
		'
		'chk_tabbou1_colXPlaINF
		'
		Me.chk_tabbou1_colXPlaINF.AutoSize = True
		Me.chk_tabbou1_colXPlaINF.BackColor = System.Drawing.Color.Transparent
		Me.chk_tabbou1_colXPlaINF.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_tabbou1_colXPlaINF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_tabbou1_colXPlaINF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_tabbou1_colXPlaINF.Location = New System.Drawing.Point(8, 32)
		Me.chk_tabbou1_colXPlaINF.Name = "chk_tabbou1_colXPlaINF"
		Me.chk_tabbou1_colXPlaINF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_tabbou1_colXPlaINF.Size = New System.Drawing.Size(150, 18)
		Me.chk_tabbou1_colXPlaINF.TabIndex = 14
		Me.chk_tabbou1_colXPlaINF.Text = "Y / Dessous Platine droite"
		Me.chk_tabbou1_colXPlaINF.UseVisualStyleBackColor = False
		'
		'chk_tabbou1_nuPA
		'
		Me.chk_tabbou1_nuPA.AutoSize = True
		Me.chk_tabbou1_nuPA.BackColor = System.Drawing.Color.Transparent
		Me.chk_tabbou1_nuPA.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_tabbou1_nuPA.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_tabbou1_nuPA.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_tabbou1_nuPA.Location = New System.Drawing.Point(8, 96)
		Me.chk_tabbou1_nuPA.Name = "chk_tabbou1_nuPA"
		Me.chk_tabbou1_nuPA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_tabbou1_nuPA.Size = New System.Drawing.Size(128, 18)
		Me.chk_tabbou1_nuPA.TabIndex = 12
		Me.chk_tabbou1_nuPA.Text = "n°point d'accrochage"
		Me.chk_tabbou1_nuPA.UseVisualStyleBackColor = False
		'
		'chk_tabbou1_colXL
		'
		Me.chk_tabbou1_colXL.AutoSize = True
		Me.chk_tabbou1_colXL.BackColor = System.Drawing.Color.Transparent
		Me.chk_tabbou1_colXL.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_tabbou1_colXL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_tabbou1_colXL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_tabbou1_colXL.Location = New System.Drawing.Point(8, 14)
		Me.chk_tabbou1_colXL.Name = "chk_tabbou1_colXL"
		Me.chk_tabbou1_colXL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_tabbou1_colXL.Size = New System.Drawing.Size(71, 18)
		Me.chk_tabbou1_colXL.TabIndex = 3
		Me.chk_tabbou1_colXL.Text = "Y locales"
		Me.chk_tabbou1_colXL.UseVisualStyleBackColor = False
		'
		'chk_TabBou1_colGRP
		'
		Me.chk_TabBou1_colGRP.AutoSize = True
		Me.chk_TabBou1_colGRP.BackColor = System.Drawing.Color.Transparent
		Me.chk_TabBou1_colGRP.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_TabBou1_colGRP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_TabBou1_colGRP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_TabBou1_colGRP.Location = New System.Drawing.Point(8, 80)
		Me.chk_TabBou1_colGRP.Name = "chk_TabBou1_colGRP"
		Me.chk_TabBou1_colGRP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_TabBou1_colGRP.Size = New System.Drawing.Size(70, 18)
		Me.chk_TabBou1_colGRP.TabIndex = 2
		Me.chk_TabBou1_colGRP.Text = "n°groupe"
		Me.chk_TabBou1_colGRP.UseVisualStyleBackColor = False
		'
		'chk_TabBou1_ColPB
		'
		Me.chk_TabBou1_ColPB.AutoSize = True
		Me.chk_TabBou1_ColPB.BackColor = System.Drawing.Color.Transparent
		Me.chk_TabBou1_ColPB.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_TabBou1_ColPB.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_TabBou1_ColPB.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_TabBou1_ColPB.Location = New System.Drawing.Point(8, 64)
		Me.chk_TabBou1_ColPB.Name = "chk_TabBou1_ColPB"
		Me.chk_TabBou1_ColPB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_TabBou1_ColPB.Size = New System.Drawing.Size(76, 18)
		Me.chk_TabBou1_ColPB.TabIndex = 1
		Me.chk_TabBou1_ColPB.Text = "Problèmes"
		Me.chk_TabBou1_ColPB.UseVisualStyleBackColor = False
		Me.chk_TabBou1_ColPB.Visible = False
		'
		'imgTABBOU1_maxi
		'
		Me.imgTABBOU1_maxi.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgTABBOU1_maxi.Location = New System.Drawing.Point(224, 194)
		Me.imgTABBOU1_maxi.Name = "imgTABBOU1_maxi"
		Me.imgTABBOU1_maxi.Size = New System.Drawing.Size(17, 17)
		Me.imgTABBOU1_maxi.TabIndex = 70
		Me.imgTABBOU1_maxi.TabStop = False
		'
		'imgTABBOU1_mini
		'
		Me.imgTABBOU1_mini.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgTABBOU1_mini.Location = New System.Drawing.Point(200, 194)
		Me.imgTABBOU1_mini.Name = "imgTABBOU1_mini"
		Me.imgTABBOU1_mini.Size = New System.Drawing.Size(17, 17)
		Me.imgTABBOU1_mini.TabIndex = 71
		Me.imgTABBOU1_mini.TabStop = False
		'
		'imgVALIDE
		'
		Me.imgVALIDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgVALIDE.Location = New System.Drawing.Point(280, 8)
		Me.imgVALIDE.Name = "imgVALIDE"
		Me.imgVALIDE.Size = New System.Drawing.Size(25, 17)
		Me.imgVALIDE.TabIndex = 53
		Me.imgVALIDE.TabStop = False
		'
		'imgMINI
		'
		Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgMINI.Location = New System.Drawing.Point(200, 3)
		Me.imgMINI.Name = "imgMINI"
		Me.imgMINI.Size = New System.Drawing.Size(25, 25)
		Me.imgMINI.TabIndex = 54
		Me.imgMINI.TabStop = False
		'
		'imgMAXI
		'
		Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgMAXI.Location = New System.Drawing.Point(176, 4)
		Me.imgMAXI.Name = "imgMAXI"
		Me.imgMAXI.Size = New System.Drawing.Size(25, 25)
		Me.imgMAXI.TabIndex = 55
		Me.imgMAXI.TabStop = False
		'
		'imgAIDE
		'
		Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAIDE.Location = New System.Drawing.Point(104, 4)
		Me.imgAIDE.Name = "imgAIDE"
		Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
		Me.imgAIDE.TabIndex = 56
		Me.imgAIDE.TabStop = False
		'
		'imgQUIT
		'
		Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgQUIT.Location = New System.Drawing.Point(8, 4)
		Me.imgQUIT.Name = "imgQUIT"
		Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
		Me.imgQUIT.TabIndex = 57
		Me.imgQUIT.TabStop = False
		'
		'chk_tabbou2_col_MZcal
		'
		Me.chk_tabbou2_col_MZcal.AutoSize = True
		Me.chk_tabbou2_col_MZcal.Location = New System.Drawing.Point(16, 153)
		Me.chk_tabbou2_col_MZcal.Name = "chk_tabbou2_col_MZcal"
		Me.chk_tabbou2_col_MZcal.Size = New System.Drawing.Size(86, 18)
		Me.chk_tabbou2_col_MZcal.TabIndex = 78
		Me.chk_tabbou2_col_MZcal.Text = "MZ résistant"
		Me.chk_tabbou2_col_MZcal.UseVisualStyleBackColor = True
		'
		'chk_tabbou3_col_MZcal
		'
		Me.chk_tabbou3_col_MZcal.AutoSize = True
		Me.chk_tabbou3_col_MZcal.Location = New System.Drawing.Point(8, 160)
		Me.chk_tabbou3_col_MZcal.Name = "chk_tabbou3_col_MZcal"
		Me.chk_tabbou3_col_MZcal.Size = New System.Drawing.Size(86, 18)
		Me.chk_tabbou3_col_MZcal.TabIndex = 80
		Me.chk_tabbou3_col_MZcal.Text = "MZ resistant"
		Me.chk_tabbou3_col_MZcal.UseVisualStyleBackColor = True
		'
		'BL07_Impr
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(782, 492)
		Me.Controls.Add(Me._frmDétails_5)
		Me.Controls.Add(Me._frmDétails_4)
		Me.Controls.Add(Me._frmDétails_2)
		Me.Controls.Add(Me._frmDétails_1)
		Me.Controls.Add(Me.Frame5)
		Me.Controls.Add(Me._frmDétails_3)
		Me.Controls.Add(Me.imgVALIDE)
		Me.Controls.Add(Me.imgMINI)
		Me.Controls.Add(Me.imgMAXI)
		Me.Controls.Add(Me.imgAIDE)
		Me.Controls.Add(Me.imgQUIT)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(166, 238)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "BL07_Impr"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Tag = "OPT_ED_1"
		Me.Text = "MELODY #-260# - #-522#''enc poupou "
		Me._frmDétails_5.ResumeLayout(False)
		Me._frmDétails_5.PerformLayout()
		CType(Me.imgTABBOU3_maxi, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgTABBOU3_mini, System.ComponentModel.ISupportInitialize).EndInit()
		Me._frmDétails_2.ResumeLayout(False)
		Me._frmDétails_2.PerformLayout()
		CType(Me.imgTABBOU2_maxi, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgTABBOU2_mini, System.ComponentModel.ISupportInitialize).EndInit()
		Me._frmDétails_4.ResumeLayout(False)
		Me._frmDétails_4.PerformLayout()
		Me.Frame5.ResumeLayout(False)
		Me.Frame5.PerformLayout()
		Me._frmDétails_3.ResumeLayout(False)
		Me._frmDétails_3.PerformLayout()
		CType(Me.imgTABBOU1_maxi, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgTABBOU1_mini, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgVALIDE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chk_PA_Aile, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chk_PA_AxeAile, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chk_PA_AxePou, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chk_PA_Bou, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chk_PA_Epure, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chk_PA_Pla, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chk_PA_PlanD, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chk_PA_PlanG, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chk_PA_PlanJ, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chk_PA_Pou, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chk_PA_Used, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chk_PA_dimAILE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chk_PA_nu, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chk_PA_nuAILE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chk_PA_xg, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chk_PA_xl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chk_PA_yg, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmd_détail, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.frmDétails, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPA_Lignes, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPA_Plans, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPA_Textes, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lbl_tabbou_TracINF, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
