Partial Class BL06_OptAff
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me._Label19_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.SetIndex(Me._Label19_1, CType(1, Short))
        Me._Label19_1.Location = New System.Drawing.Point(324, 15)
        Me._Label19_1.Name = "_Label19_1"
        Me._Label19_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label19_1.Size = New System.Drawing.Size(44, 14)
        Me._Label19_1.TabIndex = 128
        Me._Label19_1.Text = "Cot/Pou"
        Me.ToolTip1.SetToolTip(Me._Label19_1, "Cotations des boulons par rapport à la poutre")
        Me._frmMSK_0.BackColor = System.Drawing.Color.Transparent
        Me._frmMSK_0.Controls.Add(Me._chk6_Msk_PouG_0)
        Me._frmMSK_0.Controls.Add(Me._chk6_Msk_PouD_0)
        Me._frmMSK_0.Controls.Add(Me._chk6_Msk_PLa_0)
        Me._frmMSK_0.Controls.Add(Me._chk6_Msk_PLe_0)
        Me._frmMSK_0.Controls.Add(Me._chk6_Msk_trouAME_0)
        Me._frmMSK_0.Controls.Add(Me._chk6_Msk_trouAIL_0)
        Me._frmMSK_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMSK_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmMSK.SetIndex(Me._frmMSK_0, CType(0, Short))
        Me._frmMSK_0.Location = New System.Drawing.Point(215, 17)
        Me._frmMSK_0.Name = "_frmMSK_0"
        Me._frmMSK_0.Padding = New System.Windows.Forms.Padding(0)
        Me._frmMSK_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmMSK_0.Size = New System.Drawing.Size(250, 69)
        Me._frmMSK_0.TabIndex = 97
        Me._frmMSK_0.TabStop = False
        Me._frmMSK_0.Text = "Masquer"
        Me.ToolTip1.SetToolTip(Me._frmMSK_0, "clic=tout décocher")
        Me._frmMSK_0.Visible = False
        '
        '_chk6_Msk_PouG_0
        '
        Me._chk6_Msk_PouG_0.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_PouG_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_PouG_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_PouG_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_PouG.SetIndex(Me._chk6_Msk_PouG_0, CType(0, Short))
        Me._chk6_Msk_PouG_0.Location = New System.Drawing.Point(19, 17)
        Me._chk6_Msk_PouG_0.Name = "_chk6_Msk_PouG_0"
        Me._chk6_Msk_PouG_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_PouG_0.Size = New System.Drawing.Size(57, 15)
        Me._chk6_Msk_PouG_0.TabIndex = 103
        Me._chk6_Msk_PouG_0.Text = "PouG"
        Me._chk6_Msk_PouG_0.UseVisualStyleBackColor = False
        '
        '_chk6_Msk_PouD_0
        '
        Me._chk6_Msk_PouD_0.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_PouD_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_PouD_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_PouD_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_PouD.SetIndex(Me._chk6_Msk_PouD_0, CType(0, Short))
        Me._chk6_Msk_PouD_0.Location = New System.Drawing.Point(18, 42)
        Me._chk6_Msk_PouD_0.Name = "_chk6_Msk_PouD_0"
        Me._chk6_Msk_PouD_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_PouD_0.Size = New System.Drawing.Size(57, 15)
        Me._chk6_Msk_PouD_0.TabIndex = 102
        Me._chk6_Msk_PouD_0.Text = "PouD"
        Me._chk6_Msk_PouD_0.UseVisualStyleBackColor = False
        '
        '_chk6_Msk_PLa_0
        '
        Me._chk6_Msk_PLa_0.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_PLa_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_PLa_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_PLa_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_PLa.SetIndex(Me._chk6_Msk_PLa_0, CType(0, Short))
        Me._chk6_Msk_PLa_0.Location = New System.Drawing.Point(78, 17)
        Me._chk6_Msk_PLa_0.Name = "_chk6_Msk_PLa_0"
        Me._chk6_Msk_PLa_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_PLa_0.Size = New System.Drawing.Size(73, 15)
        Me._chk6_Msk_PLa_0.TabIndex = 101
        Me._chk6_Msk_PLa_0.Text = "Ecl ame"
        Me._chk6_Msk_PLa_0.UseVisualStyleBackColor = False
        '
        '_chk6_Msk_PLe_0
        '
        Me._chk6_Msk_PLe_0.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_PLe_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_PLe_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_PLe_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_PLe.SetIndex(Me._chk6_Msk_PLe_0, CType(0, Short))
        Me._chk6_Msk_PLe_0.Location = New System.Drawing.Point(78, 42)
        Me._chk6_Msk_PLe_0.Name = "_chk6_Msk_PLe_0"
        Me._chk6_Msk_PLe_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_PLe_0.Size = New System.Drawing.Size(73, 15)
        Me._chk6_Msk_PLe_0.TabIndex = 100
        Me._chk6_Msk_PLe_0.Text = "Ecl Ailes"
        Me._chk6_Msk_PLe_0.UseVisualStyleBackColor = False
        '
        '_chk6_Msk_trouAME_0
        '
        Me._chk6_Msk_trouAME_0.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_trouAME_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_trouAME_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_trouAME_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_trouAME.SetIndex(Me._chk6_Msk_trouAME_0, CType(0, Short))
        Me._chk6_Msk_trouAME_0.Location = New System.Drawing.Point(157, 17)
        Me._chk6_Msk_trouAME_0.Name = "_chk6_Msk_trouAME_0"
        Me._chk6_Msk_trouAME_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_trouAME_0.Size = New System.Drawing.Size(57, 15)
        Me._chk6_Msk_trouAME_0.TabIndex = 99
        Me._chk6_Msk_trouAME_0.Text = "tr ame"
        Me._chk6_Msk_trouAME_0.UseVisualStyleBackColor = False
        '
        '_chk6_Msk_trouAIL_0
        '
        Me._chk6_Msk_trouAIL_0.BackColor = System.Drawing.Color.Transparent
        Me._chk6_Msk_trouAIL_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_Msk_trouAIL_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_Msk_trouAIL_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_Msk_trouAIL.SetIndex(Me._chk6_Msk_trouAIL_0, CType(0, Short))
        Me._chk6_Msk_trouAIL_0.Location = New System.Drawing.Point(157, 42)
        Me._chk6_Msk_trouAIL_0.Name = "_chk6_Msk_trouAIL_0"
        Me._chk6_Msk_trouAIL_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_Msk_trouAIL_0.Size = New System.Drawing.Size(70, 15)
        Me._chk6_Msk_trouAIL_0.TabIndex = 98
        Me._chk6_Msk_trouAIL_0.Text = "tr ailes"
        Me._chk6_Msk_trouAIL_0.UseVisualStyleBackColor = False
        '
        'ShapeContainer5
        '
        Me.ShapeContainer5.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer5.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer5.Name = "ShapeContainer5"
        Me.ShapeContainer5.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._Line4_1, Me._Line3_1})
        Me.ShapeContainer5.Size = New System.Drawing.Size(457, 78)
        Me.ShapeContainer5.TabIndex = 132
        Me.ShapeContainer5.TabStop = False
        '
        '_Line4_1
        '
        Me._Line4_1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Line4.SetIndex(Me._Line4_1, CType(1, Short))
        Me._Line4_1.Name = "_Line4_1"
        Me._Line4_1.Visible = False
        Me._Line4_1.X1 = 380
        Me._Line4_1.X2 = 380
        Me._Line4_1.Y1 = -8
        Me._Line4_1.Y2 = 76
        '
        '_Line3_1
        '
        Me._Line3_1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Line3.SetIndex(Me._Line3_1, CType(1, Short))
        Me._Line3_1.Name = "_Line3_1"
        Me._Line3_1.Visible = False
        Me._Line3_1.X1 = 311
        Me._Line3_1.X2 = 311
        Me._Line3_1.Y1 = -6
        Me._Line3_1.Y2 = 78
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._Line4_3, Me._Line3_3})
        Me.ShapeContainer4.Size = New System.Drawing.Size(446, 80)
        Me.ShapeContainer4.TabIndex = 160
        Me.ShapeContainer4.TabStop = False
        '
        '_Line4_3
        '
        Me._Line4_3.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Line4.SetIndex(Me._Line4_3, CType(3, Short))
        Me._Line4_3.Name = "_Line4_3"
        Me._Line4_3.X1 = 373
        Me._Line4_3.X2 = 373
        Me._Line4_3.Y1 = -7
        Me._Line4_3.Y2 = 81
        '
        '_Line3_3
        '
        Me._Line3_3.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Line3.SetIndex(Me._Line3_3, CType(3, Short))
        Me._Line3_3.Name = "_Line3_3"
        Me._Line3_3.X1 = 288
        Me._Line3_3.X2 = 289
        Me._Line3_3.Y1 = -6
        Me._Line3_3.Y2 = 81
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._Line4_2, Me._Line3_2})
        Me.ShapeContainer3.Size = New System.Drawing.Size(457, 88)
        Me.ShapeContainer3.TabIndex = 146
        Me.ShapeContainer3.TabStop = False
        '
        '_Line4_2
        '
        Me._Line4_2.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Line4.SetIndex(Me._Line4_2, CType(2, Short))
        Me._Line4_2.Name = "_Line4_2"
        Me._Line4_2.X1 = 379
        Me._Line4_2.X2 = 379
        Me._Line4_2.Y1 = -6
        Me._Line4_2.Y2 = 78
        '
        '_Line3_2
        '
        Me._Line3_2.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Line3.SetIndex(Me._Line3_2, CType(2, Short))
        Me._Line3_2.Name = "_Line3_2"
        Me._Line3_2.X1 = 305
        Me._Line3_2.X2 = 305
        Me._Line3_2.Y1 = -5
        Me._Line3_2.Y2 = 79
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._Line3_0, Me._Line4_0})
        Me.ShapeContainer2.Size = New System.Drawing.Size(457, 92)
        Me.ShapeContainer2.TabIndex = 62
        Me.ShapeContainer2.TabStop = False
        '
        '_Line3_0
        '
        Me._Line3_0.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Line3.SetIndex(Me._Line3_0, CType(0, Short))
        Me._Line3_0.Name = "_Line3_0"
        Me._Line3_0.X1 = 294
        Me._Line3_0.X2 = 294
        Me._Line3_0.Y1 = -8
        Me._Line3_0.Y2 = 90
        '
        '_Line4_0
        '
        Me._Line4_0.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Line4.SetIndex(Me._Line4_0, CType(0, Short))
        Me._Line4_0.Name = "_Line4_0"
        Me._Line4_0.X1 = 379
        Me._Line4_0.X2 = 379
        Me._Line4_0.Y1 = -5
        Me._Line4_0.Y2 = 89
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Line1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(476, 230)
        Me.ShapeContainer1.TabIndex = 163
        Me.ShapeContainer1.TabStop = False
        '
        'Line1
        '
        Me.Line1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 8
        Me.Line1.X2 = 202
        Me.Line1.Y1 = 32
        Me.Line1.Y2 = 32
        '
        'SSTab4
        '
        Me.SSTab4.Controls.Add(Me._SSTab4_TabPage0)
        Me.SSTab4.Controls.Add(Me._SSTab4_TabPage1)
        Me.SSTab4.Controls.Add(Me._SSTab4_TabPage2)
        Me.SSTab4.Controls.Add(Me._SSTab4_TabPage3)
        Me.SSTab4.Controls.Add(Me._SSTab4_TabPage4)
        Me.SSTab4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab4.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab4.Location = New System.Drawing.Point(0, 35)
        Me.SSTab4.Name = "SSTab4"
        Me.SSTab4.SelectedIndex = 5
        Me.SSTab4.Size = New System.Drawing.Size(484, 256)
        Me.SSTab4.TabIndex = 0
        '
        '_SSTab4_TabPage0
        '
        Me._SSTab4_TabPage0.BackColor = System.Drawing.Color.Transparent
        Me._SSTab4_TabPage0.Controls.Add(Me.txtBL06_DxElevCoupe)
        Me._SSTab4_TabPage0.Controls.Add(Me.txtBL06_DyElevDessus)
        Me._SSTab4_TabPage0.Controls.Add(Me.cmb_PosCoupe)
        Me._SSTab4_TabPage0.Controls.Add(Me.cmb_PosDessus)
        Me._SSTab4_TabPage0.Controls.Add(Me.lblopted)
        Me._SSTab4_TabPage0.Controls.Add(Me.lblBL06_PosCoupe)
        Me._SSTab4_TabPage0.Controls.Add(Me.lblBL06_PosDessus)
        Me._SSTab4_TabPage0.Controls.Add(Me.lblBL06_Positions)
        Me._SSTab4_TabPage0.Controls.Add(Me.lblBL06_Vues)
        Me._SSTab4_TabPage0.Controls.Add(Me._URTF_DIs_1)
        Me._SSTab4_TabPage0.Controls.Add(Me.ShapeContainer1)
        Me._SSTab4_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab4_TabPage0.Name = "_SSTab4_TabPage0"
        Me._SSTab4_TabPage0.Size = New System.Drawing.Size(476, 230)
        Me._SSTab4_TabPage0.TabIndex = 0
        Me._SSTab4_TabPage0.Text = "Mise en page"
        Me._SSTab4_TabPage0.UseVisualStyleBackColor = True
        '
        'txtBL06_DxElevCoupe
        '
        Me.txtBL06_DxElevCoupe.AcceptsReturn = True
        Me.txtBL06_DxElevCoupe.BackColor = System.Drawing.SystemColors.Window
        Me.txtBL06_DxElevCoupe.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBL06_DxElevCoupe.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBL06_DxElevCoupe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBL06_DxElevCoupe.Location = New System.Drawing.Point(156, 39)
        Me.txtBL06_DxElevCoupe.MaxLength = 0
        Me.txtBL06_DxElevCoupe.Name = "txtBL06_DxElevCoupe"
        Me.txtBL06_DxElevCoupe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBL06_DxElevCoupe.Size = New System.Drawing.Size(41, 20)
        Me.txtBL06_DxElevCoupe.TabIndex = 82
        '
        'txtBL06_DyElevDessus
        '
        Me.txtBL06_DyElevDessus.AcceptsReturn = True
        Me.txtBL06_DyElevDessus.BackColor = System.Drawing.SystemColors.Window
        Me.txtBL06_DyElevDessus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBL06_DyElevDessus.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBL06_DyElevDessus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBL06_DyElevDessus.Location = New System.Drawing.Point(156, 67)
        Me.txtBL06_DyElevDessus.MaxLength = 0
        Me.txtBL06_DyElevDessus.Name = "txtBL06_DyElevDessus"
        Me.txtBL06_DyElevDessus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBL06_DyElevDessus.Size = New System.Drawing.Size(41, 20)
        Me.txtBL06_DyElevDessus.TabIndex = 81
        '
        'cmb_PosCoupe
        '
        Me.cmb_PosCoupe.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_PosCoupe.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb_PosCoupe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_PosCoupe.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_PosCoupe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmb_PosCoupe.Location = New System.Drawing.Point(66, 39)
        Me.cmb_PosCoupe.Name = "cmb_PosCoupe"
        Me.cmb_PosCoupe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmb_PosCoupe.Size = New System.Drawing.Size(81, 22)
        Me.cmb_PosCoupe.TabIndex = 80
        '
        'cmb_PosDessus
        '
        Me.cmb_PosDessus.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_PosDessus.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb_PosDessus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_PosDessus.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_PosDessus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmb_PosDessus.Location = New System.Drawing.Point(65, 67)
        Me.cmb_PosDessus.Name = "cmb_PosDessus"
        Me.cmb_PosDessus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmb_PosDessus.Size = New System.Drawing.Size(81, 22)
        Me.cmb_PosDessus.TabIndex = 79
        '
        'lblopted
        '
        Me.lblopted.AutoSize = True
        Me.lblopted.BackColor = System.Drawing.Color.Transparent
        Me.lblopted.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblopted.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblopted.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblopted.Location = New System.Drawing.Point(418, 201)
        Me.lblopted.Name = "lblopted"
        Me.lblopted.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblopted.Size = New System.Drawing.Size(39, 14)
        Me.lblopted.TabIndex = 162
        Me.lblopted.Text = "Label4"
        Me.lblopted.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBL06_PosCoupe
        '
        Me.lblBL06_PosCoupe.AutoSize = True
        Me.lblBL06_PosCoupe.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_PosCoupe.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_PosCoupe.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_PosCoupe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_PosCoupe.Location = New System.Drawing.Point(17, 42)
        Me.lblBL06_PosCoupe.Name = "lblBL06_PosCoupe"
        Me.lblBL06_PosCoupe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_PosCoupe.Size = New System.Drawing.Size(38, 14)
        Me.lblBL06_PosCoupe.TabIndex = 87
        Me.lblBL06_PosCoupe.Text = "Coupe"
        '
        'lblBL06_PosDessus
        '
        Me.lblBL06_PosDessus.AutoSize = True
        Me.lblBL06_PosDessus.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_PosDessus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_PosDessus.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_PosDessus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_PosDessus.Location = New System.Drawing.Point(17, 70)
        Me.lblBL06_PosDessus.Name = "lblBL06_PosDessus"
        Me.lblBL06_PosDessus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_PosDessus.Size = New System.Drawing.Size(44, 14)
        Me.lblBL06_PosDessus.TabIndex = 86
        Me.lblBL06_PosDessus.Text = "Dessus"
        '
        'lblBL06_Vues
        '
        Me.lblBL06_Vues.AutoSize = True
        Me.lblBL06_Vues.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Vues.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Vues.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Vues.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Vues.Location = New System.Drawing.Point(17, 15)
        Me.lblBL06_Vues.Name = "lblBL06_Vues"
        Me.lblBL06_Vues.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Vues.Size = New System.Drawing.Size(33, 14)
        Me.lblBL06_Vues.TabIndex = 84
        Me.lblBL06_Vues.Text = "Vues"
        '
        '_SSTab4_TabPage1
        '
        Me._SSTab4_TabPage1.BackColor = System.Drawing.Color.Transparent
        Me._SSTab4_TabPage1.Controls.Add(Me.Label4)
        Me._SSTab4_TabPage1.Controls.Add(Me.Label5)
        Me._SSTab4_TabPage1.Controls.Add(Me.lblBouAME_EffVal)
        Me._SSTab4_TabPage1.Controls.Add(Me._chkBL06_TraitCoupe_1)
        Me._SSTab4_TabPage1.Controls.Add(Me.BL6_Elev_BOU)
        Me._SSTab4_TabPage1.Controls.Add(Me._frmMSK_1)
        Me._SSTab4_TabPage1.Controls.Add(Me.cmbBouAME_EffVec)
        Me._SSTab4_TabPage1.Controls.Add(Me.cmbBouAME_EffVal)
        Me._SSTab4_TabPage1.Controls.Add(Me.cmbEffBou_numax)
        Me._SSTab4_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab4_TabPage1.Name = "_SSTab4_TabPage1"
        Me._SSTab4_TabPage1.Size = New System.Drawing.Size(476, 230)
        Me._SSTab4_TabPage1.TabIndex = 1
        Me._SSTab4_TabPage1.Text = "Elévation"
        Me._SSTab4_TabPage1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(159, 14)
        Me.Label4.TabIndex = 163
        Me.Label4.Text = "Efforts dans boulons d'ame"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(46, 14)
        Me.Label5.TabIndex = 164
        Me.Label5.Text = "Vecteur"
        '
        'lblBouAME_EffVal
        '
        Me.lblBouAME_EffVal.AutoSize = True
        Me.lblBouAME_EffVal.BackColor = System.Drawing.Color.Transparent
        Me.lblBouAME_EffVal.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBouAME_EffVal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBouAME_EffVal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBouAME_EffVal.Location = New System.Drawing.Point(8, 93)
        Me.lblBouAME_EffVal.Name = "lblBouAME_EffVal"
        Me.lblBouAME_EffVal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBouAME_EffVal.Size = New System.Drawing.Size(45, 14)
        Me.lblBouAME_EffVal.TabIndex = 166
        Me.lblBouAME_EffVal.Text = "Valeurs"
        '
        '_chkBL06_TraitCoupe_1
        '
        Me._chkBL06_TraitCoupe_1.BackColor = System.Drawing.Color.Transparent
        Me._chkBL06_TraitCoupe_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBL06_TraitCoupe_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBL06_TraitCoupe_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL06_TraitCoupe.SetIndex(Me._chkBL06_TraitCoupe_1, CType(1, Short))
        Me._chkBL06_TraitCoupe_1.Location = New System.Drawing.Point(8, 9)
        Me._chkBL06_TraitCoupe_1.Name = "_chkBL06_TraitCoupe_1"
        Me._chkBL06_TraitCoupe_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBL06_TraitCoupe_1.Size = New System.Drawing.Size(201, 27)
        Me._chkBL06_TraitCoupe_1.TabIndex = 2
        Me._chkBL06_TraitCoupe_1.Text = "Traits de coupes de la poutre"
        Me._chkBL06_TraitCoupe_1.UseVisualStyleBackColor = False
        '
        'BL6_Elev_BOU
        '
        Me.BL6_Elev_BOU.BackColor = System.Drawing.Color.Transparent
        Me.BL6_Elev_BOU.Controls.Add(Me._cmbBL06_BouAIL_Tx_1)
        Me.BL6_Elev_BOU.Controls.Add(Me._cmbBL06_BouAME_Tx_1)
        Me.BL6_Elev_BOU.Controls.Add(Me._chkBL06_BouAIL_Num_1)
        Me.BL6_Elev_BOU.Controls.Add(Me._chkBL06_BouAME_Num_1)
        Me.BL6_Elev_BOU.Controls.Add(Me._cmbBL06_BouAIL_Axe_1)
        Me.BL6_Elev_BOU.Controls.Add(Me._cmbBL06_BouAME_Axe_1)
        Me.BL6_Elev_BOU.Controls.Add(Me._chkBL06_BouAME_CDG_1)
        Me.BL6_Elev_BOU.Controls.Add(Me._chkBL06_BouAIL_CDG_1)
        Me.BL6_Elev_BOU.Controls.Add(Me._chk6_CotX_BouAME_pou_1)
        Me.BL6_Elev_BOU.Controls.Add(Me._chk6_CotX_BouAIL_pou_1)
        Me.BL6_Elev_BOU.Controls.Add(Me._chk6_CotY_BouAME_pou_1)
        Me.BL6_Elev_BOU.Controls.Add(Me._chk6_CotY_BouAIL_pou_1)
        Me.BL6_Elev_BOU.Controls.Add(Me._chk6_CotX_BouAME_PLa_1)
        Me.BL6_Elev_BOU.Controls.Add(Me._chk6_CotX_BouAIL_PLe_1)
        Me.BL6_Elev_BOU.Controls.Add(Me._chk6_CotY_BouAME_PLa_1)
        Me.BL6_Elev_BOU.Controls.Add(Me._chk6_CotY_BouAIL_PLe_1)
        Me.BL6_Elev_BOU.Controls.Add(Me.lblBL06_Elev_BouAil)
        Me.BL6_Elev_BOU.Controls.Add(Me.lblBL06_Elev_BouAme)
        Me.BL6_Elev_BOU.Controls.Add(Me.lblBL06_Elev_BouTx)
        Me.BL6_Elev_BOU.Controls.Add(Me.lblBL06_Elev_BouNum)
        Me.BL6_Elev_BOU.Controls.Add(Me.lblBL06_Elev_BouAxe)
        Me.BL6_Elev_BOU.Controls.Add(Me.lblBL06_Elev_BouCDG)
        Me.BL6_Elev_BOU.Controls.Add(Me._Label17_0)
        Me.BL6_Elev_BOU.Controls.Add(Me._Label18_0)
        Me.BL6_Elev_BOU.Controls.Add(Me._Label19_0)
        Me.BL6_Elev_BOU.Controls.Add(Me._Label20_0)
        Me.BL6_Elev_BOU.Controls.Add(Me._Label21_0)
        Me.BL6_Elev_BOU.Controls.Add(Me._Label22_0)
        Me.BL6_Elev_BOU.Controls.Add(Me.ShapeContainer2)
        Me.BL6_Elev_BOU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BL6_Elev_BOU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BL6_Elev_BOU.Location = New System.Drawing.Point(3, 119)
        Me.BL6_Elev_BOU.Name = "BL6_Elev_BOU"
        Me.BL6_Elev_BOU.Padding = New System.Windows.Forms.Padding(0)
        Me.BL6_Elev_BOU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BL6_Elev_BOU.Size = New System.Drawing.Size(457, 105)
        Me.BL6_Elev_BOU.TabIndex = 33
        Me.BL6_Elev_BOU.TabStop = False
        Me.BL6_Elev_BOU.Text = "Boulons"
        '
        '_cmbBL06_BouAIL_Tx_1
        '
        Me._cmbBL06_BouAIL_Tx_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBL06_BouAIL_Tx_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBL06_BouAIL_Tx_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbBL06_BouAIL_Tx_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBL06_BouAIL_Tx_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBL06_BouAIL_Tx.SetIndex(Me._cmbBL06_BouAIL_Tx_1, CType(1, Short))
        Me._cmbBL06_BouAIL_Tx_1.Location = New System.Drawing.Point(152, 68)
        Me._cmbBL06_BouAIL_Tx_1.Name = "_cmbBL06_BouAIL_Tx_1"
        Me._cmbBL06_BouAIL_Tx_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBL06_BouAIL_Tx_1.Size = New System.Drawing.Size(97, 22)
        Me._cmbBL06_BouAIL_Tx_1.TabIndex = 49
        '
        '_cmbBL06_BouAME_Tx_1
        '
        Me._cmbBL06_BouAME_Tx_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBL06_BouAME_Tx_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBL06_BouAME_Tx_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbBL06_BouAME_Tx_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBL06_BouAME_Tx_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBL06_BouAME_Tx.SetIndex(Me._cmbBL06_BouAME_Tx_1, CType(1, Short))
        Me._cmbBL06_BouAME_Tx_1.Location = New System.Drawing.Point(152, 43)
        Me._cmbBL06_BouAME_Tx_1.Name = "_cmbBL06_BouAME_Tx_1"
        Me._cmbBL06_BouAME_Tx_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBL06_BouAME_Tx_1.Size = New System.Drawing.Size(97, 22)
        Me._cmbBL06_BouAME_Tx_1.TabIndex = 48
        '
        '_chkBL06_BouAIL_Num_1
        '
        Me._chkBL06_BouAIL_Num_1.BackColor = System.Drawing.Color.Transparent
        Me._chkBL06_BouAIL_Num_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBL06_BouAIL_Num_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBL06_BouAIL_Num_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL06_BouAIL_Num.SetIndex(Me._chkBL06_BouAIL_Num_1, CType(1, Short))
        Me._chkBL06_BouAIL_Num_1.Location = New System.Drawing.Point(127, 72)
        Me._chkBL06_BouAIL_Num_1.Name = "_chkBL06_BouAIL_Num_1"
        Me._chkBL06_BouAIL_Num_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBL06_BouAIL_Num_1.Size = New System.Drawing.Size(14, 15)
        Me._chkBL06_BouAIL_Num_1.TabIndex = 47
        Me._chkBL06_BouAIL_Num_1.UseVisualStyleBackColor = False
        '
        '_chkBL06_BouAME_Num_1
        '
        Me._chkBL06_BouAME_Num_1.BackColor = System.Drawing.Color.Transparent
        Me._chkBL06_BouAME_Num_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBL06_BouAME_Num_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBL06_BouAME_Num_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL06_BouAME_Num.SetIndex(Me._chkBL06_BouAME_Num_1, CType(1, Short))
        Me._chkBL06_BouAME_Num_1.Location = New System.Drawing.Point(127, 48)
        Me._chkBL06_BouAME_Num_1.Name = "_chkBL06_BouAME_Num_1"
        Me._chkBL06_BouAME_Num_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBL06_BouAME_Num_1.Size = New System.Drawing.Size(14, 13)
        Me._chkBL06_BouAME_Num_1.TabIndex = 46
        Me._chkBL06_BouAME_Num_1.UseVisualStyleBackColor = False
        '
        '_cmbBL06_BouAIL_Axe_1
        '
        Me._cmbBL06_BouAIL_Axe_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBL06_BouAIL_Axe_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBL06_BouAIL_Axe_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbBL06_BouAIL_Axe_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBL06_BouAIL_Axe_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBL06_BouAIL_Axe.SetIndex(Me._cmbBL06_BouAIL_Axe_1, CType(1, Short))
        Me._cmbBL06_BouAIL_Axe_1.Location = New System.Drawing.Point(48, 68)
        Me._cmbBL06_BouAIL_Axe_1.Name = "_cmbBL06_BouAIL_Axe_1"
        Me._cmbBL06_BouAIL_Axe_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBL06_BouAIL_Axe_1.Size = New System.Drawing.Size(65, 22)
        Me._cmbBL06_BouAIL_Axe_1.TabIndex = 45
        '
        '_cmbBL06_BouAME_Axe_1
        '
        Me._cmbBL06_BouAME_Axe_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbBL06_BouAME_Axe_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbBL06_BouAME_Axe_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbBL06_BouAME_Axe_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbBL06_BouAME_Axe_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBL06_BouAME_Axe.SetIndex(Me._cmbBL06_BouAME_Axe_1, CType(1, Short))
        Me._cmbBL06_BouAME_Axe_1.Location = New System.Drawing.Point(48, 43)
        Me._cmbBL06_BouAME_Axe_1.Name = "_cmbBL06_BouAME_Axe_1"
        Me._cmbBL06_BouAME_Axe_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbBL06_BouAME_Axe_1.Size = New System.Drawing.Size(65, 22)
        Me._cmbBL06_BouAME_Axe_1.TabIndex = 44
        Me._cmbBL06_BouAME_Axe_1.Tag = "1"
        '
        '_chkBL06_BouAME_CDG_1
        '
        Me._chkBL06_BouAME_CDG_1.BackColor = System.Drawing.Color.Transparent
        Me._chkBL06_BouAME_CDG_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBL06_BouAME_CDG_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBL06_BouAME_CDG_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL06_BouAME_CDG.SetIndex(Me._chkBL06_BouAME_CDG_1, CType(1, Short))
        Me._chkBL06_BouAME_CDG_1.Location = New System.Drawing.Point(264, 47)
        Me._chkBL06_BouAME_CDG_1.Name = "_chkBL06_BouAME_CDG_1"
        Me._chkBL06_BouAME_CDG_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBL06_BouAME_CDG_1.Size = New System.Drawing.Size(14, 15)
        Me._chkBL06_BouAME_CDG_1.TabIndex = 43
        Me._chkBL06_BouAME_CDG_1.UseVisualStyleBackColor = False
        '
        '_chkBL06_BouAIL_CDG_1
        '
        Me._chkBL06_BouAIL_CDG_1.BackColor = System.Drawing.Color.Transparent
        Me._chkBL06_BouAIL_CDG_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBL06_BouAIL_CDG_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBL06_BouAIL_CDG_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL06_BouAIL_CDG.SetIndex(Me._chkBL06_BouAIL_CDG_1, CType(1, Short))
        Me._chkBL06_BouAIL_CDG_1.Location = New System.Drawing.Point(264, 72)
        Me._chkBL06_BouAIL_CDG_1.Name = "_chkBL06_BouAIL_CDG_1"
        Me._chkBL06_BouAIL_CDG_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBL06_BouAIL_CDG_1.Size = New System.Drawing.Size(14, 15)
        Me._chkBL06_BouAIL_CDG_1.TabIndex = 42
        Me._chkBL06_BouAIL_CDG_1.UseVisualStyleBackColor = False
        '
        '_chk6_CotX_BouAME_pou_1
        '
        Me._chk6_CotX_BouAME_pou_1.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotX_BouAME_pou_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotX_BouAME_pou_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotX_BouAME_pou_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotX_BouAME_pou.SetIndex(Me._chk6_CotX_BouAME_pou_1, CType(1, Short))
        Me._chk6_CotX_BouAME_pou_1.Location = New System.Drawing.Point(314, 47)
        Me._chk6_CotX_BouAME_pou_1.Name = "_chk6_CotX_BouAME_pou_1"
        Me._chk6_CotX_BouAME_pou_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotX_BouAME_pou_1.Size = New System.Drawing.Size(17, 13)
        Me._chk6_CotX_BouAME_pou_1.TabIndex = 41
        Me._chk6_CotX_BouAME_pou_1.UseVisualStyleBackColor = False
        '
        '_chk6_CotX_BouAIL_pou_1
        '
        Me._chk6_CotX_BouAIL_pou_1.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotX_BouAIL_pou_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotX_BouAIL_pou_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotX_BouAIL_pou_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotX_BouAIL_pou.SetIndex(Me._chk6_CotX_BouAIL_pou_1, CType(1, Short))
        Me._chk6_CotX_BouAIL_pou_1.Location = New System.Drawing.Point(314, 72)
        Me._chk6_CotX_BouAIL_pou_1.Name = "_chk6_CotX_BouAIL_pou_1"
        Me._chk6_CotX_BouAIL_pou_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotX_BouAIL_pou_1.Size = New System.Drawing.Size(17, 15)
        Me._chk6_CotX_BouAIL_pou_1.TabIndex = 40
        Me._chk6_CotX_BouAIL_pou_1.UseVisualStyleBackColor = False
        '
        '_chk6_CotY_BouAME_pou_1
        '
        Me._chk6_CotY_BouAME_pou_1.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotY_BouAME_pou_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotY_BouAME_pou_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotY_BouAME_pou_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotY_BouAME_pou.SetIndex(Me._chk6_CotY_BouAME_pou_1, CType(1, Short))
        Me._chk6_CotY_BouAME_pou_1.Location = New System.Drawing.Point(338, 47)
        Me._chk6_CotY_BouAME_pou_1.Name = "_chk6_CotY_BouAME_pou_1"
        Me._chk6_CotY_BouAME_pou_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotY_BouAME_pou_1.Size = New System.Drawing.Size(17, 13)
        Me._chk6_CotY_BouAME_pou_1.TabIndex = 39
        Me._chk6_CotY_BouAME_pou_1.UseVisualStyleBackColor = False
        '
        '_chk6_CotY_BouAIL_pou_1
        '
        Me._chk6_CotY_BouAIL_pou_1.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotY_BouAIL_pou_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotY_BouAIL_pou_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotY_BouAIL_pou_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotY_BouAIL_pou.SetIndex(Me._chk6_CotY_BouAIL_pou_1, CType(1, Short))
        Me._chk6_CotY_BouAIL_pou_1.Location = New System.Drawing.Point(338, 72)
        Me._chk6_CotY_BouAIL_pou_1.Name = "_chk6_CotY_BouAIL_pou_1"
        Me._chk6_CotY_BouAIL_pou_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotY_BouAIL_pou_1.Size = New System.Drawing.Size(17, 13)
        Me._chk6_CotY_BouAIL_pou_1.TabIndex = 38
        Me._chk6_CotY_BouAIL_pou_1.UseVisualStyleBackColor = False
        Me._chk6_CotY_BouAIL_pou_1.Visible = False
        '
        '_chk6_CotX_BouAME_PLa_1
        '
        Me._chk6_CotX_BouAME_PLa_1.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotX_BouAME_PLa_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotX_BouAME_PLa_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotX_BouAME_PLa_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotX_BouAME_PLa.SetIndex(Me._chk6_CotX_BouAME_PLa_1, CType(1, Short))
        Me._chk6_CotX_BouAME_PLa_1.Location = New System.Drawing.Point(401, 47)
        Me._chk6_CotX_BouAME_PLa_1.Name = "_chk6_CotX_BouAME_PLa_1"
        Me._chk6_CotX_BouAME_PLa_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotX_BouAME_PLa_1.Size = New System.Drawing.Size(17, 13)
        Me._chk6_CotX_BouAME_PLa_1.TabIndex = 37
        Me._chk6_CotX_BouAME_PLa_1.UseVisualStyleBackColor = False
        '
        '_chk6_CotX_BouAIL_PLe_1
        '
        Me._chk6_CotX_BouAIL_PLe_1.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotX_BouAIL_PLe_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotX_BouAIL_PLe_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotX_BouAIL_PLe_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotX_BouAIL_PLe.SetIndex(Me._chk6_CotX_BouAIL_PLe_1, CType(1, Short))
        Me._chk6_CotX_BouAIL_PLe_1.Location = New System.Drawing.Point(401, 74)
        Me._chk6_CotX_BouAIL_PLe_1.Name = "_chk6_CotX_BouAIL_PLe_1"
        Me._chk6_CotX_BouAIL_PLe_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotX_BouAIL_PLe_1.Size = New System.Drawing.Size(17, 13)
        Me._chk6_CotX_BouAIL_PLe_1.TabIndex = 36
        Me._chk6_CotX_BouAIL_PLe_1.UseVisualStyleBackColor = False
        '
        '_chk6_CotY_BouAME_PLa_1
        '
        Me._chk6_CotY_BouAME_PLa_1.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotY_BouAME_PLa_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotY_BouAME_PLa_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotY_BouAME_PLa_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotY_BouAME_PLa.SetIndex(Me._chk6_CotY_BouAME_PLa_1, CType(1, Short))
        Me._chk6_CotY_BouAME_PLa_1.Location = New System.Drawing.Point(425, 47)
        Me._chk6_CotY_BouAME_PLa_1.Name = "_chk6_CotY_BouAME_PLa_1"
        Me._chk6_CotY_BouAME_PLa_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotY_BouAME_PLa_1.Size = New System.Drawing.Size(17, 15)
        Me._chk6_CotY_BouAME_PLa_1.TabIndex = 35
        Me._chk6_CotY_BouAME_PLa_1.UseVisualStyleBackColor = False
        '
        '_chk6_CotY_BouAIL_PLe_1
        '
        Me._chk6_CotY_BouAIL_PLe_1.BackColor = System.Drawing.Color.Transparent
        Me._chk6_CotY_BouAIL_PLe_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chk6_CotY_BouAIL_PLe_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chk6_CotY_BouAIL_PLe_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk6_CotY_BouAIL_PLe.SetIndex(Me._chk6_CotY_BouAIL_PLe_1, CType(1, Short))
        Me._chk6_CotY_BouAIL_PLe_1.Location = New System.Drawing.Point(425, 74)
        Me._chk6_CotY_BouAIL_PLe_1.Name = "_chk6_CotY_BouAIL_PLe_1"
        Me._chk6_CotY_BouAIL_PLe_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chk6_CotY_BouAIL_PLe_1.Size = New System.Drawing.Size(17, 15)
        Me._chk6_CotY_BouAIL_PLe_1.TabIndex = 34
        Me._chk6_CotY_BouAIL_PLe_1.UseVisualStyleBackColor = False
        Me._chk6_CotY_BouAIL_PLe_1.Visible = False
        '
        'lblBL06_Elev_BouAil
        '
        Me.lblBL06_Elev_BouAil.AutoSize = True
        Me.lblBL06_Elev_BouAil.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Elev_BouAil.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Elev_BouAil.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Elev_BouAil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Elev_BouAil.Location = New System.Drawing.Point(8, 71)
        Me.lblBL06_Elev_BouAil.Name = "lblBL06_Elev_BouAil"
        Me.lblBL06_Elev_BouAil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Elev_BouAil.Size = New System.Drawing.Size(31, 14)
        Me.lblBL06_Elev_BouAil.TabIndex = 61
        Me.lblBL06_Elev_BouAil.Text = "Ailes"
        '
        'lblBL06_Elev_BouAme
        '
        Me.lblBL06_Elev_BouAme.AutoSize = True
        Me.lblBL06_Elev_BouAme.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Elev_BouAme.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Elev_BouAme.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Elev_BouAme.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Elev_BouAme.Location = New System.Drawing.Point(8, 45)
        Me.lblBL06_Elev_BouAme.Name = "lblBL06_Elev_BouAme"
        Me.lblBL06_Elev_BouAme.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBL06_Elev_BouAme.Size = New System.Drawing.Size(29, 14)
        Me.lblBL06_Elev_BouAme.TabIndex = 60
        Me.lblBL06_Elev_BouAme.Text = "Ame"
        '
        'lblBL06_Elev_BouTx
        '
        Me.lblBL06_Elev_BouTx.AutoSize = True
        Me.lblBL06_Elev_BouTx.BackColor = System.Drawing.Color.Transparent
        Me.lblBL06_Elev_BouTx.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBL06_Elev_BouTx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL06_Elev_BouTx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBL06_Elev_BouTx.Location = New System.Drawing.Point(182, 19)
        Me.lblBL06_Elev_BouTx.Name = "lblBL06_Elev_BouTx"

    End Sub

End Class
