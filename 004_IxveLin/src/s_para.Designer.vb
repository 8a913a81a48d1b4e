<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class s_para
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form remplace la méthode Dispose pour nettoyer la liste des composants.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Requise par le Concepteur Windows Form
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents _cmbVAL_1 As System.Windows.Forms.ComboBox
	Public WithEvents imgOptAffDon As System.Windows.Forms.PictureBox
	Public WithEvents imgVALBAR_DEF As System.Windows.Forms.PictureBox
	Public WithEvents _imgSEC_1 As System.Windows.Forms.PictureBox
	Public WithEvents imgPREV As System.Windows.Forms.PictureBox
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents imgOUVRIR As System.Windows.Forms.PictureBox
	Public WithEvents imgCarteVent As System.Windows.Forms.PictureBox
	Public WithEvents imgCarteNeige As System.Windows.Forms.PictureBox
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents imgOK As System.Windows.Forms.PictureBox
	Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
	Public WithEvents lblEnteteVAL As System.Windows.Forms.Label
	Public WithEvents lblEnteteLIB As System.Windows.Forms.Label
	Public WithEvents _lblLIB_1 As System.Windows.Forms.Label
	Public WithEvents cmbVAL As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents imgSEC As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents lblLIB As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
	'Elle peut être modifiée à l'aide du Concepteur Windows Form.
	'Ne la modifiez pas à l'aide de l'éditeur de code.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me._cmbVAL_1 = New System.Windows.Forms.ComboBox
        Me.imgOptAffDon = New System.Windows.Forms.PictureBox
        Me.imgVALBAR_DEF = New System.Windows.Forms.PictureBox
        Me._imgSEC_1 = New System.Windows.Forms.PictureBox
        Me.imgPREV = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgOUVRIR = New System.Windows.Forms.PictureBox
        Me.imgCarteVent = New System.Windows.Forms.PictureBox
        Me.imgCarteNeige = New System.Windows.Forms.PictureBox
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.imgOK = New System.Windows.Forms.PictureBox
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.lblEnteteVAL = New System.Windows.Forms.Label
        Me.lblEnteteLIB = New System.Windows.Forms.Label
        Me._lblLIB_1 = New System.Windows.Forms.Label
        Me.cmbVAL = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.imgSEC = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.lblLIB = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.cmbWizardCodes = New System.Windows.Forms.ComboBox
        CType(Me.imgOptAffDon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALBAR_DEF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgSEC_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPREV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOUVRIR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCarteVent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCarteNeige, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSEC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLIB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_cmbVAL_1
        '
        Me._cmbVAL_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbVAL_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbVAL_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbVAL_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbVAL.SetIndex(Me._cmbVAL_1, CType(1, Short))
        Me._cmbVAL_1.Location = New System.Drawing.Point(424, 48)
        Me._cmbVAL_1.Name = "_cmbVAL_1"
        Me._cmbVAL_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbVAL_1.Size = New System.Drawing.Size(105, 22)
        Me._cmbVAL_1.TabIndex = 1
        Me._cmbVAL_1.Text = "Combo1"
        '
        'imgOptAffDon
        '
        Me.imgOptAffDon.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOptAffDon.Location = New System.Drawing.Point(102, 4)
        Me.imgOptAffDon.Name = "imgOptAffDon"
        Me.imgOptAffDon.Size = New System.Drawing.Size(25, 25)
        Me.imgOptAffDon.TabIndex = 2
        Me.imgOptAffDon.TabStop = False
        '
        'imgVALBAR_DEF
        '
        Me.imgVALBAR_DEF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALBAR_DEF.Location = New System.Drawing.Point(71, 4)
        Me.imgVALBAR_DEF.Name = "imgVALBAR_DEF"
        Me.imgVALBAR_DEF.Size = New System.Drawing.Size(25, 25)
        Me.imgVALBAR_DEF.TabIndex = 3
        Me.imgVALBAR_DEF.TabStop = False
        '
        '_imgSEC_1
        '
        Me._imgSEC_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSEC.SetIndex(Me._imgSEC_1, CType(1, Short))
        Me._imgSEC_1.Location = New System.Drawing.Point(528, 48)
        Me._imgSEC_1.Name = "_imgSEC_1"
        Me._imgSEC_1.Size = New System.Drawing.Size(25, 17)
        Me._imgSEC_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me._imgSEC_1.TabIndex = 4
        Me._imgSEC_1.TabStop = False
        '
        'imgPREV
        '
        Me.imgPREV.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPREV.Location = New System.Drawing.Point(259, 4)
        Me.imgPREV.Name = "imgPREV"
        Me.imgPREV.Size = New System.Drawing.Size(25, 25)
        Me.imgPREV.TabIndex = 5
        Me.imgPREV.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(226, 4)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(27, 27)
        Me.imgAIDE.TabIndex = 6
        Me.imgAIDE.TabStop = False
        '
        'imgOUVRIR
        '
        Me.imgOUVRIR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOUVRIR.Location = New System.Drawing.Point(195, 4)
        Me.imgOUVRIR.Name = "imgOUVRIR"
        Me.imgOUVRIR.Size = New System.Drawing.Size(25, 25)
        Me.imgOUVRIR.TabIndex = 7
        Me.imgOUVRIR.TabStop = False
        '
        'imgCarteVent
        '
        Me.imgCarteVent.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCarteVent.Location = New System.Drawing.Point(164, 4)
        Me.imgCarteVent.Name = "imgCarteVent"
        Me.imgCarteVent.Size = New System.Drawing.Size(25, 25)
        Me.imgCarteVent.TabIndex = 8
        Me.imgCarteVent.TabStop = False
        '
        'imgCarteNeige
        '
        Me.imgCarteNeige.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCarteNeige.Location = New System.Drawing.Point(133, 4)
        Me.imgCarteNeige.Name = "imgCarteNeige"
        Me.imgCarteNeige.Size = New System.Drawing.Size(25, 25)
        Me.imgCarteNeige.TabIndex = 9
        Me.imgCarteNeige.TabStop = False
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Location = New System.Drawing.Point(480, 4)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(49, 25)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Image1.TabIndex = 10
        Me.Image1.TabStop = False
        '
        'imgOK
        '
        Me.imgOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOK.Location = New System.Drawing.Point(40, 4)
        Me.imgOK.Name = "imgOK"
        Me.imgOK.Size = New System.Drawing.Size(25, 17)
        Me.imgOK.TabIndex = 11
        Me.imgOK.TabStop = False
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(8, 4)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 17)
        Me.imgQUIT.TabIndex = 12
        Me.imgQUIT.TabStop = False
        '
        'lblEnteteVAL
        '
        Me.lblEnteteVAL.BackColor = System.Drawing.Color.Transparent
        Me.lblEnteteVAL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEnteteVAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnteteVAL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEnteteVAL.Location = New System.Drawing.Point(424, 32)
        Me.lblEnteteVAL.Name = "lblEnteteVAL"
        Me.lblEnteteVAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEnteteVAL.Size = New System.Drawing.Size(73, 16)
        Me.lblEnteteVAL.TabIndex = 3
        Me.lblEnteteVAL.Text = "Valeurs"
        '
        'lblEnteteLIB
        '
        Me.lblEnteteLIB.BackColor = System.Drawing.Color.Transparent
        Me.lblEnteteLIB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEnteteLIB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnteteLIB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEnteteLIB.Location = New System.Drawing.Point(8, 32)
        Me.lblEnteteLIB.Name = "lblEnteteLIB"
        Me.lblEnteteLIB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEnteteLIB.Size = New System.Drawing.Size(193, 16)
        Me.lblEnteteLIB.TabIndex = 2
        Me.lblEnteteLIB.Text = "Libellés"
        '
        '_lblLIB_1
        '
        Me._lblLIB_1.BackColor = System.Drawing.Color.Transparent
        Me._lblLIB_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblLIB_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLIB_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLIB_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLIB.SetIndex(Me._lblLIB_1, CType(1, Short))
        Me._lblLIB_1.Location = New System.Drawing.Point(8, 48)
        Me._lblLIB_1.Name = "_lblLIB_1"
        Me._lblLIB_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLIB_1.Size = New System.Drawing.Size(417, 20)
        Me._lblLIB_1.TabIndex = 0
        '
        'cmbWizardCodes
        '
        Me.cmbWizardCodes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWizardCodes.FormattingEnabled = True
        Me.cmbWizardCodes.Location = New System.Drawing.Point(322, 4)
        Me.cmbWizardCodes.Name = "cmbWizardCodes"
        Me.cmbWizardCodes.Size = New System.Drawing.Size(93, 22)
        Me.cmbWizardCodes.TabIndex = 13
        '
        's_para
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(572, 78)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbWizardCodes)
        Me.Controls.Add(Me._cmbVAL_1)
        Me.Controls.Add(Me.imgOptAffDon)
        Me.Controls.Add(Me.imgVALBAR_DEF)
        Me.Controls.Add(Me._imgSEC_1)
        Me.Controls.Add(Me.imgPREV)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgOUVRIR)
        Me.Controls.Add(Me.imgCarteVent)
        Me.Controls.Add(Me.imgCarteNeige)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.imgOK)
        Me.Controls.Add(Me.imgQUIT)
        Me.Controls.Add(Me.lblEnteteVAL)
        Me.Controls.Add(Me.lblEnteteLIB)
        Me.Controls.Add(Me._lblLIB_1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(161, 233)
        Me.MinimizeBox = False
        Me.Name = "s_para"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "SAIPARA"
        Me.Text = "SAIPARA"
        CType(Me.imgOptAffDon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALBAR_DEF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgSEC_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPREV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOUVRIR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCarteVent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCarteNeige, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVAL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLIB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbWizardCodes As System.Windows.Forms.ComboBox
#End Region 
End Class
