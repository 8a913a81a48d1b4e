<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tab_Prf_Gam
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents mnuTout_PrixMultiplier As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTout_PrixSauver As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTout_PrixCharger As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTout_Prix As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile_Import As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFichier_NUL1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuImport_Prof_FL2ML As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_consult_PROF_SUIV As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFichier_NUL2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFic_Quitter As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFic As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSelec_Prop As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSelec_Ouvrir As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSelec_PrixSauver As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSelec_PrixCharger As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSelec_PrixMultiplier As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSelec_Prix As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSelec As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents cmbExport As System.Windows.Forms.ComboBox
    Public WithEvents cmbAffichage As System.Windows.Forms.ComboBox
    Public WithEvents cmbDS1 As System.Windows.Forms.ComboBox
    Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Public WithEvents ListView1 As System.Windows.Forms.ListView
    Public cdlIMPORTOpen As System.Windows.Forms.OpenFileDialog
    Public cdlIMPORTSave As System.Windows.Forms.SaveFileDialog
    Public cdlIMPORTFont As System.Windows.Forms.FontDialog
    Public cdlIMPORTColor As System.Windows.Forms.ColorDialog
    Public cdlIMPORTPrint As System.Windows.Forms.PrintDialog
    Public WithEvents imgEDIT As System.Windows.Forms.PictureBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgPROP As System.Windows.Forms.PictureBox
    Public WithEvents imgTAB As System.Windows.Forms.PictureBox
    Public WithEvents ImgQuitter As System.Windows.Forms.PictureBox
    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmbExport = New System.Windows.Forms.ComboBox()
        Me.cmbAffichage = New System.Windows.Forms.ComboBox()
        Me.imgEDIT = New System.Windows.Forms.PictureBox()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFic = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_Prix = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_PrixMultiplier = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_PrixSauver = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTout_PrixCharger = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFile_Import = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_File_Import_Normal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_File_Import_Encrypted = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFichier_NUL1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuImport_Prof_FL2ML = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_consult_PROF_SUIV = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFichier_NUL2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFic_Quitter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSelec = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSelec_Prop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSelec_Ouvrir = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSelec_Prix = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSelec_PrixSauver = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSelec_PrixCharger = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSelec_PrixMultiplier = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSELEC_Mask = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSELEC_Mask_No = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSELEC_Mask_Yes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusSEL_COLOR = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuSEL_C_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuALL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuALL_Mask_No = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuALL_Obsolete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuALL_Obsolete_No = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusALL_COLOR = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuALL_C_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmbDS1 = New System.Windows.Forms.ComboBox()
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
        Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.cdlIMPORTOpen = New System.Windows.Forms.OpenFileDialog()
        Me.cdlIMPORTSave = New System.Windows.Forms.SaveFileDialog()
        Me.cdlIMPORTFont = New System.Windows.Forms.FontDialog()
        Me.cdlIMPORTColor = New System.Windows.Forms.ColorDialog()
        Me.cdlIMPORTPrint = New System.Windows.Forms.PrintDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.imgAIDE = New System.Windows.Forms.PictureBox()
        Me.imgPROP = New System.Windows.Forms.PictureBox()
        Me.imgTAB = New System.Windows.Forms.PictureBox()
        Me.ImgQuitter = New System.Windows.Forms.PictureBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuALL_doublons = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.StatusBar1.SuspendLayout()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTAB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbExport
        '
        Me.cmbExport.BackColor = System.Drawing.SystemColors.Window
        Me.cmbExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbExport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExport.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbExport.Location = New System.Drawing.Point(632, 24)
        Me.cmbExport.Name = "cmbExport"
        Me.cmbExport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbExport.Size = New System.Drawing.Size(169, 22)
        Me.cmbExport.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cmbExport, "Fichier de syntaxe pour export")
        '
        'cmbAffichage
        '
        Me.cmbAffichage.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAffichage.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbAffichage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAffichage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAffichage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbAffichage.Location = New System.Drawing.Point(456, 24)
        Me.cmbAffichage.Name = "cmbAffichage"
        Me.cmbAffichage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbAffichage.Size = New System.Drawing.Size(169, 22)
        Me.cmbAffichage.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cmbAffichage, "Fichier de syntaxe pour affichage")
        '
        'imgEDIT
        '
        Me.imgEDIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEDIT.Location = New System.Drawing.Point(96, 24)
        Me.imgEDIT.Name = "imgEDIT"
        Me.imgEDIT.Size = New System.Drawing.Size(25, 25)
        Me.imgEDIT.TabIndex = 6
        Me.imgEDIT.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgEDIT, "Edition RTF: G=tout, D=sélection")
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFic, Me.mnuSelec, Me.mnuALL})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(812, 24)
        Me.MainMenu1.TabIndex = 11
        '
        'mnuFic
        '
        Me.mnuFic.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTout_Prix, Me.mnuFile_Import, Me.mnuFichier_NUL1, Me.mnuImport_Prof_FL2ML, Me.mnu_consult_PROF_SUIV, Me.mnuFichier_NUL2, Me.mnuFic_Quitter})
        Me.mnuFic.Name = "mnuFic"
        Me.mnuFic.Size = New System.Drawing.Size(54, 20)
        Me.mnuFic.Text = "&Fichier"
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
        Me.mnuTout_PrixMultiplier.Size = New System.Drawing.Size(136, 22)
        Me.mnuTout_PrixMultiplier.Text = "&Multiplier"
        '
        'mnuTout_PrixSauver
        '
        Me.mnuTout_PrixSauver.Name = "mnuTout_PrixSauver"
        Me.mnuTout_PrixSauver.Size = New System.Drawing.Size(136, 22)
        Me.mnuTout_PrixSauver.Text = "&Sauver sous"
        '
        'mnuTout_PrixCharger
        '
        Me.mnuTout_PrixCharger.Name = "mnuTout_PrixCharger"
        Me.mnuTout_PrixCharger.Size = New System.Drawing.Size(136, 22)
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
        Me.mnu_File_Import_Normal.Size = New System.Drawing.Size(120, 22)
        Me.mnu_File_Import_Normal.Text = "Normal"
        '
        'mnu_File_Import_Encrypted
        '
        Me.mnu_File_Import_Encrypted.Name = "mnu_File_Import_Encrypted"
        Me.mnu_File_Import_Encrypted.Size = New System.Drawing.Size(120, 22)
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
        'mnuSelec
        '
        Me.mnuSelec.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelec_Prop, Me.mnuSelec_Ouvrir, Me.mnuSelec_Prix, Me.mnuSELEC_Mask, Me.mnusSEL_COLOR})
        Me.mnuSelec.Name = "mnuSelec"
        Me.mnuSelec.Size = New System.Drawing.Size(110, 20)
        Me.mnuSelec.Text = "#-446#''Sélection"
        '
        'mnuSelec_Prop
        '
        Me.mnuSelec_Prop.Name = "mnuSelec_Prop"
        Me.mnuSelec_Prop.Size = New System.Drawing.Size(170, 22)
        Me.mnuSelec_Prop.Text = "#-461#''Propriétés"
        '
        'mnuSelec_Ouvrir
        '
        Me.mnuSelec_Ouvrir.Name = "mnuSelec_Ouvrir"
        Me.mnuSelec_Ouvrir.Size = New System.Drawing.Size(170, 22)
        Me.mnuSelec_Ouvrir.Text = "#-497#''Ouvrir"
        '
        'mnuSelec_Prix
        '
        Me.mnuSelec_Prix.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelec_PrixSauver, Me.mnuSelec_PrixCharger, Me.mnuSelec_PrixMultiplier})
        Me.mnuSelec_Prix.Name = "mnuSelec_Prix"
        Me.mnuSelec_Prix.Size = New System.Drawing.Size(170, 22)
        Me.mnuSelec_Prix.Text = "#-797#''Prix"
        '
        'mnuSelec_PrixSauver
        '
        Me.mnuSelec_PrixSauver.Name = "mnuSelec_PrixSauver"
        Me.mnuSelec_PrixSauver.Size = New System.Drawing.Size(136, 22)
        Me.mnuSelec_PrixSauver.Text = "&Sauver sous"
        Me.mnuSelec_PrixSauver.Visible = False
        '
        'mnuSelec_PrixCharger
        '
        Me.mnuSelec_PrixCharger.Name = "mnuSelec_PrixCharger"
        Me.mnuSelec_PrixCharger.Size = New System.Drawing.Size(136, 22)
        Me.mnuSelec_PrixCharger.Text = "&Charger"
        Me.mnuSelec_PrixCharger.Visible = False
        '
        'mnuSelec_PrixMultiplier
        '
        Me.mnuSelec_PrixMultiplier.Name = "mnuSelec_PrixMultiplier"
        Me.mnuSelec_PrixMultiplier.Size = New System.Drawing.Size(136, 22)
        Me.mnuSelec_PrixMultiplier.Text = "&Multiplier"
        '
        'mnuSELEC_Mask
        '
        Me.mnuSELEC_Mask.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSELEC_Mask_No, Me.mnuSELEC_Mask_Yes})
        Me.mnuSELEC_Mask.Name = "mnuSELEC_Mask"
        Me.mnuSELEC_Mask.Size = New System.Drawing.Size(170, 22)
        Me.mnuSELEC_Mask.Text = "#-435#''Mask"
        '
        'mnuSELEC_Mask_No
        '
        Me.mnuSELEC_Mask_No.Name = "mnuSELEC_Mask_No"
        Me.mnuSELEC_Mask_No.Size = New System.Drawing.Size(135, 22)
        Me.mnuSELEC_Mask_No.Text = "#-673#''No"
        '
        'mnuSELEC_Mask_Yes
        '
        Me.mnuSELEC_Mask_Yes.Name = "mnuSELEC_Mask_Yes"
        Me.mnuSELEC_Mask_Yes.Size = New System.Drawing.Size(135, 22)
        Me.mnuSELEC_Mask_Yes.Text = "#-674#''Yes"
        '
        'mnusSEL_COLOR
        '
        Me.mnusSEL_COLOR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuSEL_C_0})
        Me.mnusSEL_COLOR.Name = "mnusSEL_COLOR"
        Me.mnusSEL_COLOR.Size = New System.Drawing.Size(170, 22)
        Me.mnusSEL_COLOR.Text = "#-489#''Couleurs"
        '
        '_mnuSEL_C_0
        '
        Me._mnuSEL_C_0.Name = "_mnuSEL_C_0"
        Me._mnuSEL_C_0.Size = New System.Drawing.Size(144, 22)
        Me._mnuSEL_C_0.Text = "mnuSEL_C(0)"
        '
        'mnuALL
        '
        Me.mnuALL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.mnuALL_Obsolete, Me.mnusALL_COLOR, Me.ToolStripSeparator1, Me.mnuALL_doublons})
        Me.mnuALL.Name = "mnuALL"
        Me.mnuALL.Size = New System.Drawing.Size(74, 20)
        Me.mnuALL.Text = "#-472#''all"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuALL_Mask_No})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(230, 22)
        Me.ToolStripMenuItem1.Text = "#-435#''mask"
        '
        'mnuALL_Mask_No
        '
        Me.mnuALL_Mask_No.Name = "mnuALL_Mask_No"
        Me.mnuALL_Mask_No.Size = New System.Drawing.Size(133, 22)
        Me.mnuALL_Mask_No.Text = "#-673#''No"
        '
        'mnuALL_Obsolete
        '
        Me.mnuALL_Obsolete.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuALL_Obsolete_No})
        Me.mnuALL_Obsolete.Name = "mnuALL_Obsolete"
        Me.mnuALL_Obsolete.Size = New System.Drawing.Size(230, 22)
        Me.mnuALL_Obsolete.Text = "Obsolètes"
        '
        'mnuALL_Obsolete_No
        '
        Me.mnuALL_Obsolete_No.Name = "mnuALL_Obsolete_No"
        Me.mnuALL_Obsolete_No.Size = New System.Drawing.Size(97, 22)
        Me.mnuALL_Obsolete_No.Text = "Non"
        '
        'mnusALL_COLOR
        '
        Me.mnusALL_COLOR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuALL_C_0})
        Me.mnusALL_COLOR.Name = "mnusALL_COLOR"
        Me.mnusALL_COLOR.Size = New System.Drawing.Size(230, 22)
        Me.mnusALL_COLOR.Text = "#-489#''Couleurs"
        '
        '_mnuALL_C_0
        '
        Me._mnuALL_C_0.Name = "_mnuALL_C_0"
        Me._mnuALL_C_0.Size = New System.Drawing.Size(152, 22)
        Me._mnuALL_C_0.Text = "mnuALL_C(0)"
        '
        'cmbDS1
        '
        Me.cmbDS1.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbDS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDS1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDS1.Location = New System.Drawing.Point(280, 24)
        Me.cmbDS1.Name = "cmbDS1"
        Me.cmbDS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbDS1.Size = New System.Drawing.Size(161, 22)
        Me.cmbDS1.TabIndex = 3
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 510)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(812, 22)
        Me.StatusBar1.TabIndex = 1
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
        Me.ListView1.Location = New System.Drawing.Point(120, 288)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(129, 105)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(192, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(89, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Double Clic="
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(168, 112)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 17)
        Me.imgAIDE.TabIndex = 7
        Me.imgAIDE.TabStop = False
        '
        'imgPROP
        '
        Me.imgPROP.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPROP.Location = New System.Drawing.Point(184, 64)
        Me.imgPROP.Name = "imgPROP"
        Me.imgPROP.Size = New System.Drawing.Size(25, 25)
        Me.imgPROP.TabIndex = 8
        Me.imgPROP.TabStop = False
        '
        'imgTAB
        '
        Me.imgTAB.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTAB.Location = New System.Drawing.Point(32, 24)
        Me.imgTAB.Name = "imgTAB"
        Me.imgTAB.Size = New System.Drawing.Size(25, 25)
        Me.imgTAB.TabIndex = 9
        Me.imgTAB.TabStop = False
        '
        'ImgQuitter
        '
        Me.ImgQuitter.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgQuitter.Location = New System.Drawing.Point(0, 25)
        Me.ImgQuitter.Name = "ImgQuitter"
        Me.ImgQuitter.Size = New System.Drawing.Size(25, 25)
        Me.ImgQuitter.TabIndex = 10
        Me.ImgQuitter.TabStop = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(227, 6)
        '
        'mnuALL_doublons
        '
        Me.mnuALL_doublons.Name = "mnuALL_doublons"
        Me.mnuALL_doublons.Size = New System.Drawing.Size(230, 22)
        Me.mnuALL_doublons.Text = "chercher références doublons"
        '
        'Tab_Prf_Gam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(812, 532)
        Me.Controls.Add(Me.cmbExport)
        Me.Controls.Add(Me.cmbAffichage)
        Me.Controls.Add(Me.cmbDS1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.imgEDIT)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgPROP)
        Me.Controls.Add(Me.imgTAB)
        Me.Controls.Add(Me.ImgQuitter)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(33, 116)
        Me.MinimizeBox = False
        Me.Name = "Tab_Prf_Gam"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "TAB_PRF_GAM"
        Me.Text = "Fichier/Consulter/Profilés"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTAB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnu_File_Import_Normal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_File_Import_Encrypted As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSELEC_Mask As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSELEC_Mask_No As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSELEC_Mask_Yes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuALL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuALL_Mask_No As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusSEL_COLOR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mnuSEL_C_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusALL_COLOR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mnuALL_C_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuALL_Obsolete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuALL_Obsolete_No As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuALL_doublons As System.Windows.Forms.ToolStripMenuItem

End Class
