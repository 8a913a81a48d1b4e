' Settings dialog for layout and column display: on load the arrangement combo and three check
' boxes are filled from the APPLIC_ globals, and only the VALIDER toolbar button copies them back
' and passes them to WCfgLstInt under "APPLIC"/"DETAIL". Quitting by toolbar or Escape closes
' without touching the globals. ML_retour ends as -1 after validation and 0 after quitting.
Option Strict Off
Option Explicit On

Friend Class Applic_options
    Inherits System.Windows.Forms.Form

    Private Sub Applic_options_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            ' Keys.Escape is 27, the same code Asc returns for the Escape character, so the
            ' comparison matches the key press.
            Case System.Windows.Forms.Keys.Escape : Applic_Options_QUITTER()
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub Applic_options_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetupFormRead(Me, "")
        '' ======== MENU ISSU DU FICHIER DE RESSOURCES =========

        Toolbar1.ImageList = ICO.ImageList1_NET


        TBR_AddBtn(Toolbar1, "QUITTER", "QUIT", msgout(-591, "", "", ""))
        TBR_AddBtn(Toolbar1, "VALIDER", "CHECK", "Valider")
        TBR_AddBtn(Toolbar1, "AIDE", "HELP", "Aide")
        With cmbARRANGE.Items
            .Add("Aucun")
            .Add("Horizontal")
            .Add("Vertical")
        End With
        ' Index follows the order of the items added above (0 Aucun, 1 Horizontal, 2 Vertical); a
        ' value outside 0 to 2 makes the ListBox-style setter throw.
        cmbARRANGE.SelectedIndex = APPLIC_Arrange

        iniCHK(chkMASQ_ENTETE_COL, APPLIC_HideColumnHeaders)                ' "Masquer les entete de colonnes")
        iniCHK(chk_colDATE, APPLIC_ColumnDATE)                            ' "afficher colonne date")
        iniCHK(chk_colTIME, APPLIC_ColumnTIME)                            ' "afficher colonne de l'heure") 

    End Sub

    Private Sub Applic_options_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs for both exit paths, since quitting and validating each end in Me.Close.
        SetupFormSave(Me, "")
        Me.Dispose()

    End Sub

    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles Toolbar1.ItemClicked
        Select Case eventArgs.ClickedItem.Name
            Case "QUITTER"
                Applic_Options_QUITTER()

            Case "VALIDER"

                APPLIC_Arrange = cmbARRANGE.SelectedIndex
                APPLIC_HideColumnHeaders = chkMASQ_ENTETE_COL.CheckState = System.Windows.Forms.CheckState.Checked       ' "Masquer les entete de colonnes")
                APPLIC_ColumnDATE = chk_colDATE.CheckState = System.Windows.Forms.CheckState.Checked                ' "afficher colonne date")
                APPLIC_ColumnTIME = chk_colTIME.CheckState = System.Windows.Forms.CheckState.Checked                ' "afficher colonne de l'heure") 
                ' CShort turns True into -1, so hiding headers with Vertical arrangement writes 2,
                ' -1, then the two column flags, then five zeros.
                WCfgLstInt("APPLIC", "DETAIL", CShort(APPLIC_Arrange), CShort(APPLIC_HideColumnHeaders), CShort(APPLIC_ColumnDATE), CShort(APPLIC_ColumnTIME), 0, 0, 0, 0, 0)
                ML_retour = -1
                Me.Close()

        End Select
    End Sub

    Public Sub Applic_Options_QUITTER()
        ML_retour = 0
        Me.Close()
    End Sub

End Class
