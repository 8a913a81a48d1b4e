Option Strict Off
Option Explicit On

Partial Module cmn_ml_jv

    ''' <summary>
    ''' The commands common to all programs, for the command in cmd that the program's own
    ''' dispatcher (cmdcmn) does not handle: the help, support and toolbar commands of the shared
    ''' menus, and the macro commands whose routines live in cmn_ml_jv.
    ''' </summary>
    Public Sub cmd_cmn_ml_jv()
        Dim c As String = UCase(Trim(cmd))
        Dim f As String

        Select Case c
            Case ""

            ' The program's preferences window, for the programs that have one.
            Case "OUVRE.XX_PREFER"
                OuvreFormPrg("XX_Preferences")

            ' The report of the last edition, in the text viewer.
            Case "EDITER", "CONSULT.DERNOTE.TXT"
                consultfic(NomFicPrinter)

            ' The most recent RTF note of the study, in the word processor.
            Case "EDITION_DEFAUT", "CONSULT.DERNOTE.RTF"
                f = disc
                If Right(f, 1) = "\" Then f = Left(f, Len(f) - 1)
                f = FichierPlusRécent(f, "*.RTF")
                If f > "" Then OpenNoteRTF(f) Else affmsg(-307, disc, "RTF")

            Case "LST_SHORTS"
                CHM("/" & rac3 & "_Shortkeys.htm", "")

            Case "SENDTO", "CLEAN_PROJECT", "HASP_INFO", "SYSTEM_INFO"
                ExecCmd_mnuSupTech(c)
            Case "AIDE_SOMMAIRE", "ABOUT", "A.PROPOS.DE"
                ExecCmd_mnuConsult(c)

            Case "OUVRE.APPLIC_STD", "OUVRE.APPLIC", "CREA.APPLIC"
                cmdAPPLIC(c)
            Case "TIT", "TITRE.ETUDE"
                SaiTitre()

            ' Macro commands.
            Case "MSGBOX" : cmdMSGBOX()
            Case "NUMSGBOX" : cmdNUMSGBOX()
            Case "MSGBOXWIN" : cmdMsgBoxWin()
            Case "GOTO" : cmdGOTO()
            Case "ON_GOTO" : cmdON_GOTO()
            Case "IF_GOTO" : cmdIF_GOTO()
            Case "ON_CALL" : cmdON_CALL()
            Case "ON_CHAIN" : cmdON_CHAIN()
            Case "PROTECTION" : cmdPROTECTION()
            Case "MLSHELL" : MLshell()
            Case "VERSION" : TestVersion()
            Case "STOPMAC", "STOPMACRO", "ARRET", "STOP" : stopmacro()

            Case Else
                ' A command named after a batch or program file runs that file from the program
                ' folder (REMOTE_CONTROL.BAT: the support's remote-control tool).
                If StrRight(c, ".BAT") Or StrRight(c, ".EXE") Then
                    f = dprg & c
                    If FichierExiste(f, True) Then Shell("""" & f & """", AppWinStyle.NormalFocus)
                Else
                    affmsg(-37, "CMD " & cmd, Prog)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Shows the window of the running program named nom (its default instance), for the shared
    ''' code that opens a window only one program holds; in the other program it is reported as
    ''' unknown.
    ''' </summary>
    Public Sub OuvreFormPrg(ByVal nom As String)
        Dim frm As Form
        Try
            frm = CallByName(My.Forms, nom, CallType.Get)
        Catch ex As MissingMemberException
            affmsg(-37, "FRM " & nom, Prog)
            Exit Sub
        End Try
        frm.ShowDialog()
    End Sub

End Module
