<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class xMsgBox
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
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
	Public WithEvents cmdESC As System.Windows.Forms.Button
	Public WithEvents cmdVAL As System.Windows.Forms.Button
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdESC = New System.Windows.Forms.Button
		Me.cmdVAL = New System.Windows.Forms.Button
		Me.Label1 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.cmdESC.BackColor = System.Drawing.Color.Transparent
		Me.cmdESC.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdESC.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdESC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdESC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdESC.Location = New System.Drawing.Point(8, 32)
		Me.cmdESC.Name = "cmdESC"
		Me.cmdESC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdESC.Size = New System.Drawing.Size(73, 25)
		Me.cmdESC.TabIndex = 2
		Me.cmdESC.Text = "&NON"
		Me.cmdESC.UseVisualStyleBackColor = False
		Me.cmdVAL.BackColor = System.Drawing.Color.Transparent
		Me.cmdVAL.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdVAL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdVAL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdVAL.Location = New System.Drawing.Point(352, 32)
		Me.cmdVAL.Name = "cmdVAL"
		Me.cmdVAL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdVAL.Size = New System.Drawing.Size(73, 25)
		Me.cmdVAL.TabIndex = 0
		Me.cmdVAL.Text = "&OUI"
		Me.cmdVAL.UseVisualStyleBackColor = False
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(8, 8)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(409, 17)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Label1"
		Me.AcceptButton = Me.cmdVAL
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmdESC
		Me.ClientSize = New System.Drawing.Size(430, 59)
		Me.ControlBox = False
		Me.Controls.Add(cmdESC)
		Me.Controls.Add(cmdVAL)
		Me.Controls.Add(Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(77, 23)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.Name = "xMsgBox"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Tag = "XMSGBOX"
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class
