<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PROP_FTR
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
	Public WithEvents txtVALEUR As System.Windows.Forms.TextBox
	Public WithEvents cmbCOMPA As System.Windows.Forms.ComboBox
	Public WithEvents cmbNIVEAU As System.Windows.Forms.ComboBox
	Public WithEvents txtTITRE As System.Windows.Forms.TextBox
	Public WithEvents txtCOEF As System.Windows.Forms.TextBox
	Public WithEvents imgPARCOURIR As System.Windows.Forms.PictureBox
	Public WithEvents lblTYPE As System.Windows.Forms.Label
	Public WithEvents lblNIVEAU As System.Windows.Forms.Label
	Public WithEvents lblNOM_PROP As System.Windows.Forms.Label
	Public WithEvents lblPROP As System.Windows.Forms.Label
	Public WithEvents lblCOEF As System.Windows.Forms.Label
	Public WithEvents lblTITRE As System.Windows.Forms.Label
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents ImgQuitter As System.Windows.Forms.PictureBox
    Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.txtVALEUR = New System.Windows.Forms.TextBox
		Me.cmbCOMPA = New System.Windows.Forms.ComboBox
		Me.cmbNIVEAU = New System.Windows.Forms.ComboBox
		Me.txtTITRE = New System.Windows.Forms.TextBox
		Me.txtCOEF = New System.Windows.Forms.TextBox
		Me.imgPARCOURIR = New System.Windows.Forms.PictureBox
		Me.lblTYPE = New System.Windows.Forms.Label
		Me.lblNIVEAU = New System.Windows.Forms.Label
		Me.lblNOM_PROP = New System.Windows.Forms.Label
		Me.lblPROP = New System.Windows.Forms.Label
		Me.lblCOEF = New System.Windows.Forms.Label
		Me.lblTITRE = New System.Windows.Forms.Label
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.ImgQuitter = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        CType(Me.imgPARCOURIR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtVALEUR
        '
        Me.txtVALEUR.AcceptsReturn = True
        Me.txtVALEUR.BackColor = System.Drawing.SystemColors.Window
        Me.txtVALEUR.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVALEUR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVALEUR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVALEUR.Location = New System.Drawing.Point(208, 184)
        Me.txtVALEUR.MaxLength = 0
        Me.txtVALEUR.Name = "txtVALEUR"
        Me.txtVALEUR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVALEUR.Size = New System.Drawing.Size(113, 19)
        Me.txtVALEUR.TabIndex = 10
        '
        'cmbCOMPA
        '
        Me.cmbCOMPA.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCOMPA.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCOMPA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOMPA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCOMPA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCOMPA.Location = New System.Drawing.Point(8, 184)
        Me.cmbCOMPA.Name = "cmbCOMPA"
        Me.cmbCOMPA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCOMPA.Size = New System.Drawing.Size(193, 22)
        Me.cmbCOMPA.TabIndex = 9
        '
        'cmbNIVEAU
        '
        Me.cmbNIVEAU.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNIVEAU.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNIVEAU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNIVEAU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNIVEAU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNIVEAU.Location = New System.Drawing.Point(96, 152)
        Me.cmbNIVEAU.Name = "cmbNIVEAU"
        Me.cmbNIVEAU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNIVEAU.Size = New System.Drawing.Size(105, 22)
        Me.cmbNIVEAU.TabIndex = 7
        '
        'txtTITRE
        '
        Me.txtTITRE.AcceptsReturn = True
        Me.txtTITRE.BackColor = System.Drawing.SystemColors.Window
        Me.txtTITRE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTITRE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTITRE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTITRE.Location = New System.Drawing.Point(96, 104)
        Me.txtTITRE.MaxLength = 0
        Me.txtTITRE.Name = "txtTITRE"
        Me.txtTITRE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTITRE.Size = New System.Drawing.Size(225, 19)
        Me.txtTITRE.TabIndex = 1
        '
        'txtCOEF
        '
        Me.txtCOEF.AcceptsReturn = True
        Me.txtCOEF.BackColor = System.Drawing.SystemColors.Window
        Me.txtCOEF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCOEF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCOEF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCOEF.Location = New System.Drawing.Point(96, 128)
        Me.txtCOEF.MaxLength = 0
        Me.txtCOEF.Name = "txtCOEF"
        Me.txtCOEF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCOEF.Size = New System.Drawing.Size(105, 19)
        Me.txtCOEF.TabIndex = 0
        '
        'imgPARCOURIR
        '
        Me.imgPARCOURIR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPARCOURIR.Location = New System.Drawing.Point(296, 48)
        Me.imgPARCOURIR.Name = "imgPARCOURIR"
        Me.imgPARCOURIR.Size = New System.Drawing.Size(25, 25)
        Me.imgPARCOURIR.TabIndex = 11
        Me.imgPARCOURIR.TabStop = False
        '
        'lblTYPE
        '
        Me.lblTYPE.BackColor = System.Drawing.Color.Transparent
        Me.lblTYPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTYPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTYPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTYPE.Location = New System.Drawing.Point(96, 72)
        Me.lblTYPE.Name = "lblTYPE"
        Me.lblTYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTYPE.Size = New System.Drawing.Size(193, 17)
        Me.lblTYPE.TabIndex = 8
        '
        'lblNIVEAU
        '
        Me.lblNIVEAU.AutoSize = True
        Me.lblNIVEAU.BackColor = System.Drawing.Color.Transparent
        Me.lblNIVEAU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNIVEAU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNIVEAU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNIVEAU.Location = New System.Drawing.Point(8, 152)
        Me.lblNIVEAU.Name = "lblNIVEAU"
        Me.lblNIVEAU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNIVEAU.Size = New System.Drawing.Size(40, 14)
        Me.lblNIVEAU.TabIndex = 6
        Me.lblNIVEAU.Text = "Niveau"
        '
        'lblNOM_PROP
        '
        Me.lblNOM_PROP.BackColor = System.Drawing.Color.Transparent
        Me.lblNOM_PROP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNOM_PROP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNOM_PROP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNOM_PROP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNOM_PROP.Location = New System.Drawing.Point(96, 48)
        Me.lblNOM_PROP.Name = "lblNOM_PROP"
        Me.lblNOM_PROP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNOM_PROP.Size = New System.Drawing.Size(193, 17)
        Me.lblNOM_PROP.TabIndex = 5
        '
        'lblPROP
        '
        Me.lblPROP.AutoSize = True
        Me.lblPROP.BackColor = System.Drawing.Color.Transparent
        Me.lblPROP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPROP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPROP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPROP.Location = New System.Drawing.Point(8, 48)
        Me.lblPROP.Name = "lblPROP"
        Me.lblPROP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPROP.Size = New System.Drawing.Size(50, 14)
        Me.lblPROP.TabIndex = 4
        Me.lblPROP.Text = "Propriété"
        '
        'lblCOEF
        '
        Me.lblCOEF.AutoSize = True
        Me.lblCOEF.BackColor = System.Drawing.Color.Transparent
        Me.lblCOEF.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCOEF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCOEF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCOEF.Location = New System.Drawing.Point(8, 128)
        Me.lblCOEF.Name = "lblCOEF"
        Me.lblCOEF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCOEF.Size = New System.Drawing.Size(97, 14)
        Me.lblCOEF.TabIndex = 3
        Me.lblCOEF.Text = "#-827#''Coefficient"
        '
        'lblTITRE
        '
        Me.lblTITRE.AutoSize = True
        Me.lblTITRE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITRE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTITRE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTITRE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTITRE.Location = New System.Drawing.Point(8, 104)
        Me.lblTITRE.Name = "lblTITRE"
        Me.lblTITRE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTITRE.Size = New System.Drawing.Size(66, 14)
        Me.lblTITRE.TabIndex = 2
        Me.lblTITRE.Text = "#-848#''Titre"
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(140, 8)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(21, 21)
        Me.imgAIDE.TabIndex = 12
        Me.imgAIDE.TabStop = False
        '
        'ImgQuitter
        '
        Me.ImgQuitter.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgQuitter.Location = New System.Drawing.Point(0, 0)
        Me.ImgQuitter.Name = "ImgQuitter"
        Me.ImgQuitter.Size = New System.Drawing.Size(25, 25)
        Me.ImgQuitter.TabIndex = 13
        Me.ImgQuitter.TabStop = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(40, 4)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 14
        Me.imgVALIDER.TabStop = False
        '
        'PROP_FTR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(327, 212)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtVALEUR)
        Me.Controls.Add(Me.cmbCOMPA)
        Me.Controls.Add(Me.cmbNIVEAU)
        Me.Controls.Add(Me.txtTITRE)
        Me.Controls.Add(Me.txtCOEF)
        Me.Controls.Add(Me.imgPARCOURIR)
        Me.Controls.Add(Me.lblTYPE)
        Me.Controls.Add(Me.lblNIVEAU)
        Me.Controls.Add(Me.lblNOM_PROP)
        Me.Controls.Add(Me.lblPROP)
        Me.Controls.Add(Me.lblCOEF)
        Me.Controls.Add(Me.lblTITRE)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.ImgQuitter)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(517, 113)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "PROP_FTR"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "PROP_FTR"
        Me.Text = "#-697# - Condition''Filtre"
        CType(Me.imgPARCOURIR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
