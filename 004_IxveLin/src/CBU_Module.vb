' Keeps the load combinations: names in ncmb, storage flags in cmb_tab, and coefficients in a
' random-access scratch file where combination n, case c is record (n-1)*80+c, with nbcmb as the
' live count. Combinations are appended by assistant scripts expanded through GenerCombJoker, by
' saved text blocks read with CBU_InputFile, by interactive commands and by rule-based generators,
' each raising nbcmb before or while it writes coefficients. CombCoefs is a one-combination cache
' tagged by CmbCoefs_NuCmb, so it is filled with CBU_Get_Coefs before reading and written back
' with CBU_Set_Coefs after changes. Deletion goes through CBU_Supprimer, which shifts later
' entries down, which is why deleting loops run from the top index down. ini_nuficcmb opens the
' scratch file and zeroes the count, and must run before any coefficient access.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports RTFENGINECOMLib

Module CBU_Module
	
	'--- Combinaisons ------------------------------------------------------
	'------- Procedures
	'          Procedures utilisateur
	'            cmdGCMB
	'            LoadCmb
	'            LoadAssCmb
	'            SauverFicCmb
	'            OuvreFicCMB
	'            OuvreFicMLC
	'          Procedures de génération des combinaisons
	'            GenerCombJoker
	'          Procedures de manip sur les combinaisons
	'            CBU_Set_Coefs
	'            CBU_Get_Coefs
	'            CBU_Ini_Coefs
	'            CBU_Raz_Coefs
	'            CBU_Supprimer
	'            CBU_libellé
	'            affcomb
	'            cmdCMB
	'            Qnucmb
	'            Qnucas
	'            RechNucas
	'            ini_nuficcmb
	'            tricmb
	'            NomDebutCmb
	'
	'============================================================
	Public Const MAXCMB As Short = 998
    '-----------------------------
	'------- Structures 
	'
    Public Structure t_cmb_tab
        ''' <summary>
        ''' Seven storage flags, set by the /BAR.* and /DEP.* directives in GenerCombJoker and by
        ''' the CMB_MAT and CMB_DEP lines of saved files; tricmb ORs them into a surviving
        ''' duplicate, CBU_ComparFlags looks for any flag shared with another set, and editRDMcmb
        ''' lists combinations per flag.
        ''' </summary>
        Dim BARcm As Boolean
		Dim BARba As Boolean
		Dim BARcb As Boolean
		Dim DEPv As Boolean
		Dim DEPt As Boolean
		Dim DEPe As Boolean
		Dim DEPs As Boolean
        ''' <summary>
        ''' Display colour, reset to vbBlack by CBU_Raz_flags and saved as the ninth value of the
        ''' CMB_FLAGS block.
        ''' </summary>
        Dim Color As Integer
        ''' <summary>
        ''' When set, CBU_isELU judges the combination by its name prefix instead of BARcm,
        ''' CBU_IndexByNames sorts it by its bare name, and CBU_Remove_CopiedFromAuto deletes it.
        ''' </summary>
        Dim CopiedFromAuto As Boolean
    End Structure
	'------- Variables
	'
	Public cmb_tab(998) As t_cmb_tab
	''' <summary>
	''' Only slots 1..nbcmb are live; NomDebutCmb and the suffix scans read a name as a letter
	''' prefix followed by a number, such as RDM07.
	''' </summary>
	Public ncmb(998) As String 'nom de la combinaison (=vide si emptylevel au cours du traitement)
	Public NomCmbDef As String
	''' <summary>
	''' Only selec_tmp is read in this module, as the selection used by CBU_NomsIndicés and
	''' CBU_DernierIndice.
	''' </summary>
	Public cmb_cmn(998) As t_cmn
	'
	Public CmbCoefs_NuCmb As Short
	''' <summary>
	''' File number of the random-access coefficient store opened by ini_nuficcmb; every coefficient
	''' read and write goes through it.
	''' </summary>
	Public nuficcmb As Short
	''' <summary>
	''' Live combination count, capped by MAXCMB; appending code checks it against MAXCMB before
	''' raising it.
	''' </summary>
	Public nbcmb As Short
	''' <summary>
	''' When nonzero, each loaded or saved combination file is passed to saveder.
	''' </summary>
	Public MnuDer_FicCmb As Short
	'
    Public Table_NuCasConco As Integer
    ''' <summary>
    ''' Last case and combination numbers resolved by the TabName_Extrac functions, reused when a
    ''' table name yields none.
    ''' </summary>
    Public Table_NuCmbConco As Integer

    ''' <summary>
    ''' When set, CmbRDM_recup_CmbAuto refuses to run.
    ''' </summary>
    Public Cmb_LiaAuto As Boolean

    Public Const ListLibCasStd$ = "CP|NN|NA|VGS|VGD|VDS|VDD|VPS|VPD"
	'
	'------- Tableaux
	'
	Public CombCoefs(100) As Single 'coefficients de la combinaison
	
	'
	'
	'=================================================================================
	'============================= Chargement d'une combinaison perso ================
	'=================================================================================
    Public Sub LoadCmb(ByRef f As String, Optional ByRef AffMsgBox As Boolean = False)
        ' Dispatches on the file extension: .MLC assistant scripts, .CBA automatic-combination
        ' files, .ML_CMB saved combination blocks; any other extension does nothing.
        Select Case True
            Case StrRight(f, ".MLC", False)
                LoadAssCmb(f, AffMsgBox)
            Case StrRight(f, ".CBA", False)
                CmbAuto_ChargerFichier(f, 0)
            Case StrRight(f, ".ML_CMB", False)
                LoadFicCmb(f, AffMsgBox)
        End Select
    End Sub
    '
    Sub OuvreFicCMB()
        ' Under a running macro the file name comes from the macro input instead of a dialog, and
        ' only names picked interactively are recorded with his.
        Dim fic As String
        If macrorun() Then
            fic = MacroSaisieNomFic("")
        Else
            fic = Main_ShowOpen("Fichiers de combinaisons perso|*.ML_CMB", "ML_CMB", "Fichiers de combinaisons perso", "", dSTANDARD, "", False, True)
        End If
        '
        If fic > "" Then
            If Not macrorun() Then his(fic, False, False)
			LoadFicCmb(fic, False)
        End If
    End Sub
    '
	Sub OuvreFicMLC()
        ' Same flow as OuvreFicCMB, but for .MLC assistant scripts handed to LoadAssCmb.
        Dim fic As String
		If macrorun() = True Then
			fic = MacroSaisieNomFic("")
		Else
            fic = Main_ShowOpen("Assistants de combinaisons|*.MLC", "MLC", "Assistants de Combinaisons", "", dSTANDARD, "", False, True)
		End If
		'
		If fic > "" Then
            If Not macrorun() Then his(fic, False, False)
			LoadAssCmb(fic, False)
		End If
    End Sub
    '
    Public Sub LoadAssCmb(ByVal fcmb As String, Optional ByRef AffMsgBox As Boolean = False)
        ' Runs an assistant script line by line, either applying a directive or generating
        ' combinations, then optionally sweeps duplicates and reports how many were created. flags
        ' is shared by every generation line, so a /BAR.* or /DEP.* directive stays in force for
        ' all later lines until another one changes it.
        Dim flags As t_cmb_tab
        Dim arret As Boolean
        ' Marks, by case number, the cases named by the patterns of /SUP_DOUBL lines.
        Dim ExistJoker(80) As Boolean
        Dim SupprDoublons As Boolean
        ' Keeps the original wzz values so they can be put back after the duplicate sweep.
        Dim ordres(80) As Short
        
        ' A bare file name without a drive or folder separator is resolved through
        ' FichierDossiers.
        If InStr(fcmb, ":") = 0 And InStr(fcmb, "\") = 0 Then
			fcmb = FichierDossiers(fcmb, False, True, True)
		End If
		'
		If FichierExiste(fcmb, True) = True Then
			'
			Dim nbcmb0 As Short = nbcmb
			' The wait cursor is set, and later reset, only when the cursor was the default, so a
			' caller that already shows a wait cursor keeps it.
			Dim xc As Cursor = MainForm.Cursor
			If xc.Equals(Cursors.Default) Then SetCurrentCursor((Cursors.WaitCursor))
			'
            autosav("Chargement de l'assistant de combinaison " & fcmb, "", "", "")
            his("' Nom générique des combinaisons:" & NomCmbDef, False, False)
			'
			Dim nbcmb1 As Short = nbcmb
			Dim nf As Short = FreeFile()
			FileOpen(nf, fcmb, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
			'
            Dim w1, w2 As String
			Dim nu0, j, nu As Short
			Dim nbcas_existPas As Boolean
			'
			Do While EOF(nf) <> True
                ' Each line is either a directive (/test_NoExistCas:, /DEL:, /SUP_DOUBL) or a
                ' generation line; empty lines are skipped.
                w1 = LineInput(nf)
                ' /test_NoExistCas: aborts the rest of the script with a message when no case name
                ' matches the given pattern.
                w2 = "/test_NoExistCas:"
                If wStrLeft(w1, w2) Then
                    nbcas_existPas = True
                    For j = 1 To nbcas
                        If CompJoker(w1, ncas(j)) Then
                            nbcas_existPas = False
                            Exit For
                        End If
                    Next j
                    If nbcas_existPas Then
                        MsgBox("Il n'existe aucun chargement " & w1)
                        Exit Do
                    End If
                    '-----------------------
                Else
                    ' /DEL: deletes every combination whose name matches, compared in upper case;
                    ' the loop runs downward because CBU_Supprimer moves later combinations into
                    ' the freed slot.
                    w2 = "/DEL:"
                    If wStrLeft(w1, w2) Then
                        If w1 > "" Then
                            For j = nbcmb To 1 Step -1
                                If CompJoker(UCase(w1), UCase(ncmb(j))) Then
                                    CBU_Supprimer(j)
                                End If
                            Next
                            ' Moving the baseline to the count after deletion keeps deleted
                            ' combinations from lowering the created count reported at the end.
                            nbcmb1 = nbcmb
						End If
                        '------------------
                    Else
                        ' /SUP_DOUBL turns on the duplicate sweep after loading, and the cases its
                        ' patterns match are remembered in ExistJoker.
                        w2 = "/SUP_DOUBL"
                        If wStrLeft(w1, w2) Then
                            SupprDoublons = True
                            '----------- repérage des jokers
                            nu0 = 0
                            ' After TRAITLIGNE the loop reads the line's tokens from xi and xac.
                            TRAITLIGNE(w1, nu0)
                            For nu = 1 To xi
                                For j = 1 To nbcas
                                    If CompJoker(xac(nu), ncas(j)) Then
                                        ExistJoker(j) = True
                                    End If
                                Next
                            Next nu
                            '------------------
                        ElseIf w1 > "" Then
                            ' A generation line is parsed and expanded by GenerCombJoker; arret
                            ' comes back set when MAXCMB would be exceeded, and that ends the
                            ' script.
                            nu0 = 0
                            TRAITLIGNE(w1, nu0)
                            GenerCombJoker(arret, flags, fcmb)
                            If arret = True Then
                                Exit Do
                            End If
                        End If
                    End If
                End If
            Loop 'eof
			FileClose(nf)
			'
            If MnuDer_FicCmb Then Call saveder(fcmb)
			'
			If SupprDoublons Then
				' During the sweep, a case named on /SUP_DOUBL whose wzz is 0 is given -1, so
				' tricmb does not delete or zero it like the other wzz-0 cases; the saved values
				' are restored right after.
				For j = 1 To nbcas
                    ordres(j) = wzz(j)
                    If wzz(j) = 0 And ExistJoker(j) Then
                        wzz(j) = -1
                    End If
                Next j
                ' Duplicates are only sought from the count held when loading began, while
                ' tricmb's first and last passes still scan every combination.
                tricmb(nbcmb0 + 1)
                For j = 1 To nbcas
                    wzz(j) = ordres(j)
                Next j
            End If
            '-----------------------------------------
            w1 = CStr(nbcmb - nbcmb1) & " combinaisons perso créées"
            MainMESSAGE(w1, False)
            If AffMsgBox = True And macrorun() = False Then
                MsgBox(w1)
			End If
            If xc.Equals(Cursors.Default) Then SetCurrentCursor((Cursors.Default))
            MainForm.refreshmnu()
		End If
		'
	End Sub
    '
	Public Sub GenerCombJoker(ByRef arret As Boolean, ByRef flags As t_cmb_tab, Optional ByRef nomFicCmb As String = "")
        ' Interprets one parsed line. A single token is a flag directive or, when it starts with
        ' an uppercase letter A to Z, the new generic name NomCmbDef. More tokens are read as
        ' case/coefficient pairs building one new combination, which each wildcard pattern
        ' multiplies into one combination per matching case.
        Dim existCas As Boolean
        Dim ExistJoker As Boolean
		Dim ferrlect, nucas_joker, l, l0 As Short
		Dim nu, nu0_jok, nu0_joker, K0_jok, L0_jok As Short
		Dim nbcmb0_jok, nbcmbMax_joker, nbcmbJoker, nucmb_Joker As Short
		Dim coef, val_coef As Single
		Dim car As String
		'
        Select Case xi
            Case 1
                'Affectation des flags de stockage --------------
                Select Case True
                    ' Tokens starting with /version are ignored; other tokens starting with / set
                    ' or clear flags, and unknown ones change nothing.
                    Case StrLeft(xac(1), "/version", False) 'Evite pb Traitcas+Traitcmb
                    Case Left(xac(1), 1) = "/"
                        Select Case UCase(Mid(xac(1), 2))
                            Case "BAR.CM" : flags.BARcm = True
                            Case "BAR.NO_CM" : flags.BARcm = False
                            Case "BAR.CB" : flags.BARcb = True
                            Case "BAR.NO_CB" : flags.BARcb = False
                            Case "BAR.BA" : flags.BARba = True
                            Case "BAR.NO_BA" : flags.BARba = False
                            Case "BAR.TOUT" : flags.BARcm = True : flags.BARcb = True : flags.BARba = True
                            Case "BAR.NO_TOUT" : flags.BARcm = False : flags.BARcb = False : flags.BARba = False
                            '------------------------------
                            Case "DEP.E" : flags.DEPe = True
                            Case "DEP.NO_E" : flags.DEPe = False
                            Case "DEP.T" : flags.DEPt = True
                            Case "DEP.NO_T" : flags.DEPt = False
                            Case "DEP.V" : flags.DEPv = True
                            Case "DEP.NO_V" : flags.DEPv = False
                            Case "DEP.S" : flags.DEPs = True
                            Case "DEP.NO_S" : flags.DEPs = False
                            ' DEP.TOUT sets only T and V, while DEP.NO_TOUT clears all four.
                            Case "DEP.TOUT" : flags.DEPt = True : flags.DEPv = True
                            Case "DEP.NO_TOUT" : flags.DEPt = False : flags.DEPv = False : flags.DEPe = False : flags.DEPs = False
                        End Select
                    Case Else
                        ' ferrlect starts true and is cleared when the first character lies
                        ' outside A to Z, so for example 'cmb' or '1X' leave NomCmbDef unchanged
                        ' while 'ELU' becomes the generic name.
                        ferrlect = -1
                        car = Left(xac(1), 1)
                        If (car < "A") Or ("Z" < car) Then ferrlect = 0
                        If ferrlect Then NomCmbDef = xac(1)
                End Select
            Case Is > 1
                Dim xd As Short
                Dim cas As String
                Dim nomJ As String
                Dim indmin As Short
                'Recup indice max -----------------------
                indmin = 0
                ' indmin ends as the largest numeric suffix among names starting with NomCmbDef;
                ' with NomCmbDef 'C' and existing C3 and C11 it becomes 11, so new combinations
                ' are named C12, C13 and so on.
                l = Len(NomCmbDef)
                If l > 0 Then 'si une cam a été créé en macro, son nom générique est vide
                    For nu0_jok = 1 To nbcmb
                        If StrLeft(ncmb(nu0_jok), NomCmbDef, False) Then
                            xd = Val(Mid(ncmb(nu0_jok), l + 1))
                            If xd > indmin Then indmin = xd
                        End If
                    Next nu0_jok
                End If
                '----------------------------------------
                l0 = nbcmb
                For nu0_jok = nbcmb + 1 To MAXCMB
                    CBU_Raz_Coefs(nu0_jok)
                Next
                nbcmb = l0
                ' Pending combinations occupy nbcmb0_jok..nbcmbMax_joker; the line starts with
                ' one, and each wildcard match after the first adds copies of all pending ones.
                nbcmb0_jok = nbcmb + 1
                nbcmbMax_joker = nbcmb0_jok
                ExistJoker = False
                arret = False
                For nu = 1 To xi Step 2
                    ' Tokens come in pairs: a case name or pattern at the odd position and its
                    ' coefficient at the next one.
                    nomJ = xac(nu)
                    coef = xad(nu + 1)
                    'Détermination du type de comparateur --
                    If wStrLeft(nomJ, "<") Then
                        ' A leading '<' marks a case that may be absent: an unknown plain name
                        ' with it is skipped, while one without it abandons the generation.
                        existCas = True
                    Else
                        existCas = False
                    End If
                    '--------------------------------------
                    nucas_joker = InStr(nomJ, "*") + InStr(nomJ, "?") + InStr(nomJ, "#")
                    If nucas_joker = 0 Then
                        ' A plain name sets its coefficient in every pending combination.
                        nu0_joker = RechNucas(nomJ, 1)
                        If nu0_joker > 0 Then
                            For nu0_jok = nbcmb0_jok To nbcmbMax_joker
                                CBU_Set_1Coef(nu0_jok, nu0_joker, coef)
                                DonModif(-1)
                            Next
                        Else
                            ExistJoker = Not (existCas)
                        End If
                    Else
                        '
                        K0_jok = 0
                        ' For a pattern, the first matching case K0_jok receives the coefficient
                        ' in the pending combinations; each further match copies every pending
                        ' combination past the range end and moves the coefficient from K0_jok to
                        ' that case. Example: 'G 1.35 Q* 1.5' with cases Q1, Q2, Q3 yields three
                        ' combinations, 1.35*G with 1.5 times Q1, Q2 and Q3 in turn; a later
                        ' pattern would multiply all three again.
                        nbcmbJoker = 0
                        For nu0_joker = 1 To nbcas
                            If CompJoker(nomJ, ncas(nu0_joker)) Then
                                If K0_jok = 0 Then
                                    K0_jok = nu0_joker
                                    For nu0_jok = nbcmb0_jok To nbcmbMax_joker
                                        CBU_Set_1Coef(nu0_jok, nu0_joker, coef)
                                        DonModif(-1)
                                    Next
                                Else
                                    For L0_jok = nbcmb0_jok To nbcmbMax_joker
                                        nbcmbJoker = nbcmbJoker + 1
                                        ' Copies are numbered after the current range end;
                                        ' nbcmbMax_joker only advances once the whole pattern is
                                        ' done, so every further match copies the same original
                                        ' range.
                                        nucmb_Joker = nbcmbJoker + nbcmbMax_joker
                                        ' Going past MAXCMB stops the generation and tells the
                                        ' caller through arret.
                                        If nucmb_Joker > MAXCMB Then
                                            MsgBox("Nombre maximum de combinaisons perso atteint", MsgBoxStyle.Critical)
                                            arret = True
                                            Exit For
                                        End If
                                        For nucas_joker = 1 To nbcas
                                            CBU_Get_1Coef(L0_jok, nucas_joker, val_coef)
                                            CBU_Set_1Coef(nucmb_Joker, nucas_joker, val_coef)
                                        Next nucas_joker
                                        CBU_Set_1Coef(nucmb_Joker, K0_jok, 0)
                                        CBU_Set_1Coef(nucmb_Joker, nu0_joker, coef)
                                        DonModif(-1)
                                    Next L0_jok
                                    '
                                    If arret Then Exit For
                                End If
                            End If
                        Next nu0_joker
                        ' A pattern that matches no case is treated like an unknown name and ends
                        ' the pair loop.
                        If K0_jok = 0 Then
                            ExistJoker = True
                        End If
                        nbcmbMax_joker = nbcmbMax_joker + nbcmbJoker
                    End If
                    If ExistJoker Then Exit For
                Next nu 'for Nu=1 To nj Step 2
                '
                nbcmbMax_joker = mini(nbcmbMax_joker, MAXCMB)
                '-----------------------------------------------
                '---- Nom de la combinaison et message ---------
                '
                For nu0_jok = nbcmb + 1 To nbcmbMax_joker
                    ' Each new combination gets the next suffix after the generic name and the
                    ' flags current at this line.
                    indmin = indmin + 1
                    ncmb(nu0_jok) = NomCmbDef & CStr(indmin)
                    '-------------------------------------
                    cmb_tab(nu0_jok) = flags
                Next
                cas = CStr(nbcmbMax_joker - nbcmb) & " combinaisons générées"
                MainMESSAGE(cas, False)
                defaut = ""
                ' The count only grows when every name resolved; otherwise the names, flags and
                ' coefficients just written stay outside the live range.
                If ExistJoker = False Then
                    nbcmb = nbcmbMax_joker
                End If
        End Select
        '----------------
    End Sub
    '
	Public Sub CBU_Get_Coefs(ByVal nucmb As Integer)
		' CmbCoefs_NuCmb records which combination CombCoefs holds, so the file is read only when
		' another number is asked for; values written with CBU_Set_1Coef for that same combination
		' show in CombCoefs only after a different one has been loaded. An index outside 1..nbcmb
		' loads zeros.
		If CmbCoefs_NuCmb <> nucmb Then
			CBU_Get_CoefsMat(nucmb, CombCoefs)
		End If
		CmbCoefs_NuCmb = nucmb
	End Sub
	'
	Public Function CBU_Get_1Coef(ByVal nucmb As Integer, ByRef nucas As Short, Optional ByRef coef As Single = 0) As Single
        ' Combination n, case c is record (n-1)*80+c; combination 3, case 5 is record 165. A
        ' record past the end of the file reads as 0.
        Try
            FileGet(nuficcmb, coef, ((nucmb - 1) * 80) + nucas)
        Catch ex As System.IO.EndOfStreamException
            coef = 0
        End Try
        Return coef
    End Function
    '
	Public Sub CBU_Set_1Coef(ByRef nucmb As Short, ByRef nucas As Short, ByRef coef As Single)
		' Same record layout as CBU_Get_1Coef; the slot is not range-checked here and CombCoefs is
		' not updated.
		FilePut(nuficcmb, coef, ((nucmb - 1) * 80) + nucas)
    End Sub
    '
    Public Sub CBU_Get_CoefsMat(ByVal nucmb As Integer, ByRef coef() As Single)
        Dim j As Short
		' Only live combinations are read from the file, other numbers give zeros; entries above
		' nbcas are zeroed up to 80, so the target array needs bounds up to 80.
		If 0 < nucmb And nucmb <= nbcmb Then
            For j = 1 To nbcas
                CBU_Get_1Coef(nucmb, j, coef(j))
            Next
        Else
            For j = 1 To nbcas
                coef(j) = 0
            Next
        End If
        For j = nbcas + 1 To 80
            coef(j) = 0
        Next
    End Sub
    '
	Public Sub CBU_Ini_Coefs()
        ' Clears the cache array without changing CmbCoefs_NuCmb, so the caller must write it
        ' back, as CBU_Raz_Coefs does, to keep cache and file in step.
        Dim j As Short
        For j = 1 To 80
            CombCoefs(j) = 0
        Next
    End Sub
    '
    Public Sub CBU_Raz_Coefs(ByRef nucmb As Short)
        ' Zeroes a combination in the file through the cache; with nucmb equal to 0 or nbcmb+1
        ' this appends a new empty combination.
        CBU_Ini_Coefs()
		CBU_Set_Coefs(nucmb)
    End Sub
	'
	Public Sub CBU_Set_Coefs(ByRef nucmb As Short)
		' After writing, the cache is tagged with nucmb, which holds because the file now matches
		' CombCoefs.
		CBU_Set_CoefsMat(nucmb, CombCoefs)
		CmbCoefs_NuCmb = nucmb
    End Sub
    '
    Public Sub CBU_Set_CoefsMat(ByRef nucmb As Short, ByRef coef() As Single)
        Dim j As Short
        ' Accepts 0..nbcmb+1: 0 and nbcmb+1 append and raise nbcmb, and 0 is replaced through
        ' ByRef by the new number; other indexes are ignored without notice. All 80 case records
        ' are written, zeros above nbcas.
        If 0 <= nucmb And nucmb <= nbcmb + 1 Then
            If (nucmb = 0) Or (nucmb = nbcmb + 1) Then
                nbcmb = nbcmb + 1
                If nucmb = 0 Then nucmb = nbcmb
            End If
            For j = 1 To nbcas
                CBU_Set_1Coef(nucmb, j, coef(j))
            Next
            For j = nbcas + 1 To 80
                CBU_Set_1Coef(nucmb, j, 0)
            Next
        End If
	End Sub
    '
    Public Function CBU_GetFreeNu(ByRef code As String, Optional ByRef aff_msg As Boolean = True) As Short
        ' Returns 0, with an optional message, once MAXCMB is reached; otherwise appends an empty,
        ' unflagged combination named code and returns its number. nbcmb is raised first, so
        ' CBU_Raz_Coefs sees an existing index and does not append again.
        If nbcmb >= MAXCMB Then
            If aff_msg Then
                MsgBox(msgout(-290, "X", "", ""))
            End If
        Else
            nbcmb = nbcmb + 1
            CBU_GetFreeNu = nbcmb
            '
            ncmb(CBU_GetFreeNu) = code
            CBU_Raz_Coefs(CBU_GetFreeNu)
            CBU_Raz_flags(CBU_GetFreeNu)
        End If
    End Function
    '
	'Pour l'intégration LstCas en spécifiant la liaison associée
	'répercute les modifs de REA ou EFF dans cette liaison
	Public Sub LstCoef_AddSEImaj(ByRef w As String, ByVal nucas As Short, ByVal nunoe As Short)
		'nunoe = 0 --> Pas de priorité particulière sur une liaison ou un appui
		Dim nunoe_NucmbAuto As String = ""
		
		' nunoe 1..nbnoe asks SEI_majREA, -1 asks SEI_majEFF, and any other value adds nothing; a
		' filled nunoe_NucmbAuto is appended to the case name in brackets.
		Select Case nunoe
			Case 1 To nbnoe
				SEI_majREA(nucas, nunoe, nunoe_NucmbAuto)
			Case -1
				SEI_majEFF(nucas, -1, nunoe_NucmbAuto)
        End Select
        If nunoe_NucmbAuto > "" Then
            w = w & "[" & nunoe_NucmbAuto & "]"
        End If
    End Sub
	'nunoe = 0 --> Pas de priorité particulière sur une liaison ou un appui
	Function LstCoef_CmbLibellé(ByVal Ccoef() As Single, Optional ByVal nunoe As Short = 0) As String
			Dim a As Single
			Dim k, l, m, n, icas, ibloc As Short
            Dim NomCas, NomBloc, NomCasAuto As String
            Dim nbExt_auto, ExtCasNum_auto As Short
            Dim lstnuext_auto(), lstnuint_auto() As Short

            ' Builds a readable formula; with G permanent, coefficients G=1.35, Q1=1.5, Q2=1.5
            ' give '1.35*G+1.5*(Q1+Q2)', and G=1, W=-1 give 'G-W'.
            LstCoef_CmbLibellé = ""
            ' Works on a local copy: a ByVal array still shares its elements, and the grouping
            ' below zeroes coefficients as they are used.
            Dim coef(80) As Single
            For l = 1 To nbcas
                coef(l) = Ccoef(l)
            Next l
            Dim nucas(80) As Short
            ' Output order: permanent cases in index order, then the other cases except RDM by
            ' decreasing absolute coefficient, then RDM cases the same way; each sorted list is
            ' read back from its last entry.
            m = 0
            For l = 1 To nbcas
                If nat(l) = e_CaseType.PERM Then
                    m = m + 1
                    nucas(m) = l
                End If
            Next l
            Dim TRI_nulca(80) As Short
            Dim TRI_sortco(80) As Single
            n = 0
            For l = 1 To nbcas
                If (nat(l) <> e_CaseType.PERM) And (nat(l) <> e_CaseType.RDM) Then
                    n = n + 1
                    TRI_nulca(n) = l
                    TRI_sortco(n) = Math.Abs(coef(l))
                End If
            Next l
            tribul(n, TRI_sortco, TRI_nulca, False, 0)
            For l = n To 1 Step -1
                m = m + 1
                nucas(m) = TRI_nulca(l)
            Next l
            '
            n = 0
            For l = 1 To nbcas
                If nat(l) = e_CaseType.RDM Then
                    n = n + 1
                    TRI_nulca(n) = l
                    TRI_sortco(n) = Math.Abs(coef(l))
                End If
            Next l
            tribul(n, TRI_sortco, TRI_nulca, False, 0)
            For l = n To 1 Step -1
                m = m + 1
                nucas(m) = TRI_nulca(l)
            Next l
            '------------
            Dim str_lstnoe() As String
            Dim deja_ajoute(80) As Boolean
            Dim nbLstcas_automatiques As Short
            '-----------------------------
            For n = 1 To nbcas
                l = nucas(n)
                ' Each case appears once; cases already written inside a group are skipped through
                ' deja_ajoute and their zeroed coefficient.
                If (coef(l) <> 0) And (deja_ajoute(l) = False) Then

                    If LstCoef_CmbLibellé > "" Then
                        LstCoef_CmbLibellé = LstCoef_CmbLibellé & "+"
                    End If

                    ' A coefficient of 1 is written without a factor; any other factor is put
                    ' before the name or group.
                    If coef(l) <> 1 Then
                        LstCoef_CmbLibellé = LstCoef_CmbLibellé & CStr(coef(l)) & "*"
                    End If

                    NomCas = "" : k = 0
                    a = coef(l)
                    ' Cases with coefficient 1 are written one at a time and never grouped.
                    If a = 1 Then
                        NomCas = NomCas & IIf(ncas(l) = "", "cas" & l, ncas(l))
                        LstCoef_AddSEImaj(NomCas, l, nunoe)
                    Else

                        ' With CmbDetail_CondensEX, EX1 cases sharing this coefficient are
                        ' gathered by the block name StrDelRightNum gives, and a block with more
                        ' than one numbered member is written as Block[list].
                        If CmbDetail_CondensEX Then
                            ReDim str_lstnoe(80)
                            nbLstcas_automatiques = 0
                            'recherche étude ex--------
                            For icas = 1 To nbcas
                                If (coef(icas) = a) And (coef(icas) <> 0) And (deja_ajoute(icas) = False) _
                                                                         And (nat(icas) = e_CaseType.EX1) Then
                                    NomBloc = StrDelRightNum(ncas(icas))
                                    Aj_LstStr(NomBloc, nbLstcas_automatiques, str_lstnoe)
                                End If
                            Next icas
                            TriStr(nbLstcas_automatiques, str_lstnoe, False)
                            'Boucle 'trt_auto'
                            '-----------------
                            For ibloc = 1 To nbLstcas_automatiques
                                ReDim lstnuext_auto(80) : ReDim lstnuint_auto(80)
                                nbExt_auto = 0
                                NomBloc = str_lstnoe(ibloc)
                                For icas = 1 To nbcas
                                    If (coef(icas) = a) And (coef(icas) <> 0) And (deja_ajoute(icas) = False) Then

                                        NomCasAuto = ncas(icas)
                                        ' A numeric part is kept only when it equals CStr of its
                                        ' own Val, so '07' is left for normal listing.
                                        If wStrLeft(NomCasAuto, NomBloc) AndAlso IsNumeric(NomCasAuto) Then
                                            ExtCasNum_auto = Val(NomCasAuto)
                                            If CStr(ExtCasNum_auto) = NomCasAuto Then
                                                nbExt_auto = nbExt_auto + 1
                                                lstnuext_auto(nbExt_auto) = ExtCasNum_auto : lstnuint_auto(nbExt_auto) = icas
                                            End If
                                        End If
                                    End If
                                Next icas
                                'Aj Cmb_auto
                                If nbExt_auto > 1 Then
                                    ' Members written in the block are marked used and zeroed so
                                    ' the plain listing below skips them.
                                    k = k + 1
                                    If k > 1 Then NomCas = NomCas & "+"
                                    NomCas = NomCas & NomBloc & "[" & StrLstShort(nbExt_auto, lstnuext_auto, "+", ":", True) & "]"
                                    For m = 1 To nbExt_auto
                                        icas = lstnuint_auto(m) : deja_ajoute(icas) = True : coef(icas) = 0
                                    Next m
                                End If
                                'add 08/01/2007
                            Next ibloc '1 à nbLstcas_automatiques
                        End If

                        ' All remaining cases with this coefficient join the group, each with its
                        ' bracketed note from LstCoef_AddSEImaj, and are marked used.
                        For m = 1 To nbcas
                            If (coef(m) = a) And (coef(m) <> 0) And (deja_ajoute(m) = False) Then
                                deja_ajoute(m) = True
                                    k = k + 1
                                    If k > 1 Then NomCas = NomCas & "+"

                                        NomCas = NomCas _
                                        & IIf(ncas(m) = "", "cas" & m, ncas(m))
                                        'add 19/05/06 LstNoeud_Conso
                                        LstCoef_AddSEImaj(NomCas, m, nunoe)

                                    coef(m) = 0
                            End If

                        Next m
                    End If
                    ' A group of two or more under a factor other than 1 is put in parentheses.
                    If k > 1 And a <> 1 Then
                        NomCas = "(" & NomCas & ")"
                    End If

                    LstCoef_CmbLibellé = LstCoef_CmbLibellé & NomCas
                End If
            Next n
        ' Post-processing: ChgComma first, then '+-' becomes '-' and unit factors '+1*' and '-1*'
        ' are dropped, so 'G+-1*W' ends as 'G-W'.
        LstCoef_CmbLibellé = ChgComma(LstCoef_CmbLibellé, "", "", "", "", "", "")
        remplace(LstCoef_CmbLibellé, "+-", "-", -1)
        remplace(LstCoef_CmbLibellé, "+1*", "+", -1)
        remplace(LstCoef_CmbLibellé, "-1*", "-", -1)
        '
    End Function
    '
    Public Function CBU_libellé(ByVal nucmb As Integer, Optional ByRef NoCasVide As Boolean = False) As String
        ' Reads the stored coefficients, rounds them to two decimals and, with NoCasVide, drops
        ' cases whose wzz is 0, then formats them with no node priority.
        Dim i As Short
        Dim coef(80) As Single
        CBU_Get_CoefsMat(nucmb, coef)
        For i = 1 To nbcas
            If coef(i) <> 0 Then
                coef(i) = Math.Round(coef(i), 2)
            End If
            If wzz(i) = 0 And NoCasVide Then coef(i) = 0
        Next i
        CBU_libellé = LstCoef_CmbLibellé(coef, 0)
    End Function
    '
	' recherche du num du cas dans le tab des noms
	' (*** Dupliquée supprimée 10/01/00) ****
    Public Function RechNucas(ByRef nom As String, ByRef s As Short) As Short
        ' Case-insensitive lookup: s >= 0 searches case names and returns k, s <= 0 searches
        ' combination names and returns -k, and s = 0 tries cases first. 'CP' also matches the
        ' case named Perm_NamePrefix; 0 means not found.
        Dim k As Short
        Dim w1 As String
        w1 = UCase(nom)
        If s >= 0 Then
            For k = 1 To nbcas
                If UCase(ncas(k)) = w1 Then Return k
                If (w1 = "CP") And UCase(ncas(k)) = UCase(Perm_NamePrefix) Then Return k
            Next
        End If
        If s <= 0 Then
            For k = 1 To nbcmb
                If UCase(ncmb(k)) = w1 Then Return -k
            Next
        End If
		Return 0
	End Function
    Public Function ExistCas(ByRef nom As String) As Boolean
        ' Patterns with *, ? or # succeed when any case name matches through CompJoker; plain
        ' names go through RechNucas limited to cases.
        If InStr(nom, "*") Or InStr(nom, "?") Or InStr(nom, "#") Then
            Dim k As Short
            For k = 1 To nbcas
                If CompJoker(nom, ncas(k)) = True Then
                    Return True
                End If
            Next k
        Else
            Return (RechNucas(nom, 1) > 0)
        End If
    End Function
    '
    Public Sub ini_nuficcmb()
        ' Resets the count and recreates the scratch file dtrv & "COMB." & rac & "T": opening it
        ' for Output empties it, then it is reopened in Random mode with record length
        ' Len(xas(1)).
        Dim nomf As String
        nbcmb = 0
        If nuficcmb > 0 Then FileClose(nuficcmb)
		nomf = dtrv & "COMB." & rac & "T"


        nuficcmb = FreeFile()
        FileOpen(nuficcmb, nomf, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        FileClose(nuficcmb)
        FileOpen(nuficcmb, nomf, OpenMode.Random, OpenAccess.Default, OpenShare.Default, Len(xas(1)))
        'Ouverture automatique en lecture ecriture
    End Sub
    '
	'ausculte et trie
    Public Sub tricmb(Optional ByRef nuCmb0 As Short = 1)
		'---------------------------------
        Dim coefj(80) As Single
        ' Three passes, each walking downward because CBU_Supprimer shifts later combinations: the
        ' first deletes any combination using a case whose wzz is 0, the second removes duplicates
        ' from nuCmb0 on, the third deletes combinations whose coefficients are all zero.
        Dim sup As Boolean
        Dim xd As Short
        Dim i As Short
        Dim j As Short
        Dim nuCmb As Short
        Dim xc As Cursor = MainForm.Cursor
        If xc.Equals(Cursors.Default) Then SetCurrentCursor((Cursors.WaitCursor))
        Dim nomicmb As String
        Dim nom As String
        ' The first pass scans every combination, not only those from nuCmb0.
        For i = nbcmb To 1 Step -1
            sup = False
            CBU_Get_Coefs(i)
            For j = 1 To nbcas
                If (CombCoefs(j) <> 0) And (wzz(j) = 0) Then
                    sup = True
                    Exit For
                End If
            Next
            If sup Then
                CBU_Supprimer(i)
                DonModif(-1)
            End If
        Next

        ' Combination i is compared with each earlier one in nuCmb0..i-1, after zeroing wzz-0
        ' cases in both and rounding coefficients to five decimals.
        For i = nbcmb To nuCmb0 Step -1
            CBU_Get_Coefs(i)
            For j = 1 To nbcas
                If wzz(j) = 0 Then CombCoefs(j) = 0
            Next
            nomicmb = NomDebutCmb(i)
            sup = False
            For nuCmb = nuCmb0 To i
                If nuCmb <> i Then
                    nom = NomDebutCmb(nuCmb)
                    CBU_Get_CoefsMat(nuCmb, coefj)
                    For j = 1 To nbcas
                        If wzz(j) = 0 Then coefj(j) = 0
                    Next
                    '
                    xd = 0
                    ' xd counts leading equal coefficients, so xd = nbcas means all match; with
                    ' nbcas 3, (1.35, 1.5, 0) against (1.35, 1.5, 0.0000001) reaches 3 after
                    ' rounding.
                    For j = 1 To nbcas
                        If Math.Round(CombCoefs(j), 5) <> Math.Round(coefj(j), 5) Then Exit For
                        xd = xd + 1
                    Next j

                    ' Two combinations with different non-empty name prefixes from NomDebutCmb are
                    ' never merged, even with equal coefficients.
                    If nomicmb > "" And nom > "" And Not (nomicmb = nom) Then
                        xd = -1
                    End If
                    If xd = nbcas Then
                        sup = True
                        ' The duplicate's flags are ORed into the earlier combination before i is
                        ' deleted, so no storage request is lost.
                        With cmb_tab(i)

                            If .BARba Then cmb_tab(nuCmb).BARba = True
                            If .BARcb Then cmb_tab(nuCmb).BARcb = True
                            If .BARcm Then cmb_tab(nuCmb).BARcm = True

                            If .DEPv Then cmb_tab(nuCmb).DEPv = True
                            If .DEPt Then cmb_tab(nuCmb).DEPt = True
                            If .DEPe Then cmb_tab(nuCmb).DEPe = True
                            If .DEPs Then cmb_tab(nuCmb).DEPs = True

                        End With
                    End If
                End If
            Next
            If sup Then CBU_Supprimer(i) : DonModif(-1)
        Next
        '
        'Elimination des cmb combinaisons à coef=0
        For i = nbcmb To 1 Step -1
            ' Third pass: a combination with no nonzero coefficient is deleted.
            sup = True
            CBU_Get_Coefs(i)
            For j = 1 To nbcas
                If CombCoefs(j) <> 0 Then
                    sup = False
                End If
            Next
            If sup Then
                CBU_Supprimer(i)
                DonModif(-1)
            End If
        Next
        '
        If xc.Equals(Cursors.Default) Then SetCurrentCursor((Cursors.Default))
    End Sub
    '
    Public Function NomDebutCmb(ByRef nucmb As Short) As String
        ' Returns the name up to its first digit: 'RDM12' gives 'RDM', 'A1B' gives 'A', and '12'
        ' gives an empty prefix.
        Dim i As Short
        Dim car As String
        NomDebutCmb = ""
        For i = 1 To Len(ncmb(nucmb))
            car = Mid(ncmb(nucmb), i, 1)
            If ("0" <= car) And (car <= "9") Then
                Exit For
            Else
                NomDebutCmb = NomDebutCmb & car
            End If
        Next
    End Function
    '
    Public Sub CBU_Supprimer(ByRef nucmb As Short)
        Dim i, nu_cas As Short
        ' Numbers outside 1..nbcmb are ignored.
        If nucmb < 1 Or nucmb > nbcmb Then Exit Sub
        ' Each later combination moves down one slot, its coefficients through the CombCoefs cache
        ' and its name and flags directly; the last file slot keeps its old data but falls outside
        ' the count.
        For i = nucmb + 1 To nbcmb
            CBU_Get_Coefs(i)
            CBU_Set_Coefs(i - 1)
            ncmb(i - 1) = ncmb(i)
            cmb_tab(i - 1) = cmb_tab(i)
        Next
        '
        'Raj 16/04/04
        For i = 1 To nbcas
            ' cha_tab entries with a negative nucasINI refer to a combination: a reference to the
            ' deleted one becomes 0 and later ones drop by one, so deleting 3 turns -5 into -4 and
            ' -3 into 0.
            With cha_tab(i)
                If .nucasINI < 0 Then
                    nu_cas = -.nucasINI
                    Select Case nu_cas
                        Case nucmb : nu_cas = 0
                        Case Is > nucmb : nu_cas = nu_cas - 1
                    End Select
                    .nucasINI = -nu_cas
                End If
            End With
        Next
        '
        nbcmb = nbcmb - 1
    End Sub
    '
    Sub cmdGCMB()
		' Interactive loop around GenerCombJoker: each line entered is parsed by saisieDon, and an
		' empty line, a MAXCMB stop or okagain cleared ends the loop; flags carry over from line
		' to line as in a script.
		nucmd = -291 : inisaisie()
		xaX = 24
		Dim arret As Boolean
		Dim flags As t_cmb_tab
		
		If Not macrorun() Then MainMESSAGE("Nom générique des combinaisons:" & NomCmbDef, False)
		Do 
			okagain = True
			saisieDon(False)
			If xi < 1 Then Exit Do
			autosav("Générer/#-599#", "", "", "")
			GenerCombJoker(arret, flags, "")
			If arret Then Exit Do
			If Not okagain Then
				Exit Do
			End If
			
			' Refreshes the combination table when it is shown.
			If ML_Tab_cmb.Visible Then Aff_TabCmb()
		Loop 
    End Sub
    '
    Sub cmdCMB()
        Dim nucas, nucmb, i As Short
        ' Expected input is a combination name or number followed by case/coefficient pairs, so
        ' the token count must be odd; a lone token shows the stored combination for editing.
        nucmd = -294 : inisaisie()
        xaX = 23
dbt:    Do
            okagain = True
            saisieDon(False)
            If xi < 1 Then
                Exit Do
            ElseIf xi Mod 2 = 0 Then
                ' An even count is refused and the typed line offered again.
                affmsg(-44, "", "", "", "")
                defaut = ligne
            Else
                ' Qnucmb may already create a combination for an unknown name or for nbcmb+1,
                ' before the cases are checked.
                nucmb = Qnucmb(xac(1), False, True)
                ' GoTo dbt goes back to the start of the input loop.
                If nucmb = 0 Then GoTo dbt
                autosav("#-1069#/Création combinaison n°" & nucmb, "", "", "")
                If xi = 1 Then   'xi pair sup ou egal 2
                    affcomb(nucmb)
                Else
                    ' All cases are resolved before anything is written, so a bad case name leaves
                    ' the stored coefficients unchanged; the resolved numbers are kept in xai.
                    For i = 2 To xi Step 2
                        nucas = Qnucas(xac(i), False)
                        If nucas = 0 Then GoTo dbt
                        xai(i) = nucas 'sauve pr autres calculs (benes)
                    Next
                    '
                    CBU_Raz_Coefs(nucmb)
                    ' The combination is cleared through the cache, and only the typed cases then
                    ' receive coefficients before CBU_Set_Coefs stores them.
                    For i = 2 To xi Step 2
                        nucas = xai(i)
                        CombCoefs(nucas) = xad(i + 1)
                    Next
                    CBU_Set_Coefs(nucmb) 'choix du stockage red
                    DonModif(-1)
                    affmsg(-297, CStr(nucmb), "", "", "")
                    defaut = ""
                    If okagain = False Then
                        Return
                    Else
                        If ML_Tab_cmb.Visible Then Aff_TabCmb()
                    End If
                End If
            End If
        Loop
    End Sub
	'
    Private Sub affcomb(ByRef nucmb As Short)
		Dim coef As Single
		Dim nomcas As String
		Dim j As Short
		
		' Builds the edit default in the layout cmdCMB reads: the name, or number, padded to 5
		' characters, then ' case coef' for each nonzero coefficient, giving 'ELU1  G 1.35 Q 1.5'.
		defaut = nucmb
		If ncmb(nucmb) > "" Then defaut = ncmb(nucmb)
		If Len(defaut) < 5 Then defaut = defaut & Space(5 - Len(defaut))
		'
		CBU_Get_Coefs(nucmb)
        For j = 1 To nbcas
            coef = CombCoefs(j)
            If coef <> 0 Then
                If ncas(j) = "" Then
                    nomcas = CStr(j)
                Else
                    nomcas = ncas(j)
                End If
                defaut = defaut & " " & nomcas & " " & CStr(coef)
            End If
        Next
    End Sub
	'
	Function CmbRDM_recup_CmbAuto(Optional ByRef code As String = "RDM", Optional ByRef af_msg As Boolean = True) As Short
		' Returns 0 without doing anything when there are no cases, sys(20) is 0 or Cmb_LiaAuto is
		' set.
		Dim nbcmb_avant, nbcmb_genere As Short
		Dim entete_avant_trt As String
        Dim titre As String
        Dim val As Short
        '-------------------
        Dim titre_imposé As String = ""
        If nbcas = 0 Then
            affmsg(-419, "", "", "", "")
        ElseIf sys(20) = 0 Then
            affmsg(-364, "", "", "", "")
        ElseIf Cmb_LiaAuto Then
            affmsg(994, "", "", "", "")
        Else
            '------------------------------------------------------------------------
            entete_avant_trt = "Fonction 'CmbRDM_Recup_CmbAuto'"
            autosav(entete_avant_trt, "", "", "")
            ' Earlier combinations named code followed by a digit, and those named CM followed by
            ' a digit, are deleted first, and their counts go into the message title.
            If code > "" Then
                val = CmbRDM_SupprParCode(code)
                If val > 0 Then
                    titre_imposé = msgout(-418, CStr(val), code, "")
                End If
            End If
            val = CmbRDM_SupprParCode("CM")
            If val > 0 Then
                titre_imposé = titre_imposé & cr & msgout(-418, CStr(val), "CM", "")
            End If
            '-----------
            nbcmb_avant = nbcmb
            ' mleffort runs with sys(19) set to 4, and the number of combinations it adds is the
            ' result.
            sys(19) = 4
            Call mleffort()
            nbcmb_genere = nbcmb - nbcmb_avant
            CmbRDM_recup_CmbAuto = nbcmb_genere

            If macrorun() = False And af_msg Then
                titre = titre_imposé & cr & msgout(-415, CStr(nbcmb_genere), code, "") & cr & msgout(-413, "", "", "") & cr & msgout(-412, "", "", "")
                MsgBox(titre, , entete_avant_trt)
            End If
        End If
    End Function
    '
    Function CmbRDM_genExpl(Optional ByRef code As String = "XX", Optional ByRef af_msg As Boolean = True) As Short
        'LibMLcmb="EX1_1.23_E15_15_1.1*(CF+K1+K2)"
        'ou
        'LibMLcmb="EX1_1_E15_15_1.1*1.2*(CF+K1+K2)"
        If nbcas = 0 Then
            affmsg(-419, "", "", "", "")
            Exit Function
        End If
        ' NoPonts becomes true as soon as a PR, EX1 or EX2 case exists; without one the function
        ' stops with a message.
        Dim NoPonts As Boolean
        For j As Short = 1 To nbcas
            Select Case nat(j)
                Case e_CaseType.PR, e_CaseType.EX2, e_CaseType.EX1
                    NoPonts = True
                    Exit For
            End Select
        Next j
        If Not NoPonts Then
            MsgBox("Il n'y a aucun cas d'exploitation ou ponts roulants")
            Exit Function
        End If
        Dim LesEffortSontCalcules As Boolean
        ' When sys(20) is 1, mllectu runs first and calculML after the generation.
        LesEffortSontCalcules = (sys(20) = 1)
        If LesEffortSontCalcules Then mllectu()
        '
        '------------------------------------------------------------------------
        '---- 1er entête avantd trt
        Dim entete_avant_trt$
        entete_avant_trt = "Fonction 'CmbRDM_genExpl'"
        autosav(entete_avant_trt, "", "", "")

        Call IniLabCmb(0, 0)
        '
        Dim titre_imposé As String = ""
        Dim val As Short
        If code > "" Then
            val = CmbRDM_SupprParCode(code)
            If val > 0 Then
                titre_imposé = msgout(-418, CStr(val), code, "")
            End If
        End If
        '-----------
        Dim nbcmb_avant As Short
        nbcmb_avant = nbcmb
        '------------------------------------------------------------------------
        Dim CoefsExpl(80) As Single
        ' cmbExpl_GenAuto appends the combinations; the result is the growth of nbcmb.
        cmbExpl_GenAuto(CoefsExpl, 0, 0, 0, 0, 1, code, Nothing, -1)
        '-------------------------------------------------------------------------
        If LesEffortSontCalcules Then
            calculML(False, False, False)
        End If
        '-------------------------------------------------------------------------
        '
        If macrorun() = False And af_msg Then
            Dim titre As String
            titre = titre_imposé & cr & msgout(-415, CStr(nbcmb - nbcmb_avant), code, "") & cr & cr & msgout(-413, "", "", "")
            MsgBox(titre, , entete_avant_trt)
        End If
        Return (nbcmb - nbcmb_avant)
        '
    End Function
    '
    Function CmbRDM_genNewmark(Optional ByRef code As String = "NW", Optional ByRef af_msg As Boolean = True) As Short
        'LibMLcmb="NW_0.7000_G+K1+K2"

        If nbcas = 0 Then
            affmsg(-419, "", "", "", "")
            Exit Function
        End If
        ' NoCasSisme becomes true when an EQ case exists; otherwise the function stops with a
        ' message.
        Dim NoCasSisme As Boolean
        For j As Short = 1 To nbcas
            Select Case nat(j)
                Case e_CaseType.EQ
                    NoCasSisme = True
            End Select
        Next j
        If Not NoCasSisme Then
            MsgBox("Il n'y a aucun cas sismique")
            Exit Function
        End If
        Dim LesEffortSontCalcules As Boolean
        LesEffortSontCalcules = (sys(20) = 1)
        If LesEffortSontCalcules Then mllectu()

        Dim nbcmb_avant As Short
        '---- 1er entête avantd trt
        Dim entete_avant_trt$
        entete_avant_trt = "Fonction 'CmbRDM_genNewmark'"
        autosav(entete_avant_trt, "", "", "")
        Call IniLabCmb(0, 0)
        '
        Dim titre_imposé As String = ""
        Dim val As Short
        If code > "" Then
            val = CmbRDM_SupprParCode(code)
            If val > 0 Then
                titre_imposé = msgout(-418, CStr(val), code, "")
            End If
        End If
        '==================================
        ' l'appel final
        nbcmb_avant = nbcmb
        '------------------------------------------------------------------------
        Dim CoefsNewmark(80) As Single
        ' Same sequence as CmbRDM_genExpl, with CmbNewmark_GenAuto doing the appending.
        CmbNewmark_GenAuto(CoefsNewmark, 0, 0, 0, 0, 1, code, Nothing)
        If LesEffortSontCalcules Then
            calculML(False, False, False)
        End If


        If macrorun() = False And af_msg Then
            Dim titre As String
            titre = titre_imposé & cr & msgout(-415, CStr(nbcmb - nbcmb_avant), code, "") & cr & cr & msgout(-413, "", "", "")
            MsgBox(titre, , entete_avant_trt)
        End If
        Return (nbcmb - nbcmb_avant)

    End Function
    '
    '
    Function CmbRDM_genCM66(Optional ByRef code As String = "RDM", Optional ByRef af_msg As Boolean = True) As Short
        'Génération des combinaisons selon la cm 66
        '===================================================
        '-----> LibCmbCMS9="RDM_1.43*G+0.98*NF31-0.98*NF12-0.08*NF13-0.18*V31"
        '-----> LibCmbCMS8="RDM_1.5*G+1.05*NF21-1.05*NF12"
        '-----> LibCmbCMP2="RDM_1.20*G+0.87*P3-0.05*P1"
        '-----> LibCmbCMV3="RDM_1.4*G+0.67*NF21-0.05*P1+1.75*V21+1.05*V41"
        '-----> LibCmbCMN5="RDM_0.72*G-0.98*NF13+1.75*V42"
        '-----> LibCmbCMN5="RDM_0.72*G-0.98*NF13+0.87*NF43-0.05*P1+1.75*V42"
        '===================================================
        ' Calcul des coefficients majorateurs pour neige et vent
        '===================================================
        'entrees = sys(2), sys(3), nat(i)
        'sorties = coefNe, vent, nNac , les indices de formule des categories de cas

        If nbcas = 0 Then
            affmsg(-419, "", "", "", "")
            Exit Function
        End If
        Dim LesEffortSontCalcules As Boolean
        LesEffortSontCalcules = (sys(20) = 1)
        If LesEffortSontCalcules Then mllectu()

        Dim nbcmb_genere As Short
        '---- 1er entête avantd trt
        Dim entete_avant_trt$
        entete_avant_trt = "Fonction 'CmbRDM_genCM66'"
        autosav(entete_avant_trt, "", "", "")

        Dim titre_imposé As String = ""
        Dim val As Short
        If code > "" Then
            val = CmbRDM_SupprParCode(code)
            If val > 0 Then
                titre_imposé = msgout(-418, CStr(val), code, "")
            End If
        End If
        val = CmbRDM_SupprParCode("CM")
        If val > 0 Then
            titre_imposé = titre_imposé & cr & msgout(-418, CStr(val), "CM", "")
        End If
        '-------------
        Dim coefNe As Single = CMN_CM.NeigeCoefExtrem
        ' A zero setting falls back to 1 + 2/3.
        If coefNe = 0 Then
            coefNe = (1 + 2 / 3)
        End If
        '
        ' Calcul des coefficients majorateurs pour neige et vent
        Dim Neige, vent, pont, expl, nNac As Short
        ' Counts cases by type; Neige, vent and nNac decide which groups are generated.
        iniGenerCmbCM(Neige, vent, pont, expl, nNac)
        '=======================================================
        '
        ' Estimation du nombre de combinaisons à créer
        Dim dbtNumCmb, nbMaxgenere As Short
        ' Estimate checked against MAXCMB before anything is written; 1 snow, 2 wind and 1
        ' accidental case give 2+4+4+2+4 = 16.
        nbMaxgenere = 0
        If Neige > 0 Then nbMaxgenere = nbMaxgenere + 2 * Neige
        If vent > 0 Then nbMaxgenere = nbMaxgenere + 2 * vent
        If Neige * vent > 0 Then nbMaxgenere = nbMaxgenere + 2 * vent
        If nNac > 0 Then
            If Neige > 0 Then nbMaxgenere = nbMaxgenere + 2
            If Neige * vent > 0 Then nbMaxgenere = nbMaxgenere + 2 * vent
        End If
        If (nbcmb + nbMaxgenere) > MAXCMB Then
            affmsg(172, CStr(nbMaxgenere), "", "", "")
            Exit Function
        End If
        '
        '=======================================================
        '
        Dim k, l, numvent As Short
        dbtNumCmb = nbcmb
        ' Each group appends after the current nbcmb, in the order snow, wind, snow with wind,
        ' accidental.
        generCmbCM(Neige, k, l, coefNe, vent, numvent, nNac)
        '
        DonModif(-1)
        nbcmb_genere = nbcmb - dbtNumCmb

        If macrorun() = False And af_msg Then
            Dim titre As String
            titre = titre_imposé & cr & msgout(-414, "", "", "") & cr & msgout(-415, CStr(nbcmb_genere), code, "") & cr & msgout(-413, "", "", "")
            If Exist_CasExpl() Then
                titre = titre & cr & msgout(-416, "", "", "") & " " & msgout(-417, "", "", "")
            End If
            MsgBox(titre, , entete_avant_trt)
        End If
        '
        For j As Short = dbtNumCmb + 1 To nbcmb
            ' New combinations are named code plus a two-digit index such as RDM01, RDM02;
            ' CmbRDM_SupprParCode relies on that digit after the code to remove them on the next
            ' run.
            ncmb(j) = code & VB6.Format(j - dbtNumCmb, "00")
        Next j
        CmbRDM_genCM66 = nbcmb_genere
        If LesEffortSontCalcules Then
            calculML(False, False, False)
        End If
        '
    End Function
    '
    Sub generCmbCM(ByRef Neige As Short, ByRef k As Short, ByRef l As Short,
	               ByRef coefNe As Single, ByRef vent As Short, ByRef numvent As Short,
                   ByRef nNac As Short)

        ' The snow, wind and accidental counts decide which groups are appended; k, l and numvent
        ' are working counters passed through by reference.
        If Neige > 0 Then GenerCmbCMNeige(k, l, Neige, coefNe)
        If vent > 0 Then GenerCmbCMVent(vent, numvent, k, l)
        If (Neige * vent) > 0 Then
            GenerCmbCMNeigeVent(numvent, vent, coefNe, k, l)
        End If
        If nNac > 0 Then
            GenerCmbCMNeigeAcc(Neige, nNac)
        End If
    End Sub
    '
    Public Sub iniGenerCmbCM(ByRef Neige As Short, ByRef vent As Short,
	                         ByRef pont As Short, ByRef expl As Short,
                             ByRef nNac As Short)
        Dim k As Short
        ' Resets the counters, counts cases per type among 1..nbcas, then marks the case slots
        ' nbcas+1..sys(3) as RDM.
        Neige = 0 : vent = 0 : pont = 0
        expl = 0 : nNac = 0
        For k = 1 To nbcas
            Select Case nat(k)
                Case e_CaseType.SNOW : Neige = Neige + 1
                Case e_CaseType.WIND : vent = vent + 1
                Case e_CaseType.PR : pont = pont + 1
                Case e_CaseType.EX2, e_CaseType.EX1 : expl = expl + 1
                Case e_CaseType.ACC : nNac = nNac + 1
            End Select
        Next
        'Passage au type RDM
        For k = nbcas + 1 To sys(3)
            nat(k) = e_CaseType.RDM
        Next k
    End Sub
    '
    Sub GenerCmbCMNeige(ByRef k As Short, ByRef l As Short,
                        ByRef Neige As Short, ByRef coefNe As Single)
        ' Appends exactly two combinations whatever the number of snow cases, after clearing
        ' 2*Neige slots above the count for cases up to sys(3): nbcmb+1 with permanent cases at
        ' 1.3333334 and every snow case at 1.5, nbcmb+2 with permanent at 1 and snow at coefNe. G
        ' permanent and S1 snow with coefNe 1.6666667 give 1.3333334*G+1.5*S1 and G+1.6666667*S1.
        Dim nucmb As Short
        '----------------------------------
        ' Cas où le nombre de cas de charges de poids propres est non nul (poids propres+autres cas'
        ' Traitement du cas de charges de type PERM
        ' Traitement des cas de charges type "NEIGE"
        ' On traite toutes les combinaisons de bases des cas de charges permanents avec le cas de neige
        For k = 1 To sys(3)
            For l = 1 To 2 * Neige
                nucmb = nbcmb + l
                CBU_Set_1Coef(nucmb, k, 0)
            Next
            Select Case nat(k)
                Case e_CaseType.PERM
                    ' All snow cases go with the permanent cases into combination nbcmb+1 with 1.5
                    ' and into nbcmb+2 with coefNe, after the 2*Neige new slots have been
                    ' zeroed.
                    nucmb = nbcmb + 1
                    CBU_Set_1Coef(nucmb, k, 1.3333334!)
                    nucmb = 2 + nbcmb
                    CBU_Set_1Coef(nucmb, k, 1)
                Case e_CaseType.SNOW
                    nucmb = 1 + nbcmb
                    CBU_Set_1Coef(nucmb, k, 1.5!)
                    nucmb = 2 + nbcmb
                    CBU_Set_1Coef(nucmb, k, coefNe) 'Neige Coef Extrem
            End Select
        Next k
        nbcmb = nbcmb + 2
    End Sub
    '
    Sub GenerCmbCMVent(ByRef vent As Short, ByRef numvent As Short,
                       ByRef k As Short, ByRef l As Short)
        ' For each wind case, in the order met, appends two combinations: slot l with permanent
        ' cases at 1.3333334 and wind case l at 1.5, and slot vent+l with permanent at 1 and wind
        ' l at 1.75; two wind cases give four combinations, the first two at 1.5 and the last two
        ' at 1.75.
        Dim nucmb As Short
        '------------------------------------------------------
        'Traitement des combinaisons de bases des cas de charges permanents avec le cas de Vent
        'cas Vent
        numvent = 0
        For k = 1 To sys(3)
            For l = 1 To 2 * vent
                nucmb = l + nbcmb
                CBU_Set_1Coef(nucmb, k, 0)
            Next
            If nat(k) = e_CaseType.PERM Then
                For l = 1 To vent
                    nucmb = l + nbcmb
                    CBU_Set_1Coef(nucmb, k, 1.3333334!)
                    nucmb = l + vent + nbcmb
                    CBU_Set_1Coef(nucmb, k, 1)
                Next l
            ElseIf nat(k) = e_CaseType.WIND Then
                numvent = numvent + 1
                nucmb = numvent + nbcmb
                CBU_Set_1Coef(nucmb, k, 1.5!)
                nucmb = numvent + vent + nbcmb
                CBU_Set_1Coef(nucmb, k, 1.75!)
            End If
        Next k
        nbcmb = nbcmb + 2 * vent
    End Sub
    '
    Sub GenerCmbCMNeigeVent(ByRef numvent As Short, ByRef vent As Short,
                            ByRef coefNe As Single, ByRef k As Short, ByRef l As Short)
        ' Same two blocks of vent combinations as GenerCmbCMVent, with every snow case added at
        ' 0.7083333 in the first block and at coefNe/2 in the second; wind factors are 1.4166666
        ' and 1.75.
        Dim nucmb As Short
        '------------------------------------
        'Traitement des combinaisons de bases non traitees plus avant
        numvent = 0
        For k = 1 To sys(3)
            For l = 1 To 2 * vent
                nucmb = l + nbcmb
                CBU_Set_1Coef(nucmb, k, 0)
            Next l
            If nat(k) = e_CaseType.PERM Then
                For l = 1 To vent
                    nucmb = l + nbcmb
                    CBU_Set_1Coef(nucmb, k, 1.3333334!)
                    nucmb = l + vent + nbcmb
                    CBU_Set_1Coef(nucmb, k, 1!)
                Next l
            ElseIf nat(k) = e_CaseType.SNOW Then
                For l = 1 To vent
                    nucmb = l + nbcmb
                    CBU_Set_1Coef(nucmb, k, 0.7083333!)
                    nucmb = l + vent + nbcmb
                    CBU_Set_1Coef(nucmb, k, coefNe / 2)
                Next l
            ElseIf nat(k) = e_CaseType.WIND Then 'Actions de ventNN:
                numvent = numvent + 1
                nucmb = numvent + nbcmb
                CBU_Set_1Coef(nucmb, k, 1.4166666!)

                nucmb = numvent + vent + nbcmb
                CBU_Set_1Coef(nucmb, k, 1.75!)
            End If
        Next k
        nbcmb = nbcmb + 2 * vent
    End Sub
    '
    Sub GenerCmbCMNeigeAcc(ByRef Neige As Short, ByRef nNac As Short)
        ' Appends one combination holding every permanent and accidental case at 1; nNac slots are
        ' cleared but only nbcmb+1 receives values.
        Dim k, l, nucmb As Short
        For k = 1 To sys(3)
            For l = 1 To nNac
                nucmb = nbcmb + l
                CBU_Set_1Coef(nucmb, k, 0)
            Next
            Select Case nat(k)
                Case e_CaseType.PERM
                    nucmb = nbcmb + 1
                    CBU_Set_1Coef(nucmb, k, 1)
                Case e_CaseType.ACC
                    nucmb = 1 + nbcmb
                    CBU_Set_1Coef(nucmb, k, 1)
            End Select
        Next k
        nbcmb = nbcmb + 1
    End Sub
    '
    Sub GenerCmbCMNeigeAccVent(ByRef vent As Short, ByRef numvent As Short,
                               ByRef k As Short, ByRef l As Short)
        ' Appends one combination per wind case: permanent cases at 1, accidental cases at 0.5 and
        ' that wind case at 1.75.
        Dim nucmb As Short
        '------------------------------------------------------
        numvent = 0
        For k = 1 To sys(3)
            For l = 1 To vent
                nucmb = l + nbcmb
                CBU_Set_1Coef(nucmb, k, 0)
            Next
            Select Case nat(k)
                Case e_CaseType.PERM
                    For l = 1 To vent
                        nucmb = l + nbcmb
                        CBU_Set_1Coef(nucmb, k, 1)
                    Next l
                Case e_CaseType.ACC
                    For l = 1 To vent
                        nucmb = l + nbcmb
                        CBU_Set_1Coef(nucmb, k, 0.5!)
                    Next l
                Case e_CaseType.WIND
                    numvent = numvent + 1
                    nucmb = numvent + nbcmb
                    CBU_Set_1Coef(nucmb, k, 1.75!)
            End Select
        Next k
        nbcmb = nbcmb + vent
    End Sub
    '
    '
    Function CmbRDM_SupprParCode(ByRef code As String) As Short
        '----------------------------------------------------------------------
        'Suppression des combinaisons crée par code donné
        Dim num_code As Short
        ' Counts and deletes, from the top down, combinations whose name starts with code and has
        ' a digit right after it; with code 'RDM', 'RDM03' goes while 'RDMX' stays.
        CmbRDM_SupprParCode = 0
        num_code = Len(code) + 1
        For j As Short = nbcmb To 1 Step -1
            If StrLeft(ncmb(j), code, False) And _
                IsNumeric(Mid(ncmb(j), num_code, 1)) Then
                CmbRDM_SupprParCode = CmbRDM_SupprParCode + 1
                CBU_Supprimer(j)
            End If
        Next j
    End Function
    '
    '=================================================================================
    '=================================== GenerCmb-M ==================================
    '=================================================================================
    '
    '=================================================================================
    '                              Generation des combinaison à la norme CM66
    '=================================================================================
    Function generCmbCM(Optional ByRef code As String = "RDM", _
                          Optional ByRef af_msg As Boolean = True) As Short
        '====================================================
        '------------------------------------------------------------
        'Constitution d'un Dossier de CMB-MCod
        'LibCMBSNO1=Neige_1.5*NF21_1.5*NF31-0.18*V31
        'LibML.cmb_s1="Neige_1.5*NF21_1.5*NF3+1.75*V31"
        'LibML.cmb_s1="Neige_1.5*NF21_1.5*NF3*0.7+1.75*V31"
        '
        'libML.cmb_m =Neige_1.5*NF21_0.7*NF31-0.7*V31
        '
        '-------------------------------------------------------------
        If sys(20) = 1 And rac = "ML" Then
            ' With sys(20) at 1 and rac equal to 'ML', combinations from the effort calculation
            ' are taken over; otherwise the CM66 rules generate them.
            generCmbCM = CmbRDM_recup_CmbAuto(code, af_msg)
        Else
            generCmbCM = CmbRDM_genCM66(code, af_msg)
        End If
    End Function
    '
    '---------------------------------------------------------------------
    '     Selection des num de cas,cmb de charge
    '     Si erreur: propose la derniere val de tmp ds defaut
    '     pq'il y ait erreur
    '     determine le nu fu cas ou de la combi !
    '
    '              Qnucmb
    '              Qnucas
    '---------------------------------------------------------------------
    '
    Public Function Qnucmb(ByRef tmp As String, _
                   Optional ByRef NoAffMsg As Boolean = False, _
                   Optional ByRef AutoNewNumCmb As Boolean = True) As Short
        ' Resolves a typed combination reference to its number, or returns 0 after an optional
        ' message, in which case defaut gets the typed line back.
        Dim nucmb As Short
        '---------------------------------
        If Val(tmp) = 0 Then
            'Recherche par le nom

            If StrLeft(tmp, "0", False) And AutoNewNumCmb Then GoTo extn
            ' Text starting with '0' jumps to extn when AutoNewNumCmb is set; other text is looked
            ' up, where a case name is refused, a combination name gives its number, and an
            ' unknown name creates a combination of that name when allowed.
            nucmb = RechNucas(tmp, 0)
            'nucmb<0
            Select Case nucmb
                Case 0 'cas n'existe pas
                    If AutoNewNumCmb Then
                        If nbcmb < MAXCMB Then
                            ' This path only sets the name; unlike extn it does not clear the
                            ' slot's flags.
                            nbcmb = nbcmb + 1
                            nucmb = nbcmb
                            ncmb(nucmb) = tmp
                        ElseIf NoAffMsg = False Then
                            affmsg(-36, "", "", "", "")
                        End If
                    End If
                Case Is > 0 'nom d'un cas existant
                    If NoAffMsg = False Then
                        affmsg(-298, tmp, "", "", "")
                    End If
                    nucmb = 0
                Case Else
                    nucmb = -nucmb
            End Select
        Else
            'Val(tmp)<>0
            nucmb = Val(tmp)
            ' Typing nbcmb+1 with AutoNewNumCmb appends a new empty combination; any other number
            ' outside 1..nbcmb is refused.
            If nucmb = nbcmb + 1 And AutoNewNumCmb Then
                GoTo extn
            ElseIf nucmb < 0 Or nucmb > nbcmb Then
                If NoAffMsg = False Then
                    affmsg(-299, CStr(nucmb), CStr(nbcmb), "", "")
                End If
                nucmb = 0
            End If

        End If
        If nucmb = 0 Then defaut = ligne
        Qnucmb = nucmb
        Exit Function

extn:   'si Val(Tmp)=nbcmb+1 ds une banque de données
        ' Appends an unnamed combination with cleared flags while below MAXCMB.
        If nbcmb < MAXCMB Then
            nbcmb = nbcmb + 1
            nucmb = nbcmb
            ncmb(nucmb) = ""
            CBU_Raz_flags(nucmb)
            Qnucmb = nucmb
        Else
            If NoAffMsg = False Then
                affmsg(-36, "", "", "", "")
            End If
            Qnucmb = 0
        End If
    End Function
    '
    Public Function Qnucas(ByRef tmp As String, Optional ByRef NoAffMsg As Boolean = False) As Short
        ' Same resolution for cases: a name found only among combinations (negative result) is
        ' refused, numbers must lie in 1..nbcas, and no case is ever created.
        Dim nucas As Short
        'Fait le tri entre le n° du cas de charge ou son nom
        '---------------------------------
        If Val(tmp) = 0 Then
            nucas = RechNucas(tmp, 0)
            Select Case nucas
                Case 0
                    If NoAffMsg = False Then
                        affmsg(-321, tmp, "", "", "")
                    End If
                    nucas = 0
                Case Is < 0
                    If NoAffMsg = False Then
                        affmsg(-322, tmp, "", "", "")
                    End If
                    nucas = 0
            End Select
        Else
            nucas = Val(tmp)
            If nucas < 0 Or nucas > nbcas Then
                If NoAffMsg = False Then
                    affmsg(-323, CStr(nucas), CStr(nbcas), "", "")
                End If
                nucas = 0
            End If
        End If
        If nucas = 0 Then defaut = ligne
        Qnucas = nucas
    End Function
    '
    Public Function TabName_Extrac_nucas(ByRef k As String) As Short
        ' Reads a case reference after '=' in a table name containing '?', so 'X?cas=G' looks up G
        ' quietly; when nothing resolves the last remembered case is returned, and any positive
        ' result is remembered.
        Dim i As Short
        '
        i = InStr(k, "?")
		If i <> 0 Then
			i = InStr(k, "=")
			If i <> 0 Then
				TabName_Extrac_nucas = Qnucas(Mid(k, i + 1), True)
			End If
		End If
		If TabName_Extrac_nucas = 0 Then TabName_Extrac_nucas = Table_NuCasConco
		'
		If TabName_Extrac_nucas > 0 Then Table_NuCasConco = TabName_Extrac_nucas
		'
    End Function
    '
    Public Function TabName_Extrac_nucmb(ByRef k As String) As Short
        ' As for cases, but combinations are looked up without creating any, and the remembered
        ' value is used only when the name contains '?'.
        Dim i As Short
        '
        i = InStr(k, "?")
        If i <> 0 Then
            i = InStr(k, "=")
            If i <> 0 Then
                TabName_Extrac_nucmb = Qnucmb(Mid(k, i + 1), True, False)
            End If
            If TabName_Extrac_nucmb = 0 Then TabName_Extrac_nucmb = Table_NuCmbConco
        End If
        '
        If TabName_Extrac_nucmb > 0 Then Table_NuCmbConco = TabName_Extrac_nucmb
        '
    End Function
    '
    Sub CBU_PrintFile(ByRef nufic As Short, Optional ByRef SaveAll As Boolean = True)
        ' Writes each chosen combination as a text block: CMB, an optional NOM line, one COEF line
        ' per nonzero coefficient by case name or number, CMB_MAT with BA/CB/CM, CMB_DEP with
        ' T/V/E/S, then FIN, the layout CBU_InputFile reads. With SaveAll false only combinations
        ' with Selec set are written.
        Dim i_cmb, i_cas As Short
        Dim nomcmb As String
        '
        PrintLine(nufic, "")
        For i_cmb = 1 To nbcmb
            If Selec(i_cmb) Or SaveAll Then
                PrintLine(nufic, "CMB")
                If ncmb(i_cmb) > "" Then
                    PrintLine(nufic, "  NOM " & ncmb(i_cmb))
                End If
                '
                CBU_Get_Coefs(i_cmb)
                For i_cas = 1 To nbcas
                    If CombCoefs(i_cas) <> 0 Then
                        nomcmb = ncas(i_cas)
                        If nomcmb = "" Then nomcmb = CStr(i_cas)
                        PrintLine(nufic, "  COEF " & nomcmb & " " & ChgComma(CStr(CombCoefs(i_cas)), "", "", "", "", "", ""))
                    End If
                Next i_cas
                With cmb_tab(i_cmb)
                    nomcmb = ""
                    If .BARba Then nomcmb = " BA"
                    If .BARcb Then nomcmb = nomcmb & " CB"
                    If .BARcm Then nomcmb = nomcmb & " CM"
                    If nomcmb > "" Then
                        PrintLine(nufic, "  CMB_MAT " & nomcmb)
                    End If
                    '
                    nomcmb = ""
                    If .DEPt Then nomcmb = " T"
                    If .DEPv Then nomcmb = nomcmb & " V"
                    If .DEPe Then nomcmb = nomcmb & " E"
                    If .DEPs Then nomcmb = nomcmb & " S"
                    If nomcmb > "" Then
                        PrintLine(nufic, "  CMB_DEP " & nomcmb)
                    End If
                End With
                '
                PrintLine(nufic, "FIN")
            End If
        Next i_cmb
    End Sub
    '
    Sub CBU_InputFile(ByRef nufic As Short, ByRef NbCmb_ignorées As Short)
        ' Reads one block, after its CMB line, up to FIN and appends it unless a case could not be
        ' resolved or MAXCMB is reached.
        Dim flags As t_cmb_tab
        Dim nomcmb As String = ""
        Dim i, nucas As Short
        Dim coef(80) As Single
        Dim Str_Nocas As String = ""
        ' With no cases defined nbcas itself is set to 80, so coefficients for all 80 slots are
        ' kept.
        If nbcas = 0 Then nbcas = 80
        '
        '
        Do While EOF(nufic) <> True
            Call LectDecode(nufic, True, False)
            Select Case xac(1)
                Case "NOM" : nomcmb = xac(2)
                Case "COEF"
                    ' A numeric token is taken as the case number, otherwise the name is looked up
                    ' among cases; numbers outside 1..80 are collected for the message and cause
                    ' the whole block to be skipped.
                    nucas = xai(2)
                    If IsNumeric(xac(2)) = False Then nucas = RechNucas(xac(2), 1)
                    If (nucas > 0) And (nucas <= 80) Then
                        coef(nucas) = xas(3)
                    Else
                        Str_Nocas = Str_Nocas & " " & xac(2)
                    End If

                Case "CMB_MAT"
                    For i = 2 To xi
                        Select Case xac(i)
                            Case "BA" : flags.BARba = True
                            Case "CB" : flags.BARcb = True
                            Case "CM" : flags.BARcm = True
                        End Select
                    Next i
                Case "CMB_DEP"
                    For i = 2 To xi
                        Select Case xac(i)
                            Case "E" : flags.DEPe = True
                            Case "T" : flags.DEPt = True
                            Case "V" : flags.DEPv = True
                            Case "S" : flags.DEPs = True
                        End Select
                    Next i
                Case "FIN" : Exit Do
            End Select
        Loop
        If Str_Nocas > "" Then
            affmsg(-302, nomcmb, Str_Nocas, "", "")
        ElseIf nbcmb = MAXCMB Then
            ' The full-table message appears only for the first ignored block; the caller reports
            ' the total.
            If NbCmb_ignorées = 0 Then
                affmsg(-300, CStr(MAXCMB), "", "", "")
            End If
            NbCmb_ignorées = NbCmb_ignorées + 1
        Else
            ' nbcmb is raised before CBU_Set_CoefsMat, so that call writes the existing slot and
            ' does not append again.
            nbcmb = nbcmb + 1
            cmb_tab(nbcmb) = flags
            ncmb(nbcmb) = nomcmb
            CBU_Set_CoefsMat(nbcmb, coef)
        End If
    End Sub
    '
    Sub LoadFicCmb(ByVal fcmb As String, Optional ByRef AffMsgBox As Boolean = False)
        If InStr(fcmb, ":") = 0 And InStr(fcmb, "\") = 0 Then
            fcmb = FichierDossiers(fcmb, False, True, True)
        End If
        If FichierExiste(fcmb, True) Then
            Dim xc As Cursor = MainForm.Cursor
            If xc.Equals(Cursors.Default) Then SetCurrentCursor(Cursors.WaitCursor)
            autosav("Chargement du fichier de combinaison " & fcmb, "", "", "")
            Dim nbcmb0 As Short = nbcmb
            '
            Dim nf As Short = FreeFile()
            FileOpen(nf, fcmb, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
            Dim w1 As String
            Dim Nbcmb_ignorées As Short
            '
            Do While EOF(nf) <> True
                w1 = LineInput(nf)
                ' Only lines equal to CMB, trimmed and in any case, start a block; CBU_InputFile
                ' then reads that block's lines from the same file, and anything between blocks is
                ' skipped.
                If Trim(UCase(w1)) = "CMB" Then
                    CBU_InputFile(nf, Nbcmb_ignorées)
                End If
            Loop 'while
            If MnuDer_FicCmb Then Call saveder(fcmb)
            '
            w1 = CStr(nbcmb - nbcmb0) & " combinaisons perso chargées"
            ' The count covers every combination appended since loading began; ignored blocks are
            ' added to the message.
            If Nbcmb_ignorées > 0 Then
                w1 = w1 & " " & msgout(-301, CStr(Nbcmb_ignorées), "", "")
            End If
            MainMESSAGE(w1, False)
            If AffMsgBox And Not macrorun() Then MsgBox(w1)
            FileClose(nf)
            If xc.Equals(Cursors.Default) Then
                SetCurrentCursor(Cursors.Default)
            End If
        End If
    End Sub
    '
	Sub SauverFicCmb(Optional ByRef SaveAll As Boolean = True)
		Dim fic As String
		Dim nf As Short
		
        ' Writes every combination, or only the selected ones when SaveAll is false, in the block
        ' layout of CBU_PrintFile.
        fic = Main_ShowSave("", "Fichiers de combinaisons|*.ML_CMB", "ML_CMB", "Fichiers de combinaisons", dSTANDARD)
		
        If fic > "" Then
            nf = FreeFile()
            FileOpen(nf, fic, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
			CBU_PrintFile(nf, SaveAll)
            FileClose(nf)
            If MnuDer_FicCmb Then Call saveder(fic)
        End If
    End Sub
    '
    '=================================================================================
    '=================================== Lecture/Ecriture	ML.DON   ===================
    '=================================================================================
    '
    ' Ecritures/Lectures des combinaisons avec leur coefs
    '============================================================================
    '  ECRITURES
    '============================================================================
    Sub WriteBlocCmbFlags(ByRef nufic As Short)
        Dim i As Short
        '
        DecBlocUTI(nufic, "CMB_FLAGS", nbcmb, 9, 0, 0)
        ' Each of the nbcmb lines holds index, then BARcm, DEPv, DEPt, BARba, BARcb, DEPe, DEPs
        ' and CopiedFromAuto as numbers (CShort(True) is -1), then Color; ReadBlocCmbFlags depends
        ' on this order.
        For i = 1 To nbcmb
            With cmb_tab(i)
                WriteLine(nufic, i, CShort(.BARcm), CShort(.DEPv), CShort(.DEPt), CShort(.BARba), CShort(.BARcb), CShort(.DEPe), CShort(.DEPs), CShort(.CopiedFromAuto), .Color)
            End With
        Next
    End Sub
    '
    '============================================================================
    '  LECTURE
    '============================================================================
    Sub ReadBlocCmbFlags(ByRef nblin As Short)
        Dim i As Short
        '
        For i = 1 To nblin
            ' The slot written is cmb_tab(nulin), not cmb_tab(i); values are taken in the order
            ' WriteBlocCmbFlags writes them, any nonzero number meaning True.
            UTILectLig()
            With cmb_tab(nulin)
                .BARcm = CBool(xai(1))
                .DEPv = CBool(xai(2))
                .DEPt = CBool(xai(3))
                .BARba = CBool(xai(4))
                .BARcb = CBool(xai(5))
                .DEPe = CBool(xai(6))
                .DEPs = CBool(xai(7))
                .CopiedFromAuto = CBool(xai(8))
                .Color = CInt(xad(9))
            End With
        Next
    End Sub
    '
    Public Sub WriteBlocCmb(ByRef nufic As Short)
        Dim nu_la_cmb, nb_les_noe, nub_les_noe As Short
        '
        DecBlocUTI(nufic, "COM", nbcmb, 0, 1, 0)
        ' A COM block lists index and name of each combination; each combination then gets a PON
        ' block of its nonzero coefficients as ordinal, case number and coefficient.
        For nu_la_cmb = 1 To nbcmb
            WriteLine(nufic, nu_la_cmb, ncmb(nu_la_cmb))
        Next
        '
        For nu_la_cmb = 1 To nbcmb
            ' Inc 27/06/00
            nb_les_noe = 0
            ' Nonzero coefficients are counted first because the PON header needs the line count
            ' before the lines.
            CBU_Get_Coefs(nu_la_cmb)
            For nub_les_noe = 1 To nbcas
                If CombCoefs(nub_les_noe) <> 0 Then
                    nb_les_noe = nb_les_noe + 1
                End If
            Next nub_les_noe
            DecBlocUTI(nufic, "PON", nb_les_noe, 2, 0, nu_la_cmb)
            nb_les_noe = 0
            For nub_les_noe = 1 To nbcas
                If CombCoefs(nub_les_noe) <> 0 Then
                    nb_les_noe = nb_les_noe + 1
                    WriteLine(nufic, nb_les_noe, nub_les_noe, CombCoefs(nub_les_noe))
                End If
            Next nub_les_noe
        Next nu_la_cmb
    End Sub
    '
    Sub editRDMcmb(Optional ByRef rtf As GrRtfDocumentEngine = Nothing, _
                   Optional ByRef PTQ_edDonCmb As Short = 0)
        '
        'Utilisation pour sortie pictQ3RDM 
        'Déclaration des variables ---------------------
        Dim NomsPresents, EmptyLevel As Boolean
        Dim bn_cmb, bb_cmb, bc_cmb, d_cmb, da_cmb, e_cmb, ea_cmb As Short
        Dim shmemint(1078) As Short
        Dim list_dcps_nu() As String
        Dim symodedirnoe(), syachenoe(), symodenoe(), NwFS(), Nw(), NwdFO(), NVent() As Short
        Dim maxlistnunoe, colNom, colDesc As Short
        Dim entete, ndumot As String
        '-----------------------------------------------------------

        'Pas de test sur les cmb car six types possibles par cmb !
        Dim j, k As Short


        ' shmemint(80+j) marks the combinations to print: BL takes those with BARcm, JV takes all,
        ' ML follows PTQ_edDonCmb (0 prints nothing, 1 all, 2 the list in SelCas parsed through
        ' listokc).
        Select Case rac
            Case "BL"
                For j = 1 To nbcmb
                    shmemint(80 + j) = CBU_Module.cmb_tab(j).BARcm
                Next
            Case "JV"
                For j = 1 To nbcmb
                    shmemint(80 + j) = True
                Next
            Case "ML"
                Select Case PTQ_edDonCmb
                    Case 0
                        Exit Sub
                    Case 1
                        For j = 1 To nbcmb
                            shmemint(80 + j) = True
                        Next
                    Case 2
                        DecompLineInput(SelCas, " ")
                        For j = 1 To xi
                            listokc(j, shmemint)
                        Next
                End Select
        End Select


        k = 0
        For j = 1 To nbcmb
            If shmemint(80 + j) Then k = k + 1
        Next j
        ' With nothing selected BL stops while the other cases print every combination; in ML a
        ' non-empty selection puts SelCas into tittit.
        If k = 0 Then
            If rac = "BL" Then Exit Sub
            For j = 1 To nbcmb
                shmemint(80 + j) = True
            Next
        ElseIf rac = "ML" Then
            tittit = " " & SelCas
        End If
        entete = imag(-87, False, False)
        If entete = "" Then entete = "Description des combinaisons-utilisateur"
        Call rtfPtitre(rtf, entete, "", False, False, False, False, False, False)
        '================================================================================
        '=================================================================================
        ReDim list_dcps_nu(998), NVent(998), NwdFO(998), Nw(998), NwFS(998)
        ReDim symodenoe(998), syachenoe(998), symodedirnoe(998)
        ' RTF output: a table of number, name (a column only when some printed combination has a
        ' name) and CBU_libellé description, then a second table listing flagged combinations per
        ' flag kind.
        If uRTF Then
            For k = 1 To nbcmb
                If shmemint(80 + k) And ncmb(k) > "" Then
                    NomsPresents = True : Exit For
                End If

            Next

            Call RTFtab_Raz()
            Call RTFtab_inicol_num(1, "Num", 1.2!, "C")
            If NomsPresents Then
                Call RTFtab_inicol(colNom, "#-554#", 2, "", "", 1, "G", 5)
            End If
            Call RTFtab_inicol(colDesc, "Descriptions", 10, "", "", 1, "G", 5)

            Call RTFtab_Start(rtf, "", False, True, False, 0)

            For k = 1 To nbcmb
                If shmemint(80 + k) Then
                    Call RTFtab_val(1, k, 0, False, e_ZeroMode.formated)
                    If colNom > 0 Then RTFtab_text(colNom) = ncmb(k)
                    RTFtab_text(colDesc) = CBU_libellé(k, False)
                    Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
                End If
            Next k

            Call RTFtab_end(rtf, False)

            For j = 1 To nbcmb
                If shmemint(80 + j) Then
                    With cmb_tab(j)
                        ' Per-flag Short arrays mark the printed combinations carrying each flag,
                        ' True being stored as -1; EmptyLevel records that at least one flag was
                        ' found.
                        If .BARcm Then bn_cmb = True : symodedirnoe(j) = True : EmptyLevel = True
                        If .BARcb Then bb_cmb = True : syachenoe(j) = True : EmptyLevel = True
                        If .BARba Then bc_cmb = True : symodenoe(j) = True : EmptyLevel = True

                        If .DEPv Then ea_cmb = True : NwFS(j) = True : EmptyLevel = True
                        If .DEPt Then da_cmb = True : Nw(j) = True : EmptyLevel = True
                        If .DEPe Then e_cmb = True : NwdFO(j) = True : EmptyLevel = True
                        If .DEPs Then d_cmb = True : NVent(j) = True : EmptyLevel = True
                    End With
                End If
            Next j
            '==================================================================================
            '=================================================================================
            If EmptyLevel Then
                ' Name prefixes of all combinations are gathered once and shared by every
                ' editRDMcmb2 call.
                Call QLstNomCmb(maxlistnunoe, list_dcps_nu)
                Call RTFtab_Raz()
                Call RTFtab_inicol(1, "#-774#", 6, "", "", 1, "G", 5)
                Call RTFtab_inicol(2, "#-872#", 7, "", "", 1, "G", 5)
                Call RTFtab_Start(rtf, "", True, True, False, 0)

                If bn_cmb Then editRDMcmb2(rtf, "barres - métal", symodedirnoe, _
                                           maxlistnunoe, list_dcps_nu)
                If bb_cmb Then editRDMcmb2(rtf, "barres - bois ", syachenoe, _
                                           maxlistnunoe, list_dcps_nu)
                If bc_cmb Then editRDMcmb2(rtf, "barres - béton", symodenoe, _
                                           maxlistnunoe, list_dcps_nu)

                If ea_cmb Then editRDMcmb2(rtf, "#-720# - #-835#", NwFS, _
                                           maxlistnunoe, list_dcps_nu)
                If da_cmb Then editRDMcmb2(rtf, "#-720# - totaux", Nw, _
                                           maxlistnunoe, list_dcps_nu)
                If e_cmb Then editRDMcmb2(rtf, "#-720# - eau", NwdFO, _
                                           maxlistnunoe, list_dcps_nu)
                If d_cmb Then editRDMcmb2(rtf, "#-720# - sismiques", NVent, _
                                           maxlistnunoe, list_dcps_nu)
                Call RTFtab_end(rtf, False)
            End If
        Else
            ' Plain-text output prints one formatted line per selected combination from v(1), s(2)
            ' and s(3) through usin.
            Call Pimag(-88, True)
            ndumot = imag(-89, False, False)
            For k = 1 To nbcmb
                If shmemint(80 + k) Then
                    v(1) = k : s(2) = ncmb(k) : s(3) = CBU_libellé(k, False)
                    PrintLine(Nued, usin(ndumot))
                End If
            Next k
        End If
        '==================================================================================
        '=================================================================================
    End Sub
    '
    Private Sub editRDMcmb2(ByRef rtf As GrRtfDocumentEngine, ByVal titre$, _
                         ByRef flg() As Short, _
                         ByRef nNomCmb As Short, ByRef LstNomCmb$())
        Dim j, k, i_noe, nu_noe, nuvbl As Short
        Dim shmemint(1000) As Short
        Dim asty As Boolean
        Dim str, NomNoeud$
        Const lsep$ = ";", frep$ = "-"
        ' For each name prefix, flagged combinations named that prefix plus a number in 1..1000
        ' form one row 'prefix : list', the list built by cvLstElt with ';' and '-'. Their flags
        ' are cleared in flg, the caller's array, so only unmatched combinations remain for the
        ' last row listed by number; the title shows on the first row only.
        titre = MsgNum(titre, False)
        For k = 1 To nNomCmb
            Mat_raz(shmemint, 0)
            nuvbl = Len(LstNomCmb$(k))
            asty = False : i_noe = 0
            For j = 1 To nbcmb
                If (flg(j) <> 0) AndAlso StrLeft(ncmb(j), LstNomCmb$(k), False) Then
                    NomNoeud$ = Mid(ncmb(j), nuvbl + 1)
                    If IsNumeric(NomNoeud$) Then
                        nu_noe = CShort(Val(NomNoeud$))
                        If (nu_noe > 0) And (nu_noe <= 1000) Then
                            shmemint(nu_noe) = True
                            flg(j) = 0
                            i_noe = maxi(i_noe, nu_noe)
                            asty = True
                        End If
                    End If
                End If
            Next j
            If asty Then
                RTFtab_text(1) = titre
                RTFtab_text(2) = LstNomCmb$(k) & " : " & _
                                 cvLstElt(i_noe, shmemint, lsep$, frep$, "")
                Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
                titre = ""
            End If
        Next
        'cas des num non trouves dans la liste de nom = titre "----"
        str = cvLstElt(nbcmb, flg, lsep$, frep$, "")
        If str > "" Then
            RTFtab_text(1) = titre
            RTFtab_text(2) = str
            Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
        End If
    End Sub
    '
    '------------------------------------------------------------------------
    Sub QLstNomCmb(ByRef n As Short, ByRef LstNomCmb() As String)
        Dim i, j As Short
        Dim NomNoeud As String
        ' Collects the distinct NomDebutCmb prefixes of named combinations in first-seen order;
        ' when the inner For ends without Exit For, i equals n+1, which marks a new prefix. RDM01,
        ' RDM02 and ELU1 give RDM and ELU.
        n = 0
        For j = 1 To nbcmb
            ' Tenir compte des cmb modifiages
            If ncmb(j) > "" Then
                NomNoeud = NomDebutCmb(j)
                If NomNoeud > "" Then
                    For i = 1 To n
                        If LstNomCmb(i) = NomNoeud Then Exit For
                    Next i
                    If i = n + 1 Then
                        n = n + 1
                        LstNomCmb(n) = NomNoeud
                    End If
                End If
            End If
        Next
    End Sub
    '
    Public Function nbcmb_BarCM() As Short
        ' Counts live combinations with BARcm, the result starting at 0 and growing in place; the
        ' six functions below count the other flags the same way.
        For i As Integer = 1 To nbcmb
            If cmb_tab(i).BARcm Then
                nbcmb_BarCM = nbcmb_BarCM + 1
            End If
        Next i
    End Function
    '
    Public Function nbcmb_BarCB() As Short
        For i As Integer = 1 To nbcmb
            If cmb_tab(i).BARcb Then
                nbcmb_BarCB = nbcmb_BarCB + 1
            End If
        Next i
    End Function
    '
    Public Function nbcmb_BarBA() As Short
        For i As Integer = 1 To nbcmb
            If cmb_tab(i).BARba Then
                nbcmb_BarBA = nbcmb_BarBA + 1
            End If
        Next i
    End Function
    '
    Public Function nbcmb_DepT() As Short
        For i As Integer = 1 To nbcmb
            If cmb_tab(i).DEPt Then
                nbcmb_DepT = nbcmb_DepT + 1
            End If
        Next i
    End Function
    '
    Public Function nbcmb_DepV() As Short
        For i As Integer = 1 To nbcmb
            If cmb_tab(i).DEPv Then
                nbcmb_DepV = nbcmb_DepV + 1
            End If
        Next i
    End Function
    '
    Public Function nbcmb_DepS() As Short
        For i As Integer = 1 To nbcmb
            If cmb_tab(i).DEPs Then
                nbcmb_DepS = nbcmb_DepS + 1
            End If
        Next i
    End Function
    '
    Public Function nbcmb_DepE() As Short
        For i As Integer = 1 To nbcmb
            If cmb_tab(i).DEPe Then
                nbcmb_DepE = nbcmb_DepE + 1
            End If
        Next i
    End Function
    '
    Public Sub CMN_AppelAide_Cmb(ByRef key As String)
        ' The help file name joins dHELP, the interface language value and '_MEL_CMB.hlp'.
        AppelAide(key, dHELP & Langue_Interface.Value & "_MEL_CMB.hlp")
    End Sub
    '
    Public Function CBU_ComparFlags(ByRef nucmb As Short, ByRef flags As t_cmb_tab) As Boolean
        With cmb_tab(nucmb)
            ' True when at least one storage flag is set both on the combination and in flags; no
            ' shared flag leaves False.
            CBU_ComparFlags = False
            If .DEPt And flags.DEPt Then CBU_ComparFlags = True
            If .DEPv And flags.DEPv Then CBU_ComparFlags = True
            If .DEPe And flags.DEPe Then CBU_ComparFlags = True
            If .DEPs And flags.DEPs Then CBU_ComparFlags = True
            If .BARcm And flags.BARcm Then CBU_ComparFlags = True
            If .BARcb And flags.BARcb Then CBU_ComparFlags = True
            If .BARba And flags.BARba Then CBU_ComparFlags = True
        End With
    End Function
    '
    Public Function CBU_SearchByCoef(ByVal coef() As Single) As Short
        '
        Dim nucmb, nucas As Short
        Dim val_1coef As Single
        Dim matches As Boolean
        ' Returns the first combination whose coefficients for cases 1..nbcas equal coef after
        ' rounding to four decimals, reading each value from the file; 0 when none matches.
        For nucmb = 1 To nbcmb
            matches = True
            For nucas = 1 To nbcas
                CBU_Get_1Coef(nucmb, nucas, val_1coef)
                If Math.Round(val_1coef, 4) <> Math.Round(coef(nucas), 4) Then
                    matches = False : Exit For
                End If
            Next

            If matches Then Return nucmb
        Next
        '
        'Rien trouvé ...
        Return 0
    End Function
    '
    '
    Public Function CBU_DernierIndice(ByRef nom As String) As Short
        Dim j, n, indice As Short
        ' Highest positive numeric suffix among combinations starting with nom and not marked
        ' selec_tmp; -9999 is a start value turned into 0 when nothing matched. With nom 'G' and
        ' unselected G02 and G07 the result is 7.
        CBU_DernierIndice = -9999
        n = Len(nom) + 1
        For j = 1 To nbcmb
            If StrLeft(ncmb(j), nom, False) And Not cmb_cmn(j).selec_tmp Then
                indice = Val(Mid(ncmb(j), n))
                If indice > 0 Then CBU_DernierIndice = maxi(CBU_DernierIndice, indice)
            End If
        Next j
        If CBU_DernierIndice = -9999 Then CBU_DernierIndice = 0
    End Function
    '
    Public Sub CBU_NomsIndicés()
        Dim old_trt_auto As Boolean
        Dim n As Short
        Dim nom, car As String
        Dim i As Short
        ' Prompts for a base name until it starts with an uppercase letter and holds only A to Z,
        ' digits, '-' and '_'; a bad character shows a message and GoTo dbt asks again.
        nucmd = -727 : inisaisie()
        Do
            xaX = 1
            saisieDon(False)
            If xi < 1 Or (xac(1) = "") Then Exit Sub
            nom = xac(1) : car = Left(nom, 1)
            If (car < "A") Or ("Z" < car) Then
                affmsg(-77, "nom combinaison", "", "", "")
            Else
                For i = 1 To Len(nom)
                    car = Mid(nom, i, 1)
                    Select Case car
                        Case "A" To "Z"
                        Case "0" To "9"
                        Case "-"
                        Case "_"
                        Case Else
                            affmsg(-725, car, "", "", "")

                            GoTo dbt
                    End Select
                Next i
                Exit Do
            End If
dbt:
        Loop
        ' Selected combinations are renamed base plus a two-digit index continuing after the
        ' unselected ones, so an existing G07 and three selected give G08, G09, G10.
        n = CBU_DernierIndice(nom)
        ' When sys(20) is 1, mllectu runs before the renaming and calculML after.
        old_trt_auto = sys(20) = 1
        If old_trt_auto Then Call mllectu()
        autosav("#-599# : #-726#", "", "", "")
        For i = 1 To nbcmb
            If cmb_cmn(i).selec_tmp Then
                n = n + 1
                ncmb(i) = nom & VB6.Format(n, "00")
            End If
        Next
        If old_trt_auto Then Call calculML(False, False, False)
    End Sub
    '
    Public Function CBU_GetNewIndex_ForName(ByVal Name As String) As Short
        Dim i, numcmb, temp As Short
        Dim nom As String
        ' Returns one more than the largest Val of the names passing the wStrLeft test, or 1 when
        ' none does.
        numcmb = 0
        For i = 1 To nbcmb
            nom = ncmb(i)
            If wStrLeft(nom, Name) Then
                temp = Val(nom)
                numcmb = maxi(numcmb, temp)
            End If
        Next
        Return (numcmb + 1)
    End Function
    '
    Public Function CBU_ReInit(Optional ByVal AffMsgErr As Boolean = True, _
                               Optional ByVal Name As String = "") As Short
        Dim old_trt_auto As Boolean
        Dim i As Short
        '
        For i = 1 To nbcmb
            ' A combination with exactly this name is reused; otherwise one is appended, or 0 is
            ' returned at MAXCMB. Either way it ends with zero coefficients and cleared flags.
            If ncmb(i) = Name Then GoTo dbt
        Next
        If nbcmb = MAXCMB Then
            If AffMsgErr Then
                MsgBox("Impossible de générer une combinaison " & Name)
            End If
            Return 0
        End If

        ' mllectu is called only on the append path.
        old_trt_auto = sys(20) = 1
        If old_trt_auto Then Call mllectu()

        nbcmb = nbcmb + 1
        i = nbcmb
dbt:
        ncmb(i) = Name
        CBU_Raz_Coefs(i)
        CBU_Raz_flags(i)
        Return i
    End Function
    '
    Public Sub CBU_Raz_flags(ByRef nucmb As Short)
        ' Restores the defaults of a new combination: no flags, not copied, black.
        With cmb_tab(nucmb)
            .BARba = False
            .BARcb = False
            .BARcm = False
            .DEPe = False
            .DEPs = False
            .DEPt = False
            .DEPv = False
            .CopiedFromAuto = False
            .Color = vbBlack
        End With
    End Sub
    '
    Public Sub CBU_Remove_CopiedFromAuto()
        Dim i As Short
        ' Walks downward so deletions do not skip entries shifted by CBU_Supprimer.
        For i = nbcmb To 1 Step -1
            If cmb_tab(i).CopiedFromAuto Then
                CBU_Supprimer(i)
            End If
        Next
    End Sub
    '
    Public Sub CBU_IndexByNames(ByRef ndx() As Short)
        '
        Dim i, TotalCombis As Short
        Dim NName As String
        Dim KName(998) As String
        ' Fills ndx with combination numbers ordered by a sort key, 'cmbN name' for user
        ' combinations and the bare name for auto-copied ones, sorted by StrTri2 together with
        ' ndx.
        TotalCombis = nbcmb
        For i = 1 To TotalCombis
            NName = Trim(ncmb(i))

            If cmb_tab(i).CopiedFromAuto = False Then NName = Trim("cmb" & CStr(i)) & " " & NName
            KName(i) = NName
            ndx(i) = i
        Next
        StrTri2(nbcmb, KName, ndx, False)
    End Sub
    '
    Public Function CBU_isELU(ByVal nucmb As Short) As Boolean
        ' Auto-copied combinations count when their name starts with STR or ACC in any case; the
        ' others follow their BARcm flag.
        With cmb_tab(nucmb)
            If .CopiedFromAuto Then
                Select Case UCase(Left(ncmb(nucmb), 3))
                    Case "STR", "ACC" : Return True
                    Case Else : Return False
                End Select
            Else
                Return .BARcm
            End If
        End With
    End Function
    '
    Public Function IsCmbDFO(ByVal nucmb As Short) As Boolean
        ' True when the name ends with DFOm or DFOp as tested by StrRight.
        Return StrRight(ncmb(nucmb), "DFOm", False) Or StrRight(ncmb(nucmb), "DFOp", False)
    End Function

End Module
