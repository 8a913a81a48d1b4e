<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MX_PRO_FNT
#Region "Code généré par le Concepteur Windows Form "
	Inherits System.Windows.Forms.Form
	'Form remplace la méthode Dispose pour nettoyer la liste des composants.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
	'Requise par le Concepteur Windows Form
	Private components As System.ComponentModel.IContainer
	' REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
	' Elle peut être modifiée à l'aide du Concepteur Windows Form.  
	' Ne la modifiez pas à l'aide de l'éditeur de code.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.imgMAXI = New System.Windows.Forms.PictureBox
		Me.imgAIDE = New System.Windows.Forms.PictureBox
		Me.imgAPPLIQUER = New System.Windows.Forms.PictureBox
		Me.imgVALIDER = New System.Windows.Forms.PictureBox
		Me.imgQUITTER = New System.Windows.Forms.PictureBox
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.picDrawWidth = New System.Windows.Forms.PictureBox
		Me.imgMINI = New System.Windows.Forms.PictureBox
		Me.chg_DrawWidth = New System.Windows.Forms.CheckBox
		Me.chg_Color = New System.Windows.Forms.CheckBox
		Me.DrawWidth_previous = New System.Windows.Forms.PictureBox
		Me.DrawWidth_next = New System.Windows.Forms.PictureBox
		Me.imgAUTOCALCUL_OFF = New System.Windows.Forms.PictureBox
		Me.imgAUTOCALCUL_ON = New System.Windows.Forms.PictureBox
		Me.chg_Csize = New System.Windows.Forms.CheckBox
		Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
		Me.picCOLOR = New System.Windows.Forms.PictureBox
		Me.chg_Rsize = New System.Windows.Forms.CheckBox
		Me.txt_Csize = New System.Windows.Forms.TextBox
		Me.txt_Rsize = New System.Windows.Forms.TextBox
		Me.lbl_PrintRatio = New System.Windows.Forms.Label
		Me.txt_PrintRatio = New System.Windows.Forms.TextBox
		Me.img_prevCOLOR = New System.Windows.Forms.PictureBox
		Me.img_nextCOLOR = New System.Windows.Forms.PictureBox
		CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picDrawWidth, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DrawWidth_previous, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DrawWidth_next, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picCOLOR, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_prevCOLOR, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_nextCOLOR, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'imgMAXI
		'
		Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgMAXI.Location = New System.Drawing.Point(163, 1)
		Me.imgMAXI.Name = "imgMAXI"
		Me.imgMAXI.Size = New System.Drawing.Size(25, 25)
		Me.imgMAXI.TabIndex = 30
		Me.imgMAXI.TabStop = False
		'
		'imgAIDE
		'
		Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAIDE.Location = New System.Drawing.Point(130, 1)
		Me.imgAIDE.Name = "imgAIDE"
		Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
		Me.imgAIDE.TabIndex = 31
		Me.imgAIDE.TabStop = False
		'
		'imgAPPLIQUER
		'
		Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAPPLIQUER.Location = New System.Drawing.Point(67, 1)
		Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
		Me.imgAPPLIQUER.Size = New System.Drawing.Size(25, 25)
		Me.imgAPPLIQUER.TabIndex = 32
		Me.imgAPPLIQUER.TabStop = False
		'
		'imgVALIDER
		'
		Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgVALIDER.Location = New System.Drawing.Point(35, 1)
		Me.imgVALIDER.Name = "imgVALIDER"
		Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
		Me.imgVALIDER.TabIndex = 33
		Me.imgVALIDER.TabStop = False
		'
		'imgQUITTER
		'
		Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgQUITTER.Location = New System.Drawing.Point(3, 1)
		Me.imgQUITTER.Name = "imgQUITTER"
		Me.imgQUITTER.Size = New System.Drawing.Size(25, 25)
		Me.imgQUITTER.TabIndex = 34
		Me.imgQUITTER.TabStop = False
		'
		'picDrawWidth
		'
		Me.picDrawWidth.BackColor = System.Drawing.SystemColors.Control
		Me.picDrawWidth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.picDrawWidth.Cursor = System.Windows.Forms.Cursors.Default
		Me.picDrawWidth.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.picDrawWidth.ForeColor = System.Drawing.SystemColors.ControlText
		Me.picDrawWidth.Location = New System.Drawing.Point(101, 56)
		Me.picDrawWidth.Name = "picDrawWidth"
		Me.picDrawWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picDrawWidth.Size = New System.Drawing.Size(105, 17)
		Me.picDrawWidth.TabIndex = 38
		Me.picDrawWidth.TabStop = False
		'
		'imgMINI
		'
		Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgMINI.Location = New System.Drawing.Point(194, 1)
		Me.imgMINI.Name = "imgMINI"
		Me.imgMINI.Size = New System.Drawing.Size(25, 25)
		Me.imgMINI.TabIndex = 35
		Me.imgMINI.TabStop = False
		'
		'chg_DrawWidth
		'
		Me.chg_DrawWidth.AutoSize = True
		Me.chg_DrawWidth.Location = New System.Drawing.Point(11, 56)
		Me.chg_DrawWidth.Name = "chg_DrawWidth"
		Me.chg_DrawWidth.Size = New System.Drawing.Size(72, 17)
		Me.chg_DrawWidth.TabIndex = 36
		Me.chg_DrawWidth.Tag = "Width"
		Me.chg_DrawWidth.Text = "Epaisseur"
		Me.chg_DrawWidth.UseVisualStyleBackColor = True
		'
		'chg_Color
		'
		Me.chg_Color.AutoSize = True
		Me.chg_Color.Location = New System.Drawing.Point(11, 79)
		Me.chg_Color.Name = "chg_Color"
		Me.chg_Color.Size = New System.Drawing.Size(62, 17)
		Me.chg_Color.TabIndex = 37
		Me.chg_Color.Tag = "color"
		Me.chg_Color.Text = "Couleur"
		Me.chg_Color.UseVisualStyleBackColor = True
		'
		'DrawWidth_previous
		'
		Me.DrawWidth_previous.Cursor = System.Windows.Forms.Cursors.Default
		Me.DrawWidth_previous.Location = New System.Drawing.Point(206, 56)
		Me.DrawWidth_previous.Name = "DrawWidth_previous"
		Me.DrawWidth_previous.Size = New System.Drawing.Size(17, 17)
		Me.DrawWidth_previous.TabIndex = 39
		Me.DrawWidth_previous.TabStop = False
		'
		'DrawWidth_next
		'
		Me.DrawWidth_next.Cursor = System.Windows.Forms.Cursors.Default
		Me.DrawWidth_next.Location = New System.Drawing.Point(222, 56)
		Me.DrawWidth_next.Name = "DrawWidth_next"
		Me.DrawWidth_next.Size = New System.Drawing.Size(17, 17)
		Me.DrawWidth_next.TabIndex = 40
		Me.DrawWidth_next.TabStop = False
		'
		'imgAUTOCALCUL_OFF
		'
		Me.imgAUTOCALCUL_OFF.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAUTOCALCUL_OFF.Location = New System.Drawing.Point(259, 7)
		Me.imgAUTOCALCUL_OFF.Name = "imgAUTOCALCUL_OFF"
		Me.imgAUTOCALCUL_OFF.Size = New System.Drawing.Size(17, 19)
		Me.imgAUTOCALCUL_OFF.TabIndex = 41
		Me.imgAUTOCALCUL_OFF.TabStop = False
		Me.imgAUTOCALCUL_OFF.Tag = "PRO_PEN"
		'
		'imgAUTOCALCUL_ON
		'
		Me.imgAUTOCALCUL_ON.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAUTOCALCUL_ON.Location = New System.Drawing.Point(243, 7)
		Me.imgAUTOCALCUL_ON.Name = "imgAUTOCALCUL_ON"
		Me.imgAUTOCALCUL_ON.Size = New System.Drawing.Size(17, 19)
		Me.imgAUTOCALCUL_ON.TabIndex = 42
		Me.imgAUTOCALCUL_ON.TabStop = False
		Me.imgAUTOCALCUL_ON.Tag = "PRO_PEN"
		'
		'chg_Csize
		'
		Me.chg_Csize.AutoSize = True
		Me.chg_Csize.Location = New System.Drawing.Point(11, 102)
		Me.chg_Csize.Name = "chg_Csize"
		Me.chg_Csize.Size = New System.Drawing.Size(64, 17)
		Me.chg_Csize.TabIndex = 43
		Me.chg_Csize.Tag = "CSIZE"
		Me.chg_Csize.Text = "Hauteur"
		Me.chg_Csize.UseVisualStyleBackColor = True
		'
		'picCOLOR
		'
		Me.picCOLOR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.picCOLOR.Location = New System.Drawing.Point(101, 79)
		Me.picCOLOR.Name = "picCOLOR"
		Me.picCOLOR.Size = New System.Drawing.Size(105, 15)
		Me.picCOLOR.TabIndex = 45
		Me.picCOLOR.TabStop = False
		'
		'chg_Rsize
		'
		Me.chg_Rsize.AutoSize = True
		Me.chg_Rsize.Location = New System.Drawing.Point(11, 124)
		Me.chg_Rsize.Name = "chg_Rsize"
		Me.chg_Rsize.Size = New System.Drawing.Size(87, 17)
		Me.chg_Rsize.TabIndex = 46
		Me.chg_Rsize.Tag = "RSIZE"
		Me.chg_Rsize.Text = "Rapport B/H"
		Me.chg_Rsize.UseVisualStyleBackColor = True
		'
		'txt_Csize
		'
		Me.txt_Csize.Location = New System.Drawing.Point(112, 102)
		Me.txt_Csize.Name = "txt_Csize"
		Me.txt_Csize.Size = New System.Drawing.Size(43, 20)
		Me.txt_Csize.TabIndex = 47
		Me.txt_Csize.Tag = "CSIZE"
		'
		'txt_Rsize
		'
		Me.txt_Rsize.Location = New System.Drawing.Point(112, 124)
		Me.txt_Rsize.Name = "txt_Rsize"
		Me.txt_Rsize.Size = New System.Drawing.Size(42, 20)
		Me.txt_Rsize.TabIndex = 48
		Me.txt_Rsize.Tag = "RSIZE"
		'
		'lbl_PrintRatio
		'
		Me.lbl_PrintRatio.AutoSize = True
		Me.lbl_PrintRatio.Location = New System.Drawing.Point(8, 214)
		Me.lbl_PrintRatio.Name = "lbl_PrintRatio"
		Me.lbl_PrintRatio.Size = New System.Drawing.Size(108, 13)
		Me.lbl_PrintRatio.TabIndex = 49
		Me.lbl_PrintRatio.Text = "Ratio pour impression"
		'
		'txt_PrintRatio
		'
		Me.txt_PrintRatio.Location = New System.Drawing.Point(122, 214)
		Me.txt_PrintRatio.Name = "txt_PrintRatio"
		Me.txt_PrintRatio.Size = New System.Drawing.Size(50, 20)
		Me.txt_PrintRatio.TabIndex = 50
		Me.txt_PrintRatio.Tag = "PrintRatio"
		'
		'img_prevCOLOR
		'
		Me.img_prevCOLOR.Cursor = System.Windows.Forms.Cursors.Default
		Me.img_prevCOLOR.Location = New System.Drawing.Point(206, 79)
		Me.img_prevCOLOR.Name = "img_prevCOLOR"
		Me.img_prevCOLOR.Size = New System.Drawing.Size(10, 17)
		Me.img_prevCOLOR.TabIndex = 52
		Me.img_prevCOLOR.TabStop = False
		'
		'img_nextCOLOR
		'
		Me.img_nextCOLOR.Cursor = System.Windows.Forms.Cursors.Default
		Me.img_nextCOLOR.Location = New System.Drawing.Point(222, 79)
		Me.img_nextCOLOR.Name = "img_nextCOLOR"
		Me.img_nextCOLOR.Size = New System.Drawing.Size(10, 17)
		Me.img_nextCOLOR.TabIndex = 53
		Me.img_nextCOLOR.TabStop = False
		'
		'MX_PRO_FNT
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(292, 236)
		Me.Controls.Add(Me.img_prevCOLOR)
		Me.Controls.Add(Me.img_nextCOLOR)
		Me.Controls.Add(Me.txt_PrintRatio)
		Me.Controls.Add(Me.lbl_PrintRatio)
		Me.Controls.Add(Me.txt_Rsize)
		Me.Controls.Add(Me.txt_Csize)
		Me.Controls.Add(Me.chg_Rsize)
		Me.Controls.Add(Me.picCOLOR)
		Me.Controls.Add(Me.chg_Csize)
		Me.Controls.Add(Me.imgAUTOCALCUL_OFF)
		Me.Controls.Add(Me.imgAUTOCALCUL_ON)
		Me.Controls.Add(Me.picDrawWidth)
		Me.Controls.Add(Me.DrawWidth_previous)
		Me.Controls.Add(Me.DrawWidth_next)
		Me.Controls.Add(Me.chg_Color)
		Me.Controls.Add(Me.chg_DrawWidth)
		Me.Controls.Add(Me.imgMINI)
		Me.Controls.Add(Me.imgMAXI)
		Me.Controls.Add(Me.imgAIDE)
		Me.Controls.Add(Me.imgAPPLIQUER)
		Me.Controls.Add(Me.imgVALIDER)
		Me.Controls.Add(Me.imgQUITTER)
		Me.KeyPreview = True
		Me.Name = "MX_PRO_FNT"
		Me.Tag = "MX_PRO_FNT"
		Me.Text = "propriétés - dessins - #-1023#''polices"
		CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picDrawWidth, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DrawWidth_previous, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DrawWidth_next, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picCOLOR, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_prevCOLOR, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_nextCOLOR, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents imgAPPLIQUER As System.Windows.Forms.PictureBox
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
	Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents imgMINI As System.Windows.Forms.PictureBox
	Friend WithEvents chg_DrawWidth As System.Windows.Forms.CheckBox
	Friend WithEvents chg_Color As System.Windows.Forms.CheckBox
	Public WithEvents picDrawWidth As System.Windows.Forms.PictureBox
	Public WithEvents DrawWidth_previous As System.Windows.Forms.PictureBox
	Public WithEvents DrawWidth_next As System.Windows.Forms.PictureBox
	Public WithEvents imgAUTOCALCUL_OFF As System.Windows.Forms.PictureBox
	Public WithEvents imgAUTOCALCUL_ON As System.Windows.Forms.PictureBox
	Friend WithEvents chg_Csize As System.Windows.Forms.CheckBox
	Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
	Friend WithEvents picCOLOR As System.Windows.Forms.PictureBox
	Friend WithEvents chg_Rsize As System.Windows.Forms.CheckBox
	Friend WithEvents txt_Csize As System.Windows.Forms.TextBox
	Friend WithEvents txt_Rsize As System.Windows.Forms.TextBox
	Friend WithEvents lbl_PrintRatio As System.Windows.Forms.Label
	Friend WithEvents txt_PrintRatio As System.Windows.Forms.TextBox
	Public WithEvents img_prevCOLOR As System.Windows.Forms.PictureBox
	Public WithEvents img_nextCOLOR As System.Windows.Forms.PictureBox
#End Region
End Class
