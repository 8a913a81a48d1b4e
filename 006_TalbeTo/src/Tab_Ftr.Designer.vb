<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Tab_Ftr
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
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
	Public WithEvents mnuTableEditer As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAjNDC As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuTableImprimer As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuTableNul1 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuTableCharger As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuTableEnregSous As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuTableNul2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuValider As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuTableQuitter As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFichier As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuCondNouveau As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuCondModifier As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuCondSuppr As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuCond As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
	Public WithEvents ListView1 As System.Windows.Forms.ListView
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
	Public WithEvents imgPROP As System.Windows.Forms.PictureBox
	Public WithEvents ImgQuitter As System.Windows.Forms.PictureBox
	Public WithEvents imgSUPPRIMER As System.Windows.Forms.PictureBox
	Public WithEvents imgNOUVEAU As System.Windows.Forms.PictureBox
	Public WithEvents imgEDIT As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgPROP = New System.Windows.Forms.PictureBox
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFichier = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTableEditer = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAjNDC = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTableImprimer = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTableNul1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTableCharger = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTableEnregSous = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTableNul2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuValider = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTableQuitter = New System.Windows.Forms.ToolStripMenuItem
        Me._ficder_0 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCond = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCondNouveau = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCondModifier = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCondSuppr = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip
        Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.ImgQuitter = New System.Windows.Forms.PictureBox
        Me.imgSUPPRIMER = New System.Windows.Forms.PictureBox
        Me.imgNOUVEAU = New System.Windows.Forms.PictureBox
        Me.imgEDIT = New System.Windows.Forms.PictureBox
        CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.StatusBar1.SuspendLayout()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSUPPRIMER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNOUVEAU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgPROP
        '
        Me.imgPROP.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPROP.Location = New System.Drawing.Point(28, 24)
        Me.imgPROP.Name = "imgPROP"
        Me.imgPROP.Size = New System.Drawing.Size(25, 25)
        Me.imgPROP.TabIndex = 3
        Me.imgPROP.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgPROP, "Valeurs par défaut")
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFichier, Me.mnuCond})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(446, 24)
        Me.MainMenu1.TabIndex = 8
        '
        'mnuFichier
        '
        Me.mnuFichier.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTableEditer, Me.mnuAjNDC, Me.mnuTableImprimer, Me.mnuTableNul1, Me.mnuTableCharger, Me.mnuTableEnregSous, Me.mnuOptions, Me.mnuTableNul2, Me.mnuValider, Me.mnuTableQuitter, Me._ficder_0})
        Me.mnuFichier.Name = "mnuFichier"
        Me.mnuFichier.Size = New System.Drawing.Size(85, 20)
        Me.mnuFichier.Text = "#-697#''Filtre"
        '
        'mnuTableEditer
        '
        Me.mnuTableEditer.Name = "mnuTableEditer"
        Me.mnuTableEditer.Size = New System.Drawing.Size(189, 22)
        Me.mnuTableEditer.Text = "&Editer"
        '
        'mnuAjNDC
        '
        Me.mnuAjNDC.Name = "mnuAjNDC"
        Me.mnuAjNDC.Size = New System.Drawing.Size(189, 22)
        Me.mnuAjNDC.Text = "Ajouter à &Note de calcul"
        '
        'mnuTableImprimer
        '
        Me.mnuTableImprimer.Name = "mnuTableImprimer"
        Me.mnuTableImprimer.Size = New System.Drawing.Size(189, 22)
        Me.mnuTableImprimer.Text = "&Imprimer"
        '
        'mnuTableNul1
        '
        Me.mnuTableNul1.Name = "mnuTableNul1"
        Me.mnuTableNul1.Size = New System.Drawing.Size(186, 6)
        '
        'mnuTableCharger
        '
        Me.mnuTableCharger.Name = "mnuTableCharger"
        Me.mnuTableCharger.Size = New System.Drawing.Size(189, 22)
        Me.mnuTableCharger.Text = "Charger .."
        '
        'mnuTableEnregSous
        '
        Me.mnuTableEnregSous.Name = "mnuTableEnregSous"
        Me.mnuTableEnregSous.Size = New System.Drawing.Size(189, 22)
        Me.mnuTableEnregSous.Text = "Enregistrer sous ..."
        '
        'mnuOptions
        '
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(189, 22)
        Me.mnuOptions.Text = "&Options"
        '
        'mnuTableNul2
        '
        Me.mnuTableNul2.Name = "mnuTableNul2"
        Me.mnuTableNul2.Size = New System.Drawing.Size(186, 6)
        '
        'mnuValider
        '
        Me.mnuValider.Name = "mnuValider"
        Me.mnuValider.Size = New System.Drawing.Size(189, 22)
        Me.mnuValider.Text = "&Sauver"
        '
        'mnuTableQuitter
        '
        Me.mnuTableQuitter.Name = "mnuTableQuitter"
        Me.mnuTableQuitter.Size = New System.Drawing.Size(189, 22)
        Me.mnuTableQuitter.Text = "#-591#''Quit"
        '
        '_ficder_0
        '
        Me._ficder_0.Name = "_ficder_0"
        Me._ficder_0.Size = New System.Drawing.Size(186, 6)
        '
        'mnuCond
        '
        Me.mnuCond.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCondNouveau, Me.mnuCondModifier, Me.mnuCondSuppr})
        Me.mnuCond.Name = "mnuCond"
        Me.mnuCond.Size = New System.Drawing.Size(64, 20)
        Me.mnuCond.Text = "&Condition"
        '
        'mnuCondNouveau
        '
        Me.mnuCondNouveau.Name = "mnuCondNouveau"
        Me.mnuCondNouveau.Size = New System.Drawing.Size(122, 22)
        Me.mnuCondNouveau.Text = "&Nouvelle"
        '
        'mnuCondModifier
        '
        Me.mnuCondModifier.Name = "mnuCondModifier"
        Me.mnuCondModifier.Size = New System.Drawing.Size(122, 22)
        Me.mnuCondModifier.Text = "&Modifier"
        '
        'mnuCondSuppr
        '
        Me.mnuCondSuppr.Name = "mnuCondSuppr"
        Me.mnuCondSuppr.Size = New System.Drawing.Size(122, 22)
        Me.mnuCondSuppr.Text = "&Supprimer"
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 510)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(446, 22)
        Me.StatusBar1.TabIndex = 1
        '
        '_StatusBar1_Panel1
        '
        Me._StatusBar1_Panel1.AutoSize = False
        Me._StatusBar1_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar1_Panel1.Name = "_StatusBar1_Panel1"
        Me._StatusBar1_Panel1.Size = New System.Drawing.Size(431, 22)
        Me._StatusBar1_Panel1.Spring = True
        Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.SystemColors.Window
        Me.ListView1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListView1.FullRowSelect = True
        Me.ListView1.Location = New System.Drawing.Point(136, 312)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(217, 129)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(88, 88)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 2
        Me.imgVALIDER.TabStop = False
        '
        'ImgQuitter
        '
        Me.ImgQuitter.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgQuitter.Location = New System.Drawing.Point(0, 71)
        Me.ImgQuitter.Name = "ImgQuitter"
        Me.ImgQuitter.Size = New System.Drawing.Size(25, 25)
        Me.ImgQuitter.TabIndex = 4
        Me.ImgQuitter.TabStop = False
        '
        'imgSUPPRIMER
        '
        Me.imgSUPPRIMER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSUPPRIMER.Location = New System.Drawing.Point(200, 47)
        Me.imgSUPPRIMER.Name = "imgSUPPRIMER"
        Me.imgSUPPRIMER.Size = New System.Drawing.Size(17, 17)
        Me.imgSUPPRIMER.TabIndex = 5
        Me.imgSUPPRIMER.TabStop = False
        '
        'imgNOUVEAU
        '
        Me.imgNOUVEAU.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOUVEAU.Location = New System.Drawing.Point(272, 31)
        Me.imgNOUVEAU.Name = "imgNOUVEAU"
        Me.imgNOUVEAU.Size = New System.Drawing.Size(17, 17)
        Me.imgNOUVEAU.TabIndex = 6
        Me.imgNOUVEAU.TabStop = False
        Me.imgNOUVEAU.Tag = "NOUVEAU.POU"
        '
        'imgEDIT
        '
        Me.imgEDIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEDIT.Location = New System.Drawing.Point(304, 31)
        Me.imgEDIT.Name = "imgEDIT"
        Me.imgEDIT.Size = New System.Drawing.Size(25, 25)
        Me.imgEDIT.TabIndex = 7
        Me.imgEDIT.TabStop = False
        '
        'Tab_Ftr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(446, 532)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgPROP)
        Me.Controls.Add(Me.ImgQuitter)
        Me.Controls.Add(Me.imgSUPPRIMER)
        Me.Controls.Add(Me.imgNOUVEAU)
        Me.Controls.Add(Me.imgEDIT)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(33, 97)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "Tab_Ftr"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "TAB_FTR"
        Me.Text = "#-697# - Propriétés''Filtre"
        CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSUPPRIMER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNOUVEAU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
	Public WithEvents _ficder_0 As System.Windows.Forms.ToolStripSeparator
#End Region 
End Class
