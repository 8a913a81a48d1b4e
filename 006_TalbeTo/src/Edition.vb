' Shows a text edition file in a list box, one item per line, and lets the user jump to its
' titles, search it, reformat its titles, open it in an external editor, print, export, copy, save
' or email it. affiche is the loader. It reads COMMUN.NomFicEdit, fills lstEd, and for each line
' starting with "{" adds a formatted title to cmbATTEINDRE and records the title's 1-based line
' number in nutitre. Title jumps and searches work on lstEd indexes, so they need affiche to have
' run first. The editor commands call affiche again to reload the file. Most toolbar images and
' menu items send a command string to xcmd.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support

Friend Class EDITION
	Inherits System.Windows.Forms.Form

    Dim ExitSub As Boolean
    Private Const MAX_TITRE As Short = 100
    ''' <summary>
    ''' nutitre runs from index 1 to nbtitre; index 0 is never written. Entry k holds the 1-based
    ''' file line of the k-th combo entry, so combo index k-1 maps to nutitre(k).
    ''' </summary>
    Private nutitre(MAX_TITRE) As Integer
    Private nbtitre As Short
    ''' <summary>
    ''' Holds the last search term, already in upper case. It stays set between calls so SUIVANT can
    ''' continue the same search, and it becomes empty when the input box returns an empty string.
    ''' </summary>
    Dim recherche As String
    ''' <summary>
    ''' Stays True while InitializeComponent runs, so cmbATTEINDRE_SelectedIndexChanged ignores
    ''' events raised while the designer sets up the form.
    ''' </summary>
    Private IsInitializing As Boolean = True

	Public Sub New()
		MyBase.New()
        ' InitializeComponent() est requis par le Concepteur Windows Form
        InitializeComponent()
        IsInitializing = False
	End Sub

    '---------------------------------------------------------------------------------------
    ' Procédure : xcmd
    '---------------------------------------------------------------------------------------
    '
    Private Sub xcmd(ByRef c As String)
        ExitSub = False
        Dim ligne As Integer
        Dim fichier As String

        Select Case c
            Case "SENDTO_EMAIL_CORPUS"
                COMMUN.SendAnEmail("envoi du fichier " & COMMUN.ExtractNameFile(COMMUN.NomFicEdit), "", COMMUN.NomFicEdit, "support@editeur.example", 0, Nothing, True)
                Exit Sub
            Case "SENDTO_EMAIL_FILE"
                COMMUN.SendAnEmail_WithOneFile(COMMUN.NomFicEdit, "envoi du fichier " & COMMUN.ExtractNameFile(COMMUN.NomFicEdit), "", "", "support@editeur.example", True)
                Exit Sub

            Case "ENREG_SOUS"
                fichier = COMMUN.Main_ShowSave("", "Fichier texte |*" & ".TXT", "TXT", COMMUN.disc, "")
                ' A cancelled dialog gives an empty path, and the string comparison then skips the
                ' save.
                If fichier > "" Then COMMUN.Sauver_Edition_sous(fichier)
                Exit Sub

            Case "EDIT_WITH_WRITE"
                COMMUN.Editeur(COMMUN.NomFicEdit, True)
                ' The external editor may have changed the file, so the list and the title combo
                ' are rebuilt from disk.
                affiche()
                Exit Sub
            Case "EDITER"
                COMMUN.Editeur(COMMUN.NomFicEdit, False)
                affiche()
                Exit Sub
            Case "QUITTER"
                Me.Close()
                ExitSub = True
                Exit Sub
            Case "RECHERCHER"
                recherche = UCase(InputBox("mot à chercher" & COMMUN.cr & "faire F3 pour chercher les occurences suivantes", "Recherche", recherche))
                If recherche = "" Then Exit Sub
                ligne = 0
            Case "SUIVANT"
                ligne = lstEd.SelectedIndex + 1
            Case Else
                Exit Sub
        End Select
        Dim i As Integer
        With lstEd
            ' The match is case-insensitive because the term and each line are both upper-cased.
            ' Example: the term "TOTAL" matches an item "Sous-total". The first match is selected
            ' and the method returns; if the loop ends, message -119 reports the term.
            For i = ligne To .Items.Count - 1
                If InStr(UCase(VB6.GetItemString(lstEd, i)), recherche) > 0 Then
                    .SetSelected(i, True)
                    Exit Sub
                End If
            Next i
        End With
        MsgBox(COMMUN.msgout(-119, recherche, "", ""))
    End Sub

    '---------------------------------------------------------------------------------------
    ' Procédure : cmbATTEINDRE_SelectedIndexChanged
    ' positionne la listbox sur le titre choisi
    '---------------------------------------------------------------------------------------
    '
    Private Sub cmbATTEINDRE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbATTEINDRE.SelectedIndexChanged
        If IsInitializing Then Exit Sub

        If cmbATTEINDRE.SelectedIndex > -1 Then
            With lstEd
                ' Selecting the last line first makes the list box scroll down, so the jump back
                ' to the title shows it nearer the top of the view.
                .SelectedIndex = .Items.Count - 1
                .SelectedIndex = nutitre(cmbATTEINDRE.SelectedIndex + 1) - 1
                .SetSelected(.SelectedIndex, True)
            End With
        End If
    End Sub

    '---------------------------------------------------------------------------------------
    ' Procédure : EdCfgImp_Click
    '---------------------------------------------------------------------------------------
    '
    Public Sub EdCfgImp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EdCfgImp.Click

        Dim ligne As String, casettav As Short, casetitv As Short
        Dim fich1 As Short, ii As Integer, nititre As Integer, jj As Integer

        ' The title numbering and case settings are saved before the modal dialog so the code can
        ' tell whether the dialog changed them. The form is disabled while the dialog is open.
        casettav = COMMUN.TitleNum
        casetitv = COMMUN.titlecasse
        Me.Enabled = False
        Cfg_Ed.ShowDialog()
        Me.Enabled = True
        ' Only title text is rebuilt, in place. The file is re-read with the same per-line
        ' handling as affiche, and the loop stops at the current item count so no items are added.
        ' Each item's ItemData is read before its text is replaced and written back after, so the
        ' data is kept.
        If Not (casettav = COMMUN.TitleNum) Or Not (casetitv = COMMUN.titlecasse) Then
            fich1 = FreeFile()
            FileOpen(fich1, COMMUN.NomFicEdit, OpenMode.Input)
            Try
            nititre = 0
            ii = 0
            Do Until EOF(fich1) Or ii >= lstEd.Items.Count
                ligne = LineInput(fich1)
                COMMUN.remplace(ligne, ";", " ", 0)
                ii = ii + 1
                If ligne = "." Then
                    ligne = ""
                Else
                    If COMMUN.StrLeft(ligne, "{") Then
                        nititre = nititre + 1
                        ligne = COMMUN.NumTIT(COMMUN.TitleNum, nititre) & COMMUN.castit(COMMUN.titlecasse, Mid(ligne, 2))
                        ' This guard keeps the combo update inside both the nutitre limit and the
                        ' entries the combo actually has.
                        If nititre <= MAX_TITRE And nititre <= cmbATTEINDRE.Items.Count Then cmbATTEINDRE.Items(nititre - 1) = ligne
                    End If
                End If
                jj = VB6.GetItemData(lstEd, ii - 1)
                lstEd.Items(ii - 1) = ligne
                VB6.SetItemData(lstEd, ii - 1, jj)
            Loop
            Finally
            FileClose(fich1)
            End Try
        End If
    End Sub

    Public Sub EdImpr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EdImpr.Click
        COMMUN.Imprime()
    End Sub

    Public Sub EdQuit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EdQuit.Click
        xcmd("QUITTER")
    End Sub

    Private Sub EDITION_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Escape or Enter closes the form. The key code is set to 0 and Handled is set so the key
        ' goes no further.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = System.Windows.Forms.Keys.Escape Or KeyAscii = System.Windows.Forms.Keys.Return Then
            KeyAscii = 0
            Me.Close()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    '
    Private Sub EDITION_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The STOPMACRO image is added only when COMMUN.macrorun returns True. If no edition file
        ' is set, the printer file is used instead.
        COMMUN.SetupFormRead(Me, "")

        COMMUN.barOutilsInit(imgQUIT, ICO.ImgQUITTER, "", 1, MainMenu1.DisplayRectangle.Bottom)
        COMMUN.barOutilsAjout(imgIMPR, ICO.imgIMPR, True, "")
        COMMUN.barOutilsAjout(imgEXCEL, ICO.imgEXCEL, True, "")
        COMMUN.barOutilsAjout(imgNOTEPAD, ICO.imgNOTEPAD, True, "#-603#=Bloc-notes, #-607#=WordPad")
        COMMUN.barOutilsAjout(imgRECHERCHE, ICO.imgRECHERCHER, True, "")
        If COMMUN.macrorun() = True Then COMMUN.barOutilsAjout(imgSTOPMACRO, ICO.imgSTOPMACRO, True, "")
        COMMUN.barOutilsAjout(imgAIDE, ICO.imgAIDE, True, "")

        Call COMMUN.Ini_lblOptEd(Me, False)
        If COMMUN.NomFicEdit = "" Then COMMUN.NomFicEdit = COMMUN.NomFicPrinter
        Me.Text = "EDITION " & COMMUN.NomFicEdit
        affiche()
    End Sub
    '
    Public Sub affiche()
        Dim ligne As String
        Dim fich1 As Short
        fich1 = FreeFile()
        FileOpen(fich1, COMMUN.NomFicEdit, OpenMode.Input)
        nbtitre = 0
        Dim ii As Integer = 0

        Me.cmbATTEINDRE.Items.Clear()
        Me.lstEd.Items.Clear()

' A read error jumps to L1, which shows a message and resumes at L0. The file is closed and the
' lines read so far stay displayed.
On Error GoTo L1
        Do Until EOF(fich1)
            ligne = LineInput(fich1)
            COMMUN.remplace(ligne, ";", " ", 0)
            ii = ii + 1
            If ligne = "." Then
                ligne = ""
            ElseIf COMMUN.StrLeft(ligne, "{") Then
                If nbtitre < MAX_TITRE Then
                    nbtitre = nbtitre + 1
                    ligne = COMMUN.NumTIT(COMMUN.TitleNum, nbtitre) & COMMUN.castit(COMMUN.titlecasse, Mid(ligne, 2))
                    nutitre(nbtitre) = ii
                    cmbATTEINDRE.Items.Add(ligne)
                End If
            End If
            lstEd.Items.Add(ligne)
        Loop
        'traite toutes les lignes du fichier edition, sauf quand erreur
L0:     On Error GoTo 0 ' desactivation de la gestion d'erreur
        FileClose(fich1)
        If ii = 0 Then MsgBox("Il n'y a rien à éditer")

        ' With no titles, EdNul3 is hidden. Otherwise an end entry pointing at the last line (ii)
        ' is added, unless MAX_TITRE titles already fill nutitre.
        If (nbtitre = 0) Then
            EdNul3.Visible = False
        Else
            If nbtitre < MAX_TITRE Then
                nbtitre = nbtitre + 1
                nutitre(nbtitre) = ii
                cmbATTEINDRE.Items.Add("fin du fichier")
            End If
        End If
        Exit Sub
        '
        '
        '
L1:     Select Case Err.Number
            ' Error 7 is the runtime's out-of-memory error, reported here as a file too large to
            ' show in full.
            Case 7 ' fichier trop important
                MsgBox("Fichier trop important pour être éditer entièrement")
            Case Else
                MsgBox("l'erreur n°" & Err.Number & " est survenue !")
        End Select
        Resume L0
    End Sub

    Private Sub EDITION_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        COMMUN.MainMESSAGE("", False)
    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        COMMUN.AppelAide("Edition vers Ecran", "")
    End Sub

    Private Sub imgEXCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEXCEL.Click
        ' A Click carries no button, so the button stored by imgEXCEL_MouseDown chooses between
        ' the two export calls.
        If COMMUN.DerButtonMouse = CONSTANT.e_MouseButton.RIGHT Then
            COMMUN.ExportExcel_CHG()
        Else
            COMMUN.exportexcel("")
        End If
    End Sub

    Private Sub imgEXCEL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseDown
        ' Integer division turns the MouseButtons flag into a small number: Left (&H100000) gives
        ' 1, Right (&H200000) gives 2 and Middle (&H400000) gives 4.
        COMMUN.DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgEXCEL_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseMove
        COMMUN.ExportExcel_MSG()
    End Sub

    Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
        COMMUN.Imprime()
    End Sub

    Private Sub imgNOTEPAD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTEPAD.Click
        ' A right click, detected from the button stored on MouseDown, opens the file for writing;
        ' any other click uses EDITER.
        If COMMUN.DerButtonMouse = CONSTANT.e_MouseButton.RIGHT Then
            xcmd("EDIT_WITH_WRITE")
        Else
            xcmd("EDITER")
        End If
    End Sub

    Private Sub imgNOTEPAD_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOTEPAD.MouseDown
        COMMUN.DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        xcmd("QUITTER")
    End Sub

    Private Sub imgRECHERCHE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgRECHERCHE.Click
        xcmd("RECHERCHER")
    End Sub

    Private Sub imgSTOPMACRO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSTOPMACRO.Click
        cmn_ml_jv.stopmacro()
        Me.Close()
    End Sub

    Private Sub lstEd_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstEd.DoubleClick
        xcmd("EDITER")
    End Sub

    Public Sub mnuEDITER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEDITER.Click
        xcmd("EDITER")
    End Sub

    Public Sub mnuEnreg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEnreg.Click
        xcmd("ENREG_SOUS")
    End Sub

    Public Sub mnuMemTab_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMemTab.Click
        ' This call and mnuMemTxt_Click differ only in the second argument, -1 here and 0 there.
        Call COMMUN.CopyClipBoard(COMMUN.NomFicEdit, -1, 0)
    End Sub

    Public Sub mnuMemTxt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMemTxt.Click
        Call COMMUN.CopyClipBoard(COMMUN.NomFicEdit, 0, 0)
    End Sub

    Public Sub mnuRECHERCHER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRECHERCHER.Click
        xcmd("RECHERCHER")
    End Sub

    Public Sub mnuSuivant_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSuivant.Click
        ' With no term yet, F3 first prompts for one instead of searching for an empty string.
        If recherche = "" Then
            xcmd("RECHERCHER")
        Else
            xcmd("SUIVANT")
        End If
    End Sub

    Private Sub lblOptEd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblOptEd.Click
        ' The option label is refreshed after the dialog closes, in case the settings changed.
        COMMUN.OuvreOnglet = 2
        Cfg_Ed.ShowDialog()
        Call COMMUN.Ini_lblOptEd(Me, False)
    End Sub

    Private Sub mnuSendTo_ByEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSendTo_ByEmail.Click
        xcmd("SENDTO_EMAIL_CORPUS")
    End Sub

    Private Sub mnuSendTo_Attached_InEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSendTo_Attached_InEmail.Click
        xcmd("SENDTO_EMAIL_FILE")
    End Sub
End Class
