<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XX_Preferences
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

    'REQUIRED BY THE WINDOWS FORM DESIGNER
    Private components As System.ComponentModel.IContainer

    'NOTE: THE FOLLOWING PROCEDURE IS REQUIRED BY THE WINDOWS FORM DESIGNER
    'IT CAN BE MODIFIED USING THE WINDOWS FORM DESIGNER.  
    'DO NOT MODIFY IT USING THE CODE EDITOR.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.ImgQuitter = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.chk_CmbDetail_CondensEX = New System.Windows.Forms.CheckBox
        Me.lbl_CmbDetail = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(38, 2)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 4
        Me.imgVALIDER.TabStop = False
        '
        'ImgQuitter
        '
        Me.ImgQuitter.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgQuitter.Location = New System.Drawing.Point(6, 2)
        Me.ImgQuitter.Name = "ImgQuitter"
        Me.ImgQuitter.Size = New System.Drawing.Size(25, 25)
        Me.ImgQuitter.TabIndex = 5
        Me.ImgQuitter.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(138, 6)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(21, 21)
        Me.imgAIDE.TabIndex = 6
        Me.imgAIDE.TabStop = False
        '
        'chk_CmbDetail_CondensEX
        '
        Me.chk_CmbDetail_CondensEX.AutoSize = True
        Me.chk_CmbDetail_CondensEX.Location = New System.Drawing.Point(6, 66)
        Me.chk_CmbDetail_CondensEX.Name = "chk_CmbDetail_CondensEX"
        Me.chk_CmbDetail_CondensEX.Size = New System.Drawing.Size(238, 17)
        Me.chk_CmbDetail_CondensEX.TabIndex = 7
        Me.chk_CmbDetail_CondensEX.Tag = "CmbDetail_CondensEX"
        Me.chk_CmbDetail_CondensEX.Text = "Condenser les EX  (EX1+EX2+EX3--->EX1:3)"
        Me.chk_CmbDetail_CondensEX.UseVisualStyleBackColor = True
        '
        'lbl_CmbDetail
        '
        Me.lbl_CmbDetail.AutoSize = True
        Me.lbl_CmbDetail.Location = New System.Drawing.Point(3, 50)
        Me.lbl_CmbDetail.Name = "lbl_CmbDetail"
        Me.lbl_CmbDetail.Size = New System.Drawing.Size(121, 13)
        Me.lbl_CmbDetail.TabIndex = 8
        Me.lbl_CmbDetail.Text = "Détail des combinaisons"
        '
        'XX_Preferences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(284, 262)
        Me.Controls.Add(Me.lbl_CmbDetail)
        Me.Controls.Add(Me.chk_CmbDetail_CondensEX)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.ImgQuitter)
        Me.Controls.Add(Me.imgAIDE)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "XX_Preferences"
        Me.ShowIcon = False
        Me.Tag = "XX_Preferences"
        Me.Text = "MELODY #-1065#''preferences"
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
    Public WithEvents ImgQuitter As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Friend WithEvents chk_CmbDetail_CondensEX As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_CmbDetail As System.Windows.Forms.Label
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
