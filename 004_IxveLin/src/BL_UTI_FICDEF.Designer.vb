Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL_UTI_FICDEF
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents cmbUTI2_A09_Fic_BrdC As System.Windows.Forms.ComboBox
	Public WithEvents cmbUTI2_A09_Fic_BrdR As System.Windows.Forms.ComboBox
	Public WithEvents cmbUTI2_A02_Fic_PiedsENC As System.Windows.Forms.ComboBox
	Public WithEvents cmbUTI2_A02_Fic_PiedsART As System.Windows.Forms.ComboBox
	Public WithEvents cmbUTI2_A07_Fic_Autres As System.Windows.Forms.ComboBox
	Public WithEvents cmbUTI2_A07_Fic_Faitages As System.Windows.Forms.ComboBox
	Public WithEvents cmbUTI2_A03_DEFAULTFILE As System.Windows.Forms.ComboBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblUTI2_ENC_POUPOU As System.Windows.Forms.Label
	Public WithEvents lblUTI2_ART_POUPOT As System.Windows.Forms.Label
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
	Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmbUTI2_A09_Fic_BrdC = New System.Windows.Forms.ComboBox
		Me.cmbUTI2_A09_Fic_BrdR = New System.Windows.Forms.ComboBox
		Me.cmbUTI2_A02_Fic_PiedsENC = New System.Windows.Forms.ComboBox
		Me.cmbUTI2_A02_Fic_PiedsART = New System.Windows.Forms.ComboBox
		Me.cmbUTI2_A07_Fic_Autres = New System.Windows.Forms.ComboBox
		Me.cmbUTI2_A07_Fic_Faitages = New System.Windows.Forms.ComboBox
		Me.cmbUTI2_A03_DEFAULTFILE = New System.Windows.Forms.ComboBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblUTI2_ENC_POUPOU = New System.Windows.Forms.Label
		Me.lblUTI2_ART_POUPOT = New System.Windows.Forms.Label
		Me.imgVALIDER = New System.Windows.Forms.PictureBox
		Me.imgQUITTER = New System.Windows.Forms.PictureBox
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmbUTI2_A09_Fic_BrdC
		'
		Me.cmbUTI2_A09_Fic_BrdC.BackColor = System.Drawing.SystemColors.Window
		Me.cmbUTI2_A09_Fic_BrdC.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbUTI2_A09_Fic_BrdC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbUTI2_A09_Fic_BrdC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbUTI2_A09_Fic_BrdC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbUTI2_A09_Fic_BrdC.Location = New System.Drawing.Point(144, 264)
		Me.cmbUTI2_A09_Fic_BrdC.Name = "cmbUTI2_A09_Fic_BrdC"
		Me.cmbUTI2_A09_Fic_BrdC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbUTI2_A09_Fic_BrdC.Size = New System.Drawing.Size(161, 22)
		Me.cmbUTI2_A09_Fic_BrdC.TabIndex = 16
		'
		'cmbUTI2_A09_Fic_BrdR
		'
		Me.cmbUTI2_A09_Fic_BrdR.BackColor = System.Drawing.SystemColors.Window
		Me.cmbUTI2_A09_Fic_BrdR.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbUTI2_A09_Fic_BrdR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbUTI2_A09_Fic_BrdR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbUTI2_A09_Fic_BrdR.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbUTI2_A09_Fic_BrdR.Location = New System.Drawing.Point(144, 240)
		Me.cmbUTI2_A09_Fic_BrdR.Name = "cmbUTI2_A09_Fic_BrdR"
		Me.cmbUTI2_A09_Fic_BrdR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbUTI2_A09_Fic_BrdR.Size = New System.Drawing.Size(161, 22)
		Me.cmbUTI2_A09_Fic_BrdR.TabIndex = 15
		'
		'cmbUTI2_A02_Fic_PiedsENC
		'
		Me.cmbUTI2_A02_Fic_PiedsENC.BackColor = System.Drawing.SystemColors.Window
		Me.cmbUTI2_A02_Fic_PiedsENC.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbUTI2_A02_Fic_PiedsENC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbUTI2_A02_Fic_PiedsENC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbUTI2_A02_Fic_PiedsENC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbUTI2_A02_Fic_PiedsENC.Location = New System.Drawing.Point(144, 120)
		Me.cmbUTI2_A02_Fic_PiedsENC.Name = "cmbUTI2_A02_Fic_PiedsENC"
		Me.cmbUTI2_A02_Fic_PiedsENC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbUTI2_A02_Fic_PiedsENC.Size = New System.Drawing.Size(161, 22)
		Me.cmbUTI2_A02_Fic_PiedsENC.TabIndex = 9
		'
		'cmbUTI2_A02_Fic_PiedsART
		'
		Me.cmbUTI2_A02_Fic_PiedsART.BackColor = System.Drawing.SystemColors.Window
		Me.cmbUTI2_A02_Fic_PiedsART.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbUTI2_A02_Fic_PiedsART.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbUTI2_A02_Fic_PiedsART.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbUTI2_A02_Fic_PiedsART.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbUTI2_A02_Fic_PiedsART.Location = New System.Drawing.Point(144, 96)
		Me.cmbUTI2_A02_Fic_PiedsART.Name = "cmbUTI2_A02_Fic_PiedsART"
		Me.cmbUTI2_A02_Fic_PiedsART.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbUTI2_A02_Fic_PiedsART.Size = New System.Drawing.Size(161, 22)
		Me.cmbUTI2_A02_Fic_PiedsART.TabIndex = 8
		'
		'cmbUTI2_A07_Fic_Autres
		'
		Me.cmbUTI2_A07_Fic_Autres.BackColor = System.Drawing.SystemColors.Window
		Me.cmbUTI2_A07_Fic_Autres.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbUTI2_A07_Fic_Autres.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbUTI2_A07_Fic_Autres.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbUTI2_A07_Fic_Autres.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbUTI2_A07_Fic_Autres.Location = New System.Drawing.Point(144, 192)
		Me.cmbUTI2_A07_Fic_Autres.Name = "cmbUTI2_A07_Fic_Autres"
		Me.cmbUTI2_A07_Fic_Autres.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbUTI2_A07_Fic_Autres.Size = New System.Drawing.Size(161, 22)
		Me.cmbUTI2_A07_Fic_Autres.TabIndex = 6
		'
		'cmbUTI2_A07_Fic_Faitages
		'
		Me.cmbUTI2_A07_Fic_Faitages.BackColor = System.Drawing.SystemColors.Window
		Me.cmbUTI2_A07_Fic_Faitages.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbUTI2_A07_Fic_Faitages.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbUTI2_A07_Fic_Faitages.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbUTI2_A07_Fic_Faitages.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbUTI2_A07_Fic_Faitages.Location = New System.Drawing.Point(144, 168)
		Me.cmbUTI2_A07_Fic_Faitages.Name = "cmbUTI2_A07_Fic_Faitages"
		Me.cmbUTI2_A07_Fic_Faitages.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbUTI2_A07_Fic_Faitages.Size = New System.Drawing.Size(161, 22)
		Me.cmbUTI2_A07_Fic_Faitages.TabIndex = 3
		'
		'cmbUTI2_A03_DEFAULTFILE
		'
		Me.cmbUTI2_A03_DEFAULTFILE.BackColor = System.Drawing.SystemColors.Window
		Me.cmbUTI2_A03_DEFAULTFILE.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbUTI2_A03_DEFAULTFILE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbUTI2_A03_DEFAULTFILE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbUTI2_A03_DEFAULTFILE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbUTI2_A03_DEFAULTFILE.Location = New System.Drawing.Point(144, 56)
		Me.cmbUTI2_A03_DEFAULTFILE.Name = "cmbUTI2_A03_DEFAULTFILE"
		Me.cmbUTI2_A03_DEFAULTFILE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbUTI2_A03_DEFAULTFILE.Size = New System.Drawing.Size(161, 22)
		Me.cmbUTI2_A03_DEFAULTFILE.TabIndex = 0
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 59)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(105, 14)
		Me.Label2.TabIndex = 17
		Me.Label2.Text = "Poutres sur poteaux"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.BackColor = System.Drawing.Color.Transparent
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(5, 267)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(90, 14)
		Me.Label11.TabIndex = 14
		Me.Label11.Text = "Tubes circulaires"
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.BackColor = System.Drawing.Color.Transparent
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(5, 243)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(112, 14)
		Me.Label10.TabIndex = 13
		Me.Label10.Text = "Tubes Rectangulaires"
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.Color.Transparent
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(8, 224)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(142, 14)
		Me.Label9.TabIndex = 12
		Me.Label9.Text = "#-755#''att tube par bride"
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(8, 123)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(85, 14)
		Me.Label8.TabIndex = 11
		Me.Label8.Text = "Pieds encastrés"
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.Color.Transparent
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(8, 99)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(77, 14)
		Me.Label7.TabIndex = 10
		Me.Label7.Text = "Pieds articulés"
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(8, 80)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(102, 14)
		Me.Label6.TabIndex = 7
		Me.Label6.Text = "Pieds de poteaux"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(8, 195)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(40, 14)
		Me.Label5.TabIndex = 5
		Me.Label5.Text = "Autres"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(8, 171)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(48, 14)
		Me.Label1.TabIndex = 4
		Me.Label1.Text = "Faitages"
		'
		'lblUTI2_ENC_POUPOU
		'
		Me.lblUTI2_ENC_POUPOU.AutoSize = True
		Me.lblUTI2_ENC_POUPOU.BackColor = System.Drawing.Color.Transparent
		Me.lblUTI2_ENC_POUPOU.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUTI2_ENC_POUPOU.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblUTI2_ENC_POUPOU.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUTI2_ENC_POUPOU.Location = New System.Drawing.Point(8, 152)
		Me.lblUTI2_ENC_POUPOU.Name = "lblUTI2_ENC_POUPOU"
		Me.lblUTI2_ENC_POUPOU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUTI2_ENC_POUPOU.Size = New System.Drawing.Size(172, 14)
		Me.lblUTI2_ENC_POUPOU.TabIndex = 2
		Me.lblUTI2_ENC_POUPOU.Text = "Encastrements poutre-poutre"
		'
		'lblUTI2_ART_POUPOT
		'
		Me.lblUTI2_ART_POUPOT.AutoSize = True
		Me.lblUTI2_ART_POUPOT.BackColor = System.Drawing.Color.Transparent
		Me.lblUTI2_ART_POUPOT.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUTI2_ART_POUPOT.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblUTI2_ART_POUPOT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUTI2_ART_POUPOT.Location = New System.Drawing.Point(8, 40)
		Me.lblUTI2_ART_POUPOT.Name = "lblUTI2_ART_POUPOT"
		Me.lblUTI2_ART_POUPOT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUTI2_ART_POUPOT.Size = New System.Drawing.Size(214, 14)
		Me.lblUTI2_ART_POUPOT.TabIndex = 1
		Me.lblUTI2_ART_POUPOT.Text = "Articulations de poutres par conières"
		'
		'imgVALIDER
		'
		Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgVALIDER.Location = New System.Drawing.Point(40, 8)
		Me.imgVALIDER.Name = "imgVALIDER"
		Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
		Me.imgVALIDER.TabIndex = 18
		Me.imgVALIDER.TabStop = False
		'
		'imgQUITTER
		'
		Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgQUITTER.Location = New System.Drawing.Point(8, 8)
		Me.imgQUITTER.Name = "imgQUITTER"
		Me.imgQUITTER.Size = New System.Drawing.Size(25, 25)
		Me.imgQUITTER.TabIndex = 19
		Me.imgQUITTER.TabStop = False
		'
		'BL_UTI_FICDEF
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(318, 302)
		Me.Controls.Add(Me.cmbUTI2_A09_Fic_BrdC)
		Me.Controls.Add(Me.cmbUTI2_A09_Fic_BrdR)
		Me.Controls.Add(Me.cmbUTI2_A02_Fic_PiedsENC)
		Me.Controls.Add(Me.cmbUTI2_A02_Fic_PiedsART)
		Me.Controls.Add(Me.cmbUTI2_A07_Fic_Autres)
		Me.Controls.Add(Me.cmbUTI2_A07_Fic_Faitages)
		Me.Controls.Add(Me.cmbUTI2_A03_DEFAULTFILE)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.lblUTI2_ENC_POUPOU)
		Me.Controls.Add(Me.lblUTI2_ART_POUPOT)
		Me.Controls.Add(Me.imgVALIDER)
		Me.Controls.Add(Me.imgQUITTER)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(499, 209)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.Name = "BL_UTI_FICDEF"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Tag = "BL_UTI_FICDEF"
		Me.Text = "#-552# - Fichiers de défauts"
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
