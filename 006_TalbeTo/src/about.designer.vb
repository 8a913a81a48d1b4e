<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class About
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
	Public WithEvents WELVIDEX_COM As System.Windows.Forms.Button
    Public WithEvents cmdInfoHASP As System.Windows.Forms.Button
    Public WithEvents cmdSysInfo As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents logoWELVIDEX As System.Windows.Forms.PictureBox
	Public WithEvents lblLICENCE As System.Windows.Forms.Label
	Public WithEvents lblSERIE As System.Windows.Forms.Label
	Public WithEvents lblEDITEUR As System.Windows.Forms.Label
	Public WithEvents lblAUTEUR As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.WELVIDEX_COM = New System.Windows.Forms.Button
        Me.cmdInfoHASP = New System.Windows.Forms.Button
        Me.cmdSysInfo = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.logoWELVIDEX = New System.Windows.Forms.PictureBox
		Me.lblLICENCE = New System.Windows.Forms.Label
		Me.lblSERIE = New System.Windows.Forms.Label
		Me.lblEDITEUR = New System.Windows.Forms.Label
		Me.lblAUTEUR = New System.Windows.Forms.Label
		CType(Me.logoWELVIDEX, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.WELVIDEX_COM.BackColor = System.Drawing.Color.Transparent
		Me.WELVIDEX_COM.Cursor = System.Windows.Forms.Cursors.Default
		Me.WELVIDEX_COM.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.WELVIDEX_COM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.WELVIDEX_COM.Location = New System.Drawing.Point(200, 136)
		Me.WELVIDEX_COM.Name = "WELVIDEX_COM"
		Me.WELVIDEX_COM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.WELVIDEX_COM.Size = New System.Drawing.Size(121, 27)
		Me.WELVIDEX_COM.TabIndex = 6
		Me.WELVIDEX_COM.Text = "www.welvidex.com"
		Me.WELVIDEX_COM.UseVisualStyleBackColor = False
        Me.cmdInfoHASP.BackColor = System.Drawing.Color.Transparent
        Me.cmdInfoHASP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdInfoHASP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInfoHASP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdInfoHASP.Location = New System.Drawing.Point(329, 169)
        Me.cmdInfoHASP.Name = "cmdInfoHASP"
        Me.cmdInfoHASP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdInfoHASP.Size = New System.Drawing.Size(104, 20)
        Me.cmdInfoHASP.TabIndex = 5
        Me.cmdInfoHASP.Text = "#-592# #-614#''consult protect"
        Me.cmdInfoHASP.UseVisualStyleBackColor = False
        Me.cmdSysInfo.BackColor = System.Drawing.Color.Transparent
        Me.cmdSysInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSysInfo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSysInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSysInfo.Location = New System.Drawing.Point(329, 136)
		Me.cmdSysInfo.Name = "cmdSysInfo"
		Me.cmdSysInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSysInfo.Size = New System.Drawing.Size(104, 27)
		Me.cmdSysInfo.TabIndex = 7
        Me.cmdSysInfo.Text = "&Infos  système..."
        Me.cmdSysInfo.UseVisualStyleBackColor = False
		Me.cmdOK.BackColor = System.Drawing.Color.Transparent
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(440, 136)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(85, 53)
		Me.cmdOK.TabIndex = 0
		Me.cmdOK.Text = "&OK"
		Me.cmdOK.UseVisualStyleBackColor = False
		Me.logoWELVIDEX.Cursor = System.Windows.Forms.Cursors.Default
		Me.logoWELVIDEX.Location = New System.Drawing.Point(8, 136)
		Me.logoWELVIDEX.Name = "logoWELVIDEX"
		Me.logoWELVIDEX.Size = New System.Drawing.Size(65, 53)
		Me.logoWELVIDEX.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.logoWELVIDEX.TabIndex = 10
		Me.logoWELVIDEX.TabStop = False
		Me.lblLICENCE.BackColor = System.Drawing.Color.Transparent
		Me.lblLICENCE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblLICENCE.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLICENCE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLICENCE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLICENCE.Location = New System.Drawing.Point(8, 64)
		Me.lblLICENCE.Name = "lblLICENCE"
		Me.lblLICENCE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLICENCE.Size = New System.Drawing.Size(521, 69)
		Me.lblLICENCE.TabIndex = 4
		Me.lblSERIE.BackColor = System.Drawing.Color.Transparent
		Me.lblSERIE.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSERIE.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSERIE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblSERIE.Location = New System.Drawing.Point(8, 32)
		Me.lblSERIE.Name = "lblSERIE"
		Me.lblSERIE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSERIE.Size = New System.Drawing.Size(518, 20)
		Me.lblSERIE.TabIndex = 3
		Me.lblSERIE.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblEDITEUR.AutoSize = True
		Me.lblEDITEUR.BackColor = System.Drawing.Color.Transparent
		Me.lblEDITEUR.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEDITEUR.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEDITEUR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEDITEUR.Location = New System.Drawing.Point(8, 8)
		Me.lblEDITEUR.Name = "lblEDITEUR"
		Me.lblEDITEUR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEDITEUR.Size = New System.Drawing.Size(114, 14)
		Me.lblEDITEUR.TabIndex = 1
		Me.lblEDITEUR.Text = "Concepteur et Editeur:"
		Me.lblAUTEUR.AutoSize = True
		Me.lblAUTEUR.BackColor = System.Drawing.Color.Transparent
		Me.lblAUTEUR.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAUTEUR.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAUTEUR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAUTEUR.Location = New System.Drawing.Point(144, 8)
		Me.lblAUTEUR.Name = "lblAUTEUR"
		Me.lblAUTEUR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAUTEUR.Size = New System.Drawing.Size(39, 14)
		Me.lblAUTEUR.TabIndex = 2
		Me.lblAUTEUR.Text = "Label1"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.AutoSize = True
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(535, 226)
		Me.Controls.Add(WELVIDEX_COM)
        Me.Controls.Add(cmdInfoHASP)
        Me.Controls.Add(cmdSysInfo)
		Me.Controls.Add(cmdOK)
		Me.Controls.Add(logoWELVIDEX)
		Me.Controls.Add(lblLICENCE)
		Me.Controls.Add(lblSERIE)
		Me.Controls.Add(lblEDITEUR)
		Me.Controls.Add(lblAUTEUR)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(310, 16)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "About"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Tag = "ABOUT"
		CType(Me.logoWELVIDEX, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
