' Main window of the program. At load it sets the program's global identity, works out from the
' command line which caller mode applies, checks the licence, and fills the menus, standard-file
' lists and toolbar. It then either runs a one-shot command-line mode that shows a single dialog
' and ends the process, or loads the file named on the command line with the loader for its type.
' Mouse handlers on graph turn button and modifier flags into small integer codes and turn pixels
' into twips. They store the last button and position in shared fields, which the double-click
' handler reads back. Closing asks the user to confirm before the process ends.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class MainForm
	Inherits System.Windows.Forms.Form

	Private Sub Main_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim Fic As String

        Dim Cmd_Line As String
        Dim Ret As Short
        Dim NomFichier As String
        Dim VIS As Boolean
        Dim Open07 As Boolean

        Dim Cmd_Start As String
        NomFichier = ""
        rac = "BL"
        Prog = "ML_ATT"
        rac3 = "ATT"
        ProgID = e_ProgID.Joints
        iniGammeMELODY()
        initGlobalVariables()
        titre_prog = "MELODY Attaches"
        prog_name = "IxveLin"
        PosProgCACT = 162
        DXF_Export_Scale = 1
        DXF_Export_Csize = 10
        ' Caller mode starts at None. A command line ending in ".XML" selects AS before any switch
        ' is looked at.
        Called = e_Called.CalledBy_None
        If StrRight(Command(), ".XML", False) Then
            Called = e_Called.CalledBy_AS
        End If
        Cmd_Line = UCase(Command())
        Ret = InStr(Cmd_Line, "/")
        If Ret Then
            ' Commande en appel par ensemble..


            If InStr(UCase(Cmd_Line), "/AD") Then
                Called = e_Called.CalledBy_AD
            End If
            If InStr(UCase(Cmd_Line), "/AS") Then
                Called = e_Called.CalledBy_AS
            End If

            If InStr(UCase(Cmd_Line), "/MP") Then
                Called = e_Called.CalledBy_MP
            End If

            If InStr(UCase(Cmd_Line), "/MB") Then
                Called = e_Called.CalledBy_MB
            End If
        End If
        init()
        Init_Cmn_Cm()
        LecCfgColor()

        init_données_prog(True, False)

        ' The default simulation mode applies only when neither the command line nor
        ' init_données_prog has set a mode.
        If Called = e_Called.CalledBy_None Then
            Called = DefaultCalledSimulation
        End If
        'Inhibition du controle de licence lors de la mise au point
        If Command() > "" Then his(msgout(-894, "", "", "") & " : " & Command(), False, False)

        ' The licence check is skipped when miseaupoint is set. AS mode has its own check, which
        ' ends the process at once if it fails. Every other mode calls testHASP instead.
        If Not miseaupoint Then
            If Called = e_Called.CalledBy_AS Then
                If Not Check_AS_license() Then
                    MsgBox("Licence Attaches pour Advance Métal ABSENTE")
                    End
                End If
            Else
                testHASP(False, False)
            End If
        End If
        'Chargement de la configuration des options d'Affichage dans le Menu




        mnuNewTools_PlatineMN.Visible = OptAffAtt(15).exist
        ' Each of these menu entries is shown only when its display option slot is marked as
        ' existing. Both menu sets use slots 12 to 14.
        mnuNEW12.Visible = OptAffAtt(12).exist
        mnuNEW13.Visible = OptAffAtt(13).exist
        mnuNEW14.Visible = OptAffAtt(14).exist

        mnus2new12.Visible = OptAffAtt(12).exist
        mnus2new13.Visible = OptAffAtt(13).exist
        mnus2new14.Visible = OptAffAtt(14).exist

        RTF_LoadCfg()

        AD_LoadCfg()

        ' Builds, for each option slot 1 to 30, a 1-based list of standard files in dSTANDARD.
        ' Slot i matches the pattern "*.BLF" plus i as two digits, so slot 3 looks for "*.BLF03".
        ' The count is reset to zero first, so a slot whose option does not exist ends with an
        ' empty list.
        For i As Short = 1 To 30

            nFicStd(i) = 0
            If OptAffAtt(i).exist Then
                Fic = Dir$(dSTANDARD & "*.BLF" & VB6.Format(i, "00"))
fic_suivant:
                If Fic <> "" Then
                    nFicStd(i) = nFicStd(i) + 1
                    LstFicStd(i, nFicStd(i)) = Fic
                    ' At most 20 files are kept per slot. Reaching 20 jumps past the loop, so
                    ' further matches are never read. Calling Dir$ with no argument continues the
                    ' enumeration of the last pattern.
                    If nFicStd(i) = 20 Then GoTo Next_i
                    Fic = Dir$()
                    GoTo fic_suivant
                End If
            End If
Next_i:

        Next i
        ' Standard-file menus are built for slots 1 to 14 only, although the lists above cover up
        ' to 30 slots.
        BL01_Ini_MnuFicSTD()
        BL02_Ini_MnuFicSTD()
        BL03_Ini_MnuFicSTD()
        BL04_Ini_MnuFicSTD()
        BL05_Ini_MnuFicSTD()
        BL06_Ini_MnuFicSTD()
        BL07_Ini_MnuFicSTD()
        BL08_Ini_MnuFicSTD()
        BL09_Ini_MnuFicSTD()
        BL10_Ini_MnuFicSTD()
        BL11_Ini_MnuFicSTD()
        BL12_Ini_MnuFicSTD()
        BL13_Ini_MnuFicSTD()
        BL14_Ini_MnuFicSTD()

        Ini_Ouvrir()
        Ini_Sauver()


        'Menu AC3TOOLs
        Ini_mnuEC3tools()
        Ini_MnuASS()
        Ini_MnuPara()
        Ini_MnuAPPLIC()

        Ini_MnuSupTech()
        Ini_mnuConsult()

        Ini_MnuTable()

        ' The update check runs only in interactive use with no command-line arguments at all.
        If ModeBatch = False And Command() = "" Then ExecFlashUpdateCommand("LIVEUPDATE.CHECKNOW.ONSTART")

        Ini_MnuAide()
        mnuMACmaxi.Visible = False

        SetupFormRead(Me, "")

        Call TestScreen()
        Me.Show()

        If serie = 999 Or serie < 0 Then 'Anonymat
            mnusSAUVER.Enabled = False
        End If

        With My.Forms.ICO
            ' The quit icon starts the toolbar, placed against the bottom of the main menu's
            ' display area. Each following call appends one button with its tooltip text.
            barOutilsInit(imgQUITTER, .ImgQUITTER, "", 1, MainMenu1.DisplayRectangle.Bottom)
            barOutilsAjout(imgOUVR, .imgOUVRIR, True, "#-497#:#-603#=#-518# #-607#=#-693#")

            ' Some buttons get their tooltip from a dedicated routine called right after the
            ' button is added, so their own tooltip argument is left empty.
            IcoOPEN_ToolTipText()
            barOutilsAjout(imgUTI, .imgNEWCM, False, "")
            barOutilsAjout(imgSAUVE, .imgSAUVE, False, "#-609#: #-603#=#-609#, #-607#=#-609#.., #-605#=#-891#..")
            barOutilsAjout(imgPROP, .imgPROP, True, "Propriétés (F4)")
            barOutilsAjout(imgEFF, .imgEFFORTS, False, "#-603#=#-477#,#-605#=#-710#/#-484#,#-607#=#-710#/#-477#")
            barOutilsAjout(imgNOTE, .imgNOTE, True, "")
            IcoNOTE_ToolTipText()
            barOutilsAjout(imgTRACER, .imgTRACER, True, "")


            barOutilsAjout(imgRECADRE, .imgRECADRE, True, "#-945#: #-603#=#-600# (CTRL+W) #-607#=#-823#")
            barOutilsAjout(imgOptAff, .imgoption_aff, True, "")
            IcoDISP_ToolTipText()
            barOutilsAjout(imgVISION, .imgVISION, True, "")
            barOutilsAjout(imgCONSEIL, .imgCONSEIL, True, "")
            barOutilsAjout(imgAIDE, .imgAIDE, True, "#-678#: #-603#=Index, #-605#=welvidex.example, #-607#=offres.example")
        End With

        ' The turbo setting is read from the configuration section named by Prog, with 0 when
        ' absent.
        TURBO_MODE = GCfgInt(Prog, "TEXT_TURBO", 0)

        refreshmnu()

        '-- -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- -- -
        '   ROUTINE D'ENTREE

        Cmd_Line = UCase(Command())
        ' Each one-shot entry mode reads its selector from the last two characters through Val. So
        ' "/OE2:05" gives 5, but "/OE2:5" gives Val(":5") = 0, and nothing is shown. Every one of
        ' these branches ends the process with End, whether a dialog opened or not.
        If StrLeft(Cmd_Line, "/OE2:", False) Then

            Dim selec00 As Short
            selec00 = Val(VB.Right(Cmd_Line, 2))
            If selec00 > 0 Then
                ' Selectors 1 and 5 open the same print dialog on different tabs, 1 and 4. Values
                ' with no case, such as 3 or 8, show nothing.
                Select Case selec00
                    Case 1
                        OuvreOnglet = 1
                        BL_IMPR.ShowDialog(Me)
                    Case 2
                        BL02_IMPR.ShowDialog(Me)
                    Case 4 : BL04_Impr.ShowDialog(Me)
                    Case 5
                        OuvreOnglet = 4
                        BL_IMPR.ShowDialog(Me)
                    Case 6 : BL06_Impr.ShowDialog(Me)
                    Case 7 : BL07_Impr.ShowDialog(Me)
                    Case 9 : BL09_Impr.ShowDialog(Me)
                    Case 10 : BL10_Impr.ShowDialog(Me)
                End Select
            End If
            End
        End If


        If StrLeft(Cmd_Line, "/OE1:", False) Then

            Dim OpAff1 As Short
            OpAff1 = Val(VB.Right(Cmd_Line, 2))
            If OpAff1 > 0 Then
                ' The selection array is reset through Mat_raz, and then only the requested slot
                ' is set. The strict bounds accept 1 to 29, so slot 30 is refused here even though
                ' it exists in the file lists. The slot must also exist as a display option.
                Mat_raz(Selec, 0)
                If (0 < OpAff1 And OpAff1 < 30) Then
                    If OptAffAtt(OpAff1).exist Then
                        Selec(OpAff1) = True
                        BL_Ed_Opt1.ShowDialog(Me)
                    End If
                End If
            End If
            End
        End If

        If StrLeft(Cmd_Line, "/OA1:", False) Then

            Dim OA As Short
            OA = Val(VB.Right(Cmd_Line, 2))
            If OA > 0 Then
                Mat_raz(Selec, 0)
                If (0 < OA And OA < 30) Then
                    If OptAffAtt(OA).exist Then
                        Selec(OA) = True
                        PROP_TYJ.ShowDialog(Me)
                    End If
                End If
            End If
            End
        End If

        If StrLeft(Cmd_Line, "/OA2:", False) Then

            Dim OAff2 As Short
            OAff2 = Val(VB.Right(Cmd_Line, 2))
            If OAff2 > 0 Then
                ' As with printing, 1 and 5 share OptAff_Don and differ only by the tab opened (1
                ' or 5). Unlisted numbers exit without a dialog.
                Select Case OAff2
                    Case 1
                        OuvreOnglet = 1
                        OptAff_Don.ShowDialog(Me)
                    Case 2 : BL02_OptAff.ShowDialog(Me)
                    Case 3 : BL03_OptAff.ShowDialog(Me)
                    Case 4 : BL04_OptAff.ShowDialog(Me)
                    Case 5
                        OuvreOnglet = 5
                        OptAff_Don.ShowDialog(Me)

                    Case 6 : BL06_OptAff.ShowDialog(Me)
                    Case 7 : BL07_OptAff.ShowDialog(Me)
                    Case 9 : BL09_OptAff.ShowDialog(Me)
                    Case 10 : BL10_OptAff.ShowDialog(Me)
                    Case 11 : BL11_OptAff.ShowDialog(Me)
                    Case 13 : BL13_OptAff.ShowDialog(Me)
                End Select
            End If
            End
        End If

        If StrLeft(Cmd_Line, "/OC:", False) Then

            Dim CalCul As Short
            CalCul = -1
            ' Only a target ending in "BLF" or "BL1" opens the calculation dialog, on tab 1.
            ' Anything else leaves CalCul at -1 and just exits.
            Select Case VB.Right(Cmd_Line, 3)
                Case "BLF", "BL1" : CalCul = 1
            End Select

            If CalCul > 0 Then
                OuvreOnglet = CalCul
                Bl_OPT_CALCUL.ShowDialog(Me)

            End If
            End
        End If

        ' The about mode matches anywhere in the command line, not only at the start.
        If InStr(Cmd_Line, "/ABOUT") Then
            About.ShowDialog(Me)
            End
        End If
        ' The start command is captured here and run only at the very end, after any file has been
        ' loaded.
        Cmd_Start = ExtracCMDstart()

        Cmd_Line = UCase(Command())
        Ret = InStr(Cmd_Line, "/")
        If Ret Then
            ' Commande en appel par ensemble..

            exit_auto_uti = InStr(UCase(Cmd_Line), "/EXIT_AUTO") > 0

            VIS = InStr(UCase(Cmd_Line), "/VIS") > 0
            Open07 = InStr(UCase(Cmd_Line), "/OPEN07") > 0

            ' Everything from the first "/" onward is cut off, leaving the file path. For example,
            ' "C:\A\X.BLF01 /VIS" becomes "C:\A\X.BLF01". With no "/", the whole command line is
            ' kept as the path.
            Cmd_Line = RTrim(VB.Left(Cmd_Line, Ret - 1))
        End If

        If Cmd_Line > "" Then

            ' Surrounding quotes are removed only when present at both ends.
            If StrLeft(Cmd_Line, """", False) And StrRight(Cmd_Line, """", False) Then
                Cmd_Line = Mid(Cmd_Line, 2)
                Cmd_Line = StrDelRight(Cmd_Line, 1)
            End If

            If Called = e_Called.CalledBy_AD Then
                AD_InitialFileName = Cmd_Line
            End If
            Dim sNomTypeZZZFic As String = "", sNomFic As String = "", sExtFic As String = ""
            Call DecompNomFic(Cmd_Line, _
            sNomTypeZZZFic, _
            sNomFic, _
            sExtFic, _
            NomFichier)


            ' The fifth output of DecompNomFic chooses the loader. Several aliases share one
            ' loader, and "BLF23" is handled by the BL06 loader.
            Select Case NomFichier
                Case "BL1", "BLF", "BLF01"
                    Call BL01_Load(Cmd_Line, True)

                    ' A BL01 file is converted to BL07 and recalculated when /OPEN07 was given or
                    ' test_Open01by07 asks for it. The view is reframed in both cases.
                    If Open07 Or test_Open01by07() Then
                        BL01_to_BL07()
                        BL07_calcul()
                        recadre()
                    Else
                        recadre()
                    End If

                Case "BL2", "RCF", "BLF02"
                    BL02_Load(Cmd_Line, True, False, False)
                Case "BL3", "BLF03"
                    BL03_Load(Cmd_Line, True, False, False)

                Case "BL4", "BLF04"
                    BL04_load(Cmd_Line, True, False, False)

                Case "BL5", "BLF05"
                    BL05_Load(Cmd_Line, True, False)

                Case "BL6", "BLF06", "BLF23"
                    BL06_load(Cmd_Line, True, False, False)

                Case "BLF07"
                    BL07_Load(Cmd_Line, True, False, False)

                Case "BLF09"
                    BL09_Load(Cmd_Line, True, False, False)

                Case "BLF10"
                    BL10_Load(Cmd_Line, True, False, False)

                Case "BLF11"
                    BL11_Load(Cmd_Line, True, False, False)

                Case "BLF12"
                    BL12_Load(Cmd_Line, True, False, False)

                Case "BLF13"
                    BL13_Load(Cmd_Line, True, False, False)

                Case "BLF14"
                    BL14_Load(Cmd_Line, True, False, False)

                Case "BLF15"
                    BL15_Load(Cmd_Line)
                Case "BLF16"
                    BL16_Load(Cmd_Line)

                Case "BLF17"
                    BL17_Load(Cmd_Line)

                Case "UTI"
                    openUTI(Cmd_Line)
                    ' Clearing this flag stops the properties window from opening automatically
                    ' after a UTI file is loaded.
                    OpenData_OnFileByCmdLine = False

                Case Else
                    ' An unknown type is reported with message -620 and the type text, and no file
                    ' is loaded.
                    affmsg(-620, NomFichier, "", "", "")
            End Select


        End If

        ' /VIS with a file computes, exports and ends the process without leaving the window open.
        ' /VIS with no file falls through to normal interactive start.
        If VIS And Cmd_Line > "" Then
            ' Commande en appel par ensemble..
            ATT_Calcul()
            Export_Vision()
            End
        End If

        refreshmnu()

        ' The properties window opens only when a file was named and its loader left
        ' OpenData_OnFileByCmdLine set.
        If Cmd_Line > "" And OpenData_OnFileByCmdLine Then
            ouvre_prop()

        End If
        ' Runs the start command captured earlier, once the menus are up to date for the loaded
        ' data.
        If Cmd_Start > "" Then cmd(Cmd_Start)
    End Sub
    Private Sub Main_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Moving over the form background clears the status message.
        MainMESSAGE("", False)
	End Sub
	
    Private Sub Main_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
		
		his("FIN?", False, False)
		
        ' Cancel is true only when the user picks Cancel in the confirmation box.
        Cancel = MsgBox(msgout(-621, titre_prog, "", ""), MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton1, titre_gamme_prog) = MsgBoxResult.Cancel

        ' On confirmation the session is logged out and open files are closed. End then stops the
        ' process, so the lines below it run only when the user cancels.
        If Not Cancel Then
            logout()
			FileClose()
			End
		End If
        eventArgs.Cancel = Cancel
    End Sub

    Private Sub Main_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.SizeChanged

        ' Nothing is redrawn while minimised. Redrawing waits until hashOpenedFiles exists, which
        ' is not yet the case early in startup.
        If Me.WindowState <> System.Windows.Forms.FormWindowState.Minimized Then

            Me.Refresh()

            If IsNothing(hashOpenedFiles) = False Then
                redess()
            End If

        End If


    End Sub
	
    Private Sub Main_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Form placement is saved before the form is disposed.
        SetupFormSave(Me, "")

        Dispose()

    End Sub
	Private Sub graph_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles graph.Click
		GraphMouseClick()
	End Sub
	Private Sub graph_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles graph.DoubleClick
		' DoubleClick carries no button or position, so the values recorded by graph_MouseDown are
		' used instead. A left double-click in the title-block corner opens the configuration
		' editor. Otherwise the action is chosen by DS1_Screen: 0 shows option 1 for CM, 1 shows
		' properties, and 2 shows display options. A right double-click uses DS3_Screen with the
		' same mapping, and other buttons do nothing.
		Select Case DerButtonMouse
			Case e_MouseButton.LEFT
				If CartoucheCoinInfDroit(xmouse, ymouse) Then
					Cfg_Ed.ShowDialog(Me)
				Else
					Select Case DS1_Screen
						Case 0
                            Disp_Opt1(e_JType.CM)
						Case 1
							ouvre_prop()
						Case 2
                            OptAff_Show(e_JType.Undefined)

					End Select
				End If
            Case e_MouseButton.MIDDLE
                cmd("AFFICHER_ZOOM")
            Case e_MouseButton.RIGHT


                Select Case DS3_Screen
                    Case 0
                        Disp_Opt1(e_JType.CM)
                    Case 1
                        ouvre_prop()
                    Case 2
                        OptAff_Show(e_JType.Undefined)
                End Select


            Case Else
        End Select
    End Sub
    Private Sub graph_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles graph.MouseDown
        ' The integer division turns MouseButtons flags into small codes: Left &H100000 gives 1,
        ' Right &H200000 gives 2, and Middle &H400000 gives 4. Dividing ModifierKeys by &H10000
        ' likewise gives Shift 1, Control 2 and Alt 4.
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        ' Pixel positions are turned into twips before they are stored or passed on, so all graph
        ' handlers work in twips.
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        ' The last button and position are kept for graph_DoubleClick and for the title-block
        ' corner test.
        DerButtonMouse = Button
        xmouse = X
        ymouse = Y

        graphMouseDown(Button, Shift, X, Y)
    End Sub
    Private Sub graph_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles graph.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        ' Only the position is refreshed on move, so DerButtonMouse keeps the button from the last
        ' press.
        xmouse = X
        ymouse = Y


        graphMouseMove(Button, Shift, X, Y)

    End Sub
    Private Sub graph_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles graph.MouseUp
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        ' Release forwards the event without updating the stored position or button.
        graphMouseUp(Button, Shift, X, Y)
    End Sub
End Class
