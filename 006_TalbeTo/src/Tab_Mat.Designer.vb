<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Tab_Mat
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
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
    Public WithEvents cmbExport As System.Windows.Forms.ComboBox
    Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Public WithEvents ListView1 As System.Windows.Forms.ListView
    Public WithEvents lblExport As System.Windows.Forms.Label
    Public WithEvents imgEDIT As System.Windows.Forms.PictureBox
    Public WithEvents imgSUPPRIMER As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgNOUVEAU As System.Windows.Forms.PictureBox
    Public WithEvents lblFicMat As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents imgPROP As System.Windows.Forms.PictureBox
    Public WithEvents ImgQuitter As System.Windows.Forms.PictureBox
    '
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.cmbExport = New System.Windows.Forms.ComboBox
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip
        Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.lblExport = New System.Windows.Forms.Label
        Me.imgEDIT = New System.Windows.Forms.PictureBox
        Me.imgSUPPRIMER = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgNOUVEAU = New System.Windows.Forms.PictureBox
        Me.lblFicMat = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.imgPROP = New System.Windows.Forms.PictureBox
        Me.ImgQuitter = New System.Windows.Forms.PictureBox
        Me.mnuTout_Prix = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTout_PrixMultiplier = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTout_PrixSauver = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTout_PrixCharger = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile_Import = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_File_Import_Normal = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_File_Import_Encrypted = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFichier_NUL1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuImport_Prof_FL2ML = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_consult_PROF_SUIV = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFichier_NUL2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFic_Quitter = New System.Windows.Forms.ToolStripMenuItem
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFILE = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMAT_New = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMAT_quit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelec = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelec_Prop = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSELEC_Mask = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSELEC_Mask_No = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSELEC_Mask_Yes = New System.Windows.Forms.ToolStripMenuItem
        Me.mnusSEL_COLOR = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuSEL_C_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSelection_Isoler = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelection_IsolerType = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuSelection_IsolerType_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelection_Ajouter = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelection_AjouterType = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuSelection_AjouterType_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelection_Enlever = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelection_EnleverType = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuSelection_EnleverType_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelection_Inverser = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuALL = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuALL_modify = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuALL_Mask_No = New System.Windows.Forms.ToolStripMenuItem
        Me.mnusALL_COLOR = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuALL_C_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuALL_Steel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuALL_Steel_Modify = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuALL_Timber = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuALL_Timber_Modify = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuALL_Concrete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuALL_Concrete_Modify = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuALL_unknown = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuALL_unknown_Modify = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusBar1.SuspendLayout()
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSUPPRIMER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNOUVEAU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbExport
        '
        Me.cmbExport.BackColor = System.Drawing.SystemColors.Window
        Me.cmbExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbExport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExport.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbExport.Location = New System.Drawing.Point(448, 0)
        Me.cmbExport.Name = "cmbExport"
        Me.cmbExport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbExport.Size = New System.Drawing.Size(153, 22)
        Me.cmbExport.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cmbExport, "Fichier de syntaxe pour export")
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 486)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(711, 22)
        Me.StatusBar1.TabIndex = 3
        '
        '_StatusBar1_Panel1
        '
        Me._StatusBar1_Panel1.AutoSize = False
        Me._StatusBar1_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar1_Panel1.Name = "_StatusBar1_Panel1"
        Me._StatusBar1_Panel1.Size = New System.Drawing.Size(96, 22)
        Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.SystemColors.Window
        Me.ListView1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListView1.FullRowSelect = True
        Me.ListView1.Location = New System.Drawing.Point(120, 280)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(169, 121)
        Me.ListView1.TabIndex = 2
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'lblExport
        '
        Me.lblExport.AutoSize = True
        Me.lblExport.BackColor = System.Drawing.Color.Transparent
        Me.lblExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblExport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExport.Location = New System.Drawing.Point(376, 7)
        Me.lblExport.Name = "lblExport"
        Me.lblExport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExport.Size = New System.Drawing.Size(154, 14)
        Me.lblExport.TabIndex = 5
        Me.lblExport.Text = "Fichier d'alias pour exportation"
        Me.lblExport.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'imgEDIT
        '
        Me.imgEDIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEDIT.Location = New System.Drawing.Point(304, 40)
        Me.imgEDIT.Name = "imgEDIT"
        Me.imgEDIT.Size = New System.Drawing.Size(33, 25)
        Me.imgEDIT.TabIndex = 6
        Me.imgEDIT.TabStop = False
        '
        'imgSUPPRIMER
        '
        Me.imgSUPPRIMER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSUPPRIMER.Location = New System.Drawing.Point(200, 48)
        Me.imgSUPPRIMER.Name = "imgSUPPRIMER"
        Me.imgSUPPRIMER.Size = New System.Drawing.Size(17, 17)
        Me.imgSUPPRIMER.TabIndex = 7
        Me.imgSUPPRIMER.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(235, 48)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(17, 25)
        Me.imgAIDE.TabIndex = 8
        Me.imgAIDE.TabStop = False
        '
        'imgNOUVEAU
        '
        Me.imgNOUVEAU.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOUVEAU.Location = New System.Drawing.Point(128, 40)
        Me.imgNOUVEAU.Name = "imgNOUVEAU"
        Me.imgNOUVEAU.Size = New System.Drawing.Size(25, 25)
        Me.imgNOUVEAU.TabIndex = 9
        Me.imgNOUVEAU.TabStop = False
        '
        'lblFicMat
        '
        Me.lblFicMat.AutoSize = True
        Me.lblFicMat.BackColor = System.Drawing.Color.Transparent
        Me.lblFicMat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFicMat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFicMat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFicMat.Location = New System.Drawing.Point(280, 8)
        Me.lblFicMat.Name = "lblFicMat"
        Me.lblFicMat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFicMat.Size = New System.Drawing.Size(39, 14)
        Me.lblFicMat.TabIndex = 1
        Me.lblFicMat.Text = "Label2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(232, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(42, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Fichier:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'imgPROP
        '
        Me.imgPROP.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPROP.Location = New System.Drawing.Point(54, 40)
        Me.imgPROP.Name = "imgPROP"
        Me.imgPROP.Size = New System.Drawing.Size(25, 25)
        Me.imgPROP.TabIndex = 10
        Me.imgPROP.TabStop = False
        '
        'ImgQuitter
        '
        Me.ImgQuitter.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgQuitter.Location = New System.Drawing.Point(12, 40)
        Me.ImgQuitter.Name = "ImgQuitter"
        Me.ImgQuitter.Size = New System.Drawing.Size(25, 25)
        Me.ImgQuitter.TabIndex = 11
        Me.ImgQuitter.TabStop = False
        '
        'mnuTout_Prix
        '
        Me.mnuTout_Prix.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTout_PrixMultiplier, Me.mnuTout_PrixSauver, Me.mnuTout_PrixCharger})
        Me.mnuTout_Prix.Name = "mnuTout_Prix"
        Me.mnuTout_Prix.Size = New System.Drawing.Size(267, 22)
        Me.mnuTout_Prix.Text = "#-797#''Prix"
        '
        'mnuTout_PrixMultiplier
        '
        Me.mnuTout_PrixMultiplier.Name = "mnuTout_PrixMultiplier"
        Me.mnuTout_PrixMultiplier.Size = New System.Drawing.Size(144, 22)
        Me.mnuTout_PrixMultiplier.Text = "&Multiplier"
        '
        'mnuTout_PrixSauver
        '
        Me.mnuTout_PrixSauver.Name = "mnuTout_PrixSauver"
        Me.mnuTout_PrixSauver.Size = New System.Drawing.Size(144, 22)
        Me.mnuTout_PrixSauver.Text = "&Sauver sous"
        '
        'mnuTout_PrixCharger
        '
        Me.mnuTout_PrixCharger.Name = "mnuTout_PrixCharger"
        Me.mnuTout_PrixCharger.Size = New System.Drawing.Size(144, 22)
        Me.mnuTout_PrixCharger.Text = "&Charger"
        '
        'mnuFile_Import
        '
        Me.mnuFile_Import.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_File_Import_Normal, Me.mnu_File_Import_Encrypted})
        Me.mnuFile_Import.Name = "mnuFile_Import"
        Me.mnuFile_Import.Size = New System.Drawing.Size(267, 22)
        Me.mnuFile_Import.Text = "Import"
        '
        'mnu_File_Import_Normal
        '
        Me.mnu_File_Import_Normal.Name = "mnu_File_Import_Normal"
        Me.mnu_File_Import_Normal.Size = New System.Drawing.Size(128, 22)
        Me.mnu_File_Import_Normal.Text = "Normal"
        '
        'mnu_File_Import_Encrypted
        '
        Me.mnu_File_Import_Encrypted.Name = "mnu_File_Import_Encrypted"
        Me.mnu_File_Import_Encrypted.Size = New System.Drawing.Size(128, 22)
        Me.mnu_File_Import_Encrypted.Text = "Encrypté"
        '
        'mnuFichier_NUL1
        '
        Me.mnuFichier_NUL1.Name = "mnuFichier_NUL1"
        Me.mnuFichier_NUL1.Size = New System.Drawing.Size(264, 6)
        '
        'mnuImport_Prof_FL2ML
        '
        Me.mnuImport_Prof_FL2ML.Name = "mnuImport_Prof_FL2ML"
        Me.mnuImport_Prof_FL2ML.Size = New System.Drawing.Size(267, 22)
        Me.mnuImport_Prof_FL2ML.Text = "conversion profilés EFFEL->MELODY"
        '
        'mnu_consult_PROF_SUIV
        '
        Me.mnu_consult_PROF_SUIV.Name = "mnu_consult_PROF_SUIV"
        Me.mnu_consult_PROF_SUIV.Size = New System.Drawing.Size(267, 22)
        Me.mnu_consult_PROF_SUIV.Text = "enchainement de gammes"
        '
        'mnuFichier_NUL2
        '
        Me.mnuFichier_NUL2.Name = "mnuFichier_NUL2"
        Me.mnuFichier_NUL2.Size = New System.Drawing.Size(264, 6)
        '
        'mnuFic_Quitter
        '
        Me.mnuFic_Quitter.Name = "mnuFic_Quitter"
        Me.mnuFic_Quitter.Size = New System.Drawing.Size(267, 22)
        Me.mnuFic_Quitter.Text = "#-591#''Quit"
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFILE, Me.mnuSelec, Me.mnuALL})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(711, 24)
        Me.MainMenu1.TabIndex = 12
        '
        'mnuFILE
        '
        Me.mnuFILE.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMAT_New, Me.mnuMAT_quit})
        Me.mnuFILE.Name = "mnuFILE"
        Me.mnuFILE.Size = New System.Drawing.Size(67, 20)
        Me.mnuFILE.Text = "Materiaux"
        '
        'mnuMAT_New
        '
        Me.mnuMAT_New.Name = "mnuMAT_New"
        Me.mnuMAT_New.Size = New System.Drawing.Size(147, 22)
        Me.mnuMAT_New.Text = "Nouveau"
        '
        'mnuMAT_quit
        '
        Me.mnuMAT_quit.Name = "mnuMAT_quit"
        Me.mnuMAT_quit.Size = New System.Drawing.Size(147, 22)
        Me.mnuMAT_quit.Text = "#-591#''Quit"
        '
        'mnuSelec
        '
        Me.mnuSelec.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelec_Prop, Me.mnuSELEC_Mask, Me.mnusSEL_COLOR, Me.ToolStripSeparator1, Me.mnuSelection_Isoler, Me.mnuSelection_Ajouter, Me.mnuSelection_Enlever, Me.mnuSelection_Inverser})
        Me.mnuSelec.Name = "mnuSelec"
        Me.mnuSelec.Size = New System.Drawing.Size(104, 20)
        Me.mnuSelec.Text = "#-446#''Sélection"
        '
        'mnuSelec_Prop
        '
        Me.mnuSelec_Prop.Name = "mnuSelec_Prop"
        Me.mnuSelec_Prop.Size = New System.Drawing.Size(169, 22)
        Me.mnuSelec_Prop.Text = "Modifier"
        '
        'mnuSELEC_Mask
        '
        Me.mnuSELEC_Mask.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSELEC_Mask_No, Me.mnuSELEC_Mask_Yes})
        Me.mnuSELEC_Mask.Name = "mnuSELEC_Mask"
        Me.mnuSELEC_Mask.Size = New System.Drawing.Size(169, 22)
        Me.mnuSELEC_Mask.Text = "#-435#''Mask"
        '
        'mnuSELEC_Mask_No
        '
        Me.mnuSELEC_Mask_No.Name = "mnuSELEC_Mask_No"
        Me.mnuSELEC_Mask_No.Size = New System.Drawing.Size(144, 22)
        Me.mnuSELEC_Mask_No.Text = "#-673#''No"
        '
        'mnuSELEC_Mask_Yes
        '
        Me.mnuSELEC_Mask_Yes.Name = "mnuSELEC_Mask_Yes"
        Me.mnuSELEC_Mask_Yes.Size = New System.Drawing.Size(144, 22)
        Me.mnuSELEC_Mask_Yes.Text = "#-674#''Yes"
        '
        'mnusSEL_COLOR
        '
        Me.mnusSEL_COLOR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuSEL_C_0})
        Me.mnusSEL_COLOR.Name = "mnusSEL_COLOR"
        Me.mnusSEL_COLOR.Size = New System.Drawing.Size(169, 22)
        Me.mnusSEL_COLOR.Text = "#-489#''Couleurs"
        '
        '_mnuSEL_C_0
        '
        Me._mnuSEL_C_0.Name = "_mnuSEL_C_0"
        Me._mnuSEL_C_0.Size = New System.Drawing.Size(149, 22)
        Me._mnuSEL_C_0.Text = "mnuSEL_C(0)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(166, 6)
        '
        'mnuSelection_Isoler
        '
        Me.mnuSelection_Isoler.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelection_IsolerType})
        Me.mnuSelection_Isoler.Name = "mnuSelection_Isoler"
        Me.mnuSelection_Isoler.Size = New System.Drawing.Size(169, 22)
        Me.mnuSelection_Isoler.Text = "Isoler"
        '
        'mnuSelection_IsolerType
        '
        Me.mnuSelection_IsolerType.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuSelection_IsolerType_0})
        Me.mnuSelection_IsolerType.Name = "mnuSelection_IsolerType"
        Me.mnuSelection_IsolerType.Size = New System.Drawing.Size(107, 22)
        Me.mnuSelection_IsolerType.Text = "type"
        '
        '_mnuSelection_IsolerType_0
        '
        Me._mnuSelection_IsolerType_0.Name = "_mnuSelection_IsolerType_0"
        Me._mnuSelection_IsolerType_0.Size = New System.Drawing.Size(219, 22)
        Me._mnuSelection_IsolerType_0.Text = "mnuSelection_IsolerType(0)"
        '
        'mnuSelection_Ajouter
        '
        Me.mnuSelection_Ajouter.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelection_AjouterType})
        Me.mnuSelection_Ajouter.Name = "mnuSelection_Ajouter"
        Me.mnuSelection_Ajouter.Size = New System.Drawing.Size(169, 22)
        Me.mnuSelection_Ajouter.Text = "Ajouter"
        '
        'mnuSelection_AjouterType
        '
        Me.mnuSelection_AjouterType.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuSelection_AjouterType_0})
        Me.mnuSelection_AjouterType.Name = "mnuSelection_AjouterType"
        Me.mnuSelection_AjouterType.Size = New System.Drawing.Size(109, 22)
        Me.mnuSelection_AjouterType.Text = "Type"
        '
        '_mnuSelection_AjouterType_0
        '
        Me._mnuSelection_AjouterType_0.Name = "_mnuSelection_AjouterType_0"
        Me._mnuSelection_AjouterType_0.Size = New System.Drawing.Size(228, 22)
        Me._mnuSelection_AjouterType_0.Text = "mnuSelection_AjouterType(0)"
        '
        'mnuSelection_Enlever
        '
        Me.mnuSelection_Enlever.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelection_EnleverType})
        Me.mnuSelection_Enlever.Name = "mnuSelection_Enlever"
        Me.mnuSelection_Enlever.Size = New System.Drawing.Size(169, 22)
        Me.mnuSelection_Enlever.Text = "Enlever"
        '
        'mnuSelection_EnleverType
        '
        Me.mnuSelection_EnleverType.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuSelection_EnleverType_0})
        Me.mnuSelection_EnleverType.Name = "mnuSelection_EnleverType"
        Me.mnuSelection_EnleverType.Size = New System.Drawing.Size(109, 22)
        Me.mnuSelection_EnleverType.Text = "Type"
        '
        '_mnuSelection_EnleverType_0
        '
        Me._mnuSelection_EnleverType_0.Name = "_mnuSelection_EnleverType_0"
        Me._mnuSelection_EnleverType_0.Size = New System.Drawing.Size(228, 22)
        Me._mnuSelection_EnleverType_0.Text = "mnuSelection_EnleverType(0)"
        '
        'mnuSelection_Inverser
        '
        Me.mnuSelection_Inverser.Name = "mnuSelection_Inverser"
        Me.mnuSelection_Inverser.Size = New System.Drawing.Size(169, 22)
        Me.mnuSelection_Inverser.Text = "Inverser"
        '
        'mnuALL
        '
        Me.mnuALL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuALL_modify, Me.ToolStripMenuItem11, Me.mnusALL_COLOR, Me.ToolStripSeparator2, Me.mnuALL_Steel, Me.mnuALL_Timber, Me.mnuALL_Concrete, Me.mnuALL_unknown})
        Me.mnuALL.Name = "mnuALL"
        Me.mnuALL.Size = New System.Drawing.Size(71, 20)
        Me.mnuALL.Text = "#-472#''all"
        '
        'mnuALL_modify
        '
        Me.mnuALL_modify.Name = "mnuALL_modify"
        Me.mnuALL_modify.Size = New System.Drawing.Size(169, 22)
        Me.mnuALL_modify.Text = "Modifier"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuALL_Mask_No})
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(169, 22)
        Me.ToolStripMenuItem11.Text = "#-435#''mask"
        '
        'mnuALL_Mask_No
        '
        Me.mnuALL_Mask_No.Name = "mnuALL_Mask_No"
        Me.mnuALL_Mask_No.Size = New System.Drawing.Size(140, 22)
        Me.mnuALL_Mask_No.Text = "#-673#''No"
        '
        'mnusALL_COLOR
        '
        Me.mnusALL_COLOR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuALL_C_0})
        Me.mnusALL_COLOR.Name = "mnusALL_COLOR"
        Me.mnusALL_COLOR.Size = New System.Drawing.Size(169, 22)
        Me.mnusALL_COLOR.Text = "#-489#''Couleurs"
        '
        '_mnuALL_C_0
        '
        Me._mnuALL_C_0.Name = "_mnuALL_C_0"
        Me._mnuALL_C_0.Size = New System.Drawing.Size(149, 22)
        Me._mnuALL_C_0.Text = "mnuALL_C(0)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(166, 6)
        '
        'mnuALL_Steel
        '
        Me.mnuALL_Steel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuALL_Steel_Modify})
        Me.mnuALL_Steel.Name = "mnuALL_Steel"
        Me.mnuALL_Steel.Size = New System.Drawing.Size(169, 22)
        Me.mnuALL_Steel.Text = "Métal"
        '
        'mnuALL_Steel_Modify
        '
        Me.mnuALL_Steel_Modify.Name = "mnuALL_Steel_Modify"
        Me.mnuALL_Steel_Modify.Size = New System.Drawing.Size(152, 22)
        Me.mnuALL_Steel_Modify.Text = "Modifier"
        '
        'mnuALL_Timber
        '
        Me.mnuALL_Timber.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuALL_Timber_Modify})
        Me.mnuALL_Timber.Name = "mnuALL_Timber"
        Me.mnuALL_Timber.Size = New System.Drawing.Size(169, 22)
        Me.mnuALL_Timber.Text = "Bois"
        '
        'mnuALL_Timber_Modify
        '
        Me.mnuALL_Timber_Modify.Name = "mnuALL_Timber_Modify"
        Me.mnuALL_Timber_Modify.Size = New System.Drawing.Size(123, 22)
        Me.mnuALL_Timber_Modify.Text = "Modifier"
        '
        'mnuALL_Concrete
        '
        Me.mnuALL_Concrete.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuALL_Concrete_Modify})
        Me.mnuALL_Concrete.Name = "mnuALL_Concrete"
        Me.mnuALL_Concrete.Size = New System.Drawing.Size(169, 22)
        Me.mnuALL_Concrete.Text = "Béton"
        '
        'mnuALL_Concrete_Modify
        '
        Me.mnuALL_Concrete_Modify.Name = "mnuALL_Concrete_Modify"
        Me.mnuALL_Concrete_Modify.Size = New System.Drawing.Size(123, 22)
        Me.mnuALL_Concrete_Modify.Text = "Modifier"
        '
        'mnuALL_unknown
        '
        Me.mnuALL_unknown.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuALL_unknown_Modify})
        Me.mnuALL_unknown.Name = "mnuALL_unknown"
        Me.mnuALL_unknown.Size = New System.Drawing.Size(169, 22)
        Me.mnuALL_unknown.Text = "autre"
        '
        'mnuALL_unknown_Modify
        '
        Me.mnuALL_unknown_Modify.Name = "mnuALL_unknown_Modify"
        Me.mnuALL_unknown_Modify.Size = New System.Drawing.Size(152, 22)
        Me.mnuALL_unknown_Modify.Text = "Modifier"
        '
        'Tab_Mat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(711, 508)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.cmbExport)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.lblExport)
        Me.Controls.Add(Me.imgEDIT)
        Me.Controls.Add(Me.imgSUPPRIMER)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgNOUVEAU)
        Me.Controls.Add(Me.lblFicMat)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.imgPROP)
        Me.Controls.Add(Me.ImgQuitter)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(33, 97)
        Me.MinimizeBox = False
        Me.Name = "Tab_Mat"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "TAB_MAT"
        Me.Text = "Fichier/Consulter/Matériaux"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSUPPRIMER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNOUVEAU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents mnuTout_Prix As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTout_PrixMultiplier As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTout_PrixSauver As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTout_PrixCharger As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile_Import As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_File_Import_Normal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_File_Import_Encrypted As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFichier_NUL1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuImport_Prof_FL2ML As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_consult_PROF_SUIV As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFichier_NUL2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFic_Quitter As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents mnuFILE As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuMAT_quit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSelec As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSelec_Prop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSELEC_Mask As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSELEC_Mask_No As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSELEC_Mask_Yes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuALL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuALL_Mask_No As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusSEL_COLOR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mnuSEL_C_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusALL_COLOR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mnuALL_C_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMAT_New As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSelection_Isoler As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSelection_IsolerType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSelection_Ajouter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSelection_Enlever As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mnuSelection_IsolerType_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSelection_AjouterType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mnuSelection_AjouterType_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSelection_EnleverType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mnuSelection_EnleverType_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSelection_Inverser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuALL_modify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuALL_Steel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuALL_Steel_Modify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuALL_Timber As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuALL_Concrete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuALL_Timber_Modify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuALL_Concrete_Modify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuALL_unknown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuALL_unknown_Modify As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
