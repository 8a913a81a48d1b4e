<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class CARTE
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
    Public WithEvents chkAffNota As System.Windows.Forms.CheckBox
    Public WithEvents _lblNOTA_0 As System.Windows.Forms.Label
    Public WithEvents imgCARTE As System.Windows.Forms.Panel
	Public WithEvents lblNomRégion As System.Windows.Forms.Label
    Public WithEvents imgEDIT As System.Windows.Forms.PictureBox
    Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
    Public WithEvents lblNOTA As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkAffNota = New System.Windows.Forms.CheckBox
        Me.imgCARTE = New System.Windows.Forms.Panel
        Me._lblNOTA_0 = New System.Windows.Forms.Label
        Me.lblNomRégion = New System.Windows.Forms.Label
        Me.imgEDIT = New System.Windows.Forms.PictureBox
        Me.imgQUITTER = New System.Windows.Forms.PictureBox
        Me.lblNOTA = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.imgCARTE.SuspendLayout()
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNOTA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkAffNota
        '
        Me.chkAffNota.BackColor = System.Drawing.Color.Transparent
        Me.chkAffNota.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAffNota.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAffNota.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAffNota.Location = New System.Drawing.Point(68, 7)
        Me.chkAffNota.Name = "chkAffNota"
        Me.chkAffNota.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAffNota.Size = New System.Drawing.Size(114, 17)
        Me.chkAffNota.TabIndex = 3
        Me.chkAffNota.Text = "Afficher les infos"
        Me.chkAffNota.UseVisualStyleBackColor = False
        '
        'imgCARTE
        '
        Me.imgCARTE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imgCARTE.BackColor = System.Drawing.SystemColors.Control
        Me.imgCARTE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imgCARTE.Controls.Add(Me._lblNOTA_0)
        Me.imgCARTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCARTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imgCARTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.imgCARTE.Location = New System.Drawing.Point(2, 31)
        Me.imgCARTE.Name = "imgCARTE"
        Me.imgCARTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.imgCARTE.Size = New System.Drawing.Size(647, 609)
        Me.imgCARTE.TabIndex = 0
        Me.imgCARTE.TabStop = True
        '
        '_lblNOTA_0
        '
        Me._lblNOTA_0.AutoSize = True
        Me._lblNOTA_0.BackColor = System.Drawing.Color.Transparent
        Me._lblNOTA_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblNOTA_0.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblNOTA_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNOTA.SetIndex(Me._lblNOTA_0, CType(0, Short))
        Me._lblNOTA_0.Location = New System.Drawing.Point(0, 0)
        Me._lblNOTA_0.Name = "_lblNOTA_0"
        Me._lblNOTA_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblNOTA_0.Size = New System.Drawing.Size(45, 19)
        Me._lblNOTA_0.TabIndex = 2
        Me._lblNOTA_0.Text = "xxxx"
        Me._lblNOTA_0.Visible = False
        '
        'lblNomRégion
        '
        Me.lblNomRégion.BackColor = System.Drawing.Color.Transparent
        Me.lblNomRégion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNomRégion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNomRégion.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomRégion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNomRégion.Location = New System.Drawing.Point(264, 2)
        Me.lblNomRégion.Name = "lblNomRégion"
        Me.lblNomRégion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNomRégion.Size = New System.Drawing.Size(105, 25)
        Me.lblNomRégion.TabIndex = 1
        Me.lblNomRégion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgEDIT
        '
        Me.imgEDIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEDIT.Location = New System.Drawing.Point(28, 2)
        Me.imgEDIT.Name = "imgEDIT"
        Me.imgEDIT.Size = New System.Drawing.Size(25, 25)
        Me.imgEDIT.TabIndex = 4
        Me.imgEDIT.TabStop = False
        '
        'imgQUITTER
        '
        Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUITTER.Location = New System.Drawing.Point(1, 2)
        Me.imgQUITTER.Name = "imgQUITTER"
        Me.imgQUITTER.Size = New System.Drawing.Size(25, 25)
        Me.imgQUITTER.TabIndex = 5
        Me.imgQUITTER.TabStop = False
        '
        'CARTE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(653, 643)
        Me.Controls.Add(Me.chkAffNota)
        Me.Controls.Add(Me.imgCARTE)
        Me.Controls.Add(Me.lblNomRégion)
        Me.Controls.Add(Me.imgEDIT)
        Me.Controls.Add(Me.imgQUITTER)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CARTE"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Tag = "CARTE"
        Me.imgCARTE.ResumeLayout(False)
        Me.imgCARTE.PerformLayout()
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNOTA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
