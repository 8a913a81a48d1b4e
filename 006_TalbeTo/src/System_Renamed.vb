' Groups Windows helper routines used across the program: sending files to the recycle bin through
' the shell, reading and writing registry strings, naming the OS version and its folders, and
' saving or restoring tab and list-view column layout through the program's configuration calls.
' It also covers font and folder dialogs, line-based text file copy and append, random-access file
' opening, the local time of the Unix epoch, recursive subdirectory listing, locating a loaded
' module and querying drives. Most routines stand alone, but some are paired. w95recycle_1Fichier
' feeds w95recycle_ListFichiers, StartSysInfo relies on GetKeyValue, the SSTab pair shares the key
' built by NomFrmSSTab, and the list-view pair shares one key format.
Option Strict Off
Option Explicit On
Module System_Renamed
	'----------------------

	Private Const MAX_FILENAME_LEN As Integer = 256

	''' <summary>
	''' Registry locations read by StartSysInfo: the first pair names a folder that must hold
	''' MSINFO32.EXE, the second pair gives the full command directly.
	''' </summary>
	Private Const gREGKEYSYSINFOLOC As String = "SOFTWARE\Microsoft\Shared Tools Location"
	Private Const gREGVALSYSINFOLOC As String = "MSINFO"
	Private Const gREGKEYSYSINFO As String = "SOFTWARE\Microsoft\Shared Tools\MSINFO"
	Private Const gREGVALSYSINFO As String = "PATH"

	Private Const READ_CONTROL As Integer = &H20000
	Private Const KEY_QUERY_VALUE As Integer = &H1
	Private Const KEY_SET_VALUE As Integer = &H2
	Private Const KEY_CREATE_SUB_KEY As Integer = &H4
	Private Const KEY_ENUMERATE_SUB_KEYS As Integer = &H8
	Private Const KEY_NOTIFY As Integer = &H10
	Private Const KEY_CREATE_LINK As Integer = &H20

	Private Const KEY_ALL_ACCESS As Double = (READ_CONTROL Or KEY_QUERY_VALUE Or KEY_SET_VALUE Or KEY_CREATE_SUB_KEY Or KEY_ENUMERATE_SUB_KEYS Or KEY_NOTIFY Or KEY_CREATE_LINK) 'Double


	''' <summary>
	''' GetKeyValue compares against HKEY_LOCAL_MACHINE only; any other root value is read from
	''' HKEY_CURRENT_USER.
	''' </summary>
	Public Const HKEY_LOCAL_MACHINE As Integer = &H80000002
	Public Const HKEY_CURRENT_USER As Integer = &H80000001
	Private Const REG_SZ As Short = 1
	Private Const REG_DWORD As Short = 4

	'----------------------
	Public Declare Function SendMessage Lib "user32"  Alias "SendMessageA"(ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wp As Short, ByVal lp As String) As Integer

	Public Declare Function GetVolumeInformation Lib "kernel32"  Alias "GetVolumeInformationA"(ByVal lpRootPathName As String, ByRef lpVolumeNameBuffer As String, ByVal nVolumeNameSize As Long, ByRef lpVolumeSerialNumber As Long, ByRef lpMaximumComponentLength As Long, ByRef lpFileSystemFlags As Long, ByRef lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Long) As Long

	Private Structure WSYSTEMTIME
		Dim wYear As Short
		Dim wMonth As Short
		Dim wDayOfWeek As Short
		Dim wDay As Short
		Dim wHour As Short
		Dim wMinute As Short
		Dim wSecond As Short
		Dim wMilliseconds As Short
	End Structure

	Private Structure TIME_ZONE_INFORMATION
		Dim Bias As Integer
		<VBFixedString(64),System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=64)> Public StandardName As String
		Dim StandardDate As WSYSTEMTIME
		Dim StandardBias As Integer
		<VBFixedString(64),System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=64)> Public DaylightName As String
		Dim DaylightDate As WSYSTEMTIME
		Dim DaylightBias As Integer
		''' <summary>
		''' Structures cannot declare a parameterless constructor, so this one takes an unused
		''' argument; it pre-fills both names to the 64 characters the marshalling size expects.
		''' </summary>
		Public Sub New(ByVal dummy As Integer)
			StandardName = Space(64)
			DaylightName = Space(64)
		End Sub
	End Structure

	Private Declare Function GetTimeZoneInformation Lib "kernel32.dll" (ByRef tzi As TIME_ZONE_INFORMATION) As Integer

	'----------------------
	Public Declare Function MoveWindow Lib "user32.dll" (ByVal hWnd As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal bRepaint As Boolean) As Boolean
	Public Declare Function GetWindowRect Lib "user32.dll" (ByVal hWnd As Integer, ByRef rc As COMMUN.RECT) As Boolean
	Public Declare Function GetClientRect Lib "user32.dll" (ByVal hWnd As Integer, ByRef rc As COMMUN.RECT) As Boolean

	''' <summary>
	''' Layout passed by reference to the ANSI shell entry point; pFrom must hold null-separated
	''' names ended by an extra null.
	''' </summary>
	Public Structure SHFILEOPSTRUCT
		Dim hWnd As Integer
		Dim wFunc As Integer
		Dim pFrom As String
		Dim pTo As String
		Dim fFlags As Short
		Dim fAnyOperationsAborted As Integer
		Dim hNameMappings As Integer
		Dim lpszProgressTitle As String
	End Structure

	Public Declare Function SHFileOperation Lib "shell32.dll" Alias "SHFileOperationA" (ByRef lpFileOp As SHFILEOPSTRUCT) As Integer


	''' <summary>
	''' Puts the single name at index 1 because the list routine reads its array from 1 to the count
	''' and ignores index 0.
	''' </summary>
	Sub w95recycle_1Fichier(ByRef hWnd As Integer, ByRef Fichier As String, Optional ByRef AnnulationPossible As Boolean = True)
		Dim LFichiers(1) As String
		LFichiers(1) = Fichier
		Call w95recycle_ListFichiers(hWnd, LFichiers, 1, AnnulationPossible)
	End Sub

	''' <summary>
	''' Names that FichierExiste rejects are skipped, and nothing is called when none remain. wFunc
	''' 3 is the shell delete operation; flag 64 allows undo, which sends files to the recycle bin
	''' instead of erasing them.
	''' </summary>
	Sub w95recycle_ListFichiers(ByRef hWnd As Integer, ByRef Fichiers() As String, ByRef NbreFichier As Integer, Optional ByRef AnnulationPossible As Boolean = True)
		Dim sHold As String
		Dim I As Short
		Dim NbreFichieOrigine As Short
		Dim FOS As SHFILEOPSTRUCT

		FOS = New SHFILEOPSTRUCT
		'Assemblage des fichiers à supprimer dans une chaine
		sHold = ""
		For I = 1 To NbreFichier
			If FichierExiste(Fichiers(I), False) Then
				sHold = sHold & Fichiers(I) & vbNullChar
				NbreFichieOrigine = NbreFichieOrigine + 1
			End If
		Next 
		If NbreFichieOrigine = 0 Then Exit Sub
		' The second null closes the list; with files a and b, pFrom becomes "a\0b\0\0".
		sHold = sHold & vbNullChar


		With FOS
			.hWnd = hWnd
			.wFunc = 3
			.pFrom = sHold
			.fFlags = CShort(IIf(AnnulationPossible, 64, 0))
			.lpszProgressTitle = "Supprimer ..."
		End With

		'Appel de DELETE API
		Call SHFileOperation(FOS)

	End Sub

	''' <summary>
	''' Registry.GetValue gives Nothing when the key is absent and "" when only the value is absent;
	''' both end as "" and a False result, so True means a non-empty string was found.
	''' </summary>
	Public Function GetKeyValue(ByRef KeyRoot As Integer, ByRef KeyName As String, ByRef SubKeyRef As String, ByRef KeyVal As String) As Boolean
		Dim tmp_val As String
		If (KeyRoot = HKEY_LOCAL_MACHINE) Then
			tmp_val = "HKEY_LOCAL_MACHINE\" & KeyName
		Else
			tmp_val = "HKEY_CURRENT_USER\" & KeyName
		End If
		KeyVal = CStr(Microsoft.Win32.Registry.GetValue(tmp_val,SubKeyRef,""))
		If KeyVal = Nothing Then KeyVal = ""

		If KeyVal = "" Then
			GetKeyValue = False
		Else
			GetKeyValue = True
		End If

	End Function

	''' <summary>
	''' Maps platform and version numbers to a label. For example, NT 6.1 gives "Win7/WinServer2008
	''' R2", and major 10 gives "Unknown". NT 5.x with a minor above 2 matches no case and returns
	''' "".
	''' </summary>
	Public Function GetVersionWin() As String
		Dim OS As System.OperatingSystem
		Dim PlatformID As System.PlatformID

		Dim Major As Integer
		Dim Minor As Integer
		OS = System.Environment.OSVersion
		PlatformID = OS.Platform
		Major = OS.Version.Major
		Minor = OS.Version.Minor
		GetVersionWin = ""
		Select Case PlatformID
			Case System.PlatformID.Win32Windows
				Select Case Minor
					Case Is >= 90
						GetVersionWin = "Me"
					Case Is >= 10
						GetVersionWin = "98"
					Case Is >= 0
						GetVersionWin = "95"
				End Select
			Case System.PlatformID.Win32NT
				Select Case Major
					Case 3
						GetVersionWin = "NT 3.51"
					Case 4
						GetVersionWin = "NT 4.0"
					Case 5
						Select Case Minor
							Case 0
								GetVersionWin = "2000"
							Case 1
								GetVersionWin = "XP"
							Case 2
								GetVersionWin = "WinServer2003"
						End Select
					Case 6
						Select Case Minor
							Case 0
								GetVersionWin = "Vista/WinServer2008"
							Case 1
								GetVersionWin = "Win7/WinServer2008 R2"
							Case Else
								GetVersionWin = "Unknown"
						End Select
					Case Else
						GetVersionWin = "Unknown"
				End Select
			Case Else
				GetVersionWin = "Unknown"


		End Select
	End Function

	Public Function Windows_NotNT() As Boolean

		If (System.Environment.OSVersion.Platform = System.PlatformID.Win32Windows) Then
			Windows_NotNT = True
		Else
			Windows_NotNT = False
		End If
	End Function
	''' <summary>
	''' Strips any trailing backslash from the system folder and drops its last segment. For
	''' example, "C:\Windows\System32" becomes "C:\Windows\".
	''' </summary>
	Public Function GetWindowsDir() As String
		Dim s As String

		s = System.Environment.SystemDirectory
		If s.EndsWith("\") Then
			s = s.Remove(s.LastIndexOf("\"))
		End If
		' Under Mono on Linux the system folder is empty: there is no folder to go up from.
		If s.LastIndexOf("\") >= 0 Then s = s.Remove(s.LastIndexOf("\"))
		Return s & "\"

	End Function

	''' <summary>
	''' Returns the system folder with exactly one trailing backslash, for example
	''' "C:\Windows\System32\".
	''' </summary>
	Public Function GetWindowsSysDir() As String
		Dim s As String

		s = System.Environment.SystemDirectory
		If s.EndsWith("\") Then
			s = s.Remove(s.LastIndexOf("\"))
		End If
		Return s & "\"

	End Function

	''' <summary>
	''' Stores the selected tab index under the key from NomFrmSSTab so SSTab_LastTab can restore
	''' it.
	''' </summary>
	Public Sub SSTab_SaveDer(ByRef frm As System.Windows.Forms.Form, ByRef ss As System.Windows.Forms.TabControl, Optional ByRef elt_tableau As Boolean = False)
		wcfgInt(Prog, NomFrmSSTab(frm, ss, elt_tableau), CShort(ss.SelectedIndex))
	End Sub

	''' <summary>
	''' Reads the stored index only when nutab is -1, defaulting to 0, and applies it only if that
	''' tab exists. The ByRef nutab is reset to -1 so a caller's variable does not force the same
	''' tab next time.
	''' </summary>
	Public Sub SSTab_LastTab(ByRef frm As System.Windows.Forms.Form, ByRef ss As System.Windows.Forms.TabControl, Optional ByRef elt_tableau As Boolean = False, Optional ByRef nutab As Short = -1)
		If nutab = -1 Then nutab = GCfgInt(Prog, NomFrmSSTab(frm, ss, elt_tableau), CShort(0))
		If nutab < ss.TabPages.Count() Then ss.SelectedIndex = nutab
		nutab = -1
	End Sub

	''' <summary>
	''' Builds "FRM/&lt;form&gt;/SSTab/&lt;tab&gt;", with "(index)" appended when elt_tableau is
	''' set. Because that suffix uses the current selection, a save and a later restore map to the
	''' same key only if the selection is the same at both calls.
	''' </summary>
	Public Function NomFrmSSTab(ByRef frm As System.Windows.Forms.Form, ByRef ss As System.Windows.Forms.TabControl, Optional ByRef elt_tableau As Boolean = False) As String
		Dim tmp_res As String
		tmp_res = "FRM/" & frm.Name & "/SSTab/" & ss.Name
		If elt_tableau Then tmp_res = tmp_res & "(" & CStr(ss.SelectedIndex) & ")"
		NomFrmSSTab = tmp_res
	End Function

	''' <summary>
	''' Seeds a fixed-pitch-only dialog from f, combining bold, underline and italic by Or. Only
	''' when the dialog is not cancelled are the choices copied back and True returned. CByte rounds
	''' the point size to a whole number and throws on sizes above 255.
	''' </summary>
	Public Function CmDialogFont(ByRef d As System.Windows.Forms.FontDialog, ByRef f As t_Font) As Boolean
		Dim variableleStyle As System.Drawing.FontStyle
		Dim varStyleUnderline As System.Drawing.FontStyle
		Dim varStyleItalic As System.Drawing.FontStyle

		With d
			CmDialogFont = False
			.FontMustExist = True
			.ScriptsOnly = False
			.FixedPitchOnly = True
			variableleStyle = System.Drawing.FontStyle.Regular

			If f.bold Then variableleStyle = System.Drawing.FontStyle.Bold
			varStyleUnderline = System.Drawing.FontStyle.Regular
			If f.Underline Then varStyleUnderline = System.Drawing.FontStyle.Underline
			varStyleItalic = System.Drawing.FontStyle.Regular
			If f.italic Then varStyleItalic = System.Drawing.FontStyle.Italic

			.Font = New System.Drawing.Font(f.Name, CSng(f.size), variableleStyle Or varStyleUnderline Or varStyleItalic, System.Drawing.GraphicsUnit.Point)
			.Color = System.Drawing.Color.Black
			.ShowEffects = False
			If .ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
				f.Name = .Font.Name
				f.size = CByte(.Font.SizeInPoints)
				f.bold = .Font.Bold
				f.Underline = .Font.Underline
				f.italic = .Font.Italic
				CmDialogFont = True
			End If
		End With
	End Function

	''' <summary>
	''' Widths are stored in twips under "&lt;nom&gt;_COL(n)_LARG" with n counting from 1, and
	''' converted back to pixels here. Missing or empty entries leave the column width unchanged.
	''' </summary>
	Public Sub LoadListView_setup(ByRef lvw As System.Windows.Forms.ListView, ByRef nom As String)
		Dim CO As Short
		Dim tmp_val As String
		Dim cols As System.Windows.Forms.ListView.ColumnHeaderCollection

		With lvw
			cols = .Columns
			For CO = 1 To cols.Count
				tmp_val = GCfgStr(Prog, nom & "_COL(" & CStr(CO) & ")_LARG", "", False)
				If tmp_val > "" Then cols.Item(CO - 1).Width = CInt(Microsoft.VisualBasic.Compatibility.VB6.TwipsToPixelsX(Val(tmp_val)))
			Next CO
		End With
	End Sub
	''' <summary>
	''' Writes each column width in twips. At 96 DPI (15 twips per pixel), a 100-pixel column is
	''' saved as "1500".
	''' </summary>
	Public Sub SaveListView_setup(ByRef lvw As System.Windows.Forms.ListView, ByRef nom As String)
		Dim CO As Short
		Dim cols As System.Windows.Forms.ListView.ColumnHeaderCollection

		With lvw
			cols = .Columns
			For CO = 1 To cols.Count
				WCfgStr(Prog, nom & "_COL(" & CStr(CO) & ")_LARG", CStr(Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(CDbl(cols.Item(CO - 1).Width))), False)
			Next CO
		End With
	End Sub

	Public Sub StartSysInfo()
		On Error GoTo SysInfoErr
		Dim SysInfoPath As String = ""

		' The first location already holds the full command, so that branch only needs to keep
		' SysInfoPath. The second yields a folder whose executable must exist before it is
		' appended.
		If GetKeyValue(HKEY_LOCAL_MACHINE, gREGKEYSYSINFO, gREGVALSYSINFO, SysInfoPath) Then
		ElseIf GetKeyValue(HKEY_LOCAL_MACHINE, gREGKEYSYSINFOLOC, gREGVALSYSINFOLOC, SysInfoPath) Then
			' Error - File can not be found...
			If Dir(SysInfoPath & "\MSINFO32.EXE") = "" Then GoTo SysInfoErr
			SysInfoPath = SysInfoPath & "\MSINFO32.EXE"
		Else
			GoTo SysInfoErr
		End If

		' Errors from Shell are caught by the handler above and end at the same message box as a
		' missing registry entry.
		Call Shell(SysInfoPath, AppWinStyle.NormalFocus)

		Exit Sub
SysInfoErr:
		MsgBox("Les informations système ne sont pas disponibles actuellement", MsgBoxStyle.OkOnly)

	End Sub


	''' <summary>
	''' Copies text line by line. PrintLine ends every written line with a line break, even if the
	''' source's last line had none.
	''' </summary>
	Public Sub FileAppend(ByRef Source As String, ByRef destination As String)
		Dim buf As String
		Dim ffics As Short
		Dim fficd As Short

		'- On ouvre chacun des fichiers
		ffics = CShort(FreeFile)
		FileOpen(ffics, Source, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
		' FreeFile returns the lowest unused number, so it must be called after the first
		' FileOpen; otherwise both files would get the same number.
		fficd = CShort(FreeFile)
		FileOpen(fficd, destination, OpenMode.Append, OpenAccess.Default, OpenShare.Default, -1)

		Do While Not EOF(ffics)
			buf = LineInput(ffics)
			PrintLine(fficd, buf)
		Loop 


		Call FileClose(CInt(ffics), CInt(fficd))

	End Sub

	''' <summary>
	''' Output mode creates the destination or empties an existing one before lines are copied. Any
	''' error jumps to the shared close-and-exit path.
	''' </summary>
	Public Sub FileCopy_Renamed(ByRef Source As String, ByRef destination As String)
		Dim buf As String
		Dim ffics As Short
		Dim fficd As Short

		On Error GoTo FileCopy_Err
		'- On ouvre chacun des fichiers
		ffics = CShort(FreeFile)
		FileOpen(ffics, Source, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
		fficd = CShort(FreeFile)
		FileOpen(fficd, destination, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)

		Do While Not EOF(ffics)
			buf = LineInput(ffics)
			PrintLine(fficd, buf)
		Loop 


		On Error GoTo 0

FileAppend_Fin: 
		Call FileClose(CInt(ffics), CInt(fficd))
		Exit Sub
FileCopy_Err:
		Resume FileAppend_Fin
	End Sub

	''' <summary>
	''' A zero nufic is replaced by a free number and handed back through the ByRef argument.
	''' Opening in Output mode first creates the file or erases its contents; the reopen then gives
	''' Random access with records of Length bytes.
	''' </summary>
	Public Sub OpenRandom(ByRef fic As String, ByRef nufic As Short, ByRef Length As Short)
		If nufic = 0 Then nufic = CShort(FreeFile)
		Call FileClose(CInt(nufic))
		FileOpen(nufic, fic, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
		Call FileClose(CInt(nufic))
		FileOpen(nufic, fic, OpenMode.Random, OpenAccess.Default, OpenShare.Default, Length)
	End Sub

	''' <summary>
	''' Returns the local clock time at the Unix epoch, since the bias is minutes to add to local
	''' time to get UTC. In daylight time (result 2) with Bias -60 and DaylightBias -60,
	''' (0+60+60)*60 = 7200 seconds gives 02:00. Any other result matches no case and leaves the
	''' default Date.
	''' </summary>
	Public Function DateRéférence() As Date
		Dim TZI As New TIME_ZONE_INFORMATION(CInt(0))

		Dim Result As Integer
		Dim DateRefStandard As System.DateTime
		DateRefStandard = CDate("01/01/1970 00:00")

		Result = GetTimeZoneInformation(TZI)

		Select Case Result
			Case 0
				DateRéférence = DateAdd(DateInterval.Second, (0 - TZI.Bias) * 60, DateRefStandard)
			Case 1
				DateRéférence = DateAdd(DateInterval.Second, (0 - TZI.Bias) * 60, DateRefStandard)
			Case 2
				DateRéférence = DateAdd(DateInterval.Second, (0 - TZI.Bias - TZI.DaylightBias) * 60, DateRefStandard)
		End Select
	End Function

	''' <summary>
	''' Returns the chosen folder, or "" when the dialog is not confirmed.
	''' </summary>
	Public Function SelectFolder(ByRef titre As String, Optional ByRef InitialDirectory As String = "") As String
		Dim tmp_rep As String
		Dim o As System.Windows.Forms.FolderBrowserDialog
		tmp_rep = ""
		o = New System.Windows.Forms.FolderBrowserDialog()
		o.Description = titre

		If Len(InitialDirectory) > 0 Then o.SelectedPath = InitialDirectory
		If System.Windows.Forms.DialogResult.OK = o.ShowDialog() Then Return o.SelectedPath
		Return tmp_rep
	End Function

	''' <summary>
	''' Creates the key under HKEY_CURRENT_USER if missing and writes a string value. An empty value
	''' is stored as a single space, which GetKeyValue then reports as found. Any exception yields
	''' False.
	''' </summary>
	Public Function UpdateKey(ByRef KeyName As String, ByRef SubKeyName As String, ByRef SubKeyValue As String) As Boolean
		Dim SubKeyRef As Microsoft.Win32.RegistryKey
		On Error GoTo UpdateKeyError
		SubKeyRef = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(KeyName, Microsoft.Win32.RegistryKeyPermissionCheck.ReadWriteSubTree)

		If SubKeyValue = "" Then SubKeyValue = " "
		SubKeyRef.SetValue(SubKeyName, SubKeyValue)
		SubKeyRef.Close()

		UpdateKey = True
		Exit Function

UpdateKeyError: 
		UpdateKey = False
		If Not IsNothing(SubKeyRef) Then SubKeyRef.Close()
	End Function

	''' <summary>
	''' MyPath must end with a backslash. Found folders are appended depth-first to L0 from N0+1,
	''' each followed by its descendants. For example, C:\a\ holding x\ holding y\ adds "C:\a\x\"
	''' then "C:\a\x\y\". The scratch arrays are sized to L0, so capacity is bounded by L0's upper
	''' bound.
	''' </summary>
	Public Sub GetListSubDir(ByVal MyPath As String, ByRef N0 As Short, ByRef L0() As String)
		Dim N2, I, k As Short
		Dim lst1 As String
		Dim mydir(), SubDir() As String
		Dim n1 As Short

		ReDim mydir(UBound(L0))
		ReDim SubDir(UBound(L0))

		' Dir keeps a single enumeration state, so every entry is collected before recursing. The
		' recursive Dir calls would otherwise restart this loop's listing.
		lst1 = Dir(MyPath, FileAttribute.Directory)

		Do While 1
			If lst1 = "" Then Exit Do

			' The Directory attribute makes Dir return files as well, so GetAttr keeps only
			' folders.
			If (GetAttr(MyPath & lst1) And FileAttribute.Directory) = FileAttribute.Directory Then
				n1 = n1 + 1
				mydir(n1) = MyPath & lst1 & "\"
			End If

			lst1 = Dir()

		Loop 

		For I = 1 To n1
			N0 = N0 + 1 'directory counter
			L0(N0) = mydir(I)
			N2 = 0 'subdirectory counter
			GetListSubDir(mydir(I), N2, SubDir) 'recursive call

			For k = 1 To N2
				N0 = N0 + 1
				L0(N0) = SubDir(k)
			Next k
		Next I

	End Sub


	''' <summary>
	''' Compares module names without regard to case and returns the full path of the first match;
	''' otherwise returns a readable message, not a path.
	''' </summary>
	Public Function DLLPath(ByVal DLLname As String) As String
		Dim ProcessModule1 As System.Diagnostics.ProcessModule
		Dim ProcessModules As System.Diagnostics.ProcessModuleCollection
		Dim currentproc As System.Diagnostics.Process
		currentproc = System.Diagnostics.Process.GetCurrentProcess()
		ProcessModules = currentproc.Modules

		Dim s As String
		Dim i As Short
		s = UCase(DLLname)

		For i = 0 To ProcessModules.Count - 1
			ProcessModule1 = ProcessModules(i)

			If ProcessModule1.ModuleName.ToUpper() = s Then
				Return ProcessModule1.FileName
			End If

		Next i

		Return "<Actuellement la DLL " & DLLname & " n'est pas chargée>"


	End Function

	''' <summary>
	''' Formats the serial as hexadecimal; a -1 Long becomes sixteen F characters.
	''' </summary>
	Public Function GetDriveSerialNumberHEX(Optional ByVal DriveLetter As String = "C") As String
		Dim tmp_res As Long
		tmp_res = GetDriveSerialNumber("F")
		GetDriveSerialNumberHEX = Hex(tmp_res)
	End Function

	''' <summary>
	''' Uses the late-bound FileSystemObject. Returns -1 when the drive cannot be obtained or is not
	''' ready, and otherwise the serial made non-negative by Math.Abs.
	''' </summary>
	Public Function GetDriveSerialNumber(Optional ByVal DriveLetter As String = "C") As Long
		Dim lSerial As Integer
		Dim lFSO As System.Object
		Dim lDrive As System.Object

		lFSO = CreateObject("Scripting.FileSystemObject", "")
		lDrive = Nothing
		Try
			lDrive = lFSO.GetDrive(DriveLetter)
		Catch ex As Exception
			Return -1
		End Try
		With lDrive
			If .IsReady Then
				lSerial = Math.Abs(.SerialNumber)
			Else
				lSerial = -1
			End If
		End With
		lDrive = Nothing
		lFSO = Nothing
		Return lSerial
	End Function

	''' <summary>
	''' True only for drives whose type is Removable.
	''' </summary>
	Public Function Is_USBDrive(Optional ByVal sDrive As String = "C") As Boolean

		Dim params As System.IO.DriveInfo = My.Computer.FileSystem.GetDriveInfo(sDrive)
		Is_USBDrive = (params.DriveType = IO.DriveType.Removable)

	End Function

End Module
