' Part of the main form that turns user actions into textual commands passed to cmd or tag2cmd:
' save-icon clicks, menu items, icon enum values and menu shortcuts all end up as command strings.
' The Open and Table menus are built by sequential helper calls that share one ByRef counter, so
' each item's position follows from its call order. The save icon depends on state shared between
' two events: MouseDown records the button in DerButtonMouse and the later Click reads it. The
' file also renames legacy attachment file extensions in the folder disc and loads a template file
' for the current attachment type.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility



Partial Friend Class Main_Renamed
	Inherits System.Windows.Forms.Form

    Private Sub imgSAUVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAUVE.Click
        Dim cmd_sauvegarde As String
        Dim ExtFich As String
        ' DerButtonMouse is written by imgSAUVE_MouseDown, which WinForms raises before Click, so
        ' this Select sees the button used for this same click.
        Select Case DerButtonMouse
            Case CONSTANT.e_mouse_button.LEFT_BUTTON  'gauche
                cmd_sauvegarde = "ENREG"
                ' The save command depends on the extension of the current file ficlia: an FTO
                ' file keeps the plain ENREG command (its Case is empty on purpose), while a UTI
                ' file switches to ENREG_UTI.
                If ficlia > "" Then
                    ExtFich = ExtractExtFile(ficlia)
                    Select Case ExtFich
                        Case "FTO"
                        Case "UTI"
                            cmd_sauvegarde = "ENREG_UTI" 'Car on ne peut pas enregistrer un ficher *.FTO. En revanche OK pour *.BLF ...
                    End Select
                End If
                cmd(cmd_sauvegarde)
            Case CONSTANT.e_mouse_button.MIDDLE_BUTTON 'milieu
                cmd("ENREG_STD_BLF")
            Case CONSTANT.e_mouse_button.RIGHT_BUTTON 'droit
                cmd("ENREG.SOUS")
        End Select
    End Sub

    Private Sub imgSAUVE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSAUVE.MouseDown
        ' The MouseButtons values for Left, Right and Middle are &H100000, &H200000 and &H400000,
        ' so integer division maps them to 1, 2 and 4 to match CONSTANT.e_mouse_button.
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub

	
    Public Sub Ini_Ouvrir()
        ' index starts at 0 and each Aj_MnuOuvrir call advances it by one through ByRef, so every
        ' item, separators included, gets the next position in mnuFicOLD.
        Dim index As Short

        ' Captions are passed exactly as written, including the #...# markers and the CStr of
        ' negative numbers, and createMenuItems receives them unchanged.
        Aj_MnuOuvrir(index, "#-519# MELODY Portique", "OUVRE.UTI2")
        Aj_MnuOuvrir(index, "Tous les types d'attaches", "OUVRE.BLF*") 'raccourci: Alt 1
        Aj_MnuOuvrir(index, "Table #-696#", "TAB_FIC")
        Aj_MnuOuvrir(index, CStr(-693), "CHG.DISC")
        Aj_MnuOuvrir(index, "-")
        Aj_MnuOuvrir(index, "02 #-534# section I", "OUVRE.BLF02")
        ' Entries 12 to 14 are only added when the matching OptAffAtt option exists; when one is
        ' skipped, every later item moves up one position.
        If OptAffAtt(12).exist Then Aj_MnuOuvrir(index, "12 #-892#", "OUVRE.BLF12")
        If OptAffAtt(13).exist Then Aj_MnuOuvrir(index, "13 #-893#", "OUVRE.BLF13")
        If OptAffAtt(14).exist Then Aj_MnuOuvrir(index, "14 #-895#", "OUVRE.BLF14")
        Aj_MnuOuvrir(index, "-")
        Aj_MnuOuvrir(index, "01 Anciens encastrements", "OUVRE.BLF01")
        Aj_MnuOuvrir(index, "03 #-531#", "OUVRE.BLF03")
        Aj_MnuOuvrir(index, "04 #-753#", "OUVRE.BLF04")
        Aj_MnuOuvrir(index, "05 Attaches de tubes", "OUVRE.BLF05")
        Aj_MnuOuvrir(index, "06 #-520#", "OUVRE.BLF06")
        Aj_MnuOuvrir(index, "07 #-522#", "OUVRE.BLF07")
        Aj_MnuOuvrir(index, "07 Import ancien encastrement", "BL07_IMPORT_BL01")
        Aj_MnuOuvrir(index, "09 #-526#", "OUVRE.BLF09")
        Aj_MnuOuvrir(index, "10 #-755#", "OUVRE.BLF10")
        Aj_MnuOuvrir(index, "11 #-754#", "OUVRE.BLF11")
        Aj_MnuOuvrir(index, "-")
        Aj_MnuOuvrir(index, "15 #42#", "OUVRE.BLF15")
        Aj_MnuOuvrir(index, "16 #51#", "OUVRE.BLF16")
        Aj_MnuOuvrir(index, "17 #118#", "OUVRE.BLF17")
        Aj_MnuOuvrir(index, "-")
        Aj_MnuOuvrir(index, "Dernière attache sauvée", "DER.ATT")
        Aj_MnuOuvrir(index, "Changer anciennes extensions", "CHG_EXTENSIONS")
        Aj_MnuOuvrir(index, "-")
        Aj_MnuOuvrir(index, CStr(-501), "AFFICHER_LOAD") 'raccourci:ctrl L
        Aj_MnuOuvrir(index, CStr(-636), "OUVRE.TPL")
        Aj_MnuOuvrir(index, "-")
        ' The fourth argument receives this item's position, so index_mnuOuvrir_AN3 is always the
        ' index of the last entry in the Open menu.
        Aj_MnuOuvrir(index, "...", "LIRE.AN_EC3", index_mnuOuvrir_AN3)
    End Sub


    Public Sub Ini_MnuTable()
        ' The counter fills the ByRef index variables with menu positions. For example,
        ' nuMnuTabTYJ gets 0, TAB_FIC takes 1 and the separator 2, then nuMnuTabCha gets 3,
        ' nuMnuTabCmbUSER 4, nuMnuTabCmbAUTO 5 and, after the separator at 6, nuMnuTabAtt 7.
        Dim index As Short
        Aj_MnuTable(index, CStr(-888), "TAB_TYJ", nuMnuTabTYJ)
        Aj_MnuTable(index, CStr(-696), "TAB_FIC")
        Aj_MnuTable(index, "-")
        Aj_MnuTable(index, CStr(-484), "TAB_CHA", nuMnuTabCha)
        Aj_MnuTable(index, CStr(-599), "TAB_CMB", nuMnuTabCmbUSER)
        Aj_MnuTable(index, CStr(-611), "TAB_CBA", nuMnuTabCmbAUTO)
        Aj_MnuTable(index, "-")
        Aj_MnuTable(index, CStr(-389), "TAB_ATT", nuMnuTabAtt)
    End Sub

    Private Sub Aj_MnuEC3Tools(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Short = 0)

        ' The position is copied into IndeX before the counter advances, so the caller receives
        ' the slot this item occupies. When IndeX is omitted, the value is written only to the
        ' optional default and is lost.
        IndeX = i
        createMenuItems(mnuOutilsEC3, i, caption, COMMANDE)
        i = i + 1
    End Sub
	
	
    Private Sub Aj_MnuOuvrir(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Short = 0)

        IndeX = i
        createMenuItems(mnuFicOLD, i, caption, COMMANDE)
        i = i + 1
    End Sub
	
	
    Private Sub Aj_MnuSauver(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Short = 0)

        IndeX = i
        createMenuItems(mnusSAUVER, i, caption, COMMANDE)
        i = i + 1
    End Sub
	
	
    ''' <summary>
    ''' Serves as a shared handler for dynamically created items: the sender is cast implicitly,
    ''' which Option Strict Off allows, and its Tag is handed to tag2cmd.
    ''' </summary>
    Public Sub mnuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim item As ToolStripMenuItem

        item = eventSender
        tag2cmd(item.Tag)

    End Sub
	
	
    Public Sub mnuOptAff_Charger_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptAff_Load.Click
        cmd("AFFICHER_LOAD")
    End Sub
	
	
    Public Sub CHG_EXTENSIONS()
        ' The history log is reset first, so the report shown by consultHis covers only this run.
        HISTORIC_init()

        ' ext_ starts at 0 and each replace_EXTENSION call adds its own rename count to it through
        ' the ByRef n parameter.
        Dim ext_ As Short
        his("Changement des anciennes extensions des fichiers d'attaches")
        his("dans le dossier " & disc)
        his("")
        ' The calls run in this order, so each old extension is handled once. Both BLF and BL1 map
        ' to BLF01, and both RCF and BL2 map to BLF02.
        replace_EXTENSION("BLF", "BLF01", ext_)
        replace_EXTENSION("BL1", "BLF01", ext_)
        replace_EXTENSION("RCF", "BLF02", ext_)
        replace_EXTENSION("BL2", "BLF02", ext_)
        replace_EXTENSION("BL3", "BLF03", ext_)
        replace_EXTENSION("BL4", "BLF04", ext_)
        replace_EXTENSION("BL5", "BLF05", ext_)
        replace_EXTENSION("BL6", "BLF06", ext_)
        If ext_ > 0 Then
            his("")
            his(ext_ & " extensions de fichiers changées")
        End If
        consultHis()
    End Sub
	
	
    Public Sub replace_EXTENSION(ByRef old As String, ByRef ext As String, ByRef n As Short)

        Dim old_fichier, new_fichier As String
        ' flag_his makes sure the header line for this extension is logged only once, and only if
        ' at least one file matches.
        Dim flag_his As Boolean
        Dim fich As String
        Dim lgOLD As Short
        Dim N2 As Short

        ' Dir with a pattern starts the listing; each later Dir() with no arguments returns the
        ' next match, and an empty string ends the loop.
        fich = Dir(disc & "*." & old)
        lgOLD = Len(old)
        Do While fich > ""
            ' Only files whose extracted extension equals old exactly are processed; any other
            ' name the pattern returns is passed over.
            If ExtractExtFile(fich) = old Then
                If Not flag_his Then
                    his("   Remplacement des extensions " & old & " par " & ext)
                    flag_his = True
                End If
                ' Both full paths are rebuilt from the trimmed name under disc by appending either
                ' ext or old. For old BL2 and ext BLF02, the same base name gives the BL2 source
                ' and the BLF02 target.
                fich = StrDelRight(fich, lgOLD)
                old_fichier = disc & fich
                new_fichier = old_fichier & ext
                old_fichier = old_fichier & old
                his("    Fichier " & old_fichier & " -> " & new_fichier)
                ' An existing target is logged and left alone, and it is not counted in N2.
                If FichierExiste(new_fichier) Then
                    his("    ---> le fichier " & new_fichier & " existe déjà")
                Else
                    Rename(old_fichier, new_fichier)
                    N2 = N2 + 1
                End If
            End If
            fich = Dir()
        Loop 
        If N2 > 0 Then his("    ---> " & N2 & " extensions de fichiers " & old & "changées")
        ' The local count is added to the caller's running total rather than replacing it.
        n = n + N2

    End Sub
	

	''' <summary>
	''' Maps each Open-icon enum value to a command string. Nul and OptICO both yield ENVIRON/2, and
	''' any value without a Case returns an empty string.
	''' </summary>
	Function cmd_IcoOPEN(ByRef ICO As BL_module_interface.e_icoOPEN) As String
 
        Dim retval As String

		retval = ""
		Select Case ICO
			Case BL_module_interface.e_icoOPEN.icoOPEN_Nul
				retval = "ENVIRON/2"
			Case BL_module_interface.e_icoOPEN.icoOPEN_Folder
				retval = "CHG.DISC"
			Case BL_module_interface.e_icoOPEN.icoOPEN_AttTOUT
				retval = "OUVRE.BLF*"
			Case BL_module_interface.e_icoOPEN.icoOPEN_OptICO
				retval = "ENVIRON/2"
			Case BL_module_interface.e_icoOPEN.icoOPEN_UTI
				retval = "OUVRE.UTI2"
			Case BL_module_interface.e_icoOPEN.icoOPEN_Att01
				retval = "OUVRE.BLF01"
			Case BL_module_interface.e_icoOPEN.icoOPEN_Att02
				retval = "OUVRE.BLF02"
			Case BL_module_interface.e_icoOPEN.icoOPEN_Att03
				retval = "OUVRE.BLF03"
			Case BL_module_interface.e_icoOPEN.icoOPEN_Att04
				retval = "OUVRE.BLF04"
			Case BL_module_interface.e_icoOPEN.icoOPEN_Att05
				retval = "OUVRE.BLF05"
			Case BL_module_interface.e_icoOPEN.icoOPEN_Att06
				retval = "OUVRE.BLF06"
			Case BL_module_interface.e_icoOPEN.icoOPEN_Att07
				retval = "OUVRE.BLF07"
			Case BL_module_interface.e_icoOPEN.icoOPEN_Att09
				retval = "OUVRE.BLF09"
			Case BL_module_interface.e_icoOPEN.icoOPEN_Att10
				retval = "OUVRE.BLF10"
			Case BL_module_interface.e_icoOPEN.icoOPEN_Att11
				retval = "OUVRE.BLF11"
			Case BL_module_interface.e_icoOPEN.icoOPEN_Att12
				retval = "OUVRE.BLF12"
			Case BL_module_interface.e_icoOPEN.icoOPEN_Att13
				retval = "OUVRE.BLF13"
			Case BL_module_interface.e_icoOPEN.icoOPEN_Att14
				retval = "OUVRE.BLF14"
			Case BL_module_interface.e_icoOPEN.icoOPEN_Att15
				retval = "OUVRE.BLF15"
			Case BL_module_interface.e_icoOPEN.icoOPEN_Att16
				retval = "OUVRE.BLF16"

			Case BL_module_interface.e_icoOPEN.icoOPEN_MostRecentJoint
				retval = "DER.ATT"
			Case BL_module_interface.e_icoOPEN.icoOPEN_XML
				retval = "IMPORT_ADV_M"
			Case BL_module_interface.e_icoOPEN.icoOPEN_Aff
				retval = "AFFICHER_LOAD"
			Case BL_module_interface.e_icoOPEN.icoOPEN_Tpl
				retval = "OUVRE.TPL"
			Case BL_module_interface.e_icoOPEN.icoOPEN_TabFic
				retval = "TAB_FIC"
		End Select
        cmd_IcoOPEN = retval
    End Function


    ''' <summary>
    ''' Works like cmd_IcoOPEN for the display-properties icon, and the result is upper-cased before
    ''' it is returned.
    ''' </summary>
    Function cmd_icoDISP(ByRef ICO As BL_module_interface.e_icoPROPDISP) As String

        Dim retval As String

        retval = ""
        Select Case ICO
            Case BL_module_interface.e_icoPROPDISP.icoPROPDISP_Nul
                retval = "ENVIRON/2"
            Case BL_module_interface.e_icoPROPDISP.icoPROPDISP_OptionsP
                retval = "AFFICHER_OPT1"
            Case BL_module_interface.e_icoPROPDISP.icoPROPDISP_OptionsP_Tout
                retval = "AFFICHER_OPT1.999"
            Case BL_module_interface.e_icoPROPDISP.icoPROPDISP_OptionsS
                retval = "AFFICHER_OPT2"
            Case BL_module_interface.e_icoPROPDISP.icoPROPDISP_Pers
                retval = "AFFICHER_PERS"
            Case BL_module_interface.e_icoPROPDISP.icoPROPDISP_Couleurs
                retval = "AFFICHER_PEN"
            Case BL_module_interface.e_icoPROPDISP.icoPROPDISP_Recadrer
                retval = "AFFICHER_ZOOM"
            Case BL_module_interface.e_icoPROPDISP.icoPROPDISP_Charger
                retval = "AFFICHER_LOAD"
            Case BL_module_interface.e_icoPROPDISP.icoPROPDISP_Sauver
                retval = "AFFICHER_SAVE"
            Case BL_module_interface.e_icoPROPDISP.icoPROPDISP_Cotations
                retval = "AFFICHER_COT"
            Case BL_module_interface.e_icoPROPDISP.icoPROPDISP_TPL_edit
                retval = "AFFICHER_TPL.EDIT"
            Case BL_module_interface.e_icoPROPDISP.icoPROPDISP_TPL_chg
                retval = "AFFICHER_TPL.CHG"
            Case BL_module_interface.e_icoPROPDISP.icoPROPDISP_TPL_open
                retval = "AFFICHER_TPL.OPEN"
        End Select
        cmd_icoDISP = UCase(retval)
    End Function


    Public Sub BL_LOAD_TPL()
        Dim l_module As String
        Dim i As Short
        Dim fich_TPL As String

        ' Without an attachment type there is no extension to build, so the method stops before
        ' showing the dialog.
        If ATT_typ = CMN_PTQ_ATT.e_TypAtt.TypAtt_Aucun Then Exit Sub 'aucun type d'attache

        l_module = "#-636#"
        ' The type is zero-padded to two digits, so type 5 gives BL_TPL05, and the open filter
        ' becomes the caption followed by |*.BL_TPL05.
        Dim DEF_EXT_STR As String = "BL_TPL" & VB6.Format(ATT_typ, "00")
        fich_TPL = Main_ShowOpen( _
               l_module & "|*." & DEF_EXT_STR _
            , DEF_EXT_STR, l_module, "", dSTANDARD, "", False, False)

        ' An empty result, for example when the dialog is cancelled, leaves every template setting
        ' as it was.
        If fich_TPL > "" Then
            ' Slots 0 and 1 are both reset to the default template and pointed at the chosen file,
            ' in the per-type table BL_Tpl/BL_TPL_FileName and in the current
            ' Aff_Tpl/TPL_FileName.
            For i = 0 To 1

                BL_Tpl(ATT_typ, i) = BL_GRAPH.e_Tpl.Tpl_Defaut
                Aff_Tpl(i) = BL_GRAPH.e_Tpl.Tpl_Defaut

                BL_TPL_FileName(ATT_typ, i) = fich_TPL
                TPL_FileName(i) = fich_TPL

            Next i
            ' Only slot 0 is loaded here, and the new settings are then written out so they
            ' persist.
            TPL_Load(0)

            'Sauvegarde du paramétrage dans le fichier

            TPL_STD_SaveCfg()

        End If

    End Sub
	

    Private Sub Main_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        If e.Control Then Exit Sub 'sinon place en mode écriture texte avec memo

        Select Case e.KeyCode
            ' Key codes 37 to 40 are Left, Up, Right and Down. The move is applied first and the
            ' drawing is redrawn afterwards so the new position shows.
            Case 37 To 40 'deplace l'attache dans les 4 sens
                GraphKeyDown(e.KeyCode, 0)
                redess()
        End Select


    End Sub
	
	
    Public Sub mnuBarOUTIL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub


    Private Sub mnuOptAff_TextTurbo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptAff_TextTurbo.Click
        ' The new state is stored under TEXT_TURBO before the menus are refreshed and the drawing
        ' is redrawn with it.
        TURBO_MODE = Not TURBO_MODE
        wcfgInt(Prog, "TEXT_TURBO", TURBO_MODE)
        refreshmnu()
        redess()

    End Sub


    Public Sub mnuAFF_ModifierTOUT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptAff1_all.Click
        cmd("AFFICHER_OPT1_999")
    End Sub

    Private Sub mnuOptCouleurs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptCouleurs.Click
        cmd("AFFICHER_PEN")
    End Sub

    Public Sub mnuZoomArriere_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuZoomArriere.Click
        ' The zoom buttons differ only in the sign of the step: +1 for zoom out and -1 for zoom
        ' in, both with False as the second argument.
        cmdZoom(1, False)
    End Sub

    Public Sub mnuZoomAvant_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuZoomAvant.Click
        cmdZoom(-1, False)
    End Sub

    Public Sub mnuZoomMaxi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuZoomMaxi.Click
        cmd("AFFICHER_ZOOM")
    End Sub


    Private Sub mnuEdit_LastNoteRTF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_LastNoteRTF.Click
        cmd("CONSULT.DERNOTE.RTF")
    End Sub
    Private Sub mnuEdit_LastNoteTXT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_LastNoteTXT.Click
        cmd("CONSULT.DERNOTE.TXT")
    End Sub

    Private Sub mnuExport_SendTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExport_SendTo.Click
        cmd("SENDTO")
    End Sub

    Private Sub mnuTabPen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTabPen.Click
        cmd("TAB_PEN")
    End Sub
    Private Sub mnuTabFnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTabFnt.Click
        cmd("TAB_FNT")
    End Sub

    Private Sub mnuDrawingPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDrawingPrint.Click
        cmd("GRA.IMPR")
    End Sub

    Private Sub mnuDrawingCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDrawingCopy.Click
        cmd("GRA.COPIER")
    End Sub

    Public Sub _mnuPARA_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' sender is an Object, so reading .Tag relies on late binding, which Option Strict Off
        ' permits.
        tag2cmd(sender.Tag)
    End Sub

End Class
