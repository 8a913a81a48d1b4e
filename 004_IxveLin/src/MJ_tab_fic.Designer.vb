<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MJ_tab_fic
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Forms.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents _mnuTable_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _ficder_0 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFichier As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOPEN As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPTQ_nul2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuFiltre_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFiltres As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSelTout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSelInvers As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSEL_GlobalNote As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSELEC As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuToutModifier As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuALL_GlobalNote As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTOUT As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents cmdOPT_RTF As System.Windows.Forms.Button
    Public WithEvents Cmb_StandardsList As System.Windows.Forms.ComboBox
    Public WithEvents Cmb_FiltersList As System.Windows.Forms.ComboBox
    Public WithEvents chk_RTF As System.Windows.Forms.CheckBox
    Public WithEvents ListView1 As System.Windows.Forms.ListView
    Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Public WithEvents ICmbHeader As AxMSComctlLib.AxImageCombo
    Public WithEvents imgNOUVEAU As System.Windows.Forms.PictureBox
    Public WithEvents imgFTR_activer As System.Windows.Forms.PictureBox
    Public WithEvents imgFTR_Editer As System.Windows.Forms.PictureBox
    Public WithEvents imgEXCEL As System.Windows.Forms.PictureBox
    Public WithEvents imgAideGenTable As System.Windows.Forms.PictureBox
    Public WithEvents imgPROP_TABLE As System.Windows.Forms.PictureBox
    Public WithEvents imgNOTE_AJ As System.Windows.Forms.PictureBox
    Public WithEvents imgIMPR As System.Windows.Forms.PictureBox
    Public WithEvents imgEDIT As System.Windows.Forms.PictureBox
    Public WithEvents imgSUPPRIMER As System.Windows.Forms.PictureBox
    Public WithEvents imgINVERSE As System.Windows.Forms.PictureBox
    Public WithEvents imgMINI As System.Windows.Forms.PictureBox
    Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
    Public WithEvents ImgQuitter As System.Windows.Forms.PictureBox
    Public WithEvents imgPROP As System.Windows.Forms.PictureBox
	'NOTE: the following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MJ_tab_fic))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdOPT_RTF = New System.Windows.Forms.Button
        Me.Cmb_StandardsList = New System.Windows.Forms.ComboBox
        Me.Cmb_FiltersList = New System.Windows.Forms.ComboBox
        Me.imgPROP = New System.Windows.Forms.PictureBox
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFichier = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuTable_0 = New System.Windows.Forms.ToolStripMenuItem
        Me._ficder_0 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOPEN = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPTQ_nul2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuChangeFolder = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFiltres = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuFiltre_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSELEC = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelTout = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelInvers = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSEL_GlobalNote = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSEL_OPTAFF1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSEL_OPTAFF2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSEL_OPTNOT1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSEL_OPTNOT2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSEL_SUPPR_FIC_OPTAFF = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSEL_SUPPR_FICNOT = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSELEC_SendTo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTOUT = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToutModifier = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuALL_GlobalNote = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuALL_OPTAFF1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuALL_OPTNOT1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuALL_SUPPR_FIC_OPTAFF = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuALL_SUPPR_FICNOT = New System.Windows.Forms.ToolStripMenuItem
        Me.chk_RTF = New System.Windows.Forms.CheckBox
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip
        Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ICmbHeader = New AxMSComctlLib.AxImageCombo
        Me.imgNOUVEAU = New System.Windows.Forms.PictureBox
        Me.imgFTR_activer = New System.Windows.Forms.PictureBox
        Me.imgFTR_Editer = New System.Windows.Forms.PictureBox
        Me.imgEXCEL = New System.Windows.Forms.PictureBox
        Me.imgAideGenTable = New System.Windows.Forms.PictureBox
        Me.imgPROP_TABLE = New System.Windows.Forms.PictureBox
        Me.imgNOTE_AJ = New System.Windows.Forms.PictureBox
        Me.imgIMPR = New System.Windows.Forms.PictureBox
        Me.imgEDIT = New System.Windows.Forms.PictureBox
        Me.imgSUPPRIMER = New System.Windows.Forms.PictureBox
        Me.imgINVERSE = New System.Windows.Forms.PictureBox
        Me.imgMINI = New System.Windows.Forms.PictureBox
        Me.imgMAXI = New System.Windows.Forms.PictureBox
        Me.ImgQuitter = New System.Windows.Forms.PictureBox
        Me.imgOPEN = New System.Windows.Forms.PictureBox
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuALL_SendTo = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.StatusBar1.SuspendLayout()
        CType(Me.ICmbHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNOUVEAU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFTR_activer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFTR_Editer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEXCEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAideGenTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPROP_TABLE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNOTE_AJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSUPPRIMER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgINVERSE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOPEN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOPT_RTF
        '
        Me.cmdOPT_RTF.BackColor = System.Drawing.Color.Transparent
        Me.cmdOPT_RTF.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOPT_RTF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOPT_RTF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOPT_RTF.Location = New System.Drawing.Point(16, 24)
        Me.cmdOPT_RTF.Name = "cmdOPT_RTF"
        Me.cmdOPT_RTF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOPT_RTF.Size = New System.Drawing.Size(81, 22)
        Me.cmdOPT_RTF.TabIndex = 4
        Me.cmdOPT_RTF.Text = "format RTF"
        Me.ToolTip1.SetToolTip(Me.cmdOPT_RTF, "Configurer l'édition RTF")
        Me.cmdOPT_RTF.UseVisualStyleBackColor = False
        '
        'imgPROP
        '
        Me.imgPROP.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPROP.Location = New System.Drawing.Point(36, 25)
        Me.imgPROP.Name = "imgPROP"
        Me.imgPROP.Size = New System.Drawing.Size(25, 25)
        Me.imgPROP.TabIndex = 20
        Me.imgPROP.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgPROP, "Valeurs par défaut")
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFichier, Me.mnuFile, Me.mnuFiltres, Me.mnuSELEC, Me.mnuTOUT})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(546, 24)
        Me.MainMenu1.TabIndex = 21
        '
        'mnuFichier
        '
        Me.mnuFichier.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuTable_0, Me._ficder_0})
        Me.mnuFichier.Name = "mnuFichier"
        Me.mnuFichier.Size = New System.Drawing.Size(85, 20)
        Me.mnuFichier.Text = "#-710#''table"
        '
        '_mnuTable_0
        '
        Me._mnuTable_0.Name = "_mnuTable_0"
        Me._mnuTable_0.Size = New System.Drawing.Size(139, 22)
        Me._mnuTable_0.Text = "mnuTable()"
        '
        '_ficder_0
        '
        Me._ficder_0.Name = "_ficder_0"
        Me._ficder_0.Size = New System.Drawing.Size(136, 6)
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOPEN, Me.mnuFileEdit, Me.mnuPTQ_nul2, Me.mnuChangeFolder})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(95, 20)
        Me.mnuFile.Text = "#-696#''fichiers"
        '
        'mnuOPEN
        '
        Me.mnuOPEN.Name = "mnuOPEN"
        Me.mnuOPEN.Size = New System.Drawing.Size(155, 22)
        Me.mnuOPEN.Text = "#-497#''Open"
        '
        'mnuFileEdit
        '
        Me.mnuFileEdit.Name = "mnuFileEdit"
        Me.mnuFileEdit.Size = New System.Drawing.Size(155, 22)
        Me.mnuFileEdit.Text = "Editer"
        '
        'mnuPTQ_nul2
        '
        Me.mnuPTQ_nul2.Name = "mnuPTQ_nul2"
        Me.mnuPTQ_nul2.Size = New System.Drawing.Size(152, 6)
        '
        'mnuChangeFolder
        '
        Me.mnuChangeFolder.Name = "mnuChangeFolder"
        Me.mnuChangeFolder.Size = New System.Drawing.Size(155, 22)
        Me.mnuChangeFolder.Text = "#-693#''folder"
        '
        'mnuFiltres
        '
        Me.mnuFiltres.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuFiltre_0})
        Me.mnuFiltres.Name = "mnuFiltres"
        Me.mnuFiltres.Size = New System.Drawing.Size(85, 20)
        Me.mnuFiltres.Text = "#-697#''Filtre"
        '
        '_mnuFiltre_0
        '
        Me._mnuFiltre_0.Name = "_mnuFiltre_0"
        Me._mnuFiltre_0.Size = New System.Drawing.Size(137, 22)
        Me._mnuFiltre_0.Text = "mnuFiltre()"
        '
        'mnuSELEC
        '
        Me.mnuSELEC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelTout, Me.mnuSelInvers, Me.ToolStripSeparator4, Me.mnuSEL_GlobalNote, Me.ToolStripSeparator5, Me.mnuSEL_OPTAFF1, Me.mnuSEL_OPTAFF2, Me.mnuSEL_OPTNOT1, Me.mnuSEL_OPTNOT2, Me.ToolStripSeparator6, Me.mnuSEL_SUPPR_FIC_OPTAFF, Me.mnuSEL_SUPPR_FICNOT, Me.ToolStripSeparator7, Me.mnuSELEC_SendTo})
        Me.mnuSELEC.Name = "mnuSELEC"
        Me.mnuSELEC.Size = New System.Drawing.Size(104, 20)
        Me.mnuSELEC.Text = "#-446#''Sélection"
        '
        'mnuSelTout
        '
        Me.mnuSelTout.Name = "mnuSelTout"
        Me.mnuSelTout.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuSelTout.Size = New System.Drawing.Size(322, 22)
        Me.mnuSelTout.Text = "#-472#''tout"
        '
        'mnuSelInvers
        '
        Me.mnuSelInvers.Name = "mnuSelInvers"
        Me.mnuSelInvers.Size = New System.Drawing.Size(322, 22)
        Me.mnuSelInvers.Text = "#-440#''Inverser"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(319, 6)
        '
        'mnuSEL_GlobalNote
        '
        Me.mnuSEL_GlobalNote.Name = "mnuSEL_GlobalNote"
        Me.mnuSEL_GlobalNote.Size = New System.Drawing.Size(322, 22)
        Me.mnuSEL_GlobalNote.Text = "Note globale"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(319, 6)
        '
        'mnuSEL_OPTAFF1
        '
        Me.mnuSEL_OPTAFF1.Name = "mnuSEL_OPTAFF1"
        Me.mnuSEL_OPTAFF1.Size = New System.Drawing.Size(322, 22)
        Me.mnuSEL_OPTAFF1.Text = "Attaches Affichage - #-906#''Options Principales"
        '
        'mnuSEL_OPTAFF2
        '
        Me.mnuSEL_OPTAFF2.Name = "mnuSEL_OPTAFF2"
        Me.mnuSEL_OPTAFF2.Size = New System.Drawing.Size(322, 22)
        Me.mnuSEL_OPTAFF2.Text = "Attache Affichage - #-907#''Options Secondaires"
        '
        'mnuSEL_OPTNOT1
        '
        Me.mnuSEL_OPTNOT1.Name = "mnuSEL_OPTNOT1"
        Me.mnuSEL_OPTNOT1.Size = New System.Drawing.Size(322, 22)
        Me.mnuSEL_OPTNOT1.Text = "Attaches Notes - #-906#''Options Principales"
        '
        'mnuSEL_OPTNOT2
        '
        Me.mnuSEL_OPTNOT2.Name = "mnuSEL_OPTNOT2"
        Me.mnuSEL_OPTNOT2.Size = New System.Drawing.Size(322, 22)
        Me.mnuSEL_OPTNOT2.Text = "Attache Notes - #-907#''Options Secondaires"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(319, 6)
        '
        'mnuSEL_SUPPR_FIC_OPTAFF
        '
        Me.mnuSEL_SUPPR_FIC_OPTAFF.Name = "mnuSEL_SUPPR_FIC_OPTAFF"
        Me.mnuSEL_SUPPR_FIC_OPTAFF.Size = New System.Drawing.Size(322, 22)
        Me.mnuSEL_SUPPR_FIC_OPTAFF.Text = "Supprimer fichiers affichage"
        '
        'mnuSEL_SUPPR_FICNOT
        '
        Me.mnuSEL_SUPPR_FICNOT.Name = "mnuSEL_SUPPR_FICNOT"
        Me.mnuSEL_SUPPR_FICNOT.Size = New System.Drawing.Size(322, 22)
        Me.mnuSEL_SUPPR_FICNOT.Text = "Supprimer fichiers notes"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(319, 6)
        '
        'mnuSELEC_SendTo
        '
        Me.mnuSELEC_SendTo.Name = "mnuSELEC_SendTo"
        Me.mnuSELEC_SendTo.Size = New System.Drawing.Size(322, 22)
        Me.mnuSELEC_SendTo.Text = "#-1006# #-1007#''EnvoyerVers''Destinataire"
        '
        'mnuTOUT
        '
        Me.mnuTOUT.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToutModifier, Me.ToolStripSeparator3, Me.mnuALL_GlobalNote, Me.ToolStripSeparator1, Me.mnuALL_OPTAFF1, Me.mnuALL_OPTNOT1, Me.ToolStripSeparator2, Me.mnuALL_SUPPR_FIC_OPTAFF, Me.mnuALL_SUPPR_FICNOT, Me.ToolStripSeparator8, Me.mnuALL_SendTo})
        Me.mnuTOUT.Name = "mnuTOUT"
        Me.mnuTOUT.Size = New System.Drawing.Size(81, 20)
        Me.mnuTOUT.Text = "#-472#''tout"
        '
        'mnuToutModifier
        '
        Me.mnuToutModifier.Name = "mnuToutModifier"
        Me.mnuToutModifier.Size = New System.Drawing.Size(319, 22)
        Me.mnuToutModifier.Text = "#-495#''Modifier"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(316, 6)
        '
        'mnuALL_GlobalNote
        '
        Me.mnuALL_GlobalNote.Name = "mnuALL_GlobalNote"
        Me.mnuALL_GlobalNote.Size = New System.Drawing.Size(319, 22)
        Me.mnuALL_GlobalNote.Text = "Note globale"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(316, 6)
        '
        'mnuALL_OPTAFF1
        '
        Me.mnuALL_OPTAFF1.Name = "mnuALL_OPTAFF1"
        Me.mnuALL_OPTAFF1.Size = New System.Drawing.Size(319, 22)
        Me.mnuALL_OPTAFF1.Text = "Attaches Affichage - #-906#''Options Principales"
        '
        'mnuALL_OPTNOT1
        '
        Me.mnuALL_OPTNOT1.Name = "mnuALL_OPTNOT1"
        Me.mnuALL_OPTNOT1.Size = New System.Drawing.Size(319, 22)
        Me.mnuALL_OPTNOT1.Text = "Attaches Notes - #-906#''Options Principales"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(316, 6)
        '
        'mnuALL_SUPPR_FIC_OPTAFF
        '
        Me.mnuALL_SUPPR_FIC_OPTAFF.Name = "mnuALL_SUPPR_FIC_OPTAFF"
        Me.mnuALL_SUPPR_FIC_OPTAFF.Size = New System.Drawing.Size(319, 22)
        Me.mnuALL_SUPPR_FIC_OPTAFF.Text = "Supprimer fichiers d'affichage"
        '
        'mnuALL_SUPPR_FICNOT
        '
        Me.mnuALL_SUPPR_FICNOT.Name = "mnuALL_SUPPR_FICNOT"
        Me.mnuALL_SUPPR_FICNOT.Size = New System.Drawing.Size(319, 22)
        Me.mnuALL_SUPPR_FICNOT.Text = "Supprimer notes"
        '
        'chk_RTF
        '
        Me.chk_RTF.BackColor = System.Drawing.Color.Transparent
        Me.chk_RTF.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_RTF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_RTF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_RTF.Location = New System.Drawing.Point(0, 24)
        Me.chk_RTF.Name = "chk_RTF"
        Me.chk_RTF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_RTF.Size = New System.Drawing.Size(14, 13)
        Me.chk_RTF.TabIndex = 3
        Me.chk_RTF.UseVisualStyleBackColor = False
        '
        'ListView1
        '
        Me.ListView1.AllowColumnReorder = True
        Me.ListView1.BackColor = System.Drawing.SystemColors.Window
        Me.ListView1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListView1.FullRowSelect = True
        Me.ListView1.Location = New System.Drawing.Point(16, 184)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(433, 361)
        Me.ListView1.TabIndex = 1
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 510)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(546, 22)
        Me.StatusBar1.TabIndex = 0
        '
        '_StatusBar1_Panel1
        '
        Me._StatusBar1_Panel1.AutoSize = False
        Me._StatusBar1_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar1_Panel1.Name = "_StatusBar1_Panel1"
        Me._StatusBar1_Panel1.Size = New System.Drawing.Size(96, 22)
        Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ICmbHeader
        '
        Me.ICmbHeader.Location = New System.Drawing.Point(0, 24)
        Me.ICmbHeader.Name = "ICmbHeader"
        Me.ICmbHeader.OcxState = CType(resources.GetObject("ICmbHeader.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ICmbHeader.Size = New System.Drawing.Size(100, 23)
        Me.ICmbHeader.TabIndex = 2
        '
        'imgNOUVEAU
        '
        Me.imgNOUVEAU.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOUVEAU.Location = New System.Drawing.Point(232, 120)
        Me.imgNOUVEAU.Name = "imgNOUVEAU"
        Me.imgNOUVEAU.Size = New System.Drawing.Size(25, 25)
        Me.imgNOUVEAU.TabIndex = 5
        Me.imgNOUVEAU.TabStop = False
        '
        'imgFTR_activer
        '
        Me.imgFTR_activer.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgFTR_activer.Location = New System.Drawing.Point(320, 152)
        Me.imgFTR_activer.Name = "imgFTR_activer"
        Me.imgFTR_activer.Size = New System.Drawing.Size(25, 25)
        Me.imgFTR_activer.TabIndex = 7
        Me.imgFTR_activer.TabStop = False
        '
        'imgFTR_Editer
        '
        Me.imgFTR_Editer.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgFTR_Editer.Location = New System.Drawing.Point(280, 152)
        Me.imgFTR_Editer.Name = "imgFTR_Editer"
        Me.imgFTR_Editer.Size = New System.Drawing.Size(25, 25)
        Me.imgFTR_Editer.TabIndex = 8
        Me.imgFTR_Editer.TabStop = False
        '
        'imgEXCEL
        '
        Me.imgEXCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEXCEL.Location = New System.Drawing.Point(0, 24)
        Me.imgEXCEL.Name = "imgEXCEL"
        Me.imgEXCEL.Size = New System.Drawing.Size(22, 22)
        Me.imgEXCEL.TabIndex = 9
        Me.imgEXCEL.TabStop = False
        '
        'imgAideGenTable
        '
        Me.imgAideGenTable.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAideGenTable.Location = New System.Drawing.Point(152, 112)
        Me.imgAideGenTable.Name = "imgAideGenTable"
        Me.imgAideGenTable.Size = New System.Drawing.Size(25, 25)
        Me.imgAideGenTable.TabIndex = 10
        Me.imgAideGenTable.TabStop = False
        '
        'imgPROP_TABLE
        '
        Me.imgPROP_TABLE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPROP_TABLE.Location = New System.Drawing.Point(272, 80)
        Me.imgPROP_TABLE.Name = "imgPROP_TABLE"
        Me.imgPROP_TABLE.Size = New System.Drawing.Size(25, 25)
        Me.imgPROP_TABLE.TabIndex = 11
        Me.imgPROP_TABLE.TabStop = False
        '
        'imgNOTE_AJ
        '
        Me.imgNOTE_AJ.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTE_AJ.Location = New System.Drawing.Point(392, 56)
        Me.imgNOTE_AJ.Name = "imgNOTE_AJ"
        Me.imgNOTE_AJ.Size = New System.Drawing.Size(25, 25)
        Me.imgNOTE_AJ.TabIndex = 12
        Me.imgNOTE_AJ.TabStop = False
        '
        'imgIMPR
        '
        Me.imgIMPR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgIMPR.Location = New System.Drawing.Point(352, 32)
        Me.imgIMPR.Name = "imgIMPR"
        Me.imgIMPR.Size = New System.Drawing.Size(25, 25)
        Me.imgIMPR.TabIndex = 13
        Me.imgIMPR.TabStop = False
        '
        'imgEDIT
        '
        Me.imgEDIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEDIT.Location = New System.Drawing.Point(312, 32)
        Me.imgEDIT.Name = "imgEDIT"
        Me.imgEDIT.Size = New System.Drawing.Size(25, 25)
        Me.imgEDIT.TabIndex = 14
        Me.imgEDIT.TabStop = False
        '
        'imgSUPPRIMER
        '
        Me.imgSUPPRIMER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSUPPRIMER.Location = New System.Drawing.Point(208, 48)
        Me.imgSUPPRIMER.Name = "imgSUPPRIMER"
        Me.imgSUPPRIMER.Size = New System.Drawing.Size(17, 17)
        Me.imgSUPPRIMER.TabIndex = 15
        Me.imgSUPPRIMER.TabStop = False
        '
        'imgINVERSE
        '
        Me.imgINVERSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgINVERSE.Location = New System.Drawing.Point(152, 32)
        Me.imgINVERSE.Name = "imgINVERSE"
        Me.imgINVERSE.Size = New System.Drawing.Size(25, 17)
        Me.imgINVERSE.TabIndex = 16
        Me.imgINVERSE.TabStop = False
        '
        'imgMINI
        '
        Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMINI.Location = New System.Drawing.Point(105, 27)
        Me.imgMINI.Name = "imgMINI"
        Me.imgMINI.Size = New System.Drawing.Size(25, 25)
        Me.imgMINI.TabIndex = 17
        Me.imgMINI.TabStop = False
        '
        'imgMAXI
        '
        Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMAXI.Location = New System.Drawing.Point(81, 27)
        Me.imgMAXI.Name = "imgMAXI"
        Me.imgMAXI.Size = New System.Drawing.Size(25, 25)
        Me.imgMAXI.TabIndex = 18
        Me.imgMAXI.TabStop = False
        '
        'ImgQuitter
        '
        Me.ImgQuitter.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgQuitter.Location = New System.Drawing.Point(8, 72)
        Me.ImgQuitter.Name = "ImgQuitter"
        Me.ImgQuitter.Size = New System.Drawing.Size(25, 25)
        Me.ImgQuitter.TabIndex = 19
        Me.ImgQuitter.TabStop = False
        '
        'imgOPEN
        '
        Me.imgOPEN.Location = New System.Drawing.Point(392, 112)
        Me.imgOPEN.Name = "imgOPEN"
        Me.imgOPEN.Size = New System.Drawing.Size(24, 24)
        Me.imgOPEN.TabIndex = 22
        Me.imgOPEN.TabStop = False
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(316, 6)
        '
        'mnuALL_SendTo
        '
        Me.mnuALL_SendTo.Name = "mnuALL_SendTo"
        Me.mnuALL_SendTo.Size = New System.Drawing.Size(319, 22)
        Me.mnuALL_SendTo.Text = "#-1006# #-1007#''EnvoyerVers''Destinataire"
        '
        'Cmb_StandardsList
        '
        Me.Cmb_StandardsList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_StandardsList.Name = "Cmb_StandardsList"
        Me.Cmb_StandardsList.Size = New System.Drawing.Size(116, 22)
        '
        'Cmb_FiltersList
        '
        Me.Cmb_FiltersList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiltersList.Name = "Cmb_FiltersList"
        Me.Cmb_FiltersList.Size = New System.Drawing.Size(116, 22)
        '
        'MJ_tab_fic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(546, 532)
        Me.Controls.Add(Me.imgOPEN)
        Me.Controls.Add(Me.Cmb_StandardsList)
        Me.Controls.Add(Me.Cmb_FiltersList)
        Me.Controls.Add(Me.cmdOPT_RTF)
        Me.Controls.Add(Me.chk_RTF)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.ICmbHeader)
        Me.Controls.Add(Me.imgNOUVEAU)
        Me.Controls.Add(Me.imgFTR_activer)
        Me.Controls.Add(Me.imgFTR_Editer)
        Me.Controls.Add(Me.imgEXCEL)
        Me.Controls.Add(Me.imgAideGenTable)
        Me.Controls.Add(Me.imgPROP_TABLE)
        Me.Controls.Add(Me.imgNOTE_AJ)
        Me.Controls.Add(Me.imgIMPR)
        Me.Controls.Add(Me.imgEDIT)
        Me.Controls.Add(Me.imgSUPPRIMER)
        Me.Controls.Add(Me.imgINVERSE)
        Me.Controls.Add(Me.imgMINI)
        Me.Controls.Add(Me.imgMAXI)
        Me.Controls.Add(Me.ImgQuitter)
        Me.Controls.Add(Me.imgPROP)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(33, 116)
        Me.MinimizeBox = False
        Me.Name = "MJ_tab_fic"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "TAB_FIC"
        Me.Text = "#-710#\#-696#''table''fichiers"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        CType(Me.ICmbHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNOUVEAU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFTR_activer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFTR_Editer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEXCEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAideGenTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPROP_TABLE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNOTE_AJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSUPPRIMER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgINVERSE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOPEN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
    Friend WithEvents mnuChangeFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imgOPEN As System.Windows.Forms.PictureBox
    Friend WithEvents mnuFileEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSEL_OPTAFF1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSEL_OPTAFF2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSEL_OPTNOT1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSEL_OPTNOT2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuALL_OPTAFF1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuALL_OPTNOT1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSEL_SUPPR_FIC_OPTAFF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuALL_SUPPR_FIC_OPTAFF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuALL_SUPPR_FICNOT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSEL_SUPPR_FICNOT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSELEC_SendTo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuALL_SendTo As System.Windows.Forms.ToolStripMenuItem
End Class
