<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Bl_OPT_CALCUL
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents cmdOptionsCalcul As System.Windows.Forms.Button
    Public WithEvents lblGAMMAm0 As System.Windows.Forms.Label
    Public WithEvents lblModeCalcul_EffCisaill_AmePot1 As System.Windows.Forms.Label
    Public WithEvents lblModeCalcul_EffCisaill_AmePot2 As System.Windows.Forms.Label
    Public WithEvents blbQUALITE As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents cmbGAMMAM0 As System.Windows.Forms.ComboBox
    Public WithEvents chkCTICM97 As System.Windows.Forms.CheckBox
    Public WithEvents chkENCAS_BouOrdi_Verif As System.Windows.Forms.CheckBox
    Public WithEvents cmbModeCalcul_EffCisaill_AmePot As System.Windows.Forms.ComboBox
    Public WithEvents cmbClasseAttHR As System.Windows.Forms.ComboBox
    Public WithEvents cmbFICBOU As System.Windows.Forms.ComboBox
    Public WithEvents chkATMOS As System.Windows.Forms.CheckBox
    Public WithEvents chkNOART91 As System.Windows.Forms.CheckBox
    Public WithEvents chkECRETAGE As System.Windows.Forms.CheckBox
    Public WithEvents chk_EncHaut_1erBOU As System.Windows.Forms.CheckBox
    Public WithEvents chk_NoCisAmePot_2Pou As System.Windows.Forms.CheckBox
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Public WithEvents imgVAL As System.Windows.Forms.PictureBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdOptionsCalcul = New System.Windows.Forms.Button
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblGAMMAm0 = New System.Windows.Forms.Label
        Me.lblModeCalcul_EffCisaill_AmePot1 = New System.Windows.Forms.Label
        Me.lblModeCalcul_EffCisaill_AmePot2 = New System.Windows.Forms.Label
        Me.blbQUALITE = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbGAMMAM0 = New System.Windows.Forms.ComboBox
        Me.chkCTICM97 = New System.Windows.Forms.CheckBox
        Me.chkENCAS_BouOrdi_Verif = New System.Windows.Forms.CheckBox
        Me.cmbModeCalcul_EffCisaill_AmePot = New System.Windows.Forms.ComboBox
        Me.cmbClasseAttHR = New System.Windows.Forms.ComboBox
        Me.cmbFICBOU = New System.Windows.Forms.ComboBox
        Me.chkATMOS = New System.Windows.Forms.CheckBox
        Me.chkNOART91 = New System.Windows.Forms.CheckBox
        Me.chkECRETAGE = New System.Windows.Forms.CheckBox
        Me.chk_EncHaut_1erBOU = New System.Windows.Forms.CheckBox
        Me.chk_NoCisAmePot_2Pou = New System.Windows.Forms.CheckBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.imgVAL = New System.Windows.Forms.PictureBox
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVAL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOptionsCalcul
        '
        Me.cmdOptionsCalcul.BackColor = System.Drawing.Color.Transparent
        Me.cmdOptionsCalcul.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOptionsCalcul.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOptionsCalcul.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOptionsCalcul.Location = New System.Drawing.Point(286, 4)
        Me.cmdOptionsCalcul.Name = "cmdOptionsCalcul"
        Me.cmdOptionsCalcul.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOptionsCalcul.Size = New System.Drawing.Size(121, 22)
        Me.cmdOptionsCalcul.TabIndex = 4
        Me.cmdOptionsCalcul.Text = "Valeurs par défaut"
        Me.cmdOptionsCalcul.UseVisualStyleBackColor = False
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(2, 32)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 1
        Me.SSTab1.Size = New System.Drawing.Size(417, 376)
        Me.SSTab1.TabIndex = 0
        Me.SSTab1.Tag = "VAL_DEF"
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage1.Controls.Add(Me.Label1)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblGAMMAm0)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblModeCalcul_EffCisaill_AmePot1)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblModeCalcul_EffCisaill_AmePot2)
        Me._SSTab1_TabPage1.Controls.Add(Me.blbQUALITE)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label2)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbGAMMAM0)
        Me._SSTab1_TabPage1.Controls.Add(Me.chkCTICM97)
        Me._SSTab1_TabPage1.Controls.Add(Me.chkENCAS_BouOrdi_Verif)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbModeCalcul_EffCisaill_AmePot)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbClasseAttHR)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmbFICBOU)
        Me._SSTab1_TabPage1.Controls.Add(Me.chkATMOS)
        Me._SSTab1_TabPage1.Controls.Add(Me.chkNOART91)
        Me._SSTab1_TabPage1.Controls.Add(Me.chkECRETAGE)
        Me._SSTab1_TabPage1.Controls.Add(Me.chk_EncHaut_1erBOU)
        Me._SSTab1_TabPage1.Controls.Add(Me.chk_NoCisAmePot_2Pou)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(409, 350)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Encastrements"
        Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 286)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(153, 14)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "(sinon uniquement en traction)"
        '
        'lblGAMMAm0
        '
        Me.lblGAMMAm0.BackColor = System.Drawing.Color.Transparent
        Me.lblGAMMAm0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGAMMAm0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGAMMAm0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGAMMAm0.Location = New System.Drawing.Point(5, 34)
        Me.lblGAMMAm0.Name = "lblGAMMAm0"
        Me.lblGAMMAm0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGAMMAm0.Size = New System.Drawing.Size(297, 33)
        Me.lblGAMMAm0.TabIndex = 3
        Me.lblGAMMAm0.Text = "valeur de gammaM0 pour le cisaillement de l'âme des poteaux"
        '
        'lblModeCalcul_EffCisaill_AmePot1
        '
        Me.lblModeCalcul_EffCisaill_AmePot1.AutoSize = True
        Me.lblModeCalcul_EffCisaill_AmePot1.BackColor = System.Drawing.Color.Transparent
        Me.lblModeCalcul_EffCisaill_AmePot1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModeCalcul_EffCisaill_AmePot1.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModeCalcul_EffCisaill_AmePot1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModeCalcul_EffCisaill_AmePot1.Location = New System.Drawing.Point(5, 138)
        Me.lblModeCalcul_EffCisaill_AmePot1.Name = "lblModeCalcul_EffCisaill_AmePot1"
        Me.lblModeCalcul_EffCisaill_AmePot1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModeCalcul_EffCisaill_AmePot1.Size = New System.Drawing.Size(255, 14)
        Me.lblModeCalcul_EffCisaill_AmePot1.TabIndex = 6
        Me.lblModeCalcul_EffCisaill_AmePot1.Text = "Calcul effort cisaillement dans âmes poteaux"
        '
        'lblModeCalcul_EffCisaill_AmePot2
        '
        Me.lblModeCalcul_EffCisaill_AmePot2.AutoSize = True
        Me.lblModeCalcul_EffCisaill_AmePot2.BackColor = System.Drawing.Color.Transparent
        Me.lblModeCalcul_EffCisaill_AmePot2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModeCalcul_EffCisaill_AmePot2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModeCalcul_EffCisaill_AmePot2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModeCalcul_EffCisaill_AmePot2.Location = New System.Drawing.Point(57, 158)
        Me.lblModeCalcul_EffCisaill_AmePot2.Name = "lblModeCalcul_EffCisaill_AmePot2"
        Me.lblModeCalcul_EffCisaill_AmePot2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModeCalcul_EffCisaill_AmePot2.Size = New System.Drawing.Size(148, 14)
        Me.lblModeCalcul_EffCisaill_AmePot2.TabIndex = 8
        Me.lblModeCalcul_EffCisaill_AmePot2.Text = "=Somme(Ni) / Somme(Ni.Yi) x"
        Me.lblModeCalcul_EffCisaill_AmePot2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'blbQUALITE
        '
        Me.blbQUALITE.AutoSize = True
        Me.blbQUALITE.BackColor = System.Drawing.Color.Transparent
        Me.blbQUALITE.Cursor = System.Windows.Forms.Cursors.Default
        Me.blbQUALITE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.blbQUALITE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.blbQUALITE.Location = New System.Drawing.Point(5, 217)
        Me.blbQUALITE.Name = "blbQUALITE"
        Me.blbQUALITE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.blbQUALITE.Size = New System.Drawing.Size(81, 14)
        Me.blbQUALITE.TabIndex = 14
        Me.blbQUALITE.Text = "#-388#''attache"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(214, 217)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(76, 14)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Choix Boulons"
        '
        'cmbGAMMAM0
        '
        Me.cmbGAMMAM0.BackColor = System.Drawing.SystemColors.Window
        Me.cmbGAMMAM0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbGAMMAM0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGAMMAM0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGAMMAM0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbGAMMAM0.Location = New System.Drawing.Point(304, 34)
        Me.cmbGAMMAM0.Name = "cmbGAMMAM0"
        Me.cmbGAMMAM0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbGAMMAM0.Size = New System.Drawing.Size(65, 22)
        Me.cmbGAMMAM0.TabIndex = 1
        '
        'chkCTICM97
        '
        Me.chkCTICM97.AutoSize = True
        Me.chkCTICM97.BackColor = System.Drawing.Color.Transparent
        Me.chkCTICM97.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCTICM97.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCTICM97.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCTICM97.Location = New System.Drawing.Point(8, 13)
        Me.chkCTICM97.Name = "chkCTICM97"
        Me.chkCTICM97.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCTICM97.Size = New System.Drawing.Size(323, 18)
        Me.chkCTICM97.TabIndex = 2
        Me.chkCTICM97.Tag = "CTICM_oct97"
        Me.chkCTICM97.Text = "prise en compte des recommandations du CTICM d'octobre 97"
        Me.chkCTICM97.UseVisualStyleBackColor = False
        '
        'chkENCAS_BouOrdi_Verif
        '
        Me.chkENCAS_BouOrdi_Verif.AutoSize = True
        Me.chkENCAS_BouOrdi_Verif.BackColor = System.Drawing.Color.Transparent
        Me.chkENCAS_BouOrdi_Verif.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkENCAS_BouOrdi_Verif.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkENCAS_BouOrdi_Verif.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkENCAS_BouOrdi_Verif.Location = New System.Drawing.Point(8, 104)
        Me.chkENCAS_BouOrdi_Verif.Name = "chkENCAS_BouOrdi_Verif"
        Me.chkENCAS_BouOrdi_Verif.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkENCAS_BouOrdi_Verif.Size = New System.Drawing.Size(236, 18)
        Me.chkENCAS_BouOrdi_Verif.TabIndex = 5
        Me.chkENCAS_BouOrdi_Verif.Text = "Vérifier les sections des boulons ordinaires"
        Me.chkENCAS_BouOrdi_Verif.UseVisualStyleBackColor = False
        '
        'cmbModeCalcul_EffCisaill_AmePot
        '
        Me.cmbModeCalcul_EffCisaill_AmePot.BackColor = System.Drawing.SystemColors.Window
        Me.cmbModeCalcul_EffCisaill_AmePot.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbModeCalcul_EffCisaill_AmePot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModeCalcul_EffCisaill_AmePot.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbModeCalcul_EffCisaill_AmePot.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbModeCalcul_EffCisaill_AmePot.Location = New System.Drawing.Point(208, 155)
        Me.cmbModeCalcul_EffCisaill_AmePot.Name = "cmbModeCalcul_EffCisaill_AmePot"
        Me.cmbModeCalcul_EffCisaill_AmePot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbModeCalcul_EffCisaill_AmePot.Size = New System.Drawing.Size(193, 22)
        Me.cmbModeCalcul_EffCisaill_AmePot.TabIndex = 7
        '
        'cmbClasseAttHR
        '
        Me.cmbClasseAttHR.BackColor = System.Drawing.SystemColors.Window
        Me.cmbClasseAttHR.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbClasseAttHR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClasseAttHR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbClasseAttHR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbClasseAttHR.Location = New System.Drawing.Point(102, 214)
        Me.cmbClasseAttHR.Name = "cmbClasseAttHR"
        Me.cmbClasseAttHR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbClasseAttHR.Size = New System.Drawing.Size(97, 22)
        Me.cmbClasseAttHR.TabIndex = 9
        '
        'cmbFICBOU
        '
        Me.cmbFICBOU.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFICBOU.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFICBOU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFICBOU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFICBOU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFICBOU.Location = New System.Drawing.Point(309, 217)
        Me.cmbFICBOU.Name = "cmbFICBOU"
        Me.cmbFICBOU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFICBOU.Size = New System.Drawing.Size(97, 22)
        Me.cmbFICBOU.TabIndex = 10
        '
        'chkATMOS
        '
        Me.chkATMOS.AutoSize = True
        Me.chkATMOS.BackColor = System.Drawing.Color.Transparent
        Me.chkATMOS.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkATMOS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkATMOS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkATMOS.Location = New System.Drawing.Point(8, 251)
        Me.chkATMOS.Name = "chkATMOS"
        Me.chkATMOS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkATMOS.Size = New System.Drawing.Size(239, 18)
        Me.chkATMOS.TabIndex = 11
        Me.chkATMOS.Text = "Atmosphère protégée (pinces hors-normes)"
        Me.chkATMOS.UseVisualStyleBackColor = False
        '
        'chkNOART91
        '
        Me.chkNOART91.AutoSize = True
        Me.chkNOART91.BackColor = System.Drawing.Color.Transparent
        Me.chkNOART91.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkNOART91.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNOART91.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNOART91.Location = New System.Drawing.Point(8, 270)
        Me.chkNOART91.Name = "chkNOART91"
        Me.chkNOART91.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNOART91.Size = New System.Drawing.Size(309, 18)
        Me.chkNOART91.TabIndex = 12
        Me.chkNOART91.Text = "Ne pas tenir compte de l'article 9.1 de la norme NF P22-460"
        Me.chkNOART91.UseVisualStyleBackColor = False
        '
        'chkECRETAGE
        '
        Me.chkECRETAGE.AutoSize = True
        Me.chkECRETAGE.BackColor = System.Drawing.Color.Transparent
        Me.chkECRETAGE.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkECRETAGE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkECRETAGE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkECRETAGE.Location = New System.Drawing.Point(6, 327)
        Me.chkECRETAGE.Name = "chkECRETAGE"
        Me.chkECRETAGE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkECRETAGE.Size = New System.Drawing.Size(197, 18)
        Me.chkECRETAGE.TabIndex = 13
        Me.chkECRETAGE.Text = "écretage des moments sur poteaux"
        Me.chkECRETAGE.UseVisualStyleBackColor = False
        '
        'chk_EncHaut_1erBOU
        '
        Me.chk_EncHaut_1erBOU.BackColor = System.Drawing.Color.Transparent
        Me.chk_EncHaut_1erBOU.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_EncHaut_1erBOU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_EncHaut_1erBOU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_EncHaut_1erBOU.Location = New System.Drawing.Point(8, 65)
        Me.chk_EncHaut_1erBOU.Name = "chk_EncHaut_1erBOU"
        Me.chk_EncHaut_1erBOU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_EncHaut_1erBOU.Size = New System.Drawing.Size(393, 33)
        Me.chk_EncHaut_1erBOU.TabIndex = 16
        Me.chk_EncHaut_1erBOU.Text = "Ne considérer que la seule contribution de la première rangée centrale pour les e" & _
            "ncastrements de grande hauteur (norme)"
        Me.chk_EncHaut_1erBOU.UseVisualStyleBackColor = False
        '
        'chk_NoCisAmePot_2Pou
        '
        Me.chk_NoCisAmePot_2Pou.AutoSize = True
        Me.chk_NoCisAmePot_2Pou.BackColor = System.Drawing.Color.Transparent
        Me.chk_NoCisAmePot_2Pou.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk_NoCisAmePot_2Pou.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_NoCisAmePot_2Pou.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk_NoCisAmePot_2Pou.Location = New System.Drawing.Point(57, 183)
        Me.chk_NoCisAmePot_2Pou.Name = "chk_NoCisAmePot_2Pou"
        Me.chk_NoCisAmePot_2Pou.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_NoCisAmePot_2Pou.Size = New System.Drawing.Size(254, 18)
        Me.chk_NoCisAmePot_2Pou.TabIndex = 17
        Me.chk_NoCisAmePot_2Pou.Text = "ne pas calculer cisaillement poteau si 2 poutres"
        Me.chk_NoCisAmePot_2Pou.UseVisualStyleBackColor = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(72, 4)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(25, 25)
        Me.imgAIDE.TabIndex = 5
        Me.imgAIDE.TabStop = False
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(4, 4)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 25)
        Me.imgQUIT.TabIndex = 6
        Me.imgQUIT.TabStop = False
        '
        'imgVAL
        '
        Me.imgVAL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVAL.Location = New System.Drawing.Point(36, 4)
        Me.imgVAL.Name = "imgVAL"
        Me.imgVAL.Size = New System.Drawing.Size(25, 25)
        Me.imgVAL.TabIndex = 7
        Me.imgVAL.TabStop = False
        '
        'Bl_OPT_CALCUL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(419, 410)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdOptionsCalcul)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.imgQUIT)
        Me.Controls.Add(Me.imgVAL)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(78, 289)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Bl_OPT_CALCUL"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "OPT_CALCUL_3"
        Me.Text = "Options\Calcul\Encastrements 01"
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._SSTab1_TabPage1.PerformLayout()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVAL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
