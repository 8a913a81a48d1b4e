<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class OPT_EXPORT_CAD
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
	Public WithEvents txtExtensionSDNF As System.Windows.Forms.TextBox
	Public WithEvents chkExitMLW_MLCAD As System.Windows.Forms.CheckBox
	Public WithEvents txtExportCAD_Directory As System.Windows.Forms.TextBox
	Public WithEvents cmbCVPRF_ADM As System.Windows.Forms.ComboBox
	Public WithEvents cmbCVMAT_ADM As System.Windows.Forms.ComboBox
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents ImgQuitter As System.Windows.Forms.PictureBox
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
	Public WithEvents lblExtensions As System.Windows.Forms.Label
	Public WithEvents lblExportCAD_Directory As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblExtensions = New System.Windows.Forms.Label()
        Me.txtExtensionSDNF = New System.Windows.Forms.TextBox()
        Me.chkExitMLW_MLCAD = New System.Windows.Forms.CheckBox()
        Me.txtExportCAD_Directory = New System.Windows.Forms.TextBox()
        Me.cmbCVPRF_ADM = New System.Windows.Forms.ComboBox()
        Me.cmbCVMAT_ADM = New System.Windows.Forms.ComboBox()
        Me.imgAIDE = New System.Windows.Forms.PictureBox()
        Me.ImgQuitter = New System.Windows.Forms.PictureBox()
        Me.imgVALIDER = New System.Windows.Forms.PictureBox()
        Me.lblExportCAD_Directory = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblExtensions
        '
        Me.lblExtensions.AutoSize = True
        Me.lblExtensions.BackColor = System.Drawing.Color.Transparent
        Me.lblExtensions.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblExtensions.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtensions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExtensions.Location = New System.Drawing.Point(6, 38)
        Me.lblExtensions.Name = "lblExtensions"
        Me.lblExtensions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExtensions.Size = New System.Drawing.Size(60, 14)
        Me.lblExtensions.TabIndex = 8
        Me.lblExtensions.Text = "Extensions"
        Me.ToolTip1.SetToolTip(Me.lblExtensions, "Extensions de fichiers")
        '
        'txtExtensionSDNF
        '
        Me.txtExtensionSDNF.AcceptsReturn = True
        Me.txtExtensionSDNF.BackColor = System.Drawing.SystemColors.Window
        Me.txtExtensionSDNF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExtensionSDNF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExtensionSDNF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExtensionSDNF.Location = New System.Drawing.Point(130, 38)
        Me.txtExtensionSDNF.MaxLength = 0
        Me.txtExtensionSDNF.Name = "txtExtensionSDNF"
        Me.txtExtensionSDNF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExtensionSDNF.Size = New System.Drawing.Size(41, 20)
        Me.txtExtensionSDNF.TabIndex = 4
        '
        'chkExitMLW_MLCAD
        '
        Me.chkExitMLW_MLCAD.BackColor = System.Drawing.Color.Transparent
        Me.chkExitMLW_MLCAD.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkExitMLW_MLCAD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExitMLW_MLCAD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkExitMLW_MLCAD.Location = New System.Drawing.Point(6, 118)
        Me.chkExitMLW_MLCAD.Name = "chkExitMLW_MLCAD"
        Me.chkExitMLW_MLCAD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkExitMLW_MLCAD.Size = New System.Drawing.Size(417, 17)
        Me.chkExitMLW_MLCAD.TabIndex = 3
        Me.chkExitMLW_MLCAD.Text = "Décharger ce module MELODY aprés export vers Advance Métal"
        Me.chkExitMLW_MLCAD.UseVisualStyleBackColor = False
        '
        'txtExportCAD_Directory
        '
        Me.txtExportCAD_Directory.AcceptsReturn = True
        Me.txtExportCAD_Directory.BackColor = System.Drawing.SystemColors.Window
        Me.txtExportCAD_Directory.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExportCAD_Directory.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExportCAD_Directory.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExportCAD_Directory.Location = New System.Drawing.Point(6, 158)
        Me.txtExportCAD_Directory.MaxLength = 0
        Me.txtExportCAD_Directory.Name = "txtExportCAD_Directory"
        Me.txtExportCAD_Directory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExportCAD_Directory.Size = New System.Drawing.Size(417, 20)
        Me.txtExportCAD_Directory.TabIndex = 2
        Me.txtExportCAD_Directory.Tag = "ExportCAD_Directory"
        '
        'cmbCVPRF_ADM
        '
        Me.cmbCVPRF_ADM.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCVPRF_ADM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCVPRF_ADM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCVPRF_ADM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCVPRF_ADM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCVPRF_ADM.Location = New System.Drawing.Point(130, 62)
        Me.cmbCVPRF_ADM.Name = "cmbCVPRF_ADM"
        Me.cmbCVPRF_ADM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCVPRF_ADM.Size = New System.Drawing.Size(137, 22)
        Me.cmbCVPRF_ADM.TabIndex = 1
        '
        'cmbCVMAT_ADM
        '
        Me.cmbCVMAT_ADM.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCVMAT_ADM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCVMAT_ADM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCVMAT_ADM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCVMAT_ADM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCVMAT_ADM.Location = New System.Drawing.Point(130, 86)
        Me.cmbCVMAT_ADM.Name = "cmbCVMAT_ADM"
        Me.cmbCVMAT_ADM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCVMAT_ADM.Size = New System.Drawing.Size(137, 22)
        Me.cmbCVMAT_ADM.TabIndex = 0
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(132, 4)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(21, 21)
        Me.imgAIDE.TabIndex = 5
        Me.imgAIDE.TabStop = False
        '
        'ImgQuitter
        '
        Me.ImgQuitter.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgQuitter.Location = New System.Drawing.Point(0, 0)
        Me.ImgQuitter.Name = "ImgQuitter"
        Me.ImgQuitter.Size = New System.Drawing.Size(25, 25)
        Me.ImgQuitter.TabIndex = 6
        Me.ImgQuitter.TabStop = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(32, 0)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 7
        Me.imgVALIDER.TabStop = False
        '
        'lblExportCAD_Directory
        '
        Me.lblExportCAD_Directory.AutoSize = True
        Me.lblExportCAD_Directory.BackColor = System.Drawing.Color.Transparent
        Me.lblExportCAD_Directory.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblExportCAD_Directory.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExportCAD_Directory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExportCAD_Directory.Location = New System.Drawing.Point(6, 142)
        Me.lblExportCAD_Directory.Name = "lblExportCAD_Directory"
        Me.lblExportCAD_Directory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExportCAD_Directory.Size = New System.Drawing.Size(167, 14)
        Me.lblExportCAD_Directory.TabIndex = 7
        Me.lblExportCAD_Directory.Text = "Répertoire pour export vers CAO"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(6, 62)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(101, 14)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Conversion profilés"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(6, 86)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(112, 14)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "Conversion matériaux"
        '
        'OPT_EXPORT_CAD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(429, 192)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtExtensionSDNF)
        Me.Controls.Add(Me.chkExitMLW_MLCAD)
        Me.Controls.Add(Me.txtExportCAD_Directory)
        Me.Controls.Add(Me.cmbCVPRF_ADM)
        Me.Controls.Add(Me.cmbCVMAT_ADM)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.ImgQuitter)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.lblExtensions)
        Me.Controls.Add(Me.lblExportCAD_Directory)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 19)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OPT_EXPORT_CAD"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Tag = "OPT_EXPORT_CAD"
        Me.Text = "Melody/Exports vers Advance Métal"
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
#End Region 
End Class
