<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MX_ReportStyle
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgMINI = New System.Windows.Forms.PictureBox()
        Me.imgMAXI = New System.Windows.Forms.PictureBox()
        Me.imgAIDE = New System.Windows.Forms.PictureBox()
        Me.imgVALIDER = New System.Windows.Forms.PictureBox()
        Me.imgQUITTER = New System.Windows.Forms.PictureBox()
        Me.lbl_RubricsName = New System.Windows.Forms.Label()
        Me.cmb_RubricName = New System.Windows.Forms.ComboBox()
        Me.lbl_ColumnsWidths = New System.Windows.Forms.Label()
        Me.lbl_Width_CAStitle = New System.Windows.Forms.Label()
        Me.txt_colCAS_TitleWidth = New System.Windows.Forms.TextBox()
        Me.chk_NeverRubricsNames = New System.Windows.Forms.CheckBox()
        Me.txt_colgrp_lstbarwidth = New System.Windows.Forms.TextBox()
        Me.txt_colgrp_namewidth = New System.Windows.Forms.TextBox()
        Me.lbl_Width_GRPname = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_colCAS_namewidth = New System.Windows.Forms.TextBox()
        Me.txt_colSTR_NameWidth = New System.Windows.Forms.TextBox()
        Me.lbl_colSTR_NameWidth = New System.Windows.Forms.Label()
        Me.txt_colSTR_TitleWidth = New System.Windows.Forms.TextBox()
        Me.lbl_colSTR_TitleWidth = New System.Windows.Forms.Label()
        Me.chk_linSTR_once = New System.Windows.Forms.CheckBox()
        Me.txt_colSEC_NameWidth = New System.Windows.Forms.TextBox()
        Me.lbl_colSEC_NameWidth = New System.Windows.Forms.Label()
        Me.lbl_colMAT_NameWidth = New System.Windows.Forms.Label()
        Me.txt_colMAT_NameWidth = New System.Windows.Forms.TextBox()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgMINI
        '
        Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMINI.Location = New System.Drawing.Point(203, 1)
        Me.imgMINI.Name = "imgMINI"
        Me.imgMINI.Size = New System.Drawing.Size(25, 25)
        Me.imgMINI.TabIndex = 47
        Me.imgMINI.TabStop = False
        '
        'imgMAXI
        '
        Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMAXI.Location = New System.Drawing.Point(172, 1)
        Me.imgMAXI.Name = "imgMAXI"
        Me.imgMAXI.Size = New System.Drawing.Size(25, 25)
        Me.imgMAXI.TabIndex = 42
        Me.imgMAXI.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(139, 1)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 43
        Me.imgAIDE.TabStop = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(44, 1)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 45
        Me.imgVALIDER.TabStop = False
        '
        'imgQUITTER
        '
        Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUITTER.Location = New System.Drawing.Point(12, 1)
        Me.imgQUITTER.Name = "imgQUITTER"
        Me.imgQUITTER.Size = New System.Drawing.Size(25, 25)
        Me.imgQUITTER.TabIndex = 46
        Me.imgQUITTER.TabStop = False
        '
        'lbl_RubricsName
        '
        Me.lbl_RubricsName.AutoSize = True
        Me.lbl_RubricsName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RubricsName.Location = New System.Drawing.Point(9, 39)
        Me.lbl_RubricsName.Name = "lbl_RubricsName"
        Me.lbl_RubricsName.Size = New System.Drawing.Size(107, 13)
        Me.lbl_RubricsName.TabIndex = 48
        Me.lbl_RubricsName.Text = "Rubriques - Noms"
        '
        'cmb_RubricName
        '
        Me.cmb_RubricName.FormattingEnabled = True
        Me.cmb_RubricName.Location = New System.Drawing.Point(12, 74)
        Me.cmb_RubricName.Name = "cmb_RubricName"
        Me.cmb_RubricName.Size = New System.Drawing.Size(263, 21)
        Me.cmb_RubricName.TabIndex = 49
        '
        'lbl_ColumnsWidths
        '
        Me.lbl_ColumnsWidths.AutoSize = True
        Me.lbl_ColumnsWidths.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ColumnsWidths.Location = New System.Drawing.Point(9, 120)
        Me.lbl_ColumnsWidths.Name = "lbl_ColumnsWidths"
        Me.lbl_ColumnsWidths.Size = New System.Drawing.Size(117, 13)
        Me.lbl_ColumnsWidths.TabIndex = 50
        Me.lbl_ColumnsWidths.Text = "Largeurs colonnes (cm)"
        '
        'lbl_Width_CAStitle
        '
        Me.lbl_Width_CAStitle.AutoSize = True
        Me.lbl_Width_CAStitle.Location = New System.Drawing.Point(9, 138)
        Me.lbl_Width_CAStitle.Name = "lbl_Width_CAStitle"
        Me.lbl_Width_CAStitle.Size = New System.Drawing.Size(100, 13)
        Me.lbl_Width_CAStitle.TabIndex = 51
        Me.lbl_Width_CAStitle.Text = "Chargements\Titres"
        '
        'txt_colCAS_TitleWidth
        '
        Me.txt_colCAS_TitleWidth.Location = New System.Drawing.Point(228, 135)
        Me.txt_colCAS_TitleWidth.Name = "txt_colCAS_TitleWidth"
        Me.txt_colCAS_TitleWidth.Size = New System.Drawing.Size(44, 20)
        Me.txt_colCAS_TitleWidth.TabIndex = 52
        Me.txt_colCAS_TitleWidth.Tag = "ColumnWidth_CombDetail"
        '
        'chk_NeverRubricsNames
        '
        Me.chk_NeverRubricsNames.AutoSize = True
        Me.chk_NeverRubricsNames.Location = New System.Drawing.Point(12, 55)
        Me.chk_NeverRubricsNames.Name = "chk_NeverRubricsNames"
        Me.chk_NeverRubricsNames.Size = New System.Drawing.Size(206, 17)
        Me.chk_NeverRubricsNames.TabIndex = 53
        Me.chk_NeverRubricsNames.Text = "Ne jamais éditer les noms de rubriques"
        Me.chk_NeverRubricsNames.UseVisualStyleBackColor = True
        '
        'txt_colgrp_lstbarwidth
        '
        Me.txt_colgrp_lstbarwidth.Location = New System.Drawing.Point(228, 196)
        Me.txt_colgrp_lstbarwidth.Name = "txt_colgrp_lstbarwidth"
        Me.txt_colgrp_lstbarwidth.Size = New System.Drawing.Size(44, 20)
        Me.txt_colgrp_lstbarwidth.TabIndex = 55
        '
        'txt_colgrp_namewidth
        '
        Me.txt_colgrp_namewidth.Location = New System.Drawing.Point(228, 177)
        Me.txt_colgrp_namewidth.Name = "txt_colgrp_namewidth"
        Me.txt_colgrp_namewidth.Size = New System.Drawing.Size(44, 20)
        Me.txt_colgrp_namewidth.TabIndex = 54
        '
        'lbl_Width_GRPname
        '
        Me.lbl_Width_GRPname.AutoSize = True
        Me.lbl_Width_GRPname.Location = New System.Drawing.Point(9, 180)
        Me.lbl_Width_GRPname.Name = "lbl_Width_GRPname"
        Me.lbl_Width_GRPname.Size = New System.Drawing.Size(79, 13)
        Me.lbl_Width_GRPname.TabIndex = 56
        Me.lbl_Width_GRPname.Text = "Groupes\Noms"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 199)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "Groupes\Liste de barres"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 157)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 13)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = "Chargements\Noms"
        '
        'txt_colCAS_namewidth
        '
        Me.txt_colCAS_namewidth.Location = New System.Drawing.Point(228, 154)
        Me.txt_colCAS_namewidth.Name = "txt_colCAS_namewidth"
        Me.txt_colCAS_namewidth.Size = New System.Drawing.Size(44, 20)
        Me.txt_colCAS_namewidth.TabIndex = 59
        '
        'txt_colSTR_NameWidth
        '
        Me.txt_colSTR_NameWidth.Location = New System.Drawing.Point(228, 222)
        Me.txt_colSTR_NameWidth.Name = "txt_colSTR_NameWidth"
        Me.txt_colSTR_NameWidth.Size = New System.Drawing.Size(44, 20)
        Me.txt_colSTR_NameWidth.TabIndex = 60
        '
        'lbl_colSTR_NameWidth
        '
        Me.lbl_colSTR_NameWidth.AutoSize = True
        Me.lbl_colSTR_NameWidth.Location = New System.Drawing.Point(9, 225)
        Me.lbl_colSTR_NameWidth.Name = "lbl_colSTR_NameWidth"
        Me.lbl_colSTR_NameWidth.Size = New System.Drawing.Size(87, 13)
        Me.lbl_colSTR_NameWidth.TabIndex = 61
        Me.lbl_colSTR_NameWidth.Text = "Structures\Noms"
        '
        'txt_colSTR_TitleWidth
        '
        Me.txt_colSTR_TitleWidth.Location = New System.Drawing.Point(228, 241)
        Me.txt_colSTR_TitleWidth.Name = "txt_colSTR_TitleWidth"
        Me.txt_colSTR_TitleWidth.Size = New System.Drawing.Size(44, 20)
        Me.txt_colSTR_TitleWidth.TabIndex = 62
        '
        'lbl_colSTR_TitleWidth
        '
        Me.lbl_colSTR_TitleWidth.AutoSize = True
        Me.lbl_colSTR_TitleWidth.Location = New System.Drawing.Point(9, 244)
        Me.lbl_colSTR_TitleWidth.Name = "lbl_colSTR_TitleWidth"
        Me.lbl_colSTR_TitleWidth.Size = New System.Drawing.Size(86, 13)
        Me.lbl_colSTR_TitleWidth.TabIndex = 63
        Me.lbl_colSTR_TitleWidth.Text = "Structures\Titres"
        '
        'chk_linSTR_once
        '
        Me.chk_linSTR_once.AutoSize = True
        Me.chk_linSTR_once.Location = New System.Drawing.Point(12, 260)
        Me.chk_linSTR_once.Name = "chk_linSTR_once"
        Me.chk_linSTR_once.Size = New System.Drawing.Size(181, 17)
        Me.chk_linSTR_once.TabIndex = 64
        Me.chk_linSTR_once.Text = "une seule ligne STR par rubrique"
        Me.chk_linSTR_once.UseVisualStyleBackColor = True
        '
        'txt_colSEC_NameWidth
        '
        Me.txt_colSEC_NameWidth.Location = New System.Drawing.Point(229, 288)
        Me.txt_colSEC_NameWidth.Name = "txt_colSEC_NameWidth"
        Me.txt_colSEC_NameWidth.Size = New System.Drawing.Size(42, 20)
        Me.txt_colSEC_NameWidth.TabIndex = 65
        '
        'lbl_colSEC_NameWidth
        '
        Me.lbl_colSEC_NameWidth.AutoSize = True
        Me.lbl_colSEC_NameWidth.Location = New System.Drawing.Point(8, 291)
        Me.lbl_colSEC_NameWidth.Name = "lbl_colSEC_NameWidth"
        Me.lbl_colSEC_NameWidth.Size = New System.Drawing.Size(80, 13)
        Me.lbl_colSEC_NameWidth.TabIndex = 66
        Me.lbl_colSEC_NameWidth.Text = "Sections\Noms"
        '
        'lbl_colMAT_NameWidth
        '
        Me.lbl_colMAT_NameWidth.AutoSize = True
        Me.lbl_colMAT_NameWidth.Location = New System.Drawing.Point(9, 316)
        Me.lbl_colMAT_NameWidth.Name = "lbl_colMAT_NameWidth"
        Me.lbl_colMAT_NameWidth.Size = New System.Drawing.Size(85, 13)
        Me.lbl_colMAT_NameWidth.TabIndex = 67
        Me.lbl_colMAT_NameWidth.Text = "Matériaux\Noms"
        '
        'txt_colMAT_NameWidth
        '
        Me.txt_colMAT_NameWidth.Location = New System.Drawing.Point(228, 316)
        Me.txt_colMAT_NameWidth.Name = "txt_colMAT_NameWidth"
        Me.txt_colMAT_NameWidth.Size = New System.Drawing.Size(42, 20)
        Me.txt_colMAT_NameWidth.TabIndex = 68
        '
        'MX_ReportStyle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 373)
        Me.Controls.Add(Me.txt_colMAT_NameWidth)
        Me.Controls.Add(Me.lbl_colMAT_NameWidth)
        Me.Controls.Add(Me.lbl_colSEC_NameWidth)
        Me.Controls.Add(Me.txt_colSEC_NameWidth)
        Me.Controls.Add(Me.chk_linSTR_once)
        Me.Controls.Add(Me.lbl_colSTR_TitleWidth)
        Me.Controls.Add(Me.txt_colSTR_TitleWidth)
        Me.Controls.Add(Me.lbl_colSTR_NameWidth)
        Me.Controls.Add(Me.txt_colSTR_NameWidth)
        Me.Controls.Add(Me.txt_colCAS_namewidth)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_Width_GRPname)
        Me.Controls.Add(Me.txt_colgrp_lstbarwidth)
        Me.Controls.Add(Me.txt_colgrp_namewidth)
        Me.Controls.Add(Me.chk_NeverRubricsNames)
        Me.Controls.Add(Me.txt_colCAS_TitleWidth)
        Me.Controls.Add(Me.lbl_Width_CAStitle)
        Me.Controls.Add(Me.lbl_ColumnsWidths)
        Me.Controls.Add(Me.cmb_RubricName)
        Me.Controls.Add(Me.lbl_RubricsName)
        Me.Controls.Add(Me.imgMINI)
        Me.Controls.Add(Me.imgMAXI)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgQUITTER)
        Me.KeyPreview = True
        Me.Name = "MX_ReportStyle"
        Me.Tag = "REPORT_STYLE"
        Me.Text = "MX_ReportStyle"
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents imgMINI As System.Windows.Forms.PictureBox
    Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
    Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_RubricsName As System.Windows.Forms.Label
    Friend WithEvents cmb_RubricName As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_ColumnsWidths As System.Windows.Forms.Label
    Friend WithEvents lbl_Width_CAStitle As System.Windows.Forms.Label
    Friend WithEvents txt_colCAS_TitleWidth As System.Windows.Forms.TextBox
    Friend WithEvents chk_NeverRubricsNames As System.Windows.Forms.CheckBox
    Friend WithEvents txt_colgrp_lstbarwidth As System.Windows.Forms.TextBox
    Friend WithEvents txt_colgrp_namewidth As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Width_GRPname As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_colCAS_namewidth As System.Windows.Forms.TextBox
    Friend WithEvents txt_colSTR_NameWidth As System.Windows.Forms.TextBox
    Friend WithEvents lbl_colSTR_NameWidth As System.Windows.Forms.Label
    Friend WithEvents txt_colSTR_TitleWidth As System.Windows.Forms.TextBox
    Friend WithEvents lbl_colSTR_TitleWidth As System.Windows.Forms.Label
    Friend WithEvents chk_linSTR_once As System.Windows.Forms.CheckBox
    Friend WithEvents txt_colSEC_NameWidth As System.Windows.Forms.TextBox
    Friend WithEvents lbl_colSEC_NameWidth As System.Windows.Forms.Label
    Friend WithEvents lbl_colMAT_NameWidth As System.Windows.Forms.Label
    Friend WithEvents txt_colMAT_NameWidth As System.Windows.Forms.TextBox
End Class
