Imports Microsoft.VisualBasic.Compatibility
Imports RTFENGINECOMLib

''' <summary>
''' The routines share the module-level fields declared at the end: the file list, the parsed
''' records, the name registries PilCmb and NewCmbStack, and the RTF column state. Calls read and
''' change that state directly instead of passing it around.
''' </summary>
Module CmbAuto_Module
    ''' <summary>
    ''' Saves the current file list to the program configuration: first the count, then one indexed
    ''' entry per file, each passed through ExtractNameFile. CmbAuto_Gcfg_LstFic reads the same keys
    ''' back.
    ''' </summary>
    Public Sub CmbAuto_Wcfg_LstFic()
        Dim nu As Short
        ' The count under NB.FIC_CMB.AUTO tells a reader how many indexed keys to fetch; with 3
        ' files they are FIC_CMB.AUTO(1) to FIC_CMB.AUTO(3). Keys above the count left over from a
        ' longer earlier list are not rewritten and are not read back.
        WcfgInt(Prog, "NB.FIC_CMB.AUTO", nbFicCmbAuto)
        For nu = 1 To nbFicCmbAuto
            wCfgStr(Prog, "FIC_CMB.AUTO(" & nu & ")", ExtractNameFile(FicCmbAuto(nu)), False)
        Next
    End Sub

    ''' <summary>
    ''' Replaces the global file list with the default list for a country suffix. An empty pays is
    ''' derived from SteelCode as EC or FR; any other steel code leaves it empty, so the section
    ''' header looked up has no suffix at all.
    ''' </summary>
    Public Sub CmbAuto_DefaultFilesList(Optional ByVal pays As String = "")
        Select Case pays
            Case ""
                Select Case SteelCode
                    Case e_GARBEROSteelCode.EC
                        pays = "EC"
                    Case e_GARBEROSteelCode.FR
                        pays = "FR"
                End Select
        End Select
        ' Fills nbFicCmbAuto and FicCmbAuto in place. The parsed records in CmbAuto are not
        ' touched, so CmbAuto_Charger has to follow before the records match the new list.
        CmbAuto_DefaultFilesList_ByRef(pays, nbFicCmbAuto, FicCmbAuto)
    End Sub

    ''' <summary>
    ''' Reads the default file names for one country from SYSTEM.MLX in the program folder dprg. The
    ''' section starts at the line equal to LST_FIC.CMB_AUTO followed by pays, for example
    ''' LST_FIC.CMB_AUTOEC. Its entries are the lines after it, up to the first blank line or the
    ''' end of the file. When no header matches, nFIC ends at 0 and lstFIC keeps its old contents.
    ''' </summary>
    Public Sub CmbAuto_DefaultFilesList_ByRef(ByVal pays As String, ByRef nFIC As Short, ByRef lstFIC() As String)
        Dim fn As Short
        Dim ligne As String
        Dim errnu As Short
        ' The count is reset before reading, so the result replaces any previous list instead of
        ' extending it.
        nFIC = 0
        fn = FreeFile()
        FileOpen(fn, dprg & "SYSTEM.MLX", OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        Do Until EOF(fn)
            ligne = LineInput(fn)
            ' The header test compares the untrimmed line, so stray spaces around the header keep
            ' the section from being found.
            If ligne = "LST_FIC.CMB_AUTO" & pays Then
                Do Until EOF(fn)
                    ligne = LineInput(fn)
                    ' Entry lines are trimmed, and a line that is empty after trimming closes the
                    ' section.
                    ligne = Trim(ligne)
                    If ligne = "" Then
                        Exit Do
                    End If
                    ' At most 20 entries are taken, the size of the file table. The 21st entry
                    ' shows message -409 once and the rest of the section is skipped.
                    If nFIC = 20 Then
                        errnu = -409
                        affmsg(errnu, 20, "", "", "")
                        Exit Do
                    End If
                    nFIC += 1
                    lstFIC(nFIC) = ligne
                Loop
                ' Only the first matching section is used; reading stops as soon as it has been
                ' processed.
                Exit Do
            End If

        Loop
        FileClose(fn)
    End Sub

    ''' <summary>
    ''' Rebuilds the automatic combinations from the default list of the current steel code. The
    ''' list is reloaded, every file is parsed again and the list is saved to the configuration, in
    ''' that order, since CmbAuto_Charger reads the list that the first call fills.
    ''' </summary>
    Public Sub ReInit_CBA_List()
        Dim pays As String
        Select Case SteelCode
            Case e_GARBEROSteelCode.EC
                pays = "EC"

            Case e_GARBEROSteelCode.FR
                pays = "FR"
            ' For steel codes other than EC and FR nothing is changed.
            Case Else
                Exit Sub
        End Select
        CmbAuto_DefaultFilesList(pays)
        CmbAuto_Charger()
        CmbAuto_Wcfg_LstFic()
    End Sub

    ''' <summary>
    ''' Restores the file list from the configuration. The default passed to GCfgInt is 0, and a
    ''' count of 0 falls back to the default list of the current steel code. Only the list is read
    ''' here; the records in CmbAuto are rebuilt by CmbAuto_Charger.
    ''' </summary>
    Public Sub CmbAuto_Gcfg_LstFic()
        Dim nu As Short
        nbFicCmbAuto = GCfgInt(Prog, "NB.FIC_CMB.AUTO", 0)
        If nbFicCmbAuto = 0 Then ' => default
            CmbAuto_DefaultFilesList()
        Else
            For nu = 1 To nbFicCmbAuto
                ' Entries are taken as stored, that is, as ExtractNameFile left them when saved.
                ' CmbAuto_ChargerFichier resolves them through FichierDossiers when the files are
                ' parsed.
                FicCmbAuto(nu) = GCfgStr(Prog, "FIC_CMB.AUTO(" & nu & ")", "", False)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Reads a file-list block of nblin lines from a saved data file; UTILectLig reads one line per
    ''' call and the name is taken from xac(1). Without merge the list is emptied first; with merge
    ''' the names are added to the current list. The records are not reparsed here.
    ''' </summary>
    Public Sub CmbAuto_LoadBlocUTI(ByRef nblin As Short, Optional ByVal merge As Boolean = False)
        Dim i As Short
        Dim j As Short
        Dim flagfull As Boolean
        Dim flagmsg As Boolean
        If merge = False Then
            nbFicCmbAuto = 0
        End If
        For j = 1 To nblin
            UTILectLig()
            flagfull = False
            ' A name already in the list, compared as an exact string, is skipped, so merging the
            ' same block twice adds nothing.
            For i = 1 To nbFicCmbAuto
                If FicCmbAuto(i) = xac(1) Then
                    flagfull = True
                    Exit For
                End If
            Next
            If flagfull = False Then
                ' Past 20 entries further names are dropped, and message -409 is shown once per
                ' call because flagmsg is a local that starts False.
                If nbFicCmbAuto < 20 Then
                    nbFicCmbAuto += 1
                    FicCmbAuto(nbFicCmbAuto) = xac(1)
                Else
                    If flagmsg = False Then
                        affmsg(-409, 20, "", "", "")
                        flagmsg = True
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes the list as a block tagged FIC_CMB.AUTO. DecBlocUTI writes the block header carrying
    ''' the count, then each line holds the index and the name from ExtractNameFile.
    ''' </summary>
    Public Sub CmbAuto_WriteBlocUTI(ByRef nufic As Short)
        Dim i As Short
        DecBlocUTI(nufic, "FIC_CMB.AUTO", nbFicCmbAuto, 0, 1, 0)
        For i = 1 To nbFicCmbAuto
            WriteLine(nufic, i, ExtractNameFile(FicCmbAuto(i)))
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds all records from the current file list: nbCmbAuto is reset and each file is parsed
    ''' in list order. Passing the list index nu makes CmbAuto_ChargerFichier tag the records with
    ''' that file number instead of appending the file to the list again. Exist flags are not
    ''' computed here; IniLabCmb sets them.
    ''' </summary>
    Public Sub CmbAuto_Charger()
        Dim nu As Short
        nbCmbAuto = 0
        For nu = 1 To nbFicCmbAuto
            CmbAuto_ChargerFichier(FicCmbAuto(nu), nu)
        Next
    End Sub

    ''' <summary>
    ''' Decodes coefficients that stand for a multiple of NeigeCoefExtrem. Values from 900 to 999
    ''' give NeigeCoefExtrem × (value − 900), so 901 gives NeigeCoefExtrem and 900.5 gives half of
    ''' it; these are the two codes Vx_2_CoefPsi stores. Any other value, including 0, is returned
    ''' unchanged.
    ''' </summary>
    Public Function XCoef(ByRef coef_ini As Single) As Single
        Dim ksi As Single
        ksi = coef_ini
        If ksi >= 900 AndAlso ksi <= 999 Then
            Return NeigeCoefExtrem * (coef_ini - 900)
        End If
        Return coef_ini
    End Function
    ''' <summary>
    ''' Parses one .CBA file into CmbAuto records appended after the existing ones. Lines starting
    ''' with a slash set header state (code, combination type, bar and displacement flags, list of
    ''' permanent coefficients) that applies to the following data lines of the file until changed.
    ''' While room remains, each data line yields one record per permanent coefficient. With
    ''' nuFicCmbAuto 0 the file is also appended to the file list, and its new index comes back
    ''' through the ByRef argument; otherwise its records are tagged with the given index.
    ''' </summary>
    Public Sub CmbAuto_ChargerFichier(ByVal f As String, Optional ByRef nuFicCmbAuto As Short = 0)
        Dim CmbAuto_Base As t_CmbAutoBase
        Dim code As String
        Dim ext As String
        Dim filename As String
        Dim ligne As String
        Dim r() As String
        Dim nr As Short
        Dim j As Short
        Dim nuc As Short
        Dim Dec_PermCoef() As Single
        Dim nbPerm As Short
        Dim nbBoucle As Short

        Dim ok As Boolean
        Dim fn As Short

        Dim Cat As String

        ' Data and /LSTGCOEF lines are split into at most 10 fields, the size of r and
        ' Dec_PermCoef, and fields are read from index 1.
        ReDim r(10)
        ReDim Dec_PermCoef(10)

        code = ""
        ext = "CBA"
        filename = f
        ' ok is True when StrRight does not find CBA at the end of the name. In that case .CBA is
        ' appended unless the name ends with a dot, so base becomes base.CBA while base.CBA is
        ' kept as is.
        ok = Not StrRight(f, ext, False)
        If ok And Not StrRight(f, ".", False) Then
            f = f & "." & ext
        End If
        ' FichierDossiers turns the name into the path actually opened. An empty result leaves
        ' without any message; a path that does not exist only adds a line to the history through
        ' his. In both cases the list and the records are unchanged.
        f = FichierDossiers(f, False, True, False)
        If f = "" Then
            Exit Sub
        End If
        If Not FichierExiste(f, True) Then
            his("   fichier de cmbinaison auto """ & f & """   introuvable", False, False)
            Exit Sub
        End If

        ' A new file is registered only after it is known to exist, and the resolved path, not the
        ' name given, is stored. When the list is already full, message -409 is shown and nothing
        ' is parsed.
        If nuFicCmbAuto = 0 Then
            If nbFicCmbAuto = MAX_FIC_CMB_AUTO Then
                affmsg(-409, MAX_FIC_CMB_AUTO, "", "", "")
                Exit Sub
            End If
            nbFicCmbAuto += 1
            nuFicCmbAuto = nbFicCmbAuto
            FicCmbAuto(nbFicCmbAuto) = f
        End If
        ' The permanent list and the header state in CmbAuto_Base start empty for each file,
        ' because both are locals. The code is empty, ECType is 0 (noEC) and the flags are False,
        ' so a file without /BAR. or /DEP. lines gives records that match no flag filter.
        ReDim Dec_PermCoef(10)
        nbPerm = 0

        fn = FreeFile()
        FileOpen(fn, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

        Do Until EOF(fn)
            ligne = LineInput(fn)

            ' Lines starting with a quote are comments, and blank lines are skipped as well.
            If StrLeft(ligne, "'", False) Or Trim(ligne) = "" Then
                Continue Do
            End If
            ' wStrLeft is used as a test that also cuts the matched prefix off ligne. After /BAR.
            ' the remainder is compared with bare words such as CM, and after ECTYPE= Val reads
            ' the number left behind. /CODE: and /LSTGCOEF are tested with their slash, before the
            ' generic slash branch, which handles only ECTYPE=, BAR. and DEP.
            If wStrLeft(ligne, "/CODE:") Then
                code = NoBlanc(ligne)
                Continue Do
            End If
            ' Example: /LSTGCOEF 1.35 1 gives nbPerm 2 with Dec_PermCoef(1) = 1.35 and
            ' Dec_PermCoef(2) = 1. Each later data line then yields two records that differ only
            ' in PERMcoef, until another /LSTGCOEF replaces the list.
            If wStrLeft(ligne, "/LSTGCOEF") Then
                DecompString(ligne, " ", 10, r, nr, False)
                nbPerm = nr
                For j = 1 To nr
                    Dec_PermCoef(j) = Val(r(j))
                Next
                Continue Do
            End If
            ' Any other slash line is a directive whose slash is cut off; after ECTYPE=, BAR. and
            ' DEP., the remaining directives are ignored.
            If wStrLeft(ligne, "/") Then
                If wStrLeft(ligne, "ECTYPE=") Then
                    ' Val reads the number after ECTYPE= as an e_ecCmbType value, so /ECTYPE=11
                    ' selects carac.
                    CmbAuto_Base.ECType = Val(ligne)
                    Continue Do
                End If
                If wStrLeft(ligne, "BAR.") Then
                    ' The word after /BAR. is upper-cased, so /BAR.cm and /BAR.CM both set BARcm.
                    ' NO_ forms clear one flag, TOUT and NO_TOUT set or clear all three, and an
                    ' unknown word changes nothing.
                    Cat = UCase(ligne)
                    Select Case Cat
                        Case "CM"
                            CmbAuto_Base.BARcm = True
                        Case "NO_CM"
                            CmbAuto_Base.BARcm = False
                        Case "CB"
                            CmbAuto_Base.BARcb = True
                        Case "NO_CB"
                            CmbAuto_Base.BARcb = False
                        Case "BA"
                            CmbAuto_Base.BARba = True
                        Case "NO_BA"
                            CmbAuto_Base.BARba = False
                        Case "TOUT"
                            CmbAuto_Base.BARcm = True
                            CmbAuto_Base.BARcb = True
                            CmbAuto_Base.BARba = True
                        Case "NO_TOUT"
                            CmbAuto_Base.BARcm = False
                            CmbAuto_Base.BARcb = False
                            CmbAuto_Base.BARba = False
                    End Select
                    Continue Do
                End If
                If wStrLeft(ligne, "DEP.") Then
                    ' Displacement flags E, T, V and S follow the same scheme. TOUT sets only DEPt
                    ' and DEPv, while NO_TOUT clears all four, so after /DEP.NO_TOUT followed by
                    ' /DEP.TOUT the E and S flags stay False.
                    Cat = UCase(ligne)
                    Select Case Cat
                        Case "E"
                            CmbAuto_Base.DEPe = True
                        Case "NO_E"
                            CmbAuto_Base.DEPe = False
                        Case "T"
                            CmbAuto_Base.DEPt = True
                        Case "NO_T"
                            CmbAuto_Base.DEPt = False
                        Case "V"
                            CmbAuto_Base.DEPv = True
                        Case "NO_V"
                            CmbAuto_Base.DEPv = False
                        Case "S"
                            CmbAuto_Base.DEPs = True
                        Case "NO_S"
                            CmbAuto_Base.DEPs = False
                        Case "TOUT"
                            CmbAuto_Base.DEPt = True
                            CmbAuto_Base.DEPv = True
                        Case "NO_TOUT"
                            CmbAuto_Base.DEPt = False
                            CmbAuto_Base.DEPv = False
                            CmbAuto_Base.DEPe = False
                            CmbAuto_Base.DEPs = False
                    End Select
                    Continue Do
                End If
                Continue Do
            End If
            ' A data line has field 1 as the permanent coefficient. Fields 2 to 7 are, in order,
            ' snow, accidental, wind, exploitation (XX), Newmark seismic (NW) and temperature,
            ' each optionally followed by a psi suffix.
            DecompString(ligne, " ", 10, r, nr, False)
            ' When the table is already full the line is skipped but reading goes on, and later
            ' lines are skipped the same way.
            If nbCmbAuto < MAX_CMB_AUTO Then
                ' Without /LSTGCOEF, one record is made and its permanent coefficient is field 1.
                ' With a list, field 1 is not read and one record per listed coefficient is made.
                If nbPerm = 0 Then
                    nbBoucle = 1
                    Dec_PermCoef(1) = Val(r(1))
                Else
                    nbBoucle = nbPerm
                End If
                For j = 1 To nbBoucle
                    ' Filling the table in the middle of a permutation shows a message box and
                    ' stops reading this file altogether; the file is still closed below.
                    If nbCmbAuto = MAX_CMB_AUTO Then
                        MsgBox("nombre maximum de combinaisons auto atteint (" & MAX_CMB_AUTO & ")")
                        Exit Do
                    End If
                    nbCmbAuto += 1
                    ' nuc numbers the records within this file from 1. As a local it starts at 0
                    ' on each call, and it becomes the record's nucmb field.
                    nuc += 1
                    ' Each record copies the header state as it stands at this data line. The
                    ' exist field is not assigned here; IniLabCmb sets it from the cases present
                    ' in the model.
                    With CmbAuto(nbCmbAuto)
                        .nufic = nuFicCmbAuto
                        .code = code
                        .nucmb = nuc
                        .ECType = CmbAuto_Base.ECType
                        .BARcm = CmbAuto_Base.BARcm
                        .BARcb = CmbAuto_Base.BARcb
                        .BARba = CmbAuto_Base.BARba
                        .DEPe = CmbAuto_Base.DEPe
                        .DEPt = CmbAuto_Base.DEPt
                        .DEPv = CmbAuto_Base.DEPv
                        .DEPs = CmbAuto_Base.DEPs
                        .PERMcoef = Dec_PermCoef(j)
                        ' Vx_2_CoefPsi returns both parts of a field, so 1.5PSI2 in field 4 gives
                        ' WINDcoef 1.5 and WINDpsi ksi2.
                        Vx_2_CoefPsi(r(2), .SNOWcoef, .SNOWpsi)
                        Vx_2_CoefPsi(r(3), .NAcoef, .NApsi)
                        Vx_2_CoefPsi(r(4), .WINDcoef, .WINDpsi)
                        Vx_2_CoefPsi(r(5), .XXcoef, .XXpsi)
                        Vx_2_CoefPsi(r(6), .NWcoef, .NWpsi)
                        Vx_2_CoefPsi(r(7), .TEMPcoef, .TEMPpsi)
                    End With
                Next
            End If
        Loop

        ' Both the normal end of the file and the early exit on a full table reach this close.
        FileClose(fn)


    End Sub

    ''' <summary>
    ''' Splits one coefficient field into a value and a psi choice. psi starts at -1, which is
    ''' outside e_PSI and makes qPSI return 1, so a field without a suffix applies no psi factor.
    ''' </summary>
    Private Sub Vx_2_CoefPsi(ByVal s As String, ByRef coef As Single, ByRef psi As e_PSI)
        Dim k As Short
        s = UCase(s)
        psi = -1
        Select Case s
            ' NE is stored as the code 901, and NER or NE/2 as 900.5; XCoef later turns these into
            ' one times and half of NeigeCoefExtrem.
            Case "NE" ' classic EUROCODE
                coef = 901
            Case "NER", "NE/2" ' variante défendue par SCIA
                coef = 900.5
            Case Else
                ' Val reads the leading number and stops at the first other character, so 1.35PSI1
                ' gives coef 1.35, and the digits after PSI give psi 1 (ksi1). A field holding
                ' only PSI0 gives coef 0.
                coef = Val(s)
                k = InStr(s, "PSI")
                If k Then
                    psi = Val(Mid(s, k + 3))
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Saves the report options of the combination section. The EDM flags go into one boolean list,
    ''' and the other options go into integer lists or into strings of space-separated values.
    ''' CmbAuto_GcfgEDCM reads them back by position, so the order inside each key must match:
    ''' material flags are cm, cb, ba and displacement flags are v, t, s.
    ''' </summary>
    Public Sub CmbAuto_WcfgEDCM()
        WCfgLstBln(Prog, "EDCM.CMB", EDM_CmbAuto_Files, EDM_CmbAuto_Calcul, False, False, False, False, False, False, False, False, False)
        WCfgLstInt(Prog, "EDCM.CMB_DETAIL1_MAT", EDCM_CmbAuto_BARcm, EDCM_CmbAuto_BARcb, EDCM_CmbAuto_BARba, 0, 0, 0, 0, 0, 0)
        WCfgLstInt(Prog, "EDCM.CMB_DETAIL1_DEP", EDCM_CmbAuto_DEPv, EDCM_CmbAuto_DEPt, EDCM_CmbAuto_DEPs, 0, 0, 0, 0, 0, 0)
        wCfgStr(Prog, "EDCM.CMB_DETAIL1_SIS", EDCM_CmbAuto_Sismiq, False)
        ' Two options are stored as one string such as "1 0", which DecompCfgStr splits back into
        ' xai(1) and xai(2).
        wCfgStr(Prog, "EDCM.CMB_DETAIL2", EDCM_CmbAuto_Expl & " " & EDCM_CmbAuto_Newmark, False)
        wCfgStr(Prog, "EDCM.CMB_DETAIL3", EDCM_CmbUser & " " & EDCM_CmbNotas, False)
        wCfgStr(Prog, "EDCM.CMB_DETAIL4", EDCM_CmbAuto_MaxCol & " " & EDCM_CmbAuto_Num, False)
    End Sub

    ''' <summary>
    ''' Reads back the options written by CmbAuto_WcfgEDCM. DecompCfgStr splits each stored string
    ''' into xai, and the values are copied out right after each call, before the next key is
    ''' decoded.
    ''' </summary>
    Public Sub CmbAuto_GcfgEDCM()
        GCfgLstBln(Prog, "EDCM.CMB", "", EDM_CmbAuto_Files, EDM_CmbAuto_Calcul, False, False, False, False, False)

        ' The material flags are the only key given -1 as default; the other keys default to an
        ' empty string.
        DecompCfgStr("EDCM.CMB_DETAIL1_MAT", "-1", False, "")
        EDCM_CmbAuto_BARcm = xai(1)
        EDCM_CmbAuto_BARcb = xai(2)
        EDCM_CmbAuto_BARba = xai(3)
        DecompCfgStr("EDCM.CMB_DETAIL1_DEP", "", False, "")
        EDCM_CmbAuto_DEPv = xai(1)
        EDCM_CmbAuto_DEPt = xai(2)
        EDCM_CmbAuto_DEPs = xai(3)
        DecompCfgStr("EDCM.CMB_DETAIL1_SIS", "", False, "")
        EDCM_CmbAuto_Sismiq = xai(1)
        DecompCfgStr("EDCM.CMB_DETAIL2", "", False, "")
        EDCM_CmbAuto_Expl = xai(1)
        EDCM_CmbAuto_Newmark = xai(2)
        DecompCfgStr("EDCM.CMB_DETAIL3", "", False, "")
        EDCM_CmbUser = xai(1)
        EDCM_CmbNotas = xai(2)
        DecompCfgStr("EDCM.CMB_DETAIL4", "", False, "")
        EDCM_CmbAuto_MaxCol = xai(1)
        EDCM_CmbAuto_Num = xai(2)
    End Sub

    ''' <summary>
    ''' Unpacks a Newmark code into three (seismic slot, sign) pairs, one octal digit each, with the
    ''' first pair in the lowest digit; CmbNewmark_Encode is its inverse.
    ''' </summary>
    Private Sub CmbNewmark_Décode(ByRef NewMark As Short, ByRef j1 As Short, ByRef ic1 As Short, ByRef j2 As Short, ByRef ic2 As Short, ByRef j3 As Short, ByRef ic3 As Short)
        Dim code As Short
        code = NewMark
        CmbNewmark_Décode2(code Mod 8, j1, ic1)
        code \= 8
        CmbNewmark_Décode2(code Mod 8, j2, ic2)
        code \= 8
        CmbNewmark_Décode2(code Mod 8, j3, ic3)
    End Sub

    ''' <summary>
    ''' Packs three (seismic slot, sign) pairs into one number. Each slot j from 0 to 3 gets 4 added
    ''' when its sign is negative and fills one octal digit, with the first pair lowest. Example:
    ''' j1=2 with ic1=-1 gives 6, j2=1 with +1 gives 1, and j3=3 with -1 gives 7, so the code is 6 +
    ''' 8×1 + 64×7 = 462. A slot of 0 marks an unused term, and a sign of 0 counts as positive.
    ''' </summary>
    Public Function CmbNewmark_Encode(ByRef j1 As Short, ByRef ic1 As Short, ByRef j2 As Short, ByRef ic2 As Short, ByRef j3 As Short, ByRef ic3 As Short) As Short
        Dim code As Short
        Dim k As Short
        code = j1
        If ic1 < 0 Then
            code += 4
        End If
        k = j2
        If ic2 < 0 Then
            k += 4
        End If
        code += k * 8
        k = j3
        If ic3 < 0 Then
            k += 4
        End If
        code += k * 64
        Return code
    End Function
    ''' <summary>
    ''' Builds the key of an automatic combination. Base is the record number, and the IDs are ranks
    ''' within each load family (0 when the family is unused), as CmbAuto_MinMax produces them. Name
    ''' is left empty; names are given later by Cmb_EmpileNom or NewCmbStack_add.
    ''' </summary>
    Public Function cmbAuto_Encode(ByRef Base As Short, ByRef WindId As Byte, ByRef LiveCmb As Integer, ByRef Newmark As Short, ByRef SnowID As Byte, ByRef AcciID As Byte, ByRef TempID As Byte, _
                             ByRef TempSgn As Short, ByRef PermID As Byte) As t_NewNuCmb
        With cmbAuto_Encode
            .Base = Base
            .permID = PermID
            .LiveCmb = LiveCmb
            .Newmark = Newmark
            .windID = WindId
            .tempID = TempID
            .TempSgn = TempSgn
            .snowID = SnowID
            .acciID = AcciID
            .Name = ""
        End With
        Return cmbAuto_Encode
    End Function


    ''' <summary>
    ''' Decodes one octal digit: the low two bits give the slot j, and the bit of value 4 gives the
    ''' sign. Digit 6 gives j=2 with ic=-1, and digit 1 gives j=1 with ic=+1. A digit whose j is 0
    ''' gives ic=0 whatever its sign bit.
    ''' </summary>
    Private Sub CmbNewmark_Décode2(ByRef b8 As Short, ByRef j As Short, ByRef ic As Short)
        j = b8 Mod 4
        If j Then
            If (b8 And &H4) = &H4 Then
                ic = -1
            Else
                ic = +1
            End If
        Else
            ic = 0
        End If
    End Sub

    ''' <summary>
    ''' Enumerates Newmark seismic combinations over the seismic cases found by IniLabCmb: each case
    ''' alone at ±1, with a second case at ±0.3, and with a third at ±0.3. max_gosub handles each
    ''' combination according to mode. Mode 0 keeps the smallest and largest combined value of V0
    ''' and the codes reaching them, mode 1 creates a user combination named code plus the encoded
    ''' number, mode 2 prints a text table and mode 3 writes an RTF table.
    ''' </summary>
    Public Sub CmbNewmark_GenAuto(ByRef V0() As Single, Optional ByRef Vmin As Single = 0, Optional ByRef VMax As Single = 0, Optional ByRef cMIN As Short = 0, Optional ByRef cMAX As Short = 0, _
                                    Optional ByRef mode As Short = 0, Optional ByRef code As String = "NW", Optional ByRef rtf As GrRtfDocumentEngine = Nothing)

        Dim j1, j2, j3 As Short
        Dim i1, i2, i3 As Short
        Dim ic1, ic2, ic3 As Short
        Dim v1, v2, v3 As Single
        Dim vv As Single
        Dim V(80) As Single
        Dim CmbCoef(80) As Single
        Dim indcas(80) As Short
        Dim NomSeisme(3) As String
        Dim im As String
        Dim IndeX As Short
        Dim nuCmb As Short
        Dim NuSeisme As Short
        Dim ini As Boolean
        Dim k As Short
        im = ""
        ' In mode 0 the values to combine are copied from V0. In modes 1 to 3 each seismic case
        ' gets 1, so the computed terms are the coefficients themselves (±1 and ±0.3). V is a
        ' local that starts at 0, so a case whose value is 0 is left out of every combination.
        Select Case mode
            Case 0
                For k = 1 To nbcas
                    V(k) = V0(k)
                Next
            Case 1 To 3
                If code = "" Then
                    code = "NW"
                End If
                For k = 1 To nbcas
                    If nat(k) = e_CaseType.EQ Then
                        V(k) = 1
                    End If
                Next
                ' NomSeisme supplies the RTF column titles, and indcas maps a case number back to
                ' its seismic slot so max_gosub can place each coefficient in the right column.
                ' Only modes 1 to 3 fill them.
                For j1 = 1 To NbCasSismiq
                    NomSeisme(j1) = ncas(NuCasSismiq(j1))
                    indcas(NuCasSismiq(j1)) = j1
                Next
        End Select
        ' The nested loops pick a main case j1, then a second case j2 other than it, then a third
        ' case j3 after j2 that is also not the main one, each with both signs. Starting j3 after
        ' j2 keeps the same pair of secondary cases from being produced twice. With three non-zero
        ' seismic cases this gives 9 combinations per sign of the main case, 54 in all.
        For j1 = 1 To NbCasSismiq
            i1 = NuCasSismiq(j1)
            If V(i1) <> 0 Then
                ic1 = -1
                Do
                    ' The main term is the case value with sign ic1, which runs -1 then +1 through
                    ' the step of 2 at the end of the loop.
                    v1 = ic1 * V(i1)
                    j2 = 0
                    ic2 = 0
                    i2 = 0
                    j3 = 0
                    ic3 = 0
                    i3 = 0
                    vv = v1
                    ' Slots 2 and 3 are zeroed before this call, so the code handled here is the
                    ' main case alone. A True result, which only mode 1 gives when no free user
                    ' combination number is left, ends the whole generation.
                    If max_gosub(NomSeisme, i1, v1, indcas, NuSeisme, im, i2, i3, v2, v3, CmbCoef, _
                                 IndeX, nuCmb, cMIN, cMAX, vv, Vmin, VMax, mode, code, j1, ic1, j2, ic2, j3, ic3, ini, rtf) Then
                        Exit Sub
                    End If
                    For j2 = 1 To NbCasSismiq
                        i2 = NuCasSismiq(j2)
                        If Not (i2 = i1) And Not (V(i2) = 0) Then
                            ic2 = -1
                            Do
                                ' Secondary terms use 30 percent of the case value.
                                v2 = 0.3 * ic2 * V(i2)
                                j3 = 0
                                ic3 = 0
                                i3 = 0
                                vv = v1 + v2
                                If max_gosub(NomSeisme, i1, v1, indcas, NuSeisme, im, i2, i3, v2, v3, CmbCoef, _
                                             IndeX, nuCmb, cMIN, cMAX, vv, Vmin, VMax, mode, code, j1, ic1, j2, ic2, j3, ic3, ini, rtf) Then
                                    Exit Sub
                                End If
                                ' The third case is added on top of the current main and second
                                ' terms, so vv sums all three.
                                For j3 = j2 + 1 To NbCasSismiq
                                    i3 = NuCasSismiq(j3)
                                    If Not (V(i3) = 0) And Not (i3 = i1) Then
                                        ic3 = -1
                                        Do
                                            v3 = 0.3 * ic3 * V(i3)
                                            vv = v1 + v2 + v3
                                            If max_gosub(NomSeisme, i1, v1, indcas, NuSeisme, im, i2, i3, v2, v3, CmbCoef, _
                                                        IndeX, nuCmb, cMIN, cMAX, vv, Vmin, VMax, mode, code, j1, ic1, j2, ic2, j3, ic3, ini, rtf) Then
                                                Exit Sub
                                            End If
                                            ic3 += 2
                                        Loop While ic3 <= 1
                                    End If
                                Next
                                ic2 += 2
                            Loop While ic2 <= 1
                        End If
                    Next
                    ic1 += 2
                Loop While ic1 <= 1
            End If
        Next
        ' In mode 3 the first combination opens the RTF table, so the table is closed only when
        ' ini shows it was opened.
        If mode = 3 And ini Then
            RTFtab_end(rtf, False)
        End If
    End Sub

    ''' <summary>
    ''' Processes one generated Newmark combination for CmbNewmark_GenAuto. The ByRef arguments
    ''' carry the caller's loop state, and ini, IndeX, nucmb, Vmin, Vmax, cMIN and cMAX keep their
    ''' values between calls through them. The result is True only when the caller has to stop.
    ''' </summary>
    Private Function max_gosub(ByRef NomSeisme() As String, ByRef i1 As Short, ByRef C1 As Single, ByRef indcas() As Short, _
                            ByRef NuSeisme As Short, ByRef im As String, _
                            ByRef i2 As Short, ByRef i3 As Short, _
                            ByRef c2 As Single, ByRef c3 As Single, ByRef CmbCoef() As Single, ByRef IndeX As Short, ByRef nucmb As Short, _
                            ByRef cMIN As Short, ByRef cMAX As Short, ByRef vv As Single, ByRef Vmin As Single, ByRef Vmax As Single, _
                            ByRef mode As Short, ByRef code As String, _
                            ByRef j1 As Short, ByRef ic1 As Short, ByRef j2 As Short, ByRef ic2 As Short, ByRef j3 As Short, ByRef ic3 As Short, _
                            ByRef ini As Boolean, _
                            ByRef rtf As GrRtfDocumentEngine) As Boolean
        Dim estimp As Boolean
        estimp = False
        ' For the printed modes, the global s(1) gets the code and number, such as NW462, and s(2)
        ' gets the readable label. Pusin reads them in mode 2, and mode 3 copies s(1) into the
        ' first column.
        Select Case mode
            Case 2 To 3
                s(1) = code & CmbNewmark_Encode(j1, ic1, j2, ic2, j3, ic3)
                s(2) = CmbNewMark_libellé(j1, ic1, j2, ic2, j3, ic3)
        End Select

        Select Case mode
            ' In mode 0 the first combination sets both extremes, and later ones replace an
            ' extreme only when strictly beyond it, so on a tie the earlier combination is kept.
            ' cMIN and cMAX receive the Newmark code, the number t_NewNuCmb.GetCoef decodes later.
            Case 0
                If Not ini Then
                    ini = True
                    Vmin = vv
                    cMIN = CmbNewmark_Encode(j1, ic1, j2, ic2, j3, ic3)
                    Vmax = vv
                    cMAX = CmbNewmark_Encode(j1, ic1, j2, ic2, j3, ic3)
                Else
                    If vv < Vmin Then
                        Vmin = vv
                        cMIN = CmbNewmark_Encode(j1, ic1, j2, ic2, j3, ic3)
                    End If
                    If vv > Vmax Then
                        Vmax = vv
                        cMAX = CmbNewmark_Encode(j1, ic1, j2, ic2, j3, ic3)
                    End If
                End If

            Case 1
                IndeX = CmbNewmark_Encode(j1, ic1, j2, ic2, j3, ic3)
                ' CBU_GetFreeNu is asked for a user combination named code plus number, such as
                ' NW462. A result of 0 means none can be created, which stops the generation.
                nucmb = CBU_GetFreeNu(code & IndeX, True)
                If nucmb = 0 Then
                    estimp = True
                Else
                    ' The coefficient vector is cleared for each combination so that terms of the
                    ' previous one do not remain, then up to three non-zero terms are set. A slot
                    ' without a case has i2 or i3 equal to 0.
                    Mat_raz(CmbCoef, 0)
                    CmbCoef(i1) = C1
                    If i2 > 0 Then
                        CmbCoef(i2) = c2
                    End If
                    If i3 > 0 Then
                        CmbCoef(i3) = c3
                    End If
                    CBU_Set_CoefsMat(nucmb, CmbCoef)
                End If
            ' The text title, the image layout and the format im are prepared on the first
            ' combination only; im then serves every row.
            Case 2
                If Not ini Then
                    ini = True
                    ptitre(-122, False, True)
                    Pimag(-123, True)
                    im = imag(-124, False, False)
                End If
                Pusin(im, True)
            Case 3
                If Not ini Then
                    ini = True
                    ' The RTF table is set up on the first row: a code column followed by one
                    ' column per seismic case, titled with the case name.
                    RTFPtitre(rtf, -122, "", False, False, False, False, False, False)
                    RTFtab_Raz()
                    RTFtab_inicol(1, "Codes", 2.5, "", "", 1, "G", 5)
                    For NuSeisme = 1 To NbCasSismiq
                        RTFtab_inicol(1 + NuSeisme, NomSeisme(NuSeisme), 1.5, "", "", 1, "D", 5)
                    Next
                    RTFtab_Start(rtf, "", False, True, False, 0)
                End If
                RTFtab_init_Text()
                RTFtab_text(1) = s(1)
                ' indcas turns the case number into its seismic slot, so column 1 + slot receives
                ' that case's coefficient. Columns of cases not in this combination stay empty.
                RTFtab_text(1 + indcas(i1)) = CStr(C1)
                If i2 > 0 Then
                    RTFtab_text(1 + indcas(i2)) = CStr(c2)
                End If
                If i3 > 0 Then
                    RTFtab_text(1 + indcas(i3)) = CStr(c3)
                End If
                RTFtab_WriteLine(rtf, False, False, False, 0, False)
        End Select
        Return estimp
    End Function
    ''' <summary>
    ''' Builds a readable label such as X-0.3*Y for a Newmark combination. Each used slot adds its
    ''' sign, a 0.3* factor for the second and third terms, and the case name.
    ''' </summary>
    Public Function CmbNewMark_libellé(ByRef j1 As Short, ByRef ic1 As Short, ByRef j2 As Short, ByRef ic2 As Short, ByRef j3 As Short, ByRef ic3 As Short) As String
        Dim libelle As String
        Dim nuCas As Short
        Dim txt As String
        Dim j As Short

        Dim j15(3) As Short
        Dim ic15(3) As Single
        libelle = ""
        j15(1) = j1
        ic15(1) = ic1
        j15(2) = j2
        ' The factors are held as Single so that ic2 × 0.3 equals the 0.3F and -0.3F literals
        ' tested below.
        ic15(2) = ic2 * 0.3
        j15(3) = j3
        ic15(3) = ic3 * 0.3
        j = 1
        Do
            If j15(j) > 0 Then
                nuCas = NuCasSismiq(j15(j))
                txt = ncas(nuCas)
                Select Case ic15(j)
                    Case 1
                        libelle = libelle & "+" & txt
                    Case -1
                        libelle = libelle & "-" & txt
                    Case 0.3F
                        libelle = libelle & "+0.3*" & txt
                    Case -0.3F
                        libelle = libelle & "-0.3*" & txt
                End Select
            End If
            j += 1
        Loop While j <= 3
        ' wStrLeft cuts a leading plus sign, so +X-0.3*Y becomes X-0.3*Y, while a label starting
        ' with a minus sign keeps it.
        wStrLeft(libelle, "+")
        Return libelle
    End Function

    ''' <summary>
    ''' Enumerates the exploitation combinations. NuCasPont holds pairs of entries filled by
    ''' IniLabCmb, and each combination takes one entry of every pair. Modes work as in
    ''' CmbNewmark_GenAuto: 0 finds the extremes of the combined values v and the combination
    ''' numbers reaching them, 1 creates user combinations named code plus number, and 2 and 3 print
    ''' tables of the chosen positions. TypePSI selects the psi factor of each case; the default -1
    ''' gives factor 1.
    ''' </summary>
    Public Sub cmbExpl_GenAuto(ByRef v() As Single, Optional ByRef Vmin As Single = 0, Optional ByRef VMax As Single = 0, Optional ByRef cMIN As Short = 0, Optional ByRef cMAX As Short = 0, _
                               Optional ByRef mode As Short = 0, Optional ByRef code As String = "XX", Optional ByRef rtf As GrRtfDocumentEngine = Nothing, Optional ByVal TypePSI As e_PSI = CType(-1, e_PSI))

        Dim po As Short

        Dim i As Short
        Dim j1 As Short
        Dim j2 As Short
        Dim Base As Single

        Dim j As Short
        Dim n As Short
        Dim bit As Short
        Dim parite As Short
        Dim a() As Single
        Dim colname() As String
        Dim colparent() As Short
        Dim colpos() As Short
        Dim xkcoeff As Single
        Dim nuCas As Short
        Dim nucmb As Short
        Dim xs1 As String

        Dim itablb As Boolean
        Dim icol As Short
        Dim nuca As Short

        ' Without any pair entry the routine returns at once and leaves the ByRef results as they
        ' were.
        If NbCasPont = 0 Then
            Exit Sub
        End If

        xs1 = ""
        ' The coefficient and column arrays are indexed by case number, up to 80.
        ReDim A(80)
        ReDim colname(80)
        ReDim colparent(80)
        ReDim colpos(80)

        Select Case mode
            Case 1 To 3
                If code = "" Then
                    code = "XX"
                End If
        End Select

        ' j1 is the number of pairs, so 2^j1 combinations are produced; 4 pairs give 16.
        j1 = nbCasPont \ 2
        Select Case mode
            Case 2 To 3
                j2 = 0
                icol = 0
                ' The first pass builds the columns for EX2 and EX1 entries. colparent maps a case
                ' number to its column, and colpos maps a column back to its case.
                For j = 1 To nbCasPont
                    nuca = NuCasPont(j)
                    If nuca <= 0 Then
                        Continue For
                    End If
                    Select Case nat(nuca)
                        Case e_CaseType.EX2
                            j2 += 1
                            icol += 1
                            colparent(nuca) = j2
                            colpos(j2) = nuca
                            ' An EX2 pair whose names end in G and D shares the name without its
                            ' last letter. When only the first case has a positive wzz, the column
                            ' takes that case's name; otherwise it shows both case numbers joined
                            ' by &. The test treats case nuca+1 as the partner of nuca.
                            If StrRight(ncas(nuca), "G", False) And StrRight(ncas(nuca + 1), "D", False) Then
                                colname(j2) = StrDelRight(ncas(nuca), 1)
                            ElseIf wzz(nuca) > 0 And wzz(nuca + 1) = 0 Then
                                colname(j2) = ncas(nuca)
                            Else
                                colname(j2) = CStr(nuca) & "&" & CStr(nuca + 1)
                            End If
                            ' Advancing j here skips the second entry of the pair, so each pair
                            ' gets one column.
                            j += 1
                        Case e_CaseType.EX1
                            j2 += 1
                            icol += 1
                            colparent(nuca) = j2
                            colpos(j2) = nuca
                            colname(j2) = ncas(nuca)
                    End Select
                Next
                po = 0
                ' The second pass adds the PR pairs after the exploitation columns; po counts them
                ' for the RTF group headings.
                For j = 1 To nbCasPont
                    nuca = NuCasPont(j)
                    If nuca <= 0 Then
                        Continue For
                    End If
                    If nat(nuca) = e_CaseType.PR Then
                        j2 += 1
                        po += 1
                        colparent(nuca) = j2
                        colpos(j2) = nuca
                        If StrRight(ncas(nuca), "G", False) And StrRight(ncas(nuca + 1), "D", False) Then
                            colname(j2) = StrDelRight(ncas(nuca), 1)
                        Else
                            colname(j2) = CStr(nuca) & "&" & CStr(nuca + 1)
                        End If
                        j += 1
                    End If
                Next
        End Select

        Select Case mode
            Case 2
                ptitre(-128, False, True)
                ' The text header has an 8-character field for the code, then one 5-character
                ' field per column holding a semicolon and the column name. LSet pads or cuts each
                ' value to its width.
                xs1 = Space(8)
                xs1 = LSet("Codes", Len(xs1))
                Print(Nued, xs1)
                For j = 1 To j2
                    xs1 = Space(5)
                    xs1 = LSet(";" & colname(j), Len(xs1))
                    Print(Nued, xs1)
                Next
                PrintLine(Nued, "")
            Case 3
                RTFPtitre(rtf, -128, "", False, False, False, False, False, False)
                RTFtab_Raz()
                RTFtab_inicol(1, "Codes", 2.5, "", "", 1, "G", 5)
                For j = 1 To j2
                    RTFtab_inicol(1 + j, colname(j), 1.5, "", "", 1, "C", 5)
                Next
                ' Group headings are added only when there are more than two exploitation columns:
                ' one over the EX columns and one over the PR columns that follow them.
                If icol > 2 Then
                    RTFtab_Xtitre(0, "", 1, 1)
                    RTFtab_Xtitre(0, "Exploitations", 2, 1 + icol)
                    RTFtab_Xtitre(0, "Ponts", 1 + icol + 1, 1 + icol + po)
                End If
                RTFtab_Start(rtf, "", False, True, False, -1)
        End Select


        ' i counts the combinations from 1 to 2^j1. For pair n (counted from 0), bit n of i
        ' chooses the entry: 1 picks the first entry, whose j is odd, and 0 picks the second. With
        ' 2 pairs, i=1 picks entries 1 and 4, i=2 picks 2 and 3, i=3 picks 1 and 3, and i=4, whose
        ' two low bits are 0, picks 2 and 4, so every choice occurs once.
        For i = 1 To 2 ^ j1
            Select Case mode
                Case 0
                    Base = 0
                Case 1 To 3
                    Mat_raz(A, 0)
                    Mat_raz(s, "")
                    itablb = False
            End Select
            For j = 1 To j1 * 2
                n = Int((j - 1) / 2)
                bit = Int(i / 2 ^ n) Mod 2
                parite = j Mod 2
                If bit = parite Then
                    nuca = NuCasPont(j)
                    ' Entries of 0 are the placeholders IniLabCmb adds after each EX1 case, so
                    ' picking the second entry of such a pair leaves that case out.
                    If nuca > 0 Then

                        ' The psi factor of the case is applied in every mode: to the value in
                        ' mode 0, and as the coefficient in the other modes.
                        xkcoeff = qPSI(nuca, TypePSI)

                        Select Case mode
                            Case 0
                                Base += v(nuca) * xkcoeff
                            Case 1 To 3
                                A(nuca) = xkcoeff
                        End Select

                        Select Case mode
                            Case 2 To 3
                                icol = colparent(nuca)
                                If nat(nuca) = e_CaseType.EX1 Then
                                    xs1 = "X"
                                Else
                                    ' For PR and EX2 pairs the table shows G or D from the entry's
                                    ' position in its pair; an EX1 case shows X.
                                    Select Case NuPosPont(j)
                                        Case 1
                                            xs1 = "G"
                                        Case 2
                                            xs1 = "D"
                                    End Select
                                End If
                                s(icol) = xs1
                                itablb = True
                        End Select
                    End If
                End If
            Next


            Select Case mode
                Case 0
                    ' Mode 0 keeps the smallest and largest Base, and i=1 sets both; on a tie the
                    ' lower number is kept. cMIN and cMAX are combination numbers that
                    ' CmbAUTO_GetCoefXX decodes again.
                    If Base < Vmin Or i = 1 Then
                        Vmin = Base
                        cMIN = i
                    End If
                    If Base > VMax Or i = 1 Then
                        VMax = Base
                        cMAX = i
                    End If
                Case 1
                    ' A user combination is created only when at least one coefficient is
                    ' non-zero, and it is named code plus i, such as XX5. When no free number is
                    ' left the generation stops.
                    For nuCas = 1 To nbcas
                        If A(nuCas) <> 0 Then
                            nucmb = CBU_GetFreeNu(code & CStr(i), True)
                            If nucmb = 0 Then
                                Exit Sub
                            End If
                            CBU_Set_CoefsMat(nucmb, A)
                            Exit For
                        End If
                    Next
                Case 2 'TXT
                    ' A row is printed only when a case was chosen; a combination that picks only
                    ' placeholders has nothing to show.
                    If itablb Then
                        xs1 = Space(8)
                        xs1 = LSet(code & CStr(i), Len(xs1))
                        Print(Nued, xs1)
                        For j = 1 To j2
                            xs1 = Space(5)
                            xs1 = LSet(";" & s(j), Len(xs1))
                            Print(Nued, xs1)
                        Next
                        PrintLine(Nued, "")
                    End If
                Case 3
                    If itablb Then
                        RTFtab_init_Text()
                        RTFtab_text(1) = code & i
                        For j = 1 To j2
                            RTFtab_text(1 + j) = s(j)
                        Next
                        RTFtab_WriteLine(rtf, False, False, False, 0, False)
                    End If
            End Select
        Next
        ' Only mode 3 has an open table to close; mode 2 rows are already written to the text
        ' channel Nued.
        Select Case mode
            Case 0
            Case 1
            Case 2
            Case 3
                RTFtab_end(rtf, False)
        End Select
    End Sub

    ''' <summary>
    ''' Condenses a vector of per-case values into per-family extremes for CmbAuto_MinMax. For each
    ''' family, the smallest and largest values are kept with their rank among that family's cases.
    ''' Ranks are counted in the same case order and with the same roof-wind exclusion as IniLabCmb,
    ''' so a rank indexes SnowId_2_CaseId, WindId_2_CaseId and the other tables. Exploitation and
    ''' Newmark extremes come from the generators run in mode 0.
    ''' </summary>
    Public Function Val2CmbAutoVal(ByRef v() As Single) As t_CmbAutoValeurs
        Dim i As Short
        Dim j1 As Short
        Dim FoundXX As Boolean
        Dim CmbValeurs As t_CmbAutoValeurs
        Dim nuCas As Short
        Dim nbcasPERM As Short
        Dim nbcasX1 As Short
        Dim nbcasSnow As Short
        Dim nbcasAcc As Short
        Dim nbcasWind As Short
        Dim nbcasTemp As Short

        For nuCas = 1 To nbcas
            Select Case nat(nuCas)
                Case e_CaseType.PERM
                    ' Exclusive permanent cases compete like the other families. Cumulative ones
                    ' are summed into cp, which CmbAuto_MinMax multiplies by the record's
                    ' permanent coefficient.
                    If PERM_AreExclusive Then
                        nbcasPERM += 1
                        ' The count test makes the first case of a family set both extremes, so no
                        ' starting value is needed; the structure fields start at 0.
                        If v(nuCas) < CmbValeurs.PermMin Or nbcasPERM = 1 Then
                            CmbValeurs.PermMin = v(nuCas)
                            CmbValeurs.PermMinId = nbcasPERM
                        End If
                        If v(nuCas) > CmbValeurs.PermMax Or nbcasPERM = 1 Then
                            CmbValeurs.PermMax = v(nuCas)
                            CmbValeurs.PermMaxId = nbcasPERM
                        End If
                    Else ' perm cumulables 
                        CmbValeurs.cp += v(nuCas)
                    End If

                Case e_CaseType.SNOW
                    nbcasSnow += 1
                    If v(nuCas) < CmbValeurs.SnowMin Or nbcasSnow = 1 Then
                        CmbValeurs.SnowMin = v(nuCas)
                        CmbValeurs.SnowMinId = nbcasSnow
                    End If
                    If v(nuCas) > CmbValeurs.SnowMax Or nbcasSnow = 1 Then
                        CmbValeurs.SnowMax = v(nuCas)
                        CmbValeurs.SnowMaxId = nbcasSnow
                    End If
                Case e_CaseType.ACC
                    nbcasAcc += 1
                    If v(nuCas) < CmbValeurs.AccidentMin Or nbcasAcc = 1 Then
                        CmbValeurs.AccidentMin = v(nuCas)
                        CmbValeurs.AccidentMinId = nbcasAcc
                    End If
                    If v(nuCas) > CmbValeurs.AccidentMax Or nbcasAcc = 1 Then
                        CmbValeurs.AccidentMax = v(nuCas)
                        CmbValeurs.AccidentMaxId = nbcasAcc
                    End If
                Case e_CaseType.WIND
                    ' Roof wind cases are skipped when nef > 0, as in IniLabCmb, so the wind ranks
                    ' stay aligned with WindId_2_CaseId.
                    If Not (nef > 0 And cha_tab(nuCas).WType = e_WType.ROOF) Then
                        nbcasWind += 1
                        If v(nuCas) < CmbValeurs.WindMin Or nbcasWind = 1 Then
                            CmbValeurs.WindMin = v(nuCas)
                            CmbValeurs.WindMinId = nbcasWind
                        End If
                        If v(nuCas) > CmbValeurs.WindMax Or nbcasWind = 1 Then
                            CmbValeurs.WindMax = v(nuCas)
                            CmbValeurs.WindMaxId = nbcasWind
                        End If
                    End If
                Case e_CaseType.TEMP
                    nbcasTemp += 1
                    ' A temperature case of type Ecart is tried with both signs, -1 then +1, and
                    ' the others with +1 only. The tests compare the signed value, but the fields
                    ' keep the raw value and the sign apart; CmbAuto_MinMax and GetCoef multiply
                    ' them back together.
                    If cha_tab(nuCas).TempType = e_TempType.Ecart Then
                        j1 = -1
                    Else
                        j1 = +1
                    End If
                    For i = j1 To 1 Step 2
                        If v(nuCas) * i < CmbValeurs.TempMin Or nbcasTemp = 1 Then
                            CmbValeurs.TempMin = v(nuCas)
                            CmbValeurs.TempMinId = nbcasTemp
                            CmbValeurs.TempMinSign = i
                        End If
                        If v(nuCas) * i > CmbValeurs.TempMax Or nbcasTemp = 1 Then
                            CmbValeurs.TempMax = v(nuCas)
                            CmbValeurs.TempMaxId = nbcasTemp
                            CmbValeurs.TempMaxSign = i
                        End If
                    Next
                ' Seismic cases only record that one exists; their extremes come from
                ' CmbNewmark_GenAuto below.
                Case e_CaseType.EQ
                    FoundXX = True

                ' PR, EX2 and EX1 cases share one set of single-case extremes, X1min and X1max.
                Case e_CaseType.PR, e_CaseType.EX2, e_CaseType.EX1
                    nbcasX1 += 1
                    If v(nuCas) < CmbValeurs.X1min Or nbcasX1 = 1 Then
                        CmbValeurs.X1min = v(nuCas)
                        CmbValeurs.nuX1min = nbcasX1
                    End If
                    If v(nuCas) > CmbValeurs.X1max Or nbcasX1 = 1 Then
                        CmbValeurs.X1max = v(nuCas)
                        CmbValeurs.nuX1max = nbcasX1
                    End If
            End Select
        Next
        ' Exploitation extremes are computed without psi (factor 1); CmbAuto_MinMax recomputes
        ' them for records that ask for a psi.
        If NbCasPont > 0 Then
            cmbExpl_GenAuto(v, CmbValeurs.XXmin, CmbValeurs.XXmax, CmbValeurs.nuXXmin, CmbValeurs.nuXXmax, 0, "XX", Nothing, CType(-1, e_PSI))
        Else
            CmbValeurs.XXmin = 0
            CmbValeurs.XXmax = 0
            CmbValeurs.nuXXmin = 0
            CmbValeurs.nuXXmax = 0
        End If

        If FoundXX Then
            CmbNewmark_GenAuto(v, CmbValeurs.NWmin, CmbValeurs.NWmax, CmbValeurs.nuNWmin, CmbValeurs.nuNWmax, 0, "NW", Nothing)
        Else
            CmbValeurs.NWmin = 0
            CmbValeurs.NWmax = 0
            CmbValeurs.nuNWmin = 0
            CmbValeurs.nuNWmax = 0
        End If
        Return CmbValeurs
    End Function

    ''' <summary>
    ''' Returns whichever of the combined minimum and maximum has the larger magnitude, together
    ''' with its combination; on equal magnitudes the minimum wins. Example: vMin -12 and vMax 10
    ''' give -12.
    ''' </summary>
    Public Sub CmbAuto_MaxAbs(ByRef v() As Single, ByRef flags As t_cmb_tab, ByRef vMaxAbs As Single, ByRef cMaxAbs As t_NewNuCmb)
        Dim vMin As Single
        Dim vMax As Single
        Dim cMIN As t_NewNuCmb
        Dim cMAX As t_NewNuCmb
        CmbAuto_MinMax(v, flags, vMin, vMax, cMIN, cMAX)
        If Math.Abs(vMin) < Math.Abs(vMax) Then
            vMaxAbs = vMax
            cMaxAbs = cMAX
        Else
            vMaxAbs = vMin
            cMaxAbs = cMIN
        End If

    End Sub

    ''' <summary>
    ''' Returns True when record nucmb exists and shares at least one set flag with the filter: any
    ''' displacement flag (t, v, e, s) or bar flag (cm, cb, ba) present on both. A record with no
    ''' flag set does not match any filter.
    ''' </summary>
    Public Function CmbAuto_ComparFlags(ByRef nucmb As Short, ByRef flags As t_cmb_tab) As Boolean
        Dim k As Short
        k = nucmb
        If CmbAuto(k).exist Then
            If CmbAuto(k).DEPt And flags.DEPt Then
                Return True
            End If
            If CmbAuto(k).DEPv And flags.DEPv Then
                Return True
            End If
            If CmbAuto(k).DEPe And flags.DEPe Then
                Return True
            End If
            If CmbAuto(k).DEPs And flags.DEPs Then
                Return True
            End If
            If CmbAuto(k).BARcm And flags.BARcm Then
                Return True
            End If
            If CmbAuto(k).BARcb And flags.BARcb Then
                Return True
            End If
            If CmbAuto(k).BARba And flags.BARba Then
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Finds the smallest and largest combined value of v over the combinations matching flags:
    ''' automatic records first, then user combinations, then ELU cases when a bar flag is asked.
    ''' Each winner comes back as a t_NewNuCmb key. The first candidate found sets Vmin and VMax,
    ''' and strict comparisons keep the earlier candidate on ties. The routine relies on the rank
    ''' tables and exist flags that IniLabCmb fills.
    ''' </summary>
    Public Sub CmbAuto_MinMax(ByRef v() As Single, ByRef flags As t_cmb_tab, ByRef Vmin As Single, ByRef VMax As Single, ByRef cMIN As t_NewNuCmb, ByRef cMAX As t_NewNuCmb)
        cMIN.Base = 0
        cMAX.Base = 0
        Dim ok As Boolean
        Dim CmbVide As t_NewNuCmb
        Dim vcmb As Single
        Dim FoundMax As Boolean
        Dim FoundMin As Boolean
        Dim i As Short
        Dim j2 As Short
        Dim k As Integer
        Dim ta, tnw, tp, tn, tt, tv As Short
        Dim txx As Integer
        Dim SnowCoef As Single
        Dim PermLax As Single
        Dim vMaxCmb As Single
        Dim vMinCmb As Single
        Dim CmbValeurs As t_CmbAutoValeurs
        Dim CmbValeursIni As t_CmbAutoValeurs
        ' The per-family extremes do not depend on the record, so they are computed once. Each
        ' record works on a fresh copy because its XX extremes may be recomputed.
        CmbValeursIni = Val2CmbAutoVal(v)
        For j2 = 1 To nbCmbAuto
            k = j2
            If CmbAuto(k).exist AndAlso CmbAuto_ComparFlags(j2, flags) Then
                CmbValeurs = CmbValeursIni
                With CmbValeurs
                    ' With cumulative permanent cases the term is the record's coefficient times
                    ' the sum cp, and it is the same for the minimum and the maximum.
                    If PERM_AreExclusive Then
                        PermLax = 0
                    Else
                        PermLax = CmbAuto(k).PERMcoef * .cp
                    End If
                    ' Only the snow coefficient goes through XCoef here, which decodes the NE
                    ' codes.
                    SnowCoef = XCoef(CmbAuto(k).SNOWcoef)
                    ' When the record's XX coefficient carries a psi choice and the steel code is
                    ' EC, the exploitation extremes are recomputed with that psi, since the shared
                    ' values used factor 1.
                    If (CmbAuto(k).XXcoef <> 0 And CmbAuto(k).XXpsi > -1) _
                                              AndAlso (nbCasPont > 0 _
                                              And SteelCode = e_GARBEROSteelCode.EC) Then
                        .XXmin = 0
                        .XXmax = 0
                        .nuXXmin = 0
                        .nuXXmax = 0
                        cmbExpl_GenAuto(v, .XXmin, .XXmax, .nuXXmin, .nuXXmax, 0, "XX", Nothing, CmbAuto(k).XXpsi)
                    End If

                    vMinCmb = PermLax
                    ' A family term is added only when its extreme is non-zero. For a family
                    ' without cases, the extreme and its rank stay 0, so the psi lookup never
                    ' receives rank 0. Each term is coefficient × extreme × psi factor of the case
                    ' holding that extreme.
                    If PERM_AreExclusive AndAlso .PermMin <> 0 Then
                        vMinCmb += CmbAuto(k).PERMcoef * .PermMin
                    End If
                    If .SnowMin <> 0 Then
                        vMinCmb += SnowCoef * .SnowMin * qPSI_Snow(.SnowMinId, CmbAuto(k).SNOWpsi)
                    End If
                    If .AccidentMin <> 0 Then
                        vMinCmb += CmbAuto(k).NAcoef * .AccidentMin * qPSI_Acci(.AccidentMinId, CmbAuto(k).NApsi)
                    End If
                    If .WindMin <> 0 Then
                        vMinCmb += CmbAuto(k).WINDcoef * .WindMin * qPSI_wind(.WindMinId, CmbAuto(k).WINDpsi)
                    End If
                    If .TempMin <> 0 Then
                        vMinCmb += CmbAuto(k).TEMPcoef * .TempMin * qPSI_temp(.TempMinId, CmbAuto(k).TEMPpsi) * .TempMinSign
                    End If
                    ' XX and NW terms need no rank lookup, so they are added without the zero
                    ' test.
                    vMinCmb += CmbAuto(k).XXcoef * .XXmin
                    vMinCmb += CmbAuto(k).NWcoef * .NWmin
                    vMaxCmb = PermLax
                    If PERM_AreExclusive AndAlso .PermMax <> 0 Then
                        vMaxCmb += CmbAuto(k).PERMcoef * .PermMax
                    End If
                    If .SnowMax <> 0 Then
                        vMaxCmb += SnowCoef * .SnowMax * qPSI_Snow(.SnowMaxId, CmbAuto(k).SNOWpsi)
                    End If
                    If .AccidentMax <> 0 Then
                        vMaxCmb += CmbAuto(k).NAcoef * .AccidentMax * qPSI_Acci(.AccidentMaxId, CmbAuto(k).NApsi)
                    End If
                    If .WindMax <> 0 Then
                        vMaxCmb += CmbAuto(k).WINDcoef * .WindMax * qPSI_wind(.WindMaxId, CmbAuto(k).WINDpsi)
                    End If
                    If .TempMax <> 0 Then
                        vMaxCmb += CmbAuto(k).TEMPcoef * .TempMax * qPSI_temp(.TempMaxId, CmbAuto(k).TEMPpsi) * .TempMaxSign
                    End If
                    vMaxCmb += .XXmax * CmbAuto(k).XXcoef
                    vMaxCmb += .NWmax * CmbAuto(k).NWcoef

                    ' Snow, wind and temperature are checked again against the model's case
                    ' counts, as IniLabCmb does when it sets exist.
                    ok = True
                    If SnowCoef <> 0 And Snow_Nb = 0 Then
                        ok = False
                    End If
                    If CmbAuto(k).WINDcoef <> 0 And Wind_Nb = 0 Then
                        ok = False
                    End If
                    If CmbAuto(k).TEMPcoef <> 0 And Temp_Nb = 0 Then
                        ok = False
                    End If

                    If ok Then
                        ' The winner's key keeps only the ranks of families the record uses;
                        ' unused families get 0, so GetCoef skips them.
                        If Not FoundMin Or vMinCmb < Vmin Then
                            Vmin = vMinCmb
                            If PERM_AreExclusive Then
                                tp = IIf(CmbAuto(k).PERMcoef <> 0, .PermMinId, 0)
                            Else
                                tp = 0
                            End If
                            tn = IIf(CmbAuto(k).SNOWcoef <> 0, .SnowMinId, 0)
                            ta = IIf(CmbAuto(k).NAcoef <> 0, .AccidentMinId, 0)
                            tv = IIf(CmbAuto(k).WINDcoef <> 0, .WindMinId, 0)
                            tt = IIf(CmbAuto(k).TEMPcoef <> 0, .TempMinId, 0)
                            txx = IIf(CmbAuto(k).XXcoef <> 0, .nuXXmin, 0)
                            tnw = IIf(CmbAuto(k).NWcoef <> 0, .nuNWmin, 0)
                            ' TempMinSign is stored even for a record without a temperature term;
                            ' with tempID 0, GetCoef does not read it.
                            cMIN = cmbAuto_Encode(j2, tv, txx, tnw, tn, ta, tt, .TempMinSign, tp)
                            FoundMin = True
                        End If

                        ' Example: exclusive permanent cases with maximum 10 at rank 2 and
                        ' PERMcoef 1.35, plus snow maximum 4 at rank 1 with SNOWcoef 1.5 and no
                        ' psi, give 1.35×10 + 1.5×4 = 19.5. If the record uses no other family,
                        ' the key is Base j2, permID 2 and snowID 1.
                        If Not FoundMax Or VMax < vMaxCmb Then
                            VMax = vMaxCmb
                            If PERM_AreExclusive Then
                                tp = IIf(CmbAuto(k).PERMcoef <> 0, .PermMaxId, 0)
                            Else
                                tp = 0
                            End If
                            tn = IIf(CmbAuto(k).SNOWcoef <> 0, .SnowMaxId, 0)
                            ta = IIf(CmbAuto(k).NAcoef <> 0, .AccidentMaxId, 0)
                            tv = IIf(CmbAuto(k).WINDcoef <> 0, .WindMaxId, 0)
                            tt = IIf(CmbAuto(k).TEMPcoef <> 0, .TempMaxId, 0)
                            txx = IIf(CmbAuto(k).XXcoef <> 0, .nuXXmax, 0)
                            tnw = IIf(CmbAuto(k).NWcoef <> 0, .nuNWmax, 0)
                            cMAX = cmbAuto_Encode(j2, tv, txx, tnw, tn, ta, tt, .TempMaxSign, tp)
                            FoundMax = True
                        End If
                    End If
                End With
            End If
        Next
        ' When both extremes of the records are 0, the keys are reset to an empty combination
        ' (Base 0), which Cmb_EmpileNom and NewCmbStack_add treat as no combination. User
        ' combinations below may still replace them.
        CmbVide = New t_NewNuCmb(0)
        If VMax = 0 And Vmin = 0 Then
            cMAX = CmbVide
            cMIN = CmbVide
        End If
        ' A user combination matching the flags is valued as the sum of coefficient × value over
        ' all cases. A winner is stored as an empty key with Base equal to minus its number.
        For j2 = 1 To nbcmb
            If CBU_ComparFlags(j2, flags) Then
                CBU_Get_Coefs(j2)
                vcmb = 0
                For i = 1 To nbcas
                    vcmb += CombCoefs(i) * v(i)
                Next
                ' Not FoundMax lets the first user combination win when no record qualified;
                ' otherwise only a strictly larger value replaces the record winner.
                If vcmb > VMax Or Not FoundMax Then
                    VMax = vcmb
                    cMAX = CmbVide
                    cMAX.Base = -j2
                    FoundMax = True
                End If
                If vcmb < Vmin Or Not FoundMin Then
                    Vmin = vcmb
                    cMIN = CmbVide
                    cMIN.Base = -j2
                    FoundMin = True
                End If
            End If
        Next
        ' When a bar flag is asked, each ELU case competes with its own value and is stored as
        ' Base = -1000 - case number, so case 5 gives -1005.
        If flags.BARcm Or flags.BARba Or flags.BARcb Then
            For i = 1 To nbcas
                If nat(i) = e_CaseType.ELU Then
                    vcmb = v(i)
                    If vcmb > VMax Or Not FoundMax Then
                        VMax = vcmb
                        cMAX = CmbVide
                        cMAX.Base = -1000 - i
                        FoundMax = True
                    End If
                    If vcmb < Vmin Or Not FoundMin Then
                        Vmin = vcmb
                        cMIN = CmbVide
                        cMIN.Base = -1000 - i
                        FoundMin = True
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Returns the psi factor of case nucas for the chosen psi. -1, or any other value outside
    ''' e_PSI, gives 1.
    ''' </summary>
    Public Function qPSI(ByVal nucas As Short, ByVal psi As e_PSI) As Single
        Dim coef As Single
        Select Case psi
            Case e_PSI.ksi0
                coef = cha_tab(nucas).psi0
            Case e_PSI.ksi1
                coef = cha_tab(nucas).psi1
            Case e_PSI.ksi2
                coef = cha_tab(nucas).psi2
            Case Else
                coef = 1
        End Select
        Return coef
    End Function

    ''' <summary>
    ''' The family wrappers turn a rank within the family into a case number through the tables
    ''' IniLabCmb fills, then apply qPSI.
    ''' </summary>
    Public Function qPSI_Snow(ByVal SnowId As Short, ByVal psi As e_PSI) As Single
        Return qPSI(SnowId_2_CaseId(SnowId), psi)
    End Function

    Public Function qPSI_Acci(ByVal AccId As Short, ByVal psi As e_PSI) As Single
        Return qPSI(AcciId_2_CaseId(AccId), psi)
    End Function

    Public Function qPSI_wind(ByVal WindId As Short, ByVal psi As e_PSI) As Single
        Return qPSI(WindId_2_CaseId(WindId), psi)
    End Function
    Public Function qPSI_temp(ByVal TempId As Short, ByVal psi As e_PSI) As Single
        Return qPSI(TempId_2_CaseId(TempId), psi)
    End Function

    ''' <summary>
    ''' Sets the coefficients of the exploitation cases chosen by combination number XX, reversing
    ''' the enumeration of cmbExpl_GenAuto. The lowest bit picks the entry of the first pair (1 the
    ''' first entry, 0 the second), and each halving moves to the next pair, two entries further on.
    ''' With two pairs and XX = 3, the first bit picks entry 1 and the next picks entry 3. Each
    ''' chosen case gets coefXX times its psi factor; other coefficients keep what the caller set.
    ''' </summary>
    Public Sub CmbAUTO_GetCoefXX(ByVal XX As Integer, ByRef coef() As Single, ByVal coefXX As Single, ByVal psi As e_PSI)
        Dim Cod15 As Short
        Dim j As Short
        Dim icas As Short
        Dim nuca As Short
        Cod15 = 0
        For j = 1 To NbCasPont / 2
            If XX Mod 2 = 1 Then
                icas = Cod15 + 1
            Else
                icas = Cod15 + 2
            End If
            nuca = NuCasPont(icas)
            ' Placeholder entries (0) and cases whose wzz is not positive get no coefficient.
            If (nuca) > 0 AndAlso (wzz(nuca)) > 0 Then
                coef(nuca) = coefXX * qPSI(nuca, psi)
            End If
            XX \= 2
            Cod15 += 2
        Next
    End Sub

    ''' <summary>
    ''' Only negative numbers, meaning user combinations, have a stored name here; any other number
    ''' gives an empty string.
    ''' </summary>
    Public Function CmbAuto_Nom(ByVal nucmb As Integer) As String
        Dim nomcmb As String
        nomcmb = ""
        If nucmb < 0 Then
            nomcmb = ncmb(-nucmb)
        End If
        Return nomcmb
    End Function

    ''' <summary>
    ''' Writes the combination section of the text report. It prints, per file, the list of its
    ''' records, then the exploitation and Newmark tables, then user combinations carrying a bar or
    ''' displacement flag, then a notes file. Each part is enabled by its own EDM or EDCM option.
    ''' </summary>
    Public Sub CmbAuto_Ed_Txt()
        Dim vcas(80) As Single
        Dim fmt As String
        Dim i As Short
        Dim j As Short
        Dim OKFic As Boolean
        Dim itab_flag_DEPt As Boolean
        Dim itab_flag_DEPe As Boolean
        Dim itab_flag_BARcm As Boolean
        Dim itab_flag_DEPv As Boolean
        Dim itab_flag_BARcb As Boolean
        Dim itab_flag_DEPs As Boolean

        ' When sys(20) is 0, IniLabCmb runs first, so the case tables and exist flags read below
        ' come from the current cases.
        If sys(20) = 0 Then
            IniLabCmb(0, 0)
        End If

        Dim jb As Short
        Dim itib As Integer
        Dim Flag_BA As Boolean
        Dim L1 As Short
        Dim L2 As Short
        ' A file is printed only when one of its existing records has a displacement or bar flag
        ' whose option is enabled; DEPe counts without any option. The scan stops at the first
        ' such record.
        If EDM_CmbAuto_Files Then
            For i = 1 To nbFicCmbAuto
                OKFic = False
                For j = 1 To nbCmbAuto
                    itib = j
                    With CmbAuto(itib)
                        If .exist AndAlso .nufic = i Then
                            If EDCM_CmbAuto_DEPt And .DEPt Then
                                OKFic = True
                            End If
                            If EDCM_CmbAuto_DEPv And .DEPv Then
                                OKFic = True
                            End If
                            If .DEPe Then
                                OKFic = True
                            End If
                            If EDCM_CmbAuto_DEPs And .DEPs Then
                                OKFic = True
                            End If

                            If EDCM_CmbAuto_BARcm And .BARcm Then
                                OKFic = True
                            End If
                            If EDCM_CmbAuto_BARcb And .BARcb Then
                                OKFic = True
                            End If
                            If EDCM_CmbAuto_BARba And .BARba Then
                                OKFic = True
                            End If
                            If OKFic Then
                                Exit For

                            End If
                        End If
                    End With
                Next
                If OKFic Then
                    ptitre("Fichier de combinaisons automatiques " & ExtractNameFile(FicCmbAuto(i)), False, True)
                    PImag(-130, True)
                    For j = 1 To nbCmbAuto
                        itib = j
                        With CmbAuto(itib)
                            If .exist AndAlso .nufic = i Then
                                ' Row values go through the globals v and s, which Pusin reads
                                ' with layout -131.
                                v(1) = j
                                s(2) = .code
                                v(3) = .PERMcoef
                                v(4) = XCoef(.SNOWcoef)
                                v(5) = .NAcoef
                                v(6) = .WINDcoef
                                v(7) = .XXcoef
                                v(8) = .NWcoef
                                v(9) = .TEMPcoef
                                s(10) = IIf(.BARcm, "X", " ")
                                s(11) = IIf(.BARcb, "X", " ")
                                s(12) = IIf(.BARba, "X", " ")
                                s(13) = IIf(.DEPv, "X", " ")
                                s(14) = IIf(.DEPt, "X", " ")
                                s(15) = IIf(.DEPs, "X", " ")
                                s(16) = IIf(.DEPe, "X", " ")
                                Pusin(-131, True)
                            End If
                        End With
                    Next
                End If
            Next
        End If

        Dim XXmin As Single
        Dim XXmax As Single
        ' The generators write their tables themselves in mode 2; vcas is not read in that mode,
        ' and the min and max outputs only receive values.
        If EDCM_CmbAuto_Expl And Exist_CasExpl() Then
            cmbExpl_GenAuto(vcas, XXmin, XXmax, L2, L1, 2, "XX", Nothing, CType(-1, e_PSI))
        End If

        Dim NWmin As Single
        Dim NWmax As Single
        If EDCM_CmbAuto_Sismiq And Exist_CasSismiq() AndAlso EDCM_CmbAuto_Newmark Then
            ' The literal zeros are passed for the ByRef cMIN and cMAX as temporary copies, so
            ' nothing comes back through them.
            CmbNewmark_GenAuto(vcas, NWmin, NWmax, 0, 0, 2, "NW", Nothing)
        End If

        ' The user-combination table is printed when any combination has a flag that the program
        ' rac allows. Displacement flags count only for ML and JV, CB and BA only when rac is not
        ' BL, and CM for every program.
        If EDCM_CmbUser Then
            Flag_BA = False
            For j = 1 To nbcmb
                jb = j
                With cmb_tab(jb)
                    If .BARcm Then
                        itab_flag_BARcm = True
                    End If
                    If rac = "ML" Or rac = "JV" Then
                        If .DEPe Then
                            itab_flag_DEPe = True
                        End If
                        If .DEPt Then
                            itab_flag_DEPt = True
                        End If
                        If .DEPv Then
                            itab_flag_DEPv = True
                        End If
                        If .DEPs Then
                            itab_flag_DEPs = True
                        End If
                    End If
                    If rac <> "BL" Then
                        If .BARcb Then
                            itab_flag_BARcb = True
                        End If
                        If .BARba Then
                            Flag_BA = True
                        End If

                    End If
                End With
            Next
            If itab_flag_DEPv Or itab_flag_DEPt Or itab_flag_DEPe Or itab_flag_DEPs _
                Or itab_flag_BARcm Or itab_flag_BARcb Or Flag_BA Then
                stl()
                PrintLine(Nued, "Num;Noms  ;Détails                                 ;BarCM;BarCB;BarBA;DEPv;DEPt;DEPe;DEPs")
                ' Layout for Pusin matching the header line above: number, name and details, then
                ' the seven flag marks, filled from v(1) and s(2) to s(10).
                fmt = "###;\    \;\                                      \;  &  ;  &  ;  &  ;  & ; &  ; &  ; &"
                For j = 1 To nbcmb
                    jb = j
                    With cmb_tab(jb)
                        If .DEPt Or .DEPv Or .DEPe Or .DEPs Or .BARcm Or .BARba Or .BARcb Then
                            v(1) = j
                            s(2) = ncmb(j)
                            s(3) = LCase(CBU_libellé(j, False))
                            s(4) = IIf(.BARcm, "X", " ")
                            s(5) = IIf(.BARcb, "X", " ")
                            s(6) = IIf(.BARba, "X", " ")
                            s(7) = IIf(.DEPv, "X", " ")
                            s(8) = IIf(.DEPt, "X", " ")
                            s(9) = IIf(.DEPe, "X", " ")
                            s(10) = IIf(.DEPs, "X", " ")

                            Pusin(fmt, True)
                        End If
                    End With
                Next
            End If
        End If
        ' A non-zero EDCM_CmbNotas appends the notes file edcm_cmbauto_notas.txt to the report.
        If EDCM_CmbNotas <> 0 Then
            Ed_FicNota("edcm_cmbauto_notas.txt", Nothing)
        End If
    End Sub

    ''' <summary>
    ''' RTF version of the report. For each file the columns are chosen from its records: a
    ''' coefficient column appears when a record uses that family, and a flag column when its flag
    ''' is enabled and set. The file is printed only when at least one flag column is needed. Column
    ''' state lives in module fields that RaZ_col_gosub resets before each table.
    ''' </summary>
    Public Sub CmbAuto_Ed_RTF(ByRef rtf As GrRtfDocumentEngine)
        Dim v(80) As Single
        Dim lCODview As String
        Dim coderet As String
        Dim jx As Short
        Dim ix As Short
        Dim i As Short
        Dim j As Short
        Dim ibaj As Short
        Dim itib As Integer
        Dim OKFic As Boolean
        Dim ini_BA As Boolean

        Dim ib As Short
        Dim jb As Short

        Dim colwidth As Single
        If sys(20) = 0 Then
            IniLabCmb(0, 0)
        End If
        lCODview = ""
        Dim L1 As Short
        Dim L2 As Short
        If EDM_CmbAuto_Files Then
            RTFSTL(rtf, 1)
            For i = 1 To nbFicCmbAuto
                ' The column state is cleared for each file, so one file's columns do not carry
                ' over to the next.
                RaZ_col_gosub()
                OKFic = False
                coderet = ""
                lCODview = ""
                For j = 1 To nbCmbAuto
                    itib = j
                    With CmbAuto(itib)
                        If .exist AndAlso .nufic = i Then
                            ' lCODview keeps the code shared by the file's records, and a second,
                            ' different code clears it; records with an empty code are ignored.
                            ' When a code survives, it goes into the table title instead of a
                            ' column.
                            If .code > "" Then
                                If coderet = "" Then
                                    coderet = .code
                                    lCODview = coderet
                                ElseIf .code <> coderet Then
                                    lCODview = ""
                                End If
                            End If
                            colPERM = True
                            If .SNOWcoef <> 0 Then
                                colSNOW = True
                            End If
                            If .NAcoef <> 0 Then
                                colNA = True
                            End If
                            If .WINDcoef <> 0 Then
                                colWIND = True
                            End If
                            If .TEMPcoef <> 0 Then
                                colTEMP = True
                            End If
                            If .XXcoef <> 0 Then
                                colXX = True
                            End If
                            If .NWcoef <> 0 Then
                                colNW = True
                            End If
                            If EDCM_CmbAuto_DEPt And .DEPt Then
                                colDEPt = True
                                OKFic = True
                            End If
                            If EDCM_CmbAuto_DEPv And .DEPv Then
                                colDEPv = True
                                OKFic = True
                            End If
                            If .DEPe Then
                                colDEPe = True
                                OKFic = True
                            End If
                            If EDCM_CmbAuto_DEPs And .DEPs Then
                                colDEPs = True
                                OKFic = True
                            End If
                            If EDCM_CmbAuto_BARcm And .BARcm Then
                                colBARcm = True
                                OKFic = True
                            End If
                            If EDCM_CmbAuto_BARcb And .BARcb Then
                                colBARcb = True
                                OKFic = True
                            End If
                            If EDCM_CmbAuto_BARba And .BARba Then
                                colBARba = True
                                OKFic = True
                            End If

                        End If
                    End With
                Next
                ' EDCM_CmbAuto_MaxCol shows every column, including the code column, whatever the
                ' records use.
                If EDCM_CmbAuto_MaxCol Then
                    colPERM = True
                    colSNOW = True
                    colNA = True
                    colWIND = True
                    colTEMP = True
                    colXX = True
                    colNW = True
                    colDEPt = True
                    colDEPv = True
                    colDEPe = True
                    colDEPs = True
                    colBARcm = True
                    colBARcb = True
                    colBARba = True
                    lCODview = ""
                End If
                If OKFic Then
                    RTFtab_Raz()
                    ix = 0
                    ibaj = 0
                    ' The column variables start at 0 and are read afterwards as column numbers,
                    ' with 0 meaning the column was not created; RTFtab_inicol receives them
                    ' ByRef. The Num column depends on EDCM_CmbAuto_Num, and the code column
                    ' appears only when lCODview is empty.
                    If EDCM_CmbAuto_Num Then
                        RTFtab_inicol(ibaj, "Num", 2, "", "", 1, "G", 5)
                    End If
                    If lCODview = "" Then
                        RTFtab_inicol(ix, "code", 1.5, "", "", 1, "G", 5)
                    End If
                    colwidth = 1.5
                    If colPERM Then
                        RTFtab_inicol(nucolPERM, "CP", colwidth, "", "", 1, "G", 5)
                    End If
                    If colSNOW Then
                        RTFtab_inicol(nucolSNOW, "Nn", colwidth, "", "", 1, "G", 5)
                    End If
                    If colNA Then
                        RTFtab_inicol(nucolNA, "Na", colwidth, "", "", 1, "G", 5)
                    End If
                    If colWIND Then
                        RTFtab_inicol(nucolWIND, "Vn", colwidth, "", "", 1, "G", 5)
                    End If
                    If colXX Then
                        RTFtab_inicol(nucolXX, "XX*", colwidth, "", "", 1, "G", 5)
                    End If
                    If colNW Then
                        RTFtab_inicol(nucolNW, "NW*", colwidth, "", "", 1, "G", 5)
                    End If
                    If colTEMP Then
                        RTFtab_inicol(nucolTEMP, "Temp", colwidth, "", "", 1, "G", 5)
                    End If
                    ' Adds the flag columns; colwidth is passed ByRef and comes back as 1.
                    ini_tabcol_gosub(colwidth)


                    ' The title is message -611 followed by the file name, plus the shared code
                    ' when there is one.
                    coderet = msgout(-611, "", "", "")
                    coderet = coderet & " " & ExtractNameFile(FicCmbAuto(i))
                    If lCODview > "" Then
                        coderet = coderet & " (code=" & lCODview & ")"
                    End If
                    ' ini_BA is False for the first file table of this call and True for the later
                    ' ones.
                    RTFtab_Start(rtf, coderet, ini_BA, True, False, 0)
                    ini_BA = True
                    For j = 1 To nbCmbAuto
                        itib = j
                        With CmbAuto(itib)
                            If .exist AndAlso .nufic = i Then
                                RTFtab_init_Text()
                                jx = j
                                If ibaj > 0 Then
                                    RTFtab_text(ibaj) = jx
                                End If
                                If lCODview = "" And ix > 0 Then
                                    RTFtab_text(ix) = CmbAuto(jx).code
                                End If
                                If .PERMcoef <> 0 And nucolPERM > 0 Then
                                    RTFtab_text(nucolPERM) = .PERMcoef
                                End If
                                If .SNOWcoef <> 0 And nucolSNOW > 0 Then
                                    ' Snow shows the decoded coefficient followed by the psi
                                    ' symbol from wPSI; the other families show their raw
                                    ' coefficient.
                                    RTFtab_text(nucolSNOW) = XCoef(.SNOWcoef) & wPSI(.SNOWpsi)
                                End If
                                If .NAcoef <> 0 And nucolNA > 0 Then
                                    RTFtab_text(nucolNA) = .NAcoef & wPSI(.NApsi)
                                End If
                                If .WINDcoef <> 0 And nucolWIND > 0 Then
                                    RTFtab_text(nucolWIND) = .WINDcoef & wPSI(.WINDpsi)
                                End If
                                If .TEMPcoef <> 0 And nucolTEMP > 0 Then
                                    RTFtab_text(nucolTEMP) = .TEMPcoef & wPSI(.TEMPpsi)
                                End If
                                If .XXcoef <> 0 And nucolXX > 0 Then
                                    RTFtab_text(nucolXX) = .XXcoef & wPSI(.XXpsi)
                                End If
                                If .NWcoef <> 0 And nucolNW > 0 Then
                                    RTFtab_text(nucolNW) = .NWcoef & wPSI(.NWpsi)
                                End If

                                If .BARcm And nucolBARcm > 0 Then
                                    RTFtab_text(nucolBARcm) = "X"
                                End If
                                If .BARcb And nucolBARcb > 0 Then
                                    RTFtab_text(nucolBARcb) = "X"
                                End If
                                If .BARba And nucolBARba > 0 Then
                                    RTFtab_text(nucolBARba) = "X"
                                End If
                                If .DEPv And nucolDEPv > 0 Then
                                    RTFtab_text(nucolDEPv) = "X"
                                End If
                                If .DEPt And nucolDEPt > 0 Then
                                    RTFtab_text(nucolDEPt) = "X"
                                End If
                                If .DEPs And nucolDEPs > 0 Then
                                    RTFtab_text(nucolDEPs) = "X"
                                End If
                                If .DEPe And nucolDEPe > 0 Then
                                    RTFtab_text(nucolDEPe) = "X"
                                End If
                                RTFtab_WriteLine(rtf, False, False, False, 0, False)
                            End If
                        End With
                    Next
                    RTFtab_end(rtf, False)
                End If

            Next
        End If

        Dim XXmin As Single
        Dim XXmax As Single
        ' As in the text report, v is not read by the generators in mode 3; L2, L1 and the min and
        ' max variables only receive outputs.
        If EDCM_CmbAuto_Expl And Exist_CasExpl() Then
            cmbExpl_GenAuto(v, XXmin, XXmax, L2, L1, 3, "XX", rtf, CType(-1, e_PSI))
        End If

        Dim NWmin As Single
        Dim NWmax As Single
        If EDCM_CmbAuto_Sismiq And Exist_CasSismiq() AndAlso EDCM_CmbAuto_Newmark Then
            CmbNewmark_GenAuto(v, NWmin, NWmax, 0, 0, 3, "NW", rtf)
        End If

        ' The user-combination table lists each combination that has at least one flag. It has
        ' fixed columns for number, name and details, followed by flag columns for the flags
        ' present in any combination.
        If EDCM_CmbUser Then
            RaZ_col_gosub()
            For j = 1 To nbcmb
                jb = j
                With cmb_tab(jb)
                    If .DEPt Then
                        colDEPt = True
                    End If
                    If .DEPe Then
                        colDEPe = True
                    End If
                    If .DEPv Then
                        colDEPv = True
                    End If
                    If .DEPs Then
                        colDEPs = True
                    End If
                    If .BARcm Then
                        colBARcm = True
                    End If
                    If .BARcb Then
                        colBARcb = True
                    End If
                    If .BARba Then
                        colBARba = True
                    End If
                End With
            Next

            If colDEPv Or colDEPt Or colDEPe Or colDEPs Or colBARcm Or colBARcb Or colBARba Then
                RTFtab_Raz()
                jb = 1
                RTFtab_inicol_num(jb, "Num", 1.2, "C")
                jb = 2
                RTFtab_inicol(jb, "#-555#", 2, "", "", 1, "G", 5)
                jb = 3
                RTFtab_inicol(jb, "Détails", 7, "", "", 1, "G", 5)
                ini_tabcol_gosub(colwidth)
                RTFtab_Start(rtf, -82, True, True, False, 0)
                For j = 1 To nbcmb
                    jb = j
                    With cmb_tab(jb)
                        If .DEPt Or .DEPv Or .DEPe Or .DEPs Or .BARcm Or .BARba Or .BARcb Then
                            RTFtab_init_Text()
                            ib = 1
                            RTFtab_val(ib, j, 0, False, e_ZeroMode.formated)
                            RTFtab_text(2) = ncmb(j)
                            RTFtab_text(3) = LCase(CBU_libellé(j, False))
                            If nucolBARcm > 0 And .BARcm Then
                                RTFtab_text(nucolBARcm) = "X"
                            End If
                            If nucolBARcb > 0 And .BARcb Then
                                RTFtab_text(nucolBARcb) = "X"
                            End If
                            If nucolBARba > 0 And .BARba Then
                                RTFtab_text(nucolBARba) = "X"
                            End If
                            If nucolDEPv > 0 And .DEPv Then
                                RTFtab_text(nucolDEPv) = "X"
                            End If
                            If nucolDEPt > 0 And .DEPt Then
                                RTFtab_text(nucolDEPt) = "X"
                            End If
                            If nucolDEPe > 0 And .DEPe Then
                                RTFtab_text(nucolDEPe) = "X"
                            End If
                            If nucolDEPs > 0 And .DEPs Then
                                RTFtab_text(nucolDEPs) = "X"
                            End If
                            RTFtab_WriteLine(rtf, False, False, False, 0, False)
                        End If
                    End With
                Next
                RTFtab_end(rtf, False)
            End If
        End If

        If EDCM_CmbNotas <> 0 Then
            Ed_FicNota("edcm_cmbauto_notas.txt", rtf)
        End If
    End Sub

    ''' <summary>
    ''' Returns the RTF fragment shown after a coefficient for its psi choice: a symbol followed by
    ''' index 0, 1 or 2 through RTFindice. No psi choice gives an empty string.
    ''' </summary>
    Public Function wPSI(ByVal psi As e_PSI) As String
        Select Case psi
            Case e_PSI.ksi0
                Return "\symbol y" & RTFindice("0")
            Case e_PSI.ksi1
                Return "\symbol y" & RTFindice("1")
            Case e_PSI.ksi2
                Return "\symbol y" & RTFindice("2")
            Case Else
                Return ""
        End Select

    End Function
    ''' <summary>
    ''' Creates the flag columns selected in the col fields, in the order CM, CB, BA, Dv, Dt, Ds,
    ''' De, and their numbers come back in the nucol fields. Width is set to 1 for these columns and
    ''' stays 1 for the caller.
    ''' </summary>
    Private Sub ini_tabcol_gosub(ByRef Width As Single)
        Width = 1
        If colBARcm Then
            RTFtab_inicol(nucolBARcm, "CM", Width, "", "", 1, "C", 5)
        End If
        If colBARcb Then
            RTFtab_inicol(nucolBARcb, "CB", Width, "", "", 1, "C", 5)
        End If
        If colBARba Then
            RTFtab_inicol(nucolBARba, "BA", Width, "", "", 1, "C", 5)
        End If
        If colDEPv Then
            RTFtab_inicol(nucolDEPv, "Dv", Width, "", "", 1, "C", 5)
        End If
        If colDEPt Then
            RTFtab_inicol(nucolDEPt, "Dt", Width, "", "", 1, "C", 5)
        End If
        If colDEPs Then
            RTFtab_inicol(nucolDEPs, "Ds", Width, "", "", 1, "C", 5)
        End If
        If colDEPe Then
            RTFtab_inicol(nucolDEPe, "De", Width, "", "", 1, "C", 5)
        End If

    End Sub
    ''' <summary>
    ''' Clears every column flag and column number so the next table starts with none. Both RTF
    ''' tables call it first, because these fields keep their values between tables and calls.
    ''' </summary>
    Private Sub RaZ_col_gosub()
        colPERM = False
        nucolPERM = 0
        colSNOW = False
        nucolSNOW = 0
        colNA = False
        nucolNA = 0
        colWIND = False
        nucolWIND = 0
        colTEMP = False
        nucolTEMP = 0
        colXX = False
        nucolXX = 0
        colNW = False
        nucolNW = 0
        colBARcm = False
        nucolBARcm = 0
        colBARcb = False
        nucolBARcb = 0
        colBARba = False
        nucolBARba = 0
        colDEPv = False
        nucolDEPv = 0
        colDEPt = False
        nucolDEPt = 0
        colDEPs = False
        nucolDEPs = 0
        colDEPe = False
        nucolDEPe = 0
    End Sub

    ''' <summary>
    ''' Fills the list view of Tab_CmbAuto. The shown columns decide the rows: file rows when a
    ''' column name starts with FIC., record rows when one starts with CMB. or COEF., and both
    ''' interleaved when both kinds are present. Row numbers are positive for files and negative for
    ''' records, the convention ValPropCmbAuto reads.
    ''' </summary>
    Public Sub Aff_TabCmbAuto()
        Dim modeEDCM As Boolean
        Dim ini_BA As Boolean
        Dim Flag_NomFic As Boolean
        Dim j As Short
        Dim ini As Boolean
        Dim ini_valprop As Boolean
        Dim itm As New ListViewItem
        ' When sys(20) is not 1, vide is True and every record is listed; when it is 1, only
        ' records with exist set are listed.
        modeEDCM = (sys(20) = 1)

        Dim nu As Short
        Dim i As Short
        Dim j2 As Short
        Dim vide As Boolean
        vide = Not modeEDCM

        Table_Ini_bas()

        ' The first loop detects file columns and the second loop detects record columns.
        For j = 1 To NbTab
            If StrLeft(TabTab(j).Name, "FIC.", False) Then
                Flag_NomFic = True
                Exit For
            End If
        Next
        For j = 1 To NbTab
            If StrLeft(TabTab(j).Name, "CMB.", False) Or StrLeft(TabTab(j).Name, "COEF.", False) Then
                ini_BA = True
                Exit For
            End If
        Next
        With Tab_CmbAuto
            With .ListView1
                .Items.Clear()
                If Flag_NomFic And ini_BA Then
                    For j2 = 1 To nbFicCmbAuto
                        ini_valprop = False
                        For i = 1 To nbCmbAuto
                            With CmbAuto(i)
                                ' For each j2, the file row is added at the first record passing
                                ' the exist or vide test, whichever file that record belongs to,
                                ' and then the records of file j2 follow.
                                If .exist Or vide Then
                                    If Not ini_valprop Then
                                        nu = j2
                                        ValProp_gosub(nu, ini, itm)
                                        ini_valprop = True
                                    End If


                                    If .nufic = j2 Then
                                        nu = -i
                                        ValProp_gosub(nu, ini, itm)
                                    End If
                                End If
                            End With
                        Next
                    Next
                ElseIf Flag_NomFic Then
                    For j2 = 1 To nbFicCmbAuto
                        nu = j2
                        ValProp_gosub(nu, ini, itm)
                    Next
                Else
                    For i = 1 To nbCmbAuto
                        nu = -i
                        ValProp_gosub(nu, ini, itm)
                    Next
                End If
            End With
            Table_Aff_bas(.ListView1)
        End With

    End Sub

    ''' <summary>
    ''' Adds one list-view row for file or record nu when FTR_AffObj accepts it. The first accepted
    ''' row writes the unit line through Table_Aff_unit, since ini is shared by all calls of one
    ''' fill. Column 1 is the item text, and columns 2 to NbTab are subitems.
    ''' </summary>
    Private Sub ValProp_gosub(ByRef nu As Short, ByRef ini As Boolean, ByRef itm As ListViewItem)
        Dim i As Short
        With Tab_CmbAuto.ListView1
            If FTR_AffObj(nu) Then
                If Not ini Then
                    ini = True
                    Table_Aff_unit(Tab_CmbAuto.ListView1)
                End If
                itm = .Items.Add("")
                itm.Text = ValPropCmbAuto(nu, 1, 0, "", False)

                For i = 2 To NbTab
                    ListView_AddSubItem(itm, i - 1, ValPropCmbAuto(nu, i, 0, "", False))
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns the text of property k for a file (nucmb &gt; 0) or a record (nucmb &lt; 0), with
    ''' numeric properties returned in v. With nucol &gt; 0, the key is the upper-cased name of
    ''' table column nucol, and the result is formatted and filtered for that column. When there is
    ''' no value, t is empty and v holds -2147484, which NoUse_XstDef turns into 0.
    ''' </summary>
    Public Function ValPropCmbAuto(ByVal nucmb As Integer, Optional ByRef nucol As Short = 0, Optional ByRef v As Single = 0, Optional ByRef k As String = "", Optional ByRef NoUse_XstDef As Boolean = False) As String
        Dim t As String
        Dim i As Short
        Dim j As Short
        Dim nucmbAtf As Short
        Dim cod As String
        Dim modeEDCM As Boolean
        Dim vide As Boolean
        Dim Col As t_Column_table

        t = ""
        modeEDCM = (sys(20) = 1)

        vide = Not modeEDCM
        If nucol > 0 Then
            Col = TabTab(nucol)
            k = UCase(Col.Name)
        End If
        Select Case nucmb
            Case Is > 0
                nucmbAtf = nucmb
                ' File numbers beyond the list give no value.
                If nucmbAtf > nbFicCmbAuto Then
                    t = ""
                    v = -2147484
                Else
                    cod = FicCmbAuto(nucmbAtf)
                    Select Case k
                        Case "NUM"
                            v = nucmb
                        Case "FIC.NOM"
                            t = ExtractNameFile(cod)
                        Case "FIC.NOML"
                            t = cod
                        Case "FIC.CHEMIN"
                            t = ExtractPath(cod)
                        Case "FIC.DATE"
                            ' Dates and times come from FileDateTime applied to the stored path.
                            t = VB6.Format(FileDateTime(cod), "yy/mm/dd")
                        Case "FIC.HEURE"
                            t = VB6.Format(FileDateTime(cod), "hh:mm")
                        Case "FIC.DATEHEURE"
                            t = VB6.Format(FileDateTime(cod))
                        Case "FIC.NUM"
                            v = nucmbAtf
                        ' FIC.NBCMB counts every record of the file. FIC.NBCAL counts only
                        ' existing ones, and only when sys(20) is 1.
                        Case "FIC.NBCMB"
                            v = 0
                            For i = 1 To nbCmbAuto
                                If CmbAuto(i).nufic = nucmbAtf Then
                                    v += 1
                                End If
                            Next
                        Case "FIC.NBCAL"
                            If modeEDCM Then
                                v = 0
                                For i = 1 To nbCmbAuto
                                    j = i
                                    With CmbAuto(j)
                                        If .exist And .nufic = nucmbAtf Then
                                            v += 1
                                        End If
                                    End With
                                Next
                            Else
                                v = -2147484
                            End If

                        ' Flag counts include records that exist, or every record when sys(20) is
                        ' not 1; a count of 0 is shown as no value.
                        Case "FIC.NBCM"
                            v = 0
                            For i = 1 To nbCmbAuto
                                j = i
                                With CmbAuto(j)
                                    If (.exist Or vide) And .nufic = nucmbAtf And .BARcm Then
                                        v += 1
                                    End If
                                End With
                            Next
                            If v = 0 Then
                                v = -2147484
                            End If
                        Case "FIC.NBBA"
                            v = 0
                            For i = 1 To nbCmbAuto
                                j = i
                                With CmbAuto(j)
                                    If (.exist Or vide) And .nufic = nucmbAtf And .BARba Then
                                        v += 1
                                    End If
                                End With
                            Next
                            If v = 0 Then
                                v = -2147484
                            End If
                        Case "FIC.NBCB"
                            v = 0
                            For i = 1 To nbCmbAuto
                                j = i
                                With CmbAuto(j)
                                    If (.exist Or vide) And .nufic = nucmbAtf And .BARcb Then
                                        v += 1
                                    End If
                                End With
                            Next
                            If v = 0 Then
                                v = -2147484
                            End If

                        Case "FIC.NBDEPV"
                            v = 0
                            For i = 1 To nbCmbAuto
                                j = i
                                With CmbAuto(j)
                                    If (.exist Or vide) And .nufic = nucmbAtf And .DEPv Then
                                        v += 1
                                    End If
                                End With
                            Next
                            If v = 0 Then
                                v = -2147484
                            End If
                        Case "FIC.NBDEPT"
                            v = 0
                            For i = 1 To nbCmbAuto
                                j = i
                                With CmbAuto(j)
                                    If (.exist Or vide) And .nufic = nucmbAtf And .DEPt Then
                                        v += 1
                                    End If
                                End With
                            Next
                            If v = 0 Then
                                v = -2147484
                            End If
                        Case "FIC.NBDEPS"
                            v = 0
                            For i = 1 To nbCmbAuto
                                j = i
                                With CmbAuto(j)
                                    If (.exist Or vide) And .nufic = nucmbAtf And .DEPs Then
                                        v += 1
                                    End If
                                End With
                            Next
                            If v = 0 Then
                                v = -2147484
                            End If
                        Case "FIC.NBDEPE"
                            v = 0
                            For i = 1 To nbCmbAuto
                                j = i
                                With CmbAuto(j)
                                    If (.exist Or vide) And .nufic = nucmbAtf And .DEPe Then
                                        v += 1
                                    End If
                                End With
                            Next
                            If v = 0 Then
                                v = -2147484
                            End If

                        ' Codes are collected once each, using a substring test on the growing
                        ' list, so a code contained in one already listed is not added again; the
                        ' result is space-separated.
                        Case "FIC.CODE"
                            t = ""
                            For i = 1 To nbCmbAuto
                                j = i
                                If CmbAuto(j).nufic = nucmbAtf Then
                                    cod = NoBlanc(CmbAuto(j).code)
                                    If InStr(t, cod) = 0 Then
                                        t &= " " & cod
                                    End If
                                End If
                            Next
                            t = Trim(t)
                        Case "FIC.EC_TYPE.CODE"
                            t = ""
                            For i = 1 To nbCmbAuto
                                j = i
                                If CmbAuto(j).nufic = nucmbAtf Then
                                    cod = CInt(CmbAuto(j).ECType)
                                    If InStr(t, cod) = 0 Then
                                        t &= " " & cod
                                    End If
                                End If
                            Next
                            t = Trim(t)
                        Case "FIC.EC_TYPE.TITLE"
                            t = ""
                            For i = 1 To nbCmbAuto
                                j = i
                                If CmbAuto(j).nufic = nucmbAtf Then
                                    cod = ecCmbType2Title(CmbAuto(j).ECType)
                                    If InStr(t, cod) = 0 Then
                                        t &= " " & cod
                                    End If
                                End If
                            Next
                            t = Trim(t)

                        Case Else
                            t = ""
                            v = -2147484

                    End Select
                End If
            Case Is < 0
                ' nucmb is negated here and stays positive afterwards, so ValBasCol below receives
                ' the record number without its sign.
                nucmb = -nucmb
                If nucmb > nbCmbAuto Then
                    t = ""
                    v = -2147484
                Else
                    i = nucmb
                    ' CMB.NOM and CMB.NOML describe the file the record came from.
                    nucmbAtf = CmbAuto(i).nufic
                    cod = FicCmbAuto(nucmbAtf)
                    Select Case k

                        Case "NUM"
                            v = -nucmb
                        Case "CMB.EXIST"
                            ' exist is a Boolean stored into a Single, so True reads as -1 and
                            ' False as 0.
                            v = CmbAuto(i).exist
                        Case "CMB.NOM"
                            t = ExtractNameFile(cod)
                        Case "CMB.NOML"
                            t = cod
                        Case "CMB.NUM"
                            v = nucmb
                        Case "CMB.CODE"
                            t = CmbAuto(i).code
                        Case "CMB.NUFIC"
                            v = nucmbAtf
                        Case "CMB.NUCMBFIC"
                            v = CmbAuto(i).nucmb

                        Case "EC_TYPE.CODE"
                            v = CmbAuto(i).ECType
                        Case "EC_TYPE.TITLE"
                            t = ecCmbType2Title(CmbAuto(i).ECType)

                        Case "COEF.CP"
                            ' A coefficient of 0 is shown as no value; the snow coefficient is
                            ' decoded with XCoef.
                            v = IIf(CmbAuto(i).PERMcoef <> 0, CmbAuto(i).PERMcoef, -2147484)
                        Case "COEF.NN"
                            v = IIf(CmbAuto(i).SNOWcoef <> 0, XCoef(CmbAuto(i).SNOWcoef), -2147484)
                        Case "COEF.NA"
                            v = IIf(CmbAuto(i).NAcoef <> 0, CmbAuto(i).NAcoef, -2147484)
                        Case "COEF.VN"
                            v = IIf(CmbAuto(i).WINDcoef <> 0, CmbAuto(i).WINDcoef, -2147484)
                        Case "COEF.EX"
                            v = IIf(CmbAuto(i).XXcoef <> 0, CmbAuto(i).XXcoef, -2147484)
                        Case "COEF.PS"
                            v = IIf(CmbAuto(i).NWcoef <> 0, CmbAuto(i).NWcoef, -2147484)
                        Case "COEF.TEMP"
                            v = IIf(CmbAuto(i).TEMPcoef <> 0, CmbAuto(i).TEMPcoef, -2147484)
                        Case "CMB.CM"
                            v = IIf(CmbAuto(i).BARcm, 1, 0)
                        Case "CMB.BA"
                            v = IIf(CmbAuto(i).BARba, 1, 0)
                        Case "CMB.CB"
                            v = IIf(CmbAuto(i).BARcb, 1, 0)
                        Case "CMB.DEPV"
                            v = IIf(CmbAuto(i).DEPv, 1, 0)
                        Case "CMB.DEPT"
                            v = IIf(CmbAuto(i).DEPt, 1, 0)
                        Case "CMB.DEPS"
                            v = IIf(CmbAuto(i).DEPs, 1, 0)
                        Case "CMB.DEPE"
                            v = IIf(CmbAuto(i).DEPe, 1, 0)
                        ' Psi keys have the form family_PSI plus an optional suffix. wStrLeft cuts
                        ' the prefix, leaving an empty string, .TYPE or .VAL for PSIprop.
                        Case Else
                            If wStrLeft(k, "NN_PSI") Then
                                PSIprop(k, CmbAuto(i).SNOWpsi, e_CaseType.SNOW, t, v)
                            ElseIf wStrLeft(k, "NA_PSI") Then
                                PSIprop(k, CmbAuto(i).NApsi, e_CaseType.ACC, t, v)
                            ElseIf wStrLeft(k, "VN_PSI") Then
                                PSIprop(k, CmbAuto(i).WINDpsi, e_CaseType.WIND, t, v)
                            ElseIf wStrLeft(k, "XX_PSI") Then
                                PSIprop(k, CmbAuto(i).XXpsi, e_CaseType.EX1, t, v)
                            ElseIf wStrLeft(k, "NW_PSI") Then
                                PSIprop(k, CmbAuto(i).NWpsi, e_CaseType.EQ, t, v)
                            ElseIf wStrLeft(k, "TEMP_PSI") Then
                                PSIprop(k, CmbAuto(i).TEMPpsi, e_CaseType.TEMP, t, v)
                            Else
                                t = ""
                                v = -2147484
                            End If

                    End Select
                End If
            Case 0
                t = ""
                v = -2147484
        End Select
        ' NoUse_XstDef replaces the no-value marker with 0 for callers that need a number.
        If NoUse_XstDef And v = -2147484 Then
            v = 0
        End If
        If nucol > 0 Then
            FormatProp(Col, v, t)
            TabAffFtr(Col, t)
            ValBasCol(nucol, v, nucmb, t)
        End If
        Return t
    End Function

    ''' <summary>
    ''' Fills the psi properties of one record family. An empty suffix gives the name PSI0, PSI1 or
    ''' PSI2, .TYPE gives the index, and .VAL gives the distinct psi values of the model's cases of
    ''' that family. No psi choice, or an unknown suffix, gives empty text and the no-value marker
    ''' in v.
    ''' </summary>
    Public Sub PSIprop(ByVal k As String, ByVal psi As e_PSI, ByVal CaseType As e_CaseType, ByRef t As String, ByRef v As Single)
        Dim i As Short
        Dim j As Integer
        Dim CasOk As Boolean
        Dim txtPsi As String

        t = ""
        v = -2147484
        Select Case k
            Case ""
                Select Case psi
                    Case e_PSI.ksi0
                        t = "PSI0"
                    Case e_PSI.ksi1
                        t = "PSI1"
                    Case e_PSI.ksi2
                        t = "PSI2"
                End Select
            Case ".TYPE"
                Select Case psi
                    Case e_PSI.ksi0
                        ' t is a String, so the integer is converted to its text 0, 1 or 2.
                        t = 0
                    Case e_PSI.ksi1
                        t = 1
                    Case e_PSI.ksi2
                        t = 2
                End Select
            Case ".VAL"
                t = ""
                For i = 1 To nbcas
                    CasOk = False
                    Select Case nat(i)
                        ' The exploitation types PR, EX2 and EX1 are grouped under EX1, the type
                        ' the XX properties pass.
                        Case e_CaseType.PR, e_CaseType.EX2, e_CaseType.EX1
                            CasOk = (CaseType = e_CaseType.EX1)
                        Case Else
                            CasOk = (CaseType = nat(i))
                    End Select
                    If CasOk Then
                        j = i
                        txtPsi = ""
                        Select Case psi
                            Case e_PSI.ksi0
                                ' Values are formatted with one decimal and collected once each;
                                ' two snow cases with psi0 of 0.5 and 0.7 give "0.5 0.7".
                                txtPsi = Format(cha_tab(j).psi0, "0.0")
                            Case e_PSI.ksi1
                                txtPsi = Format(cha_tab(j).psi1, "0.0")
                            Case e_PSI.ksi2
                                txtPsi = Format(cha_tab(j).psi2, "0.0")
                        End Select

                        If txtPsi > "" AndAlso InStr(t, txtPsi) = 0 Then
                            t &= " " & txtPsi
                        End If
                    End If
                Next
                t = Trim(t)
        End Select
    End Sub

    ''' <summary>
    ''' Lets the user add one .CBA file, taking the name from the macro when one runs and otherwise
    ''' from an open dialog. The new file is appended to the list (index 0 by default), and its
    ''' records are parsed at once.
    ''' </summary>
    Public Sub OuvreFicCBA()
        Dim CmbAutoFileName As String
        Dim FicNu As Short
        Dim Flag_BA As Boolean
        If macrorun() Then
            CmbAutoFileName = MacroSaisieNomFic("")
        Else
            CmbAutoFileName = Main_ShowOpen("#-611#|*.CBA", "CBA", "#-611#", "", dSTANDARD, "", False, True)
        End If
        If CmbAutoFileName > "" Then
            For FicNu = 1 To nbFicCmbAuto
                ' The chosen name is compared with the stored paths ignoring case; a match is
                ' refused with message -407.
                If UCase(FicCmbAuto(FicNu)) = UCase(CmbAutoFileName) Then
                    affmsg(-407, CmbAutoFileName, "", "", "")
                    Exit Sub
                End If
            Next
            Flag_BA = (sys(20) = 1)
            ' When sys(20) is 1 and rac is ML, mllectu runs before the file is parsed and calculML
            ' runs after it.
            If Flag_BA And rac = "ML" Then
                mllectu()
            End If
            If Not macrorun() Then
                his(CmbAutoFileName, False, False)
            End If
            ' autosav is called before the file is loaded, with a label naming the file.
            autosav("Charger #-611#" & CmbAutoFileName, "", "", "")
            CmbAuto_ChargerFichier(CmbAutoFileName)
            If Flag_BA And rac = "ML" Then
                calculML(False, False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when any existing automatic record or any user combination carries the BA flag.
    ''' </summary>
    Public Function Exist_CmbBA() As Boolean
        Dim j As Short
        Dim i As Integer
        For j = 1 To nbCmbAuto
            i = j
            If CmbAuto(i).exist And CmbAuto(i).BARba Then
                Return True
            End If
        Next
        For j = 1 To nbcmb
            i = j
            If cmb_tab(i).BARba Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Returns the space-separated names of the files holding records that match flags, each once.
    ''' The substring test also drops a name contained in one already listed.
    ''' </summary>
    Public Function LstFicCmbAuto_Flags(ByRef flags As t_cmb_tab) As String
        Dim code As String
        Dim lst As String
        Dim j2 As Short
        lst = ""

        For j2 = 1 To nbCmbAuto
            If CmbAuto_ComparFlags(j2, flags) Then
                code = ExtractNameFile(FicCmbAuto(CmbAuto(j2).nufic))
                If InStr(lst, code) = 0 Then
                    lst &= " " & code
                End If
            End If
        Next
        Return Trim(lst)
    End Function

    ''' <summary>
    ''' Writes the file list as a CBA block: one "  FIC path" line per file with the full stored
    ''' path, closed by FIN.
    ''' </summary>
    Public Sub CmbAuto_PrintFile(ByRef nusav As Short)

        Dim k As Short
        PrintLine(nusav, "CBA")
        For k = 1 To nbFicCmbAuto
            PrintLine(nusav, "  FIC " & FicCmbAuto(k))
        Next
        PrintLine(nusav, "FIN")
    End Sub

    ''' <summary>
    ''' Reads a CBA block up to its FIN line or the end of the file, replacing the list, then
    ''' reparses every file. Keywords come from xac(1) and the path from xac0(2), both filled by
    ''' LectDecode.
    ''' </summary>
    Public Sub CmbAuto_InputFile(ByRef nufic As Short)
        Dim Flag_nbmaxfilrc As Boolean

        nbFicCmbAuto = 0
        Do Until EOF(nufic)
            LectDecode(nufic, True, False)
            Select Case xac(1)
                Case "FIN"
                    Exit Do
                Case "FIC"
                    ' Past 20 files the rest are dropped, and message -409 is shown once.
                    If nbFicCmbAuto = 20 Then
                        If Not Flag_nbmaxfilrc Then
                            affmsg(-409, MAX_FIC_CMB_AUTO, "", "", "")
                            Flag_nbmaxfilrc = True
                        End If
                    Else
                        nbFicCmbAuto += 1
                        FicCmbAuto(nbFicCmbAuto) = xac0(2)
                    End If
            End Select
        Loop
        ' Records are rebuilt from the new list; their exist flags are set later by IniLabCmb.
        CmbAuto_Charger()

    End Sub
    ''' <summary>
    ''' Prints a text table of the given combination keys sorted by name. Names come from
    ''' Cmb_EmpileNom, which registers new ones, and StrTri2 sorts the names together with an index
    ''' array so each row can find its key again. The second column is the key's Detail.
    ''' </summary>
    Public Sub CmbAuto_TXT_RecapLst(ByRef Nb As Short, ByRef lst() As t_NewNuCmb)
        Dim i As Short
        Dim c As t_NewNuCmb
        Dim nuCmbDecode() As Short
        Dim Cmblib() As String
        ' The work arrays hold up to 1000 entries, so Nb must not exceed 1000.
        ReDim nuCmbDecode(1000)
        ReDim Cmblib(1000)

        PrintLine(Nued, "Cmb    ;Combinaisons")
        Dim fmt As String
        fmt = "\     \;&"
        For i = 1 To Nb
            Cmblib(i) = Cmb_EmpileNom(lst(i))
            nuCmbDecode(i) = i
        Next
        StrTri2(Nb, Cmblib, nuCmbDecode, False)

        For i = 1 To Nb
            c = lst(nuCmbDecode(i))
            s(1) = Cmb_EmpileNom(c)
            s(2) = c.Detail(0)
            Pusin(fmt, True)
        Next
    End Sub

    ''' <summary>
    ''' Prints the name and Detail(nunoe) of the NewCmbStack entries listed by index in lst, sorted
    ''' by name. CmbOk turns the list into a set, so a duplicate index is printed once, and entries
    ''' with an empty detail are skipped.
    ''' </summary>
    Public Sub CmbAuto_RTF_RecapLstNDX(ByRef Nb As Short, ByRef lst() As Short, ByVal ColNumCmb As Boolean, Optional ByRef rtf As GrRtfDocumentEngine = Nothing, Optional ByVal nunoe As Short = 0)
        Dim j As Short
        Dim i As Short
        Dim CmbCode() As String
        Dim ib0, ib1 As Short
        Dim Cmbnu() As Short
        Dim CmbOk(NewCmbStack_UBound) As Boolean

        For i = 1 To Nb
            j = lst(i)
            CmbOk(j) = True
        Next
        ReDim CmbCode(NewCmbStack_UBound)
        ReDim Cmbnu(NewCmbStack_UBound)

        Dim nbtot As Short
        nbtot = 0
        ' Marked entries are gathered in stack order; sorting the names then carries the stack
        ' indices along in Cmbnu.
        For i = 1 To NewCmbStack_Nb
            If CmbOk(i) Then
                nbtot += 1
                CmbCode(nbtot) = NewCmbStack(i).Name
                Cmbnu(nbtot) = i
            End If
        Next

        StrTri2(nbtot, CmbCode, Cmbnu, False)

        Dim libdetail As String
        ' With uRTF, the table is started only at the first non-empty row, so a list with no
        ' detail writes no table. Otherwise the text rows go out through Pusin between two stl
        ' lines.
        If uRTF Then
            Dim flagaff As Boolean
            flagaff = False
            For i = 1 To nbtot

                j = Cmbnu(i)
                With NewCmbStack(j)
                    libdetail = .Detail(nunoe)
                    If libdetail > "" Then
                        If Not flagaff Then
                            flagaff = True
                            RTFtab_Raz()
                            ib1 = 0
                            ' The name column exists only when ColNumCmb is set; ib1 then receives
                            ' its column number, and otherwise it stays 0.
                            If ColNumCmb Then
                                RTFtab_inicol(ib1, "Cmb", CurrentReportStyle.colCAS_NameWidth, "", "", 1, "G", 5)
                            End If
                            ib0 = 0
                            RTFtab_inicol(ib0, "#-872#", CurrentReportStyle.colCAS_TitleWidth, "", "", 1, "G", 5)
                            RTFtab_Start(rtf, "", True, True, False, 0)
                        End If
                        RTFtab_text(ib1) = .Name
                        RTFtab_text(ib0) = libdetail
                        RTFtab_WriteLine(rtf, False, False, False, 0, False)
                    End If
                End With
            Next
            If flagaff Then
                RTFtab_end(rtf, True)
            End If
        Else
            Dim fmt As String
            fmt = "\      \;&"
            stl()
            For i = 1 To nbtot
                j = Cmbnu(i)
                With NewCmbStack(j)
                    libdetail = .Detail(nunoe)
                    If libdetail > "" Then
                        s(1) = .Name
                        s(2) = libdetail
                        Pusin(fmt, True)
                    End If
                End With
            Next
            stl()
        End If
    End Sub

    ''' <summary>
    ''' RTF version of CmbAuto_TXT_RecapLst. The table is started and closed on every call, and a
    ''' row is written only when its name or detail is non-empty.
    ''' </summary>
    Public Sub CmbAuto_RTF_RecapLst(ByRef Nb As Short, ByRef lst() As t_NewNuCmb, ByVal ColNumCmb As Boolean, ByRef rtf As GrRtfDocumentEngine)
        Dim libelle As String
        Dim i As Short
        Dim nuCmbDecode() As Short
        Dim Cmblib() As String
        Dim c As t_NewNuCmb
        ReDim nuCmbDecode(1000)
        ReDim Cmblib(1000)
        Dim ib0, ib1 As Short
        Dim flagaff As Boolean
        RTFtab_Raz()
        ib1 = 0
        If ColNumCmb Then
            RTFtab_inicol(ib1, "Cmb", 2, "", "", 1, "G", 5)
        End If
        ib0 = 0
        RTFtab_inicol(ib0, "#-872#", 15, "", "", 1, "G", 5)
        RTFtab_Start(rtf, "", True, True, False, 0)
        For i = 1 To Nb
            Cmblib(i) = Cmb_EmpileNom(lst(i))
            nuCmbDecode(i) = i
        Next
        StrTri2(Nb, Cmblib, nuCmbDecode, False)
        For i = 1 To Nb
            c = lst(nuCmbDecode(i))
            flagaff = False
            If ib1 > 0 Then
                libelle = Cmb_EmpileNom(c)
                RTFtab_text(ib1) = libelle
                If libelle > "" Then
                    flagaff = True
                End If
            End If
            libelle = c.Detail(0)
            RTFtab_text(ib0) = libelle
            If libelle > "" Then
                flagaff = True
            End If
            ' Rows with neither a name nor a detail are left out.
            If flagaff Then
                RTFtab_WriteLine(rtf, False, False, False, 0, False)
            End If
        Next
        RTFtab_end(rtf, True)
    End Sub

    ''' <summary>
    ''' Compares two combination keys by content, ignoring Name. Keys with different Base values
    ''' differ.
    ''' </summary>
    Public Function SameNewNuCmb(c0 As t_NewNuCmb, c1 As t_NewNuCmb) As Boolean
        If c0.Base <> c1.Base Then
            Return False
        End If
        ' A negative Base, meaning a user combination or a case, identifies the combination by
        ' itself. For records, every rank, the temperature sign and the XX and Newmark codes must
        ' also match.
        If c0.Base < 0 Then
            Return True
        End If
        If c0.permID <> c1.permID Then
            Return False
        End If
        If c0.snowID <> c1.snowID Then
            Return False
        End If
        If c0.acciID <> c1.acciID Then
            Return False
        End If
        If c0.windID <> c1.windID Then
            Return False
        End If
        If c0.tempID <> c1.tempID Then
            Return False
        End If
        If c0.TempSgn <> c1.TempSgn Then
            Return False
        End If
        If c0.LiveCmb <> c1.LiveCmb Then
            Return False
        End If
        If c0.Newmark <> c1.Newmark Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns a display name for a combination key. Record keys are registered in the PilCmb list
    ''' so the same key keeps its name, and IndexCmbAuto returns their registry slot.
    ''' </summary>
    Public Function Cmb_EmpileNom(ByRef nucmb As t_NewNuCmb, Optional ByRef IndexCmbAuto As Short = 0) As String
        Dim code As String

        Dim nux As Short
        Dim k As Short
        Dim l As String
        Dim l1 As String
        Dim nux2 As Short
        code = ""
        nux = nucmb.Base
        Select Case nux
            ' A Base below -1000 names case -Base-1000, so -1005 gives case 5; other negative
            ' values name user combination -Base.
            Case Is < -1000
                Return ncas(-nux - 1000)
            Case Is < 0
                Return ncmb(-nux)
            Case Is > 0


                ' A key already registered, as compared by SameNewNuCmb, keeps its earlier name.
                For k = 1 To PilCmb_Nb
                    If SameNewNuCmb(PilCmb_Num(k), nucmb) Then
                        IndexCmbAuto = k
                        Return PilCmb_Nom(k)
                    End If

                Next
                ' A new name is the record code followed by a 3-digit serial, one above the
                ' highest serial among registered names starting with that code. With ELU001 and
                ' ELU002 registered, code ELU gives ELU003. wStrLeft leaves the rest of the name
                ' in l1, and Val reads the serial from it.
                If PilCmb_Nb < MAXPILCMB Then
                    l = CmbAuto(nux).code
                    For k = 1 To PilCmb_Nb
                        l1 = PilCmb_Nom(k)
                        If wStrLeft(l1, l) Then
                            nux2 = maxi(nux2, Val(l1))
                        End If
                    Next
                    l = l & VB6.Format(nux2 + 1, "000")
                    PilCmb_Nb += 1
                    ' After the search loop, k equals the old count plus 1, which is the new last
                    ' slot.
                    PilCmb_Num(k) = nucmb
                    PilCmb_Nom(k) = l
                    IndexCmbAuto = k
                    Return l
                Else
                    ' When the registry is full, the key's own Name is returned and nothing is
                    ' registered.
                    Return nucmb.Name
                End If
        End Select
        Return code
    End Function

    ''' <summary>
    ''' Classifies the load cases by type into the family tables the rest of the module reads, then
    ''' decides which records can exist and whether permanent cases are exclusive. Each capped
    ''' family drops the cases past its limit. With nuhiscal &gt; 0, the first overflow of a family
    ''' writes one message to that file and adds one error. With nuhiscal 0, each dropped case adds
    ''' one to nberr.
    ''' </summary>
    Public Sub IniLabCmb(Optional ByRef nberr As Short = 0, Optional ByRef nuhiscal As Short = 0)
        Dim ok As Boolean
        Dim ini_NbMaxCasPont As Boolean
        Dim ini_Sismiq As Boolean
        Dim ini_Perm As Boolean
        Dim ini_Temp As Boolean
        Dim ini_Wind As Boolean
        Dim NbMaxPont As Short
        Dim nuCas As Short
        Dim nuCmb As Short
        Dim nupos As Short
        Dim i As Integer

        ' The counts and pair tables are reset, so the tables reflect only the current cases.
        Snow_Nb = 0
        Perm_Nb = 0
        Perm1_nb = 0
        Perm2_nb = 0
        Wind_Nb = 0
        Temp_Nb = 0
        Acci_Nb = 0
        NbCasPont = 0
        NbCasExpl = 0
        NbCasSismiq = 0
        Mat_raz(NbPosPont, 0)
        Mat_raz(NuPosPont, 0)
        For nuCas = 1 To nbcas
            i = nuCas
            Select Case nat(nuCas)
                Case e_CaseType.EQ
                    ' At most 3 seismic cases are kept, matching the three slots of the Newmark
                    ' code.
                    If NbCasSismiq = 3 Then
                        If Not ini_Sismiq Then
                            nberr += 1
                        End If
                        If nuhiscal > 0 Then
                            If Not ini_Sismiq Then
                                PrintLine(nuhiscal, usinV(imag(-121, False, False), 3, 0, 0, 0, 0))
                                ini_Sismiq = True
                            End If
                        End If
                    Else
                        NbCasSismiq += 1
                        NuCasSismiq(NbCasSismiq) = nuCas
                    End If
                Case e_CaseType.PERM
                    If Perm_Nb = 20 Then
                        If Not ini_Perm Then
                            nberr += 1
                        End If
                        If nuhiscal > 0 Then
                            If Not ini_Perm Then
                                PrintLine(nuhiscal, usinV(imag(-66, False, False), 20, 0, 0, 0, 0))
                                ini_Perm = True
                            End If
                        End If
                    Else
                        Perm_Nb += 1
                        PermId_2_CaseId(Perm_Nb) = nuCas
                    End If
                    ' Main and secondary permanent cases are counted for every PERM case,
                    ' including those past the limit of 20.
                    Select Case cha_tab(i).PermType
                        Case e_PermType.main
                            Perm1_nb += 1
                        Case e_PermType.second
                            Perm2_nb += 1
                    End Select
                Case e_CaseType.WIND
                    ' Roof wind cases are left out when nef > 0, and the wind limit is 100.
                    If Not (nef > 0 And cha_tab(i).WType = e_WType.ROOF) Then
                        If Wind_Nb = 100 Then
                            If Not ini_Wind Then
                                nberr += 1
                            End If
                            If nuhiscal > 0 Then
                                If Not ini_Wind Then
                                    PrintLine(nuhiscal, usinV(imag(-66, False, False), 100, 0, 0, 0, 0))
                                    ini_Wind = True
                                End If
                            End If
                        Else
                            Wind_Nb += 1
                            WindId_2_CaseId(Wind_Nb) = nuCas
                        End If
                    End If
                Case e_CaseType.TEMP
                    If Temp_Nb = 20 Then
                        If Not ini_Temp Then
                            nberr += 1
                        End If
                        If nuhiscal > 0 Then
                            If Not ini_Temp Then
                                PrintLine(nuhiscal, usinV(imag(-141, False, False), 20, 0, 0, 0, 0))
                                ini_Temp = True
                            End If
                        End If
                    Else
                        Temp_Nb += 1
                        TempId_2_CaseId(Temp_Nb) = nuCas
                    End If
                ' An EX1 case fills a whole pair: its entry at position 1, followed by a
                ' placeholder entry 0 so the enumeration can leave it out. nupos returns to 0 so
                ' PR and EX2 pairing starts afresh.
                Case e_CaseType.EX1
                    nupos = 1
                    AjPont_gosub(nuCas, ini_NbMaxCasPont, nberr, nuhiscal, nupos)
                    nupos = 0
                    NbCasExpl += 1
                    NbCasPont += 1
                    NuCasPont(NbCasPont) = 0
                    NbPosPont(NbCasPont) = 0
                    NuPosPont(NbCasPont) = 0
                ' Consecutive PR or EX2 cases are paired: nupos runs 1 then 2, and NbCasExpl
                ' counts one per pair. Cases of other types in between do not reset nupos, so a
                ' pair can span them.
                Case e_CaseType.PR, e_CaseType.EX2
                    nupos += 1
                    AjPont_gosub(nuCas, ini_NbMaxCasPont, nberr, nuhiscal, nupos)
                    If nupos = 1 Then
                        NbCasExpl += 1
                    End If
                    If nupos = 2 Then
                        nupos = 0
                    End If
                Case e_CaseType.SNOW
                    Snow_Nb += 1
                    SnowId_2_CaseId(Snow_Nb) = nuCas
                Case e_CaseType.ACC
                    Acci_Nb += 1
                    AcciId_2_CaseId(Acci_Nb) = nuCas
            End Select
        Next
        ' Placeholders are added without the 30-entry test, so the count can pass 30. Above 32,
        ' one error is counted and message -401 is written.
        NbMaxPont = 32
        If NbCasPont > NbMaxPont Then
            nberr += 1
            If nuhiscal > 0 Then
                PrintLine(nuhiscal, msgout(-401, "", "", ""))
            End If
        End If
        ' A record exists only when each family with a non-zero coefficient has at least one case.
        ' For example, a record with WINDcoef 1.5 in a model without wind is marked absent and
        ' ignored by CmbAuto_MinMax and the reports.
        For nuCmb = 1 To nbCmbAuto
            i = nuCmb
            ok = True
            If CmbAuto(i).SNOWcoef <> 0 And Snow_Nb = 0 Then
                ok = False
            End If
            If CmbAuto(i).WINDcoef <> 0 And Wind_Nb = 0 Then
                ok = False
            End If
            If CmbAuto(i).TEMPcoef <> 0 And Temp_Nb = 0 Then
                ok = False
            End If
            If CmbAuto(i).NAcoef <> 0 And Acci_Nb = 0 Then
                ok = False
            End If
            If CmbAuto(i).NWcoef <> 0 And NbCasSismiq = 0 Then
                ok = False
            End If
            If CmbAuto(i).XXcoef <> 0 And NbCasPont = 0 Then
                ok = False
            End If
            CmbAuto(i).exist = ok
        Next
        ' Fewer than two main permanent cases make the permanent cases cumulative, and two or more
        ' with no secondary case make them exclusive. Mixing main and secondary cases shows a
        ' message and leaves PERM_AreExclusive as it was.
        If Perm1_nb < 2 Then
            PERM_AreExclusive = False
        ElseIf Perm2_nb = 0 Then
            PERM_AreExclusive = True
        Else
            MsgBox("configuration chargements permanents non gérées : " & Perm1_nb & "principaux et " & Perm2_nb & "secondaires")
        End If
    End Sub

    ''' <summary>
    ''' Appends one case to the pair list with its position in the pair. Past 30 entries the case is
    ''' dropped, and the overflow is reported the same way as in IniLabCmb.
    ''' </summary>
    Private Sub AjPont_gosub(ByRef i As Short, ByRef ini_NbMaxCasPont As Boolean, ByRef nberr As Short, ByRef nuhiscal As Short, ByRef nupos As Short)
        If NbCasPont = 30 Then
            If Not ini_NbMaxCasPont Then
                nberr += 1
            End If
            If nuhiscal > 0 Then
                If Not ini_NbMaxCasPont Then
                    PrintLine(nuhiscal, usinV(imag(-67, False, False), 30, 0, 0, 0, 0))
                    ini_NbMaxCasPont = True
                End If
            End If
        Else
            NbCasPont += 1
            NuCasPont(NbCasPont) = i
            NbPosPont(NbCasPont) = 2
            NuPosPont(NbCasPont) = nupos
        End If
    End Sub

    ''' <summary>
    ''' Adds a key to a list unless an equal key is already there (SameNewNuCmb) or the list has
    ''' reached the array's upper bound. nlst is the count, and entries start at 1.
    ''' </summary>
    Public Sub Aj_LstNewNuCmb(ByVal v As t_NewNuCmb, ByRef nlst As Short, ByRef Lst() As t_NewNuCmb)
        Dim k As Short
        For k = 1 To nlst
            If SameNewNuCmb(v, Lst(k)) Then
                Exit Sub
            End If
        Next
        If nlst = UBound(Lst, 1) Then
            Exit Sub
        End If
        nlst += 1
        Lst(nlst) = v
    End Sub

    ''' <summary>
    ''' Returns the index of a key in NewCmbStack, adding it with a generated name when it is new. A
    ''' result of 0 means no combination (Base 0) or a full stack.
    ''' </summary>
    Public Function NewCmbStack_add(ByRef cmb As t_NewNuCmb) As Short
        Dim k As Short
        Dim icode As Short
        Dim nubase As Short
        Dim nom As String
        Dim fmt As String
        Dim nucas As Short
        Dim nu As Short
        If cmb.Base = 0 Then
            Return 0
        End If
        For k = 1 To NewCmbStack_Nb
            If SameNewNuCmb(NewCmbStack(k), cmb) Then
                Return k
            End If
        Next
        ' Record keys are named with the lower-cased record code and a two-digit counter per code,
        ' so the first key with code ELU becomes elu01 and the next different one elu02.
        ' CmbCodesIndex holds the counter of the slot that Aj_LstStr gives for the code. The
        ' format does not cut longer counts, so the 100th becomes elu100.
        If NewCmbStack_Nb < NewCmbStack_UBound Then
            fmt = "00"
            NewCmbStack_Nb += 1
            NewCmbStack(NewCmbStack_Nb) = cmb
            nubase = cmb.Base
            Select Case nubase
                Case Is > 0
                    nom = LCase(CmbAuto(nubase).code)
                    icode = Aj_LstStr(nom, CmbCodesCount, CmbCodeslist)
                    CmbCodesIndex(icode) += 1
                    nom &= Format(CmbCodesIndex(icode), fmt)
                ' Cases and user combinations use their stored names, or cas or cmb followed by
                ' the number when that name is empty.
                Case Is < -1000
                    nucas = -nubase - 1000
                    nom = ncas(nucas)
                    If nom = "" Then
                        nom = "cas" & nucas
                    End If
                Case Is < 0
                    nu = -nubase
                    nom = ncmb(nu)
                    If nom = "" Then
                        nom = "cmb" & nu
                    End If
                Case Else
                    nom = ""
            End Select
            NewCmbStack(NewCmbStack_Nb).Name = nom
            Return NewCmbStack_Nb
        End If
        ' When the stack is full, the message box is shown once, with NewCmbStack_OutOfLimit
        ' recording that it was shown.
        If Not NewCmbStack_OutOfLimit Then
            MsgBox("La pile des combinaisons auto est saturée")
            NewCmbStack_OutOfLimit = True
            Return 0
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Returns the title shown for a combination type; an unknown value gives ????= followed by its
    ''' number.
    ''' </summary>
    Public Function ecCmbType2Title(ByVal CmbType As e_ecCmbType) As String
        Select Case CmbType
            Case e_ecCmbType.noEC
                Return "NO_EC"
            Case e_ecCmbType.str
                Return "fondamental"
            Case e_ecCmbType.Acc
                Return "accidentelle"
            Case e_ecCmbType.seismic
                Return "sismique"
            Case e_ecCmbType.ELU
                Return "ELU"
            Case e_ecCmbType.carac
                Return "Caractéristique"
            Case e_ecCmbType.frequente
                Return "Fréquente"
            Case e_ecCmbType.quasiperm
                Return "Quasi_Permanente"
            Case e_ecCmbType.ELS
                Return "ELS"
            Case Else
                Return "????=" & CInt(CmbType)
        End Select
    End Function


    ''' <summary>
    ''' Psi choice of a coefficient. The value -1, outside the members, is used throughout as no
    ''' psi, and qPSI returns 1 for it.
    ''' </summary>
    Public Enum e_PSI As Integer
        ksi0
        ksi1
        ksi2
    End Enum
    ''' <summary>
    ''' Combination type read from /ECTYPE= in a .CBA file; the number after the equals sign is one
    ''' of these values.
    ''' </summary>
    Public Enum e_ecCmbType As Integer
        noEC = 0
        str = 1
        Acc = 2
        seismic = 3
        ELU = 9
        carac = 11
        frequente = 12
        quasiperm = 13
        ELS = 19
    End Enum
    ''' <summary>
    ''' One automatic combination as parsed from a data line of a .CBA file. CmbAuto_ChargerFichier
    ''' also uses this type for the header state copied into each record.
    ''' </summary>
    Public Structure t_CmbAutoBase
        ''' <summary>
        ''' Set by IniLabCmb: False when a family the record uses has no case in the model.
        ''' </summary>
        Public exist As Boolean

        Public code As String

        ''' <summary>
        ''' nufic indexes FicCmbAuto, and nucmb numbers the record within its file from 1.
        ''' </summary>
        Public nufic As Short
        Public nucmb As Short
        Public PERMcoef As Single
        ''' <summary>
        ''' May hold a code from 900 to 999 that XCoef decodes.
        ''' </summary>
        Public SNOWcoef As Single
        Public SNOWpsi As e_PSI
        Public NAcoef As Single
        Public NApsi As e_PSI
        Public WINDcoef As Single
        Public WINDpsi As e_PSI
        Public TEMPcoef As Single
        Public TEMPpsi As e_PSI
        Public XXcoef As Single
        Public XXpsi As e_PSI
        Public NWcoef As Single
        Public NWpsi As e_PSI
        Public BARcm As Boolean
        Public BARba As Boolean
        Public BARcb As Boolean
        Public DEPv As Boolean
        Public DEPt As Boolean
        Public DEPe As Boolean
        Public DEPs As Boolean
        Public ECType As e_ecCmbType

    End Structure

    ''' <summary>
    ''' Key of one combination. Base &gt; 0 is an automatic record number with per-family ranks (0
    ''' for an unused family). Base from -1000 to -1 is a negated user combination number, Base
    ''' below -1000 is a case number offset by -1000, and 0 means no combination.
    ''' </summary>
    Public Structure t_NewNuCmb
        ''' <summary>
        ''' The argument is ignored: the constructor only sets Name to an empty string, and the
        ''' other fields keep their zero defaults.
        ''' </summary>
        Public Sub New(dummy As Integer)
            Name = ""
        End Sub
        ''' <summary>
        ''' Copies every field of val, Name included.
        ''' </summary>
        Public Sub setFrom(val As t_NewNuCmb)
            Base = val.Base
            permID = val.permID
            snowID = val.snowID
            acciID = val.acciID
            windID = val.windID
            tempID = val.tempID
            TempSgn = val.TempSgn
            LiveCmb = val.LiveCmb
            Newmark = val.Newmark
            Name = val.Name
        End Sub

        ''' <summary>
        ''' Expands the key into per-case coefficients in coef, which is cleared first. For a
        ''' record, the permanent coefficient goes on the chosen permanent case, or on every
        ''' permanent case when they are cumulative. Each used family rank then gives coefficient ×
        ''' psi factor on its case; snow and accidental coefficients go through XCoef, and
        ''' temperature is also multiplied by TempSgn. The XX code is expanded by CmbAUTO_GetCoefXX,
        ''' and the Newmark code gives ±1 on the main seismic case and ±0.3 on the others.
        ''' </summary>
        Public Sub GetCoef(ByRef coef() As Single)
            Dim k As Short
            Dim nuCas As Short
            Dim coefCas As Single

            Dim c1 As Short
            Dim ic1 As Short
            Dim c2 As Short
            Dim ic2 As Short
            Dim c3 As Short
            Dim ic3 As Short
            Mat_raz(coef, 0)
            ' A case key gives 1 on that case, a user combination reads its stored coefficients,
            ' and Base 0 leaves all coefficients at 0.
            Select Case Base
                Case Is < -1000
                    k = -Base - 1000
                    coef(k) = 1
                Case Is < 0
                    ' combinaison manuelle
                    CBU_Get_CoefsMat(-Base, coef)
                Case 0
                Case Is > 0
                    k = Base
                    If PERM_AreExclusive Then
                        If permID > 0 Then
                            nuCas = PermId_2_CaseId(permID)
                            coef(nuCas) = CmbAuto(k).PERMcoef
                        End If
                    Else
                        For nuCas = 1 To nbcas
                            coefCas = 0
                            Select Case nat(nuCas)
                                Case e_CaseType.PERM
                                    coefCas = CmbAuto(k).PERMcoef
                            End Select
                            coef(nuCas) = coefCas
                        Next
                    End If

                    ' A rank of 0 means the family is unused, and it is skipped.
                    If acciID > 0 Then
                        nuCas = AcciId_2_CaseId(acciID)
                        coef(nuCas) = XCoef(CmbAuto(k).NAcoef) * qPSI(nuCas, CmbAuto(k).NApsi)
                    End If
                    If snowID > 0 Then
                        nuCas = SnowId_2_CaseId(snowID)
                        coef(nuCas) = XCoef(CmbAuto(k).SNOWcoef) * qPSI(nuCas, CmbAuto(k).SNOWpsi)

                    End If
                    If windID > 0 Then
                        nuCas = WindId_2_CaseId(windID)
                        coef(nuCas) = CmbAuto(k).WINDcoef * qPSI(nuCas, CmbAuto(k).WINDpsi)

                    End If
                    If tempID > 0 Then
                        nuCas = TempId_2_CaseId(tempID)
                        coef(nuCas) = CmbAuto(k).TEMPcoef * qPSI(nuCas, CmbAuto(k).TEMPpsi) * TempSgn
                    End If
                    If LiveCmb > 0 Then

                        CmbAUTO_GetCoefXX(LiveCmb, coef, CmbAuto(k).XXcoef, CmbAuto(k).XXpsi)
                    End If
                    ' Example: Newmark 462 decodes to slot 2 at -1, slot 1 at +0.3 and slot 3 at
                    ' -0.3.
                    If Newmark > 0 Then
                        CmbNewmark_Décode(Newmark, c1, ic1, c2, ic2, c3, ic3)
                        If c1 > 0 Then
                            nuCas = NuCasSismiq(c1)
                            coef(nuCas) = ic1
                        End If
                        If c2 > 0 Then
                            nuCas = NuCasSismiq(c2)
                            coef(nuCas) = ic2 * 0.3
                        End If
                        If c3 > 0 Then
                            nuCas = NuCasSismiq(c3)
                            coef(nuCas) = ic3 * 0.3
                        End If
                    End If


            End Select

        End Sub
        ''' <summary>
        ''' Returns the combination's label: the case title, or the case name when the title is
        ''' empty; the user combination's label; or, for a record, its coefficient list through
        ''' LstCoef_CmbLibellé for node nunoe. The result goes through ChgComma.
        ''' </summary>
        Public Function Detail(Optional ByVal nunoe As Short = 0) As String
            Dim CoefAll() As Single
            Dim k As Short
            Dim ligne As String
            ReDim CoefAll(80)
            Select Case Base
                Case Is < -1000
                    k = -Base - 1000
                    ligne = tcas(k)
                    If ligne = "" Then
                        ligne = ncas(k)
                    End If
                Case Is < 0
                    ligne = CBU_libellé(-Base, False)
                Case Is > 0
                    GetCoef(CoefAll)
                    ligne = LstCoef_CmbLibellé(CoefAll, nunoe)
                Case Else
                    ligne = ""
            End Select
            Return ChgComma(ligne, "", "", "", "", "", "")
        End Function
        Public Base As Short
        Public permID As Byte
        Public snowID As Byte
        Public acciID As Byte
        Public windID As Byte
        Public tempID As Byte
        ''' <summary>
        ''' Sign applied to the temperature term, +1 or -1 as chosen by Val2CmbAutoVal.
        ''' </summary>
        Public TempSgn As Short
        ''' <summary>
        ''' Exploitation combination number from cmbExpl_GenAuto; 0 means none.
        ''' </summary>
        Public LiveCmb As Integer
        ''' <summary>
        ''' Newmark code from CmbNewmark_Encode; 0 means none.
        ''' </summary>
        Public Newmark As Short
        Public Name As String

    End Structure
    ''' <summary>
    ''' Per-family extremes of one value vector, as computed by Val2CmbAutoVal. Each Min or Max
    ''' field holds a value and each Id its rank within the family, starting at 1; a family without
    ''' cases keeps 0 in both.
    ''' </summary>
    Public Structure t_CmbAutoValeurs
        ''' <summary>
        ''' Sum of the values of the permanent cases when they are cumulative.
        ''' </summary>
        Public cp As Single

        Public PermMin As Single
        Public PermMinId As Short
        Public PermMax As Single
        Public PermMaxId As Short
        Public SnowMin As Single
        Public SnowMinId As Short
        Public SnowMax As Single
        Public SnowMaxId As Short
        Public AccidentMin As Single
        Public AccidentMinId As Short
        Public AccidentMax As Single
        Public AccidentMaxId As Short
        Public WindMin As Single
        Public WindMinId As Short
        Public WindMax As Single
        Public WindMaxId As Short
        Public TempMin As Single
        Public TempMinId As Short
        ''' <summary>
        ''' Sign that produced the temperature extreme; the value itself is stored without this sign
        ''' applied.
        ''' </summary>
        Public TempMinSign As Short
        Public TempMax As Single
        Public TempMaxId As Short
        Public TempMaxSign As Short

        ''' <summary>
        ''' Extremes over single PR, EX2 and EX1 cases, with the rank of the case reaching each.
        ''' </summary>
        Public X1min As Single
        Public nuX1min As Short
        Public X1max As Single
        Public nuX1max As Short
        ''' <summary>
        ''' Extremes of the exploitation and Newmark combinations, with the combination number (XX)
        ''' or code (NW) that reaches each.
        ''' </summary>
        Public XXmin As Single
        Public nuXXmin As Short
        Public XXmax As Single
        Public nuXXmax As Short
        Public NWmin As Single
        Public nuNWmin As Short
        Public NWmax As Single
        Public nuNWmax As Short

    End Structure

    ''' <summary>
    ''' Size of the name registry used by Cmb_EmpileNom; entries start at 1.
    ''' </summary>
    Public Const MAXPILCMB As Short = 1000
    ''' <summary>
    ''' Count of registered keys; PilCmb_Num and PilCmb_Nom hold each key and its name at the same
    ''' index.
    ''' </summary>
    Public PilCmb_Nb As Short
    Public PilCmb_Num(MAXPILCMB) As t_NewNuCmb
    Public PilCmb_Nom(MAXPILCMB) As String
    ''' <summary>
    ''' Report switches read and saved by CmbAuto_GcfgEDCM and CmbAuto_WcfgEDCM; the EDCM ones are
    ''' Short and are tested as non-zero.
    ''' </summary>
    Public EDM_CmbAuto_Files As Boolean
    Public EDM_CmbAuto_Calcul As Boolean
    Public EDCM_CmbAuto_BARcb As Short ' Boolean
    Public EDCM_CmbAuto_BARcm As Short ' Boolean
    Public EDCM_CmbAuto_BARba As Short ' Boolean
    Public EDCM_CmbAuto_DEPt As Short ' Boolean
    Public EDCM_CmbAuto_DEPv As Short ' Boolean
    Public EDCM_CmbAuto_DEPs As Short ' Boolean
    Public EDCM_CmbAuto_Sismiq As Short ' Boolean
    Public EDCM_CmbUser As Short
    Public EDCM_CmbAuto_Expl As Short ' Boolean
    Public EDCM_CmbAuto_Newmark As Short ' Boolean
    Public EDCM_CmbNotas As Short
    Public EDCM_CmbAuto_MaxCol As Short ' Boolean
    Public EDCM_CmbAuto_Num As Short ' Boolean

    ''' <summary>
    ''' Column state of the RTF tables. Each col field says whether a column is wanted, and each
    ''' nucol field receives its column number from RTFtab_inicol, with 0 meaning not created.
    ''' RaZ_col_gosub clears them all.
    ''' </summary>
    Private colPERM As Boolean
    Private nucolPERM As Short

    Private colSNOW As Boolean
    Private nucolSNOW As Short

    Private colNA As Boolean
    Private nucolNA As Short

    Private colWIND As Boolean
    Private nucolWIND As Short

    Private colTEMP As Boolean

    Private colXX As Boolean
    Private nucolXX As Short

    Private colNW As Boolean
    Private nucolNW As Short

    Private colBARcm As Boolean
    Private nucolBARcm As Short

    Private colBARcb As Boolean
    Private nucolBARcb As Short

    Private colBARba As Boolean
    Private nucolBARba As Short

    Private colDEPv As Boolean
    Private nucolDEPv As Short

    Private colDEPt As Boolean
    Private nucolDEPt As Short

    Private colDEPe As Boolean
    Private nucolDEPe As Short

    Private colDEPs As Boolean
    Private nucolDEPs As Short

    Private nucolTEMP As Short

    ''' <summary>
    ''' Parsed automatic records; CmbAuto_ChargerFichier fills entries 1 to nbCmbAuto.
    ''' </summary>
    Public CmbAuto(MAX_CMB_AUTO) As t_CmbAutoBase

    ''' <summary>
    ''' Paths of the loaded .CBA files, entries 1 to nbFicCmbAuto; a record's nufic indexes this
    ''' array.
    ''' </summary>
    Public FicCmbAuto(MAX_FIC_CMB_AUTO) As String
    Public nbCmbAuto As Short
    Public nbFicCmbAuto As Short

    ''' <summary>
    ''' The arrays below are sized from this value once, when the module initializes. Changing it
    ''' later does not resize them, but it does change the limit NewCmbStack_add tests.
    ''' </summary>
    Public NewCmbStack_UBound As Short = 4800
    ''' <summary>
    ''' Number of distinct codes in CmbCodeslist; CmbCodesIndex holds the naming counter of each
    ''' code.
    ''' </summary>
    Public CmbCodesCount As Short
    Public CmbCodesIndex(NewCmbStack_UBound) As Short
    Public CmbCodeslist(NewCmbStack_UBound) As String
    ''' <summary>
    ''' Table limits of 255 records and 20 files; several list readers also use the literal 20.
    ''' </summary>
    Public Const MAX_CMB_AUTO As Short = 255
    Public Const MAX_FIC_CMB_AUTO As Short = 20

    Public PERM_AreExclusive As Boolean = True ' EC: une seule verion de cylcle de permanent par combinaison

    ''' <summary>
    ''' Keys registered by NewCmbStack_add, with their names in the Name field, entries 1 to
    ''' NewCmbStack_Nb.
    ''' </summary>
    Public NewCmbStack_Nb As Short
    Public NewCmbStack(NewCmbStack_UBound) As t_NewNuCmb
    Public NewCmbStack_TypMax(NewCmbStack_UBound) As String

    ''' <summary>
    ''' Set when the stack first overflows, so its message is shown once.
    ''' </summary>
    Public NewCmbStack_OutOfLimit As Boolean
End Module
