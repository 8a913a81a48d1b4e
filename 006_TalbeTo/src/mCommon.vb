' Wraps Win32 file, folder and path calls and a few form helpers for the program's forms.
' FileDialog and BrowseFolders disable the owner form, fill an interop structure, show the common
' dialog or shell folder browser, and cut the null-padded result buffer back to a plain string.
' The path properties cache their API result in a Static variable on the first successful call.
' Most path helpers depend on AddSlash, so directory strings end in a backslash before file names
' are appended. The last four routines move values between text boxes, NumericUpDown controls and
' numbers, using -2147484 as the marker for an empty field.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Module mCommon

    ''' <summary>
    ''' Mirrors the ANSI structure read by GetOpenFileNameA and GetSaveFileNameA, with 32-bit
    ''' Integer handles and pointers; FileDialog sets lStructSize from Len of this layout, so fields
    ''' must not be reordered.
    ''' </summary>
    Private Structure OPENFILENAME
        Dim lStructSize As Integer
        Dim hwndOwner As Integer
        Dim hInstance As Integer
        Dim lpstrFilter As String
        Dim lpstrCustomFilter As String
        Dim nMaxCustFilter As Integer
        Dim nFilterIndex As Integer
        Dim lpstrFile As String
        Dim nMaxFile As Integer
        Dim lpstrFileTitle As String
        Dim nMaxFileTitle As Integer
        Dim lpstrInitialDir As String
        Dim lpstrTitle As String
        Dim flags As Integer
        Dim nFileOffset As Short
        Dim nFileExtension As Short
        Dim lpstrDefExt As String
        Dim lCustData As Integer
        Dim lpfnHook As Integer
        Dim lpTemplateName As String
    End Structure

    Private Declare Function GetOpenFileName Lib "comdlg32.dll" Alias "GetOpenFileNameA" (ByRef pOpenfilename As OPENFILENAME) As Integer
    Private Declare Function GetSaveFileName Lib "comdlg32.dll" Alias "GetSaveFileNameA" (ByRef pOpenfilename As OPENFILENAME) As Integer
    Private Const OFN_READONLY As Integer = &H1
    Private Const OFN_OVERWRITEPROMPT As Integer = &H2
    Private Const OFN_HIDEREADONLY As Integer = &H4
    Private Const OFN_NOCHANGEDIR As Integer = &H8
    Private Const OFN_SHOWHELP As Integer = &H10
    Private Const OFN_ENABLEHOOK As Integer = &H20
    Private Const OFN_ENABLETEMPLATE As Integer = &H40
    Private Const OFN_ENABLETEMPLATEHANDLE As Integer = &H80
    Private Const OFN_NOVALIDATE As Integer = &H100
    Private Const OFN_ALLOWMULTISELECT As Integer = &H200
    Private Const OFN_EXTENSIONDIFFERENT As Integer = &H400
    Private Const OFN_PATHMUSTEXIST As Integer = &H800
    Private Const OFN_FILEMUSTEXIST As Integer = &H1000
    Private Const OFN_CREATEPROMPT As Integer = &H2000
    Private Const OFN_SHAREAWARE As Integer = &H4000
    Private Const OFN_NOREADONLYRETURN As Integer = &H8000
    Private Const OFN_NOTESTFILECREATE As Integer = &H10000
    Private Const OFN_NONETWORKBUTTON As Integer = &H20000
    Private Const OFN_NOLONGNAMES As Integer = &H40000 ' force no long names for 4.x modules
    Private Const OFN_EXPLORER As Integer = &H80000 ' new look commdlg
    Private Const OFN_NODEREFERENCELINKS As Integer = &H100000
    Private Const OFN_LONGNAMES As Integer = &H200000 ' force long names for 3.x modules
    Private Const OFN_SHAREFALLTHROUGH As Integer = 2
    Private Const OFN_SHARENOWARN As Integer = 1
    Private Const OFN_SHAREWARN As Integer = 0

    ''' <summary>
    ''' Returns the chosen full path, or "" on cancel, on failure, or when FileName is longer than
    ''' MAX_PATH. Filter uses "|" between description and pattern pairs, e.g. "Text|*.txt|All|*.*",
    ''' and each "|" becomes a null for the API.
    ''' </summary>
    Public Function FileDialog(ByRef FormObject As Form, ByRef SaveDialog As Boolean, ByVal Title As String, ByVal Filter_Renamed As String, Optional ByVal FileName As String = "", Optional ByVal Extention As String = "", Optional ByVal InitDir As String = "") As String

        Dim OFN As OPENFILENAME
        Dim lReturn As Integer
        Dim ActTime As Integer
        FileDialog = ""
        If Len(FileName) > MAX_PATH Then
            MsgBox("Filename Length Overflow", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, My.Application.Info.Title & " - FileDialog Function")
        Else
            ' The owner form stays disabled while the modal dialog runs and is enabled again
            ' before returning, except on the length-overflow path, where it is never disabled.
            FormObject.Enabled = False
            ' Pads the initial name with nulls to exactly MAX_PATH characters, so the API has a
            ' writable buffer matching nMaxFile.
            FileName = FileName & New String(Chr(0), MAX_PATH - Len(FileName))
            With OFN
                .lStructSize = Len(OFN)
                .hwndOwner = CInt(FormObject.Handle.ToInt32)
                .hInstance = VB6.GetHInstance.ToInt32
                .lpstrFilter = Replace(Filter_Renamed, "|", Chr(0), 1, -1, CompareMethod.Binary)
                .lpstrFile = FileName
                .nMaxFile = MAX_PATH
                .lpstrFileTitle = Space(MAX_PATH - 1)
                .nMaxFileTitle = MAX_PATH
                .lpstrInitialDir = InitDir
                .lpstrTitle = Title
                .flags = OFN_OVERWRITEPROMPT _
                    Or OFN_HIDEREADONLY _
                    Or OFN_CREATEPROMPT
                .lpstrDefExt = Extention
                'Sortie erreur BOGUE OCX VB6.OLB lors d'un Cancel de quit.
                ActTime = GetTickCount()
                If SaveDialog Then
                    lReturn = GetSaveFileName(OFN)
                Else
                    lReturn = GetOpenFileName(OFN)
                End If
                ' CSIDL_FONTS is &H14, so a dialog that returned in under 20 ticks is shown a
                ' second time with an empty name buffer, and that second result is used instead.
                If GetTickCount() - ActTime < CSIDL_FONTS Then
                    .lpstrFile = New String(Chr(0), MAX_PATH)
                    If SaveDialog Then
                        lReturn = GetSaveFileName(OFN)
                    Else
                        lReturn = GetOpenFileName(OFN)
                    End If
                End If

                If lReturn = 1 Then
                    ' Keeps the text before the first null; appending vbNullChar makes InStr find
                    ' a terminator even if the buffer is full.
                    FileDialog = Left$(.lpstrFile, InStr(1, .lpstrFile & vbNullChar, vbNullChar, CompareMethod.Binary) - 1)
                End If
            End With
            FormObject.Enabled = True
        End If
    End Function

    ''' <summary>
    ''' Shell browse structure in which the title is passed as a raw pointer, so BrowseFolders must
    ''' allocate and free it itself; pszDisplayName is left at 0.
    ''' </summary>
    Private Structure BrowseInfo
        Dim hwndOwner As Integer
        Dim pIDLRoot As Integer
        Dim pszDisplayName As Integer
        Dim lpszTitle As Integer
        Dim ulFlags As Integer
        Dim lpfnCallback As Integer
        Dim lParam As Integer
        Dim iImage As Integer
    End Structure

    Private Const BrowseForFolders As Integer = &H1
    Private Const BrowseForComputers As Integer = &H1000
    Private Const BrowseForPrinters As Integer = &H2000
    Private Const BrowseForEverything As Integer = &H4000

    'File system directory constants
    Private Const CSIDL_BITBUCKET As Integer = &HA        'Recycle Bin
    Private Const CSIDL_CONTROLS As Integer = &H3         'Control Panel
    Private Const CSIDL_DESKTOP As Integer = &H0          'Desktop
    Private Const CSIDL_DRIVES As Integer = &H11         'My Computer
    Private Const CSIDL_FONTS As Integer = &H14         'Fonts Folder
    Private Const CSIDL_NETHOOD As Integer = &H12         'Network Neighborhood
    Private Const CSIDL_NETWORK As Integer = &H13         'Network
    Private Const CSIDL_PERSONAL As Integer = &H5         'My Documents Folder
    Private Const CSIDL_PRINTERS As Integer = &H4         'Printers
    Private Const CSIDL_PROGRAMS As Integer = &H2         'Start Menu Programs Folder
    Private Const CSIDL_RECENT As Integer = &H8         'Recent Document Shortcuts List
    Private Const CSIDL_SENDTO As Integer = &H9         'Send To List
    Private Const CSIDL_STARTMENU As Integer = &HB        'StartMenu

    Private Const MAX_PATH As Integer = 260

    Private Declare Sub CoTaskMemFree Lib "ole32.dll" (ByVal hMem As Integer)

    Private Declare Function lstrcat Lib "kernel32" Alias "lstrcatA" (ByVal lpString1 As String, ByVal lpString2 As String) As Integer
    Private Declare Function SHBrowseForFolder Lib "shell32" (ByRef lpBI As BrowseInfo) As Integer
    Private Declare Function SHGetPathFromIDList Lib "shell32" (ByVal pidList As Integer, ByVal lpBuffer As String) As Integer
    Private Declare Function SHGetSpecialFolderLocation Lib "shell32" (ByVal hwndOwner As Integer, ByVal nFolder As Integer, ByRef ListId As Integer) As Integer
    ''' <summary>
    ''' Shows the shell folder browser rooted at My Computer and returns the chosen folder with a
    ''' trailing backslash, or "" when the user cancels. The title is copied to unmanaged ANSI
    ''' memory and freed right after the dialog. The root item list and the returned item list are
    ''' both released with CoTaskMemFree.
    ''' </summary>
    Public Function BrowseFolders(ByRef FormObject As Form, ByRef sMessage As String) As String
        Dim lpuler As Integer
        Dim fWin95 As Boolean
        Dim verif As Integer
        Dim iPos As Integer
        Dim bi As BrowseInfo
        Dim sPath As String = ""

        FormObject.Enabled = False
        bi.hwndOwner = CInt(FormObject.Handle.ToInt32)

        With bi
            .lpszTitle = System.Runtime.InteropServices.Marshal.StringToHGlobalAnsi(sMessage).ToInt32
            .ulFlags = BrowseForFolders
        End With
        SHGetSpecialFolderLocation(FormObject.Handle.ToInt32, CSIDL_DRIVES, bi.pIDLRoot)
        lpuler = SHBrowseForFolder(bi)
        System.Runtime.InteropServices.Marshal.FreeHGlobal(New IntPtr(bi.lpszTitle))
        CoTaskMemFree(bi.pIDLRoot)
        ' A zero item list means cancel, so sPath keeps its initial "".
        If lpuler <> 0 Then
            sPath = New String(Chr(0), MAX_PATH)
            SHGetPathFromIDList(lpuler, sPath)
            CoTaskMemFree(lpuler)
            ' If no null is found, iPos is clamped to 0 and the result is "", which AddSlash
            ' leaves unchanged.
            iPos = InStr(1, sPath, Chr(0), CompareMethod.Binary) - 1
            If iPos < 0 Then iPos = 0
            sPath = Left$(sPath, iPos)
            AddSlash(sPath)
        End If
        BrowseFolders = sPath
        FormObject.Enabled = True
    End Function

    ''' <summary>
    ''' Counts the matches of a path or wildcard pattern; the loop relies on Dir() continuing the
    ''' same search, so no other Dir call may run inside it.
    ''' </summary>
    Public Function FileCount(ByVal FileName As String) As Integer
        '+---------------------------------------------------------------------------+
        '!     Renvoie le Nbre de Fichiers d'emprise: "FileName"
        '+---------------------------------------------------------------------------+
        Dim Applicanom_Renamed As String
        Dim Compteur As Integer

        Applicanom_Renamed = Dir(FileName, FileAttribute.Normal)
        Compteur = 0
        Do While Applicanom_Renamed > ""
            Compteur = Compteur + 1

            Applicanom_Renamed = Dir()
        Loop
        FileCount = Compteur
    End Function

    ''' <summary>
    ''' PathName must already end in a backslash, because Dir returns only bare names and these are
    ''' joined directly to PathName for Kill. Returns how many files were deleted.
    ''' </summary>
    Public Function FilesDelete(ByRef PathName As String, ByRef FileName As String) As Integer
        Dim AppliCanom As String
        Dim Compteur As Integer

        AppliCanom = Dir(PathName & FileName, FileAttribute.Normal)
        Compteur = 0
        Do While AppliCanom > ""
            Compteur = Compteur + 1
            Kill(PathName & AppliCanom)
            AppliCanom = Dir()
        Loop
        FilesDelete = Compteur
    End Function

    Private Declare Function GetShortPathName Lib "kernel32" Alias "GetShortPathNameA" (ByVal lpszLongPath As String, ByVal lpszShortPath As String, ByVal cchBuffer As Integer) As Integer

    Private Declare Function GetWindowsDirectory Lib "kernel32" Alias "GetWindowsDirectoryA" (ByVal lpBuffer As String, ByVal nSize As Integer) As Integer

    Private Declare Function GetSystemDirectory Lib "kernel32" Alias "GetSystemDirectoryA" (ByVal lpBuffer As String, ByVal nSize As Integer) As Integer

    Private Declare Function GetTempPath Lib "kernel32" Alias "GetTempPathA" (ByVal nBufferLength As Integer, ByVal lpBuffer As String) As Integer

    Private Declare Function GetTempFileName Lib "kernel32" Alias "GetTempFileNameA" (ByVal lpszPath As String, ByVal lpPrefixString As String, ByVal wUnique As Integer, ByVal lpTempFileName As String) As Integer

    Private Declare Function GetModuleHandle Lib "kernel32" Alias "GetModuleHandleA" (ByVal lpModuleName As String) As Integer

    Private Declare Function GetModuleFileName Lib "kernel32" Alias "GetModuleFileNameA" (ByVal hModule As Integer, ByVal lpFileName As String, ByVal nSize As Integer) As Integer

    ''' <summary>
    ''' The Static cache is filled only on success, so a failed lookup returns "" and is retried on
    ''' the next read. For example, a returned length of 10 for "C:\Windows" gives "C:\Windows\".
    ''' </summary>
    Public ReadOnly Property WindowsDirectory() As String
        Get
            Static sPath As String
            Dim iRet As Integer

            If Len(sPath) = 0 Then
                iRet = MAX_PATH
                sPath = New String(Chr(0), iRet)
                iRet = GetWindowsDirectory(sPath, iRet)
                If iRet > 0 Then
                    sPath = Left$(sPath, iRet)
                    AddSlash(sPath)
                Else
                    sPath = ""
                End If
            End If
            WindowsDirectory = sPath
        End Get
    End Property

    ''' <summary>
    ''' Same caching as WindowsDirectory; AddSlash only appends when the returned path does not
    ''' already end in a backslash.
    ''' </summary>
    Public ReadOnly Property WindowsTempDirectory() As String
        Get
            Static sPath As String
            Dim sTemp As String
            Dim iRet As Integer

            If Len(sPath) = 0 Then
                sTemp = New String(Chr(0), MAX_PATH)
                iRet = GetTempPath(MAX_PATH, sTemp)
                If iRet > 0 Then
                    sPath = Left$(sTemp, iRet)
                    AddSlash(sPath)
                End If
            End If

            WindowsTempDirectory = sPath
        End Get
    End Property

    Public ReadOnly Property WindowsSystemDirectory() As String
        Get
            Static sPath As String
            Dim sTemp As String
            Dim iRet As Integer

            If Len(sPath) = 0 Then
                sTemp = New String(Chr(0), MAX_PATH)
                iRet = GetSystemDirectory(sTemp, MAX_PATH)
                If iRet > 0 Then
                    sPath = Left$(sTemp, iRet)
                    AddSlash(sPath)
                End If
            End If
            WindowsSystemDirectory = sPath
        End Get
    End Property

    ''' <summary>
    ''' Gives the full file name of the module found by the assembly name, not just its folder, and
    ''' caches it once a terminating null is found.
    ''' </summary>
    Public ReadOnly Property AppPath() As String
        Get
            Static sPath As String
            Dim sTemp As String
            Dim sName As String
            Dim hWndOfThisInstance As Integer
            Dim iLen As Integer
            Dim iRet As Integer

            If Len(sPath) = 0 Then

                sTemp = New String(Chr(0), MAX_PATH)

                sName = My.Application.Info.AssemblyName  'App.EXEName
                hWndOfThisInstance = GetModuleHandle(sName)
                iRet = GetModuleFileName(hWndOfThisInstance, sTemp, MAX_PATH)
                iLen = InStr(1, sTemp, Chr(0), CompareMethod.Binary) - 1
                If iLen > 0 Then
                    sPath = Left$(sTemp, iLen)
                End If

            End If
            AppPath = sPath
        End Get
    End Property


    ''' <summary>
    ''' Returns False for an empty name. The attribute mask lets hidden, system and read-only files
    ''' count, and a wildcard pattern is true when anything matches.
    ''' </summary>
    Public Function FileExists(ByRef FileName As String) As Boolean
        If Len(FileName) > 0 Then
            FileExists = (Len(Dir(FileName, FileAttribute.ReadOnly + FileAttribute.System + FileAttribute.Archive + FileAttribute.Hidden)) > 0)
        End If
    End Function

    ''' <summary>
    ''' An empty string gets no slash from AddSlash, because InStrRev and Len are both 0, so it
    ''' yields False. Otherwise the directory counts as existing when Dir lists at least one entry
    ''' under it.
    ''' </summary>
    Public Function DirectoryExists(ByVal Directory As String) As Boolean
        AddSlash(Directory)
        DirectoryExists = (Len(Directory) > 0) And Len(Dir(Directory & "*.*", FileAttribute.Directory)) > 0

    End Function

    ''' <summary>
    ''' For "C:\a\b.txt" the last backslash is at 5, so ReturnDirectory gives "C:\a\" and otherwise
    ''' "b.txt". A name with no backslash gives "" or the whole name.
    ''' </summary>
    Public Function FileTitleOnly(ByRef FileName As String, Optional ByRef ReturnDirectory As Boolean = False) As String
        If ReturnDirectory Then
            FileTitleOnly = Left$(FileName, InStrRev(FileName, "\", , CompareMethod.Binary))
        Else
            FileTitleOnly = Right$(FileName, Len(FileName) - InStrRev(FileName, "\", , CompareMethod.Binary))
        End If
    End Function

    ''' <summary>
    ''' Appends "\" unless the last character already is one: "C:\Temp" becomes "C:\Temp\", while
    ''' "C:\Temp\" and "" stay as they are.
    ''' </summary>
    Public Sub AddSlash(ByRef Directory As String)
        If InStrRev(Directory, "\", , CompareMethod.Binary) <> Len(Directory) Then
            Directory = Directory & "\"
        End If
    End Sub

    Public Sub RidFile(ByRef FileName As String)
        If FileExists(FileName) Then
            ' Resets attributes first so read-only files can be deleted by Kill.
            SetAttr(FileName, FileAttribute.Normal)
            Kill(FileName)
        End If
    End Sub

    Public Function GetShortName(ByVal FileName As String) As String
        Dim iRet As Integer
        Dim sTemp As String
        GetShortName = ""
        sTemp = New String(Chr(0), MAX_PATH)
        ' GetShortPathName returns the length written, or 0 on failure, and 0 leaves the result
        ' "".
        iRet = GetShortPathName(FileName, sTemp, MAX_PATH)
        If iRet > 0 Then GetShortName = Left$(sTemp, iRet)
    End Function


    ''' <summary>
    ''' Directory is ByRef and is overwritten with the Windows temp folder when it does not exist,
    ''' so the caller sees the folder actually used. A wUnique of 0 makes GetTempFileName create the
    ''' empty file as well as name it.
    ''' </summary>
    Public Function CreateTempFile(Optional ByVal Prefix As String = "", Optional ByRef Directory As String = "") As String
        Dim iRet As Integer
        Dim lId As Integer
        Dim sPath As String
        CreateTempFile = ""
        sPath = New String(Chr(0), MAX_PATH)

        ' Default prefix is the first three characters of the title followed by "TMP", so a title
        ' "Ab" gives "AbT".
        If Len(Prefix) = 0 Then Prefix = Left$(My.Application.Info.Title & "TMP", 3)
        If Not DirectoryExists(Directory) Then Directory = WindowsTempDirectory

        If GetTempFileName(Directory, Prefix, 0, sPath) Then
            iRet = InStr(1, sPath, Chr(0), CompareMethod.Binary) - 1
            If iRet > 0 Then CreateTempFile = Left$(sPath, iRet)
        End If
    End Function
    ''' <summary>
    ''' Creates each missing level in turn. For "C:\A\B" the slash-terminated path is "C:\A\B\", the
    ''' slashes at 3, 5 and 7 give the prefixes "C:", "C:\A" and "C:\A\B", and the loop stops at 7,
    ''' the last character. Returns True only if the full path exists afterwards.
    ''' </summary>
    Public Function CreatePath(ByVal Path As String) As Boolean
        Dim iLast As Short
        Dim iPos As Short
        Dim sPart As String
        Dim bRet As Boolean

        On Error GoTo Handler
        AddSlash(Path)
        Do
            iLast = iPos
            iPos = InStr(iPos + 1, Path, "\", CompareMethod.Binary)
            If iPos = 0 Then Exit Do
            sPart = Left$(Path, iPos - 1)
            If Not DirectoryExists(sPart) Then MkDir(sPart)
        Loop While iPos <> Len(Path)

        If DirectoryExists(Path) Then
            CreatePath = True
            Exit Function
        End If
' Reached both on a runtime error and when the final check fails; with Err.Number 0 the message
' omits the error line.
Handler:
        bRet = (Err.Number = 0)

        MsgBox(IIf(bRet, "", "Error " & Err.Number & ": " & Err.Description & ControlChars.CrLf) & "Could Not Create/Access Directory:" & vbCrLf & vbCrLf & Chr(34) & Path & Chr(34), MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, My.Application.Info.Title & " - CreatePath Function")

        CreatePath = False
    End Function

    ''' <summary>
    ''' Millisecond counter that FileDialog uses to time how long the dialog stayed open.
    ''' </summary>
    Public Declare Function GetTickCount Lib "kernel32" () As Integer
    ''' <summary>
    ''' Val reads the leading number, so "12abc" gives 12 and "" gives 0. The control is updated
    ''' only when the text differs from its current value and lies within Minimum to Maximum;
    ''' otherwise affmsg is called with -40, the value and both bounds.
    ''' </summary>
    Public Sub TxtUpd_TxtTextChanged(ByVal txt As System.Windows.Forms.TextBox, ByVal upd As System.Windows.Forms.NumericUpDown)
        Dim v As Single
        v = Val(txt.Text)
        If txt.Text <> upd.Value.ToString Then
            If upd.Minimum <= v And v <= upd.Maximum Then
                upd.Value = CDec(v)
            Else
                affmsg(-40, CStr(v), CStr(upd.Minimum), CStr(upd.Maximum), "")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Does nothing while iniLoadForm is True; otherwise passes the upper-cased Tag and the trimmed
    ''' text through ChgComma to his.
    ''' </summary>
    Public Sub hisUPD(ByRef txt As NumericUpDown)
        If iniLoadForm = False Then his("  TXT " & UCase(txt.Tag) & " " & ChgComma(Trim(txt.Text), "", "", "", "", "", ""), False, False)
    End Sub

    ''' <summary>
    ''' The marker -2147484 becomes an empty field. Negative values are shown as raw numbers when
    ''' ratio is set and go through valDIM otherwise, as do all non-negative values.
    ''' </summary>
    Public Sub DIMdef2STR(ByRef txt As String, ByRef v As Single, Optional ByRef ratio As Boolean = False)
        Select Case v
            Case -2147484.0F
                txt = ""
            Case Is < 0
                txt = CStr(IIf(ratio, v, valDIM(v, False, False)))
            Case Else
                txt = valDIM(v, False, False)
        End Select
    End Sub
    ''' <summary>
    ''' Inverse of DIMdef2STR: an empty field stores the marker -2147484, and a negative ratio
    ''' result is evaluated again with caltxt. chg is only ever set to True here, so the caller must
    ''' reset it before calling.
    ''' </summary>
    Public Sub STR2DIMdef(ByRef txt As String, ByRef v As Single, Optional ByRef chg As Boolean = False, Optional ByRef ratio As Boolean = False)
        Dim vprec As Single
        vprec = v
        If txt <> "" Then
            v = Get_DIM(txt, False, False)
            If ratio And v < 0 Then v = caltxt(txt, True, False)
        Else
            v = -2147484.0F
        End If
        If vprec <> v Then chg = True

    End Sub


End Module
