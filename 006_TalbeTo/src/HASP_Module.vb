' Handles licence protection: it hides length-prefixed strings inside a buffer, writes a
' protection report, and checks the licence environment. encodeprotect and decodeprotect use the
' same start, step and shift, so one reverses the other. interroHASP_ML builds the report from
' shared program globals, the network adapters and FLEX_Module. testHASP records when the last
' check passed, and ReTestHasp uses that time to repeat the check at most every 600 seconds.
Option Explicit On

Module HASP_Module
    ''' <summary>
    ''' ReTestHasp skips its periodic check when this is CalledBy_AS.
    ''' </summary>
    Public Called As e_Called
    Public Enum e_Called
        CalledBy_None
        CalledBy_MP
        CalledBy_MB
        CalledBy_AS
        CalledBy_AD
    End Enum
    Public DefaultCalledSimulation As e_Called
    ''' <summary>
    ''' Holds the Timer value, in seconds since midnight, of the last check that passed; it is
    ''' stored as a whole number.
    ''' </summary>
    Public LastTime_testHASP As Integer
    Public IniAffMsgDelai As Boolean

    Public NiveauClé As Short
    Public HASP_NumClé As String

    Private Const HASP_ARH_sml As Short = 51
    Private Const HASP_FL_ExpertCM As Short = &H71
    Private Const HASP_FL_Attch As Short = &H74

    Public Const HASP_MEL_PTQ As Short = &HA1 'V
    Public Const HASP_MEL_ATT As Short = &HA2 'V
    Public Const HASP_MEL_PLN As Short = &HA4 'V
    Public Const HASP_MEL_ROU As Short = &HA6 'V
    Public Const HASP_MEL_BAT As Short = &HA8

    Private Const HASP_AD_ATT As Short = &HB6

    Public protect As Short 'Num Protection
    Public PosProgCACT As Short

    ''' <summary>
    ''' Reads the length from the character at ini, then for each i takes the character at ini+i*pas
    ''' and subtracts clecodage. For example, ini=5 and pas=3 read positions 8, 11 and 14. A length
    ''' character of 0 gives an empty mot.
    ''' </summary>
    Public Sub decodeprotect(ByRef b As String, ByRef mot As String, ByRef ini As Short, ByRef clecodage As Short, ByRef pas As Short)
        Dim i As Short
        Dim Min As Short
        Min = Asc(Mid(b, ini, 1))
        mot = ""
        For i = 1 To Min
            mot = mot & Chr(Asc(Mid(b, CShort(ini + (i * pas)), 1)) - clecodage)
        Next i
    End Sub
    ''' <summary>
    ''' Writes Chr(Len(mot)) at ini and each character, shifted up by clecodage, at ini+i*pas. The
    ''' Mid statement never lengthens b, so b must already reach ini+Len(mot)*pas.
    ''' </summary>
    Public Sub encodeprotect(ByRef b As String, ByRef mot As String, ByRef ini As Short, ByRef clecodage As Short, ByRef pas As Short)
        Dim i As Short
        Dim CARACTERE As String
        Mid(b, ini, 1) = Chr(Len(mot))
        For i = 1 To Len(mot)
            CARACTERE = Chr(Asc(Mid(mot, i, 1)) + clecodage)
            Mid(b, CShort(ini + (i * pas)), 1) = CARACTERE
        Next i
    End Sub

    Public Sub interroHASP_ML(Optional ByVal ReportFileName As String = "", Optional ByVal ConsultReport As Boolean = True)
        Dim HuronResult As String
        Dim UpdateBitField1 As String
        Dim UpdateDate As Date
        Dim LotText As String

        Dim dhcpEnabled As Boolean

        Dim Objwmi As System.Management.ManagementClass
        Dim ObjMO As System.Management.ManagementObject

        Dim ObjCollection As System.Management.ManagementObjectCollection

        Dim ipAddress() As String
        Dim dhcpFixedAddress As String

        Dim Caption, Description As String
        Dim ADR, IP_STR As String
        Dim IP As String = ""
        Ip_Str = ""
        Adr = ""

        NomFicEdit = ReportFileName
        ' With no name given, the report is written into the program folder.
        If NomFicEdit = "" Then NomFicEdit = dprg & "PROTECTION_REPORT.TXT"
        Nued = FreeFile()
        FileOpen(Nued, NomFicEdit, OpenMode.Output)

        PrintLine(Nued, "Programme : " & titre_prog)
        ' IP briefly holds the service pack suffix. The adapter loop below overwrites it.
        If ServicePackNum > 0 Then IP = "   SP" & ServicePackNum
        PrintLine(Nued, "Version   : " & vers & "." & Revi & IP)
        ' Floating division shows protect in thousands, so 2150 prints as 2.15.
        PrintLine(Nued, "protection: " & protect / 1000)
        PrintLine(Nued)
        If Len(Trim(Hasp_NomClient)) > 0 Then
            PrintLine(Nued, "Client    : " & Hasp_NomClient)
            PrintLine(Nued)
        End If
        PrintLine(Nued, "Dossiers")
        PrintLine(Nued, "Etude     : " & disc)
        PrintLine(Nued, "Programme : " & dprg)
        PrintLine(Nued, "Standards : " & dSTANDARD)
        PrintLine(Nued, "Ressources: " & dRESOURCE)
        PrintLine(Nued)

        ' Lists every network adapter configuration through WMI.
        ObjWmi = New System.Management.ManagementClass("Win32_NetworkAdapterConfiguration")
        ObjCollection = ObjWmi.GetInstances

        For Each ObjMO In ObjCollection
            ADR = ObjMO.Item("MACAddress")
            Caption = ObjMO.Item("Caption")
            Description = ObjMO.Item("Description")
            ipAddress = CType(ObjMO.Item("IPAddress"), String())
            dhcpEnabled = CBool(ObjMO.Item("IPEnabled"))
            ' Only adapters whose IPEnabled flag is set are written. The MAC address loses its
            ' colons, and the IP addresses are joined with trailing spaces.
            If dhcpEnabled Then
                PrintLine(Nued, "Carte Ethernet : " & ADR.Replace(":", ""))
                PrintLine(Nued, Caption)
                IP_Str = ""
                For Each IP In ipAddress
                    IP_Str = IP_Str & IP & " "
                Next
                PrintLine(Nued, "IP : " & IP_Str)
                PrintLine(Nued)
            End If
        Next ObjMO

        PrintLine(Nued, "licence Flex " & FLEX_Module.LicenseType_Title)
        ' The licence section goes through the same open file handle, so it must come before the
        ' close.
        FLEX_Module.Flex_Report(Nued)

        CloseF(Nued)

        ' The report is shown only after its file is closed.
        If ConsultReport Then
            consultfic(NomFicEdit)
        End If
    End Sub

    Public Sub testHASP(Optional ByRef ReTest As Boolean = False, Optional ByRef NoDisplay As Boolean = False)
        ' serie is set from protect before each environment check.
        serie = protect

        If FLEX_Module.checkEnvironment Then
            LastTime_testHASP = DateAndTime.Timer
        Else
            ' On failure the main form is disabled, About is shown modally, and End stops the
            ' program.
            MainForm.Enabled = False
            About.ShowDialog()
            MainForm.Enabled = True
            End
        End If

    End Sub

    Public Sub logout()
        Stats_Logout()
    End Sub

    Public Sub ReTestHasp()
        ' Besides the AS caller, miseaupoint also turns off the check. For example, a last check
        ' at 1000 s and a Timer of 1700 s differ by 700 > 600, so testHASP runs again.
        If Called = e_Called.CalledBy_AS Then Exit Sub

        If miseaupoint = False Then
            If DateAndTime.Timer - LastTime_testHASP > 600 Then testHASP(True)
        End If
    End Sub
End Module
