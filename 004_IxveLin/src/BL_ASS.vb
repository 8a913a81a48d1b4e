Option Strict Off
Option Explicit On
Friend Class BL_ASS
    Inherits System.Windows.Forms.Form
    '==================
    ' End plate of the moment joint on the side being calculated (tra, plx): the calculation
    ' opens it modeless, fills each value between its minimum and maximum, and every value the
    ' user changes checks the plate again as it stands and redraws it.

    Private IsInitializing As Boolean

    Private Sub BL_ASS_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call SetupFormRead(Me, "")
        IsInitializing = True
        ' Thicknesses of the plate and of its stiffeners, from the plate table; 2 or 4 bolts a row.
        IniLstEp(cmbEPL, plx.e)
        IniLstEp(cmbERS, plx.ers, 0, 0, False)
        IniLstEp(cmbERSPL, plx.rxs.e, 0, 0, False)
        IniLstEp(cmbERiPL, plx.rxi.e, 0, 0, False)
        cmbNFPL.Items.Add("2") : cmbNFPL.Items.Add("4")
        ' Predimensioning, then the check of the plate found.
        BL01_Calcul("CALCUL")
        IsInitializing = False
    End Sub

    ''' <summary>
    ''' The values shown go back to the plate under the keys BL1_VerifDimPla writes them with, then
    ''' the plate is checked again without predimensioning; the check clamps each value to its
    ''' bounds and shows it back.
    ''' </summary>
    Private Sub Lire()
        If IsInitializing Then Exit Sub
        IsInitializing = True
        With plx
            .srxs.a = Val(txtA4S.Text) : BL1_a4s = .srxs.a
            If renx.sec.h = 0 Then .srxi.a = Val(txtA4i.Text) : BL1_a4i = .srxi.a
            .sr1.a = Val(txtA61PL.Text)
            .sr2.a = Val(txtA62PL.Text)
            .src.a = Val(txtA8PL.Text)
            .b = Val(txtBPL.Text)
            .h = Val(txtHPL.Text)
            .rxi.b = Val(txtHRiPL.Text)
            .rxs.b = Val(txtHRsPL.Text)
            .sr1.s = Val(txtS21PL.Text)
            .sr2.s = Val(txtS22PL.Text)
            .s = Val(txtSPL.Text)
            .sp = Val(txtSPPL.Text)
            .e = Val(cmbEPL.Text)
            .ers = Val(cmbERS.Text)
            .rxs.e = Val(cmbERSPL.Text)
            .rxi.e = Val(cmbERiPL.Text)
            .sr1.n = Val(cmbNB1PL.Text)
            .sr2.n = Val(cmbNB2PL.Text)
            .Nf = Val(cmbNFPL.Text)
        End With
        BL01_Calcul("RECALCUL")
        IsInitializing = False
    End Sub

    Private Sub txt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtA4S.Leave, txtA4i.Leave, txtA61PL.Leave, txtA62PL.Leave, txtA8PL.Leave, txtBPL.Leave, txtHPL.Leave, txtHRiPL.Leave, txtHRsPL.Leave, txtS21PL.Leave, txtS22PL.Leave, txtSPL.Leave, txtSPPL.Leave
        Lire()
    End Sub

    Private Sub txt_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtA4S.KeyPress, txtA4i.KeyPress, txtA61PL.KeyPress, txtA62PL.KeyPress, txtA8PL.KeyPress, txtBPL.KeyPress, txtHPL.KeyPress, txtHRiPL.KeyPress, txtHRsPL.KeyPress, txtS21PL.KeyPress, txtS22PL.KeyPress, txtSPL.KeyPress, txtSPPL.KeyPress
        ' Enter validates the value typed.
        If Asc(eventArgs.KeyChar) = System.Windows.Forms.Keys.Return Then Lire() : eventArgs.Handled = True
    End Sub

    Private Sub cmb_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEPL.SelectedIndexChanged, cmbERS.SelectedIndexChanged, cmbERSPL.SelectedIndexChanged, cmbERiPL.SelectedIndexChanged, cmbNB1PL.SelectedIndexChanged, cmbNB2PL.SelectedIndexChanged, cmbNFPL.SelectedIndexChanged
        Lire()
    End Sub

    Private Sub BL_ASS_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call SetupFormSave(Me, "")
        Me.Dispose()
    End Sub
End Class
