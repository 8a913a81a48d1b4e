<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PROP_REF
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
	Public WithEvents chg_Prix As System.Windows.Forms.CheckBox
	Public WithEvents txtREF As System.Windows.Forms.TextBox
	Public WithEvents cmbJVProfMiniPot As System.Windows.Forms.ComboBox
	Public WithEvents cmbJVProfMiniPou As System.Windows.Forms.ComboBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents frmJV_MiniOptim As System.Windows.Forms.GroupBox
	Public WithEvents txtPrix As System.Windows.Forms.TextBox
	Public WithEvents txtTITRE As System.Windows.Forms.TextBox
	Public WithEvents txtNom As System.Windows.Forms.TextBox
	Public WithEvents lblPrix As System.Windows.Forms.Label
	Public WithEvents lblAlias As System.Windows.Forms.Label
	Public WithEvents lblNomFournisseur As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents lblRef As System.Windows.Forms.Label
	Public WithEvents lblModePrix As System.Windows.Forms.Label
	Public WithEvents lblNomGam As System.Windows.Forms.Label
	Public WithEvents imgVALIDER As System.Windows.Forms.PictureBox
	Public WithEvents imgQUITTER As System.Windows.Forms.PictureBox
	Public WithEvents imgOK_PREVIOUS As System.Windows.Forms.PictureBox
	Public WithEvents imgOK_NEXT As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.chg_Prix = New System.Windows.Forms.CheckBox
		Me.txtREF = New System.Windows.Forms.TextBox
		Me.frmJV_MiniOptim = New System.Windows.Forms.GroupBox
		Me.cmbJVProfMiniPot = New System.Windows.Forms.ComboBox
		Me.cmbJVProfMiniPou = New System.Windows.Forms.ComboBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.txtPrix = New System.Windows.Forms.TextBox
		Me.txtTITRE = New System.Windows.Forms.TextBox
		Me.txtNom = New System.Windows.Forms.TextBox
		Me.lblPrix = New System.Windows.Forms.Label
		Me.lblAlias = New System.Windows.Forms.Label
		Me.lblNomFournisseur = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.lblRef = New System.Windows.Forms.Label
		Me.lblModePrix = New System.Windows.Forms.Label
		Me.lblNomGam = New System.Windows.Forms.Label
		Me.imgVALIDER = New System.Windows.Forms.PictureBox
		Me.imgQUITTER = New System.Windows.Forms.PictureBox
		Me.imgOK_PREVIOUS = New System.Windows.Forms.PictureBox
		Me.imgOK_NEXT = New System.Windows.Forms.PictureBox
		Me.chg_Visible = New System.Windows.Forms.CheckBox
		Me.cmb_Visible = New System.Windows.Forms.ComboBox
		Me.lbl_Visible = New System.Windows.Forms.Label
		Me.frmJV_MiniOptim.SuspendLayout()
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgOK_PREVIOUS, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgOK_NEXT, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.chg_Prix.BackColor = System.Drawing.Color.Transparent
		Me.chg_Prix.Cursor = System.Windows.Forms.Cursors.Default
		Me.chg_Prix.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chg_Prix.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chg_Prix.Location = New System.Drawing.Point(8, 112)
		Me.chg_Prix.Name = "chg_Prix"
		Me.chg_Prix.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chg_Prix.Size = New System.Drawing.Size(14, 17)
		Me.chg_Prix.TabIndex = 15
		Me.chg_Prix.Tag = "CHG_PRIX"
		Me.chg_Prix.UseVisualStyleBackColor = False
		Me.txtREF.AcceptsReturn = True
		Me.txtREF.BackColor = System.Drawing.SystemColors.Control
		Me.txtREF.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtREF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtREF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtREF.Location = New System.Drawing.Point(72, 88)
		Me.txtREF.MaxLength = 0
		Me.txtREF.Name = "txtREF"
		Me.txtREF.ReadOnly = True
		Me.txtREF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtREF.Size = New System.Drawing.Size(65, 20)
		Me.txtREF.TabIndex = 11
		Me.frmJV_MiniOptim.BackColor = System.Drawing.Color.Transparent
		Me.frmJV_MiniOptim.Controls.Add(Me.cmbJVProfMiniPot)
		Me.frmJV_MiniOptim.Controls.Add(Me.cmbJVProfMiniPou)
		Me.frmJV_MiniOptim.Controls.Add(Me.Label2)
		Me.frmJV_MiniOptim.Controls.Add(Me.Label1)
		Me.frmJV_MiniOptim.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmJV_MiniOptim.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmJV_MiniOptim.Location = New System.Drawing.Point(8, 216)
		Me.frmJV_MiniOptim.Name = "frmJV_MiniOptim"
		Me.frmJV_MiniOptim.Padding = New System.Windows.Forms.Padding(0)
		Me.frmJV_MiniOptim.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmJV_MiniOptim.Size = New System.Drawing.Size(297, 65)
		Me.frmJV_MiniOptim.TabIndex = 4
		Me.frmJV_MiniOptim.TabStop = False
		Me.frmJV_MiniOptim.Text = "Profils minimum pour optimisation"
		Me.cmbJVProfMiniPot.BackColor = System.Drawing.SystemColors.Window
		Me.cmbJVProfMiniPot.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbJVProfMiniPot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbJVProfMiniPot.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbJVProfMiniPot.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbJVProfMiniPot.Location = New System.Drawing.Point(152, 40)
		Me.cmbJVProfMiniPot.Name = "cmbJVProfMiniPot"
		Me.cmbJVProfMiniPot.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbJVProfMiniPot.Size = New System.Drawing.Size(137, 22)
		Me.cmbJVProfMiniPot.TabIndex = 8
		Me.cmbJVProfMiniPou.BackColor = System.Drawing.SystemColors.Window
		Me.cmbJVProfMiniPou.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbJVProfMiniPou.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbJVProfMiniPou.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbJVProfMiniPou.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbJVProfMiniPou.Location = New System.Drawing.Point(152, 16)
		Me.cmbJVProfMiniPou.Name = "cmbJVProfMiniPou"
		Me.cmbJVProfMiniPou.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbJVProfMiniPou.Size = New System.Drawing.Size(137, 22)
		Me.cmbJVProfMiniPou.TabIndex = 7
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(48, 40)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(97, 17)
		Me.Label2.TabIndex = 6
		Me.Label2.Text = "Poteaux"
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(48, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(97, 17)
		Me.Label1.TabIndex = 5
		Me.Label1.Text = "Poutres"
		Me.txtPrix.AcceptsReturn = True
		Me.txtPrix.BackColor = System.Drawing.SystemColors.Window
		Me.txtPrix.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPrix.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPrix.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPrix.Location = New System.Drawing.Point(72, 112)
		Me.txtPrix.MaxLength = 0
		Me.txtPrix.Name = "txtPrix"
		Me.txtPrix.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPrix.Size = New System.Drawing.Size(65, 20)
		Me.txtPrix.TabIndex = 3
		Me.txtTITRE.AcceptsReturn = True
		Me.txtTITRE.BackColor = System.Drawing.SystemColors.Control
		Me.txtTITRE.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTITRE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTITRE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTITRE.Location = New System.Drawing.Point(144, 64)
		Me.txtTITRE.MaxLength = 0
		Me.txtTITRE.Name = "txtTITRE"
		Me.txtTITRE.ReadOnly = True
		Me.txtTITRE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTITRE.Size = New System.Drawing.Size(313, 20)
		Me.txtTITRE.TabIndex = 2
		Me.txtTITRE.Tag = "TITRE"
		Me.txtNom.AcceptsReturn = True
		Me.txtNom.BackColor = System.Drawing.SystemColors.Control
		Me.txtNom.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNom.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNom.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNom.Location = New System.Drawing.Point(72, 64)
		Me.txtNom.MaxLength = 0
		Me.txtNom.Name = "txtNom"
		Me.txtNom.ReadOnly = True
		Me.txtNom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNom.Size = New System.Drawing.Size(65, 20)
		Me.txtNom.TabIndex = 1
		Me.txtNom.Tag = "NOM_GAM"
		Me.lblPrix.AutoSize = True
		Me.lblPrix.BackColor = System.Drawing.Color.Transparent
		Me.lblPrix.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPrix.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPrix.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPrix.Location = New System.Drawing.Point(24, 112)
		Me.lblPrix.Name = "lblPrix"
		Me.lblPrix.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPrix.Size = New System.Drawing.Size(25, 14)
		Me.lblPrix.TabIndex = 16
		Me.lblPrix.Text = "Prix"
		Me.lblAlias.BackColor = System.Drawing.Color.Transparent
		Me.lblAlias.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblAlias.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAlias.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAlias.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAlias.Location = New System.Drawing.Point(144, 88)
		Me.lblAlias.Name = "lblAlias"
		Me.lblAlias.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAlias.Size = New System.Drawing.Size(313, 17)
		Me.lblAlias.TabIndex = 14
		Me.lblNomFournisseur.AutoSize = True
		Me.lblNomFournisseur.BackColor = System.Drawing.Color.Transparent
		Me.lblNomFournisseur.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNomFournisseur.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNomFournisseur.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNomFournisseur.Location = New System.Drawing.Point(72, 136)
		Me.lblNomFournisseur.Name = "lblNomFournisseur"
		Me.lblNomFournisseur.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNomFournisseur.Size = New System.Drawing.Size(0, 14)
		Me.lblNomFournisseur.TabIndex = 13
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(8, 136)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(65, 14)
		Me.Label4.TabIndex = 12
		Me.Label4.Text = "Fournisseur"
		Me.lblRef.AutoSize = True
		Me.lblRef.BackColor = System.Drawing.Color.Transparent
		Me.lblRef.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRef.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRef.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRef.Location = New System.Drawing.Point(8, 88)
		Me.lblRef.Name = "lblRef"
		Me.lblRef.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRef.Size = New System.Drawing.Size(64, 14)
		Me.lblRef.TabIndex = 10
		Me.lblRef.Text = "Références"
		Me.lblModePrix.AutoSize = True
		Me.lblModePrix.BackColor = System.Drawing.Color.Transparent
		Me.lblModePrix.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblModePrix.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblModePrix.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblModePrix.Location = New System.Drawing.Point(144, 112)
		Me.lblModePrix.Name = "lblModePrix"
		Me.lblModePrix.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblModePrix.Size = New System.Drawing.Size(61, 14)
		Me.lblModePrix.TabIndex = 9
		Me.lblModePrix.Text = "lblModePrix"
		Me.lblNomGam.AutoSize = True
		Me.lblNomGam.BackColor = System.Drawing.Color.Transparent
		Me.lblNomGam.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNomGam.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNomGam.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNomGam.Location = New System.Drawing.Point(8, 64)
		Me.lblNomGam.Name = "lblNomGam"
		Me.lblNomGam.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNomGam.Size = New System.Drawing.Size(43, 14)
		Me.lblNomGam.TabIndex = 0
		Me.lblNomGam.Text = "Gamme"
		Me.imgVALIDER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgVALIDER.Location = New System.Drawing.Point(24, 0)
		Me.imgVALIDER.Name = "imgVALIDER"
		Me.imgVALIDER.Size = New System.Drawing.Size(21, 17)
		Me.imgVALIDER.TabIndex = 17
		Me.imgVALIDER.TabStop = False
		Me.imgQUITTER.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgQUITTER.Location = New System.Drawing.Point(0, 0)
		Me.imgQUITTER.Name = "imgQUITTER"
		Me.imgQUITTER.Size = New System.Drawing.Size(21, 17)
		Me.imgQUITTER.TabIndex = 18
		Me.imgQUITTER.TabStop = False
		Me.imgOK_PREVIOUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgOK_PREVIOUS.Location = New System.Drawing.Point(91, 4)
		Me.imgOK_PREVIOUS.Name = "imgOK_PREVIOUS"
		Me.imgOK_PREVIOUS.Size = New System.Drawing.Size(22, 22)
		Me.imgOK_PREVIOUS.TabIndex = 19
		Me.imgOK_PREVIOUS.TabStop = False
		Me.imgOK_NEXT.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgOK_NEXT.Location = New System.Drawing.Point(126, 4)
		Me.imgOK_NEXT.Name = "imgOK_NEXT"
		Me.imgOK_NEXT.Size = New System.Drawing.Size(22, 22)
		Me.imgOK_NEXT.TabIndex = 20
		Me.imgOK_NEXT.TabStop = False
		Me.chg_Visible.AutoSize = True
		Me.chg_Visible.Location = New System.Drawing.Point(6, 170)
		Me.chg_Visible.Name = "chg_Visible"
		Me.chg_Visible.Size = New System.Drawing.Size(15, 14)
		Me.chg_Visible.TabIndex = 21
		Me.chg_Visible.Tag = "V ISIBLE"
		Me.chg_Visible.UseVisualStyleBackColor = True
		Me.cmb_Visible.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmb_Visible.FormattingEnabled = True
		Me.cmb_Visible.Location = New System.Drawing.Point(72, 166)
		Me.cmb_Visible.Name = "cmb_Visible"
		Me.cmb_Visible.Size = New System.Drawing.Size(65, 22)
		Me.cmb_Visible.TabIndex = 22
		Me.cmb_Visible.Tag = "VISIBLE"
		Me.lbl_Visible.AutoSize = True
		Me.lbl_Visible.Location = New System.Drawing.Point(24, 169)
		Me.lbl_Visible.Name = "lbl_Visible"
		Me.lbl_Visible.Size = New System.Drawing.Size(39, 14)
		Me.lbl_Visible.TabIndex = 23
		Me.lbl_Visible.Text = "Visible"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(461, 191)
		Me.ControlBox = False
		Me.Controls.Add(Me.lbl_Visible)
		Me.Controls.Add(Me.cmb_Visible)
		Me.Controls.Add(Me.chg_Visible)
		Me.Controls.Add(Me.chg_Prix)
		Me.Controls.Add(Me.txtREF)
		Me.Controls.Add(Me.frmJV_MiniOptim)
		Me.Controls.Add(Me.txtPrix)
		Me.Controls.Add(Me.txtTITRE)
		Me.Controls.Add(Me.txtNom)
		Me.Controls.Add(Me.lblPrix)
		Me.Controls.Add(Me.lblAlias)
		Me.Controls.Add(Me.lblNomFournisseur)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.lblRef)
		Me.Controls.Add(Me.lblModePrix)
		Me.Controls.Add(Me.lblNomGam)
		Me.Controls.Add(Me.imgVALIDER)
		Me.Controls.Add(Me.imgQUITTER)
		Me.Controls.Add(Me.imgOK_PREVIOUS)
		Me.Controls.Add(Me.imgOK_NEXT)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(4, 23)
		Me.MinimizeBox = False
		Me.Name = "PROP_REF"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Tag = "PROP_REF_2"
		Me.Text = "Propriétés de profils"
		Me.frmJV_MiniOptim.ResumeLayout(False)
		CType(Me.imgVALIDER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgQUITTER, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgOK_PREVIOUS, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgOK_NEXT, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents chg_Visible As System.Windows.Forms.CheckBox
	Friend WithEvents cmb_Visible As System.Windows.Forms.ComboBox
	Friend WithEvents lbl_Visible As System.Windows.Forms.Label
#End Region 
End Class
