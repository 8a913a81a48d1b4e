<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class BL02_IMPR
#Region "Code généré par le Concepteur Windows Form "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()
    End Sub
    'La méthode substituée Dispose du formulaire pour nettoyer la liste des composants.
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
    Public WithEvents chg_Res_Soud As System.Windows.Forms.CheckBox
    Public WithEvents chg_Tige_Add80 As System.Windows.Forms.CheckBox
    Public WithEvents chg_PotoArt_AmeTraction As System.Windows.Forms.CheckBox
    Public WithEvents chg_PotoArt_PlaTraction As System.Windows.Forms.CheckBox
    Public WithEvents lblPied_res As System.Windows.Forms.Label
    Public WithEvents lblDetailsCalcul As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents imgVALIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgMINI As System.Windows.Forms.PictureBox
    Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.chg_Tige_Add80 = New System.Windows.Forms.CheckBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.chg_Res_Soud = New System.Windows.Forms.CheckBox
        Me.chg_PotoArt_AmeTraction = New System.Windows.Forms.CheckBox
        Me.chg_PotoArt_PlaTraction = New System.Windows.Forms.CheckBox
        Me.lblPied_res = New System.Windows.Forms.Label
        Me.lblDetailsCalcul = New System.Windows.Forms.Label
        Me.imgVALIDE = New System.Windows.Forms.PictureBox
        Me.imgMINI = New System.Windows.Forms.PictureBox
        Me.imgMAXI = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.Frame2.SuspendLayout()
        CType(Me.imgVALIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chg_Tige_Add80
        '
        Me.chg_Tige_Add80.BackColor = System.Drawing.Color.Transparent
        Me.chg_Tige_Add80.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_Tige_Add80.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_Tige_Add80.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_Tige_Add80.Location = New System.Drawing.Point(8, 64)
        Me.chg_Tige_Add80.Name = "chg_Tige_Add80"
        Me.chg_Tige_Add80.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_Tige_Add80.Size = New System.Drawing.Size(217, 21)
        Me.chg_Tige_Add80.TabIndex = 3
        Me.chg_Tige_Add80.Text = "tige à la flexion-cisaillement"
        Me.ToolTip1.SetToolTip(Me.chg_Tige_Add80, "vérification selon Additif80")
        Me.chg_Tige_Add80.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.chg_Res_Soud)
        Me.Frame2.Controls.Add(Me.chg_Tige_Add80)
        Me.Frame2.Controls.Add(Me.chg_PotoArt_AmeTraction)
        Me.Frame2.Controls.Add(Me.chg_PotoArt_PlaTraction)
        Me.Frame2.Controls.Add(Me.lblPied_res)
        Me.Frame2.Controls.Add(Me.lblDetailsCalcul)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 29)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(233, 135)
        Me.Frame2.TabIndex = 0
        Me.Frame2.TabStop = False
        '
        'chg_Res_Soud
        '
        Me.chg_Res_Soud.BackColor = System.Drawing.Color.Transparent
        Me.chg_Res_Soud.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_Res_Soud.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_Res_Soud.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_Res_Soud.Location = New System.Drawing.Point(8, 30)
        Me.chg_Res_Soud.Name = "chg_Res_Soud"
        Me.chg_Res_Soud.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_Res_Soud.Size = New System.Drawing.Size(137, 15)
        Me.chg_Res_Soud.TabIndex = 4
        Me.chg_Res_Soud.Text = "Soudures"
        Me.chg_Res_Soud.UseVisualStyleBackColor = False
        '
        'chg_PotoArt_AmeTraction
        '
        Me.chg_PotoArt_AmeTraction.BackColor = System.Drawing.Color.Transparent
        Me.chg_PotoArt_AmeTraction.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_PotoArt_AmeTraction.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_PotoArt_AmeTraction.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_PotoArt_AmeTraction.Location = New System.Drawing.Point(8, 83)
        Me.chg_PotoArt_AmeTraction.Name = "chg_PotoArt_AmeTraction"
        Me.chg_PotoArt_AmeTraction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_PotoArt_AmeTraction.Size = New System.Drawing.Size(217, 26)
        Me.chg_PotoArt_AmeTraction.TabIndex = 2
        Me.chg_PotoArt_AmeTraction.Text = "âme poteau articulé (traction)"
        Me.chg_PotoArt_AmeTraction.UseVisualStyleBackColor = False
        '
        'chg_PotoArt_PlaTraction
        '
        Me.chg_PotoArt_PlaTraction.BackColor = System.Drawing.Color.Transparent
        Me.chg_PotoArt_PlaTraction.Cursor = System.Windows.Forms.Cursors.Default
        Me.chg_PotoArt_PlaTraction.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chg_PotoArt_PlaTraction.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chg_PotoArt_PlaTraction.Location = New System.Drawing.Point(8, 104)
        Me.chg_PotoArt_PlaTraction.Name = "chg_PotoArt_PlaTraction"
        Me.chg_PotoArt_PlaTraction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chg_PotoArt_PlaTraction.Size = New System.Drawing.Size(217, 28)
        Me.chg_PotoArt_PlaTraction.TabIndex = 1
        Me.chg_PotoArt_PlaTraction.Text = "platine poteau articulé (traction)"
        Me.chg_PotoArt_PlaTraction.UseVisualStyleBackColor = False
        '
        'lblPied_res
        '
        Me.lblPied_res.AutoSize = True
        Me.lblPied_res.BackColor = System.Drawing.Color.Transparent
        Me.lblPied_res.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPied_res.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPied_res.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPied_res.Location = New System.Drawing.Point(8, 13)
        Me.lblPied_res.Name = "lblPied_res"
        Me.lblPied_res.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPied_res.Size = New System.Drawing.Size(97, 14)
        Me.lblPied_res.TabIndex = 6
        Me.lblPied_res.Text = "#-519#''résultats"
        '
        'lblDetailsCalcul
        '
        Me.lblDetailsCalcul.AutoSize = True
        Me.lblDetailsCalcul.BackColor = System.Drawing.Color.Transparent
        Me.lblDetailsCalcul.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDetailsCalcul.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetailsCalcul.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDetailsCalcul.Location = New System.Drawing.Point(8, 48)
        Me.lblDetailsCalcul.Name = "lblDetailsCalcul"
        Me.lblDetailsCalcul.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDetailsCalcul.Size = New System.Drawing.Size(78, 14)
        Me.lblDetailsCalcul.TabIndex = 5
        Me.lblDetailsCalcul.Text = "Détails calcul"
        '
        'imgVALIDE
        '
        Me.imgVALIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDE.Location = New System.Drawing.Point(280, 4)
        Me.imgVALIDE.Name = "imgVALIDE"
        Me.imgVALIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDE.TabIndex = 1
        Me.imgVALIDE.TabStop = False
        '
        'imgMINI
        '
        Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMINI.Location = New System.Drawing.Point(200, 4)
        Me.imgMINI.Name = "imgMINI"
        Me.imgMINI.Size = New System.Drawing.Size(25, 25)
        Me.imgMINI.TabIndex = 2
        Me.imgMINI.TabStop = False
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
        'BL02_IMPR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(506, 168)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.imgVALIDE)
        Me.Controls.Add(Me.imgMINI)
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
        Me.Name = "BL02_IMPR"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "OPT_ED"
        Me.Text = "MELODY #-260# - #-534#"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.imgVALIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
