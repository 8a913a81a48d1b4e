' Helpers shared across modules: they fill string index arrays, launch the external executable
' with a command-line switch and then reload the data it touched, and convert section data between
' file tokens and text lines. They also keep usage counters in a separate ini file and map
' load-case names to titles, categories and directions. Every stats routine points the shared
' FicWinIni at Stats_FicIni for the duration of its reads or writes and then restores it.
' Stats_Init loads the counters, Stats_Logout writes them, and Stats_Consult saves first and then
' reports from the file.
Option Strict Off
Option Explicit On
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.Windows.Forms
Partial Module COMMUN
	
	


	'************************* Indiçage de matrices de chaînes *************************

	'Matrice A, ... , fcn
	Public Sub Ini_MatStr_ZA(ByRef n As Short, ByRef s() As String)
		Dim a As Short
		Dim b As Short
		' Letters count down from the n-th letter. For n=3, b is the code of "A"+3, giving
		' s(1)="C", s(2)="B", s(3)="A". Only indices 1..n are written and index 0 is untouched;
		' n=0 writes nothing.
		b = AscW("A") + n
		For a = 1 To n
			s(a) = Chr(b - a)
		Next a
	End Sub

	'Matrice n, (n-1), ... , 1
	Public Sub Ini_MatStr_N1(ByRef n As Short, ByRef s() As String)
		Dim a As Short
		Dim b As Short
		b = n + 1
		For a = 1 To n
			' For n=3 this gives "3","2","1" in s(1..3).
			s(a) = CStr(b - a)
		Next a
	End Sub


	'************************* Appels par GAM.EXE des différents modules *************************

	Public Sub AppelCommun(ByRef w As String)
		Dim c As String

		' The command line is the executable prefixed by dprg, then a space, then the switch w.
		c = dprg & "TalbeTo.exe " & w

		ExecCmd(c)

	End Sub

	Public Sub AppelCommunGAM()
		Dim w As String

		' After the external run, each AppelCommun* wrapper reloads what that switch acted on,
		' here through lectprof.
		w = "/GAM"

		AppelCommun(w)

		w = ""
		lectprof(w)
	End Sub

	Public Sub AppelCommunNUGAM(ByRef nugam As Short, Optional ByVal nutab As Short = -1)
		Dim w As String

		' nutab=-1 (the default) omits the table part. nugam=5, nutab=2 gives "/NUGAM=5\\2", and
		' nutab=0 is still appended.
		w = "/NUGAM=" & CStr(nugam) & IIf(nutab > -1, "\\" & CStr(nutab), "")
		AppelCommun(w)

		w = ""
		lectprof(w)
	End Sub

	Public Sub AppelCommunMAT()
		Dim w As String

		w = "/MAT"

		AppelCommun(w)

		MAT_Load()
	End Sub

	Public Sub AppelCommunREV()
		Dim w As String

		w = "/REV"

		AppelCommun(w)

		REV_Load()
	End Sub

	Public Sub AppelCommunNUMAT(ByRef numat As Short)
		Dim w As String

		w = "/NUMAT=" & CStr(numat)

		AppelCommun(w)

		MAT_Load()
	End Sub

	Public Sub AppelCommunAJMAT(ByRef numat As Short)
		Dim n As String
		Dim w As String

		n = ""
		' Zero or negative numat sends bare "/AJMAT". numat=4 sends "/AJMAT=4".
		If numat > 0 Then
			n = "=" & CStr(numat)
		End If
		w = "/AJMAT" & n

		AppelCommun(w)

		MAT_Load()
	End Sub

	Public Sub AppelCommunAJREV(ByRef nurev As Short)
		Dim n As String
		Dim w As String

		n = ""
		If nurev > 0 Then
			n = "=" & CStr(nurev)
		End If
		w = "/AJREV" & n

		AppelCommun(w)

		REV_Load()
	End Sub

	Public Sub AppelCommunRAIL()
		Dim w As String

		w = "/RAIL"

		AppelCommun(w)

		LitFicRail()

	End Sub

	'************************* Curseur de la souris (saisie des sections)

	Public Sub cmb_ini_MousePointer(ByRef c As System.Windows.Forms.ComboBox)
		' Item data runs 0..15 in list order. The first entry passes the number -899 rather than
		' literal text.
		cmbAddItemData(c, -899, 0)	'//"Aucun"
		cmbAddItemData(c, "Flèche", 1)
		cmbAddItemData(c, "Croix", 2)
		cmbAddItemData(c, "Pointeur en I", 3)
		cmbAddItemData(c, "Icône", 4)
		cmbAddItemData(c, "Flèche N-E-S-O", 5)
		cmbAddItemData(c, "Flèche NE-SO", 6)
		cmbAddItemData(c, "Flèche N-S", 7)
		cmbAddItemData(c, "Flèche NO-SE", 8)
		cmbAddItemData(c, "Flèche O-E", 9)
		cmbAddItemData(c, "Flèche haut", 10)
		cmbAddItemData(c, "Sablier", 11)
		cmbAddItemData(c, "Interdiction", 12)
		cmbAddItemData(c, "Flèche et sablier", 13)
		cmbAddItemData(c, "Flèche et ?", 14)
		cmbAddItemData(c, "Toutes flèches", 15)
	End Sub

	'************************* Propriétés des Fichiers *************************

	Public Sub FicProp_LoadSection(ByRef SECTION As t_section, ByRef ut() As String, ByRef un() As Single)
		' ut and un are parallel token arrays with the same indices. ut(2) picks the record kind
		' regardless of case, and an unknown kind leaves SECTION unchanged.
		Select Case UCase(ut(2))
			Case "PROF"
				' Reads the same layout FicProp_SaveSection writes: token 3 is the profile name,
				' token 4 the number.
				profcar_metre(ut(3), un(4), SECTION.nuprf, SECTION.car, SECTION.pro)
			Case "TYPE"
				' Setting nuprf to 0 marks the section as defined by explicit values, so a later
				' save writes the TYPE/DIM/CAR lines instead of a PROF line.
				SECTION.nuprf = 0
				SECTION.pro.typ = CInt(un(3))
			Case "DIM"
				SECTION.nuprf = 0
				SECTION.pro.b = un(3)
				SECTION.pro.h = un(4)
				SECTION.pro.r = un(5)
				SECTION.pro.tf = un(6)
				SECTION.pro.tw = un(7)
				SECTION.pro.b_inf = un(8)
				' DIM values sit at indices 3..9 and CAR values at 3..14, in the same order the
				' save routine prints them.
				SECTION.pro.tf_inf = un(9)
			Case "CAR"
				SECTION.nuprf = 0
				SECTION.car.a = un(3)
				SECTION.car.It = un(4)
				SECTION.car.iy = un(5)
				SECTION.car.Iz = un(6)
				SECTION.car.sp = un(7)
				SECTION.car.Avz = un(8)
				SECTION.car.Avy = un(9)
				SECTION.car.WelYi = un(10)
				SECTION.car.WelYs = un(11)
				SECTION.car.WelZ = un(12)
				SECTION.car.Wply = un(13)
				SECTION.car.Wplz = un(14)
		End Select
	End Sub

	Public Sub FicProp_SaveSection(ByRef nu As Short, ByRef SECTION As t_section)
		Dim n As String
		Dim u As Single

		' A nonzero nuprf is treated as True here, so a catalogued profile saves as one PROF line
		' and nothing else.
		If SECTION.nuprf Then
			PROFlab(SECTION.nuprf, n, u)
			PrintLine(nu, "SECTION PROF " & n & " " & CStr(u))
		Else
			PrintLine(nu, "SECTION TYPE " & CStr(SECTION.pro.typ))
			PrintLine(nu, "SECTION DIM  " & CStr(SECTION.pro.b) & " " & CStr(SECTION.pro.h) & " " & CStr(SECTION.pro.r) & " " & CStr(SECTION.pro.tf) & " " & CStr(SECTION.pro.tw) & " " & CStr(SECTION.pro.b_inf) & " " & CStr(SECTION.pro.tf_inf))
			PrintLine(nu, "SECTION CAR  " & CStr(SECTION.car.a) & " " & CStr(SECTION.car.It) & " " & CStr(SECTION.car.iy) & " " & CStr(SECTION.car.Iz) & " " & CStr(SECTION.car.sp) & " " & CStr(SECTION.car.Avz) & " " & CStr(SECTION.car.Avy) & " " & CStr(SECTION.car.WelYi) & " " & CStr(SECTION.car.WelYs) & " " & CStr(SECTION.car.WelZ) & " " & CStr(SECTION.car.Wply) & " " & CStr(SECTION.car.Wplz))
		End If
	End Sub

	'************************* Statistiques *************************



	Private Sub Stats_Init()
		Dim f As String

		f = FicWinIni
		FicWinIni = Stats_FicIni

		Stats_StartDate = Now

		Stats_NbStart = GCfgInt(Prog, "NB_START")
		' The count goes up by one per start but stops changing once it reaches 32767.
		If Stats_NbStart < 32767 Then Stats_NbStart = Stats_NbStart + 1

		Stats_UseTime = GcfgSng(Prog, "USE_TIME")

		FicWinIni = f
	End Sub

	Private Sub edprg(ByRef p As String, ByRef nom As String, ByRef LastDate As Date, ByRef im As String, ByRef som_NbStart As Integer, ByRef som_UseTime As Integer)
		Dim t As Single

		' Fills the shared s() and v() slots that usin formats with the picture im: s(1) is the
		' label, v(2) the start count, v(3) and v(4) hours and minutes.
		s(1) = MsgNum(nom)

		v(2) = GCfgInt(p, "NB_START")
		som_NbStart = som_NbStart + v(2)

		t = GcfgSng(p, "USE_TIME")
		som_UseTime = som_UseTime + t

		' t holds minutes. t=135 gives v(3)=2 and v(4)=15.
		v(3) = t \ 60
		v(4) = CInt(t) Mod 60

		LastDate = Date.FromOADate(GcfgSng(p, "LAST.USE_DATE"))
		' A stored date not after OLE date 0, for example when the key is absent, prints as blank.
		s(5) = CStr(IIf(LastDate > Date.FromOADate(0), VB6.Format(LastDate, "dd/mm/yy hh:mm"), ""))

		PrintLine(Nued, usin(im))
	End Sub

	Private Sub Stats_Consult()
		Dim im As String
		Dim LastDate As Date
		Dim tot_NbStart, tot_UseTime As Integer
		Dim f As String

		' Writes the current session's count and elapsed time first, so the report includes it.
		Stats_Logout()

		f = FicWinIni
		FicWinIni = Stats_FicIni

		Call CloseF(Nued)
		NomFicEdit = dtrv & "MELODY_STATISTIQUES.TXT"
		Nued = FreeFile()
		FileOpen(Nued, NomFicEdit, OpenMode.Output)

		PrintLine(Nued, "          ;Démarrages     ;    DernierDémarrage")
		PrintLine(Nued, "Modules   ;Nombres; durées;    Date")
		im = "\        \;#####0;####0h00;    \                \"

		' The totals accumulate through the ByRef arguments. The label comes from MsgNum, given a
		' number for some rows and text for others.
		Call edprg("MELODY", -552, LastDate, im, tot_NbStart, tot_UseTime)
		Call edprg("ML_ATT", -389, LastDate, im, tot_NbStart, tot_UseTime)
		Call edprg("Plancher", -635, LastDate, im, tot_NbStart, tot_UseTime)
		Call edprg("Batiment", "Batiment", LastDate, im, tot_NbStart, tot_UseTime)
		Call edprg("ML_ROULE", "Roule", LastDate, im, tot_NbStart, tot_UseTime)

		s(1) = "total"
		v(2) = tot_NbStart
		v(3) = tot_UseTime \ 60
		v(4) = tot_UseTime Mod 60
		PrintLine(Nued, usin(im))

		Call CloseF(Nued)

		' The report file is closed before it is shown.
		consultfic(NomFicEdit)

		FicWinIni = f
	End Sub

	Public Sub Stats_Logout()
		Dim t As Integer
		Dim f As String

		f = FicWinIni
		FicWinIni = Stats_FicIni

		wcfgInt(Prog, "NB_START", Stats_NbStart)
		wcfgSng(Prog, "LAST.USE_DATE", Now.ToOADate)
		' Time is measured from Stats_StartDate, and Stats_UseTime is not changed here. With
		' Stats_UseTime=100, a call after 30 minutes writes 130 and a later call at 45 minutes
		' writes 145, so repeated calls do not double-count.
		t = DateDiff(VB.DateInterval.Minute, Stats_StartDate, Now)
		wcfgSng(Prog, "USE_TIME", Stats_UseTime + t)

		FicWinIni = f
	End Sub

	Public Sub Stats_Delete()

		' Moves the stats ini file from the Windows directory to the recycle bin. The in-memory
		' counters are then reset, with the current run counted as start 1.
		Call w95recycle_1Fichier(My.Forms.MainForm.Handle.ToInt32, GetWindowsDir() & Stats_FicIni, True)

		Stats_NbStart = 1
		Stats_StartDate = Now
		Stats_UseTime = 0

	End Sub

	'************************************************************

	Public Sub EdTxt_Print_ListBox(ByRef lst As System.Windows.Forms.ListBox)
		Dim a As Short
		Dim s As String

		With lst
			' Nued must already be open. An empty list writes nothing.
			For a = 0 To .Items.Count - 1
				s = .Items(a).ToString()
				PrintLine(Nued, s)
			Next 
		End With
	End Sub


	Public Function CaseName2LoadDir(ByVal nomcas As String) As e_Direction

		' nomcas is ByVal, so prefixing "V" here does not change the caller's string.
		If Not StrLeft(nomcas, "V", False) Then
			If wStrLeft(nomcas, Wind_NamePrefix) Then
				nomcas = "V" & nomcas
			End If
		End If

		Select Case nomcas
			Case "VGS", "VGD"
				Return e_Direction.x
			Case "VDS", "VDD"
				' The opposite direction is expressed as the negated enum value. Names not listed
				' give None.
				Return -e_Direction.x
			Case "VPS", "VPD"
				Return e_Direction.z
			Case "VP1S", "VP1", "VP1D" 'p1/
				Return e_Direction.z
			Case "VP2S", "VP2", "VP2D" 'p2/
				Return -e_Direction.z
			Case "SX"
				Return e_Direction.x
			Case "SY"
				Return e_Direction.y
			Case "SZ"
				Return e_Direction.z
			Case Else
				Return e_Direction.None
		End Select
	End Function

	Public Sub NomCas2TitreNat(ByRef nomcas As String, Optional ByRef CaseType As e_CaseType = e_CaseType.rdm, Optional ByRef TitCas As String = "", Optional ByRef ok As Boolean = False, Optional ByRef NoAffMsg As Boolean = False)
		Dim nummsg As Short

		CaseType = e_CaseType.rdm
		TitCas = ""

		ok = True

		' Outputs are reset first, so an unmatched name leaves CaseType=rdm and TitCas empty.
		Select Case nomcas
			Case "CP", "PP", "G"
				nummsg = -559
				CaseType = e_CaseType.perm 'PERM
			Case "GMIN"
				TitCas = "G min"
				CaseType = e_CaseType.perm 'PERM
			Case "GMAX"
				TitCas = "G max"
				CaseType = e_CaseType.perm 'PERM
			Case "NG", "NN"
				nummsg = -560
				CaseType = e_CaseType.snow 'SNOW
			Case "NA", "NAC", "NACC"
				nummsg = -561
				CaseType = e_CaseType.na 'NA
			Case "VGS", Wind_NamePrefix & "GS"
				nummsg = -562
				CaseType = e_CaseType.wind 'WIND
			Case "VGD", Wind_NamePrefix & "GD"
				nummsg = -563
				CaseType = e_CaseType.wind 'WIND
			Case "VDS", Wind_NamePrefix & "DS"
				nummsg = -564
				CaseType = e_CaseType.wind 'WIND
			Case "VDD", Wind_NamePrefix & "DD"
				nummsg = -565
				CaseType = e_CaseType.wind 'WIND
			Case "VPS", Wind_NamePrefix & "PS"
				nummsg = -566
				CaseType = e_CaseType.wind 'WIND
			Case "VPD", Wind_NamePrefix & "PD"
				nummsg = -567
				CaseType = e_CaseType.wind 'WIND
			Case "VP1S", "VP1", Wind_NamePrefix & "P1S", Wind_NamePrefix & "P1" 'p1/
				nummsg = -568
				CaseType = e_CaseType.wind 'WIND
			Case "VP1D", Wind_NamePrefix & "P1D"
				nummsg = -569
				CaseType = e_CaseType.wind 'WIND
			Case "VP2S", "VP2", Wind_NamePrefix & "P2S", Wind_NamePrefix & "P2" 'p2/
				nummsg = -570
				CaseType = e_CaseType.wind 'WIND
			Case "VP2D", Wind_NamePrefix & "P2D"
				nummsg = -571
				CaseType = e_CaseType.wind 'WIND
			' These names must be tested before the ranges below. Select ranges compare strings,
			' so "EX1G" falls between "EX1" and "EX9" and would otherwise be classed ex1. "EX9G"
			' sorts after "EX9" and "EX16", so it reaches the EX2 range.
			Case "EX1G", "EX2G", "EX3G", "EX4G", "EX5G", "EX6G", "EX7G", "EX8G", "EX1D", "EX2D", "EX3D", "EX4D", "EX5D", "EX6D", "EX7D", "EX8D"
				CaseType = e_CaseType.EX2 'EX2
			' String ordering also puts "EX10".."EX16" inside this range. The same ordering means
			' "ELU1" To "ELU9" also matches "ELU10".
			Case "EX1" To "EX9"
				CaseType = e_CaseType.ex1 'EX1
			Case "EX10" To "EX16"
				CaseType = e_CaseType.ex1 'EX1
			Case "EX1G" To "EX9G"
				CaseType = e_CaseType.EX2 'EX2
			Case "EX1D" To "EX9D"
				CaseType = e_CaseType.EX2 'EX2
			Case "PR1G" To "PR9G"
				CaseType = e_CaseType.PR 'PR
			Case "PR1D" To "PR9D"
				CaseType = e_CaseType.PR 'PR
			Case "SX"
				nummsg = -572
				CaseType = e_CaseType.eq 'EQ
			Case "SY"
				nummsg = -573
				CaseType = e_CaseType.eq 'EQ
			Case "SZ"
				nummsg = -574
				CaseType = e_CaseType.eq 'EQ
			Case "ELU1" To "ELU9"
				nummsg = -1029
				CaseType = e_CaseType.elu 'ELU
			Case Else
				If Not NoAffMsg Then
					Call affmsg(-512, nomcas)
				End If
				ok = False
		End Select

		' nummsg stays 0 for GMIN, GMAX, EX*, PR* and unknown names, so TitCas keeps its direct
		' value or stays empty.
		If nummsg Then TitCas = msgout(nummsg)
	End Sub

	Public Function NomCas2Titre(ByRef nomcas As String) As String
		Dim t As String

		t = ""
		' NoAffMsg=True suppresses the unknown-name message, so an unrecognised name returns ""
		' silently.
		Call NomCas2TitreNat(nomcas, , t, , True)

		NomCas2Titre = t
	End Function

End Module
