<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tab_Rev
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
	Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
	Public WithEvents ListView1 As System.Windows.Forms.ListView
	Public WithEvents imgEDIT As System.Windows.Forms.PictureBox
	Public WithEvents imgSUPPRIMER As System.Windows.Forms.PictureBox
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents imgNOUVEAU As System.Windows.Forms.PictureBox
	Public WithEvents lblNomFic As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents imgPROP As System.Windows.Forms.PictureBox
    Public WithEvents ImgQuitter As System.Windows.Forms.PictureBox
    '----NOTE: The following procedure is required by the Windows Form Designer
    '----It can be modified using the Windows Form Designer.
    '----Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip
        Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.imgEDIT = New System.Windows.Forms.PictureBox
        Me.imgSUPPRIMER = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgNOUVEAU = New System.Windows.Forms.PictureBox
        Me.lblNomFic = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.imgPROP = New System.Windows.Forms.PictureBox
        Me.ImgQuitter = New System.Windows.Forms.PictureBox
        Me._mnuSEL_C_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuREV = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuREV_New = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuREV_Quit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSELEC = New System.Windows.Forms.ToolStripMenuItem
        Me.mnusSEL_COLOR = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuALL = New System.Windows.Forms.ToolStripMenuItem
        Me.mnusALL_COLOR = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuALL_C_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusBar1.SuspendLayout()
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSUPPRIMER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNOUVEAU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 486)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(446, 22)
        Me.StatusBar1.TabIndex = 3
        '
        '_StatusBar1_Panel1
        '
        Me._StatusBar1_Panel1.AutoSize = False
        Me._StatusBar1_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar1_Panel1.Name = "_StatusBar1_Panel1"
        Me._StatusBar1_Panel1.Size = New System.Drawing.Size(96, 22)
        Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.SystemColors.Window
        Me.ListView1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListView1.FullRowSelect = True
        Me.ListView1.Location = New System.Drawing.Point(120, 280)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(169, 121)
        Me.ListView1.TabIndex = 2
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'imgEDIT
        '
        Me.imgEDIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEDIT.Location = New System.Drawing.Point(272, 48)
        Me.imgEDIT.Name = "imgEDIT"
        Me.imgEDIT.Size = New System.Drawing.Size(17, 17)
        Me.imgEDIT.TabIndex = 4
        Me.imgEDIT.TabStop = False
        '
        'imgSUPPRIMER
        '
        Me.imgSUPPRIMER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSUPPRIMER.Location = New System.Drawing.Point(200, 48)
        Me.imgSUPPRIMER.Name = "imgSUPPRIMER"
        Me.imgSUPPRIMER.Size = New System.Drawing.Size(17, 17)
        Me.imgSUPPRIMER.TabIndex = 5
        Me.imgSUPPRIMER.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(208, 112)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(17, 25)
        Me.imgAIDE.TabIndex = 6
        Me.imgAIDE.TabStop = False
        '
        'imgNOUVEAU
        '
        Me.imgNOUVEAU.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOUVEAU.Location = New System.Drawing.Point(128, 40)
        Me.imgNOUVEAU.Name = "imgNOUVEAU"
        Me.imgNOUVEAU.Size = New System.Drawing.Size(25, 25)
        Me.imgNOUVEAU.TabIndex = 7
        Me.imgNOUVEAU.TabStop = False
        '
        'lblNomFic
        '
        Me.lblNomFic.AutoSize = True
        Me.lblNomFic.BackColor = System.Drawing.Color.Transparent
        Me.lblNomFic.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNomFic.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomFic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNomFic.Location = New System.Drawing.Point(232, 8)
        Me.lblNomFic.Name = "lblNomFic"
        Me.lblNomFic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNomFic.Size = New System.Drawing.Size(39, 14)
        Me.lblNomFic.TabIndex = 1
        Me.lblNomFic.Text = "Label2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(184, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(42, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Fichier:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'imgPROP
        '
        Me.imgPROP.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPROP.Location = New System.Drawing.Point(67, 48)
        Me.imgPROP.Name = "imgPROP"
        Me.imgPROP.Size = New System.Drawing.Size(25, 42)
        Me.imgPROP.TabIndex = 8
        Me.imgPROP.TabStop = False
        '
        'ImgQuitter
        '
        Me.ImgQuitter.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgQuitter.Location = New System.Drawing.Point(23, 48)
        Me.ImgQuitter.Name = "ImgQuitter"
        Me.ImgQuitter.Size = New System.Drawing.Size(25, 29)
        Me.ImgQuitter.TabIndex = 9
        Me.ImgQuitter.TabStop = False
        '
        '_mnuSEL_C_0
        '
        Me._mnuSEL_C_0.Name = "_mnuSEL_C_0"
        Me._mnuSEL_C_0.Size = New System.Drawing.Size(144, 22)
        Me._mnuSEL_C_0.Text = "mnuSEL_C(0)"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuREV, Me.mnuSELEC, Me.mnuALL})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(446, 24)
        Me.MenuStrip1.TabIndex = 10
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuREV
        '
        Me.mnuREV.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuREV_New, Me.mnuREV_Quit})
        Me.mnuREV.Name = "mnuREV"
        Me.mnuREV.Size = New System.Drawing.Size(87, 20)
        Me.mnuREV.Text = "Revêtements"
        '
        'mnuREV_New
        '
        Me.mnuREV_New.Name = "mnuREV_New"
        Me.mnuREV_New.Size = New System.Drawing.Size(152, 22)
        Me.mnuREV_New.Text = "Nouveau"
        '
        'mnuREV_Quit
        '
        Me.mnuREV_Quit.Name = "mnuREV_Quit"
        Me.mnuREV_Quit.Size = New System.Drawing.Size(152, 22)
        Me.mnuREV_Quit.Text = "#-591#''Quit"
        '
        'mnuSELEC
        '
        Me.mnuSELEC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusSEL_COLOR})
        Me.mnuSELEC.Name = "mnuSELEC"
        Me.mnuSELEC.Size = New System.Drawing.Size(110, 20)
        Me.mnuSELEC.Text = "#-446#''Sélection"
        '
        'mnusSEL_COLOR
        '
        Me.mnusSEL_COLOR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuSEL_C_0})
        Me.mnusSEL_COLOR.Name = "mnusSEL_COLOR"
        Me.mnusSEL_COLOR.Size = New System.Drawing.Size(164, 22)
        Me.mnusSEL_COLOR.Text = "#-489#''Couleurs"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(144, 22)
        Me.ToolStripMenuItem1.Text = "mnuSEL_C(0)"
        '
        'mnuALL
        '
        Me.mnuALL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusALL_COLOR})
        Me.mnuALL.Name = "mnuALL"
        Me.mnuALL.Size = New System.Drawing.Size(74, 20)
        Me.mnuALL.Text = "#-472#''all"
        '
        'mnusALL_COLOR
        '
        Me.mnusALL_COLOR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuALL_C_0})
        Me.mnusALL_COLOR.Name = "mnusALL_COLOR"
        Me.mnusALL_COLOR.Size = New System.Drawing.Size(164, 22)
        Me.mnusALL_COLOR.Text = "#-489#''Couleurs"
        '
        '_mnuALL_C_0
        '
        Me._mnuALL_C_0.Name = "_mnuALL_C_0"
        Me._mnuALL_C_0.Size = New System.Drawing.Size(146, 22)
        Me._mnuALL_C_0.Text = "mnuALL_C(0)"
        '
        'Tab_Rev
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(446, 508)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.imgEDIT)
        Me.Controls.Add(Me.imgSUPPRIMER)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgNOUVEAU)
        Me.Controls.Add(Me.lblNomFic)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.imgPROP)
        Me.Controls.Add(Me.ImgQuitter)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(33, 97)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimizeBox = False
        Me.Name = "Tab_Rev"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "TAB_REV"
        Me.Text = "Fichier/Consulter/Revêtements"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSUPPRIMER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNOUVEAU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _mnuSEL_C_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuSELEC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusSEL_COLOR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuALL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusALL_COLOR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mnuALL_C_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuREV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuREV_Quit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuREV_New As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
