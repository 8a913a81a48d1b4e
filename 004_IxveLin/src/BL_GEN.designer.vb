<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL_GEN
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
	Public WithEvents txtRepChapitr2 As System.Windows.Forms.TextBox
	Public WithEvents txtCoefNe As System.Windows.Forms.TextBox
	Public WithEvents txtFROTT As System.Windows.Forms.TextBox
	Public WithEvents txtSIGMA As System.Windows.Forms.TextBox
	Public WithEvents URTF_PRS As System.Windows.Forms.Label
	Public WithEvents lblFROTT As System.Windows.Forms.Label
	Public WithEvents lblSigma As System.Windows.Forms.Label
	Public WithEvents frmACIER As System.Windows.Forms.GroupBox
    Public WithEvents txtRepChapitre As System.Windows.Forms.TextBox
    Public WithEvents txtTITRE As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblOptEd As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lblRepChapitre As System.Windows.Forms.Label
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Public WithEvents imgOK As System.Windows.Forms.PictureBox
	Public WithEvents lblTITRE As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.txtRepChapitr2 = New System.Windows.Forms.TextBox
		Me.txtCoefNe = New System.Windows.Forms.TextBox
		Me.frmACIER = New System.Windows.Forms.GroupBox
        Me.txtFROTT = New System.Windows.Forms.TextBox
        Me.txtSIGMA = New System.Windows.Forms.TextBox
        Me.URTF_PRS = New System.Windows.Forms.Label
        Me.lblFROTT = New System.Windows.Forms.Label
        Me.lblSigma = New System.Windows.Forms.Label
        Me.txtRepChapitre = New System.Windows.Forms.TextBox
        Me.txtTITRE = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblOptEd = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblRepChapitre = New System.Windows.Forms.Label
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.imgOK = New System.Windows.Forms.PictureBox
        Me.lblTITRE = New System.Windows.Forms.Label
        Me.frmACIER.SuspendLayout()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtRepChapitr2
        '
        Me.txtRepChapitr2.AcceptsReturn = True
        Me.txtRepChapitr2.BackColor = System.Drawing.SystemColors.Window
        Me.txtRepChapitr2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRepChapitr2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRepChapitr2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRepChapitr2.Location = New System.Drawing.Point(159, 204)
        Me.txtRepChapitr2.MaxLength = 0
        Me.txtRepChapitr2.Name = "txtRepChapitr2"
        Me.txtRepChapitr2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRepChapitr2.Size = New System.Drawing.Size(57, 20)
        Me.txtRepChapitr2.TabIndex = 14
        Me.txtRepChapitr2.Text = "Text1"
        '
        'txtCoefNe
        '
        Me.txtCoefNe.AcceptsReturn = True
        Me.txtCoefNe.BackColor = System.Drawing.SystemColors.Window
        Me.txtCoefNe.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCoefNe.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCoefNe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCoefNe.Location = New System.Drawing.Point(159, 58)
        Me.txtCoefNe.MaxLength = 0
        Me.txtCoefNe.Name = "txtCoefNe"
        Me.txtCoefNe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCoefNe.Size = New System.Drawing.Size(73, 20)
        Me.txtCoefNe.TabIndex = 8
        '
        'frmACIER
        '
        Me.frmACIER.BackColor = System.Drawing.Color.Transparent
        Me.frmACIER.Controls.Add(Me.txtFROTT)
        Me.frmACIER.Controls.Add(Me.txtSIGMA)
        Me.frmACIER.Controls.Add(Me.URTF_PRS)
        Me.frmACIER.Controls.Add(Me.lblFROTT)
        Me.frmACIER.Controls.Add(Me.lblSigma)
        Me.frmACIER.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmACIER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmACIER.Location = New System.Drawing.Point(8, 88)
        Me.frmACIER.Name = "frmACIER"
        Me.frmACIER.Padding = New System.Windows.Forms.Padding(0)
        Me.frmACIER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmACIER.Size = New System.Drawing.Size(321, 79)
        Me.frmACIER.TabIndex = 3
        Me.frmACIER.TabStop = False
        Me.frmACIER.Text = "Acier"
        '
        'txtFROTT
        '
        Me.txtFROTT.AcceptsReturn = True
        Me.txtFROTT.BackColor = System.Drawing.SystemColors.Window
        Me.txtFROTT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFROTT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFROTT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFROTT.Location = New System.Drawing.Point(151, 53)
        Me.txtFROTT.MaxLength = 0
        Me.txtFROTT.Name = "txtFROTT"
        Me.txtFROTT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFROTT.Size = New System.Drawing.Size(73, 20)
        Me.txtFROTT.TabIndex = 5
        '
        'txtSIGMA
        '
        Me.txtSIGMA.AcceptsReturn = True
        Me.txtSIGMA.BackColor = System.Drawing.SystemColors.Window
        Me.txtSIGMA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSIGMA.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSIGMA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSIGMA.Location = New System.Drawing.Point(151, 13)
        Me.txtSIGMA.MaxLength = 0
        Me.txtSIGMA.Name = "txtSIGMA"
        Me.txtSIGMA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSIGMA.Size = New System.Drawing.Size(73, 20)
        Me.txtSIGMA.TabIndex = 4
        '
        'URTF_PRS
        '
        Me.URTF_PRS.AutoSize = True
        Me.URTF_PRS.BackColor = System.Drawing.Color.Transparent
        Me.URTF_PRS.Cursor = System.Windows.Forms.Cursors.Default
        Me.URTF_PRS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.URTF_PRS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_PRS.Location = New System.Drawing.Point(230, 16)
        Me.URTF_PRS.Name = "URTF_PRS"
        Me.URTF_PRS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.URTF_PRS.Size = New System.Drawing.Size(50, 14)
        Me.URTF_PRS.TabIndex = 15
        Me.URTF_PRS.Text = "urtf_PRS"
        '
        'lblFROTT
        '
        Me.lblFROTT.AutoSize = True
        Me.lblFROTT.BackColor = System.Drawing.Color.Transparent
        Me.lblFROTT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFROTT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFROTT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFROTT.Location = New System.Drawing.Point(8, 56)
        Me.lblFROTT.Name = "lblFROTT"
        Me.lblFROTT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFROTT.Size = New System.Drawing.Size(124, 14)
        Me.lblFROTT.TabIndex = 7
        Me.lblFROTT.Text = "#-882#''Coeff frottement"
        '
        'lblSigma
        '
        Me.lblSigma.AutoSize = True
        Me.lblSigma.BackColor = System.Drawing.Color.Transparent
        Me.lblSigma.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSigma.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSigma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSigma.Location = New System.Drawing.Point(8, 16)
        Me.lblSigma.Name = "lblSigma"
        Me.lblSigma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSigma.Size = New System.Drawing.Size(109, 14)
        Me.lblSigma.TabIndex = 6
        Me.lblSigma.Text = "Contrainte admissible"
        '
        'txtRepChapitre
        '
        Me.txtRepChapitre.AcceptsReturn = True
        Me.txtRepChapitre.BackColor = System.Drawing.SystemColors.Window
        Me.txtRepChapitre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRepChapitre.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRepChapitre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRepChapitre.Location = New System.Drawing.Point(56, 204)
        Me.txtRepChapitre.MaxLength = 0
        Me.txtRepChapitre.Name = "txtRepChapitre"
        Me.txtRepChapitre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRepChapitre.Size = New System.Drawing.Size(41, 20)
        Me.txtRepChapitre.TabIndex = 2
        '
        'txtTITRE
        '
        Me.txtTITRE.AcceptsReturn = True
        Me.txtTITRE.BackColor = System.Drawing.SystemColors.Window
        Me.txtTITRE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTITRE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTITRE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTITRE.Location = New System.Drawing.Point(56, 32)
        Me.txtTITRE.MaxLength = 0
        Me.txtTITRE.Name = "txtTITRE"
        Me.txtTITRE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTITRE.Size = New System.Drawing.Size(433, 20)
        Me.txtTITRE.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(112, 207)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(41, 14)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "suffixe"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 207)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(41, 14)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "préfixe"
        '
        'lblOptEd
        '
        Me.lblOptEd.BackColor = System.Drawing.Color.Transparent
        Me.lblOptEd.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOptEd.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOptEd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOptEd.Location = New System.Drawing.Point(248, 207)
        Me.lblOptEd.Name = "lblOptEd"
        Me.lblOptEd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOptEd.Size = New System.Drawing.Size(73, 17)
        Me.lblOptEd.TabIndex = 11
        Me.lblOptEd.Text = "Label1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(145, 14)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Coefficient de neige extrême"
        '
        'lblRepChapitre
        '
        Me.lblRepChapitre.AutoSize = True
        Me.lblRepChapitre.BackColor = System.Drawing.Color.Transparent
        Me.lblRepChapitre.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRepChapitre.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRepChapitre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRepChapitre.Location = New System.Drawing.Point(5, 180)
        Me.lblRepChapitre.Name = "lblRepChapitre"
        Me.lblRepChapitre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRepChapitre.Size = New System.Drawing.Size(131, 14)
        Me.lblRepChapitre.TabIndex = 9
        Me.lblRepChapitre.Text = "Repèrage pour pagination"
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(76, 4)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(21, 25)
        Me.imgAIDE.TabIndex = 15
        Me.imgAIDE.TabStop = False
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(8, 4)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgQUIT.TabIndex = 16
        Me.imgQUIT.TabStop = False
        '
        'imgOK
        '
        Me.imgOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOK.Location = New System.Drawing.Point(40, 4)
        Me.imgOK.Name = "imgOK"
        Me.imgOK.Size = New System.Drawing.Size(25, 25)
        Me.imgOK.TabIndex = 17
        Me.imgOK.TabStop = False
        '
        'lblTITRE
        '
        Me.lblTITRE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITRE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTITRE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTITRE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTITRE.Location = New System.Drawing.Point(8, 35)
        Me.lblTITRE.Name = "lblTITRE"
        Me.lblTITRE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTITRE.Size = New System.Drawing.Size(42, 19)
        Me.lblTITRE.TabIndex = 0
        Me.lblTITRE.Text = "#-848#''titre"
        '
        'BL_GEN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(496, 352)
        Me.Controls.Add(Me.txtRepChapitr2)
        Me.Controls.Add(Me.txtCoefNe)
        Me.Controls.Add(Me.frmACIER)
        Me.Controls.Add(Me.txtRepChapitre)
        Me.Controls.Add(Me.txtTITRE)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblOptEd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblRepChapitre)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgQUIT)
        Me.Controls.Add(Me.imgOK)
        Me.Controls.Add(Me.lblTITRE)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(219, 235)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "BL_GEN"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "SAI_GEN"
        Me.Text = "ML Ass - Généralités"
        Me.frmACIER.ResumeLayout(False)
        Me.frmACIER.PerformLayout()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
#End Region 
End Class
