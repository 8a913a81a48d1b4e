<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRF_filter
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents _lbl_FORM_1 As System.Windows.Forms.Label
	Public WithEvents lbl_FORM As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents _cmb_HT_1 As System.Windows.Forms.ComboBox
	Public WithEvents cmb_HT As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents _txt_HT1_1 As System.Windows.Forms.TextBox
	Public WithEvents txt_HT1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents _txt_HT2_1 As System.Windows.Forms.TextBox
	Public WithEvents txt_HT2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents _cmb_Hw_1 As System.Windows.Forms.ComboBox
	Public WithEvents cmb_Hw As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents _txt_Hw1_1 As System.Windows.Forms.TextBox
	Public WithEvents txt_Hw1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents _txt_Hw2_1 As System.Windows.Forms.TextBox
	Public WithEvents txt_Hw2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents _cmb_tw_1 As System.Windows.Forms.ComboBox
	Public WithEvents cmb_tw As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents _txt_tw1_1 As System.Windows.Forms.TextBox
	Public WithEvents txt_tw1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents _txt_tw2_1 As System.Windows.Forms.TextBox
	Public WithEvents txt_tw2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents _cmb_tf_1 As System.Windows.Forms.ComboBox
	Public WithEvents cmb_tf As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents _txt_tf1_1 As System.Windows.Forms.TextBox
	Public WithEvents txt_tf1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents _txt_tf2_1 As System.Windows.Forms.TextBox
	Public WithEvents txt_tf2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents _cmb_b_1 As System.Windows.Forms.ComboBox
	Public WithEvents cmb_b As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents _txt_b1_1 As System.Windows.Forms.TextBox
	Public WithEvents txt_b1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents _txt_b2_1 As System.Windows.Forms.TextBox
	Public WithEvents txt_b2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.imgVALIDER = New System.Windows.Forms.PictureBox
		Me.imgQUIT = New System.Windows.Forms.PictureBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.lbl_Filtre_HT = New System.Windows.Forms.Label
		Me._lbl_FORM_1 = New System.Windows.Forms.Label
		Me.lbl_FORM = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me._cmb_HT_1 = New System.Windows.Forms.ComboBox
		Me.cmb_HT = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(components)
		Me._txt_HT1_1 = New System.Windows.Forms.TextBox
		Me.txt_HT1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me._txt_HT2_1 = New System.Windows.Forms.TextBox
		Me.txt_HT2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.lbl_Filtre_HW = New System.Windows.Forms.Label
		Me._cmb_Hw_1 = New System.Windows.Forms.ComboBox
		Me.cmb_Hw = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(components)
		Me._txt_Hw1_1 = New System.Windows.Forms.TextBox
		Me.txt_Hw1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me._txt_Hw2_1 = New System.Windows.Forms.TextBox
		Me.txt_Hw2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.lbl_Filtre_TW = New System.Windows.Forms.Label
		Me._cmb_tw_1 = New System.Windows.Forms.ComboBox
		Me.cmb_tw = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(components)
		Me._txt_tw1_1 = New System.Windows.Forms.TextBox
		Me.txt_tw1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me._txt_tw2_1 = New System.Windows.Forms.TextBox
		Me.txt_tw2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.lbl_tf = New System.Windows.Forms.Label
		Me._cmb_tf_1 = New System.Windows.Forms.ComboBox
		Me.cmb_tf = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(components)
		Me._txt_tf1_1 = New System.Windows.Forms.TextBox
		Me.txt_tf1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me._txt_tf2_1 = New System.Windows.Forms.TextBox
		Me.txt_tf2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.lbl_b = New System.Windows.Forms.Label
		Me._cmb_b_1 = New System.Windows.Forms.ComboBox
		Me.cmb_b = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(components)
		Me._txt_b1_1 = New System.Windows.Forms.TextBox
		Me.txt_b1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me._txt_b2_1 = New System.Windows.Forms.TextBox
		Me.txt_b2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.chk_PRFFTR_ON = New System.Windows.Forms.CheckBox
		Me.imgMINI = New System.Windows.Forms.PictureBox
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lbl_FORM, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmb_HT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txt_HT1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txt_HT2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmb_Hw, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txt_Hw1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txt_Hw2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmb_tw, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txt_tw1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txt_tw2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmb_tf, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txt_tf1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txt_tf2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmb_b, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txt_b1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txt_b2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'imgVALIDER
		'
		Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgVALIDER.Location = New System.Drawing.Point(45, 12)
		Me.imgVALIDER.Name = "imgVALIDER"
		Me.imgVALIDER.Size = New System.Drawing.Size(21, 21)
		Me.imgVALIDER.TabIndex = 9
		Me.imgVALIDER.TabStop = False
		'
		'imgQUIT
		'
		Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgQUIT.Location = New System.Drawing.Point(12, 12)
		Me.imgQUIT.Name = "imgQUIT"
		Me.imgQUIT.Size = New System.Drawing.Size(27, 27)
		Me.imgQUIT.TabIndex = 10
		Me.imgQUIT.TabStop = False
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(12, 56)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(88, 13)
		Me.Label1.TabIndex = 11
		Me.Label1.Text = "Types de section"
		'
		'lbl_Filtre_HT
		'
		Me.lbl_Filtre_HT.AutoSize = True
		Me.lbl_Filtre_HT.Location = New System.Drawing.Point(121, 56)
		Me.lbl_Filtre_HT.Name = "lbl_Filtre_HT"
		Me.lbl_Filtre_HT.Size = New System.Drawing.Size(43, 13)
		Me.lbl_Filtre_HT.TabIndex = 13
		Me.lbl_Filtre_HT.Text = "Filtre Ht"
		'
		'_lbl_FORM_1
		'
		Me._lbl_FORM_1.AutoSize = True
		Me.lbl_FORM.SetIndex(Me._lbl_FORM_1, CType(1, Short))
		Me._lbl_FORM_1.Location = New System.Drawing.Point(12, 75)
		Me._lbl_FORM_1.Name = "_lbl_FORM_1"
		Me._lbl_FORM_1.Size = New System.Drawing.Size(46, 13)
		Me._lbl_FORM_1.TabIndex = 14
		Me._lbl_FORM_1.Text = "profilés I"
		'
		'_cmb_HT_1
		'
		Me._cmb_HT_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmb_HT_1.FormattingEnabled = True
		Me.cmb_HT.SetIndex(Me._cmb_HT_1, CType(1, Short))
		Me._cmb_HT_1.Location = New System.Drawing.Point(124, 72)
		Me._cmb_HT_1.Name = "_cmb_HT_1"
		Me._cmb_HT_1.Size = New System.Drawing.Size(62, 21)
		Me._cmb_HT_1.TabIndex = 12
		'
		'_txt_HT1_1
		'
		Me.txt_HT1.SetIndex(Me._txt_HT1_1, CType(1, Short))
		Me._txt_HT1_1.Location = New System.Drawing.Point(192, 72)
		Me._txt_HT1_1.Name = "_txt_HT1_1"
		Me._txt_HT1_1.Size = New System.Drawing.Size(42, 20)
		Me._txt_HT1_1.TabIndex = 15
		'
		'_txt_HT2_1
		'
		Me.txt_HT2.SetIndex(Me._txt_HT2_1, CType(1, Short))
		Me._txt_HT2_1.Location = New System.Drawing.Point(240, 72)
		Me._txt_HT2_1.Name = "_txt_HT2_1"
		Me._txt_HT2_1.Size = New System.Drawing.Size(41, 20)
		Me._txt_HT2_1.TabIndex = 16
		'
		'lbl_Filtre_HW
		'
		Me.lbl_Filtre_HW.AutoSize = True
		Me.lbl_Filtre_HW.Location = New System.Drawing.Point(284, 56)
		Me.lbl_Filtre_HW.Name = "lbl_Filtre_HW"
		Me.lbl_Filtre_HW.Size = New System.Drawing.Size(46, 13)
		Me.lbl_Filtre_HW.TabIndex = 17
		Me.lbl_Filtre_HW.Text = "Filtre Ha"
		'
		'_cmb_Hw_1
		'
		Me._cmb_Hw_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmb_Hw_1.FormattingEnabled = True
		Me.cmb_Hw.SetIndex(Me._cmb_Hw_1, CType(1, Short))
		Me._cmb_Hw_1.Location = New System.Drawing.Point(287, 72)
		Me._cmb_Hw_1.Name = "_cmb_Hw_1"
		Me._cmb_Hw_1.Size = New System.Drawing.Size(62, 21)
		Me._cmb_Hw_1.TabIndex = 18
		'
		'_txt_Hw1_1
		'
		Me.txt_Hw1.SetIndex(Me._txt_Hw1_1, CType(1, Short))
		Me._txt_Hw1_1.Location = New System.Drawing.Point(355, 72)
		Me._txt_Hw1_1.Name = "_txt_Hw1_1"
		Me._txt_Hw1_1.Size = New System.Drawing.Size(40, 20)
		Me._txt_Hw1_1.TabIndex = 19
		'
		'_txt_Hw2_1
		'
		Me.txt_Hw2.SetIndex(Me._txt_Hw2_1, CType(1, Short))
		Me._txt_Hw2_1.Location = New System.Drawing.Point(402, 72)
		Me._txt_Hw2_1.Name = "_txt_Hw2_1"
		Me._txt_Hw2_1.Size = New System.Drawing.Size(41, 20)
		Me._txt_Hw2_1.TabIndex = 20
		'
		'lbl_Filtre_TW
		'
		Me.lbl_Filtre_TW.AutoSize = True
		Me.lbl_Filtre_TW.Location = New System.Drawing.Point(446, 56)
		Me.lbl_Filtre_TW.Name = "lbl_Filtre_TW"
		Me.lbl_Filtre_TW.Size = New System.Drawing.Size(44, 13)
		Me.lbl_Filtre_TW.TabIndex = 21
		Me.lbl_Filtre_TW.Text = "Filtre ea"
		'
		'_cmb_tw_1
		'
		Me._cmb_tw_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmb_tw_1.FormattingEnabled = True
		Me.cmb_tw.SetIndex(Me._cmb_tw_1, CType(1, Short))
		Me._cmb_tw_1.Location = New System.Drawing.Point(449, 72)
		Me._cmb_tw_1.Name = "_cmb_tw_1"
		Me._cmb_tw_1.Size = New System.Drawing.Size(62, 21)
		Me._cmb_tw_1.TabIndex = 22
		'
		'_txt_tw1_1
		'
		Me.txt_tw1.SetIndex(Me._txt_tw1_1, CType(1, Short))
		Me._txt_tw1_1.Location = New System.Drawing.Point(517, 72)
		Me._txt_tw1_1.Name = "_txt_tw1_1"
		Me._txt_tw1_1.Size = New System.Drawing.Size(38, 20)
		Me._txt_tw1_1.TabIndex = 23
		'
		'_txt_tw2_1
		'
		Me.txt_tw2.SetIndex(Me._txt_tw2_1, CType(1, Short))
		Me._txt_tw2_1.Location = New System.Drawing.Point(561, 72)
		Me._txt_tw2_1.Name = "_txt_tw2_1"
		Me._txt_tw2_1.Size = New System.Drawing.Size(38, 20)
		Me._txt_tw2_1.TabIndex = 24
		'
		'lbl_tf
		'
		Me.lbl_tf.AutoSize = True
		Me.lbl_tf.Location = New System.Drawing.Point(760, 56)
		Me.lbl_tf.Name = "lbl_tf"
		Me.lbl_tf.Size = New System.Drawing.Size(46, 13)
		Me.lbl_tf.TabIndex = 25
		Me.lbl_tf.Text = "Filtrer es"
		'
		'_cmb_tf_1
		'
		Me._cmb_tf_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmb_tf_1.FormattingEnabled = True
		Me.cmb_tf.SetIndex(Me._cmb_tf_1, CType(1, Short))
		Me._cmb_tf_1.Location = New System.Drawing.Point(763, 72)
		Me._cmb_tf_1.Name = "_cmb_tf_1"
		Me._cmb_tf_1.Size = New System.Drawing.Size(62, 21)
		Me._cmb_tf_1.TabIndex = 26
		'
		'_txt_tf1_1
		'
		Me.txt_tf1.SetIndex(Me._txt_tf1_1, CType(1, Short))
		Me._txt_tf1_1.Location = New System.Drawing.Point(831, 72)
		Me._txt_tf1_1.Name = "_txt_tf1_1"
		Me._txt_tf1_1.Size = New System.Drawing.Size(35, 20)
		Me._txt_tf1_1.TabIndex = 27
		'
		'_txt_tf2_1
		'
		Me.txt_tf2.SetIndex(Me._txt_tf2_1, CType(1, Short))
		Me._txt_tf2_1.Location = New System.Drawing.Point(872, 72)
		Me._txt_tf2_1.Name = "_txt_tf2_1"
		Me._txt_tf2_1.Size = New System.Drawing.Size(36, 20)
		Me._txt_tf2_1.TabIndex = 28
		'
		'lbl_b
		'
		Me.lbl_b.AutoSize = True
		Me.lbl_b.Location = New System.Drawing.Point(606, 56)
		Me.lbl_b.Name = "lbl_b"
		Me.lbl_b.Size = New System.Drawing.Size(41, 13)
		Me.lbl_b.TabIndex = 29
		Me.lbl_b.Text = "Filtrer b"
		'
		'_cmb_b_1
		'
		Me._cmb_b_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmb_b_1.FormattingEnabled = True
		Me.cmb_b.SetIndex(Me._cmb_b_1, CType(1, Short))
		Me._cmb_b_1.Location = New System.Drawing.Point(609, 72)
		Me._cmb_b_1.Name = "_cmb_b_1"
		Me._cmb_b_1.Size = New System.Drawing.Size(62, 21)
		Me._cmb_b_1.TabIndex = 30
		'
		'_txt_b1_1
		'
		Me.txt_b1.SetIndex(Me._txt_b1_1, CType(1, Short))
		Me._txt_b1_1.Location = New System.Drawing.Point(677, 72)
		Me._txt_b1_1.Name = "_txt_b1_1"
		Me._txt_b1_1.Size = New System.Drawing.Size(37, 20)
		Me._txt_b1_1.TabIndex = 31
		'
		'_txt_b2_1
		'
		Me.txt_b2.SetIndex(Me._txt_b2_1, CType(1, Short))
		Me._txt_b2_1.Location = New System.Drawing.Point(720, 72)
		Me._txt_b2_1.Name = "_txt_b2_1"
		Me._txt_b2_1.Size = New System.Drawing.Size(37, 20)
		Me._txt_b2_1.TabIndex = 32
		'
		'chk_PRFFTR_ON
		'
		Me.chk_PRFFTR_ON.AutoSize = True
		Me.chk_PRFFTR_ON.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_PRFFTR_ON.Location = New System.Drawing.Point(136, 12)
		Me.chk_PRFFTR_ON.Name = "chk_PRFFTR_ON"
		Me.chk_PRFFTR_ON.Size = New System.Drawing.Size(122, 17)
		Me.chk_PRFFTR_ON.TabIndex = 33
		Me.chk_PRFFTR_ON.Text = "activer le filtrage"
		Me.chk_PRFFTR_ON.UseVisualStyleBackColor = True
		'
		'imgMINI
		'
		Me.imgMINI.Location = New System.Drawing.Point(79, 12)
		Me.imgMINI.Name = "imgMINI"
		Me.imgMINI.Size = New System.Drawing.Size(20, 20)
		Me.imgMINI.TabIndex = 34
		Me.imgMINI.TabStop = False
		'
		'PRF_filter
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(944, 262)
		Me.Controls.Add(Me.imgMINI)
		Me.Controls.Add(Me.chk_PRFFTR_ON)
		Me.Controls.Add(Me._txt_b2_1)
		Me.Controls.Add(Me._txt_b1_1)
		Me.Controls.Add(Me._cmb_b_1)
		Me.Controls.Add(Me.lbl_b)
		Me.Controls.Add(Me._txt_tf2_1)
		Me.Controls.Add(Me._txt_tf1_1)
		Me.Controls.Add(Me._cmb_tf_1)
		Me.Controls.Add(Me.lbl_tf)
		Me.Controls.Add(Me._txt_tw2_1)
		Me.Controls.Add(Me._txt_tw1_1)
		Me.Controls.Add(Me._cmb_tw_1)
		Me.Controls.Add(Me.lbl_Filtre_TW)
		Me.Controls.Add(Me._txt_Hw2_1)
		Me.Controls.Add(Me._txt_Hw1_1)
		Me.Controls.Add(Me._cmb_Hw_1)
		Me.Controls.Add(Me.lbl_Filtre_HW)
		Me.Controls.Add(Me._txt_HT2_1)
		Me.Controls.Add(Me._txt_HT1_1)
		Me.Controls.Add(Me._lbl_FORM_1)
		Me.Controls.Add(Me.lbl_Filtre_HT)
		Me.Controls.Add(Me._cmb_HT_1)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.imgVALIDER)
		Me.Controls.Add(Me.imgQUIT)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.KeyPreview = True
		Me.Name = "PRF_filter"
		Me.Tag = "PRF_filter"
		Me.Text = "Profilés\Filtrer"
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lbl_FORM, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmb_HT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txt_HT1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txt_HT2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmb_Hw, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txt_Hw1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txt_Hw2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmb_tw, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txt_tw1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txt_tw2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmb_tf, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txt_tf1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txt_tf2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmb_b, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txt_b1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txt_b2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
	Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents lbl_Filtre_HT As System.Windows.Forms.Label
	Friend WithEvents lbl_Filtre_HW As System.Windows.Forms.Label
	Friend WithEvents lbl_Filtre_TW As System.Windows.Forms.Label
	Friend WithEvents lbl_tf As System.Windows.Forms.Label
	Friend WithEvents lbl_b As System.Windows.Forms.Label
	Friend WithEvents chk_PRFFTR_ON As System.Windows.Forms.CheckBox
    Friend WithEvents imgMINI As System.Windows.Forms.PictureBox
#End Region
End Class
