Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class BL01_POT_RAID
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
	Public WithEvents chk_NoCisAmePot As System.Windows.Forms.CheckBox
	Public WithEvents cmbRaidAme_Plaque_Nbre As System.Windows.Forms.ComboBox
	Public WithEvents cmbRaidAme_Type As System.Windows.Forms.ComboBox
	Public WithEvents cmbEpRaidObliq As System.Windows.Forms.ComboBox
	Public WithEvents txtDegagt As System.Windows.Forms.TextBox
	Public WithEvents lblRaidAme_Plaque_Nbre As System.Windows.Forms.Label
	Public WithEvents lblRaidAme_Type As System.Windows.Forms.Label
	Public WithEvents lblEpRaidObliq As System.Windows.Forms.Label
	Public WithEvents lblDegagt As System.Windows.Forms.Label
	Public WithEvents frmRaidObliq As System.Windows.Forms.GroupBox
	Public WithEvents txtEW_RaidInfD As System.Windows.Forms.TextBox
	Public WithEvents txtEW_RaidSupD As System.Windows.Forms.TextBox
	Public WithEvents txtEW_RaidInfG As System.Windows.Forms.TextBox
	Public WithEvents txtEW_RaidSupG As System.Windows.Forms.TextBox
	Public WithEvents cmbEpRaidSupG As System.Windows.Forms.ComboBox
	Public WithEvents cmbEpRaidInfG As System.Windows.Forms.ComboBox
	Public WithEvents CmbEpRaidSupD As System.Windows.Forms.ComboBox
	Public WithEvents cmbEpRaidInfD As System.Windows.Forms.ComboBox
	Public WithEvents cmbFrmRaidSupG As System.Windows.Forms.ComboBox
	Public WithEvents cmbFrmRaidInfG As System.Windows.Forms.ComboBox
	Public WithEvents cmbFrmRaidSupD As System.Windows.Forms.ComboBox
	Public WithEvents cmbFrmRaidInfD As System.Windows.Forms.ComboBox
	Public WithEvents lblRAID_eW As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lblRAIDSUPg As System.Windows.Forms.Label
	Public WithEvents lblRAIDINFg As System.Windows.Forms.Label
	Public WithEvents lblRAIDSUPd As System.Windows.Forms.Label
	Public WithEvents lblRAIDINFd As System.Windows.Forms.Label
	Public WithEvents lblEPRAID As System.Windows.Forms.Label
	Public WithEvents lblFORME As System.Windows.Forms.Label
	Public WithEvents frmRAID As System.Windows.Forms.GroupBox
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents imgVAL As System.Windows.Forms.PictureBox
	Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.chk_NoCisAmePot = New System.Windows.Forms.CheckBox
		Me.frmRaidObliq = New System.Windows.Forms.GroupBox
		Me.cmbRaidAme_Plaque_Nbre = New System.Windows.Forms.ComboBox
		Me.cmbRaidAme_Type = New System.Windows.Forms.ComboBox
		Me.cmbEpRaidObliq = New System.Windows.Forms.ComboBox
		Me.txtDegagt = New System.Windows.Forms.TextBox
		Me.lblRaidAme_Plaque_Nbre = New System.Windows.Forms.Label
		Me.lblRaidAme_Type = New System.Windows.Forms.Label
		Me.lblEpRaidObliq = New System.Windows.Forms.Label
		Me.lblDegagt = New System.Windows.Forms.Label
		Me.frmRAID = New System.Windows.Forms.GroupBox
		Me.txtEW_RaidInfD = New System.Windows.Forms.TextBox
		Me.txtEW_RaidSupD = New System.Windows.Forms.TextBox
		Me.txtEW_RaidInfG = New System.Windows.Forms.TextBox
		Me.txtEW_RaidSupG = New System.Windows.Forms.TextBox
		Me.cmbEpRaidSupG = New System.Windows.Forms.ComboBox
		Me.cmbEpRaidInfG = New System.Windows.Forms.ComboBox
		Me.CmbEpRaidSupD = New System.Windows.Forms.ComboBox
		Me.cmbEpRaidInfD = New System.Windows.Forms.ComboBox
		Me.cmbFrmRaidSupG = New System.Windows.Forms.ComboBox
		Me.cmbFrmRaidInfG = New System.Windows.Forms.ComboBox
		Me.cmbFrmRaidSupD = New System.Windows.Forms.ComboBox
		Me.cmbFrmRaidInfD = New System.Windows.Forms.ComboBox
		Me.lblRAID_eW = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.lblRAIDSUPg = New System.Windows.Forms.Label
		Me.lblRAIDINFg = New System.Windows.Forms.Label
		Me.lblRAIDSUPd = New System.Windows.Forms.Label
		Me.lblRAIDINFd = New System.Windows.Forms.Label
		Me.lblEPRAID = New System.Windows.Forms.Label
		Me.lblFORME = New System.Windows.Forms.Label
		Me.imgAIDE = New System.Windows.Forms.PictureBox
		Me.imgVAL = New System.Windows.Forms.PictureBox
		Me.imgQUIT = New System.Windows.Forms.PictureBox
		Me.frmRaidObliq.SuspendLayout()
		Me.frmRAID.SuspendLayout()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgVAL, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.chk_NoCisAmePot.BackColor = System.Drawing.Color.Transparent
		Me.chk_NoCisAmePot.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_NoCisAmePot.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_NoCisAmePot.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_NoCisAmePot.Location = New System.Drawing.Point(8, 203)
		Me.chk_NoCisAmePot.Name = "chk_NoCisAmePot"
		Me.chk_NoCisAmePot.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_NoCisAmePot.Size = New System.Drawing.Size(353, 23)
		Me.chk_NoCisAmePot.TabIndex = 31
		Me.chk_NoCisAmePot.Text = "ne pas calculer cisaillement poteau"
		Me.chk_NoCisAmePot.UseVisualStyleBackColor = False
		Me.frmRaidObliq.BackColor = System.Drawing.Color.Transparent
		Me.frmRaidObliq.Controls.Add(Me.cmbRaidAme_Plaque_Nbre)
		Me.frmRaidObliq.Controls.Add(Me.cmbRaidAme_Type)
		Me.frmRaidObliq.Controls.Add(Me.cmbEpRaidObliq)
		Me.frmRaidObliq.Controls.Add(Me.txtDegagt)
		Me.frmRaidObliq.Controls.Add(Me.lblRaidAme_Plaque_Nbre)
		Me.frmRaidObliq.Controls.Add(Me.lblRaidAme_Type)
		Me.frmRaidObliq.Controls.Add(Me.lblEpRaidObliq)
		Me.frmRaidObliq.Controls.Add(Me.lblDegagt)
		Me.frmRaidObliq.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmRaidObliq.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmRaidObliq.Location = New System.Drawing.Point(8, 232)
		Me.frmRaidObliq.Name = "frmRaidObliq"
		Me.frmRaidObliq.Padding = New System.Windows.Forms.Padding(0)
		Me.frmRaidObliq.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmRaidObliq.Size = New System.Drawing.Size(409, 73)
		Me.frmRaidObliq.TabIndex = 15
		Me.frmRaidObliq.TabStop = False
		Me.frmRaidObliq.Text = "Renfort ame poteau (cisaillement)"
		Me.cmbRaidAme_Plaque_Nbre.BackColor = System.Drawing.SystemColors.Window
		Me.cmbRaidAme_Plaque_Nbre.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbRaidAme_Plaque_Nbre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbRaidAme_Plaque_Nbre.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbRaidAme_Plaque_Nbre.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRaidAme_Plaque_Nbre.Location = New System.Drawing.Point(136, 41)
		Me.cmbRaidAme_Plaque_Nbre.Name = "cmbRaidAme_Plaque_Nbre"
		Me.cmbRaidAme_Plaque_Nbre.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbRaidAme_Plaque_Nbre.Size = New System.Drawing.Size(73, 22)
		Me.cmbRaidAme_Plaque_Nbre.TabIndex = 23
		Me.cmbRaidAme_Type.BackColor = System.Drawing.SystemColors.Window
		Me.cmbRaidAme_Type.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbRaidAme_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbRaidAme_Type.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbRaidAme_Type.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRaidAme_Type.Location = New System.Drawing.Point(48, 16)
		Me.cmbRaidAme_Type.Name = "cmbRaidAme_Type"
		Me.cmbRaidAme_Type.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbRaidAme_Type.Size = New System.Drawing.Size(161, 22)
		Me.cmbRaidAme_Type.TabIndex = 21
		Me.cmbEpRaidObliq.BackColor = System.Drawing.SystemColors.Window
		Me.cmbEpRaidObliq.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbEpRaidObliq.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbEpRaidObliq.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbEpRaidObliq.Location = New System.Drawing.Point(320, 16)
		Me.cmbEpRaidObliq.Name = "cmbEpRaidObliq"
		Me.cmbEpRaidObliq.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbEpRaidObliq.Size = New System.Drawing.Size(81, 22)
		Me.cmbEpRaidObliq.TabIndex = 19
		Me.txtDegagt.AcceptsReturn = True
		Me.txtDegagt.BackColor = System.Drawing.SystemColors.Window
		Me.txtDegagt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDegagt.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDegagt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDegagt.Location = New System.Drawing.Point(352, 40)
		Me.txtDegagt.MaxLength = 0
		Me.txtDegagt.Name = "txtDegagt"
		Me.txtDegagt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDegagt.Size = New System.Drawing.Size(49, 20)
		Me.txtDegagt.TabIndex = 16
		Me.lblRaidAme_Plaque_Nbre.AutoSize = True
		Me.lblRaidAme_Plaque_Nbre.BackColor = System.Drawing.Color.Transparent
		Me.lblRaidAme_Plaque_Nbre.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRaidAme_Plaque_Nbre.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRaidAme_Plaque_Nbre.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRaidAme_Plaque_Nbre.Location = New System.Drawing.Point(8, 44)
		Me.lblRaidAme_Plaque_Nbre.Name = "lblRaidAme_Plaque_Nbre"
		Me.lblRaidAme_Plaque_Nbre.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRaidAme_Plaque_Nbre.Size = New System.Drawing.Size(100, 14)
		Me.lblRaidAme_Plaque_Nbre.TabIndex = 22
		Me.lblRaidAme_Plaque_Nbre.Text = "Nombre de plaques"
		Me.lblRaidAme_Type.AutoSize = True
		Me.lblRaidAme_Type.BackColor = System.Drawing.Color.Transparent
		Me.lblRaidAme_Type.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRaidAme_Type.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRaidAme_Type.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRaidAme_Type.Location = New System.Drawing.Point(11, 19)
		Me.lblRaidAme_Type.Name = "lblRaidAme_Type"
		Me.lblRaidAme_Type.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRaidAme_Type.Size = New System.Drawing.Size(31, 14)
		Me.lblRaidAme_Type.TabIndex = 20
		Me.lblRaidAme_Type.Text = "Type"
		Me.lblEpRaidObliq.AutoSize = True
		Me.lblEpRaidObliq.BackColor = System.Drawing.Color.Transparent
		Me.lblEpRaidObliq.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEpRaidObliq.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEpRaidObliq.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEpRaidObliq.Location = New System.Drawing.Point(224, 19)
		Me.lblEpRaidObliq.Name = "lblEpRaidObliq"
		Me.lblEpRaidObliq.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEpRaidObliq.Size = New System.Drawing.Size(85, 14)
		Me.lblEpRaidObliq.TabIndex = 18
		Me.lblEpRaidObliq.Text = "Epaisseur (mm):"
		Me.lblDegagt.AutoSize = True
		Me.lblDegagt.BackColor = System.Drawing.Color.Transparent
		Me.lblDegagt.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDegagt.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDegagt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDegagt.Location = New System.Drawing.Point(224, 43)
		Me.lblDegagt.Name = "lblDegagt"
		Me.lblDegagt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDegagt.Size = New System.Drawing.Size(97, 14)
		Me.lblDegagt.TabIndex = 17
		Me.lblDegagt.Text = "Dégagement (mm):"
		Me.frmRAID.BackColor = System.Drawing.Color.Transparent
		Me.frmRAID.Controls.Add(Me.txtEW_RaidInfD)
		Me.frmRAID.Controls.Add(Me.txtEW_RaidSupD)
		Me.frmRAID.Controls.Add(Me.txtEW_RaidInfG)
		Me.frmRAID.Controls.Add(Me.txtEW_RaidSupG)
		Me.frmRAID.Controls.Add(Me.cmbEpRaidSupG)
		Me.frmRAID.Controls.Add(Me.cmbEpRaidInfG)
		Me.frmRAID.Controls.Add(Me.CmbEpRaidSupD)
		Me.frmRAID.Controls.Add(Me.cmbEpRaidInfD)
		Me.frmRAID.Controls.Add(Me.cmbFrmRaidSupG)
		Me.frmRAID.Controls.Add(Me.cmbFrmRaidInfG)
		Me.frmRAID.Controls.Add(Me.cmbFrmRaidSupD)
		Me.frmRAID.Controls.Add(Me.cmbFrmRaidInfD)
		Me.frmRAID.Controls.Add(Me.lblRAID_eW)
		Me.frmRAID.Controls.Add(Me.Label3)
		Me.frmRAID.Controls.Add(Me.Label2)
		Me.frmRAID.Controls.Add(Me.lblRAIDSUPg)
		Me.frmRAID.Controls.Add(Me.lblRAIDINFg)
		Me.frmRAID.Controls.Add(Me.lblRAIDSUPd)
		Me.frmRAID.Controls.Add(Me.lblRAIDINFd)
		Me.frmRAID.Controls.Add(Me.lblEPRAID)
		Me.frmRAID.Controls.Add(Me.lblFORME)
		Me.frmRAID.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmRAID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmRAID.Location = New System.Drawing.Point(8, 40)
		Me.frmRAID.Name = "frmRAID"
		Me.frmRAID.Padding = New System.Windows.Forms.Padding(0)
		Me.frmRAID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmRAID.Size = New System.Drawing.Size(409, 157)
		Me.frmRAID.TabIndex = 0
		Me.frmRAID.TabStop = False
		Me.frmRAID.Text = "Raidisseurs horizontaux"
		Me.txtEW_RaidInfD.AcceptsReturn = True
		Me.txtEW_RaidInfD.BackColor = System.Drawing.SystemColors.Window
		Me.txtEW_RaidInfD.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEW_RaidInfD.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEW_RaidInfD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEW_RaidInfD.Location = New System.Drawing.Point(318, 126)
		Me.txtEW_RaidInfD.MaxLength = 0
		Me.txtEW_RaidInfD.Name = "txtEW_RaidInfD"
		Me.txtEW_RaidInfD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEW_RaidInfD.Size = New System.Drawing.Size(57, 20)
		Me.txtEW_RaidInfD.TabIndex = 29
		Me.txtEW_RaidInfD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtEW_RaidSupD.AcceptsReturn = True
		Me.txtEW_RaidSupD.BackColor = System.Drawing.SystemColors.Window
		Me.txtEW_RaidSupD.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEW_RaidSupD.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEW_RaidSupD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEW_RaidSupD.Location = New System.Drawing.Point(318, 104)
		Me.txtEW_RaidSupD.MaxLength = 0
		Me.txtEW_RaidSupD.Name = "txtEW_RaidSupD"
		Me.txtEW_RaidSupD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEW_RaidSupD.Size = New System.Drawing.Size(57, 20)
		Me.txtEW_RaidSupD.TabIndex = 28
		Me.txtEW_RaidSupD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtEW_RaidInfG.AcceptsReturn = True
		Me.txtEW_RaidInfG.BackColor = System.Drawing.SystemColors.Window
		Me.txtEW_RaidInfG.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEW_RaidInfG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEW_RaidInfG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEW_RaidInfG.Location = New System.Drawing.Point(318, 72)
		Me.txtEW_RaidInfG.MaxLength = 0
		Me.txtEW_RaidInfG.Name = "txtEW_RaidInfG"
		Me.txtEW_RaidInfG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEW_RaidInfG.Size = New System.Drawing.Size(57, 20)
		Me.txtEW_RaidInfG.TabIndex = 27
		Me.txtEW_RaidInfG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtEW_RaidSupG.AcceptsReturn = True
		Me.txtEW_RaidSupG.BackColor = System.Drawing.SystemColors.Window
		Me.txtEW_RaidSupG.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEW_RaidSupG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEW_RaidSupG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEW_RaidSupG.Location = New System.Drawing.Point(318, 50)
		Me.txtEW_RaidSupG.MaxLength = 0
		Me.txtEW_RaidSupG.Name = "txtEW_RaidSupG"
		Me.txtEW_RaidSupG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEW_RaidSupG.Size = New System.Drawing.Size(57, 20)
		Me.txtEW_RaidSupG.TabIndex = 26
		Me.txtEW_RaidSupG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.cmbEpRaidSupG.BackColor = System.Drawing.SystemColors.Window
		Me.cmbEpRaidSupG.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbEpRaidSupG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbEpRaidSupG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbEpRaidSupG.Location = New System.Drawing.Point(152, 48)
		Me.cmbEpRaidSupG.Name = "cmbEpRaidSupG"
		Me.cmbEpRaidSupG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbEpRaidSupG.Size = New System.Drawing.Size(73, 22)
		Me.cmbEpRaidSupG.TabIndex = 8
		Me.cmbEpRaidInfG.BackColor = System.Drawing.SystemColors.Window
		Me.cmbEpRaidInfG.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbEpRaidInfG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbEpRaidInfG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbEpRaidInfG.Location = New System.Drawing.Point(152, 72)
		Me.cmbEpRaidInfG.Name = "cmbEpRaidInfG"
		Me.cmbEpRaidInfG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbEpRaidInfG.Size = New System.Drawing.Size(73, 22)
		Me.cmbEpRaidInfG.TabIndex = 7
		Me.CmbEpRaidSupD.BackColor = System.Drawing.SystemColors.Window
		Me.CmbEpRaidSupD.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmbEpRaidSupD.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CmbEpRaidSupD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CmbEpRaidSupD.Location = New System.Drawing.Point(152, 102)
		Me.CmbEpRaidSupD.Name = "CmbEpRaidSupD"
		Me.CmbEpRaidSupD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmbEpRaidSupD.Size = New System.Drawing.Size(73, 22)
		Me.CmbEpRaidSupD.TabIndex = 6
		Me.cmbEpRaidInfD.BackColor = System.Drawing.SystemColors.Window
		Me.cmbEpRaidInfD.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbEpRaidInfD.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbEpRaidInfD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbEpRaidInfD.Location = New System.Drawing.Point(152, 126)
		Me.cmbEpRaidInfD.Name = "cmbEpRaidInfD"
		Me.cmbEpRaidInfD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbEpRaidInfD.Size = New System.Drawing.Size(73, 22)
		Me.cmbEpRaidInfD.TabIndex = 5
		Me.cmbFrmRaidSupG.BackColor = System.Drawing.SystemColors.Window
		Me.cmbFrmRaidSupG.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbFrmRaidSupG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbFrmRaidSupG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbFrmRaidSupG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbFrmRaidSupG.Location = New System.Drawing.Point(231, 48)
		Me.cmbFrmRaidSupG.Name = "cmbFrmRaidSupG"
		Me.cmbFrmRaidSupG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbFrmRaidSupG.Size = New System.Drawing.Size(81, 22)
		Me.cmbFrmRaidSupG.TabIndex = 4
		Me.cmbFrmRaidInfG.BackColor = System.Drawing.SystemColors.Window
		Me.cmbFrmRaidInfG.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbFrmRaidInfG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbFrmRaidInfG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbFrmRaidInfG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbFrmRaidInfG.Location = New System.Drawing.Point(231, 72)
		Me.cmbFrmRaidInfG.Name = "cmbFrmRaidInfG"
		Me.cmbFrmRaidInfG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbFrmRaidInfG.Size = New System.Drawing.Size(81, 22)
		Me.cmbFrmRaidInfG.TabIndex = 3
		Me.cmbFrmRaidSupD.BackColor = System.Drawing.SystemColors.Window
		Me.cmbFrmRaidSupD.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbFrmRaidSupD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbFrmRaidSupD.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbFrmRaidSupD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbFrmRaidSupD.Location = New System.Drawing.Point(231, 102)
		Me.cmbFrmRaidSupD.Name = "cmbFrmRaidSupD"
		Me.cmbFrmRaidSupD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbFrmRaidSupD.Size = New System.Drawing.Size(81, 22)
		Me.cmbFrmRaidSupD.TabIndex = 2
		Me.cmbFrmRaidInfD.BackColor = System.Drawing.SystemColors.Window
		Me.cmbFrmRaidInfD.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbFrmRaidInfD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbFrmRaidInfD.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbFrmRaidInfD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbFrmRaidInfD.Location = New System.Drawing.Point(231, 126)
		Me.cmbFrmRaidInfD.Name = "cmbFrmRaidInfD"
		Me.cmbFrmRaidInfD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbFrmRaidInfD.Size = New System.Drawing.Size(81, 22)
		Me.cmbFrmRaidInfD.TabIndex = 1
		Me.lblRAID_eW.BackColor = System.Drawing.Color.Transparent
		Me.lblRAID_eW.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRAID_eW.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRAID_eW.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRAID_eW.Location = New System.Drawing.Point(296, 8)
		Me.lblRAID_eW.Name = "lblRAID_eW"
		Me.lblRAID_eW.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRAID_eW.Size = New System.Drawing.Size(107, 45)
		Me.lblRAID_eW.TabIndex = 30
		Me.lblRAID_eW.Text = "Ep soudure non vérifiée (mm>0, rapport<0)"
		Me.lblRAID_eW.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(2, 91)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(78, 14)
		Me.Label3.TabIndex = 25
		Me.Label3.Text = "traverse droite"
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(2, 37)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(87, 14)
		Me.Label2.TabIndex = 24
		Me.Label2.Text = "traverse gauche"
		Me.lblRAIDSUPg.AutoSize = True
		Me.lblRAIDSUPg.BackColor = System.Drawing.Color.Transparent
		Me.lblRAIDSUPg.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRAIDSUPg.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRAIDSUPg.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRAIDSUPg.Location = New System.Drawing.Point(40, 51)
		Me.lblRAIDSUPg.Name = "lblRAIDSUPg"
		Me.lblRAIDSUPg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRAIDSUPg.Size = New System.Drawing.Size(64, 14)
		Me.lblRAIDSUPg.TabIndex = 14
		Me.lblRAIDSUPg.Text = "semelle sup"
		Me.lblRAIDINFg.AutoSize = True
		Me.lblRAIDINFg.BackColor = System.Drawing.Color.Transparent
		Me.lblRAIDINFg.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRAIDINFg.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRAIDINFg.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRAIDINFg.Location = New System.Drawing.Point(40, 75)
		Me.lblRAIDINFg.Name = "lblRAIDINFg"
		Me.lblRAIDINFg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRAIDINFg.Size = New System.Drawing.Size(58, 14)
		Me.lblRAIDINFg.TabIndex = 13
		Me.lblRAIDINFg.Text = "semelle inf"
		Me.lblRAIDSUPd.AutoSize = True
		Me.lblRAIDSUPd.BackColor = System.Drawing.Color.Transparent
		Me.lblRAIDSUPd.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRAIDSUPd.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRAIDSUPd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRAIDSUPd.Location = New System.Drawing.Point(40, 107)
		Me.lblRAIDSUPd.Name = "lblRAIDSUPd"
		Me.lblRAIDSUPd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRAIDSUPd.Size = New System.Drawing.Size(64, 14)
		Me.lblRAIDSUPd.TabIndex = 12
		Me.lblRAIDSUPd.Text = "semelle sup"
		Me.lblRAIDINFd.AutoSize = True
		Me.lblRAIDINFd.BackColor = System.Drawing.Color.Transparent
		Me.lblRAIDINFd.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRAIDINFd.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRAIDINFd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRAIDINFd.Location = New System.Drawing.Point(40, 126)
		Me.lblRAIDINFd.Name = "lblRAIDINFd"
		Me.lblRAIDINFd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRAIDINFd.Size = New System.Drawing.Size(58, 14)
		Me.lblRAIDINFd.TabIndex = 11
		Me.lblRAIDINFd.Text = "semelle inf"
		Me.lblEPRAID.BackColor = System.Drawing.Color.Transparent
		Me.lblEPRAID.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEPRAID.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEPRAID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEPRAID.Location = New System.Drawing.Point(149, 13)
		Me.lblEPRAID.Name = "lblEPRAID"
		Me.lblEPRAID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEPRAID.Size = New System.Drawing.Size(81, 33)
		Me.lblEPRAID.TabIndex = 10
		Me.lblEPRAID.Text = "Epaisseur (mm)"
		Me.lblFORME.AutoSize = True
		Me.lblFORME.BackColor = System.Drawing.Color.Transparent
		Me.lblFORME.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFORME.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFORME.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFORME.Location = New System.Drawing.Point(229, 13)
		Me.lblFORME.Name = "lblFORME"
		Me.lblFORME.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFORME.Size = New System.Drawing.Size(37, 14)
		Me.lblFORME.TabIndex = 9
		Me.lblFORME.Text = "Forme"
		Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAIDE.Location = New System.Drawing.Point(72, 8)
		Me.imgAIDE.Name = "imgAIDE"
		Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
		Me.imgAIDE.TabIndex = 32
		Me.imgAIDE.TabStop = False
		Me.imgVAL.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgVAL.Location = New System.Drawing.Point(40, 8)
		Me.imgVAL.Name = "imgVAL"
		Me.imgVAL.Size = New System.Drawing.Size(25, 25)
		Me.imgVAL.TabIndex = 33
		Me.imgVAL.TabStop = False
		Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgQUIT.Location = New System.Drawing.Point(8, 8)
		Me.imgQUIT.Name = "imgQUIT"
		Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
		Me.imgQUIT.TabIndex = 34
		Me.imgQUIT.TabStop = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(421, 310)
		Me.Controls.Add(Me.chk_NoCisAmePot)
		Me.Controls.Add(Me.frmRaidObliq)
		Me.Controls.Add(Me.frmRAID)
		Me.Controls.Add(Me.imgAIDE)
		Me.Controls.Add(Me.imgVAL)
		Me.Controls.Add(Me.imgQUIT)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(456, 60)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.Name = "BL_POT_R"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Tag = "SAI_POT_R_1"
		Me.Text = "Poteau Raidisseurs"
		Me.frmRaidObliq.ResumeLayout(False)
		Me.frmRaidObliq.PerformLayout()
		Me.frmRAID.ResumeLayout(False)
		Me.frmRAID.PerformLayout()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgVAL, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
