' Form handlers for an application launcher window. Almost every menu and image click only passes
' a command word to xcmd, which does the real work. The few handlers with their own logic sort the
' two list views, refresh which menus are enabled from the item count NMac and the selected index
' NumMacro, or write the items in AppItm to the text file named by NomApplic. sauvApplic and
' refreshmnu read the same AppItm array, which is indexed from 1 to NMac.
Option Strict Off
Option Explicit On
Partial Friend Class G_APPLICATIONS
  Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One launcher entry. sauvApplic writes type, nom and icon on one line, and titre on an
    ''' optional TITRE line after it.
    ''' </summary>
    Private Structure t_Applic_Item
        Dim nom As String 'nom du fichier (*.TBL ou autre)
        Dim titre As String 'titre du fichier (affiché si sauvé sous l'icône)
        Dim type As BoutonPerso.e_TypButtonPerso
        Dim icon As String
    End Structure


  Public Sub mnuAffichage_details_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAffichage_details.Click
    xcmd("AFF_REPORT")
  End Sub

  Public Sub mnuAffichage_Grandes_Icones_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAffichage_Grandes_Icones.Click
    xcmd("AFF_ICONS")
  End Sub

  Public Sub mnuAffichage_Liste_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAffichage_Liste.Click
    xcmd("AFF_LIST")
  End Sub

  Public Sub mnuAffichage_Options_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAffichage_Options.Click
    Applic_options.ShowDialog()
    ' ML_retour is read after the modal dialog closes, and -1 is taken as a confirmation. The list
    ' view is rebuilt only then, so cancelling leaves it as it was.
    If ML_retour = -1 Then
      Ini_ListView()
    End If
  End Sub

  Public Sub mnuAffichage_Petites_Icones_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAffichage_Petites_Icones.Click
    xcmd("AFF_SMALL_ICONS")
  End Sub

  Public Sub mnuAjAppgtc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAjAppGtc.Click
    xcmd("AJ.APP")
  End Sub

  Public Sub mnuAjAssgtc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAjAssGtc.Click
    xcmd("AJ.ASS")
  End Sub

  Public Sub mnuAjNul_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAjNul.Click
    xcmd("AJ.NUL")
  End Sub

  Public Sub mnuDer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    ' The clicked entry's position is taken relative to _mnuDer_0, so the recent-file entries must
    ' stay next to each other in mnuFic, starting at _mnuDer_0.
    Dim Index As Short = mnuFic.DropDownItems.IndexOf(DirectCast(eventSender, System.Windows.Forms.ToolStripItem))
    Dim MyDer As Short = Index - mnuFic.DropDownItems.IndexOf(_mnuDer_0)

    ' The offset becomes one character after "0". For example, the third entry (offset 2) sends
    ' "DER.2", and offsets 0 to 9 give the digits 0 to 9.
    xcmd("DER." & Chr(Asc("0") + MyDer))

  End Sub

    Public Sub mnuEdit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEdit.Click
    xcmd("EDIT")
  End Sub

  Public Sub mnuEnreg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEnreg.Click
    xcmd("ENREG")
  End Sub

  Public Sub mnuEnregSous_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEnregSous.Click
    xcmd("ENREG_SOUS")
  End Sub

  Public Sub mnuFicExec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFicExec.Click
    xcmd("EXEC")
  End Sub

  Public Sub mnuFicFermer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFicFermer.Click
    xcmd("FERMER")
  End Sub

  Public Sub mnuFicNouveau_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFicNouveau.Click
    xcmd("NOUVEAU")
  End Sub

  Public Sub mnuFicOuvrir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFicOuvrir.Click
    xcmd("OUVRIR")
  End Sub

  Public Sub mnuHLPabout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHLPabout.Click
    xcmd("AIDE_G_APPLIC")
  End Sub

  Public Sub mnuHLPndx_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHLPndx.Click
    AppelAide("SOMMAIRE", "")
  End Sub

  Public Sub mnuInsApp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInsApp.Click
    xcmd("INS.APP")
  End Sub

  Public Sub mnuInsAss_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInsAss.Click
    xcmd("INS.ASS")
  End Sub

  Public Sub mnuInsOptDoc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInsOptDoc.Click
    xcmd("INS.DOC")
  End Sub

  Public Sub mnuInsOptEXE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInsOptEXE.Click
    xcmd("INS.PRG")
  End Sub

  Public Sub mnuInsOptTab_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInsOptTab.Click
    xcmd("INS.TAB")
  End Sub

  Public Sub mnuInsOptWWW_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInsOptWWW.Click
    xcmd("INS.WWW")
  End Sub

  Public Sub mnuInsTpl_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInsTpl.Click
    xcmd("INS.TPL")
  End Sub

  Public Sub mnuModifComment_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuModifComment.Click
    xcmd("MODIF.COMMENT")
  End Sub

  Public Sub mnuModifICONE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuModifICONE.Click
    xcmd("MODIF.ICONE")
  End Sub

  Public Sub mnuOuvrirSTD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOuvrirSTD.Click
    xcmd("OUVRIR.STD")
  End Sub

  Public Sub mnuRéOrg_A_Z_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRéOrg_A_Z.Click
        Dim x As Short
        ' Both list views, indexes 1 and 2, get the same ascending order so they stay in step.
        For x = 1 To 2
            Dim myLv As System.Windows.Forms.ListView
            myLv = ListView(x)
            myLv.Sorting = System.Windows.Forms.SortOrder.Ascending
            myLv.Sort()
            myLv = Nothing
        Next
    End Sub

  Public Sub mnuRéOrg_Z_A_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRéOrg_Z_A.Click
        Dim x As Short
        ' This is the same loop as the A-Z handler, but it sets a descending order on both views.
        For x = 1 To 2
            Dim myLv As System.Windows.Forms.ListView
            myLv = ListView(x)
            myLv.Sorting = System.Windows.Forms.SortOrder.Descending
            myLv.Sort()
            myLv = Nothing
        Next
    End Sub

  Public Sub mnuSup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSup.Click
    xcmd("SUPPRIMER")
  End Sub

  Private Sub refreshmnu()
    Dim novis As Short
    ' Under Option Strict Off a True comparison stored in a Short becomes -1 and False becomes 0.
    ' Later tests and the bitwise And therefore act like logical ones.
    novis = NumMacro > 0

    mnuSup.Enabled = novis
    ' The item's name is read only when an item is selected, so Modifier and Exécuter stay off for
    ' no selection or for an entry with an empty name, such as a separator.
    If novis Then novis = AppItm(NumMacro).nom > ""

    mnuFicModif.Enabled = novis
    mnuFicExec.Enabled = novis

    ' The list is capped at 50 items. At 50, Ajouter is disabled. Insérer also needs at least one
    ' item: with NMac = 3, the And is -1 And -1 = -1, which is enabled, while with NMac = 0 it
    ' gives -1 And 0 = 0.
    novis = NMac < 50
    mnuAj.Enabled = novis
    mnuInsert.Enabled = novis And (NMac > 0)

    AffiDerApplic()
  End Sub

  'menu application pour sauvegarder le programme alias (et non les fichiers)
  Private Sub sauvApplic()
    Dim NumInd As Short
    Dim noFIL As Short
    Dim NomFonct As String
    Dim NomIcone As String
    Dim cNomicone As String
    Dim a As String
    Dim FileName As String

    cNomicone = ""
    a = ""
    FileName = ""

    ' The name is recorded in the recent-file list before the file is rewritten, but only when
    ' MnuDer_FicApp is set.
    If MnuDer_FicApp Then saveder(NomApplic)

    noFIL = FreeFile()
    ' Output mode truncates any existing file, so the whole list is written again each time.
    FileOpen(noFIL, NomApplic, OpenMode.Output)
    PrintLine(noFIL, "'APPLICATION de MELODY pour WINDOWS")
    PrintLine(noFIL, "")
    If TitApplic > "" Then
      PrintLine(noFIL, "TITRE " & TitApplic)
      PrintLine(noFIL, "")
    End If
    ' The display mode is written as the numeric View value of the first list view.
    PrintLine(noFIL, "MODE_AFF " & ListView(1).View)
    For NumInd = 1 To NMac
      NomFonct = AppItm(NumInd).nom
      ' A name that contains a space is split by Cv_FileName_NoBlanc into two parts, which are
      ' then joined with ">". Fields on each record are separated by spaces, so after this the
      ' name and icon each stay as one token.
      If InStr(NomFonct, " ") Then
        Cv_FileName_NoBlanc(NomFonct, FileName, a)
        NomFonct = a & ">" & FileName
      End If

      NomIcone = AppItm(NumInd).icon
      If InStr(NomIcone, " ") Then
        Cv_FileName_NoBlanc(NomIcone, cNomicone, a)
        NomIcone = a & ">" & cNomicone
      End If
      ' Each button type has its own three-letter keyword followed by the name and icon. A
      ' separator (UBTN_Nul) writes only "NUL", with no name or icon.
      Select Case AppItm(NumInd).type
        Case BoutonPerso.e_TypButtonPerso.UBTN_Cartouche
          PrintLine(noFIL, "TPL " & NomFonct & " " & NomIcone)
        Case BoutonPerso.e_TypButtonPerso.UBTN_Note
          PrintLine(noFIL, "NOT " & NomFonct & " " & NomIcone)
        Case BoutonPerso.e_TypButtonPerso.UBTN_FicCmb
          PrintLine(noFIL, "CMB " & NomFonct & " " & NomIcone)
        Case BoutonPerso.e_TypButtonPerso.UBTN_Filtre
          PrintLine(noFIL, "FTR " & NomFonct & " " & NomIcone)
        Case BoutonPerso.e_TypButtonPerso.UBTN_Table
          PrintLine(noFIL, "TAB " & NomFonct & " " & NomIcone)
        Case BoutonPerso.e_TypButtonPerso.UBTN_Programme
          PrintLine(noFIL, "PRG " & NomFonct & " " & NomIcone)
        Case BoutonPerso.e_TypButtonPerso.UBTN_Document
          PrintLine(noFIL, "DOC " & NomFonct & " " & NomIcone)
        Case BoutonPerso.e_TypButtonPerso.UBTN_Web
          PrintLine(noFIL, "WWW " & NomFonct & " " & NomIcone)
        Case BoutonPerso.e_TypButtonPerso.UBTN_Aide
          PrintLine(noFIL, "HLP " & NomFonct & " " & NomIcone)
        Case BoutonPerso.e_TypButtonPerso.UBTN_Affichage
          PrintLine(noFIL, "AFF " & NomFonct & " " & NomIcone)
        Case BoutonPerso.e_TypButtonPerso.UBTN_Assistant
          PrintLine(noFIL, "ASS " & NomFonct & " " & NomIcone)
        Case BoutonPerso.e_TypButtonPerso.UBTN_Application
          PrintLine(noFIL, "APP " & NomFonct & " " & NomIcone)
        Case BoutonPerso.e_TypButtonPerso.UBTN_Nul
          PrintLine(noFIL, "NUL")
      End Select

      ' The item's title goes on its own TITRE line after the item's record. Separators never get
      ' one, even if titre is set.
      If AppItm(NumInd).type <> BoutonPerso.e_TypButtonPerso.UBTN_Nul And AppItm(NumInd).titre > "" Then
        PrintLine(noFIL, "TITRE " & AppItm(NumInd).titre)
      End If

    Next NumInd
    FileClose(noFIL)
    ' The modified flag is cleared only after the file has been closed without error.
    modif = False

  End Sub

  Private Sub imgNOTE_AJ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE_AJ.Click
    xcmd("AJ_NDC")
  End Sub

  Private Sub imgEXCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEXCEL.Click
    ' The button saved by MouseDown decides the action. A right click runs ExportExcel_CHG, and
    ' any other button sends the EXCEL command. This works because MouseDown always fires before
    ' Click.
    If (DerButtonMouse = CONSTANT.e_MouseButton.RIGHT) Then ExportExcel_CHG() Else xcmd("EXCEL")
  End Sub

  Private Sub imgEXCEL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseDown
    ' MouseButtons values are flags starting at &H100000. Integer division maps Left to 1, Right
    ' (&H200000) to 2 and Middle (&H400000) to 4, and these are compared with
    ' CONSTANT.e_MouseButton.
    DerButtonMouse = eventArgs.Button \ &H100000
  End Sub
  Private Sub imgEXCEL_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXCEL.MouseMove
    ' ExportExcel_MSG is called on every mouse move over the image, not only once when the pointer
    ' enters it.
    ExportExcel_MSG()
  End Sub

  Private Sub mnuREFRESH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuREFRESH.Click

    xcmd("REFRESH")

  End Sub

  Private Sub mnuExec_NoAskPara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExec_NoAskPara.Click

    ' This sends a different command word from the plain Exécuter entry, EXEC.NOASKPARA instead of
    ' EXEC, so xcmd can tell the two apart.
    xcmd("EXEC.NOASKPARA")

  End Sub
End Class
