Option Strict Off
Option Explicit On
''' <summary>
''' Dialog for the joint's column: its profile family and reference, its material and how it
''' continues past the joint. Loading copies the module values pgam, pref, poto_numat and Pcontinu
''' into the controls. Validating writes them back, looks up the section into poto, redraws the
''' graph and closes. Escape and the quit icon close without writing anything back. Every close
''' saves the form's layout and disposes the form.
''' </summary>
Friend Class BL01_POT
    Inherits System.Windows.Forms.Form
    '==================
    ' Poteau (column) of the moment joint: its profile, material and continuity at the joint.

    Private IsInitializing As Boolean

    ''' <summary>
    ''' Any command other than "VAL" or "QUITTER" does nothing.
    ''' </summary>
    Private Sub cmd(ByRef c As String)
        Select Case c
            Case "VAL"
                valide()
            Case "QUITTER"
                Close()
        End Select
    End Sub

    Private Sub BL01_POT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Escape closes without saving anything.
        If Asc(eventArgs.KeyChar) = System.Windows.Forms.Keys.Escape Then cmd("QUITTER") : eventArgs.Handled = True
    End Sub

    Private Sub BL01_POT_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call SetupFormRead(Me, "")
        Call barOutilsInit(imgQUIT, ICO.ImgQUITTER, "", 1, 0)
        Call barOutilsAjout(imgVAL, ICO.imgVALIDER, True, "")

        IsInitializing = True
        txtGAM.Text = pgam
        ' The reference is shown only when a family is set, so an empty family leaves the field
        ' blank.
        txtREF.Text = IIf(pgam > "", CStr(pref), "")
        BL_CmbMat_Init(cmbMAT, poto_numat, "")
        ' The items follow e_ColumnContinuity: capped, running through, stub above the joint.
        With cmbCON.Items
            .Add("Poteau coiffé")
            .Add("Poteau continu")
            .Add("Poteau avec acrotère")
        End With
        ' The item index is Pcontinu itself, so Pcontinu must lie between 0 and 2, in the order of
        ' the items.
        cmbCON.SelectedIndex = Pcontinu
        IsInitializing = False
    End Sub

    ' The column's section comes from the profile table.
    Private Sub valide()
        Dim npr, erro As Short
        Dim car As Tcar
        pgam = UCase(Trim(txtGAM.Text))
        pref = DBLval(txtREF.Text)
        ' With a blank family profcar is not called and poto keeps its previous section.
        If pgam > "" Then profcar(pgam, pref, npr, car, poto, erro)
        poto_numat = CMB_ItemData(cmbMAT)
        ' With nothing selected (index -1), Pcontinu keeps its previous value.
        If cmbCON.SelectedIndex >= 0 Then Pcontinu = cmbCON.SelectedIndex
        BL_GRAPH.redess()
        Me.Close()
    End Sub

    Private Sub BL01_POT_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The layout is saved on every close, validated or not.
        Call SetupFormSave(Me, "")
        Me.Dispose()
    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        cmd("QUITTER")
    End Sub

    Private Sub imgVAL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVAL.Click
        cmd("VAL")
    End Sub
End Class
