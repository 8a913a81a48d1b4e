<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class OPT_TAB
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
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
	Public WithEvents chkAffValTab_Unit As System.Windows.Forms.CheckBox
	Public WithEvents chkAffValTab_Nom As System.Windows.Forms.CheckBox
	Public WithEvents cmbAffUnités As System.Windows.Forms.ComboBox
	Public WithEvents chkGDoc_DetailFiltre As System.Windows.Forms.CheckBox
	Public WithEvents chkTAB_icoFTR_ACTIF As System.Windows.Forms.CheckBox
	Public WithEvents chkTAB_icoFTR_MODIF As System.Windows.Forms.CheckBox
	Public WithEvents chkTAB_icoEXCEL As System.Windows.Forms.CheckBox
	Public WithEvents chkTAB_icoIMPR As System.Windows.Forms.CheckBox
	Public WithEvents chkTAB_icoNOTE_AJ As System.Windows.Forms.CheckBox
	Public WithEvents chkTAB_icoEDIT As System.Windows.Forms.CheckBox
	Public WithEvents chkTAB_icoMODIF_STYLE As System.Windows.Forms.CheckBox
	Public WithEvents chkTAB_icoINVERSER As System.Windows.Forms.CheckBox
	Public WithEvents chkTAB_icoMAXI As System.Windows.Forms.CheckBox
	Public WithEvents chkTAB_icoMINI As System.Windows.Forms.CheckBox
	Public WithEvents chkTAB_icoSUPPRIMER As System.Windows.Forms.CheckBox
	Public WithEvents chkTAB_icoMODIFIER As System.Windows.Forms.CheckBox
	Public WithEvents chkOnMnuOpenFtr_EdFtr As System.Windows.Forms.CheckBox
	Public WithEvents chkFtrGridLines As System.Windows.Forms.CheckBox
	Public WithEvents chkFtr_SavNom As System.Windows.Forms.CheckBox
	Public WithEvents chkDoc_SavNom As System.Windows.Forms.CheckBox
	Public WithEvents chkTab_SavNom As System.Windows.Forms.CheckBox
	Public WithEvents chkDocGridLines As System.Windows.Forms.CheckBox
	Public WithEvents chkHotTracking As System.Windows.Forms.CheckBox
	Public WithEvents chkGridLines As System.Windows.Forms.CheckBox
	Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
	Public WithEvents Label20 As System.Windows.Forms.Label
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents imgFTR_ACTIF As System.Windows.Forms.PictureBox
	Public WithEvents imgFTR_MODIF As System.Windows.Forms.PictureBox
	Public WithEvents Line7 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents imgEXCEL As System.Windows.Forms.PictureBox
	Public WithEvents imgIMPR As System.Windows.Forms.PictureBox
	Public WithEvents imgNOTE_AJ As System.Windows.Forms.PictureBox
	Public WithEvents imgEDIT As System.Windows.Forms.PictureBox
	Public WithEvents imgMODIF_TABLE As System.Windows.Forms.PictureBox
	Public WithEvents imgINVERSE As System.Windows.Forms.PictureBox
	Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
	Public WithEvents imgMINI As System.Windows.Forms.PictureBox
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents imgSUPR As System.Windows.Forms.PictureBox
	Public WithEvents imgPROP As System.Windows.Forms.PictureBox
	Public WithEvents Line6 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Line5 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents Line4 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Line3 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents Line2 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents Line1 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.imgFTR_ACTIF = New System.Windows.Forms.PictureBox()
		Me.imgFTR_MODIF = New System.Windows.Forms.PictureBox()
		Me.imgEXCEL = New System.Windows.Forms.PictureBox()
		Me.imgIMPR = New System.Windows.Forms.PictureBox()
		Me.imgNOTE_AJ = New System.Windows.Forms.PictureBox()
		Me.imgEDIT = New System.Windows.Forms.PictureBox()
		Me.imgMODIF_TABLE = New System.Windows.Forms.PictureBox()
		Me.imgINVERSE = New System.Windows.Forms.PictureBox()
		Me.imgMAXI = New System.Windows.Forms.PictureBox()
		Me.imgMINI = New System.Windows.Forms.PictureBox()
		Me.imgSUPR = New System.Windows.Forms.PictureBox()
		Me.imgPROP = New System.Windows.Forms.PictureBox()
		Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
		Me.Line7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
		Me.Line6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
		Me.Line5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
		Me.Line4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
		Me.Line3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
		Me.Line2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
		Me.Line1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
		Me.chkAffValTab_Unit = New System.Windows.Forms.CheckBox()
		Me.chkAffValTab_Nom = New System.Windows.Forms.CheckBox()
		Me.cmbAffUnités = New System.Windows.Forms.ComboBox()
		Me.chkGDoc_DetailFiltre = New System.Windows.Forms.CheckBox()
		Me.chkTAB_icoFTR_ACTIF = New System.Windows.Forms.CheckBox()
		Me.chkTAB_icoFTR_MODIF = New System.Windows.Forms.CheckBox()
		Me.chkTAB_icoEXCEL = New System.Windows.Forms.CheckBox()
		Me.chkTAB_icoIMPR = New System.Windows.Forms.CheckBox()
		Me.chkTAB_icoNOTE_AJ = New System.Windows.Forms.CheckBox()
		Me.chkTAB_icoEDIT = New System.Windows.Forms.CheckBox()
		Me.chkTAB_icoMODIF_STYLE = New System.Windows.Forms.CheckBox()
		Me.chkTAB_icoINVERSER = New System.Windows.Forms.CheckBox()
		Me.chkTAB_icoMAXI = New System.Windows.Forms.CheckBox()
		Me.chkTAB_icoMINI = New System.Windows.Forms.CheckBox()
		Me.chkTAB_icoSUPPRIMER = New System.Windows.Forms.CheckBox()
		Me.chkTAB_icoMODIFIER = New System.Windows.Forms.CheckBox()
		Me.chkOnMnuOpenFtr_EdFtr = New System.Windows.Forms.CheckBox()
		Me.chkFtrGridLines = New System.Windows.Forms.CheckBox()
		Me.chkFtr_SavNom = New System.Windows.Forms.CheckBox()
		Me.chkDoc_SavNom = New System.Windows.Forms.CheckBox()
		Me.chkTab_SavNom = New System.Windows.Forms.CheckBox()
		Me.chkDocGridLines = New System.Windows.Forms.CheckBox()
		Me.chkHotTracking = New System.Windows.Forms.CheckBox()
		Me.chkGridLines = New System.Windows.Forms.CheckBox()
		Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
		Me.Label20 = New System.Windows.Forms.Label()
		Me.Label19 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.chk_HoverSelection = New System.Windows.Forms.CheckBox()
		CType(Me.imgFTR_ACTIF, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgFTR_MODIF, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgEXCEL, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgNOTE_AJ, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgMODIF_TABLE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgINVERSE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgSUPR, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'imgFTR_ACTIF
		'
		Me.imgFTR_ACTIF.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgFTR_ACTIF.Location = New System.Drawing.Point(345, 193)
		Me.imgFTR_ACTIF.Name = "imgFTR_ACTIF"
		Me.imgFTR_ACTIF.Size = New System.Drawing.Size(25, 25)
		Me.imgFTR_ACTIF.TabIndex = 33
		Me.imgFTR_ACTIF.TabStop = False
		Me.ToolTip1.SetToolTip(Me.imgFTR_ACTIF, "Activer/Désactiver Filtre")
		'
		'imgFTR_MODIF
		'
		Me.imgFTR_MODIF.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgFTR_MODIF.Location = New System.Drawing.Point(345, 169)
		Me.imgFTR_MODIF.Name = "imgFTR_MODIF"
		Me.imgFTR_MODIF.Size = New System.Drawing.Size(25, 25)
		Me.imgFTR_MODIF.TabIndex = 34
		Me.imgFTR_MODIF.TabStop = False
		Me.ToolTip1.SetToolTip(Me.imgFTR_MODIF, "Modifier Filtre")
		'
		'imgEXCEL
		'
		Me.imgEXCEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgEXCEL.Location = New System.Drawing.Point(345, 145)
		Me.imgEXCEL.Name = "imgEXCEL"
		Me.imgEXCEL.Size = New System.Drawing.Size(25, 25)
		Me.imgEXCEL.TabIndex = 35
		Me.imgEXCEL.TabStop = False
		Me.ToolTip1.SetToolTip(Me.imgEXCEL, "Exporter dans tableur")
		'
		'imgIMPR
		'
		Me.imgIMPR.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgIMPR.Location = New System.Drawing.Point(249, 193)
		Me.imgIMPR.Name = "imgIMPR"
		Me.imgIMPR.Size = New System.Drawing.Size(25, 25)
		Me.imgIMPR.TabIndex = 36
		Me.imgIMPR.TabStop = False
		Me.ToolTip1.SetToolTip(Me.imgIMPR, "Imprimer")
		'
		'imgNOTE_AJ
		'
		Me.imgNOTE_AJ.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgNOTE_AJ.Location = New System.Drawing.Point(249, 169)
		Me.imgNOTE_AJ.Name = "imgNOTE_AJ"
		Me.imgNOTE_AJ.Size = New System.Drawing.Size(25, 25)
		Me.imgNOTE_AJ.TabIndex = 37
		Me.imgNOTE_AJ.TabStop = False
		Me.ToolTip1.SetToolTip(Me.imgNOTE_AJ, "Ajouter à la note de calcul")
		'
		'imgEDIT
		'
		Me.imgEDIT.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgEDIT.Location = New System.Drawing.Point(249, 145)
		Me.imgEDIT.Name = "imgEDIT"
		Me.imgEDIT.Size = New System.Drawing.Size(25, 25)
		Me.imgEDIT.TabIndex = 38
		Me.imgEDIT.TabStop = False
		Me.ToolTip1.SetToolTip(Me.imgEDIT, "Editer")
		'
		'imgMODIF_TABLE
		'
		Me.imgMODIF_TABLE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgMODIF_TABLE.Location = New System.Drawing.Point(142, 193)
		Me.imgMODIF_TABLE.Name = "imgMODIF_TABLE"
		Me.imgMODIF_TABLE.Size = New System.Drawing.Size(25, 25)
		Me.imgMODIF_TABLE.TabIndex = 39
		Me.imgMODIF_TABLE.TabStop = False
		Me.ToolTip1.SetToolTip(Me.imgMODIF_TABLE, "Modifier/Style de tables")
		'
		'imgINVERSE
		'
		Me.imgINVERSE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgINVERSE.Location = New System.Drawing.Point(142, 169)
		Me.imgINVERSE.Name = "imgINVERSE"
		Me.imgINVERSE.Size = New System.Drawing.Size(25, 25)
		Me.imgINVERSE.TabIndex = 40
		Me.imgINVERSE.TabStop = False
		Me.ToolTip1.SetToolTip(Me.imgINVERSE, "Inverser coches/sélection")
		'
		'imgMAXI
		'
		Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgMAXI.Location = New System.Drawing.Point(142, 145)
		Me.imgMAXI.Name = "imgMAXI"
		Me.imgMAXI.Size = New System.Drawing.Size(25, 25)
		Me.imgMAXI.TabIndex = 41
		Me.imgMAXI.TabStop = False
		Me.ToolTip1.SetToolTip(Me.imgMAXI, "Tout cocher/sélection")
		'
		'imgMINI
		'
		Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgMINI.Location = New System.Drawing.Point(34, 193)
		Me.imgMINI.Name = "imgMINI"
		Me.imgMINI.Size = New System.Drawing.Size(25, 25)
		Me.imgMINI.TabIndex = 42
		Me.imgMINI.TabStop = False
		Me.ToolTip1.SetToolTip(Me.imgMINI, "Tout décocher/désélection")
		'
		'imgSUPR
		'
		Me.imgSUPR.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgSUPR.Location = New System.Drawing.Point(34, 169)
		Me.imgSUPR.Name = "imgSUPR"
		Me.imgSUPR.Size = New System.Drawing.Size(25, 25)
		Me.imgSUPR.TabIndex = 43
		Me.imgSUPR.TabStop = False
		Me.ToolTip1.SetToolTip(Me.imgSUPR, "Supprimer")
		'
		'imgPROP
		'
		Me.imgPROP.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgPROP.Location = New System.Drawing.Point(34, 145)
		Me.imgPROP.Name = "imgPROP"
		Me.imgPROP.Size = New System.Drawing.Size(25, 25)
		Me.imgPROP.TabIndex = 44
		Me.imgPROP.TabStop = False
		Me.ToolTip1.SetToolTip(Me.imgPROP, "Modifier/Eléments")
		'
		'ShapeContainer1
		'
		Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
		Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
		Me.ShapeContainer1.Name = "ShapeContainer1"
		Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Line7, Me.Line6, Me.Line5, Me.Line4, Me.Line3, Me.Line2, Me.Line1})
		Me.ShapeContainer1.Size = New System.Drawing.Size(407, 383)
		Me.ShapeContainer1.TabIndex = 45
		Me.ShapeContainer1.TabStop = False
		'
		'Line7
		'
		Me.Line7.BorderColor = System.Drawing.SystemColors.WindowText
		Me.Line7.Name = "Line7"
		Me.Line7.X1 = 0
		Me.Line7.X2 = 376
		Me.Line7.Y1 = 225
		Me.Line7.Y2 = 225
		'
		'Line6
		'
		Me.Line6.BorderColor = System.Drawing.SystemColors.WindowText
		Me.Line6.Name = "Line6"
		Me.Line6.X1 = 8
		Me.Line6.X2 = 384
		Me.Line6.Y1 = 120
		Me.Line6.Y2 = 120
		'
		'Line5
		'
		Me.Line5.BorderColor = System.Drawing.SystemColors.WindowText
		Me.Line5.Name = "Line5"
		Me.Line5.X1 = 8
		Me.Line5.X2 = 384
		Me.Line5.Y1 = 80
		Me.Line5.Y2 = 80
		'
		'Line4
		'
		Me.Line4.BorderColor = System.Drawing.SystemColors.WindowText
		Me.Line4.Name = "Line4"
		Me.Line4.X1 = 384
		Me.Line4.X2 = 8
		Me.Line4.Y1 = 48
		Me.Line4.Y2 = 48
		'
		'Line3
		'
		Me.Line3.BorderColor = System.Drawing.SystemColors.WindowText
		Me.Line3.Name = "Line3"
		Me.Line3.X1 = 328
		Me.Line3.X2 = 328
		Me.Line3.Y1 = 32
		Me.Line3.Y2 = 120
		'
		'Line2
		'
		Me.Line2.BorderColor = System.Drawing.SystemColors.WindowText
		Me.Line2.Name = "Line2"
		Me.Line2.X1 = 256
		Me.Line2.X2 = 256
		Me.Line2.Y1 = 32
		Me.Line2.Y2 = 120
		'
		'Line1
		'
		Me.Line1.BorderColor = System.Drawing.SystemColors.WindowText
		Me.Line1.Name = "Line1"
		Me.Line1.X1 = 184
		Me.Line1.X2 = 184
		Me.Line1.Y1 = 32
		Me.Line1.Y2 = 120
		'
		'chkAffValTab_Unit
		'
		Me.chkAffValTab_Unit.BackColor = System.Drawing.Color.Transparent
		Me.chkAffValTab_Unit.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkAffValTab_Unit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkAffValTab_Unit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAffValTab_Unit.Location = New System.Drawing.Point(184, 338)
		Me.chkAffValTab_Unit.Name = "chkAffValTab_Unit"
		Me.chkAffValTab_Unit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkAffValTab_Unit.Size = New System.Drawing.Size(201, 17)
		Me.chkAffValTab_Unit.TabIndex = 32
		Me.chkAffValTab_Unit.Text = "Unités"
		Me.chkAffValTab_Unit.UseVisualStyleBackColor = False
		'
		'chkAffValTab_Nom
		'
		Me.chkAffValTab_Nom.BackColor = System.Drawing.Color.Transparent
		Me.chkAffValTab_Nom.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkAffValTab_Nom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkAffValTab_Nom.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAffValTab_Nom.Location = New System.Drawing.Point(8, 338)
		Me.chkAffValTab_Nom.Name = "chkAffValTab_Nom"
		Me.chkAffValTab_Nom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkAffValTab_Nom.Size = New System.Drawing.Size(153, 17)
		Me.chkAffValTab_Nom.TabIndex = 31
		Me.chkAffValTab_Nom.Text = "Nom des valeurs"
		Me.chkAffValTab_Nom.UseVisualStyleBackColor = False
		'
		'cmbAffUnités
		'
		Me.cmbAffUnités.BackColor = System.Drawing.SystemColors.Window
		Me.cmbAffUnités.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbAffUnités.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbAffUnités.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbAffUnités.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbAffUnités.Location = New System.Drawing.Point(122, 296)
		Me.cmbAffUnités.Name = "cmbAffUnités"
		Me.cmbAffUnités.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbAffUnités.Size = New System.Drawing.Size(273, 22)
		Me.cmbAffUnités.TabIndex = 29
		'
		'chkGDoc_DetailFiltre
		'
		Me.chkGDoc_DetailFiltre.BackColor = System.Drawing.Color.Transparent
		Me.chkGDoc_DetailFiltre.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkGDoc_DetailFiltre.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkGDoc_DetailFiltre.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGDoc_DetailFiltre.Location = New System.Drawing.Point(8, 272)
		Me.chkGDoc_DetailFiltre.Name = "chkGDoc_DetailFiltre"
		Me.chkGDoc_DetailFiltre.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkGDoc_DetailFiltre.Size = New System.Drawing.Size(281, 18)
		Me.chkGDoc_DetailFiltre.TabIndex = 27
		Me.chkGDoc_DetailFiltre.Text = "Détailler les filtres dans les documents édités"
		Me.chkGDoc_DetailFiltre.UseVisualStyleBackColor = False
		'
		'chkTAB_icoFTR_ACTIF
		'
		Me.chkTAB_icoFTR_ACTIF.BackColor = System.Drawing.Color.Transparent
		Me.chkTAB_icoFTR_ACTIF.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkTAB_icoFTR_ACTIF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkTAB_icoFTR_ACTIF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTAB_icoFTR_ACTIF.Location = New System.Drawing.Point(321, 193)
		Me.chkTAB_icoFTR_ACTIF.Name = "chkTAB_icoFTR_ACTIF"
		Me.chkTAB_icoFTR_ACTIF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkTAB_icoFTR_ACTIF.Size = New System.Drawing.Size(17, 17)
		Me.chkTAB_icoFTR_ACTIF.TabIndex = 26
		Me.chkTAB_icoFTR_ACTIF.UseVisualStyleBackColor = False
		'
		'chkTAB_icoFTR_MODIF
		'
		Me.chkTAB_icoFTR_MODIF.BackColor = System.Drawing.Color.Transparent
		Me.chkTAB_icoFTR_MODIF.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkTAB_icoFTR_MODIF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkTAB_icoFTR_MODIF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTAB_icoFTR_MODIF.Location = New System.Drawing.Point(321, 169)
		Me.chkTAB_icoFTR_MODIF.Name = "chkTAB_icoFTR_MODIF"
		Me.chkTAB_icoFTR_MODIF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkTAB_icoFTR_MODIF.Size = New System.Drawing.Size(17, 17)
		Me.chkTAB_icoFTR_MODIF.TabIndex = 25
		Me.chkTAB_icoFTR_MODIF.UseVisualStyleBackColor = False
		'
		'chkTAB_icoEXCEL
		'
		Me.chkTAB_icoEXCEL.BackColor = System.Drawing.Color.Transparent
		Me.chkTAB_icoEXCEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkTAB_icoEXCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkTAB_icoEXCEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTAB_icoEXCEL.Location = New System.Drawing.Point(321, 145)
		Me.chkTAB_icoEXCEL.Name = "chkTAB_icoEXCEL"
		Me.chkTAB_icoEXCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkTAB_icoEXCEL.Size = New System.Drawing.Size(17, 17)
		Me.chkTAB_icoEXCEL.TabIndex = 24
		Me.chkTAB_icoEXCEL.UseVisualStyleBackColor = False
		'
		'chkTAB_icoIMPR
		'
		Me.chkTAB_icoIMPR.BackColor = System.Drawing.Color.Transparent
		Me.chkTAB_icoIMPR.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkTAB_icoIMPR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkTAB_icoIMPR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTAB_icoIMPR.Location = New System.Drawing.Point(225, 193)
		Me.chkTAB_icoIMPR.Name = "chkTAB_icoIMPR"
		Me.chkTAB_icoIMPR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkTAB_icoIMPR.Size = New System.Drawing.Size(17, 13)
		Me.chkTAB_icoIMPR.TabIndex = 23
		Me.chkTAB_icoIMPR.UseVisualStyleBackColor = False
		'
		'chkTAB_icoNOTE_AJ
		'
		Me.chkTAB_icoNOTE_AJ.BackColor = System.Drawing.Color.Transparent
		Me.chkTAB_icoNOTE_AJ.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkTAB_icoNOTE_AJ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkTAB_icoNOTE_AJ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTAB_icoNOTE_AJ.Location = New System.Drawing.Point(225, 169)
		Me.chkTAB_icoNOTE_AJ.Name = "chkTAB_icoNOTE_AJ"
		Me.chkTAB_icoNOTE_AJ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkTAB_icoNOTE_AJ.Size = New System.Drawing.Size(17, 13)
		Me.chkTAB_icoNOTE_AJ.TabIndex = 22
		Me.chkTAB_icoNOTE_AJ.UseVisualStyleBackColor = False
		'
		'chkTAB_icoEDIT
		'
		Me.chkTAB_icoEDIT.BackColor = System.Drawing.Color.Transparent
		Me.chkTAB_icoEDIT.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkTAB_icoEDIT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkTAB_icoEDIT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTAB_icoEDIT.Location = New System.Drawing.Point(225, 145)
		Me.chkTAB_icoEDIT.Name = "chkTAB_icoEDIT"
		Me.chkTAB_icoEDIT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkTAB_icoEDIT.Size = New System.Drawing.Size(17, 13)
		Me.chkTAB_icoEDIT.TabIndex = 21
		Me.chkTAB_icoEDIT.UseVisualStyleBackColor = False
		'
		'chkTAB_icoMODIF_STYLE
		'
		Me.chkTAB_icoMODIF_STYLE.BackColor = System.Drawing.Color.Transparent
		Me.chkTAB_icoMODIF_STYLE.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkTAB_icoMODIF_STYLE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkTAB_icoMODIF_STYLE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTAB_icoMODIF_STYLE.Location = New System.Drawing.Point(118, 193)
		Me.chkTAB_icoMODIF_STYLE.Name = "chkTAB_icoMODIF_STYLE"
		Me.chkTAB_icoMODIF_STYLE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkTAB_icoMODIF_STYLE.Size = New System.Drawing.Size(17, 17)
		Me.chkTAB_icoMODIF_STYLE.TabIndex = 20
		Me.chkTAB_icoMODIF_STYLE.Text = "Check1"
		Me.chkTAB_icoMODIF_STYLE.UseVisualStyleBackColor = False
		'
		'chkTAB_icoINVERSER
		'
		Me.chkTAB_icoINVERSER.BackColor = System.Drawing.Color.Transparent
		Me.chkTAB_icoINVERSER.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkTAB_icoINVERSER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkTAB_icoINVERSER.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTAB_icoINVERSER.Location = New System.Drawing.Point(118, 169)
		Me.chkTAB_icoINVERSER.Name = "chkTAB_icoINVERSER"
		Me.chkTAB_icoINVERSER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkTAB_icoINVERSER.Size = New System.Drawing.Size(17, 17)
		Me.chkTAB_icoINVERSER.TabIndex = 19
		Me.chkTAB_icoINVERSER.Text = "Check1"
		Me.chkTAB_icoINVERSER.UseVisualStyleBackColor = False
		'
		'chkTAB_icoMAXI
		'
		Me.chkTAB_icoMAXI.BackColor = System.Drawing.Color.Transparent
		Me.chkTAB_icoMAXI.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkTAB_icoMAXI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkTAB_icoMAXI.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTAB_icoMAXI.Location = New System.Drawing.Point(118, 145)
		Me.chkTAB_icoMAXI.Name = "chkTAB_icoMAXI"
		Me.chkTAB_icoMAXI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkTAB_icoMAXI.Size = New System.Drawing.Size(17, 13)
		Me.chkTAB_icoMAXI.TabIndex = 18
		Me.chkTAB_icoMAXI.Text = "Check2"
		Me.chkTAB_icoMAXI.UseVisualStyleBackColor = False
		'
		'chkTAB_icoMINI
		'
		Me.chkTAB_icoMINI.BackColor = System.Drawing.Color.Transparent
		Me.chkTAB_icoMINI.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkTAB_icoMINI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkTAB_icoMINI.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTAB_icoMINI.Location = New System.Drawing.Point(10, 193)
		Me.chkTAB_icoMINI.Name = "chkTAB_icoMINI"
		Me.chkTAB_icoMINI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkTAB_icoMINI.Size = New System.Drawing.Size(17, 17)
		Me.chkTAB_icoMINI.TabIndex = 17
		Me.chkTAB_icoMINI.Text = "Check1"
		Me.chkTAB_icoMINI.UseVisualStyleBackColor = False
		'
		'chkTAB_icoSUPPRIMER
		'
		Me.chkTAB_icoSUPPRIMER.BackColor = System.Drawing.Color.Transparent
		Me.chkTAB_icoSUPPRIMER.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkTAB_icoSUPPRIMER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkTAB_icoSUPPRIMER.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTAB_icoSUPPRIMER.Location = New System.Drawing.Point(10, 169)
		Me.chkTAB_icoSUPPRIMER.Name = "chkTAB_icoSUPPRIMER"
		Me.chkTAB_icoSUPPRIMER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkTAB_icoSUPPRIMER.Size = New System.Drawing.Size(17, 17)
		Me.chkTAB_icoSUPPRIMER.TabIndex = 16
		Me.chkTAB_icoSUPPRIMER.Text = "Check1"
		Me.chkTAB_icoSUPPRIMER.UseVisualStyleBackColor = False
		'
		'chkTAB_icoMODIFIER
		'
		Me.chkTAB_icoMODIFIER.BackColor = System.Drawing.Color.Transparent
		Me.chkTAB_icoMODIFIER.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkTAB_icoMODIFIER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkTAB_icoMODIFIER.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTAB_icoMODIFIER.Location = New System.Drawing.Point(10, 145)
		Me.chkTAB_icoMODIFIER.Name = "chkTAB_icoMODIFIER"
		Me.chkTAB_icoMODIFIER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkTAB_icoMODIFIER.Size = New System.Drawing.Size(17, 17)
		Me.chkTAB_icoMODIFIER.TabIndex = 15
		Me.chkTAB_icoMODIFIER.UseVisualStyleBackColor = False
		'
		'chkOnMnuOpenFtr_EdFtr
		'
		Me.chkOnMnuOpenFtr_EdFtr.BackColor = System.Drawing.Color.Transparent
		Me.chkOnMnuOpenFtr_EdFtr.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkOnMnuOpenFtr_EdFtr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkOnMnuOpenFtr_EdFtr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkOnMnuOpenFtr_EdFtr.Location = New System.Drawing.Point(8, 256)
		Me.chkOnMnuOpenFtr_EdFtr.Name = "chkOnMnuOpenFtr_EdFtr"
		Me.chkOnMnuOpenFtr_EdFtr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkOnMnuOpenFtr_EdFtr.Size = New System.Drawing.Size(305, 17)
		Me.chkOnMnuOpenFtr_EdFtr.TabIndex = 11
		Me.chkOnMnuOpenFtr_EdFtr.Text = "Sur le menu Filtre/Ouvrir appeler l'éditeur de filtres"
		Me.chkOnMnuOpenFtr_EdFtr.UseVisualStyleBackColor = False
		'
		'chkFtrGridLines
		'
		Me.chkFtrGridLines.BackColor = System.Drawing.Color.Transparent
		Me.chkFtrGridLines.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkFtrGridLines.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkFtrGridLines.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkFtrGridLines.Location = New System.Drawing.Point(352, 61)
		Me.chkFtrGridLines.Name = "chkFtrGridLines"
		Me.chkFtrGridLines.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkFtrGridLines.Size = New System.Drawing.Size(17, 13)
		Me.chkFtrGridLines.TabIndex = 10
		Me.chkFtrGridLines.UseVisualStyleBackColor = False
		'
		'chkFtr_SavNom
		'
		Me.chkFtr_SavNom.BackColor = System.Drawing.Color.Transparent
		Me.chkFtr_SavNom.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkFtr_SavNom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkFtr_SavNom.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkFtr_SavNom.Location = New System.Drawing.Point(352, 96)
		Me.chkFtr_SavNom.Name = "chkFtr_SavNom"
		Me.chkFtr_SavNom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkFtr_SavNom.Size = New System.Drawing.Size(17, 17)
		Me.chkFtr_SavNom.TabIndex = 9
		Me.chkFtr_SavNom.UseVisualStyleBackColor = False
		'
		'chkDoc_SavNom
		'
		Me.chkDoc_SavNom.BackColor = System.Drawing.Color.Transparent
		Me.chkDoc_SavNom.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDoc_SavNom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkDoc_SavNom.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDoc_SavNom.Location = New System.Drawing.Point(280, 96)
		Me.chkDoc_SavNom.Name = "chkDoc_SavNom"
		Me.chkDoc_SavNom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkDoc_SavNom.Size = New System.Drawing.Size(17, 17)
		Me.chkDoc_SavNom.TabIndex = 7
		Me.chkDoc_SavNom.UseVisualStyleBackColor = False
		'
		'chkTab_SavNom
		'
		Me.chkTab_SavNom.BackColor = System.Drawing.Color.Transparent
		Me.chkTab_SavNom.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkTab_SavNom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkTab_SavNom.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTab_SavNom.Location = New System.Drawing.Point(202, 96)
		Me.chkTab_SavNom.Name = "chkTab_SavNom"
		Me.chkTab_SavNom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkTab_SavNom.Size = New System.Drawing.Size(17, 17)
		Me.chkTab_SavNom.TabIndex = 6
		Me.chkTab_SavNom.UseVisualStyleBackColor = False
		'
		'chkDocGridLines
		'
		Me.chkDocGridLines.BackColor = System.Drawing.Color.Transparent
		Me.chkDocGridLines.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDocGridLines.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkDocGridLines.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDocGridLines.Location = New System.Drawing.Point(280, 60)
		Me.chkDocGridLines.Name = "chkDocGridLines"
		Me.chkDocGridLines.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkDocGridLines.Size = New System.Drawing.Size(17, 13)
		Me.chkDocGridLines.TabIndex = 5
		Me.chkDocGridLines.UseVisualStyleBackColor = False
		'
		'chkHotTracking
		'
		Me.chkHotTracking.BackColor = System.Drawing.Color.Transparent
		Me.chkHotTracking.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkHotTracking.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkHotTracking.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkHotTracking.Location = New System.Drawing.Point(8, 240)
		Me.chkHotTracking.Name = "chkHotTracking"
		Me.chkHotTracking.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkHotTracking.Size = New System.Drawing.Size(129, 17)
		Me.chkHotTracking.TabIndex = 2
		Me.chkHotTracking.Text = "Suivi automatique"
		Me.chkHotTracking.UseVisualStyleBackColor = False
		'
		'chkGridLines
		'
		Me.chkGridLines.BackColor = System.Drawing.Color.Transparent
		Me.chkGridLines.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkGridLines.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkGridLines.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGridLines.Location = New System.Drawing.Point(202, 59)
		Me.chkGridLines.Name = "chkGridLines"
		Me.chkGridLines.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkGridLines.Size = New System.Drawing.Size(17, 13)
		Me.chkGridLines.TabIndex = 1
		Me.chkGridLines.UseVisualStyleBackColor = False
		'
		'Toolbar1
		'
		Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
		Me.Toolbar1.Name = "Toolbar1"
		Me.Toolbar1.Size = New System.Drawing.Size(407, 25)
		Me.Toolbar1.TabIndex = 0
		'
		'Label20
		'
		Me.Label20.AutoSize = True
		Me.Label20.BackColor = System.Drawing.Color.Transparent
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(3, 321)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(245, 14)
		Me.Label20.TabIndex = 30
		Me.Label20.Text = "Affichage valeurs de tables sur graphiques"
		'
		'Label19
		'
		Me.Label19.AutoSize = True
		Me.Label19.BackColor = System.Drawing.Color.Transparent
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(5, 299)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(108, 14)
		Me.Label19.TabIndex = 28
		Me.Label19.Text = "Affichage des unités"
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(10, 129)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(105, 14)
		Me.Label8.TabIndex = 14
		Me.Label8.Text = "Icones des tables"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(8, 85)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(168, 28)
		Me.Label5.TabIndex = 13
		Me.Label5.Text = "Sauver le nom dans la liste " & vbCrLf & "des derniers fichiers utilisés"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(8, 59)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(69, 14)
		Me.Label4.TabIndex = 12
		Me.Label4.Text = "Quadrillage"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(335, 32)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(42, 14)
		Me.Label3.TabIndex = 8
		Me.Label3.Text = "Filtres"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(258, 33)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(70, 14)
		Me.Label2.TabIndex = 4
		Me.Label2.Text = "Documents"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(199, 32)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(43, 14)
		Me.Label1.TabIndex = 3
		Me.Label1.Text = "Tables"
		'
		'chk_HoverSelection
		'
		Me.chk_HoverSelection.AutoSize = True
		Me.chk_HoverSelection.Location = New System.Drawing.Point(216, 240)
		Me.chk_HoverSelection.Name = "chk_HoverSelection"
		Me.chk_HoverSelection.Size = New System.Drawing.Size(170, 18)
		Me.chk_HoverSelection.TabIndex = 46
		Me.chk_HoverSelection.Text = "Selection par survol de souris"
		Me.chk_HoverSelection.UseVisualStyleBackColor = True
		'
		'OPT_TAB
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(407, 383)
		Me.Controls.Add(Me.chk_HoverSelection)
		Me.Controls.Add(Me.chkAffValTab_Unit)
		Me.Controls.Add(Me.chkAffValTab_Nom)
		Me.Controls.Add(Me.cmbAffUnités)
		Me.Controls.Add(Me.chkGDoc_DetailFiltre)
		Me.Controls.Add(Me.chkTAB_icoFTR_ACTIF)
		Me.Controls.Add(Me.chkTAB_icoFTR_MODIF)
		Me.Controls.Add(Me.chkTAB_icoEXCEL)
		Me.Controls.Add(Me.chkTAB_icoIMPR)
		Me.Controls.Add(Me.chkTAB_icoNOTE_AJ)
		Me.Controls.Add(Me.chkTAB_icoEDIT)
		Me.Controls.Add(Me.chkTAB_icoMODIF_STYLE)
		Me.Controls.Add(Me.chkTAB_icoINVERSER)
		Me.Controls.Add(Me.chkTAB_icoMAXI)
		Me.Controls.Add(Me.chkTAB_icoMINI)
		Me.Controls.Add(Me.chkTAB_icoSUPPRIMER)
		Me.Controls.Add(Me.chkTAB_icoMODIFIER)
		Me.Controls.Add(Me.chkOnMnuOpenFtr_EdFtr)
		Me.Controls.Add(Me.chkFtrGridLines)
		Me.Controls.Add(Me.chkFtr_SavNom)
		Me.Controls.Add(Me.chkDoc_SavNom)
		Me.Controls.Add(Me.chkTab_SavNom)
		Me.Controls.Add(Me.chkDocGridLines)
		Me.Controls.Add(Me.chkHotTracking)
		Me.Controls.Add(Me.chkGridLines)
		Me.Controls.Add(Me.Toolbar1)
		Me.Controls.Add(Me.Label20)
		Me.Controls.Add(Me.Label19)
		Me.Controls.Add(Me.imgFTR_ACTIF)
		Me.Controls.Add(Me.imgFTR_MODIF)
		Me.Controls.Add(Me.imgEXCEL)
		Me.Controls.Add(Me.imgIMPR)
		Me.Controls.Add(Me.imgNOTE_AJ)
		Me.Controls.Add(Me.imgEDIT)
		Me.Controls.Add(Me.imgMODIF_TABLE)
		Me.Controls.Add(Me.imgINVERSE)
		Me.Controls.Add(Me.imgMAXI)
		Me.Controls.Add(Me.imgMINI)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.imgSUPR)
		Me.Controls.Add(Me.imgPROP)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.ShapeContainer1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(4, 23)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "OPT_TAB"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Tag = "OPT_TAB5"
		Me.Text = "Options des tables et des documents"
		CType(Me.imgFTR_ACTIF, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgFTR_MODIF, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgEXCEL, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgIMPR, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgNOTE_AJ, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgEDIT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgMODIF_TABLE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgINVERSE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgSUPR, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgPROP, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents chk_HoverSelection As System.Windows.Forms.CheckBox
#End Region 
End Class
