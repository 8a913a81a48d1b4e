<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class BL05
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents txtTitre_Attache As System.Windows.Forms.TextBox
    Public WithEvents txtTitre_Structure As System.Windows.Forms.TextBox
    Public WithEvents txtTitre_Etude As System.Windows.Forms.TextBox
    Public WithEvents lblTitre_Attache As System.Windows.Forms.Label
    Public WithEvents lblTitre_Structure As System.Windows.Forms.Label
    Public WithEvents lblTitre_Etude As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdTAB_ATT As System.Windows.Forms.Button
    Public WithEvents cmbTypAtt As System.Windows.Forms.ComboBox
    Public WithEvents cmbNbreDiag As System.Windows.Forms.ComboBox
    Public WithEvents lblNbreDiag As System.Windows.Forms.Label
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents chkTetePoteau As System.Windows.Forms.CheckBox
    Public WithEvents chkP_tourne As System.Windows.Forms.CheckBox
    Public WithEvents cmbP_MAT As System.Windows.Forms.ComboBox
    Public WithEvents txtPRIM_ANGLE As System.Windows.Forms.TextBox
    Public WithEvents _URTF_ROT_0 As System.Windows.Forms.Label
    Public WithEvents imgPSEC_PLUS As System.Windows.Forms.PictureBox
    Public WithEvents imgPSEC_Moins As System.Windows.Forms.PictureBox
    Public WithEvents imgEFFORTS_MEMB As System.Windows.Forms.PictureBox
    Public WithEvents lblP_Mat As System.Windows.Forms.Label
    Public WithEvents lblPrim_Angle As System.Windows.Forms.Label
    Public WithEvents cmdP_SEC As System.Windows.Forms.Label
    Public WithEvents lblPRIM_SECTION As System.Windows.Forms.Label
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents cmbMODE_ANGLE_DIAG As System.Windows.Forms.ComboBox
    Public WithEvents _chkD_TOURNE_0 As System.Windows.Forms.CheckBox
    Public WithEvents _cmbD_MAT_0 As System.Windows.Forms.ComboBox
    Public WithEvents _txtDIAG_ANGLE_0 As System.Windows.Forms.TextBox
    Public WithEvents _URTF_ROT_1 As System.Windows.Forms.Label
    Public WithEvents _imgDSEC_Moins_0 As System.Windows.Forms.PictureBox
    Public WithEvents _imgDSEC_Plus_0 As System.Windows.Forms.PictureBox
    Public WithEvents _imgEFFORTS_DIAG_0 As System.Windows.Forms.PictureBox
    Public WithEvents _lblDiag_Mat_0 As System.Windows.Forms.Label
    Public WithEvents _lblDIAG_SECTION_0 As System.Windows.Forms.Label
    Public WithEvents _cmdD_SEC_0 As System.Windows.Forms.Label
    Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents _cmdD_SEC_1 As System.Windows.Forms.Label
    Public WithEvents _lblDIAG_SECTION_1 As System.Windows.Forms.Label
    Public WithEvents _lblDIAG_ANGLE_1 As System.Windows.Forms.Label
    Public WithEvents _lblDiag_Mat_1 As System.Windows.Forms.Label
    Public WithEvents _imgEFFORTS_DIAG_1 As System.Windows.Forms.PictureBox
    Public WithEvents _imgDSEC_Plus_1 As System.Windows.Forms.PictureBox
    Public WithEvents _imgDSEC_Moins_1 As System.Windows.Forms.PictureBox
    Public WithEvents _URTF_ROT_2 As System.Windows.Forms.Label
    Public WithEvents _txtDIAG_ANGLE_1 As System.Windows.Forms.TextBox
    Public WithEvents _cmbD_MAT_1 As System.Windows.Forms.ComboBox
    Public WithEvents _chkD_TOURNE_1 As System.Windows.Forms.CheckBox
    Public WithEvents _SSTab1_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents chkBL5_NoVerifElément As System.Windows.Forms.CheckBox
    Public WithEvents _SSTab1_TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents imgSAVE As System.Windows.Forms.PictureBox
    Public WithEvents imgTRACER As System.Windows.Forms.PictureBox
    Public WithEvents imgDISP As System.Windows.Forms.PictureBox
    Public WithEvents imgAttache As System.Windows.Forms.PictureBox
    Public WithEvents imgNOTE As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgAPPLIQUER As System.Windows.Forms.PictureBox
    Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Public WithEvents URTF_ROT As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents chkD_TOURNE As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents cmbD_MAT As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents cmdD_SEC As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents imgDSEC_Moins As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents imgDSEC_Plus As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents imgEFFORTS_DIAG As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents lblDIAG_ANGLE As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblDIAG_SECTION As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblDiag_Mat As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents txtDIAG_ANGLE As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.txtTitre_Attache = New System.Windows.Forms.TextBox
        Me.txtTitre_Structure = New System.Windows.Forms.TextBox
        Me.txtTitre_Etude = New System.Windows.Forms.TextBox
        Me.lblTitre_Attache = New System.Windows.Forms.Label
        Me.lblTitre_Structure = New System.Windows.Forms.Label
        Me.lblTitre_Etude = New System.Windows.Forms.Label
        Me.cmdTAB_ATT = New System.Windows.Forms.Button
        Me.cmbTypAtt = New System.Windows.Forms.ComboBox
        Me.cmbNbreDiag = New System.Windows.Forms.ComboBox
        Me.lblNbreDiag = New System.Windows.Forms.Label
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.chkTetePoteau = New System.Windows.Forms.CheckBox
        Me.chkP_tourne = New System.Windows.Forms.CheckBox
        Me.cmbP_MAT = New System.Windows.Forms.ComboBox
        Me.txtPRIM_ANGLE = New System.Windows.Forms.TextBox
        Me._URTF_ROT_0 = New System.Windows.Forms.Label
        Me.imgPSEC_PLUS = New System.Windows.Forms.PictureBox
        Me.imgPSEC_Moins = New System.Windows.Forms.PictureBox
        Me.imgEFFORTS_MEMB = New System.Windows.Forms.PictureBox
        Me.lblP_Mat = New System.Windows.Forms.Label
        Me.lblPrim_Angle = New System.Windows.Forms.Label
        Me.cmdP_SEC = New System.Windows.Forms.Label
        Me.lblPRIM_SECTION = New System.Windows.Forms.Label
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
        Me.cmbMODE_ANGLE_DIAG = New System.Windows.Forms.ComboBox
        Me._chkD_TOURNE_0 = New System.Windows.Forms.CheckBox
        Me._cmbD_MAT_0 = New System.Windows.Forms.ComboBox
        Me._txtDIAG_ANGLE_0 = New System.Windows.Forms.TextBox
        Me._URTF_ROT_1 = New System.Windows.Forms.Label
        Me._imgDSEC_Moins_0 = New System.Windows.Forms.PictureBox
        Me._imgDSEC_Plus_0 = New System.Windows.Forms.PictureBox
        Me._imgEFFORTS_DIAG_0 = New System.Windows.Forms.PictureBox
        Me._lblDiag_Mat_0 = New System.Windows.Forms.Label
        Me._lblDIAG_SECTION_0 = New System.Windows.Forms.Label
        Me._cmdD_SEC_0 = New System.Windows.Forms.Label
        Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage
        Me._cmdD_SEC_1 = New System.Windows.Forms.Label
        Me._lblDIAG_SECTION_1 = New System.Windows.Forms.Label
        Me._lblDIAG_ANGLE_1 = New System.Windows.Forms.Label
        Me._lblDiag_Mat_1 = New System.Windows.Forms.Label
        Me._imgEFFORTS_DIAG_1 = New System.Windows.Forms.PictureBox
        Me._imgDSEC_Plus_1 = New System.Windows.Forms.PictureBox
        Me._imgDSEC_Moins_1 = New System.Windows.Forms.PictureBox
        Me._URTF_ROT_2 = New System.Windows.Forms.Label
        Me._txtDIAG_ANGLE_1 = New System.Windows.Forms.TextBox
        Me._cmbD_MAT_1 = New System.Windows.Forms.ComboBox
        Me._chkD_TOURNE_1 = New System.Windows.Forms.CheckBox
        Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage
        Me.chkBL5_NoVerifElément = New System.Windows.Forms.CheckBox
        Me.imgSAVE = New System.Windows.Forms.PictureBox
        Me.imgTRACER = New System.Windows.Forms.PictureBox
        Me.imgDISP = New System.Windows.Forms.PictureBox
        Me.imgAttache = New System.Windows.Forms.PictureBox
        Me.imgNOTE = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgAPPLIQUER = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.URTF_ROT = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.chkD_TOURNE = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.cmbD_MAT = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cmdD_SEC = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.imgDSEC_Moins = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.imgDSEC_Plus = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.imgEFFORTS_DIAG = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.lblDIAG_ANGLE = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblDIAG_SECTION = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblDiag_Mat = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtDIAG_ANGLE = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        CType(Me.imgPSEC_PLUS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPSEC_Moins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEFFORTS_MEMB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage2.SuspendLayout()
        CType(Me._imgDSEC_Moins_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgDSEC_Plus_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgEFFORTS_DIAG_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage3.SuspendLayout()
        CType(Me._imgEFFORTS_DIAG_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgDSEC_Plus_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._imgDSEC_Moins_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage4.SuspendLayout()
        CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTRACER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDISP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAttache, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.URTF_ROT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkD_TOURNE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbD_MAT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdD_SEC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDSEC_Moins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDSEC_Plus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEFFORTS_DIAG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDIAG_ANGLE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDIAG_SECTION, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDiag_Mat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDIAG_ANGLE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
        Me.SSTab1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(0, 39)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 3
        Me.SSTab1.Size = New System.Drawing.Size(394, 250)
        Me.SSTab1.TabIndex = 0
        Me.SSTab1.Tag = "BAR_TUBE_1"
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage0.Controls.Add(Me.Frame1)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmdTAB_ATT)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmbTypAtt)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmbNbreDiag)
        Me._SSTab1_TabPage0.Controls.Add(Me.lblNbreDiag)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(386, 224)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "#-853#''Gén"
        Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.txtTitre_Attache)
        Me.Frame1.Controls.Add(Me.txtTitre_Structure)
        Me.Frame1.Controls.Add(Me.txtTitre_Etude)
        Me.Frame1.Controls.Add(Me.lblTitre_Attache)
        Me.Frame1.Controls.Add(Me.lblTitre_Structure)
        Me.Frame1.Controls.Add(Me.lblTitre_Etude)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 84)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(366, 101)
        Me.Frame1.TabIndex = 32
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "#-849#''Titres"
        '
        'txtTitre_Attache
        '
        Me.txtTitre_Attache.AcceptsReturn = True
        Me.txtTitre_Attache.BackColor = System.Drawing.SystemColors.Window
        Me.txtTitre_Attache.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTitre_Attache.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitre_Attache.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTitre_Attache.Location = New System.Drawing.Point(103, 66)
        Me.txtTitre_Attache.MaxLength = 0
        Me.txtTitre_Attache.Name = "txtTitre_Attache"
        Me.txtTitre_Attache.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTitre_Attache.Size = New System.Drawing.Size(256, 20)
        Me.txtTitre_Attache.TabIndex = 35
        '
        'txtTitre_Structure
        '
        Me.txtTitre_Structure.AcceptsReturn = True
        Me.txtTitre_Structure.BackColor = System.Drawing.SystemColors.Window
        Me.txtTitre_Structure.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTitre_Structure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitre_Structure.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTitre_Structure.Location = New System.Drawing.Point(103, 40)
        Me.txtTitre_Structure.MaxLength = 0
        Me.txtTitre_Structure.Name = "txtTitre_Structure"
        Me.txtTitre_Structure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTitre_Structure.Size = New System.Drawing.Size(256, 20)
        Me.txtTitre_Structure.TabIndex = 34
        '
        'txtTitre_Etude
        '
        Me.txtTitre_Etude.AcceptsReturn = True
        Me.txtTitre_Etude.BackColor = System.Drawing.SystemColors.Window
        Me.txtTitre_Etude.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTitre_Etude.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitre_Etude.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTitre_Etude.Location = New System.Drawing.Point(103, 14)
        Me.txtTitre_Etude.MaxLength = 0
        Me.txtTitre_Etude.Name = "txtTitre_Etude"
        Me.txtTitre_Etude.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTitre_Etude.Size = New System.Drawing.Size(256, 20)
        Me.txtTitre_Etude.TabIndex = 33
        '
        'lblTitre_Attache
        '
        Me.lblTitre_Attache.AutoSize = True
        Me.lblTitre_Attache.BackColor = System.Drawing.Color.Transparent
        Me.lblTitre_Attache.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitre_Attache.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitre_Attache.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitre_Attache.Location = New System.Drawing.Point(8, 69)
        Me.lblTitre_Attache.Name = "lblTitre_Attache"
        Me.lblTitre_Attache.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitre_Attache.Size = New System.Drawing.Size(83, 14)
        Me.lblTitre_Attache.TabIndex = 38
        Me.lblTitre_Attache.Text = "#-388#''Attache"
        '
        'lblTitre_Structure
        '
        Me.lblTitre_Structure.AutoSize = True
        Me.lblTitre_Structure.BackColor = System.Drawing.Color.Transparent
        Me.lblTitre_Structure.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitre_Structure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitre_Structure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitre_Structure.Location = New System.Drawing.Point(8, 43)
        Me.lblTitre_Structure.Name = "lblTitre_Structure"
        Me.lblTitre_Structure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitre_Structure.Size = New System.Drawing.Size(89, 14)
        Me.lblTitre_Structure.TabIndex = 37
        Me.lblTitre_Structure.Text = "#-851#''structure"
        '
        'lblTitre_Etude
        '
        Me.lblTitre_Etude.AutoSize = True
        Me.lblTitre_Etude.BackColor = System.Drawing.Color.Transparent
        Me.lblTitre_Etude.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitre_Etude.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitre_Etude.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitre_Etude.Location = New System.Drawing.Point(8, 17)
        Me.lblTitre_Etude.Name = "lblTitre_Etude"
        Me.lblTitre_Etude.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitre_Etude.Size = New System.Drawing.Size(72, 14)
        Me.lblTitre_Etude.TabIndex = 36
        Me.lblTitre_Etude.Text = "#-850#''étude"
        '
        'cmdTAB_ATT
        '
        Me.cmdTAB_ATT.BackColor = System.Drawing.Color.Transparent
        Me.cmdTAB_ATT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTAB_ATT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTAB_ATT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTAB_ATT.Location = New System.Drawing.Point(212, 45)
        Me.cmdTAB_ATT.Name = "cmdTAB_ATT"
        Me.cmdTAB_ATT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTAB_ATT.Size = New System.Drawing.Size(163, 23)
        Me.cmdTAB_ATT.TabIndex = 31
        Me.cmdTAB_ATT.Text = "table des attaches du groupe"
        Me.cmdTAB_ATT.UseVisualStyleBackColor = False
        '
        'cmbTypAtt
        '
        Me.cmbTypAtt.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTypAtt.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbTypAtt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTypAtt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTypAtt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTypAtt.Items.AddRange(New Object() {"Tubes soudés", "Tubes sur poteau par platine", "Tubes sur Tubes par platine", "Tubes sur poteau par gousset"})
        Me.cmbTypAtt.Location = New System.Drawing.Point(8, 14)
        Me.cmbTypAtt.Name = "cmbTypAtt"
        Me.cmbTypAtt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbTypAtt.Size = New System.Drawing.Size(366, 22)
        Me.cmbTypAtt.TabIndex = 25
        '
        'cmbNbreDiag
        '
        Me.cmbNbreDiag.BackColor = System.Drawing.SystemColors.Window
        Me.cmbNbreDiag.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNbreDiag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNbreDiag.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNbreDiag.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNbreDiag.Location = New System.Drawing.Point(8, 45)
        Me.cmbNbreDiag.Name = "cmbNbreDiag"
        Me.cmbNbreDiag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNbreDiag.Size = New System.Drawing.Size(49, 22)
        Me.cmbNbreDiag.TabIndex = 4
        Me.cmbNbreDiag.Tag = "Nbre_Diag"
        '
        'lblNbreDiag
        '
        Me.lblNbreDiag.AutoSize = True
        Me.lblNbreDiag.BackColor = System.Drawing.Color.Transparent
        Me.lblNbreDiag.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNbreDiag.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNbreDiag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNbreDiag.Location = New System.Drawing.Point(63, 48)
        Me.lblNbreDiag.Name = "lblNbreDiag"
        Me.lblNbreDiag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNbreDiag.Size = New System.Drawing.Size(105, 14)
        Me.lblNbreDiag.TabIndex = 3
        Me.lblNbreDiag.Text = "#-779#''secondaires"
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage1.Controls.Add(Me.chkTetePoteau)
        Me._SSTab1_TabPage1.Controls.Add(Me.chkP_tourne)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbP_MAT)
        Me._SSTab1_TabPage1.Controls.Add(Me.txtPRIM_ANGLE)
        Me._SSTab1_TabPage1.Controls.Add(Me._URTF_ROT_0)
        Me._SSTab1_TabPage1.Controls.Add(Me.imgPSEC_PLUS)
        Me._SSTab1_TabPage1.Controls.Add(Me.imgPSEC_Moins)
        Me._SSTab1_TabPage1.Controls.Add(Me.imgEFFORTS_MEMB)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblP_Mat)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblPrim_Angle)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmdP_SEC)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblPRIM_SECTION)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(386, 224)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "#-780#''P"
        Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
        '
        'chkTetePoteau
        '
        Me.chkTetePoteau.BackColor = System.Drawing.Color.Transparent
        Me.chkTetePoteau.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTetePoteau.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTetePoteau.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTetePoteau.Location = New System.Drawing.Point(8, 111)
        Me.chkTetePoteau.Name = "chkTetePoteau"
        Me.chkTetePoteau.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTetePoteau.Size = New System.Drawing.Size(161, 17)
        Me.chkTetePoteau.TabIndex = 23
        Me.chkTetePoteau.Text = "Tête de poteau"
        Me.chkTetePoteau.UseVisualStyleBackColor = False
        '
        'chkP_tourne
        '
        Me.chkP_tourne.BackColor = System.Drawing.Color.Transparent
        Me.chkP_tourne.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkP_tourne.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkP_tourne.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkP_tourne.Location = New System.Drawing.Point(80, 33)
        Me.chkP_tourne.Name = "chkP_tourne"
        Me.chkP_tourne.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkP_tourne.Size = New System.Drawing.Size(145, 18)
        Me.chkP_tourne.TabIndex = 20
        Me.chkP_tourne.Tag = "P_TOURNE"
        Me.chkP_tourne.Text = "tourner"
        Me.chkP_tourne.UseVisualStyleBackColor = False
        '
        'cmbP_MAT
        '
        Me.cmbP_MAT.BackColor = System.Drawing.SystemColors.Window
        Me.cmbP_MAT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbP_MAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbP_MAT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbP_MAT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbP_MAT.Location = New System.Drawing.Point(80, 80)
        Me.cmbP_MAT.Name = "cmbP_MAT"
        Me.cmbP_MAT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbP_MAT.Size = New System.Drawing.Size(193, 22)
        Me.cmbP_MAT.TabIndex = 15
        '
        'txtPRIM_ANGLE
        '
        Me.txtPRIM_ANGLE.AcceptsReturn = True
        Me.txtPRIM_ANGLE.BackColor = System.Drawing.SystemColors.Window
        Me.txtPRIM_ANGLE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPRIM_ANGLE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPRIM_ANGLE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPRIM_ANGLE.Location = New System.Drawing.Point(80, 54)
        Me.txtPRIM_ANGLE.MaxLength = 0
        Me.txtPRIM_ANGLE.Name = "txtPRIM_ANGLE"
        Me.txtPRIM_ANGLE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPRIM_ANGLE.Size = New System.Drawing.Size(73, 20)
        Me.txtPRIM_ANGLE.TabIndex = 6
        Me.txtPRIM_ANGLE.Tag = "PRIM_ANGLE"
        '
        '_URTF_ROT_0
        '
        Me._URTF_ROT_0.AutoSize = True
        Me._URTF_ROT_0.BackColor = System.Drawing.Color.Transparent
        Me._URTF_ROT_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_ROT_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_ROT_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_ROT.SetIndex(Me._URTF_ROT_0, CType(0, Short))
        Me._URTF_ROT_0.Location = New System.Drawing.Point(161, 57)
        Me._URTF_ROT_0.Name = "_URTF_ROT_0"
        Me._URTF_ROT_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_ROT_0.Size = New System.Drawing.Size(60, 14)
        Me._URTF_ROT_0.TabIndex = 26
        Me._URTF_ROT_0.Text = "URTF_ROT"
        '
        'imgPSEC_PLUS
        '
        Me.imgPSEC_PLUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPSEC_PLUS.Location = New System.Drawing.Point(248, 11)
        Me.imgPSEC_PLUS.Name = "imgPSEC_PLUS"
        Me.imgPSEC_PLUS.Size = New System.Drawing.Size(17, 17)
        Me.imgPSEC_PLUS.TabIndex = 27
        Me.imgPSEC_PLUS.TabStop = False
        '
        'imgPSEC_Moins
        '
        Me.imgPSEC_Moins.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPSEC_Moins.Location = New System.Drawing.Point(232, 11)
        Me.imgPSEC_Moins.Name = "imgPSEC_Moins"
        Me.imgPSEC_Moins.Size = New System.Drawing.Size(17, 17)
        Me.imgPSEC_Moins.TabIndex = 28
        Me.imgPSEC_Moins.TabStop = False
        '
        'imgEFFORTS_MEMB
        '
        Me.imgEFFORTS_MEMB.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEFFORTS_MEMB.Location = New System.Drawing.Point(288, 11)
        Me.imgEFFORTS_MEMB.Name = "imgEFFORTS_MEMB"
        Me.imgEFFORTS_MEMB.Size = New System.Drawing.Size(25, 25)
        Me.imgEFFORTS_MEMB.TabIndex = 29
        Me.imgEFFORTS_MEMB.TabStop = False
        '
        'lblP_Mat
        '
        Me.lblP_Mat.AutoSize = True
        Me.lblP_Mat.BackColor = System.Drawing.Color.Transparent
        Me.lblP_Mat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblP_Mat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP_Mat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblP_Mat.Location = New System.Drawing.Point(8, 83)
        Me.lblP_Mat.Name = "lblP_Mat"
        Me.lblP_Mat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblP_Mat.Size = New System.Drawing.Size(62, 14)
        Me.lblP_Mat.TabIndex = 14
        Me.lblP_Mat.Text = "#-513#''mat"
        '
        'lblPrim_Angle
        '
        Me.lblPrim_Angle.AutoSize = True
        Me.lblPrim_Angle.BackColor = System.Drawing.Color.Transparent
        Me.lblPrim_Angle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrim_Angle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrim_Angle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrim_Angle.Location = New System.Drawing.Point(8, 57)
        Me.lblPrim_Angle.Name = "lblPrim_Angle"
        Me.lblPrim_Angle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrim_Angle.Size = New System.Drawing.Size(35, 14)
        Me.lblPrim_Angle.TabIndex = 5
        Me.lblPrim_Angle.Text = "Angle"
        '
        'cmdP_SEC
        '
        Me.cmdP_SEC.BackColor = System.Drawing.Color.Transparent
        Me.cmdP_SEC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cmdP_SEC.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdP_SEC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdP_SEC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdP_SEC.Location = New System.Drawing.Point(80, 11)
        Me.cmdP_SEC.Name = "cmdP_SEC"
        Me.cmdP_SEC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdP_SEC.Size = New System.Drawing.Size(153, 17)
        Me.cmdP_SEC.TabIndex = 2
        Me.cmdP_SEC.Tag = "PRIM_SECTION"
        '
        'lblPRIM_SECTION
        '
        Me.lblPRIM_SECTION.AutoSize = True
        Me.lblPRIM_SECTION.BackColor = System.Drawing.Color.Transparent
        Me.lblPRIM_SECTION.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPRIM_SECTION.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPRIM_SECTION.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPRIM_SECTION.Location = New System.Drawing.Point(8, 12)
        Me.lblPRIM_SECTION.Name = "lblPRIM_SECTION"
        Me.lblPRIM_SECTION.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPRIM_SECTION.Size = New System.Drawing.Size(63, 14)
        Me.lblPRIM_SECTION.TabIndex = 1
        Me.lblPRIM_SECTION.Text = "#-548#''sec"
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage2.Controls.Add(Me.cmbMODE_ANGLE_DIAG)
        Me._SSTab1_TabPage2.Controls.Add(Me._chkD_TOURNE_0)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmbD_MAT_0)
        Me._SSTab1_TabPage2.Controls.Add(Me._txtDIAG_ANGLE_0)
        Me._SSTab1_TabPage2.Controls.Add(Me._URTF_ROT_1)
        Me._SSTab1_TabPage2.Controls.Add(Me._imgDSEC_Moins_0)
        Me._SSTab1_TabPage2.Controls.Add(Me._imgDSEC_Plus_0)
        Me._SSTab1_TabPage2.Controls.Add(Me._imgEFFORTS_DIAG_0)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblDiag_Mat_0)
        Me._SSTab1_TabPage2.Controls.Add(Me._lblDIAG_SECTION_0)
        Me._SSTab1_TabPage2.Controls.Add(Me._cmdD_SEC_0)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(386, 224)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "#-778# 1''sec"
        Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
        '
        'cmbMODE_ANGLE_DIAG
        '
        Me.cmbMODE_ANGLE_DIAG.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMODE_ANGLE_DIAG.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMODE_ANGLE_DIAG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMODE_ANGLE_DIAG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMODE_ANGLE_DIAG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMODE_ANGLE_DIAG.Items.AddRange(New Object() {"Angle / Elt Principal", "Angle / X global"})
        Me.cmbMODE_ANGLE_DIAG.Location = New System.Drawing.Point(11, 60)
        Me.cmbMODE_ANGLE_DIAG.Name = "cmbMODE_ANGLE_DIAG"
        Me.cmbMODE_ANGLE_DIAG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbMODE_ANGLE_DIAG.Size = New System.Drawing.Size(137, 22)
        Me.cmbMODE_ANGLE_DIAG.TabIndex = 24
        '
        '_chkD_TOURNE_0
        '
        Me._chkD_TOURNE_0.BackColor = System.Drawing.Color.Transparent
        Me._chkD_TOURNE_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkD_TOURNE_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkD_TOURNE_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkD_TOURNE.SetIndex(Me._chkD_TOURNE_0, CType(0, Short))
        Me._chkD_TOURNE_0.Location = New System.Drawing.Point(75, 36)
        Me._chkD_TOURNE_0.Name = "_chkD_TOURNE_0"
        Me._chkD_TOURNE_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkD_TOURNE_0.Size = New System.Drawing.Size(169, 18)
        Me._chkD_TOURNE_0.TabIndex = 21
        Me._chkD_TOURNE_0.Tag = "D_TOURNE_1"
        Me._chkD_TOURNE_0.Text = "tourner"
        Me._chkD_TOURNE_0.UseVisualStyleBackColor = False
        '
        '_cmbD_MAT_0
        '
        Me._cmbD_MAT_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbD_MAT_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbD_MAT_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbD_MAT_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbD_MAT_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbD_MAT.SetIndex(Me._cmbD_MAT_0, CType(0, Short))
        Me._cmbD_MAT_0.Location = New System.Drawing.Point(75, 88)
        Me._cmbD_MAT_0.Name = "_cmbD_MAT_0"
        Me._cmbD_MAT_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbD_MAT_0.Size = New System.Drawing.Size(193, 22)
        Me._cmbD_MAT_0.TabIndex = 16
        '
        '_txtDIAG_ANGLE_0
        '
        Me._txtDIAG_ANGLE_0.AcceptsReturn = True
        Me._txtDIAG_ANGLE_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtDIAG_ANGLE_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDIAG_ANGLE_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDIAG_ANGLE_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDIAG_ANGLE.SetIndex(Me._txtDIAG_ANGLE_0, CType(0, Short))
        Me._txtDIAG_ANGLE_0.Location = New System.Drawing.Point(155, 60)
        Me._txtDIAG_ANGLE_0.MaxLength = 0
        Me._txtDIAG_ANGLE_0.Name = "_txtDIAG_ANGLE_0"
        Me._txtDIAG_ANGLE_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDIAG_ANGLE_0.Size = New System.Drawing.Size(73, 20)
        Me._txtDIAG_ANGLE_0.TabIndex = 11
        Me._txtDIAG_ANGLE_0.Tag = "DIAG_ANGLE_1"
        '
        '_URTF_ROT_1
        '
        Me._URTF_ROT_1.AutoSize = True
        Me._URTF_ROT_1.BackColor = System.Drawing.Color.Transparent
        Me._URTF_ROT_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_ROT_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_ROT_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_ROT.SetIndex(Me._URTF_ROT_1, CType(1, Short))
        Me._URTF_ROT_1.Location = New System.Drawing.Point(235, 60)
        Me._URTF_ROT_1.Name = "_URTF_ROT_1"
        Me._URTF_ROT_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_ROT_1.Size = New System.Drawing.Size(60, 14)
        Me._URTF_ROT_1.TabIndex = 27
        Me._URTF_ROT_1.Text = "URTF_ROT"
        '
        '_imgDSEC_Moins_0
        '
        Me._imgDSEC_Moins_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDSEC_Moins.SetIndex(Me._imgDSEC_Moins_0, CType(0, Short))
        Me._imgDSEC_Moins_0.Location = New System.Drawing.Point(269, 12)
        Me._imgDSEC_Moins_0.Name = "_imgDSEC_Moins_0"
        Me._imgDSEC_Moins_0.Size = New System.Drawing.Size(17, 17)
        Me._imgDSEC_Moins_0.TabIndex = 28
        Me._imgDSEC_Moins_0.TabStop = False
        '
        '_imgDSEC_Plus_0
        '
        Me._imgDSEC_Plus_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDSEC_Plus.SetIndex(Me._imgDSEC_Plus_0, CType(0, Short))
        Me._imgDSEC_Plus_0.Location = New System.Drawing.Point(286, 12)
        Me._imgDSEC_Plus_0.Name = "_imgDSEC_Plus_0"
        Me._imgDSEC_Plus_0.Size = New System.Drawing.Size(17, 17)
        Me._imgDSEC_Plus_0.TabIndex = 29
        Me._imgDSEC_Plus_0.TabStop = False
        '
        '_imgEFFORTS_DIAG_0
        '
        Me._imgEFFORTS_DIAG_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEFFORTS_DIAG.SetIndex(Me._imgEFFORTS_DIAG_0, CType(0, Short))
        Me._imgEFFORTS_DIAG_0.Location = New System.Drawing.Point(328, 12)
        Me._imgEFFORTS_DIAG_0.Name = "_imgEFFORTS_DIAG_0"
        Me._imgEFFORTS_DIAG_0.Size = New System.Drawing.Size(25, 25)
        Me._imgEFFORTS_DIAG_0.TabIndex = 30
        Me._imgEFFORTS_DIAG_0.TabStop = False
        '
        '_lblDiag_Mat_0
        '
        Me._lblDiag_Mat_0.AutoSize = True
        Me._lblDiag_Mat_0.BackColor = System.Drawing.Color.Transparent
        Me._lblDiag_Mat_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDiag_Mat_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDiag_Mat_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiag_Mat.SetIndex(Me._lblDiag_Mat_0, CType(0, Short))
        Me._lblDiag_Mat_0.Location = New System.Drawing.Point(8, 91)
        Me._lblDiag_Mat_0.Name = "_lblDiag_Mat_0"
        Me._lblDiag_Mat_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDiag_Mat_0.Size = New System.Drawing.Size(62, 14)
        Me._lblDiag_Mat_0.TabIndex = 17
        Me._lblDiag_Mat_0.Text = "#-513#''mat"
        '
        '_lblDIAG_SECTION_0
        '
        Me._lblDIAG_SECTION_0.AutoSize = True
        Me._lblDIAG_SECTION_0.BackColor = System.Drawing.Color.Transparent
        Me._lblDIAG_SECTION_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDIAG_SECTION_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDIAG_SECTION_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDIAG_SECTION.SetIndex(Me._lblDIAG_SECTION_0, CType(0, Short))
        Me._lblDIAG_SECTION_0.Location = New System.Drawing.Point(8, 12)
        Me._lblDIAG_SECTION_0.Name = "_lblDIAG_SECTION_0"
        Me._lblDIAG_SECTION_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDIAG_SECTION_0.Size = New System.Drawing.Size(63, 14)
        Me._lblDIAG_SECTION_0.TabIndex = 8
        Me._lblDIAG_SECTION_0.Text = "#-548#''sec"
        '
        '_cmdD_SEC_0
        '
        Me._cmdD_SEC_0.BackColor = System.Drawing.Color.Transparent
        Me._cmdD_SEC_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._cmdD_SEC_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdD_SEC_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdD_SEC_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdD_SEC.SetIndex(Me._cmdD_SEC_0, CType(0, Short))
        Me._cmdD_SEC_0.Location = New System.Drawing.Point(75, 12)
        Me._cmdD_SEC_0.Name = "_cmdD_SEC_0"
        Me._cmdD_SEC_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdD_SEC_0.Size = New System.Drawing.Size(185, 17)
        Me._cmdD_SEC_0.TabIndex = 7
        Me._cmdD_SEC_0.Tag = "D_SECTION_1"
        '
        '_SSTab1_TabPage3
        '
        Me._SSTab1_TabPage3.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage3.Controls.Add(Me._cmdD_SEC_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._lblDIAG_SECTION_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._lblDIAG_ANGLE_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._lblDiag_Mat_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._imgEFFORTS_DIAG_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._imgDSEC_Plus_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._imgDSEC_Moins_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._URTF_ROT_2)
        Me._SSTab1_TabPage3.Controls.Add(Me._txtDIAG_ANGLE_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._cmbD_MAT_1)
        Me._SSTab1_TabPage3.Controls.Add(Me._chkD_TOURNE_1)
        Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(386, 224)
        Me._SSTab1_TabPage3.TabIndex = 3
        Me._SSTab1_TabPage3.Text = "#-778# 2''sec"
        Me._SSTab1_TabPage3.UseVisualStyleBackColor = True
        '
        '_cmdD_SEC_1
        '
        Me._cmdD_SEC_1.BackColor = System.Drawing.Color.Transparent
        Me._cmdD_SEC_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._cmdD_SEC_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdD_SEC_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdD_SEC_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdD_SEC.SetIndex(Me._cmdD_SEC_1, CType(1, Short))
        Me._cmdD_SEC_1.Location = New System.Drawing.Point(107, 16)
        Me._cmdD_SEC_1.Name = "_cmdD_SEC_1"
        Me._cmdD_SEC_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdD_SEC_1.Size = New System.Drawing.Size(185, 17)
        Me._cmdD_SEC_1.TabIndex = 9
        Me._cmdD_SEC_1.Tag = "DIAG_SECTION_1"
        '
        '_lblDIAG_SECTION_1
        '
        Me._lblDIAG_SECTION_1.AutoSize = True
        Me._lblDIAG_SECTION_1.BackColor = System.Drawing.Color.Transparent
        Me._lblDIAG_SECTION_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDIAG_SECTION_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDIAG_SECTION_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDIAG_SECTION.SetIndex(Me._lblDIAG_SECTION_1, CType(1, Short))
        Me._lblDIAG_SECTION_1.Location = New System.Drawing.Point(9, 17)
        Me._lblDIAG_SECTION_1.Name = "_lblDIAG_SECTION_1"
        Me._lblDIAG_SECTION_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDIAG_SECTION_1.Size = New System.Drawing.Size(63, 14)
        Me._lblDIAG_SECTION_1.TabIndex = 10
        Me._lblDIAG_SECTION_1.Text = "#-548#''sec"
        '
        '_lblDIAG_ANGLE_1
        '
        Me._lblDIAG_ANGLE_1.AutoSize = True
        Me._lblDIAG_ANGLE_1.BackColor = System.Drawing.Color.Transparent
        Me._lblDIAG_ANGLE_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDIAG_ANGLE_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDIAG_ANGLE_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDIAG_ANGLE.SetIndex(Me._lblDIAG_ANGLE_1, CType(1, Short))
        Me._lblDIAG_ANGLE_1.Location = New System.Drawing.Point(9, 68)
        Me._lblDIAG_ANGLE_1.Name = "_lblDIAG_ANGLE_1"
        Me._lblDIAG_ANGLE_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDIAG_ANGLE_1.Size = New System.Drawing.Size(92, 14)
        Me._lblDIAG_ANGLE_1.TabIndex = 13
        Me._lblDIAG_ANGLE_1.Text = "Angle / membrure"
        '
        '_lblDiag_Mat_1
        '
        Me._lblDiag_Mat_1.AutoSize = True
        Me._lblDiag_Mat_1.BackColor = System.Drawing.Color.Transparent
        Me._lblDiag_Mat_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDiag_Mat_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDiag_Mat_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiag_Mat.SetIndex(Me._lblDiag_Mat_1, CType(1, Short))
        Me._lblDiag_Mat_1.Location = New System.Drawing.Point(9, 94)
        Me._lblDiag_Mat_1.Name = "_lblDiag_Mat_1"
        Me._lblDiag_Mat_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDiag_Mat_1.Size = New System.Drawing.Size(62, 14)
        Me._lblDiag_Mat_1.TabIndex = 19
        Me._lblDiag_Mat_1.Text = "#-513#''mat"
        '
        '_imgEFFORTS_DIAG_1
        '
        Me._imgEFFORTS_DIAG_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEFFORTS_DIAG.SetIndex(Me._imgEFFORTS_DIAG_1, CType(1, Short))
        Me._imgEFFORTS_DIAG_1.Location = New System.Drawing.Point(352, 16)
        Me._imgEFFORTS_DIAG_1.Name = "_imgEFFORTS_DIAG_1"
        Me._imgEFFORTS_DIAG_1.Size = New System.Drawing.Size(25, 25)
        Me._imgEFFORTS_DIAG_1.TabIndex = 20
        Me._imgEFFORTS_DIAG_1.TabStop = False
        '
        '_imgDSEC_Plus_1
        '
        Me._imgDSEC_Plus_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDSEC_Plus.SetIndex(Me._imgDSEC_Plus_1, CType(1, Short))
        Me._imgDSEC_Plus_1.Location = New System.Drawing.Point(316, 16)
        Me._imgDSEC_Plus_1.Name = "_imgDSEC_Plus_1"
        Me._imgDSEC_Plus_1.Size = New System.Drawing.Size(17, 17)
        Me._imgDSEC_Plus_1.TabIndex = 21
        Me._imgDSEC_Plus_1.TabStop = False
        '
        '_imgDSEC_Moins_1
        '
        Me._imgDSEC_Moins_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDSEC_Moins.SetIndex(Me._imgDSEC_Moins_1, CType(1, Short))
        Me._imgDSEC_Moins_1.Location = New System.Drawing.Point(298, 16)
        Me._imgDSEC_Moins_1.Name = "_imgDSEC_Moins_1"
        Me._imgDSEC_Moins_1.Size = New System.Drawing.Size(17, 17)
        Me._imgDSEC_Moins_1.TabIndex = 22
        Me._imgDSEC_Moins_1.TabStop = False
        '
        '_URTF_ROT_2
        '
        Me._URTF_ROT_2.AutoSize = True
        Me._URTF_ROT_2.BackColor = System.Drawing.Color.Transparent
        Me._URTF_ROT_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._URTF_ROT_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._URTF_ROT_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.URTF_ROT.SetIndex(Me._URTF_ROT_2, CType(2, Short))
        Me._URTF_ROT_2.Location = New System.Drawing.Point(200, 68)
        Me._URTF_ROT_2.Name = "_URTF_ROT_2"
        Me._URTF_ROT_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._URTF_ROT_2.Size = New System.Drawing.Size(60, 14)
        Me._URTF_ROT_2.TabIndex = 28
        Me._URTF_ROT_2.Text = "URTF_ROT"
        '
        '_txtDIAG_ANGLE_1
        '
        Me._txtDIAG_ANGLE_1.AcceptsReturn = True
        Me._txtDIAG_ANGLE_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtDIAG_ANGLE_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDIAG_ANGLE_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDIAG_ANGLE_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDIAG_ANGLE.SetIndex(Me._txtDIAG_ANGLE_1, CType(1, Short))
        Me._txtDIAG_ANGLE_1.Location = New System.Drawing.Point(108, 65)
        Me._txtDIAG_ANGLE_1.MaxLength = 0
        Me._txtDIAG_ANGLE_1.Name = "_txtDIAG_ANGLE_1"
        Me._txtDIAG_ANGLE_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDIAG_ANGLE_1.Size = New System.Drawing.Size(73, 20)
        Me._txtDIAG_ANGLE_1.TabIndex = 12
        Me._txtDIAG_ANGLE_1.Tag = "DIAG_ANGLE_1"
        '
        '_cmbD_MAT_1
        '
        Me._cmbD_MAT_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbD_MAT_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbD_MAT_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbD_MAT_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbD_MAT_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbD_MAT.SetIndex(Me._cmbD_MAT_1, CType(1, Short))
        Me._cmbD_MAT_1.Location = New System.Drawing.Point(107, 91)
        Me._cmbD_MAT_1.Name = "_cmbD_MAT_1"
        Me._cmbD_MAT_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbD_MAT_1.Size = New System.Drawing.Size(193, 22)
        Me._cmbD_MAT_1.TabIndex = 18
        '
        '_chkD_TOURNE_1
        '
        Me._chkD_TOURNE_1.BackColor = System.Drawing.Color.Transparent
        Me._chkD_TOURNE_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkD_TOURNE_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkD_TOURNE_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkD_TOURNE.SetIndex(Me._chkD_TOURNE_1, CType(1, Short))
        Me._chkD_TOURNE_1.Location = New System.Drawing.Point(108, 40)
        Me._chkD_TOURNE_1.Name = "_chkD_TOURNE_1"
        Me._chkD_TOURNE_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkD_TOURNE_1.Size = New System.Drawing.Size(169, 21)
        Me._chkD_TOURNE_1.TabIndex = 22
        Me._chkD_TOURNE_1.Tag = "D_TOURNE_2"
        Me._chkD_TOURNE_1.Text = "tourner"
        Me._chkD_TOURNE_1.UseVisualStyleBackColor = False
        '
        '_SSTab1_TabPage4
        '
        Me._SSTab1_TabPage4.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage4.Controls.Add(Me.chkBL5_NoVerifElément)
        Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
        Me._SSTab1_TabPage4.Size = New System.Drawing.Size(386, 224)
        Me._SSTab1_TabPage4.TabIndex = 4
        Me._SSTab1_TabPage4.Text = "Calcul"
        Me._SSTab1_TabPage4.UseVisualStyleBackColor = True
        '
        'chkBL5_NoVerifElément
        '
        Me.chkBL5_NoVerifElément.BackColor = System.Drawing.Color.Transparent
        Me.chkBL5_NoVerifElément.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBL5_NoVerifElément.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBL5_NoVerifElément.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL5_NoVerifElément.Location = New System.Drawing.Point(8, 20)
        Me.chkBL5_NoVerifElément.Name = "chkBL5_NoVerifElément"
        Me.chkBL5_NoVerifElément.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBL5_NoVerifElément.Size = New System.Drawing.Size(289, 17)
        Me.chkBL5_NoVerifElément.TabIndex = 39
        Me.chkBL5_NoVerifElément.Text = "ne pas vérifier la section des barres"
        Me.chkBL5_NoVerifElément.UseVisualStyleBackColor = False
        '
        'imgSAVE
        '
        Me.imgSAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSAVE.Location = New System.Drawing.Point(144, 8)
        Me.imgSAVE.Name = "imgSAVE"
        Me.imgSAVE.Size = New System.Drawing.Size(25, 17)
        Me.imgSAVE.TabIndex = 1
        Me.imgSAVE.TabStop = False
        '
        'imgTRACER
        '
        Me.imgTRACER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTRACER.Location = New System.Drawing.Point(184, 8)
        Me.imgTRACER.Name = "imgTRACER"
        Me.imgTRACER.Size = New System.Drawing.Size(17, 17)
        Me.imgTRACER.TabIndex = 2
        Me.imgTRACER.TabStop = False
        '
        'imgDISP
        '
        Me.imgDISP.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDISP.Location = New System.Drawing.Point(304, 8)
        Me.imgDISP.Name = "imgDISP"
        Me.imgDISP.Size = New System.Drawing.Size(25, 25)
        Me.imgDISP.TabIndex = 3
        Me.imgDISP.TabStop = False
        '
        'imgAttache
        '
        Me.imgAttache.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAttache.Location = New System.Drawing.Point(0, 0)
        Me.imgAttache.Name = "imgAttache"
        Me.imgAttache.Size = New System.Drawing.Size(17, 17)
        Me.imgAttache.TabIndex = 4
        Me.imgAttache.TabStop = False
        '
        'imgNOTE
        '
        Me.imgNOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTE.Location = New System.Drawing.Point(256, 8)
        Me.imgNOTE.Name = "imgNOTE"
        Me.imgNOTE.Size = New System.Drawing.Size(25, 25)
        Me.imgNOTE.TabIndex = 5
        Me.imgNOTE.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(216, 8)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 6
        Me.imgAIDE.TabStop = False
        '
        'imgAPPLIQUER
        '
        Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAPPLIQUER.Location = New System.Drawing.Point(104, 8)
        Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
        Me.imgAPPLIQUER.Size = New System.Drawing.Size(25, 25)
        Me.imgAPPLIQUER.TabIndex = 7
        Me.imgAPPLIQUER.TabStop = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(56, 8)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 8
        Me.imgVALIDER.TabStop = False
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
        'BL05
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(395, 290)
        Me.ControlBox = False
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.imgSAVE)
        Me.Controls.Add(Me.imgTRACER)
        Me.Controls.Add(Me.imgDISP)
        Me.Controls.Add(Me.imgAttache)
        Me.Controls.Add(Me.imgNOTE)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgAPPLIQUER)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgQUIT)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "BL05"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tag = "BL5"
        Me.Text = "Attaches de tubes"
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._SSTab1_TabPage0.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._SSTab1_TabPage1.PerformLayout()
        CType(Me.imgPSEC_PLUS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPSEC_Moins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEFFORTS_MEMB, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me._SSTab1_TabPage2.PerformLayout()
        CType(Me._imgDSEC_Moins_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgDSEC_Plus_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgEFFORTS_DIAG_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me._SSTab1_TabPage3.PerformLayout()
        CType(Me._imgEFFORTS_DIAG_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgDSEC_Plus_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._imgDSEC_Moins_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage4.ResumeLayout(False)
        CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTRACER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDISP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAttache, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.URTF_ROT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkD_TOURNE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbD_MAT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdD_SEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDSEC_Moins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDSEC_Plus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEFFORTS_DIAG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDIAG_ANGLE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDIAG_SECTION, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDiag_Mat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDIAG_ANGLE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
