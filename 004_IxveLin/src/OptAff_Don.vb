Option Strict Off
Option Explicit On

''' <summary>
''' Display options of the joint data (menu "Options d'affichage / Données", OPT.AFF, /OA2:1 and
''' /OA2:5): the general drawing options of each joint type, OptAffAtt(type), which
''' OptAffAtt_Gcfg reads from section ML_ATTnn of the INI file. The tab is the joint type;
''' OuvreOnglet picks it, else the current ATT_typ. VALIDER keeps the edits in OptAffAtt and in
''' the INI file under the keys OptAffAtt_Gcfg reads.
''' The options are reached by name on OptAffAtt, whose type each program declares.
''' </summary>
Friend Class OptAff_Don
    Private Const Pref As String = "OptAff_"
    Private nutyp As Short = -1

    Private Sub xcmd(ByVal c As String)
        his("CMD " & c, False, False)
        Select Case c
            Case "QUITTER"
                ML_retour = 0
                Me.Close()
            Case "VALIDER"
                Lire(nutyp)
                ML_retour = -1
                Me.Close()
            Case Else
                affmsg(-37, "CMD " & c, CStr(Me.Tag), "", "")
        End Select
    End Sub

    Private Sub OptAff_Don_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Dim t As Short
        With ICO
            barOutilsInit(imgQUITTER, .ImgQUITTER, "", 1, 0)
            barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
        End With
        ' One tab per joint type, page n for type n, up to the open joint's type.
        For t = 0 To Math.Max(CShort(ATT_typ), 5)
            SSTab1.TabPages.Add([Enum].GetName(GetType(e_JType), CInt(t)))
        Next
        If OuvreOnglet < 0 Then OuvreOnglet = Math.Max(CShort(ATT_typ), 0)
        System_Renamed.SSTab_LastTab(Me, SSTab1, False, OuvreOnglet)
        Affiche(SSTab1.SelectedIndex)
        ' Restores the window's place and translates the captions.
        SetupFormRead(Me, "")
    End Sub

    Private Sub SSTab1_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles SSTab1.SelectedIndexChanged
        ' The edits of the type left stay in memory; VALIDER writes the shown type.
        If nutyp >= 0 Then Lire(nutyp, False)
        Affiche(SSTab1.SelectedIndex)
    End Sub

    Private Sub Affiche(ByVal t As Short)
        Dim o As Object = OptAffAtt(t)
        nutyp = t
        chkAxe.Checked = o.Axe
        chkWld.Checked = o.Gen_Wld
        chkNotas.Checked = o.notas
        txtInterligne.Text = CStr(o.Notas_Interligne)
        chkCota.Checked = o.AffCota
        txtCotaCsize.Text = CStr(o.Cota_Csize)
        txtCotaCourt.Text = CStr(o.LngCotaCourt)
        txtNbErr.Text = CStr(o.Aff_NbErr)
        txtTitre.Text = o.TitreDessin
    End Sub

    ''' <summary>
    ''' Puts the fields into OptAffAtt(t) and, with save, into the INI file.
    ''' </summary>
    Private Sub Lire(ByVal t As Short, Optional ByVal save As Boolean = True)
        Dim o As Object = OptAffAtt(t)
        Dim sec As String = "ML_ATT" & Format(t, "00")
        o.Axe = chkAxe.Checked
        o.Gen_Wld = chkWld.Checked
        o.notas = chkNotas.Checked
        o.Notas_Interligne = caltxt(txtInterligne.Text, True, False)
        If o.Notas_Interligne <= 0 Then o.Notas_Interligne = 10
        o.AffCota = chkCota.Checked
        o.Cota_Csize = caltxt(txtCotaCsize.Text, True, False)
        If o.Cota_Csize <= 0 Then o.Cota_Csize = 1
        o.LngCotaCourt = caltxt(txtCotaCourt.Text, True, False)
        o.Aff_NbErr = CShort(Val(txtNbErr.Text))
        o.TitreDessin = Trim(txtTitre.Text)
        OptAffAtt(t) = o
        If Not save Then Exit Sub
        WCfgLstBln(sec, Pref & "AXES", o.Axe)
        WCfgLstBln(sec, Pref & "WELDS", o.Gen_Wld)
        WCfgLstSng(sec, Pref & "NOTAS", CShort(o.notas), o.Notas_Interligne)
        WCfgLstSng(sec, Pref & "COTA", CShort(o.AffCota), o.Cota_Csize, o.LngCotaCourt)
        WCfgLstInt(sec, Pref & "NBERR", o.Aff_NbErr)
        ' An empty title is stored as *, which OptAffAtt_Gcfg reads back as no title.
        WCfgStr(sec, Pref & "TITRE", IIf(o.TitreDessin = "", "*", o.TitreDessin), True)
    End Sub

    Private Sub OptAff_Don_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles Me.KeyPress
        Select Case Asc(eventArgs.KeyChar)
            Case System.Windows.Forms.Keys.Escape : xcmd("QUITTER")
            Case System.Windows.Forms.Keys.Return : xcmd("VALIDER")
        End Select
    End Sub

    Private Sub OptAff_Don_FormClosed(ByVal eventSender As Object, ByVal eventArgs As FormClosedEventArgs) Handles MyBase.FormClosed
        System_Renamed.SSTab_SaveDer(Me, SSTab1, False)
        SetupFormSave(Me, "")
        Me.Dispose()
    End Sub

    Private Sub imgQUITTER_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles imgQUITTER.Click
        xcmd("QUITTER")
    End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles imgVALIDER.Click
        xcmd("VALIDER")
    End Sub
End Class
