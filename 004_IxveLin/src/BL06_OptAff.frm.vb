' Options form for a drawing's display settings, driven by a single command dispatcher, xcmd, that
' every toolbar image and the Enter and Escape keys route through. Control changes call
' ValideAuto, while valide copies the control values into the module-level BL06 display variables
' and writes each group to configuration under nprg. Loading a .BLG06 file runs OPTGRA_Load, then
' redess, then BL06_Affi, so the controls are refilled from what was just loaded. The click
' handlers for the load and template images read derButton, a field set in the matching MouseDown
' handler, so MouseDown must fire before Click for the right action to be chosen.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class BL06_OptAff
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each command is first passed to COMMUN.his, then dispatched by its exact upper-case name; an
    ''' unknown name is logged but does nothing.
    ''' </summary>
    Sub xcmd(ByRef c As String)
        COMMUN.his(c, False, False)

        Select Case c
            Case "MAXI"
                chkTOUT(1)
            Case "MINI"
                chkTOUT(0)
            Case "LOAD_DER"
                ' Takes the most recent *.BLG06 file in the standard folder, with no dialog, and
                ' goes through the same load, redraw and refresh sequence as LOAD.
                Dim F As String = FichierPlusRécent(COMMUN.dSTANDARD, "*.BLG06")
                If F > "" Then
                    ' Reloading is followed by redess and BL06_Affi, in that order, so the drawing
                    ' and then the form's controls reflect the loaded options.
                    OPTGRA_Load(F, 999)
                    redess()
                    BL06_Affi()
                End If
            Case "LOAD"
                ' A file is loaded only when the open dialog returns a name; cancelling leaves the
                ' current options untouched.
                Dim F As String = Main_ShowOpen("#-501#|*.BLG06", "BLG06", 87, "", COMMUN.dSTANDARD, "", False, False)
                If F > "" Then
                    OPTGRA_Load(F, 999)
                    redess()
                    BL06_Affi()
                End If
            Case "SAVE"
                Dim F As String = Main_ShowSave("", "#-501#|*.BLG06", "BLG06", 88, COMMUN.dSTANDARD)
                If F > "" Then
                    ' valide runs before the save so the file holds the current control values,
                    ' not the values from the last Apply.
                    valide()
                    BL06_OPTGRA_save(F)
                End If
            Case "TPL.EDIT"
                ATT_TPL_Edit(COMMUN.e_JType.Splice1)
            Case "TPL.CHG"
                ATT_TPL_Chg(Me, COMMUN.e_JType.Splice1)
            Case "TPL.OPEN"
                ATT_TPL_Open(Me, COMMUN.e_JType.Splice1)

            Case "IMPRIMER"
                ' Printing also validates first, so what is printed matches the controls on
                ' screen.
                valide()
                MLgraph(GRAPH.e_Periph_graph.impr, "")
            Case "AFFICHER_PEN"
                Cfg_Couleurs.ShowDialog()
            Case "QUITTER"
                ' QUITTER closes without calling valide, so unapplied control changes are dropped;
                ' VALIDER applies them first.
                Me.Close()
            Case "VALIDER"
                valide()
                Me.Close()
            Case "APPLIQUER"
                valide()
                ' APPLIQUER keeps the form open and redraws the graph window with the newly
                ' validated options.
                BL_GRAPH.redess()
        End Select

    End Sub

    ''' <summary>
    ''' Every check box and combo box handler in this group returns during form initialization and
    ''' otherwise calls ValideAuto; the fetched control-array index is not used to tell members
    ''' apart.
    ''' </summary>
    Private Sub chk6_CotX_BouAIL_PLe_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk6_CotX_BouAIL_PLe.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        Dim Index As Short = chk6_CotX_BouAIL_PLe.GetIndex(eventSender)
        ValideAuto()
    End Sub

    Private Sub chk6_CotX_BouAIL_pou_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk6_CotX_BouAIL_pou.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        Dim Index As Short = chk6_CotX_BouAIL_pou.GetIndex(eventSender)
        ValideAuto()
    End Sub
    Private Sub chk6_CotX_BouAME_PLa_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk6_CotX_BouAME_PLa.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        Dim Index As Short = chk6_CotX_BouAME_PLa.GetIndex(eventSender)
        ValideAuto()
    End Sub
    Private Sub chk6_CotX_BouAME_pou_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk6_CotX_BouAME_pou.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        Dim Index As Short = chk6_CotX_BouAME_pou.GetIndex(eventSender)
        ValideAuto()
    End Sub

    Private Sub chk6_CotY_BouAIL_PLe_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk6_CotY_BouAIL_PLe.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        Dim Index As Short = chk6_CotY_BouAIL_PLe.GetIndex(eventSender)
        ValideAuto()
    End Sub

    Private Sub chk6_CotY_BouAIL_pou_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk6_CotY_BouAIL_pou.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        Dim Index As Short = chk6_CotY_BouAIL_pou.GetIndex(eventSender)
        ValideAuto()
    End Sub

    Private Sub chk6_CotY_BouAME_PLa_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk6_CotY_BouAME_PLa.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        Dim Index As Short = chk6_CotY_BouAME_PLa.GetIndex(eventSender)
        ValideAuto()
    End Sub

    Private Sub chk6_CotY_BouAME_pou_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk6_CotY_BouAME_pou.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        Dim Index As Short = chk6_CotY_BouAME_pou.GetIndex(eventSender)
        ValideAuto()
    End Sub

    Private Sub chk6_Msk_PLa_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk6_Msk_PLa.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        Dim Index As Short = chk6_Msk_PLa.GetIndex(eventSender)
        ValideAuto()
    End Sub

    Private Sub chk6_Msk_PLe_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk6_Msk_PLe.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        Dim Index As Short = chk6_Msk_PLe.GetIndex(eventSender)
        ValideAuto()
    End Sub

    Private Sub chk6_Msk_PouD_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk6_Msk_PouD.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        Dim Index As Short = chk6_Msk_PouD.GetIndex(eventSender)
        ValideAuto()
    End Sub

    Private Sub chk6_Msk_PouG_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk6_Msk_PouG.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        Dim Index As Short = chk6_Msk_PouG.GetIndex(eventSender)
        ValideAuto()
    End Sub

    Private Sub chk6_Msk_trouAIL_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk6_Msk_trouAIL.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        Dim Index As Short = chk6_Msk_trouAIL.GetIndex(eventSender)
        ValideAuto()
    End Sub

    Private Sub chk6_Msk_trouAME_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk6_Msk_trouAME.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        Dim Index As Short = chk6_Msk_trouAME.GetIndex(eventSender)
        ValideAuto()
    End Sub

    Private Sub chkBL06_BouAIL_CDG_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBL06_BouAIL_CDG.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        Dim Index As Short = chkBL06_BouAIL_CDG.GetIndex(eventSender)
        ValideAuto()
    End Sub

    Private Sub chkBL06_BouAIL_Num_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBL06_BouAIL_Num.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        Dim Index As Short = chkBL06_BouAIL_Num.GetIndex(eventSender)
        ValideAuto()
    End Sub

    Private Sub chkBL06_BouAME_CDG_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBL06_BouAME_CDG.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        Dim Index As Short = chkBL06_BouAME_CDG.GetIndex(eventSender)
        ValideAuto()
    End Sub

    Private Sub chkBL06_BouAME_Num_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBL06_BouAME_Num.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        Dim Index As Short = chkBL06_BouAME_Num.GetIndex(eventSender)
        ValideAuto()
    End Sub

    Private Sub chkBL06_TraitCoupe_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBL06_TraitCoupe.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        Dim Index As Short = chkBL06_TraitCoupe.GetIndex(eventSender)
        ValideAuto()
    End Sub

    Private Sub chkBL06_VueCoupe_DessinCongés_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBL06_VueCoupe_DessinCongés.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub chkBL06_VuePersp_DessinCongés_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBL06_VuePersp_DessinCongés.CheckStateChanged
        If Me.IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmb_PosCoupe_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_PosCoupe.SelectedIndexChanged
        If Me.IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmb_PosDessus_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmb_PosDessus.SelectedIndexChanged
        If Me.IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbBL06_BouAIL_Axe_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBL06_BouAIL_Axe.SelectedIndexChanged
        If Me.IsInitializing Then Exit Sub
        Dim Index As Short = cmbBL06_BouAIL_Axe.GetIndex(eventSender)
        ValideAuto()
    End Sub

    Private Sub cmbBL06_BouAIL_Tx_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBL06_BouAIL_Tx.SelectedIndexChanged
        If Me.IsInitializing Then Exit Sub
        Dim Index As Short = cmbBL06_BouAIL_Tx.GetIndex(eventSender)
        ValideAuto()
    End Sub

    Private Sub cmbBL06_BouAME_Axe_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBL06_BouAME_Axe.SelectedIndexChanged
        If Me.IsInitializing Then Exit Sub
        Dim Index As Short = cmbBL06_BouAME_Axe.GetIndex(eventSender)
        ValideAuto()
    End Sub

    Private Sub cmbBL06_BouAME_Tx_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBL06_BouAME_Tx.SelectedIndexChanged
        If Me.IsInitializing Then Exit Sub
        Dim Index As Short = cmbBL06_BouAME_Tx.GetIndex(eventSender)
        ValideAuto()
    End Sub

    Private Sub cmbBouAME_EffVal_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBouAME_EffVal.SelectedIndexChanged
        If Me.IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    Private Sub cmbBouAME_EffVec_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBouAME_EffVec.SelectedIndexChanged
        If Me.IsInitializing Then Exit Sub
        ' Index 0 of the vector combo disables both the label and the combo for the value option;
        ' any other index enables them, and ValideAuto still runs in either case.
        Dim actif As Boolean = Not (cmbBouAME_EffVec.SelectedIndex = 0)
        lblBouAME_EffVal.Enabled = actif
        cmbBouAME_EffVal.Enabled = actif
        ValideAuto()
    End Sub

    Private Sub cmbEffBou_numax_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbEffBou_numax.SelectedIndexChanged
        If Me.IsInitializing Then Exit Sub
        ValideAuto()
    End Sub

    ''' <summary>
    ''' Clears all six mask check boxes at control-array index i. COMMUN.iniLoadForm is raised
    ''' during the changes and then restored to its saved value, not forced to False, so a caller
    ''' already in a loading state keeps it. ValideAuto runs once after all six are cleared.
    ''' </summary>
    Private Sub frmMSK_Click(ByRef i As Short)
        Dim iniLoadForm_Old As Boolean
        iniLoadForm_Old = COMMUN.iniLoadForm
        COMMUN.iniLoadForm = True
        chk6_Msk_PouG(i).CheckState = System.Windows.Forms.CheckState.Unchecked
        chk6_Msk_PouD(i).CheckState = System.Windows.Forms.CheckState.Unchecked
        chk6_Msk_PLa(i).CheckState = System.Windows.Forms.CheckState.Unchecked
        chk6_Msk_PLe(i).CheckState = System.Windows.Forms.CheckState.Unchecked
        chk6_Msk_trouAIL(i).CheckState = System.Windows.Forms.CheckState.Unchecked
        chk6_Msk_trouAME(i).CheckState = System.Windows.Forms.CheckState.Unchecked
        COMMUN.iniLoadForm = iniLoadForm_Old

        ValideAuto()
    End Sub

    Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
        xcmd("SAVE")

    End Sub

    Private Sub imgSAVE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSAVE.MouseDown
        ' MouseButtons values divided by &H100000 give Left = 1, Right = 2 and Middle = 4 (for
        ' example &H200000 \ &H100000 = 2), which are then compared against
        ' CONSTANT.e_MouseButton.
        Dim Button As Short = eventArgs.Button \ &H100000
        ' Kept in derButton because the Click event that follows carries no button information.
        derButton = Button

    End Sub

    Private Sub imgTPL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTPL.Click
        ' Middle button edits the template, right button changes it and left button opens it; any
        ' other value does nothing.
        Select Case derButton
            Case CONSTANT.e_MouseButton.MIDDLE
                xcmd("TPL.EDIT")
            Case CONSTANT.e_MouseButton.RIGHT
                xcmd("TPL.CHG")
            Case CONSTANT.e_MouseButton.LEFT
                xcmd("TPL.OPEN")
        End Select

    End Sub

    Private Sub imgTPL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgTPL.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        derButton = Button

    End Sub

    Private Sub BL06_OptAff_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' iniSS makes the last-tab restore happen only on the first activation; FormClosed sets it
        ' back to False so the next opening restores again.
        If iniSS = True Then Exit Sub
        System_Renamed.SSTab_LastTab(Me, SSTab4, False, -1)
        iniSS = True

    End Sub

    Private Sub BL06_OptAff_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The typed character is compared with Keys.Return (13) and Keys.Escape (27) as ASCII
        ' codes, so Enter validates and closes and Escape closes without validating.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Return 'VALIDER
                xcmd("VALIDER")

            Case System.Windows.Forms.Keys.Escape  'QUITTER 
                xcmd("QUITTER")

        End Select

        ' The character is written back unchanged and marked handled only when its code is 0.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub BL06_OptAff_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim k2 As ICO
        k2 = My.Forms.ICO

        ' The toolbar is built in display order; the True or False argument passed with each added
        ' image appears to group it with or separate it from the previous image.
        barOutilsInit(imgQUIT, k2.ImgQUITTER, "", 1, 0)
        barOutilsAjout(imgVALIDER, k2.imgVALIDER, True, "")
        barOutilsAjout(imgAPPLIQUER, k2.imgAPPLIQUER, False, "")
        barOutilsAjout_AutoVerif(Me)

        barOutilsAjout(imgIMPR, k2.imgTRACER, True, "Appliquer+Imprimer\Dessin")

        barOutilsAjout(imgMAXI, k2.imgMAXI, True, "")
        barOutilsAjout(imgMINI, k2.imgMINI, False, "")
        barOutilsAjout(imgSAVE, k2.imgSAUVE, True, "")
        barOutilsAjout(imgLOAD, k2.imgOUVRIR, False, "Ouvrir: clicG=parcourir clicD=dernier")
        barOutilsAjout(imgCOULEURS, k2.imgCOLORS, True, "")
        barOutilsAjout(imgTPL, k2.imgTPL, False, "")

        barOutilsAjout(imgUNIT, k2.imgBTN_MLU, True, "")
        barOutilsAjout(imgAIDE, k2.imgAIDE, True, "")
        k2 = Nothing

        COMMUN.Ini_lblOptEd(Me, False)

        ' BL06_Affi fills the controls before SetupFormRead restores the form's saved settings,
        ' and chkAutoValide_Click runs last so the auto-apply mode sees the final control values.
        BL06_Affi()

        COMMUN.SetupFormRead(Me, nprg)
        chkAutoValide_Click()

    End Sub

    ''' <summary>
    ''' Uses entry 6 of CMN_PTQ_ATT.OptAffAtt. When AutoAff is on, and the form is not loading, it
    ''' applies at once, then hides the Validate, Apply and auto-calc-on images and shows the
    ''' auto-calc-off image. When AutoAff is off, the reverse is shown.
    ''' </summary>
    Private Sub chkAutoValide_Click()
        Dim i As Integer
        i = 6
        If CMN_PTQ_ATT.OptAffAtt(i).AutoAff = True And COMMUN.iniLoadForm = False Then
            ValideAuto()
        End If
        imgVALIDER.Visible = Not (CMN_PTQ_ATT.OptAffAtt(i).AutoAff)
        imgAPPLIQUER.Visible = Not (CMN_PTQ_ATT.OptAffAtt(i).AutoAff)
        imgAUTOCALCUL_ON.Visible = Not (CMN_PTQ_ATT.OptAffAtt(i).AutoAff)
        imgAUTOCALCUL_OFF.Visible = CMN_PTQ_ATT.OptAffAtt(i).AutoAff
        ' The Boolean is stored as a Short, so True is saved as -1 and False as 0.
        wcfgInt(nprg, "AutoAff", CShort(CMN_PTQ_ATT.OptAffAtt(i).AutoAff))

    End Sub

    Private Sub BL06_OptAff_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The layout and last tab are saved before Dispose, while the controls still exist.
        COMMUN.SetupFormSave(Me, nprg)
        System_Renamed.SSTab_SaveDer(Me, SSTab4, False)
        iniSS = False

        Me.Dispose()

    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        CHMatt(COMMUN.e_JType.Splice1, "ECLISSES_OptAff")

    End Sub

    Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
        xcmd("APPLIQUER")

    End Sub

    Private Sub imgCOULEURS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgCOULEURS.Click
        xcmd("AFFICHER_PEN")

    End Sub

    Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
        xcmd("IMPRIMER")

    End Sub

    ''' <summary>
    ''' Matches the tooltip set at load: left click browses for a file, right click loads the most
    ''' recent file, and the middle button is deliberately ignored.
    ''' </summary>
    Private Sub imgLOAD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgLOAD.Click
        Select Case derButton
            Case CONSTANT.e_MouseButton.MIDDLE
            Case CONSTANT.e_MouseButton.RIGHT
                xcmd("LOAD_DER")
            Case CONSTANT.e_MouseButton.LEFT
                xcmd("LOAD")
        End Select

    End Sub

    Private Sub imgLOAD_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgLOAD.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        derButton = Button

    End Sub

    Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
        xcmd("MAXI")
    End Sub

    Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
        xcmd("MINI")
    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        xcmd("QUITTER")
    End Sub

    Private Sub imgUNIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgUNIT.Click
        ' The tab number is set before the modal ShowDialog call, because that call blocks until
        ' the dialog closes.
        COMMUN.OuvreOnglet = 2
        RTF_Options.ShowDialog()
    End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        xcmd("VALIDER")
    End Sub

    ''' <summary>
    ''' Copies every display option from the controls into the shared BL06 variables and persists
    ''' each group to configuration under nprg, so changes take effect and survive the next opening.
    ''' The view records are refreshed at the end from the form itself.
    ''' </summary>
    Private Sub valide()

        'OPTION d'AFFICHAGE
        BL06_OptAff_Max_nu = cmbEffBou_numax.SelectedIndex - 1
        wcfgStr(nprg, "AFF.MAX", CStr(BL06_OptAff_Max_nu), False)

        BL06_OptAff_Max_BouAME_vec = cmbBouAME_EffVec.SelectedIndex
        ' This is a comparison, not an assignment chain: the flag is True only when the value
        ' combo is on index 1.
        BL06_OptAff_Max_BouAME_val = cmbBouAME_EffVal.SelectedIndex = 1        'val
        ' Saved as "vector value"; for example vector index 2 with the value flag set gives "2
        ' -1", since CShort(True) is -1.
        wcfgStr(nprg, "AFF.MAX_BOU.AME", CStr(BL06_OptAff_Max_BouAME_vec) & " " & CStr(CShort(BL06_OptAff_Max_BouAME_val)), False)

        ' Recu_DISdef reads the two spacing text boxes into the *_ini variables, which are then
        ' written together as one space-separated entry.
        Recu_DISdef(txtBL06_DxElevCoupe, BL06_Vue_DxElevCoupe_ini, False)
        Recu_DISdef(txtBL06_DyElevDessus, BL06_Vue_DyElevDessus_ini, False)
        wcfgStr(nprg, "OptAff_MISE.PAGE", CStr(BL06_Vue_DxElevCoupe_ini) & " " & CStr(BL06_Vue_DyElevDessus_ini), False)


        ' Both position combos are shifted by one like the maximum combo, so the first entry of
        ' each maps to -1.
        BL06_Vue_PosDessus = cmb_PosDessus.SelectedIndex - 1
        BL06_Vue_PosCoupe = cmb_PosCoupe.SelectedIndex - 1
        wcfgStr(nprg, "OptAff_POS.VUES", CStr(BL06_Vue_PosDessus) & " " & CStr(BL06_Vue_PosCoupe), False)

        ' The fillet flags for the section and perspective views are stored as -1 or 0, and each
        ' goes to its own key.
        BL06_VueCoupe_DessinCongés = chkBL06_VueCoupe_DessinCongés.CheckState = System.Windows.Forms.CheckState.Checked
        wcfgStr(nprg, "OptAff_COUPE.DIV", CStr(CShort(BL06_VueCoupe_DessinCongés)), False)

        BL06_VuePersp_DessinCongés = chkBL06_VuePersp_DessinCongés.CheckState = System.Windows.Forms.CheckState.Checked
        wcfgStr(nprg, "OptAff_Persp.DIV", CStr(CShort(BL06_VuePersp_DessinCongés)), False)


        ' Each view's options record is refreshed from the form with its own view number:
        ' elevation 1, top 3, section 2 and perspective 0. OptAffAtt_Recup then reads the shared
        ' attachment options for the Splice1 joint type.
        BL06_Recup_OptAff_Vue(Me, BL06_OptAff_Elev, 1)
        BL06_Recup_OptAff_Vue(Me, BL06_OptAff_Dessus, 3)
        BL06_Recup_OptAff_Vue(Me, BL06_OptAff_Coupe, 2)
        BL06_Recup_OptAff_Vue(Me, A06_OptAff_Persp, 0)
        OptAffAtt_Recup(Me, COMMUN.e_JType.Splice1)

    End Sub

    Private Sub lblOptEd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblopted.Click
        COMMUN.OuvreOnglet = 2
        Cfg_Ed.ShowDialog()
        ' The label is rebuilt after the modal editor closes so it shows whatever was chosen
        ' there.
        Ini_lblOptEd(Me, False)

    End Sub

End Class
