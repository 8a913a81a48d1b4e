<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class s_prof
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
    Public WithEvents _txtEP_GOUSSET_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbDIABOU_1 As System.Windows.Forms.ComboBox
    Public WithEvents _chkTOURNE_1 As System.Windows.Forms.CheckBox
    Public WithEvents _cmbREF_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbGAM_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbTyp_1 As System.Windows.Forms.ComboBox
    Public WithEvents imgOptAffDon As System.Windows.Forms.PictureBox
    Public WithEvents imgVALBAR_DEF As System.Windows.Forms.PictureBox
    Public WithEvents imgprev As System.Windows.Forms.PictureBox
    Public WithEvents imgAIDE As System.Windows.Forms.PictureBox
    Public WithEvents lblEpGousset As System.Windows.Forms.Label
    Public WithEvents lblDiaBou As System.Windows.Forms.Label
    Public WithEvents imgQUIT As System.Windows.Forms.PictureBox
    Public WithEvents imgOK As System.Windows.Forms.PictureBox
    Public WithEvents lblEnteteTourn As System.Windows.Forms.Label
    Public WithEvents _lblLIB_1 As System.Windows.Forms.Label
    Public WithEvents lblEnteteRef As System.Windows.Forms.Label
    Public WithEvents lblEntetGam As System.Windows.Forms.Label
    Public WithEvents lblEnteteTyp As System.Windows.Forms.Label
    Public WithEvents lblEnteteElt As System.Windows.Forms.Label
    Public WithEvents chkTOURNE As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents cmbDIABOU As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents cmbGAM As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents cmbREF As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents cmbTyp As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents lblLIB As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents txtEP_GOUSSET As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.lblEnteteTourn = New System.Windows.Forms.Label
        Me._txtEP_GOUSSET_1 = New System.Windows.Forms.ComboBox
        Me._cmbDIABOU_1 = New System.Windows.Forms.ComboBox
        Me._chkTOURNE_1 = New System.Windows.Forms.CheckBox
        Me._cmbREF_1 = New System.Windows.Forms.ComboBox
        Me._cmbGAM_1 = New System.Windows.Forms.ComboBox
        Me._cmbTyp_1 = New System.Windows.Forms.ComboBox
        Me.imgOptAffDon = New System.Windows.Forms.PictureBox
        Me.imgVALBAR_DEF = New System.Windows.Forms.PictureBox
        Me.imgprev = New System.Windows.Forms.PictureBox
        Me.imgAIDE = New System.Windows.Forms.PictureBox
        Me.lblEpGousset = New System.Windows.Forms.Label
        Me.lblDiaBou = New System.Windows.Forms.Label
        Me.imgQUIT = New System.Windows.Forms.PictureBox
        Me.imgOK = New System.Windows.Forms.PictureBox
        Me._lblLIB_1 = New System.Windows.Forms.Label
        Me.lblEnteteRef = New System.Windows.Forms.Label
        Me.lblEntetGam = New System.Windows.Forms.Label
        Me.lblEnteteTyp = New System.Windows.Forms.Label
        Me.lblEnteteElt = New System.Windows.Forms.Label
        Me.chkTOURNE = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.cmbDIABOU = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cmbGAM = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cmbREF = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cmbTyp = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.lblLIB = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtEP_GOUSSET = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        CType(Me.imgOptAffDon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVALBAR_DEF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgprev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTOURNE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDIABOU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGAM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbREF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTyp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLIB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEP_GOUSSET, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblEnteteTourn
        '
        Me.lblEnteteTourn.AutoSize = True
        Me.lblEnteteTourn.BackColor = System.Drawing.Color.Transparent
        Me.lblEnteteTourn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEnteteTourn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnteteTourn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEnteteTourn.Location = New System.Drawing.Point(601, 27)
        Me.lblEnteteTourn.Name = "lblEnteteTourn"
        Me.lblEnteteTourn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEnteteTourn.Size = New System.Drawing.Size(41, 14)
        Me.lblEnteteTourn.TabIndex = 8
        Me.lblEnteteTourn.Text = "Tourne"
        Me.lblEnteteTourn.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblEnteteTourn, "Clic=tout/rien")
        '
        '_txtEP_GOUSSET_1
        '
        Me._txtEP_GOUSSET_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtEP_GOUSSET_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._txtEP_GOUSSET_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtEP_GOUSSET_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEP_GOUSSET.SetIndex(Me._txtEP_GOUSSET_1, CType(1, Short))
        Me._txtEP_GOUSSET_1.Location = New System.Drawing.Point(781, 48)
        Me._txtEP_GOUSSET_1.Name = "_txtEP_GOUSSET_1"
        Me._txtEP_GOUSSET_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtEP_GOUSSET_1.Size = New System.Drawing.Size(81, 22)
        Me._txtEP_GOUSSET_1.TabIndex = 13
        Me._txtEP_GOUSSET_1.Text = "Combo1"
        '
        '_cmbDIABOU_1
        '
        Me._cmbDIABOU_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbDIABOU_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbDIABOU_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbDIABOU_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbDIABOU_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDIABOU.SetIndex(Me._cmbDIABOU_1, CType(1, Short))
        Me._cmbDIABOU_1.Location = New System.Drawing.Point(662, 48)
        Me._cmbDIABOU_1.Name = "_cmbDIABOU_1"
        Me._cmbDIABOU_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbDIABOU_1.Size = New System.Drawing.Size(81, 22)
        Me._cmbDIABOU_1.TabIndex = 10
        Me._cmbDIABOU_1.Tag = "MODE_DIABOU"
        '
        '_chkTOURNE_1
        '
        Me._chkTOURNE_1.BackColor = System.Drawing.Color.Transparent
        Me._chkTOURNE_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkTOURNE_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkTOURNE_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTOURNE.SetIndex(Me._chkTOURNE_1, CType(1, Short))
        Me._chkTOURNE_1.Location = New System.Drawing.Point(614, 48)
        Me._chkTOURNE_1.Name = "_chkTOURNE_1"
        Me._chkTOURNE_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkTOURNE_1.Size = New System.Drawing.Size(17, 17)
        Me._chkTOURNE_1.TabIndex = 9
        Me._chkTOURNE_1.UseVisualStyleBackColor = False
        '
        '_cmbREF_1
        '
        Me._cmbREF_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbREF_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbREF_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbREF_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbREF_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbREF.SetIndex(Me._cmbREF_1, CType(1, Short))
        Me._cmbREF_1.Location = New System.Drawing.Point(426, 48)
        Me._cmbREF_1.Name = "_cmbREF_1"
        Me._cmbREF_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbREF_1.Size = New System.Drawing.Size(154, 22)
        Me._cmbREF_1.TabIndex = 7
        '
        '_cmbGAM_1
        '
        Me._cmbGAM_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbGAM_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbGAM_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbGAM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbGAM_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbGAM.SetIndex(Me._cmbGAM_1, CType(1, Short))
        Me._cmbGAM_1.Location = New System.Drawing.Point(288, 48)
        Me._cmbGAM_1.Name = "_cmbGAM_1"
        Me._cmbGAM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbGAM_1.Size = New System.Drawing.Size(131, 22)
        Me._cmbGAM_1.TabIndex = 6
        '
        '_cmbTyp_1
        '
        Me._cmbTyp_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbTyp_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbTyp_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbTyp_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbTyp_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTyp.SetIndex(Me._cmbTyp_1, CType(1, Short))
        Me._cmbTyp_1.Location = New System.Drawing.Point(184, 48)
        Me._cmbTyp_1.Name = "_cmbTyp_1"
        Me._cmbTyp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbTyp_1.Size = New System.Drawing.Size(97, 22)
        Me._cmbTyp_1.TabIndex = 5
        '
        'imgOptAffDon
        '
        Me.imgOptAffDon.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOptAffDon.Location = New System.Drawing.Point(0, 0)
        Me.imgOptAffDon.Name = "imgOptAffDon"
        Me.imgOptAffDon.Size = New System.Drawing.Size(25, 25)
        Me.imgOptAffDon.TabIndex = 14
        Me.imgOptAffDon.TabStop = False
        '
        'imgVALBAR_DEF
        '
        Me.imgVALBAR_DEF.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgVALBAR_DEF.Location = New System.Drawing.Point(0, 0)
        Me.imgVALBAR_DEF.Name = "imgVALBAR_DEF"
        Me.imgVALBAR_DEF.Size = New System.Drawing.Size(25, 25)
        Me.imgVALBAR_DEF.TabIndex = 15
        Me.imgVALBAR_DEF.TabStop = False
        '
        'imgprev
        '
        Me.imgprev.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgprev.Location = New System.Drawing.Point(264, 0)
        Me.imgprev.Name = "imgprev"
        Me.imgprev.Size = New System.Drawing.Size(33, 17)
        Me.imgprev.TabIndex = 16
        Me.imgprev.TabStop = False
        '
        'imgAIDE
        '
        Me.imgAIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAIDE.Location = New System.Drawing.Point(88, 0)
        Me.imgAIDE.Name = "imgAIDE"
        Me.imgAIDE.Size = New System.Drawing.Size(27, 27)
        Me.imgAIDE.TabIndex = 17
        Me.imgAIDE.TabStop = False
        '
        'lblEpGousset
        '
        Me.lblEpGousset.BackColor = System.Drawing.Color.Transparent
        Me.lblEpGousset.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEpGousset.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEpGousset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEpGousset.Location = New System.Drawing.Point(778, 11)
        Me.lblEpGousset.Name = "lblEpGousset"
        Me.lblEpGousset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEpGousset.Size = New System.Drawing.Size(104, 30)
        Me.lblEpGousset.TabIndex = 12
        Me.lblEpGousset.Text = "Epaisseur Gousset (mm)"
        '
        'lblDiaBou
        '
        Me.lblDiaBou.AutoSize = True
        Me.lblDiaBou.BackColor = System.Drawing.Color.Transparent
        Me.lblDiaBou.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDiaBou.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaBou.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaBou.Location = New System.Drawing.Point(659, 16)
        Me.lblDiaBou.Name = "lblDiaBou"
        Me.lblDiaBou.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDiaBou.Size = New System.Drawing.Size(90, 14)
        Me.lblDiaBou.TabIndex = 11
        Me.lblDiaBou.Text = "Diamètre boulons"
        '
        'imgQUIT
        '
        Me.imgQUIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgQUIT.Location = New System.Drawing.Point(8, 4)
        Me.imgQUIT.Name = "imgQUIT"
        Me.imgQUIT.Size = New System.Drawing.Size(25, 17)
        Me.imgQUIT.TabIndex = 18
        Me.imgQUIT.TabStop = False
        '
        'imgOK
        '
        Me.imgOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgOK.Location = New System.Drawing.Point(40, 4)
        Me.imgOK.Name = "imgOK"
        Me.imgOK.Size = New System.Drawing.Size(25, 17)
        Me.imgOK.TabIndex = 19
        Me.imgOK.TabStop = False
        '
        '_lblLIB_1
        '
        Me._lblLIB_1.BackColor = System.Drawing.Color.Transparent
        Me._lblLIB_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lblLIB_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLIB_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLIB_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLIB.SetIndex(Me._lblLIB_1, CType(1, Short))
        Me._lblLIB_1.Location = New System.Drawing.Point(8, 48)
        Me._lblLIB_1.Name = "_lblLIB_1"
        Me._lblLIB_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLIB_1.Size = New System.Drawing.Size(169, 20)
        Me._lblLIB_1.TabIndex = 4
        '
        'lblEnteteRef
        '
        Me.lblEnteteRef.AutoSize = True
        Me.lblEnteteRef.BackColor = System.Drawing.Color.Transparent
        Me.lblEnteteRef.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEnteteRef.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnteteRef.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEnteteRef.Location = New System.Drawing.Point(425, 32)
        Me.lblEnteteRef.Name = "lblEnteteRef"
        Me.lblEnteteRef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEnteteRef.Size = New System.Drawing.Size(58, 14)
        Me.lblEnteteRef.TabIndex = 3
        Me.lblEnteteRef.Text = "Référence"
        '
        'lblEntetGam
        '
        Me.lblEntetGam.AutoSize = True
        Me.lblEntetGam.BackColor = System.Drawing.Color.Transparent
        Me.lblEntetGam.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEntetGam.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntetGam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEntetGam.Location = New System.Drawing.Point(288, 32)
        Me.lblEntetGam.Name = "lblEntetGam"
        Me.lblEntetGam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEntetGam.Size = New System.Drawing.Size(43, 14)
        Me.lblEntetGam.TabIndex = 2
        Me.lblEntetGam.Text = "Gamme"
        '
        'lblEnteteTyp
        '
        Me.lblEnteteTyp.AutoSize = True
        Me.lblEnteteTyp.BackColor = System.Drawing.Color.Transparent
        Me.lblEnteteTyp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEnteteTyp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnteteTyp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEnteteTyp.Location = New System.Drawing.Point(184, 32)
        Me.lblEnteteTyp.Name = "lblEnteteTyp"
        Me.lblEnteteTyp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEnteteTyp.Size = New System.Drawing.Size(70, 14)
        Me.lblEnteteTyp.TabIndex = 1
        Me.lblEnteteTyp.Text = "#-632# Section''type"
        '
        'lblEnteteElt
        '
        Me.lblEnteteElt.AutoSize = True
        Me.lblEnteteElt.BackColor = System.Drawing.Color.Transparent
        Me.lblEnteteElt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEnteteElt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnteteElt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEnteteElt.Location = New System.Drawing.Point(8, 32)
        Me.lblEnteteElt.Name = "lblEnteteElt"
        Me.lblEnteteElt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEnteteElt.Size = New System.Drawing.Size(50, 14)
        Me.lblEnteteElt.TabIndex = 0
        Me.lblEnteteElt.Text = "Eléments"
        '
        's_prof
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(880, 76)
        Me.ControlBox = False
        Me.Controls.Add(Me._txtEP_GOUSSET_1)
        Me.Controls.Add(Me._cmbDIABOU_1)
        Me.Controls.Add(Me._chkTOURNE_1)
        Me.Controls.Add(Me._cmbREF_1)
        Me.Controls.Add(Me._cmbGAM_1)
        Me.Controls.Add(Me._cmbTyp_1)
        Me.Controls.Add(Me.imgOptAffDon)
        Me.Controls.Add(Me.imgVALBAR_DEF)
        Me.Controls.Add(Me.imgprev)
        Me.Controls.Add(Me.imgAIDE)
        Me.Controls.Add(Me.lblEpGousset)
        Me.Controls.Add(Me.lblDiaBou)
        Me.Controls.Add(Me.imgQUIT)
        Me.Controls.Add(Me.imgOK)
        Me.Controls.Add(Me.lblEnteteTourn)
        Me.Controls.Add(Me._lblLIB_1)
        Me.Controls.Add(Me.lblEnteteRef)
        Me.Controls.Add(Me.lblEntetGam)
        Me.Controls.Add(Me.lblEnteteTyp)
        Me.Controls.Add(Me.lblEnteteElt)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(73, 99)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "s_prof"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "SAIPROF"
        Me.Text = "SAIPROF"
        CType(Me.imgOptAffDon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVALBAR_DEF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgprev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAIDE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQUIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTOURNE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDIABOU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGAM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbREF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTyp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLIB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEP_GOUSSET, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
