' Sets up and drives a form that shows a frame's attachment results and prints a summary of them.
' On load it reads the results file's sizes and attachment records and warns if results or
' attachments are missing. It then labels the table menus with their counts and builds a toolbar
' whose buttons pass command keywords to xcmd. Mouse-down handlers store the pressed button in
' DerButtonMouse, so the click handlers that follow can choose between two commands. Ed_Recap
' writes a summary of unmasked attachments as an RTF table or as formatted text lines, and
' Ed_Recap_TriType calls it once per attachment type by temporarily rewriting each msk flag.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Partial Friend Class BL_UTI2
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Order matters: the caption, array resets, toolbar and menus come first, then UTILectDim and
	''' LireAssUTI fill rslt, nbnoe, nbbar, nbcmb and NbPtqAtt, which the warnings and menu captions
	''' below read.
	''' </summary>
	Private Sub BL_UTI2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim mdTitle As String
		Dim nomdiag As String
		Dim i As Short
		Dim ier As Short
		Dim imd As Short
		Dim nucl As Short
		Dim Prntervers As String
		
		Dim Pfv As String = ""
		imd = 0
		ier = 0
		mdTitle = ""
		nomdiag = ""
		SetupFormRead(Me, "")
		' mdTitle and Pfv returned here feed both StructureTitle and the caption, built as "title
		' vers.Revi[ SPn] mdTitle.Pfv"; with ServicePackNum = 2 the text " SP2" is inserted, with
		' 0 it is left out.
		DecompNomFic(ficlia, "", "", mdTitle, Pfv)
		StructureTitle = mdTitle
		Prntervers = titre_prog & " " & vers & "." & Revi
		If ServicePackNum > 0 Then
			Prntervers = Prntervers & " SP" & ServicePackNum
		End If
		Prntervers = Prntervers & " " & mdTitle & "." & Pfv
		Me.Text = Prntervers
		Called = e_Called.CalledBy_MP
		NbPtqAtt = 0
		' Clears entries 1 to 300 of jzz, ngr and bar; NB_métré is reset to 1 rather than 0.
		For i = 1 To 300
			jzz(i, 1) = 0
			jzz(i, 2) = 0
			ngr(i) = 0
			With bar(i)
				.igeo = 0
				.cod = 0
				.NB_métré = 1
				.jcod = 0
			End With
		Next 
		AttAff = True
		Call SetCurrentCursor(System.Windows.Forms.Cursors.Default)
		' The quit button starts the bar at the bottom of the main menu's display area, and the
		' other buttons are appended in the order shown.
		With ICO
			Call barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, MainMenu1.DisplayRectangle.Bottom)
			Call barOutilsAjout(imgEXEC, .imgPROP_off, True, "")
			Call barOutilsAjout(imgOUVR, .imgOUVRIR, False, "")
			Call barOutilsAjout(imgNOTE, .imgNOTE, True, "#-650#: #-603#=#-517# #-607#=#-544#")
			Call barOutilsAjout(imgTRACER, .imgTRACER, True, "#-650#: #-603#=#-552#, #-607#=#-388#")
			Call barOutilsAjout(imgZoom, .imgRECADRE, True, "#-600# #-388#")
			Call barOutilsAjout(imgREPEAT, .imgREPETER, True, "")
			Call barOutilsAjout(imgAIDE, .imgAIDE, True, "")
		End With
		Call Ini_mnuAffOpt1()
		Call Ini_mnuAffOpt2()
		Call Ini_mnuAfficher()
		Call Ini_mnuIsoler()
		Call Ini_mnuMasquer()
		Call Ini_MnuSeqDraw()
		Call Ini_MnuEdOptAff()
		Call Ini_MnuAide()
		Call UTI_Lect_PosL()
		Call UTILectDim(ficlia, Etude, ier, nbnoe, nbbar, nbcas, nbcmb, nef, nucl, rslt, imd, nomdiag)
		Call LireAssUTI()

		Prntervers = ""
		' When bit 4 of rslt is clear, the results-missing text is built first; the no-attachment
		' text is then appended after a blank line, so both warnings appear in one MsgBox.
		If (rslt And 4) = 0 Then
			Prntervers = msgout(-74, "", "EFF", "")
			Prntervers = Prntervers & vbCr & "--> Il faut sauver les résultats APRES CALCUL"
		End If
		If NbPtqAtt = 0 Then
			If Prntervers > "" Then
				Prntervers = Prntervers & vbCr & vbCr
			End If
			Prntervers = Prntervers & "Ce fichier de résultats ne comptient aucune attache:"
			Prntervers = Prntervers & vbCr & "--> Elles doivent être déclarées dans MELODY Portique"
		End If
		If Prntervers > "" Then
			MsgBox(Prntervers)
		End If
		Call PtqAtt_ToutVerif()
		' Closes file number 27 only after the reads and the PtqAtt_ToutVerif check above have
		' run.
		Call FileClose(27)
		Me.mnuTab_Att.Text = msgout(-389, "", "", "") & "" & " (" & CStr(NbPtqAtt) & ")"
		Me.mnuTAB_NOE.Text = msgout(-478, "", "", "") & "" & " (" & CStr(nbnoe) & ")"
		Me.mnuTAB_BAR.Text = msgout(-481, "", "", "") & "" & " (" & CStr(nbbar) & ")"
		Me.mnuTab_Cmb.Text = msgout(-599, "", "", "") & "" & " (" & CStr(nbcmb) & ")"

		' The drawing and readblockCHA run before the load-case, combination and auto-combination
		' captions, so those counts, including nbCmbAuto, are read after readblockCHA.
		Call redess()
		Call readblockCHA()
		Me.mnuTab_Cha.Text = msgout(-484, "", "", "") & "" & " (" & CStr(nbcas) & ")"
		Me.mnuTab_Cmb.Text = msgout(-599, "", "", "") & "" & " (" & CStr(nbcmb) & ")"
		Me.mnuTAB_CBA.Text = msgout(-611, "", "", "") & "" & " (" & CStr(nbCmbAuto) & ")"
		' Shows used over total attachment types, e.g. "(3/12)".
		Me.mnuTAB_TJP.Text = msgout(-888, "", "", "") & "" & " (" & CStr(NbTypAtt_Utilisés) & "/" & CStr(NbTypAtt_Total) & ")"
		Call xcmd("INIT")
	End Sub
	''' <summary>
	''' Moving over the bare form clears the status message set by the toolbar buttons' MouseMove
	''' handlers.
	''' </summary>
	Private Sub BL_UTI2_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
		Dim h As String
		h = ""
		Call MainMESSAGE(h, False)
	End Sub

	Private Sub BL_UTI2_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Saves the form's setup before disposing, so the next SetupFormRead in Load can restore
		' it.
		SetupFormSave(Me, "")
		Dispose()
	End Sub

	Private Sub BL_UTI2_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize

		' Ignores resizes raised while the form is still being built, then redraws only if the
		' main form is not minimized.
		If IsInitializing Then Return
		If MainForm.WindowState <> System.Windows.Forms.FormWindowState.Minimized Then redess()

	End Sub

	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
		Call CHM("FRA_ATT/BL_UTI2", "")
	End Sub

	Private Sub imgAIDE_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgAIDE.MouseMove
		Dim h As String
		h = "Aide sur l'interface avec MELODY Portique"
		Call MainMESSAGE(h, False)
	End Sub

	Private Sub imgEXEC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEXEC.Click
		Call xcmd("EXEC")
	End Sub

	Private Sub imgEXEC_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEXEC.MouseMove
		Dim h As String
		h = "Lancer le calcul de l'attache sélectionnée"
		Call MainMESSAGE(h, False)
	End Sub

	Private Sub imgNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE.Click
		' DerButtonMouse was set in imgNOTE_MouseDown: right button runs NOTE, left runs NOTE_OPT,
		' and any other button does nothing.
		Select Case DerButtonMouse
			Case e_MouseButton.RIGHT
				Call xcmd("NOTE")
			Case e_MouseButton.LEFT
				Call xcmd("NOTE_OPT")
		End Select
	End Sub

	Private Sub imgNOTE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOTE.MouseDown
		' MouseButtons values are multiples of &H100000 (Left = &H100000, Right = &H200000), so
		' integer division turns them into 1 and 2 for comparison with e_MouseButton.
		DerButtonMouse = eventArgs.Button \ &H100000
	End Sub

	Private Sub imgNOTE_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOTE.MouseMove
		Dim h As String
		h = "Editer la synthése des attaches du portique"
		Call MainMESSAGE(h, False)
	End Sub

	Private Sub imgOUVR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOUVR.Click
		Call xcmd("OUVR")
	End Sub

	Private Sub imgOUVR_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgOUVR.MouseMove
		Dim h As String
		h = "Appel du module de données"
		Call MainMESSAGE(h, False)
	End Sub

	Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
		' Only a left click quits; other buttons are ignored.
		Select Case DerButtonMouse
			Case e_MouseButton.LEFT
				Call xcmd("QUITTER")
		End Select
	End Sub

	Private Sub imgQUIT_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgQUIT.MouseDown
		DerButtonMouse = eventArgs.Button \ &H100000
	End Sub

	Private Sub imgTRACER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTRACER.Click
		Select Case DerButtonMouse
			Case e_MouseButton.RIGHT
				Call xcmd("TRACER_ATT")
			Case e_MouseButton.LEFT
				Call xcmd("TRACER")
		End Select
	End Sub

	Private Sub imgTRACER_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgTRACER.MouseDown
		DerButtonMouse = eventArgs.Button \ &H100000
	End Sub

	''' <summary>
	''' Prints one titled block per attachment type by masking every attachment of another type,
	''' then restores the original masks, so the caller's visibility is unchanged afterwards.
	''' </summary>
	Private Sub Ed_Recap_TriType(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
		' Local tables: TypPtqAtt is indexed by JType up to 30, and AttAff holds each attachment's
		' original mask for up to 200 attachments.
		Dim TypPtqAtt(30) As Boolean
		Dim k As Short
		Dim i As Short
		Dim mm As Boolean
		Dim StrAff As Boolean
		Dim AttAff(200) As Boolean
		Dim JTyp As e_JType

		StrAff = False
		' Saves every mask and marks a type as present only if at least one of its attachments is
		' visible.
		For i = 1 To NbPtqAtt
			With PtqAtt(i)
				AttAff(i) = .msk
				If Not PtqAtt(i).msk Then TypPtqAtt(PtqAtt(i).JType) = True
			End With
		Next 
		' The type column is switched off during the grouped print because each block's heading
		' already names the type; it is restored after the loop.
		mm = edUTI_recap_colTYP
		edUTI_recap_colTYP = False

		For JTyp = e_JType.enc To e_JType.LimiteEntreAttEnc
			If TypPtqAtt(JTyp) Then
				' Calls rtfSTL before every type heading except the first.
				If StrAff Then
					rtfSTL(rtf, 1)
				Else
					StrAff = True
				End If
				rtf.SetBold(True)
				Call rtfPRINT(rtf, "Type=" & JType2Name(JTyp) & "", True, False, False)
				rtf.SetBold(False)
				For k = 1 To NbPtqAtt
					' An attachment is shown in this pass only if its type matches and it was
					' originally unmasked; e.g. a visible attachment of another type gets msk =
					' True here.
					PtqAtt(k).msk = (PtqAtt(k).JType <> JTyp) Or AttAff(k)
				Next 
				Call Ed_Recap(rtf)
			End If
		Next 
		edUTI_recap_colTYP = mm
		For k = 1 To NbPtqAtt
			PtqAtt(k).msk = AttAff(k)
		Next 
	End Sub
	''' <summary>
	''' Two passes over the unmasked attachments: the first gathers distinct materials into tjp
	''' (lstmat entries) and bolt classes into mtrx (lstbou entries), totals piece counts in lstsec
	''' and bolt counts in lstAttr, and the second writes one row per attachment.
	''' </summary>
	Private Sub Ed_Recap(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
		Dim NomAtt As String
		Dim tjp(200) As Short
		Dim mtrx(200) As Single
		Dim fmtDonnees As String
		Dim fmtLigne As String
		Dim fmtMaxi As String = ""
		Dim nGrp As Boolean
		Dim v2 As Short
		Dim numrow As Short

		Dim lsttxtrv As Short
		Dim lstsec As Short
		Dim lstmat As Short
		Dim lstbou As Short
		Dim lstcol As Short
		Dim lstAttr As Short
		Dim colGrp As Short
		Dim colTyp As Short
		Dim colSec As Short
		Dim colBou As Short
		Dim ilst As Short
		Dim ih As Short
		Dim G_perc As Single
		Dim c1 As Boolean
		Dim ICOL As Short

		' Pusin layouts for text mode: fmtDonnees prints the attachment line and fmtLigne the
		' piece and bolt detail lines below it.
		fmtDonnees = "\    \;\                         \;  ##0; ###0%;\          \"
		fmtLigne = "      ;                           ;     ;      ;            ;\                \;\                 \"
		nGrp = False
		For ih = 1 To NbPtqAtt
			If Not PtqAtt(ih).msk Then
				If PtqAtt(ih).nugrp Then nGrp = True
				For ICOL = 1 To PtqAtt(ih).nbLstSec
					Call Aj_LstInt(PtqAtt(ih).LstSec(ICOL).numat, lstmat, tjp)
					lstsec = lstsec + PtqAtt(ih).LstSec(ICOL).Nb
				Next 
				For ICOL = 1 To PtqAtt(ih).nbLstBou
					Call Aj_LstSng(PtqAtt(ih).LstBou(ICOL).cls, lstbou, mtrx)
					lstAttr = lstAttr + PtqAtt(ih).LstBou(ICOL).Nbr
				Next 
			End If
		Next 
		' The group column appears only if the option is on and some visible attachment has a
		' nonzero nugrp.
		nGrp = nGrp And edUTI_Recap_colGRP
		If uRTF Then
			Call RTFtab_Raz()
			' The Num column is 2 wide when neither the group nor the type column is present,
			' otherwise 1.
			Call RTFtab_inicol(lstcol, "Num", IIf(Not nGrp And Not edUTI_recap_colTYP, 2, 1), "", "", 1, "G", 5)
			If nGrp Then Call RTFtab_inicol(colGrp, "Grp", 1, "", "", 1, "G", 5)
			If edUTI_recap_colTYP Then Call RTFtab_inicol(colTyp, "Type", 5, "", "", 1, "G", 5)
			If edUTI_Recap_colCAL Then
				Call RTFtab_inicol_tx(lsttxtrv, "taux", 1.3, 5)
				Call RTFtab_inicol(v2, "Vérif", 1.5, "", "", 1, "G", 5)
			End If
			If edUTI_Recap_colSEC Then
				' With a single material, its name goes into the header and the rows omit it,
				' since they add the material only when lstmat > 1; bolts follow the same rule
				' through lstbou = 1.
				NomAtt = lstsec & " #-852#"
				If lstmat = 1 Then NomAtt = NomAtt & "\par " & NomMateriau(tjp(1))
				Call RTFtab_inicol(colSec, NomAtt, 4, "", "", 1, "G", 5)
			End If
			If edUTI_Recap_colBOU Then
				NomAtt = lstAttr & " #-613#"
				If lstbou = 1 Then NomAtt = NomAtt & "\par " & ChgComma(CStr(mtrx(1)), "", "", "", "", "", "")
				Call RTFtab_inicol(colBou, NomAtt, 3, "", "", 1, "G", 5)
			End If
			' Column indices stay 0 when unused; maxis, padded with -939393, picks the last
			' Attaches column, and MiniNonNul/maxi give the Métrés span, e.g. colSec = 0, colBou =
			' 5 gives columns 5 to 5.
			Call RTFtab_Xtitre(0, "Attaches", lstcol, maxis(colTyp, colGrp, -939393, -939393, -939393, -939393, -939393))
			If edUTI_Recap_colCAL Then Call RTFtab_Xtitre(0, "Calcul", lsttxtrv, v2)
			Call RTFtab_Xtitre(0, "Métrés", CInt(MiniNonNul(colSec, colBou, 0, 0)), maxi(colSec, colBou))
			Call RTFtab_Start(rtf, "", False, True, False, -1)
		Else
			Call PrintLine(Nued, "Repere;Type                       ;Noeud;txTrv%;vérification;Pièces            ;Boulons")
			fmtMaxi = "Maxi  ;                           ;     ; ###0%;\          \"
		End If
		For ih = 1 To NbPtqAtt
			If Not PtqAtt(ih).msk Then
				numrow = numrow + 1
				s(1) = CStr(ih)
				s(2) = JType2Name(PtqAtt(ih).JType)
				v(3) = PtqAtt(ih).nunoe
				' txtrv is a ratio shown as a percentage, e.g. 0.85 becomes 85; G_perc takes the
				' maximum before v(4) is zeroed for attachments without results.
				v(4) = PtqAtt(ih).txtrv * 100
				G_perc = maxi(G_perc, v(4))
				' Status is "OK" when AttOK is set, "Dispo!" when the ratio is below 1 but not OK,
				' and "Taux" otherwise; without results it is left blank.
				If PtqAtt(ih).BLK_res Then
					If PtqAtt(ih).AttOK Then
						s(5) = "OK"
					ElseIf PtqAtt(ih).txtrv < 1 Then 
						s(5) = "Dispo!"
					Else
						s(5) = "Taux"
					End If
				Else
					v(4) = 0
					s(5) = ""
				End If
				If uRTF Then
					Call RTFtab_init_Text()
					Call RTFtab_val(lstcol, ih, 0, False, e_ZeroMode.formated)
					If colGrp > 0 And PtqAtt(ih).nugrp <> 0 Then Call RTFtab_val(colGrp, PtqAtt(ih).nugrp, 0, False, e_ZeroMode.formated)
					If colTyp > 0 Then RTFtab_text(colTyp) = (s(2))
					If edUTI_Recap_colCAL Then
						' The percentage is divided back to a ratio for the rate column.
						Call RTFtab_val(lsttxtrv, v(4) / 100, 0, False, e_ZeroMode.formated)
						RTFtab_text(v2) = (s(5))
					End If
					If colSec > 0 Then
						NomAtt = ""
						c1 = False
						For ilst = 1 To PtqAtt(ih).nbLstSec
							If c1 Then NomAtt = NomAtt & "\par "
							c1 = True
							If PtqAtt(ih).LstSec(ilst).Nb > 1 Then NomAtt = NomAtt & CStr(PtqAtt(ih).LstSec(ilst).Nb)
							NomAtt = NomAtt & PtqAtt(ih).LstSec(ilst).nomSEC
							' Sections whose name passes the StrLeft test against "G" and contains
							' "_S" get no length suffix; others get "x" plus the length, e.g. Nb =
							' 2 and "L50" give "2L50x" followed by the length.
							If StrLeft(PtqAtt(ih).LstSec(ilst).nomSEC, "G", False) And InStr(PtqAtt(ih).LstSec(ilst).nomSEC, "_S") Then
							Else
								NomAtt = NomAtt & "x" & valDIM(PtqAtt(ih).LstSec(ilst).lng, False, False)
							End If
							If lstmat > 1 Then
								NomAtt = NomAtt & " " & NomMateriau(PtqAtt(ih).LstSec(ilst).numat)
							End If
						Next 
						RTFtab_text(colSec) = NomAtt
					End If
					If colBou <> 0 Then
						NomAtt = ""
						c1 = False
						For ilst = 1 To PtqAtt(ih).nbLstBou
							' Bolt entries with a zero count are skipped so no empty line is
							' added.
							If PtqAtt(ih).LstBou(ilst).Nbr > 0 Then
								If c1 Then NomAtt = NomAtt & "\par "
								c1 = True
								NomAtt = NomAtt & PtqAtt_LibBouLst(ih, ilst, False, lstbou = 1, True)
							End If
						Next 
						RTFtab_text(colBou) = NomAtt
					End If
					Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
				Else
					Call Pusin(fmtDonnees, True)
					' Text mode prints as many detail lines as the longer of the piece and bolt
					' lists, leaving the shorter list's column blank.
					For ilst = 1 To maxi(PtqAtt(ih).nbLstBou, PtqAtt(ih).nbLstSec)
						s(1) = ""
						If ilst <= PtqAtt(ih).nbLstSec Then
							NomAtt = ""
							If PtqAtt(ih).LstSec(ilst).Nb > 1 Then NomAtt = NomAtt & CStr(PtqAtt(ih).LstSec(ilst).Nb)
							NomAtt = NomAtt & PtqAtt(ih).LstSec(ilst).nomSEC
							If StrLeft(PtqAtt(ih).LstSec(ilst).nomSEC, "G", False) And InStr(PtqAtt(ih).LstSec(ilst).nomSEC, "_S") Then
							Else
								NomAtt = NomAtt & "x" & valDIM(PtqAtt(ih).LstSec(ilst).lng, False, False)
							End If
							If lstmat > 1 Then NomAtt = NomAtt & " " & NomMateriau(PtqAtt(ih).LstSec(ilst).numat)
							s(1) = NomAtt
						End If
						s(2) = ""
						If ilst <= PtqAtt(ih).nbLstBou Then
							If PtqAtt(ih).LstBou(ilst).Nbr > 0 Then
								s(2) = PtqAtt_LibBouLst(ih, ilst, False, lstbou = 1, True)
							End If
						End If
						Call Pusin(fmtLigne, True)
					Next 
				End If
			End If
		Next 
		' The "maxi" row is written only when more than one row was printed and the calculation
		' columns are shown.
		If numrow > 1 And edUTI_Recap_colCAL Then
			If uRTF Then
				Call RTFtab_init_Text()
				RTFtab_text(1) = "maxi"
				Call RTFtab_val(lsttxtrv, G_perc / 100, 0, False, e_ZeroMode.formated)
				Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
			Else
				' In text mode the maximum goes into v(1), the slot fmtMaxi formats.
				v(1) = G_perc
				s(2) = ""
				Call PrintLine(Nued, usin(fmtMaxi))
			End If
		End If

		If uRTF Then
			Call RTFtab_end(rtf, False)
		End If
	End Sub
End Class
