' Shared form helpers for this program: they show and read dimension values in text boxes and
' spinners, fill combo boxes from standard files and from remembered spacing lists, strip string
' prefixes and suffixes, skip lines in open files, toggle detail panels, and pace sequenced
' drawing. Blank fields and the VAL_ERR_LOG marker map to each other in both directions, so the
' display and read pairs must stay in step. TestSimul uses the shared stop and dialog flags and
' the SeqDraw counters. The spacing lists must be loaded from the configuration before combos are
' filled, and each save writes the whole list back.
Imports ML_gr_module.GRAPH
Imports AxMSComctlLib

Partial Module COMMUN



    '=== Continuous tracing management =========================================

    'copie des fiches fic_prop (tmp san id de charge)

#Region "Double Alpha"
    ''' <summary>
    ''' The VAL_ERR_LOG case is tested before the negative case, so the marker always shows as
    ''' blank. Other negative values show raw when ratio is True and go through valDIM otherwise.
    ''' </summary>
    Public Sub Affi_DIMdef_NumUpd(ByRef txt As NumericUpDown, ByRef v As Single, Optional ByRef ratio As Boolean = 0)
        Select Case v
            Case VAL_ERR_LOG : txt.Text = ""
            Case Is < 0 : txt.Text = IIf(ratio, v, valDIM(v))
            Case Else : txt.Text = valDIM(v)
        End Select
    End Sub
    ''' <summary>
    ''' TextBox twin of the spinner version above; keep both alike.
    ''' </summary>
    Public Sub Affi_DIMdef(ByRef txt As TextBox, ByRef v As Single, Optional ByRef ratio As Boolean = 0)
        Select Case v
            Case VAL_ERR_LOG : txt.Text = ""
            Case Is < 0 : txt.Text = IIf(ratio, v, valDIM(v))
            Case Else : txt.Text = valDIM(v)
        End Select
    End Sub

    ''' <summary>
    ''' Reverse of Affi_DIMdef_NumUpd: a blank field gives VAL_ERR_LOG, and other text goes through
    ''' Get_DIM. With ratio set, a negative result is read again with caltxt. chg is only ever set
    ''' to True and never cleared, so a caller can pass one flag through several fields and test it
    ''' once.
    ''' </summary>
    Public Sub Recu_DIMdef_NumUpd(ByRef txt As NumericUpDown, ByRef v As Single, Optional ByRef chg As Boolean = 0, Optional ByRef ratio As Boolean = 0)
        Dim v0 As Single
        v0 = v
        If txt.Text <> "" Then
            v = Get_DIM(txt.Text)
            If ratio And v < 0 Then v = caltxt(txt.Text, 1)
        Else
            v = VAL_ERR_LOG
        End If
        If v0 <> v Then chg = 1
    End Sub
    ''' <summary>True when CInt reads the text as a number, rounded, that the spinner can take; empty or other text is False.</summary>
    Public Function ValeurOk(ByVal txt As String, ByVal upd As NumericUpDown) As Boolean
        Try
            Dim v As Integer = CInt(txt)
            Return v >= upd.Minimum AndAlso v <= upd.Maximum
        Catch ex As Exception When TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
            Return False
        End Try
    End Function
    ''' <summary>
    ''' TextBox twin of Recu_DIMdef_NumUpd, with the same blank-to-VAL_ERR_LOG rule and the same
    ''' one-way chg flag.
    ''' </summary>
    Public Sub Recu_DIMdef(ByRef txt As TextBox, ByRef v As Single, Optional ByRef chg As Boolean = False, Optional ByRef ratio As Boolean = False)
        Dim v0 As Single
        v0 = v
        If txt.Text <> "" Then
            v = Get_DIM(txt.Text)
            If ratio And v < 0 Then v = caltxt(txt.Text, 1)
        Else
            v = VAL_ERR_LOG
        End If
        If v0 <> v Then chg = 1
    End Sub

    ''' <summary>
    ''' Lists the files in dSTANDARD that have extension ext, passing each name through
    ''' ExtractNameFile. The entry equal to def, ignoring case, is selected; if several match, the
    ''' last one wins. rg stays -1 when nothing matches, which leaves the combo with no selection.
    ''' Because rg is taken from Items.Count, an optional FirstLine entry does not throw the index
    ''' off.
    ''' </summary>
    Public Sub Cmb_Ini_StandardFiles(ByRef cmb As ComboBox, ByRef ext As String, ByRef def As String, Optional ByVal FirstLine As String = "")
        Dim f As String, rg As Short
        f = Dir(dSTANDARD & "\*." & ext)
        rg = -1
        With cmb
            .Items.Clear()
            If FirstLine > "" Then .Items.Add(FirstLine)
            Do While f > ""
                f = ExtractNameFile(f)
                .Items.Add(f)
                If UCase(f) = UCase(def) Then rg = .Items.Count - 1
                ' Dir with no argument continues the enumeration started above, so no other Dir
                ' call may run inside this loop.
                f = Dir()
            Loop
            .SelectedIndex = rg
        End With
    End Sub


#End Region

    ''' <summary>
    ''' When StrRight accepts fin, the last Len(fin) characters are cut from UW and True is
    ''' returned; for example, "PLAN01" with "01" becomes "PLAN". Otherwise UW is left as it is and
    ''' the result is False.
    ''' </summary>
    Public Function wStrRight(ByRef UW As String, ByRef fin As String) As Boolean
        If StrRight(UW, fin) Then wStrRight = True : UW = Left(UW, Len(UW) - Len(fin))
    End Function
    ''' <summary>
    ''' Prefix counterpart: on a match, Mid keeps the text from Len(debut)+1 onward.
    ''' </summary>
    Public Function wStrLeft(ByRef UW As String, ByRef debut As String) As Boolean
        If StrLeft(UW, debut) Then wStrLeft = True : UW = Mid(UW, Len(debut) + 1)
    End Function
    ''' <summary>
    ''' The matching line is consumed, so the next LineInput reads the line after it. Blanks are
    ''' removed by NoBlanc and case is ignored. With no match, the file is left at EOF.
    ''' </summary>
    Public Sub PasserLignes_JusquA(ByRef nufic As Short, ByVal NomLigne As String)
        Dim ligne As String
        Do While Not EOF(nufic)
            ligne = LineInput(nufic)
            If UCase(NoBlanc(ligne)) = UCase(NomLigne) Then Exit Do
        Loop
    End Sub

    ''' <summary>
    ''' The OFF image is placed exactly over the ON button, so the caller can show one or the other
    ''' to switch the look. frm is late-bound and must expose both picture controls.
    ''' </summary>
    Public Sub barOutilsAjout_AutoVerif(ByRef frm As Object)
        barOutilsAjout(frm.imgAUTOCALCUL_ON, ICO.imgPREDIM, False, "Auto-Valide")
        With frm.imgAUTOCALCUL_OFF
            .Image = ICO.imgPREDIM_off.Image
            .Left = frm.imgAUTOCALCUL_ON.Left
            .Top = frm.imgAUTOCALCUL_ON.Top
            addTooltipToControl(frm.imgAUTOCALCUL_OFF, "#-439# Auto-Valide")
        End With
    End Sub


    ''' <summary>
    ''' Opens or closes one detail panel. Every frame is placed at the position of frame nuFRMxy.
    ''' nuframe0 holds the currently open panel between calls, and the choice is saved under
    ''' nomfeuille_Détail. The widths are in twips and are converted to pixels.
    ''' </summary>
    Public Sub Ed_Aff_FrmDétail(ByRef feuille As Object, ByRef nomfeuille As String, ByRef nuframe As Short, ByRef nuframe0 As Short, _
            ByRef width_max As Integer, ByRef width_min As Integer, Optional ByRef nuFRMxy As Short = 1)
        Dim Lft As Integer, Top As Integer, uw As Short
        With feuille.frmDétails(nuFRMxy)
            Lft = .Left : Top = .Top
        End With

        For uw = 1 To feuille.frmDétails.Count
            feuille.frmDétails(uw).Visible = False
        Next uw
        For uw = 1 To feuille.cmd_détail.Count
            With feuille.cmd_détail(uw)
                If uw = nuframe Then
                    .Text = "<"
                    .BackColor = System.Drawing.Color.White
                Else
                    .Text = ">"
                    .BackColor = System.Drawing.Color.Gray
                End If
            End With
        Next uw

        ' And binds tighter than Or here. With nuframe0=2 and nuframe=2, the panel collapses; with
        ' nuframe0=2 and nuframe=3, frame 3 opens instead. A nuframe of 0 always collapses.
        If nuframe0 > 0 And nuframe0 = nuframe Or nuframe = 0 Then
            nuframe0 = 0
            feuille.Width = Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsX(width_min)
            If nuframe > 0 Then
                With feuille.cmd_détail(nuframe)
                    ' The loop above marked this button "<", so it is reset because the panel is
                    ' now closed.
                    .Text = ">"
                End With
            End If
            Call wCfgInt(Prog, nomfeuille & "_Détail", 0)
        Else
            With feuille.frmDétails(nuframe)
                .Visible = True
                .Top = Top : .Left = Lft
            End With
            feuille.Width = Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsX(width_max)
            nuframe0 = nuframe
            Call wCfgInt(Prog, nomfeuille & "_Détail", nuframe)
        End If
    End Sub

    ''' <summary>
    ''' Sets the small minus icon with tooltip message -332; imgPETITPLUS below does the same for
    ''' plus with -333.
    ''' </summary>
    Public Sub imgPETITMOINS(ByRef img As PictureBox)
        With img
            .Image = ICO.imgPETIT_MOINS.Image
            addTooltipToControl(img, msgout(-332))
        End With
    End Sub
    Public Sub imgPETITPLUS(ByRef img As PictureBox)
        With img
            .Image = ICO.imgPETIT_PLUS.Image
            addTooltipToControl(img, msgout(-333))
        End With
    End Sub

    ''' <summary>
    ''' Called between steps of a sequenced drawing. It returns 0 to go on, 1 to stop and 2 for the
    ''' final step. device is ByRef, so choosing Continue in the pause dialog switches the caller to
    ''' timed mode for the remaining steps.
    ''' </summary>
    Public Function TestSimul(ByRef device As e_SeqDraw_device, ByRef titre$, _
            Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing, Optional ByVal OnlyIfExistRea As Boolean = False) As Short

        Dim Tstart As Single, sout As String = ""
        Dim frm As FORM_CONTINUER
        ' DoEvents lets a pending stop click set Simul_Stop before the check.
        System.Windows.Forms.Application.DoEvents()
        If Simul_Stop Then TestSimul = 1 : Exit Function
        Call redess()

        ' In this mode, when ExistAffRea is False the drawing is only refreshed, with no pause and
        ' no output.
        If OnlyIfExistRea AndAlso ExistAffRea = False Then
            TestSimul = 0
            Exit Function
        End If

        Select Case device
            Case e_SeqDraw_device.ScreenWithTempo
                Tstart = DateAndTime.Timer
                Do While DateAndTime.Timer - Tstart < SimulTempo_Time
                    System.Windows.Forms.Application.DoEvents()
                    ' Timer restarts at 0 at midnight. If Tstart=86399.5 and Timer then reads 0.3,
                    ' Tstart becomes -0.5 and the elapsed time is 0.8 rather than negative.
                    If DateAndTime.Timer < Tstart - 1 Then Tstart = Tstart - 86400
                    If Simul_Stop Then TestSimul = 1 : Exit Function
                Loop

            Case e_SeqDraw_device.ScreenWithPause
                If NomSeqTrac > "" Then sout = NomSeqTrac & " "
                frm = My.Forms.FORM_CONTINUER
                With frm
                    .Text = sout & MsgNum(titre, False)
                    .ShowDialog()
                End With
                ' cancel_continue is set by the dialog; any other value falls through and returns
                ' 0.
                Select Case cancel_continue
                    Case 1 : TestSimul = 1 : Exit Function 'Cancel
                    Case 2 : TestSimul = 2 : Exit Function 'Final
                    Case 3 : device = e_SeqDraw_device.ScreenWithTempo 'Continue
                End Select

            Case e_SeqDraw_device.Printer
                Call MainMESSAGE(titre, 0)
                Call mlgraph(e_Periph_graph.impr)
                System.Windows.Forms.Application.DoEvents()
                If Simul_Stop Then TestSimul = 1 : Exit Function

            ' In Half mode, two pictures share a portrait page. With an odd count, such as 3, the
            ' Portrait1 line setting is used and no page break follows. With an even count, such
            ' as 4, Portrait2 is used and then the page jump is written.
            Case e_SeqDraw_device.RTF, e_SeqDraw_device.PDF
                Select Case SeqDraw_Page
                    Case e_SeqDraw_Page.Full
                        SeqDraw_Rtf_Count += 1
                        Call rtfSTL(rtf, SeqDraw_RTF_NbLine_Landscape)
                        Call Batch_PRNSCR(rtf, PrnScrFormat.Landscape, "")
                    Case e_SeqDraw_Page.Half
                        SeqDraw_Rtf_Count += 1
                        If (SeqDraw_Rtf_Count Mod 2) = 1 Then
                            Call rtfSTL(rtf, SeqDraw_RTF_NbLine_Portrait1)
                        Else
                            Call rtfSTL(rtf, SeqDraw_RTF_NbLine_Portrait2)
                        End If
                        Call Batch_PRNSCR(rtf, PrnScrFormat.Portrait, "")
                        If (SeqDraw_Rtf_Count Mod 2) = 0 Then rtf.WritePageJump()
                End Select
        End Select
    End Function
#Region "LstEntrax"

    Public Sub LstEntraxPTQ_Save(ByRef entrax As Single)
        Call LstEntrax_Save(entrax, NbLstEntraxPTQ, LstEntraxPTQ, "PTQ")
    End Sub
    Public Sub LstEntraxPOU_Save(ByRef entrax As Single)
        Call LstEntrax_Save(entrax, NbLstEntraxPOU, LstEntraxPOU, "POU")
    End Sub
    ''' <summary>
    ''' Keeps a most-recent-first list of at most 10 positive spacings. Values that are zero or
    ''' below, or already in the list, are ignored, and an existing value is not moved to the front.
    ''' For example, [5,6,7.5,10] saved with 8 becomes [8,5,6,7.5,10] with a count of 5. LstEntrax
    ''' must accept index 10.
    ''' </summary>
    Private Sub LstEntrax_Save(ByRef entrax As Single, ByRef NbLstEntrax As Short, ByRef LstEntrax() As Single, ByRef key As String)
        Dim ix As Short
        If entrax <= 0 Then Exit Sub
        For ix = 1 To NbLstEntrax
            If LstEntrax(ix) = entrax Then Exit Sub
        Next
        For ix = NbLstEntrax To 1 Step -1
            ' The ix<10 guard drops the tenth entry once the list is full.
            If ix < 10 Then LstEntrax(ix + 1) = LstEntrax(ix)
        Next
        If NbLstEntrax < 10 Then NbLstEntrax += 1
        LstEntrax(1) = entrax
        Call wCfgInt(Prog, "NB_LST.ENTRAX_" & key, NbLstEntrax)
        For ix = 1 To NbLstEntrax
            Call WcfgSng(Prog, "ENTRAX_" & key & "(" & CStr(ix) & ")", LstEntrax(ix))
        Next ix
    End Sub
    ''' <summary>
    ''' Entries missing from the configuration read as 0 and are later skipped by the combo filler.
    ''' </summary>
    Private Sub LstEntrax_Load(ByRef key As String, ByRef NbLstEntrax As Short, ByRef LstEntrax() As Single)
        Dim ix As Short
        For ix = 1 To NbLstEntrax
            LstEntrax(ix) = GCfgSng(Prog, "ENTRAX_" & key & "(" & CStr(ix) & ")", 0)
        Next ix
    End Sub
    ''' <summary>
    ''' A stored count of 0 gives the built-in defaults, which are not written to the configuration
    ''' until a save.
    ''' </summary>
    Public Sub LstEntraxPTQ_Load()
        NbLstEntraxPTQ = GCfgInt(Prog, "NB_LST.ENTRAX_PTQ", 0)
        If NbLstEntraxPTQ = 0 Then
            LstEntraxPTQ(1) = 5
            LstEntraxPTQ(2) = 6
            LstEntraxPTQ(3) = 7.5
            LstEntraxPTQ(4) = 10
            NbLstEntraxPTQ = 4
        Else
            Call LstEntrax_Load("PTQ", NbLstEntraxPTQ, LstEntraxPTQ)
        End If
    End Sub
    Public Sub LstEntraxPOU_Load()
        NbLstEntraxPOU = GCfgInt(Prog, "NB_LST.ENTRAX_POU", 0)
        If NbLstEntraxPOU = 0 Then
            LstEntraxPOU(1) = 1.385
            LstEntraxPOU(2) = 2
            LstEntraxPOU(3) = 2.5
            NbLstEntraxPOU = 3
        Else
            Call LstEntrax_Load("POU", NbLstEntraxPOU, LstEntraxPOU)
        End If
    End Sub
    ''' <summary>
    ''' Sorting is done on the scratch copy e, so the stored recent-first order is kept. An optional
    ''' 0 entry goes first, only positive values are added, and each is formatted by valDIS when
    ''' UseUnitRtf is set.
    ''' </summary>
    Private Sub LstEntrax_InitCmb(ByRef cmb As ComboBox, ByRef nblst As Short, ByRef lst() As Single, Optional ByRef E_Nul As Boolean = True, Optional ByRef UseUnitRtf As Boolean = True)
        Dim ix As Short, nb As Short
        Dim e() As Single
        ReDim e(100)
        For ix = 1 To nblst : e(ix) = lst(ix) : Next ix
        nb = nblst : Call TriSng(nb, e)
        With cmb.Items
            .Clear()
            If E_Nul Then .Add(0)
            For ix = 1 To nb
                If e(ix) > 0 Then .Add(IIf(UseUnitRtf, valDIS(e(ix)), e(ix)))
            Next ix
        End With
    End Sub
    Public Sub LstEntraxPTQ_InitCmb(ByRef cmb As ComboBox, Optional ByRef E_Nul As Boolean = True, Optional ByRef UseUnitRtf As Boolean = True)
        Call LstEntrax_InitCmb(cmb, NbLstEntraxPTQ, LstEntraxPTQ, E_Nul, UseUnitRtf)
    End Sub
    Public Sub LstEntraxPOU_InitCmb(ByRef cmb As ComboBox, Optional ByRef E_Nul As Boolean = True, Optional ByRef UseUnitRtf As Boolean = True)
        Call LstEntrax_InitCmb(cmb, NbLstEntraxPOU, LstEntraxPOU, E_Nul, UseUnitRtf)
    End Sub
#End Region

    ''' <summary>
    ''' Reads one line: L0 gets the trimmed raw text, and commas become dots so that Val reads "2,5"
    ''' as 2.5. The first token is uppercased for keyword tests. A token "TRUE" gives -1, the
    ''' numeric value of True, and other non-numeric tokens give 0.
    ''' </summary>
    Public Sub FicProp_LineInput(ByRef nufic As Short, ByRef ut() As String, ByRef un() As Single, Optional ByRef L0 As String = "")
        Dim i As Short, uw As String
        uw = LineInput(nufic)
        L0 = Trim(uw)
        uw = Replace(uw, ",", ".")
        Call DecompString(uw, " ", 10, ut, UBound(ut))
        ut(1) = UCase(ut(1))
        For i = 1 To UBound(ut)
            un(i) = Val(ut(i))
            If UCase(ut(i)) = "TRUE" Then un(i) = -1
        Next i
    End Sub

    ''' <summary>
    ''' 64 is the code just before "A", so s(1)="A" and s(2)="B". When n is above 26, the codes run
    ''' past "Z".
    ''' </summary>
    Public Sub Ini_MatStr_AZ(ByRef n As Short, ByRef s() As String)
        Dim i As Short, asc0 As Short
        asc0 = 64
        For i = 1 To n
            s(i) = Chr(asc0 + i)
        Next i
    End Sub


End Module
