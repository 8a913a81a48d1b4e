<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class EDITION
#Region "Code généré par le Concepteur Windows Form "
	Inherits System.Windows.Forms.Form

	'La procédure substituée dispose de la forme pour nettoyer la liste des composants.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents mnuEnreg As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents EdNul3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuEDITER As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRECHERCHER As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSuivant As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents EdNul1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents EdImpr As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents EdCfgImp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents EdNul2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents EdQuit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Ed As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents RichTextBox1 As System.Windows.Forms.PictureBox
    Public WithEvents cmbATTEINDRE As System.Windows.Forms.ComboBox
    Public WithEvents lstEd As System.Windows.Forms.ListBox
    Public WithEvents lblOptEd As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents imgRECHERCHE As System.Windows.Forms.PictureBox
    Public WithEvents imgNOTEPAD As System.Windows.Forms.PictureBox
    Public WithEvents imgEXCEL As System.Windows.Forms.PictureBox
    Public WithEvents imgSTOPMACRO As System.Windows.Forms.PictureBox
    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Public WithEvents imgIMPR As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.Ed = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSendTo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSendTo_ByEmail = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSendTo_Attached_InEmail = New System.Windows.Forms.ToolStripMenuItem
        Me.EdCop = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMemTab = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMemTxt = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEnreg = New System.Windows.Forms.ToolStripMenuItem
        Me.EdNul3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEDITER = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRECHERCHER = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSuivant = New System.Windows.Forms.ToolStripMenuItem
        Me.EdNul1 = New System.Windows.Forms.ToolStripSeparator
        Me.EdImpr = New System.Windows.Forms.ToolStripMenuItem
        Me.EdCfgImp = New System.Windows.Forms.ToolStripMenuItem
        Me.EdNul2 = New System.Windows.Forms.ToolStripSeparator
        Me.EdQuit = New System.Windows.Forms.ToolStripMenuItem
        Me.RichTextBox1 = New System.Windows.Forms.PictureBox
        Me.cmbATTEINDRE = New System.Windows.Forms.ComboBox
        Me.lstEd = New System.Windows.Forms.ListBox
        Me.lblOptEd = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.imgRECHERCHE = New System.Windows.Forms.PictureBox
        Me.imgNOTEPAD = New System.Windows.Forms.PictureBox
        Me.imgEXCEL = New System.Windows.Forms.PictureBox
        Me.imgSTOPMACRO = New System.Windows.Forms.PictureBox
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.imgIMPR = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.MainMenu1.SuspendLayout()
        CType(Me.RichTextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRECHERCHE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNOTEPAD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEXCEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSTOPMACRO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Ed})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(615, 24)
        Me.MainMenu1.TabIndex = 12
        '
        'Ed
        '
        Me.Ed.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSendTo, Me.mnuEnreg, Me.EdNul3, Me.mnuEDITER, Me.mnuRECHERCHER, Me.mnuSuivant, Me.EdNul1, Me.EdImpr, Me.EdCfgImp, Me.EdNul2, Me.EdQuit})
        Me.Ed.Name = "Ed"
        Me.Ed.Size = New System.Drawing.Size(54, 20)
        Me.Ed.Text = "&Fichier"
        '
        'mnuSendTo
        '
        Me.mnuSendTo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSendTo_ByEmail, Me.mnuSendTo_Attached_InEmail, Me.EdCop})
        Me.mnuSendTo.Name = "mnuSendTo"
        Me.mnuSendTo.Size = New System.Drawing.Size(173, 22)
        Me.mnuSendTo.Text = "#-1006#''SendTo"
        '
        'mnuSendTo_ByEmail
        '
        Me.mnuSendTo_ByEmail.Name = "mnuSendTo_ByEmail"
        Me.mnuSendTo_ByEmail.Size = New System.Drawing.Size(306, 22)
        Me.mnuSendTo_ByEmail.Text = "#-1007# ...''Destinataire"
        '
        'mnuSendTo_Attached_InEmail
        '
        Me.mnuSendTo_Attached_InEmail.Name = "mnuSendTo_Attached_InEmail"
        Me.mnuSendTo_Attached_InEmail.Size = New System.Drawing.Size(306, 22)
        Me.mnuSendTo_Attached_InEmail.Text = "#-1007# (#-1008#)''Destinataire''pièce jointe"
        '
        'EdCop
        '
        Me.EdCop.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMemTab, Me.mnuMemTxt})
        Me.EdCop.Name = "EdCop"
        Me.EdCop.Size = New System.Drawing.Size(306, 22)
        Me.EdCop.Text = "Presse-Papier"
        '
        'mnuMemTab
        '
        Me.mnuMemTab.Name = "mnuMemTab"
        Me.mnuMemTab.Size = New System.Drawing.Size(150, 22)
        Me.mnuMemTab.Text = "format &tableur"
        '
        'mnuMemTxt
        '
        Me.mnuMemTxt.Name = "mnuMemTxt"
        Me.mnuMemTxt.Size = New System.Drawing.Size(150, 22)
        Me.mnuMemTxt.Text = "&sans format"
        '
        'mnuEnreg
        '
        Me.mnuEnreg.Name = "mnuEnreg"
        Me.mnuEnreg.Size = New System.Drawing.Size(173, 22)
        Me.mnuEnreg.Text = "&Enregistrer sous"
        '
        'EdNul3
        '
        Me.EdNul3.Name = "EdNul3"
        Me.EdNul3.Size = New System.Drawing.Size(170, 6)
        '
        'mnuEDITER
        '
        Me.mnuEDITER.Name = "mnuEDITER"
        Me.mnuEDITER.Size = New System.Drawing.Size(173, 22)
        Me.mnuEDITER.Text = "&Modifier"
        '
        'mnuRECHERCHER
        '
        Me.mnuRECHERCHER.Name = "mnuRECHERCHER"
        Me.mnuRECHERCHER.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuRECHERCHER.Size = New System.Drawing.Size(173, 22)
        Me.mnuRECHERCHER.Text = "&Rechercher"
        '
        'mnuSuivant
        '
        Me.mnuSuivant.Name = "mnuSuivant"
        Me.mnuSuivant.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.mnuSuivant.Size = New System.Drawing.Size(173, 22)
        Me.mnuSuivant.Text = "&Suivant"
        '
        'EdNul1
        '
        Me.EdNul1.Name = "EdNul1"
        Me.EdNul1.Size = New System.Drawing.Size(170, 6)
        '
        'EdImpr
        '
        Me.EdImpr.Name = "EdImpr"
        Me.EdImpr.Size = New System.Drawing.Size(173, 22)
        Me.EdImpr.Text = "&Imprimer"
        '
        'EdCfgImp
        '
        Me.EdCfgImp.Name = "EdCfgImp"
        Me.EdCfgImp.Size = New System.Drawing.Size(173, 22)
        Me.EdCfgImp.Text = "&Présentation"
        '
        'EdNul2
        '
        Me.EdNul2.Name = "EdNul2"
        Me.EdNul2.Size = New System.Drawing.Size(170, 6)
        '
        'EdQuit
        '
        Me.EdQuit.Name = "EdQuit"
        Me.EdQuit.Size = New System.Drawing.Size(173, 22)
        Me.EdQuit.Text = "#-591#''Quit"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RichTextBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.RichTextBox1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RichTextBox1.Location = New System.Drawing.Point(280, 344)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RichTextBox1.Size = New System.Drawing.Size(2, 2)
        Me.RichTextBox1.TabIndex = 4
        Me.RichTextBox1.TabStop = False
        '
        'cmbATTEINDRE
        '
        Me.cmbATTEINDRE.BackColor = System.Drawing.SystemColors.Window
        Me.cmbATTEINDRE.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbATTEINDRE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbATTEINDRE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbATTEINDRE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbATTEINDRE.Location = New System.Drawing.Point(288, 28)
        Me.cmbATTEINDRE.Name = "cmbATTEINDRE"
        Me.cmbATTEINDRE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbATTEINDRE.Size = New System.Drawing.Size(244, 22)
        Me.cmbATTEINDRE.TabIndex = 1
        '
        'lstEd
        '
        Me.lstEd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstEd.BackColor = System.Drawing.SystemColors.Window
        Me.lstEd.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstEd.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstEd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstEd.ItemHeight = 14
        Me.lstEd.Location = New System.Drawing.Point(2, 56)
        Me.lstEd.Name = "lstEd"
        Me.lstEd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstEd.Size = New System.Drawing.Size(613, 410)
        Me.lstEd.TabIndex = 0
        '
        'lblOptEd
        '
        Me.lblOptEd.BackColor = System.Drawing.Color.Transparent
        Me.lblOptEd.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOptEd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOptEd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOptEd.Location = New System.Drawing.Point(538, 31)
        Me.lblOptEd.Name = "lblOptEd"
        Me.lblOptEd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOptEd.Size = New System.Drawing.Size(65, 17)
        Me.lblOptEd.TabIndex = 3
        Me.lblOptEd.Text = "Label2"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(225, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(65, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Atteindre:"
        '
        'imgRECHERCHE
        '
        Me.imgRECHERCHE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgRECHERCHE.Location = New System.Drawing.Point(194, 27)
        Me.imgRECHERCHE.Name = "imgRECHERCHE"
        Me.imgRECHERCHE.Size = New System.Drawing.Size(25, 25)
        Me.imgRECHERCHE.TabIndex = 5
        Me.imgRECHERCHE.TabStop = False
        '
        'imgNOTEPAD
        '
        Me.imgNOTEPAD.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTEPAD.Location = New System.Drawing.Point(168, 27)
        Me.imgNOTEPAD.Name = "imgNOTEPAD"
        Me.imgNOTEPAD.Size = New System.Drawing.Size(25, 25)
        Me.imgNOTEPAD.TabIndex = 6
        Me.imgNOTEPAD.TabStop = False
        '
        'imgEXCEL
        '
        Me.imgEXCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEXCEL.Location = New System.Drawing.Point(140, 27)
        Me.imgEXCEL.Name = "imgEXCEL"
        Me.imgEXCEL.Size = New System.Drawing.Size(25, 25)
        Me.imgEXCEL.TabIndex = 7
        Me.imgEXCEL.TabStop = False
        '
        'imgSTOPMACRO
        '
        Me.imgSTOPMACRO.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSTOPMACRO.Location = New System.Drawing.Point(102, 27)
        Me.imgSTOPMACRO.Name = "imgSTOPMACRO"
        Me.imgSTOPMACRO.Size = New System.Drawing.Size(25, 25)
        Me.imgSTOPMACRO.TabIndex = 8
        Me.imgSTOPMACRO.TabStop = False
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(8, 27)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgQUIT.TabIndex = 9
        Me.imgQUIT.TabStop = False
        '
        'imgIMPR
        '
        Me.imgIMPR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgIMPR.Location = New System.Drawing.Point(40, 27)
        Me.imgIMPR.Name = "imgIMPR"
        Me.imgIMPR.Size = New System.Drawing.Size(25, 25)
        Me.imgIMPR.TabIndex = 10
        Me.imgIMPR.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(72, 27)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 11
        Me.imgAIDE.TabStop = False
        '
        'EDITION
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(615, 470)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.cmbATTEINDRE)
        Me.Controls.Add(Me.lstEd)
        Me.Controls.Add(Me.lblOptEd)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.imgRECHERCHE)
        Me.Controls.Add(Me.imgNOTEPAD)
        Me.Controls.Add(Me.imgEXCEL)
        Me.Controls.Add(Me.imgSTOPMACRO)
        Me.Controls.Add(Me.imgQUIT)
        Me.Controls.Add(Me.imgIMPR)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(95, 100)
        Me.Name = "EDITION"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "EDITION A L'ECRAN"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.RichTextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRECHERCHE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNOTEPAD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEXCEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSTOPMACRO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuSendTo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSendTo_ByEmail As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents EdCop As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuMemTab As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuMemTxt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSendTo_Attached_InEmail As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
