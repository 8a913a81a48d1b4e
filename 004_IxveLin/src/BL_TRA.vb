Option Strict Off
Option Explicit On
Friend Class BL_TRA
    Inherits System.Windows.Forms.Form
    '==================
    ' Traverse (beam) of the moment joint, on the side tra ("G" left, "D" right): its profile,
    ' material, slope, level offset and haunch.

    Private Sub cmd(ByRef c As String)
        ' VAL writes the dialog into the side's globals, redraws and closes; QUITTER only closes.
        Select Case c
            Case "VAL"
                valide()
            Case "QUITTER"
                Close()
        End Select
    End Sub

    Private Sub BL_TRA_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Escape closes without saving anything.
        If Asc(eventArgs.KeyChar) = System.Windows.Forms.Keys.Escape Then cmd("QUITTER") : eventArgs.Handled = True
    End Sub

    Private Sub BL_TRA_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call SetupFormRead(Me, "")
        Call barOutilsInit(imgQUIT, ICO.ImgQUITTER, "", 1, 0)
        Call barOutilsAjout(imgVAL, ICO.imgVALIDER, True, "")

        ' tra picks the globals of the side, and any value other than "G" is taken as the right
        ' side.
        If tra = "G" Then
            Me.Text = "Traverse gauche"
            affiche(tggam, tgref, angg, dyG, Reng, tg_numat)
        Else
            Me.Text = "Traverse droite"
            affiche(tdgam, tdref, angD, dyd, Rend, td_numat)
        End If
    End Sub

    ''' <summary>
    ''' ren is passed by reference but only read here.
    ''' </summary>
    Private Sub affiche(ByVal gam As String, ByVal ref As Single, ByVal ang As Single, ByVal dy As Single, ByRef ren As TRen, ByVal numat As Short)
        txtGAM.Text = gam
        ' The reference is shown only for a non-empty family, so an empty family shows both boxes
        ' empty.
        txtREF.Text = IIf(gam > "", CStr(ref), "")
        txtANG.Text = CStr(ang)
        txtDY.Text = CStr(dy)
        txtREN_LNG.Text = CStr(ren.lng)
        txtREN_H.Text = CStr(ren.sec.h)
        BL_CmbMat_Init(cmbMAT, numat, "")
    End Sub

    ' Reads the dialog back into the side's beam: its section comes from the profile table.
    Private Sub lire(ByRef gam As String, ByRef ref As Single, ByRef tr As Tprof, ByRef ang As Single, ByRef dy As Single, ByRef ren As TRen, ByRef numat As Short)
        ' npr and car receive outputs of profcar and are not kept.
        Dim npr, erro As Short
        Dim car As Tcar
        ' The family is taken in capitals without surrounding spaces, the form profcar is given.
        gam = UCase(Trim(txtGAM.Text))
        ref = DBLval(txtREF.Text)
        ' With an empty family profcar is not called and tr keeps the section it had.
        If gam > "" Then profcar(gam, ref, npr, car, tr, erro)
        ang = DBLval(txtANG.Text)
        dy = DBLval(txtDY.Text)
        ren.lng = DBLval(txtREN_LNG.Text)
        ren.sec.h = DBLval(txtREN_H.Text)
        ' Called after the section and the haunch height are both read, so it works on the new
        ' values.
        testren(tr, ren)
        ' The material number comes from the item data of the chosen line, not from its text.
        numat = CMB_ItemData(cmbMAT)
    End Sub

    Private Sub valide()
        ' The left side reads into the tg* values with trag, the right side into the td* values
        ' with trad.
        If tra = "G" Then
            lire(tggam, tgref, trag, angg, dyG, Reng, tg_numat)
        Else
            lire(tdgam, tdref, trad, angD, dyd, Rend, td_numat)
        End If
        ' Redrawn before closing so the drawing shows the new beam.
        BL_GRAPH.redess()
        Me.Close()
    End Sub

    Private Sub BL_TRA_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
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
