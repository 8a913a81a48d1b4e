<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FORM_CONTINUER
#Region "Fenêtres Windows Form Designer generated code "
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
	Public WithEvents cmdFIXER As System.Windows.Forms.Button
	Public WithEvents cmdNON As System.Windows.Forms.Button
	Public WithEvents cmdOUI As System.Windows.Forms.Button
	Public WithEvents imgOptAff As System.Windows.Forms.PictureBox
	Public WithEvents imgIMPR As System.Windows.Forms.PictureBox
	Public WithEvents lblMSG As System.Windows.Forms.Label
	'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
	'Elle peut être modifiée à l'aide du Concepteur Windows Form.
	'Ne la modifiez pas à l'aide de l'éditeur de code.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.cmdFIXER = New System.Windows.Forms.Button
Me.cmdNON = New System.Windows.Forms.Button
Me.cmdOUI = New System.Windows.Forms.Button
Me.imgOptAff = New System.Windows.Forms.PictureBox
Me.imgIMPR = New System.Windows.Forms.PictureBox
Me.lblMSG = New System.Windows.Forms.Label
Me.cmdContinueByTempo = New System.Windows.Forms.Button
CType(Me.imgOptAff, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'cmdFIXER
'
Me.cmdFIXER.BackColor = System.Drawing.Color.Transparent
Me.cmdFIXER.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdFIXER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdFIXER.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdFIXER.Location = New System.Drawing.Point(279, 8)
Me.cmdFIXER.Name = "cmdFIXER"
Me.cmdFIXER.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdFIXER.Size = New System.Drawing.Size(41, 25)
Me.cmdFIXER.TabIndex = 3
Me.cmdFIXER.Text = "&Fixer"
Me.ToolTip1.SetToolTip(Me.cmdFIXER, "Arrêter avec ces options d'affichage ")
Me.cmdFIXER.UseVisualStyleBackColor = False
'
'cmdNON
'
Me.cmdNON.BackColor = System.Drawing.Color.Transparent
Me.cmdNON.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdNON.DialogResult = System.Windows.Forms.DialogResult.Cancel
Me.cmdNON.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdNON.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdNON.Location = New System.Drawing.Point(232, 8)
Me.cmdNON.Name = "cmdNON"
Me.cmdNON.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdNON.Size = New System.Drawing.Size(41, 25)
Me.cmdNON.TabIndex = 2
Me.cmdNON.Text = "Fi&n"
Me.ToolTip1.SetToolTip(Me.cmdNON, "Arrêter avec les options d'affichage précédentes")
Me.cmdNON.UseVisualStyleBackColor = False
'
'cmdOUI
'
Me.cmdOUI.BackColor = System.Drawing.Color.Transparent
Me.cmdOUI.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdOUI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdOUI.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdOUI.Location = New System.Drawing.Point(176, 8)
Me.cmdOUI.Name = "cmdOUI"
Me.cmdOUI.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdOUI.Size = New System.Drawing.Size(41, 25)
Me.cmdOUI.TabIndex = 1
Me.cmdOUI.Text = "&Oui"
Me.cmdOUI.UseVisualStyleBackColor = False
'
'imgOptAff
'
Me.imgOptAff.Cursor = System.Windows.Forms.Cursors.Default
Me.imgOptAff.Location = New System.Drawing.Point(409, 8)
Me.imgOptAff.Name = "imgOptAff"
Me.imgOptAff.Size = New System.Drawing.Size(25, 25)
Me.imgOptAff.TabIndex = 4
Me.imgOptAff.TabStop = False
'
'imgIMPR
'
Me.imgIMPR.Cursor = System.Windows.Forms.Cursors.Default
Me.imgIMPR.Location = New System.Drawing.Point(433, 8)
Me.imgIMPR.Name = "imgIMPR"
Me.imgIMPR.Size = New System.Drawing.Size(25, 25)
Me.imgIMPR.TabIndex = 5
Me.imgIMPR.TabStop = False
'
'lblMSG
'
Me.lblMSG.AutoSize = True
Me.lblMSG.BackColor = System.Drawing.Color.Transparent
Me.lblMSG.Cursor = System.Windows.Forms.Cursors.Default
Me.lblMSG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblMSG.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblMSG.Location = New System.Drawing.Point(12, 13)
Me.lblMSG.Name = "lblMSG"
Me.lblMSG.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblMSG.Size = New System.Drawing.Size(43, 14)
Me.lblMSG.TabIndex = 0
Me.lblMSG.Text = "Label1"
'
'cmdContinueByTempo
'
Me.cmdContinueByTempo.Location = New System.Drawing.Point(336, 8)
Me.cmdContinueByTempo.Name = "cmdContinueByTempo"
Me.cmdContinueByTempo.Size = New System.Drawing.Size(50, 23)
Me.cmdContinueByTempo.TabIndex = 6
Me.cmdContinueByTempo.Text = "Défiler"
Me.ToolTip1.SetToolTip(Me.cmdContinueByTempo, "faire défiler le reste avec la temporisation")
Me.cmdContinueByTempo.UseVisualStyleBackColor = True
'
'FORM_CONTINUER
'
Me.AcceptButton = Me.cmdOUI
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.CancelButton = Me.cmdNON
Me.ClientSize = New System.Drawing.Size(470, 39)
Me.ControlBox = False
Me.Controls.Add(Me.cmdContinueByTempo)
Me.Controls.Add(Me.cmdFIXER)
Me.Controls.Add(Me.cmdNON)
Me.Controls.Add(Me.cmdOUI)
Me.Controls.Add(Me.imgOptAff)
Me.Controls.Add(Me.imgIMPR)
Me.Controls.Add(Me.lblMSG)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.KeyPreview = True
Me.Location = New System.Drawing.Point(3, 22)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "FORM_CONTINUER"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ShowInTaskbar = False
Me.Tag = "FORM_CONTINUER"
Me.Text = "Form1"
CType(Me.imgOptAff, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
    Friend WithEvents cmdContinueByTempo As System.Windows.Forms.Button
#End Region 
End Class
