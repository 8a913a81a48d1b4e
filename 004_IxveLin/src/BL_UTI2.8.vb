' Reads a block-structured text data file into shared arrays and records, and builds a section
' profile from the last parsed record. Each block starts with a header giving its name, block
' number, line count (nlin) and two column counts (ncola, ncoln). The reader then switches on the
' name and reads nlin records through UTILectLig, which leaves the parsed values in xac, xai, xad
' and the row number in nulin. Unknown blocks are skipped line by line so the next header is read
' from the right place. LectProfUTI uses the same xac/xai/xad buffers, so it must run right after
' UTILectLig has read a profile record.
Option Strict Off
Option Explicit On
Partial Friend Class BL_UTI2
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Looks the profile up in the catalogue by name when xac(1) holds one. Otherwise, or when the
	''' lookup fails, it builds prf from the section code xai(1) and the dimensions in xad; nuext
	''' picks which group of four dimensions is used.
	''' </summary>
	Private Sub LectProfUTI(ByRef gam As String, ByRef ref As Single, ByRef prf As METAL.Tprof, Optional ByRef nuext As Short = 0)
		
		Dim ii, iex As Short
		Dim cara As METAL.Tcar
		Dim nugr, cods, dumt, nucst As Short
		' An empty name skips the catalogue and goes straight to the dimension fallback.
		If xac(1) <> "" Then
			gam = xac(1)
			' A name such as "HEA 200" is split at the first space: ii = 4, so ref = Val(" 200") =
			' 200 and gam = "HEA".
			ii = InStr(gam, " ")
			If ii > 0 Then
				ref = Val(Mid(gam, ii))
				gam = Strings.Left(gam, ii - 1)
			End If
			Call METAL.profenr(gam, ref, nugr, dumt)
			' A zero group number from profenr means the name and ref were not found in the
			' catalogue.
			If nugr <> 0 Then
				Call METAL.profcar(gam, ref, nugr, cara, prf, nucst)
				gam = gam
				ref = ref
				cods = 0
			Else
				cods = -1
			End If
			
		Else
			cods = -1
			
		End If
		
		' In the fallback case gam and ref are cleared, so the caller sees no catalogue name for
		' this section.
		If cods <> 0 Then
			gam = ""
			ref = 0
			Select Case xai(1) Mod 100
				Case 2
					prf.typ = METAL.e_SectionForm.I
				Case 5
					prf.typ = METAL.e_SectionForm.O 'carreau creur
				Case 7
					prf.typ = METAL.e_SectionForm.T 'prof en T
				Case 1
					prf.typ = METAL.e_SectionForm.R 'rectangle
				Case Else
					MsgBox("Section PRS code " & xai(1) & " pas gérée")
			End Select
			' Each extra section uses the next four xad slots: nuext = 0 reads xad(2..5), and
			' nuext = 1 reads xad(6..9). Values are multiplied by 1000 for the profile fields.
			iex = nuext * 4
			prf.h = xad(2 + iex) * 1000#
			prf.tw = xad(3 + iex) * 1000#
			prf.b = xad(4 + iex) * 1000#
			prf.tf = xad(5 + iex) * 1000#
			' The radius is taken from xad(6) only for codes below 2000, e.g. 1002; code 2002 gets
			' 0. IIf evaluates both branches, so xad(6) is always read.
			prf.r = IIf(xai(1) < 2000, xad(6) * 1000#, 0)
			prf.indice = ""
		End If
	End Sub
    ''' <summary>
    ''' Reads only the combination blocks (COM, PON, CMB_FLAGS) from ficUTI and skips every other
    ''' block.
    ''' </summary>
    Public Sub UTI_LireCMB(ByRef ficUTI As String)
        Dim txt As String = ""
        Dim typmac As String = ""
        Dim ti As Single
        Dim iv As Short
        Dim sss As String
        Dim nuBloc As Short
        Dim nt As Short
        Dim lig As String = ""

        nt = FreeFile()
        ' The file is opened before the Try, so an open failure reaches the caller without running
        ' FileClose.
        FileOpen(nt, ficUTI, OpenMode.Input)
        Try
        nuficUTI = nt
        Input(nt, typmac)
        ' The second field of the first line is kept as a number in ti, but this method does not
        ' use it.
        Input(nt, lig)
        ti = Val(lig)
        ' nbcmb is reset so that a file without a COM block leaves zero combinations.
        nbcmb = 0
        ' Discards the rest of the first line so the loop starts on the first block header.
        sss = LineInput(nt)
        While Not EOF(nt)
            Input(nt, txt)
            Input(nt, nuBloc)
            Input(nt, nlin)
            Input(nt, ncola)
            Input(nt, ncoln)
            Select Case txt
                Case "COM"
                    nbcmb = nlin
                    For iv = 1 To nlin
                        Call UTILectLig(nt)
                        ' Rows outside 1..998 are still read, which keeps the file position right,
                        ' but their values are dropped.
                        If 0 < nulin And nulin <= 998 Then
                            ncmb(nulin) = xac(1)
                        End If
                    Next iv
                Case "PON"
                    For iv = 1 To nlin
                        Call UTILectLig(nt)
                        ' Inside a PON block, the block number names the target and each row
                        ' passes xai(1) and xad(2) to CBU_Set_1Coef. Rows are used only when the
                        ' row number is 1..80 and the block number is 1..998.
                        If 0 < nulin And nulin <= 80 And 0 < nuBloc And nuBloc <= 998 Then
                            Call CBU_Set_1Coef(nuBloc, xai(1), xad(2))
                        End If
                    Next iv
                Case "CMB_FLAGS"
                    For iv = 1 To nlin
                        Call UTILectLig(nt)
                        If 0 < nulin And nulin <= 998 Then
                            With cmb_tab(nulin)
                                ' Any nonzero integer in a column sets the matching flag to True.
                                .BARcm = xai(1) <> 0
                                .DEPv = xai(2) <> 0
                                .DEPt = xai(3) <> 0
                                .BARba = xai(4) <> 0
                                .BARcb = xai(5) <> 0
                            End With
                        End If
                    Next iv
                Case Else
                    ' An unknown block is skipped by reading nlin raw lines, one line per record.
                    For iv = 1 To nlin
                        sss = LineInput(nt)
                    Next iv
            End Select
        End While
        Finally
            ' Closes the file on normal end and on any exception raised while reading.
            FileClose(nt)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the full structure file ficlia. Defaults are set before reading, so blocks absent from
    ''' the file leave those defaults in place.
    ''' </summary>
    Private Sub LireAssUTI()
        Dim txt As String = ""
        Dim typmac As String = ""
        Dim ti As Single
        Dim ic, icc As Short
        Dim vs As String
        Dim nuBloc As Short
        Dim nt As Short
        Dim lig As String = ""
        Dim nugr, nb1, ib, idd, nuPtq As Short

        nt = FreeFile()
        FileOpen(nt, ficlia, OpenMode.Input)
        Try
        NeigeCoefExtrem = 1.66
        UTI_BL4_NbBouMini = 2 'cas des portiques (1 montant + 1 traverse)
        UTI_BL4_DeformationGenante = 0
        N_File_X = 0
        N_File_Y = 0

        nuficUTI = nt
        ' Attachment data is reset before the *_ATT blocks below fill it again.
        reset_PtqAtt()

        Input(nt, typmac)
        Input(nt, lig)
        ti = Val(lig)
        ' The rest of the first line is stored as Etude.
        Etude = LineInput(nt)
        While Not EOF(nt)
            Input(nt, txt)
            Input(nt, nuBloc)
            Input(nt, nlin)
            Input(nt, ncola)
            Input(nt, ncoln)
            Select Case txt
                Case "NEF"
                    ' NEF rows are stored by their position in the block, not by nulin.
                    For ic = 1 To nlin
                        Call UTILectLig(nt)
                        For icc = 1 To 8
                            pnef(ic, icc) = xai(icc)
                        Next icc
                        ' When column 6 is zero and column 7 or 8 holds a code whose tens value
                        ' exceeds 41, column 6 gets 410 plus the row. For example, row 3 with 425
                        ' in column 7 gets 413, since 425 \ 10 = 42.
                        If pnef(ic, 6) = 0 And (pnef(ic, 7) \ 10 > 41 Or pnef(ic, 8) \ 10 > 41) Then
                            pnef(ic, 6) = 410 + ic
                        End If
                    Next ic
                Case "FIC_CMB.AUTO"
                    ' CmbAuto_Charger runs right after its block is read, so it works on that
                    ' block's data.
                    Call CmbAuto_LoadBlocUTI(nlin, False)
                    CmbAuto_Charger()
                Case "PTQ_ATT"
                    Call PtqAtt_LoadUTI(nlin, NbPtqAtt, PtqAtt)
                Case "BAR_AFF"
                    For ic = 1 To nlin
                        Call UTILectLig(nt)
                        ' Bar rows are kept only for numbers 1..300, and node rows below only for
                        ' 1..200.
                        If 0 < nulin And nulin <= 300 Then
                            With bar(nulin)
                                .PosSecY = xai(1)
                                .DySec = xad(2)
                            End With
                        End If
                    Next ic
                Case "BARRE"
                    For ic = 1 To nlin
                        Call UTILectLig(nt)
                        If 0 < nulin And nulin <= 300 Then
                            With bar(nulin)
                                .nurev = xai(7)
                                .NB_métré = xai(8)
                            End With
                        End If
                    Next ic
                Case "NOEUD"
                    For ic = 1 To nlin
                        Call UTILectLig(nt)
                        If 0 < nulin And nulin <= 200 Then
                            Nodes(nulin).nom = xac(1)
                        End If
                    Next ic
                Case "COM"
                    For ic = 1 To nlin
                        Call UTILectLig(nt)
                        If 0 < nulin And nulin <= 998 Then
                            ncmb(nulin) = xac(1)
                        End If
                    Next ic
                Case "PON"
                    For ic = 1 To nlin
                        Call UTILectLig(nt)
                        If 0 < nulin And nulin <= 80 And 0 < nuBloc And nuBloc <= 998 Then
                            Call CBU_Set_1Coef(nuBloc, xai(1), xad(2))
                        End If
                    Next ic
                Case "CMB_FLAGS"
                    For ic = 1 To nlin
                        Call UTILectLig(nt)
                        If 0 < nulin And nulin <= 998 Then
                            With cmb_tab(nulin)
                                .BARcm = xai(1) <> 0
                                .DEPv = xai(2) <> 0
                                .DEPt = xai(3) <> 0
                                .BARba = xai(4) <> 0
                                .BARcb = xai(5) <> 0
                            End With
                        End If
                    Next ic
                ' The six integers on a REL row fill two ends of three values each: xai(1..3) go
                ' to ib = 0 and xai(4..6) go to ib = 1. Unlike the blocks above, nulin is not
                ' range-checked here.
                Case "REL"
                    For ic = 1 To nlin
                        Call UTILectLig(nt)
                        icc = 0
                        For ib = 0 To 1
                            For idd = 1 To 3
                                icc = icc + 1
                                Rel(nulin, ib, idd) = xai(icc)
                            Next idd
                        Next ib
                    Next ic
                Case "GRILLE_X"
                    Call LireBlocFileX(nlin)
                Case "GRILLE_Y"
                    Call LireBlocFileY(nlin)
                Case "OPT_CAL"
                    ' Only the first OPT_CAL row is used; the remaining rows are read and ignored.
                    For ic = 1 To nlin
                        Call UTILectLig(nt)
                        Select Case ic
                            Case 1
                                RepPage = xac(1)
                                Zportiq = xad(3)
                                UTI_BL4_DeformationGenante = xai(2)
                                UTI_BL4_NbBouMini = xai(4)
                        End Select
                    Next ic
                Case "CLI", "CLIMAT"
                    ' For the older CLI block, the column counts are forced before each row is
                    ' read: ncola = 0, and ncoln = 6 on row 4 or 7 on other rows. Only row 1 is
                    ' used, giving the frame spacing and the building length.
                    If txt = "CLI" Then
                        ncola = 0
                    End If
                    For ic = 1 To nlin
                        If txt = "CLI" Then
                            If (ic = 4) Then
                                ncoln = 6
                            Else
                                ncoln = 7
                            End If
                        End If
                        Call UTILectLig(nt)
                        If (ic = 1) Then
                            EntraxePortique = xad(1)
                            LongBatiment = xad(2)
                        End If
                    Next ic
                Case "NOE"
                    ' Nodes are stored in row order and their count is kept in UTI2_nn.
                    UTI2_nn = nlin
                    For ic = 1 To UTI2_nn
                        Call UTILectLig(nt)
                        xzz(ic) = xad(1)
                        yzz(ic) = xad(2)
                        nuapp(ic) = xai(7)
                        Sup(ic) = xai(8)
                    Next ic
                Case "BAR"
                    ' Bars are stored in row order, and Nb counts them; the GEO block below
                    ' depends on Nb and igeo set here.
                    Nb = nlin
                    For ic = 1 To Nb
                        Call UTILectLig(nt)
                        With bar(ic)
                            jzz(ic, 1) = xai(1)
                            jzz(ic, 2) = xai(2)
                            nugr = xai(3)
                            ' For files whose version value is below 2004.03, group numbers
                            ' 491..499 are moved up by 210, e.g. 495 becomes 705.
                            If ti < 2004.03 And 490 < nugr And nugr <= 499 Then
                                nugr += 210
                            End If
                            ngr(ic) = nugr
                            .numat = xai(4)
                            .irel = xai(5)
                            ' A material number of 0 is replaced by the steel default nuMatAcier.
                            If .numat = 0 Then .numat = nuMatAcier
                            .igeo = xai(6)
                            .Egousset = xad(11)
                            .Mode_DiaBou = xai(12)
                        End With
                        beta(ic) = xad(10)
                    Next ic
                Case "GEO"
                    NbGeo = nlin
                    For ic = 1 To nlin
                        Call UTILectLig(nt)
                        geoprof(ic) = xac(1)
                        codGeo(ic) = xai(1)
                        For icc = 1 To 10
                            vgeo(ic, icc) = xad(1 + icc)
                        Next icc
                        ' When at least one bar with geometry ic still has cod = 0, every bar with
                        ' that geometry gets this row's code. If all those bars already have a
                        ' code, none is changed.
                        For icc = 1 To Nb
                            With bar(icc)
                                If .igeo = ic And .cod = 0 Then
                                    For nb1 = 1 To Nb
                                        With bar(nb1)
                                            If .igeo = ic Then
                                                .cod = xai(1)
                                                ' Codes ending in 3 (mod 1000) are lowered by one,
                                                ' e.g. 1003 becomes 1002.
                                                If .cod Mod 1000 = 3 Then .cod = .cod - 1
                                            End If
                                        End With
                                    Next nb1
                                    Exit For
                                End If
                            End With
                        Next icc
                    Next ic
                Case "AJUST"
                    ' A one-column AJUST block is read as two columns, so both the dy and dx
                    ' values are filled.
                    If ncoln = 1 Then ncoln = 2
                    For ic = 1 To nlin
                        Call UTILectLig(nt)
                        dycm(nulin) = xad(1)
                        dxcm(nulin) = xad(2)
                    Next ic

                Case "NEIGE"
                    For ic = 1 To nlin
                        Call UTILectLig(nt)
                        Select Case ic
                            ' Only row 4 of the NEIGE block is used.
                            Case 4 'coef neige au dessus de 1000m
                                NeigeCoefExtrem = xad(2)
                        End Select
                    Next ic
                Case "PRF_CMB", "PRF_CMB.GEN"
                    For ic = 1 To nlin
                        Call UTILectLig(nt)
                        ' nulin is used as the bar index without a range check.
                        With bar(nulin)
                            .jcod = xai(1)
                            .Jprf2_Num = xai(2)
                        End With
                    Next ic
                Case Else
                    ' For the remaining blocks, the block number is the attachment index, and the
                    ' name is matched on its first 7 characters, so "SEC_ATT" followed by any
                    ' suffix is handled as SEC_ATT.
                    nuPtq = nuBloc
                    Select Case Strings.Left(txt, 7)
                        ' A DON_ATT block only marks the attachment as having data; its lines are
                        ' skipped.
                        Case "DON_ATT"
                            If 0 < nuPtq And nuPtq <= 200 Then
                                PtqAtt(nuPtq).BLK_don = True
                            End If
                            For ic = 1 To nlin
                                vs = LineInput(nt)
                            Next ic
                        Case "SEC_ATT"
                            If 0 < nuPtq And nuPtq <= 200 Then
                                With PtqAtt(nuPtq)
                                    ' At most 10 sections are kept; with nlin = 12, nbLstSec is 10
                                    ' and the last two rows are read and dropped.
                                    .nbLstSec = Math2d.mini(nlin, 10)
                                    For ic = 1 To nlin
                                        Call UTILectLig(nt)
                                        If ic <= 10 Then
                                            With .LstSec(ic)
                                                .nomSEC = xac(1)
                                                .numat = NuMaterio(xac(2), True, -2147484)
                                                .nurev = REV_Name2nu(xac(3), True)
                                                .lng = xad(1)
                                                .Nb = xai(2)
                                                .Sx = xad(3)
                                                .sp = xad(4)
                                            End With
                                        End If
                                    Next ic
                                End With
                            End If
                        Case "BOU_ATT"
                            If 0 < nuPtq And nuPtq <= 200 Then
                                With PtqAtt(nuPtq)
                                    ' At most 4 bolt rows are kept, and the extra rows are read
                                    ' and dropped.
                                    .nbLstBou = Math2d.mini(nlin, 4)
                                    For ic = 1 To nlin
                                        Call UTILectLig(nt)
                                        If ic <= 4 Then
                                            With .LstBou(ic)
                                                .lib_Renamed = xac(1)
                                                .Nbr = xai(1)
                                                .dia = xai(2)
                                                .cls = xad(3)
                                                .lng = xad(4)
                                            End With
                                        End If
                                    Next ic
                                End With
                            End If
                        Case "RES_ATT"
                            If 0 < nuPtq And nuPtq <= 200 Then
                                With PtqAtt(nuPtq)
                                    .BLK_res = True
                                    For ic = 1 To nlin
                                        Call UTILectLig(nt)
                                        ' Only the row whose first text is TX_TRV, in any letter
                                        ' case, is used; it gives the ratio, the OK flag and the
                                        ' error count.
                                        Select Case UCase(xac(1))
                                            Case "TX_TRV"
                                                .txtrv = xad(1)
                                                .AttOK = xai(2) <> 0
                                                .nberr = xai(3)
                                        End Select
                                    Next ic
                                End With
                            Else
                                ' When the attachment index is out of range, the block's lines are
                                ' skipped.
                                For ic = 1 To nlin
                                    vs = LineInput(nt)
                                Next ic
                            End If
                        Case Else
                            For ic = 1 To nlin
                                vs = LineInput(nt)
                            Next ic
                    End Select
            End Select
        End While
        ' nlin is cleared once the whole file has been read.
        nlin = 0
        Finally
            FileClose(nt)
        End Try
        ' After the file is closed, a frame spacing below 0.1 becomes 5. The frame count is length
        ' / spacing + 1, e.g. 30 / 5 + 1 = 7, and a count of 0 becomes 4.
        If EntraxePortique < 0.1 Then EntraxePortique = 5
        NbrePortique = LongBatiment / EntraxePortique + 1
        If NbrePortique = 0 Then NbrePortique = 4

    End Sub
	
	
End Class
