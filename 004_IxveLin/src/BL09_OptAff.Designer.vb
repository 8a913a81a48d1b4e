<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class BL09_OptAff
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		IsInitializing = True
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
	Public dOpen As System.Windows.Forms.OpenFileDialog
	Public dSave As System.Windows.Forms.SaveFileDialog
	Public dFont As System.Windows.Forms.FontDialog
	Public dColor As System.Windows.Forms.ColorDialog
	Public dPrint As System.Windows.Forms.PrintDialog
    Public WithEvents lblElev_Masquer As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents chkElev_mskPLAg As System.Windows.Forms.CheckBox
    Public WithEvents chkElev_mskPLAd As System.Windows.Forms.CheckBox
    Public WithEvents chkElevBou_Trous As System.Windows.Forms.CheckBox
    Public WithEvents chkElevBou_Axes As System.Windows.Forms.CheckBox
    Public WithEvents frmElev_Bou As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents chk_VueBRD_MasquerTUBE As System.Windows.Forms.CheckBox
    Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents imgAUTOCALCUL_ON As System.Windows.Forms.PictureBox
	Public WithEvents imgAUTOCALCUL_OFF As System.Windows.Forms.PictureBox
	Public WithEvents imgTPL As System.Windows.Forms.PictureBox
	Public WithEvents imgUNIT As System.Windows.Forms.PictureBox
	Public WithEvents imgSAVE As System.Windows.Forms.PictureBox
	Public WithEvents imgLOAD As System.Windows.Forms.PictureBox
	Public WithEvents imgIMPR As System.Windows.Forms.PictureBox
	Public WithEvents imgCOULEURS As System.Windows.Forms.PictureBox
	Public WithEvents imgMINI As System.Windows.Forms.PictureBox
	Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents imgAPPLIQUER As System.Windows.Forms.PictureBox
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
	Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Public WithEvents lblTitreDessin As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.dOpen = New System.Windows.Forms.OpenFileDialog
        Me.dSave = New System.Windows.Forms.SaveFileDialog
        Me.dFont = New System.Windows.Forms.FontDialog
        Me.dColor = New System.Windows.Forms.ColorDialog
        Me.dPrint = New System.Windows.Forms.PrintDialog
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.lblElev_Masquer = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkElev_mskPLAg = New System.Windows.Forms.CheckBox
        Me.chkElev_mskPLAd = New System.Windows.Forms.CheckBox
        Me.frmElev_Bou = New System.Windows.Forms.GroupBox
        Me.lblALL_frmElev_Bou = New System.Windows.Forms.Label
        Me.chkElevBou_Trous = New System.Windows.Forms.CheckBox
        Me.chkElevBou_Axes = New System.Windows.Forms.CheckBox
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
        Me.chk_VueBRD_MasquerTUBE = New System.Windows.Forms.CheckBox
        Me.imgAUTOCALCUL_ON = New System.Windows.Forms.PictureBox
        Me.imgAUTOCALCUL_OFF = New System.Windows.Forms.PictureBox
        Me.imgTPL = New System.Windows.Forms.PictureBox
        Me.imgUNIT = New System.Windows.Forms.PictureBox
        Me.imgSAVE = New System.Windows.Forms.PictureBox
        Me.imgLOAD = New System.Windows.Forms.PictureBox
        Me.imgIMPR = New System.Windows.Forms.PictureBox
        Me.imgCOULEURS = New System.Windows.Forms.PictureBox
        Me.imgMINI = New System.Windows.Forms.PictureBox
        Me.imgMAXI = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgAPPLIQUER = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.lblTitreDessin = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me.frmElev_Bou.SuspendLayout()
        Me._SSTab1_TabPage2.SuspendLayout()
        CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTPL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgUNIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLOAD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCOULEURS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitreDessin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(0, 40)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 1
        Me.SSTab1.Size = New System.Drawing.Size(475, 302)
        Me.SSTab1.TabIndex = 0
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage1.Controls.Add(Me.lblElev_Masquer)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label4)
        Me._SSTab1_TabPage1.Controls.Add(Me.chkElev_mskPLAg)
        Me._SSTab1_TabPage1.Controls.Add(Me.chkElev_mskPLAd)
        Me._SSTab1_TabPage1.Controls.Add(Me.frmElev_Bou)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(467, 276)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Elévation"
        Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
        '
        'lblElev_Masquer
        '
        Me.lblElev_Masquer.AutoSize = True
        Me.lblElev_Masquer.BackColor = System.Drawing.Color.Transparent
        Me.lblElev_Masquer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblElev_Masquer.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElev_Masquer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblElev_Masquer.Location = New System.Drawing.Point(21, 98)
        Me.lblElev_Masquer.Name = "lblElev_Masquer"
        Me.lblElev_Masquer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblElev_Masquer.Size = New System.Drawing.Size(96, 14)
        Me.lblElev_Masquer.TabIndex = 2
        Me.lblElev_Masquer.Text = "#-435#''Masquer"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(21, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(38, 14)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Brides"
        '
        'chkElev_mskPLAg
        '
        Me.chkElev_mskPLAg.BackColor = System.Drawing.Color.Transparent
        Me.chkElev_mskPLAg.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkElev_mskPLAg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkElev_mskPLAg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElev_mskPLAg.Location = New System.Drawing.Point(24, 131)
        Me.chkElev_mskPLAg.Name = "chkElev_mskPLAg"
        Me.chkElev_mskPLAg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkElev_mskPLAg.Size = New System.Drawing.Size(73, 21)
        Me.chkElev_mskPLAg.TabIndex = 3
        Me.chkElev_mskPLAg.Text = "gauche"
        Me.chkElev_mskPLAg.UseVisualStyleBackColor = False
        '
        'chkElev_mskPLAd
        '
        Me.chkElev_mskPLAd.BackColor = System.Drawing.Color.Transparent
        Me.chkElev_mskPLAd.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkElev_mskPLAd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkElev_mskPLAd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElev_mskPLAd.Location = New System.Drawing.Point(24, 158)
        Me.chkElev_mskPLAd.Name = "chkElev_mskPLAd"
        Me.chkElev_mskPLAd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkElev_mskPLAd.Size = New System.Drawing.Size(57, 20)
        Me.chkElev_mskPLAd.TabIndex = 4
        Me.chkElev_mskPLAd.Text = "droite"
        Me.chkElev_mskPLAd.UseVisualStyleBackColor = False
        '
        'frmElev_Bou
        '
        Me.frmElev_Bou.BackColor = System.Drawing.Color.Transparent
        Me.frmElev_Bou.Controls.Add(Me.lblALL_frmElev_Bou)
        Me.frmElev_Bou.Controls.Add(Me.chkElevBou_Trous)
        Me.frmElev_Bou.Controls.Add(Me.chkElevBou_Axes)
        Me.frmElev_Bou.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmElev_Bou.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmElev_Bou.Location = New System.Drawing.Point(216, 12)
        Me.frmElev_Bou.Name = "frmElev_Bou"
        Me.frmElev_Bou.Padding = New System.Windows.Forms.Padding(0)
        Me.frmElev_Bou.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmElev_Bou.Size = New System.Drawing.Size(121, 100)
        Me.frmElev_Bou.TabIndex = 7
        Me.frmElev_Bou.TabStop = False
        Me.frmElev_Bou.Text = "Boulons"
        '
        'lblALL_frmElev_Bou
        '
        Me.lblALL_frmElev_Bou.AutoSize = True
        Me.lblALL_frmElev_Bou.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblALL_frmElev_Bou.Location = New System.Drawing.Point(9, 18)
        Me.lblALL_frmElev_Bou.Name = "lblALL_frmElev_Bou"
        Me.lblALL_frmElev_Bou.Size = New System.Drawing.Size(55, 14)
        Me.lblALL_frmElev_Bou.TabIndex = 11
        Me.lblALL_frmElev_Bou.Text = "Tout/Rien"
        '
        'chkElevBou_Trous
        '
        Me.chkElevBou_Trous.BackColor = System.Drawing.Color.Transparent
        Me.chkElevBou_Trous.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkElevBou_Trous.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkElevBou_Trous.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElevBou_Trous.Location = New System.Drawing.Point(12, 58)
        Me.chkElevBou_Trous.Name = "chkElevBou_Trous"
        Me.chkElevBou_Trous.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkElevBou_Trous.Size = New System.Drawing.Size(57, 19)
        Me.chkElevBou_Trous.TabIndex = 10
        Me.chkElevBou_Trous.Text = "Trous"
        Me.chkElevBou_Trous.UseVisualStyleBackColor = False
        '
        'chkElevBou_Axes
        '
        Me.chkElevBou_Axes.BackColor = System.Drawing.Color.Transparent
        Me.chkElevBou_Axes.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkElevBou_Axes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkElevBou_Axes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElevBou_Axes.Location = New System.Drawing.Point(12, 78)
        Me.chkElevBou_Axes.Name = "chkElevBou_Axes"
        Me.chkElevBou_Axes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkElevBou_Axes.Size = New System.Drawing.Size(81, 18)
        Me.chkElevBou_Axes.TabIndex = 9
        Me.chkElevBou_Axes.Text = "Axes"
        Me.chkElevBou_Axes.UseVisualStyleBackColor = False
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage2.Controls.Add(Me.chk_VueBRD_MasquerTUBE)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(467, 276)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "Brides"
        Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
        '
        'chk_VueBRD_MasquerTUBE
        '
        Me.chk_VueBRD_MasquerTUBE.BackColor = System.Drawing.Color.Transparent
        Me.chk_VueBRD_MasquerTUBE.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_VueBRD_MasquerTUBE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_VueBRD_MasquerTUBE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_VueBRD_MasquerTUBE.Location = New System.Drawing.Point(8, 18)
        Me.chk_VueBRD_MasquerTUBE.Name = "chk_VueBRD_MasquerTUBE"
        Me.chk_VueBRD_MasquerTUBE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_VueBRD_MasquerTUBE.Size = New System.Drawing.Size(117, 18)
        Me.chk_VueBRD_MasquerTUBE.TabIndex = 12
        Me.chk_VueBRD_MasquerTUBE.Text = "masquer tube"
        Me.chk_VueBRD_MasquerTUBE.UseVisualStyleBackColor = False
        '
        'imgAUTOCALCUL_ON
        '
        Me.imgAUTOCALCUL_ON.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUTOCALCUL_ON.Location = New System.Drawing.Point(104, 0)
        Me.imgAUTOCALCUL_ON.Name = "imgAUTOCALCUL_ON"
        Me.imgAUTOCALCUL_ON.Size = New System.Drawing.Size(17, 19)
        Me.imgAUTOCALCUL_ON.TabIndex = 1
        Me.imgAUTOCALCUL_ON.TabStop = False
        '
        'imgAUTOCALCUL_OFF
        '
        Me.imgAUTOCALCUL_OFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAUTOCALCUL_OFF.Location = New System.Drawing.Point(120, 0)
        Me.imgAUTOCALCUL_OFF.Name = "imgAUTOCALCUL_OFF"
        Me.imgAUTOCALCUL_OFF.Size = New System.Drawing.Size(17, 19)
        Me.imgAUTOCALCUL_OFF.TabIndex = 2
        Me.imgAUTOCALCUL_OFF.TabStop = False
        '
        'imgTPL
        '
        Me.imgTPL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgTPL.Location = New System.Drawing.Point(0, 0)
        Me.imgTPL.Name = "imgTPL"
        Me.imgTPL.Size = New System.Drawing.Size(25, 25)
        Me.imgTPL.TabIndex = 3
        Me.imgTPL.TabStop = False
        '
        'imgUNIT
        '
        Me.imgUNIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgUNIT.Location = New System.Drawing.Point(336, 21)
        Me.imgUNIT.Name = "imgUNIT"
        Me.imgUNIT.Size = New System.Drawing.Size(33, 22)
        Me.imgUNIT.TabIndex = 4
        Me.imgUNIT.TabStop = False
        '
        'imgSAVE
        '
        Me.imgSAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgSAVE.Location = New System.Drawing.Point(376, 0)
        Me.imgSAVE.Name = "imgSAVE"
        Me.imgSAVE.Size = New System.Drawing.Size(25, 25)
        Me.imgSAVE.TabIndex = 5
        Me.imgSAVE.TabStop = False
        '
        'imgLOAD
        '
        Me.imgLOAD.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgLOAD.Location = New System.Drawing.Point(232, 0)
        Me.imgLOAD.Name = "imgLOAD"
        Me.imgLOAD.Size = New System.Drawing.Size(17, 17)
        Me.imgLOAD.TabIndex = 6
        Me.imgLOAD.TabStop = False
        '
        'imgIMPR
        '
        Me.imgIMPR.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgIMPR.Location = New System.Drawing.Point(344, 8)
        Me.imgIMPR.Name = "imgIMPR"
        Me.imgIMPR.Size = New System.Drawing.Size(25, 17)
        Me.imgIMPR.TabIndex = 7
        Me.imgIMPR.TabStop = False
        '
        'imgCOULEURS
        '
        Me.imgCOULEURS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCOULEURS.Location = New System.Drawing.Point(256, 8)
        Me.imgCOULEURS.Name = "imgCOULEURS"
        Me.imgCOULEURS.Size = New System.Drawing.Size(25, 25)
        Me.imgCOULEURS.TabIndex = 8
        Me.imgCOULEURS.TabStop = False
        '
        'imgMINI
        '
        Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMINI.Location = New System.Drawing.Point(184, 4)
        Me.imgMINI.Name = "imgMINI"
        Me.imgMINI.Size = New System.Drawing.Size(25, 25)
        Me.imgMINI.TabIndex = 9
        Me.imgMINI.TabStop = False
        '
        'imgMAXI
        '
        Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMAXI.Location = New System.Drawing.Point(160, 4)
        Me.imgMAXI.Name = "imgMAXI"
        Me.imgMAXI.Size = New System.Drawing.Size(25, 25)
        Me.imgMAXI.TabIndex = 10
        Me.imgMAXI.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(304, 4)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 11
        Me.imgAIDE.TabStop = False
        '
        'imgAPPLIQUER
        '
        Me.imgAPPLIQUER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAPPLIQUER.Location = New System.Drawing.Point(72, 4)
        Me.imgAPPLIQUER.Name = "imgAPPLIQUER"
        Me.imgAPPLIQUER.Size = New System.Drawing.Size(25, 25)
        Me.imgAPPLIQUER.TabIndex = 12
        Me.imgAPPLIQUER.TabStop = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(40, 4)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 13
        Me.imgVALIDER.TabStop = False
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(8, 4)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgQUIT.TabIndex = 14
        Me.imgQUIT.TabStop = False
        '
        'BL09_OptAff
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(476, 342)
        Me.ControlBox = False
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.imgAUTOCALCUL_ON)
        Me.Controls.Add(Me.imgAUTOCALCUL_OFF)
        Me.Controls.Add(Me.imgTPL)
        Me.Controls.Add(Me.imgUNIT)
        Me.Controls.Add(Me.imgSAVE)
        Me.Controls.Add(Me.imgLOAD)
        Me.Controls.Add(Me.imgIMPR)
        Me.Controls.Add(Me.imgCOULEURS)
        Me.Controls.Add(Me.imgMINI)
        Me.Controls.Add(Me.imgMAXI)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgAPPLIQUER)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Controls.Add(Me.imgQUIT)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(211, 264)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "BL09_OptAff"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "Opt_Aff"
        Me.Text = "#-501# - #-907# - #-527#''aff opt2 atttube_bride"
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._SSTab1_TabPage1.PerformLayout()
        Me.frmElev_Bou.ResumeLayout(False)
        Me.frmElev_Bou.PerformLayout()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        CType(Me.imgAUTOCALCUL_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAUTOCALCUL_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTPL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgUNIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSAVE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLOAD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCOULEURS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAPPLIQUER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitreDessin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblALL_frmElev_Bou As System.Windows.Forms.Label
#End Region
End Class
