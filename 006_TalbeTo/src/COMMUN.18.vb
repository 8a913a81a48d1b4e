' Shared helpers for the COMMUN module: string utilities, numeric text parsing, and functions that
' sync ListView or ComboBox contents with global state such as Selec. LectDecode reads one line
' from an open file number and leaves its decoded forms in globals (LineDecode, LineDecode_Cmd,
' and the arrays filled by DecompString and DecompLineInput) for later code to read.
' ExecCmd_mnuConsult and ExecCmd_mnuSupTech each map a menu command string to an action. They
' return False only when they do not recognise the command, so a caller can try other handlers in
' turn. StrSxN_Empile builds run-length lists that StrSxN_Condens then turns into one string.
Option Strict Off
Option Explicit On

Imports TalbeTo.XX_Module
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Module COMMUN

	
	
    '10/02/2010


    Public Sub DonSng(ByRef ss As Single, ByVal l As String, Optional ByRef mini As Single = -2147484, Optional ByRef Nom_Undo As String = "")
        ' The text is evaluated by caltxt and the result is stored in ss on every call. Side
        ' effects happen only when the value actually changes.
        Dim s As Single

        s = caltxt(l, True, False)
        ' -2147484 is the default value of mini and means no lower bound. Any other mini raises a
        ' smaller result up to mini.
        If mini <> -2147484 And s < mini Then s = mini
        If s <> ss Then
            ' Nom_Undo is ByRef, so clearing it after autosav means a caller reusing the same
            ' variable saves an undo point only on the first change.
            If Nom_Undo > "" Then
                autosav(Nom_Undo, "", "", "")
                Nom_Undo = ""
            End If
            DonModif(-1)
        End If
        ss = s
    End Sub

    ''' <summary>
    ''' Returns numat when it is in 1..NBMATER, otherwise numatdef. For example, with NBMATER=5,
    ''' numat=0 gives numatdef and numat=3 gives 3.
    ''' </summary>
    Public Function test_numat(ByVal numat As Short, ByVal numatdef As Short) As Byte
        'If numat>0 and numat. NBMATER=le numat est ok,else=on prend le numatdef
        If 0 < numat And numat <= NBMATER Then
            test_numat = numat
        Else
            test_numat = numatdef
        End If
    End Function

    ''' <summary>
    ''' Concatenates str_Renamed NbRpt times. Zero or a negative count returns "".
    ''' </summary>
    Public Function StrRepeate(ByVal str_Renamed As String, ByVal NbRpt As Short) As String
        Dim i As Short

        StrRepeate = ""
        For i = 1 To NbRpt
            StrRepeate = StrRepeate & str_Renamed
        Next i
    End Function

	''' <summary>
	''' A positive prix is multiplied by M.d and 1000, so prix 2 and d 3 give 6000. A zero or
	''' negative prix is returned as its absolute value, so -40 gives 40.
	''' </summary>
	Public Function MatPrixM3(ByRef M As Tmat) As Single
		If M.prix > 0 Then
			MatPrixM3 = M.prix * M.d * 1000
		Else
			MatPrixM3 = System.Math.Abs(M.prix)
		End If
	End Function

	Public Function NbSpace(ByVal str_Renamed As String) As Short
		NbSpace = NbChrInStr(str_Renamed, " ")
	End Function

	''' <summary>
	''' The count ignores case because both sides are upper-cased. Only single characters of
	''' str_Renamed are compared, so a c longer than one character always gives 0.
	''' </summary>
	Public Function NbChrInStr(ByVal str_Renamed As String, ByVal c As String) As Short
		Dim m As String
		Dim i As Short
		c = UCase(c)
		For i = 1 To Len(str_Renamed)
			m = UCase(Mid(str_Renamed, i, 1))
			If m = c Then NbChrInStr = NbChrInStr + 1
		Next 
	End Function

	'UPGRADE_NOTE: l'argument k a été mis à jour pour être passé par référence. Cliquez ici pour en savoir plus sur 'ascendance'
	Public Sub DelMultiSpace(ByRef k As String)
		'élimine les espaces multiples dans l'analyse mot par mot
		Dim w, bl As String
		' Each Replace pass only halves runs of spaces, so the loop repeats until no double space
		' is left. For example, "a    b" becomes "a  b" and then "a b".
		w = "  "
		bl = " "
		Do While InStr(k, w) > 0
			k = Replace(k, w, bl)
		Loop 
	End Sub

	'Supprime n caractère à gauche de la chaine w
	Public Function StrDelLeft(ByVal w As String, ByVal n As Short) As String
		' Mid starts at position n+1, so n=0 returns the whole string and an n past the end
		' returns "".
		StrDelLeft = Mid(w, n + 1)
	End Function

	'Supprime n caractère à droite de la chaine w
	Public Function StrDelRight(ByVal w As String, ByVal n As Short) As String
		Dim dpk As Short
		' A negative dpk means n is longer than the string. That case returns "" instead of
		' calling Left with a negative length.
		dpk = Len(w) - n
		If dpk >= 0 Then
			StrDelRight = Left(w, dpk)
		Else
			StrDelRight = ""
		End If
	End Function

	''' <summary>
	''' Searches lst(1) to lst(n) only, so element 0 is ignored. Returns False when v is not found
	''' or when n is 0.
	''' </summary>
	Public Function InMat1i(ByVal n As Short, ByVal lst() As Short, ByVal v As Short) As Boolean
		Dim i As Short
		For i = 1 To n
			If lst(i) = v Then
				InMat1i = True
				Exit Function
			End If
		Next 
	End Function

    Public Function InMatStr(ByVal v As String, ByVal lst() As String, Optional ByVal n As Short = 0, Optional ByVal OptionBase1 As Boolean = True) As Short
        'Retourne le No du 1er élément ("v") trouvé dans lst. SINON -1 !!
        Dim i, na, nb As Short

        ' With OptionBase1 the search starts at index 1, otherwise at 0. When n is 0 it runs to
        ' the array's upper bound. The result is the matching index, or -1 when there is no match.
        na = IIf(OptionBase1, 1, 0)
        nb = IIf(n = 0, UBound(lst), n)
        For i = na To nb
            If lst(i) = v Then
                InMatStr = i
                Exit Function
            End If
        Next i
        Return -1
    End Function

    Public Sub LectDecode(ByRef nufic As Short, Optional ByRef ChangeVirguleAUTO As Boolean = True, Optional ByRef NoUcase As Boolean = False)
        Dim b As String
        Dim s As String

        ' Reads the next line from the file opened as nufic.
        b = LineInput(nufic)

        s = Trim(b)
        ' A line whose trimmed text starts with an apostrophe is treated as a comment and decoded
        ' as an empty line.
        If StrLeft(s, "'", False) Then b = ""

        ' LineDecode keeps the line before commas are changed and before trimming, while the
        ' arrays below get the processed text.
        LineDecode = b

        LineDecode_Cmd = StrDel1ierMot(b, " ")
        ' A command word of "_" counts as no command.
        If (LineDecode_Cmd = "_") Then LineDecode_Cmd = ""

        ' Commas become dots so that decimals written with a comma can be parsed as numbers.
        If ChangeVirguleAUTO Then b = Replace(b, ",", ".")

        b = Trim(b)
        ' The same line is split twice: as typed into xac0 and xi, then upper-cased through
        ' DecompLineInput.
        DecompString(b + "", " ", 1000, xac0, xi, False)
        DecompLineInput(UCase(b), " ")
    End Sub

    Public Function ExecCmd_mnuConsult(ByRef c As String) As Boolean
        'mnu:=menu, 
        Dim status As Boolean
        Dim fic As String
        Dim x() As String

        ' status stays True for every recognised command, even if the action does nothing. Only
        ' the final Else sets it to False.
        status = True
        Select Case c
            Case "CONSULT_STATS"
                Stats_Consult()
            Case "SUPPR_STATS"
                Stats_Delete()

            Case "WWW.WELVIDEX"
                Ouvrir_Site_Web("http://www.vendor.example")
            Case "WWW.DEMO.ML"
                Ouvrir_Site_démoAVI_MELODY()
            Case "WWW.DEMO.AS"
                Ouvrir_Site_démoAVI_ADV_STEEL()
            Case "WWW.DEMO.AD"
                Ouvrir_Site_démoAVI_ADV_DESIGN()
            Case "WWW.DEMO"
                Ouvrir_Site_démoAVI()
            Case "WWW.MELODY"
                Ouvrir_Site_Melody()
            Case "WWW.AVANTAGES"
                Ouvrir_Site_Avantages()
            Case "WWW.FORUM.MELODY"
                Ouvrir_Site_Web("http://www.vendor.example/fr/forum_software.asp?software=5")

            Case "A.PROPOS.DE", "ABOUT"
                ' The main form is disabled while the About dialog is shown modally, then enabled
                ' again.
                MainForm.Enabled = False
                About.ShowDialog()
                MainForm.Enabled = True

            Case "CONSULT_TRUSQL"
                consultFic_TrusqL()
            Case "CONSULT_TOLES"
                consultFicToles()
            Case "CONSULT_MAT"
                AppelCommunMAT()
            Case "CONSULT_PROF"
                AppelCommunGAM()
            Case "CONSULT_REV"
                AppelCommunREV()
            Case "CONSULT_RAIL"
                AppelCommunRAIL()

            Case "AIDE_SOMMAIRE"
                CHM_PrgSommaire()

            Case "LIVEUPDATE.CHECKNOW", "LIVEUPDATE.SWITCH.CHECK", "LIVEUPDATE.SWITCH.DISPLAY"
                ExecFlashUpdateCommand(c)

            Case "HIS"
                ' The file name is built from the resource folder, the interface language, rac3
                ' and a suffix. When miseaupoint is set the file opens in the editor, otherwise in
                ' the viewer.
                fic = dRESOURCE + Langue_Interface.Value + "_MEL_" + rac3 + "_HIS.TXT"
                If miseaupoint Then
                    Editeur(fic, False)
                Else
                    Consultfic(fic)
                End If
            ' The range compares strings alphabetically, and Right(c, 4) takes the last four
            ' characters as the year. For example, "HIS_2009" opens the _MEL_ file for rac3 and
            ' 2009 with the _HIS.TXT suffix. "HIS_CMN_..." does not fall in this range because "C"
            ' sorts after "2".
            Case "HIS_2007" To "HIS_2100"
                fic = dRESOURCE + Langue_Interface.Value + "_MEL_" + rac3 + Right(c, 4) + "_HIS.TXT"
                If miseaupoint Then
                    Editeur(fic, False)
                Else
                    Consultfic(fic)
                End If

            Case "HIS_CMN"
                fic = dRESOURCE + Langue_Interface.Value + "_MEL_CMN_HIS.TXT"
                If miseaupoint Then
                    Editeur(fic, False)
                Else
                    Consultfic(fic)
                End If
            Case "HIS_CMN_2007" To "HIS_CMN_2100"
                fic = dRESOURCE + Langue_Interface.Value + "_MEL_CMN" + Right(c, 4) + "_HIS.TXT"
                If miseaupoint Then
                    Editeur(fic, False)
                Else
                    Consultfic(fic)
                End If

            Case "BUG_2007" To "BUG_2100"
                fic = dRESOURCE + Langue_Interface.Value + "_MEL_" + rac3 + Right(c, 4) + "_BUG.TXT"
                If miseaupoint Then
                    Editeur(fic, False)
                Else
                    Consultfic(fic)
                End If
            Case "BUG"
                fic = dRESOURCE + Langue_Interface.Value + "_MEL_" + rac3 + "_BUG.TXT"
                If miseaupoint Then Editeur(fic, False) Else Consultfic(fic)

            Case "BUG_CMN_2007" To "BUG_CMN_2100" 'CMN=commun
                fic = dRESOURCE + Langue_Interface.Value + "_MEL_CMN" + Right(c, 4) + "_BUG.TXT"
                If miseaupoint Then
                    Editeur(fic, False)
                Else
                    Consultfic(fic)
                End If
            Case "BUG_CMN"
                fic = dRESOURCE + Langue_Interface.Value + "_MEL_CMN_BUG.TXT"
                If miseaupoint Then
                    Editeur(fic, False)
                Else
                    Consultfic(fic)
                End If


            ' The last four characters are passed to CHM_News, so "VERSION_2010" passes "2010".
            Case "VERSION_2001" To "VERSION_2100"
                'Les propriétés des programmes MELODY, ADVANCE DESIGN, STEEL,...
                CHM_News(Right(c, 4))

            Case Else
                ' A command starting with "CHM!" is split on "!". One part calls CHM with an empty
                ' second argument and two parts pass both. With more parts nothing is called, but
                ' the command still counts as handled.
                If wStrLeft(c, "CHM!") Then
                    x = Split(c, "!")
                    Select Case UBound(x)
                        Case 0 : CHM(x(0), "")
                        Case 1 : CHM(x(0), x(1))
                    End Select
                Else
                    status = False
                End If
        End Select
        Return status
    End Function

    Public Function ExecCmd_mnuSupTech(ByRef c As String) As Boolean
        ' noter pour "LIVEUPDATE.SWITCH.CHECK" & "LIVEUPDATE.SWITCH.CHECK" => recapitulatif_version
        ' dans Utilitaires du menu ML_FRAME

        Dim status As Boolean
        Dim nom_sauv_ini As String
        Dim nomfic As String
        Dim k As Short
        Dim message As String

        Dim LastWriteTime1 As Date

        status = True
        Select Case c
            Case "DEL_ALL_RTF"
                nomfic = disc + "*.RTF"
                ' Deletes every .RTF file in disc when any exist, otherwise shows message -307.
                If FichiersExistent(nomfic) Then Kill(nomfic) Else affmsg(-307, disc, "RTF", "", "")

            Case "MELODY.INI_PRECEDENT"
                nom_sauv_ini = FicWinIni
                ' The INI to restore is MELODY followed by the numeric value of vers minus one, in
                ' the Windows folder. For example, vers "9" looks for MELODY8.INI.
                nomfic = GetWindowsDir() + "MELODY" + CStr(Val(vers) - 1) + ".INI"
                If FichierExiste(nomfic, True) Then
                    w95recycle_1Fichier((MainForm.Handle.ToInt32), nom_sauv_ini, True)
                    FileCopy_Renamed(nomfic, nom_sauv_ini)
                    message = msgout(-324, "", "", "") + cr

                    ' After restoring the INI, jumps to label 0 in the MELODY.INI_SUPPRIMER case
                    ' so the same follow-up message and exit prompt are shown.
                    GoTo 0
                End If

            Case "SENDTO"
                PRG_SendAnEmail()
            Case "CLEAN_PROJECT"
                CLEAN_PROJECT("")

            Case "MELODY.INI_EDITER"
                nom_sauv_ini = FicWinIni
                Shell("NOTEPAD.EXE """ + nom_sauv_ini + """", AppWinStyle.MaximizedFocus)
            Case "MELODY.INI_SUPPRIMER"
                nom_sauv_ini = FicWinIni
                w95recycle_1Fichier((MainForm.Handle.ToInt32), nom_sauv_ini, True)
                ' If the INI still exists after being sent to the recycle bin, the prompt is
                ' skipped.
                If My.Computer.FileSystem.FileExists(nom_sauv_ini) Then Exit Select
                message = msgout(-325, titre_prog, "", "") + cr

0:
                ' Shared tail reached by falling through from the INI deletion or by GoTo 0. Extra
                ' lines are added to any message already built, and answering Yes ends the program
                ' at once with End.
                message = message + msgout(-327, "", "", "") + cr + cr
                message = message + msgout(-328, titre_prog, "", "") + cr
                message = message + msgout(-329, "", "", "")
                If MsgBox(message, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    End
                End If

            Case "HASP_INFO"
                interroHASP_ML("", True)
            Case "SYSTEM_INFO"
                StartSysInfo()

            Case "HIS.SESSION_SUPPRIMER"
                HISTORIC_init()
            Case "HIS.SESSION.BAK_EDIT"
                consultfic(FicHisBak)
            Case "HIS.SESSION_EDIT"
                consultHis()


            Case "HASP.CFG_EDITER"
                nomfic = dprg + "HASP." + rac + "X"
                ' Uses the file named after rac when it exists, otherwise falls back to HASP.MLX.
                If Dir(nomfic) = "" Then nomfic = dprg + "HASP.MLX"
                If FichierExiste(nomfic, True) Then
                    ' The write time is read before and after ExecCmd returns. The exit prompt
                    ' appears only when the two times differ.
                    LastWriteTime1 = FileDateTime(nomfic)
                    ExecCmd("NOTEPAD.EXE """ + nomfic + """")
                    If LastWriteTime1 <> FileDateTime(nomfic) Then
                        message = msgout(-326, "", "", "") + cr
                        GoTo 0
                    End If
                End If
            Case "RESET_FIC_PARA"
                ResetFicPara()

            Case "SUPPR.TAB.DEFAUTS"
                ' The ??? wildcard matches exactly three characters between TAB_ and the suffix.
                nomfic = dtrv + "TAB_???_Datas." + rac + "T"
                If FichiersExistent(nomfic) Then Kill(nomfic)
                nomfic = dtrv + "TAB_???__Results." + rac + "T"
                If FichiersExistent(nomfic) Then Kill(nomfic)
            Case "SUPPR.OPTGRA.SEQ"
                nomfic = dSTANDARD + "SEQ.TRACAGE_*." + rac + "G"
                If FichiersExistent(nomfic) Then Kill(nomfic)

            Case "SUPPR.OPTGRA.DEFAUTS"
                nomfic = dSTANDARD + "DEFAUT_*." + rac + "G"
                If FichiersExistent(nomfic) Then Kill(nomfic)

            Case "SUPPR.MAT_PROF"
                ' Clears numat on profiles 1..ngam in memory before recycling the stored
                ' PROF_MAT.MLX file.
                For k = 1 To ngam
                    gam(k).numat = 0
                Next
                nomfic = dprg + "PROF_MAT.MLX"
                If My.Computer.FileSystem.FileExists(nomfic) Then w95recycle_1Fichier((MainForm.Handle.ToInt32), nomfic, True)

            Case Else
                status = False
        End Select

        Return status
    End Function

    ''' <summary>
    ''' Each item's text is read with Val as an index into Selec. Every item whose index is positive
    ''' is marked, whether or not it is selected, and the number marked is returned.
    ''' </summary>
    Public Function ListViewALL_2_selec(ByRef lvw As System.Windows.Forms.ListView, Optional ByRef nbSEL As Short = 0) As Short
        Dim i, j As Short

        ' Mat_RAZ is called on Selec before the loop, then the loop sets Selec(j) to True for each
        ' positive index.
        Mat_RAZ(Selec, 0)
        nbSEL = 0
        With lvw
            For i = 1 To .Items.Count
                With .Items.Item(i - 1)
                    j = Val(.Text)
                    If j > 0 Then
                        Selec(j) = True
                        nbSEL = nbSEL + 1
                    End If
                End With
            Next i
        End With
        Return nbSEL
    End Function

    ''' <summary>
    ''' Flips the selection of items with a positive index and forces the others to unselected.
    ''' Returns how many items end up selected. Selec is not changed.
    ''' </summary>
    Public Function ListViewSelected_Inverse(ByRef lvw As System.Windows.Forms.ListView, Optional ByRef nbSEL As Short = 0) As Short
        Dim i, j As Short

        nbSEL = 0
        With lvw
            For i = 1 To .Items.Count
                With .Items.Item(i - 1)
                    j = Val(.Text)
                    If j > 0 Then
                        .Selected = Not .Selected
                        If .Selected Then nbSEL = nbSEL + 1
                    Else

                        .Selected = False
                    End If
                End With
            Next i
        End With
        Return nbSEL
    End Function

    ''' <summary>
    ''' Like ListViewALL_2_selec, but only selected items with a positive index are copied into
    ''' Selec.
    ''' </summary>
    Public Function ListViewSelected_2_selec(ByRef lvw As System.Windows.Forms.ListView, Optional ByRef nbSEL As Short = 0) As Short
        Dim i, j As Short

        Mat_RAZ(Selec, 0)
        nbSEL = 0
        With lvw
            For i = 1 To .Items.Count
                With .Items.Item(i - 1)
                    j = Val(.Text)
                    If .Selected And j > 0 Then
                        Selec(j) = True
                        nbSEL = nbSEL + 1
                    End If
                End With
            Next i
        End With
        Return nbSEL
    End Function

    Public Function Cmb_1erItemNoNum(ByRef c As System.Windows.Forms.ComboBox) As Single
        ' = SI c. LE 1 er Item est Numerique ET Non nul => retourne ce Numerique
        ' ELSI c. LE 2 ème Item existe
        ' alors (car le 1er Item ne doit pas etre non zéro) => retourne le 2ème ITEM,
        ' SINON retourne 0

        Dim DefaultItemNoNum As Single

        ' Returns the first item when its numeric value is non-zero. Otherwise it returns the
        ' second item's value if there is one. An empty combo, or a zero first item with no second
        ' item, leaves the default 0.
        If c.Items.Count Then
            DefaultItemNoNum = Val(VB6.GetItemString(c, 0))
            If DefaultItemNoNum Then
                Return DefaultItemNoNum
            ElseIf c.Items.Count > 1 Then
                Return Val(VB6.GetItemString(c, 1))
            End If
        End If
    End Function

    Public Function Cmb_derItem(ByRef c As System.Windows.Forms.ComboBox) As Single
        ' Reads the value of the last item in the list with Val.
        Return Val(VB6.GetItemString(c, c.Items.Count - 1))
    End Function


    Public Function StrRightDot(ByVal str_Renamed As String, Optional ByRef c As String = ".") As String
        '=elimine tous les car à partir du 1er c(=par déf ".")
        Dim i As Short
        Dim s, res As String

        res = ""
        str_Renamed = Trim(str_Renamed)
        ' Scans from the end, so the result is the text after the last c, not the first. For
        ' example, "a.b.txt" gives "txt". When c is not found, "" is returned.
        For i = Len(str_Renamed) To 1 Step -1
            s = Mid(str_Renamed, i, 1)
            If s = c Then
                StrRightDot = res
                Exit Function
            End If
            res = s & res
        Next i
        StrRightDot = ""

    End Function


    ''' <summary>
    ''' Joins l(1) to l(n) with Separator between them and none at the ends. n=0 gives "".
    ''' </summary>
    Public Function StrMat2Str(ByVal n As Short, ByRef l() As String, Optional ByRef Separator As String = vbCr) As String
        Dim i As Short

        StrMat2Str = ""
        For i = 1 To n
            If i = 1 Then
                StrMat2Str = l(i)
            Else
                StrMat2Str = StrMat2Str & Separator & l(i)
            End If
        Next i
    End Function

    ''' <summary>
    ''' Run-length stacking: a string equal to the last entry adds one to its count, and a different
    ''' string opens a new entry. For example, "A", "A", "B" gives nt=2, nS={2,1}, lstS={"A","B"}.
    ''' The arrays must have room for nt+1 entries.
    ''' </summary>
    Public Sub StrSxN_Empile(ByVal s As String, ByRef nt As Short, ByRef nS() As Short, ByRef lstS() As String)
        'Empile de fc1 ds ta$

        If nt > 0 Then
            If s = lstS(nt) Then
                nS(nt) = nS(nt) + 1
            Else
                nt = nt + 1
                nS(nt) = 1
                lstS(nt) = s
            End If
        Else
            nt = 1
            nS(nt) = 1
            lstS(nt) = s
        End If
    End Sub

    ''' <summary>
    ''' Entries are joined with "/" and counts above 1 are written as a prefix with "*". For
    ''' example, nS={2,1} and lstS={"A","B"} give "2*A/B".
    ''' </summary>
    Public Function StrSxN_Condens(ByVal nt As Short, ByVal nS() As Short, ByVal lstS() As String) As String
        'Condense dans ta$ la nature des objets/matériaux
        Dim l As String
        Dim i As Short

        l = ""
        For i = 1 To nt
            If i > 1 Then l = l & "/"
            If nS(i) > 1 Then l = l & CStr(nS(i)) & "*"
            l = l & lstS(i)
        Next
        StrSxN_Condens = l
    End Function

    Public Function StrRight_Int(ByVal sss As String) As Short
        'Selectionne le ENTIER à la fin et retourne la chaine (si cette chaine n'est pas un entier ON RETOURNE 0)
        '20.07.95 v4.02
        Dim e As Single
        Dim s, S2 As String

        S2 = ""
        sss = Trim(sss)
        ' Collects the trailing digits of the trimmed text. For example, "POUTRE 12" gives "12",
        ' and text with no trailing digits gives "", which Val turns into 0.
        For i As Short = Len(sss) To 1 Step -1
            s = Mid(sss, i, 1)
            If "0" <= s And s <= "9" Then
                S2 = s + S2
            Else
                Exit For
            End If
        Next i
        e = Val(S2)

        ' Values outside -32767..32767 are not assigned, so the function returns 0 for them.
        If -32767 <= e And e <= 32767 Then StrRight_Int = e
    End Function

    Public Function StrRight_GetInt(ByVal str As String) As Integer
        'Selectionne le ENTIER à la fin et retourne la chaine (si cette chaine n'est pas un entier ON RETOURNE 0)
        '20.07.95 v4.02
        Dim i As Short
        Dim e As Integer
        Dim s, S2 As String

        S2 = ""
        str = Trim(str)
        For i = Len(str) To 1 Step -1
            s = Mid(str, i, 1)
            If "0" <= s And s <= "9" Then
                S2 = s & S2
            Else
                Exit For
            End If
        Next i
        ' Same scan as StrRight_Int but returned as Integer with no range check. For example,
        ' "ABC100000" gives 100000.
        e = Val(S2)
        StrRight_GetInt = e

    End Function

    Public Sub StrTri(ByRef n As Short, ByRef v() As String, Optional ByVal SupprDoublons As Boolean = False)
        'Tri "DICO" d'un vect de STR; avec SupprDoublons=élimination des doublons
        If n = 0 Then Exit Sub
        Dim mt() As Short
        ' mt is an index-sized work array of n+1 Shorts passed to StrTri2 along with n, v and the
        ' duplicate option. n is passed by reference.
        ReDim mt(n)
        StrTri2(n, v, mt, SupprDoublons)
    End Sub

End Module
