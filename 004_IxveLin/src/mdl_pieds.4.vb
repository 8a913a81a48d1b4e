' Produces the 3D support-reaction results. REA3D_CalculMAX scans each attachment's per-case
' efforts and keeps the smallest and largest value found for each of the six directions. It stacks
' these results into MaxNfo and MaxEff. REA3D_EdMax prints that table in one of two forms: an RTF
' table with columns only for directions that carry a value, or delimited text through PrintLine
' and Pusin. REA3D_EdDon prints the raw per-case efforts for each attachment, and REA3D_Ed_notaDIR
' adds a legend for the directions used. REA3D_MAX_TplCodes resolves template codes starting with
' MAX_, MIN_ or ABS_ against MaxEff, and nudir_gosub maps direction names to indexes 1 to 6.
Imports System.Math
Imports RTFENGINECOMLib

Partial Module mdl_pieds

    ''' <summary>
    ''' MaxEff(kc, n) holds row kc of MaxNb rows for direction n, where directions 1 to 3 get force
    ''' columns and 4 to 6 get moment columns. The RTF path exits before the text path, so the
    ''' direction legend is printed only in RTF mode.
    ''' </summary>
    Public Sub REA3D_EdMax(ByRef MaxNb As Short, ByRef MaxNfo() As t_MaxNfo, ByRef MaxEff(,) As Single, Optional ByRef rtf As GrRtfDocumentEngine = Nothing, Optional ByRef Ed_notaDIR As Boolean = False)
        '---------------------------------------------------
        'Edition les maxi / reactions
        '---------------------------------------------------
        Dim n As Short, kc As Short
        Dim p As Short, na As Short, nt As Short, w As Short
        Dim w1 As String, lecodeNoEff As String, rectit As String
        Dim iTitre As Boolean
        Dim vdir(6) As Boolean
        '
        Dim int(6) As Short
        '
        If Not uRTF Then GoTo Ed_3D_MaxTxt
        '
        '+
        rtfPtitre(rtf, "Descente de charge - efforts maximum", "", False, False, False, False, False, False)
        '
        For kc = 1 To MaxNb
            '
            For n = 1 To 6
                ' A direction gets a column once any row exceeds 0.01 in magnitude. A direction
                ' that is near zero in every row is left out of the table and of the legend.
                If Abs(MaxEff(kc, n)) > 0.01 Then vdir(n) = True
            Next
            '
        Next

        For kc = 1 To MaxNb
            '
            If Not iTitre Then
                ' Columns are set up once, on the first row. With MaxNb = 0 no table is started
                ' and RTFtab_end is skipped.
                iTitre = True
                '
                RTFtab_Raz()
                '
                If EffMax_nuMAX Then
                    ' p, int(n), nt and na start at zero and are used below only when nonzero, so
                    ' a column not created here is never written.
                    RTFtab_inicol_num(p, "NuMax", 1.5, "C")
                End If
                For n = 1 To 3
                    If vdir(n) Then
                        ' Each direction title is two characters taken from LstRea: n = 3 takes
                        ' characters 5 and 6, and n = 5 takes characters 9 and 10.
                        rectit = Mid(LstRea, (n - 1) * 2 + 1, 2)
                        RTFtab_inicol_EFP(int(n), rectit, 0)
                    End If
                Next
                For n = 4 To 6
                    If vdir(n) Then
                        rectit = Mid(LstRea, (n - 1) * 2 + 1, 2)
                        RTFtab_inicol_MOM(int(n), rectit, 0)
                    End If
                Next
                If EffMax_NomMax Then RTFtab_inicol(nt, "Types de maximum", 2.5, "", "", 1, "G", 5)
                '
                If EffMax_LibCmb Then
                    RTFtab_inicol(na, "Détails combinaisons", 8.5, "", "", 1, "G", 5)
                End If
                '
                RTFtab_Start(rtf, "", False, True, Ed_Unit, 0)
            End If
            '
            RTFtab_init_Text()
            '
            If p Then Call RTFtab_val(p, kc, 0, False, e_ZeroMode.formated)
            '
            '
            For n = 1 To 6
                ' Only directions flagged in vdir received a column index, so near-zero directions
                ' are skipped in each row.
                If int(n) > 0 Then Call RTFtab_val(int(n), MaxEff(kc, n), 0, False, e_ZeroMode.formated)
            Next n
            '
            If nt > 0 Then RTFtab_text(nt) = MaxNfo(kc).nom
            If na > 0 Then RTFtab_text(na) = CasMax_Libellé(MaxNfo(kc).nucmb)
            '
            Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
            '
        Next kc
        '
        If iTitre Then Call RTFtab_end(rtf, True)
        '
        If Ed_notaDIR Then Call REA3D_Ed_notaDIR(vdir, rtf)
        Exit Sub
        '
Ed_3D_MaxTxt:
        ' The TypeMax column is as wide as its header (7 characters) or the longest name in
        ' MaxNfo, whichever is larger.
        w = Len("TypeMax")
        '
        For n = 1 To MaxNb
            w = maxi(w, Len(MaxNfo(n).nom))
        Next n
        '
        For kc = 1 To MaxNb
            ' The text header and the format string are built with the first row, so nothing is
            ' printed when MaxNb is 0.
            If Not iTitre Then
                iTitre = True
                w1 = Space(w)
                w1 = LSet("TypeMax", Len(w1))
                PrintLine(Nued, "numax;   Rx;      Ry;      Rz   ;   Mx;      My;      Mz   ;" + w1 + ";Détails combinaisons")
                ' The two backslashes plus w - 2 spaces give a string field exactly w characters
                ' wide, matching the padded header above.
                w1 = "\" + Space(w - 2) + "\"
                lecodeNoEff = " #0  ;###0.000;###0.000;###0.000;###0.000;###0.000;###0.000;" + w1 + ";&"
            End If
            ' v(1) to v(7), s(8) and s(9) follow the field order of lecodeNoEff: row number, the
            ' six efforts, the maximum's name, then the combination label.
            v(1) = kc
            v(2) = MaxEff(kc, 1)
            v(3) = MaxEff(kc, 2)
            v(4) = MaxEff(kc, 3)
            v(5) = MaxEff(kc, 4)
            v(6) = MaxEff(kc, 5)
            v(7) = MaxEff(kc, 6)
            s(8) = MaxNfo(kc).nom
            s(9) = CasMax_Libellé(MaxNfo(kc).nucmb)
            Call Pusin(lecodeNoEff, True)
        Next kc
        '
    End Sub
    '
    Private Sub REA3D_Ed_notaDIR(ByRef fdir() As Boolean, Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        '----------------------------------------------------------
        '
        rtfSTL(rtf, 1)
        '
        If fdir(1) Then rtfPRINT(rtf, "RX=réactions horizontales principales (transversales)", True, False, False)
        ' A legend line appears only for a direction flagged in fdir. The moment lines are printed
        ' in the order Mz, My, Mx.
        If fdir(2) Then rtfPRINT(rtf, "RY=réactions verticales (compression>0, soulèvement<0)", True, False, False)
        If fdir(3) Then rtfPRINT(rtf, "Rz=réactions horizontales secondaires (longitudinales)", True, False, False)
        '
        If fdir(6) Then rtfPRINT(rtf, "MZ=moments d'encastrement principaux", True, False, False)
        If fdir(5) Then rtfPRINT(rtf, "My=moments de torsion", True, False, False)
        If fdir(4) Then rtfPRINT(rtf, "Mx=moments d'encastrement secondaires", True, False, False)
        '
    End Sub
    '
    Public Sub REA3D_EdDon(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        '-------------------------------------------------
        '-------------------------------------------------
        Dim n As Short, NBAX As Short, NU_VIS As Short
        Dim vdir(6) As Boolean
        Dim fdir As Boolean
        Dim kc As Short
        Dim rtf_EDT As Boolean
        Dim rectit As String
        Dim int(6) As Short
        '
        NU_VIS = 1
        ' The first pass covers every attachment, case and direction, and vdir marks any direction
        ' that is nonzero anywhere. As a result, all per-attachment tables share the same columns.
        ' If every effort is zero, the whole section, title included, is skipped.
        fdir = False
        For NBAX = 1 To nbAtt
            For kc = 1 To CMN_CM.nbcas
                For n = 1 To 6
                    If ATT_info(NBAX).eff(NU_VIS, kc, n) <> 0 Then fdir = True : vdir(n) = True

                Next n
            Next kc
        Next
        If Not fdir Then Exit Sub
        '
        rtfPtitre(rtf, "Descente de charge - efforts élémentaires", "", False, False, False, False, False, False)
        '
        For NBAX = 1 To nbAtt
            ' This check runs per attachment, so an attachment whose efforts are all zero gets no
            ' table. Exit For leaves only the direction loop; the case loop keeps running, but
            ' fdir stays True.
            fdir = False
            For kc = 1 To CMN_CM.nbcas
                For n = 1 To 6
                    If ATT_info(NBAX).eff(NU_VIS, kc, n) <> 0 Then
                        fdir = True
                        Exit For
                    End If
                Next n
            Next kc
            If fdir Then
                Dim Texte As String
                Texte = ""
                ' With 3 attachments and one bar, the second table is captioned "Attache 2/3".
                ' With two bars, "Barre 1/2" is appended after a space, and NU_VIS is always 1
                ' here.
                If nbAtt > 1 Then Texte = "Attache " & NBAX & "/" & nbAtt
                If nbAtt > 1 And ATT_nbbar > 1 Then Texte = Texte & " "
                If ATT_nbbar > 1 Then
                    Texte = Texte & "Barre " & NU_VIS & "/" & ATT_nbbar
                End If
                '
                If uRTF Then
                    RTFtab_Raz()
                    '
                    Call RTFtab_inicol(1, "num", 1.5, "", "", 1, "G", 5)
                    '
                    '
                    For n = 1 To 3
                        If vdir(n) Then
                            rectit = Mid(LstRea, (n - 1) * 2 + 1, 2)
                            RTFtab_inicol_EFP(int(n), rectit, 0)
                        End If
                    Next
                    For n = 4 To 6
                        If vdir(n) Then
                            rectit = Mid(LstRea, (n - 1) * 2 + 1, 2)
                            RTFtab_inicol_MOM(int(n), rectit, 0)
                        End If
                    Next
                    '
                    RTFtab_Start(rtf, Texte, rtf_EDT, True, Ed_Unit, 0)
                    ' RTFtab_Start receives False for the first table started in this call and
                    ' True for every later one.
                    rtf_EDT = True
                    '
                    For kc = 1 To CMN_CM.nbcas
                        ' One row is written per load case, numbered kc, holding this attachment's
                        ' efforts for the six directions.
                        RTFtab_init_Text()
                        '
                        RTFtab_val(1, kc, 0, False, e_ZeroMode.formated)
                        '
                        For n = 1 To 6
                            RTFtab_val(int(n), ATT_info(NBAX).eff(NU_VIS, kc, n), 0, False, e_ZeroMode.formated)
                        Next n
                        '
                        Call RTFtab_WriteLine(rtf, True, False, False, 0, False)
                    Next kc
                    '
                    Call RTFtab_end(rtf, False)
                End If
            End If
        Next
        '
        Call REA3D_Ed_notaDIR(vdir, rtf)
        '
    End Sub

    ''' <summary>
    ''' MaxNb is reset to 0 and grows by one for each of the twelve extremes whose v flag is set.
    ''' Rows are stacked in the fixed order MinRx, MaxRx, MinRy, MaxRy, MinRz, MaxRz, MinMx, MaxMx,
    ''' MinMy, MaxMy, MinMZ, MaxMZ. That order sets the row numbers REA3D_EdMax prints and the numax
    ''' REA3D_MAX_TplCodes finds.
    ''' </summary>
    Public Sub REA3D_CalculMAX(ByRef MaxNb As Short, ByRef MaxNfo() As t_MaxNfo, ByRef MaxEff(,) As Single)
        '--------------------------------------------------
        '--------------------------------------------------
        Dim zMaxRx As New t_MaxNfo With {.nom = "MaxRx"}, cmbMaxRx As t_NewNuCmb
        Dim zMinRx As New t_MaxNfo With {.nom = "MinRx"}, cmbMinRx As t_NewNuCmb
        Dim zMaxRy As New t_MaxNfo With {.nom = "MaxRy"}, cmbMaxRy As t_NewNuCmb
        Dim zMinRy As New t_MaxNfo With {.nom = "MinRy"}, cmbMinRy As t_NewNuCmb
        Dim zMaxRz As New t_MaxNfo With {.nom = "MaxRz"}, cmbMaxRz As t_NewNuCmb
        Dim zMinRz As New t_MaxNfo With {.nom = "MinRz"}, cmbMinRz As t_NewNuCmb
        Dim zMaxMZ As New t_MaxNfo With {.nom = "MaxMZ"}, cmbMaxMZ As t_NewNuCmb
        Dim zMinMZ As New t_MaxNfo With {.nom = "MinMZ"}, cmbMinMZ As t_NewNuCmb
        Dim zMaxMx As New t_MaxNfo With {.nom = "MaxMx"}, cmbMaxMx As t_NewNuCmb
        Dim zMinMx As New t_MaxNfo With {.nom = "MinMx"}, cmbMinMx As t_NewNuCmb
        Dim zMaxMy As New t_MaxNfo With {.nom = "MaxMy"}, cmbMaxMy As t_NewNuCmb
        Dim zMinMy As New t_MaxNfo With {.nom = "MinMy"}, cmbMinMy As t_NewNuCmb
        Dim Zatt As Short, NU_VIS As Short, n As Short
        ' cpos holds one row per load case, so CMN_CM.nbcas must not exceed 80. Only columns 1 and
        ' 3 are filled here.
        Dim cpos(80, 3) As Double, cneg(80, 3) As Double
        Dim cmbCas As t_NewNuCmb
        Dim iNu As Integer
        '
        MaxNb = 0
        '
        For Zatt = 1 To nbAtt
            ' Only bar 1 is scanned, the same bar REA3D_EdDon prints.
            For NU_VIS = 1 To 1
                iNu = Zatt
                For n = 1 To CMN_CM.nbcas
                    ' Directions are handled two at a time through columns 1 and 3 of cpos: here
                    ' Ry and Rx, then Rz and Mz, then Mx and My.
                    cpos(n, 1) = ATT_info(iNu).eff(NU_VIS, n, 2) 'Ry
                    cpos(n, 3) = ATT_info(iNu).eff(NU_VIS, n, 1) 'Rx
                Next
                calculCMB(cpos, cneg, cmbMaxRy, cmbMinRy, cmbCas, cmbMaxRx, cmbMinRx)
                ' After calculCMB, cneg(1,1) and cneg(2,1) feed the minimum and maximum records of
                ' the column-1 direction, and cneg(5,3) and cneg(4,3) feed those of the column-3
                ' direction. The z records are declared outside the attachment loop and are passed
                ' each attachment's values and index, so they carry results from one attachment to
                ' the next.
                Call Max_MinGRP(zMinRy, cneg(1, 1), cmbMinRy, Zatt, NU_VIS)
                Call Max_MaxGRP(zMaxRy, cneg(2, 1), cmbMaxRy, Zatt, NU_VIS)
                Call Max_MinGRP(zMinRx, cneg(5, 3), cmbMinRx, Zatt, NU_VIS)
                Call Max_MaxGRP(zMaxRx, cneg(4, 3), cmbMaxRx, Zatt, NU_VIS)
                '
                For n = 1 To CMN_CM.nbcas
                    cpos(n, 1) = ATT_info(iNu).eff(NU_VIS, n, 3) 'Rz
                    cpos(n, 3) = ATT_info(iNu).eff(NU_VIS, n, 6) 'Mz
                Next
                calculCMB(cpos, cneg, cmbMaxRz, cmbMinRz, cmbCas, cmbMaxMZ, cmbMinMZ)
                Call Max_MinGRP(zMinRz, cneg(1, 1), cmbMinRz, Zatt, NU_VIS)
                Call Max_MaxGRP(zMaxRz, cneg(2, 1), cmbMaxRz, Zatt, NU_VIS)
                Call Max_MinGRP(zMinMZ, cneg(5, 3), cmbMinMZ, Zatt, NU_VIS)
                Call Max_MaxGRP(zMaxMZ, cneg(4, 3), cmbMaxMZ, Zatt, NU_VIS)
                '
                For n = 1 To CMN_CM.nbcas
                    cpos(n, 1) = ATT_info(iNu).eff(NU_VIS, n, 4) 'Mx
                    cpos(n, 3) = ATT_info(iNu).eff(NU_VIS, n, 5) 'My
                Next
                calculCMB(cpos, cneg, cmbMaxMx, cmbMinMx, cmbCas, cmbMaxMy, cmbMinMy)
                Call Max_MinGRP(zMinMx, cneg(1, 1), cmbMinMx, Zatt, NU_VIS)
                Call Max_MaxGRP(zMaxMx, cneg(2, 1), cmbMaxMx, Zatt, NU_VIS)
                Call Max_MinGRP(zMinMy, cneg(5, 3), cmbMinMy, Zatt, NU_VIS)
                Call Max_MaxGRP(zMaxMy, cneg(4, 3), cmbMaxMy, Zatt, NU_VIS)
            Next NU_VIS
        Next Zatt
        '
        If zMinRx.v Then Call Max_Empile_nuCmb(MaxNb, MaxNfo, zMinRx)
        If zMaxRx.v Then Call Max_Empile_nuCmb(MaxNb, MaxNfo, zMaxRx)
        If zMinRy.v Then Call Max_Empile_nuCmb(MaxNb, MaxNfo, zMinRy)
        If zMaxRy.v Then Call Max_Empile_nuCmb(MaxNb, MaxNfo, zMaxRy)
        If zMinRz.v Then Call Max_Empile_nuCmb(MaxNb, MaxNfo, zMinRz)
        If zMaxRz.v Then Call Max_Empile_nuCmb(MaxNb, MaxNfo, zMaxRz)
        If zMinMx.v Then Call Max_Empile_nuCmb(MaxNb, MaxNfo, zMinMx)
        If zMaxMx.v Then Call Max_Empile_nuCmb(MaxNb, MaxNfo, zMaxMx)
        If zMinMy.v Then Call Max_Empile_nuCmb(MaxNb, MaxNfo, zMinMy)
        If zMaxMy.v Then Call Max_Empile_nuCmb(MaxNb, MaxNfo, zMaxMy)
        If zMinMZ.v Then Call Max_Empile_nuCmb(MaxNb, MaxNfo, zMinMZ)
        If zMaxMZ.v Then Call Max_Empile_nuCmb(MaxNb, MaxNfo, zMaxMZ)
        '
        Call Max_CalculEff(MaxNb, MaxNfo, MaxEff, 6)
        '
    End Sub
    '
    Private Function w_gosub(ByRef strOutput As String, ByRef numax As Short, ByRef nudir As Short, ByRef w As String, ByRef cc As String, ByRef max As Single, ByRef MaxEff(,) As Single, ByRef c As String) As Boolean
        '--------------------------------------------------------------------------------------
        '
        If numax = 0 Then
            ' numax = 0 means no row qualified in REA3D_MAX_TplCodes, so the code resolves to an
            ' empty string.
            w = ""
            Return False
        End If
        '
        If c <> "" Then
            ' The caller passes its result string as w and the code as received as cc. Returning
            ' True makes the caller return strOutput, which is set to cc, so any suffix not
            ' understood gives back the code unchanged.
            If wStrLeft(c, ".MAX.") Then
                Select Case c
                    ' When c is NU or NUM, the result is the row number of the selected maximum
                    ' rather than a value.
                    Case "NU", "NUM"
                        w = CStr(numax)
                    Case Else
                        strOutput = cc
                        Return True
                End Select
                Return False
            ElseIf wStrLeft(c, ".CAS.") Then
                ' This branch leaves w as passed in, which is empty from the caller, so the code
                ' resolves to an empty string.
                Return False
            ElseIf wStrLeft(c, ".") Then
                ' A dot suffix naming a direction reads that direction's value from the row
                ' already selected. For example, the row holding the largest Ry can report its Mz.
                nudir_gosub(nudir, c)
                If nudir = 0 Then
                    strOutput = cc
                    Return True
                End If
                max = MaxEff(numax, nudir)
            Else
                strOutput = cc
                Return True
            End If
        End If
        '
        Select Case nudir
            ' Directions 1 to 3 are formatted with valEFP and 4 to 6 with valMOM; an unknown index
            ' returns the code unchanged.
            Case 1, 2, 3
                w = valEFP(max, False)
            Case 4, 5, 6
                w = valMOM(max, False)
            Case Else
                strOutput = cc
                Return True
        End Select
        '
        Return False
    End Function
    '--- 
    Public Function REA3D_MAX_TplCodes(ByRef c As String, ByRef MaxNb As Short, ByRef MaxEff(,) As Single) As String
        'c = code, MaxEff(numax, nudir)
        '---------------------------
        '
        Dim ca2 As String, cc As String, c2min As String
        Dim nudir As Short, i As Short
        Dim max As Single, numax As Short
        '
        cc = ""
        c2min = ""
        ' ca2 keeps the code as received and is handed to w_gosub as the fallback text.
        ca2 = c
        '
        If wStrLeft(c, "ABS_") Then
            ' Worked example for Ry values 3, -5 and 2 in rows 1 to 3: ABS_ picks row 2 (-5), MAX_
            ' picks row 1 (3), and MIN_ picks row 2 (-5).
            nudir_gosub(nudir, c)
            If nudir = 0 Then GoTo REA_gosub_end

            For i = 1 To MaxNb
                ' max and numax start at 0 and the comparison is strict. A column of zeros
                ' therefore leaves numax at 0, and ties keep the earliest row.
                If Abs(max) < Abs(MaxEff(i, nudir)) Then
                    max = MaxEff(i, nudir)
                    numax = i
                End If
            Next
            '
            If w_gosub(c2min, numax, nudir, cc, ca2, max, MaxEff, c) Then Return c2min
            Return cc
            '
        ElseIf wStrLeft(c, "MAX_") Then
            nudir_gosub(nudir, c)
            If nudir = 0 Then GoTo REA_gosub_end

            For i = 1 To MaxNb
                ' Only values above 0 can win here. If every value is zero or negative, no row is
                ' chosen and the result is empty.
                If max < MaxEff(i, nudir) Then
                    max = MaxEff(i, nudir)
                    numax = i
                End If
            Next
            '
            If w_gosub(c2min, numax, nudir, cc, ca2, max, MaxEff, c) Then Return c2min
            Return cc
            '
        ElseIf wStrLeft(c, "MIN_") Then
            nudir_gosub(nudir, c)
            If nudir = 0 Then GoTo REA_gosub_end
            '----
            For i = 1 To MaxNb
                ' Only values below 0 can win a MIN_ code, so all-positive data gives an empty
                ' result.
                If MaxEff(i, nudir) < max Then
                    max = MaxEff(i, nudir)
                    numax = i
                End If
            Next
            '
            If w_gosub(c2min, numax, nudir, cc, ca2, max, MaxEff, c) Then Return c2min
            Return cc
            '
        End If
REA_gosub_end:
        ' An unknown prefix or direction returns the code exactly as received.
        Return ca2
        '
    End Function

    ''' <summary>
    ''' nudir is itself the loop variable, so Exit Sub leaves it at the matching index. The final
    ''' assignment of 0 is needed because a loop that finishes without a match leaves nudir at 4.
    ''' </summary>
    Private Sub nudir_gosub(ByRef nudir As Short, ByRef c As String)
        '------------------------------------------------------------
        For nudir = 1 To 6
            ' Names are matched upper-cased against the six pairs in LstRea first. After that, the
            ' alternative pairs in "RhRvRl" are tried for directions 1 to 3.
            If wStrLeft(c, UCase(Mid(LstRea, (nudir - 1) * 2 + 1, 2))) Then Exit Sub
        Next nudir
        '
        For nudir = 1 To 3
            If wStrLeft(c, UCase(Mid("RhRvRl", (nudir - 1) * 2 + 1, 2))) Then Exit Sub
        Next nudir
        '
        nudir = 0
    End Sub
    '
End Module
