' Forwards menu items and the save image to command words passed to cmd, and lays out the data and
' calculation menus for the current connection type ATT_typ and its sub-type BL01_module.typ_enc1.
' refreshmnu does the layout; it keeps the last laid-out type in jv and in its own static jv_enc1,
' so the heavy part runs only when the type changes. openUTI shows the study screen modally and
' then runs the calculation that screen asked for through retourUTI. The Ini_ subs fill the Open,
' Save and EC3 tool lists in call order, and the mouse wheel zooms around the pointer.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class MainForm
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' What the study (.UTI) screen asks for when it closes, in BOLERO1.retourUTI: nothing, the
	''' calculation of the left beam, that of the joint, or that of the base; 3 reopens the
	''' screen (Main_Activated).
	''' </summary>
	Enum e_DocType
		''' <summary>
		''' openUTI sets retourUTI to this value before showing the screen, so a screen closed
		''' without a choice starts no calculation.
		''' </summary>
		ATTENTE = 0
		CALCUL = 1
		APP = 2
		REVU_APP = 4
	End Enum

	''' <summary>
	''' Each handler only forwards a fixed word to cmd. The word, not the menu name, decides the
	''' action: for example mnuNewPouPou sends ENC_POUPOU.
	''' </summary>
	Sub mnuNew42_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNew42.Click
		cmd("CREA_NOE_L_CVT")
	End Sub

	Sub mnuNewArtPotPou_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewArtPotPou.Click
		cmd("ART_POTPOU")
	End Sub
	Sub mnuNewArtPouPot_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewArtPouPot.Click
		cmd("ART_POUPOT")
	End Sub
	Sub mnuNewArtPouPou_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewArtPouPou.Click
		cmd("ART_POUPOU")
	End Sub
	Sub mnuNewEncPotPou_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewEncPotPou.Click
		cmd("ENC_POTPOU")
	End Sub
	Sub mnuNewEncPouPot_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewEncPouPot.Click
		cmd("ENC_POUPOT")
	End Sub
	Sub mnuNewPiedART_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewPiedART.Click
		cmd("NOUVEAU_PIED_ART")
	End Sub
	Sub mnuNewPiedENC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewPiedENC.Click
		cmd("NOUVEAU_PIED_ENC")
	End Sub
	Sub mnuNewPouPou_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewPouPou.Click
		cmd("ENC_POUPOU")
	End Sub
	Sub mnuPotDch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPotDch.Click
		cmd("EFF")
	End Sub
	Sub mnuPoteauDetails_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPoteauDetails.Click
		cmd("POT.DETAIL")
	End Sub
	Sub mnuPoteauRaid_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPoteauRaid.Click
		cmd("POT.RAID")
	End Sub
	Sub mnuPoteauSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPoteauSection.Click
		cmd("POT.PROF")
	End Sub
	Sub mnuQuitter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuQuitter.Click
		cmd("QUITTER")
	End Sub
	''' <summary>
	''' Rebuilds visibility, enabled state and captions from ATT_typ, typ_enc1 and sys(20). Call it
	''' after any change of connection, sub-type or calculation state.
	''' </summary>
	Public Sub refreshmnu()
		mnuCalcul_CodeSteel.Visible = False
		' cal is True while sys(20) = 1. Most data and calculation items get Enabled = (cal =
		' False), so they are greyed out in that state, while mnuCalculQuitter at the end is
		' enabled only then.
		Dim cal As Boolean = sys(20) = 1
		' Static, so it keeps its value between calls; it starts at the enum default 0. Together
		' with jv it detects a change of sub-type.
		Static jv_enc1 As e_typ_enc1
		imgPROP.Visible = True
		' All four data menus are hidden first, so only the one chosen by the Select below ends up
		' visible.
		mnuDon3.Visible = False
		mnuDon4.Visible = False
		mnuDon6.Visible = False
		mnuDon.Visible = False

		Dim a_une_att As Boolean = ATT_typ <> e_JType.Aucun
		Dim i As Short
		' Items from index 2 on are shown only when a connection exists; the first two are left as
		' they are. With fewer than three items the loop does not run.
		For i = 2 To mnuTables.DropDownItems.Count - 1
			mnuTables.DropDownItems.Item(i).Visible = a_une_att
		Next

		mnuOptAff1.Enabled = a_une_att
		mnuOptAff2.Enabled = a_une_att
		mnuOptAff_Load.Enabled = a_une_att
		mnuOptAff_Save.Enabled = a_une_att
		mnuOptAffTpl.Enabled = a_une_att


		'utilisateur
		Dim s As String = "#-519#UTI: "
		' The UTI tooltip gets a second part only when ficlia holds a file name.
		If ficlia > "" Then
			s = s & "#-603#=#-497# actuel, #-607#=#-713#"
		Else
			s = s & "#-603#=#-497#"
		End If

		addTooltipToControl(imgUTI, MsgNum(s, False), False)

		With mnuTables.DropDownItems
			'section
			.Item(nuMnuTabCha).Text = msgout(-484, "", "", "") & " (" & nbcas & ")"
			'combinaisons
			.Item(nuMnuTabCmbUSER).Text = msgout(-599, "", "", "") & " (" & nbcmb & ")"
			.Item(nuMnuTabCmbAUTO).Text = msgout(-611, "", "", "") & " (" & nbCmbAuto & ")"
			'attaches secondaires
			.Item(nuMnuTabAtt).Text = MsgNum("#-389# && #-477#", False) & " (" & BOLERO1.nbAtt & ")"
			'scription complémentaire
			.Item(nuMnuTabTYJ).Text = msgout(-888, "", "", "")
		End With
		mnuOptAff_TextTurbo.Checked = TURBO_MODE

		'           ASSISTANTS
		refreshMnuASS()

		' Chooses the data menu for each connection type. Only the Case Else branch, which covers
		' enc and Base_Isection among others, uses the jv cache.
		Select Case ATT_typ
			Case e_JType.Splice1, e_JType.Enc_PouPou, e_JType.TubeBride, e_JType.Base_RectTube, e_JType.Pied_TubeCirc_PLA, e_JType.Pied_TubeCirc_BRD, e_JType.Splice2
				mnuDon6.Visible = True
				mnuEd.Enabled = True
			Case e_JType.TubeSoudure
				mnuDon4.Visible = True
				mnuEd.Enabled = True
				mnuCALCUL.Enabled = True
				mnuCalD.Text = "&Attache"
				mnuCalD.Visible = True
				mnuCalD.Enabled = cal = False
				mnuCalG.Visible = False
				mnuCalPied.Visible = False
			Case e_JType.AngleGusset, e_JType.Tube
				mnuDon4Eff_memb.Enabled = BL04_TypePrim(True) = e04_prim_type.membrure
				mnuDon4.Visible = True
				mnuEd.Enabled = True
				mnuCALCUL.Enabled = True
				mnuCalD.Text = "&Attache"
				mnuCalD.Visible = True
				mnuCalD.Enabled = cal = False
				mnuCalG.Visible = False
				mnuCalPied.Visible = False
			Case e_JType.Clip_AngleSimple
				' Shows the left and right calculation items from the beam heights, then the
				' single-angle data menu.
				CalTrav_gosub(cal)
				mnuDon3.Visible = True
				mnuDon3.Enabled = cal = False
				mnuEd.Enabled = True
			Case Else
				mnuDon.Visible = True
				mnuDon.Enabled = cal = False
				mnuDonPot.Enabled = cal = False
				mnuCalPied.Enabled = cal = False
				' This block runs only when the type or sub-type differs from jv and jv_enc1, the
				' ones it last laid out, or when there is no connection. They are updated at its
				' end, so repeated refreshes skip it.
				If jv <> ATT_typ Or jv_enc1 <> BL01_module.typ_enc1 Or ATT_typ = e_JType.Aucun Then
					' The data, calculation and edit menus depend only on whether a connection
					' exists, so they are set before the type-specific layout.
					Dim b As Boolean = ATT_typ <> e_JType.Aucun
					mnuDon.Enabled = b
					mnuCALCUL.Enabled = b
					mnuEd.Enabled = b

					' With no connection the sub returns here, and no type is kept as laid out. The
					' second Select and the mnuCalculQuitter update are skipped.
					If ATT_typ = e_JType.Aucun Then jv = ATT_typ : Exit Sub

					' Shows or hides the column, support and left/right beam items, and sets their
					' captions, for each sub-type of enc and for Base_Isection.
					Select Case ATT_typ
						Case e_JType.enc
							Select Case BL01_module.typ_enc1
								Case e_typ_enc1.POUPOU
									mnuDonPot.Visible = False
									mnuDonAppui.Visible = False
									mnuTRG.Visible = False
									mnuTRD.Visible = True
									mnuTRD.Text = "Poutre"
									mnuTRDcha.Visible = True
									mnuTRDannul.Visible = False
									mnuTRDnul.Visible = False
									mnuCalPied.Visible = False

								Case e_typ_enc1.POUPOT
									mnuDonPot.Visible = True
									mnuDonAppui.Visible = False
									mnuPoteauRaid.Visible = True
									mnuPoteauDetails.Visible = True
									mnuPotDch.Visible = False

									mnuTRG.Visible = True
									mnuTRD.Visible = True
									mnuTRD.Text = "Traverse &droite"
									mnuTRG.Text = "Traverse &gauche"
									mnuTRDcha.Visible = True
									mnuTRDannul.Visible = True
									mnuTRDnul.Visible = True
									mnuCalPied.Visible = False

								Case e_typ_enc1.POTPOU
									mnuPotDch.Visible = True
									mnuPotDch.Text = "&Efforts"
									mnuPoteauDetails.Visible = False
									mnuPoteauRaid.Visible = False
									mnuDonAppui.Visible = False
									mnuDonPot.Visible = True
									mnuTRD.Visible = True
									mnuTRD.Text = "Poutre"
									mnuTRDcha.Visible = False
									mnuTRDannul.Visible = False
									mnuTRDnul.Visible = False
									mnuTRG.Visible = False
							End Select

						Case e_JType.Base_Isection
							mnuDonAppui.Visible = True
							mnuDonPot.Visible = True
							mnuDonPot.Enabled = cal = False
							mnuPoteauRaid.Visible = False
							mnuPoteauDetails.Visible = False
							mnuPotDch.Visible = True
							mnuPotDch.Text = "&Descente de charge"

							mnuCalPied.Visible = True

							mnuTRG.Visible = False
							mnuTRD.Visible = False
							mnuCalG.Visible = False
							mnuCalD.Visible = False

						Case e_JType.Clip_AngleSimple
							mnuCalPied.Visible = False

					End Select
					' Records what was just laid out, so the next refresh with the same type and
					' sub-type skips this block.
					jv = ATT_typ : jv_enc1 = BL01_module.typ_enc1
				End If
		End Select
		' The other types change these menus too, so the next one of this block lays them out again.
		If jv <> ATT_typ Then jv = e_JType.Aucun

		' Runs on every refresh that gets this far, because these items depend on cal, which can
		' change without any change of type.
		Select Case ATT_typ
			Case e_JType.enc
				Select Case BL01_module.typ_enc1
					Case e_typ_enc1.POUPOT
						' For POUPOT only beams with a positive height get a calculation item;
						' then the right one is renamed.
						CalTrav_gosub(cal)
						mnuCalD.Text = "Poutre à &droite"

					Case e_typ_enc1.POUPOU
						mnuCalD.Visible = True
						mnuCalD.Enabled = cal = False
						mnuCalD.Text = "Poutre"
						mnuCalG.Visible = False
						mnuCalPied.Visible = False

					Case e_typ_enc1.POTPOU
						mnuCalD.Visible = True
						mnuCalD.Enabled = cal = False
						mnuCalD.Text = "Poteau sous poutre"
						mnuCalG.Visible = False
						mnuCalPied.Visible = False

				End Select
			Case e_JType.Base_Isection
				mnuDonPot.Visible = True
				mnuDon.Enabled = True
				mnuDonGen.Enabled = cal = False
				mnuPoteauDetails.Visible = False
				mnuPotDch.Enabled = cal = False
				mnuCalPied.Enabled = cal = False
				mnuPoteauSection.Enabled = cal = False
				mnuCalG.Visible = False
				mnuCalD.Visible = False
		End Select

		' Leaving the calculation is only offered while in calculation mode.
		mnuCalculQuitter.Enabled = cal
	End Sub
	''' <summary>
	''' Shows each beam's calculation item only when its height h is positive. For example trag.h =
	''' 0 and trad.h = 300 show mnuCalD but not mnuCalG. Both items are enabled unless cal is set.
	''' </summary>
	Private Sub CalTrav_gosub(ByRef cal As Boolean)
		Dim tragg As Boolean = trag.h > 0.0#
		Dim tradd As Boolean = trad.h > 0.0#

		mnuCalG.Visible = tragg
		mnuCalD.Visible = tradd

		mnuCalG.Enabled = Not cal
		mnuCalD.Enabled = Not cal
		mnuCalPied.Visible = False

		'en majuscule le menu maj(trad) si trad>0
		If Not cal And (ATT_typ = e_JType.enc And BL01_module.typ_enc1 = e_typ_enc1.POUPOT) Then

			With mnuTRD
				.Text = IIf(trad.h > 0.0#, VB.UCase(.Text), VB.LCase(.Text))
			End With

			With mnuTRG
				.Text = IIf(trag.h > 0.0#, VB.UCase(.Text), VB.LCase(.Text))
			End With
		End If

	End Sub

	Sub mnuTRDannul_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTRDannul.Click
		cmd("DEL.TRD")
	End Sub
	Sub mnuTRDcha_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTRDcha.Click
		cmd("DON.TRD.CHA")
	End Sub
	Sub mnuTRDgeo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTRDgeo.Click
		cmd("DON.TRD.GEO")
	End Sub
	Sub mnuTRGannul_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTRGannul.Click
		cmd("DEL.TRG")
	End Sub
	Sub mnuTRGcha_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTRGcha.Click
		cmd("DON.TRG.CHA")
	End Sub
	Sub mnuTRGgeo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTRGgeo.Click
		cmd("DON.TRG.GEO")
	End Sub

	''' <summary>
	''' A missing file returns before any state changes.
	''' </summary>
	Private Sub openUTI(ByRef f As String)
		If FichierExiste(f, True) = False Then Exit Sub
		' From this point on the sub changes form state, and ficlia becomes the opened file.
		SetCurrentCursor(Cursors.WaitCursor)
		saveder(f)
		maincaption(f)
		' The main form is disabled while BL_UTI2 is shown modally (style 1), and enabled again
		' when it closes. retourUTI is reset first so that a stale value is never acted on.
		Me.Enabled = False
		ficlia = f
		retourUTI = 0
		Call VB6.ShowForm(BL_UTI2, 1, Me)
		Me.Enabled = True

		' CALCUL runs the tube calculation directly for Tube and sends CALCUL.G otherwise. APP
		' runs the type's calculation, then redess, then a display command; TubeBride and the
		' splices only redraw. REVU_APP sends CALCUL.PIED.
		Select Case retourUTI
			Case e_DocType.ATTENTE
			Case e_DocType.CALCUL
				Select Case ATT_typ
					Case e_JType.Tube
						' The calculation comes before redess so the drawing shows the new
						' results.
						BL05_calcul(Nothing)
						redess()
						cmd("BL05_PROP")
					Case Else
						cmd("CALCUL.G")
				End Select
			Case e_DocType.APP
				Select Case ATT_typ
					Case e_JType.Base_RectTube
						BL12_calcul()
						redess()
						cmd("PROP")
					Case e_JType.Pied_TubeCirc_PLA
						BL13_calcul()
						redess()
						cmd("PROP")
					Case e_JType.TubeSoudure
						BL11_calcul()
						redess()
						cmd("PROP")
					Case e_JType.Tool_PlaqNyMxMy
						BL15_calcul()
						redess()
						cmd("PROP")
					Case e_JType.TubeGusset
						BL10_calcul(Nothing)
						redess()
						cmd("PROP")
					Case e_JType.TubeBride
						redess()
						cmd("BL09_PROP")
					Case e_JType.Clip_AngleSimple
						BL03_calcul()
						redess()
						cmd("BL3_ATT")
					Case e_JType.AngleGusset
						BL04_calcul()
						redess()
						cmd("BL04_BAR")
					Case e_JType.Tube
						BL05_calcul(Nothing)
						redess()
						cmd("BL05_PROP")
					Case e_JType.Splice1, e_JType.Splice2
						redess()
						cmd("BL06_PROP")
					Case e_JType.Enc_PouPou
						BL07_calcul()
						redess()
						cmd("BL07_PROP")
					Case Else
						cmd("CALCUL.D")
				End Select
			Case e_DocType.REVU_APP
				cmd("CALCUL.PIED")
		End Select
	End Sub

	Private Sub MouseScroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
		Dim Delta As Integer
		' Scales the wheel delta by the system's lines per notch. For example 120 × 3 / 120 = 3.
		' The Double result is rounded into the Integer, so a small delta such as 20 × 3 / 120 =
		' 0.5 rounds to 0.
		Delta = eventArgs.Delta * SystemInformation.MouseWheelScrollLines / 120
		If Delta > 30 Then
			Delta = 30
		End If

		' Delta 3 gives Z = 0.9 and Delta −3 gives Z = 1.1. The cap of 30 makes Z = 0, and the
		' next line skips that case.
		Dim Z As Single = 1.0# - Delta / 30

		If Z <= 0 Then Exit Sub

		zoom_xy(xmouse, ymouse, Z)
	End Sub

	Sub tag2cmd(ByVal tag_Renamed As String)
		' The tag goes through NoBlanc before it reaches cmd.
		cmd(NoBlanc(tag_Renamed))
	End Sub

	Sub Ini_mnuEC3tools()
		' i starts at 0 and the same variable is passed to every call. The entries appear in call
		' order, each pairing a caption with a command word.
		Dim i As Short
		Aj_MnuEC3Tools(i, "Caractéristiques de sections simples", "EC3.CAR.SEC", 0)
		Aj_MnuEC3Tools(i, "Caractéristiques d'une paroi en console", "EC3.PAROI_CONSOLE", 0)
		Aj_MnuEC3Tools(i, "Caractéristiques d'une paroi intérieure", "EC3.PAROI_INTERIEURE", 0)
		Aj_MnuEC3Tools(i, "17 Résistance d'un PRS en flexion simple", "EC3.CAR.PRS", 0)
	End Sub

	Sub Ini_Sauver()
		Dim i As Short
		' CStr(-388) passes the number's text as the caption, while the other entries embed #-n#
		' codes. The "-" entry, which has an empty command, sits between groups.
		Aj_MnuSauver(i, CStr(-388), "ENREG", 0)

		Aj_MnuSauver(i, "#-388# sous", "ENREG.SOUS", 0)
		Aj_MnuSauver(i, "#-388# #-959# UTI", "ENREG_UTI", 0)
		Aj_MnuSauver(i, "#-388# comme #-891#", "ENREG_STD_BLF", 0)
		Aj_MnuSauver(i, "#-388# comme #-890#", "ENREG_STD_BLS", 0)
		Aj_MnuSauver(i, "-", "", 0)
		Aj_MnuSauver(i, CStr(-501), "AFFICHER_SAVE", 0)
	End Sub

	''' <summary>
	''' Reads DerButtonMouse, which MouseDown sets before Click fires, so one image gives three
	''' actions by button.
	''' </summary>
	Private Sub imgSAUVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAUVE.Click
		Dim s As String = ""   'ENREG
		Dim e As String = ""   'Ext

		Select Case DerButtonMouse
			Case e_MouseButton.LEFT
				s = "ENREG"
				' With the left button, a loaded file with extension UTI saves through ENREG_UTI.
				' An FTO extension, or any other, keeps ENREG.
				If ficlia > "" Then
					e = ExtractExtFile(ficlia, False)
					Select Case e
						Case "FTO"
						Case "UTI"
							s = "ENREG_UTI"
					End Select
				End If
				cmd(s)
			Case e_MouseButton.MIDDLE
				cmd("ENREG_STD_BLF")
			Case e_MouseButton.RIGHT
				cmd("ENREG.SOUS")
		End Select
	End Sub

	Private Sub imgSAUVE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgSAUVE.MouseDown
		' MouseButtons values Left &H100000, Right &H200000 and Middle &H400000 divide down to 1,
		' 2 and 4, the codes compared in imgSAUVE_Click.
		Dim Button As Short = (eventArgs.Button \ &H100000)
		DerButtonMouse = Button
	End Sub
	Sub Ini_Ouvrir()
		Dim i As Short
		Call Aj_MnuOuvrir(i, "#-519# MELODY Portique", "OUVRE.UTI2", 0)
		Call Aj_MnuOuvrir(i, "Tous les types d'attaches", "OUVRE.BLF*", 0)
		Call Aj_MnuOuvrir(i, "Table #-696#", "TAB_FIC", 0)
		Call Aj_MnuOuvrir(i, CStr(-693), "CHG.DISC", 0)
		Call Aj_MnuOuvrir(i, "-", "", 0)
		Call Aj_MnuOuvrir(i, "02" & " #-534# section I", "OUVRE.BLF02", 0)

		' Entries 12 to 14 are added only when OptAffAtt reports them as existing, so later
		' entries move up when they are absent.
		If OptAffAtt(12).exist Then Call Aj_MnuOuvrir(i, "12 #-892#", "OUVRE.BLF12", 0)
		If OptAffAtt(13).exist Then Call Aj_MnuOuvrir(i, "13 #-893#", "OUVRE.BLF13", 0)
		If OptAffAtt(14).exist Then Call Aj_MnuOuvrir(i, "14 #-895#", "OUVRE.BLF14", 0)
		Call Aj_MnuOuvrir(i, "-", "", 0)
		Call Aj_MnuOuvrir(i, "01 Anciens encastrements", "OUVRE.BLF01", 0)
		Call Aj_MnuOuvrir(i, "03 #-531#", "OUVRE.BLF03", 0)
		Call Aj_MnuOuvrir(i, "04 #-753#", "OUVRE.BLF04", 0)
		Call Aj_MnuOuvrir(i, "05 Attaches de tubes", "OUVRE.BLF05", 0)
		Call Aj_MnuOuvrir(i, "06 #-520#", "OUVRE.BLF06", 0)
		Call Aj_MnuOuvrir(i, "07 #-522#", "OUVRE.BLF07", 0)
		Call Aj_MnuOuvrir(i, "07 Import ancien encastrement", "BL07_IMPORT_BL01", 0)
		Call Aj_MnuOuvrir(i, "09 #-526#", "OUVRE.BLF09", 0)
		Call Aj_MnuOuvrir(i, "10 #-755#", "OUVRE.BLF10", 0)
		Call Aj_MnuOuvrir(i, "11 #-754#", "OUVRE.BLF11", 0)
		Call Aj_MnuOuvrir(i, "-", "", 0)

		Call Aj_MnuOuvrir(i, "15 #42#", "OUVRE.BLF15", 0)
		Call Aj_MnuOuvrir(i, "16 #51#", "OUVRE.BLF16", 0)
		Call Aj_MnuOuvrir(i, "17 #118#", "OUVRE.BLF17", 0)

		Call Aj_MnuOuvrir(i, "-", "", 0)
		Call Aj_MnuOuvrir(i, "Dernière attache sauvée", "DER.ATT", 0)
		Call Aj_MnuOuvrir(i, "Changer anciennes extensions", "CHG_EXTENSIONS", 0)
		Call Aj_MnuOuvrir(i, "-", "", 0)

		Call Aj_MnuOuvrir(i, CStr(-501), "AFFICHER_LOAD", 0)

		Call Aj_MnuOuvrir(i, CStr(-636), "OUVRE.TPL", 0)
	End Sub

End Class
