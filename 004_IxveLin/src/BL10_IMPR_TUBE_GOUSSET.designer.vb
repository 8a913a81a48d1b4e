<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL10_Impr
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
	Public WithEvents chg_PWLD As System.Windows.Forms.CheckBox
	Public WithEvents chg_POINTS As System.Windows.Forms.CheckBox
	Public WithEvents chg_Détails As System.Windows.Forms.CheckBox
	Public WithEvents lbl_Resultats As System.Windows.Forms.Label
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents imgMINI As System.Windows.Forms.PictureBox
	Public WithEvents imgVALIDE As System.Windows.Forms.PictureBox
	Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.chg_PWLD = New System.Windows.Forms.CheckBox
        Me.chg_POINTS = New System.Windows.Forms.CheckBox
        Me.chg_Détails = New System.Windows.Forms.CheckBox
        Me.lbl_Resultats = New System.Windows.Forms.Label
        Me.imgMINI = New System.Windows.Forms.PictureBox
        Me.imgVALIDE = New System.Windows.Forms.PictureBox
        Me.imgMAXI = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.Frame5.SuspendLayout()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.Color.Transparent
        Me.Frame5.Controls.Add(Me.chg_PWLD)
        Me.Frame5.Controls.Add(Me.chg_POINTS)
        Me.Frame5.Controls.Add(Me.chg_Détails)
        Me.Frame5.Controls.Add(Me.lbl_Resultats)
        Me.Frame5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(8, 32)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(267, 110)
        Me.Frame5.TabIndex = 0
        Me.Frame5.TabStop = False
        '
        'chg_PWLD
        '
        Me.chg_PWLD.BackColor = System.Drawing.Color.Transparent
        Me.chg_PWLD.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_PWLD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_PWLD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_PWLD.Location = New System.Drawing.Point(9, 55)
        Me.chg_PWLD.Name = "chg_PWLD"
        Me.chg_PWLD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_PWLD.Size = New System.Drawing.Size(209, 18)
        Me.chg_PWLD.TabIndex = 4
        Me.chg_PWLD.Text = "#-757# /principal''soudures"
        Me.chg_PWLD.UseVisualStyleBackColor = False
        '
        'chg_POINTS
        '
        Me.chg_POINTS.BackColor = System.Drawing.Color.Transparent
        Me.chg_POINTS.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_POINTS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_POINTS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_POINTS.Location = New System.Drawing.Point(9, 71)
        Me.chg_POINTS.Name = "chg_POINTS"
        Me.chg_POINTS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_POINTS.Size = New System.Drawing.Size(253, 28)
        Me.chg_POINTS.TabIndex = 3
        Me.chg_POINTS.Text = "Points (#-762# && #-613#)''Gousset&boulons"
        Me.chg_POINTS.UseVisualStyleBackColor = False
        '
        'chg_Détails
        '
        Me.chg_Détails.BackColor = System.Drawing.Color.Transparent
        Me.chg_Détails.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_Détails.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_Détails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_Détails.Location = New System.Drawing.Point(10, 29)
        Me.chg_Détails.Name = "chg_Détails"
        Me.chg_Détails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_Détails.Size = New System.Drawing.Size(185, 26)
        Me.chg_Détails.TabIndex = 2
        Me.chg_Détails.Text = "Détails"
        Me.chg_Détails.UseVisualStyleBackColor = False
        '
        'lbl_Resultats
        '
        Me.lbl_Resultats.AutoSize = True
        Me.lbl_Resultats.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Resultats.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Resultats.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Resultats.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Resultats.Location = New System.Drawing.Point(5, 13)
        Me.lbl_Resultats.Name = "lbl_Resultats"
        Me.lbl_Resultats.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Resultats.Size = New System.Drawing.Size(97, 14)
        Me.lbl_Resultats.TabIndex = 1
        Me.lbl_Resultats.Text = "#-519#''résultats"
        '
        'imgMINI
        '
        Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMINI.Location = New System.Drawing.Point(200, 3)
        Me.imgMINI.Name = "imgMINI"
        Me.imgMINI.Size = New System.Drawing.Size(25, 25)
        Me.imgMINI.TabIndex = 1
        Me.imgMINI.TabStop = False
        '
        'imgVALIDE
        '
        Me.imgVALIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDE.Location = New System.Drawing.Point(280, 8)
        Me.imgVALIDE.Name = "imgVALIDE"
        Me.imgVALIDE.Size = New System.Drawing.Size(25, 17)
        Me.imgVALIDE.TabIndex = 2
        Me.imgVALIDE.TabStop = False
        '
        'imgMAXI
        '
        Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMAXI.Location = New System.Drawing.Point(176, 4)
        Me.imgMAXI.Name = "imgMAXI"
        Me.imgMAXI.Size = New System.Drawing.Size(25, 25)
        Me.imgMAXI.TabIndex = 3
        Me.imgMAXI.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(104, 4)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 4
        Me.imgAIDE.TabStop = False
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(48, 0)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgQUIT.TabIndex = 5
        Me.imgQUIT.TabStop = False
        '
        'BL10_Impr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(506, 154)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.imgMINI)
        Me.Controls.Add(Me.imgVALIDE)
        Me.Controls.Add(Me.imgMAXI)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgQUIT)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(166, 238)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "BL10_Impr"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "OPT_ED"
        Me.Text = "MELODY #-260# - #-755#"
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
