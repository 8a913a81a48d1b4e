' Drives the main window's lifecycle: startup, shutdown, resize and two mouse handlers. Main_Load
' sets program identity values and works out which caller started the program from the command
' line. It then runs the initialisation routines, checks licensing, builds menus and the toolbar,
' and acts on command-line switches. Several switches open a single dialog and then end the
' process with End; otherwise a file named on the command line is loaded according to its type
' key. Called must be settled before the licence check and file dispatch, and the standard-file
' lists must be filled before the BLnn_Ini_MnuFicSTD menu builders run.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Main_Renamed
	Inherits System.Windows.Forms.Form

	Private Sub Main_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim tmp As String = ""

        ' Prog is later reused as the section key in GCfgInt(Prog, "TEXT_TURBO", 0), so these
        ' identity values must be set before anything reads them.
        rac = "BL"
        Prog = "ML_ATT"
        rac3 = "ATT"
        iniGammeMELODY()
        initGlobalVariables()
        titre_prog = "MELODY Attaches"
        prog_name = "IxveLin"
        PosProgCACT = 162
        DXF_Export_Scale = 1
        DXF_Export_Csize = 10

        ' Later tests override earlier ones, so with several switches the last match wins: /MB
        ' beats /MP, /MP beats /AS, /AS beats /AD. For example "/AD /MB" gives CalledBy_MB, and a
        ' line ending in ".XML" with no switch gives CalledBy_AS.
        Called = e_Called.CalledBy_None
        Dim CmnLn As String = Command()
        Dim Ext As String = ".XML"
        If StrRight(CmnLn, Ext) Then
            Called = e_Called.CalledBy_AS
        End If
        Dim Commande As String = UCase(Command)
        Dim cmdx As Short
        ' cmdx is the position of the first "/" or 0 when there is none, so If cmdx runs the
        ' switch tests only when a slash is present.
        cmdx = InStr(Commande, "/")
        If cmdx Then
            If InStr(UCase(Commande), "/AD") Then
                Called = e_Called.CalledBy_AD
            End If
            If InStr(UCase(Commande), "/AS") Then
                Called = e_Called.CalledBy_AS
            End If
            If InStr(UCase(Commande), "/MP") Then
                Called = e_Called.CalledBy_MP
            End If
            If InStr(UCase(Commande), "/MB") Then
                Called = e_Called.CalledBy_MB
            End If
        End If


        TestModeMiseAuPoint()
        init()
        Init_Cmn_Cm()

        LecCfgColor()

        init_données_prog(True, False)

        ' DefaultCalledSimulation is used only when neither the extension nor any switch
        ' identified a caller.
        If Called = e_Called.CalledBy_None Then
            Called = DefaultCalledSimulation
        End If


        ' The string comparison with "" is true for any non-empty command line.
        If Command() > "" Then his(msgout(-894, "", "", "") & " : " & Command, False) '$BL interprétation de la ligne de commande

        ' The whole licence check is skipped when miseaupoint is set. For CalledBy_AS, a failed
        ' Check_AS_license shows a message and ends the process at once; every other caller goes
        ' through testHASP instead.
        If Not miseaupoint Then
            If Called = e_Called.CalledBy_AS Then
                If Check_AS_license() = False Then
                    MsgBox("Licence Attaches pour Advance Métal ABSENTE")
                    End
                End If
            Else
                testHASP(False, False)
            End If
        End If




        ' These menu entries are shown only for product types whose OptAffAtt(n).exist flag is set
        ' (types 12 to 15 here).
        mnuNewTools_PlatineMN.Visible = OptAffAtt(15).exist

        'affichage des item en fonction du type de produit
        mnuNEW12.Visible = OptAffAtt(12).exist
        mnuNEW13.Visible = OptAffAtt(13).exist
        mnuNEW14.Visible = OptAffAtt(14).exist
        mnus2new12.Visible = OptAffAtt(12).exist
        mnus2new13.Visible = OptAffAtt(13).exist
        mnus2new14.Visible = OptAffAtt(14).exist

        RTF_LoadCfg()
        AD_LoadCfg()

        Dim Bl_t As Short
        Dim FLST As String
        ' For each type 1 to 20 the counter is reset to 0 first, so types without the exist flag
        ' end with an empty list. For type 3 the pattern is dSTANDARD & "*.BLF03". Dir$() with no
        ' argument continues the same search, and at most 20 names are stored per type.
        For Bl_t = 1 To 20
            nFicStd(Bl_t) = 0
            If OptAffAtt(Bl_t).exist Then
                FLST = Dir$(dSTANDARD & "*.BLF" & VB6.Format(Bl_t, "00"))
                While (FLST > "")
                    nFicStd(Bl_t) = nFicStd(Bl_t) + 1
                    LstFicStd(Bl_t, nFicStd(Bl_t)) = FLST
                    If nFicStd(Bl_t) = 20 Then Exit While
                    FLST = Dir$()
                End While
            End If
        Next Bl_t

        ' These builders run after nFicStd and LstFicStd are filled above; only types 1 to 14 get
        ' a builder here.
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
        Ini_mnuEC3tools()

        Ini_MnuASS() 'initialisation du mnu Assistants 
        Ini_MnuAPPLIC()

        Ini_MnuSupTech()
        Ini_mnuConsult()
        Ini_MnuTable()

        ' The update check runs only in interactive mode when the program was started with no
        ' arguments.
        If Not ModeBatch And Command() = "" Then
            Call ExecFlashUpdateCommand("LIVEUPDATE.CHECKNOW.ONSTART")
        End If
        Ini_MnuAide()

        mnuMACmaxi.Visible = False
        Call SetupFormRead(Me, "")
        Call TestScreen()
        ' The form is shown before the toolbar is built, and barOutilsInit receives the menu bar's
        ' bottom edge.
        Me.Show()
        ' Saving is disabled when serie is 999 or negative.
        If serie = 999 Or serie < 0 Then mnusSAUVER.Enabled = False


        'Module Interface Graphique : Initialisation de la barre d'outils
        With ICO
            barOutilsInit(imgQUITTER, .ImgQUITTER, "", 1, MainMenu1.DisplayRectangle.Bottom)
            barOutilsAjout(imgOUVR, .imgOUVRIR, True, "#-497#:#-603#=#-518# #-607#=#-693#")
            ' Buttons added with empty text get their tooltip from the dedicated routine called
            ' right after them.
            IcoOPEN_ToolTipText()

            barOutilsAjout(imgUTI, .imgNEWCM, False, "")
            barOutilsAjout(imgSAUVE, .imgSAUVE, False, "#-609#: #-603#=#-609#, #-607#=#-609#.., #-605#=#-891#..")
            barOutilsAjout(imgPROP, .imgProp, True, "Propriétés (F4)")
            barOutilsAjout(imgEFF, .imgEFFORTS, False, "#-603#=#-477#,#-605#=#-710#/#-484#,#-607#=#-710#/#-477#")

            barOutilsAjout(imgNOTE, .imgNOTE, True, "")
            IcoNOTE_ToolTipText()

            barOutilsAjout(imgTRACER, .imgTRACER, True, "")
            barOutilsAjout(imgRECADRE, .imgRECADRE, True, "#-945#: #-603#=#-600# (CTRL+W) #-607#=#-823#")

            barOutilsAjout(imgOptAff, .imgoption_aff, True, "")
            IcoDISP_ToolTipText()
            barOutilsAjout(imgVISION, .imgVISION, True, "")
            barOutilsAjout(imgCONSEIL, .imgCONSEIL, True, "")
            barOutilsAjout(imgAIDE, .imgAIDE, True, "#-678#: #-603#=Index, #-605#=editeur.example, #-607#=offres.example")
        End With

        ' Missing config values default to 0, which leaves TURBO_MODE off.
        TURBO_MODE = GCfgInt(Prog, "TEXT_TURBO", 0) <> 0


        refreshmnu()
        Commande = UCase(Command)
        ' Only the last two characters are parsed. "/OE2:05" gives 5, which presets OuvreOnglet =
        ' 4 and opens BL_IMPR. "/OE2:5" gives ":5", which Val reads as 0, so nothing opens. Cases
        ' 1 and 5 share one form and differ only in OuvreOnglet. Unlisted numbers show nothing,
        ' and End runs in every case.
        If StrLeft(Commande, "/OE2:") Then
            Dim Numfen As Short = Val(VB.Right(Commande, 2))
            If Numfen > 0 Then
                Select Case Numfen
                    Case 1
                        OuvreOnglet = 1
                        VB6.ShowForm(BL_IMPR, 1)
                    Case 2
                        VB6.ShowForm(BL02_IMPR, 1)
                    Case 4
                        VB6.ShowForm(BL04_Impr, 1)
                    Case 5
                        OuvreOnglet = 4
                        VB6.ShowForm(BL_IMPR, 1)
                    Case 6
                        VB6.ShowForm(BL06_Impr, 1)
                    Case 7
                        VB6.ShowForm(BL07_Impr, 1)
                    Case 9
                        VB6.ShowForm(BL09_Impr, 1)
                    Case 10
                        VB6.ShowForm(BL10_Impr, 1)
                End Select
            End If


            End
        End If
        ' Selec is cleared and only the chosen type is marked, and only when it is between 1 and
        ' 19 and enabled. The process ends whether or not a form was shown.
        If StrLeft(Commande, "/OE1:") Then
            Dim Numfen As Short = Val(VB.Right(Commande, 2))
            If Numfen > 0 Then
                razMat1i(Selec, 0)
                If 0 < Numfen And Numfen < 20 Then
                    If OptAffAtt(Numfen).exist Then
                        Selec(Numfen) = True
                        VB6.ShowForm(BL_Ed_Opt1, 1)
                    End If
                End If
            End If
            End
        End If
        ' Same selection rule as /OE1:, but the form opened is PROP_TYJ.
        If StrLeft(Commande, "/OA1:") Then
            Dim Numfen As Short = Val(VB.Right(Commande, 2))
            If Numfen > 0 Then
                razMat1i(Selec, 0)
                If 0 < Numfen And Numfen < 20 Then
                    If OptAffAtt(Numfen).exist Then
                        Selec(Numfen) = True
                        VB6.ShowForm(PROP_TYJ, 1)
                    End If
                End If
            End If
            End
        End If

        ' Same two-digit parsing as /OE2:. Cases 1 and 5 both open OptAff_Don, with OuvreOnglet
        ' set to 1 or 5.
        If StrLeft(Commande, "/OA2:") Then
            Dim Numfen As Short = Val(VB.Right(Commande, 2))
            If Numfen > 0 Then
                Select Case Numfen
                    Case 1
                        OuvreOnglet = 1
                        VB6.ShowForm(OptAff_Don, 1)
                    Case 2
                        VB6.ShowForm(BL02_OptAff, 1)
                    Case 3
                        VB6.ShowForm(BL03_OptAff, 1)
                    Case 4
                        VB6.ShowForm(BL04_OptAff, 1)
                    Case 5
                        OuvreOnglet = 5
                        VB6.ShowForm(OptAff_Don, 1)
                    Case 6
                        VB6.ShowForm(BL06_OptAff, 1)
                    Case 7
                        VB6.ShowForm(BL07_OptAff, 1)
                    Case 9
                        VB6.ShowForm(BL09_OptAff, 1)
                    Case 10
                        VB6.ShowForm(BL10_OptAff, 1)
                    Case 11
                        VB6.ShowForm(BL11_OptAff, 1)
                    Case 13
                        VB6.ShowForm(BL13_OptAff, 1)
                End Select
            End If
            End
        End If

        ' Only the last three characters count. "/OC:X.BLF" maps to 1, while any other ending
        ' leaves Numfen at -1 so nothing opens before End.
        If StrLeft(Commande, "/OC:") Then
            Dim Numfen As Short = -1
            Select Case VB.Right(Commande, 3)
                Case "BLF", "BL1"
                    Numfen = 1
            End Select
            If Numfen > 0 Then
                OuvreOnglet = Numfen
                VB6.ShowForm(Bl_OPT_CALCUL, 1)
            End If
            End
        End If
        If InStr(Commande, "/ABOUT") Then
            VB6.ShowForm(About, 1)
            End
        End If

        ' The result of ExtracCMDstart is passed to cmd at the very end of Main_Load, after any
        ' file has been loaded.
        Dim cmdname As String = ExtracCMDstart()
        Dim WithVision As Boolean
        Dim WithOpenOK As Boolean
        Commande = UCase(Command)
        cmdx = InStr(Commande, "/")
        ' The options after the first "/" are read, then Commande is cut to the trimmed text
        ' before that slash. For example "\"C:\A.BLF01\" /VIS" becomes "\"C:\A.BLF01\"" with
        ' WithVision True.
        If cmdx <> 0 Then
            exit_auto_uti = InStr(UCase(Commande), "/EXIT_AUTO") > 0
            WithVision = InStr(UCase(Commande), "/VIS") > 0
            WithOpenOK = False
            If InStr(UCase(Commande), "/OPEN07") > 0 Then WithOpenOK = True
            Commande = RTrim(VB.Left(Commande, cmdx - 1))
        End If
        If Commande > "" Then
            ' Surrounding double quotes are removed only when both the first and last characters
            ' are quotes.
            If StrLeft(Commande, Chr(34)) And StrRight(Commande, Chr(34)) Then
                Commande = Mid(Commande, 2)
                Commande = StrDelRight(Commande, 1)
            End If
            If Called = e_Called.CalledBy_AD Then AD_InitialFileName = Commande
            Dim daStr As String = ""
            Dim nomfic As String = ""
            Dim extFic As String = ""
            ' tmp, the fifth argument, receives the value that the Select below compares against
            ' type keys such as "XML" or "BLF07".
            DecompNomFic(Commande, daStr, nomfic, extFic, tmp)
            Dim filename As String = tmp
            Select Case filename
                ' For this type serie is set to protect, the file is handed to
                ' Liaison_AdvanceMétal, and the process ends without showing properties.
                Case "XML"
                    serie = protect
                    Liaison_AdvanceMétal(Commande)
                    End
                ' After loading, the data is converted with BL01_to_BL07 and recalculated when
                ' /OPEN07 was given or the BL01 test requests it; recadre runs in both branches.
                Case "BL1", "BLF", "BLF01"
                    BL01_Load(Commande, True)
                    If WithOpenOK Or BL01_Module.test_Open01by07() Then
                        BL01_to_BL07()
                        BL07_calcul()
                        recadre()
                    Else
                        recadre()
                    End If
                Case "BL2", "RCF", "BLF02"
                    BL02_Load(Commande, True, False, False)
                Case "BL3", "BLF03"
                    BL03_Load(Commande, True, False, False)
                Case "BL4", "BLF04"
                    BL04_load(Commande, True, False, False)
                Case "BL5", "BLF05"
                    BL05_Load(Commande, True, False)
                Case "BL6", "BLF06"
                    BL06_load(Commande, True, False, False)
                Case "BLF07"
                    BL07_Load(Commande, True, False, False)
                Case "BLF09"
                    BL09_Load(Commande, True, False, False)
                Case "BLF10"
                    BL10_Load(Commande, True, False, False)
                Case "BLF11"
                    BL11_Load(Commande, True, False, False)
                Case "BLF12"
                    BL12_Load(Commande, True, False, False)
                Case "BLF13"
                    BL13_Load(Commande, True, False, False)
                Case "BLF14"
                    BL14_Load(Commande, True, False, False)
                Case "BLF15"
                    BL15_Load(Commande)
                Case "BLF16"
                    BL16_Load(Commande)
                Case "BLF17"
                    BL17_Load(Commande)
                ' Clearing OpenData_OnFileByCmdLine stops ouvre_prop from running below for this
                ' file type.
                Case "UTI"
                    openUTI(Commande)
                    OpenData_OnFileByCmdLine = False
                ' Unrecognised types are reported through affmsg with the type key, and start-up
                ' continues.
                Case Else
                    Call affmsg(-620, tmp, "", "", "")
            End Select
        End If
        ' With /VIS and a file, results are calculated and exported, and the process ends without
        ' interactive use.
        If WithVision And Commande > "" Then
            Call ATT_Calcul()
            Call Export_Vision()
            End
        End If
        Call refreshmnu()
        ' Properties open only when a file was named and no branch cleared the flag.
        If Commande > "" And OpenData_OnFileByCmdLine Then
            Call ouvre_prop()
        End If
        If Not cmdname = "" Then
            cmd(cmdname)
        End If
    End Sub

	Private Sub Main_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        Call MainMESSAGE("", False)
	End Sub

	Private Sub Main_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancel is a local copy that is written back at the end. When the user confirms, logout
        ' and FileClose run and End stops the process, so the write-back only happens when closing
        ' was refused.
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        his("FIN?", False)
        Cancel = MsgBox(msgout(-621, titre_prog, "", ""), MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation, titre_gamme_prog) = MsgBoxResult.Cancel
        If Cancel = False Then
            Call logout()
            Call FileClose()
            End
        End If
        eventArgs.Cancel = Cancel
	End Sub


	Private Sub Main_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.SizeChanged
        ' Nothing is redrawn while minimised, and redess runs only once hashOpenedFiles exists,
        ' since resize can fire before any file data is set up.
        If Me.WindowState <> Windows.Forms.FormWindowState.Minimized Then
            Me.Refresh()
            If IsNothing(hashOpenedFiles) = False Then
                redess()
            End If
        End If
	End Sub

	Private Sub Main_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The form settings are saved with the same empty key that SetupFormRead used in
        ' Main_Load.
        Call SetupFormSave(Me, "")
        Me.Dispose()
	End Sub
	Private Sub graph_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles graph.Click
        GraphMouseClick()
	End Sub
End Class
