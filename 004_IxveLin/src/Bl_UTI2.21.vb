' Keeps the entries of CMN_PTQ_ATT.PtqAtt in step with the display, the menus and the file ficlia.
' ATT_Copier copies one entry's data onto another of the same JType and rewrites its stored blocks
' in ficlia under the new number. The menu builders fill dropdowns by position, and each item's
' Tag is later run through tag2cmd. The masking and isolating routines either set the msk flags
' and call redess, or send MSK/AFF commands through xcmd. The two load routines fill record fields
' from xad(1..n) as selected by a section key.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class BL_UTI2
	Inherits System.Windows.Forms.Form

	'High Level Functions
	Public Sub ATT_Copier(ByRef nu0 As Short, ByRef nu1 As Short)
		Dim a As Boolean
		Dim nomold, nomnew, nomtmp As String
		Dim i, Nline, nsortie, nentree As Short
		Dim s As String
		Dim t, nuatt, nbliBou, cpt, itral As Short
		Dim nugrp As Short
		Dim y0 As Short
		Dim S1_invalide As Object
		Dim ptq As CMN_PTQ_ATT.t_PtqAtt

		' Copying an entry onto itself would delete its own blocks below, so it returns at once.
		If nu0 = nu1 Then
			Exit Sub
		End If
		If CMN_PTQ_ATT.PtqAtt(nu0).JType <> CMN_PTQ_ATT.PtqAtt(nu1).JType Then
			MsgBox("Attaches de types différents")
			Exit Sub
		End If

		' The destination's existing blocks are cleared from ficlia first, because the file pass
		' below appends the source blocks renumbered as nu1.
		delBlocUTI(ficlia, "???_ATT", nu1)

		' The source is copied into a separate snapshot, and the fields are read from that
		' snapshot rather than straight from PtqAtt(nu0).
		ptq = New CMN_PTQ_ATT.t_PtqAtt(0)
		ptq.setFrom(CMN_PTQ_ATT.PtqAtt(nu0))

		With CMN_PTQ_ATT.PtqAtt(nu1)

			.AttOK = ptq.AttOK
			.BLK_don = ptq.BLK_don
			.BLK_res = ptq.BLK_res
			.nbLstBou = ptq.nbLstBou
			.nbLstSec = ptq.nbLstSec

			' Only the first nbLstBou entries are copied; any LstBou slots beyond that keep the
			' destination's old values, and the same holds for LstSec.
			For itral = 1 To .nbLstBou
				.LstBou(itral) = ptq.LstBou(itral)
			Next itral
			For itral = 1 To .nbLstSec
				.LstSec(itral) = ptq.LstSec(itral)
			Next itral

			.txtrv = ptq.txtrv

		End With


		s = ""
		' The file pass runs only when the source has stored result blocks; otherwise only the
		' in-memory copy is made.
		If CMN_PTQ_ATT.PtqAtt(nu0).BLK_res Then
			' The temporary file is named from ficlia with a $$$ ending, and any leftover copy is
			' deleted before it is reused.
			nomold = StrDelRight(ficlia, 3) & "$$$"
			If FichierExiste(nomold, False) Then Kill(nomold)

			nentree = FreeFile()
			FileOpen(nentree, ficlia, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
			nsortie = FreeFile()
			FileOpen(nsortie, nomold, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
			' The first two lines of ficlia are read and dropped as a header, so the loop starts
			' at the first block header.
			s = LineInput(nentree)
			s = LineInput(nentree)
			While Not EOF(nentree)
				' Each block starts with a header of tag, entry number, line count cpt, group and
				' y0, followed by cpt raw text lines.
				Input(nentree, s) : Input(nentree, nuatt) : Input(nentree, cpt) : Input(nentree, nugrp) : Input(nentree, y0)
				a = False
				Select Case s
					Case "DON_ATT", "BOU_ATT", "RES_ATT", "SEC_ATT"
						If nuatt = nu0 Then
							a = True
						End If
				End Select
				' A matching block is written with nu1 in place of nu0, and its cpt body lines are
				' copied unchanged.
				If a Then
					WriteLine(nsortie, s, nu1, cpt, nugrp, y0)
					For t = 1 To cpt
						s = LineInput(nentree) : PrintLine(nsortie, s)
					Next t
				Else
					' The body of a block that is not copied must still be read, so that the next
					' Input call lands on a header.
					For t = 1 To cpt
						s = LineInput(nentree)
					Next t
				End If
			End While
			FileClose(nentree, nsortie)
			' On this second pass the handle names swap roles: ficlia is opened for Append and the
			' temporary file is read, so the renumbered blocks go to the end of ficlia.
			nentree = FreeFile()
			FileOpen(nentree, ficlia, OpenMode.Append, OpenAccess.Default, OpenShare.Default, -1)
			nsortie = FreeFile()
			FileOpen(nsortie, nomold, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
			While Not EOF(nsortie)
				s = LineInput(nsortie) : PrintLine(nentree, s)
			End While
			FileClose(nentree, nsortie)
			If FichierExiste(nomold, False) Then Kill(nomold)
		End If
	End Sub
	''' <summary>
	''' Each MnuSeqDraw_add call fills the next slot, and i advances by one per call, separators
	''' included. Captions holding #-n# tokens are expanded by MsgNum1.
	''' </summary>
	Public Sub Ini_MnuSeqDraw()
		Dim old As Boolean
		Dim defPre, s As String
		Dim i As Short
		Dim COMMANDE As String
		Dim Caption As String

		i = 0
		defPre = "#-388# #-960# #-388# : "
		MnuSeqDraw_add(i, defPre & "toutes", "SEQ.TRACAGE_ATT.ALL")
		MnuSeqDraw_add(i, defPre & "affichée", "SEQ.TRACAGE_ATT.AFF")
		MnuSeqDraw_add(i, defPre & "calculée", "SEQ.TRACAGE_ATT.CAL")
		MnuSeqDraw_add(i, defPre & "calculée ok", "SEQ.TRACAGE_ATT.CAL_OK")
		MnuSeqDraw_add(i, defPre & "calculée non ok", "SEQ.TRACAGE_ATT.CAL_NO.OK")

		MnuSeqDraw_add(i, "-")
		defPre = "#-552# #-960# : "
		MnuSeqDraw_add(i, defPre & "#-632# #-389#", "SEQ.TRACAGE_PTQ.TYPATT")
		MnuSeqDraw_add(i, defPre & "#-631# #-389#", "SEQ.TRACAGE_PTQ.GRPATT")
		MnuSeqDraw_add(i, defPre & "#-732# #-613#", "SEQ.TRACAGE_PTQ.DIABOU")

		MnuSeqDraw_add(i, "-")
		MnuSeqDraw_add(i, CStr(-517), "OPT.SEQDRAW")

		defPre = "DEV.SEQDRAW="
		MnuSeqDraw_add(i, "-")
		' IndeX is ByRef, so indexMnuDrawEachToDevice receives this item's slot. Counting from
		' i=0, it is 12 (five items, a separator, three items, a separator, one item, a
		' separator).
		MnuSeqDraw_add(i, "#-969# #-658#+#-971#", defPre & "SCR_PAUSE", indexMnuDrawEachToDevice)
		MnuSeqDraw_add(i, "#-969# #-658#+#-972#", defPre & "SCR_TEMPO")
		MnuSeqDraw_add(i, "#-969# #-970#", defPre & "PRN")
		MnuSeqDraw_add(i, "-")
		MnuSeqDraw_add(i, "#-969# #-695# RTF", defPre & "RTF")
		MnuSeqDraw_add(i, "#-969# #-695# PDF", defPre & "PDF")

		MnuSeqDraw_add(i, "-")
		s = defPre & "PAGE="
		MnuSeqDraw_add(i, "demi-page", s & CStr(0))
		MnuSeqDraw_add(i, "pleine-page", s & CStr(1))

		MnuSeqDraw_add(i, "-")
		s = defPre & "ORIENTATION="
		MnuSeqDraw_add(i, "portrait", s & CStr(0))
		MnuSeqDraw_add(i, "paysage", s & CStr(1))

	End Sub
	Private Sub MnuSeqDraw_add(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Short = 0)
		Dim l As System.Windows.Forms.ToolStripMenuItem
		Dim m As System.Windows.Forms.ToolStripSeparator
		Dim quisuisje As System.Windows.Forms.ToolStripItem
		Dim separat As Boolean

		' Reports the slot through the optional ByRef argument before i is incremented.
		IndeX = i

		separat = False

		With menusTracerPTQchq.DropDownItems
			' Slot 0 reuses the existing _mnuTracerPTQchq_0 item. A "-" caption in slot 0
			' therefore adds no separator, and that item stays clickable.
			If caption = "-" Then
				If i > 0 Then
					m = New System.Windows.Forms.ToolStripSeparator
					.Insert(i + .IndexOf(_mnuTracerPTQchq_0), m)
					separat = True
				End If
			Else
				If i > 0 Then
					l = New System.Windows.Forms.ToolStripMenuItem
					.Insert(i + .IndexOf(_mnuTracerPTQchq_0), l)
				End If
			End If
			' Slots are counted from the base item's current index, so insertion order decides
			' menu order.
			quisuisje = .Item(i + .IndexOf(_mnuTracerPTQchq_0))

			quisuisje.Text = MsgNum1(caption)
			quisuisje.Tag = COMMANDE
			quisuisje.Visible = True

			' Separators get no Click handler. Removing the handler before adding it keeps a
			' rebuilt menu from running a command twice per click.
			If Not separat Then
				RemoveHandler quisuisje.Click, AddressOf mnuTracerPTQchq_Click
				AddHandler quisuisje.Click, AddressOf mnuTracerPTQchq_Click
			End If

			quisuisje = Nothing
		End With


		i = i + 1
	End Sub
	Public Sub mnuTracerPTQchq_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		' The offset of the clicked item from the base item is used as the index into
		' DropDownItems. The Tag found there is passed to tag2cmd.
		Dim Index As Short = menusTracerPTQchq.DropDownItems.IndexOf(eventSender) - menusTracerPTQchq.DropDownItems.IndexOf(_mnuTracerPTQchq_0)

		tag2cmd(menusTracerPTQchq.DropDownItems.Item(Index).Tag)

	End Sub
	''' <summary>
	''' The popup handlers act on the currently selected entry, S1_OBJnum.
	''' </summary>
	Sub POP_isolerGRP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles POP_isolerGRP.Click
		Call IsolerGRP(PtqAtt(S1_OBJnum).nugrp)
	End Sub
	Sub POP_isolerTYP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles POP_isolerTYP.Click
		Call IsolerTYP(PtqAtt(S1_OBJnum).JType)
	End Sub
	Sub POP_isolerDIA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles POP_isolerDIA.Click
		Call IsolerDIA(S1_OBJnum)
	End Sub
	Sub POP_isolerCLS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles POP_isolerCLS.Click
		Call IsolerCLS(S1_OBJnum)
	End Sub
	Public Sub MasquerDIA(ByRef nuATP As Short)
		Dim dia As Short
		With PtqAtt(nuATP)
			For dia = 1 To .nbLstBou
				xcmd("MSK.DIA=" & .LstBou(dia).dia)
			Next dia
		End With
	End Sub
	Public Sub IsolerDIA(ByRef nuATP As Short)
		Dim dia As Short
		' Everything is masked first, and then each LstBou diameter is shown, so only the
		' diameters of this entry stay visible.
		xcmd("MSK_TOUT")
		With PtqAtt(nuATP)
			For dia = 1 To .nbLstBou
				xcmd("AFF.DIA=" & .LstBou(dia).dia)
			Next dia
		End With
	End Sub
	Public Sub IsolerCLS(ByRef nuATP As Short)
		Dim dia As Short
		xcmd("MSK_TOUT")
		With PtqAtt(nuATP)
			For dia = 1 To .nbLstBou
				' IsolerCLS follows the same pattern as IsolerDIA but works on the cls text,
				' passed through ChgComma.
				xcmd("AFF.CLS=" & ChgComma(.LstBou(dia).cls, "", "", "", "", "", ""))
			Next dia
		End With
	End Sub
	Public Sub MasquerCLS(ByRef nuATP As Short)
		Dim dia As Short
		With PtqAtt(nuATP)
			For dia = 1 To .nbLstBou
				xcmd("MSK.CLS=" & ChgComma(.LstBou(dia).cls, "", "", "", "", "", ""))
			Next dia
		End With
	End Sub
	Sub POP_isoler_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles POP_isoler.Click
		Dim S1_On As Short

		' Only ATP objects are handled; any other selection returns without redrawing.
		Select Case S1_OBJtyp
			Case TypObjetUTI.ATP
				For S1_On = 1 To NbPtqAtt
					PtqAtt(S1_On).msk = True
				Next S1_On
				' Every entry is masked, and then only the selected one is unmasked.
				PtqAtt(S1_OBJnum).msk = False
			Case Else
				Exit Sub
		End Select
		Call redess()
	End Sub
	Sub POP_masquer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles POP_masquer.Click
		Select Case S1_OBJtyp
			Case TypObjetUTI.ATP
				PtqAtt(S1_OBJnum).msk = True
			Case Else
				Exit Sub
		End Select
		Call redess()
	End Sub
	Sub POP_masquerCLS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles POP_masquerCLS.Click
		Dim dia As Short
		With PtqAtt(S1_OBJnum)
			For dia = 1 To .nbLstBou
				xcmd("MSK.CLS=" & ChgComma(.LstBou(dia).cls, "", "", "", "", "", ""))
			Next dia
		End With
	End Sub
	Sub POP_masquerDIA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles POP_masquerDIA.Click
		Dim dia As Short
		With PtqAtt(S1_OBJnum)
			For dia = 1 To .nbLstBou
				xcmd("MSK.DIA=" & .LstBou(dia).dia)
			Next dia
		End With
	End Sub
	Sub POP_masquerGRP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles POP_masquerGRP.Click
		Call Masquer_Grp(PtqAtt(S1_OBJnum).nugrp)
	End Sub
	Sub POP_masquerTYP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles POP_masquerTYP.Click
		Call MasquerType(PtqAtt(S1_OBJnum).JType)
	End Sub
	Sub POP_modifier_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles POP_modifier.Click
		Select Case S1_OBJtyp
			Case TypObjetUTI.ATP
				' The selected entry is passed to Extrait_Att, and then this form is closed.
				Extrait_Att(S1_OBJnum)
				Me.Close()
			Case Else
				Exit Sub
		End Select
	End Sub
	Public Sub MasquerType(ByRef JType As e_JType, Optional ByRef n As Short = 0)
		Dim on0 As Short
		' n counts the entries still visible after the pass, including visible entries of other
		' types. For example, with 5 entries of which 2 have this type and 1 other is already
		' masked, n ends as 2.
		n = 0
		For on0 = 1 To NbPtqAtt
			With PtqAtt(on0)
				If .JType = JType Then .msk = True
				If Not .msk Then n = n + 1
			End With
		Next on0
		redess()
	End Sub
	Public Sub IsolerTYP(ByRef JType As e_JType)
		Dim on0 As Short
		' The incoming JType is ignored and replaced with the selected entry's type. Because the
		' argument is ByRef, the caller's variable changes too.
		JType = PtqAtt(S1_OBJnum).JType
		For on0 = 1 To NbPtqAtt
			With PtqAtt(on0)
				.msk = (.JType <> JType)
			End With
		Next on0
		redess()
	End Sub
	Public Sub Masquer_Grp(ByRef nugrp As Short, Optional ByRef n As Short = 0)
		Dim on0 As Short

		' A group number of 0 marks an entry with no group. A message is shown, n is set to 1 and
		' nothing is redrawn.
		If nugrp = 0 Then
			MsgBox("Cette attache est isolée !!!")
			n = 1
			Exit Sub
		End If

		n = 0
		For on0 = 1 To NbPtqAtt
			With PtqAtt(on0)
				If .nugrp = nugrp Then .msk = True
				If Not .msk Then n = n + 1
			End With
		Next on0
		redess()
	End Sub
	Public Sub IsolerGRP(ByRef nugrp As Short)
		Dim on0 As Short
		For on0 = 1 To NbPtqAtt
			With PtqAtt(on0)
				' Entries of the group are shown and all others are masked. With nugrp 0, every
				' ungrouped entry is shown.
				.msk = (.nugrp <> nugrp)
			End With
		Next on0
		redess()
	End Sub
	Public Sub Ini_MnuAide()
		Dim acc As Short
		Dim Caption, COMMANDE As String

		Aj_mnuAide(acc, "&Recherche aide sur", "AIDE_SUR")
		Aj_mnuAide(acc, "-")
		Aj_mnuAide(acc, "www.editeur.example", "WELVIDEX.COM")
		Aj_mnuAide(acc, "www.editeur.example/avantages", "WELVIDEX.AVANTAGES")

		Aj_mnuAide(acc, "-")
		Aj_mnuAide(acc, "#-813# " & titre_prog, "A.PROPOS.DE")
	End Sub
	''' <summary>
	''' Aj_mnuAide follows the same slot, separator and handler rules as MnuSeqDraw_add, applied to
	''' menus_AIDE.
	''' </summary>
	Public Sub Aj_mnuAide(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "")
		Dim oldsep As Boolean
		Dim l As System.Windows.Forms.ToolStripMenuItem
		Dim m As System.Windows.Forms.ToolStripSeparator
		Dim quisuisje As System.Windows.Forms.ToolStripItem

		oldsep = False
		If caption = "-" Then
			If i > 0 Then
				m = New System.Windows.Forms.ToolStripSeparator
				menus_AIDE.DropDownItems.Insert(i + menus_AIDE.DropDownItems.IndexOf(_mnuAIDE_0), m)
				oldsep = True
			End If
		Else
			If i > 0 Then
				l = New System.Windows.Forms.ToolStripMenuItem
				menus_AIDE.DropDownItems.Insert(i + menus_AIDE.DropDownItems.IndexOf(_mnuAIDE_0), l)
			End If
		End If
		quisuisje = menus_AIDE.DropDownItems.Item(i + menus_AIDE.DropDownItems.IndexOf(_mnuAIDE_0))
		quisuisje.Text = MsgNum1(caption)
		quisuisje.Tag = COMMANDE
		quisuisje.Visible = True


		If Not oldsep Then
			RemoveHandler quisuisje.Click, AddressOf mnuAide_Click
			AddHandler quisuisje.Click, AddressOf mnuAide_Click
		End If
		quisuisje = Nothing
		i = i + 1

	End Sub
	Public Sub mnuAide_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim Index As Short = menus_AIDE.DropDownItems.IndexOf(eventSender) - menus_AIDE.DropDownItems.IndexOf(_mnuAIDE_0)

		tag2cmd(menus_AIDE.DropDownItems.Item(Index).Tag)

	End Sub
	''' <summary>
	''' Unmasks entries whose auto flag equals auto and leaves the others as they were.
	''' </summary>
	Public Sub chg_ATTaff_Origine(ByRef auto As Boolean)
		Dim on1 As Short

		For on1 = 1 To NbPtqAtt
			With PtqAtt(on1)
				If .auto = auto Then
					.msk = False
				End If
			End With
		Next on1
		redess()
	End Sub
	''' <summary>
	''' Masks entries whose auto flag equals auto and leaves the others as they were.
	''' </summary>
	Public Sub chg_ATTmsk_Origine(ByRef auto As Boolean)
		Dim on1 As Short

		For on1 = 1 To NbPtqAtt
			With PtqAtt(on1)
				If .auto = auto Then
					.msk = True
				End If
			End With
		Next on1
		redess()
	End Sub
	Public Sub chg_ATTaffque_Origine(ByRef auto As Boolean)
		Dim on1 As Short

		For on1 = 1 To NbPtqAtt
			With PtqAtt(on1)
				' Shows exactly the entries whose auto flag equals auto and masks the rest.
				.msk = .auto <> auto
			End With
		Next on1
		redess()
	End Sub
	Private Sub mnuSeqNote_Att_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSeqNote_Att.Click
		xcmd("SEQNOTE")
	End Sub
	Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
		xcmd("OPT.SEQNOTE")
	End Sub

	Public Sub BLUTI_Load07_RenBouExt(ByRef w As String, ByRef ren As BL07_Module_EncPouPou.t07_RenBouExt)
		' Only an empty section key loads this record; any other key leaves ren unchanged. Each
		' xad(1..10) value is converted with CSng or CShort, which raise an exception on
		' non-numeric text or out-of-range values.
		Select Case w
			Case ""
				With ren
					.e_ini = CSng(xad(1))
					.lng_Ini = CSng(xad(2))
					.lng = CSng(xad(3))
					.numat_ini = CShort(xad(4))
					.numat = CShort(xad(5))
					.e = CSng(xad(6))
					.H_ini = CSng(xad(7))
					.h = CSng(xad(8))
					.s = CSng(xad(9))
					.LngTout = CSng(xad(10))
				End With
		End Select
	End Sub

	Public Sub BLUTI_Load07_RenAile(ByRef w As String, ByRef ren As BL07_Module_EncPouPou.t07_RenAile)
		Select Case w
			' The "SEC" key fills thickness and width pairs from xad(1..4). The "DIV" key fills
			' typ as raw text, plus four converted values.
			Case "SEC"
				With ren
					.e_ini = CSng(xad(1))
					.b_ini = CSng(xad(2))
					.e = CSng(xad(3))
					.b = CSng(xad(4))
				End With
			Case "DIV"
				With ren
					.typ = xad(1)
					.L_ini = CSng(xad(2))
					.l = CSng(xad(3))
					.numat_ini = CShort(xad(4))
					' numat is converted with CByte, so values outside 0 to 255 raise an overflow,
					' unlike numat_ini, which uses CShort.
					.numat = CByte(xad(5))
				End With
		End Select
	End Sub


End Class
