Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Module COMMUN

    'Numéro de l'index du sous menu Flash (dans le menu aide)

    Public Function ExecFlashUpdateCommand(Optional ByVal cmd As String = "LIVEUPDATE.CHECKNOW.ONSTART") As Boolean
        ' Fonction servant à récupérer l'état de la mise à joure automatique (oui / Non) et l'état de l'affichage de la fenêtre de mise à jour
        ' puis appel la dll de mise à jour suivant la variable "cmd".
        ' Les valeurs possible de cmd sont, LIVEUPDATE.CHECKNOW (on vérifie la présence de mise à jour)
        ' LIVEUPDATE.CHECKNOW.ONSTART ( on vérifie la présence de mise à jour + affichage de la fenêtre de mise à jour)
        ' LIVEUPDATE.GET.CHECK (Retourne pour True si la mise à joure automatique est activée, False sinon)
        ' LIVEUPDATE.SWITCH.CHECK (Change l'état de la mise à jour automatique)
        ' LIVEUPDATE.GET.DISPLAY (Retourne pour True si la fenêtre de mise à jour est autorisée à s'afficher, False sinon)
        ' LIVEUPDATE.SWITCH.DISPLAY (Change l'état de l'affichage de la fenêtre de mise à jour)

        ' Récupère la valeur de l'option dans la base de registre
        ' et vérifie si celle ci est differente de 0 (no) 1 (yes), Si differente la force a 1

        Dim nProductName As Integer = 5             ' Identifiant, si la valeur de changement => changer les clés de registre de "GRTCLiveUpdate13.dll" aussi
        Dim nLastIsGoodStatus As Boolean = False 'Determine le dernier état de Live update a été correct (non utilisée depuis la 2016)
        Dim nProductLang As Integer = &HC           ' Code langue (en dur)
        Dim nSubProductLang As Short = &H0          ' Code sous langue (en dur)

        Dim nAcadVer As Integer                     ' Version d'Autocad (Delete la possibilité de mise à jour de vhlp)
        ' This is part of regString and is also passed to the updater, so changing it moves where
        ' both options are read and written.
        Dim sVersion As String = "2013"     ' Version de RTD (ex 2013)
        Dim nSpNum As Integer = ServicePackNum      ' Numéro du service pack
        Dim sRegPath As String                      ' Registre dans le pc du client
        Dim isAutoCheck As Boolean                  ' True / False, contient l'état de la mise à joure automatique
        Dim bCheck As Boolean                       ' True / False, si true, le live update cherche les mises à joure (et affiche l'interface en fonction de l'option)

        ' Récupération de l'option de mise à jour automatique (par défaut à Oui)
        Dim isGoodReg As Boolean = True
        Dim rAutoCheck As Integer                   ' Valeur retournée par la base de registre
        Dim sAutoCheck As String = "" 'Chaîne contenant le statut de la mise à jour automatique
        Dim regString As String = "Software\Welvidex\GARBERO Platform\" & sVersion & "\Melody\Settings\LiveUpdate"

        Dim isDisplaying As Boolean = True
        Dim rDisplaying As Integer                   ' Valeur retournée par la base de registre
        Dim sDisplaying As String = "" 'Chaîne contenant le statut de la mise à jour automatique

        sRegPath = "HKCU\" + regString
        nAcadVer = 0

        Dim goId As String
        Try
            'Essai de récupération du check.
            goId = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" + regString, "CheckLiveUpdate", 1)
            ' The value may be stored as text ("Yes"/"No") or as a number. Any other text reads
            ' through Val as 0, i.e. disabled, and is then kept as a valid "No".
            Select Case UCase(goId)
                Case "NO"
                    rAutoCheck = 0
                Case "YES"
                    rAutoCheck = 1
                Case Else
                    rAutoCheck = Val(goId)
            End Select

            'Si la chaine est vide.
            If (IsNothing(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" + regString, "CheckLiveUpdate", 1))) Then
                'on force la valeur du check à 1 (Yes) 
                rAutoCheck = 1
                'On indique que la clé dans le registre n'existe pas
                isGoodReg = False
            End If

            If (1 = rAutoCheck) Then
                sAutoCheck = "Yes"
            Else
                sAutoCheck = "No"
            End If
        Catch ex As NullReferenceException
            isGoodReg = False
        End Try

        'Si dans le registre la valeur contenue dans l'option check n'est pas Oui / Non alors l'option n'est pas valide
        If (sAutoCheck.ToUpper <> "NO" And sAutoCheck.ToUpper <> "YES") Then
            isGoodReg = False
        End If

        'Si l'option n'est pas valide (clé manquante, erreur de valeur, etc.) on tente de la créer en valeur par défaut (Yes)
        If (isGoodReg = False) Then
            ' The repair writes the integer 1, so after any call the value exists, even for the
            ' GET commands.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" + regString, "CheckLiveUpdate", 1)
            sAutoCheck = "Yes"
        End If


        'Récupération de l'option "Affichage de la fenêtre de mise à jour" (Par défaut à Oui)
        Try
            goId = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" + regString, "DisplayLiveUpdateDlg", 1)
            ' Unlike CheckLiveUpdate, unrecognised text here counts as 1 (shown); only "No" reads
            ' as 0.
            If IsNumeric(goId) Then
                rDisplaying = Val(goId)
            Else
                If UCase(goId) = "NO" Then
                    rDisplaying = 0
                Else
                    rDisplaying = 1
                End If
            End If

            'Si la chaine est vide.
            If (IsNothing(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" + regString, "DisplayLiveUpdateDlg", 1))) Then
                'on force la valeur du check à 1 (Yes) 
                rDisplaying = 1
                'On indique que la clé dans le registre n'existe pas
                isDisplaying = False
            End If

            If (1 = rDisplaying) Then
                sDisplaying = "Yes"
            Else
                sDisplaying = "No"
            End If
        Catch ex As NullReferenceException
            isDisplaying = False
        End Try

        'Si dans le registre la valeur contenue dans l'option check n'est pas Oui / Non alors l'option n'est pas valide
        If (sDisplaying.ToUpper <> "NO" And sDisplaying.ToUpper <> "YES") Then
            isDisplaying = False
        End If

        'Si l'option n'est pas valide (clé manquante, erreur de valeur, etc.) on tente de la créer en valeur par défaut (Yes)
        If (isDisplaying = False) Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" + regString, "DisplayLiveUpdateDlg", 1)
            sDisplaying = "Yes"
        End If


        ' The return value depends on cmd: the option state after the GET or SWITCH commands, the
        ' updater's result for the two CHECKNOW commands, and False for any other string.
        isAutoCheck = False ' Valeur par défaut de l'option de mise à jour automatique
        bCheck = True ' Valeur par défaut de la recherche de mise à jour 
        Select Case cmd
            Case "LIVEUPDATE.CHECKNOW.ONSTART"
                ' Only the ONSTART variant passes True as nLastIsGoodStatus to the updater.
                nLastIsGoodStatus = True
                bCheck = True
            Case "LIVEUPDATE.CHECKNOW"
                nLastIsGoodStatus = False
                bCheck = True
            Case "LIVEUPDATE.GET.CHECK"
                If (sAutoCheck = "Yes") Then
                    isAutoCheck = True
                End If
                bCheck = False
            Case "LIVEUPDATE.SWITCH.CHECK"
                If (sAutoCheck = "Yes") Then
                    'On désactive la mise à jour
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" + regString, "CheckLiveUpdate", 0)
                    isAutoCheck = False
                Else
                    'On active la mise à jour
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" + regString, "CheckLiveUpdate", 1)
                    isAutoCheck = True
                End If

                'On change l'état de l'option d'affichage des mises a jour dans le menu FAQ
                bCheck = False
                ' The check item sits at indexMenuFlashInfo and the display item at the next
                ' index. Both must be ToolStripMenuItem, or the CType throws.
                With MainForm.mnuHLP.DropDownItems
                    CType(.Item(indexMenuFlashInfo + 0), ToolStripMenuItem).Checked = isAutoCheck
                End With
            Case "LIVEUPDATE.GET.DISPLAY"
                If (sDisplaying = "Yes") Then
                    isAutoCheck = True
                End If
                bCheck = False
            Case "LIVEUPDATE.SWITCH.DISPLAY"
                If (sDisplaying = "Yes") Then
                    'On désactive l'affichage de la fenêtre de mise à jour
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" + regString, "DisplayLiveUpdateDlg", 0)
                    isAutoCheck = False
                Else
                    'On active l'affichage de la fenêtre de mise à jour
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" + regString, "DisplayLiveUpdateDlg", 1)
                    isAutoCheck = True
                End If

                'On change l'état de l'option d'affichage des mises a jour dans le menu FAQ
                bCheck = False
                With MainForm.mnuHLP.DropDownItems
                    CType(.Item(indexMenuFlashInfo + 1), ToolStripMenuItem).Checked = isAutoCheck
                End With
            Case Else
                bCheck = False
        End Select

        If bCheck Then
            ' Nom du produit à appeler pour la mise à jour
            isAutoCheck = launchLiveUpdate(nProductName, nLastIsGoodStatus, nProductLang, nSubProductLang, sVersion, nSpNum, sRegPath, nAcadVer, MainForm.Handle)
        End If

        Return isAutoCheck
    End Function


    ''' <summary>
    ''' Splits w into plain runs and brace groups, keeping the braces. For example, "ab{cd}ef" gives
    ''' nw = 3 with "ab", "{cd}", "ef". An unclosed "{" keeps the rest as one piece, and a blank w
    ''' gives nw = 0.
    ''' </summary>
    Public Sub SplitAccolades(ByVal w As String, ByRef nw As Short, ByRef ww() As String)
        ' ww is filled from index 1 up to its upper bound; index 0 is never written. When the
        ' count reaches UBound, the whole unsplit remainder goes into that last slot.
        Dim NUM As Short = UBound(ww)

        nw = 0
        If Trim(w) = "" Then Exit Sub
        Dim nb_accolade As Short
        nb_accolade = InStr(w, "{")

        If nb_accolade = 0 Then
            nw = 1
            ww(1) = w
            Exit Sub
        End If
        Do
            ' This is skipped when w starts with "{", so no empty piece is stored.
            If 1 < nb_accolade Then
                nw = nw + 1
                If nw = NUM Then
                    ww(nw) = w
                    Exit Sub
                End If
                ww(nw) = Left(w, nb_accolade - 1)
                w = Mid(w, nb_accolade)
            End If
            nb_accolade = InStr(w, "}")
            If nb_accolade = 0 Then
                nw = nw + 1
                ww(nw) = w
                Exit Sub
            End If
            nw = nw + 1
            If nw = NUM Then
                ww(nw) = w
                Exit Sub
            End If
            ww(nw) = Left(w, nb_accolade)
            w = Mid(w, nb_accolade + 1)
            nb_accolade = InStr(w, "{")
            If w = "" Then Exit Sub
        Loop
    End Sub

    Public Function Get_MsgInFileTXT(ByVal FileName As String, ByVal nu As Short) As String

        Dim test_contenu As String
        Dim WW As String = ""
        Dim NUM As Short
        Dim ONO As Boolean
        Dim FicTxt As Short

        If My.Computer.FileSystem.FileExists(FileName) = False Then
            Call affmsg(-19, FileName)
            Return ""
        End If

        FicTxt = FreeFile()
        FileOpen(FicTxt, FileName, OpenMode.Input)
        ONO = 0
        'Les lignes du .txt compmence par son numéro du msgbox qui sera enleve que le texte du msgbox est envoyé à MsgBox 
        Do Until EOF(FicTxt)
            test_contenu = LineInput(FicTxt)
            test_contenu = Trim(test_contenu)
            ' Val reads only the leading number, so "12 Some text" gives 12. A line without a
            ' leading number gives 0, so nu = 0 matches the first such line, blank lines included.
            NUM = Val(test_contenu)
            ' The first matching line wins. If none matches, the empty string is returned.
            If NUM = nu Then
                ONO = 1
                WW = StrDel1ierMot(test_contenu, " ")
                Exit Do
            End If 'cherch le nu
        Loop

        FileClose(FicTxt)
        Return WW

    End Function

    Public Sub SendAnEmail(Optional ByVal EmailTitle As String = "", Optional ByVal MsgCorpus As String = "", Optional ByVal TxtFileCorpus As String = "", Optional ByVal email As String = "support@helpdesk.example", Optional ByVal nbAttachedFiles As Short = 0, Optional ByVal FilesList As String() = Nothing, Optional ByVal AffMsg As Boolean = True)

        Dim ii As Short
        Dim iattach As Integer 'compte des attachements
        Dim Mapi As MSMAPI.MAPISession
        Dim TextOrigin As String
        Dim eee As Exception

        Try
            Mapi = New MSMAPI.MAPISession
            Dim msgs As MSMAPI.MAPIMessages
            msgs = New MSMAPI.MAPIMessages

            With Mapi
                .DownLoadMail = False
                .SignOn()
                .NewSession = True
            End With

            With msgs
                .SessionID = Mapi.SessionID
                .Compose()
                .RecipAddress = email
                .MsgSubject = EmailTitle

                TextOrigin = ""
                If My.Computer.FileSystem.FileExists(TxtFileCorpus) Then TextOrigin = My.Computer.FileSystem.ReadAllText(TxtFileCorpus, System.Text.Encoding.Default)

                ' For example, vers "13", Revi "2" and ServicePackNum 3 give "Version 13.2 SP3". A
                ' non-empty MsgCorpus replaces this line entirely.
                .MsgNoteText = "Version " & vers & "." & Revi & " " & IIf(ServicePackNum > 0, "SP" & ServicePackNum, "") & vbCr
                'Le contenu du Mail dans la MsgBox vers "VERSION" est envoyée, s'il exist un MsgCorpus ( corps du msg )
                'le MsgCorpus remplace alors ce texte
                If MsgCorpus > "" Then .MsgNoteText = MsgCorpus

                'Le contenu de TxtFileCorpus est envoyée, à la suite du contenu de MsgCorpus s'il y'a un
                If TextOrigin > "" Then
                    ' The line break is added only when MsgCorpus replaced the version line.
                    ' Otherwise the file text follows the vbCr that ends the version line.
                    If MsgCorpus > "" Then .MsgNoteText &= vbCrLf
                    .MsgNoteText &= TextOrigin
                End If

                ' Each attachment is placed at character position iattach of the body. The body is
                ' therefore padded with spaces to at least nbAttachedFiles characters, so every
                ' position stays inside it. The next line keeps a minimum of 2 characters.
                If .MsgNoteText.Length < nbAttachedFiles Then .MsgNoteText = .MsgNoteText.PadRight(nbAttachedFiles)
                If .MsgNoteText.Length < 2 Then .MsgNoteText = .MsgNoteText.PadRight(2)

                'Rajoute les pièce jointes client (s'il y en a).
                If IsNothing(FilesList) = False Then
                    iattach = 0
                    ' The upper bound is inclusive, so FilesList needs nbAttachedFiles + 1 slots.
                    ' Only paths that exist get an attachment index, so iattach stays contiguous
                    ' when some paths are skipped.
                    For ii = 0 To nbAttachedFiles
                        If My.Computer.FileSystem.FileExists(FilesList(ii)) Then
                            With msgs
                                .AttachmentIndex = iattach
                                .AttachmentPathName = FilesList(ii)
                                .AttachmentPosition = iattach
                            End With
                            iattach += 1
                        End If
                    Next ii
                End If

                Dim e As Exception
                ' Failures in ResolveName or Send are reported here with message -1018 and do not
                ' skip the sign-off below. Failures creating or signing on to the session fall to
                ' the outer handler with -1019.
                Try
                    .ResolveName()
                    .Send(True)
                Catch e
                    Dim stringError = e.Message
                    If AffMsg = True Then
                        MsgBox(msgout(-1018) & vbCrLf & stringError)
                    End If
                End Try

                Mapi.SignOff()
                Mapi.NewSession = False

            End With
        Catch eee
            Try
                If Mapi IsNot Nothing Then Mapi.SignOff()
            Catch
            End Try
            Dim stringError = eee.Message
            If AffMsg = True Then
                MsgBox(msgout(-1019) & vbCrLf & stringError)
            End If
        End Try

    End Sub

    Public Sub SendAnEmail_WithOneFile(ByVal FileToSend As String, Optional ByVal EmailTitle As String = "", Optional ByVal MsgCorpus As String = "", Optional ByVal TxtFileCorpus As String = "", Optional ByVal email As String = "support@helpdesk.example", Optional ByVal AffMsg As Boolean = True)
        Dim FilesList() As String
        Dim nbAttachedFiles As Short = 1
        ' Two slots are needed because SendAnEmail loops 0 To nbAttachedFiles. Slot 1 is left
        ' unassigned.
        ReDim FilesList(1)
        FilesList(0) = FileToSend
        Call SendAnEmail(EmailTitle, MsgCorpus, TxtFileCorpus, email, nbAttachedFiles, FilesList, AffMsg)
    End Sub

    Public Sub Add_CommonAttachedFiles(ByRef nbAttachedFiles As Short, ByRef FilesList() As String)
        Dim AffMsg As Boolean = False

        'On rajoute le fichier ini à la liste.
        nbAttachedFiles = nbAttachedFiles + 1
        FilesList(nbAttachedFiles) = FicWinIni

        'On rajoute le fichier hasp à la liste.
        If miseaupoint = False Then
            ' This is called before the report path is queued, and only when miseaupoint is False.
            Call interroHASP_ML("", AffMsg)
            nbAttachedFiles = nbAttachedFiles + 1
            FilesList(nbAttachedFiles) = dprg & "PROTECTION_REPORT.TXT"
        End If
    End Sub

    Public Function ExtracCMDstart() As String
        'ex : RTD.exe/CMD:ACAD_RNV_DOSSIER --> renvoi ACAD_RNV_DOSSIER
        ' 1er arg distingué par un / (slash)
        Dim WW As String = UCase(Command())

        ' Command() is uppercased first, so "/cmd:" also matches and the result is always upper
        ' case. The value ends at the first space or the next "/", e.g. "/cmd:Open/42 x.dat" gives
        ' "OPEN".
        Dim i As Short = InStr(WW, "/CMD:")
        If i Then
            Dim CMDstart As String = Mid(WW, i + 5)
            i = InStr(CMDstart, " ")
            If i Then CMDstart = Left(CMDstart, i - 1)
            i = InStr(CMDstart, "/")  ' des première données passées au CMD
            If i Then CMDstart = Left(CMDstart, i - 1)
            Return CMDstart
        End If
        Return ""
    End Function


    ''' <summary>
    ''' 32767 marks an omitted value, so it can never be written in b2 to b11, only as b1. No
    ''' separator is added between keyline and b1, unlike PrintLstSng.
    ''' </summary>
    Public Sub PrintLstInt(ByVal nufic As Short, ByVal keyline As String, ByVal b1 As Short, Optional ByVal b2 As Short = 32767, Optional ByVal b3 As Short = 32767, Optional ByVal b4 As Short = 32767, Optional ByVal b5 As Short = 32767, Optional ByVal b6 As Short = 32767, Optional ByVal b7 As Short = 32767, Optional ByVal b8 As Short = 32767, Optional ByVal b9 As Short = 32767, Optional ByVal b10 As Short = 32767, Optional ByVal b11 As Short = 32767)
        Dim ligneprint As String
        ligneprint = keyline & b1
        If b2 <> 32767 Then ligneprint &= " " & b2
        If b3 <> 32767 Then ligneprint &= " " & b3
        If b4 <> 32767 Then ligneprint &= " " & b4
        If b5 <> 32767 Then ligneprint &= " " & b5
        If b6 <> 32767 Then ligneprint &= " " & b6
        If b7 <> 32767 Then ligneprint &= " " & b7
        If b8 <> 32767 Then ligneprint &= " " & b8
        If b9 <> 32767 Then ligneprint &= " " & b9
        If b10 <> 32767 Then ligneprint &= " " & b10
        If b11 <> 32767 Then ligneprint &= " " & b11
        PrintLine(nufic, ligneprint)
    End Sub

    ''' <summary>
    ''' -2147484.0F marks an omitted value, so that exact number cannot be written in b2 to b8. Each
    ''' value goes through ChgComma after CStr.
    ''' </summary>
    Public Sub PrintLstSng(ByVal nufic As Short, ByVal keyline As String, ByVal b1 As Single, Optional ByVal b2 As Single = -2147484.0F, Optional ByVal b3 As Single = -2147484.0F, Optional ByVal b4 As Single = -2147484.0F, Optional ByVal b5 As Single = -2147484.0F, Optional ByVal b6 As Single = -2147484.0F, Optional ByVal b7 As Single = -2147484.0F, Optional ByVal b8 As Single = -2147484.0F)
        Dim ligneprint As String
        ligneprint = keyline & " " & ChgComma(CStr(b1))
        If b2 <> -2147484.0F Then ligneprint &= " " & ChgComma(CStr(b2))
        If b3 <> -2147484.0F Then ligneprint &= " " & ChgComma(CStr(b3))
        If b4 <> -2147484.0F Then ligneprint &= " " & ChgComma(CStr(b4))
        If b5 <> -2147484.0F Then ligneprint &= " " & ChgComma(CStr(b5))
        If b6 <> -2147484.0F Then ligneprint &= " " & ChgComma(CStr(b6))
        If b7 <> -2147484.0F Then ligneprint &= " " & ChgComma(CStr(b7))
        If b8 <> -2147484.0F Then ligneprint &= " " & ChgComma(CStr(b8))
        PrintLine(nufic, ligneprint)
    End Sub

    Public Function test_Name(ByRef Name As String, Optional ByVal Space_Allowed As Boolean = False) As Boolean

        ' Name doit contenir des caractère 0 ... 9, A ... Z, a... z, . _ - et space
        ' Min 1 element
        ' Pas de . _ - ou chiffre en premier carcatère

        Dim I As Short
        Dim lettre As String
        ' A zero-length Name skips the loop and returns True. Only digits, "_", "." and "-" are
        ' refused as the first character; a leading space passes when spaces are allowed.
        For I = 1 To Len(Name)
            lettre = Mid$(Name, I, 1)
            Select Case lettre
                Case " "
                    If Space_Allowed = False Then
                        Call affmsg(-158)
                        Return False
                    End If
                Case "A" To "Z"
                Case "a" To "z"
                Case "_", ".", "0" To "9", "-"
                    If I = 1 Then
                        Call affmsg(-159)
                        Return False
                    End If
                Case Else
                    Call affmsg(-158)
                    Return False
            End Select
        Next
        Return True
    End Function

End Module
