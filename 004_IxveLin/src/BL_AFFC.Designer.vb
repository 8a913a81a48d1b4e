<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL_AFFC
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
    Public WithEvents chkCTRLAcalcul As System.Windows.Forms.CheckBox
    Public WithEvents chkCTRLAconseils As System.Windows.Forms.CheckBox
    Public WithEvents chkCTRLAvisible As System.Windows.Forms.CheckBox
	Public WithEvents frmCTRLA As System.Windows.Forms.GroupBox
    Public WithEvents chkFormul2 As System.Windows.Forms.CheckBox
    Public WithEvents chkFormul1 As System.Windows.Forms.CheckBox
    Public WithEvents chkCTRLB_SigBouOrdinair As System.Windows.Forms.CheckBox
    Public WithEvents chkCTRLB_AutoHeight As System.Windows.Forms.CheckBox
    Public WithEvents chkCTRLBvisible As System.Windows.Forms.CheckBox
    Public WithEvents chkTrvBou As System.Windows.Forms.CheckBox
    Public WithEvents chkYbou As System.Windows.Forms.CheckBox
    Public WithEvents chkDiagnBou As System.Windows.Forms.CheckBox
    Public WithEvents chkPV As System.Windows.Forms.CheckBox
    Public WithEvents Line1 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents frmCTRLB As System.Windows.Forms.GroupBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgVAL As System.Windows.Forms.PictureBox
    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.Line1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.frmCTRLA = New System.Windows.Forms.GroupBox
        Me.chkCTRLAcalcul = New System.Windows.Forms.CheckBox
        Me.chkCTRLAconseils = New System.Windows.Forms.CheckBox
        Me.chkCTRLAvisible = New System.Windows.Forms.CheckBox
        Me.frmCTRLB = New System.Windows.Forms.GroupBox
        Me.chkFormul2 = New System.Windows.Forms.CheckBox
        Me.chkFormul1 = New System.Windows.Forms.CheckBox
        Me.chkCTRLB_SigBouOrdinair = New System.Windows.Forms.CheckBox
        Me.chkCTRLB_AutoHeight = New System.Windows.Forms.CheckBox
        Me.chkCTRLBvisible = New System.Windows.Forms.CheckBox
        Me.chkTrvBou = New System.Windows.Forms.CheckBox
        Me.chkYbou = New System.Windows.Forms.CheckBox
        Me.chkDiagnBou = New System.Windows.Forms.CheckBox
        Me.chkPV = New System.Windows.Forms.CheckBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgVAL = New System.Windows.Forms.PictureBox
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.frmCTRLA.SuspendLayout()
        Me.frmCTRLB.SuspendLayout()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Line1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(226, 224)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'Line1
        '
        Me.Line1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = -2
        Me.Line1.X2 = 223
        Me.Line1.Y1 = 45
        Me.Line1.Y2 = 45
        '
        'frmCTRLA
        '
        Me.frmCTRLA.BackColor = System.Drawing.Color.Transparent
        Me.frmCTRLA.Controls.Add(Me.chkCTRLAcalcul)
        Me.frmCTRLA.Controls.Add(Me.chkCTRLAconseils)
        Me.frmCTRLA.Controls.Add(Me.chkCTRLAvisible)
        Me.frmCTRLA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmCTRLA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmCTRLA.Location = New System.Drawing.Point(240, 40)
        Me.frmCTRLA.Name = "frmCTRLA"
        Me.frmCTRLA.Padding = New System.Windows.Forms.Padding(0)
        Me.frmCTRLA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmCTRLA.Size = New System.Drawing.Size(177, 237)
        Me.frmCTRLA.TabIndex = 1
        Me.frmCTRLA.TabStop = False
        Me.frmCTRLA.Text = "Contrôle Assemblage"
        '
        'chkCTRLAcalcul
        '
        Me.chkCTRLAcalcul.BackColor = System.Drawing.Color.Transparent
        Me.chkCTRLAcalcul.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCTRLAcalcul.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCTRLAcalcul.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCTRLAcalcul.Location = New System.Drawing.Point(8, 37)
        Me.chkCTRLAcalcul.Name = "chkCTRLAcalcul"
        Me.chkCTRLAcalcul.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCTRLAcalcul.Size = New System.Drawing.Size(161, 17)
        Me.chkCTRLAcalcul.TabIndex = 1
        Me.chkCTRLAcalcul.Text = "Valeurs de calcul"
        Me.chkCTRLAcalcul.UseVisualStyleBackColor = False
        '
        'chkCTRLAconseils
        '
        Me.chkCTRLAconseils.BackColor = System.Drawing.Color.Transparent
        Me.chkCTRLAconseils.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCTRLAconseils.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCTRLAconseils.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCTRLAconseils.Location = New System.Drawing.Point(8, 60)
        Me.chkCTRLAconseils.Name = "chkCTRLAconseils"
        Me.chkCTRLAconseils.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCTRLAconseils.Size = New System.Drawing.Size(161, 17)
        Me.chkCTRLAconseils.TabIndex = 2
        Me.chkCTRLAconseils.Text = "Conseils si incorrect"
        Me.chkCTRLAconseils.UseVisualStyleBackColor = False
        '
        'chkCTRLAvisible
        '
        Me.chkCTRLAvisible.BackColor = System.Drawing.Color.Transparent
        Me.chkCTRLAvisible.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCTRLAvisible.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCTRLAvisible.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCTRLAvisible.Location = New System.Drawing.Point(8, 16)
        Me.chkCTRLAvisible.Name = "chkCTRLAvisible"
        Me.chkCTRLAvisible.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCTRLAvisible.Size = New System.Drawing.Size(153, 17)
        Me.chkCTRLAvisible.TabIndex = 0
        Me.chkCTRLAvisible.Text = "Visible"
        Me.chkCTRLAvisible.UseVisualStyleBackColor = False
        '
        'frmCTRLB
        '
        Me.frmCTRLB.BackColor = System.Drawing.Color.Transparent
        Me.frmCTRLB.Controls.Add(Me.chkFormul2)
        Me.frmCTRLB.Controls.Add(Me.chkFormul1)
        Me.frmCTRLB.Controls.Add(Me.chkCTRLB_SigBouOrdinair)
        Me.frmCTRLB.Controls.Add(Me.chkCTRLB_AutoHeight)
        Me.frmCTRLB.Controls.Add(Me.chkCTRLBvisible)
        Me.frmCTRLB.Controls.Add(Me.chkTrvBou)
        Me.frmCTRLB.Controls.Add(Me.chkYbou)
        Me.frmCTRLB.Controls.Add(Me.chkDiagnBou)
        Me.frmCTRLB.Controls.Add(Me.chkPV)
        Me.frmCTRLB.Controls.Add(Me.ShapeContainer1)
        Me.frmCTRLB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmCTRLB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmCTRLB.Location = New System.Drawing.Point(8, 40)
        Me.frmCTRLB.Name = "frmCTRLB"
        Me.frmCTRLB.Padding = New System.Windows.Forms.Padding(0)
        Me.frmCTRLB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmCTRLB.Size = New System.Drawing.Size(226, 237)
        Me.frmCTRLB.TabIndex = 0
        Me.frmCTRLB.TabStop = False
        Me.frmCTRLB.Text = "Contrôle Boulons"
        '
        'chkFormul2
        '
        Me.chkFormul2.BackColor = System.Drawing.Color.Transparent
        Me.chkFormul2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFormul2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFormul2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFormul2.Location = New System.Drawing.Point(8, 213)
        Me.chkFormul2.Name = "chkFormul2"
        Me.chkFormul2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFormul2.Size = New System.Drawing.Size(177, 17)
        Me.chkFormul2.TabIndex = 9
        Me.chkFormul2.Text = "formules avec valeurs"
        Me.chkFormul2.UseVisualStyleBackColor = False
        '
        'chkFormul1
        '
        Me.chkFormul1.BackColor = System.Drawing.Color.Transparent
        Me.chkFormul1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFormul1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFormul1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFormul1.Location = New System.Drawing.Point(8, 185)
        Me.chkFormul1.Name = "chkFormul1"
        Me.chkFormul1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFormul1.Size = New System.Drawing.Size(177, 29)
        Me.chkFormul1.TabIndex = 8
        Me.chkFormul1.Text = "formules avec variables"
        Me.chkFormul1.UseVisualStyleBackColor = False
        '
        'chkCTRLB_SigBouOrdinair
        '
        Me.chkCTRLB_SigBouOrdinair.BackColor = System.Drawing.Color.Transparent
        Me.chkCTRLB_SigBouOrdinair.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCTRLB_SigBouOrdinair.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCTRLB_SigBouOrdinair.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCTRLB_SigBouOrdinair.Location = New System.Drawing.Point(8, 157)
        Me.chkCTRLB_SigBouOrdinair.Name = "chkCTRLB_SigBouOrdinair"
        Me.chkCTRLB_SigBouOrdinair.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCTRLB_SigBouOrdinair.Size = New System.Drawing.Size(209, 32)
        Me.chkCTRLB_SigBouOrdinair.TabIndex = 7
        Me.chkCTRLB_SigBouOrdinair.Text = "Afficher vérification section boulons ordinaires "
        Me.chkCTRLB_SigBouOrdinair.UseVisualStyleBackColor = False
        '
        'chkCTRLB_AutoHeight
        '
        Me.chkCTRLB_AutoHeight.BackColor = System.Drawing.Color.Transparent
        Me.chkCTRLB_AutoHeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCTRLB_AutoHeight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCTRLB_AutoHeight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCTRLB_AutoHeight.Location = New System.Drawing.Point(8, 36)
        Me.chkCTRLB_AutoHeight.Name = "chkCTRLB_AutoHeight"
        Me.chkCTRLB_AutoHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCTRLB_AutoHeight.Size = New System.Drawing.Size(189, 18)
        Me.chkCTRLB_AutoHeight.TabIndex = 2
        Me.chkCTRLB_AutoHeight.Text = "Hauteur fenêtre automatique"
        Me.chkCTRLB_AutoHeight.UseVisualStyleBackColor = False
        '
        'chkCTRLBvisible
        '
        Me.chkCTRLBvisible.BackColor = System.Drawing.Color.Transparent
        Me.chkCTRLBvisible.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCTRLBvisible.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCTRLBvisible.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCTRLBvisible.Location = New System.Drawing.Point(8, 16)
        Me.chkCTRLBvisible.Name = "chkCTRLBvisible"
        Me.chkCTRLBvisible.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCTRLBvisible.Size = New System.Drawing.Size(161, 17)
        Me.chkCTRLBvisible.TabIndex = 1
        Me.chkCTRLBvisible.Text = "Visible"
        Me.chkCTRLBvisible.UseVisualStyleBackColor = False
        '
        'chkTrvBou
        '
        Me.chkTrvBou.BackColor = System.Drawing.Color.Transparent
        Me.chkTrvBou.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTrvBou.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTrvBou.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTrvBou.Location = New System.Drawing.Point(8, 139)
        Me.chkTrvBou.Name = "chkTrvBou"
        Me.chkTrvBou.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTrvBou.Size = New System.Drawing.Size(205, 21)
        Me.chkTrvBou.TabIndex = 6
        Me.chkTrvBou.Text = "% équilibre Traction/Compr."
        Me.chkTrvBou.UseVisualStyleBackColor = False
        '
        'chkYbou
        '
        Me.chkYbou.BackColor = System.Drawing.Color.Transparent
        Me.chkYbou.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkYbou.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkYbou.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkYbou.Location = New System.Drawing.Point(8, 116)
        Me.chkYbou.Name = "chkYbou"
        Me.chkYbou.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkYbou.Size = New System.Drawing.Size(207, 17)
        Me.chkYbou.TabIndex = 5
        Me.chkYbou.Text = "Cotes Boulons / Point bas"
        Me.chkYbou.UseVisualStyleBackColor = False
        '
        'chkDiagnBou
        '
        Me.chkDiagnBou.BackColor = System.Drawing.Color.Transparent
        Me.chkDiagnBou.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDiagnBou.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDiagnBou.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDiagnBou.Location = New System.Drawing.Point(8, 93)
        Me.chkDiagnBou.Name = "chkDiagnBou"
        Me.chkDiagnBou.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDiagnBou.Size = New System.Drawing.Size(193, 17)
        Me.chkDiagnBou.TabIndex = 4
        Me.chkDiagnBou.Text = "Diagnostic "
        Me.chkDiagnBou.UseVisualStyleBackColor = False
        '
        'chkPV
        '
        Me.chkPV.BackColor = System.Drawing.Color.Transparent
        Me.chkPV.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPV.Location = New System.Drawing.Point(8, 70)
        Me.chkPV.Name = "chkPV"
        Me.chkPV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPV.Size = New System.Drawing.Size(193, 17)
        Me.chkPV.TabIndex = 3
        Me.chkPV.Text = "Valeur précontrainte "
        Me.chkPV.UseVisualStyleBackColor = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(112, 8)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 6
        Me.imgAIDE.TabStop = False
        '
        'imgVAL
        '
        Me.imgVAL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVAL.Location = New System.Drawing.Point(40, 8)
        Me.imgVAL.Name = "imgVAL"
        Me.imgVAL.Size = New System.Drawing.Size(25, 25)
        Me.imgVAL.TabIndex = 8
        Me.imgVAL.TabStop = False
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(8, 8)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgQUIT.TabIndex = 9
        Me.imgQUIT.TabStop = False
        '
        'BL_AFFC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(423, 288)
        Me.Controls.Add(Me.frmCTRLA)
        Me.Controls.Add(Me.frmCTRLB)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgVAL)
        Me.Controls.Add(Me.imgQUIT)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(87, 299)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BL_AFFC"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "OPT_CTRL_2"
        Me.Text = "ML_ATT - Affichage Contrôles"
        Me.frmCTRLA.ResumeLayout(False)
        Me.frmCTRLB.ResumeLayout(False)
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVAL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
