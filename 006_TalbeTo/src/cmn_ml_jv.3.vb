Partial Module cmn_ml_jv

    ''' <summary>
    ''' Plays the system beep once per loop turn, so the default gives one beep; a count of zero or
    ''' less skips the loop and plays nothing.
    ''' </summary>
    Public Sub BeepN(Optional ByVal number As Short = 1)
        Dim i As Short
        For i = 1 To number
            My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Beep)
        Next i

    End Sub
    '-----------
    Public Sub wOptAff_AutoSave()
        ' Each of these three setters saves its option flag through wcfgInt and then copies the
        ' same value to the check mark of a menu item that is found by a fixed index in
        ' mnuAffichages, so each index constant must match the menu's item order.
        Call wcfgInt(Prog, kAutoSaveOptAff, OptAff_AutoSave)
        Dim item As System.Windows.Forms.ToolStripMenuItem = MainForm.mnuAffichages.DropDownItems(IndexMnu_OptAff_AutoSave)
        item.Checked = OptAff_AutoSave
    End Sub
    Public Sub wOptAff_TurboMode()
        ' The turbo flag is saved under the literal key "TEXT_TURBO", where the other two setters
        ' use a named key.
        Call wcfgInt(Prog, "TEXT_TURBO", TURBO_MODE)
        Dim item As System.Windows.Forms.ToolStripMenuItem = MainForm.mnuAffichages.DropDownItems(IndexMnu_OptAff_TextTurbo)
        item.Checked = TURBO_MODE
    End Sub
    Public Sub wOptAff_AutoOpen()
        Call wcfgInt(Prog, kAutoOpenOptAff, OptAff_AutoOpen)
        Dim item As System.Windows.Forms.ToolStripMenuItem = MainForm.mnuAffichages.DropDownItems(IndexMnu_OptAff_AutoOpen)
        item.Checked = OptAff_AutoOpen
    End Sub
    Public Sub MLshell()
        Dim c As Integer

        nucmd = -136    'Execution de programme par un batch (MLSHELL)
        Call inisaisie()

        ' Six fixed parameters are declared before saisieDon reads them; the table below gives
        ' their lengths and formats.
        xaX = 6    'nb para fixe
        'N° titre | Lg mini | Lg maxi | Format | Ch.possible | Tjs editable
        'c vide         2        30      C        --------              O
        'a Batch        2        30      C        non vide              O
        'b ML_EXP       2        30      C        non vide              O
        'Flag bonzesse
        'c "OUI"        2        30      C        --------              O

        Call saisieDon(False)

        ' Launches only when xi is above -1: zero opens a minimized command.com after drawing a
        ' message, and any other value runs the six entered parameters joined by spaces as one
        ' command line.
        If xi > -1 Then
            ' The history file is closed before the launch and reopened in the Finally block, so
            ' it is reopened even when Shell throws.
            Call FileClose(nuHIS)
            Call clearGraphics_Form(MainForm)
            Try
                If xi = 0 Then
                    Call DrawTextEx(MainForm.BackgroundImage, MainForm.Font, MainForm.ForeColor, msgout(-32, Prog, "", ""), True, 0)
                    c = Shell("command.com", AppWinStyle.MinimizedFocus)
                Else
                    c = Shell(xac(1) & " " & xac(2) & " " & xac(3) & " " & xac(4) & " " & xac(5) & " " & xac(6), AppWinStyle.MinimizedFocus)
                End If
            Finally
                ' FreeFile may hand back a different number, so nuHIS is reassigned rather than
                ' reused; the file is opened for Append, so earlier history is kept.
                nuHIS = FreeFile()
                Call FileOpen(nuHIS, dtrv & "HISTORIC." & rac & "T", OpenMode.Append, OpenAccess.Default, OpenShare.Default, -1)
            End Try
        End If
    End Sub
    Public Sub TestVersion()
        nucmd = 0   'fin de macro
        Call inisaisie()

        xaX = 1
        Call saisieDon(False)
        ' And does not short-circuit, so macrorun() is called even when xi is not positive.
        If xi > 0 And macrorun() Then
            ' The version and revision are joined into a decimal number before comparison: vers
            ' "5" and Revi "2" give 5.2, so a required 5.3 shows the message, clears cmd and
            ' unwinds every macro level.
            If Val(vers & "." & Revi) < xad(1) Then
                Call affmsg(-90, xac(1), vers, "", "")
                cmd = ""
                Call stopmacro()
            End If
        End If
    End Sub
    Public Sub RechLabel(ByRef l As String)
        Dim s As String
        Dim r As Short

        ' An empty label returns at once and leaves the macro file position unchanged.
        If l = "" Then Exit Sub

        ' The first pass scans from the current read position to the end of the macro file at the
        ' current level; each line is left-trimmed and upper-cased before the test against an
        ' apostrophe followed by the label.
        r = NuFicMac(NbNivmac)
        Do While Not EOF(r)
            ligne = LineInput(r)
            ligne = UCase(LTrim(ligne))
            If StrLeft(ligne, "'" & l, False) Then
                Exit Sub
            End If
        Loop
        ' If the label was not found, the same file number is closed and reopened from the start
        ' for a second scan, so labels placed before the current line are also found. On success
        ' the file stays positioned just after the label line, and the next read continues from
        ' there.
        s = NomMac(NbNivmac)
        Call FileClose(r)
        Call FileOpen(r, s, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        Do While Not EOF(r)
            ligne = LineInput(r)
            ligne = UCase(LTrim(ligne))
            If StrLeft(ligne, "'" & l, False) Then
                Exit Sub
            End If
        Loop
        ' The label is missing from the whole file, so a message is shown and all macro levels are
        ' closed.
        Call affmsg(-139, l, "", "", "")
        Call stopmacro()
    End Sub
    Public Sub ini_cmbdia_para(ByRef cmb As System.Windows.Forms.ComboBox, ByRef nupara As Short)
        With cmb
            With .Items
                .Clear()
                ' The two fixed entries take indexes 0 and 1, so each button's diabou value
                ' appears at index k + 1.
                .Add("Aucun")
                .Add("Auto")

                Dim k As Short
                For k = 1 To nbou
                    .Add(CStr(bou(k).diabou))
                Next k
            End With

            If nupara > 0 And Ass_Aff_NuPara Then addTooltipToControl(cmb, CStr(nupara))

            ' The selection is restored from the stored string of parameter nupara.
            iniIndexCmbStr(cmb, LectParaStr(nupara), -1, False)
        End With
    End Sub
    Public Function LectParaStr(ByVal nupara As Short) As String
        Dim k As Short
        Dim p As Tpara

        LectParaStr = ""
        p = Nothing
        k = nupara
        ' nupara is a 1-based record number in the parameter file, checked against the record
        ' count LOF / Len(p); out-of-range numbers return "".
        If 0 < k And k <= LOF(NuFicPara) / Len(p) Then
            ' Records 901 to 999 are shifted by 100 per macro level, so each level reads its own
            ' block: 905 at level 2 reads record 1105.
            If 900 < k And k < 1000 Then k = k + NbNivmac * 100
            FileGet(NuFicPara, p, k)
            LectParaStr = NoBlanc(p.v)
        End If
    End Function
    Public Sub Plntrv_ini()
        ' Resets the plane to the xy type in angle mode, with origin, angle and direction vector
        ' all zero.
        plntrv_type = e_plntrv.xy

        plntrv_mode_dir = e_plntrv_mode_dir.angle
        plntrv_p.x = 0
        plntrv_p.y = 0
        plntrv_angle = 0
        plntrv_dir.x = 0
        plntrv_dir.y = 0
    End Sub
    Public Sub stopmacro()
        ' Ends only if FermExecNiv lowers NbNivmac on each call.
        Do While NbNivmac > 0
            Call FermExecNiv()
        Loop
    End Sub
    Public Sub OPTGRA_save_font(ByRef nufic As Short, ByRef nom As String, ByRef f As t_Font)
        Dim nf As String
        ' Writes two lines, "<nom>.FONT VALUES size bold italic underline" and then "<nom>.FONT
        ' NAME name". CInt turns True into -1, so the flags are stored as -1 or 0.
        PrintLine(nufic, nom & ".FONT VALUES " & f.size & " " & CStr(CInt(f.bold)) & " " & CStr(CInt(f.italic)) & " " & CStr(CInt(f.underline)))
        nf = Trim(f.name)
        ' Spaces become '#' so the name stays a single token on reload: "Arial Narrow" is written
        ' as "Arial#Narrow".
        remplace(nf, " ", "#", -1)
        PrintLine(nufic, nom & ".FONT NAME " & nf)
    End Sub
    Public Sub OPTGRA_load_font(ByRef f As t_Font)
        Dim nf As String

        ' Reads the tokens of one saved line from xac and xai, starting at index 3. VALUES sets
        ' the size and flags, where any nonzero value is True; NAME turns '#' back into spaces.
        ' Any other keyword changes nothing.
        Select Case xac(2)
            Case "VALUES"
                f.size = xai(3)
                f.bold = CBool(xai(4))
                f.italic = CBool(xai(5))
                f.underline = CBool(xai(6))
            Case "NAME"
                nf = xac(3)
                remplace(nf, "#", " ", -1)
                f.name = nf
        End Select
    End Sub
    Public Sub cmdAPPLIC(ByRef c As String)
        Dim app As String
        Dim dir As String
        Dim AllFiles As String
        Dim r As String

        ' Application files use the extension rac followed by "A".
        app = rac & "A"

        Select Case c
            Case "OUVRE.APPLIC_STD"
                ' While a macro runs, the file name comes from the macro, and no dialog is shown.
                If macrorun() Then
                    r = MacroSaisieNomFic("")
                    Call DiaMLA2_gosub(r)
                    Exit Sub
                End If
                dir = dSTANDARD
                AllFiles = "#-497# #-722#"
            Case "OUVRE.APPLIC"
                If macrorun() Then
                    r = MacroSaisieNomFic("")
                    Call DiaMLA2_gosub(r)
                    Exit Sub
                End If
                Select Case OpenWindowStyle
                    Case cmn_ml_jv.OpenWindowStyles.Melody
                        ' v_ML_OPEN carries the extension into the dialog and the chosen file back
                        ' out; an empty result after the dialog means nothing was picked.
                        v_ML_OPEN = app
                        ML_OPEN.ShowDialog()

                        If v_ML_OPEN > "" Then
                            r = v_ML_OPEN
                            Call DiaMLA2_gosub(r)
                        End If
                        Exit Sub
                    Case Else
                        dir = dprg
                        AllFiles = "#-497# #-721#"
                End Select
            Case "CREA.APPLIC"
                With MainForm.dia1Save
                    .CheckPathExists = True

                    .Title = MsgNum("#-627#/#-410#", False)

                    .InitialDirectory = dSTANDARD
                    .Filter = msgout(-627, "", "", "") & "|*." & app

                    .DefaultExt = app
                    ' The handler is removed before it is added, so repeated calls leave exactly
                    ' one FileOk handler attached to the shared dialog.
                    RemoveHandler .FileOk, AddressOf HandleSaveDialogSaveClicked
                    AddHandler .FileOk, AddressOf HandleSaveDialogSaveClicked

                    .OverwritePrompt = False

                    ' A cancelled dialog yields "", which DiaMLA2_gosub ignores.
                    If .ShowDialog() = DialogResult.OK Then r = .FileName Else r = ""
                End With
                Call DiaMLA2_gosub(r)
                Exit Sub
            Case Else
                ' Unknown commands do nothing.
                Exit Sub
        End Select

        ' Only the two open commands without a macro and without the Melody style reach here, with
        ' dir and AllFiles set by their case.
        r = Main_ShowOpen("#-627#|*." & app, app, AllFiles, app, dir, "", False, False)

        If r > "" Then
            Call DiaMLA2_gosub(r)
        End If
    End Sub
    Private Sub DiaMLA2_gosub(ByRef f As String)
        ' An empty name opens nothing, but the open dialog's title is still cleared.
        If f > "" Then
            NomApplic = f
            OuvreFormPrg("G_APPLICATIONS")
        End If
        MainForm.dia1Open.Title = ""
    End Sub
    Public Sub AjFile_p(ByRef sens As String, ByRef PP As point2D, Optional ByRef redessin As Boolean = True, Optional ByRef AutoSave As Boolean = True)
        Dim cmn_tmp(1) As t_cmn
        Dim p_tmp(1) As point2D

        ' sens is ByRef, so the caller's string is upper-cased too; values other than X or Y still
        ' autosave but add nothing.
        sens = UCase(sens)

        ' The point is wrapped into 1-based arrays of length one and marked selected, so the
        ' general routine treats it as a single selected object.
        p_tmp(1) = PP
        cmn_tmp(1).Selec = True
        If AutoSave Then Call autosav("Ajout File " & sens, "", "", "")
        Select Case sens
            Case "X"
                Call Obj1p_AjFile("X", N_File_X, X_File, Rep_File_X, 1, cmn_tmp, p_tmp, redessin, AutoSave, False)
            Case "Y"
                Call Obj1p_AjFile("Y", N_File_Y, Y_File, Rep_File_Y, 1, cmn_tmp, p_tmp, redessin, AutoSave, False)
        End Select
    End Sub
    Public Sub Obj1p_AjFile(ByRef sens As String, ByRef N_File As Short, ByRef xyf() As Single, ByRef rep() As String, ByRef Nb As Short, ByRef cmn() As t_cmn, ByRef p() As point2D, Optional ByRef redessin As Boolean = True, Optional ByRef AutoSave As Boolean = True, Optional ByRef selec_tmp As Boolean = False)
        Dim i As Short
        Dim asav As Boolean
        Dim newf As Boolean
        Dim xyp As Single
        Dim KK As Short
        Dim pres As Boolean
        Dim b As Boolean

        ' Each selected entry contributes its y or x coordinate, chosen by sens; selec_tmp picks
        ' which selection flag is tested.
        For i = 1 To Nb
            If selec_tmp Then
                b = cmn(i).selec_tmp
            Else
                b = cmn(i).Selec
            End If
            If b Then
                ' At most 60 files are kept, and the arrays must have at least that many slots.
                If N_File = 60 Then Exit For
                If sens = "Y" Then
                    xyp = p(i).y
                Else
                    xyp = p(i).x
                End If
                pres = False
                For KK = 1 To N_File
                    ' Duplicates are detected by exact equality here, unlike the 0.001 tolerance
                    ' in AjFile_XY. With files 0 and 5 and selected x values 5 and 3, only 3 is
                    ' added, and sorting then gives 0, 3, 5.
                    If xyp = xyf(KK) Then
                        pres = True
                        Exit For
                    End If
                Next KK
                If Not pres Then
                    ' Autosaves only once, before the first addition.
                    If Not asav And AutoSave Then
                        Call autosav("Ajout de files " & sens, "", "", "")
                        asav = True
                    End If
                    N_File = N_File + 1
                    xyf(N_File) = xyp
                    rep(N_File) = "=" & sens
                    newf = True
                End If
            End If
        Next i
        ' Sorting runs even when nothing was added; the trame flag and the redraw happen only
        ' after an addition.
        Call tri_file(N_File, xyf, rep)
        If newf Then
            Aff_Trame = -1
            If redessin Then
                Call redess()
            End If
        End If
    End Sub
    Public Sub tri_file(ByRef N_File As Short, ByRef xyf() As Single, ByRef rep() As String)
        Dim i As Short
        ' These work arrays hold 60 entries, so N_File must not exceed 60.
        Dim xf(60) As Single, repf(60) As String, ind(60) As Short

        For i = 1 To N_File
            xf(i) = xyf(i)
            repf(i) = rep(i)
            ind(i) = i
        Next i
        ' tribul reorders xf and the index map ind together, so ind(i) gives the old position of
        ' the i-th sorted coordinate.
        Call tribul(N_File, xf, ind, True, 0.001)
        For i = 1 To N_File
            xyf(i) = xf(i)
            ' Labels are moved through the index map so each one stays with its coordinate:
            ' coordinates 5, 2 with labels "=X", "A" become 2, 5 with "A", "=X".
            rep(i) = repf(ind(i))
        Next i
    End Sub
    Public Sub AjFile_XY(ByRef sens As String, ByRef N_File As Short, ByRef xyf() As Single, ByRef rep() As String, ByRef Z As Single, Optional ByRef redessin As Boolean = True, Optional ByRef AutoSave As Boolean = True)
        Dim i As Short
        Dim MAJ_ML As Boolean

        If N_File = 60 Then Exit Sub
        ' When sys(20) is 1, mllectu runs before the duplicate check and calculML runs after the
        ' insertion.
        MAJ_ML = (sys(20) = 1)
        If MAJ_ML Then Call mllectu()
        For i = 1 To N_File
            ' A value within 0.001 of an existing file is not added: with 2.0000 present, 2.0005
            ' is skipped.
            If Math.Abs(Z - xyf(i)) < 0.001 Then Exit Sub
        Next i
        If AutoSave Then Call autosav("Ajout de files " & sens, "", "", "")
        N_File = N_File + 1
        xyf(N_File) = Z
        rep(N_File) = "=" & sens
        Call tri_file(N_File, xyf, rep)
        Aff_Trame = -1
        If MAJ_ML Then
            Call calculML(False, False, False)
        End If
        If redessin Then
            Call redess()
        End If
    End Sub
    Public Sub ML_OPEN_RESIZE(ByRef frm As ML_OPEN)
        Dim W As Single
        Dim H As Single
        Dim y As Single
        Dim n As Short
        Dim Width_Apercu As Integer
        Dim Width_browser As Single
        Dim Height_browser As Single

        ' Non-positive panel widths are reset to 100 in the shared settings.
        If ML_OPEN_DirWidth <= 0 Then ML_OPEN_DirWidth = 100
        If ML_OPEN_FileWidth <= 0 Then ML_OPEN_FileWidth = 100
        If ML_OPEN_ViewWidth <= 0 Then ML_OPEN_ViewWidth = 100

        Dim Width_browserF As Integer = ML_OPEN_DirWidth + ML_OPEN_FileWidth
        If ML_OPEN_Apercu Then Width_browserF += ML_OPEN_ViewWidth

        With frm
            y = .imgQUIT.Left
            n = IIf(ML_OPEN_Apercu, 4, 3)
            ' The reserved width is the left offset of imgQUIT taken four times with the preview
            ' and three times without.
            Width_Apercu = n * y


            ' The form size is converted from pixels to twips before the subtraction.
            W = Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsX(.Width)
            H = Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsY(.Height)

            Height_browser = H - .Dir1.Top - 500

            Width_browser = W - Width_Apercu

            If Height_browser > 0 Then
            End If
            If Width_browser > 0 Then
                ' The preview picture is shown or hidden only when some width remains for the
                ' browser.
                .picAPERCU.Visible = ML_OPEN_Apercu
            End If

        End With
    End Sub
    Public Function ValPropMat(ByRef k As String, ByRef cmn As t_cmn, ByRef v As Single, ByRef t As String) As Boolean
        Dim nu As Short
        Dim m As Tmat

        ValPropMat = True
        nu = cmn.nu
        ' This value stays in v when a property does not apply, for example for most keys when nu
        ' is 0.
        v = -2147484  'null

        ' Material 0 falls back to nuMatAcier for the lookup, but most keys below still require nu
        ' > 0.
        m = Materiau(IIf(nu = 0, nuMatAcier, nu))
        Select Case k
            Case "MAT_EPSILON"
                v = EC3_Epsilon(m.fy)

            Case "MAT_NOM_EXPORT", "MAT" 'm.nom
                t = QNomMatExport(nu)
            Case "MAT_PRIX_KG" 'prix au kg
                ' A positive price is returned unchanged; otherwise, when density is positive,
                ' |prix| / (d * 1000) is returned, so prix -500 with d 7.85 gives about 0.0637.
                If m.prix > 0 Then 'unité = 1000Kg ?
                    v = m.prix
                ElseIf m.d > 0 Then
                    v = Math.Abs(m.prix) / (m.d * 1000)
                End If

            Case "MAT_PRIX_M3"
                v = MatPrixM3(m)

            Case "MAT_COEF_NU"
                If nu > 0 And m.g > 0 Then
                    ' Poisson's ratio from E = 2G(1 + ν): E 210000 and G 81000 give about 0.296.
                    v = m.e / (2 * m.g) - 1
                End If
            Case "NUM_MAT"
                v = nu

            Case "NOM_MAT"
                If nu > 0 Then
                    t = NomMateriau(nu)
                Else
                    t = ""
                End If

            Case "MAT_E"
                If nu > 0 Then
                    v = m.e
                End If

            Case "MAT_FY"
                If nu > 0 Then
                    ' fy and fu are returned divided by 1000.
                    v = m.fy / 1000
                End If

            Case "MAT_FU"
                If nu > 0 Then
                    v = m.fu / 1000
                End If

            Case "MAT_D"
                If nu > 0 Then
                    v = m.d
                End If

            Case "MAT_G"
                If nu > 0 Then
                    v = m.g
                End If
            Case "MAT_TYP"
                If nu > 0 Then
                    v = m.typ
                    t = MaterialType2Name(m.typ, False)
                End If

            Case "MAT_DIL"
                If nu > 0 Then
                    v = m.dil
                End If
            Case Else
                ' Unknown keys return False and leave v at the null value and t unchanged.
                ValPropMat = False
        End Select


    End Function
    Public Sub Assistant_OptAffDon()
        Dim n As Short

        ' The macro level count is zeroed while the modal dialog is open and restored when it
        ' closes.
        n = NbNivmac : NbNivmac = 0
        OptAff_Don.ShowDialog()
        NbNivmac = n
    End Sub
    ''' <summary>
    ''' frm is late-bound, so it must expose imgQUIT, imgOK, imgVALBAR_DEF and imgOptAffDon, plus
    ''' imgAIDE and imgPREV when those buttons are added.
    ''' </summary>
    Public Sub Assistant_Form_Ini(ByRef frm As Object)

        ' The bar is started from the quit image; every later call appends to it.
        Call barOutilsInit(frm.imgQUIT, ICO.ImgQUITTER, "", 1, 0)
        Call barOutilsAjout(frm.imgOK, ICO.imgVALIDER, True, "")
        Call barOutilsAjout(frm.imgVALBAR_DEF, ICO.imgPROP, True, "Hypothèses/Défauts/Barres")
        Call barOutilsAjout(frm.imgOptAffDon, ICO.imgoption_aff, False, "")

        Dim s As String

        ' The help button appears only with a non-empty help topic, and its tooltip names the
        ' topic and, if set, the help file.
        If Saisie_Hlp_Rubriq > "" Then
            Call barOutilsAjout(frm.imgAIDE, ICO.imgAIDE, True, "")
            s = "Appel de la rubrique " & Saisie_Hlp_Rubriq
            If Saisie_Hlp_Fichier > "" Then s = s & " de " & Saisie_Hlp_Fichier
            addTooltipToControl(frm.imgAIDE, s)
        End If
        ' The previous button appears only when a previous target is set.
        If Saisie_Goto_Prev > "" Then
            Call barOutilsAjout(frm.imgPREV, ICO.imgArrowLeft, True, "")
        End If
    End Sub
End Module
