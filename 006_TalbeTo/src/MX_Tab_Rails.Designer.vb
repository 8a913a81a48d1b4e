<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MX_Tab_Rails
#Region "Code généré par le Concepteur Windows Form "
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()

		MyBase.New()
		
		'Cet appel est requis par le Concepteur Windows Form.
		InitializeComponent
		IsInitializing = False
	End Sub
	
	'La méthode substituée Dispose du formulaire pour nettoyer la liste des composants.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	
	'Requise par le Concepteur Windows Form
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents ListView1 As System.Windows.Forms.ListView
	Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
	Public WithEvents imgEDIT As System.Windows.Forms.PictureBox
	Public WithEvents imgNOUVEAU As System.Windows.Forms.PictureBox
	Public WithEvents imgPROP As System.Windows.Forms.PictureBox
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents ImgQuitter As System.Windows.Forms.PictureBox
	'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
	'Elle peut être modifiée à l'aide du Concepteur Windows Form.
	'Ne la modifiez pas à l'aide de l'éditeur de code.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
	  Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MX_Tab_Rails))
	  Me.components = New System.ComponentModel.Container()
	  Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
	  Me.ListView1 = New System.Windows.Forms.ListView()
	  Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
	  Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
	  Me.imgEDIT = New System.Windows.Forms.PictureBox()
	  Me.imgNOUVEAU = New System.Windows.Forms.PictureBox()
	  Me.imgPROP = New System.Windows.Forms.PictureBox()
	  Me.imgAIDE = New System.Windows.Forms.PictureBox()
	  Me.ImgQuitter = New System.Windows.Forms.PictureBox()
	  Me.StatusBar1.SuspendLayout()
	  Me.SuspendLayout()
	  '
	  'ToolTip1
	  '
	  Me.ToolTip1.Active = True
	  '
	  'MX_Tab_Rails
	  '
	  Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
	  Me.Text = "Table/Rails"
	  Me.ClientSize = New System.Drawing.Size(579, 508)
	  Me.Location = New System.Drawing.Point(33, 97)
	  Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	  Me.ForeColor = System.Drawing.SystemColors.WindowText
	  Me.KeyPreview = True
	  Me.Tag = "TAB_RAIL"
	  Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
	  Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
	  Me.BackColor = System.Drawing.SystemColors.Control
	  Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
	  Me.ControlBox = True
	  Me.Enabled = True
	  Me.MaximizeBox = True
	  Me.MinimizeBox = True
	  Me.Cursor = System.Windows.Forms.Cursors.Default
	  Me.RightToLeft = System.Windows.Forms.RightToLeft.No
	  Me.ShowInTaskbar = False
	  Me.HelpButton = False
	  Me.Name = "MX_Tab_Rails"
	  '
	  'ListView1
	  '
	  Me.ListView1.Size = New System.Drawing.Size(193, 153)
	  Me.ListView1.Location = New System.Drawing.Point(88, 200)
	  Me.ListView1.TabIndex = 1
	  Me.ListView1.View = System.Windows.Forms.View.Details
	  Me.ListView1.LabelEdit = False
	  Me.ListView1.LabelWrap = True
	  Me.ListView1.HideSelection = True
	  Me.ListView1.FullRowSelect = True
	  Me.ListView1.GridLines = True
	  Me.ListView1.ForeColor = System.Drawing.SystemColors.WindowText
	  Me.ListView1.BackColor = System.Drawing.SystemColors.Window
	  Me.ListView1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	  Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
	  Me.ListView1.Name = "ListView1"
	  '
	  'StatusBar1
	  '
	  Me.StatusBar1.Dock = System.Windows.Forms.DockStyle.Bottom
	  Me.StatusBar1.Size = New System.Drawing.Size(579, 17)
	  Me.StatusBar1.Location = New System.Drawing.Point(0, 491)
	  Me.StatusBar1.TabIndex = 0
	  Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	  Me.StatusBar1.Name = "StatusBar1"
	  '
	  '_StatusBar1_Panel1
	  '
	  Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
	  Me._StatusBar1_Panel1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
	  Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
	  Me._StatusBar1_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
	  Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
	  Me._StatusBar1_Panel1.Size = New System.Drawing.Size(96, 17)
	  Me._StatusBar1_Panel1.AutoSize = False
	  '
	  'imgEDIT
	  '
	  Me.imgEDIT.Size = New System.Drawing.Size(25, 25)
	  Me.imgEDIT.Location = New System.Drawing.Point(128, 88)
	  Me.imgEDIT.Enabled = True
	  Me.imgEDIT.Cursor = System.Windows.Forms.Cursors.Default
	  Me.imgEDIT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
	  Me.imgEDIT.Visible = True
	  Me.imgEDIT.BorderStyle = System.Windows.Forms.BorderStyle.None
	  Me.imgEDIT.Name = "imgEDIT"
	  '
	  'imgNOUVEAU
	  '
	  Me.imgNOUVEAU.Size = New System.Drawing.Size(25, 25)
	  Me.imgNOUVEAU.Location = New System.Drawing.Point(184, 48)
	  Me.ToolTip1.SetToolTip(Me.imgNOUVEAU, "Nouveau rail")
	  Me.imgNOUVEAU.Enabled = True
	  Me.imgNOUVEAU.Cursor = System.Windows.Forms.Cursors.Default
	  Me.imgNOUVEAU.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
	  Me.imgNOUVEAU.Visible = True
	  Me.imgNOUVEAU.BorderStyle = System.Windows.Forms.BorderStyle.None
	  Me.imgNOUVEAU.Name = "imgNOUVEAU"
	  '
	  'imgPROP
	  '
	  Me.imgPROP.Size = New System.Drawing.Size(17, 25)
	  Me.imgPROP.Location = New System.Drawing.Point(120, 40)
	  Me.imgPROP.Enabled = True
	  Me.imgPROP.Cursor = System.Windows.Forms.Cursors.Default
	  Me.imgPROP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
	  Me.imgPROP.Visible = True
	  Me.imgPROP.BorderStyle = System.Windows.Forms.BorderStyle.None
	  Me.imgPROP.Name = "imgPROP"
	  '
	  'imgAIDE
	  '
	  Me.imgAIDE.Size = New System.Drawing.Size(25, 17)
	  Me.imgAIDE.Location = New System.Drawing.Point(56, 8)
	  Me.imgAIDE.Enabled = True
	  Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
	  Me.imgAIDE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
	  Me.imgAIDE.Visible = True
	  Me.imgAIDE.BorderStyle = System.Windows.Forms.BorderStyle.None
	  Me.imgAIDE.Name = "imgAIDE"
	  '
	  'ImgQuitter
	  '
	  Me.ImgQuitter.Size = New System.Drawing.Size(25, 25)
	  Me.ImgQuitter.Location = New System.Drawing.Point(0, 1)
	  Me.ImgQuitter.Enabled = True
	  Me.ImgQuitter.Cursor = System.Windows.Forms.Cursors.Default
	  Me.ImgQuitter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
	  Me.ImgQuitter.Visible = True
	  Me.ImgQuitter.BorderStyle = System.Windows.Forms.BorderStyle.None
	  Me.ImgQuitter.Name = "ImgQuitter"
	  Me.Controls.Add(ListView1)
	  Me.Controls.Add(StatusBar1)
	  Me.Controls.Add(imgEDIT)
	  Me.Controls.Add(imgNOUVEAU)
	  Me.Controls.Add(imgPROP)
	  Me.Controls.Add(imgAIDE)
	  Me.Controls.Add(ImgQuitter)
	  Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem(){Me._StatusBar1_Panel1})
	  Me.StatusBar1.ResumeLayout(False)
	  Me.ResumeLayout(False)
	  Me.PerformLayout()
	End Sub
#End Region 
End Class
