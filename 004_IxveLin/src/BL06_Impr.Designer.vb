<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL06_Impr
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		IsInitializing = True
		InitializeComponent()
		IsInitializing = False
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents lbl_Resultats As System.Windows.Forms.Label
	Public WithEvents lbl_TabBou_Col As System.Windows.Forms.Label
	Public WithEvents chg_TabBouAME As System.Windows.Forms.CheckBox
	Public WithEvents chg_TabBouAIL As System.Windows.Forms.CheckBox
	Public WithEvents chk_TabBou_xy As System.Windows.Forms.CheckBox
	Public WithEvents chk_TabBou_pb As System.Windows.Forms.CheckBox
	Public WithEvents chk_TabBou_grp As System.Windows.Forms.CheckBox
	Public WithEvents chk_TabBou_dCDG As System.Windows.Forms.CheckBox
	Public WithEvents chk_TabBou_Tmax As System.Windows.Forms.CheckBox
	Public WithEvents chk_TabBou_NuMax As System.Windows.Forms.CheckBox
	Public WithEvents chk_TabBou_VxNx As System.Windows.Forms.CheckBox
	Public WithEvents chk_TabBou_VxMz As System.Windows.Forms.CheckBox
	Public WithEvents chk_TabBou_Vx As System.Windows.Forms.CheckBox
	Public WithEvents chk_TabBou_VyTy As System.Windows.Forms.CheckBox
	Public WithEvents chk_TabBou_VyMz As System.Windows.Forms.CheckBox
	Public WithEvents chk_TabBou_Vy As System.Windows.Forms.CheckBox
	Public WithEvents chk_TabBou_TxTrv As System.Windows.Forms.CheckBox
	Public WithEvents chg_DétailSigMax_PLA As System.Windows.Forms.CheckBox
	Public WithEvents chg_DétailSigMax_PLe As System.Windows.Forms.CheckBox
	Public WithEvents chg_DétailSigMax_PLi As System.Windows.Forms.CheckBox
	Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
	Public WithEvents imgVALIDE As System.Windows.Forms.PictureBox
	Public WithEvents imgMAXI As System.Windows.Forms.PictureBox
	Public WithEvents imgMINI As System.Windows.Forms.PictureBox
	Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
	''' <summary>
	''' A note options dialog of the splice: a box per table and column of the bolt tables, and per
	''' detail of the plate stresses, under the icon bar.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Frame5 = New System.Windows.Forms.GroupBox()
		Me.lbl_Resultats = New System.Windows.Forms.Label()
		Me.lbl_TabBou_Col = New System.Windows.Forms.Label()
		Me.chg_TabBouAME = New System.Windows.Forms.CheckBox()
		Me.chg_TabBouAIL = New System.Windows.Forms.CheckBox()
		Me.chk_TabBou_xy = New System.Windows.Forms.CheckBox()
		Me.chk_TabBou_pb = New System.Windows.Forms.CheckBox()
		Me.chk_TabBou_grp = New System.Windows.Forms.CheckBox()
		Me.chk_TabBou_dCDG = New System.Windows.Forms.CheckBox()
		Me.chk_TabBou_Tmax = New System.Windows.Forms.CheckBox()
		Me.chk_TabBou_NuMax = New System.Windows.Forms.CheckBox()
		Me.chk_TabBou_VxNx = New System.Windows.Forms.CheckBox()
		Me.chk_TabBou_VxMz = New System.Windows.Forms.CheckBox()
		Me.chk_TabBou_Vx = New System.Windows.Forms.CheckBox()
		Me.chk_TabBou_VyTy = New System.Windows.Forms.CheckBox()
		Me.chk_TabBou_VyMz = New System.Windows.Forms.CheckBox()
		Me.chk_TabBou_Vy = New System.Windows.Forms.CheckBox()
		Me.chk_TabBou_TxTrv = New System.Windows.Forms.CheckBox()
		Me.chg_DétailSigMax_PLA = New System.Windows.Forms.CheckBox()
		Me.chg_DétailSigMax_PLe = New System.Windows.Forms.CheckBox()
		Me.chg_DétailSigMax_PLi = New System.Windows.Forms.CheckBox()
		Me.imgQUIT = New System.Windows.Forms.PictureBox()
		Me.imgVALIDE = New System.Windows.Forms.PictureBox()
		Me.imgMAXI = New System.Windows.Forms.PictureBox()
		Me.imgMINI = New System.Windows.Forms.PictureBox()
		Me.imgAIDE = New System.Windows.Forms.PictureBox()
		Me.Frame5.SuspendLayout()
		CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgVALIDE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.Color.Transparent
		Me.Frame5.Controls.Add(Me.lbl_Resultats)
		Me.Frame5.Controls.Add(Me.lbl_TabBou_Col)
		Me.Frame5.Controls.Add(Me.chg_TabBouAME)
		Me.Frame5.Controls.Add(Me.chg_TabBouAIL)
		Me.Frame5.Controls.Add(Me.chk_TabBou_xy)
		Me.Frame5.Controls.Add(Me.chk_TabBou_pb)
		Me.Frame5.Controls.Add(Me.chk_TabBou_grp)
		Me.Frame5.Controls.Add(Me.chk_TabBou_dCDG)
		Me.Frame5.Controls.Add(Me.chk_TabBou_Tmax)
		Me.Frame5.Controls.Add(Me.chk_TabBou_NuMax)
		Me.Frame5.Controls.Add(Me.chk_TabBou_VxNx)
		Me.Frame5.Controls.Add(Me.chk_TabBou_VxMz)
		Me.Frame5.Controls.Add(Me.chk_TabBou_Vx)
		Me.Frame5.Controls.Add(Me.chk_TabBou_VyTy)
		Me.Frame5.Controls.Add(Me.chk_TabBou_VyMz)
		Me.Frame5.Controls.Add(Me.chk_TabBou_Vy)
		Me.Frame5.Controls.Add(Me.chk_TabBou_TxTrv)
		Me.Frame5.Controls.Add(Me.chg_DétailSigMax_PLA)
		Me.Frame5.Controls.Add(Me.chg_DétailSigMax_PLe)
		Me.Frame5.Controls.Add(Me.chg_DétailSigMax_PLi)
		Me.Frame5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame5.Location = New System.Drawing.Point(8, 32)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.Size = New System.Drawing.Size(320, 300)
		Me.Frame5.TabIndex = 0
		Me.Frame5.TabStop = False
		Me.lbl_Resultats.AutoSize = True
		Me.lbl_Resultats.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Resultats.Location = New System.Drawing.Point(8, 12)
		Me.lbl_Resultats.Name = "lbl_Resultats"
		Me.lbl_Resultats.Text = "#-519#''résultats"
		Me.lbl_TabBou_Col.AutoSize = True
		Me.lbl_TabBou_Col.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_TabBou_Col.Location = New System.Drawing.Point(24, 72)
		Me.lbl_TabBou_Col.Name = "lbl_TabBou_Col"
		Me.lbl_TabBou_Col.Text = "colonnes des tableaux"
		Me.chg_TabBouAME.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_TabBouAME.Location = New System.Drawing.Point(8, 32)
		Me.chg_TabBouAME.Name = "chg_TabBouAME"
		Me.chg_TabBouAME.Size = New System.Drawing.Size(300, 18)
		Me.chg_TabBouAME.TabIndex = 1
		Me.chg_TabBouAME.Text = "Tableau des boulons d'âme"
		Me.chg_TabBouAIL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_TabBouAIL.Location = New System.Drawing.Point(8, 50)
		Me.chg_TabBouAIL.Name = "chg_TabBouAIL"
		Me.chg_TabBouAIL.Size = New System.Drawing.Size(300, 18)
		Me.chg_TabBouAIL.TabIndex = 2
		Me.chg_TabBouAIL.Text = "Tableau des boulons d'ailes"
		Me.chk_TabBou_xy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_TabBou_xy.Location = New System.Drawing.Point(24, 90)
		Me.chk_TabBou_xy.Name = "chk_TabBou_xy"
		Me.chk_TabBou_xy.Size = New System.Drawing.Size(135, 18)
		Me.chk_TabBou_xy.TabIndex = 3
		Me.chk_TabBou_xy.Text = "x, y"
		Me.chk_TabBou_pb.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_TabBou_pb.Location = New System.Drawing.Point(164, 90)
		Me.chk_TabBou_pb.Name = "chk_TabBou_pb"
		Me.chk_TabBou_pb.Size = New System.Drawing.Size(135, 18)
		Me.chk_TabBou_pb.TabIndex = 4
		Me.chk_TabBou_pb.Text = "problèmes"
		Me.chk_TabBou_grp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_TabBou_grp.Location = New System.Drawing.Point(24, 108)
		Me.chk_TabBou_grp.Name = "chk_TabBou_grp"
		Me.chk_TabBou_grp.Size = New System.Drawing.Size(135, 18)
		Me.chk_TabBou_grp.TabIndex = 5
		Me.chk_TabBou_grp.Text = "groupe"
		Me.chk_TabBou_dCDG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_TabBou_dCDG.Location = New System.Drawing.Point(164, 108)
		Me.chk_TabBou_dCDG.Name = "chk_TabBou_dCDG"
		Me.chk_TabBou_dCDG.Size = New System.Drawing.Size(135, 18)
		Me.chk_TabBou_dCDG.TabIndex = 6
		Me.chk_TabBou_dCDG.Text = "distance au cdg"
		Me.chk_TabBou_Tmax.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_TabBou_Tmax.Location = New System.Drawing.Point(24, 126)
		Me.chk_TabBou_Tmax.Name = "chk_TabBou_Tmax"
		Me.chk_TabBou_Tmax.Size = New System.Drawing.Size(135, 18)
		Me.chk_TabBou_Tmax.TabIndex = 7
		Me.chk_TabBou_Tmax.Text = "effort max"
		Me.chk_TabBou_NuMax.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_TabBou_NuMax.Location = New System.Drawing.Point(164, 126)
		Me.chk_TabBou_NuMax.Name = "chk_TabBou_NuMax"
		Me.chk_TabBou_NuMax.Size = New System.Drawing.Size(135, 18)
		Me.chk_TabBou_NuMax.TabIndex = 8
		Me.chk_TabBou_NuMax.Text = "n° de cas max"
		Me.chk_TabBou_VxNx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_TabBou_VxNx.Location = New System.Drawing.Point(24, 144)
		Me.chk_TabBou_VxNx.Name = "chk_TabBou_VxNx"
		Me.chk_TabBou_VxNx.Size = New System.Drawing.Size(135, 18)
		Me.chk_TabBou_VxNx.TabIndex = 9
		Me.chk_TabBou_VxNx.Text = "Vx(Nx)"
		Me.chk_TabBou_VxMz.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_TabBou_VxMz.Location = New System.Drawing.Point(164, 144)
		Me.chk_TabBou_VxMz.Name = "chk_TabBou_VxMz"
		Me.chk_TabBou_VxMz.Size = New System.Drawing.Size(135, 18)
		Me.chk_TabBou_VxMz.TabIndex = 10
		Me.chk_TabBou_VxMz.Text = "Vx(Mz)"
		Me.chk_TabBou_Vx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_TabBou_Vx.Location = New System.Drawing.Point(24, 162)
		Me.chk_TabBou_Vx.Name = "chk_TabBou_Vx"
		Me.chk_TabBou_Vx.Size = New System.Drawing.Size(135, 18)
		Me.chk_TabBou_Vx.TabIndex = 11
		Me.chk_TabBou_Vx.Text = "Vx"
		Me.chk_TabBou_VyTy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_TabBou_VyTy.Location = New System.Drawing.Point(164, 162)
		Me.chk_TabBou_VyTy.Name = "chk_TabBou_VyTy"
		Me.chk_TabBou_VyTy.Size = New System.Drawing.Size(135, 18)
		Me.chk_TabBou_VyTy.TabIndex = 12
		Me.chk_TabBou_VyTy.Text = "Vy(Ty)"
		Me.chk_TabBou_VyMz.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_TabBou_VyMz.Location = New System.Drawing.Point(24, 180)
		Me.chk_TabBou_VyMz.Name = "chk_TabBou_VyMz"
		Me.chk_TabBou_VyMz.Size = New System.Drawing.Size(135, 18)
		Me.chk_TabBou_VyMz.TabIndex = 13
		Me.chk_TabBou_VyMz.Text = "Vy(Mz)"
		Me.chk_TabBou_Vy.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_TabBou_Vy.Location = New System.Drawing.Point(164, 180)
		Me.chk_TabBou_Vy.Name = "chk_TabBou_Vy"
		Me.chk_TabBou_Vy.Size = New System.Drawing.Size(135, 18)
		Me.chk_TabBou_Vy.TabIndex = 14
		Me.chk_TabBou_Vy.Text = "Vy"
		Me.chk_TabBou_TxTrv.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chk_TabBou_TxTrv.Location = New System.Drawing.Point(24, 198)
		Me.chk_TabBou_TxTrv.Name = "chk_TabBou_TxTrv"
		Me.chk_TabBou_TxTrv.Size = New System.Drawing.Size(135, 18)
		Me.chk_TabBou_TxTrv.TabIndex = 15
		Me.chk_TabBou_TxTrv.Text = "taux de travail"
		Me.chg_DétailSigMax_PLA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_DétailSigMax_PLA.Location = New System.Drawing.Point(8, 224)
		Me.chg_DétailSigMax_PLA.Name = "chg_DétailSigMax_PLA"
		Me.chg_DétailSigMax_PLA.Size = New System.Drawing.Size(300, 18)
		Me.chg_DétailSigMax_PLA.TabIndex = 16
		Me.chg_DétailSigMax_PLA.Text = "Détail contrainte max, éclisses d'âme"
		Me.chg_DétailSigMax_PLe.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_DétailSigMax_PLe.Location = New System.Drawing.Point(8, 244)
		Me.chg_DétailSigMax_PLe.Name = "chg_DétailSigMax_PLe"
		Me.chg_DétailSigMax_PLe.Size = New System.Drawing.Size(300, 18)
		Me.chg_DétailSigMax_PLe.TabIndex = 17
		Me.chg_DétailSigMax_PLe.Text = "Détail contrainte max, éclisses extérieures"
		Me.chg_DétailSigMax_PLi.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_DétailSigMax_PLi.Location = New System.Drawing.Point(8, 264)
		Me.chg_DétailSigMax_PLi.Name = "chg_DétailSigMax_PLi"
		Me.chg_DétailSigMax_PLi.Size = New System.Drawing.Size(300, 18)
		Me.chg_DétailSigMax_PLi.TabIndex = 18
		Me.chg_DétailSigMax_PLi.Text = "Détail contrainte max, éclisses intérieures"
		Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgQUIT.Location = New System.Drawing.Point(8, 4)
		Me.imgQUIT.Name = "imgQUIT"
		Me.imgQUIT.Size = New System.Drawing.Size(24, 24)
		Me.imgQUIT.TabStop = False
		Me.imgVALIDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgVALIDE.Location = New System.Drawing.Point(32, 4)
		Me.imgVALIDE.Name = "imgVALIDE"
		Me.imgVALIDE.Size = New System.Drawing.Size(24, 24)
		Me.imgVALIDE.TabStop = False
		Me.imgMAXI.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgMAXI.Location = New System.Drawing.Point(56, 4)
		Me.imgMAXI.Name = "imgMAXI"
		Me.imgMAXI.Size = New System.Drawing.Size(24, 24)
		Me.imgMAXI.TabStop = False
		Me.imgMINI.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgMINI.Location = New System.Drawing.Point(80, 4)
		Me.imgMINI.Name = "imgMINI"
		Me.imgMINI.Size = New System.Drawing.Size(24, 24)
		Me.imgMINI.TabStop = False
		Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgAIDE.Location = New System.Drawing.Point(104, 4)
		Me.imgAIDE.Name = "imgAIDE"
		Me.imgAIDE.Size = New System.Drawing.Size(24, 24)
		Me.imgAIDE.TabStop = False
		'
		'BL06_Impr
		'
		Me.ClientSize = New System.Drawing.Size(336, 340)
		Me.Controls.Add(Me.Frame5)
		Me.Controls.Add(Me.imgQUIT)
		Me.Controls.Add(Me.imgVALIDE)
		Me.Controls.Add(Me.imgMAXI)
		Me.Controls.Add(Me.imgMINI)
		Me.Controls.Add(Me.imgAIDE)
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "BL06_Impr"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Options d'édition"
		Me.Frame5.ResumeLayout(False)
		Me.Frame5.PerformLayout()
		CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgVALIDE, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgMAXI, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgMINI, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
