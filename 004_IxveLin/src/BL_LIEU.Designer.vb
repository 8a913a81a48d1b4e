<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL_LIEU
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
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
	Public WithEvents _txtBAR0_IdALDENOR_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR0_IdALDENOR_1 As System.Windows.Forms.TextBox
	Public WithEvents _cmbBAR0_ext_3 As System.Windows.Forms.ComboBox
	Public WithEvents _txtBAR0_num_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR0_grp_3 As System.Windows.Forms.TextBox
	Public WithEvents _cmbBAR0_ext_0 As System.Windows.Forms.ComboBox
	Public WithEvents _txtBAR0_num_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR0_SYS_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR0_SYS_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR0_grp_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR0_ndx_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR0_ndx_0 As System.Windows.Forms.TextBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents _txtBAR0_ndx_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR0_ndx_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR0_grp_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR0_SYS_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR0_SYS_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR0_num_2 As System.Windows.Forms.TextBox
	Public WithEvents _cmbBAR0_ext_2 As System.Windows.Forms.ComboBox
	Public WithEvents _txtBAR0_grp_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR0_num_1 As System.Windows.Forms.TextBox
	Public WithEvents _cmbBAR0_ext_1 As System.Windows.Forms.ComboBox
	Public WithEvents frmBAR0 As System.Windows.Forms.GroupBox
	Public WithEvents txtNOE_titre As System.Windows.Forms.TextBox
	Public WithEvents txtNOE_nom As System.Windows.Forms.TextBox
	Public WithEvents txtNOE_num As System.Windows.Forms.TextBox
	Public WithEvents txtX As System.Windows.Forms.TextBox
	Public WithEvents txtY As System.Windows.Forms.TextBox
	Public WithEvents txtZ As System.Windows.Forms.TextBox
	Public WithEvents lblNOE_titre As System.Windows.Forms.Label
	Public WithEvents lblNOE_nom As System.Windows.Forms.Label
	Public WithEvents lblNOE_num As System.Windows.Forms.Label
	Public WithEvents lblX As System.Windows.Forms.Label
	Public WithEvents _urtf_dis_2 As System.Windows.Forms.Label
	Public WithEvents frmNOE As System.Windows.Forms.GroupBox
	Public WithEvents _txtBAR_IdALDENOR_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR_IdALDENOR_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR_IdALDENOR_4 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR_IdALDENOR_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR_ndx_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR_ndx_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR_ndx_4 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR_ndx_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR_SYS_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR_SYS_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR_SYS_4 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR_SYS_1 As System.Windows.Forms.TextBox
	Public WithEvents _cmbBAR_ext_2 As System.Windows.Forms.ComboBox
	Public WithEvents _txtBAR_grp_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR_num_2 As System.Windows.Forms.TextBox
	Public WithEvents _cmbBAR_ext_1 As System.Windows.Forms.ComboBox
	Public WithEvents _txtBAR_num_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR_grp_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR_num_4 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR_grp_4 As System.Windows.Forms.TextBox
	Public WithEvents _cmbBAR_ext_4 As System.Windows.Forms.ComboBox
	Public WithEvents _txtBAR_num_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtBAR_grp_3 As System.Windows.Forms.TextBox
	Public WithEvents _cmbBAR_ext_3 As System.Windows.Forms.ComboBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblNuExt As System.Windows.Forms.Label
	Public WithEvents lblBAR_num As System.Windows.Forms.Label
	Public WithEvents lblBAR_grp As System.Windows.Forms.Label
	Public WithEvents frmBAR As System.Windows.Forms.GroupBox
	Public WithEvents cmdPREVIOUS As System.Windows.Forms.Button
	Public WithEvents cmdFIRST As System.Windows.Forms.Button
	Public WithEvents cmdNEXT As System.Windows.Forms.Button
	Public WithEvents cmdLAST As System.Windows.Forms.Button
	Public WithEvents txtATT_num As System.Windows.Forms.TextBox
	Public WithEvents txtATT_nugrp As System.Windows.Forms.TextBox
	Public WithEvents lblATT_Typ As System.Windows.Forms.Label
	Public WithEvents lblTYPE As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lblATT_num As System.Windows.Forms.Label
	Public WithEvents frmATT As System.Windows.Forms.GroupBox
	Public WithEvents imgAJOUTER As System.Windows.Forms.PictureBox
	Public WithEvents imgEFFORTS As System.Windows.Forms.PictureBox
	Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents cmbBAR0_ext As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents cmbBAR_ext As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents txtBAR0_IdALDENOR As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtBAR0_SYS As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtBAR0_grp As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtBAR0_ndx As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtBAR0_num As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtBAR_IdALDENOR As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtBAR_SYS As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtBAR_grp As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtBAR_ndx As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtBAR_num As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents urtf_dis As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Label3 = New System.Windows.Forms.Label
		Me.cmdPREVIOUS = New System.Windows.Forms.Button
		Me.cmdFIRST = New System.Windows.Forms.Button
		Me.cmdNEXT = New System.Windows.Forms.Button
		Me.cmdLAST = New System.Windows.Forms.Button
		Me.frmBAR0 = New System.Windows.Forms.GroupBox
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me._txtBAR0_IdALDENOR_2 = New System.Windows.Forms.TextBox
		Me._txtBAR0_IdALDENOR_1 = New System.Windows.Forms.TextBox
		Me._cmbBAR0_ext_3 = New System.Windows.Forms.ComboBox
		Me._txtBAR0_num_3 = New System.Windows.Forms.TextBox
		Me._txtBAR0_grp_3 = New System.Windows.Forms.TextBox
		Me._cmbBAR0_ext_0 = New System.Windows.Forms.ComboBox
		Me._txtBAR0_num_0 = New System.Windows.Forms.TextBox
		Me._txtBAR0_SYS_3 = New System.Windows.Forms.TextBox
		Me._txtBAR0_SYS_0 = New System.Windows.Forms.TextBox
		Me._txtBAR0_grp_0 = New System.Windows.Forms.TextBox
		Me._txtBAR0_ndx_3 = New System.Windows.Forms.TextBox
		Me._txtBAR0_ndx_0 = New System.Windows.Forms.TextBox
		Me._txtBAR0_ndx_1 = New System.Windows.Forms.TextBox
		Me._txtBAR0_ndx_2 = New System.Windows.Forms.TextBox
		Me._txtBAR0_grp_2 = New System.Windows.Forms.TextBox
		Me._txtBAR0_SYS_1 = New System.Windows.Forms.TextBox
		Me._txtBAR0_SYS_2 = New System.Windows.Forms.TextBox
		Me._txtBAR0_num_2 = New System.Windows.Forms.TextBox
		Me._cmbBAR0_ext_2 = New System.Windows.Forms.ComboBox
		Me._txtBAR0_grp_1 = New System.Windows.Forms.TextBox
		Me._txtBAR0_num_1 = New System.Windows.Forms.TextBox
		Me._cmbBAR0_ext_1 = New System.Windows.Forms.ComboBox
		Me.frmNOE = New System.Windows.Forms.GroupBox
		Me.txtNOE_titre = New System.Windows.Forms.TextBox
		Me.txtNOE_nom = New System.Windows.Forms.TextBox
		Me.txtNOE_num = New System.Windows.Forms.TextBox
		Me.txtX = New System.Windows.Forms.TextBox
		Me.txtY = New System.Windows.Forms.TextBox
		Me.txtZ = New System.Windows.Forms.TextBox
		Me.lblNOE_titre = New System.Windows.Forms.Label
		Me.lblNOE_nom = New System.Windows.Forms.Label
		Me.lblNOE_num = New System.Windows.Forms.Label
		Me.lblX = New System.Windows.Forms.Label
		Me._urtf_dis_2 = New System.Windows.Forms.Label
		Me.frmBAR = New System.Windows.Forms.GroupBox
		Me._txtBAR_IdALDENOR_3 = New System.Windows.Forms.TextBox
		Me._txtBAR_IdALDENOR_2 = New System.Windows.Forms.TextBox
		Me._txtBAR_IdALDENOR_4 = New System.Windows.Forms.TextBox
		Me._txtBAR_IdALDENOR_1 = New System.Windows.Forms.TextBox
		Me._txtBAR_ndx_3 = New System.Windows.Forms.TextBox
		Me._txtBAR_ndx_2 = New System.Windows.Forms.TextBox
		Me._txtBAR_ndx_4 = New System.Windows.Forms.TextBox
		Me._txtBAR_ndx_1 = New System.Windows.Forms.TextBox
		Me._txtBAR_SYS_3 = New System.Windows.Forms.TextBox
		Me._txtBAR_SYS_2 = New System.Windows.Forms.TextBox
		Me._txtBAR_SYS_4 = New System.Windows.Forms.TextBox
		Me._txtBAR_SYS_1 = New System.Windows.Forms.TextBox
		Me._cmbBAR_ext_2 = New System.Windows.Forms.ComboBox
		Me._txtBAR_grp_2 = New System.Windows.Forms.TextBox
		Me._txtBAR_num_2 = New System.Windows.Forms.TextBox
		Me._cmbBAR_ext_1 = New System.Windows.Forms.ComboBox
		Me._txtBAR_num_1 = New System.Windows.Forms.TextBox
		Me._txtBAR_grp_1 = New System.Windows.Forms.TextBox
		Me._txtBAR_num_4 = New System.Windows.Forms.TextBox
		Me._txtBAR_grp_4 = New System.Windows.Forms.TextBox
		Me._cmbBAR_ext_4 = New System.Windows.Forms.ComboBox
		Me._txtBAR_num_3 = New System.Windows.Forms.TextBox
		Me._txtBAR_grp_3 = New System.Windows.Forms.TextBox
		Me._cmbBAR_ext_3 = New System.Windows.Forms.ComboBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblNuExt = New System.Windows.Forms.Label
		Me.lblBAR_num = New System.Windows.Forms.Label
		Me.lblBAR_grp = New System.Windows.Forms.Label
		Me.frmATT = New System.Windows.Forms.GroupBox
		Me.txtATT_num = New System.Windows.Forms.TextBox
		Me.txtATT_nugrp = New System.Windows.Forms.TextBox
		Me.lblATT_Typ = New System.Windows.Forms.Label
		Me.lblTYPE = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.lblATT_num = New System.Windows.Forms.Label
		Me.imgAJOUTER = New System.Windows.Forms.PictureBox
		Me.imgEFFORTS = New System.Windows.Forms.PictureBox
		Me.imgQUITTER = New System.Windows.Forms.PictureBox
		Me.imgVALIDER = New System.Windows.Forms.PictureBox
		Me.imgAIDE = New System.Windows.Forms.PictureBox
		Me.cmbBAR0_ext = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.cmbBAR_ext = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.txtBAR0_IdALDENOR = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtBAR0_SYS = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtBAR0_grp = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtBAR0_ndx = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtBAR0_num = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtBAR_IdALDENOR = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtBAR_SYS = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtBAR_grp = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtBAR_ndx = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtBAR_num = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.urtf_dis = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.frmBAR0.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.frmNOE.SuspendLayout()
		Me.frmBAR.SuspendLayout()
		Me.frmATT.SuspendLayout()
		CType(Me.imgAJOUTER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgEFFORTS, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbBAR0_ext, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbBAR_ext, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBAR0_IdALDENOR, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBAR0_SYS, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBAR0_grp, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBAR0_ndx, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBAR0_num, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBAR_IdALDENOR, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBAR_SYS, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBAR_grp, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBAR_ndx, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBAR_num, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.urtf_dis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(85, 16)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(36, 14)
		Me.Label3.TabIndex = 59
		Me.Label3.Text = "idALDENOR"
		Me.ToolTip1.SetToolTip(Me.Label3, "identifiant WELVIDEX")
		Me.cmdPREVIOUS.BackColor = System.Drawing.Color.Transparent
		Me.cmdPREVIOUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPREVIOUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPREVIOUS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPREVIOUS.Location = New System.Drawing.Point(38, 48)
		Me.cmdPREVIOUS.Name = "cmdPREVIOUS"
		Me.cmdPREVIOUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPREVIOUS.Size = New System.Drawing.Size(25, 18)
		Me.cmdPREVIOUS.TabIndex = 5
		Me.cmdPREVIOUS.Text = "<"
		Me.ToolTip1.SetToolTip(Me.cmdPREVIOUS, "précédent")
		Me.cmdPREVIOUS.UseVisualStyleBackColor = False
		Me.cmdFIRST.BackColor = System.Drawing.Color.Transparent
		Me.cmdFIRST.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdFIRST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdFIRST.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdFIRST.Location = New System.Drawing.Point(7, 48)
		Me.cmdFIRST.Name = "cmdFIRST"
		Me.cmdFIRST.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdFIRST.Size = New System.Drawing.Size(31, 18)
		Me.cmdFIRST.TabIndex = 4
		Me.cmdFIRST.Text = "<<"
		Me.ToolTip1.SetToolTip(Me.cmdFIRST, "premier")
		Me.cmdFIRST.UseVisualStyleBackColor = False
		Me.cmdNEXT.BackColor = System.Drawing.Color.Transparent
		Me.cmdNEXT.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdNEXT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdNEXT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdNEXT.Location = New System.Drawing.Point(62, 48)
		Me.cmdNEXT.Name = "cmdNEXT"
		Me.cmdNEXT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdNEXT.Size = New System.Drawing.Size(25, 18)
		Me.cmdNEXT.TabIndex = 3
		Me.cmdNEXT.Text = ">"
		Me.ToolTip1.SetToolTip(Me.cmdNEXT, "suivant")
		Me.cmdNEXT.UseVisualStyleBackColor = False
		Me.cmdLAST.BackColor = System.Drawing.Color.Transparent
		Me.cmdLAST.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdLAST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdLAST.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdLAST.Location = New System.Drawing.Point(86, 48)
		Me.cmdLAST.Name = "cmdLAST"
		Me.cmdLAST.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdLAST.Size = New System.Drawing.Size(33, 18)
		Me.cmdLAST.TabIndex = 2
		Me.cmdLAST.Text = ">>"
		Me.ToolTip1.SetToolTip(Me.cmdLAST, "dernier")
		Me.cmdLAST.UseVisualStyleBackColor = False
		Me.frmBAR0.BackColor = System.Drawing.Color.Transparent
		Me.frmBAR0.Controls.Add(Me.Frame1)
		Me.frmBAR0.Controls.Add(Me._txtBAR0_ndx_1)
		Me.frmBAR0.Controls.Add(Me._txtBAR0_ndx_2)
		Me.frmBAR0.Controls.Add(Me._txtBAR0_grp_2)
		Me.frmBAR0.Controls.Add(Me._txtBAR0_SYS_1)
		Me.frmBAR0.Controls.Add(Me._txtBAR0_SYS_2)
		Me.frmBAR0.Controls.Add(Me._txtBAR0_num_2)
		Me.frmBAR0.Controls.Add(Me._cmbBAR0_ext_2)
		Me.frmBAR0.Controls.Add(Me._txtBAR0_grp_1)
		Me.frmBAR0.Controls.Add(Me._txtBAR0_num_1)
		Me.frmBAR0.Controls.Add(Me._cmbBAR0_ext_1)
		Me.frmBAR0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmBAR0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmBAR0.Location = New System.Drawing.Point(8, 384)
		Me.frmBAR0.Name = "frmBAR0"
		Me.frmBAR0.Padding = New System.Windows.Forms.Padding(0)
		Me.frmBAR0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmBAR0.Size = New System.Drawing.Size(443, 65)
		Me.frmBAR0.TabIndex = 39
		Me.frmBAR0.TabStop = False
		Me.frmBAR0.Text = "Barres principales"
		Me.Frame1.BackColor = System.Drawing.Color.Transparent
		Me.Frame1.Controls.Add(Me._txtBAR0_IdALDENOR_2)
		Me.Frame1.Controls.Add(Me._txtBAR0_IdALDENOR_1)
		Me.Frame1.Controls.Add(Me._cmbBAR0_ext_3)
		Me.Frame1.Controls.Add(Me._txtBAR0_num_3)
		Me.Frame1.Controls.Add(Me._txtBAR0_grp_3)
		Me.Frame1.Controls.Add(Me._cmbBAR0_ext_0)
		Me.Frame1.Controls.Add(Me._txtBAR0_num_0)
		Me.Frame1.Controls.Add(Me._txtBAR0_SYS_3)
		Me.Frame1.Controls.Add(Me._txtBAR0_SYS_0)
		Me.Frame1.Controls.Add(Me._txtBAR0_grp_0)
		Me.Frame1.Controls.Add(Me._txtBAR0_ndx_3)
		Me.Frame1.Controls.Add(Me._txtBAR0_ndx_0)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(0, 0)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(443, 65)
		Me.Frame1.TabIndex = 64
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Barres principales"
		Me._txtBAR0_IdALDENOR_2.AcceptsReturn = True
		Me._txtBAR0_IdALDENOR_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR0_IdALDENOR_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR0_IdALDENOR_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR0_IdALDENOR_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR0_IdALDENOR.SetIndex(Me._txtBAR0_IdALDENOR_2, CType(2, Short))
		Me._txtBAR0_IdALDENOR_2.Location = New System.Drawing.Point(80, 40)
		Me._txtBAR0_IdALDENOR_2.MaxLength = 0
		Me._txtBAR0_IdALDENOR_2.Name = "_txtBAR0_IdALDENOR_2"
		Me._txtBAR0_IdALDENOR_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR0_IdALDENOR_2.Size = New System.Drawing.Size(49, 20)
		Me._txtBAR0_IdALDENOR_2.TabIndex = 76
		Me._txtBAR0_IdALDENOR_2.Text = "Text1"
		Me._txtBAR0_IdALDENOR_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me._txtBAR0_IdALDENOR_1.AcceptsReturn = True
		Me._txtBAR0_IdALDENOR_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR0_IdALDENOR_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR0_IdALDENOR_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR0_IdALDENOR_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR0_IdALDENOR.SetIndex(Me._txtBAR0_IdALDENOR_1, CType(1, Short))
		Me._txtBAR0_IdALDENOR_1.Location = New System.Drawing.Point(80, 16)
		Me._txtBAR0_IdALDENOR_1.MaxLength = 0
		Me._txtBAR0_IdALDENOR_1.Name = "_txtBAR0_IdALDENOR_1"
		Me._txtBAR0_IdALDENOR_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR0_IdALDENOR_1.Size = New System.Drawing.Size(49, 20)
		Me._txtBAR0_IdALDENOR_1.TabIndex = 75
		Me._txtBAR0_IdALDENOR_1.Text = "Text1"
		Me._txtBAR0_IdALDENOR_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me._cmbBAR0_ext_3.BackColor = System.Drawing.SystemColors.Window
		Me._cmbBAR0_ext_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbBAR0_ext_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbBAR0_ext_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbBAR0_ext_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbBAR0_ext.SetIndex(Me._cmbBAR0_ext_3, CType(3, Short))
		Me._cmbBAR0_ext_3.Location = New System.Drawing.Point(136, 16)
		Me._cmbBAR0_ext_3.Name = "_cmbBAR0_ext_3"
		Me._cmbBAR0_ext_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbBAR0_ext_3.Size = New System.Drawing.Size(73, 22)
		Me._cmbBAR0_ext_3.TabIndex = 74
		Me._txtBAR0_num_3.AcceptsReturn = True
		Me._txtBAR0_num_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR0_num_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR0_num_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR0_num_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR0_num.SetIndex(Me._txtBAR0_num_3, CType(3, Short))
		Me._txtBAR0_num_3.Location = New System.Drawing.Point(8, 16)
		Me._txtBAR0_num_3.MaxLength = 0
		Me._txtBAR0_num_3.Name = "_txtBAR0_num_3"
		Me._txtBAR0_num_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR0_num_3.Size = New System.Drawing.Size(33, 20)
		Me._txtBAR0_num_3.TabIndex = 73
		Me._txtBAR0_num_3.Text = "Text1"
		Me._txtBAR0_num_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtBAR0_grp_3.AcceptsReturn = True
		Me._txtBAR0_grp_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR0_grp_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR0_grp_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR0_grp_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR0_grp.SetIndex(Me._txtBAR0_grp_3, CType(3, Short))
		Me._txtBAR0_grp_3.Location = New System.Drawing.Point(216, 16)
		Me._txtBAR0_grp_3.MaxLength = 0
		Me._txtBAR0_grp_3.Name = "_txtBAR0_grp_3"
		Me._txtBAR0_grp_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR0_grp_3.Size = New System.Drawing.Size(41, 20)
		Me._txtBAR0_grp_3.TabIndex = 72
		Me._txtBAR0_grp_3.Text = "Text1"
		Me._txtBAR0_grp_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._cmbBAR0_ext_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbBAR0_ext_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbBAR0_ext_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbBAR0_ext_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbBAR0_ext_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbBAR0_ext.SetIndex(Me._cmbBAR0_ext_0, CType(0, Short))
		Me._cmbBAR0_ext_0.Location = New System.Drawing.Point(136, 40)
		Me._cmbBAR0_ext_0.Name = "_cmbBAR0_ext_0"
		Me._cmbBAR0_ext_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbBAR0_ext_0.Size = New System.Drawing.Size(73, 22)
		Me._cmbBAR0_ext_0.TabIndex = 71
		Me._txtBAR0_num_0.AcceptsReturn = True
		Me._txtBAR0_num_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR0_num_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR0_num_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR0_num_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR0_num.SetIndex(Me._txtBAR0_num_0, CType(0, Short))
		Me._txtBAR0_num_0.Location = New System.Drawing.Point(8, 40)
		Me._txtBAR0_num_0.MaxLength = 0
		Me._txtBAR0_num_0.Name = "_txtBAR0_num_0"
		Me._txtBAR0_num_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR0_num_0.Size = New System.Drawing.Size(33, 20)
		Me._txtBAR0_num_0.TabIndex = 70
		Me._txtBAR0_num_0.Text = "Text1"
		Me._txtBAR0_num_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtBAR0_SYS_3.AcceptsReturn = True
		Me._txtBAR0_SYS_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR0_SYS_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR0_SYS_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR0_SYS_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR0_SYS.SetIndex(Me._txtBAR0_SYS_3, CType(3, Short))
		Me._txtBAR0_SYS_3.Location = New System.Drawing.Point(264, 40)
		Me._txtBAR0_SYS_3.MaxLength = 0
		Me._txtBAR0_SYS_3.Name = "_txtBAR0_SYS_3"
		Me._txtBAR0_SYS_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR0_SYS_3.Size = New System.Drawing.Size(169, 20)
		Me._txtBAR0_SYS_3.TabIndex = 69
		Me._txtBAR0_SYS_0.AcceptsReturn = True
		Me._txtBAR0_SYS_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR0_SYS_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR0_SYS_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR0_SYS_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR0_SYS.SetIndex(Me._txtBAR0_SYS_0, CType(0, Short))
		Me._txtBAR0_SYS_0.Location = New System.Drawing.Point(264, 16)
		Me._txtBAR0_SYS_0.MaxLength = 0
		Me._txtBAR0_SYS_0.Name = "_txtBAR0_SYS_0"
		Me._txtBAR0_SYS_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR0_SYS_0.Size = New System.Drawing.Size(169, 20)
		Me._txtBAR0_SYS_0.TabIndex = 68
		Me._txtBAR0_grp_0.AcceptsReturn = True
		Me._txtBAR0_grp_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR0_grp_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR0_grp_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR0_grp_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR0_grp.SetIndex(Me._txtBAR0_grp_0, CType(0, Short))
		Me._txtBAR0_grp_0.Location = New System.Drawing.Point(216, 40)
		Me._txtBAR0_grp_0.MaxLength = 0
		Me._txtBAR0_grp_0.Name = "_txtBAR0_grp_0"
		Me._txtBAR0_grp_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR0_grp_0.Size = New System.Drawing.Size(41, 20)
		Me._txtBAR0_grp_0.TabIndex = 67
		Me._txtBAR0_grp_0.Text = "Text1"
		Me._txtBAR0_grp_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtBAR0_ndx_3.AcceptsReturn = True
		Me._txtBAR0_ndx_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR0_ndx_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR0_ndx_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR0_ndx_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR0_ndx.SetIndex(Me._txtBAR0_ndx_3, CType(3, Short))
		Me._txtBAR0_ndx_3.Location = New System.Drawing.Point(40, 40)
		Me._txtBAR0_ndx_3.MaxLength = 0
		Me._txtBAR0_ndx_3.Name = "_txtBAR0_ndx_3"
		Me._txtBAR0_ndx_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR0_ndx_3.Size = New System.Drawing.Size(33, 20)
		Me._txtBAR0_ndx_3.TabIndex = 66
		Me._txtBAR0_ndx_3.Text = "Text1"
		Me._txtBAR0_ndx_0.AcceptsReturn = True
		Me._txtBAR0_ndx_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR0_ndx_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR0_ndx_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR0_ndx_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR0_ndx.SetIndex(Me._txtBAR0_ndx_0, CType(0, Short))
		Me._txtBAR0_ndx_0.Location = New System.Drawing.Point(40, 16)
		Me._txtBAR0_ndx_0.MaxLength = 0
		Me._txtBAR0_ndx_0.Name = "_txtBAR0_ndx_0"
		Me._txtBAR0_ndx_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR0_ndx_0.Size = New System.Drawing.Size(33, 20)
		Me._txtBAR0_ndx_0.TabIndex = 65
		Me._txtBAR0_ndx_0.Text = "Text1"
		Me._txtBAR0_ndx_1.AcceptsReturn = True
		Me._txtBAR0_ndx_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR0_ndx_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR0_ndx_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR0_ndx_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR0_ndx.SetIndex(Me._txtBAR0_ndx_1, CType(1, Short))
		Me._txtBAR0_ndx_1.Location = New System.Drawing.Point(40, 16)
		Me._txtBAR0_ndx_1.MaxLength = 0
		Me._txtBAR0_ndx_1.Name = "_txtBAR0_ndx_1"
		Me._txtBAR0_ndx_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR0_ndx_1.Size = New System.Drawing.Size(33, 20)
		Me._txtBAR0_ndx_1.TabIndex = 58
		Me._txtBAR0_ndx_1.Text = "Text1"
		Me._txtBAR0_ndx_2.AcceptsReturn = True
		Me._txtBAR0_ndx_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR0_ndx_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR0_ndx_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR0_ndx_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR0_ndx.SetIndex(Me._txtBAR0_ndx_2, CType(2, Short))
		Me._txtBAR0_ndx_2.Location = New System.Drawing.Point(40, 40)
		Me._txtBAR0_ndx_2.MaxLength = 0
		Me._txtBAR0_ndx_2.Name = "_txtBAR0_ndx_2"
		Me._txtBAR0_ndx_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR0_ndx_2.Size = New System.Drawing.Size(33, 20)
		Me._txtBAR0_ndx_2.TabIndex = 57
		Me._txtBAR0_ndx_2.Text = "Text1"
		Me._txtBAR0_grp_2.AcceptsReturn = True
		Me._txtBAR0_grp_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR0_grp_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR0_grp_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR0_grp_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR0_grp.SetIndex(Me._txtBAR0_grp_2, CType(2, Short))
		Me._txtBAR0_grp_2.Location = New System.Drawing.Point(216, 40)
		Me._txtBAR0_grp_2.MaxLength = 0
		Me._txtBAR0_grp_2.Name = "_txtBAR0_grp_2"
		Me._txtBAR0_grp_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR0_grp_2.Size = New System.Drawing.Size(41, 20)
		Me._txtBAR0_grp_2.TabIndex = 52
		Me._txtBAR0_grp_2.Text = "Text1"
		Me._txtBAR0_grp_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtBAR0_SYS_1.AcceptsReturn = True
		Me._txtBAR0_SYS_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR0_SYS_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR0_SYS_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR0_SYS_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR0_SYS.SetIndex(Me._txtBAR0_SYS_1, CType(1, Short))
		Me._txtBAR0_SYS_1.Location = New System.Drawing.Point(264, 16)
		Me._txtBAR0_SYS_1.MaxLength = 0
		Me._txtBAR0_SYS_1.Name = "_txtBAR0_SYS_1"
		Me._txtBAR0_SYS_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR0_SYS_1.Size = New System.Drawing.Size(169, 20)
		Me._txtBAR0_SYS_1.TabIndex = 51
		Me._txtBAR0_SYS_2.AcceptsReturn = True
		Me._txtBAR0_SYS_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR0_SYS_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR0_SYS_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR0_SYS_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR0_SYS.SetIndex(Me._txtBAR0_SYS_2, CType(2, Short))
		Me._txtBAR0_SYS_2.Location = New System.Drawing.Point(264, 40)
		Me._txtBAR0_SYS_2.MaxLength = 0
		Me._txtBAR0_SYS_2.Name = "_txtBAR0_SYS_2"
		Me._txtBAR0_SYS_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR0_SYS_2.Size = New System.Drawing.Size(169, 20)
		Me._txtBAR0_SYS_2.TabIndex = 50
		Me._txtBAR0_num_2.AcceptsReturn = True
		Me._txtBAR0_num_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR0_num_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR0_num_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR0_num_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR0_num.SetIndex(Me._txtBAR0_num_2, CType(2, Short))
		Me._txtBAR0_num_2.Location = New System.Drawing.Point(8, 40)
		Me._txtBAR0_num_2.MaxLength = 0
		Me._txtBAR0_num_2.Name = "_txtBAR0_num_2"
		Me._txtBAR0_num_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR0_num_2.Size = New System.Drawing.Size(33, 20)
		Me._txtBAR0_num_2.TabIndex = 44
		Me._txtBAR0_num_2.Text = "Text1"
		Me._txtBAR0_num_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._cmbBAR0_ext_2.BackColor = System.Drawing.SystemColors.Window
		Me._cmbBAR0_ext_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbBAR0_ext_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbBAR0_ext_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbBAR0_ext_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbBAR0_ext.SetIndex(Me._cmbBAR0_ext_2, CType(2, Short))
		Me._cmbBAR0_ext_2.Location = New System.Drawing.Point(136, 40)
		Me._cmbBAR0_ext_2.Name = "_cmbBAR0_ext_2"
		Me._cmbBAR0_ext_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbBAR0_ext_2.Size = New System.Drawing.Size(73, 22)
		Me._cmbBAR0_ext_2.TabIndex = 43
		Me._txtBAR0_grp_1.AcceptsReturn = True
		Me._txtBAR0_grp_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR0_grp_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR0_grp_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR0_grp_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR0_grp.SetIndex(Me._txtBAR0_grp_1, CType(1, Short))
		Me._txtBAR0_grp_1.Location = New System.Drawing.Point(216, 16)
		Me._txtBAR0_grp_1.MaxLength = 0
		Me._txtBAR0_grp_1.Name = "_txtBAR0_grp_1"
		Me._txtBAR0_grp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR0_grp_1.Size = New System.Drawing.Size(41, 20)
		Me._txtBAR0_grp_1.TabIndex = 42
		Me._txtBAR0_grp_1.Text = "Text1"
		Me._txtBAR0_grp_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtBAR0_num_1.AcceptsReturn = True
		Me._txtBAR0_num_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR0_num_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR0_num_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR0_num_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR0_num.SetIndex(Me._txtBAR0_num_1, CType(1, Short))
		Me._txtBAR0_num_1.Location = New System.Drawing.Point(8, 16)
		Me._txtBAR0_num_1.MaxLength = 0
		Me._txtBAR0_num_1.Name = "_txtBAR0_num_1"
		Me._txtBAR0_num_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR0_num_1.Size = New System.Drawing.Size(33, 20)
		Me._txtBAR0_num_1.TabIndex = 41
		Me._txtBAR0_num_1.Text = "Text1"
		Me._txtBAR0_num_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._cmbBAR0_ext_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbBAR0_ext_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbBAR0_ext_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbBAR0_ext_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbBAR0_ext_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbBAR0_ext.SetIndex(Me._cmbBAR0_ext_1, CType(1, Short))
		Me._cmbBAR0_ext_1.Location = New System.Drawing.Point(136, 16)
		Me._cmbBAR0_ext_1.Name = "_cmbBAR0_ext_1"
		Me._cmbBAR0_ext_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbBAR0_ext_1.Size = New System.Drawing.Size(73, 22)
		Me._cmbBAR0_ext_1.TabIndex = 40
		Me.frmNOE.BackColor = System.Drawing.Color.Transparent
		Me.frmNOE.Controls.Add(Me.txtNOE_titre)
		Me.frmNOE.Controls.Add(Me.txtNOE_nom)
		Me.frmNOE.Controls.Add(Me.txtNOE_num)
		Me.frmNOE.Controls.Add(Me.txtX)
		Me.frmNOE.Controls.Add(Me.txtY)
		Me.frmNOE.Controls.Add(Me.txtZ)
		Me.frmNOE.Controls.Add(Me.lblNOE_titre)
		Me.frmNOE.Controls.Add(Me.lblNOE_nom)
		Me.frmNOE.Controls.Add(Me.lblNOE_num)
		Me.frmNOE.Controls.Add(Me.lblX)
		Me.frmNOE.Controls.Add(Me._urtf_dis_2)
		Me.frmNOE.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmNOE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmNOE.Location = New System.Drawing.Point(8, 152)
		Me.frmNOE.Name = "frmNOE"
		Me.frmNOE.Padding = New System.Windows.Forms.Padding(0)
		Me.frmNOE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmNOE.Size = New System.Drawing.Size(443, 82)
		Me.frmNOE.TabIndex = 25
		Me.frmNOE.TabStop = False
		Me.frmNOE.Text = "Noeud"
		Me.txtNOE_titre.AcceptsReturn = True
		Me.txtNOE_titre.BackColor = System.Drawing.SystemColors.Window
		Me.txtNOE_titre.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNOE_titre.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNOE_titre.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNOE_titre.Location = New System.Drawing.Point(56, 32)
		Me.txtNOE_titre.MaxLength = 0
		Me.txtNOE_titre.Name = "txtNOE_titre"
		Me.txtNOE_titre.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNOE_titre.Size = New System.Drawing.Size(209, 20)
		Me.txtNOE_titre.TabIndex = 31
		Me.txtNOE_titre.Tag = "NOE_titre"
		Me.txtNOE_titre.Text = "Text2"
		Me.txtNOE_nom.AcceptsReturn = True
		Me.txtNOE_nom.BackColor = System.Drawing.SystemColors.Window
		Me.txtNOE_nom.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNOE_nom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNOE_nom.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNOE_nom.Location = New System.Drawing.Point(176, 10)
		Me.txtNOE_nom.MaxLength = 0
		Me.txtNOE_nom.Name = "txtNOE_nom"
		Me.txtNOE_nom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNOE_nom.Size = New System.Drawing.Size(89, 20)
		Me.txtNOE_nom.TabIndex = 30
		Me.txtNOE_nom.Tag = "NOE_nom"
		Me.txtNOE_nom.Text = "Text1"
		Me.txtNOE_num.AcceptsReturn = True
		Me.txtNOE_num.BackColor = System.Drawing.SystemColors.Window
		Me.txtNOE_num.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNOE_num.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNOE_num.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNOE_num.Location = New System.Drawing.Point(56, 10)
		Me.txtNOE_num.MaxLength = 0
		Me.txtNOE_num.Name = "txtNOE_num"
		Me.txtNOE_num.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNOE_num.Size = New System.Drawing.Size(49, 20)
		Me.txtNOE_num.TabIndex = 29
		Me.txtNOE_num.Tag = "NOE_num"
		Me.txtNOE_num.Text = "Text1"
		Me.txtX.AcceptsReturn = True
		Me.txtX.BackColor = System.Drawing.SystemColors.Window
		Me.txtX.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtX.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtX.Location = New System.Drawing.Point(56, 56)
		Me.txtX.MaxLength = 0
		Me.txtX.Name = "txtX"
		Me.txtX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtX.Size = New System.Drawing.Size(41, 20)
		Me.txtX.TabIndex = 28
		Me.txtX.Tag = "NOE_X"
		Me.txtY.AcceptsReturn = True
		Me.txtY.BackColor = System.Drawing.SystemColors.Window
		Me.txtY.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtY.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtY.Location = New System.Drawing.Point(104, 56)
		Me.txtY.MaxLength = 0
		Me.txtY.Name = "txtY"
		Me.txtY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtY.Size = New System.Drawing.Size(41, 20)
		Me.txtY.TabIndex = 27
		Me.txtY.Tag = "NOE_Y"
		Me.txtZ.AcceptsReturn = True
		Me.txtZ.BackColor = System.Drawing.SystemColors.Window
		Me.txtZ.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtZ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtZ.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtZ.Location = New System.Drawing.Point(152, 56)
		Me.txtZ.MaxLength = 0
		Me.txtZ.Name = "txtZ"
		Me.txtZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtZ.Size = New System.Drawing.Size(41, 20)
		Me.txtZ.TabIndex = 26
		Me.txtZ.Tag = "NOE_Z"
		Me.txtZ.Text = "Text1"
		Me.lblNOE_titre.AutoSize = True
		Me.lblNOE_titre.BackColor = System.Drawing.Color.Transparent
		Me.lblNOE_titre.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNOE_titre.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNOE_titre.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNOE_titre.Location = New System.Drawing.Point(10, 35)
		Me.lblNOE_titre.Name = "lblNOE_titre"
		Me.lblNOE_titre.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNOE_titre.Size = New System.Drawing.Size(25, 14)
		Me.lblNOE_titre.TabIndex = 36
		Me.lblNOE_titre.Text = "titre"
		Me.lblNOE_nom.AutoSize = True
		Me.lblNOE_nom.BackColor = System.Drawing.Color.Transparent
		Me.lblNOE_nom.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNOE_nom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNOE_nom.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNOE_nom.Location = New System.Drawing.Point(144, 13)
		Me.lblNOE_nom.Name = "lblNOE_nom"
		Me.lblNOE_nom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNOE_nom.Size = New System.Drawing.Size(27, 14)
		Me.lblNOE_nom.TabIndex = 35
		Me.lblNOE_nom.Text = "nom"
		Me.lblNOE_num.AutoSize = True
		Me.lblNOE_num.BackColor = System.Drawing.Color.Transparent
		Me.lblNOE_num.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNOE_num.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNOE_num.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNOE_num.Location = New System.Drawing.Point(8, 13)
		Me.lblNOE_num.Name = "lblNOE_num"
		Me.lblNOE_num.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNOE_num.Size = New System.Drawing.Size(43, 14)
		Me.lblNOE_num.TabIndex = 34
		Me.lblNOE_num.Text = "numéro"
		Me.lblX.AutoSize = True
		Me.lblX.BackColor = System.Drawing.Color.Transparent
		Me.lblX.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblX.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblX.Location = New System.Drawing.Point(10, 59)
		Me.lblX.Name = "lblX"
		Me.lblX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblX.Size = New System.Drawing.Size(35, 14)
		Me.lblX.TabIndex = 33
		Me.lblX.Text = "X,Y,Z"
		Me._urtf_dis_2.AutoSize = True
		Me._urtf_dis_2.BackColor = System.Drawing.Color.Transparent
		Me._urtf_dis_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._urtf_dis_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._urtf_dis_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.urtf_dis.SetIndex(Me._urtf_dis_2, CType(2, Short))
		Me._urtf_dis_2.Location = New System.Drawing.Point(200, 59)
		Me._urtf_dis_2.Name = "_urtf_dis_2"
		Me._urtf_dis_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._urtf_dis_2.Size = New System.Drawing.Size(39, 14)
		Me._urtf_dis_2.TabIndex = 32
		Me._urtf_dis_2.Text = "Label3"
		Me.frmBAR.BackColor = System.Drawing.Color.Transparent
		Me.frmBAR.Controls.Add(Me._txtBAR_IdALDENOR_3)
		Me.frmBAR.Controls.Add(Me._txtBAR_IdALDENOR_2)
		Me.frmBAR.Controls.Add(Me._txtBAR_IdALDENOR_4)
		Me.frmBAR.Controls.Add(Me._txtBAR_IdALDENOR_1)
		Me.frmBAR.Controls.Add(Me._txtBAR_ndx_3)
		Me.frmBAR.Controls.Add(Me._txtBAR_ndx_2)
		Me.frmBAR.Controls.Add(Me._txtBAR_ndx_4)
		Me.frmBAR.Controls.Add(Me._txtBAR_ndx_1)
		Me.frmBAR.Controls.Add(Me._txtBAR_SYS_3)
		Me.frmBAR.Controls.Add(Me._txtBAR_SYS_2)
		Me.frmBAR.Controls.Add(Me._txtBAR_SYS_4)
		Me.frmBAR.Controls.Add(Me._txtBAR_SYS_1)
		Me.frmBAR.Controls.Add(Me._cmbBAR_ext_2)
		Me.frmBAR.Controls.Add(Me._txtBAR_grp_2)
		Me.frmBAR.Controls.Add(Me._txtBAR_num_2)
		Me.frmBAR.Controls.Add(Me._cmbBAR_ext_1)
		Me.frmBAR.Controls.Add(Me._txtBAR_num_1)
		Me.frmBAR.Controls.Add(Me._txtBAR_grp_1)
		Me.frmBAR.Controls.Add(Me._txtBAR_num_4)
		Me.frmBAR.Controls.Add(Me._txtBAR_grp_4)
		Me.frmBAR.Controls.Add(Me._cmbBAR_ext_4)
		Me.frmBAR.Controls.Add(Me._txtBAR_num_3)
		Me.frmBAR.Controls.Add(Me._txtBAR_grp_3)
		Me.frmBAR.Controls.Add(Me._cmbBAR_ext_3)
		Me.frmBAR.Controls.Add(Me.Label3)
		Me.frmBAR.Controls.Add(Me.Label1)
		Me.frmBAR.Controls.Add(Me.lblNuExt)
		Me.frmBAR.Controls.Add(Me.lblBAR_num)
		Me.frmBAR.Controls.Add(Me.lblBAR_grp)
		Me.frmBAR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmBAR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmBAR.Location = New System.Drawing.Point(8, 240)
		Me.frmBAR.Name = "frmBAR"
		Me.frmBAR.Padding = New System.Windows.Forms.Padding(0)
		Me.frmBAR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmBAR.Size = New System.Drawing.Size(443, 138)
		Me.frmBAR.TabIndex = 9
		Me.frmBAR.TabStop = False
		Me.frmBAR.Text = "Barres"
		Me._txtBAR_IdALDENOR_3.AcceptsReturn = True
		Me._txtBAR_IdALDENOR_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR_IdALDENOR_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR_IdALDENOR_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR_IdALDENOR_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR_IdALDENOR.SetIndex(Me._txtBAR_IdALDENOR_3, CType(3, Short))
		Me._txtBAR_IdALDENOR_3.Location = New System.Drawing.Point(80, 80)
		Me._txtBAR_IdALDENOR_3.MaxLength = 0
		Me._txtBAR_IdALDENOR_3.Name = "_txtBAR_IdALDENOR_3"
		Me._txtBAR_IdALDENOR_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR_IdALDENOR_3.Size = New System.Drawing.Size(49, 20)
		Me._txtBAR_IdALDENOR_3.TabIndex = 63
		Me._txtBAR_IdALDENOR_3.Text = "Text1"
		Me._txtBAR_IdALDENOR_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me._txtBAR_IdALDENOR_2.AcceptsReturn = True
		Me._txtBAR_IdALDENOR_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR_IdALDENOR_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR_IdALDENOR_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR_IdALDENOR_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR_IdALDENOR.SetIndex(Me._txtBAR_IdALDENOR_2, CType(2, Short))
		Me._txtBAR_IdALDENOR_2.Location = New System.Drawing.Point(80, 56)
		Me._txtBAR_IdALDENOR_2.MaxLength = 0
		Me._txtBAR_IdALDENOR_2.Name = "_txtBAR_IdALDENOR_2"
		Me._txtBAR_IdALDENOR_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR_IdALDENOR_2.Size = New System.Drawing.Size(49, 20)
		Me._txtBAR_IdALDENOR_2.TabIndex = 62
		Me._txtBAR_IdALDENOR_2.Text = "Text1"
		Me._txtBAR_IdALDENOR_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me._txtBAR_IdALDENOR_4.AcceptsReturn = True
		Me._txtBAR_IdALDENOR_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR_IdALDENOR_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR_IdALDENOR_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR_IdALDENOR_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR_IdALDENOR.SetIndex(Me._txtBAR_IdALDENOR_4, CType(4, Short))
		Me._txtBAR_IdALDENOR_4.Location = New System.Drawing.Point(80, 104)
		Me._txtBAR_IdALDENOR_4.MaxLength = 0
		Me._txtBAR_IdALDENOR_4.Name = "_txtBAR_IdALDENOR_4"
		Me._txtBAR_IdALDENOR_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR_IdALDENOR_4.Size = New System.Drawing.Size(49, 20)
		Me._txtBAR_IdALDENOR_4.TabIndex = 61
		Me._txtBAR_IdALDENOR_4.Text = "Text1"
		Me._txtBAR_IdALDENOR_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me._txtBAR_IdALDENOR_1.AcceptsReturn = True
		Me._txtBAR_IdALDENOR_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR_IdALDENOR_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR_IdALDENOR_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR_IdALDENOR_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR_IdALDENOR.SetIndex(Me._txtBAR_IdALDENOR_1, CType(1, Short))
		Me._txtBAR_IdALDENOR_1.Location = New System.Drawing.Point(80, 32)
		Me._txtBAR_IdALDENOR_1.MaxLength = 0
		Me._txtBAR_IdALDENOR_1.Name = "_txtBAR_IdALDENOR_1"
		Me._txtBAR_IdALDENOR_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR_IdALDENOR_1.Size = New System.Drawing.Size(49, 20)
		Me._txtBAR_IdALDENOR_1.TabIndex = 60
		Me._txtBAR_IdALDENOR_1.Text = "Text1"
		Me._txtBAR_IdALDENOR_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me._txtBAR_ndx_3.AcceptsReturn = True
		Me._txtBAR_ndx_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR_ndx_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR_ndx_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR_ndx_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR_ndx.SetIndex(Me._txtBAR_ndx_3, CType(3, Short))
		Me._txtBAR_ndx_3.Location = New System.Drawing.Point(40, 80)
		Me._txtBAR_ndx_3.MaxLength = 0
		Me._txtBAR_ndx_3.Name = "_txtBAR_ndx_3"
		Me._txtBAR_ndx_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR_ndx_3.Size = New System.Drawing.Size(33, 20)
		Me._txtBAR_ndx_3.TabIndex = 56
		Me._txtBAR_ndx_3.Text = "Text1"
		Me._txtBAR_ndx_2.AcceptsReturn = True
		Me._txtBAR_ndx_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR_ndx_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR_ndx_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR_ndx_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR_ndx.SetIndex(Me._txtBAR_ndx_2, CType(2, Short))
		Me._txtBAR_ndx_2.Location = New System.Drawing.Point(40, 56)
		Me._txtBAR_ndx_2.MaxLength = 0
		Me._txtBAR_ndx_2.Name = "_txtBAR_ndx_2"
		Me._txtBAR_ndx_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR_ndx_2.Size = New System.Drawing.Size(33, 20)
		Me._txtBAR_ndx_2.TabIndex = 55
		Me._txtBAR_ndx_2.Text = "Text1"
		Me._txtBAR_ndx_4.AcceptsReturn = True
		Me._txtBAR_ndx_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR_ndx_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR_ndx_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR_ndx_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR_ndx.SetIndex(Me._txtBAR_ndx_4, CType(4, Short))
		Me._txtBAR_ndx_4.Location = New System.Drawing.Point(40, 104)
		Me._txtBAR_ndx_4.MaxLength = 0
		Me._txtBAR_ndx_4.Name = "_txtBAR_ndx_4"
		Me._txtBAR_ndx_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR_ndx_4.Size = New System.Drawing.Size(33, 20)
		Me._txtBAR_ndx_4.TabIndex = 54
		Me._txtBAR_ndx_4.Text = "Text1"
		Me._txtBAR_ndx_1.AcceptsReturn = True
		Me._txtBAR_ndx_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR_ndx_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR_ndx_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR_ndx_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR_ndx.SetIndex(Me._txtBAR_ndx_1, CType(1, Short))
		Me._txtBAR_ndx_1.Location = New System.Drawing.Point(40, 32)
		Me._txtBAR_ndx_1.MaxLength = 0
		Me._txtBAR_ndx_1.Name = "_txtBAR_ndx_1"
		Me._txtBAR_ndx_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR_ndx_1.Size = New System.Drawing.Size(33, 20)
		Me._txtBAR_ndx_1.TabIndex = 53
		Me._txtBAR_ndx_1.Text = "Text1"
		Me._txtBAR_SYS_3.AcceptsReturn = True
		Me._txtBAR_SYS_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR_SYS_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR_SYS_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR_SYS_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR_SYS.SetIndex(Me._txtBAR_SYS_3, CType(3, Short))
		Me._txtBAR_SYS_3.Location = New System.Drawing.Point(264, 80)
		Me._txtBAR_SYS_3.MaxLength = 0
		Me._txtBAR_SYS_3.Name = "_txtBAR_SYS_3"
		Me._txtBAR_SYS_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR_SYS_3.Size = New System.Drawing.Size(169, 20)
		Me._txtBAR_SYS_3.TabIndex = 49
		Me._txtBAR_SYS_2.AcceptsReturn = True
		Me._txtBAR_SYS_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR_SYS_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR_SYS_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR_SYS_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR_SYS.SetIndex(Me._txtBAR_SYS_2, CType(2, Short))
		Me._txtBAR_SYS_2.Location = New System.Drawing.Point(264, 56)
		Me._txtBAR_SYS_2.MaxLength = 0
		Me._txtBAR_SYS_2.Name = "_txtBAR_SYS_2"
		Me._txtBAR_SYS_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR_SYS_2.Size = New System.Drawing.Size(169, 20)
		Me._txtBAR_SYS_2.TabIndex = 48
		Me._txtBAR_SYS_4.AcceptsReturn = True
		Me._txtBAR_SYS_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR_SYS_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR_SYS_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR_SYS_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR_SYS.SetIndex(Me._txtBAR_SYS_4, CType(4, Short))
		Me._txtBAR_SYS_4.Location = New System.Drawing.Point(264, 104)
		Me._txtBAR_SYS_4.MaxLength = 0
		Me._txtBAR_SYS_4.Name = "_txtBAR_SYS_4"
		Me._txtBAR_SYS_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR_SYS_4.Size = New System.Drawing.Size(169, 20)
		Me._txtBAR_SYS_4.TabIndex = 47
		Me._txtBAR_SYS_1.AcceptsReturn = True
		Me._txtBAR_SYS_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR_SYS_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR_SYS_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR_SYS_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR_SYS.SetIndex(Me._txtBAR_SYS_1, CType(1, Short))
		Me._txtBAR_SYS_1.Location = New System.Drawing.Point(264, 32)
		Me._txtBAR_SYS_1.MaxLength = 0
		Me._txtBAR_SYS_1.Name = "_txtBAR_SYS_1"
		Me._txtBAR_SYS_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR_SYS_1.Size = New System.Drawing.Size(169, 20)
		Me._txtBAR_SYS_1.TabIndex = 46
		Me._cmbBAR_ext_2.BackColor = System.Drawing.SystemColors.Window
		Me._cmbBAR_ext_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbBAR_ext_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbBAR_ext_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbBAR_ext_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbBAR_ext.SetIndex(Me._cmbBAR_ext_2, CType(2, Short))
		Me._cmbBAR_ext_2.Location = New System.Drawing.Point(136, 56)
		Me._cmbBAR_ext_2.Name = "_cmbBAR_ext_2"
		Me._cmbBAR_ext_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbBAR_ext_2.Size = New System.Drawing.Size(73, 22)
		Me._cmbBAR_ext_2.TabIndex = 21
		Me._txtBAR_grp_2.AcceptsReturn = True
		Me._txtBAR_grp_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR_grp_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR_grp_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR_grp_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR_grp.SetIndex(Me._txtBAR_grp_2, CType(2, Short))
		Me._txtBAR_grp_2.Location = New System.Drawing.Point(216, 56)
		Me._txtBAR_grp_2.MaxLength = 0
		Me._txtBAR_grp_2.Name = "_txtBAR_grp_2"
		Me._txtBAR_grp_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR_grp_2.Size = New System.Drawing.Size(41, 20)
		Me._txtBAR_grp_2.TabIndex = 20
		Me._txtBAR_grp_2.Text = "Text1"
		Me._txtBAR_grp_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtBAR_num_2.AcceptsReturn = True
		Me._txtBAR_num_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR_num_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR_num_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR_num_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR_num.SetIndex(Me._txtBAR_num_2, CType(2, Short))
		Me._txtBAR_num_2.Location = New System.Drawing.Point(8, 56)
		Me._txtBAR_num_2.MaxLength = 0
		Me._txtBAR_num_2.Name = "_txtBAR_num_2"
		Me._txtBAR_num_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR_num_2.Size = New System.Drawing.Size(33, 20)
		Me._txtBAR_num_2.TabIndex = 19
		Me._txtBAR_num_2.Text = "Text1"
		Me._txtBAR_num_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._cmbBAR_ext_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbBAR_ext_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbBAR_ext_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbBAR_ext_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbBAR_ext_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbBAR_ext.SetIndex(Me._cmbBAR_ext_1, CType(1, Short))
		Me._cmbBAR_ext_1.Location = New System.Drawing.Point(136, 32)
		Me._cmbBAR_ext_1.Name = "_cmbBAR_ext_1"
		Me._cmbBAR_ext_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbBAR_ext_1.Size = New System.Drawing.Size(73, 22)
		Me._cmbBAR_ext_1.TabIndex = 18
		Me._txtBAR_num_1.AcceptsReturn = True
		Me._txtBAR_num_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR_num_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR_num_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR_num_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR_num.SetIndex(Me._txtBAR_num_1, CType(1, Short))
		Me._txtBAR_num_1.Location = New System.Drawing.Point(8, 32)
		Me._txtBAR_num_1.MaxLength = 0
		Me._txtBAR_num_1.Name = "_txtBAR_num_1"
		Me._txtBAR_num_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR_num_1.Size = New System.Drawing.Size(33, 20)
		Me._txtBAR_num_1.TabIndex = 17
		Me._txtBAR_num_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtBAR_grp_1.AcceptsReturn = True
		Me._txtBAR_grp_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR_grp_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR_grp_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR_grp_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR_grp.SetIndex(Me._txtBAR_grp_1, CType(1, Short))
		Me._txtBAR_grp_1.Location = New System.Drawing.Point(216, 32)
		Me._txtBAR_grp_1.MaxLength = 0
		Me._txtBAR_grp_1.Name = "_txtBAR_grp_1"
		Me._txtBAR_grp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR_grp_1.Size = New System.Drawing.Size(41, 20)
		Me._txtBAR_grp_1.TabIndex = 16
		Me._txtBAR_grp_1.Text = "Text1"
		Me._txtBAR_grp_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtBAR_num_4.AcceptsReturn = True
		Me._txtBAR_num_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR_num_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR_num_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR_num_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR_num.SetIndex(Me._txtBAR_num_4, CType(4, Short))
		Me._txtBAR_num_4.Location = New System.Drawing.Point(8, 104)
		Me._txtBAR_num_4.MaxLength = 0
		Me._txtBAR_num_4.Name = "_txtBAR_num_4"
		Me._txtBAR_num_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR_num_4.Size = New System.Drawing.Size(33, 20)
		Me._txtBAR_num_4.TabIndex = 15
		Me._txtBAR_num_4.Text = "Text1"
		Me._txtBAR_num_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtBAR_grp_4.AcceptsReturn = True
		Me._txtBAR_grp_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR_grp_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR_grp_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR_grp_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR_grp.SetIndex(Me._txtBAR_grp_4, CType(4, Short))
		Me._txtBAR_grp_4.Location = New System.Drawing.Point(216, 104)
		Me._txtBAR_grp_4.MaxLength = 0
		Me._txtBAR_grp_4.Name = "_txtBAR_grp_4"
		Me._txtBAR_grp_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR_grp_4.Size = New System.Drawing.Size(41, 20)
		Me._txtBAR_grp_4.TabIndex = 14
		Me._txtBAR_grp_4.Text = "Text1"
		Me._txtBAR_grp_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._cmbBAR_ext_4.BackColor = System.Drawing.SystemColors.Window
		Me._cmbBAR_ext_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbBAR_ext_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbBAR_ext_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbBAR_ext_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbBAR_ext.SetIndex(Me._cmbBAR_ext_4, CType(4, Short))
		Me._cmbBAR_ext_4.Location = New System.Drawing.Point(136, 104)
		Me._cmbBAR_ext_4.Name = "_cmbBAR_ext_4"
		Me._cmbBAR_ext_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbBAR_ext_4.Size = New System.Drawing.Size(73, 22)
		Me._cmbBAR_ext_4.TabIndex = 13
		Me._txtBAR_num_3.AcceptsReturn = True
		Me._txtBAR_num_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR_num_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR_num_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR_num_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR_num.SetIndex(Me._txtBAR_num_3, CType(3, Short))
		Me._txtBAR_num_3.Location = New System.Drawing.Point(8, 80)
		Me._txtBAR_num_3.MaxLength = 0
		Me._txtBAR_num_3.Name = "_txtBAR_num_3"
		Me._txtBAR_num_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR_num_3.Size = New System.Drawing.Size(33, 20)
		Me._txtBAR_num_3.TabIndex = 12
		Me._txtBAR_num_3.Text = "Text1"
		Me._txtBAR_num_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._txtBAR_grp_3.AcceptsReturn = True
		Me._txtBAR_grp_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtBAR_grp_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBAR_grp_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBAR_grp_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAR_grp.SetIndex(Me._txtBAR_grp_3, CType(3, Short))
		Me._txtBAR_grp_3.Location = New System.Drawing.Point(216, 80)
		Me._txtBAR_grp_3.MaxLength = 0
		Me._txtBAR_grp_3.Name = "_txtBAR_grp_3"
		Me._txtBAR_grp_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBAR_grp_3.Size = New System.Drawing.Size(41, 20)
		Me._txtBAR_grp_3.TabIndex = 11
		Me._txtBAR_grp_3.Text = "Text1"
		Me._txtBAR_grp_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._cmbBAR_ext_3.BackColor = System.Drawing.SystemColors.Window
		Me._cmbBAR_ext_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbBAR_ext_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbBAR_ext_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbBAR_ext_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbBAR_ext.SetIndex(Me._cmbBAR_ext_3, CType(3, Short))
		Me._cmbBAR_ext_3.Location = New System.Drawing.Point(136, 80)
		Me._cmbBAR_ext_3.Name = "_cmbBAR_ext_3"
		Me._cmbBAR_ext_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbBAR_ext_3.Size = New System.Drawing.Size(73, 22)
		Me._cmbBAR_ext_3.TabIndex = 10
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(337, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(55, 14)
		Me.Label1.TabIndex = 45
		Me.Label1.Text = "Systèmes"
		Me.lblNuExt.AutoSize = True
		Me.lblNuExt.BackColor = System.Drawing.Color.Transparent
		Me.lblNuExt.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNuExt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNuExt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNuExt.Location = New System.Drawing.Point(144, 16)
		Me.lblNuExt.Name = "lblNuExt"
		Me.lblNuExt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNuExt.Size = New System.Drawing.Size(51, 14)
		Me.lblNuExt.TabIndex = 24
		Me.lblNuExt.Text = "Extrémité"
		Me.lblBAR_num.AutoSize = True
		Me.lblBAR_num.BackColor = System.Drawing.Color.Transparent
		Me.lblBAR_num.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBAR_num.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBAR_num.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBAR_num.Location = New System.Drawing.Point(10, 16)
		Me.lblBAR_num.Name = "lblBAR_num"
		Me.lblBAR_num.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBAR_num.Size = New System.Drawing.Size(62, 14)
		Me.lblBAR_num.TabIndex = 23
		Me.lblBAR_num.Text = "num1.num2"
		Me.lblBAR_grp.AutoSize = True
		Me.lblBAR_grp.BackColor = System.Drawing.Color.Transparent
		Me.lblBAR_grp.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBAR_grp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBAR_grp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBAR_grp.Location = New System.Drawing.Point(208, 16)
		Me.lblBAR_grp.Name = "lblBAR_grp"
		Me.lblBAR_grp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBAR_grp.Size = New System.Drawing.Size(61, 14)
		Me.lblBAR_grp.TabIndex = 22
		Me.lblBAR_grp.Text = "#-631#''grp"
		Me.frmATT.BackColor = System.Drawing.Color.Transparent
		Me.frmATT.Controls.Add(Me.txtATT_num)
		Me.frmATT.Controls.Add(Me.txtATT_nugrp)
		Me.frmATT.Controls.Add(Me.lblATT_Typ)
		Me.frmATT.Controls.Add(Me.lblTYPE)
		Me.frmATT.Controls.Add(Me.Label2)
		Me.frmATT.Controls.Add(Me.lblATT_num)
		Me.frmATT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmATT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmATT.Location = New System.Drawing.Point(8, 72)
		Me.frmATT.Name = "frmATT"
		Me.frmATT.Padding = New System.Windows.Forms.Padding(0)
		Me.frmATT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmATT.Size = New System.Drawing.Size(443, 74)
		Me.frmATT.TabIndex = 0
		Me.frmATT.TabStop = False
		Me.frmATT.Text = "Attache"
		Me.txtATT_num.AcceptsReturn = True
		Me.txtATT_num.BackColor = System.Drawing.SystemColors.Window
		Me.txtATT_num.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtATT_num.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtATT_num.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtATT_num.Location = New System.Drawing.Point(72, 16)
		Me.txtATT_num.MaxLength = 0
		Me.txtATT_num.Name = "txtATT_num"
		Me.txtATT_num.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtATT_num.Size = New System.Drawing.Size(41, 20)
		Me.txtATT_num.TabIndex = 6
		Me.txtATT_num.Text = "Text2"
		Me.txtATT_nugrp.AcceptsReturn = True
		Me.txtATT_nugrp.BackColor = System.Drawing.SystemColors.Window
		Me.txtATT_nugrp.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtATT_nugrp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtATT_nugrp.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtATT_nugrp.Location = New System.Drawing.Point(72, 38)
		Me.txtATT_nugrp.MaxLength = 0
		Me.txtATT_nugrp.Name = "txtATT_nugrp"
		Me.txtATT_nugrp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtATT_nugrp.Size = New System.Drawing.Size(41, 20)
		Me.txtATT_nugrp.TabIndex = 1
		Me.lblATT_Typ.AutoSize = True
		Me.lblATT_Typ.BackColor = System.Drawing.Color.Transparent
		Me.lblATT_Typ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblATT_Typ.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblATT_Typ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblATT_Typ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblATT_Typ.Location = New System.Drawing.Point(168, 19)
		Me.lblATT_Typ.Name = "lblATT_Typ"
		Me.lblATT_Typ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblATT_Typ.Size = New System.Drawing.Size(41, 16)
		Me.lblATT_Typ.TabIndex = 38
		Me.lblATT_Typ.Text = "Label1"
		Me.lblTYPE.AutoSize = True
		Me.lblTYPE.BackColor = System.Drawing.Color.Transparent
		Me.lblTYPE.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTYPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTYPE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTYPE.Location = New System.Drawing.Point(143, 19)
		Me.lblTYPE.Name = "lblTYPE"
		Me.lblTYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTYPE.Size = New System.Drawing.Size(66, 14)
		Me.lblTYPE.TabIndex = 37
		Me.lblTYPE.Text = "#-632#''type"
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 41)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(61, 14)
		Me.Label2.TabIndex = 8
		Me.Label2.Text = "#-631#''grp"
		Me.lblATT_num.AutoSize = True
		Me.lblATT_num.BackColor = System.Drawing.Color.Transparent
		Me.lblATT_num.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblATT_num.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblATT_num.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblATT_num.Location = New System.Drawing.Point(10, 19)
		Me.lblATT_num.Name = "lblATT_num"
		Me.lblATT_num.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblATT_num.Size = New System.Drawing.Size(43, 14)
		Me.lblATT_num.TabIndex = 7
		Me.lblATT_num.Text = "numéro"
		Me.imgAJOUTER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAJOUTER.Location = New System.Drawing.Point(136, 8)
		Me.imgAJOUTER.Name = "imgAJOUTER"
		Me.imgAJOUTER.Size = New System.Drawing.Size(25, 25)
		Me.imgAJOUTER.TabIndex = 40
		Me.imgAJOUTER.TabStop = False
		Me.imgEFFORTS.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgEFFORTS.Location = New System.Drawing.Point(72, 8)
		Me.imgEFFORTS.Name = "imgEFFORTS"
		Me.imgEFFORTS.Size = New System.Drawing.Size(25, 25)
		Me.imgEFFORTS.TabIndex = 41
		Me.imgEFFORTS.TabStop = False
		Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgQUITTER.Location = New System.Drawing.Point(8, 8)
		Me.imgQUITTER.Name = "imgQUITTER"
		Me.imgQUITTER.Size = New System.Drawing.Size(25, 25)
		Me.imgQUITTER.TabIndex = 42
		Me.imgQUITTER.TabStop = False
		Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgVALIDER.Location = New System.Drawing.Point(40, 8)
		Me.imgVALIDER.Name = "imgVALIDER"
		Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
		Me.imgVALIDER.TabIndex = 43
		Me.imgVALIDER.TabStop = False
		Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAIDE.Location = New System.Drawing.Point(104, 8)
		Me.imgAIDE.Name = "imgAIDE"
		Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
		Me.imgAIDE.TabIndex = 44
		Me.imgAIDE.TabStop = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(460, 456)
		Me.ControlBox = False
		Me.Controls.Add(Me.frmBAR0)
		Me.Controls.Add(Me.frmNOE)
		Me.Controls.Add(Me.frmBAR)
		Me.Controls.Add(Me.cmdPREVIOUS)
		Me.Controls.Add(Me.cmdFIRST)
		Me.Controls.Add(Me.cmdNEXT)
		Me.Controls.Add(Me.cmdLAST)
		Me.Controls.Add(Me.frmATT)
		Me.Controls.Add(Me.imgAJOUTER)
		Me.Controls.Add(Me.imgEFFORTS)
		Me.Controls.Add(Me.imgQUITTER)
		Me.Controls.Add(Me.imgVALIDER)
		Me.Controls.Add(Me.imgAIDE)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(4, 23)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "BL_LIEU"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Tag = "BL_LIEU1"
		Me.Text = "MELODY #-389# - attache de groupe "
		Me.frmBAR0.ResumeLayout(False)
		Me.frmBAR0.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.frmNOE.ResumeLayout(False)
		Me.frmNOE.PerformLayout()
		Me.frmBAR.ResumeLayout(False)
		Me.frmBAR.PerformLayout()
		Me.frmATT.ResumeLayout(False)
		Me.frmATT.PerformLayout()
		CType(Me.imgAJOUTER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgEFFORTS, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbBAR0_ext, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbBAR_ext, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBAR0_IdALDENOR, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBAR0_SYS, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBAR0_grp, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBAR0_ndx, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBAR0_num, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBAR_IdALDENOR, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBAR_SYS, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBAR_grp, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBAR_ndx, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBAR_num, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.urtf_dis, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class
