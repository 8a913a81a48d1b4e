<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Tab_Bou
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
	Public WithEvents txtCOEF_PVu As System.Windows.Forms.TextBox
	Public WithEvents txtCOEF_PVs As System.Windows.Forms.TextBox
	Public WithEvents txtLABEL_ML As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblCOEF_PREC As System.Windows.Forms.Label
	Public WithEvents lblLABEL_ML As System.Windows.Forms.Label
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents lvwCLS As System.Windows.Forms.ListView
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents lvwDIA As System.Windows.Forms.ListView
	Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents cmbListFicBou As System.Windows.Forms.ComboBox
	' NOTE: The following procedure is required by the Windows Form Designer
	' It can be modified using the Windows Form Designer.
	' Do not modify it using the code editor.
	Public cdlIMPORTOpen As System.Windows.Forms.OpenFileDialog
	Public cdlIMPORTSave As System.Windows.Forms.SaveFileDialog
	Public cdlIMPORTFont As System.Windows.Forms.FontDialog
	Public cdlIMPORTColor As System.Windows.Forms.ColorDialog
	Public cdlIMPORTPrint As System.Windows.Forms.PrintDialog
	Public WithEvents uRTF_PRS As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents imgNOTEPAD As System.Windows.Forms.PictureBox
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents ImgQuitter As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.txtCOEF_PVu = New System.Windows.Forms.TextBox
        Me.txtCOEF_PVs = New System.Windows.Forms.TextBox
        Me.txtLABEL_ML = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblCOEF_PREC = New System.Windows.Forms.Label
        Me.lblLABEL_ML = New System.Windows.Forms.Label
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.lvwCLS = New System.Windows.Forms.ListView
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
        Me.lvwDIA = New System.Windows.Forms.ListView
        Me.cmbListFicBou = New System.Windows.Forms.ComboBox
        Me.cdlIMPORTOpen = New System.Windows.Forms.OpenFileDialog
        Me.cdlIMPORTSave = New System.Windows.Forms.SaveFileDialog
        Me.cdlIMPORTFont = New System.Windows.Forms.FontDialog
        Me.cdlIMPORTColor = New System.Windows.Forms.ColorDialog
        Me.cdlIMPORTPrint = New System.Windows.Forms.PrintDialog
        Me.uRTF_PRS = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.imgNOTEPAD = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.ImgQuitter = New System.Windows.Forms.PictureBox
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me._SSTab1_TabPage2.SuspendLayout()
        CType(Me.imgNOTEPAD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SSTab1
        '
        Me.SSTab1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(0, 32)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 1
        Me.SSTab1.Size = New System.Drawing.Size(601, 297)
        Me.SSTab1.TabIndex = 1
        Me.SSTab1.Tag = "TAB_BOU"
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage0.Controls.Add(Me.txtCOEF_PVu)
        Me._SSTab1_TabPage0.Controls.Add(Me.txtCOEF_PVs)
        Me._SSTab1_TabPage0.Controls.Add(Me.txtLABEL_ML)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label2)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label1)
        Me._SSTab1_TabPage0.Controls.Add(Me.lblCOEF_PREC)
        Me._SSTab1_TabPage0.Controls.Add(Me.lblLABEL_ML)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(593, 271)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "#-853#''Généralités"
        Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
        '
        'txtCOEF_PVu
        '
        Me.txtCOEF_PVu.AcceptsReturn = True
        Me.txtCOEF_PVu.BackColor = System.Drawing.SystemColors.Window
        Me.txtCOEF_PVu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCOEF_PVu.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCOEF_PVu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCOEF_PVu.Location = New System.Drawing.Point(112, 87)
        Me.txtCOEF_PVu.MaxLength = 0
        Me.txtCOEF_PVu.Name = "txtCOEF_PVu"
        Me.txtCOEF_PVu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCOEF_PVu.Size = New System.Drawing.Size(49, 20)
        Me.txtCOEF_PVu.TabIndex = 10
        '
        'txtCOEF_PVs
        '
        Me.txtCOEF_PVs.AcceptsReturn = True
        Me.txtCOEF_PVs.BackColor = System.Drawing.SystemColors.Window
        Me.txtCOEF_PVs.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCOEF_PVs.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCOEF_PVs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCOEF_PVs.Location = New System.Drawing.Point(112, 61)
        Me.txtCOEF_PVs.MaxLength = 0
        Me.txtCOEF_PVs.Name = "txtCOEF_PVs"
        Me.txtCOEF_PVs.ReadOnly = True
        Me.txtCOEF_PVs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCOEF_PVs.Size = New System.Drawing.Size(49, 20)
        Me.txtCOEF_PVs.TabIndex = 5
        Me.txtCOEF_PVs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLABEL_ML
        '
        Me.txtLABEL_ML.AcceptsReturn = True
        Me.txtLABEL_ML.BackColor = System.Drawing.SystemColors.Window
        Me.txtLABEL_ML.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLABEL_ML.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLABEL_ML.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLABEL_ML.Location = New System.Drawing.Point(120, 12)
        Me.txtLABEL_ML.MaxLength = 0
        Me.txtLABEL_ML.Name = "txtLABEL_ML"
        Me.txtLABEL_ML.ReadOnly = True
        Me.txtLABEL_ML.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLABEL_ML.Size = New System.Drawing.Size(49, 20)
        Me.txtLABEL_ML.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(54, 14)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "EuroCode"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(60, 14)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "NFP22-460"
        '
        'lblCOEF_PREC
        '
        Me.lblCOEF_PREC.AutoSize = True
        Me.lblCOEF_PREC.BackColor = System.Drawing.Color.Transparent
        Me.lblCOEF_PREC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCOEF_PREC.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCOEF_PREC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCOEF_PREC.Location = New System.Drawing.Point(8, 47)
        Me.lblCOEF_PREC.Name = "lblCOEF_PREC"
        Me.lblCOEF_PREC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCOEF_PREC.Size = New System.Drawing.Size(199, 14)
        Me.lblCOEF_PREC.TabIndex = 4
        Me.lblCOEF_PREC.Text = "#-886# - Coefficients''précontrainte"
        '
        'lblLABEL_ML
        '
        Me.lblLABEL_ML.AutoSize = True
        Me.lblLABEL_ML.BackColor = System.Drawing.Color.Transparent
        Me.lblLABEL_ML.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLABEL_ML.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLABEL_ML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLABEL_ML.Location = New System.Drawing.Point(8, 14)
        Me.lblLABEL_ML.Name = "lblLABEL_ML"
        Me.lblLABEL_ML.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLABEL_ML.Size = New System.Drawing.Size(89, 14)
        Me.lblLABEL_ML.TabIndex = 2
        Me.lblLABEL_ML.Text = "Label de boulons"
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage1.Controls.Add(Me.lvwCLS)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(593, 271)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Table des classes"
        Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
        '
        'lvwCLS
        '
        Me.lvwCLS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwCLS.BackColor = System.Drawing.SystemColors.Window
        Me.lvwCLS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwCLS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lvwCLS.Location = New System.Drawing.Point(3, 3)
        Me.lvwCLS.Name = "lvwCLS"
        Me.lvwCLS.Size = New System.Drawing.Size(585, 265)
        Me.lvwCLS.TabIndex = 7
        Me.lvwCLS.UseCompatibleStateImageBehavior = False
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage2.Controls.Add(Me.lvwDIA)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(593, 271)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "#-733#''diamètres"
        Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
        '
        'lvwDIA
        '
        Me.lvwDIA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwDIA.BackColor = System.Drawing.SystemColors.Window
        Me.lvwDIA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwDIA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lvwDIA.Location = New System.Drawing.Point(3, 3)
        Me.lvwDIA.Name = "lvwDIA"
        Me.lvwDIA.Size = New System.Drawing.Size(585, 265)
        Me.lvwDIA.TabIndex = 6
        Me.lvwDIA.UseCompatibleStateImageBehavior = False
        '
        'cmbListFicBou
        '
        Me.cmbListFicBou.BackColor = System.Drawing.SystemColors.Window
        Me.cmbListFicBou.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbListFicBou.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbListFicBou.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbListFicBou.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbListFicBou.Location = New System.Drawing.Point(144, 0)
        Me.cmbListFicBou.Name = "cmbListFicBou"
        Me.cmbListFicBou.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbListFicBou.Size = New System.Drawing.Size(153, 22)
        Me.cmbListFicBou.TabIndex = 0
        '
        'uRTF_PRS
        '
        Me.uRTF_PRS.AutoSize = True
        Me.uRTF_PRS.BackColor = System.Drawing.Color.Transparent
        Me.uRTF_PRS.Cursor = System.Windows.Forms.Cursors.Default
        Me.uRTF_PRS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uRTF_PRS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uRTF_PRS.Location = New System.Drawing.Point(485, 8)
        Me.uRTF_PRS.Name = "uRTF_PRS"
        Me.uRTF_PRS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uRTF_PRS.Size = New System.Drawing.Size(39, 14)
        Me.uRTF_PRS.TabIndex = 12
        Me.uRTF_PRS.Text = "Label4"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(435, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(44, 14)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "#-745#:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'imgNOTEPAD
        '
        Me.imgNOTEPAD.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTEPAD.Location = New System.Drawing.Point(96, 8)
        Me.imgNOTEPAD.Name = "imgNOTEPAD"
        Me.imgNOTEPAD.Size = New System.Drawing.Size(33, 17)
        Me.imgNOTEPAD.TabIndex = 13
        Me.imgNOTEPAD.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(200, 0)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 17)
        Me.imgAIDE.TabIndex = 14
        Me.imgAIDE.TabStop = False
        '
        'ImgQuitter
        '
        Me.ImgQuitter.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgQuitter.Location = New System.Drawing.Point(32, 0)
        Me.ImgQuitter.Name = "ImgQuitter"
        Me.ImgQuitter.Size = New System.Drawing.Size(25, 25)
        Me.ImgQuitter.TabIndex = 15
        Me.ImgQuitter.TabStop = False
        '
        'Tab_Bou
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(600, 328)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.cmbListFicBou)
        Me.Controls.Add(Me.uRTF_PRS)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.imgNOTEPAD)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.ImgQuitter)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(33, 97)
        Me.MinimizeBox = False
        Me.Name = "Tab_Bou"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "TAB_BOU"
        Me.Text = "#-695#/#-592#/#-613#''Fichier/Consulter/Boulons"
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._SSTab1_TabPage0.PerformLayout()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._SSTab1_TabPage2.ResumeLayout(False)
        CType(Me.imgNOTEPAD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
