<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ML_OPEN
#Region "Windows Form Designer generated code "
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
	Public WithEvents picAPERCU As System.Windows.Forms.PictureBox
	Public WithEvents File1 As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
	Public WithEvents Dir1 As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
	Public WithEvents Drive1 As Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
    Public WithEvents imgINIT As System.Windows.Forms.PictureBox
    Public WithEvents imgAPERCU As System.Windows.Forms.PictureBox
    Public WithEvents imgSUPR As System.Windows.Forms.PictureBox
    Public WithEvents imgOUVR As System.Windows.Forms.PictureBox
    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Public WithEvents lblFile1 As System.Windows.Forms.Label
    Public WithEvents lblDir1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picAPERCU = New System.Windows.Forms.PictureBox
        Me.File1 = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox
        Me.Dir1 = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox
        Me.Drive1 = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
        Me.imgINIT = New System.Windows.Forms.PictureBox
        Me.imgAPERCU = New System.Windows.Forms.PictureBox
        Me.imgSUPR = New System.Windows.Forms.PictureBox
        Me.imgOUVR = New System.Windows.Forms.PictureBox
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.lblFile1 = New System.Windows.Forms.Label
        Me.lblDir1 = New System.Windows.Forms.Label
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.cmdCleanFolder = New System.Windows.Forms.Button
        CType(Me.picAPERCU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgINIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAPERCU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSUPR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOUVR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'picAPERCU
        '
        Me.picAPERCU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.picAPERCU.BackColor = System.Drawing.SystemColors.Window
        Me.picAPERCU.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picAPERCU.Cursor = System.Windows.Forms.Cursors.Default
        Me.picAPERCU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picAPERCU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picAPERCU.Location = New System.Drawing.Point(-1, 17)
        Me.picAPERCU.Name = "picAPERCU"
        Me.picAPERCU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picAPERCU.Size = New System.Drawing.Size(174, 180)
        Me.picAPERCU.TabIndex = 5
        Me.picAPERCU.TabStop = False
        '
        'File1
        '
        Me.File1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.File1.BackColor = System.Drawing.SystemColors.Window
        Me.File1.Cursor = System.Windows.Forms.Cursors.Default
        Me.File1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.File1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.File1.FormattingEnabled = True
        Me.File1.IntegralHeight = False
        Me.File1.Location = New System.Drawing.Point(-1, 17)
        Me.File1.Name = "File1"
        Me.File1.Pattern = "*.*"
        Me.File1.Size = New System.Drawing.Size(174, 180)
        Me.File1.TabIndex = 2
        '
        'Dir1
        '
        Me.Dir1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Dir1.BackColor = System.Drawing.Color.White
        Me.Dir1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Dir1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dir1.ForeColor = System.Drawing.Color.Black
        Me.Dir1.FormattingEnabled = True
        Me.Dir1.IntegralHeight = False
        Me.Dir1.Location = New System.Drawing.Point(-1, 17)
        Me.Dir1.Name = "Dir1"
        Me.Dir1.Size = New System.Drawing.Size(166, 180)
        Me.Dir1.TabIndex = 1
        '
        'Drive1
        '
        Me.Drive1.BackColor = System.Drawing.SystemColors.Window
        Me.Drive1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Drive1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Drive1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Drive1.FormattingEnabled = True
        Me.Drive1.Location = New System.Drawing.Point(184, 8)
        Me.Drive1.Name = "Drive1"
        Me.Drive1.Size = New System.Drawing.Size(193, 21)
        Me.Drive1.TabIndex = 0
        Me.Drive1.TabStop = False
        '
        'imgINIT
        '
        Me.imgINIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgINIT.Location = New System.Drawing.Point(152, 8)
        Me.imgINIT.Name = "imgINIT"
        Me.imgINIT.Size = New System.Drawing.Size(17, 17)
        Me.imgINIT.TabIndex = 9
        Me.imgINIT.TabStop = False
        '
        'imgAPERCU
        '
        Me.imgAPERCU.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAPERCU.Location = New System.Drawing.Point(112, 8)
        Me.imgAPERCU.Name = "imgAPERCU"
        Me.imgAPERCU.Size = New System.Drawing.Size(25, 17)
        Me.imgAPERCU.TabIndex = 10
        Me.imgAPERCU.TabStop = False
        '
        'imgSUPR
        '
        Me.imgSUPR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSUPR.Location = New System.Drawing.Point(72, 4)
        Me.imgSUPR.Name = "imgSUPR"
        Me.imgSUPR.Size = New System.Drawing.Size(25, 25)
        Me.imgSUPR.TabIndex = 11
        Me.imgSUPR.TabStop = False
        '
        'imgOUVR
        '
        Me.imgOUVR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOUVR.Location = New System.Drawing.Point(40, 3)
        Me.imgOUVR.Name = "imgOUVR"
        Me.imgOUVR.Size = New System.Drawing.Size(27, 27)
        Me.imgOUVR.TabIndex = 12
        Me.imgOUVR.TabStop = False
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(8, 3)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(27, 27)
        Me.imgQUIT.TabIndex = 13
        Me.imgQUIT.TabStop = False
        '
        'lblFile1
        '
        Me.lblFile1.AutoSize = True
        Me.lblFile1.BackColor = System.Drawing.Color.Transparent
        Me.lblFile1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFile1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFile1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFile1.Location = New System.Drawing.Point(1, 1)
        Me.lblFile1.Name = "lblFile1"
        Me.lblFile1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFile1.Size = New System.Drawing.Size(45, 14)
        Me.lblFile1.TabIndex = 4
        Me.lblFile1.Text = "Fichiers"
        Me.lblFile1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDir1
        '
        Me.lblDir1.AutoSize = True
        Me.lblDir1.BackColor = System.Drawing.Color.Transparent
        Me.lblDir1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDir1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDir1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDir1.Location = New System.Drawing.Point(1, 1)
        Me.lblDir1.Name = "lblDir1"
        Me.lblDir1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDir1.Size = New System.Drawing.Size(50, 14)
        Me.lblDir1.TabIndex = 3
        Me.lblDir1.Text = "Dossiers"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Location = New System.Drawing.Point(7, 40)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Dir1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblDir1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(525, 199)
        Me.SplitContainer1.SplitterDistance = 167
        Me.SplitContainer1.TabIndex = 14
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.File1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.lblFile1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.picAPERCU)
        Me.SplitContainer2.Size = New System.Drawing.Size(354, 199)
        Me.SplitContainer2.SplitterDistance = 175
        Me.SplitContainer2.TabIndex = 0
        '
        'cmdCleanFolder
        '
        Me.cmdCleanFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCleanFolder.Location = New System.Drawing.Point(411, 4)
        Me.cmdCleanFolder.Name = "cmdCleanFolder"
        Me.cmdCleanFolder.Size = New System.Drawing.Size(121, 26)
        Me.cmdCleanFolder.TabIndex = 15
        Me.cmdCleanFolder.Text = "Purger dossier"
        Me.cmdCleanFolder.UseVisualStyleBackColor = True
        '
        'ML_OPEN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(540, 247)
        Me.Controls.Add(Me.cmdCleanFolder)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Drive1)
        Me.Controls.Add(Me.imgINIT)
        Me.Controls.Add(Me.imgAPERCU)
        Me.Controls.Add(Me.imgSUPR)
        Me.Controls.Add(Me.imgOUVR)
        Me.Controls.Add(Me.imgQUIT)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(154, 326)
        Me.MinimizeBox = False
        Me.Name = "ML_OPEN"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "MLOPEN"
        Me.Text = "Ouvrir fichiers MLF"
        CType(Me.picAPERCU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgINIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAPERCU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSUPR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOUVR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents cmdCleanFolder As System.Windows.Forms.Button
#End Region
End Class
