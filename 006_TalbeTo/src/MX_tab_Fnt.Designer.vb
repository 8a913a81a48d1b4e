<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class MX_tab_Fnt
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(Disposing)
	End Sub

	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents mnuGénérer As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSELEC_Modifier As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSELEC As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Public WithEvents ListView1 As System.Windows.Forms.ListView
    Public WithEvents imgPROP As System.Windows.Forms.PictureBox
    Public WithEvents ImgQuitter As System.Windows.Forms.PictureBox

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
		Me.mnuGénérer = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuQuit = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuSELEC = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuSELEC_Modifier = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnusSel_THICKNESS = New System.Windows.Forms.ToolStripMenuItem()
		Me._mnuSEL_T_0 = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnusSEL_COLOR = New System.Windows.Forms.ToolStripMenuItem()
		Me._mnuSEL_C_0 = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuSel_Height = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuSel_Height_0 = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuSel_Ratio = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuSel_Ratio_0 = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuAll_Modify = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnusALL_THICKNESS = New System.Windows.Forms.ToolStripMenuItem()
		Me._mnuALL_T_0 = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnusALL_COLOR = New System.Windows.Forms.ToolStripMenuItem()
		Me._mnuALL_C_0 = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuAll_Height = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuAll_Height_0 = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuAll_Ratio = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuAll_Ratio_0 = New System.Windows.Forms.ToolStripMenuItem()
		Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
		Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.ListView1 = New System.Windows.Forms.ListView()
		Me.imgPROP = New System.Windows.Forms.PictureBox()
		Me.ImgQuitter = New System.Windows.Forms.PictureBox()
		Me.MainMenu1.SuspendLayout()
		Me.StatusBar1.SuspendLayout()
		CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGénérer, Me.mnuSELEC, Me.ToolStripMenuItem3})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(577, 24)
		Me.MainMenu1.TabIndex = 12
		'
		'mnuGénérer
		'
		Me.mnuGénérer.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripSeparator1, Me.mnuQuit})
		Me.mnuGénérer.Name = "mnuGénérer"
		Me.mnuGénérer.Size = New System.Drawing.Size(48, 20)
		Me.mnuGénérer.Text = "Table"
		'
		'ToolStripMenuItem1
		'
		Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
		Me.ToolStripMenuItem1.Size = New System.Drawing.Size(116, 22)
		Me.ToolStripMenuItem1.Text = "Options"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(113, 6)
		'
		'mnuQuit
		'
		Me.mnuQuit.Name = "mnuQuit"
		Me.mnuQuit.Size = New System.Drawing.Size(116, 22)
		Me.mnuQuit.Text = "Quitter"
		'
		'mnuSELEC
		'
		Me.mnuSELEC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSELEC_Modifier, Me.mnusSel_THICKNESS, Me.mnusSEL_COLOR, Me.mnuSel_Height, Me.mnuSel_Ratio})
		Me.mnuSELEC.Name = "mnuSELEC"
		Me.mnuSELEC.Size = New System.Drawing.Size(110, 20)
		Me.mnuSELEC.Text = "#-446#''Sélection"
		'
		'mnuSELEC_Modifier
		'
		Me.mnuSELEC_Modifier.Name = "mnuSELEC_Modifier"
		Me.mnuSELEC_Modifier.Size = New System.Drawing.Size(162, 22)
		Me.mnuSELEC_Modifier.Text = "#-495#''Modifier"
		'
		'mnusSel_THICKNESS
		'
		Me.mnusSel_THICKNESS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuSEL_T_0})
		Me.mnusSel_THICKNESS.Name = "mnusSel_THICKNESS"
		Me.mnusSel_THICKNESS.Size = New System.Drawing.Size(162, 22)
		Me.mnusSel_THICKNESS.Text = "épaisseur"
		'
		'_mnuSEL_T_0
		'
		Me._mnuSEL_T_0.Name = "_mnuSEL_T_0"
		Me._mnuSEL_T_0.Size = New System.Drawing.Size(143, 22)
		Me._mnuSEL_T_0.Text = "mnuSEL_T(0)"
		'
		'mnusSEL_COLOR
		'
		Me.mnusSEL_COLOR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuSEL_C_0})
		Me.mnusSEL_COLOR.Name = "mnusSEL_COLOR"
		Me.mnusSEL_COLOR.Size = New System.Drawing.Size(162, 22)
		Me.mnusSEL_COLOR.Text = "couleur"
		'
		'_mnuSEL_C_0
		'
		Me._mnuSEL_C_0.Name = "_mnuSEL_C_0"
		Me._mnuSEL_C_0.Size = New System.Drawing.Size(144, 22)
		Me._mnuSEL_C_0.Text = "mnuSEL_C(0)"
		'
		'mnuSel_Height
		'
		Me.mnuSel_Height.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSel_Height_0})
		Me.mnuSel_Height.Name = "mnuSel_Height"
		Me.mnuSel_Height.Size = New System.Drawing.Size(162, 22)
		Me.mnuSel_Height.Text = "Hauteur"
		'
		'mnuSel_Height_0
		'
		Me.mnuSel_Height_0.Name = "mnuSel_Height_0"
		Me.mnuSel_Height_0.Size = New System.Drawing.Size(166, 22)
		Me.mnuSel_Height_0.Text = "mnuSel_Height_0"
		'
		'mnuSel_Ratio
		'
		Me.mnuSel_Ratio.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSel_Ratio_0})
		Me.mnuSel_Ratio.Name = "mnuSel_Ratio"
		Me.mnuSel_Ratio.Size = New System.Drawing.Size(162, 22)
		Me.mnuSel_Ratio.Text = "B/H"
		'
		'mnuSel_Ratio_0
		'
		Me.mnuSel_Ratio_0.Name = "mnuSel_Ratio_0"
		Me.mnuSel_Ratio_0.Size = New System.Drawing.Size(157, 22)
		Me.mnuSel_Ratio_0.Text = "mnuSel_Ratio_0"
		'
		'ToolStripMenuItem3
		'
		Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAll_Modify, Me.mnusALL_THICKNESS, Me.mnusALL_COLOR, Me.mnuAll_Height, Me.mnuAll_Ratio})
		Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
		Me.ToolStripMenuItem3.Size = New System.Drawing.Size(44, 20)
		Me.ToolStripMenuItem3.Text = "Tout"
		'
		'mnuAll_Modify
		'
		Me.mnuAll_Modify.Name = "mnuAll_Modify"
		Me.mnuAll_Modify.Size = New System.Drawing.Size(128, 22)
		Me.mnuAll_Modify.Text = "Modifier"
		'
		'mnusALL_THICKNESS
		'
		Me.mnusALL_THICKNESS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuALL_T_0})
		Me.mnusALL_THICKNESS.Name = "mnusALL_THICKNESS"
		Me.mnusALL_THICKNESS.Size = New System.Drawing.Size(128, 22)
		Me.mnusALL_THICKNESS.Text = "épaisseurs"
		'
		'_mnuALL_T_0
		'
		Me._mnuALL_T_0.Name = "_mnuALL_T_0"
		Me._mnuALL_T_0.Size = New System.Drawing.Size(145, 22)
		Me._mnuALL_T_0.Text = "mnuALL_T(0)"
		'
		'mnusALL_COLOR
		'
		Me.mnusALL_COLOR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuALL_C_0})
		Me.mnusALL_COLOR.Name = "mnusALL_COLOR"
		Me.mnusALL_COLOR.Size = New System.Drawing.Size(128, 22)
		Me.mnusALL_COLOR.Text = "couleur"
		'
		'_mnuALL_C_0
		'
		Me._mnuALL_C_0.Name = "_mnuALL_C_0"
		Me._mnuALL_C_0.Size = New System.Drawing.Size(146, 22)
		Me._mnuALL_C_0.Text = "mnuALL_C(0)"
		'
		'mnuAll_Height
		'
		Me.mnuAll_Height.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAll_Height_0})
		Me.mnuAll_Height.Name = "mnuAll_Height"
		Me.mnuAll_Height.Size = New System.Drawing.Size(128, 22)
		Me.mnuAll_Height.Text = "Hauteur"
		'
		'mnuAll_Height_0
		'
		Me.mnuAll_Height_0.Name = "mnuAll_Height_0"
		Me.mnuAll_Height_0.Size = New System.Drawing.Size(165, 22)
		Me.mnuAll_Height_0.Text = "mnuAll_Height_0"
		'
		'mnuAll_Ratio
		'
		Me.mnuAll_Ratio.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAll_Ratio_0})
		Me.mnuAll_Ratio.Name = "mnuAll_Ratio"
		Me.mnuAll_Ratio.Size = New System.Drawing.Size(128, 22)
		Me.mnuAll_Ratio.Text = "B/H"
		'
		'mnuAll_Ratio_0
		'
		Me.mnuAll_Ratio_0.Name = "mnuAll_Ratio_0"
		Me.mnuAll_Ratio_0.Size = New System.Drawing.Size(156, 22)
		Me.mnuAll_Ratio_0.Text = "mnuAll_Ratio_0"
		'
		'StatusBar1
		'
		Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1})
		Me.StatusBar1.Location = New System.Drawing.Point(0, 510)
		Me.StatusBar1.Name = "StatusBar1"
		Me.StatusBar1.Size = New System.Drawing.Size(577, 22)
		Me.StatusBar1.TabIndex = 1
		'
		'_StatusBar1_Panel1
		'
		Me._StatusBar1_Panel1.AutoSize = False
		Me._StatusBar1_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
		Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
		Me._StatusBar1_Panel1.Name = "_StatusBar1_Panel1"
		Me._StatusBar1_Panel1.Size = New System.Drawing.Size(96, 22)
		Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'ListView1
		'
		Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.ListView1.BackColor = System.Drawing.SystemColors.Window
		Me.ListView1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ListView1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ListView1.FullRowSelect = True
		Me.ListView1.Location = New System.Drawing.Point(0, 56)
		Me.ListView1.Name = "ListView1"
		Me.ListView1.Size = New System.Drawing.Size(577, 451)
		Me.ListView1.TabIndex = 0
		Me.ListView1.UseCompatibleStateImageBehavior = False
		'
		'imgPROP
		'
		Me.imgPROP.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgPROP.Location = New System.Drawing.Point(159, 33)
		Me.imgPROP.Name = "imgPROP"
		Me.imgPROP.Size = New System.Drawing.Size(17, 17)
		Me.imgPROP.TabIndex = 9
		Me.imgPROP.TabStop = False
		'
		'ImgQuitter
		'
		Me.ImgQuitter.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgQuitter.Location = New System.Drawing.Point(0, 25)
		Me.ImgQuitter.Name = "ImgQuitter"
		Me.ImgQuitter.Size = New System.Drawing.Size(25, 25)
		Me.ImgQuitter.TabIndex = 11
		Me.ImgQuitter.TabStop = False
		'
		'MX_tab_Fnt
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(577, 532)
		Me.Controls.Add(Me.StatusBar1)
		Me.Controls.Add(Me.ListView1)
		Me.Controls.Add(Me.imgPROP)
		Me.Controls.Add(Me.ImgQuitter)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(33, 116)
		Me.MinimizeBox = False
		Me.Name = "MX_tab_Fnt"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Tag = "TAB_FNT"
		Me.Text = "Table/#-1023#''Polices"
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.StatusBar1.ResumeLayout(False)
		Me.StatusBar1.PerformLayout()
		CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub

    Friend WithEvents mnuQuit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnusSel_THICKNESS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAll_Modify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusALL_THICKNESS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mnuSEL_T_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mnuALL_T_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusSEL_COLOR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mnuSEL_C_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusALL_COLOR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mnuALL_C_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSel_Height As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSel_Height_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSel_Ratio As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSel_Ratio_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAll_Height As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAll_Height_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAll_Ratio As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAll_Ratio_0 As System.Windows.Forms.ToolStripMenuItem
End Class
