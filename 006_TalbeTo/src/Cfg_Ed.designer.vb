<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cfg_Ed
#Region "Windows Form Designer generated code "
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
	Public WithEvents _txtRETRAIT_0 As System.Windows.Forms.TextBox
	Public WithEvents cmbNum As System.Windows.Forms.ComboBox
	Public WithEvents cmbJust As System.Windows.Forms.ComboBox
	Public WithEvents cmbCASSE As System.Windows.Forms.ComboBox
	Public WithEvents txtNxtNumTit As System.Windows.Forms.TextBox
	Public WithEvents _lblStyleLabel_0 As System.Windows.Forms.Label
	Public WithEvents _Label4_0 As System.Windows.Forms.Label
	Public WithEvents _lblDETAIL_0 As System.Windows.Forms.Label
	Public WithEvents _lblRETRAIT_0 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents lblNxtNumTit As System.Windows.Forms.Label
	Public WithEvents _lblCOLOR_0 As System.Windows.Forms.Label
	Public WithEvents _Frame1_0 As System.Windows.Forms.GroupBox
	Public WithEvents _txtRETRAIT_1 As System.Windows.Forms.TextBox
	Public WithEvents _lblDETAIL_1 As System.Windows.Forms.Label
	Public WithEvents _lblStyleLabel_1 As System.Windows.Forms.Label
	Public WithEvents _lblRETRAIT_1 As System.Windows.Forms.Label
	Public WithEvents _lblCOLOR_1 As System.Windows.Forms.Label
	Public WithEvents _Frame1_1 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents ImgApercu As System.Windows.Forms.PictureBox
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents chkUseDefaultPrinter As System.Windows.Forms.CheckBox
	Public WithEvents cmbIMPR_GRAPH As System.Windows.Forms.ComboBox
	Public WithEvents cmbIMPR_TXT As System.Windows.Forms.ComboBox
	Public WithEvents lblDefaultPrinter_Name As System.Windows.Forms.Label
	Public WithEvents lblIMPR_GRAPH As System.Windows.Forms.Label
	Public WithEvents lblIMPR_TXT As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents txtCLIENT As System.Windows.Forms.TextBox
	Public WithEvents txtRepChapitr2 As System.Windows.Forms.TextBox
	Public WithEvents txtRepChapitre As System.Windows.Forms.TextBox
	Public WithEvents txtMARI As System.Windows.Forms.TextBox
	Public WithEvents txtMARS As System.Windows.Forms.TextBox
	Public WithEvents txtMARD As System.Windows.Forms.TextBox
	Public WithEvents txtMARG As System.Windows.Forms.TextBox
	Public WithEvents chkENTETE As System.Windows.Forms.CheckBox
	Public WithEvents chkEntDATE As System.Windows.Forms.CheckBox
	Public WithEvents chkEntTIME As System.Windows.Forms.CheckBox
	Public WithEvents chkEntFIC As System.Windows.Forms.CheckBox
	Public WithEvents chkEntNuPag As System.Windows.Forms.CheckBox
	Public WithEvents txtNxtNumPag As System.Windows.Forms.TextBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents _Label2_5 As System.Windows.Forms.Label
	Public WithEvents _Label2_4 As System.Windows.Forms.Label
	Public WithEvents _Label2_3 As System.Windows.Forms.Label
	Public WithEvents _Label2_2 As System.Windows.Forms.Label
	Public WithEvents lblNxtNumPag As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public dFont As System.Windows.Forms.FontDialog
	Public dColor As System.Windows.Forms.ColorDialog
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents imgIMPR As System.Windows.Forms.PictureBox
	Public WithEvents imgOK As System.Windows.Forms.PictureBox
	Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
	Public WithEvents Frame1 As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	Public WithEvents Label2 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label4 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblCOLOR As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblDETAIL As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblRETRAIT As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblStyleLabel As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents txtRETRAIT As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me._Frame1_0 = New System.Windows.Forms.GroupBox()
        Me._txtRETRAIT_0 = New System.Windows.Forms.TextBox()
        Me.cmbNum = New System.Windows.Forms.ComboBox()
        Me.cmbJust = New System.Windows.Forms.ComboBox()
        Me.cmbCASSE = New System.Windows.Forms.ComboBox()
        Me.txtNxtNumTit = New System.Windows.Forms.TextBox()
        Me._lblStyleLabel_0 = New System.Windows.Forms.Label()
        Me._Label4_0 = New System.Windows.Forms.Label()
        Me._lblDETAIL_0 = New System.Windows.Forms.Label()
        Me._lblRETRAIT_0 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblNxtNumTit = New System.Windows.Forms.Label()
        Me._lblCOLOR_0 = New System.Windows.Forms.Label()
        Me._Frame1_1 = New System.Windows.Forms.GroupBox()
        Me._txtRETRAIT_1 = New System.Windows.Forms.TextBox()
        Me._lblDETAIL_1 = New System.Windows.Forms.Label()
        Me._lblStyleLabel_1 = New System.Windows.Forms.Label()
        Me._lblRETRAIT_1 = New System.Windows.Forms.Label()
        Me._lblCOLOR_1 = New System.Windows.Forms.Label()
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.ImgApercu = New System.Windows.Forms.PictureBox()
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbRTF_PDFPrinter = New System.Windows.Forms.ComboBox()
        Me.chkUseDefaultPrinter = New System.Windows.Forms.CheckBox()
        Me.cmbIMPR_GRAPH = New System.Windows.Forms.ComboBox()
        Me.cmbIMPR_TXT = New System.Windows.Forms.ComboBox()
        Me.lblDefaultPrinter_Name = New System.Windows.Forms.Label()
        Me.lblIMPR_GRAPH = New System.Windows.Forms.Label()
        Me.lblIMPR_TXT = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.txtRepChapitr2 = New System.Windows.Forms.TextBox()
        Me.txtRepChapitre = New System.Windows.Forms.TextBox()
        Me.txtMARI = New System.Windows.Forms.TextBox()
        Me.txtMARS = New System.Windows.Forms.TextBox()
        Me.txtMARD = New System.Windows.Forms.TextBox()
        Me.txtMARG = New System.Windows.Forms.TextBox()
        Me.chkENTETE = New System.Windows.Forms.CheckBox()
        Me.chkEntDATE = New System.Windows.Forms.CheckBox()
        Me.chkEntTIME = New System.Windows.Forms.CheckBox()
        Me.chkEntFIC = New System.Windows.Forms.CheckBox()
        Me.chkEntNuPag = New System.Windows.Forms.CheckBox()
        Me.txtNxtNumPag = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me._Label2_5 = New System.Windows.Forms.Label()
        Me._Label2_4 = New System.Windows.Forms.Label()
        Me._Label2_3 = New System.Windows.Forms.Label()
        Me._Label2_2 = New System.Windows.Forms.Label()
        Me.lblNxtNumPag = New System.Windows.Forms.Label()
        Me.txtCLIENT = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dFont = New System.Windows.Forms.FontDialog()
        Me.dColor = New System.Windows.Forms.ColorDialog()
        Me.imgAIDE = New System.Windows.Forms.PictureBox()
        Me.imgIMPR = New System.Windows.Forms.PictureBox()
        Me.imgOK = New System.Windows.Forms.PictureBox()
        Me.imgQUIT = New System.Windows.Forms.PictureBox()
        Me.Frame1 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.Label2 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label4 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblCOLOR = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblDETAIL = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblRETRAIT = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblStyleLabel = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtRETRAIT = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.chk_AutoDetection_PrinterPDF = New System.Windows.Forms.CheckBox()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me._Frame1_0.SuspendLayout()
        Me._Frame1_1.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        CType(Me.ImgApercu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage2.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCOLOR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDETAIL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRETRAIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStyleLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRETRAIT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(0, 40)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 1
        Me.SSTab1.Size = New System.Drawing.Size(648, 293)
        Me.SSTab1.TabIndex = 0
        Me.SSTab1.Tag = "OPT_ED"
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage0.Controls.Add(Me._Frame1_0)
        Me._SSTab1_TabPage0.Controls.Add(Me._Frame1_1)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(640, 267)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Style NdC"
        Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
        '
        '_Frame1_0
        '
        Me._Frame1_0.BackColor = System.Drawing.Color.Transparent
        Me._Frame1_0.Controls.Add(Me._txtRETRAIT_0)
        Me._Frame1_0.Controls.Add(Me.cmbNum)
        Me._Frame1_0.Controls.Add(Me.cmbJust)
        Me._Frame1_0.Controls.Add(Me.cmbCASSE)
        Me._Frame1_0.Controls.Add(Me.txtNxtNumTit)
        Me._Frame1_0.Controls.Add(Me._lblStyleLabel_0)
        Me._Frame1_0.Controls.Add(Me._Label4_0)
        Me._Frame1_0.Controls.Add(Me._lblDETAIL_0)
        Me._Frame1_0.Controls.Add(Me._lblRETRAIT_0)
        Me._Frame1_0.Controls.Add(Me.Label1)
        Me._Frame1_0.Controls.Add(Me.Label5)
        Me._Frame1_0.Controls.Add(Me.lblNxtNumTit)
        Me._Frame1_0.Controls.Add(Me._lblCOLOR_0)
        Me._Frame1_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.SetIndex(Me._Frame1_0, CType(0, Short))
        Me._Frame1_0.Location = New System.Drawing.Point(4, 12)
        Me._Frame1_0.Name = "_Frame1_0"
        Me._Frame1_0.Padding = New System.Windows.Forms.Padding(0)
        Me._Frame1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_0.Size = New System.Drawing.Size(625, 105)
        Me._Frame1_0.TabIndex = 2
        Me._Frame1_0.TabStop = False
        Me._Frame1_0.Text = "TITRES"
        '
        '_txtRETRAIT_0
        '
        Me._txtRETRAIT_0.AcceptsReturn = True
        Me._txtRETRAIT_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtRETRAIT_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRETRAIT_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRETRAIT_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRETRAIT.SetIndex(Me._txtRETRAIT_0, CType(0, Short))
        Me._txtRETRAIT_0.Location = New System.Drawing.Point(568, 19)
        Me._txtRETRAIT_0.MaxLength = 0
        Me._txtRETRAIT_0.Name = "_txtRETRAIT_0"
        Me._txtRETRAIT_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRETRAIT_0.Size = New System.Drawing.Size(49, 20)
        Me._txtRETRAIT_0.TabIndex = 7
        Me._txtRETRAIT_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbNum
        '
        Me.cmbNum.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNum.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNum.Location = New System.Drawing.Point(256, 48)
        Me.cmbNum.Name = "cmbNum"
        Me.cmbNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNum.Size = New System.Drawing.Size(129, 22)
        Me.cmbNum.TabIndex = 6
        '
        'cmbJust
        '
        Me.cmbJust.BackColor = System.Drawing.SystemColors.Window
        Me.cmbJust.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbJust.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbJust.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbJust.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbJust.Location = New System.Drawing.Point(96, 48)
        Me.cmbJust.Name = "cmbJust"
        Me.cmbJust.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbJust.Size = New System.Drawing.Size(97, 22)
        Me.cmbJust.TabIndex = 5
        '
        'cmbCASSE
        '
        Me.cmbCASSE.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCASSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCASSE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCASSE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCASSE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCASSE.Location = New System.Drawing.Point(96, 75)
        Me.cmbCASSE.Name = "cmbCASSE"
        Me.cmbCASSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCASSE.Size = New System.Drawing.Size(145, 22)
        Me.cmbCASSE.TabIndex = 4
        '
        'txtNxtNumTit
        '
        Me.txtNxtNumTit.AcceptsReturn = True
        Me.txtNxtNumTit.BackColor = System.Drawing.SystemColors.Window
        Me.txtNxtNumTit.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNxtNumTit.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNxtNumTit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNxtNumTit.Location = New System.Drawing.Point(520, 48)
        Me.txtNxtNumTit.MaxLength = 0
        Me.txtNxtNumTit.Name = "txtNxtNumTit"
        Me.txtNxtNumTit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNxtNumTit.Size = New System.Drawing.Size(41, 20)
        Me.txtNxtNumTit.TabIndex = 3
        Me.txtNxtNumTit.Text = "1"
        '
        '_lblStyleLabel_0
        '
        Me._lblStyleLabel_0.BackColor = System.Drawing.Color.Transparent
        Me._lblStyleLabel_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblStyleLabel_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblStyleLabel_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStyleLabel.SetIndex(Me._lblStyleLabel_0, CType(0, Short))
        Me._lblStyleLabel_0.Location = New System.Drawing.Point(9, 22)
        Me._lblStyleLabel_0.Name = "_lblStyleLabel_0"
        Me._lblStyleLabel_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblStyleLabel_0.Size = New System.Drawing.Size(41, 17)
        Me._lblStyleLabel_0.TabIndex = 15
        Me._lblStyleLabel_0.Text = "Style:"
        '
        '_Label4_0
        '
        Me._Label4_0.BackColor = System.Drawing.Color.Transparent
        Me._Label4_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.SetIndex(Me._Label4_0, CType(0, Short))
        Me._Label4_0.Location = New System.Drawing.Point(9, 51)
        Me._Label4_0.Name = "_Label4_0"
        Me._Label4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_0.Size = New System.Drawing.Size(81, 17)
        Me._Label4_0.TabIndex = 14
        Me._Label4_0.Text = "Justification:"
        '
        '_lblDETAIL_0
        '
        Me._lblDETAIL_0.BackColor = System.Drawing.Color.Transparent
        Me._lblDETAIL_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblDETAIL_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDETAIL_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDETAIL_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDETAIL.SetIndex(Me._lblDETAIL_0, CType(0, Short))
        Me._lblDETAIL_0.Location = New System.Drawing.Point(56, 19)
        Me._lblDETAIL_0.Name = "_lblDETAIL_0"
        Me._lblDETAIL_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDETAIL_0.Size = New System.Drawing.Size(305, 20)
        Me._lblDETAIL_0.TabIndex = 13
        '
        '_lblRETRAIT_0
        '
        Me._lblRETRAIT_0.BackColor = System.Drawing.Color.Transparent
        Me._lblRETRAIT_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRETRAIT_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblRETRAIT_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRETRAIT.SetIndex(Me._lblRETRAIT_0, CType(0, Short))
        Me._lblRETRAIT_0.Location = New System.Drawing.Point(432, 22)
        Me._lblRETRAIT_0.Name = "_lblRETRAIT_0"
        Me._lblRETRAIT_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRETRAIT_0.Size = New System.Drawing.Size(137, 17)
        Me._lblRETRAIT_0.TabIndex = 12
        Me._lblRETRAIT_0.Text = "Retrait / Gauche (mm):"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(200, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(50, 16)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Numéros:"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 78)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(66, 20)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Majuscules:"
        '
        'lblNxtNumTit
        '
        Me.lblNxtNumTit.BackColor = System.Drawing.Color.Transparent
        Me.lblNxtNumTit.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNxtNumTit.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNxtNumTit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNxtNumTit.Location = New System.Drawing.Point(409, 51)
        Me.lblNxtNumTit.Name = "lblNxtNumTit"
        Me.lblNxtNumTit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNxtNumTit.Size = New System.Drawing.Size(105, 13)
        Me.lblNxtNumTit.TabIndex = 9
        Me.lblNxtNumTit.Text = "Prochain n° titre:"
        '
        '_lblCOLOR_0
        '
        Me._lblCOLOR_0.BackColor = System.Drawing.Color.Transparent
        Me._lblCOLOR_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblCOLOR_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblCOLOR_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblCOLOR_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCOLOR.SetIndex(Me._lblCOLOR_0, CType(0, Short))
        Me._lblCOLOR_0.Location = New System.Drawing.Point(368, 19)
        Me._lblCOLOR_0.Name = "_lblCOLOR_0"
        Me._lblCOLOR_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblCOLOR_0.Size = New System.Drawing.Size(54, 20)
        Me._lblCOLOR_0.TabIndex = 8
        '
        '_Frame1_1
        '
        Me._Frame1_1.BackColor = System.Drawing.Color.Transparent
        Me._Frame1_1.Controls.Add(Me._txtRETRAIT_1)
        Me._Frame1_1.Controls.Add(Me._lblDETAIL_1)
        Me._Frame1_1.Controls.Add(Me._lblStyleLabel_1)
        Me._Frame1_1.Controls.Add(Me._lblRETRAIT_1)
        Me._Frame1_1.Controls.Add(Me._lblCOLOR_1)
        Me._Frame1_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.SetIndex(Me._Frame1_1, CType(1, Short))
        Me._Frame1_1.Location = New System.Drawing.Point(4, 123)
        Me._Frame1_1.Name = "_Frame1_1"
        Me._Frame1_1.Padding = New System.Windows.Forms.Padding(0)
        Me._Frame1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_1.Size = New System.Drawing.Size(625, 56)
        Me._Frame1_1.TabIndex = 16
        Me._Frame1_1.TabStop = False
        Me._Frame1_1.Text = "TEXTES"
        '
        '_txtRETRAIT_1
        '
        Me._txtRETRAIT_1.AcceptsReturn = True
        Me._txtRETRAIT_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtRETRAIT_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRETRAIT_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRETRAIT_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRETRAIT.SetIndex(Me._txtRETRAIT_1, CType(1, Short))
        Me._txtRETRAIT_1.Location = New System.Drawing.Point(568, 24)
        Me._txtRETRAIT_1.MaxLength = 0
        Me._txtRETRAIT_1.Name = "_txtRETRAIT_1"
        Me._txtRETRAIT_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRETRAIT_1.Size = New System.Drawing.Size(49, 20)
        Me._txtRETRAIT_1.TabIndex = 17
        Me._txtRETRAIT_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_lblDETAIL_1
        '
        Me._lblDETAIL_1.BackColor = System.Drawing.Color.Transparent
        Me._lblDETAIL_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblDETAIL_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDETAIL_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDETAIL_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDETAIL.SetIndex(Me._lblDETAIL_1, CType(1, Short))
        Me._lblDETAIL_1.Location = New System.Drawing.Point(56, 24)
        Me._lblDETAIL_1.Name = "_lblDETAIL_1"
        Me._lblDETAIL_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDETAIL_1.Size = New System.Drawing.Size(305, 20)
        Me._lblDETAIL_1.TabIndex = 21
        '
        '_lblStyleLabel_1
        '
        Me._lblStyleLabel_1.BackColor = System.Drawing.Color.Transparent
        Me._lblStyleLabel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblStyleLabel_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblStyleLabel_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStyleLabel.SetIndex(Me._lblStyleLabel_1, CType(1, Short))
        Me._lblStyleLabel_1.Location = New System.Drawing.Point(9, 27)
        Me._lblStyleLabel_1.Name = "_lblStyleLabel_1"
        Me._lblStyleLabel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblStyleLabel_1.Size = New System.Drawing.Size(41, 17)
        Me._lblStyleLabel_1.TabIndex = 20
        Me._lblStyleLabel_1.Text = "Style:"
        '
        '_lblRETRAIT_1
        '
        Me._lblRETRAIT_1.BackColor = System.Drawing.Color.Transparent
        Me._lblRETRAIT_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRETRAIT_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblRETRAIT_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRETRAIT.SetIndex(Me._lblRETRAIT_1, CType(1, Short))
        Me._lblRETRAIT_1.Location = New System.Drawing.Point(432, 27)
        Me._lblRETRAIT_1.Name = "_lblRETRAIT_1"
        Me._lblRETRAIT_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRETRAIT_1.Size = New System.Drawing.Size(161, 17)
        Me._lblRETRAIT_1.TabIndex = 19
        Me._lblRETRAIT_1.Text = "Retrait / Gauche (mm):"
        '
        '_lblCOLOR_1
        '
        Me._lblCOLOR_1.BackColor = System.Drawing.Color.Transparent
        Me._lblCOLOR_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblCOLOR_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblCOLOR_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblCOLOR_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCOLOR.SetIndex(Me._lblCOLOR_1, CType(1, Short))
        Me._lblCOLOR_1.Location = New System.Drawing.Point(368, 24)
        Me._lblCOLOR_1.Name = "_lblCOLOR_1"
        Me._lblCOLOR_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblCOLOR_1.Size = New System.Drawing.Size(54, 20)
        Me._lblCOLOR_1.TabIndex = 18
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage1.Controls.Add(Me.ImgApercu)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(640, 267)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Aperçu NdC"
        Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
        '
        'ImgApercu
        '
        Me.ImgApercu.BackColor = System.Drawing.SystemColors.Control
        Me.ImgApercu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ImgApercu.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgApercu.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImgApercu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ImgApercu.Location = New System.Drawing.Point(4, 3)
        Me.ImgApercu.Name = "ImgApercu"
        Me.ImgApercu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ImgApercu.Size = New System.Drawing.Size(633, 257)
        Me.ImgApercu.TabIndex = 1
        Me.ImgApercu.TabStop = False
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage2.Controls.Add(Me.Frame2)
        Me._SSTab1_TabPage2.Controls.Add(Me.Frame3)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(640, 267)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "Imprimantes"
        Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.chk_AutoDetection_PrinterPDF)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.cmbRTF_PDFPrinter)
        Me.Frame2.Controls.Add(Me.chkUseDefaultPrinter)
        Me.Frame2.Controls.Add(Me.cmbIMPR_GRAPH)
        Me.Frame2.Controls.Add(Me.cmbIMPR_TXT)
        Me.Frame2.Controls.Add(Me.lblDefaultPrinter_Name)
        Me.Frame2.Controls.Add(Me.lblIMPR_GRAPH)
        Me.Frame2.Controls.Add(Me.lblIMPR_TXT)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(4, 106)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(625, 153)
        Me.Frame2.TabIndex = 40
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Choix des imprimantes"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(107, 14)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "export RTF vers PDF"
        '
        'cmbRTF_PDFPrinter
        '
        Me.cmbRTF_PDFPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRTF_PDFPrinter.FormattingEnabled = True
        Me.cmbRTF_PDFPrinter.Location = New System.Drawing.Point(126, 16)
        Me.cmbRTF_PDFPrinter.Name = "cmbRTF_PDFPrinter"
        Me.cmbRTF_PDFPrinter.Size = New System.Drawing.Size(402, 22)
        Me.cmbRTF_PDFPrinter.TabIndex = 48
        '
        'chkUseDefaultPrinter
        '
        Me.chkUseDefaultPrinter.AutoSize = True
        Me.chkUseDefaultPrinter.BackColor = System.Drawing.Color.Transparent
        Me.chkUseDefaultPrinter.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUseDefaultPrinter.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseDefaultPrinter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUseDefaultPrinter.Location = New System.Drawing.Point(15, 58)
        Me.chkUseDefaultPrinter.Name = "chkUseDefaultPrinter"
        Me.chkUseDefaultPrinter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUseDefaultPrinter.Size = New System.Drawing.Size(169, 18)
        Me.chkUseDefaultPrinter.TabIndex = 45
        Me.chkUseDefaultPrinter.Tag = "USE_DEFAULT_PRINTER"
        Me.chkUseDefaultPrinter.Text = "Utiliser l'imprimante par défaut"
        Me.chkUseDefaultPrinter.UseVisualStyleBackColor = False
        '
        'cmbIMPR_GRAPH
        '
        Me.cmbIMPR_GRAPH.BackColor = System.Drawing.SystemColors.Window
        Me.cmbIMPR_GRAPH.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbIMPR_GRAPH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIMPR_GRAPH.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIMPR_GRAPH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbIMPR_GRAPH.Location = New System.Drawing.Point(111, 123)
        Me.cmbIMPR_GRAPH.Name = "cmbIMPR_GRAPH"
        Me.cmbIMPR_GRAPH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbIMPR_GRAPH.Size = New System.Drawing.Size(417, 22)
        Me.cmbIMPR_GRAPH.TabIndex = 44
        Me.cmbIMPR_GRAPH.Tag = "IMPR_GRAPH"
        '
        'cmbIMPR_TXT
        '
        Me.cmbIMPR_TXT.BackColor = System.Drawing.SystemColors.Window
        Me.cmbIMPR_TXT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbIMPR_TXT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIMPR_TXT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIMPR_TXT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbIMPR_TXT.Location = New System.Drawing.Point(111, 99)
        Me.cmbIMPR_TXT.Name = "cmbIMPR_TXT"
        Me.cmbIMPR_TXT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbIMPR_TXT.Size = New System.Drawing.Size(417, 22)
        Me.cmbIMPR_TXT.TabIndex = 41
        Me.cmbIMPR_TXT.Tag = "IMPR_TXT"
        '
        'lblDefaultPrinter_Name
        '
        Me.lblDefaultPrinter_Name.AutoSize = True
        Me.lblDefaultPrinter_Name.BackColor = System.Drawing.Color.Transparent
        Me.lblDefaultPrinter_Name.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDefaultPrinter_Name.Enabled = False
        Me.lblDefaultPrinter_Name.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefaultPrinter_Name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDefaultPrinter_Name.Location = New System.Drawing.Point(12, 79)
        Me.lblDefaultPrinter_Name.Name = "lblDefaultPrinter_Name"
        Me.lblDefaultPrinter_Name.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDefaultPrinter_Name.Size = New System.Drawing.Size(39, 14)
        Me.lblDefaultPrinter_Name.TabIndex = 47
        Me.lblDefaultPrinter_Name.Text = "Label3"
        '
        'lblIMPR_GRAPH
        '
        Me.lblIMPR_GRAPH.AutoSize = True
        Me.lblIMPR_GRAPH.BackColor = System.Drawing.Color.Transparent
        Me.lblIMPR_GRAPH.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIMPR_GRAPH.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIMPR_GRAPH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIMPR_GRAPH.Location = New System.Drawing.Point(12, 126)
        Me.lblIMPR_GRAPH.Name = "lblIMPR_GRAPH"
        Me.lblIMPR_GRAPH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIMPR_GRAPH.Size = New System.Drawing.Size(63, 14)
        Me.lblIMPR_GRAPH.TabIndex = 43
        Me.lblIMPR_GRAPH.Text = "Graphiques"
        '
        'lblIMPR_TXT
        '
        Me.lblIMPR_TXT.AutoSize = True
        Me.lblIMPR_TXT.BackColor = System.Drawing.Color.Transparent
        Me.lblIMPR_TXT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIMPR_TXT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIMPR_TXT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIMPR_TXT.Location = New System.Drawing.Point(12, 102)
        Me.lblIMPR_TXT.Name = "lblIMPR_TXT"
        Me.lblIMPR_TXT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIMPR_TXT.Size = New System.Drawing.Size(81, 14)
        Me.lblIMPR_TXT.TabIndex = 42
        Me.lblIMPR_TXT.Text = "Notes de calcul"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.Color.Transparent
        Me.Frame3.Controls.Add(Me.txtRepChapitr2)
        Me.Frame3.Controls.Add(Me.txtRepChapitre)
        Me.Frame3.Controls.Add(Me.txtMARI)
        Me.Frame3.Controls.Add(Me.txtMARS)
        Me.Frame3.Controls.Add(Me.txtMARD)
        Me.Frame3.Controls.Add(Me.txtMARG)
        Me.Frame3.Controls.Add(Me.chkENTETE)
        Me.Frame3.Controls.Add(Me.chkEntDATE)
        Me.Frame3.Controls.Add(Me.chkEntTIME)
        Me.Frame3.Controls.Add(Me.chkEntFIC)
        Me.Frame3.Controls.Add(Me.chkEntNuPag)
        Me.Frame3.Controls.Add(Me.txtNxtNumPag)
        Me.Frame3.Controls.Add(Me.Label7)
        Me.Frame3.Controls.Add(Me.Label3)
        Me.Frame3.Controls.Add(Me._Label2_5)
        Me.Frame3.Controls.Add(Me._Label2_4)
        Me.Frame3.Controls.Add(Me._Label2_3)
        Me.Frame3.Controls.Add(Me._Label2_2)
        Me.Frame3.Controls.Add(Me.lblNxtNumPag)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(3, 3)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(625, 97)
        Me.Frame3.TabIndex = 22
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "PAGES"
        '
        'txtRepChapitr2
        '
        Me.txtRepChapitr2.AcceptsReturn = True
        Me.txtRepChapitr2.BackColor = System.Drawing.SystemColors.Window
        Me.txtRepChapitr2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRepChapitr2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRepChapitr2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRepChapitr2.Location = New System.Drawing.Point(535, 67)
        Me.txtRepChapitr2.MaxLength = 0
        Me.txtRepChapitr2.Name = "txtRepChapitr2"
        Me.txtRepChapitr2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRepChapitr2.Size = New System.Drawing.Size(57, 20)
        Me.txtRepChapitr2.TabIndex = 48
        '
        'txtRepChapitre
        '
        Me.txtRepChapitre.AcceptsReturn = True
        Me.txtRepChapitre.BackColor = System.Drawing.SystemColors.Window
        Me.txtRepChapitre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRepChapitre.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRepChapitre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRepChapitre.Location = New System.Drawing.Point(138, 67)
        Me.txtRepChapitre.MaxLength = 0
        Me.txtRepChapitre.Name = "txtRepChapitre"
        Me.txtRepChapitre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRepChapitre.Size = New System.Drawing.Size(81, 20)
        Me.txtRepChapitre.TabIndex = 46
        '
        'txtMARI
        '
        Me.txtMARI.AcceptsReturn = True
        Me.txtMARI.BackColor = System.Drawing.SystemColors.Window
        Me.txtMARI.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMARI.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMARI.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMARI.Location = New System.Drawing.Point(397, 16)
        Me.txtMARI.MaxLength = 0
        Me.txtMARI.Name = "txtMARI"
        Me.txtMARI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMARI.Size = New System.Drawing.Size(41, 20)
        Me.txtMARI.TabIndex = 32
        Me.txtMARI.Text = "Text1"
        '
        'txtMARS
        '
        Me.txtMARS.AcceptsReturn = True
        Me.txtMARS.BackColor = System.Drawing.SystemColors.Window
        Me.txtMARS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMARS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMARS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMARS.Location = New System.Drawing.Point(284, 16)
        Me.txtMARS.MaxLength = 0
        Me.txtMARS.Name = "txtMARS"
        Me.txtMARS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMARS.Size = New System.Drawing.Size(41, 20)
        Me.txtMARS.TabIndex = 31
        Me.txtMARS.Text = "Text1"
        '
        'txtMARD
        '
        Me.txtMARD.AcceptsReturn = True
        Me.txtMARD.BackColor = System.Drawing.SystemColors.Window
        Me.txtMARD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMARD.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMARD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMARD.Location = New System.Drawing.Point(515, 16)
        Me.txtMARD.MaxLength = 0
        Me.txtMARD.Name = "txtMARD"
        Me.txtMARD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMARD.Size = New System.Drawing.Size(41, 20)
        Me.txtMARD.TabIndex = 30
        Me.txtMARD.Text = "Text1"
        '
        'txtMARG
        '
        Me.txtMARG.AcceptsReturn = True
        Me.txtMARG.BackColor = System.Drawing.SystemColors.Window
        Me.txtMARG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMARG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMARG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMARG.Location = New System.Drawing.Point(144, 16)
        Me.txtMARG.MaxLength = 0
        Me.txtMARG.Name = "txtMARG"
        Me.txtMARG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMARG.Size = New System.Drawing.Size(41, 20)
        Me.txtMARG.TabIndex = 29
        Me.txtMARG.Text = "Text1"
        '
        'chkENTETE
        '
        Me.chkENTETE.BackColor = System.Drawing.Color.Transparent
        Me.chkENTETE.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkENTETE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkENTETE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkENTETE.Location = New System.Drawing.Point(10, 43)
        Me.chkENTETE.Name = "chkENTETE"
        Me.chkENTETE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkENTETE.Size = New System.Drawing.Size(65, 17)
        Me.chkENTETE.TabIndex = 28
        Me.chkENTETE.Text = "Entete:"
        Me.chkENTETE.UseVisualStyleBackColor = False
        '
        'chkEntDATE
        '
        Me.chkEntDATE.BackColor = System.Drawing.Color.Transparent
        Me.chkEntDATE.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkEntDATE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEntDATE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEntDATE.Location = New System.Drawing.Point(75, 43)
        Me.chkEntDATE.Name = "chkEntDATE"
        Me.chkEntDATE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkEntDATE.Size = New System.Drawing.Size(57, 17)
        Me.chkEntDATE.TabIndex = 27
        Me.chkEntDATE.Text = "Date"
        Me.chkEntDATE.UseVisualStyleBackColor = False
        '
        'chkEntTIME
        '
        Me.chkEntTIME.BackColor = System.Drawing.Color.Transparent
        Me.chkEntTIME.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkEntTIME.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEntTIME.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEntTIME.Location = New System.Drawing.Point(136, 43)
        Me.chkEntTIME.Name = "chkEntTIME"
        Me.chkEntTIME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkEntTIME.Size = New System.Drawing.Size(57, 17)
        Me.chkEntTIME.TabIndex = 26
        Me.chkEntTIME.Text = "Heure"
        Me.chkEntTIME.UseVisualStyleBackColor = False
        '
        'chkEntFIC
        '
        Me.chkEntFIC.BackColor = System.Drawing.Color.Transparent
        Me.chkEntFIC.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkEntFIC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEntFIC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEntFIC.Location = New System.Drawing.Point(207, 43)
        Me.chkEntFIC.Name = "chkEntFIC"
        Me.chkEntFIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkEntFIC.Size = New System.Drawing.Size(97, 17)
        Me.chkEntFIC.TabIndex = 25
        Me.chkEntFIC.Text = "Nom Fichier"
        Me.chkEntFIC.UseVisualStyleBackColor = False
        '
        'chkEntNuPag
        '
        Me.chkEntNuPag.BackColor = System.Drawing.Color.Transparent
        Me.chkEntNuPag.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkEntNuPag.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEntNuPag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEntNuPag.Location = New System.Drawing.Point(305, 43)
        Me.chkEntNuPag.Name = "chkEntNuPag"
        Me.chkEntNuPag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkEntNuPag.Size = New System.Drawing.Size(135, 17)
        Me.chkEntNuPag.TabIndex = 24
        Me.chkEntNuPag.Text = "n° pages"
        Me.chkEntNuPag.UseVisualStyleBackColor = False
        '
        'txtNxtNumPag
        '
        Me.txtNxtNumPag.AcceptsReturn = True
        Me.txtNxtNumPag.BackColor = System.Drawing.SystemColors.Window
        Me.txtNxtNumPag.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNxtNumPag.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNxtNumPag.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNxtNumPag.Location = New System.Drawing.Point(354, 67)
        Me.txtNxtNumPag.MaxLength = 0
        Me.txtNxtNumPag.Name = "txtNxtNumPag"
        Me.txtNxtNumPag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNxtNumPag.Size = New System.Drawing.Size(41, 20)
        Me.txtNxtNumPag.TabIndex = 23
        Me.txtNxtNumPag.Text = "1"
        Me.txtNxtNumPag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(418, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(111, 14)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "suffixe de n° de page"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(10, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(111, 14)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "préfixe de n° de page"
        '
        '_Label2_5
        '
        Me._Label2_5.AutoSize = True
        Me._Label2_5.BackColor = System.Drawing.Color.Transparent
        Me._Label2_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_5, CType(5, Short))
        Me._Label2_5.Location = New System.Drawing.Point(338, 19)
        Me._Label2_5.Name = "_Label2_5"
        Me._Label2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_5.Size = New System.Drawing.Size(53, 14)
        Me._Label2_5.TabIndex = 37
        Me._Label2_5.Text = "Inférieure"
        '
        '_Label2_4
        '
        Me._Label2_4.AutoSize = True
        Me._Label2_4.BackColor = System.Drawing.Color.Transparent
        Me._Label2_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_4, CType(4, Short))
        Me._Label2_4.Location = New System.Drawing.Point(218, 19)
        Me._Label2_4.Name = "_Label2_4"
        Me._Label2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_4.Size = New System.Drawing.Size(60, 14)
        Me._Label2_4.TabIndex = 36
        Me._Label2_4.Text = "Supérieure"
        '
        '_Label2_3
        '
        Me._Label2_3.AutoSize = True
        Me._Label2_3.BackColor = System.Drawing.Color.Transparent
        Me._Label2_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_3, CType(3, Short))
        Me._Label2_3.Location = New System.Drawing.Point(10, 19)
        Me._Label2_3.Name = "_Label2_3"
        Me._Label2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_3.Size = New System.Drawing.Size(128, 14)
        Me._Label2_3.TabIndex = 35
        Me._Label2_3.Text = "MARGES (mm) :  Gauche"
        '
        '_Label2_2
        '
        Me._Label2_2.AutoSize = True
        Me._Label2_2.BackColor = System.Drawing.Color.Transparent
        Me._Label2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_2, CType(2, Short))
        Me._Label2_2.Location = New System.Drawing.Point(474, 19)
        Me._Label2_2.Name = "_Label2_2"
        Me._Label2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_2.Size = New System.Drawing.Size(35, 14)
        Me._Label2_2.TabIndex = 34
        Me._Label2_2.Text = "Droite"
        '
        'lblNxtNumPag
        '
        Me.lblNxtNumPag.AutoSize = True
        Me.lblNxtNumPag.BackColor = System.Drawing.Color.Transparent
        Me.lblNxtNumPag.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNxtNumPag.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNxtNumPag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNxtNumPag.Location = New System.Drawing.Point(236, 70)
        Me.lblNxtNumPag.Name = "lblNxtNumPag"
        Me.lblNxtNumPag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNxtNumPag.Size = New System.Drawing.Size(89, 14)
        Me.lblNxtNumPag.TabIndex = 33
        Me.lblNxtNumPag.Text = "Prochain n° page"
        '
        'txtCLIENT
        '
        Me.txtCLIENT.AcceptsReturn = True
        Me.txtCLIENT.BackColor = System.Drawing.SystemColors.Window
        Me.txtCLIENT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCLIENT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCLIENT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCLIENT.Location = New System.Drawing.Point(383, 1)
        Me.txtCLIENT.MaxLength = 0
        Me.txtCLIENT.Name = "txtCLIENT"
        Me.txtCLIENT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCLIENT.Size = New System.Drawing.Size(265, 20)
        Me.txtCLIENT.TabIndex = 38
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(288, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(89, 14)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "Nom du projeteur"
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(152, 4)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 1
        Me.imgAIDE.TabStop = False
        '
        'imgIMPR
        '
        Me.imgIMPR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgIMPR.Location = New System.Drawing.Point(72, 4)
        Me.imgIMPR.Name = "imgIMPR"
        Me.imgIMPR.Size = New System.Drawing.Size(25, 25)
        Me.imgIMPR.TabIndex = 2
        Me.imgIMPR.TabStop = False
        '
        'imgOK
        '
        Me.imgOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOK.Location = New System.Drawing.Point(40, 4)
        Me.imgOK.Name = "imgOK"
        Me.imgOK.Size = New System.Drawing.Size(25, 25)
        Me.imgOK.TabIndex = 3
        Me.imgOK.TabStop = False
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(8, 4)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgQUIT.TabIndex = 4
        Me.imgQUIT.TabStop = False
        '
        'chk_AutoDetection_PrinterPDF
        '
        Me.chk_AutoDetection_PrinterPDF.AutoSize = True
        Me.chk_AutoDetection_PrinterPDF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_AutoDetection_PrinterPDF.ForeColor = System.Drawing.Color.Red
        Me.chk_AutoDetection_PrinterPDF.Location = New System.Drawing.Point(126, 44)
        Me.chk_AutoDetection_PrinterPDF.Name = "chk_AutoDetection_PrinterPDF"
        Me.chk_AutoDetection_PrinterPDF.Size = New System.Drawing.Size(230, 18)
        Me.chk_AutoDetection_PrinterPDF.TabIndex = 50
        Me.chk_AutoDetection_PrinterPDF.Text = "détection automatique au démarrage"
        Me.ToolTip1.SetToolTip(Me.chk_AutoDetection_PrinterPDF, "cette détection peut ralentir le démarrage de Melody")
        Me.chk_AutoDetection_PrinterPDF.UseVisualStyleBackColor = True
        '
        'Cfg_Ed
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(649, 334)
        Me.ControlBox = False
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.txtCLIENT)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.imgIMPR)
        Me.Controls.Add(Me.imgOK)
        Me.Controls.Add(Me.imgQUIT)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(22, 269)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Cfg_Ed"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "FONT_1"
        Me.Text = "éditer - options format txt"
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._Frame1_0.ResumeLayout(False)
        Me._Frame1_0.PerformLayout()
        Me._Frame1_1.ResumeLayout(False)
        Me._Frame1_1.PerformLayout()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        CType(Me.ImgApercu, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCOLOR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDETAIL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRETRAIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStyleLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRETRAIT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbRTF_PDFPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents chk_AutoDetection_PrinterPDF As System.Windows.Forms.CheckBox
#End Region
End Class
