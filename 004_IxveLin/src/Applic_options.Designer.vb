<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Applic_options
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
	Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
	Public WithEvents chkMASQ_ENTETE_COL As System.Windows.Forms.CheckBox
	Public WithEvents cmbARRANGE As System.Windows.Forms.ComboBox
    Public WithEvents lblARRANGE As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip
        Me.chkMASQ_ENTETE_COL = New System.Windows.Forms.CheckBox
        Me.cmbARRANGE = New System.Windows.Forms.ComboBox
        Me.lblARRANGE = New System.Windows.Forms.Label
        Me.chk_colDATE = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chk_colTIME = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Toolbar1
        '
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(394, 25)
        Me.Toolbar1.TabIndex = 3
        '
        'chkMASQ_ENTETE_COL
        '
        Me.chkMASQ_ENTETE_COL.AutoSize = True
        Me.chkMASQ_ENTETE_COL.BackColor = System.Drawing.Color.Transparent
        Me.chkMASQ_ENTETE_COL.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMASQ_ENTETE_COL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMASQ_ENTETE_COL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMASQ_ENTETE_COL.Location = New System.Drawing.Point(10, 93)
        Me.chkMASQ_ENTETE_COL.Name = "chkMASQ_ENTETE_COL"
        Me.chkMASQ_ENTETE_COL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMASQ_ENTETE_COL.Size = New System.Drawing.Size(192, 18)
        Me.chkMASQ_ENTETE_COL.TabIndex = 2
        Me.chkMASQ_ENTETE_COL.Text = "Masquer les entêtes des colonnes"
        Me.chkMASQ_ENTETE_COL.UseVisualStyleBackColor = False
        '
        'cmbARRANGE
        '
        Me.cmbARRANGE.BackColor = System.Drawing.SystemColors.Window
        Me.cmbARRANGE.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbARRANGE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbARRANGE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbARRANGE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbARRANGE.Location = New System.Drawing.Point(116, 37)
        Me.cmbARRANGE.Name = "cmbARRANGE"
        Me.cmbARRANGE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbARRANGE.Size = New System.Drawing.Size(129, 22)
        Me.cmbARRANGE.TabIndex = 1
        '
        'lblARRANGE
        '
        Me.lblARRANGE.BackColor = System.Drawing.Color.Transparent
        Me.lblARRANGE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblARRANGE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblARRANGE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblARRANGE.Location = New System.Drawing.Point(5, 40)
        Me.lblARRANGE.Name = "lblARRANGE"
        Me.lblARRANGE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblARRANGE.Size = New System.Drawing.Size(105, 22)
        Me.lblARRANGE.TabIndex = 0
        Me.lblARRANGE.Text = "Aligner les icônes:"
        '
        'chk_colDATE
        '
        Me.chk_colDATE.AutoSize = True
        Me.chk_colDATE.Location = New System.Drawing.Point(10, 109)
        Me.chk_colDATE.Name = "chk_colDATE"
        Me.chk_colDATE.Size = New System.Drawing.Size(231, 18)
        Me.chk_colDATE.TabIndex = 4
        Me.chk_colDATE.Text = "afficher colonne DATE (format YY/MM/DD)"
        Me.chk_colDATE.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 14)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "si affichage détaillé"
        '
        'chk_colTIME
        '
        Me.chk_colTIME.AutoSize = True
        Me.chk_colTIME.Location = New System.Drawing.Point(10, 126)
        Me.chk_colTIME.Name = "chk_colTIME"
        Me.chk_colTIME.Size = New System.Drawing.Size(141, 18)
        Me.chk_colTIME.TabIndex = 6
        Me.chk_colTIME.Text = "afficher colonne HEURE"
        Me.chk_colTIME.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(7, 147)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(387, 42)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "nota: l'initialisation de ces 2 colonnes ne se fait qu'à l'ouverture du gestionnai" & _
            "re d'application"
        '
        'Applic_options
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(394, 213)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chk_colTIME)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chk_colDATE)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me.chkMASQ_ENTETE_COL)
        Me.Controls.Add(Me.cmbARRANGE)
        Me.Controls.Add(Me.lblARRANGE)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Applic_options"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Tag = "APPLIC_OPT"
        Me.Text = "Options d'affichage du gestionnaire d'applications"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chk_colDATE As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chk_colTIME As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
#End Region 
End Class
