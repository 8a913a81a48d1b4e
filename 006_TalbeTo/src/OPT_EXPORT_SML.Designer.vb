<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class OPT_EXPORT_SML
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		IsInitializing = True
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
	Public WithEvents txt_VARIANTE As System.Windows.Forms.TextBox
	Public WithEvents chkNonPoteletPignon As System.Windows.Forms.CheckBox
	Public WithEvents chkEffDal As System.Windows.Forms.CheckBox
	Public WithEvents txtSOL_sigmaELU As System.Windows.Forms.TextBox
	Public WithEvents cmbMode_DimFut As System.Windows.Forms.ComboBox
	Public WithEvents txtDimFutPot As System.Windows.Forms.TextBox
	Public WithEvents txtFUT_h As System.Windows.Forms.TextBox
	Public WithEvents chkOpt_AvExport As System.Windows.Forms.CheckBox
	Public WithEvents chkIcoExportRes_ArcheSML As System.Windows.Forms.CheckBox
	Public WithEvents lbl_VARIANTE As System.Windows.Forms.Label
	Public WithEvents lbl_ETAGE As System.Windows.Forms.Label
	Public WithEvents lblPTQ_export As System.Windows.Forms.Label
	Public WithEvents lblSOL_sigmaELU As System.Windows.Forms.Label
	Public WithEvents lblDimSectionFUT As System.Windows.Forms.Label
	Public WithEvents lblFut_H As System.Windows.Forms.Label
	Public WithEvents lblDimsFut As System.Windows.Forms.Label
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	Public WithEvents ImgQuitter As System.Windows.Forms.PictureBox
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtSML_H = New System.Windows.Forms.TextBox
        Me.txtSML_L = New System.Windows.Forms.TextBox
        Me.txtSML_B = New System.Windows.Forms.TextBox
        Me.lblStyleF3 = New System.Windows.Forms.Label
        Me.txt_VARIANTE = New System.Windows.Forms.TextBox
        Me.chkNonPoteletPignon = New System.Windows.Forms.CheckBox
        Me.chkEffDal = New System.Windows.Forms.CheckBox
        Me.txtSOL_sigmaELU = New System.Windows.Forms.TextBox
        Me.cmbMode_DimFut = New System.Windows.Forms.ComboBox
        Me.txtDimFutPot = New System.Windows.Forms.TextBox
        Me.txtFUT_h = New System.Windows.Forms.TextBox
        Me.chkOpt_AvExport = New System.Windows.Forms.CheckBox
        Me.chkIcoExportRes_ArcheSML = New System.Windows.Forms.CheckBox
        Me.lbl_VARIANTE = New System.Windows.Forms.Label
        Me.lbl_ETAGE = New System.Windows.Forms.Label
        Me.lblPTQ_export = New System.Windows.Forms.Label
        Me.lblSOL_sigmaELU = New System.Windows.Forms.Label
        Me.lblDimSectionFUT = New System.Windows.Forms.Label
        Me.lblFut_H = New System.Windows.Forms.Label
        Me.lblDimsFut = New System.Windows.Forms.Label
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.ImgQuitter = New System.Windows.Forms.PictureBox
        Me.imgVALIDER = New System.Windows.Forms.PictureBox
        Me.upDown_ETAGE = New System.Windows.Forms.NumericUpDown
        Me.lbl_DelPrev = New System.Windows.Forms.Label
        Me.chk_DelPrevF3 = New System.Windows.Forms.CheckBox
        Me.chk_DelPrevESI = New System.Windows.Forms.CheckBox
        Me.lbl_ARHSML = New System.Windows.Forms.Label
        Me.label2 = New System.Windows.Forms.Label
        Me.lbl_GARBERO_ExeFolder = New System.Windows.Forms.Label
        Me.cmb_StyleFR = New System.Windows.Forms.ComboBox
        Me.URTF_DIMBA = New System.Windows.Forms.Label
        Me.lbl_dim_sml = New System.Windows.Forms.Label
        Me.URTF_DIMBA_1 = New System.Windows.Forms.Label
        Me.lblSML_H = New System.Windows.Forms.Label
        Me.lblSML_L = New System.Windows.Forms.Label
        Me.lblSML_B = New System.Windows.Forms.Label
        Me.lbl_StyleFR = New System.Windows.Forms.Label
        Me.lbl_StyleFolder = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lbl_ConcreteCode = New System.Windows.Forms.Label
        Me.lbl_StyleEC = New System.Windows.Forms.Label
        Me.cmb_StyleEC = New System.Windows.Forms.ComboBox
        Me.chk_Warning_RDM = New System.Windows.Forms.CheckBox
        Me.chk_Warning_ELU = New System.Windows.Forms.CheckBox
        Me.chk_Warning_WINDNAME = New System.Windows.Forms.CheckBox
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.upDown_ETAGE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSML_H
        '
        Me.txtSML_H.AcceptsReturn = True
        Me.txtSML_H.BackColor = System.Drawing.SystemColors.Window
        Me.txtSML_H.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSML_H.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSML_H.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSML_H.Location = New System.Drawing.Point(89, 266)
        Me.txtSML_H.MaxLength = 0
        Me.txtSML_H.Name = "txtSML_H"
        Me.txtSML_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSML_H.Size = New System.Drawing.Size(39, 20)
        Me.txtSML_H.TabIndex = 36
        Me.txtSML_H.Tag = "SML_H"
        Me.ToolTip1.SetToolTip(Me.txtSML_H, "valeur>0 ou rapport<0")
        '
        'txtSML_L
        '
        Me.txtSML_L.Location = New System.Drawing.Point(89, 227)
        Me.txtSML_L.Name = "txtSML_L"
        Me.txtSML_L.Size = New System.Drawing.Size(39, 20)
        Me.txtSML_L.TabIndex = 38
        Me.txtSML_L.Tag = "SML_L"
        Me.ToolTip1.SetToolTip(Me.txtSML_L, "valeur>0")
        '
        'txtSML_B
        '
        Me.txtSML_B.Location = New System.Drawing.Point(89, 246)
        Me.txtSML_B.Name = "txtSML_B"
        Me.txtSML_B.Size = New System.Drawing.Size(39, 20)
        Me.txtSML_B.TabIndex = 40
        Me.txtSML_B.Tag = "SML_B"
        Me.ToolTip1.SetToolTip(Me.txtSML_B, "valeur>0 ou 0 ou rapport<0")
        '
        'lblStyleF3
        '
        Me.lblStyleF3.AutoSize = True
        Me.lblStyleF3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStyleF3.Location = New System.Drawing.Point(7, 376)
        Me.lblStyleF3.Name = "lblStyleF3"
        Me.lblStyleF3.Size = New System.Drawing.Size(84, 14)
        Me.lblStyleF3.TabIndex = 31
        Me.lblStyleF3.Text = "Style Ferraillage"
        Me.ToolTip1.SetToolTip(Me.lblStyleF3, "choisir un fichier de type F3")
        '
        'txt_VARIANTE
        '
        Me.txt_VARIANTE.AcceptsReturn = True
        Me.txt_VARIANTE.BackColor = System.Drawing.SystemColors.Window
        Me.txt_VARIANTE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_VARIANTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_VARIANTE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_VARIANTE.Location = New System.Drawing.Point(224, 79)
        Me.txt_VARIANTE.MaxLength = 0
        Me.txt_VARIANTE.Name = "txt_VARIANTE"
        Me.txt_VARIANTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_VARIANTE.Size = New System.Drawing.Size(65, 20)
        Me.txt_VARIANTE.TabIndex = 17
        Me.txt_VARIANTE.Tag = "VARIANTE"
        '
        'chkNonPoteletPignon
        '
        Me.chkNonPoteletPignon.BackColor = System.Drawing.Color.Transparent
        Me.chkNonPoteletPignon.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkNonPoteletPignon.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNonPoteletPignon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNonPoteletPignon.Location = New System.Drawing.Point(402, 71)
        Me.chkNonPoteletPignon.Name = "chkNonPoteletPignon"
        Me.chkNonPoteletPignon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNonPoteletPignon.Size = New System.Drawing.Size(321, 33)
        Me.chkNonPoteletPignon.TabIndex = 12
        Me.chkNonPoteletPignon.Tag = "Non_Potelet_Pignon"
        Me.chkNonPoteletPignon.Text = "Ne pas exporter les réactions de potelets de pignon (groupe 600 section i sur peti" & _
            "te inertie)"
        Me.chkNonPoteletPignon.UseVisualStyleBackColor = False
        '
        'chkEffDal
        '
        Me.chkEffDal.BackColor = System.Drawing.Color.Transparent
        Me.chkEffDal.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkEffDal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEffDal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEffDal.Location = New System.Drawing.Point(402, 43)
        Me.chkEffDal.Name = "chkEffDal"
        Me.chkEffDal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkEffDal.Size = New System.Drawing.Size(289, 33)
        Me.chkEffDal.TabIndex = 11
        Me.chkEffDal.Tag = "EFFH_DALLAGE"
        Me.chkEffDal.Text = "Efforts horizontaux repris par le dallage dit ""armé"" au sens du DTU 13.3"
        Me.chkEffDal.UseVisualStyleBackColor = False
        '
        'txtSOL_sigmaELU
        '
        Me.txtSOL_sigmaELU.AcceptsReturn = True
        Me.txtSOL_sigmaELU.BackColor = System.Drawing.SystemColors.Window
        Me.txtSOL_sigmaELU.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSOL_sigmaELU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSOL_sigmaELU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSOL_sigmaELU.Location = New System.Drawing.Point(240, 103)
        Me.txtSOL_sigmaELU.MaxLength = 0
        Me.txtSOL_sigmaELU.Name = "txtSOL_sigmaELU"
        Me.txtSOL_sigmaELU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSOL_sigmaELU.Size = New System.Drawing.Size(49, 20)
        Me.txtSOL_sigmaELU.TabIndex = 8
        Me.txtSOL_sigmaELU.Tag = "SOL_SIGMA_ADM_ELU"
        Me.txtSOL_sigmaELU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbMode_DimFut
        '
        Me.cmbMode_DimFut.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMode_DimFut.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMode_DimFut.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMode_DimFut.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMode_DimFut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMode_DimFut.Location = New System.Drawing.Point(88, 175)
        Me.cmbMode_DimFut.Name = "cmbMode_DimFut"
        Me.cmbMode_DimFut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbMode_DimFut.Size = New System.Drawing.Size(193, 22)
        Me.cmbMode_DimFut.TabIndex = 7
        '
        'txtDimFutPot
        '
        Me.txtDimFutPot.AcceptsReturn = True
        Me.txtDimFutPot.BackColor = System.Drawing.SystemColors.Window
        Me.txtDimFutPot.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDimFutPot.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDimFutPot.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDimFutPot.Location = New System.Drawing.Point(288, 175)
        Me.txtDimFutPot.MaxLength = 0
        Me.txtDimFutPot.Name = "txtDimFutPot"
        Me.txtDimFutPot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDimFutPot.Size = New System.Drawing.Size(49, 20)
        Me.txtDimFutPot.TabIndex = 5
        Me.txtDimFutPot.Tag = "Rap_Dim_Fut"
        '
        'txtFUT_h
        '
        Me.txtFUT_h.AcceptsReturn = True
        Me.txtFUT_h.BackColor = System.Drawing.SystemColors.Window
        Me.txtFUT_h.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFUT_h.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFUT_h.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFUT_h.Location = New System.Drawing.Point(88, 151)
        Me.txtFUT_h.MaxLength = 0
        Me.txtFUT_h.Name = "txtFUT_h"
        Me.txtFUT_h.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFUT_h.Size = New System.Drawing.Size(41, 20)
        Me.txtFUT_h.TabIndex = 4
        Me.txtFUT_h.Tag = "FUT_h"
        '
        'chkOpt_AvExport
        '
        Me.chkOpt_AvExport.AutoSize = True
        Me.chkOpt_AvExport.BackColor = System.Drawing.Color.Transparent
        Me.chkOpt_AvExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkOpt_AvExport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOpt_AvExport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOpt_AvExport.Location = New System.Drawing.Point(8, 55)
        Me.chkOpt_AvExport.Name = "chkOpt_AvExport"
        Me.chkOpt_AvExport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkOpt_AvExport.Size = New System.Drawing.Size(224, 18)
        Me.chkOpt_AvExport.TabIndex = 1
        Me.chkOpt_AvExport.Tag = "Opt_Av_Export"
        Me.chkOpt_AvExport.Text = "Ouvrir cette fenêtre avant chaque export"
        Me.chkOpt_AvExport.UseVisualStyleBackColor = False
        '
        'chkIcoExportRes_ArcheSML
        '
        Me.chkIcoExportRes_ArcheSML.AutoSize = True
        Me.chkIcoExportRes_ArcheSML.BackColor = System.Drawing.Color.Transparent
        Me.chkIcoExportRes_ArcheSML.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkIcoExportRes_ArcheSML.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIcoExportRes_ArcheSML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIcoExportRes_ArcheSML.Location = New System.Drawing.Point(8, 31)
        Me.chkIcoExportRes_ArcheSML.Name = "chkIcoExportRes_ArcheSML"
        Me.chkIcoExportRes_ArcheSML.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkIcoExportRes_ArcheSML.Size = New System.Drawing.Size(274, 18)
        Me.chkIcoExportRes_ArcheSML.TabIndex = 0
        Me.chkIcoExportRes_ArcheSML.Tag = "AFF_ICO_EXPORT_SML"
        Me.chkIcoExportRes_ArcheSML.Text = "Affichage de l'icone ""Export vers ARCHE SEMELLE"""
        Me.chkIcoExportRes_ArcheSML.UseVisualStyleBackColor = False
        '
        'lbl_VARIANTE
        '
        Me.lbl_VARIANTE.AutoSize = True
        Me.lbl_VARIANTE.BackColor = System.Drawing.Color.Transparent
        Me.lbl_VARIANTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_VARIANTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VARIANTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_VARIANTE.Location = New System.Drawing.Point(176, 79)
        Me.lbl_VARIANTE.Name = "lbl_VARIANTE"
        Me.lbl_VARIANTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_VARIANTE.Size = New System.Drawing.Size(46, 14)
        Me.lbl_VARIANTE.TabIndex = 16
        Me.lbl_VARIANTE.Text = "variante"
        '
        'lbl_ETAGE
        '
        Me.lbl_ETAGE.AutoSize = True
        Me.lbl_ETAGE.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ETAGE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_ETAGE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ETAGE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_ETAGE.Location = New System.Drawing.Point(8, 79)
        Me.lbl_ETAGE.Name = "lbl_ETAGE"
        Me.lbl_ETAGE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_ETAGE.Size = New System.Drawing.Size(81, 14)
        Me.lbl_ETAGE.TabIndex = 13
        Me.lbl_ETAGE.Text = "numéro ""étage"""
        '
        'lblPTQ_export
        '
        Me.lblPTQ_export.AutoSize = True
        Me.lblPTQ_export.BackColor = System.Drawing.Color.Transparent
        Me.lblPTQ_export.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPTQ_export.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPTQ_export.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPTQ_export.Location = New System.Drawing.Point(399, 26)
        Me.lblPTQ_export.Name = "lblPTQ_export"
        Me.lblPTQ_export.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPTQ_export.Size = New System.Drawing.Size(161, 14)
        Me.lblPTQ_export.TabIndex = 10
        Me.lblPTQ_export.Text = "Export depuis MELODY Portique"
        '
        'lblSOL_sigmaELU
        '
        Me.lblSOL_sigmaELU.AutoSize = True
        Me.lblSOL_sigmaELU.BackColor = System.Drawing.Color.Transparent
        Me.lblSOL_sigmaELU.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSOL_sigmaELU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSOL_sigmaELU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSOL_sigmaELU.Location = New System.Drawing.Point(8, 103)
        Me.lblSOL_sigmaELU.Name = "lblSOL_sigmaELU"
        Me.lblSOL_sigmaELU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSOL_sigmaELU.Size = New System.Drawing.Size(215, 14)
        Me.lblSOL_sigmaELU.TabIndex = 9
        Me.lblSOL_sigmaELU.Text = "Contrainte admissible du sol aux ELU (MPa)"
        '
        'lblDimSectionFUT
        '
        Me.lblDimSectionFUT.AutoSize = True
        Me.lblDimSectionFUT.BackColor = System.Drawing.Color.Transparent
        Me.lblDimSectionFUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDimSectionFUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimSectionFUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDimSectionFUT.Location = New System.Drawing.Point(24, 175)
        Me.lblDimSectionFUT.Name = "lblDimSectionFUT"
        Me.lblDimSectionFUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDimSectionFUT.Size = New System.Drawing.Size(42, 14)
        Me.lblDimSectionFUT.TabIndex = 6
        Me.lblDimSectionFUT.Text = "section"
        '
        'lblFut_H
        '
        Me.lblFut_H.AutoSize = True
        Me.lblFut_H.BackColor = System.Drawing.Color.Transparent
        Me.lblFut_H.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFut_H.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFut_H.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFut_H.Location = New System.Drawing.Point(24, 151)
        Me.lblFut_H.Name = "lblFut_H"
        Me.lblFut_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFut_H.Size = New System.Drawing.Size(44, 14)
        Me.lblFut_H.TabIndex = 3
        Me.lblFut_H.Text = "hauteur"
        '
        'lblDimsFut
        '
        Me.lblDimsFut.AutoSize = True
        Me.lblDimsFut.BackColor = System.Drawing.Color.Transparent
        Me.lblDimsFut.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDimsFut.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDimsFut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDimsFut.Location = New System.Drawing.Point(8, 127)
        Me.lblDimsFut.Name = "lblDimsFut"
        Me.lblDimsFut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDimsFut.Size = New System.Drawing.Size(162, 14)
        Me.lblDimsFut.TabIndex = 2
        Me.lblDimsFut.Text = "Dimensions des futs de semelle "
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(64, 0)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(21, 21)
        Me.imgAIDE.TabIndex = 18
        Me.imgAIDE.TabStop = False
        '
        'ImgQuitter
        '
        Me.ImgQuitter.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImgQuitter.Location = New System.Drawing.Point(0, 0)
        Me.ImgQuitter.Name = "ImgQuitter"
        Me.ImgQuitter.Size = New System.Drawing.Size(25, 25)
        Me.ImgQuitter.TabIndex = 19
        Me.ImgQuitter.TabStop = False
        '
        'imgVALIDER
        '
        Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALIDER.Location = New System.Drawing.Point(32, 0)
        Me.imgVALIDER.Name = "imgVALIDER"
        Me.imgVALIDER.Size = New System.Drawing.Size(25, 25)
        Me.imgVALIDER.TabIndex = 20
        Me.imgVALIDER.TabStop = False
        '
        'upDown_ETAGE
        '
        Me.upDown_ETAGE.Location = New System.Drawing.Point(88, 79)
        Me.upDown_ETAGE.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.upDown_ETAGE.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.upDown_ETAGE.Name = "upDown_ETAGE"
        Me.upDown_ETAGE.Size = New System.Drawing.Size(58, 20)
        Me.upDown_ETAGE.TabIndex = 21
        Me.upDown_ETAGE.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lbl_DelPrev
        '
        Me.lbl_DelPrev.AutoSize = True
        Me.lbl_DelPrev.BackColor = System.Drawing.Color.Transparent
        Me.lbl_DelPrev.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DelPrev.Location = New System.Drawing.Point(399, 127)
        Me.lbl_DelPrev.Name = "lbl_DelPrev"
        Me.lbl_DelPrev.Size = New System.Drawing.Size(163, 14)
        Me.lbl_DelPrev.TabIndex = 22
        Me.lbl_DelPrev.Text = "Export depuis MELODY Batiment"
        '
        'chk_DelPrevF3
        '
        Me.chk_DelPrevF3.AutoSize = True
        Me.chk_DelPrevF3.BackColor = System.Drawing.Color.Transparent
        Me.chk_DelPrevF3.Location = New System.Drawing.Point(402, 144)
        Me.chk_DelPrevF3.Name = "chk_DelPrevF3"
        Me.chk_DelPrevF3.Size = New System.Drawing.Size(81, 18)
        Me.chk_DelPrevF3.TabIndex = 23
        Me.chk_DelPrevF3.Tag = "DEL_F3"
        Me.chk_DelPrevF3.Text = "CheckBox1"
        Me.chk_DelPrevF3.UseVisualStyleBackColor = True
        '
        'chk_DelPrevESI
        '
        Me.chk_DelPrevESI.AutoSize = True
        Me.chk_DelPrevESI.BackColor = System.Drawing.Color.Transparent
        Me.chk_DelPrevESI.Location = New System.Drawing.Point(402, 161)
        Me.chk_DelPrevESI.Name = "chk_DelPrevESI"
        Me.chk_DelPrevESI.Size = New System.Drawing.Size(81, 18)
        Me.chk_DelPrevESI.TabIndex = 24
        Me.chk_DelPrevESI.Tag = "DEL_ESI"
        Me.chk_DelPrevESI.Text = "CheckBox1"
        Me.chk_DelPrevESI.UseVisualStyleBackColor = True
        '
        'lbl_ARHSML
        '
        Me.lbl_ARHSML.AutoSize = True
        Me.lbl_ARHSML.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ARHSML.Location = New System.Drawing.Point(7, 309)
        Me.lbl_ARHSML.Name = "lbl_ARHSML"
        Me.lbl_ARHSML.Size = New System.Drawing.Size(131, 14)
        Me.lbl_ARHSML.TabIndex = 25
        Me.lbl_ARHSML.Text = "#-993#''ARCHE Semelle"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(26, 390)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(81, 14)
        Me.label2.TabIndex = 28
        Me.label2.Text = "#-693#''dossier"
        '
        'lbl_GARBERO_ExeFolder
        '
        Me.lbl_GARBERO_ExeFolder.AutoSize = True
        Me.lbl_GARBERO_ExeFolder.Location = New System.Drawing.Point(109, 337)
        Me.lbl_GARBERO_ExeFolder.Name = "lbl_GARBERO_ExeFolder"
        Me.lbl_GARBERO_ExeFolder.Size = New System.Drawing.Size(39, 14)
        Me.lbl_GARBERO_ExeFolder.TabIndex = 29
        Me.lbl_GARBERO_ExeFolder.Text = "Label1"
        '
        'cmb_StyleFR
        '
        Me.cmb_StyleFR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_StyleFR.FormattingEnabled = True
        Me.cmb_StyleFR.Location = New System.Drawing.Point(108, 405)
        Me.cmb_StyleFR.Name = "cmb_StyleFR"
        Me.cmb_StyleFR.Size = New System.Drawing.Size(231, 22)
        Me.cmb_StyleFR.TabIndex = 30
        Me.cmb_StyleFR.Tag = "STYLE_FR"
        '
        'URTF_DIMBA
        '
        Me.URTF_DIMBA.AutoSize = True
        Me.URTF_DIMBA.Location = New System.Drawing.Point(135, 151)
        Me.URTF_DIMBA.Name = "URTF_DIMBA"
        Me.URTF_DIMBA.Size = New System.Drawing.Size(39, 14)
        Me.URTF_DIMBA.TabIndex = 32
        Me.URTF_DIMBA.Text = "Label1"
        '
        'lbl_dim_sml
        '
        Me.lbl_dim_sml.AutoSize = True
        Me.lbl_dim_sml.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_dim_sml.Location = New System.Drawing.Point(7, 207)
        Me.lbl_dim_sml.Name = "lbl_dim_sml"
        Me.lbl_dim_sml.Size = New System.Drawing.Size(128, 14)
        Me.lbl_dim_sml.TabIndex = 33
        Me.lbl_dim_sml.Text = "Dimensions des semelles"
        '
        'URTF_DIMBA_1
        '
        Me.URTF_DIMBA_1.AutoSize = True
        Me.URTF_DIMBA_1.Location = New System.Drawing.Point(134, 230)
        Me.URTF_DIMBA_1.Name = "URTF_DIMBA_1"
        Me.URTF_DIMBA_1.Size = New System.Drawing.Size(39, 14)
        Me.URTF_DIMBA_1.TabIndex = 34
        Me.URTF_DIMBA_1.Text = "Label1"
        '
        'lblSML_H
        '
        Me.lblSML_H.AutoSize = True
        Me.lblSML_H.BackColor = System.Drawing.Color.Transparent
        Me.lblSML_H.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSML_H.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSML_H.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSML_H.Location = New System.Drawing.Point(24, 269)
        Me.lblSML_H.Name = "lblSML_H"
        Me.lblSML_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSML_H.Size = New System.Drawing.Size(45, 14)
        Me.lblSML_H.TabIndex = 35
        Me.lblSML_H.Text = "Hauteur"
        '
        'lblSML_L
        '
        Me.lblSML_L.AutoSize = True
        Me.lblSML_L.Location = New System.Drawing.Point(24, 230)
        Me.lblSML_L.Name = "lblSML_L"
        Me.lblSML_L.Size = New System.Drawing.Size(53, 14)
        Me.lblSML_L.TabIndex = 37
        Me.lblSML_L.Text = "Longueur"
        '
        'lblSML_B
        '
        Me.lblSML_B.AutoSize = True
        Me.lblSML_B.Location = New System.Drawing.Point(24, 249)
        Me.lblSML_B.Name = "lblSML_B"
        Me.lblSML_B.Size = New System.Drawing.Size(45, 14)
        Me.lblSML_B.TabIndex = 39
        Me.lblSML_B.Text = "Largeur"
        '
        'lbl_StyleFR
        '
        Me.lbl_StyleFR.AutoSize = True
        Me.lbl_StyleFR.Location = New System.Drawing.Point(29, 408)
        Me.lbl_StyleFR.Name = "lbl_StyleFR"
        Me.lbl_StyleFR.Size = New System.Drawing.Size(75, 14)
        Me.lbl_StyleFR.TabIndex = 41
        Me.lbl_StyleFR.Text = "Fichiers BAEL"
        '
        'lbl_StyleFolder
        '
        Me.lbl_StyleFolder.AutoSize = True
        Me.lbl_StyleFolder.Location = New System.Drawing.Point(105, 390)
        Me.lbl_StyleFolder.Name = "lbl_StyleFolder"
        Me.lbl_StyleFolder.Size = New System.Drawing.Size(39, 14)
        Me.lbl_StyleFolder.TabIndex = 42
        Me.lbl_StyleFolder.Text = "Label2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 323)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 14)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "Logiciel"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(26, 337)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 14)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "#-693#''dossier"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(26, 351)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 14)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "réglement"
        '
        'lbl_ConcreteCode
        '
        Me.lbl_ConcreteCode.AutoSize = True
        Me.lbl_ConcreteCode.Location = New System.Drawing.Point(109, 351)
        Me.lbl_ConcreteCode.Name = "lbl_ConcreteCode"
        Me.lbl_ConcreteCode.Size = New System.Drawing.Size(39, 14)
        Me.lbl_ConcreteCode.TabIndex = 46
        Me.lbl_ConcreteCode.Text = "Label6"
        '
        'lbl_StyleEC
        '
        Me.lbl_StyleEC.AutoSize = True
        Me.lbl_StyleEC.Location = New System.Drawing.Point(29, 434)
        Me.lbl_StyleEC.Name = "lbl_StyleEC"
        Me.lbl_StyleEC.Size = New System.Drawing.Size(67, 14)
        Me.lbl_StyleEC.TabIndex = 47
        Me.lbl_StyleEC.Text = "Fichiers EC2"
        '
        'cmb_StyleEC
        '
        Me.cmb_StyleEC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_StyleEC.FormattingEnabled = True
        Me.cmb_StyleEC.Location = New System.Drawing.Point(108, 431)
        Me.cmb_StyleEC.Name = "cmb_StyleEC"
        Me.cmb_StyleEC.Size = New System.Drawing.Size(231, 22)
        Me.cmb_StyleEC.TabIndex = 48
        Me.cmb_StyleEC.Tag = "STYLE_EC"
        '
        'chk_Warning_RDM
        '
        Me.chk_Warning_RDM.AutoSize = True
        Me.chk_Warning_RDM.Location = New System.Drawing.Point(402, 179)
        Me.chk_Warning_RDM.Name = "chk_Warning_RDM"
        Me.chk_Warning_RDM.Size = New System.Drawing.Size(287, 18)
        Me.chk_Warning_RDM.TabIndex = 49
        Me.chk_Warning_RDM.Tag = "Warning_RDM"
        Me.chk_Warning_RDM.Text = "Les chargements de type RDM ignorés lors de l'export"
        Me.chk_Warning_RDM.UseVisualStyleBackColor = True
        '
        'chk_Warning_ELU
        '
        Me.chk_Warning_ELU.AutoSize = True
        Me.chk_Warning_ELU.Location = New System.Drawing.Point(402, 196)
        Me.chk_Warning_ELU.Name = "chk_Warning_ELU"
        Me.chk_Warning_ELU.Size = New System.Drawing.Size(284, 18)
        Me.chk_Warning_ELU.TabIndex = 50
        Me.chk_Warning_ELU.Tag = "Warning_ELU"
        Me.chk_Warning_ELU.Text = "Les chargements de type ELU ignorés lors de l'export"
        Me.chk_Warning_ELU.UseVisualStyleBackColor = True
        '
        'chk_Warning_WINDNAME
        '
        Me.chk_Warning_WINDNAME.AutoSize = True
        Me.chk_Warning_WINDNAME.Location = New System.Drawing.Point(402, 212)
        Me.chk_Warning_WINDNAME.Name = "chk_Warning_WINDNAME"
        Me.chk_Warning_WINDNAME.Size = New System.Drawing.Size(271, 18)
        Me.chk_Warning_WINDNAME.TabIndex = 51
        Me.chk_Warning_WINDNAME.Tag = "Warning_WINDNAME"
        Me.chk_Warning_WINDNAME.Text = "Pas de correspondance directe pour noms de vent"
        Me.chk_Warning_WINDNAME.UseVisualStyleBackColor = True
        '
        'OPT_EXPORT_SML
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(735, 459)
        Me.ControlBox = False
        Me.Controls.Add(Me.chk_Warning_WINDNAME)
        Me.Controls.Add(Me.chk_Warning_ELU)
        Me.Controls.Add(Me.chk_Warning_RDM)
        Me.Controls.Add(Me.cmb_StyleEC)
        Me.Controls.Add(Me.lbl_StyleEC)
        Me.Controls.Add(Me.lbl_ConcreteCode)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_StyleFolder)
        Me.Controls.Add(Me.lbl_StyleFR)
        Me.Controls.Add(Me.txtSML_B)
        Me.Controls.Add(Me.lblSML_B)
        Me.Controls.Add(Me.txtSML_L)
        Me.Controls.Add(Me.lblSML_L)
        Me.Controls.Add(Me.txtSML_H)
        Me.Controls.Add(Me.lblSML_H)
        Me.Controls.Add(Me.URTF_DIMBA_1)
        Me.Controls.Add(Me.lbl_dim_sml)
        Me.Controls.Add(Me.URTF_DIMBA)
        Me.Controls.Add(Me.lblStyleF3)
        Me.Controls.Add(Me.cmb_StyleFR)
        Me.Controls.Add(Me.lbl_GARBERO_ExeFolder)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.lbl_ARHSML)
        Me.Controls.Add(Me.chk_DelPrevESI)
        Me.Controls.Add(Me.chk_DelPrevF3)
        Me.Controls.Add(Me.lbl_DelPrev)
        Me.Controls.Add(Me.upDown_ETAGE)
        Me.Controls.Add(Me.txt_VARIANTE)
        Me.Controls.Add(Me.chkNonPoteletPignon)
        Me.Controls.Add(Me.chkEffDal)
        Me.Controls.Add(Me.txtSOL_sigmaELU)
        Me.Controls.Add(Me.cmbMode_DimFut)
        Me.Controls.Add(Me.txtDimFutPot)
        Me.Controls.Add(Me.txtFUT_h)
        Me.Controls.Add(Me.chkOpt_AvExport)
        Me.Controls.Add(Me.chkIcoExportRes_ArcheSML)
        Me.Controls.Add(Me.lbl_VARIANTE)
        Me.Controls.Add(Me.lbl_ETAGE)
        Me.Controls.Add(Me.lblPTQ_export)
        Me.Controls.Add(Me.lblSOL_sigmaELU)
        Me.Controls.Add(Me.lblDimSectionFUT)
        Me.Controls.Add(Me.lblFut_H)
        Me.Controls.Add(Me.lblDimsFut)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.ImgQuitter)
        Me.Controls.Add(Me.imgVALIDER)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 19)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OPT_EXPORT_SML"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Tag = "OPT_EXPORT_SML(5)"
        Me.Text = "Options/Exports/Semelles"
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgQuitter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upDown_ETAGE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents upDown_ETAGE As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_DelPrev As System.Windows.Forms.Label
    Friend WithEvents chk_DelPrevF3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DelPrevESI As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ARHSML As System.Windows.Forms.Label
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_GARBERO_ExeFolder As System.Windows.Forms.Label
    Friend WithEvents cmb_StyleFR As System.Windows.Forms.ComboBox
    Friend WithEvents lblStyleF3 As System.Windows.Forms.Label
    Friend WithEvents URTF_DIMBA As System.Windows.Forms.Label
    Friend WithEvents lbl_dim_sml As System.Windows.Forms.Label
    Friend WithEvents URTF_DIMBA_1 As System.Windows.Forms.Label
    Public WithEvents txtSML_H As System.Windows.Forms.TextBox
    Public WithEvents lblSML_H As System.Windows.Forms.Label
    Friend WithEvents lblSML_L As System.Windows.Forms.Label
    Friend WithEvents txtSML_L As System.Windows.Forms.TextBox
    Friend WithEvents lblSML_B As System.Windows.Forms.Label
    Friend WithEvents txtSML_B As System.Windows.Forms.TextBox
    Friend WithEvents lbl_StyleFR As System.Windows.Forms.Label
    Friend WithEvents lbl_StyleFolder As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ConcreteCode As System.Windows.Forms.Label
    Friend WithEvents lbl_StyleEC As System.Windows.Forms.Label
    Friend WithEvents cmb_StyleEC As System.Windows.Forms.ComboBox
    Friend WithEvents chk_Warning_RDM As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Warning_ELU As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Warning_WINDNAME As System.Windows.Forms.CheckBox
#End Region
End Class
