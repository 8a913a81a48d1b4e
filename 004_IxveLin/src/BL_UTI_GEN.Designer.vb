<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class BL_UTI_GEN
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
    Public WithEvents cmbNbBouMini As System.Windows.Forms.ComboBox
    Public WithEvents txtZportiq As System.Windows.Forms.TextBox
	Public WithEvents chkDeformGenante As System.Windows.Forms.CheckBox
    Public WithEvents txtTITRE As System.Windows.Forms.TextBox
	Public WithEvents txtCoefNe As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Public WithEvents imgOK As System.Windows.Forms.PictureBox
	Public WithEvents lblTITRE As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmbNbBouMini = New System.Windows.Forms.ComboBox
        Me.txtZportiq = New System.Windows.Forms.TextBox
        Me.chkDeformGenante = New System.Windows.Forms.CheckBox
        Me.txtTITRE = New System.Windows.Forms.TextBox
        Me.txtCoefNe = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.imgOK = New System.Windows.Forms.PictureBox
        Me.lblTITRE = New System.Windows.Forms.Label
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbNbBouMini
        '
        Me.cmbNbBouMini.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNbBouMini.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNbBouMini.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNbBouMini.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNbBouMini.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNbBouMini.Items.AddRange(New Object() {"1", "2"})
        Me.cmbNbBouMini.Location = New System.Drawing.Point(217, 149)
        Me.cmbNbBouMini.Name = "cmbNbBouMini"
        Me.cmbNbBouMini.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNbBouMini.Size = New System.Drawing.Size(73, 22)
        Me.cmbNbBouMini.TabIndex = 8
        '
        'txtZportiq
        '
        Me.txtZportiq.AcceptsReturn = True
        Me.txtZportiq.BackColor = System.Drawing.SystemColors.Window
        Me.txtZportiq.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtZportiq.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZportiq.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtZportiq.Location = New System.Drawing.Point(217, 84)
        Me.txtZportiq.MaxLength = 0
        Me.txtZportiq.Name = "txtZportiq"
        Me.txtZportiq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtZportiq.Size = New System.Drawing.Size(73, 19)
        Me.txtZportiq.TabIndex = 6
        '
        'chkDeformGenante
        '
        Me.chkDeformGenante.BackColor = System.Drawing.Color.Transparent
        Me.chkDeformGenante.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDeformGenante.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDeformGenante.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDeformGenante.Location = New System.Drawing.Point(8, 134)
        Me.chkDeformGenante.Name = "chkDeformGenante"
        Me.chkDeformGenante.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDeformGenante.Size = New System.Drawing.Size(153, 17)
        Me.chkDeformGenante.TabIndex = 3
        Me.chkDeformGenante.Text = "Deformation Gênante"
        Me.chkDeformGenante.UseVisualStyleBackColor = False
        '
        'txtTITRE
        '
        Me.txtTITRE.AcceptsReturn = True
        Me.txtTITRE.BackColor = System.Drawing.SystemColors.Window
        Me.txtTITRE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTITRE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTITRE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTITRE.Location = New System.Drawing.Point(144, 32)
        Me.txtTITRE.MaxLength = 0
        Me.txtTITRE.Name = "txtTITRE"
        Me.txtTITRE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTITRE.Size = New System.Drawing.Size(345, 19)
        Me.txtTITRE.TabIndex = 1
        '
        'txtCoefNe
        '
        Me.txtCoefNe.BackColor = System.Drawing.Color.Transparent
        Me.txtCoefNe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtCoefNe.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtCoefNe.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCoefNe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtCoefNe.Location = New System.Drawing.Point(217, 64)
        Me.txtCoefNe.Name = "txtCoefNe"
        Me.txtCoefNe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCoefNe.Size = New System.Drawing.Size(73, 17)
        Me.txtCoefNe.TabIndex = 9
        Me.txtCoefNe.Text = "Label5"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(5, 154)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(241, 17)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Nombre minimum de boulons par cornière:"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(5, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(185, 17)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Position du portique suivant Z:"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 114)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(153, 17)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Attaches de cornières:"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(5, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(193, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Coefficient de neige extrême:"
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(76, 4)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(21, 25)
        Me.imgAIDE.TabIndex = 10
        Me.imgAIDE.TabStop = False
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(8, 4)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgQUIT.TabIndex = 11
        Me.imgQUIT.TabStop = False
        '
        'imgOK
        '
        Me.imgOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOK.Location = New System.Drawing.Point(40, 4)
        Me.imgOK.Name = "imgOK"
        Me.imgOK.Size = New System.Drawing.Size(25, 25)
        Me.imgOK.TabIndex = 12
        Me.imgOK.TabStop = False
        '
        'lblTITRE
        '
        Me.lblTITRE.BackColor = System.Drawing.Color.Transparent
        Me.lblTITRE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTITRE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTITRE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTITRE.Location = New System.Drawing.Point(5, 35)
        Me.lblTITRE.Name = "lblTITRE"
        Me.lblTITRE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTITRE.Size = New System.Drawing.Size(129, 17)
        Me.lblTITRE.TabIndex = 0
        Me.lblTITRE.Text = "Titre de la structure:"
        '
        'BL_UTI_GEN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(496, 197)
        Me.Controls.Add(Me.cmbNbBouMini)
        Me.Controls.Add(Me.txtZportiq)
        Me.Controls.Add(Me.chkDeformGenante)
        Me.Controls.Add(Me.txtTITRE)
        Me.Controls.Add(Me.txtCoefNe)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgQUIT)
        Me.Controls.Add(Me.imgOK)
        Me.Controls.Add(Me.lblTITRE)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(219, 235)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "BL_UTI_GEN"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "UTI_GEN"
        Me.Text = "ML Ass - Généralités"
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
