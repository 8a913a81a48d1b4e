' Loads the program's startup settings from configuration into module-level globals, loads the
' interface and output message files for a language, and provides small helpers for form controls,
' the recent-files list and the DXF settings file. initCMN runs the startup sequence and calls
' lireder, which rebuilds the recent-files list through MnuDer_Add and then displays it. Many
' settings are read with DecompCfgStr, and the values are then taken from the shared arrays xai,
' xad and xac. Each of those reads sits directly after its own DecompCfgStr call, before the next
' call. The IO_ helpers share one convention: op "L" copies a control's value into a variable and
' "E" writes a variable into the control.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Constants
Imports System.Drawing
Imports System.Windows.Forms

Partial Module COMMUN


    Public Sub initCMN()
        Dim n As Short
        Dim devicecfg As e_SeqDraw_device
        Dim ss As String
        Dim ss1 As String
        initCMN_preferences()

        OuvreOnglet = -1
        OuvreOnglet2 = -1

        ' LireTabOUT takes the table number ByRef as a Short, hence the local variable. It fills
        ' cnat from its lower bound upward with imagex(n, 1), imagex(n, 2), and so on.
        n = (-118)
        LireTabOUT(n, cnat) 'lecture du tableau nat .
        cr = Chr(13) & Chr(10)
        t = Chr(9)
        ESC = Chr(27)
        nul = Chr(0)

        ' A missing, zero or negative setting falls back to 15. For example, INTERLIGNE=0 gives
        ' 15.
        Default_interline = GCfgInt("TEMPLATE", "INTERLIGNE", 0)
        If Default_interline <= 0 Then Default_interline = 15


        ' A non-positive factor is replaced by 1.5. For example, -2 becomes 1.5.
        CoefCsizePRN = GcfgSng("TEMPLATE", "CoefCsizePRN", 1.5)
        If CoefCsizePRN <= 0 Then CoefCsizePRN = 1.5

        DecompCfgStr("DEBOGAGES", "", 0, "")

        TRACE_LoadData = xai(1) 'Trace Chargement des données

        ss = GCfgStr("CLIENT", "NOM", "", False)
        ' The previous client value is kept when the NOM key is empty.
        If ss > "" Then client = ss
        lireder()

        TitleFontName = GCfgStr("TITLE", "FONT_NAME", "Arial", False)
        TitleFontSize = GcfgSng("TITLE", "FONT_SIZE", 16)
        TitleBold = GCfgInt("TITLE", "BOLD", -1)
        TitleUnderline = GCfgInt("TITLE", "UNDERLINE", 0)
        TitleItalic = GCfgInt("TITLE", "ITALIC", 0)
        TitleAlign = GCfgInt("TITLE", "ALIGN", 0) '0=Gauche 1=Centré 2=Droite
        TitleStrikeThru = GCfgInt("TITLE", "STRIKETHRU", 0)
        TitleRetraitG = GcfgSng("TITLE", "RETRAIT_G", 0)

        ' The TITLE/COLOR key holds two numbers, defaulting to "0 0". The first is the title
        ' colour and the second is the body text colour.
        DecompCfgStr("COLOR", "0 0", 0, "TITLE")
        TitleColor = xad(1)
        TexteColor = xad(2)

        TitleNum = GCfgInt("TITLE", "NUM", 0)
        titlecasse = GCfgInt("TITLE", "CASSE", 0)

        TexteFontName = GCfgStr("TEXTE", "FONT_NAME", "Courier New", False)
        TexteFontSize = GcfgSng("TEXTE", "FONT_SIZE", 10)
        TexteBold = GCfgInt("TEXTE", "BOLD", 0)
        TexteItalic = GCfgInt("TEXTE", "ITALIC", 0)
        TexteRetraitG = GcfgSng("TEXTE", "RETRAIT_G", 0)

        RepPage = GCfgStr("EDITION", "REP_CHAPITRE", "", False)
        RepPag2 = GCfgStr("EDITION", "REP_CHAPITR2", "", False)

        ' The margin order is left, right, top, bottom. The default gives a left margin of 20 and
        ' a top margin of 10.
        DecompCfgStr("MARGES", "20 0 10 0", 0, "EDITION")
        PageMargeG = xai(1)
        PageMargeD = xai(2)
        PageMargeSup = xai(3)
        pageMargeInf = xai(4)

        DecompCfgStr("ENTETE", "1 1 0 1 1", 0, "EDITION")
        entete = xai(1)
        EntDATe = xai(2)
        EntTIMe = xai(3)
        EntNFic = xai(4)
        EntNuPag = xai(5)

        DecompCfgStr("PRINTERS", "-1 0 0", 0, "EDITION")
        UseDefaultPrinter = xai(1)
        GraphPrinterId = xai(2)
        NotesPrinterId = xai(3)

        PrinterPDF = GCfgStr("EDITION", "PDF_PRINTER", "", False)
        ' Any non-zero value turns auto-detection on. It is only used when PDF_PRINTER is blank.
        AutoDetection_PrinterPDF = (GCfgInt("EDITION", "AUTODETECTION.PRINTERPDF", -1) <> 0)
        If PrinterPDF = "" And AutoDetection_PrinterPDF Then
            PrinterPDF = Get_DefaultPrinter_PDF()
        End If

        'Unité de mesure VA
        typunitpente = GCfgInt("UNITE", "PENTES", "0")
        'Longueur
        uLong_Renamed = GcfgSng("UNITE", "LONGUEURS", 1)
        ' A zero length factor is replaced by 1.
        If uLong_Renamed = 0 Then uLong_Renamed = 1
        'Force
        uForce = GcfgSng("UNITE", "FORCES", 1) '1=daN   0.000981=N
        If uForce = 0 Then uForce = 1
        ' A stored factor of 0.000981 is also mapped back to 1. So after this line uForce is never
        ' 0 or 0.000981.
        If uForce = 0.000981 Then uForce = 1

        ' acces au tableur
        FullPathExcel = GCfgStr("PATH", "EXCEL", "C:\Program Files\Microsoft Office\Office\Excel.exe", False)

        'Acces a Internet
        FullPathNavigator = GCfgStr("PATH", "NAVIGATOR", "C:\Program Files\internet explorer\Iexplore.exe", False)


        'Couleur des traits rouges
        '=========================
        DecompCfgStr("COL_RUIN", ColorTranslator.ToOle(Color.Red) & " 2", 0, "")
        TraitRuin.DrawColor = xad(1)
        ' A width of 0 or less falls back to 2. For example, "255 0" gives colour 255 with width
        ' 2.
        TraitRuin.DrawWidth = IIf(xai(2) > 0, xai(2), 2)
        TraitRuin.DrawStyle = e_drawstyle.plein

        'Couleur des traits surdimensionnement
        '=====================================
        DecompCfgStr("COL_SURDIM", ColorTranslator.ToOle(Color.Cyan) & " 2", 0, "")
        TraitSurDim.DrawColor = xad(1)
        TraitSurDim.DrawWidth = IIf(xai(2) > 0, xai(2), 2)
        TraitSurDim.DrawStyle = e_drawstyle.plein

        'Type d'exportation export_sdnf
        DecompCfgStr("OPT_EXPORT_SDNF", "SDNF", 0, "MELODY")
        extensionSDNF = xac(1)
        ExitMLW_MLCAD = xai(2)

        'chemin d'accés
        Export_CAD_Path = GCfgStr("MELODY", "EXPORT_CAD_PATH", "", False)


        Fic_CvMat_Export = GCfgStr("MELODY", "FIC_CVMAT_EXPORT", "defaut", False)
        ' Each converter name is cleared when its file is absent from dprg. For example, "defaut"
        ' is checked as dprg & "defaut.cv_mat".
        If Not My.Computer.FileSystem.FileExists(dprg & Fic_CvMat_Export & ".cv_mat") Then Fic_CvMat_Export = ""

        Fic_CvMat_ExportADV = GCfgStr("MELODY", "FIC_CVMAT_EXPORT_ADV", "advance_metal", False)
        If Not My.Computer.FileSystem.FileExists(dprg & Fic_CvMat_ExportADV & ".cv_MAT") Then Fic_CvMat_ExportADV = ""

        Fic_CvMat_ExportPLN = GCfgStr("MELODY", "FIC_CVMAT_EXPORT_PLN", "melody_plans", False)
        If Not My.Computer.FileSystem.FileExists(dprg & Fic_CvMat_ExportPLN & ".cv_MAT") Then Fic_CvMat_ExportPLN = ""


        'lecture du MATERIO Melody
        ficMATERIO = dprg & "MATERIO.MLX"
        ' VB.Dir returns "" for a missing file. In that case the file is reported through affmsg,
        ' and neither MAT_Load nor Load_CvMat_Export runs.
        If VB.Dir(ficMATERIO) = "" Then
            affmsg(-1, ficMATERIO, "", "", "")
        Else
            MAT_Load()
            Call Load_CvMat_Export("")
        End If

        REV_Load()


        MnuDer_DirDon = GCfgInt(Prog, "OPT.ENV_MNU.DER.DIR", -1)
        ' This is only the default for SEQDRAW.DEVICE. A stored value in the Prog section
        ' overrides it.
        If miseaupoint Then
            devicecfg = e_SeqDraw_device.ScreenWithTempo
        Else
            devicecfg = e_SeqDraw_device.Printer
        End If

        ss1 = "SEQDRAW."
        SeqDraw_device = GCfgInt(Prog, ss1 & "DEVICE", devicecfg)
        SeqDraw_Page = GCfgInt(Prog, ss1 & "PAGE", 0)
        SeqDraw_Orientation = GCfgInt(Prog, ss1 & "ORIENTATION", 0)
        EC3_LoadCfg()


        Call PEN_TabInit() 'Initialisation tableau de PENs
        Call FNT_TabInit() 'Initialisation tableau de fonts

        'GRID
        GCfgLstInt(Prog, "GRID_InputModes", "", _
                   XGRID_Mode, YGRID_Mode, 0, 0, 0, 0, 0, 0, 0, 0)

        ' The first four fields of APPLIC/DETAIL fill the four APPLIC_ variables. The trailing
        ' zeros fill the remaining argument slots.
        GCfgLstInt("APPLIC", "DETAIL", "", _
                   APPLIC_Arrange, _
                   APPLIC_HideColumnHeaders, _
                   APPLIC_ColumnDATE, _
                   APPLIC_ColumnTIME, _
                   0, _
                   0, _
                   0, _
                   0, _
                   0, _
                   0)

    End Sub

    ''' <summary>
    ''' Colour and width are written as "colour width", the same two-field form that initCMN splits
    ''' with DecompCfgStr.
    ''' </summary>
    Public Sub SaveColRuin()
        'Couleur des traits rouges
        WCfgStr(Prog, "COL_RUIN", TraitRuin.DrawColor & " " & TraitRuin.DrawWidth, False)
        WCfgStr(Prog, "COL_SURDIM", TraitSurDim.DrawColor & " " & TraitSurDim.DrawWidth, False)
    End Sub

    ''' <summary>
    ''' Each line is fixed-width: columns 1-3 hold the number, column 4 the type and columns 5-74
    ''' the text. For example, "012E Fichier absent" gives num "012", typ "E" and txt " Fichier
    ''' absent". Element 0 is never filled. There is no existence check, so a missing file raises an
    ''' exception from OpenTextFileReader.
    ''' </summary>
    Public Sub Init_Langue_Interface(ByRef lang As String)
        Dim n As Short
        Dim fm As VB.OpenMode
        Dim nufic As System.IO.StreamReader
        Dim fx As String
        Dim ligne As String
        Dim msg As message
        Dim nu As Integer
        Dim ligcmn As String

        Langue_Interface.Value = UCase(lang)
        If Langue_Interface.Value = "" Then
            Langue_Interface.Value = FRANCAIS
        End If

        'lecture des messages communs
        nufic = My.Computer.FileSystem.OpenTextFileReader(dRESOURCE & Langue_Interface.Value & "_messages.CMN", System.Text.Encoding.Default)
        ' The array is reset to bounds 0..1 and then grown by one slot per line. An empty file
        ' leaves slot 1 as Nothing.
        nu = 1
        ReDim CommonMessages(nu)
        While Not nufic.EndOfStream
            ligcmn = nufic.ReadLine
            ReDim Preserve CommonMessages(nu)
            msg = New message
            msg.num = Mid(ligcmn, 1, 3)
            msg.typ = Mid(ligcmn, 4, 1)
            msg.txt = Mid(ligcmn, 5, 70)
            CommonMessages(nu) = msg
            nu = nu + 1
        End While

        nufic.Close()

        ' The second file's name depends on rac. For example, with rac "MB" the suffix is
        ' "_messages.MBx".
        nufic = My.Computer.FileSystem.OpenTextFileReader(dRESOURCE & Langue_Interface.Value & "_messages." & rac & "x", System.Text.Encoding.Default)

        nu = 1
        ReDim ProgramMessages(nu)
        While Not nufic.EndOfStream
            ligne = nufic.ReadLine
            ReDim Preserve ProgramMessages(nu)
            msg = New message
            msg.num = Mid(ligne, 1, 3)
            msg.typ = Mid(ligne, 4, 1)
            msg.txt = Mid(ligne, 5, 70)
            ProgramMessages(nu) = msg
            nu = nu + 1
        End While
        nufic.Close()
    End Sub

    ''' <summary>
    ''' Both output files are opened as random-access files with 82-byte records. Only the
    ''' program-specific file is checked for existence. If it is missing, only a message box is
    ''' shown and the previously opened handles stay in use.
    ''' </summary>
    Public Sub Init_Langue_Edition(ByRef lang As String)
        Dim fx As String
        Dim rep As Short

        Langue_Edition.Value = UCase(lang)
        If Langue_Edition.Value = "" Then
            Langue_Edition.Value = FRANCAIS
        End If

        'lecture des messages d'edition
        fx = dRESOURCE & Langue_Edition.Value & "_outputs." & rac & "x"
        If VB.Dir(fx) > "" Then
            ' Any handle from an earlier call is closed before reopening, so switching the
            ' language does not leave the old file open.
            If nuTxtPrg > 0 Then FileClose(CInt(nuTxtPrg))
            nuTxtPrg = FreeFile()
            FileOpen(nuTxtPrg, fx, OpenMode.Random, OpenAccess.Read, OpenShare.Default, 82)

            If nuTxtCmn > 0 Then FileClose(CInt(nuTxtCmn))

            nuTxtCmn = FreeFile()
            FileOpen(nuTxtCmn, dRESOURCE & Langue_Edition.Value & "_outputs.cmn", OpenMode.Random, OpenAccess.Read, OpenShare.Default, 82)
        Else
            MsgBox("fichier " & fx & " absent !!!")
        End If
    End Sub


    ''' <summary>
    ''' Each character is prepended to the result, so "abc" builds "a", "ba", "cba". An empty string
    ''' gives "".
    ''' </summary>
    Function InverseString(ByRef ini As String) As String
        '...Retourne la chaine ini inversée.
        Dim n As Short, i As Short, je As String = ""
        i = 1
        For n = i To Len(ini)
            je = VB.Mid(ini, n, 1) & je
        Next n
        InverseString = je
    End Function

    'Type check(*):0=unchecked, 1=checked, ?=switch, = transfert
    Public Sub IO_chk(ByRef chk As CheckBox, ByRef v As Object, ByRef op As String)
        Select Case op
            Case "L"
                v = chk.CheckState
            Case "E"
                If TypeOf v Is Boolean Then
                    If v Then
                        chk.CheckState = CheckState.Checked
                    Else
                        chk.CheckState = CheckState.Unchecked
                    End If
                Else
                    If v = 0 Or Math.Abs(v) = 1 Then
                        chk.CheckState = Math.Abs(v)
                    Else
                        chk.CheckState = CheckState.Checked
                    End If
                End If
            Case "0"
                chk.CheckState = CheckState.Unchecked
            Case "1"
                chk.CheckState = CheckState.Checked
            Case "I"     'inverse
                If chk.CheckState <> CheckState.Indeterminate Then chk.CheckState = 1 - chk.CheckState
        End Select
    End Sub
    ''' <summary>
    ''' Unlike the "I" op of IO_chk, Indeterminate is promoted to Checked. The other two states
    ''' swap.
    ''' </summary>
    Public Sub chk_check(ByVal chk As CheckBox)
        With chk
            If .CheckState = CheckState.Indeterminate Then
                .CheckState = CheckState.Checked
            Else
                .CheckState = 1 - .CheckState
            End If
        End With

    End Sub
    ''' <summary>
    ''' "E" and digit ops only set the selection when v is below the item count. The string range
    ''' "0" To "9" also matches multi-digit text such as "12", because it sorts between "0" and "9",
    ''' and Val then gives 12.
    ''' </summary>
    Public Sub IO_cmb(ByRef cmb As ComboBox, ByRef v As Short, ByRef op As String)
        With cmb
            Select Case op
                Case "L"
                    v = .SelectedIndex
                Case "E"
                    If v < .Items.Count Then .SelectedIndex = v
                Case "0" To "9"
                    v = Val(op)
                    If v < .Items.Count Then .SelectedIndex = v
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Any op other than "L" or "E" leaves both the control and v unchanged.
    ''' </summary>
    Public Sub IO_txt(ByRef txt As TextBox, ByRef v As String, ByRef op As String)
        Select Case op
            Case "L"
                v = txt.Text
            Case "E"
                txt.Text = v
        End Select
    End Sub

    ''' <summary>
    ''' The result is True when bit 16 of sys(27) is clear. As a Short, True becomes -1. For
    ''' example, sys(27)=18 gives 0, and sys(27)=2 gives -1.
    ''' </summary>
    Public Function IsDonModif() As Short
        'retourne vrai si le fichier de donnee est modifie
        IsDonModif = ((sys(27) And 16) = 0)
    End Function

    ''' <summary>
    ''' Each line of CACT-DXF.CFG is cleaned with EnlevRem and trimmed. It is uppercased before
    ''' DecompLineInput splits it, so the first word selects the setting, and values such as the
    ''' FICDXF path come back in upper case. The default Forma of 4 is only set when the file
    ''' exists. Unknown keywords are ignored.
    ''' </summary>
    Public Sub LectureDrvDxf()
        Dim ligne As String
        Dim fx As String
        Dim nu As Short
        Dim valeur As String
        Dim p As Short
        Dim dec As String

        'lecture de la configuration CACT par DXF
        fx = dprg & "CACT-DXF.CFG"
        If My.Computer.FileSystem.FileExists(fx) Then
            nu = FreeFile()
            FileOpen(nu, fx, OpenMode.Input, OpenAccess.Default, OpenShare.Default)
            dxf.Forma = 4 'défaut 
            Do While Not EOF(nu)
                ligne = VB.LineInput(nu)
                ligne = RTrim(LTrim(EnlevRem(ligne)))
                p = InStr(ligne, " ")
                If p > 0 Then
                    valeur = NoBlanc(VB.Mid(ligne, p + 1))
                Else
                    valeur = ""
                End If
                DecompLineInput(UCase(ligne), " ")
                dec = xac(1)
                Select Case dec
                    Case "FICDXF"
                        ddxf = xac(2)
                    Case "ENTETE"
                        DebFicDxf = xac(2)
                    Case "LIMITE"
                        'Dimensions de la feuille
                        dxf.Xmax = xas(2)
                        dxf.Ymax = xas(3)
                        dxf.Xmin = xas(4)
                        dxf.Ymin = xas(5)

                    Case "COULEUR"
                        dxf.Ncol = xai(2)
                    Case "FORMAT"
                        ' A value starting with "A" keeps the number after it, so "A3" gives 3.
                        ' Otherwise the second field is taken as an integer.
                        If StrLeft(xac(2), "A", False) Then
                            dxf.Forma = Val(VB.Mid(xac(2), 2))
                        Else
                            dxf.Forma = xai(2)
                        End If
                End Select
            Loop
            FileClose(nu)
        End If
    End Sub


    ''' <summary>
    ''' Keys Dernier1 to Dernier9 are read from the Prog section, since Chr(48 + n) gives "1" to
    ''' "9". An empty key jumps to fin and continues with the next one. Nder is reset first, so each
    ''' call rebuilds the list from scratch.
    ''' </summary>
    Public Sub lireder()
        '...Lecture des ficiers derniers utilises.
        Dim n As Short
        Dim dlecfg As String, dleakt As String
        Dim fx As String
        Dim ext As String, Drv As String, nom As String, Rep As String
        Dim xext As String

        dlecfg = ""
        nom = ""
        ext = ""
        Rep = ""
        Nder = 0
        For n = 1 To 9
            On Error GoTo fin
            dlecfg = GCfgStr(Prog, "Dernier" & Chr(48 + n), "") : If dlecfg = "" Then GoTo fin
            Call DecompNomFic(dlecfg, Drv, Rep, nom, ext)
            If UCase(nom & "." & ext) = rac & "_SAUV.DER" Then
                dleakt = dlecfg
            Else
                dleakt = dlecfg
            End If
            ' Paths on drives A: or B: are skipped.
            xext = UCase(Left(dleakt, 2))
            If Not (xext = "A:") And Not (xext = "B:") Then Call MnuDer_Add(dleakt)
fin:
        Next
        ' Sample files are only added when no remembered file exists. MnuDer_Add still drops any
        ' sample that is missing from dprg.
        Select Case rac
            Case "MB"
                If Nder = 0 Then
                    MnuDer_Add(dprg & "BAT.MBF")
                    MnuDer_Add(dprg & "BAT2.MBF")
                    MnuDer_Add(dprg & "BAT3.MBF")
                End If
            Case "JV"
                If Nder = 0 Then
                    MnuDer_Add(dprg & "TUTEUR2.MBF")
                End If
        End Select
        On Error GoTo 0

        'affichage du tableau des fichiers pre-existants
        affMnuDer()
    End Sub

    ''' <summary>
    ''' A path that does not exist is silently skipped. Entries are stored from index 1 of NomDer,
    ''' and Nder is the last filled index.
    ''' </summary>
    Private Sub MnuDer_Add(ByVal fx As String)
        If My.Computer.FileSystem.FileExists(fx) Then
            Nder = Nder + 1
            NomDer(Nder) = fx
        End If
    End Sub


    ''' <summary>
    ''' msgout(nu) supplies one string. The element at the lower bound receives rank 1 from
    ''' extraitrang, the next receives rank 2, and so on. For example, bounds 0..2 receive ranks 1,
    ''' 2 and 3.
    ''' </summary>
    Public Sub lireTabIn(ByRef nu As Short, ByRef t1() As String)
        '...Lecture d'un tableau d'entrees
        Dim i As Short
        Dim nx1 As Short, nx2 As Short, ss As String
        Dim ind As Short

        nx1 = LBound(t1)
        nx2 = UBound(t1)
        ss = msgout(nu, "", "", "")
        ind = 0
        For i = nx1 To nx2
            ind = ind + 1
            t1(i) = extraitrang(ss, ind)
        Next i
    End Sub
    ''' <summary>
    ''' Same rank mapping as lireTabIn, but each element comes straight from imagex(nu, rank).
    ''' </summary>
    Public Sub LireTabOUT(ByRef nu As Short, ByRef t1() As String)
        '...Lecture d'un tableau de sortie
        Dim i As Short
        Dim nx1 As Short, nx2 As Short
        Dim ind As Short

        nx1 = LBound(t1)
        nx2 = UBound(t1)
        ind = 0
        For i = nx1 To nx2
            ind = ind + 1
            t1(i) = imagex(nu, ind)
        Next i
    End Sub

    ''' <summary>
    ''' The match is tried in three passes. First an exact item text match. Then, for items
    ''' containing "=", the trimmed part that Str1ierMot returns with "=" as separator, so "2 =
    ''' Acier" matches "2". Finally ListIndexDefaut is used if it is in range, otherwise index 0. An
    ''' empty combo is left untouched.
    ''' </summary>
    Public Sub ListIndexCombo(ByRef cmb As ComboBox, ByRef Item As String, ByVal ListIndexDefaut As Short)
        '...positionnement Automatique de ListIndex d'un Combo sur Item
        Dim ind As Short
        Dim itemx As String
        With cmb
            For ind = 0 To .Items.Count - 1
                If .Items(ind).ToString = Item Then
                    .SelectedIndex = ind
                    Exit Sub
                End If
            Next ind

            For ind = 0 To .Items.Count - 1
                itemx = .Items(ind).ToString
                If InStr(itemx, "=") > 0 Then
                    itemx = Trim(Str1ierMot(itemx, "="))
                    If itemx = Item Then
                        .SelectedIndex = ind
                        Exit Sub
                    End If
                End If
            Next ind

            If -1 < ListIndexDefaut And ListIndexDefaut < .Items.Count Then
                .SelectedIndex = ListIndexDefaut
            ElseIf .Items.Count > 0 Then
                .SelectedIndex = 0
            End If

        End With
    End Sub

    ''' <summary>
    ''' True while NbNivmac is above zero.
    ''' </summary>
    Public Function macrorun() As Boolean
        macrorun = (NbNivmac > 0)
    End Function


End Module
