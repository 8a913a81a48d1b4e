<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class MainForm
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents mnuGamPrf As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNUL3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFicMat As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFicRev As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFicRails As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuOuvrir_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNUL1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _mnuconsult_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuConsulter As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuSupTech_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHotLine As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNUL2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuQuitter As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _FicDer_0 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFic As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuTABLE_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTables As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuUNDO As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditer_OptionsRTF As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEd_Unit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuOptAff_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOpt As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuAide_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHLP As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents imgPROP As System.Windows.Forms.PictureBox
    Public WithEvents PicPlace As System.Windows.Forms.PictureBox
    Public WithEvents PicRef As System.Windows.Forms.PictureBox
    Public WithEvents GRAPH As System.Windows.Forms.Panel
    Public WithEvents _StatusBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Public dia1Open As System.Windows.Forms.OpenFileDialog
    Public dia1Save As System.Windows.Forms.SaveFileDialog
    Public dia1Font As System.Windows.Forms.FontDialog
    Public dia1Color As System.Windows.Forms.ColorDialog
    Public dia1Print As System.Windows.Forms.PrintDialog
    Public diaHELPOpen As System.Windows.Forms.OpenFileDialog
    Public diaHELPSave As System.Windows.Forms.SaveFileDialog
    Public diaHELPFont As System.Windows.Forms.FontDialog
    Public diaHELPColor As System.Windows.Forms.ColorDialog
    Public diaHELPPrint As System.Windows.Forms.PrintDialog
    Public WithEvents imgS1 As System.Windows.Forms.PictureBox
    Public WithEvents imgUNDO As System.Windows.Forms.PictureBox
    Public WithEvents imgNOTE As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
    Public WithEvents mnuAide As Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray
    Public WithEvents mnuOptAff As Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray
    Public WithEvents mnuOuvrir As Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray
    Public WithEvents mnuSupTech As Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray
    Public WithEvents mnuconsult As Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFic = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGamPrf = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNUL3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFicMat = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFicRev = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFicRails = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFicOLD = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuOuvrir_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNUL1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuConsulter = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuconsult_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHotLine = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuSupTech_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNUL2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuQuitter = New System.Windows.Forms.ToolStripMenuItem
        Me._FicDer_0 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuOpt = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUNDO = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditer_OptionsRTF = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEd_Unit = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuOptAff_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAffichages = New System.Windows.Forms.ToolStripMenuItem
        Me.mnusTracerChq = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTables = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuTABLE_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCalcul = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCalcul_CodeSteel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCalcul_CodeSteel_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHLP = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuAide_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.imgPROP = New System.Windows.Forms.PictureBox
        Me.PicPlace = New System.Windows.Forms.PictureBox
        Me.PicRef = New System.Windows.Forms.PictureBox
        Me.GRAPH = New System.Windows.Forms.Panel
        Me.StatusBar = New System.Windows.Forms.StatusStrip
        Me._StatusBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.dia1Open = New System.Windows.Forms.OpenFileDialog
        Me.dia1Save = New System.Windows.Forms.SaveFileDialog
        Me.dia1Font = New System.Windows.Forms.FontDialog
        Me.dia1Color = New System.Windows.Forms.ColorDialog
        Me.dia1Print = New System.Windows.Forms.PrintDialog
        Me.diaHELPOpen = New System.Windows.Forms.OpenFileDialog
        Me.diaHELPSave = New System.Windows.Forms.SaveFileDialog
        Me.diaHELPFont = New System.Windows.Forms.FontDialog
        Me.diaHELPColor = New System.Windows.Forms.ColorDialog
        Me.diaHELPPrint = New System.Windows.Forms.PrintDialog
        Me.imgS1 = New System.Windows.Forms.PictureBox
        Me.imgUNDO = New System.Windows.Forms.PictureBox
        Me.imgNOTE = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgQUITTER = New System.Windows.Forms.PictureBox
        Me.mnuAide = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.mnuOptAff = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.mnuOuvrir = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.mnuSupTech = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.mnuconsult = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.mnuPreferencesGamme = New System.Windows.Forms.ToolStripMenuItem
        Me.MainMenu1.SuspendLayout()
        CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPlace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicRef, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBar.SuspendLayout()
        CType(Me.imgS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgUNDO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mnuAide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mnuOptAff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mnuOuvrir, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mnuSupTech, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mnuconsult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFic, Me.mnuOpt, Me.mnuTables, Me.mnuCalcul, Me.mnuHLP})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(562, 24)
        Me.MainMenu1.TabIndex = 11
        '
        'mnuFic
        '
        Me.mnuFic.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGamPrf, Me.mnuNUL3, Me.mnuFicMat, Me.mnuFicRev, Me.mnuFicRails, Me.mnuFicOLD, Me._mnuOuvrir_0, Me.mnuNUL1, Me.mnuConsulter, Me.mnuHotLine, Me.mnuNUL2, Me.mnuQuitter, Me._FicDer_0})
        Me.mnuFic.Name = "mnuFic"
        Me.mnuFic.Size = New System.Drawing.Size(54, 20)
        Me.mnuFic.Text = "&Fichier"
        '
        'mnuGamPrf
        '
        Me.mnuGamPrf.Name = "mnuGamPrf"
        Me.mnuGamPrf.Size = New System.Drawing.Size(185, 22)
        Me.mnuGamPrf.Text = "Profilés"
        '
        'mnuNUL3
        '
        Me.mnuNUL3.Name = "mnuNUL3"
        Me.mnuNUL3.Size = New System.Drawing.Size(182, 6)
        '
        'mnuFicMat
        '
        Me.mnuFicMat.Name = "mnuFicMat"
        Me.mnuFicMat.Size = New System.Drawing.Size(185, 22)
        Me.mnuFicMat.Text = "#-549#''Matériaux"
        '
        'mnuFicRev
        '
        Me.mnuFicRev.Name = "mnuFicRev"
        Me.mnuFicRev.Size = New System.Drawing.Size(185, 22)
        Me.mnuFicRev.Text = "#-551#''Revêtements"
        '
        'mnuFicRails
        '
        Me.mnuFicRails.Name = "mnuFicRails"
        Me.mnuFicRails.Size = New System.Drawing.Size(185, 22)
        Me.mnuFicRails.Text = "Rails"
        '
        'mnuFicOLD
        '
        Me.mnuFicOLD.Name = "mnuFicOLD"
        Me.mnuFicOLD.Size = New System.Drawing.Size(185, 22)
        Me.mnuFicOLD.Text = "mnuFicOLD"
        Me.mnuFicOLD.Visible = False
        '
        'mnuOuvrir
        '
        Me.mnuOuvrir.SetIndex(Me._mnuOuvrir_0, CType(0, Short))
        Me._mnuOuvrir_0.Name = "_mnuOuvrir_0"
        Me._mnuOuvrir_0.Size = New System.Drawing.Size(185, 22)
        Me._mnuOuvrir_0.Text = "mnuOuvrir()"
        Me._mnuOuvrir_0.Visible = False
        '
        'mnuNUL1
        '
        Me.mnuNUL1.Name = "mnuNUL1"
        Me.mnuNUL1.Size = New System.Drawing.Size(182, 6)
        '
        'mnuConsulter
        '
        Me.mnuConsulter.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuconsult_0})
        Me.mnuConsulter.Name = "mnuConsulter"
        Me.mnuConsulter.Size = New System.Drawing.Size(185, 22)
        Me.mnuConsulter.Text = "#-592#''consult"
        '
        'mnuconsult
        '
        Me.mnuconsult.SetIndex(Me._mnuconsult_0, CType(0, Short))
        Me._mnuconsult_0.Name = "_mnuconsult_0"
        Me._mnuconsult_0.Size = New System.Drawing.Size(152, 22)
        Me._mnuconsult_0.Text = "mnuconsult(0)"
        '
        'mnuHotLine
        '
        Me.mnuHotLine.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuSupTech_0})
        Me.mnuHotLine.Name = "mnuHotLine"
        Me.mnuHotLine.Size = New System.Drawing.Size(185, 22)
        Me.mnuHotLine.Text = "#-593#''hotline"
        '
        'mnuSupTech
        '
        Me.mnuSupTech.SetIndex(Me._mnuSupTech_0, CType(0, Short))
        Me._mnuSupTech_0.Name = "_mnuSupTech_0"
        Me._mnuSupTech_0.Size = New System.Drawing.Size(159, 22)
        Me._mnuSupTech_0.Text = "mnuSupTech(0)"
        '
        'mnuNUL2
        '
        Me.mnuNUL2.Name = "mnuNUL2"
        Me.mnuNUL2.Size = New System.Drawing.Size(182, 6)
        '
        'mnuQuitter
        '
        Me.mnuQuitter.Name = "mnuQuitter"
        Me.mnuQuitter.Size = New System.Drawing.Size(185, 22)
        Me.mnuQuitter.Text = "#-591#''Quit"
        '
        '_FicDer_0
        '
        Me._FicDer_0.Name = "_FicDer_0"
        Me._FicDer_0.Size = New System.Drawing.Size(182, 6)
        '
        'mnuOpt
        '
        Me.mnuOpt.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUNDO, Me.mnuEditer_OptionsRTF, Me.mnuEd_Unit, Me._mnuOptAff_0, Me.mnuAffichages, Me.mnusTracerChq, Me.mnuPreferencesGamme})
        Me.mnuOpt.Name = "mnuOpt"
        Me.mnuOpt.Size = New System.Drawing.Size(61, 20)
        Me.mnuOpt.Text = "&Options"
        '
        'mnuUNDO
        '
        Me.mnuUNDO.Name = "mnuUNDO"
        Me.mnuUNDO.Size = New System.Drawing.Size(271, 22)
        Me.mnuUNDO.Text = "mnuUNDO"
        Me.mnuUNDO.Visible = False
        '
        'mnuEditer_OptionsRTF
        '
        Me.mnuEditer_OptionsRTF.Name = "mnuEditer_OptionsRTF"
        Me.mnuEditer_OptionsRTF.Size = New System.Drawing.Size(271, 22)
        Me.mnuEditer_OptionsRTF.Text = "Options"
        '
        'mnuEd_Unit
        '
        Me.mnuEd_Unit.Name = "mnuEd_Unit"
        Me.mnuEd_Unit.Size = New System.Drawing.Size(271, 22)
        Me.mnuEd_Unit.Text = "#-538# [U]"
        '
        'mnuOptAff
        '
        Me.mnuOptAff.SetIndex(Me._mnuOptAff_0, CType(0, Short))
        Me._mnuOptAff_0.Name = "_mnuOptAff_0"
        Me._mnuOptAff_0.Size = New System.Drawing.Size(271, 22)
        Me._mnuOptAff_0.Text = "mnuOptAff()"
        Me._mnuOptAff_0.Visible = False
        '
        'mnuAffichages
        '
        Me.mnuAffichages.Name = "mnuAffichages"
        Me.mnuAffichages.Size = New System.Drawing.Size(271, 22)
        Me.mnuAffichages.Text = "mnuAffichages"
        Me.mnuAffichages.Visible = False
        '
        'mnusTracerChq
        '
        Me.mnusTracerChq.Name = "mnusTracerChq"
        Me.mnusTracerChq.Size = New System.Drawing.Size(271, 22)
        Me.mnusTracerChq.Text = "mnusTracerChq"
        Me.mnusTracerChq.Visible = False
        '
        'mnuTables
        '
        Me.mnuTables.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuTABLE_0})
        Me.mnuTables.Name = "mnuTables"
        Me.mnuTables.Size = New System.Drawing.Size(53, 20)
        Me.mnuTables.Text = "&Tables"
        Me.mnuTables.Visible = False
        '
        '_mnuTABLE_0
        '
        Me._mnuTABLE_0.Name = "_mnuTABLE_0"
        Me._mnuTABLE_0.Size = New System.Drawing.Size(141, 22)
        Me._mnuTABLE_0.Text = "mnuTABLE()"
        '
        'mnuCalcul
        '
        Me.mnuCalcul.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCalcul_CodeSteel})
        Me.mnuCalcul.Name = "mnuCalcul"
        Me.mnuCalcul.Size = New System.Drawing.Size(52, 20)
        Me.mnuCalcul.Text = "Calcul"
        '
        'mnuCalcul_CodeSteel
        '
        Me.mnuCalcul_CodeSteel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCalcul_CodeSteel_0})
        Me.mnuCalcul_CodeSteel.Name = "mnuCalcul_CodeSteel"
        Me.mnuCalcul_CodeSteel.Size = New System.Drawing.Size(135, 22)
        Me.mnuCalcul_CodeSteel.Text = "Code Métal"
        '
        'mnuCalcul_CodeSteel_0
        '
        Me.mnuCalcul_CodeSteel_0.Name = "mnuCalcul_CodeSteel_0"
        Me.mnuCalcul_CodeSteel_0.Size = New System.Drawing.Size(151, 22)
        Me.mnuCalcul_CodeSteel_0.Text = "France (CM66)"
        '
        'mnuHLP
        '
        Me.mnuHLP.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuAide_0})
        Me.mnuHLP.Name = "mnuHLP"
        Me.mnuHLP.Size = New System.Drawing.Size(86, 20)
        Me.mnuHLP.Text = "#-677#''Aide"
        '
        'mnuAide
        '
        Me.mnuAide.SetIndex(Me._mnuAide_0, CType(0, Short))
        Me._mnuAide_0.Name = "_mnuAide_0"
        Me._mnuAide_0.Size = New System.Drawing.Size(132, 22)
        Me._mnuAide_0.Text = "mnuAIDE()"
        '
        'imgPROP
        '
        Me.imgPROP.BackColor = System.Drawing.SystemColors.Control
        Me.imgPROP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imgPROP.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgPROP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imgPROP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.imgPROP.Location = New System.Drawing.Point(367, 23)
        Me.imgPROP.Name = "imgPROP"
        Me.imgPROP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.imgPROP.Size = New System.Drawing.Size(25, 25)
        Me.imgPROP.TabIndex = 4
        Me.imgPROP.TabStop = False
        Me.imgPROP.Visible = False
        '
        'PicPlace
        '
        Me.PicPlace.BackColor = System.Drawing.SystemColors.Control
        Me.PicPlace.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicPlace.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicPlace.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PicPlace.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PicPlace.Location = New System.Drawing.Point(336, 23)
        Me.PicPlace.Name = "PicPlace"
        Me.PicPlace.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PicPlace.Size = New System.Drawing.Size(25, 25)
        Me.PicPlace.TabIndex = 3
        Me.PicPlace.TabStop = False
        Me.PicPlace.Visible = False
        '
        'PicRef
        '
        Me.PicRef.BackColor = System.Drawing.SystemColors.Control
        Me.PicRef.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicRef.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicRef.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PicRef.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PicRef.Location = New System.Drawing.Point(398, 23)
        Me.PicRef.Name = "PicRef"
        Me.PicRef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PicRef.Size = New System.Drawing.Size(25, 25)
        Me.PicRef.TabIndex = 2
        Me.PicRef.TabStop = False
        Me.PicRef.Visible = False
        '
        'GRAPH
        '
        Me.GRAPH.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GRAPH.BackColor = System.Drawing.Color.White
        Me.GRAPH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GRAPH.Cursor = System.Windows.Forms.Cursors.Default
        Me.GRAPH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GRAPH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GRAPH.Location = New System.Drawing.Point(0, 48)
        Me.GRAPH.Name = "GRAPH"
        Me.GRAPH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GRAPH.Size = New System.Drawing.Size(560, 238)
        Me.GRAPH.TabIndex = 1
        Me.GRAPH.TabStop = True
        Me.GRAPH.Visible = False
        '
        'StatusBar
        '
        Me.StatusBar.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar_Panel1})
        Me.StatusBar.Location = New System.Drawing.Point(0, 288)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(562, 22)
        Me.StatusBar.TabIndex = 0
        '
        '_StatusBar_Panel1
        '
        Me._StatusBar_Panel1.AutoSize = False
        Me._StatusBar_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._StatusBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar_Panel1.Name = "_StatusBar_Panel1"
        Me._StatusBar_Panel1.Size = New System.Drawing.Size(547, 22)
        Me._StatusBar_Panel1.Spring = True
        Me._StatusBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'imgS1
        '
        Me.imgS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgS1.Location = New System.Drawing.Point(138, 23)
        Me.imgS1.Name = "imgS1"
        Me.imgS1.Size = New System.Drawing.Size(25, 25)
        Me.imgS1.TabIndex = 6
        Me.imgS1.TabStop = False
        Me.imgS1.Visible = False
        '
        'imgUNDO
        '
        Me.imgUNDO.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgUNDO.Location = New System.Drawing.Point(169, 23)
        Me.imgUNDO.Name = "imgUNDO"
        Me.imgUNDO.Size = New System.Drawing.Size(25, 25)
        Me.imgUNDO.TabIndex = 7
        Me.imgUNDO.TabStop = False
        Me.imgUNDO.Visible = False
        '
        'imgNOTE
        '
        Me.imgNOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgNOTE.Location = New System.Drawing.Point(104, 23)
        Me.imgNOTE.Name = "imgNOTE"
        Me.imgNOTE.Size = New System.Drawing.Size(25, 25)
        Me.imgNOTE.TabIndex = 8
        Me.imgNOTE.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(203, 23)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 9
        Me.imgAIDE.TabStop = False
        '
        'imgQUITTER
        '
        Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUITTER.Location = New System.Drawing.Point(0, 23)
        Me.imgQUITTER.Name = "imgQUITTER"
        Me.imgQUITTER.Size = New System.Drawing.Size(25, 25)
        Me.imgQUITTER.TabIndex = 10
        Me.imgQUITTER.TabStop = False
        '
        'mnuPreferencesGamme
        '
        Me.mnuPreferencesGamme.Name = "mnuPreferencesGamme"
        Me.mnuPreferencesGamme.Size = New System.Drawing.Size(271, 22)
        Me.mnuPreferencesGamme.Text = "#-1065# gamme Melody''preferences"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(562, 310)
        Me.Controls.Add(Me.imgPROP)
        Me.Controls.Add(Me.PicPlace)
        Me.Controls.Add(Me.PicRef)
        Me.Controls.Add(Me.GRAPH)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.imgS1)
        Me.Controls.Add(Me.imgUNDO)
        Me.Controls.Add(Me.imgNOTE)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgQUITTER)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(11, 57)
        Me.Name = "MainForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tag = "COMMUN"
        Me.Text = "MELODY Catalogues"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPlace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicRef, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        CType(Me.imgS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgUNDO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNOTE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mnuAide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mnuOptAff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mnuOuvrir, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mnuSupTech, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mnuconsult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuFicOLD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAffichages As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusTracerChq As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCalcul As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCalcul_CodeSteel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCalcul_CodeSteel_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPreferencesGamme As System.Windows.Forms.ToolStripMenuItem

End Class
