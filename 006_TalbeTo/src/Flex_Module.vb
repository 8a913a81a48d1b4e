' Checks the program's license through a native DLL and reports on it. hasConfiguration asks
' getconfig for a zone's license type and stores it in the module-wide LicenseType, which the
' name, title, placeholder and file-loading routines then read, so it must run before them.
' checkEnvironment maps the program prefix in rac to a zone, validates it, sets FLEX_Found and the
' serial fields from HASP_Module.protect, then shows messages -1002 or -1003 depending on
' getTerm's result. Flex_Report writes one fixed-width status line per known zone to an open file,
' calling getTerm first and hasConfiguration only when that result is negative.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Module FLEX_Module

#Region "Flex Constantes IDs et lib"
    ''' <summary>
    ''' Zone numbers passed to the DLL functions. The attaches zone also has a fallback zone at its
    ''' value plus 20, which is 132.
    ''' </summary>
    Private Enum e_FlexZone
        MELODY_PORTIQUE = 111
        MELODY_ATTACHES = 112
        MELODY_PLANCHER = 114
        MELODY_ROULE = 116
        MELODY_BATIMENT = 118
        ARCHE_SEMELLE = 1
    End Enum
#End Region


#Region "Flex DLL Lib"

    Private Declare Function getconfig Lib "MelodyCat2013.dll" (ByVal nZone As Integer, ByRef nSubZones As Integer) As Integer
    Private Declare Function getTerm Lib "MelodyCat2013.dll" (ByVal nZone As Integer, ByRef nZoneCode As Integer) As Integer

    Private Const _ERR_CODE_OK = 0
    Private Const _ERR_CODE_MODULE_NOT_AVAIL = -5

    Public Enum e_LicenseType
        NULL = 0
        DEMO = 1
        EVAL = 2
        EDUC = 3
        COMR = 4
        RESL = 5
        INTR = 6
    End Enum
    Public LicenseType As e_LicenseType

    ' zoneCode reçoit le code retour de la DLL ; renvoie True si la licence est valide
    Public Function hasConfiguration(ByVal nZone As Integer, ByRef zoneCode As Integer) As Boolean
        Dim hasConfig As Integer
        Dim licType As e_LicenseType = e_LicenseType.NULL
        hasConfiguration = False
        hasConfig = getconfig(nZone, licType)

#If DEBUG Then
        ' In debug builds only, an EDUC license is treated as COMR when the named file exists in
        ' the current directory.
        If licType = e_LicenseType.EDUC Then
            Dim data_file As String = CurDir() & "\EDUC_0906.TXT"
            If My.Computer.FileSystem.FileExists(data_file) Then
                licType = e_LicenseType.COMR 'pr TEST uniquement
            End If
        End If
#End If
        LicenseType = licType

        If 0 = hasConfig Then
            Select Case licType
                Case e_LicenseType.EVAL, e_LicenseType.EDUC, e_LicenseType.COMR, e_LicenseType.RESL, e_LicenseType.INTR
                    hasConfiguration = True
                Case Else
                    hasConfiguration = False
            End Select
        Else
            hasConfiguration = False
        End If
        ' The raw status is returned to the caller whatever the outcome, so a caller can tell a
        ' DLL error (non-zero) from a valid status with an unaccepted type (0).
        zoneCode = hasConfig
    End Function
    Public Function LicenseType_Name() As String
        Select Case LicenseType
            Case e_LicenseType.NULL
                LicenseType_Name = "NULL"
            Case e_LicenseType.EDUC
                LicenseType_Name = "EDUC"
            Case e_LicenseType.RESL
                LicenseType_Name = "RESL"
            Case e_LicenseType.COMR
                LicenseType_Name = "COMR"
            Case e_LicenseType.INTR
                LicenseType_Name = "INTR"
            Case e_LicenseType.DEMO
                LicenseType_Name = "DEMO"
            Case e_LicenseType.EVAL
                LicenseType_Name = "EVAL"
            ' An unlisted value is shown as its number, e.g. 9 gives "9".
            Case Else
                Dim s As String = CStr(CInt(Flex_Module.LicenseType))
                LicenseType_Name = s
        End Select
    End Function
    Public Sub LicenseType_msgEDU_SavingFile()
        MainMESSAGE("Les fichiers écrits avec licence EN ne peuvent lus qu'avec des licences EN", False)
    End Sub
    ''' <summary>
    ''' EDUC and INTR set EDU_ok to True. For any type other than EDUC the warning box is shown, and
    ''' for any type other than EDUC or INTR the program then terminates with End.
    ''' </summary>
    Public Sub LicenseType_msgEDU_LoadingFile(ByRef EDU_ok As Boolean)
        EDU_ok = Flex_Module.LicenseType = e_LicenseType.EDUC _
                       Or Flex_Module.LicenseType = e_LicenseType.INTR
        If Flex_Module.LicenseType <> e_LicenseType.EDUC Then
            ' message  pour info qu'il va corriger le fichier et ne resservira plus
            MsgBox("Les fichiers de données écrits avec des licences EN " _
                    & "ne peuvent être lus qu'avec des licences EN ou GR", _
                    MsgBoxStyle.Critical, _
                    "Licence Education Nationale")
            If EDU_ok = False Then
                End
            End If
        End If
    End Sub
    Public Function LicenseType_Title() As String
        Select Case LicenseType
            Case e_LicenseType.NULL
                LicenseType_Title = "NULL"
            Case e_LicenseType.EDUC
                LicenseType_Title = "EDUCATION"
            Case e_LicenseType.RESL
                LicenseType_Title = "DISTRIBUTEUR"
            Case e_LicenseType.COMR
                LicenseType_Title = "COMMERCIAL"
            Case e_LicenseType.INTR
                LicenseType_Title = "INTERNAL"
            Case e_LicenseType.DEMO
                LicenseType_Title = "Démo"
            Case e_LicenseType.EVAL
                LicenseType_Title = "évaluation"
            ' An unlisted value gives "??" followed by its number, e.g. "??9".
            Case Else
                Dim s As String = CStr(CInt(Flex_Module.LicenseType))
                LicenseType_Title = "??" & s
        End Select
    End Function
    ''' <summary>
    ''' Replaces a placeholder token in w, ignoring case, with the license number, long title or
    ''' short name. Any other token is left unchanged.
    ''' </summary>
    Public Sub License_ProgCodes(ByRef w As String)
        Dim s = UCase(w)
        Select Case s
            Case "NUM", "ID"
                w = CStr(CInt(Flex_Module.LicenseType))
            Case "NAME", "LNAME"
                w = LicenseType_Title()
            Case "SHORTNAME", "SNAME"
                w = LicenseType_Name()
        End Select
    End Sub

    Public FLEX_Found As Boolean = False    ' True si trouvé un Module FlEx
    Public FLEX_Found_Err As String = ""    ' message d'erreur  si trouvé mais gros problème avec FLEX
    Public Function checkEnvironment() As Boolean
        Dim code_Module = 0
        ' An unknown program prefix falls back to the portique zone.
        Select Case rac
            Case "ML" : code_Module = e_FlexZone.MELODY_PORTIQUE
            Case "BL" : code_Module = e_FlexZone.MELODY_ATTACHES
            Case "JV" : code_Module = e_FlexZone.MELODY_PLANCHER
            Case "RL" : code_Module = e_FlexZone.MELODY_ROULE
            Case "MB" : code_Module = e_FlexZone.MELODY_BATIMENT
            Case Else : code_Module = e_FlexZone.MELODY_PORTIQUE
        End Select

        checkEnvironment = False

        Dim ZoneCode As Integer
        Dim DllOK As Boolean    ' True si trouvé un Module FlEX data et un Code valide

        ' si module A récupéré le code de sécurité pour un module B
        ' puis supprimé le module B (sans supprimer le A).
        ' Aprés on le voyait alors que bon non.
        ' donc on vérifie bien que l'on a un module et NON retourné par  error.

        ZoneCode = 0
        DllOK = hasConfiguration(code_Module, ZoneCode)
        ' If the attaches zone is not licensed, zone 132 is tried instead. ZoneCode then holds the
        ' status of that second call.
        If DllOK = False And code_Module = e_FlexZone.MELODY_ATTACHES Then
            ' correction pour la MB5365 : on cherche BL puis BR
            DllOK = hasConfiguration(CInt(e_FlexZone.MELODY_ATTACHES) + 20, ZoneCode)
        End If
        FLEX_Found = DllOK

        If DllOK = True Then
            checkEnvironment = True
            serie = HASP_Module.protect   ' serial number

            ' Both the serial number and the key level are taken from the same protect value.
            HASP_Module.NiveauClé = HASP_Module.protect

            Dim M_out$ = ""                   ' Réponse VB message
            Dim MelRetCode% = 0    ' retCode de Flex pour nt delay

            ' The extra parentheses around HASP_Module.protect pass a copy to the ByRef parameter,
            ' so getTerm cannot overwrite the protect field.
            MelRetCode = getTerm(code_Module, (HASP_Module.protect))
            ' Only results from 0 to 3649999 produce a message. Negative results and results above
            ' that range are ignored here.
            If 3650000 > MelRetCode And MelRetCode >= 0 Then
                ' Si on Dépasse alors C'est que c'est une licence délais
                ' Alors On Va l'afficher 1 fois par Module et par Session
                If MelRetCode > 0 Then
                    ' Values 1 to 5 are reported at most once per session, using the
                    ' IniAffMsgDelai flag. Values from 6 upward show nothing.
                    If MelRetCode <= 5 And HASP_Module.IniAffMsgDelai = False Then
                        Dim lastDelay As Int16 = GCfgInt(Prog, "FLEX_LASTDELAY", 0)
                        HASP_Module.IniAffMsgDelai = True
                        ' FLEX_LASTDELAY remembers the last value shown. For example, if 3 was
                        ' stored and getTerm again returns 3, only the MainMESSAGE notice appears.
                        ' If it returns 2, the message box is shown (unless the opt-out file
                        ' exists) and 2 is stored.
                        If MelRetCode = lastDelay Then
                            M_out = msgout(-1002, MelRetCode.ToString, "", "")
                            MainMESSAGE(M_out, False)
                        Else ' 1er message
                            ' Only dprg is lower-cased, and the file is looked for in the program
                            ' directory. Creating it suppresses the box, but the value is still
                            ' stored.
                            Dim nametest = LCase(dprg) & "NO_EXPIRE_MSG.TXT"
                            If My.Computer.FileSystem.FileExists(nametest) Then
                            Else
                                M_out = msgout(-1002, MelRetCode.ToString, "", "")
                                M_out += vbCr & "Vous pouvez désactiver ce message en créant un fichier " & nametest
                                MessageBox.Show(M_out, titre_prog, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End If
                            wcfgInt(Prog, "FLEX_LASTDELAY", CShort(MelRetCode))
                        End If
                    End If
                Else
                    ' A result of exactly 0 always shows message -1003 in a box, without the
                    ' once-per-session limit.
                    M_out = msgout(-1003, "", "", "")
                    MessageBox.Show(M_out, titre_prog, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Writes one line per zone, in a fixed order of six zones, to the already opened file number
    ''' Nued.
    ''' </summary>
    Public Sub Flex_Report(ByVal Nued As Short)
        Flex_Report_sub(Nued, CInt(e_FlexZone.MELODY_PORTIQUE), "MELODY Portique", "ML_Portq.exe")
        Flex_Report_sub(Nued, CInt(e_FlexZone.MELODY_ATTACHES), "MELODY Attaches", "IxveLin.exe")
        Flex_Report_sub(Nued, CInt(e_FlexZone.MELODY_PLANCHER), "MELODY Plancher", "ML_Plnch.exe")
        Flex_Report_sub(Nued, CInt(e_FlexZone.MELODY_ROULE), "MELODY Roule", "ML_Roule.exe")
        Flex_Report_sub(Nued, CInt(e_FlexZone.MELODY_BATIMENT), "MELODY Batiment", "ML_Batim.exe")
        Flex_Report_sub(Nued, CInt(e_FlexZone.ARCHE_SEMELLE), "ARCHE Semelle", "SES.exe")
    End Sub
    Private Sub Flex_Report_sub(ByVal Nued As Short, ByVal nZone As Integer, ByVal ModuleTitle As String, ByVal FileName As String)
        Dim ZoneCode As Integer

        Dim ModuleDate = "        "
        ' A non-empty file name gives the executable's date as dd/mm/yy, or "absent" padded to the
        ' same eight-character width.
        If FileName > "" Then
            Dim p_name As String = dprg & FileName
            If FichierExiste(dprg & FileName, False) Then
                ModuleDate = VB6.Format(FileDateTime(dprg & FileName), "dd/mm/yy")
            Else
                ModuleDate = "absent  "
            End If
        End If

        Dim MelRetCode As Integer = 0    ' retCode de Flex pour
        Dim MelRetCode_Txt As String
        Dim MelRetCode_Desc As String = ""
        MelRetCode_Txt = ""

        MelRetCode = 0
        ZoneCode = 0
        MelRetCode = getTerm(nZone, (HASP_Module.protect))
        Dim OK As Boolean   ' True si trouvé un Module FlEX data et un Code valide
        ' From 0 to 3649999, the text is message -1003 for 0, -1002 for 1 to 5, and -1005 above
        ' that. A value of 3650000 or more leaves the text empty.
        If 3650000 > MelRetCode And MelRetCode >= 0 Then
            Select Case MelRetCode
                Case 0
                    MelRetCode_Txt = msgout(-1003, "", "", "")
                Case Is <= 5
                    MelRetCode_Txt = msgout(-1002, CStr(MelRetCode), "", "")
                Case Else
                    MelRetCode_Txt = msgout(-1005, CStr(MelRetCode), "", "")
            End Select
        End If
        ' hasConfiguration is queried only when getTerm fails, using the same fallback to zone 132
        ' as checkEnvironment. A description is looked up only when the configuration is still
        ' refused.
        If MelRetCode < 0 Then
            OK = hasConfiguration(nZone, ZoneCode)
            If OK = False And nZone = e_FlexZone.MELODY_ATTACHES Then
                OK = hasConfiguration(CInt(e_FlexZone.MELODY_ATTACHES) + 20, ZoneCode)
            End If
            If OK = False Then MelRetCode_Desc = getZoneDescription(ZoneCode)
        End If

        Dim M_DetailLine As String = ""
        M_DetailLine = String.Format("{0,4} {1,-11} {2,-17} ", nZone, ModuleDate, ModuleTitle)

        ' A non-zero ZoneCode can only come from the negative-result path, and then the
        ' description replaces the serial and status columns. Otherwise the serial is printed
        ' right-aligned in 6 characters, followed by the getTerm text.
        If ZoneCode <> 0 Then
            M_DetailLine += String.Format("{0,-100}", MelRetCode_Desc)
        Else
            M_DetailLine += String.Format("{0,6} {1,-50}", HASP_Module.protect, MelRetCode_Txt)
        End If

        PrintLine(Nued, M_DetailLine)
    End Sub

    ''' <summary>
    ''' Looks up the code's text in the message file for the interface language. If nothing is
    ''' found, it falls back to the code itself, e.g. "-5".
    ''' </summary>
    Private Function getZoneDescription(ByVal nZone As Integer) As String
        Dim OptRepertoire As String = dRESOURCE & Langue_Interface.Value & "_Flex_MsgErr.txt"
        getZoneDescription = Get_MsgInFileTXT(OptRepertoire, CShort(nZone))
        If String.Empty = getZoneDescription Then
            getZoneDescription = CStr(nZone)
        End If
    End Function
#End Region

End Module
