<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Tab_Tab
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
	Public WithEvents mnuTitre As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuTableNul4 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuTableEditer As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAjNDC As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuTableImprimer As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuTableNul5 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuTableDefaut As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuTableOuvrir As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuTableSauver As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuVider As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuTableNul1 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuTableValider As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuTableNul3 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuTableQuitter As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFichier As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuToutModifier As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuToutAfficher As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuToutMasquer As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuToutInverserAffichage As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuToutAff As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPurger As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuTout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents ListView1 As System.Windows.Forms.ListView
	Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
	Public WithEvents imgADD_LIN As System.Windows.Forms.PictureBox
	Public WithEvents imgINS_LIN As System.Windows.Forms.PictureBox
	Public WithEvents imgSUPPRIMER As System.Windows.Forms.PictureBox
	Public WithEvents imgTopArrowDown As System.Windows.Forms.PictureBox
	Public WithEvents imgTopArrowUp As System.Windows.Forms.PictureBox
	Public WithEvents imgArrowDown As System.Windows.Forms.PictureBox
	Public WithEvents imgArrowUp As System.Windows.Forms.PictureBox
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
	Public WithEvents imgINVERSE As System.Windows.Forms.PictureBox
	Public WithEvents imgMINI As System.Windows.Forms.PictureBox
	Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
	Public WithEvents ImgQuitter As System.Windows.Forms.PictureBox
	Public WithEvents imgPROP As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgPROP = New System.Windows.Forms.PictureBox
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFichier = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTitre = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTableNul4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTableEditer = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAjNDC = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTableImprimer = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTableNul5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTableDefaut = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTableOuvrir = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTableSauver = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuVider = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTableNul1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTableValider = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTableNul3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTableQuitter = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTout = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToutModifier = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToutAff = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToutAfficher = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToutMasquer = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToutInverserAffichage = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPurger = New System.Windows.Forms.ToolStripMenuItem
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip
        Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.imgADD_LIN = New System.Windows.Forms.PictureBox
        Me.imgINS_LIN = New System.Windows.Forms.PictureBox
        Me.imgSUPPRIMER = New System.Windows.Forms.PictureBox
        Me.imgTopArrowDown = New System.Windows.Forms.PictureBox
        Me.imgTopArrowUp = New System.Windows.Forms.PictureBox
        Me.imgArrowDown = New System.Windows.Forms.PictureBox
        Me.imgArrowUp = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.imgINVERSE = New System.Windows.Forms.PictureBox
        Me.imgMINI = New System.Windows.Forms.PictureBox
        Me.imgMAXI = New System.Windows.Forms.PictureBox
        Me.ImgQuitter = New System.Windows.Forms.PictureBox
        CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.StatusBar1.SuspendLayout()
        CType(Me.imgADD_LIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgINS_LIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSUPPRIMER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTopArrowDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTopArrowUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgArrowDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgArrowUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgINVERSE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgPROP
        '
        Me.imgPROP.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPROP.Location = New System.Drawing.Point(36, 25)
        Me.imgPROP.Name = "imgPROP"
        Me.imgPROP.Size = New System.Drawing.Size(25, 25)
        Me.imgPROP.TabIndex = 14
        Me.imgPROP.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgPROP, "Valeurs par défaut")
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFichier, Me.mnuTout})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(446, 24)
        Me.MainMenu1.TabIndex = 15
        '
        'mnuFichier
        '
        Me.mnuFichier.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTitre, Me.mnuTableNul4, Me.mnuTableEditer, Me.mnuAjNDC, Me.mnuTableImprimer, Me.mnuTableNul5, Me.mnuTableDefaut, Me.mnuTableOuvrir, Me.mnuTableSauver, Me.mnuOptions, Me.mnuVider, Me.mnuTableNul1, Me.mnuTableValider, Me.mnuTableNul3, Me.mnuTableQuitter})
        Me.mnuFichier.Name = "mnuFichier"
        Me.mnuFichier.Size = New System.Drawing.Size(87, 20)
        Me.mnuFichier.Text = "#-710#''Table"
        '
        'mnuTitre
        '
        Me.mnuTitre.Name = "mnuTitre"
        Me.mnuTitre.Size = New System.Drawing.Size(200, 22)
        Me.mnuTitre.Text = "&Titre"
        '
        'mnuTableNul4
        '
        Me.mnuTableNul4.Name = "mnuTableNul4"
        Me.mnuTableNul4.Size = New System.Drawing.Size(197, 6)
        '
        'mnuTableEditer
        '
        Me.mnuTableEditer.Name = "mnuTableEditer"
        Me.mnuTableEditer.Size = New System.Drawing.Size(200, 22)
        Me.mnuTableEditer.Text = "&Editer"
        '
        'mnuAjNDC
        '
        Me.mnuAjNDC.Name = "mnuAjNDC"
        Me.mnuAjNDC.Size = New System.Drawing.Size(200, 22)
        Me.mnuAjNDC.Text = "Ajouter à &Note de calcul"
        '
        'mnuTableImprimer
        '
        Me.mnuTableImprimer.Name = "mnuTableImprimer"
        Me.mnuTableImprimer.Size = New System.Drawing.Size(200, 22)
        Me.mnuTableImprimer.Text = "&Imprimer"
        '
        'mnuTableNul5
        '
        Me.mnuTableNul5.Name = "mnuTableNul5"
        Me.mnuTableNul5.Size = New System.Drawing.Size(197, 6)
        '
        'mnuTableDefaut
        '
        Me.mnuTableDefaut.Name = "mnuTableDefaut"
        Me.mnuTableDefaut.Size = New System.Drawing.Size(200, 22)
        Me.mnuTableDefaut.Text = "&Défaut"
        '
        'mnuTableOuvrir
        '
        Me.mnuTableOuvrir.Name = "mnuTableOuvrir"
        Me.mnuTableOuvrir.Size = New System.Drawing.Size(200, 22)
        Me.mnuTableOuvrir.Text = "&Ouvrir"
        '
        'mnuTableSauver
        '
        Me.mnuTableSauver.Name = "mnuTableSauver"
        Me.mnuTableSauver.Size = New System.Drawing.Size(200, 22)
        Me.mnuTableSauver.Text = "&sauver sous"
        '
        'mnuOptions
        '
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(200, 22)
        Me.mnuOptions.Text = "Options"
        '
        'mnuVider
        '
        Me.mnuVider.Name = "mnuVider"
        Me.mnuVider.Size = New System.Drawing.Size(200, 22)
        Me.mnuVider.Text = "&Vider"
        '
        'mnuTableNul1
        '
        Me.mnuTableNul1.Name = "mnuTableNul1"
        Me.mnuTableNul1.Size = New System.Drawing.Size(197, 6)
        '
        'mnuTableValider
        '
        Me.mnuTableValider.Name = "mnuTableValider"
        Me.mnuTableValider.Size = New System.Drawing.Size(200, 22)
        Me.mnuTableValider.Text = "&Valider"
        '
        'mnuTableNul3
        '
        Me.mnuTableNul3.Name = "mnuTableNul3"
        Me.mnuTableNul3.Size = New System.Drawing.Size(197, 6)
        '
        'mnuTableQuitter
        '
        Me.mnuTableQuitter.Name = "mnuTableQuitter"
        Me.mnuTableQuitter.Size = New System.Drawing.Size(200, 22)
        Me.mnuTableQuitter.Text = "#-591#''Quit"
        '
        'mnuTout
        '
        Me.mnuTout.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToutModifier, Me.mnuToutAff, Me.mnuPurger})
        Me.mnuTout.Name = "mnuTout"
        Me.mnuTout.Size = New System.Drawing.Size(83, 20)
        Me.mnuTout.Text = "#-472#''Tout"
        '
        'mnuToutModifier
        '
        Me.mnuToutModifier.Name = "mnuToutModifier"
        Me.mnuToutModifier.Size = New System.Drawing.Size(175, 22)
        Me.mnuToutModifier.Text = "#-495#''Modifier"
        '
        'mnuToutAff
        '
        Me.mnuToutAff.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToutAfficher, Me.mnuToutMasquer, Me.mnuToutInverserAffichage})
        Me.mnuToutAff.Name = "mnuToutAff"
        Me.mnuToutAff.Size = New System.Drawing.Size(175, 22)
        Me.mnuToutAff.Text = "#-501#''Affichage"
        '
        'mnuToutAfficher
        '
        Me.mnuToutAfficher.Name = "mnuToutAfficher"
        Me.mnuToutAfficher.Size = New System.Drawing.Size(168, 22)
        Me.mnuToutAfficher.Text = "#-500#''Afficher"
        '
        'mnuToutMasquer
        '
        Me.mnuToutMasquer.Name = "mnuToutMasquer"
        Me.mnuToutMasquer.Size = New System.Drawing.Size(168, 22)
        Me.mnuToutMasquer.Text = "#-435#''msq"
        '
        'mnuToutInverserAffichage
        '
        Me.mnuToutInverserAffichage.Name = "mnuToutInverserAffichage"
        Me.mnuToutInverserAffichage.Size = New System.Drawing.Size(168, 22)
        Me.mnuToutInverserAffichage.Text = "#-440#''Inverser"
        '
        'mnuPurger
        '
        Me.mnuPurger.Name = "mnuPurger"
        Me.mnuPurger.Size = New System.Drawing.Size(175, 22)
        Me.mnuPurger.Text = "#-387#''Supprimer"
        '
        'ListView1
        '
        Me.ListView1.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ListView1.BackColor = System.Drawing.SystemColors.Window
        Me.ListView1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HotTracking = True
        Me.ListView1.HoverSelection = True
        Me.ListView1.Location = New System.Drawing.Point(80, 200)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(337, 217)
        Me.ListView1.TabIndex = 1
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 510)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(446, 22)
        Me.StatusBar1.TabIndex = 0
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
        'imgADD_LIN
        '
        Me.imgADD_LIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgADD_LIN.Location = New System.Drawing.Point(320, 120)
        Me.imgADD_LIN.Name = "imgADD_LIN"
        Me.imgADD_LIN.Size = New System.Drawing.Size(25, 25)
        Me.imgADD_LIN.TabIndex = 2
        Me.imgADD_LIN.TabStop = False
        '
        'imgINS_LIN
        '
        Me.imgINS_LIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgINS_LIN.Location = New System.Drawing.Point(272, 120)
        Me.imgINS_LIN.Name = "imgINS_LIN"
        Me.imgINS_LIN.Size = New System.Drawing.Size(25, 25)
        Me.imgINS_LIN.TabIndex = 3
        Me.imgINS_LIN.TabStop = False
        '
        'imgSUPPRIMER
        '
        Me.imgSUPPRIMER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSUPPRIMER.Location = New System.Drawing.Point(184, 96)
        Me.imgSUPPRIMER.Name = "imgSUPPRIMER"
        Me.imgSUPPRIMER.Size = New System.Drawing.Size(17, 25)
        Me.imgSUPPRIMER.TabIndex = 4
        Me.imgSUPPRIMER.TabStop = False
        '
        'imgTopArrowDown
        '
        Me.imgTopArrowDown.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTopArrowDown.Location = New System.Drawing.Point(328, 56)
        Me.imgTopArrowDown.Name = "imgTopArrowDown"
        Me.imgTopArrowDown.Size = New System.Drawing.Size(25, 25)
        Me.imgTopArrowDown.TabIndex = 5
        Me.imgTopArrowDown.TabStop = False
        '
        'imgTopArrowUp
        '
        Me.imgTopArrowUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTopArrowUp.Location = New System.Drawing.Point(288, 64)
        Me.imgTopArrowUp.Name = "imgTopArrowUp"
        Me.imgTopArrowUp.Size = New System.Drawing.Size(25, 25)
        Me.imgTopArrowUp.TabIndex = 6
        Me.imgTopArrowUp.TabStop = False
        '
        'imgArrowDown
        '
        Me.imgArrowDown.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgArrowDown.Location = New System.Drawing.Point(288, 24)
        Me.imgArrowDown.Name = "imgArrowDown"
        Me.imgArrowDown.Size = New System.Drawing.Size(25, 25)
        Me.imgArrowDown.TabIndex = 7
        Me.imgArrowDown.TabStop = False
        '
        'imgArrowUp
        '
        Me.imgArrowUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgArrowUp.Location = New System.Drawing.Point(264, 24)
        Me.imgArrowUp.Name = "imgArrowUp"
        Me.imgArrowUp.Size = New System.Drawing.Size(25, 25)
        Me.imgArrowUp.TabIndex = 8
        Me.imgArrowUp.TabStop = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(208, 32)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 9
        Me.imgVALIDER.TabStop = False
        '
        'imgINVERSE
        '
        Me.imgINVERSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgINVERSE.Location = New System.Drawing.Point(152, 32)
        Me.imgINVERSE.Name = "imgINVERSE"
        Me.imgINVERSE.Size = New System.Drawing.Size(25, 17)
        Me.imgINVERSE.TabIndex = 10
        Me.imgINVERSE.TabStop = False
        '
        'imgMINI
        '
        Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMINI.Location = New System.Drawing.Point(104, 27)
        Me.imgMINI.Name = "imgMINI"
        Me.imgMINI.Size = New System.Drawing.Size(25, 25)
        Me.imgMINI.TabIndex = 11
        Me.imgMINI.TabStop = False
        '
        'imgMAXI
        '
        Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMAXI.Location = New System.Drawing.Point(81, 27)
        Me.imgMAXI.Name = "imgMAXI"
        Me.imgMAXI.Size = New System.Drawing.Size(25, 25)
        Me.imgMAXI.TabIndex = 12
        Me.imgMAXI.TabStop = False
        '
        'ImgQuitter
        '
        Me.ImgQuitter.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgQuitter.Location = New System.Drawing.Point(0, 25)
        Me.ImgQuitter.Name = "ImgQuitter"
        Me.ImgQuitter.Size = New System.Drawing.Size(25, 25)
        Me.ImgQuitter.TabIndex = 13
        Me.ImgQuitter.TabStop = False
        '
        'Tab_Tab
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(446, 532)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.imgADD_LIN)
        Me.Controls.Add(Me.imgINS_LIN)
        Me.Controls.Add(Me.imgSUPPRIMER)
        Me.Controls.Add(Me.imgTopArrowDown)
        Me.Controls.Add(Me.imgTopArrowUp)
        Me.Controls.Add(Me.imgArrowDown)
        Me.Controls.Add(Me.imgArrowUp)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgINVERSE)
        Me.Controls.Add(Me.imgMINI)
        Me.Controls.Add(Me.imgMAXI)
        Me.Controls.Add(Me.ImgQuitter)
        Me.Controls.Add(Me.imgPROP)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(33, 116)
        Me.MinimizeBox = False
        Me.Name = "Tab_Tab"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "TAB_TAB"
        CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        CType(Me.imgADD_LIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgINS_LIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSUPPRIMER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTopArrowDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTopArrowUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgArrowDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgArrowUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgINVERSE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
#End Region 
End Class
