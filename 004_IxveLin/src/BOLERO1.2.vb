' Helpers for load-case combination results, a rod check, report output and a file picker.
' comb_gosub and effCM_gosub read the same 80-by-3 table of per-case values: the first tracks
' extreme combined values, the second forms one combined row in FCM, which effCMnul_gosub clears.
' generNdcAss opens either an RTF engine or a text file, lets PrnAss fill it, then shows, prints
' or exports it by mode. ImprAutresEfforts writes one titled table per extra position through
' PrnEff. iniCmbFICBOU fills a combo box with the names of the .BLB files found in dprg.
Imports VB = Microsoft.VisualBasic
Partial Module BOLERO1

    ''' <summary>
    ''' Folds this table's extremes into running minima and maxima held by the caller. Ty extremes
    ''' come from column 2 and are kept whatever their sign. Nx (column 1) and Mz (column 3) minima
    ''' are kept only when negative and maxima only when positive. Each accepted value also stores
    ''' the combination that produced it.
    ''' </summary>
    Private Sub comb_gosub(ByRef eff(,) As Double, ByRef MinMz As Single, ByRef MaxMz As Single, ByRef MinNx As Single,
                           ByRef MaxNx As Single, ByRef MinTy As Single, ByRef MaxTy As Single,
                           ByRef NuMinTy As CmbAuto_Module.t_NewNuCmb, ByRef NuMaxTy As CmbAuto_Module.t_NewNuCmb,
                           ByRef NuMinNx As CmbAuto_Module.t_NewNuCmb, ByRef NuMaxNx As CmbAuto_Module.t_NewNuCmb,
                           ByRef NuMinMz As CmbAuto_Module.t_NewNuCmb, ByRef NuMaxMz As CmbAuto_Module.t_NewNuCmb)

        Dim lbltab, nucaslab As Short
        Dim cmblbd As CmbAuto_Module.t_NewNuCmb
        Dim acmb As CmbAuto_Module.t_NewNuCmb
        Dim effcmb As CBU_Module.t_cmb_tab
        Dim vmi, vma As Single
        Dim tx, tz As Single()
        Dim tmC As Single()
        If CMN_CM.nbcas = 0 Then Exit Sub

        CmbAuto_Module.IniLabCmb(lbltab, nucaslab)
        ' Index 0 is unused, so CMN_CM.nbcas must not exceed 80.
        ReDim tx(80), tmC(80), tz(80)
        acmb = New CmbAuto_Module.t_NewNuCmb
        cmblbd = New CmbAuto_Module.t_NewNuCmb
        For nucaslab = 1 To CMN_CM.nbcas
            tx(nucaslab) = eff(nucaslab, 1)
            tmC(nucaslab) = eff(nucaslab, 2)
            tz(nucaslab) = eff(nucaslab, 3)
        Next
        ' BARcm is set once and the same effcmb goes to all three CmbAuto_MinMax calls.
        effcmb.BARcm = True
        CmbAuto_Module.CmbAuto_MinMax(tmC, effcmb, vmi, vma, acmb, cmblbd)
        If MaxTy < vma Then
            MaxTy = vma
            NuMaxTy = cmblbd
        End If
        If MinTy > vmi Then
            MinTy = vmi
            NuMinTy = acmb
        End If
        CmbAuto_Module.CmbAuto_MinMax(tx, effcmb, vmi, vma, acmb, cmblbd)
        If (vmi < MinNx And vmi < 0) Then
            MinNx = vmi
            NuMinNx = acmb
        End If
        If (MaxNx < vma And 0 < vma) Then
            MaxNx = vma
            NuMaxNx = cmblbd
        End If
        CmbAuto_Module.CmbAuto_MinMax(tz, effcmb, vmi, vma, acmb, cmblbd)
        If (vmi < MinMz And vmi < 0) Then
            MinMz = vmi
            NuMinMz = acmb
        End If
        If (MaxMz < vma And 0 < vma) Then
            MaxMz = vma
            NuMaxMz = cmblbd
        End If
        ' When a signed extreme still has the wrong sign after this table, its combination's Base
        ' is set to 0. For example, if every column-1 value is negative, MaxNx stays negative and
        ' NuMaxNx.Base becomes 0.
        If (MaxNx < 0) Then NuMaxNx.Base = 0
        If MinNx > 0 Then NuMinNx.Base = 0
        If (MaxMz < 0) Then NuMaxMz.Base = 0
        If (MinMz > 0) Then NuMinMz.Base = 0
    End Sub

    Private Sub effCMnul_gosub(ByRef ieff As Short, ByRef FCM As Double(,))
        Dim iFX As Short
        For iFX = 1 To 3
            FCM(ieff, iFX) = 0
        Next
    End Sub

    ''' <summary>
    ''' Writes row ieff of FCM as the coefficient-weighted sum of the 80 cases for each of the 3
    ''' components. A negative icas.Base selects the coefficient matrix numbered -Base, otherwise
    ''' icas supplies them. On exit, effort holds the column-3 sum.
    ''' </summary>
    Private Sub effCM_gosub(ByRef cnat() As Single, ByRef ar1 As Single, ByRef ieff As Short, ByRef eff(,) As Double,
                            ByRef bl1 As Boolean, ByRef icas As CmbAuto_Module.t_NewNuCmb,
                            ByRef effort As Double, ByRef FCM As Double(,))
        Dim iFX, nucoefder As Short
        Dim ltabeff, d1 As Double

        If icas.Base < 0 Then CBU_Module.CBU_Get_CoefsMat(CShort(-icas.Base), cnat) Else icas.GetCoef(cnat)
        For iFX = 1 To 3
            effort = 0
            For nucoefder = 1 To 80
                ltabeff = eff(nucoefder, iFX)
                effort = effort + cnat(nucoefder) * ltabeff
            Next
            FCM(ieff, iFX) = effort
        Next
        ' Rotates components 1 and 2 by ar1 radians and leaves component 3 alone. d1 keeps the old
        ' component 1 because FCM(ieff, 1) is overwritten before component 2 is computed. With ar1
        ' = π/2, (1, 0) becomes (0, 1).
        If bl1 Then
            d1 = FCM(ieff, 1)
            ltabeff = FCM(ieff, 2)
            FCM(ieff, 1) = d1 * System.Math.Cos(ar1) - ltabeff * System.Math.Sin(ar1)
            FCM(ieff, 2) = d1 * System.Math.Sin(ar1) + ltabeff * System.Math.Cos(ar1)
        End If
    End Sub

    Public Sub CalculEffAdmTige(ByRef dia_tige As Short, ByRef d As Short, ByRef L2 As Short, ByRef ts As Single, ByRef h As Single)
        Dim presspied As Short
        Dim erreur As Short
        Dim l As Single
        ' erreur starts at -1, which VB treats as True, so the message appears unless one of the
        ' two accepted cases sets it to 0.
        erreur = -1

        ' CShort rounds half to even, so dia_tige = 3 gives 4.5, which rounds to 4.
        presspied = CShort(1.5 * dia_tige)

        ' Example: dia_tige = 20, d = 120, h = 300 gives 120 - 30 + 100 = 190 < 300. Since 120 >=
        ' 100, the first case applies and needs L2 between 30 and 40.
        If d - presspied + 100 < h Then
            Select Case d
                Case Is >= 5 * dia_tige
                    'cas1 = ok
                    If 1.5 * dia_tige <= L2 And L2 <= 2 * dia_tige Then
                        l = 3.14159265358979 * dia_tige * ts * (h + 2.7 * d + 4 * dia_tige + 3.5 * L2)
                        erreur = 0
                    End If
                ' Reached only for 2·dia_tige <= d < 5·dia_tige, because Select Case stops at the
                ' first match. A smaller d leaves erreur at -1.
                Case Is >= 2 * dia_tige
                    If L2 >= (7 * dia_tige + d) / 6 Then
                        l = 3.14159265358979 * dia_tige * ts * (h + 4.5 * d + 0.75 * dia_tige)
                        erreur = 0
                    End If
            End Select
        End If
        If erreur Then
            MsgBox("Tige d'ancrage non conforme")
        End If
    End Sub

    Public Sub ConseilTitre(ByRef titre As String)
        ' A non-empty conseil gets an extra cr, so each new title follows a blank line. "A"
        ' becomes "A" & cr & cr & titre.
        If conseil > "" Then
            conseil = conseil & cr
        End If
        conseil = conseil + cr + titre
    End Sub

    Public Sub generNdcAss(ByRef mode As RTF_module.e_periphRTF)

        Dim rtf As New RTFENGINECOMLib.GrRtfDocumentEngine

        SetCurrentCursor(System.Windows.Forms.Cursors.WaitCursor)
        If uRTF Then
            Nued = 0
            MainMESSAGE("Préparation du fichier " & RTF_FileName, False)
            ' Only Init_EdRTF is guarded. If it fails, L2 shows the message and resumes at L1,
            ' which restores the cursor and leaves without printing.
            On Error GoTo L2
            RTF_module.Init_EdRTF(rtf, "", "")
            On Error GoTo 0
            PrnAss(rtf)
        Else
            ' Text path: NDCajout <> 0 appends to NomFicPrinter, otherwise the file is rewritten
            ' from the start.
            NomFicEdit = NomFicPrinter
            Nued = FreeFile()
            If NDCajout <> 0 Then
                FileOpen(Nued, NomFicEdit, OpenMode.Append, OpenAccess.Default, OpenShare.Default, -1)
            Else
                FileOpen(Nued, NomFicEdit, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
            End If
            PrnAss(Nothing)
        End If
        SetCurrentCursor(System.Windows.Forms.Cursors.Default)

        ' PDF output exists only on the RTF path and EXCEL only on the text path. The text file is
        ' closed before EDITION, Imprime or exportexcel run.
        If uRTF Then
            rtf.CloseDocument(False)
            Select Case (mode)
                Case RTF_module.e_periphRTF.editor
                    MainMESSAGE("ouverture du fichier " & RTFoutputFILE, False)
                    SetCurrentCursor(System.Windows.Forms.Cursors.Default)
                    Call OpenNoteRTF(RTFoutputFILE)
                Case RTF_module.e_periphRTF.print
                    SetCurrentCursor(System.Windows.Forms.Cursors.WaitCursor)
                    MainMESSAGE("Début de l'impression de " & RTFoutputFILE, False)
                    rtf.PrintDocument(RTFoutputFILE)
                    MainMESSAGE("Impression finie de " & RTFoutputFILE, False)
                    SetCurrentCursor(System.Windows.Forms.Cursors.Default)
                Case RTF_module.e_periphRTF.PDF
                    Call PrintRTFAsPDF(rtf)
            End Select
            If RTF_SavDerMnu Then saveder(RTFoutputFILE)
        Else
            FileClose(Nued)
            Select Case mode
                Case RTF_module.e_periphRTF.editor
                    EDITION.ShowDialog()
                Case RTF_module.e_periphRTF.print
                    Imprime()
                Case RTF_module.e_periphRTF.EXCEL
                    Call exportexcel("")
            End Select

        End If
L1:
        SetCurrentCursor(System.Windows.Forms.Cursors.Default)
        On Error GoTo 0
        Exit Sub
L2:
        MsgBox("erreur " & Err.Number & " : " & Err.Description & vbCr & vbCr & "Décocher la case 'format RTF'", , "Edition au format RTF")
        Resume L1
    End Sub

    ''' <summary>
    ''' For each of the npos positions, writes a heading built from template 150 and then that
    ''' position's 80-by-3 values.
    ''' </summary>
    Public Sub ImprAutresEfforts(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef nuImgDebTab As Short, ByRef npos As Short, ByRef apos() As BOLERO1.TautrePos)
        Dim eff(80, 3) As Double
        Dim tx As String
        Dim ltx As String
        Dim i, n As Short
        Dim j As Short

        RTF_module.rtfSTL(rtf, 1)
        RTF_module.rtfPimag(rtf, 149, True, 0, 0, 0)
        tx = COMMUN.imag(150, False, False)
        For i = 1 To npos
            With apos(i)
                ' The shared s and v slots are filled just before usin is applied to the template.
                ' extrm = 0 labels the position DEBUT, any other value FIN.
                s(1) = .nom
                s(2) = IIf(.extrm = 0, "DEBUT", "FIN")
                v(3) = .btrav
                v(4) = .nunoe
                ltx = usin(tx)
                If uRTF Then
                    ' The column headers depend on the joint type. Other joint types get no table
                    ' setup here.
                    Select Case CMN_PTQ_ATT.ATT_typ
                        Case COMMUN.e_JType.enc
                            Call ini_rtftab_eff(ltx, rtf, "Fx", "Fy", "Mz", True)
                        Case COMMUN.e_JType.Base_Isection
                            Call ini_rtftab_eff(ltx, rtf, "Ry", "Rx", "Mz", True)
                    End Select
                Else
                    PrintLine(Nued, New Object() {ltx})
                    stl()
                    PrintLine(Nued, New Object() {imag(nuImgDebTab, False, False)})
                End If
                ' Copies into the local 80-by-3 array that PrnEff takes.
                For n = 1 To 80
                    For j = 1 To 3
                        eff(n, j) = .eff(n, j)
                    Next
                Next
                Call PrnEff(rtf, eff)
            End With
        Next
    End Sub

    ''' <summary>
    ''' An empty FICBOUBOU is replaced by ficbou. Because the parameter is ByRef, the caller's
    ''' variable changes too.
    ''' </summary>
    Public Sub iniCmbFICBOU(ByRef cmbFICBOU As System.Windows.Forms.ComboBox, Optional ByRef FICBOUBOU As String = "")

        Dim tx As String
        Dim nbm, fbou As Short
        tx = Dir(dprg & "*.BLB")
        If (FICBOUBOU = "") Then FICBOUBOU = ficbou
        nbm = -1
        fbou = -1
        With cmbFICBOU
            .Items.Clear()
            Do While tx > ""
                ' Keeps the text before the first dot, so "A.B.BLB" is listed as "A".
                tx = VB.Left(tx, InStr(tx, ".") - 1)
                .Items.Add(tx)
                nbm = nbm + 1
                ' nbm is the index of the item just added. The match ignores case.
                If UCase$(tx) = UCase$(FICBOUBOU) Then fbou = nbm
                tx = Dir()
            Loop
            ' With no match, fbou stays -1 and the combo has no selection.
            .SelectedIndex = fbou
        End With
    End Sub

End Module
