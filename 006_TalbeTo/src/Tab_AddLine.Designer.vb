<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tab_AddLine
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
	Public WithEvents mnuTableValider As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuTableNul3 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuTableQuitter As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFichier As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents tvw As System.Windows.Forms.TreeView
	Public WithEvents ListView2 As System.Windows.Forms.ListView
	Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
	Public WithEvents imgAide As System.Windows.Forms.PictureBox
	Public WithEvents imgArrowRight As System.Windows.Forms.PictureBox
	Public WithEvents imgArrowLeft As System.Windows.Forms.PictureBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
	Public WithEvents ImgQuitter As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip
		Me.mnuFichier = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuTableValider = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuTableNul3 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuTableQuitter = New System.Windows.Forms.ToolStripMenuItem
		Me.tvw = New System.Windows.Forms.TreeView
		Me.ListView2 = New System.Windows.Forms.ListView
		Me.StatusBar1 = New System.Windows.Forms.StatusStrip
		Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
		Me.imgAide = New System.Windows.Forms.PictureBox
		Me.imgArrowRight = New System.Windows.Forms.PictureBox
		Me.imgArrowLeft = New System.Windows.Forms.PictureBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.imgVALIDER = New System.Windows.Forms.PictureBox
		Me.ImgQuitter = New System.Windows.Forms.PictureBox
		Me.MainMenu1.SuspendLayout()
		Me.StatusBar1.SuspendLayout()
		CType(Me.imgAide, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgArrowRight, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgArrowLeft, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFichier})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(614, 24)
		Me.MainMenu1.TabIndex = 10
		'
		'mnuFichier
		'
		Me.mnuFichier.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTableValider, Me.mnuTableNul3, Me.mnuTableQuitter})
		Me.mnuFichier.Name = "mnuFichier"
		Me.mnuFichier.Size = New System.Drawing.Size(49, 20)
		Me.mnuFichier.Text = "&Lignes"
		'
		'mnuTableValider
		'
		Me.mnuTableValider.Name = "mnuTableValider"
		Me.mnuTableValider.Size = New System.Drawing.Size(122, 22)
		Me.mnuTableValider.Text = "&Valider"
		'
		'mnuTableNul3
		'
		Me.mnuTableNul3.Name = "mnuTableNul3"
		Me.mnuTableNul3.Size = New System.Drawing.Size(119, 6)
		'
		'mnuTableQuitter
		'
		Me.mnuTableQuitter.Name = "mnuTableQuitter"
		Me.mnuTableQuitter.Size = New System.Drawing.Size(122, 22)
		Me.mnuTableQuitter.Text = "&Annuler"
		'
		'tvw
		'
		Me.tvw.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.tvw.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tvw.FullRowSelect = True
		Me.tvw.Location = New System.Drawing.Point(6, 80)
		Me.tvw.Name = "tvw"
		Me.tvw.Size = New System.Drawing.Size(297, 433)
		Me.tvw.TabIndex = 4
		'
		'ListView2
		'
		Me.ListView2.BackColor = System.Drawing.SystemColors.Window
		Me.ListView2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ListView2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ListView2.Location = New System.Drawing.Point(312, 80)
		Me.ListView2.Name = "ListView2"
		Me.ListView2.Size = New System.Drawing.Size(297, 433)
		Me.ListView2.TabIndex = 1
		Me.ListView2.UseCompatibleStateImageBehavior = False
		'
		'StatusBar1
		'
		Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1})
		Me.StatusBar1.Location = New System.Drawing.Point(0, 517)
		Me.StatusBar1.Name = "StatusBar1"
		Me.StatusBar1.Size = New System.Drawing.Size(614, 22)
		Me.StatusBar1.TabIndex = 0
		'
		'_StatusBar1_Panel1
		'
		Me._StatusBar1_Panel1.AutoSize = False
		Me._StatusBar1_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
		Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
		Me._StatusBar1_Panel1.Name = "_StatusBar1_Panel1"
		Me._StatusBar1_Panel1.Size = New System.Drawing.Size(599, 22)
		Me._StatusBar1_Panel1.Spring = True
		Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'imgAide
		'
		Me.imgAide.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAide.Location = New System.Drawing.Point(120, 24)
		Me.imgAide.Name = "imgAide"
		Me.imgAide.Size = New System.Drawing.Size(25, 25)
		Me.imgAide.TabIndex = 5
		Me.imgAide.TabStop = False
		'
		'imgArrowRight
		'
		Me.imgArrowRight.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgArrowRight.Location = New System.Drawing.Point(312, 24)
		Me.imgArrowRight.Name = "imgArrowRight"
		Me.imgArrowRight.Size = New System.Drawing.Size(25, 25)
		Me.imgArrowRight.TabIndex = 6
		Me.imgArrowRight.TabStop = False
		Me.imgArrowRight.Visible = False
		'
		'imgArrowLeft
		'
		Me.imgArrowLeft.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgArrowLeft.Location = New System.Drawing.Point(280, 24)
		Me.imgArrowLeft.Name = "imgArrowLeft"
		Me.imgArrowLeft.Size = New System.Drawing.Size(25, 25)
		Me.imgArrowLeft.TabIndex = 7
		Me.imgArrowLeft.TabStop = False
		Me.imgArrowLeft.Visible = False
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(312, 51)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(297, 25)
		Me.Label2.TabIndex = 3
		Me.Label2.Text = "Liste des propriétés"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(6, 51)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(297, 25)
		Me.Label1.TabIndex = 2
		Me.Label1.Text = "Liste des propriétés disponibles"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'imgVALIDER
		'
		Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgVALIDER.Location = New System.Drawing.Point(32, 24)
		Me.imgVALIDER.Name = "imgVALIDER"
		Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
		Me.imgVALIDER.TabIndex = 8
		Me.imgVALIDER.TabStop = False
		'
		'ImgQuitter
		'
		Me.ImgQuitter.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgQuitter.Location = New System.Drawing.Point(0, 25)
		Me.ImgQuitter.Name = "ImgQuitter"
		Me.ImgQuitter.Size = New System.Drawing.Size(25, 25)
		Me.ImgQuitter.TabIndex = 9
		Me.ImgQuitter.TabStop = False
		'
		'Tab_AddLine
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(614, 539)
		Me.Controls.Add(Me.tvw)
		Me.Controls.Add(Me.ListView2)
		Me.Controls.Add(Me.StatusBar1)
		Me.Controls.Add(Me.imgAide)
		Me.Controls.Add(Me.imgArrowRight)
		Me.Controls.Add(Me.imgArrowLeft)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.imgVALIDER)
		Me.Controls.Add(Me.ImgQuitter)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(33, 116)
		Me.MinimizeBox = False
		Me.Name = "Tab_AddLine"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Tag = "TAB_ADDLINE_1"
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.StatusBar1.ResumeLayout(False)
		Me.StatusBar1.PerformLayout()
		CType(Me.imgAide, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgArrowRight, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgArrowLeft, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
