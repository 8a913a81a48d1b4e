' Dispatches one text command to the action it names in the attachment program: opening dialogs
' and property forms, creating an attachment with default data, saving, exporting, running
' calculations or loading a data file. The single method cmd first removes an optional "/n" tab
' suffix and handles the STD and PROP commands. It then dispatches on the upper-cased command in
' one large Select. Commands that need a file go to the lec_boler label, which runs the open
' dialog, and then to lec_fic, which picks a loader from the file's extension. Shared state such
' as ATT_typ, tra, trag, trad, OuvreOnglet and the dia1Open dialog is read and written across
' cases, so the order of assignments within each case matters.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Main_Renamed
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' c is passed ByRef: the tab suffix is cut off it, and the PROP branch may replace it with
	''' CALCUL.G or CALCUL.D, so the caller sees the rewritten command. Any command that no Case
	''' matches is passed on to ExecCmd_mnuSupTech, ExecCmd_mnuConsult, ExecCmd_mnuEC3,
	''' xcmd_PROPDISP, xcmd_NOTE or cmdcmn.
	''' </summary>
	Private Sub cmd(ByRef c As String)
		' x, ind and j only receive the extra outputs of the METAL.profcar calls that set up
		' default profiles. Their values are not read afterwards in this method.
		Dim x As METAL.Tcar
		Dim i, j As Short
		Dim y As String
		' hasc is set by the *_Load_DefaultFile_gosub calls; when it comes back False, the case
		' applies its built-in default data instead.
		Dim hasc As Boolean
		' ch_loc starts as a copy of the command with any suffix still attached. It is later
		' reused for the filter text in OUVRE.DATA and OUVRE.BLF*, and for the file extension at
		' lec_fic.
		Dim ch_loc As String
		Dim ind, niv As Short
		
		Dim nom As String

        ' The raw command is handed to COMMUN.his before any splitting, so it still carries any
        ' "/n" suffix.
        COMMUN.his(c, False)

        ch_loc = c

		' A trailing "/n" chooses the tab for the next form: "TAB_ATT/3" sets OuvreOnglet to 3 and
		' leaves c as "TAB_ATT". Val gives 0 for a non-numeric suffix. Several cases below set
		' OuvreOnglet themselves, which discards the suffix value.
		i = InStr(c, "/")
		If 0 < i Then
            OuvreOnglet = Val(Mid(c, i + 1))
            c = Strings.Left(c, i - 1)
		End If
		
		' For a standard-file command, the level taken from ch_loc must lie in 1..20 with
		' OptAffAtt(niv).exist set. The number read from the right end must index one of the
		' nFicStd(niv) names in LstFicStd. The named file is then loaded from dSTANDARD through
		' lec_fic.
		If wStrLeft(ch_loc, "STD") Then
			niv = Val(ch_loc)
			' Failing any guard jumps to Sub_EXIT, which does not leave the method: the command
			' still goes through the main Select, where no Case starts with STD, so it reaches
			' Case Else.
			If niv < 1 Or niv > 20 Then GoTo Sub_EXIT
			If Not OptAffAtt(niv).exist Then GoTo Sub_EXIT
			i = StrRight_Int(ch_loc)
			If 0 < i And i <= nFicStd(niv) Then
				nom = dSTANDARD & LstFicStd(niv, i)
				GoTo lec_fic
			Else
				GoTo Sub_EXIT
			End If
		End If
		
		' The test is on ch_loc, which keeps the suffix, so a command such as "PROP/2" does not
		' take this branch.
		If UCase(ch_loc) = "PROP" Then
			niv = ATT_typ
			If niv < 1 Or niv > 20 Then GoTo Sub_EXIT
			If Not OptAffAtt(niv).exist Then GoTo Sub_EXIT
			' For the two enc types, while sys(20) is 0, the command is rewritten so the main
			' Select runs a calculation. It becomes CALCUL.G when trag.h > 0 on a POTPOU layout,
			' and otherwise CALCUL.D when trad.h > 0. If neither holds, c stays "PROP". Every
			' other type shows its properties through ATT_Show.
			Select Case ATT_typ

                Case e_TypAtt.TypAtt_Enc_PouPot, e_TypAtt.typatt_enc
                    If sys(20) = 0 Then
                        If trag.h > 0 And typ_enc1 = e_typ_enc1.ENC1_POTPOU Then
                            c = "CALCUL.G"
                        ElseIf trad.h > 0 Then
                            c = "CALCUL.D"
                        End If
                    End If

                Case Else
                    ATT_Show()
            End Select
        End If
' Main dispatch on the upper-cased command, which no longer carries a suffix, with exact matching.
' A case either acts directly, sets dia1Open.Filter and jumps to lec_boler, or sets nom and jumps
' to lec_fic.
Sub_EXIT: 
		Select Case UCase(c)
			Case "TAB_FNT"
				' VB6.ShowForm with 1 shows the form modally, so statements after such a call in
				' any case run only once the form has closed.
				VB6.ShowForm(MX_tab_Fnt, 1)
			Case "TAB_PEN"
				VB6.ShowForm(MX_tab_Pen, 1)
			Case "ENREG_UTI"
				' Exit Sub here, and in the AFFICHER_SAVE and AFFICHER_LOAD cases, skips the
				' refreshmnu call at Fin.
				If ATT_typ = e_TypAtt.TypAtt_Aucun Then Exit Sub
				' With ficlia set and present on disk, the data is saved by BL_SaveUTI and then
				' reopened from ficlia with openUTI. The enc form is closed first when sys(20) is
				' 1. A missing file ends the Select with no message; only an empty ficlia reaches
				' message 119.
				If ficlia > "" Then
                    If FichierExiste(ficlia, True) Then   'teste l'existence du fichier ficlia
                        If sys(20) = 1 And ATT_typ = e_TypAtt.typatt_enc Then
                            Encas_Main_Form.Close()     'AETIC_Fermeture AETIC annexe
                        End If
                        BL_SaveUTI()
                        openUTI(ficlia)
                        Exit Sub
                    Else
                        Exit Select
                    End If
                End If
                affmsg(119, "", "", "", "")
			Case "TOOL|PLAQ_NMM"
                ' The first two TOOL commands reset program data, set ATT_typ to the tool's type
                ' before writing its data defaults, and then open the tool's form. The remaining
                ' TOOL commands only open a form.
                BOLERO1.init_données_prog(True, False)
                ATT_typ = e_TypAtt.Tool_PlaqNyMxMy
                BL15_PlaqBou_NyMxMz.BL15_Data_Def()
                VB6.ShowForm(BL15, 1)
            Case "TOOL|GRPBOU_CIS"
                BOLERO1.init_données_prog(True, False)
                ATT_typ = e_TypAtt.Tool_GrpBou_Cis
                BL16_GrpBou_Cis.BL16_Data_Def()
                VB6.ShowForm(BL16, 1)
            Case "TOOL|PLAQ_EFP"
                VB6.ShowForm(BL92_PLAQ_EFP, 1)

            Case "TOOL|BOU_VERIF"
                VB6.ShowForm(BL93_VerifBOU, 1)

            Case "TOOL|PLAQ_PRS"
                VB6.ShowForm(BL94_PLAQ_PRS, 1)

            Case "TOOL|TIG_VERIF"
                VB6.ShowForm(BL95_VerifTIG, 1)

            Case "TOOL|BCH_VERIF"
                VB6.ShowForm(BL96_VerifBCH, 1)

            Case "OUVRE.TPL"
                BL_LOAD_TPL()

            Case "DER.ATT"
                ' nom comes from FichierPlusRécent over disc with the *.BLF* pattern. A non-empty
                ' result is loaded through lec_fic by its extension; an empty one leaves the
                ' command without effect.
                nom = FichierPlusRécent(disc, "*.BLF*")
                If nom > "" Then
                    GoTo lec_fic
                End If

            Case "ENVIRON"
                VB6.ShowForm(ENVIRONT, 1)

            Case "SAVE_XST"
                ATT_SaveXST()

            Case "BL_UTI_FICDEF"
                VB6.ShowForm(BL_UTI_FICDEF, 1)

            Case "BL07_IMPORT_BL01"
                ' The filter set here is passed through MsgNum inside the With block before the
                ' dialog opens.
                dia1Open.Filter = "Encastrements (*.BLF01)|*.BLF01|Encastrements (*.BL1)|*.BL1|Encastrements (*.BLF)|*.BLF"
                With dia1Open

                    ' open dialog box to select the file name : "dia1Open.filename"

                    .Filter = MsgNum(.Filter, False)
                    .InitialDirectory = disc
                    ' Dialog errors are ignored, and this Resume Next stays in force for the rest
                    ' of the call because the Fin path does not reset it.
                    On Error Resume Next
                    .CheckFileExists = True
                    .ShowDialog()
                    nom = .FileName

                End With

                If nom > "" Then

                    ' The BL01 data is converted by BL01_to_BL07, then the view is reframed and
                    ' redrawn before BL07 may open.
                    BL01_Load(nom, True)
                    BL01_to_BL07()
                    recadre()
                    redess()
                    If OpenData_OnMnuNew Then VB6.ShowForm(BL07, 1)

                End If
            Case "CHG.DISC"
                ChgDISC()
            Case "CHG_EXTENSIONS"
                CHG_EXTENSIONS()

            Case "OUVRE.APPLIC_STD", "OUVRE.APPLIC", "CREA.APPLIC"

                cmdAPPLIC(c)

            Case "EC3.PAROI_INTERIEURE"
                VB6.ShowForm(BL_EC3_Paroi_Intérieure, 1)
            Case "EC3.PAROI_CONSOLE"
                VB6.ShowForm(BL_EC3_Paroi_Console, 1)
            Case "EC3.CAR.PRS"
                VB6.ShowForm(BL17, 1)
            Case "EC3.CAR.SEC"
                OutilsEC3_CarSection()
            Case "VISION"
                Export_Vision()


            Case "IMPORT_ADV_M"
                nom = Main_ShowOpen("Liaison Advance Métal|*.XML", "XML", "Séquence d'importation de AdvanceMétal vers MelodyAttaches", "", disc, "", False, False)
                If nom > "" Then
                    Liaison_AdvanceMétal(nom)
                End If

            Case "OPT_EXPORT_CAD"
                VB6.ShowForm(OPT_EXPORT_CAD, 1)

            Case "AFFICHER_SAVE"
                If ATT_typ = e_TypAtt.TypAtt_Aucun Then Exit Sub
                ' The extension encodes the attachment type in two digits: ATT_typ 7 gives "BLG07"
                ' and the filter "*.BLG07". The dialog starts in dSTANDARD.
                nom = "BLG" & VB6.Format(ATT_typ, "00")
                nom = Main_ShowSave("", "#-501# (" & nom & ")" & "|*." & nom, nom, 88, dSTANDARD)
                If nom > "" Then OPTGRA_save(nom, False)


            Case "AFFICHER_LOAD"
                If ATT_typ = e_TypAtt.TypAtt_Aucun Then Exit Sub
                nom = "BLG" & VB6.Format(ATT_typ, "00")
                ' Uses the same type-numbered BLG extension as AFFICHER_SAVE. The chosen file is
                ' read with OPTGRA_Load(nom, 999) and the drawing is redrawn.
                nom = Main_ShowOpen("#-501# (" & nom & ")" & "|*." & nom, nom, 87, "", dSTANDARD, "", False, False)
                If nom > "" Then
                    OPTGRA_Load(nom, 999)
                    redess()
                End If
            Case "OUVRIR.RTF"
                ' During a macro run, the name comes from MacroSaisieNomFic rather than a dialog,
                ' and it is also passed to his.
                If macrorun() Then
                    nom = MacroSaisieNomFic("")
                Else
                    nom = Main_ShowOpen("Notes|*.RTF", "RTF", "", "", "", "", False, False)
                End If
                If nom > "" Then
                    If macrorun() Then his(nom, False)
                    OpenNoteRTF(nom)
                End If
            Case "TAB_ATT"
                VB6.ShowForm(BL_Tab_Att, 1)
            Case "TAB_CHA"
                VB6.ShowForm(BL_Tab_cas, 1)
            Case "TAB_CMB"
                VB6.ShowForm(ML_Tab_cmb, 1)
            Case "TAB_CBA"
                VB6.ShowForm(Tab_CmbAuto, 1)
            Case "TAB_TYJ"
                VB6.ShowForm(BL_Tab_tyJ, 1)
            Case "TAB_FIC"
                VB6.ShowForm(MJ_tab_fic, 1)
                ' After MJ_tab_fic closes, TabFic_FileToOpen may name a file to load through
                ' lec_fic; an empty value loads nothing.
                nom = TabFic_FileToOpen
                If nom > "" Then GoTo lec_fic
            Case "UNITES_EDITION"
                ' UNITES_EDITION, BL06_PROP, BL07_PROP, FICDEF and the BAR commands set
                ' OuvreOnglet themselves, overriding any "/n" suffix.
                OuvreOnglet = 2
                VB6.ShowForm(RTF_Options, 1)
            Case "OPT_CALCUL"
                VB6.ShowForm(Bl_OPT_CALCUL, 1)
            Case "BL05_PROP"
                VB6.ShowForm(BL05, 1)
            Case "BL06_PROP"
                OuvreOnglet = -1
                VB6.ShowForm(BL06, 1)
            Case "BL07_PROP"
                OuvreOnglet = -1
                VB6.ShowForm(BL07, 1)
            Case "BL09_PROP"
                VB6.ShowForm(BL09, 1)
            Case "EFF"
                ' For an enc attachment, tra keeps its side only while that side's height is
                ' non-zero; otherwise it is chosen again. With both sides present, D wins because
                ' it is tested last. When neither side has height, no form opens.
                Select Case ATT_typ
                    Case e_TypAtt.typatt_enc
                        Select Case tra
                            Case "G"
                                If trag.h = 0 Then tra = ""
                            Case "D"
                                If trad.h = 0 Then tra = ""
                        End Select
                        If tra = "" Then
                            If trag.h > 0 Then tra = "G"
                            If trad.h > 0 Then tra = "D"
                        End If
                        If tra > "" Then
                            VB6.ShowForm(BL_CHA2, 1)
                        End If
                    Case e_TypAtt.TypAtt_Pied_TubeRect, e_TypAtt.TypAtt_Pied_TubeCirc_PLA, e_TypAtt.TypAtt_Pied_TubeCirc_BRD
                        VB6.ShowForm(BL_REA3D, 1)
                    Case Else
                        ' For the three types with diagonals, ML_val(1) gets their diagonal count
                        ' before BL_CHA2 opens; for other types ML_val(1) keeps its previous
                        ' value.
                        Select Case ATT_typ
                            Case e_TypAtt.TypAtt_TubeSoudure
                                ML_val(1) = Att11.nbdiag
                            Case e_TypAtt.TypAtt_Tube
                                ML_val(1) = don5.nbre_diag
                            Case e_TypAtt.TypAtt_CornGousset
                                ML_val(1) = Att04.nbre_diag
                        End Select
                        VB6.ShowForm(BL_CHA2, 1)

                End Select
                ' Recalculation follows the edit only when AutoVerif is set for the current type;
                ' the drawing is redrawn either way.
                If OptAffAtt(ATT_typ).AutoVerif Then ATT_Calcul()
                redess()
            Case "EFFORTS_MEMB"
                ' Unlike EFF, which may load a diagonal count, this case sets ML_val(1) to 0
                ' before BL_CHA2 opens.
                ML_val(1) = 0
                VB6.ShowForm(BL_CHA2, 1)
                If OptAffAtt(ATT_typ).AutoVerif Then ATT_Calcul()
                redess()

            Case "BL3_ATT"
                VB6.ShowForm(BL03, 1)
                redess()
            Case "BL03_BAR"
                OuvreOnglet = 4
                VB6.ShowForm(BL03, 1)
            Case "BL04_BAR"
                VB6.ShowForm(BL04, 1)
            Case "BL11_BAR"
                OuvreOnglet = 1
                VB6.ShowForm(BL11, 1)

            Case "CREA_NOE_L_CVT"
                BL4_Init(e04_prim_type.BL4_prim_poteau, 0)
                ' OpenData_OnMnuNew decides whether a newly created or loaded attachment is
                ' followed by its property form, here and in the similar cases below.
                If OpenData_OnMnuNew Then VB6.ShowForm(BL04, 1)

            Case "CREA_TUB_GOUSSET", "BL10.NOUVEAU.DEFAUT"

                ' BL10 data is initialised and then calculated with BL10_calcul before the first
                ' redraw.
                BL10_Init(False)
                BL10_calcul(Nothing)
                redess()
                If OpenData_OnMnuNew Then VB6.ShowForm(BL10, 1)


            Case "CREA_TUB_BRIDE"
                ' The flanged tube starts from BL5_Init with 4 as its first argument. It switches
                ' diagonals to local angle mode and keeps one diagonal at angle -90 before
                ' calculating.
                BL5_Init(4, e5_typatt.e5_att_plat_faitage, False, True)
                don5.mode_angle_diag = e_mode_angle.angle_local
                don5.diag(1).angle = -90
                don5.nbre_diag = 1
                BL05_calcul(Nothing)
                redess()
                If OpenData_OnMnuNew Then VB6.ShowForm(BL05, 1)

            Case "CREA_TUB_FAITAGE"

                ' Tube_Load_DefaultFile_gosub is tried first, with index 4 here and 3 for
                ' CREA_TUB_POT. Only when hasc reports no data does BL5_Init build defaults,
                ' followed by BL05_calcul.
                Call Tube_Load_DefaultFile_gosub(hasc, 4)

                If Not hasc Then
                    BL5_Init(1, e5_typatt.e5_att_plat_faitage, True, True)
                    BL05_calcul(Nothing)
                End If
                redess()
                If OpenData_OnMnuNew Then VB6.ShowForm(BL05, 1)

            Case "CREA_TUB_POT"

                Call Tube_Load_DefaultFile_gosub(hasc, 3)
                If Not hasc Then
                    BL5_Init(1, e5_typatt.e5_att_plat_poteau, True, True)
                    BL05_calcul(Nothing)
                End If
                redess()
                If OpenData_OnMnuNew Then VB6.ShowForm(BL05, 1)

            Case "CREA_NOE_TUB_I"
                ' The three node commands differ only in the section form passed to BL11_Init:
                ' formI, formk or FORMO.
                BL11_Init(e_form_sec.formI)
                BL11_calcul()
                redess()
                If OpenData_OnMnuNew Then VB6.ShowForm(BL11, 1)
            Case "CREA_NOE_TUB_R"
                BL11_Init(e_form_sec.formk)
                BL11_calcul()
                redess()
                If OpenData_OnMnuNew Then VB6.ShowForm(BL11, 1)
            Case "CREA_NOE_TUB_O"
                BL11_Init(e_form_sec.FORMO)
                BL11_calcul()
                redess()
                If OpenData_OnMnuNew Then VB6.ShowForm(BL11, 1)

            Case "CREA_NOE_L_MEMB_INF"
                BL4_Init(e04_prim_type.BL4_prim_membrure, 1)
                If OpenData_OnMnuNew Then VB6.ShowForm(BL04, 1)

            Case "FICDEF"
                OuvreOnglet = 4
                VB6.ShowForm(FIC_DEFAUT, 1)
            Case "VALDEF"
                OuvreOnglet = -1
                VB6.ShowForm(VAL_DEFAUT, 1)
            Case "AFFICHER_PEN"
                VB6.ShowForm(Cfg_Couleurs, 1)
            Case "QUIT.CALCUL"
                ' Closes the enc form, or for a pied with assUTI set, saves through BL02_SaveUTI.
                ' sys(20) is cleared in every case, so the PROP rewrite above can apply again.
                Select Case ATT_typ
                    Case e_TypAtt.typatt_enc
                        Encas_Main_Form.Close()
                    Case e_TypAtt.typatt_pied
                        If assUTI > "" Then BL02_SaveUTI()
                End Select
                sys(20) = 0
            Case "TRACER"
                MLgraph(e_Periph_graph.graph_impr, "")
            Case "OUVRE.EDITION.DER"

                ' Dir returns an empty string when the path does not exist, which stops the case
                ' before EDITION opens.
                NomFicEdit = NomFicPrinter
                If Dir(NomFicEdit) = "" Then
                    MsgBox("Il n'y a pas de note de calcul précédente")
                    Exit Select
                End If
                VB6.ShowForm(EDITION, 1)
            Case "EXPORT.DXF"
                nom = Main_ShowSaveDXF("")
                If nom > "" Then
                    MLgraph(e_Periph_graph.graph_fic_dxf, nom)

                End If
            Case "EXPORT.HGL"
                nom = ""
                With dia1Save
                    .InitialDirectory = disc
                    .DefaultExt = "HGL"
                    .Filter = "Fichier format HPGL|*.HGL"
                    .FileName = ficref
                    ' Removing the handler before adding it keeps exactly one FileOk subscription,
                    ' however often this case runs.
                    RemoveHandler .FileOk, AddressOf HandleSaveDialogSaveClicked
                    AddHandler .FileOk, AddressOf HandleSaveDialogSaveClicked
                    ' With OverwritePrompt off, picking an existing file brings no confirmation
                    ' from the dialog itself.
                    .OverwritePrompt = False
                    .ShowDialog()
                    nom = .FileName
                End With
                If nom > "" Then
                    MLgraph(e_Periph_graph.graph_fic_hpgl, nom)
                End If

            Case "QUITTER"
                ' i holds the message number given to msgout. Confirming with OK logs out, closes
                ' all open files with FileClose and ends the process with End, so Fin is never
                ' reached.
                i = -621
                If MsgBox(msgout(i, titre_prog, "", ""), vbCritical + vbOKCancel + vbQuestion, titre_gamme_prog) = vbOK Then
                    logout()
                    FileClose()
                    End 
                End If
            Case "ED_NOTE"

                generNdcAss(1)

            Case "ENREG"
                ' nom becomes the current type's extension, for example "BLF05" for ATT_typ 5. An
                ' empty fic, or one failing StrRight(fic, nom), goes to AutoSaveBLF; otherwise
                ' SaveDATA rewrites fic.
                nom = "BLF" & VB6.Format(ATT_typ, "00")

                If fic = "" Or Not StrRight(fic, nom) Then
                    AutoSaveBLF()
                Else
                    If StrRight(fic, nom) Then
                        SaveDATA(fic)
                    Else
                        BL_SaveATTas("", False)
                    End If
                End If

            Case "ENREG_STD_BLS"
                ' Both STD saves target dSTANDARD; the second argument is True for the BLS command
                ' and False for the BLF one.
                BL_SaveATTas(dSTANDARD, True)

            Case "ENREG_STD_BLF"
                BL_SaveATTas(dSTANDARD, False)

            Case "ENREG.SOUS"
                BL_SaveATTas("", False)
            Case "OUVRE.UTI2", "OUVRE.UTI"


                nom = ""
                ' The error trap covers the dialog. Only a name whose last three characters are
                ' UTI, in any case, is opened, and On Error GoTo 0 ends the trap before the cursor
                ' is reset.
                On Error Resume Next
                With dia1Open
                    .CheckFileExists = True
                    .InitialDirectory = disc
                    .Filter = "MelodyPortique|*.UTI"
                    .ShowDialog()
                    nom = .FileName

                End With
                If UCase(Strings.Right(nom, 3)) = "UTI" Then
                    openUTI(nom)
                    redess()
                End If
                On Error GoTo 0
                SetCurrentCursor(Cursors.Default)

            Case "OUVRE.DATA"
                ' ch_loc is overwritten by ListTypeFic_gosub with the filter text that becomes
                ' dia1Open.Filter. XML, UTI and BLG entries are appended so those files can be
                ' picked too.
                ListTypeFic_gosub(ch_loc)
                ch_loc = ch_loc & "|AdvanceMétal (*.XML)|*.XML"
                ch_loc = ch_loc & "|MelodyPortique|*.UTI"
                ch_loc = ch_loc & "|Affichage|*.BLG"
                dia1Open.Filter = ch_loc
                GoTo lec_boler


            Case "OUVRE.BLF*"
                ListTypeFic_gosub(ch_loc)
                dia1Open.Filter = ch_loc
                GoTo lec_boler

            Case "OUVRE.BLF01"
                dia1Open.Filter = "Encastrements (*.BLF01)|*.BLF01|Encastrements (*.BL1)|*.BL1|Encastrements (*.BLF)|*.BLF"
                GoTo lec_boler

            Case "OUVRE.BLF02"
                ' Filter texts holding #...# markers go through MsgNum at lec_boler before the
                ' dialog shows them.
                dia1Open.Filter = "#-534# I (*.BLF02)|*.BLF02|anciens #-534# (*.BL2)|*.BL2|anciens pieds (*.RCF)|*.RCF"
                GoTo lec_boler

            Case "OUVRE.BLF03"
                dia1Open.Filter = "Attaches de plancher|*.BLF03|Ancien BL3|*.BL3"
                GoTo lec_boler
            Case "OUVRE.BLF04"
                dia1Open.Filter = "#-753#|*.BLF04|ancien BL4|*.BL4"
                GoTo lec_boler
            Case "OUVRE.BLF05"
                dia1Open.Filter = "Attaches Tubes|*.BLF05|ancien BL5|*.BL5"
                GoTo lec_boler
            Case "OUVRE.BLF06"
                dia1Open.Filter = "#-520#|*.BLF06"
                GoTo lec_boler
            Case "OUVRE.BLF07"
                dia1Open.Filter = "#-522#|*.BLF07"
                GoTo lec_boler
            Case "OUVRE.BLF08"
                dia1Open.Filter = "#-524#|*.BLF08"
                GoTo lec_boler
            Case "OUVRE.BLF09"
                dia1Open.Filter = "#-526#|*.BLF09"
                GoTo lec_boler
            Case "OUVRE.BLF10"
                dia1Open.Filter = "#-755#|*.BLF10"
                GoTo lec_boler
            Case "OUVRE.BLF11"
                dia1Open.Filter = "#-754#|*.BLF11"
                GoTo lec_boler
            Case "OUVRE.BLF12"
                dia1Open.Filter = "#-538#|*.BLF12"
                GoTo lec_boler
            Case "OUVRE.BLF13"
                dia1Open.Filter = "#-893#|*.BLF13"
                GoTo lec_boler
            Case "OUVRE.BLF14"
                dia1Open.Filter = "#-895#|*.BLF14"
                GoTo lec_boler
            Case "OUVRE.BLF15"
                dia1Open.Filter = "#42#|*.BLF15"
                GoTo lec_boler
            Case "OUVRE.BLF16"
                dia1Open.Filter = "#51#|*.BLF16"
                GoTo lec_boler
            Case "OUVRE.BLF17"
                dia1Open.Filter = "#118#|*.BLF17"
                GoTo lec_boler
            Case "OUVRE.BLF"
                dia1Open.Filter = "Encastrements (*.BLF)|*.BLF|Encastrements (*.BL1)|*.BL1"
                GoTo lec_boler
            Case "DON.TRG.GEO"
                ' tra selects which side, G or D, the shared BL_TRA and BL_CHA2 forms work on.
                tra = "G"
                VB6.ShowForm(BL_TRA, 1)
            Case "DON.TRG.CHA"

                tra = "G"
                VB6.ShowForm(BL_CHA2, 1)
            Case "DEL.TRG"
                ' A zero height is how this method treats a side as absent (see EFF and PROP), so
                ' deleting a side only clears its h and redraws.
                trag.h = 0
                redess()
            Case "DON.TRD.GEO"
                tra = "D"
                VB6.ShowForm(BL_TRA, 1)

            Case "DON.TRD.CHA"

                tra = "D"
                VB6.ShowForm(BL_CHA2, 1)
            Case "DEL.TRD"
                trad.h = 0
                redess()
            Case "OPT.AFF"
                VB6.ShowForm(OptAff_Don, 1)
            Case "PRIM.GEO", "POT.PROF", "POT.DETAIL"
                ' Pied attachments open BL02 on tab 0; every other type opens BL01_POT.
                If ATT_typ = e_TypAtt.typatt_pied Then
                    OuvreOnglet = 0
                    VB6.ShowForm(BL02, 1)
                Else
                    VB6.ShowForm(BL01_POT, 1)
                End If
            Case "BL09.NOUVEAU.DEFAUT"
                BOLERO1.init_données_prog(True, False)
                ATT_typ = e_TypAtt.TypAtt_TubeBride

                BL09_Data_Def()
                VB6.ShowForm(BL09, 1)
            Case "BL07.NOUVEAU.DEFAUT"
                BOLERO1.init_données_prog(True, False)
                ATT_typ = e_TypAtt.TypAtt_Enc_PouPou

                BL07_Data_Def()
                VB6.ShowForm(BL07, 1)

            Case "CREA_PIED.TUBR"
                BOLERO1.init_données_prog(True, False)
                ATT_typ = e_TypAtt.TypAtt_Pied_TubeRect

                BL12_Data_Def()
                ouvre_prop()

            Case "CREA_PIED.TUBCIRC.PLA"
                BOLERO1.init_données_prog(True, False)
                ATT_typ = e_TypAtt.TypAtt_Pied_TubeCirc_PLA

                BL13_Data_Def()
                ouvre_prop()
            Case "CREA_PIED.TUBCIRC.BRD"
                BOLERO1.init_données_prog(True, False)
                ATT_typ = e_TypAtt.TypAtt_Pied_TubeCirc_BRD

                BL14_Data_Def()
                ouvre_prop()

            Case "BL06.NOUVEAU.DEFAUT"
                BOLERO1.init_données_prog(True, False)
                ATT_typ = e_TypAtt.TypAtt_Eclissage

                BL06_Data_Def()
                VB6.ShowForm(BL06, 1)
            Case "POT.RAID"

                If ATT_typ = e_TypAtt.typatt_enc Then VB6.ShowForm(BL_POT_R, 1)

            Case "DON.GEN"
                Select Case ATT_typ
                    ' A welded tube opens BL11 on tab 0; every other type opens BL_GEN.
                    Case e_TypAtt.TypAtt_TubeSoudure
                        OuvreOnglet = 0
                        VB6.ShowForm(BL11, 1)
                    Case Else
                        VB6.ShowForm(BL_GEN, 1)

                End Select

            Case "ENC_POUPOU"


                ' With no default data for index 1, the built-in start is a POUPOU layout that
                ' reads the default bolt file. Both trad and trag are set up through METAL.profcar
                ' as IPE 240.
                Call Enca_Load_DefaultFile_gosub(hasc, 1)
                If Not hasc Then

                    BOLERO1.init_données_prog(True, False)
                    METAL.LireFicBou(BL1_FicBou_Defaut, False)

                    ATT_typ = e_TypAtt.typatt_enc
                    ATT_typ = e_TypAtt.typatt_enc
                    typ_enc1 = e_typ_enc1.ENC1_POUPOU
                    tdgam = "IPE"
                    tdref = 240
                    METAL.profcar(tdgam, tdref, ind, x, trad, j)
                    tggam = "IPE"
                    tgref = 240
                    METAL.profcar(tggam, tgref, ind, x, trag, j)
                End If

                BL_GRAPH.redess()
				
			Case "NOUVEAU_PIED_ART"
				
                Call Pied_Load_DefaultFile_gosub(hasc, 0)
                If Not hasc Then
                    BOLERO1.init_données_prog(True, False)
                    ATT_typ = e_TypAtt.typatt_pied
                    ' The two new-pied commands differ only in psiac, which is psiac_art or
                    ' psiac_enc; poto is set up as IPE 300.
                    BL02_module_PIEDS.psiac = BL02_module_PIEDS.psiac_art
                    pgam = "IPE"
                    pref = 300
                    METAL.profcar(pgam, pref, ind, x, poto, j)
                End If
                BL_GRAPH.redess()
                If OpenData_OnMnuNew Then VB6.ShowForm(BL02, 1)
			Case "NOUVEAU_PIED_ENC"

                Call Pied_Load_DefaultFile_gosub(hasc, 0)
                If Not hasc Then
                    BOLERO1.init_données_prog(True, False)
                    ATT_typ = e_TypAtt.typatt_pied
                    BL02_module_PIEDS.psiac = BL02_module_PIEDS.psiac_enc
                    pgam = "IPE"
                    pref = 300
                    METAL.profcar(pgam, pref, ind, x, poto, j)
                End If
                BL_GRAPH.redess()
                If OpenData_OnMnuNew Then VB6.ShowForm(BL02, 1)

            Case "ENC_POUPOT"


                ' POUPOT and POTPOU use default indices 0 and 2 and differ only in typ_enc1. Both
                ' set up poto as IPE 300 and trad as IPE 240, and do not set trag.
                Call Enca_Load_DefaultFile_gosub(hasc, 0)

                If Not hasc Then

                    BOLERO1.init_données_prog(True, False)
                    METAL.LireFicBou(BL1_FicBou_Defaut, False)

                    ATT_typ = e_TypAtt.typatt_enc
                    typ_enc1 = e_typ_enc1.ENC1_POUPOT
                    pgam = "IPE"
                    pref = 300
                    METAL.profcar(pgam, pref, ind, x, poto, j)
                    tdgam = "IPE"
                    tdref = 240
                    METAL.profcar(tdgam, tdref, ind, x, trad, j)
                End If
                BL_GRAPH.redess()



            Case "ENC_POTPOU"

                Call Enca_Load_DefaultFile_gosub(hasc, 2)

                If Not hasc Then

                    BOLERO1.init_données_prog(True, False)
                    METAL.LireFicBou(BL1_FicBou_Defaut, False)

                    ATT_typ = e_TypAtt.typatt_enc
                    typ_enc1 = e_typ_enc1.ENC1_POTPOU
                    pgam = "IPE"
                    pref = 300
                    METAL.profcar(pgam, pref, ind, x, poto, j)
                    tdgam = "IPE"
                    tdref = 240
                    METAL.profcar(tdgam, tdref, ind, x, trad, j)
                End If
                BL_GRAPH.redess()

            Case "ART_POUPOU"


                ' Both ART commands set TypAtt_Art_Corn and differ only in the object kind passed
                ' to BL03_init; BL03 then opens on tab 4.
                ATT_typ = e_TypAtt.TypAtt_Art_Corn
                BL03_init(TypObjetML.typobjpou, False)
                BL_GRAPH.redess()


                If OpenData_OnMnuNew Then
                    OuvreOnglet = 4
                    VB6.ShowForm(BL03, 1)
                End If
            Case "ART_POUPOT"

                ATT_typ = e_TypAtt.TypAtt_Art_Corn
                BL03_init(TypObjetML.typobjPOt, False)
                BL_GRAPH.redess()

                If OpenData_OnMnuNew Then
                    OuvreOnglet = 4
                    VB6.ShowForm(BL03, 1)
                End If
            Case "CALCUL.PIED"
                ReTestHasp()
                tra = "P"
                ' With tra set to "P", the current data is written to CAL_PIED.DER in dtrv before
                ' BLcalcul(False) runs and BL02 opens.
                y = dtrv & "CAL_PIED.DER"
                SaveDATA(y)
                BLcalcul(False)
                VB6.ShowForm(BL02, 1)

            Case "CALCUL.ASS"
                ReTestHasp()
                ' A serie of 999 or below zero blocks the calculation with a message. Otherwise
                ' only the PouPou, CornGousset and Tube types have a calculation here; other types
                ' do nothing.
                If serie = 999 Or serie < 0 Then
                    MsgBox("option <Attaches Portiques> absente, veuillez contacter votre revendeur")
                Else


                    Select Case ATT_typ
                        Case e_TypAtt.TypAtt_Enc_PouPou
                            BL07_calcul()
                            BL_GRAPH.redess()
                            If OpenData_OnMnuNew Then VB6.ShowForm(BL07, 1)
                        Case e_TypAtt.TypAtt_CornGousset
                            BL04_calcul()
                            BL_GRAPH.redess()
                            If OpenData_OnMnuNew Then VB6.ShowForm(BL04, 1)
                        Case e_TypAtt.TypAtt_Tube
                            BL05_calcul(Nothing)
                            BL_GRAPH.redess()
                            If OpenData_OnMnuNew Then VB6.ShowForm(BL05, 1)
                    End Select
                End If
            Case "CALCUL.G"
                BL1_TestCalcul_PouG_Pot()
            Case "CALCUL.D"
                BL1_TestCalcul_PouD_Pot()
            Case Else

                ' The ExecCmd_* handlers are tried in turn, and the first that returns True ends
                ' the chain. Remaining commands are routed by their AFFICHER_ or EDITER_ prefix,
                ' or else to cmdcmn.
                If ExecCmd_mnuSupTech(c) Then
                ElseIf ExecCmd_mnuConsult(c) Then
                ElseIf ExecCmd_mnuEC3(c) Then
                ElseIf wStrLeft(c, "AFFICHER_") Then
                    xcmd_PROPDISP(c, ATT_typ)
                ElseIf wStrLeft(c, "EDITER_") Then
                    ' note de calcul
                    xcmd_NOTE(c, ATT_typ)
                Else
                    cmdcmn(c)
                End If
        End Select
        ' Jumping to Fin skips the dialog and loader sections, which only the GoTo paths reach.
        GoTo Fin

' The shared open dialog for the OUVRE.* commands passes the filter chosen by the case through
' MsgNum and starts in disc. Errors are ignored from here on, and an empty name skips loading and
' goes straight to TraiteErr.
lec_boler: 
        With dia1Open
            .Filter = MsgNum(.Filter, False)
            .InitialDirectory = disc
            On Error Resume Next
            .CheckFileExists = True
            .ShowDialog()
            nom = .FileName
        End With
        If nom = "" Then GoTo TraiteErr

' lec_fic is reached from the dialog, or directly by the STD, DER.ATT and TAB_FIC paths with nom
' already set.
lec_fic: 

        ' ch_loc receives from DecompNomFic the part of nom that the Select matches against
        ' extensions. Names such as BL1, BL2, RCF, BL3, BL4 and BL5 share loaders with their
        ' matching BLFxx cases.
        DecompNomFic(nom, "", "", "", ch_loc)

        'ouvre le modèle lincé

        Select Case UCase(ch_loc)

            Case "XML"
                Liaison_AdvanceMétal(nom)
            Case "BLG"
                OPTGRA_Load(nom, 999)
                redess()
            Case "BL1", "BLF", "BLF01"

                BL01_Load(nom, True)

                ' BL01 data is converted to BL07, calculated, reframed and shown non-modally with
                ' Show, but only when test_Open01by07 returns True.
                If test_Open01by07() Then

                    BL01_to_BL07()
                    BL07_calcul()
                    recadre()
                    BL07.Show()

                End If

            Case "BL2", "RCF", "BLF02"
                BL02_Load(nom, True, False, False)
                If OpenData_OnMnuNew Then
                    redess()
                    VB6.ShowForm(BL02, 1)
                End If

			Case "BL3", "BLF03"
                BL03_Load(nom, True, False, False)
                If OpenData_OnMnuNew Then
                    redess()
                    VB6.ShowForm(BL03, 1)
                End If
            Case "BL4", "BLF04"
                BL04_load(nom, True, False, False)
                If OpenData_OnMnuNew Then
                    redess()
                    VB6.ShowForm(BL04, 1)
                End If
            Case "BL5", "BLF05"
                BL05_Load(nom, True, False)
                If OpenData_OnMnuNew Then
                    redess()
                    VB6.ShowForm(BL05, 1)
                End If
            Case "BLF06"
                BL06_load(nom, True, False, False)
                If OpenData_OnMnuNew Then
                    redess()
                    VB6.ShowForm(BL06, 1)
                End If
            Case "BLF07"

                BL07_Load(nom, True, False, False)

                ' A BLF07 file is reframed and redrawn whether or not its form opens.
                recadre()
                redess()
                If OpenData_OnMnuNew Then VB6.ShowForm(BL07, 1)

            Case "BLF08"
                MsgBox("à faire")
            Case "BLF09"

                BL09_Load(nom, True, False, False)
                If OpenData_OnMnuNew Then
                    redess()

                    VB6.ShowForm(BL09, 1)
                End If
            Case "BLF10"
                BL10_Load(nom, True, False, False)
                If OpenData_OnMnuNew Then
                    redess()
                    VB6.ShowForm(BL10, 1)
                End If

            Case "BLF11"

                BL11_Load(nom, True, False, False)
                If OpenData_OnMnuNew Then
                    redess()
                    VB6.ShowForm(BL11, 1)
                End If
            Case "BLF12"
                BL12_Load(nom, True, False, False)
                If OpenData_OnMnuNew Then
                    redess()
                    VB6.ShowForm(BL12, 1)
                End If
            Case "BLF13"
                BL13_Load(nom, True, False, False)
                If OpenData_OnMnuNew Then
                    redess()
                    VB6.ShowForm(BL13, 1)
                End If
            Case "BLF14"
                BL14_Load(nom, True, False, False)
                If OpenData_OnMnuNew Then
                    redess()
                    MsgBox("à faire: BL14.Show MODAL")
                End If
            Case "BLF15"
                BL15_Load(nom)
                If OpenData_OnMnuNew Then
                    redess()
                    VB6.ShowForm(BL15, 1)
                End If
            Case "BLF16"
                BL16_Load(nom)
                If OpenData_OnMnuNew Then
                    redess()
                    VB6.ShowForm(BL16, 1)
                End If
            Case "BLF17"
                BL17_Module.BL17_Load(nom)
                If OpenData_OnMnuNew Then
                    redess()
                    VB6.ShowForm(BL17, 1)
                End If

            Case "UTI"
                openUTI(nom)

        End Select
        ' The drawing is refreshed again after the extension Select, including for an extension
        ' that matched no Case.
        redess()

TraiteErr: 
        ' On Error GoTo 0 ends any Resume Next trap set by a dialog before the cursor is reset.
        On Error GoTo 0
        SetCurrentCursor(Cursors.Default)
        GoTo Fin

Fin: 
        ' refreshmnu runs for every path except those that leave through Exit Sub or End.
        refreshmnu()
    End Sub
	
End Class
