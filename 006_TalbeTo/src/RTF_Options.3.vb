' Code-behind for an options dialog. Affi_Unit numbers a series of unit rows, stores each row
' index in its own nu variable and hands it to RTFoptions_IniUnit with a code, a label and the
' current and default values, then hides any label and combo pairs left over. Button and combo
' events mostly pass command strings to xcmd. Margin boxes and check boxes report changes through
' hisTxt and hisCHK. Closing the form saves its setup and tab state, clears iniSS and disposes the
' form.
#Region "Imports"
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
#End Region

Partial Friend Class RTF_Options
  Inherits System.Windows.Forms.Form

#Region "Variables Form"
#End Region

#Region "Variables Module"
#End Region


  '=== Fonctions Privees ==========================================

  Sub Affi_Unit()
    '=================================================================
    ' Intitule     : Initialisation de la liste des variables
    '=================================================================
    Dim i As Short = -1

    ' i starts at -1, so this first increment gives row 0. Each block takes the next index in call
    ' order, so DIS is 0, DIM is 1 and so on up to DEN at 24, which makes 25 rows. Inserting or
    ' moving a block shifts the index of every later row.
    i = i + 1
    nuDIS = i
    Call RTFoptions_IniUnit(Me, nuDIS, "DIS", "Distances", RTF_cvDIS, RTFdef_cvDIS, lstU)

    i = i + 1
    nudim = i
    Call RTFoptions_IniUnit(Me, nudim, "DIM", "Dimensions", RTF_cvDIM, RTFdef_cvDIM, lstU)

    i = i + 1
    nuDIMba = i
    Call RTFoptions_IniUnit(Me, nuDIMba, "DIMBA", "Dim Béton", RTF_cvDIMba, RTFdef_cvDIMBA, lstU)

    i = i + 1
    nuSEC = i
    ' Here, as for PNT, EFS and EFL, the label argument is a number converted to a string rather
    ' than literal text.
    Call RTFoptions_IniUnit(Me, nuSEC, "SEC", CStr(-124), RTF_cvSEC, RTFdef_cvSEC, lstU)

    i = i + 1
    nudim3 = i
    Call RTFoptions_IniUnit(Me, nudim3, "DIM3", "Modules I/V", RTF_cvDIM3, RTFdef_cvDIM3, lstU)

    i = i + 1
    nudim4 = i
    Call RTFoptions_IniUnit(Me, nudim4, "DIM4", "Inerties", RTF_cvDIM4, RTFdef_cvDIM4, lstU)

    i = i + 1
    nuvol = i
    Call RTFoptions_IniUnit(Me, nuvol, "VOL", "Volumes", RTF_cvVOL, RTFdef_cvVOL, lstU)

    i = i + 1
    nuDEP = i
    Call RTFoptions_IniUnit(Me, nuDEP, "DEP", "Déplacements", RTF_cvDEP, RTFdef_cvDEP, lstU)

    i = i + 1
    nuPNT = i
    Call RTFoptions_IniUnit(Me, nuPNT, "PNT", CStr(-266), RTF_cvPNT, RTFdef_cvPNT, lstU)

    i = i + 1
    nuROT = i
    Call RTFoptions_IniUnit(Me, nuROT, "ROT", "Rotations", RTF_cvROT, RTFdef_cvROT, lstU)

    i = i + 1
    nuEFS = i
    Call RTFoptions_IniUnit(Me, nuEFS, "EFS", CStr(-516), RTF_cvEFS, RTFdef_cvEFS, lstU)

    i = i + 1
    nuEFL = i
    Call RTFoptions_IniUnit(Me, nuEFL, "EFL", CStr(-515), RTF_cvEFL, RTFdef_cvEFL, lstU)

    i = i + 1
    nuEFP = i
    ' The label text is passed through exactly as written, with its # markers.
    Call RTFoptions_IniUnit(Me, nuEFP, "EFP", "#-477#-Réactions", RTF_cvEFP, RTFdef_cvEFP, lstU)

    i = i + 1
    nuMOM = i
    Call RTFoptions_IniUnit(Me, nuMOM, "MOM", "Moments", RTF_cvMOM, RTFdef_cvMOM, lstU)

    i = i + 1
    nuPRS = i
    Call RTFoptions_IniUnit(Me, nuPRS, "PRS", "Contraintes", RTF_cvPRS, RTFdef_cvPRS, lstU)

    i = i + 1
    nuPRSba = i
    Call RTFoptions_IniUnit(Me, nuPRSba, "PRSBA", "Contraintes Béton", RTF_cvPRSba, RTFdef_cvPRSba, lstU)

    i = i + 1
    nuSRF = i
    Call RTFoptions_IniUnit(Me, nuSRF, "SRF", "Surfaces", RTF_cvSRF, RTFdef_cvSRF, lstU)

    i = i + 1
    nuPDS = i
    Call RTFoptions_IniUnit(Me, nuPDS, "PDS", "Poids", RTF_cvPDS, RTFdef_cvPDS, lstU)

    i = i + 1
    nuPRX = i
    Call RTFoptions_IniUnit(Me, nuPRX, "PRX", "Prix", RTF_cvPRX, RTFdef_cvPRX, lstU)

    i = i + 1
    nuPRU = i
    Call RTFoptions_IniUnit(Me, nuPRU, "PRU", "Prix unitaires", RTF_cvPRU, RTFdef_cvPRU, lstU)

    i = i + 1
    nuVIT = i
    Call RTFoptions_IniUnit(Me, nuVIT, "VIT", "Vitesse", RTF_cvVIT, RTFdef_cvVIT, lstU)

    i = i + 1
    nuVLV = i
    Call RTFoptions_IniUnit(Me, nuVLV, "VLV", "Vitesse de levage", RTF_cvVLV, RTFdef_cvVLV, lstU)

    i = i + 1
    nuTX = i
    Call RTFoptions_IniUnit(Me, nuTX, "TX", "Taux de travail", RTF_cvTX, RTFdef_cvTX, lstU)

    i = i + 1
    nuDBI = i
    Call RTFoptions_IniUnit(Me, nuDBI, "DBI", "Débits", RTF_cvDBI, RTFdef_cvDBI, lstU)

    i = i + 1
    nuDEN = i
    Call RTFoptions_IniUnit(Me, nuDEN, "DEN", "Densités", RTF_cvDEN, RTFdef_cvDEN, lstU)

    ' After the DEN block i is 24, so the loop starts at 25 and hides every label and combo pair
    ' beyond the rows set up above. If the control arrays hold 25 items or fewer, the loop body
    ' does not run.
    For i = i + 1 To lblUnitType.Count() - 1
      lblUnitType.Item(i).Visible = False
      cmbLstUnit.Item(i).Visible = False
    Next i

  End Sub

  ''' <summary>
  ''' Items are appended without clearing the list first, so a second call adds every entry again.
  ''' The %NAME% and \PAGENUM/\NUMPAGES tokens go into the items as plain text.
  ''' </summary>
  Sub ini_cmbFooter(ByRef c As ComboBox)
    '=================================================================
    ' Intitule     : Initialisation des codes DDE
    '=================================================================
    With c.Items
      .Add("Page \PAGENUM/\NUMPAGES")
      .Add("Fichier %FICHIER_NOM_COURT%")
      .Add("Etude %TITRE%")
      .Add("Dossier %FICHIER_DOSSIER%")
      .Add("Calculé par %CLIENT_NOM%")
      .Add("Calculé par %CLE_NOM%")
      .Add("Imprimé le %DATE%")
      .Add("Logiciel %PROG_NOM_COURT% %VERSION%")
    End With

  End Sub

  '=== Evenements Generaux ========================================
  Private Sub RTF_Options_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
    ' Any mouse movement over the form sends an empty message with False to MainMESSAGE.
    Call MainMESSAGE("", False)
  End Sub

  Private Sub RTF_Options_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    ' The setup and the last tab are saved before Dispose, while the form and its SSTab1 control
    ' can still be read.
    Call SetupFormSave(Me, "")
    Call SSTab_SaveDer(Me, SSTab1, False)

    iniSS = False

    ' Disposing here releases the form, so a later display needs a new instance.
    Dispose()
  End Sub

  Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
    Call AppelAide("OPT_ED", "")
  End Sub

  Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
    ' The quit and validate icons only send a command name to xcmd and do no other work.
    xcmd("QUITTER")
  End Sub

  Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
    xcmd("VALIDER")
  End Sub

  Private Sub lblLOGO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblLOGO.Click
    Dim sret As String

    ' The dialog is limited to BMP files and starts from the path now kept in the tooltip. The
    ' tooltip stores the full chosen path, while the label shows only the file name.
    sret = Main_ShowOpen("logo (Bitmap)|*." & "BMP", "BMP", "Choisir un logo", dSTANDARD, ToolTip1.GetToolTip(lblLOGO), "", False, False)
    ' A cancelled dialog returns nothing, so the logo label and tooltip stay as they were.
    If sret > "" Then
      ToolTip1.SetToolTip(lblLOGO, sret)
      lblLOGO.Text = ExtractNameFile(sret)
    End If
  End Sub

  Private Sub txtBottomMargin_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBottomMargin.Leave
    ' Each margin box reports its value through hisTxt when it loses focus, not on every
    ' keystroke.
    Call hisTxt(txtBottomMargin)
  End Sub

  Private Sub txtLeftMargin_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLeftMargin.Leave
    Call hisTxt(txtLeftMargin)
  End Sub

  Private Sub txtRightMargin_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRightMargin.Leave
    Call hisTxt(txtRightMargin)
  End Sub

  Private Sub txtTopMargin_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTopMargin.Leave
    Call hisTxt(txtTopMargin)
  End Sub

  Private Sub chk_Unit_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Unit.CheckStateChanged
    ' Check state changes made while the form is initialising are ignored, so only changes made by
    ' the user reach hisCHK.
    If IsInitializing Then
      Exit Sub
    End If
    Call hisCHK(chk_Unit)
  End Sub

  Private Sub chk_Sav_MisePage_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_Sav_MisePage.CheckStateChanged
    If IsInitializing Then
      Exit Sub
    End If
    Call hisCHK(chk_Sav_MisePage)
  End Sub

  Private Sub lblRTFediteur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRTFediteur.Click
    ' Clicking the editor label opens the chooser for the editor program.
    WordExe_ShowOpen()
  End Sub

  Private Sub cmdWhereDLLrtf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWhereDLLrtf.Click
    xcmd("DLLPATH_RTF")
  End Sub


  Private Sub cmb_UnitFile_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_UnitFile.SelectedIndexChanged
    ' Selection changes made during form loading are ignored. Item 0 triggers nothing. Any other
    ' item sends its text after "LOADSTD.", so choosing an item "A" calls xcmd with "LOADSTD.A".
    If iniLoadForm Then Exit Sub
    With cmb_UnitFile
      If .SelectedIndex = 0 Then Return
      xcmd("LOADSTD." & VB6.GetItemString(cmb_UnitFile, .SelectedIndex))
    End With
  End Sub
End Class
