<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL04_Impr
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents chg_Weld As System.Windows.Forms.CheckBox
    Public WithEvents chg_BouDon As System.Windows.Forms.CheckBox
    Public WithEvents chg_POINTS As System.Windows.Forms.CheckBox
    Public WithEvents chg_calcul As System.Windows.Forms.CheckBox
    Public WithEvents chg_Recap As System.Windows.Forms.CheckBox
    Public WithEvents lbl_Données As System.Windows.Forms.Label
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.chg_Weld = New System.Windows.Forms.CheckBox
        Me.chg_BouDon = New System.Windows.Forms.CheckBox
        Me.chg_POINTS = New System.Windows.Forms.CheckBox
        Me.chg_calcul = New System.Windows.Forms.CheckBox
        Me.chg_Recap = New System.Windows.Forms.CheckBox
        Me.lbl_Données = New System.Windows.Forms.Label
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
        Me.Frame5.Controls.Add(Me.chg_Weld)
        Me.Frame5.Controls.Add(Me.chg_BouDon)
        Me.Frame5.Controls.Add(Me.chg_POINTS)
        Me.Frame5.Controls.Add(Me.chg_calcul)
        Me.Frame5.Controls.Add(Me.chg_Recap)
        Me.Frame5.Controls.Add(Me.lbl_Données)
        Me.Frame5.Controls.Add(Me.lbl_Resultats)
        Me.Frame5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(8, 32)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(245, 160)
        Me.Frame5.TabIndex = 0
        Me.Frame5.TabStop = False
        '
        'chg_Weld
        '
        Me.chg_Weld.BackColor = System.Drawing.Color.Transparent
        Me.chg_Weld.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_Weld.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_Weld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_Weld.Location = New System.Drawing.Point(4, 111)
        Me.chg_Weld.Name = "chg_Weld"
        Me.chg_Weld.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_Weld.Size = New System.Drawing.Size(153, 26)
        Me.chg_Weld.TabIndex = 7
        Me.chg_Weld.Text = "#-757#''soudures"
        Me.chg_Weld.UseVisualStyleBackColor = False
        '
        'chg_BouDon
        '
        Me.chg_BouDon.BackColor = System.Drawing.Color.Transparent
        Me.chg_BouDon.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_BouDon.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_BouDon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_BouDon.Location = New System.Drawing.Point(4, 30)
        Me.chg_BouDon.Name = "chg_BouDon"
        Me.chg_BouDon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_BouDon.Size = New System.Drawing.Size(145, 23)
        Me.chg_BouDon.TabIndex = 6
        Me.chg_BouDon.Text = "#-613#''boulons"
        Me.chg_BouDon.UseVisualStyleBackColor = False
        '
        'chg_POINTS
        '
        Me.chg_POINTS.BackColor = System.Drawing.Color.Transparent
        Me.chg_POINTS.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_POINTS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_POINTS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_POINTS.Location = New System.Drawing.Point(4, 132)
        Me.chg_POINTS.Name = "chg_POINTS"
        Me.chg_POINTS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_POINTS.Size = New System.Drawing.Size(237, 24)
        Me.chg_POINTS.TabIndex = 5
        Me.chg_POINTS.Text = "Points (#-762# && #-613#)''Gousset&boulons"
        Me.chg_POINTS.UseVisualStyleBackColor = False
        '
        'chg_calcul
        '
        Me.chg_calcul.BackColor = System.Drawing.Color.Transparent
        Me.chg_calcul.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_calcul.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_calcul.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_calcul.Location = New System.Drawing.Point(4, 92)
        Me.chg_calcul.Name = "chg_calcul"
        Me.chg_calcul.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_calcul.Size = New System.Drawing.Size(185, 23)
        Me.chg_calcul.TabIndex = 4
        Me.chg_calcul.Text = "Détails"
        Me.chg_calcul.UseVisualStyleBackColor = False
        '
        'chg_Recap
        '
        Me.chg_Recap.BackColor = System.Drawing.Color.Transparent
        Me.chg_Recap.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_Recap.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_Recap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_Recap.Location = New System.Drawing.Point(4, 72)
        Me.chg_Recap.Name = "chg_Recap"
        Me.chg_Recap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_Recap.Size = New System.Drawing.Size(177, 26)
        Me.chg_Recap.TabIndex = 3
        Me.chg_Recap.Text = "Récapitulatif"
        Me.chg_Recap.UseVisualStyleBackColor = False
        '
        'lbl_Données
        '
        Me.lbl_Données.AutoSize = True
        Me.lbl_Données.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Données.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Données.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Données.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Données.Location = New System.Drawing.Point(5, 13)
        Me.lbl_Données.Name = "lbl_Données"
        Me.lbl_Données.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Données.Size = New System.Drawing.Size(96, 14)
        Me.lbl_Données.TabIndex = 2
        Me.lbl_Données.Text = "#-518#''données"
        '
        'lbl_Resultats
        '
        Me.lbl_Resultats.AutoSize = True
        Me.lbl_Resultats.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Resultats.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Resultats.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Resultats.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Resultats.Location = New System.Drawing.Point(5, 55)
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
        Me.imgVALIDE.Location = New System.Drawing.Point(48, 0)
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
        Me.imgQUIT.Location = New System.Drawing.Point(8, 4)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgQUIT.TabIndex = 5
        Me.imgQUIT.TabStop = False
        '
        'BL04_Impr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(430, 198)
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
        Me.Name = "BL04_Impr"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "OPT_ED"
        Me.Text = "MELODY #-260# - #-753#''attCORN_gousset"
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
