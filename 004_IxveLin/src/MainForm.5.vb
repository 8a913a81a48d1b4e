' Handles the main form's file actions: loading default data files for three calculation kinds,
' building the file-type filter string, writing and routing a report file, reopening entries from
' the recent-files menu, and replaying a batch command file when the form is activated. Each
' default-file loader reports through a ByRef flag whether a file was actually loaded. Recent
' entries are dispatched by extension to a per-kind loader, normally followed by a redraw and,
' when OpenData_OnMnuNew is set, a calculation and that kind's dialog. On each activation, batch
' lines are read until a CALCUL command is met or the file ends.
Imports System.Windows.Forms.Cursors
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub Tube_Load_DefaultFile_gosub(ByRef Load_DefaultFile As Boolean, ByRef nuDefaut As Short)

        ' The flag is cleared first, so callers see False both when default use is off for
        ' nuDefaut and when the named file does not exist.
        Load_DefaultFile = False
        If O5_UseDefaultFile(nuDefaut) Then
            If FichierExiste(O5_DefaultFileName(nuDefaut), False) Then
                BL05_Load(O5_DefaultFileName(nuDefaut), False, False)
                Load_DefaultFile = True
            End If
        End If

    End Sub

    Private Sub ListTypeFic_gosub(ByRef w As String)

        ' The leading "all types" entry matches any .BLF extension; each available type then adds
        ' its own "name|pattern" pair, keeping the pipe-separated filter in pairs.
        w = "Tous les types d'attaches (*.BLF*)|*.BLF*"

        For JType As e_JType = e_JType.enc To e_JType.Base_Isection
            If (Not OptAffAtt(JType).exist) Then Continue For
            ' The numeric enum value is padded to two digits, so a type whose value is 3 gives the
            ' pattern *.BLF03.
            w &= "|" & JType2Name(JType) & "|*.BLF" & VB6.Format(JType, "00")
        Next

    End Sub

    Private Sub Pied_Load_DefaultFile_gosub(ByRef Load_DefaultFile As Boolean, ByRef nuDefaut As Short)
        Load_DefaultFile = False
        If O2_UseDefaultFile(nuDefaut) Then
            If FichierExiste(O2_DefaultFileName(nuDefaut), False) Then
                BL02_Load(O2_DefaultFileName(nuDefaut), False, False, False)
                Load_DefaultFile = True
            End If
        End If
        ' ATT_typ is set whether or not a default file was loaded.
        ATT_typ = e_JType.Base_Isection
    End Sub

    Private Sub Enca_Load_DefaultFile_gosub(ByRef Load_DefaultFile As Boolean, ByRef nuDefaut As Short)

        Load_DefaultFile = False
        If O1_UseDefaultFile(nuDefaut) Then
            If FichierExiste(O1_DefaultFileName(nuDefaut), False) Then
                BL01_Load(O1_DefaultFileName(nuDefaut), False)
                Load_DefaultFile = True
            End If
        End If

    End Sub

    Private Sub EditFicBou(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)

        ' The wait cursor covers reading, writing and closing the report; it is restored before
        ' the output choice, which may open a modal window.
        Call SetCurrentCursor(WaitCursor)
        NomFicEdit = NomFicPrinter
        Call LireFicBou(ficbou, False)
        nued = FreeFile()
        ' The file number comes from FreeFile and is kept in the shared nued, so PrnFicBou can
        ' reach the file opened here.
        FileOpen(nued, NomFicEdit, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        Call PrnFicBou(rtf)
        ' Closing before the dispatch flushes the written report before the viewer, printer or
        ' copy routine uses NomFicEdit.
        FileClose(nued)
        Call SetCurrentCursor([Default])

        ' sys(9) picks the destination; a value outside 0 to 3 leaves the file written but unused.
        Select Case sys(9)
            Case 0 : EDITION.ShowDialog(Me)
            Case 1 : Call Imprime()
            Case 2 : Call CopyFile(0, NomFicEdit)
            Case 3 : Call CopyClipBoard(NomFicEdit, 0, 0)
        End Select
    End Sub

    Sub ficder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        ' The index is relative to _FicDer_0, so the first entry after it gives 1; the range test
        ' below rejects 0, items before it and values past Nder.
        Dim i As Short = mnuFic.DropDownItems.IndexOf(eventSender) - mnuFic.DropDownItems.IndexOf(_FicDer_0)

        Dim LAT$ = ""
        Dim nomdat$ = ""
        Dim ExtOutLAT$ = ""
        Dim extcom$ = ""

        If 0 < i And i <= Nder Then
            Dim w$ = NomDer(i)
            ' An entry matched by StrRight on a backslash is not opened as data: it is stored in
            ' disc and passed to saveder and savDisc, and the method returns before the final
            ' redraw and menu refresh.
            If StrRight(w, "\", False) Then
                disc = w
                Call saveder(w)
                Call savDisc("")
                Exit Sub
            Else
                ' DecompNomFic splits the entry into parts; extcom drives the main dispatch and
                ' ExtOutLAT the one for DER files.
                DecompNomFic(w, LAT$, nomdat$, ExtOutLAT$, extcom$)

                Select Case UCase(extcom$)
                    'graphiques
#Region "aviser quand modifier"
                    'si Modif: Option Graph: Ajouter ici le début, plus uniquement les Graphiques
                    Case "BLG03" : BL03_OPTGRA_Load(w) : Call redess()
                    Case "BLG04" : BL04_OPTGRA_Load(w) : Call redess()
                    Case "BLG07" : BL07_OPTGRA_Load(w) : Call redess()
                    Case "BLG09" : BL09_OPTGRA_Load(w) : Call redess()
                    Case "BLG10" : BL10_OPTGRA_Load(w) : Call redess()
                    Case "BLG11" : BL11_OPTGRA_Load(w) : Call redess()
                    Case "BLG12" : BL12_OPTGRA_Load(w) : Call redess()
                    Case "BLG13" : BL13_OPTGRA_Load(w) : Call redess()
                    Case "BLG14" : BL14_OPTGRA_Load(w) : Call redess()
                    Case "BLG15" : BL15_OPTGRA_Load(w) : Call redess()
                    Case "BLG16" : BL16_OPTGRA_Load(w) : Call redess()
                    Case "BLG17" : BL17_OPTGRA_Load(w) : Call redess()
                    ' The plain BLG extension goes to the generic loader with the code 999.
                    Case "BLG" : Call OPTGRA_Load(w, 999) : Call redess()
#End Region
                    Case "RTF" : OpenNoteRTF(w)

                        'de BL03 à ..
                    Case "BLF03"
                        ' In a one-line If, every statement after Then belongs to the branch, so
                        ' the redraw, the tab choice and the dialog all depend on
                        ' OpenData_OnMnuNew.
                        BL03_Load(w, True, False, False) : If OpenData_OnMnuNew Then Call redess() : OuvreOnglet = 4 : BL03.ShowDialog(Me)
                    Case "BLF04"
                        BL04_Load(w, True, False, False) : Call redess() : If OpenData_OnMnuNew Then Call BL04_calcul() : Call redess() : BL04.ShowDialog(Me)

                    Case "BLF05"
                        BL05_Load(w, True, False) : Call redess() : If OpenData_OnMnuNew Then Call BL05_calcul(Nothing) : Call redess() : BL5_att.ShowDialog(Me)
                    ' BLF06 and BLF23 share the same loader and dialog.
                    Case "BLF06", "BLF23"
                        BL06_load(w, True, False, False) : Call redess() : If OpenData_OnMnuNew Then Call BL06_calcul() : Call redess() : BL06.ShowDialog(Me)
                    Case "BLF07"
                        BL07_Load(w, True, False, False) : Call recadre() : If OpenData_OnMnuNew Then Call BL07_calcul() : Call redess() : BL07.ShowDialog(Me)
                    Case "BLF09" : BL09_Load(w, True, False, False) : Call redess() : If OpenData_OnMnuNew Then Call BL09_calcul() : Call redess() : BL09.ShowDialog(Me)
                    Case "BLF10" : BL10_Load(w, True, False, False) : Call redess() : If OpenData_OnMnuNew Then Call BL10_calcul(Nothing) : Call redess() : BL10.ShowDialog(Me)
                    Case "BLF11" : BL11_Load(w, True, False, False) : Call redess() : If OpenData_OnMnuNew Then Call BL11_calcul() : Call redess() : BL11.ShowDialog(Me)
                    Case "BLF12" : BL12_Load(w, True, False, False) : Call redess() : If OpenData_OnMnuNew Then Call BL12_calcul() : Call redess() : BL12.ShowDialog(Me)
                    Case "BLF13" : BL13_Load(w, True, False, False) : Call redess() : If OpenData_OnMnuNew Then Call BL13_calcul() : Call redess() : BL13.ShowDialog(Me)
                    Case "BLF14" : BL14_Load(w, True, False, False) : Call redess() : If OpenData_OnMnuNew Then Call BL14_calcul() : Call redess() : MsgBox("BL14.Show MODAL")

                    Case "BLF15" : BL15_Load(w) : Call redess() : If OpenData_OnMnuNew Then Call BL15_calcul() : Call redess() : BL15.ShowDialog(Me)
                    Case "BLF16" : BL16_Load(w) : Call redess() : If OpenData_OnMnuNew Then Call BL16_calcul() : Call redess() : BL16.ShowDialog(Me)
                    Case "BLF17" : BL17_Load(w) : Call redess() : If OpenData_OnMnuNew Then Call BL17_calcul() : Call redess() : BL17.ShowDialog(Me)

                        'de BL01à..
                    Case "BLF01"
                        BL01_Load(w, True)
                        ' When test_Open01by07 holds, the data is converted to the BL07 form,
                        ' calculated and shown with Show, not ShowDialog, so this method goes on
                        ' without waiting.
                        If test_Open01by07() Then
                            Call BL01_to_BL07()
                            BL07_calcul()
                            Call recadre() : BL07.Show()

                        ElseIf CalculerFicDer Then
                            ' The left command needs both a positive trag.h and the POTPOU type;
                            ' otherwise the right side is tried, e.g. trag.h = 3 with another type
                            ' and trad.h = 2 sends CALCUL.D.
                            If trag.h > 0 And typ_enc1 = e_typ_enc1.POTPOU Then
                                Call cmd("CALCUL.G")
                            ElseIf trad.h > 0 Then
                                Call cmd("CALCUL.D")
                            End If
                        End If

                    ' The Else holds a nested one-line If, so without CalculerFicDer the redraw
                    ' and dialog still need OpenData_OnMnuNew.
                    Case "BLF02" : BL02_Load(w, True, False, False) : If CalculerFicDer Then Call cmd("CALCUL.PIED") Else If OpenData_OnMnuNew Then Call redess() : BL02.ShowDialog(Me)
                    Case "DER"
                        Select Case ExtOutLAT$
                            Case "CAL_PIED" : BL02_Load(w, True, False, False) : If CalculerFicDer Then Call cmd("CALCUL.PIED") Else If OpenData_OnMnuNew Then Call redess() : BL02.ShowDialog(Me)
                            ' The Else binds to the inner If, so here the left command needs only
                            ' trag.h > 0, without the typ_enc1 test used for BLF01.
                            Case "CAL_ENCA" : BL01_Load(w, True) : If CalculerFicDer Then If trag.h > 0 Then Call cmd("CALCUL.G") Else If trad.h > 0 Then Call cmd("CALCUL.D")
                            Case "CAL_ARTI" : BL03_Load(w, True, False, False) : If OpenData_OnMnuNew Then Call redess() : BL03.ShowDialog(Me)
                            Case "CAL_NOEL" : BL04_Load(w, True, False, False) : If OpenData_OnMnuNew Then Call redess() : BL04.ShowDialog(Me)
                            Case "CAL_NOET" : BL05_Load(w, True, False) : If OpenData_OnMnuNew Then Call redess() : BL05.ShowDialog(Me)
                        End Select

                    Case "UTI"
                        openUTI(w)
                End Select : Call redess() : Call refreshmnu()
            End If
        End If
    End Sub

    Sub Main_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        Dim LigneLue$ = ""
        ' Batch lines are processed only while a batch file number is held and sys(20) is zero.
        If nuficbatch > 0 And sys(20) = 0 Then
eff:
            If EOF(nuficbatch) = 0 Then
                Input(nuficbatch, LigneLue)
                Dim str = Prog & "...BATCH:" & LigneLue
                Call his(str, False, False)
                Select Case LigneLue
                    ' A calculation command returns at once, leaving the batch file open and
                    ' skipping the code below, so a later activation reads on from the next line.
                    Case "CALCUL.G", "CALCUL.D" : cmd(LigneLue) : Exit Sub
                    Case "UTI" : Call openUTI(ficlia)
                End Select
                ' Looping continues only while nuficbatch is still non-zero after the line is
                ' handled.
                If nuficbatch Then GoTo eff
            End If
            Call CloseF(nuficbatch)
        End If
        ' When retourUTI is 3 and ficlia is not blank, the file named there is opened; otherwise
        ' only the menus are refreshed.
        If retourUTI = 3 And Trim(ficlia) > "" Then
            Call openUTI(ficlia) ' Traite la ligne de commande "ouvre fichier"
        Else
            Call refreshmnu()
        End If
    End Sub

End Class
