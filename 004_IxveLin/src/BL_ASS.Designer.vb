<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BL_ASS
    ' The plate and bolt values of the moment joint that the calculation fills in: each input
    ' with its minimum and maximum beside it, one row each.
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents txtA4S As System.Windows.Forms.TextBox
    Public WithEvents lblA4Smini As System.Windows.Forms.Label
    Public WithEvents lblA4Smaxi As System.Windows.Forms.Label
    Public WithEvents txtA4i As System.Windows.Forms.TextBox
    Public WithEvents lblA4imini As System.Windows.Forms.Label
    Public WithEvents lblA4imaxi As System.Windows.Forms.Label
    Public WithEvents txtA61PL As System.Windows.Forms.TextBox
    Public WithEvents lblA61PLmini As System.Windows.Forms.Label
    Public WithEvents lblA61PLmaxi As System.Windows.Forms.Label
    Public WithEvents txtA62PL As System.Windows.Forms.TextBox
    Public WithEvents lblA62PLmini As System.Windows.Forms.Label
    Public WithEvents lblA62PLmaxi As System.Windows.Forms.Label
    Public WithEvents txtA8PL As System.Windows.Forms.TextBox
    Public WithEvents lblA8PLmini As System.Windows.Forms.Label
    Public WithEvents lblA8PLmaxi As System.Windows.Forms.Label
    Public WithEvents txtBPL As System.Windows.Forms.TextBox
    Public WithEvents lblBPLmini As System.Windows.Forms.Label
    Public WithEvents lblBPLmaxi As System.Windows.Forms.Label
    Public WithEvents txtHPL As System.Windows.Forms.TextBox
    Public WithEvents lblHPLmini As System.Windows.Forms.Label
    Public WithEvents lblHPLmaxi As System.Windows.Forms.Label
    Public WithEvents txtHRiPL As System.Windows.Forms.TextBox
    Public WithEvents lblHRiPLmini As System.Windows.Forms.Label
    Public WithEvents lblHRiPLmaxi As System.Windows.Forms.Label
    Public WithEvents txtHRsPL As System.Windows.Forms.TextBox
    Public WithEvents lblHRsPLmini As System.Windows.Forms.Label
    Public WithEvents lblHRsPLmaxi As System.Windows.Forms.Label
    Public WithEvents txtS21PL As System.Windows.Forms.TextBox
    Public WithEvents lblS21PLmini As System.Windows.Forms.Label
    Public WithEvents lblS21PLmaxi As System.Windows.Forms.Label
    Public WithEvents txtS22PL As System.Windows.Forms.TextBox
    Public WithEvents lblS22PLmini As System.Windows.Forms.Label
    Public WithEvents lblS22PLmaxi As System.Windows.Forms.Label
    Public WithEvents txtSPL As System.Windows.Forms.TextBox
    Public WithEvents lblSPLmini As System.Windows.Forms.Label
    Public WithEvents lblSPLmaxi As System.Windows.Forms.Label
    Public WithEvents txtSPPL As System.Windows.Forms.TextBox
    Public WithEvents lblSPPLmini As System.Windows.Forms.Label
    Public WithEvents lblSPPLmaxi As System.Windows.Forms.Label
    Public WithEvents cmbEPL As System.Windows.Forms.ComboBox
    Public WithEvents lblEPLmini As System.Windows.Forms.Label
    Public WithEvents lblEPLmaxi As System.Windows.Forms.Label
    Public WithEvents cmbERS As System.Windows.Forms.ComboBox
    Public WithEvents cmbERSPL As System.Windows.Forms.ComboBox
    Public WithEvents lblERSPLmini As System.Windows.Forms.Label
    Public WithEvents lblERSPLmaxi As System.Windows.Forms.Label
    Public WithEvents cmbERiPL As System.Windows.Forms.ComboBox
    Public WithEvents lblERiPLmini As System.Windows.Forms.Label
    Public WithEvents lblERiPLmaxi As System.Windows.Forms.Label
    Public WithEvents cmbNB1PL As System.Windows.Forms.ComboBox
    Public WithEvents lblNB1PLmini As System.Windows.Forms.Label
    Public WithEvents lblNB1PLmaxi As System.Windows.Forms.Label
    Public WithEvents cmbNB2PL As System.Windows.Forms.ComboBox
    Public WithEvents lblNB2PLmini As System.Windows.Forms.Label
    Public WithEvents lblNB2PLmaxi As System.Windows.Forms.Label
    Public WithEvents cmbNFPL As System.Windows.Forms.ComboBox
    Public WithEvents lblNFPLmini As System.Windows.Forms.Label
    Public WithEvents lblNFPLmaxi As System.Windows.Forms.Label

    ' Places one row: caption, input, minimum, maximum.
    Private Sub AddRow(ByVal row As Integer, ByVal caption As String, ByVal input As System.Windows.Forms.Control, ByVal lblMin As System.Windows.Forms.Label, ByVal lblMax As System.Windows.Forms.Label)
        Dim y As Integer = 8 + 24 * row
        Dim cap As New System.Windows.Forms.Label
        cap.Text = caption : cap.SetBounds(8, y + 3, 60, 17)
        input.Name = IIf(TypeOf input Is System.Windows.Forms.ComboBox, "cmb", "txt") & caption
        input.SetBounds(72, y, 70, 20)
        Me.Controls.Add(cap)
        Me.Controls.Add(input)
        If Not lblMin Is Nothing Then
            lblMin.Name = "lbl" & caption & "mini" : lblMin.SetBounds(150, y + 3, 60, 17)
            lblMax.Name = "lbl" & caption & "maxi" : lblMax.SetBounds(214, y + 3, 60, 17)
            Me.Controls.Add(lblMin)
            Me.Controls.Add(lblMax)
        End If
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        Me.txtA4S = New System.Windows.Forms.TextBox
        Me.lblA4Smini = New System.Windows.Forms.Label
        Me.lblA4Smaxi = New System.Windows.Forms.Label
        AddRow(0, "A4S", Me.txtA4S, Me.lblA4Smini, Me.lblA4Smaxi)
        Me.txtA4i = New System.Windows.Forms.TextBox
        Me.lblA4imini = New System.Windows.Forms.Label
        Me.lblA4imaxi = New System.Windows.Forms.Label
        AddRow(1, "A4i", Me.txtA4i, Me.lblA4imini, Me.lblA4imaxi)
        Me.txtA61PL = New System.Windows.Forms.TextBox
        Me.lblA61PLmini = New System.Windows.Forms.Label
        Me.lblA61PLmaxi = New System.Windows.Forms.Label
        AddRow(2, "A61PL", Me.txtA61PL, Me.lblA61PLmini, Me.lblA61PLmaxi)
        Me.txtA62PL = New System.Windows.Forms.TextBox
        Me.lblA62PLmini = New System.Windows.Forms.Label
        Me.lblA62PLmaxi = New System.Windows.Forms.Label
        AddRow(3, "A62PL", Me.txtA62PL, Me.lblA62PLmini, Me.lblA62PLmaxi)
        Me.txtA8PL = New System.Windows.Forms.TextBox
        Me.lblA8PLmini = New System.Windows.Forms.Label
        Me.lblA8PLmaxi = New System.Windows.Forms.Label
        AddRow(4, "A8PL", Me.txtA8PL, Me.lblA8PLmini, Me.lblA8PLmaxi)
        Me.txtBPL = New System.Windows.Forms.TextBox
        Me.lblBPLmini = New System.Windows.Forms.Label
        Me.lblBPLmaxi = New System.Windows.Forms.Label
        AddRow(5, "BPL", Me.txtBPL, Me.lblBPLmini, Me.lblBPLmaxi)
        Me.txtHPL = New System.Windows.Forms.TextBox
        Me.lblHPLmini = New System.Windows.Forms.Label
        Me.lblHPLmaxi = New System.Windows.Forms.Label
        AddRow(6, "HPL", Me.txtHPL, Me.lblHPLmini, Me.lblHPLmaxi)
        Me.txtHRiPL = New System.Windows.Forms.TextBox
        Me.lblHRiPLmini = New System.Windows.Forms.Label
        Me.lblHRiPLmaxi = New System.Windows.Forms.Label
        AddRow(7, "HRiPL", Me.txtHRiPL, Me.lblHRiPLmini, Me.lblHRiPLmaxi)
        Me.txtHRsPL = New System.Windows.Forms.TextBox
        Me.lblHRsPLmini = New System.Windows.Forms.Label
        Me.lblHRsPLmaxi = New System.Windows.Forms.Label
        AddRow(8, "HRsPL", Me.txtHRsPL, Me.lblHRsPLmini, Me.lblHRsPLmaxi)
        Me.txtS21PL = New System.Windows.Forms.TextBox
        Me.lblS21PLmini = New System.Windows.Forms.Label
        Me.lblS21PLmaxi = New System.Windows.Forms.Label
        AddRow(9, "S21PL", Me.txtS21PL, Me.lblS21PLmini, Me.lblS21PLmaxi)
        Me.txtS22PL = New System.Windows.Forms.TextBox
        Me.lblS22PLmini = New System.Windows.Forms.Label
        Me.lblS22PLmaxi = New System.Windows.Forms.Label
        AddRow(10, "S22PL", Me.txtS22PL, Me.lblS22PLmini, Me.lblS22PLmaxi)
        Me.txtSPL = New System.Windows.Forms.TextBox
        Me.lblSPLmini = New System.Windows.Forms.Label
        Me.lblSPLmaxi = New System.Windows.Forms.Label
        AddRow(11, "SPL", Me.txtSPL, Me.lblSPLmini, Me.lblSPLmaxi)
        Me.txtSPPL = New System.Windows.Forms.TextBox
        Me.lblSPPLmini = New System.Windows.Forms.Label
        Me.lblSPPLmaxi = New System.Windows.Forms.Label
        AddRow(12, "SPPL", Me.txtSPPL, Me.lblSPPLmini, Me.lblSPPLmaxi)
        Me.cmbEPL = New System.Windows.Forms.ComboBox
        Me.lblEPLmini = New System.Windows.Forms.Label
        Me.lblEPLmaxi = New System.Windows.Forms.Label
        AddRow(13, "EPL", Me.cmbEPL, Me.lblEPLmini, Me.lblEPLmaxi)
        Me.cmbERS = New System.Windows.Forms.ComboBox
        AddRow(14, "ERS", Me.cmbERS, Nothing, Nothing)
        Me.cmbERSPL = New System.Windows.Forms.ComboBox
        Me.lblERSPLmini = New System.Windows.Forms.Label
        Me.lblERSPLmaxi = New System.Windows.Forms.Label
        AddRow(15, "ERSPL", Me.cmbERSPL, Me.lblERSPLmini, Me.lblERSPLmaxi)
        Me.cmbERiPL = New System.Windows.Forms.ComboBox
        Me.lblERiPLmini = New System.Windows.Forms.Label
        Me.lblERiPLmaxi = New System.Windows.Forms.Label
        AddRow(16, "ERiPL", Me.cmbERiPL, Me.lblERiPLmini, Me.lblERiPLmaxi)
        Me.cmbNB1PL = New System.Windows.Forms.ComboBox
        Me.lblNB1PLmini = New System.Windows.Forms.Label
        Me.lblNB1PLmaxi = New System.Windows.Forms.Label
        AddRow(17, "NB1PL", Me.cmbNB1PL, Me.lblNB1PLmini, Me.lblNB1PLmaxi)
        Me.cmbNB2PL = New System.Windows.Forms.ComboBox
        Me.lblNB2PLmini = New System.Windows.Forms.Label
        Me.lblNB2PLmaxi = New System.Windows.Forms.Label
        AddRow(18, "NB2PL", Me.cmbNB2PL, Me.lblNB2PLmini, Me.lblNB2PLmaxi)
        Me.cmbNFPL = New System.Windows.Forms.ComboBox
        Me.lblNFPLmini = New System.Windows.Forms.Label
        Me.lblNFPLmaxi = New System.Windows.Forms.Label
        AddRow(19, "NFPL", Me.cmbNFPL, Me.lblNFPLmini, Me.lblNFPLmaxi)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 496)
        Me.MaximizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Name = "BL_ASS"
        Me.Text = "Encastrement"
        Me.ResumeLayout(False)
    End Sub
End Class
