<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL07_BoltWizard
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.cmbBoltType = New System.Windows.Forms.ComboBox
        Me.lblBoltType = New System.Windows.Forms.Label
        Me.cmbMode = New System.Windows.Forms.ComboBox
        Me.lblDistance = New System.Windows.Forms.Label
        Me.txtDistance = New System.Windows.Forms.TextBox
        Me.urtf_dim = New System.Windows.Forms.Label
        Me.lblNumber = New System.Windows.Forms.Label
        Me.txtNumber = New System.Windows.Forms.NumericUpDown
        Me.chkTopEdge = New System.Windows.Forms.CheckBox
        Me.txtTopEdge = New System.Windows.Forms.TextBox
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.imgAPPLIQUER = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkBotEdge = New System.Windows.Forms.CheckBox
        Me.txtBotEdge = New System.Windows.Forms.TextBox
        Me.lblMode = New System.Windows.Forms.Label
        Me.imgHELP = New System.Windows.Forms.PictureBox
        CType(Me.txtNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbBoltType
        '
        Me.cmbBoltType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBoltType.FormattingEnabled = True
        Me.cmbBoltType.Location = New System.Drawing.Point(70, 56)
        Me.cmbBoltType.Name = "cmbBoltType"
        Me.cmbBoltType.Size = New System.Drawing.Size(158, 21)
        Me.cmbBoltType.TabIndex = 271
        '
        'lblBoltType
        '
        Me.lblBoltType.AutoSize = True
        Me.lblBoltType.Location = New System.Drawing.Point(9, 59)
        Me.lblBoltType.Name = "lblBoltType"
        Me.lblBoltType.Size = New System.Drawing.Size(44, 13)
        Me.lblBoltType.TabIndex = 272
        Me.lblBoltType.Text = "Position"
        '
        'cmbMode
        '
        Me.cmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMode.FormattingEnabled = True
        Me.cmbMode.Location = New System.Drawing.Point(117, 33)
        Me.cmbMode.Name = "cmbMode"
        Me.cmbMode.Size = New System.Drawing.Size(111, 21)
        Me.cmbMode.TabIndex = 273
        '
        'lblDistance
        '
        Me.lblDistance.AutoSize = True
        Me.lblDistance.Location = New System.Drawing.Point(9, 86)
        Me.lblDistance.Name = "lblDistance"
        Me.lblDistance.Size = New System.Drawing.Size(60, 13)
        Me.lblDistance.TabIndex = 274
        Me.lblDistance.Text = "Distance(s)"
        '
        'txtDistance
        '
        Me.txtDistance.Location = New System.Drawing.Point(142, 83)
        Me.txtDistance.Name = "txtDistance"
        Me.txtDistance.Size = New System.Drawing.Size(51, 20)
        Me.txtDistance.TabIndex = 275
        '
        'urtf_dim
        '
        Me.urtf_dim.AutoSize = True
        Me.urtf_dim.Location = New System.Drawing.Point(199, 86)
        Me.urtf_dim.Name = "urtf_dim"
        Me.urtf_dim.Size = New System.Drawing.Size(29, 13)
        Me.urtf_dim.TabIndex = 276
        Me.urtf_dim.Text = "udim"
        '
        'lblNumber
        '
        Me.lblNumber.AutoSize = True
        Me.lblNumber.Location = New System.Drawing.Point(9, 111)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(97, 13)
        Me.lblNumber.TabIndex = 277
        Me.lblNumber.Text = "nombre de boulons"
        '
        'txtNumber
        '
        Me.txtNumber.Location = New System.Drawing.Point(142, 106)
        Me.txtNumber.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(51, 20)
        Me.txtNumber.TabIndex = 278
        Me.txtNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtNumber.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkTopEdge
        '
        Me.chkTopEdge.AutoSize = True
        Me.chkTopEdge.Location = New System.Drawing.Point(12, 135)
        Me.chkTopEdge.Name = "chkTopEdge"
        Me.chkTopEdge.Size = New System.Drawing.Size(113, 17)
        Me.chkTopEdge.TabIndex = 279
        Me.chkTopEdge.Text = "débord platine sup"
        Me.chkTopEdge.UseVisualStyleBackColor = True
        '
        'txtTopEdge
        '
        Me.txtTopEdge.Location = New System.Drawing.Point(142, 132)
        Me.txtTopEdge.Name = "txtTopEdge"
        Me.txtTopEdge.Size = New System.Drawing.Size(51, 20)
        Me.txtTopEdge.TabIndex = 280
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(2, 2)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgQUIT.TabIndex = 281
        Me.imgQUIT.TabStop = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(46, 2)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 282
        Me.imgVALIDER.TabStop = False
        '
        'imgAPPLIQUER
        '
        Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAPPLIQUER.Location = New System.Drawing.Point(92, 2)
        Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
        Me.imgAPPLIQUER.Size = New System.Drawing.Size(25, 25)
        Me.imgAPPLIQUER.TabIndex = 283
        Me.imgAPPLIQUER.TabStop = False
        '
        'chkBotEdge
        '
        Me.chkBotEdge.AutoSize = True
        Me.chkBotEdge.Location = New System.Drawing.Point(12, 158)
        Me.chkBotEdge.Name = "chkBotEdge"
        Me.chkBotEdge.Size = New System.Drawing.Size(107, 17)
        Me.chkBotEdge.TabIndex = 284
        Me.chkBotEdge.Text = "débord platine inf"
        Me.chkBotEdge.UseVisualStyleBackColor = True
        '
        'txtBotEdge
        '
        Me.txtBotEdge.Location = New System.Drawing.Point(143, 158)
        Me.txtBotEdge.Name = "txtBotEdge"
        Me.txtBotEdge.Size = New System.Drawing.Size(49, 20)
        Me.txtBotEdge.TabIndex = 285
        '
        'lblMode
        '
        Me.lblMode.AutoSize = True
        Me.lblMode.Location = New System.Drawing.Point(9, 36)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(102, 13)
        Me.lblMode.TabIndex = 286
        Me.lblMode.Text = "Groupes de boulons"
        '
        'imgHELP
        '
        Me.imgHELP.Location = New System.Drawing.Point(133, 7)
        Me.imgHELP.Name = "imgHELP"
        Me.imgHELP.Size = New System.Drawing.Size(30, 26)
        Me.imgHELP.TabIndex = 287
        Me.imgHELP.TabStop = False
        '
        'BL07_BoltWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(235, 182)
        Me.ControlBox = False
        Me.Controls.Add(Me.imgHELP)
        Me.Controls.Add(Me.lblMode)
        Me.Controls.Add(Me.txtBotEdge)
        Me.Controls.Add(Me.chkBotEdge)
        Me.Controls.Add(Me.imgQUIT)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgAPPLIQUER)
        Me.Controls.Add(Me.txtTopEdge)
        Me.Controls.Add(Me.chkTopEdge)
        Me.Controls.Add(Me.txtNumber)
        Me.Controls.Add(Me.lblNumber)
        Me.Controls.Add(Me.urtf_dim)
        Me.Controls.Add(Me.txtDistance)
        Me.Controls.Add(Me.lblDistance)
        Me.Controls.Add(Me.cmbMode)
        Me.Controls.Add(Me.lblBoltType)
        Me.Controls.Add(Me.cmbBoltType)
        Me.Name = "BL07_BoltWizard"
        Me.ShowInTaskbar = False
        Me.Tag = "BL07_BoltWizard"
        Me.Text = "Assistant d'ajout de boulons"
        CType(Me.txtNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
    Friend WithEvents cmbBoltType As System.Windows.Forms.ComboBox
    Friend WithEvents lblBoltType As System.Windows.Forms.Label
    Friend WithEvents cmbMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblDistance As System.Windows.Forms.Label
    Friend WithEvents txtDistance As System.Windows.Forms.TextBox
    Friend WithEvents urtf_dim As System.Windows.Forms.Label
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents txtNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkTopEdge As System.Windows.Forms.CheckBox
    Friend WithEvents txtTopEdge As System.Windows.Forms.TextBox
    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
    Public WithEvents imgAPPLIQUER As System.Windows.Forms.PictureBox
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkBotEdge As System.Windows.Forms.CheckBox
    Friend WithEvents txtBotEdge As System.Windows.Forms.TextBox
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents imgHELP As System.Windows.Forms.PictureBox
End Class
