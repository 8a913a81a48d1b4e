<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL_UTI_SEQ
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
	Public WithEvents lblOptEd As System.Windows.Forms.Label
	Public WithEvents imgMINI As System.Windows.Forms.PictureBox
	Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
	Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
	Public WithEvents imgVALIDE As System.Windows.Forms.PictureBox
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents cmd_Détails As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents frmOpt As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.lblOptEd = New System.Windows.Forms.Label
		Me.imgMINI = New System.Windows.Forms.PictureBox
		Me.imgMAXI = New System.Windows.Forms.PictureBox
		Me.imgQUIT = New System.Windows.Forms.PictureBox
		Me.imgVALIDE = New System.Windows.Forms.PictureBox
		Me.imgAIDE = New System.Windows.Forms.PictureBox
		Me.cmd_Détails = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
		Me.frmOpt = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
		Me.frmSeqDraw = New System.Windows.Forms.GroupBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.cmbSEQDRAW_ATT_Joint = New System.Windows.Forms.ComboBox
		Me.cmbSEQDRAW_ATT_Portal = New System.Windows.Forms.ComboBox
		Me.lblSEQDRAW_ATT_Portal = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblSEQDRAW_ATT_Joint = New System.Windows.Forms.Label
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.cmbSEQNOTE_Recap = New System.Windows.Forms.ComboBox
		Me.lblSEQNOTE_Recap = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.cmbSEQNOTE_ATT_Joint = New System.Windows.Forms.ComboBox
		Me.cmbSEQNOTE_ATT_Portal = New System.Windows.Forms.ComboBox
		Me.lblSEQNOTE_ATT_Joint = New System.Windows.Forms.Label
		Me.lblSEQNOTE_ATT_Portal = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgVALIDE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmd_Détails, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.frmOpt, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.frmSeqDraw.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'lblOptEd
		'
		Me.lblOptEd.BackColor = System.Drawing.Color.Transparent
		Me.lblOptEd.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOptEd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOptEd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOptEd.Location = New System.Drawing.Point(208, 204)
		Me.lblOptEd.Name = "lblOptEd"
		Me.lblOptEd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOptEd.Size = New System.Drawing.Size(57, 17)
		Me.lblOptEd.TabIndex = 6
		'
		'imgMINI
		'
		Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgMINI.Location = New System.Drawing.Point(184, 4)
		Me.imgMINI.Name = "imgMINI"
		Me.imgMINI.Size = New System.Drawing.Size(25, 25)
		Me.imgMINI.TabIndex = 15
		Me.imgMINI.TabStop = False
		'
		'imgMAXI
		'
		Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgMAXI.Location = New System.Drawing.Point(160, 4)
		Me.imgMAXI.Name = "imgMAXI"
		Me.imgMAXI.Size = New System.Drawing.Size(25, 25)
		Me.imgMAXI.TabIndex = 16
		Me.imgMAXI.TabStop = False
		'
		'imgQUIT
		'
		Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgQUIT.Location = New System.Drawing.Point(8, 4)
		Me.imgQUIT.Name = "imgQUIT"
		Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
		Me.imgQUIT.TabIndex = 17
		Me.imgQUIT.TabStop = False
		'
		'imgVALIDE
		'
		Me.imgVALIDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgVALIDE.Location = New System.Drawing.Point(40, 4)
		Me.imgVALIDE.Name = "imgVALIDE"
		Me.imgVALIDE.Size = New System.Drawing.Size(25, 25)
		Me.imgVALIDE.TabIndex = 18
		Me.imgVALIDE.TabStop = False
		'
		'imgAIDE
		'
		Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAIDE.Location = New System.Drawing.Point(104, 4)
		Me.imgAIDE.Name = "imgAIDE"
		Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
		Me.imgAIDE.TabIndex = 20
		Me.imgAIDE.TabStop = False
		'
		'frmSeqDraw
		'
		Me.frmSeqDraw.Controls.Add(Me.Label3)
		Me.frmSeqDraw.Controls.Add(Me.cmbSEQDRAW_ATT_Joint)
		Me.frmSeqDraw.Controls.Add(Me.cmbSEQDRAW_ATT_Portal)
		Me.frmSeqDraw.Controls.Add(Me.lblSEQDRAW_ATT_Portal)
		Me.frmSeqDraw.Controls.Add(Me.Label1)
		Me.frmSeqDraw.Controls.Add(Me.lblSEQDRAW_ATT_Joint)
		Me.frmSeqDraw.Location = New System.Drawing.Point(8, 35)
		Me.frmSeqDraw.Name = "frmSeqDraw"
		Me.frmSeqDraw.Size = New System.Drawing.Size(263, 153)
		Me.frmSeqDraw.TabIndex = 21
		Me.frmSeqDraw.TabStop = False
		Me.frmSeqDraw.Text = "#-975# #-973# RTF''sequences''dessins"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(146, 25)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(99, 14)
		Me.Label3.TabIndex = 9
		Me.Label3.Text = "#-973#''Drawings"
		'
		'cmbSEQDRAW_ATT_Joint
		'
		Me.cmbSEQDRAW_ATT_Joint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbSEQDRAW_ATT_Joint.FormattingEnabled = True
		Me.cmbSEQDRAW_ATT_Joint.Location = New System.Drawing.Point(131, 70)
		Me.cmbSEQDRAW_ATT_Joint.Name = "cmbSEQDRAW_ATT_Joint"
		Me.cmbSEQDRAW_ATT_Joint.Size = New System.Drawing.Size(114, 22)
		Me.cmbSEQDRAW_ATT_Joint.TabIndex = 6
		'
		'cmbSEQDRAW_ATT_Portal
		'
		Me.cmbSEQDRAW_ATT_Portal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbSEQDRAW_ATT_Portal.FormattingEnabled = True
		Me.cmbSEQDRAW_ATT_Portal.Location = New System.Drawing.Point(131, 42)
		Me.cmbSEQDRAW_ATT_Portal.Name = "cmbSEQDRAW_ATT_Portal"
		Me.cmbSEQDRAW_ATT_Portal.Size = New System.Drawing.Size(114, 22)
		Me.cmbSEQDRAW_ATT_Portal.TabIndex = 5
		'
		'lblSEQDRAW_ATT_Portal
		'
		Me.lblSEQDRAW_ATT_Portal.AutoSize = True
		Me.lblSEQDRAW_ATT_Portal.Location = New System.Drawing.Point(42, 45)
		Me.lblSEQDRAW_ATT_Portal.Name = "lblSEQDRAW_ATT_Portal"
		Me.lblSEQDRAW_ATT_Portal.Size = New System.Drawing.Size(79, 14)
		Me.lblSEQDRAW_ATT_Portal.TabIndex = 4
		Me.lblSEQDRAW_ATT_Portal.Text = "#-552#''portal"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(7, 25)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(164, 14)
		Me.Label1.TabIndex = 3
		Me.Label1.Text = "#-388# #-960# #-388#''j..''by''j.."
		'
		'lblSEQDRAW_ATT_Joint
		'
		Me.lblSEQDRAW_ATT_Joint.AutoSize = True
		Me.lblSEQDRAW_ATT_Joint.Location = New System.Drawing.Point(41, 73)
		Me.lblSEQDRAW_ATT_Joint.Name = "lblSEQDRAW_ATT_Joint"
		Me.lblSEQDRAW_ATT_Joint.Size = New System.Drawing.Size(94, 14)
		Me.lblSEQDRAW_ATT_Joint.TabIndex = 2
		Me.lblSEQDRAW_ATT_Joint.Text = "#-389#''attaches"
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.cmbSEQNOTE_Recap)
		Me.GroupBox1.Controls.Add(Me.lblSEQNOTE_Recap)
		Me.GroupBox1.Controls.Add(Me.Label5)
		Me.GroupBox1.Controls.Add(Me.cmbSEQNOTE_ATT_Joint)
		Me.GroupBox1.Controls.Add(Me.cmbSEQNOTE_ATT_Portal)
		Me.GroupBox1.Controls.Add(Me.lblSEQNOTE_ATT_Joint)
		Me.GroupBox1.Controls.Add(Me.lblSEQNOTE_ATT_Portal)
		Me.GroupBox1.Controls.Add(Me.Label4)
		Me.GroupBox1.Location = New System.Drawing.Point(8, 194)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(263, 128)
		Me.GroupBox1.TabIndex = 22
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "#-975# notes  RTF''sequences"
		'
		'cmbSEQNOTE_Recap
		'
		Me.cmbSEQNOTE_Recap.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbSEQNOTE_Recap.FormattingEnabled = True
		Me.cmbSEQNOTE_Recap.Location = New System.Drawing.Point(99, 98)
		Me.cmbSEQNOTE_Recap.Name = "cmbSEQNOTE_Recap"
		Me.cmbSEQNOTE_Recap.Size = New System.Drawing.Size(85, 22)
		Me.cmbSEQNOTE_Recap.TabIndex = 12
		'
		'lblSEQNOTE_Recap
		'
		Me.lblSEQNOTE_Recap.AutoSize = True
		Me.lblSEQNOTE_Recap.Location = New System.Drawing.Point(12, 101)
		Me.lblSEQNOTE_Recap.Name = "lblSEQNOTE_Recap"
		Me.lblSEQNOTE_Recap.Size = New System.Drawing.Size(81, 14)
		Me.lblSEQNOTE_Recap.TabIndex = 11
		Me.lblSEQNOTE_Recap.Text = "Récapitulatifs"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Location = New System.Drawing.Point(144, 20)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(99, 14)
		Me.Label5.TabIndex = 10
		Me.Label5.Text = "#-973#''Drawings"
		'
		'cmbSEQNOTE_ATT_Joint
		'
		Me.cmbSEQNOTE_ATT_Joint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbSEQNOTE_ATT_Joint.FormattingEnabled = True
		Me.cmbSEQNOTE_ATT_Joint.Location = New System.Drawing.Point(129, 65)
		Me.cmbSEQNOTE_ATT_Joint.Name = "cmbSEQNOTE_ATT_Joint"
		Me.cmbSEQNOTE_ATT_Joint.Size = New System.Drawing.Size(113, 22)
		Me.cmbSEQNOTE_ATT_Joint.TabIndex = 4
		'
		'cmbSEQNOTE_ATT_Portal
		'
		Me.cmbSEQNOTE_ATT_Portal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbSEQNOTE_ATT_Portal.FormattingEnabled = True
		Me.cmbSEQNOTE_ATT_Portal.Location = New System.Drawing.Point(129, 37)
		Me.cmbSEQNOTE_ATT_Portal.Name = "cmbSEQNOTE_ATT_Portal"
		Me.cmbSEQNOTE_ATT_Portal.Size = New System.Drawing.Size(113, 22)
		Me.cmbSEQNOTE_ATT_Portal.TabIndex = 3
		'
		'lblSEQNOTE_ATT_Joint
		'
		Me.lblSEQNOTE_ATT_Joint.AutoSize = True
		Me.lblSEQNOTE_ATT_Joint.Location = New System.Drawing.Point(39, 68)
		Me.lblSEQNOTE_ATT_Joint.Name = "lblSEQNOTE_ATT_Joint"
		Me.lblSEQNOTE_ATT_Joint.Size = New System.Drawing.Size(94, 14)
		Me.lblSEQNOTE_ATT_Joint.TabIndex = 2
		Me.lblSEQNOTE_ATT_Joint.Text = "#-389#''attaches"
		'
		'lblSEQNOTE_ATT_Portal
		'
		Me.lblSEQNOTE_ATT_Portal.AutoSize = True
		Me.lblSEQNOTE_ATT_Portal.Location = New System.Drawing.Point(39, 40)
		Me.lblSEQNOTE_ATT_Portal.Name = "lblSEQNOTE_ATT_Portal"
		Me.lblSEQNOTE_ATT_Portal.Size = New System.Drawing.Size(79, 14)
		Me.lblSEQNOTE_ATT_Portal.TabIndex = 1
		Me.lblSEQNOTE_ATT_Portal.Text = "#-552#''portal"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Location = New System.Drawing.Point(12, 20)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(164, 14)
		Me.Label4.TabIndex = 0
		Me.Label4.Text = "#-388# #-960# #-388#''j..''by''j.."
		'
		'BL_UTI_SEQ
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(275, 326)
		Me.ControlBox = False
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.frmSeqDraw)
		Me.Controls.Add(Me.lblOptEd)
		Me.Controls.Add(Me.imgMINI)
		Me.Controls.Add(Me.imgMAXI)
		Me.Controls.Add(Me.imgQUIT)
		Me.Controls.Add(Me.imgVALIDE)
		Me.Controls.Add(Me.imgAIDE)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(204, 233)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "BL_UTI_SEQ"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Tag = "UTI_OPT_SEQ"
		Me.Text = "module UTI\#-517#\#-975#''options''séquences"
		CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgVALIDE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmd_Détails, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.frmOpt, System.ComponentModel.ISupportInitialize).EndInit()
		Me.frmSeqDraw.ResumeLayout(False)
		Me.frmSeqDraw.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents frmSeqDraw As System.Windows.Forms.GroupBox
	Friend WithEvents lblSEQDRAW_ATT_Joint As System.Windows.Forms.Label
	Friend WithEvents cmbSEQDRAW_ATT_Portal As System.Windows.Forms.ComboBox
	Friend WithEvents lblSEQDRAW_ATT_Portal As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents cmbSEQDRAW_ATT_Joint As System.Windows.Forms.ComboBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents cmbSEQNOTE_ATT_Joint As System.Windows.Forms.ComboBox
	Friend WithEvents cmbSEQNOTE_ATT_Portal As System.Windows.Forms.ComboBox
	Friend WithEvents lblSEQNOTE_ATT_Joint As System.Windows.Forms.Label
	Friend WithEvents lblSEQNOTE_ATT_Portal As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents cmbSEQNOTE_Recap As System.Windows.Forms.ComboBox
	Friend WithEvents lblSEQNOTE_Recap As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
#End Region
End Class
