<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class saisie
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
	Public WithEvents mnuOptAffDon As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuOptAffRes As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuCOULEUR As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptAff As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOpt As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHlpCmd As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHlpFen As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHlpNul1 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHlp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents txtSAISIE As System.Windows.Forms.ComboBox
    Public WithEvents imgOK As System.Windows.Forms.PictureBox
	Public WithEvents imgBIS As System.Windows.Forms.PictureBox
	Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents lblLibCmd As System.Windows.Forms.Label
	Public WithEvents lblAidCmd As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip
		Me.mnuOpt = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOptAff = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOptAffDon = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOptAffRes = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuCOULEUR = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHlp = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHlpCmd = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHlpFen = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHlpNul1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
		Me.txtSAISIE = New System.Windows.Forms.ComboBox
		Me.imgOK = New System.Windows.Forms.PictureBox
		Me.imgBIS = New System.Windows.Forms.PictureBox
		Me.imgQUIT = New System.Windows.Forms.PictureBox
		Me.imgAIDE = New System.Windows.Forms.PictureBox
		Me.lblLibCmd = New System.Windows.Forms.Label
		Me.lblAidCmd = New System.Windows.Forms.Label
		Me.MainMenu1.SuspendLayout()
		CType(Me.imgOK, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgBIS, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpt, Me.mnuHlp})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(553, 24)
		Me.MainMenu1.TabIndex = 7
		'
		'mnuOpt
		'
		Me.mnuOpt.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptAff})
		Me.mnuOpt.Name = "mnuOpt"
		Me.mnuOpt.Size = New System.Drawing.Size(61, 20)
		Me.mnuOpt.Text = "&Options"
		'
		'mnuOptAff
		'
		Me.mnuOptAff.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptAffDon, Me.mnuOptAffRes, Me.mnuCOULEUR})
		Me.mnuOptAff.Name = "mnuOptAff"
		Me.mnuOptAff.Size = New System.Drawing.Size(125, 22)
		Me.mnuOptAff.Text = "&Affichage"
		'
		'mnuOptAffDon
		'
		Me.mnuOptAffDon.Name = "mnuOptAffDon"
		Me.mnuOptAffDon.Size = New System.Drawing.Size(121, 22)
		Me.mnuOptAffDon.Text = "&Données"
		'
		'mnuOptAffRes
		'
		Me.mnuOptAffRes.Name = "mnuOptAffRes"
		Me.mnuOptAffRes.Size = New System.Drawing.Size(121, 22)
		Me.mnuOptAffRes.Text = "&Résultats"
		'
		'mnuCOULEUR
		'
		Me.mnuCOULEUR.Name = "mnuCOULEUR"
		Me.mnuCOULEUR.Size = New System.Drawing.Size(121, 22)
		Me.mnuCOULEUR.Text = "&Couleurs"
		'
		'mnuHlp
		'
		Me.mnuHlp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHlpCmd, Me.mnuHlpFen, Me.mnuHlpNul1, Me.mnuAbout})
		Me.mnuHlp.Name = "mnuHlp"
		Me.mnuHlp.Size = New System.Drawing.Size(24, 20)
		Me.mnuHlp.Text = "&?"
		'
		'mnuHlpCmd
		'
		Me.mnuHlpCmd.Name = "mnuHlpCmd"
		Me.mnuHlpCmd.Size = New System.Drawing.Size(188, 22)
		Me.mnuHlpCmd.Text = "&La commande"
		'
		'mnuHlpFen
		'
		Me.mnuHlpFen.Name = "mnuHlpFen"
		Me.mnuHlpFen.Size = New System.Drawing.Size(188, 22)
		Me.mnuHlpFen.Text = "&La fenêtre de saisie"
		'
		'mnuHlpNul1
		'
		Me.mnuHlpNul1.Name = "mnuHlpNul1"
		Me.mnuHlpNul1.Size = New System.Drawing.Size(185, 6)
		'
		'mnuAbout
		'
		Me.mnuAbout.Name = "mnuAbout"
		Me.mnuAbout.Size = New System.Drawing.Size(188, 22)
		Me.mnuAbout.Text = "&A propos de MELODY"
		'
		'txtSAISIE
		'
		Me.txtSAISIE.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right
		Me.txtSAISIE.BackColor = System.Drawing.SystemColors.Window
		Me.txtSAISIE.Cursor = System.Windows.Forms.Cursors.Default
		Me.txtSAISIE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSAISIE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSAISIE.Location = New System.Drawing.Point(8, 88)
		Me.txtSAISIE.Name = "txtSAISIE"
		Me.txtSAISIE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSAISIE.Size = New System.Drawing.Size(545, 22)
		Me.txtSAISIE.TabIndex = 2
		Me.txtSAISIE.Text = "Combo1"
		'
		'imgOK
		'
		Me.imgOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgOK.Location = New System.Drawing.Point(104, 24)
		Me.imgOK.Name = "imgOK"
		Me.imgOK.Size = New System.Drawing.Size(25, 25)
		Me.imgOK.TabIndex = 3
		Me.imgOK.TabStop = False
		'
		'imgBIS
		'
		Me.imgBIS.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgBIS.Location = New System.Drawing.Point(72, 24)
		Me.imgBIS.Name = "imgBIS"
		Me.imgBIS.Size = New System.Drawing.Size(25, 25)
		Me.imgBIS.TabIndex = 4
		Me.imgBIS.TabStop = False
		'
		'imgQUIT
		'
		Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgQUIT.Location = New System.Drawing.Point(8, 24)
		Me.imgQUIT.Name = "imgQUIT"
		Me.imgQUIT.Size = New System.Drawing.Size(27, 27)
		Me.imgQUIT.TabIndex = 5
		Me.imgQUIT.TabStop = False
		'
		'imgAIDE
		'
		Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAIDE.Location = New System.Drawing.Point(40, 24)
		Me.imgAIDE.Name = "imgAIDE"
		Me.imgAIDE.Size = New System.Drawing.Size(27, 27)
		Me.imgAIDE.TabIndex = 6
		Me.imgAIDE.TabStop = False
		'
		'lblLibCmd
		'
		Me.lblLibCmd.AutoSize = True
		Me.lblLibCmd.BackColor = System.Drawing.Color.Transparent
		Me.lblLibCmd.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLibCmd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLibCmd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLibCmd.Location = New System.Drawing.Point(8, 56)
		Me.lblLibCmd.Name = "lblLibCmd"
		Me.lblLibCmd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLibCmd.Size = New System.Drawing.Size(114, 14)
		Me.lblLibCmd.TabIndex = 1
		Me.lblLibCmd.Text = "libellé de la commande"
		'
		'lblAidCmd
		'
		Me.lblAidCmd.AutoSize = True
		Me.lblAidCmd.BackColor = System.Drawing.Color.Transparent
		Me.lblAidCmd.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAidCmd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAidCmd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAidCmd.Location = New System.Drawing.Point(8, 72)
		Me.lblAidCmd.Name = "lblAidCmd"
		Me.lblAidCmd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAidCmd.Size = New System.Drawing.Size(60, 14)
		Me.lblAidCmd.TabIndex = 0
		Me.lblAidCmd.Text = "ligne d'aide"
		'
		'saisie
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(553, 114)
		Me.ControlBox = False
		Me.Controls.Add(Me.txtSAISIE)
		Me.Controls.Add(Me.imgOK)
		Me.Controls.Add(Me.imgBIS)
		Me.Controls.Add(Me.imgQUIT)
		Me.Controls.Add(Me.imgAIDE)
		Me.Controls.Add(Me.lblLibCmd)
		Me.Controls.Add(Me.lblAidCmd)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(116, 172)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "saisie"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Tag = "MLSAISIE1"
		Me.Text = "MELODY - saisie"
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		CType(Me.imgOK, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgBIS, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
