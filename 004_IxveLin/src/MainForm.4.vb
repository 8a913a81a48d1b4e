Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.Win32
Partial Friend Class MainForm
    Inherits System.Windows.Forms.Form
#Region "Traitement des commandes Attache "
	''' <summary>
	''' Dispatches one menu or toolbar command. c is ByRef and is changed here. A "/n" suffix is cut
	''' off, and "PROP" may be rewritten to "CALCUL.G" or "CALCUL.D", so the caller sees the reduced
	''' command afterwards.
	''' </summary>
	Private Sub cmd(ByRef c As String)
		Const proc As String = "cmd"
		
		'---- mémorise LA COMMANDE DANS L'ARBORESCENCE du Menu rétroactif
        Dim d_fich, n_fich, e_fich, nomfich, f_fic As String
		Dim n_OPT As Short
		Dim T0 As Short
		Dim nomficSav, prefix As String
        Dim impo_BLF As Boolean
        Dim c_o As String 'Sauvegarde de 'c' pour tester la commande OUVRE.STD
		Dim LstTyp_Fichiers As Short
        Dim ax As Short
        Dim ay As METAL.Tcar
        Dim sd As Short
		' Runs with the raw command, before the "/" suffix is removed below.
		his(c, False, False)
		
		'---------------- DEBUT DES TESTS SUR les caractères "/" --------------------
		'******* recherche LE CARACTERE "/"
        c_o = c
		T0 = InStr(c, "/")
        If 0 < T0 Then
            ' Text after the first "/" sets OuvreOnglet, so "BL07_PROP/3" gives OuvreOnglet = 3
            ' and c = "BL07_PROP". Val stops at the first non-digit and yields 0 when there are no
            ' digits. CShort throws on a value beyond the Short range. Cases below that assign
            ' OuvreOnglet themselves replace this value.
            OuvreOnglet = CShort(Val(Mid(c, T0 + 1)))
            c = VB.Left(c, T0 - 1)
        End If

        '---------------- FIN DES TESTS SUR le caractère "/" --------------------

        ' STANDARD:
        If wStrLeft(c_o, "STD") Then
            LstTyp_Fichiers = CShort(Val(c_o)) 'Numéro de type de fichier dans la liste des standards
            ' The bounds 1 to 30 guard the OptAffAtt and nFicStd lookups. On any failed check, c
            ' is left unchanged and goes through the Select below, ending in Case Else.
            If LstTyp_Fichiers < 1 Or LstTyp_Fichiers > 30 Then GoTo Testcmnd_End
            If CMN_PTQ_ATT.OptAffAtt(LstTyp_Fichiers).exist = False Then GoTo Testcmnd_End
            n_OPT = StrRight_Int(c_o)
            ' n_OPT must lie between 1 and the count of standard files for this type. The chosen
            ' file is opened straight from dSTANDARD, with no dialog.
            If 0 < n_OPT And n_OPT <= nFicStd(LstTyp_Fichiers) Then
                f_fic = dSTANDARD & LstFicStd(LstTyp_Fichiers, n_OPT)

                ' Jumps past the command Select, so refreshmnu then runs at OpenDataEnd instead of
                ' at the end of the Select.
                GoTo OpenData2 '1
            End If
            GoTo Testcmnd_End

        ElseIf UCase(c_o) = "PROP" Then
            LstTyp_Fichiers = CShort(ATT_typ)
            If LstTyp_Fichiers < 1 Or LstTyp_Fichiers > 30 Then GoTo Testcmnd_End
            If CMN_PTQ_ATT.OptAffAtt(LstTyp_Fichiers).exist = False Then GoTo Testcmnd_End
            ' For the two encastrement types with sys(20) = 0, c is rewritten so the Select runs a
            ' forced calculation. The left side is used when the left beam has a height and
            ' typ_enc1 is POTPOU, otherwise the right side when the right beam has a height. When
            ' neither applies, or for other types after ATT_Show, c stays "PROP" and reaches Case
            ' Else.
            Select Case CMN_PTQ_ATT.ATT_typ
                Case e_JType.Enc_PouPot, e_JType.enc
                    If sys(20) = 0 Then
                        If 0 < trag.h And (typ_enc1 = e_typ_enc1.POTPOU) Then
                            c = "CALCUL.G"
                        ElseIf 0 < trad.h Then
                            c = "CALCUL.D"
                        End If
                    End If
                Case Else
                    ATT_Show()
            End Select
        End If
Testcmnd_End:
        ' -----------------------------------------------------
        Select Case UCase(c) 'Interception de toutes les commandes directes
			Case "LST_SHORTS" 'Affichage HELP des RACCOURCIS Clavier
				CHM("/ATT_Shortkeys.htm", "")
			Case "TAB_FNT" 
				MX_tab_Fnt.ShowDialog(Me)
			Case "TAB_PEN" 
				MX_tab_Pen.ShowDialog(Me)
			Case "ENREG_UTI" 
				' Exit Sub here skips refreshmnu at the end of the procedure.
				If ATT_typ = e_JType.Aucun Then Exit Sub 'AUCUN 'fic pas defini
				If ficlia > "" Then
					' When ficlia names a missing file, nothing is saved and no message is shown.
					' The message appears only for an empty ficlia.
					If FichierExiste(ficlia, True) Then
                        ' The isolated encastrement form is closed before saving.
                        If sys(20) = 1 And ATT_typ = e_JType.enc Then Call Encas_Main_Form.Close() 'Ferme le form de l'encastrement si isolé
                        BL_SaveUTI()
						openUTI(ficlia)
                        Exit Sub
					End If
				Else
					affmsg(119, "", "", "", "")
				End If
			Case "TOOL|PLAQ_NMM" 
				' The order is reset first, then set the type, then fill its defaults, then show
				' the dialog. The other NOUVEAU and CREA_PIED cases keep the same order.
				init_données_prog(True, False)
				CMN_PTQ_ATT.ATT_typ = e_JType.Tool_PlaqNyMxMy
				BL15_Data_Def()
				BL15.ShowDialog(Me)

			Case "TOOL|GRPBOU_CIS" 
				init_données_prog(True, False)
				CMN_PTQ_ATT.ATT_typ = e_JType.Tool_GrpBou_Cis
				BL16_Data_Def()
				BL16.ShowDialog(Me)
			Case "TOOL|PLAQ_EFP" 
				BL92_PLAQ_EFP.ShowDialog(Me)
			Case "TOOL|BOU_VERIF" 
				BL93_VerifBOU.ShowDialog(Me)
			Case "TOOL|PLAQ_PRS" 
				BL94_PLAQ_PRS.ShowDialog(Me)
			Case "TOOL|TIG_VERIF" 
				BL95_VerifTIG.ShowDialog(Me)
			Case "TOOL|BCH_VERIF" 
				BL96_VerifBCH.ShowDialog(Me)
            Case "OUVRE.TPL"
                BL_LOAD_TPL()

			Case "DER.ATT" 
                ' The newest *.BLF* file in disc is opened. When none is found, nothing happens.
                f_fic = FichierPlusRécent(disc, "*.BLF*")
                If f_fic > "" Then
                    GoTo OpenData2 '2
                End If

            Case "ENVIRON"
                ENVIRONT.ShowDialog(Me)
			Case "SAVE_XST" 
				ATT_SaveXST()
			Case "BL_UTI_FICDEF"
                BL_UTI_FICDEF.ShowDialog(Me)

			Case "BL07_IMPORT_BL01" 
				'Lit les différents encastrements 'et les convertit en encastrement Pou/Pou
                dia1Open.Filter = "Encastrements (*.BLF01)|*.BLF01|Encastrements (*.BL1)|*.BL1|Encastrements (*.BLF)|*.BLF"
                With dia1Open
                    .Filter = MsgNum((.Filter), False)
                    .InitialDirectory = disc
                    ' Error skipping stays active for the rest of this procedure, so failures in
                    ' the load and conversion below are passed over without a message.
                    On Error Resume Next
                    .CheckFileExists = True
                    If .ShowDialog(Me) = DialogResult.OK Then nomfich = .FileName Else nomfich = ""
                End With

                If nomfich > "" Then
                    BL01_Load(nomfich, True)
                    BL01_to_BL07()
                    Call recadre()
                    redess()
                    If OpenData_OnMnuNew Then
                        BL07.ShowDialog(Me)
                    End If
                End If

			Case "CHG.DISC" 
				ChgDISC()
			Case "CHG_EXTENSIONS" 
				CHG_EXTENSIONS()
			Case "OUVRE.APPLIC_STD", "OUVRE.APPLIC", "CREA.APPLIC" 
				cmdAPPLIC(c)

            Case "EC3.PAROI_INTERIEURE"
                BL_EC3_Paroi_Intérieure.ShowDialog(Me)
            Case "EC3.PAROI_CONSOLE"
                BL_EC3_Paroi_Console.ShowDialog(Me)
            Case "EC3.CAR.PRS"
                'Gestion de la Form des sections : PROFILS REPARTIS - PRESSION
                BL17.ShowDialog(Me)

            Case "EC3.CAR.SEC"
                'Gestion du calcul des caractéristiques aéraulique & des sections
                OutilsEC3_CarSection()
            Case "VISION"
                Export_Vision()
			Case "OPT_EXPORT_CAD" 
				OPT_EXPORT_CAD.ShowDialog(Me)
			Case "AFFICHER_SAVE" 
				If ATT_typ = e_JType.Aucun Then Exit Sub 'AUCUN 'fic pas defini
				' This is the per-type display file extension, so ATT_typ 7 gives "BLG07".
				prefix = "BLG" & VB6.Format(ATT_typ, "00")
				nomficSav = Main_ShowSave("", "#-501# (" & prefix & ")|*." & prefix, prefix, CStr(88), dSTANDARD)
				If nomficSav > "" Then
                    BL_GRAPH.OPTGRA_save(nomficSav, False, True)
                End If
			Case "AFFICHER_LOAD" 
				If ATT_typ = e_JType.Aucun Then Exit Sub 'AUCUN 'fic pas defini
                ATT_OPTGRA_Load(ATT_typ)
            Case "OUVRIR.RTF" 'OUVRE LE FICHIER RTF ASSOCIE.....
				' In a macro run, the file name comes from the macro instead of a dialog, and it
				' is passed to his as well.
				If macrorun() Then
					e_fich = cmn_ml_jv.MacroSaisieNomFic("")
				Else
					e_fich = Main_ShowOpen("Notes|*.RTF", "RTF", "", "", "", "", False, False)
				End If
				If e_fich > "" Then
					If macrorun() Then
						his(e_fich, False, False)
					End If
					OpenNoteRTF(e_fich)
				End If
			Case "TAB_ATT" 'Affiche le tableau de choix d'affaire et d'attache
                BL_Tab_Att.ShowDialog(Me)
			Case "TAB_CHA" 'Affiche la Form des CHARGES
				BL_Tab_cas.ShowDialog(Me)
			Case "TAB_CMB" 'Affiche la Form de choix de la combinaison
				ML_Tab_cmb.ShowDialog(Me)
			Case "TAB_CBA"
                Tab_CmbAuto.ShowDialog(Me)
            Case "TAB_TYJ" 'Affiche la Form des choix de types de joints
                BL_Tab_tyJ.ShowDialog(Me)
			Case "TAB_FIC" 'Affiche la Form des choix des fichiers
				MJ_tab_fic.ShowDialog(Me)
				' TabFic_FileToOpen is filled by the file table dialog. An empty value means there
				' is nothing to open.
				f_fic = TabFic_FileToOpen 'Contient le nom du fichier à ouvrir suite aux commandes dans FRMTabfic
				If f_fic > "" Then
					GoTo OpenData2 '3
				End If
			Case "UNITES_EDITION" 'Affiche la Form des options d'unités et d'édition
				OuvreOnglet = 2
				RTF_Options.ShowDialog(Me)
            Case "OPT_CALCUL" 'Affiche la Form des options de calcul
                Bl_OPT_CALCUL.ShowDialog(Me)
			Case "BL05_PROP"
				BL05.ShowDialog(Me)
			Case "BL06_PROP"
				' OuvreOnglet is set before each of these dialogs opens, replacing any value taken
				' from a "/" suffix.
				OuvreOnglet = -1
				BL06.ShowDialog(Me)
			Case "BL07_PROP"
                OuvreOnglet = -1
                BL07.ShowDialog(Me)
            Case "BL09_PROP"
                BL09.ShowDialog(Me)
            Case "EFF" 'Affichage des efforts
				Select Case ATT_typ
					Case e_JType.enc 'Encastrement
                        ' The selected side is dropped when its beam height is 0. When no side is
                        ' left selected, the right side wins if both exist, since its test runs
                        ' second. The loads dialog opens only when a side with a height above 0
                        ' was found.
                        Select Case tra
                            Case "G"
                                If trag.h = 0 Then tra = ""
                            Case "D"
                                If trad.h = 0 Then tra = ""
                        End Select
                        If tra = "" Then
                            If 0 < trag.h Then
                                tra = "G"
                            End If
                            If 0 < trad.h Then
                                tra = "D"
                            End If

                        End If
                        If tra > "" Then BL_CHA2.ShowDialog(Me)
					Case e_JType.Base_RectTube, e_JType.Pied_TubeCirc_PLA, e_JType.Pied_TubeCirc_BRD 'Bases tubes
                        BL_REA3D.ShowDialog(Me)
                    Case Else
                        Select Case ATT_typ
                            Case e_JType.TubeSoudure
                                ' ML_val(1) carries the diagonal count of the current type into
                                ' the loads dialog.
                                ML_val(1) = Att11.nbdiag
                            Case e_JType.Tube
                                ML_val(1) = don5.nbre_diag
                            Case e_JType.AngleGusset
                                ML_val(1) = Att04.nbre_diag
                        End Select
                        BL_CHA2.ShowDialog(Me)
				End Select
				' When AutoVerif is set for the type, the check reruns right after the loads are
				' edited, before the redraw.
				If OptAffAtt(ATT_typ).AutoVerif Then
					ATT_Calcul()
				End If
				redess()
			Case "EFFORTS_MEMB" 'Efforts dans les membrures
				'charges
				'•  C1 Charges permanentes de la couverture, du bardage,
				'•  C2 Charges d’exploitation sur couverture
				'•  C3 Charges climatiques (vent)
				'ML_val(1) est mis à 0 ... ce qui ne devrait affecter que le sol
				ML_val(1) = 0
				BL_CHA2.ShowDialog(Me)
				If OptAffAtt(ATT_typ).AutoVerif Then
					ATT_Calcul()
				End If
				redess()
			Case "BL3_ATT" 'Assemblage du module BL3 --- --- --- --- ---
				BL03.ShowDialog(Me)
				redess()
			Case "BL03_BAR"
				OuvreOnglet = 4
				BL03.ShowDialog(Me)
			Case "BL04_BAR"
				BL04.ShowDialog(Me)
            Case "BL11_BAR"
                OuvreOnglet = 1
                BL11.ShowDialog(Me)
			Case "CREA_NOE_L_CVT" 'Crée un angle avec les paramètres par défaut
                BL4_Init(e04_prim_type.poteau, 0)
                If OpenData_OnMnuNew Then
                    BL04.ShowDialog(Me)
                End If
			Case "CREA_TUB_GOUSSET", "BL10.NOUVEAU.DEFAUT"
                BL10_Init(False)
                ' The calculation runs before redess, so the drawing shows the computed default
                ' connection. The other CREA_ cases keep the same order.
                BL10_calcul(Nothing) : redess()
                If OpenData_OnMnuNew Then BL10.ShowDialog(Me)
			Case "CREA_TUB_BRIDE"
                BL5_Init(4, e5_typatt.e5_att_plat_faitage, False, True)
                don5.mode_angle_diag = e_mode_angle.local
                ' The default tube has one diagonal at -90 in local angle mode.
                don5.diag(1).angle = -90
                don5.nbre_diag = 1
                BL05_calcul(Nothing)
                redess()
                If OpenData_OnMnuNew Then BL05.ShowDialog(Me)
            Case "CREA_TUB_FAITAGE"
                ' impo_BLF comes back True when a default file was imported. The built-in defaults
                ' and the calculation run only otherwise.
                Call Tube_Load_DefaultFile_gosub(impo_BLF, 4)
                If Not impo_BLF Then
                    BL5_Init(1, e5_typatt.e5_att_plat_faitage, True, True)
                    BL05_calcul(Nothing)
                End If
                redess()
                If OpenData_OnMnuNew Then BL05.ShowDialog(Me)
            Case "CREA_TUB_POT"
                Call Tube_Load_DefaultFile_gosub(impo_BLF, 3)
                If Not impo_BLF Then
                    BL5_Init(1, e5_typatt.e5_att_plat_poteau, True, True)
                    BL05_calcul(Nothing)
                End If
                redess()
                If OpenData_OnMnuNew Then BL05.ShowDialog(Me)
            Case "CREA_NOE_TUB_I"
                BL11_Init(e_SectionForm.I) : BL11_calcul() : redess()
                If OpenData_OnMnuNew Then BL11.ShowDialog(Me)
            Case "CREA_NOE_TUB_R"
                BL11_Init(e_SectionForm.K) : BL11_calcul() : redess()
                If OpenData_OnMnuNew Then BL11.ShowDialog(Me)
            Case "CREA_NOE_TUB_O"
                BL11_Init(e_SectionForm.O) : BL11_calcul() : redess()
                If OpenData_OnMnuNew Then BL11.ShowDialog(Me)
            Case "CREA_NOE_L_MEMB_INF" 'Le module ATT04 sert à deux choses:
                'Le calcul des aciers comprimés des pannes
                'Le calcul des attaches des Angles d'échantignolles
                BL4_Init(e04_prim_type.membrure, 1)
                If OpenData_OnMnuNew Then BL04.ShowDialog(Me)
            Case "FICDEF" 'Affiche la Form contenant le nom du fichier des profiles attachés
                OuvreOnglet = 4
                FIC_DEFAUT.ShowDialog(Me)
            Case "VALDEF" 'Affiche une Form pour modifier les valeurs par défaut de la Form attachée
                OuvreOnglet = -1
                VAL_DEFAUT.ShowDialog(Me)

            Case "AFFICHER_PEN" 'Change les couleurs et les styles des traits
                Cfg_Couleurs.ShowDialog(Me)
            Case "QUIT.CALCUL" 'Quitter le calcul
                Select Case ATT_typ
                    Case e_JType.enc 'Encastrement
                        If Encas_Main_Form IsNot Nothing Then Encas_Main_Form.Close()
                    Case e_JType.Base_Isection
                        ' The UTI file is saved only when assUTI is set.
                        If assUTI > "" Then BL02_SaveUTI()
                End Select
                ' sys(20) is reset for every type, not just the two handled above.
                sys(20) = 0
            Case "REDESS" 'Redessine
                redess()
            Case "TRACER" 'Tracer
                MLgraph(Global.IxveLin.GRAPH.e_Periph_graph.impr, "")
            Case "OUVRE.EDITION.DER" 'ouvre le fichier temporaire du prochain chargement
                NomFicEdit = NomFicPrinter
                ' Dir returns an empty string when the last printer file does not exist.
                If Dir(NomFicEdit) = "" Then
                    MsgBox("Il n'y a pas de note de calcul précédente")
                Else
                    EDITION.ShowDialog(Me)
                End If
			Case "EXPORT.DXF" 
				e_fich = Main_ShowSaveDXF("")
				If e_fich > "" Then
                    MLgraph(Global.IxveLin.GRAPH.e_Periph_graph.fic_dxf, e_fich)
                End If
            Case "EXPORT.HGL" 'Export .hgl
                e_fich = ""
                With dia1Save
                    .InitialDirectory = disc
                    .DefaultExt = "HGL"
                    .Filter = "Fichier format HPGL|*.HGL"
                    .FileName = ficref
                    ' Removing first keeps a single FileOk handler across repeated exports.
                    ' Removing a handler that was never added does nothing.
                    RemoveHandler .FileOk, AddressOf HandleSaveDialogSaveClicked
                    AddHandler .FileOk, AddressOf HandleSaveDialogSaveClicked
                    .OverwritePrompt = False
                    If .ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then e_fich = .FileName
                End With

                If e_fich > "" Then
                    MLgraph(Global.IxveLin.GRAPH.e_Periph_graph.fic_hpgl, e_fich)
                End If
			Case "QUITTER" 'Quitter
				' End stops the process at once, without the usual form closing events, so logout
				' and FileClose must run before it.
				If MsgBox(msgout(-621, titre_prog, "", ""), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, titre_gamme_prog) = MsgBoxResult.Ok Then
                    logout()
                    FileClose()
                    End
				End If
            Case "ED_NOTE" 'Editor simple
                generNdcAss(e_periphRTF.editor)
            Case "ENREG" 'Memorise les donnees
                ' This is the extension prefix of the current type, padded to two digits, so
                ' ATT_typ 5 gives "BLF05".
                prefix = "BLF" & VB6.Format(ATT_typ, "00")
                ' When fic is set and StrRight matches it against the current type's prefix, the
                ' file is saved in place with SaveDATA. An empty or differently typed file goes
                ' through AutoSaveBLF.
                If fic = "" Or Not StrRight(fic, prefix, False) Then
                    AutoSaveBLF()
                Else
                    If StrRight(fic, prefix, False) Then
                        SaveDATA(fic)
                    Else
                        BL_SaveATTas("", False)
                    End If

                End If
            Case "ENREG_STD_BLS" 'Memorise les donnees dans le dossier standard
                BL_SaveATTas(dSTANDARD, True)
            Case "ENREG_STD_BLF" 'Memorise les donnees dans le dossier standard
                BL_SaveATTas(dSTANDARD, False)
            Case "ENREG.SOUS" 'Memorise les donnees
                BL_SaveATTas("", False)
            Case "OUVRE.UTI2", "OUVRE.UTI" 'CHARGE LE FICHIER UTI
                f_fic = ""
                On Error Resume Next
                With dia1Open
                    .CheckFileExists = True
                    .InitialDirectory = disc
                    .Filter = "MelodyPortique|*.UTI"
                    .ShowDialog(Me)
                    f_fic = .FileName
                End With
                ' Only a name whose last three characters are "UTI", in any case, is opened. The
                ' error skipping set above is turned off right after.
                If UCase(VB.Right(f_fic, 3)) = "UTI" Then
                    openUTI(f_fic)
                    redess()
                End If
                On Error GoTo 0
                SetCurrentCursor(Cursors.Default)
            Case "OUVRE.DATA" 'OPEN
                ' ListTypeFic_gosub fills c_o with the filter list, replacing the saved command.
                ' The extra file types are appended after it.
                ListTypeFic_gosub(c_o)
                c_o = c_o & "|AdvanceMétal (*.XML)|*.XML"
                c_o = c_o & "|MelodyPortique|*.UTI"
                c_o = c_o & "|Affichage|*.BLG"
                dia1Open.Filter = c_o
                GoTo OpenDataFile
            ' Case labels compare literally, so this command contains the asterisk. It is not a
            ' wildcard.
            Case "OUVRE.BLF*" 'OPEN
                ListTypeFic_gosub(c_o)
                dia1Open.Filter = c_o
                GoTo OpenDataFile
            Case "OUVRE.BLF01" 'Ouvre les multiples fichiers des encastrements
                dia1Open.Filter = "Encastrements (*.BLF01)|*.BLF01|Encastrements (*.BL1)|*.BL1|Encastrements (*.BLF)|*.BLF"
                GoTo OpenDataFile
			Case "OUVRE.BLF02" 'ouvre un fichier pied d'edf
                dia1Open.Filter = "#-534# I (*.BLF02)|*.BLF02|anciens #-534# (*.BL2)|*.BL2|anciens pieds (*.RCF)|*.RCF"
                GoTo OpenDataFile
            Case "OUVRE.BLF03" 'ouvre un fichier .  d'edf
                dia1Open.Filter = "Attaches de plancher|*.BLF03|Ancien BL3|*.BL3"
                GoTo OpenDataFile
			Case "OUVRE.BLF04" 'ouvre un fichier .  d'edf
                dia1Open.Filter = "#-753#|*.BLF04|ancien BL4|*.BL4"
                GoTo OpenDataFile
			Case "OUVRE.BLF05" 'ouvre un fichier .  d'edf
                dia1Open.Filter = "Attaches Tubes|*.BLF05|ancien BL5|*.BL5"
                GoTo OpenDataFile
			Case "OUVRE.BLF06" 'ouvre un fichier .  etude simplifiée
                dia1Open.Filter = "#-520#|*.BLF06;*.BLF23|ancien BL6|*.BL6"
                GoTo OpenDataFile
			Case "OUVRE.BLF07" 'ouvre un fichier .  d'edf
                dia1Open.Filter = "#-522#|*.BLF07"
                GoTo OpenDataFile
            Case "OUVRE.BLF08" 'ouvre un fichier .  d'edf
                dia1Open.Filter = "#-524#|*.BLF08"
                GoTo OpenDataFile
            Case "OUVRE.BLF09" 'ouvre un fichier .  d'edf
                dia1Open.Filter = "#-526#|*.BLF09"
                GoTo OpenDataFile
            Case "OUVRE.BLF10" 'ouvre un fichier .  d'edf
                dia1Open.Filter = "#-755#|*.BLF10"
                GoTo OpenDataFile
            Case "OUVRE.BLF11" 'ouvre un fichier .  d'edf
                dia1Open.Filter = "#-754#|*.BLF11"
                GoTo OpenDataFile
            Case "OUVRE.BLF12" 'ouvre un fichier .  d'edf
                dia1Open.Filter = "#-538#|*.BLF12"
                GoTo OpenDataFile
            Case "OUVRE.BLF13" 'ouvre un fichier .  d'edf
                dia1Open.Filter = "#-893#|*.BLF13"
                GoTo OpenDataFile
            Case "OUVRE.BLF14" 'ouvre un fichier .  d'edf
                dia1Open.Filter = "#-895#|*.BLF14"
                GoTo OpenDataFile
            Case "OUVRE.BLF15" 'ouvre un fichier .  d'edf
                dia1Open.Filter = "#42#|*.BLF15"
                GoTo OpenDataFile
            Case "OUVRE.BLF16" 'ouvre un fichier
                dia1Open.Filter = "#51#|*.BLF16"
                GoTo OpenDataFile
            Case "OUVRE.BLF17" 'ouvre un fichier
                dia1Open.Filter = "#118#|*.BLF17"
                GoTo OpenDataFile
            Case "OUVRE.BLF" 'OPEN
                dia1Open.Filter = "Encastrements (*.BLF)|*.BLF|Encastrements (*.BL1)|*.BL1"
                GoTo OpenDataFile

                'Respective à la Form des caracteristiques de la traverse 
            Case "DON.TRG.GEO" 'Affiche la Form des dimensions de la traverse
                tra = "G"
                BL_TRA.ShowDialog(Me)
            Case "DON.TRG.CHA" 'Affiche la Form des charges de la traverse
                tra = "G"
                BL_CHA2.ShowDialog(Me)

            Case "DEL.TRG" 'Supprime la traverse de gauche
                trag.h = 0
                redess()
            Case "DON.TRD.GEO" 'Affiche la Form des dimensions de la traverse
                tra = "D"
                BL_TRA.ShowDialog(Me)
            Case "DON.TRD.CHA" 'Affiche la Form des charges de la traverse
                tra = "D"
                BL_CHA2.ShowDialog(Me)
            Case "DEL.TRD" 'Supprime la traverse de droite
                trad.h = 0
                redess()
            Case "OPT.AFF" 'Affiche La Form des OPTions d'AFFichage
                OuvreOnglet = -1
                OptAff_Don.ShowDialog(Me)

            Case "PRIM.GEO", "POT.PROF", "POT.DETAIL" 'Affiche la Form de la description de la Section du poteau
                If ATT_typ = e_JType.Base_Isection Then
                    OuvreOnglet = 0
                    BL02.ShowDialog(Me)
                Else
                    BL01_POT.ShowDialog(Me)
                End If

                'Créer un calcul
            Case "BL09.NOUVEAU.DEFAUT"
                init_données_prog(True, False)
                ATT_typ = e_JType.TubeBride
                BL09_Data_Def()
                BL09.ShowDialog(Me)
            Case "BL07.NOUVEAU.DEFAUT"
                init_données_prog(True, False)
                ATT_typ = e_JType.Enc_PouPou
                BL07_Data_Def()
                BL07.ShowDialog(Me)
            Case "CREA_PIED.TUBR"
                init_données_prog(True, False)
                ATT_typ = e_JType.Base_RectTube
                BL12_Data_Def()
                ouvre_prop()
            Case "CREA_PIED.TUBCIRC.PLA"
                init_données_prog(True, False)
                ATT_typ = e_JType.Pied_TubeCirc_PLA
                BL13_Data_Def()
                ouvre_prop()
            Case "CREA_PIED.TUBCIRC.BRD"
                init_données_prog(True, False)
                ATT_typ = e_JType.Pied_TubeCirc_BRD
                BL14_Data_Def()
                ouvre_prop()
            Case "BL06.NOUVEAU.DEFAUT1"
                init_données_prog(True, False)
                ATT_typ = e_JType.Splice1
                BL06_Data_Def()
                redess()
                BL06.ShowDialog(Me)
            Case "BL06.NOUVEAU.DEFAUT2"
                init_données_prog(True, False)
                ATT_typ = e_JType.Splice2
                BL06_Data_Def()
                redess()
                BL06.ShowDialog(Me)
            Case "POT.RAID" 'Affiche la Form de la description des raidisseurs du poteau
                If ATT_typ = e_JType.enc Then BL01_POT_RAID.ShowDialog(Me)

            Case "DON.GEN" 'Affiche la Form des données générales propres aux profilés
                Select Case ATT_typ
                    Case e_JType.TubeSoudure
                        OuvreOnglet = 0
                        BL11.ShowDialog(Me)
                    Case Else
                        BL_GEN.ShowDialog(Me)
                End Select

            Case "ENC_POUPOU" 'Saisie des données de l'effort allegé
                Call Enca_Load_DefaultFile_gosub(impo_BLF, 1)
                If Not impo_BLF Then
                    ' OPTIONS
                    init_données_prog(True, False)
                    'Impose le lignes XX.defaut
                    LireFicBou(BL1_FicBou_Defaut, False)
                    ATT_typ = e_JType.enc
                    ATT_typ = e_JType.enc
                    typ_enc1 = e_typ_enc1.POUPOU
                    ' IPE 240 is the default on both sides. profcar fills trad and trag, while ax,
                    ' ay and sd only receive outputs that are not kept.
                    tdgam = "IPE" : tdref = 240
                    profcar(tdgam, tdref, ax, ay, trad, sd)
                    'Profil semelle droite Defaut
                    tggam = "IPE" : tgref = 240
                    profcar(tggam, tgref, ax, ay, trag, sd)
                    'Profil semelle Gauche Defaut
                End If
                redess()
            Case "NOUVEAU_PIED_ART"
                Call Pied_Load_DefaultFile_gosub(impo_BLF, 0)
                If Not impo_BLF Then
                    init_données_prog(True, False)
                    ATT_typ = e_JType.Base_Isection
                    ' psiac is the only value that differs between the articulated and the
                    ' embedded base.
                    psiac = psiac_art
                    pgam = "IPE" : pref = 300
                    profcar(pgam, pref, ax, ay, poto, sd)
                End If
                redess()
                If OpenData_OnMnuNew Then BL02.ShowDialog(Me)
            Case "NOUVEAU_PIED_ENC"
                Call Pied_Load_DefaultFile_gosub(impo_BLF, 0)
                If Not impo_BLF Then
                    init_données_prog(True, False)
                    ATT_typ = e_JType.Base_Isection
                    psiac = psiac_enc
                    pgam = "IPE" : pref = 300
                    profcar(pgam, pref, ax, ay, poto, sd)
                End If
                redess()
                If OpenData_OnMnuNew Then BL02.ShowDialog(Me)
            Case "ENC_POUPOT" 'Saisie des données de l'effort allegé
                Call Enca_Load_DefaultFile_gosub(impo_BLF, 0)
                If Not impo_BLF Then
                    init_données_prog(True, False)
                    LireFicBou(BL1_FicBou_Defaut, False)
                    'Impose le lignes XX.defaut
                    ATT_typ = e_JType.enc
                    typ_enc1 = e_typ_enc1.POUPOT
                    pgam = "IPE" : pref = 300
                    profcar(pgam, pref, ax, ay, poto, sd)
                    'Profil du poteau par defaut                        
                    tdgam = "IPE" : tdref = 240
                    profcar(tdgam, tdref, ax, ay, trad, sd)
                    'profil de la semelle droite par defaut
                End If
                redess()
            Case "ENC_POTPOU"
                Call Enca_Load_DefaultFile_gosub(impo_BLF, 2)
                If Not impo_BLF Then
                    init_données_prog(True, False)
                    LireFicBou(BL1_FicBou_Defaut, False)
                    'Impose le lignes XX.defaut
                    ATT_typ = e_JType.enc
                    typ_enc1 = e_typ_enc1.POTPOU
                    pgam = "IPE" : pref = 300
                    profcar(pgam, pref, ax, ay, poto, sd)
                    'Profil du poteau par defaut                        
                    tdgam = "IPE" : tdref = 240
                    profcar(tdgam, tdref, ax, ay, trad, sd)
                    'profil de la semelle droite par defaut
                End If
                redess()
            Case "ART_POUPOU"
                ATT_typ = e_JType.Clip_AngleSimple
                Call BL03_init(TypObjetML.POU, False)
                redess()
                If OpenData_OnMnuNew Then
                    OuvreOnglet = 4
                    BL03.ShowDialog(Me)
                End If
            Case "ART_POUPOT", "ART_POTPOU"
                ATT_typ = e_JType.Clip_AngleSimple
                Call BL03_init(TypObjetML.POT, False)
                redess()
                If OpenData_OnMnuNew Then
                    OuvreOnglet = 4
                    BL03.ShowDialog(Me)
                End If
            Case "CALCUL.PIED" 'Crée un calcul de pied seul
                ReTestHasp()
                tra = "P"

                ' The current data is written to CAL_PIED.DER in dtrv before the calculation runs.
                SaveDATA(dtrv & "CAL_PIED.DER")
                BLcalcul(False)
                '-------------------- Affichage Form BL02 ---------------
                BL02.ShowDialog(Me)
            Case "CALCUL.ASS" 'Lance le calcul de l'assemblage
                ReTestHasp()
                ' A serie of 999, or below zero, blocks the calculation.
                If serie = 999 Or serie < 0 Then
                    MsgBox("option <Attaches Portiques> absente, veuillez contacter votre revendeur")
                Else
                    Select Case ATT_typ
                        Case e_JType.Enc_PouPou
                            BL07_calcul()
                            redess()
                            If OpenData_OnMnuNew Then BL07.ShowDialog(Me)
                        Case e_JType.AngleGusset
                            BL04_calcul()
                            redess()
                            If OpenData_OnMnuNew Then
                                BL04.ShowDialog(Me)
                            End If

                        Case e_JType.Tube
                            Call BL05_calcul(Nothing)
                            redess()
                            If OpenData_OnMnuNew Then
                                BL05.ShowDialog(Me)
                            End If
                    End Select

                End If
            Case "CALCUL.G" 'Force l'encastrement à poutre à gauche
                BL1_TestCalcul_PouG_Pot()
            Case "CALCUL.D" 'Force l'encastrement à poutre à droite
                BL1_TestCalcul_PouD_Pot()
            ' The tech-support and consult handlers get the command first. AFFICHER_SAVE,
            ' AFFICHER_LOAD and AFFICHER_PEN are matched by earlier cases, so only other AFFICHER_
            ' commands reach xcmd_PROPDISP. Anything else goes to cmdcmn.
            Case Else 
                If ExecCmd_mnuSupTech(c) Then Exit Select
                If ExecCmd_mnuConsult(c) Then Exit Select
                If wStrLeft(c, "AFFICHER_") Then
                    xcmd_PROPDISP(c, CMN_PTQ_ATT.ATT_typ)
                ElseIf wStrLeft(c, "EDITER_") Then
                    xcmd_NOTE(c, CMN_PTQ_ATT.ATT_typ)
                Else
                    cmdcmn(c)
                End If

		End Select
		refreshmnu()

		Exit Sub

' This is the shared tail of the OUVRE.* cases. Each of them sets only dia1Open.Filter and jumps
' here.
OpenDataFile: ' ------------------------------------- OPEN
        ' Ajout le 9/07/2014
        ' ouvre les fichier de données version 3 : BLF03 , BLF04 ...
        With dia1Open
            ' The filter passes through MsgNum before display, as in the import case.
            .Filter = MsgNum((.Filter), False)
            .InitialDirectory = disc
            ' Error skipping stays on until OpenDataEnd.
            On Error Resume Next
            .CheckFileExists = True
            If .ShowDialog(Me) = DialogResult.OK Then f_fic = .FileName Else f_fic = ""
        End With
        If f_fic > "" Then
            GoTo OpenData2
        End If
        GoTo OpenDataEnd

OpenData2:
        d_fich = ""
        n_fich = ""
        e_fich = ""
        ' The extension comes back in c_o and selects the loader below. The directory, name and
        ' extension are cleared first.
        DecompNomFic(f_fic, d_fich, n_fich, e_fich, c_o)

        Select Case UCase(c_o)
            Case "BLG"
                OPTGRA_Load(f_fic, 999)
                redess()
            Case "BL1", "BLF", "BLF01"
                BL01_Load(f_fic, True)
                If test_Open01by07() Then
                    BL01_to_BL07()
                    BL07_calcul()
                    recadre()
                    ' Converted files open modeless, unlike the other types.
                    BL07.Show()
                End If
            Case "BL2", "RCF", "BLF02"
                BL02_Load(f_fic, True, False, False)
                If OpenData_OnMnuNew Then
                    redess()
                    BL02.ShowDialog(Me)
                End If
            Case "BL3", "BLF03"
                BL03_Load(f_fic, True, False, False)
                If OpenData_OnMnuNew Then
                    redess()
                    BL03.ShowDialog(Me)
                End If
            Case "BL4", "BLF04"
                BL04_load(f_fic, True, False, False)
                If OpenData_OnMnuNew Then
                    redess()
                    BL04.ShowDialog(Me)
                End If
            Case "BL5", "BLF05"
                BL05_Load(f_fic, True, False)
                If OpenData_OnMnuNew Then
                    redess()
                    BL05.ShowDialog(Me)
                End If
            Case "BL6", "BLF06", "BLF23" 'Lecture directe des fichiers 
                BL06_load(f_fic, True, False, False)
                If OpenData_OnMnuNew Then
                    redess()
                    BL06.ShowDialog(Me)
                End If
            Case "BLF07" 'Lecture directe des fichiers
                BL07_Load(f_fic, True, False, False)
                recadre()
                redess()
                If OpenData_OnMnuNew Then
                    BL07.ShowDialog(Me)
                End If
            Case "BLF08" 'Lecture directe des fichiers
                MsgBox("à faire") 'N'existe pas pour le moment
            Case "BLF09" 'Lecture directe des fichiers
                BL09_Load(f_fic, True, False, False)
                If OpenData_OnMnuNew Then
                    redess()
                    BL09.ShowDialog(Me)
                End If
            Case "BLF10" 'Lecture directe des fichiers
                BL10_Load(f_fic, True, False, False)
                If OpenData_OnMnuNew Then
                    redess()
                    BL10.ShowDialog(Me)
                End If
            Case "BLF11" 'Lecture directe des fichiers
                BL11_Load(f_fic, True, False, False)
                If OpenData_OnMnuNew Then
                    redess()
                    BL11.ShowDialog(Me)
                End If
            Case "BLF12" 'Lecture directe des fichiers
                BL12_Load(f_fic, True, False, False)
                If OpenData_OnMnuNew Then
                    redess()
                    BL12.ShowDialog(Me)
                End If
            Case "BLF13" 'Lecture directe des fichiers
                BL13_Load(f_fic, True, False, False)
                If OpenData_OnMnuNew Then
                    redess()
                    BL13.ShowDialog(Me)
                End If
            Case "BLF14" 'Lecture directe des fichiers
                BL14_Load(f_fic, True, False, False)
                If OpenData_OnMnuNew Then
                    redess()
                    MsgBox("à faire: BL14.Show MODAL")
                End If
            Case "BLF15" 'Lecture directe des fichiers
                BL15_Load(f_fic)
                If OpenData_OnMnuNew Then
                    redess()
                    BL15.ShowDialog(Me)
                End If

            Case "BLF16" 'Lecture directe des fichiers
                BL16_Load(f_fic)
                If OpenData_OnMnuNew Then
                    redess()
                    BL16.ShowDialog(Me)
                End If
            Case "BLF17" 'Lecture directe des fichiers
                BL17_Load(f_fic)
                If OpenData_OnMnuNew Then
                    redess()
                    BL17.ShowDialog(Me)
                End If
            Case "UTI" 'Lecture de la liaison
                openUTI(f_fic)
        End Select
        ' ajout le 3/08/2014
        redess()
OpenDataEnd:
        On Error GoTo 0
        SetCurrentCursor(Cursors.Default)
		' Paths that went through OpenData2 or OpenDataEnd reach this refreshmnu instead of the
		' one after the command Select.
		refreshmnu()
	End Sub
#End Region
End Class
