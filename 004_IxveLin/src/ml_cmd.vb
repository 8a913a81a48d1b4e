' Interprets assistant and macro commands and evaluates the expressions they carry. cmdcmn
' dispatches on the command word in cmd, and many handlers set nucmd, defaut, xaX and xty, then
' call saisieDon, which fills the shared argument arrays xi, xac, xad and xai that the handler
' reads. Numbered parameters live as fixed records in the open file NuFicPara; each record holds a
' value field v and a label field l, and all reads and writes go through LectPara, LectParaLib,
' EcritParaVal and EcritParaLib. Expressions are evaluated in two stages: calcul collapses each
' parenthesised group into its value, and CALCUL2 computes a flat expression from operands, model
' quantities and operators.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.VisualBasic.Compatibility
Module ML_CMD
    ''' <summary>
    ''' Where the notes and drawings of an assistant go, in sys(9): the screen, the printer, a file
    ''' (prin, -2 to add to it) or the clipboard, as EditFicBou reads it.
    ''' </summary>
    Public Enum e_macro_destination
        EcranScreen = 0
        IMPR = 1
        Fichier = 2
        PPAP_Papier = 3
        ''' <summary>
        ''' A negative value marks appending to the file named in prin. The FIC command selects it
        ''' when its second argument starts with O, and while a macro runs FIC logs the mode as A
        ''' instead of O.
        ''' </summary>
        FichierAppend = -2
    End Enum
    ''' <summary>
    ''' ligne carries the raw text of the last input line, also filled by the NOTA reader. cmd is
    ''' the command word that cmdcmn dispatches on.
    ''' </summary>
    Public ligne, cmd As String
    ''' <summary>
    ''' Each handler sets this before calling saisieDon. Several cmdcmn branches reset it to 0.
    ''' </summary>
    Public nucmd As Short 'rech des actions correspondant aux processeus de saisie ssi macro consultés

    ''' <summary>
    ''' The first argument is a text tag, and every later argument is a range that decomelt splits
    ''' into start, end and step. The tag is appended to the label of each existing parameter record
    ''' in those ranges. For example, tag X with a range from 3 to 5 step 1 turns the label of
    ''' record 3 from "H" into "H X", and does the same for records 4 and 5.
    ''' </summary>
    Sub cmdPARA_AJ_FLAG()
        Dim p As Tpara
        nucmd = -281
        inisaisie()
        xaX = 1000
        saisieDon()

        ' The command needs the tag plus at least one range; with only a tag it does nothing.
        If xi > 1 Then
            Dim n, j, i, k, pas As Short, str As String
            str = xac(1)
            For i = 2 To xi
                decomelt(xac(i), n, j, pas)
                For k = n To j Step pas
                    ' The record count is the file length divided by the record length, so ranges
                    ' reaching past the end of the file or below 1 are skipped rather than growing
                    ' the file.
                    If 0 < k And k <= LOF(NuFicPara) / Len(p) Then
                        Call EcritParaLib(k, NoBlanc(LectParaLib(k)) & " " & str)
                    End If
                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' Reads a list of parameter numbers and expands it into xai through cmdSai_LstXai, then shows
    ''' the s_para form modally. When NoAskPara is set, the arguments are read but no form is shown.
    ''' </summary>
    Sub cmdSaiPara(Optional ByVal WizardCodes_Enabled As Boolean = False)
        nucmd = 473
        inisaisie()
        xaX = 19
        saisieDon()
        If NoAskPara Then Exit Sub
        If xi > 0 Then
            cmdSai_LstXai()
            ' The wizard flag is placed on the form before it is shown, because the modal call
            ' does not return until the form closes.
            s_para.WizardCodes_Enabled = WizardCodes_Enabled
            VB6.ShowForm(s_para, VB6.FormShowConstants.Modal, MainForm)
            ' ML_retour is read after the modal form has closed; a value of 1 resumes at the label
            ' saved in Saisie_Goto_Prev_sav.
            If ML_retour = 1 Then RechLabel(Saisie_Goto_Prev_sav)      '  reprise par un goto label de l'action précédente
        End If
    End Sub
    ''' <summary>
    ''' Rewrites the argument list as a flat list of numbers in xai. An argument of "0" stays as a
    ''' single 0 entry, and every other argument is expanded as a start, end and step range. For
    ''' example, the arguments "0" and a range from 2 to 6 step 2 give xai = 0, 2, 4, 6 and xi = 4.
    ''' The table holds at most 100 entries; anything beyond that is dropped.
    ''' </summary>
    Private Sub cmdSai_LstXai()
        Dim i, i1, i2, j, k, p As Short, t(0 To 100) As Short
        p = 0
        For i = 1 To xi
            If xac(i) = "0" Then
                p = p + 1 : t(p) = 0
            Else
                decomelt(xac(i), i1, i2, j)
                ' A range with a zero start, end or step is dropped completely, so a zero step can
                ' never stall the loop.
                If j <> 0 And i1 <> 0 And i2 <> 0 Then
                    For k = i1 To i2 Step j
                        If p < UBound(t) Then
                            p = p + 1
                            t(p) = k
                        End If
                    Next
                End If
            End If
        Next
        ' From here on, xi counts expanded entries, not typed arguments; both form callers rely on
        ' this.
        xi = p
        For i = 1 To p
            xai(i) = t(i)
        Next
    End Sub
    ''' <summary>
    ''' Same flow as cmdSaiPara, but it opens the s_prof form and sets no wizard flag.
    ''' </summary>
    Sub cmdSaiProf()
        nucmd = 893
        inisaisie()
        xaX = 19
        saisieDon()
        If NoAskPara Then Exit Sub
        If xi > 0 Then
            cmdSai_LstXai()       'compléter xi
            VB6.ShowForm(s_prof, VB6.FormShowConstants.Modal, MainForm)
            If ML_retour = 1 Then RechLabel(Saisie_Goto_Prev_sav)     ' reprise par un goto label de l'action précédente
        End If
    End Sub
    ''' <summary>
    ''' The first argument sets the length unit (M, MM, CM or a numeric factor) and the second sets
    ''' the force unit (T, KG, KN or a numeric factor). For example, "MM KN" gives uLong_Renamed =
    ''' 0.001 and uForce = 0.1. The default offered to the user shows the current units.
    ''' </summary>
    Sub cmdUNITE()
        nucmd = 57
        Dim defpar As String
        defpar = Lng_Unit(0) & " " & Eff_Unit("")
        Dim unit As Single
        ' inisaisie is not called here because it would blank this default; xty is reset by hand
        ' instead.
        defaut = defpar
        xaX = 2
        xty = 0
        saisieDon()
        If xi > 0 Then    'unité Longueur
            Select Case xac(1)
                Case "M" : unit = 1
                Case "MM" : unit = 0.001
                Case "CM" : unit = 0.01
                Case Else
                    ' A word that is not recognised has a numeric value of 0, and a zero factor
                    ' falls back to 1.
                    unit = xad(1)
                    If unit = 0 Then unit = 1
            End Select
            uLong_Renamed = unit
        End If
        If xi > 1 Then   'unité effort
            Select Case xac(2)
                Case "T" : unit = 1
                Case "KG" : unit = 0.001
                Case "KN" : unit = 0.1
                Case Else
                    unit = xad(2)
                    If unit = 0 Then unit = 1
            End Select
            uForce = unit
        End If
    End Sub
    ''' <summary>
    ''' Stores a label in parameter record nupara. If the record lies past the end of the file, the
    ''' gap is first filled with empty records holding only the line-end field, so record numbers
    ''' stay contiguous.
    ''' </summary>
    Sub EcritParaLib(ByRef nupara As Short, ByRef l As String)
        Dim i, j As Short
        Dim p As Tpara
        p.fin = vbCrLf
        ' j is the first record number past the current end of the file.
        j = LOF(NuFicPara) / Len(p) + 1
        For i = j To nupara - 1
            FilePut(NuFicPara, p, i)
        Next
        ' This is a read-modify-write, so the value field of the record survives the label change.
        FileGet(NuFicPara, p, nupara)
        p.l = l
        FilePut(NuFicPara, p, nupara)
    End Sub
    ''' <summary>
    ''' The same flow as EcritParaLib, applied to the value field. The text goes through ChgComma
    ''' before it is stored, and the label field is preserved by the read-modify-write.
    ''' </summary>
    Sub EcritParaVal(ByRef nupara As Short, ByVal v As String)
        Dim i, j As Short
        Dim p As Tpara
        p.fin = vbCrLf
        j = LOF(NuFicPara) / Len(p) + 1
        For i = j To nupara - 1
            FilePut(NuFicPara, p, i)
        Next
        FileGet(NuFicPara, p, nupara)
        ' Val ignores the trailing spaces when LectPara reads the value back.
        p.v = ChgComma(v) & "        "
        FilePut(NuFicPara, p, nupara)
    End Sub
    ''' <summary>
    ''' Only acts while a recording file is open, which nuENREG &gt; 0 marks. It shows message -87,
    ''' closes the file and, when MnuDer_FicAss is set, passes the macro name to saveder.
    ''' </summary>
    Sub fermMacro()
        If nuENREG > 0 Then
            affmsg(-87)
            CloseF(nuENREG)
            If MnuDer_FicAss Then saveder(NomMac(0))
        End If
    End Sub
    ''' <summary>
    ''' Handles three commands selected by cmd. TYPE and FICNOTA both read a file name and open it
    ''' with consultfic only if Dir finds it. NOTA copies text from the running macro file into
    ''' NomFicPrinter up to the first blank line, then shows EDITION.
    ''' </summary>
    Sub FICNOTA()
        Dim i, j, flagmac As Short
        Dim nomfic As String

        Select Case cmd

            Case "TYPE" 'consultation fic type d'aprés consultation direct ou via Liste bornes
                nucmd = 556
                defaut = ""
                xaX = 1
                inisaisie()
                saisieDon()
                If xi > 0 Then
                    nomfic = xac(1)
                    ' A name without a dot gets .TXT, and a name without a drive colon or
                    ' backslash is placed under disc. For example, RAPPORT becomes disc &
                    ' "RAPPORT.TXT", while C:\X.LOG is left unchanged.
                    If InStr(nomfic, ".") = 0 Then nomfic = nomfic & ".TXT"
                    If InStr(nomfic, ":") = 0 And InStr(nomfic, "\") = 0 Then nomfic = disc & nomfic
                    If Dir(nomfic) > "" Then consultfic(nomfic)
                End If
            Case "NOTA"
                flagmac = macrorun()
                ' j is the file number of the macro at the current nesting level, so the NOTA text
                ' is read from the macro's own next lines.
                j = NuFicMac(NbNivmac)
                NomFicEdit = NomFicPrinter
                i = FreeFile()
                FileOpen(i, NomFicEdit, OpenMode.Output)
                Do Until EOF(j)
                    ligne = LineInput(j)
                    PrintLine(nuHIS, ligne)
                    If nuENREG > 0 Then PrintLine(nuENREG, ligne)
                    ' Each line reaches history and recording unevaluated, then calcul replaces
                    ' its parenthesised expressions. The closing blank line is logged but not
                    ' written to the output file.
                    calcul(ligne)
                    If Trim(ligne) = "" Then Exit Do
                    PrintLine(i, cvDosWin(ligne))
                Loop
                CloseF(i)
                EDITION.ShowDialog()
            Case "FICNOTA"
                nucmd = 538
                defaut = ""
                xaX = 1
                inisaisie()
                saisieDon()
                flagmac = 0
                If xi > 0 Then
                    nomfic = xac(1)
                    If InStr(nomfic, ".") = 0 Then nomfic = nomfic & ".TXT"
                    If InStr(nomfic, ":") = 0 And InStr(nomfic, "\") = 0 Then nomfic = disc & nomfic
                    If Dir(nomfic) > "" Then consultfic(nomfic)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Repeats until a line has fewer than two arguments. On each line the first argument is the
    ''' target parameter number and the rest are values. The maximum, minimum or MaxiAbs of the
    ''' values is written to that parameter. For example, PARA_MAX with 5 3 -7 4 gives max(3,-7) =
    ''' 3, then max(3,4) = 4, so parameter 5 becomes 4. With exactly two arguments, the single value
    ''' is copied.
    ''' </summary>
    Sub para_max_min(ByRef c As String)
        Dim i As Short
        Dim j As Short
        Dim vmax As Single
        xaX = 1000         'jusqu'a 1000 paras + LstXai
        Select Case c
            Case "PARA_MAX" : nucmd = 587
            Case "PARA_MIN" : nucmd = 590
            Case "PARA_MAXABS" : nucmd = 593
        End Select
        inisaisie()
lecture:
        saisieDon()
        If xi < 2 Then Exit Sub
        j = xai(1)
        vmax = xad(2)
        For i = 3 To xi
            Select Case c
                Case "PARA_MAX" : vmax = maxi(vmax, xad(i))
                Case "PARA_MIN" : vmax = mini(vmax, xad(i))
                Case "PARA_MAXABS" : vmax = MaxiAbs(vmax, xad(i))
            End Select
        Next i
        ' Only parameters 1 to 999 are written; any other number gets message -51 and the loop
        ' continues.
        If 0 < j And j < 1000 Then
            EcritParaVal(j, vmax)
        Else
            affmsg(-51, j)
        End If
        ' The default is cleared before reading the next line, so each line starts empty.
        defaut = ""
        GoTo lecture
    End Sub
    ''' <summary>
    ''' Repeats until the input is empty. Several arguments store the first one as the value of
    ''' every parameter in the ranges that follow; for example, 2.5 with a range covering 10 to 12
    ''' sets parameters 10, 11 and 12 to 2.5. A single argument stores nothing: it is shown in a
    ''' message box, after CALCUL2 has evaluated it unless the input line starts with a parenthesis.
    ''' </summary>
    Sub IniPara()
        Dim i, j, k, p As Short
        Dim l As Short
        nucmd = 470
        xaX = 1000         'jusqu'a 1000 paras + LstXai
        inisaisie()
lecture:
        saisieDon()
        Select Case xi
            Case Is < 1
                Exit Sub
            Case 1
                If Not strleft(ligne, "(") Then CALCUL2(xac(1))
                MsgBox(xac(1) & "=" & ligne)
            Case Is > 1
                For i = 2 To xi
                    decomelt(xac(i), j, k, p)
                    ' A step of zero is treated as 1 so that a single-number range is still
                    ' written once.
                    If p = 0 Then p = 1
                    For l = j To k Step p
                        If 0 < l And l < 1000 Then
                            Call EcritParaVal(l, xac(1))
                        Else
                            ' The first number out of range stops the whole command, so earlier
                            ' writes remain and later ranges are skipped.
                            affmsg(-51, l)
                            Exit Sub
                        End If
                    Next l
                Next i
        End Select
        defaut = ""
        GoTo lecture
    End Sub
    ''' <summary>
    ''' Clears the proposed default and xty before input. Handlers that want a default must set
    ''' defaut after this call, because it would otherwise be wiped.
    ''' </summary>
    Sub inisaisie()
        defaut = ""
        xty = 0
    End Sub
    ''' <summary>
    ''' Returns the numeric value of a parameter and passes its text back through p. A number
    ''' outside the file gives 0 and an empty string.
    ''' </summary>
    Function LectPara(ByVal nupara As Short, ByRef p As String) As Double
        Dim i As Short
        Dim v As Single
        Dim param As Tpara
        v = 0 : p = ""
        i = nupara
        If 0 < i And i <= LOF(NuFicPara) / Len(param) Then
            ' Numbers 901 to 999 are shifted by 100 for each macro nesting level, so each level
            ' gets its own block: at level 2, parameter 905 reads record 1105. The bounds test
            ' above is applied to the number before this shift.
            If 900 < i And i < 1000 Then i = i + NbNivmac * 100
            FileGet(NuFicPara, param, i)
            ' Val accepts only a period as the decimal separator, so the comma conversion has to
            ' come before it.
            RemplaceComma(param.v)
            v = Val(param.v)
            p = NoBlanc(param.v)
        End If
        LectPara = v
    End Function
    ''' <summary>
    ''' Returns the trimmed label, or an empty string outside the file. Unlike LectPara, it applies
    ''' no nesting-level shift.
    ''' </summary>
    Function LectParaLib(ByRef nupara As Short) As String
        Dim p As String
        Dim param As Tpara
        p = ""
        If 0 < nupara And nupara <= LOF(NuFicPara) / Len(param) Then
            FileGet(NuFicPara, param, nupara)
            p = param.l
        End If
        LectParaLib = Trim(p)
    End Function
    ''' <summary>
    ''' An interactive label editor that ends on an empty line. Input of the form "12 Height" stores
    ''' the label and restarts the outer loop. A number alone offers "12 &lt;current label&gt;" as
    ''' the default for the next input so it can be edited. A number outside 1 to 999 shows message
    ''' -51 and offers the typed line again.
    ''' </summary>
    Sub LibPara()
        Dim lili As String
        Dim i, j, k As Short
        nucmd = 467
        inisaisie()
        Do
            xaX = -1
            Do
                saisieDon(True)
                lili = Trim(ligne)
                If xi < 1 Or lili = "" Then Exit Sub
                k = InStr(lili, " ")
                defaut = ""
                If k > 0 Then
                    ' Val stops at the space, so "12 Height" gives j = 12, and lili keeps
                    ' "Height".
                    j = Val(Left(lili, k))
                    lili = Trim(Mid(lili, k))
                    ' A label starting with # is a message reference. #REGV uses message 177;
                    ' otherwise the digits after # select the message. The result of msgout, built
                    ' with up to three following words, becomes the label.
                    If strleft(lili, "#") Then
                        xaX = 4
                        ' The label text is split again so that xac(1) holds the # code and xac(2)
                        ' to xac(4) hold its arguments.
                        DecompLineInput(lili, " ")
                        Select Case xac(1)
                            Case "#REGV" : i = 177 'registres de vérité(table de vérité PID)
                            Case Else : i = Val(Mid(lili, 2))
                        End Select
                        lili = msgout(i, xac(2), xac(3), xac(4))
                    End If
                Else
                    j = Val(lili) : lili = ""
                End If
                If j < 1 Or j > 999 Then
                    affmsg(-51, j)
                    defaut = ligne
                Else
                    If lili > "" Then
                        Call EcritParaLib(j, lili)
                        ' This leaves only the inner loop; the outer loop resets xaX before the
                        ' next entry.
                        Exit Do
                    Else
                        defaut = j & " " & LectParaLib(j)
                    End If
                End If
            Loop
        Loop
    End Sub
    ''' <summary>
    ''' Dispatches the command word through one ElseIf chain, so only the first matching test runs.
    ''' A non-empty xcmd replaces cmd first, and any word not listed here is passed to
    ''' cmn_ml_jv.cmd_cmn_ml_jv.
    ''' </summary>
    Sub cmdcmn(Optional ByRef xcmd As String = "")
        Dim c, i, flagmac, nugroupe As Short
        Dim t, ligfic As String
        Dim s, S2 As String
        t = "" : ligfic = "" : nugroupe = 0
        If xcmd > "" Then cmd = xcmd
        If cmd = "ON_ESC_STOP" Then
            If macrorun() Then Macro_DoEvents(False)
        ElseIf cmd = "LIRE_DER.DON" Then
            ' Loads the newest file in disc whose extension matches the pattern built from rac;
            ' nothing happens if none exists.
            s = FichierPlusRécent(disc, "*." & rac & "F*")
            If s > "" Then loadDATA(s, False)
        ElseIf cmd = "CHG.DISC" Then : ChgDISC()
        ElseIf cmd = "FICTXT.OUTPUT" Then
            nucmd = 0
            xaX = 1000 : inisaisie()
            ' FicTxtName_gosub returns True when no name was entered, so no file is opened or
            ' created.
            If FicTxtName_gosub(t) Then Exit Sub
            nugroupe = FreeFile()
            FileOpen(nugroupe, t, OpenMode.Output)
            ' OUTPUT and APPEND differ only in the open mode: the first truncates the file, the
            ' second adds to its end.
            FicTxtLine_gosub(ligfic, nugroupe)
            CloseF(nugroupe)
        ElseIf cmd = "FICTXT.APPEND" Then
            nucmd = 0
            xaX = 1000 : inisaisie()
            If FicTxtName_gosub(t) Then Exit Sub
            nugroupe = FreeFile()
            FileOpen(nugroupe, t, OpenMode.Append)
            FicTxtLine_gosub(ligfic, nugroupe)
            CloseF(nugroupe)
        ElseIf cmd = "FICTXT.EDIT" Then
            nucmd = 0
            xaX = 1000 : inisaisie()
            If FicTxtName_gosub(t) Then Exit Sub
            consultfic(t)
        ElseIf cmd = "FICTXT.EXCEL" Then
            nucmd = 0
            xaX = 1000 : inisaisie()
            If FicTxtName_gosub(t) Then Exit Sub
            exportexcel(t)
        ElseIf cmd = "NOMAJ_MNUDER.DON" Then : MnuDer_FicDon = 0
        ElseIf cmd = "TITRE.ETUDE_CODE" Then
            nucmd = 0
            xaX = 1000 : inisaisie()
            saisieDon()
            If xi < 1 Then Exit Sub
            ' All arguments are joined with single spaces before TPL_ReplaceCode substitutes codes
            ' into the study title.
            s = ""
            For c = 1 To xi
                s = s & " " & xac(c)
            Next
            Etude = TPL_ReplaceCode(e_Periph_graph.ecran, Trim(s))
        ElseIf cmd = "NOM_FIC" Then
            nucmd = 0
            xaX = 1000 : inisaisie()
            saisieDon()
            If xi < 1 Then Exit Sub
            ' The file name is rebuilt from all arguments in the same way as the title above.
            fic = ""
            For c = 1 To xi
                fic = fic & " " & xac(c)
            Next
            fic = TPL_ReplaceCode(e_Periph_graph.ecran, Trim(fic))
        ElseIf cmd = "INIT_PLNTRV" Then
            ini_plntrv()        'initialise état plantage de vitesse
        ElseIf cmd = "PLNTRV_AFF" Then
            PlnTrv_Aff = True : redess()        'Affiche plantage de vitesse
        ElseIf cmd = "PLNTRV_MSQ" Then
            PlnTrv_Aff = False : redess()        'n'affiche pas plantage de vitesse
        ElseIf cmd = "AIDE_SOMMAIRE" Then    'affichage 1re page aide compte rendu
            AppelAide("SOMMAIRE")
        ElseIf cmd = "PARA_MIN" Or cmd = "PARA_MAX" Or cmd = "PARA_MAXABS" Then  'paramètre = min ou max de paramètres à spécifier sur la ligne
            para_max_min(cmd)
        ElseIf cmd = "GRA.IMPR" Then : BL_GRAPH.MLgraph(e_Periph_graph.impr)
        ElseIf cmd = "GRA.COPIER" Then
            ' The previous clipboard content is cleared before the graph image is copied.
            My.Computer.Clipboard.Clear()
            My.Computer.Clipboard.SetImage(MainForm.graph.BackgroundImage)
        ElseIf cmd = "SAIPARA!CODE" Then : cmdSaiPara(True)        ' enregistrement saisies de paramètres rentrés par l'utilisateur
        ElseIf cmd = "SAIPARA" Then : cmdSaiPara()        ' enregistrement saisies de paramètres rentrés par l'utilisateur
        ElseIf cmd = "SAIPROF" Then : cmdSaiProf()        ' enregistrement saisies de profondeur d'eau rentrés par l'utilisateur
        ElseIf cmd = "ECHO" Then
            xaX = 1 : xty = 0         'détail du processeus de saisie enregistré
            saisieDon()
        ElseIf cmd = "CMD" Then : Exit Sub        'lignes non interprétées que si fic cmd=macro
        ElseIf cmd = "INIPARA" Then : IniPara()
        ElseIf cmd = "LIBPARA" Then : LibPara()
        ElseIf cmd = "AJ_ENREG" Then : cmdenregmac(True)    'continuation enregistrement de la macro
        ElseIf cmd = "ENREG" Then : cmdenregmac()       'enregistrement de la macro
        ElseIf cmd = "FERME" Then : fermMacro()        'fermeture fichier assistant seul après arret acquisition "ne pas mettre avec ENREG
        ElseIf cmd = "FERME" Then : FermExecNiv()        'fermeture niveau de macro(utilisé comme retour de macro after exécution extension EXE(depuis M)
        ElseIf cmd = "FERME_EDITER" Then
            fermMacro()
            Editeur(NomMac(0))        'arret Macro & edition
        ElseIf cmd = "STOPMAC" Or cmd = "ARRET" Or cmd = "STOP" Or cmd = "STOPMACRO" Then : ' arret edition fichier assistant sans éliminer le fichier
            stopmacro()
        ElseIf cmd = "EJPAGE" Then
            ' A page break is only issued when the output destination is the printer.
            If sys(9) = e_macro_destination.IMPR Then Printer.NewPage()
        ElseIf cmd = "IMPR" Then : sys(9) = e_macro_destination.IMPR     'sortie graphique et textes sortis sur imprimante
        ElseIf cmd = "ECRAN" Then : sys(9) = e_macro_destination.EcranScreen     'sortie graphique et textes sortis sur graphique
        ElseIf cmd = "PPAP" Then : sys(9) = e_macro_destination.PPAP_Papier
        ElseIf cmd = "FIC" Then        'sortie des prochaines lignes de sorties sur fichier
            ' While a macro runs, FIC only logs prin with O, or with A in append mode, to history.
            ' When typed at the keyboard, it asks for the file name.
            If macrorun() Then
                If Not flagmac Then
                    s = "O"
                    If sys(9) = -2 Then s = "A"
                    his(prin & " " & s, False)
                End If
            Else        'commande lancée au clavier ou via répertoire
                nucmd = 232
                inisaisie()
                xaX = 2 : xty = 0
saisie:         saisieDon()
                If xi < 1 Then Exit Sub
                s = xac(1)
                ' A name containing any of * ? + / gets message -50 and is asked for again, with
                ' the typed line as the default.
                S2 = "*?+/"
                For i = 1 To Len(s)
                    If InStr(S2, Mid(s, i, 1)) > 0 Then
                        affmsg(-50)
                        defaut = ligne
                        GoTo saisie
                    End If
                Next
                prin = s : sys(9) = e_macro_destination.Fichier
                ' A second argument starting with O switches to append mode.
                If strleft(xac(2), "O") Then sys(9) = e_macro_destination.FichierAppend
            End If
        ElseIf cmd = "TIT" Or cmd = "TITRE.ETUDE" Then
            SaiTitre()        ' changement titre étude
        ElseIf cmd = "UNITE" Then
            cmdUNITE()
        Else : cmn_ml_jv.cmd_cmn_ml_jv() : End If

    End Sub
    ''' <summary>
    ''' Returns True when nothing was entered. Otherwise it builds the name from the whole input
    ''' line, not just the first argument, applying the same .TXT and disc rules as FICNOTA.
    ''' </summary>
    Private Function FicTxtName_gosub(ByRef FicTxtName As String) As Boolean
        saisieDon()
        FicTxtName_gosub = True
        If xi < 1 Then Exit Function
        FicTxtName = ligne
        If InStr(FicTxtName, ".") = 0 Then FicTxtName = FicTxtName & ".TXT"
        If InStr(FicTxtName, ":") = 0 And InStr(FicTxtName, "\") = 0 Then FicTxtName = disc & FicTxtName
        FicTxtName_gosub = False
    End Function
    ''' <summary>
    ''' Writes one output line per input line until an empty input arrives or okagain has been
    ''' cleared during the read or the evaluation; the line that clears it is still written. A lone
    ''' "." writes an empty line. Parenthesised expressions are evaluated, then codes are replaced
    ''' and the text is converted before printing.
    ''' </summary>
    Private Sub FicTxtLine_gosub(ByRef FicTxtLine As String, ByRef FicTxtNum As Short)
        Dim goout As Boolean
        goout = False
        Do
            okagain = True  '  ok de saisie
            saisieDon()
            If xi < 1 Then
                goout = True
            Else
                FicTxtLine = ligne
                If FicTxtLine = "." Then FicTxtLine = ""
                calcul(FicTxtLine)
                PrintLine(FicTxtNum, TPL_ReplaceCode(e_Periph_graph.ecran, cvDosWin(FicTxtLine)))
                If Not okagain Then goout = True
            End If
        Loop Until goout
    End Sub
    'xcmd en entree pour deroulement sans saisie
    Sub xMLcmd(ByRef xcmd As String)
        ' Loops only while a macro is running. At each pass, a nested level first waits for its
        ' next command from the file, and every command except CALL, EXEC and FERME is logged to
        ' history after an empty entry.
        cmd = xcmd

        Do
            If NbNivmac > 0 Then AttenteCmdFic()        'passage ici que si module=ASS
            If Not (cmd = "CALL" Or cmd = "EXEC" Or cmd = "FERME") Then
                Call his("", False) : his(cmd)
            End If

            'Interprétation action
            Select Case module_Renamed
                'cet item est traité dans mlgraph grinit et GRcmd
                Case "INIT" ' commande initiales
            End Select
            If Not macrorun() Then Exit Do
        Loop
    End Sub


    ''' <summary>
    ''' Repeatedly takes the first closing parenthesis and the nearest opening one before it,
    ''' evaluates the text between them and splices the result into l. Innermost groups are
    ''' therefore handled first, from the left. For example, A=(2*(3+1)) becomes A=(2*4) and then
    ''' A=8. The inner text is uppercased before evaluation.
    ''' </summary>
    Sub calcul(ByRef l As String, Optional ByRef NoHis As Boolean = False)
        Dim d As Short
        Dim c As Short
        Dim St As String
        Dim s2 As String
        Dim s3 As Single
        'interprétation des signes de fonction )(
        d = InStr(l, ")")
        Do While d > 0
            c = d
            Do While c > 1 And Mid(l, c, 1) <> "("
                c = c - 1
            Loop
            St = UCase(Mid(l, c + 1, d - c - 1))
            ' Text starting with & is looked up by name through UTI.UTIRechVal instead of being
            ' computed.
            If strleft(St, "&") Then
                s2 = Mid(St, 2)
                UTI.UTIRechVal(s2, s3)
                ' Str puts a leading space before a non-negative number. Here True equals -1, so
                ' the start index becomes 1 - (-1) = 2, which drops the space; for a negative
                ' number it is 1, which keeps the minus sign.
                St = Mid(Str(s3), 1 - (s3 >= 0))
            Else
                'calcul de l'expression dans les parentheses
                CALCUL2(St, NoHis)
            End If
            l = Left(l, c - 1) & St & Mid(l, d + 1)
            d = InStr(l, ")")
        Loop

    End Sub
    ''' <summary>
    ''' Evaluates an expression without parentheses. After code replacement, the line is split into
    ''' numbered slots: vv holds operand names, op holds operators, and x holds values, with j
    ''' counting slots. Named model quantities and node or bar functions are then resolved, trig
    ''' functions are applied, and binary operators are reduced by precedence. The remaining values
    ''' are summed and written back to l.
    ''' </summary>
    Sub CALCUL2(ByRef l As String, Optional ByRef NoHis As Boolean = False)
        Dim i, j, k As Short, t, s2 As String
        Dim x() As Double, lbar As Short, dX, dy As Single
        Dim j1, j2 As Short

        ' 2ème interprétation de l'expression rendu sans parenthèses
        l = TPL_ReplaceCode(e_Periph_graph.ecran, l)
        k = Len(l)  'longueur de la ligne d'expression
        ' An expression cannot produce more slots than it has characters, so its length bounds the
        ' three tables.
        Dim op(k) As String      'table des opérateurs
        ReDim x(k)   'table des valeurs vraies
        Dim vv(k) As String    'table des variables A traiter

        Dim c, n As Short, nn, np As Short

        ' Every token takes its own slot. An operator slot has an empty name and a value of 0.
        j = 1 'pointeur opérateur-variable
        For i = 1 To k    'décomposition de la ligne d'expr en opérateurs et variables
            t = Mid(l, i, 1)
            Select Case t
                Case " "
                Case "*", "/", "^", "\", "=", ">", "<", "#" : op(j) = t : j = j + 1
                ' @ followed by characters up to the next operator is a parameter reference,
                ' resolved later through LectPara.
                Case "@"
                    vv(j) = t
                    Do While i <> k
                        t = Mid(l, i + 1, 1)
                        If InStr("+\/*-^<>=#", t) > 0 Then Exit Do
                        vv(j) = vv(j) & t : i = i + 1
                    Loop
                    j = j + 1
                Case "M"
                    s2 = Mid(l, i, 2)
                    Select Case s2
                        Case "MC" : i = i + 1 : vv(j) = s2 : j = j + 1
                    End Select
                Case "X", "Y", "L", "D", "F", "I"
                    s2 = Mid(l, i, 2)
                    Select Case s2
                        Case "XC", "YC" : i = i + 1 : vv(j) = s2 : j = j + 1
                        Case Else : vv(j) = t : j = j + 1
                    End Select
                Case "A", "C", "R", "S", "T"
                    t = Mid(l, i, 3)
                    Select Case t
                        ' Function names go into op. Other words starting with A, C, R, S or T
                        ' produce no slot unless they are RC.
                        Case "COS", "SIN", "TAN", "RAC", "ABS", "ATN" : i = i + 2 : op(j) = t : j = j + 1
                        Case Else
                            t = Mid(l, i, 2)
                            Select Case t
                                Case "RC" : i = i + 1 : vv(j) = t : j = j + 1  'rayon du cercle de contrainte
                            End Select
                    End Select
                Case "N", "P"
                    t = Mid(l, i, 3)
                    Select Case t
                        Case "NBR", "NCP", "NCN", "NCV", "NCS", "NCR", "NCQ", "NRD", "NSX", "NSY", "NED" : i = i + 2 : vv(j) = t : j = j + 1
                        Case Else
                            t = Mid(l, i, 2)
                            Select Case t
                                Case "NA", "NB", "NC", "NN", "NP", "NX", "PI", "PP", "NR", "NJ" : i = i + 1 : vv(j) = t : j = j + 1
                            End Select
                    End Select
                Case "U"
                    t = Mid(l, i, 2)
                    Select Case t
                        Case "UF", "UL" : i = i + 1 : vv(j) = t : j = j + 1
                    End Select
                ' A number runs until the next operator character. Val turns it into a value after
                ' tokenising.
                Case "0" To "9", "."
                    vv(j) = t
                    Do While i <> k
                        t = Mid(l, i + 1, 1)
                        If InStr("+/\*-^<>=#", t) > 0 Then Exit Do
                        vv(j) = vv(j) & t : i = i + 1
                    Loop
                    j = j + 1
                ' A sign directly followed by a digit or a dot becomes part of the number;
                ' otherwise it is a binary operator. So 3-2 gives two numbers, 3 and -2, which the
                ' final sum adds, while A-B keeps "-" as an operator.
                Case "+", "-"
                    vv(j) = t
                    ' A sign at the very end of the line produces no slot.
                    If i < k Then
                        t = Mid(l, i + 1, 1)
                        If InStr("0123456789.", t) = 0 Then
                            op(j) = vv(j)
                            vv(j) = ""
                        Else
                            Do While i <> k
                                t = Mid(l, i + 1, 1)
                                If InStr("0123456789.", t) = 0 Then Exit Do
                                vv(j) = vv(j) & t : i = i + 1
                            Loop
                        End If
                        j = j + 1
                    End If
            End Select
        Next
        j = j - 1


        For i = 1 To j    'interprétation des variables
            ' Names evaluate to 0 here and are replaced in the passes that follow.
            x(i) = Val(vv(i))
        Next
        For i = 1 To j  'traitement explicite des variables
            t = Left(vv(i), 1)
            Select Case t
                Case "U"
                    Select Case vv(i)
                        Case "UF" : x(i) = uForce
                        Case "UL" : x(i) = uLong_Renamed
                    End Select
                Case "P"
                    Select Case vv(i)
                        Case "PI" : x(i) = 3.14159265358979
                        Case "PP" : x(i) = IIf(sys(20) = 1, PP_str, 0)
                        Case Else : x(i) = 0
                    End Select

                Case "X"
                    ' Clearing the name stops the later X pass from treating XC as a node
                    ' function; YC and RC are cleared the same way.
                    If vv(i) = "XC" Then x(i) = CERCON.center.x : vv(i) = ""
                Case "Y"
                    If vv(i) = "YC" Then x(i) = CERCON.center.y : vv(i) = ""
                Case "R"
                    If vv(i) = "RC" Then x(i) = CERCON.RAYON : vv(i) = ""
                Case "M"
                    Select Case vv(i)
                        Case "MC"
                            ' MC is 0 when sys(20) is 0; otherwise it is 2 or 1 depending on
                            ' ML_CalOptim.
                            If sys(20) = 0 Then x(i) = 0 Else x(i) = IIf(ML_CalOptim, 2, 1)
                    End Select
                Case "N"
                    Select Case vv(i)
                        Case "NCP" : x(i) = NbCasNat(e_CaseType.PERM)      'nb cas de charge de permanente
                        Case "NCN" : x(i) = NbCasNat(e_CaseType.SNOW)      'nb cas de charge d'accumulation neige
                        Case "NCV" : x(i) = NbCasNat(e_CaseType.WIND)      'nb cas de charge de vent
                        Case "NCS" : x(i) = NbCasNat(e_CaseType.EX2)        'nb cas de charge de surcharge
                        Case "NCR" : x(i) = NbCasNat(e_CaseType.PR)        'nb cas de charge de précontrainte
                        Case "NCQ" : x(i) = NbCasNat(e_CaseType.RDM)       'nb cas de charge RDM
                        Case "NRD" : x(i) = NbIDR               ' nb idr réels
                        Case "NED" : x(i) = NbIDE               ' nb idr équivalents
                        Case "NSX" : x(i) = NbCasNom("SX*")     ' nb sx
                        Case "NSY" : x(i) = NbCasNom("SY*")     ' nb sy
                        Case "NJ" : x(i) = NbPtqAtt             'nbnoeupl (nb de noeuds de coupe de MC à grille annexe)
                        Case "NN" : x(i) = NbNoe            'nb de noeuds total
                        Case "NBR" : x(i) = NBarRuin            'nb de barres ruinées
                        Case "NB" : x(i) = Nb               'nb de barres ruinables
                        Case "NC" : x(i) = nbcas            'nb de cas de charge
                        Case "NX" : x(i) = nbcmb            'nb combinaisons spécif(y compris combi spec)
                        Case "NP" : x(i) = nef              'nb Paires d'efforts
                        Case "NA" : x(i) = nbreappui()      'nb réations d'appui
                        Case "NR" : x(i) = nbPNT            'nb Points de Ruine
                        Case Else : x(i) = 0
                    End Select
                    ' N names are cleared so that later passes handle them as plain values.
                    vv(i) = ""
                ' The next slot is a bar number. A negative number -g selects the first bar with
                ' ngr = g and cod < 20; if none matches, lbar ends past Nb and the result stays 0.
                ' The result is izz * 1e8, computed only when sys(20) is 0.
                Case "I"
                    x(i) = 0
                    If sys(20) = 0 Then
                        lbar = x(i + 1)
                        If lbar < 0 Then
                            c = -lbar
                            For lbar = 1 To Nb
                                If c = ngr(lbar) And cod(lbar) < 20 Then Exit For
                            Next
                        End If
                        If 0 < lbar And lbar <= Nb Then x(i) = izz(lbar) * 100000000.0
                    End If
                    i = i + 1
                ' Reads jzz(lbar,1) for D and jzz(lbar,2) for F, the same entries calcul2Lbar uses
                ' as bar end nodes; a bar outside 1 to Nb gives 0.
                Case "D", "F"  'déplacmt ou effort barre
                    lbar = x(i + 1) : x(i) = 0
                    If 0 < lbar And lbar <= Nb Then
                        If t = "D" Then x(i) = jzz(lbar, 1) Else x(i) = jzz(lbar, 2)
                    End If
                    i = i + 1
                Case "@"
                    x(i) = LectPara(Val(Mid(vv(i), 2)), "")
            End Select
        Next

        ' X, Y and L run in a second pass, so an argument computed in the first pass, such as L@3
        ' or XNN, already has its value.
        For i = 1 To j
            t = Left(vv(i), 1)
            Select Case t
                Case "X", "Y"
                    n = x(i + 1)
                    ' A node number outside 1 to NbNoe gives 0.
                    If n < 1 Or n > NbNoe Then
                        x(i) = 0
                    Else
                        If t = "X" Then x(i) = xzz(n) Else x(i) = yzz(n)
                    End If
                    i = i + 1
                Case "L" 'valeur longueur prédéfinie
                    n = x(i + 1) : x(i) = 0
                    ' A negative n from -1 to -998 sums the lengths of every bar in group -n, -999
                    ' sums all bars, and 1 to Nb gives the length of that one bar. Any other value
                    ' gives 0.
                    Select Case n
                        Case -999 To -1     'matricules groupes
                            For lbar = 1 To Nb
                                If n = -999 Or n = -ngr(lbar) Then
                                    calcul2Lbar(i, x, j1, j2, lbar, dX, dy)
                                End If
                            Next
                        Case 1 To Nb
                            lbar = n
                            calcul2Lbar(i, x, j1, j2, lbar, dX, dy)
                    End Select
                    i = i + 1
            End Select
        Next



        'retrait de la premiere des fonctions non arithmétiques
        For i = 1 To j
            ' After each function, depile drops the argument slot and keeps the function's value
            ' in slot i.
            If vv(i) > "" And InStr("DFI", Left(vv(i), 1)) > 0 Then depile(vv, op, i, n, j, x)
        Next
        For i = 1 To j
            If vv(i) > "" And InStr("XYL", Left(vv(i), 1)) > 0 Then depile(vv, op, i, n, j, x)
        Next

        For i = 1 To j            'fonctions trigo,abs...
            t = op(i)
            Select Case t
                ' Angles are in degrees, so SIN 30 gives 0.5, and ATN returns degrees.
                Case "SIN" : x(i) = Math.Sin(x(i + 1) / 180 * 3.14159265358979) : depile(vv, op, i, n, j, x)
                Case "COS" : x(i) = Math.Cos(x(i + 1) / 180 * 3.14159265358979) : depile(vv, op, i, n, j, x)
                Case "TAN" : x(i) = Math.Tan(x(i + 1) / 180 * 3.14159265358979) : depile(vv, op, i, n, j, x)
                Case "ATN" : x(i) = Math.Atan(x(i + 1)) * 180 / 3.14159265358979 : depile(vv, op, i, n, j, x)
                Case "RAC" : x(i) = Math.Sqrt(x(i + 1)) : depile(vv, op, i, n, j, x)
                Case "ABS" : x(i) = Math.Abs(x(i + 1)) : depile(vv, op, i, n, j, x)
            End Select
        Next

        'retrait de la derniére des fonctions artihmétiques(classement par niveau)
        For nn = 1 To 4
            ' Each precedence level is repeated until a full scan makes no reduction. The levels
            ' are ^, then * / \, then + -, then the comparisons.
            Do
                np = 0
                ' An operator sits in slot i+1 between operands i and i+2; the result goes into
                ' slot i, and depile2 removes the two slots after it.
                For i = 1 To j - 2
                    s2 = op(i + 1)
                    Select Case nn
                        Case 1
                            If s2 = "^" Then x(i) = x(i) ^ x(i + 2) : depile2(np, vv, op, i, n, j, x)
                        Case 2
                            Select Case s2
                                Case "*" : x(i) = x(i) * x(i + 2) : depile2(np, vv, op, i, n, j, x)
                                ' Dividing by zero yields 0 instead of an error. The \ operator
                                ' divides the rounded operands as whole numbers, so 7\2 gives 3.
                                Case "/" : If x(i + 2) = 0 Then x(i) = 0 Else x(i) = x(i) / x(i + 2)
                                    depile2(np, vv, op, i, n, j, x)
                                Case "\" : If x(i + 2) = 0 Then x(i) = 0 Else x(i) = CLng(x(i)) \ CLng(x(i + 2))
                                    depile2(np, vv, op, i, n, j, x)
                            End Select
                        Case 3
                            Select Case s2
                                Case "+" : x(i) = x(i) + x(i + 2) : depile2(np, vv, op, i, n, j, x)
                                Case "-" : x(i) = x(i) - x(i + 2) : depile2(np, vv, op, i, n, j, x)
                            End Select
                        Case 4
                            Select Case s2
                                ' Comparisons yield 1 for true and 0 for false; # means not equal.
                                Case "#" : If x(i) <> x(i + 2) Then x(i) = 1 Else x(i) = 0
                                    depile2(np, vv, op, i, n, j, x)
                                Case "=" : If x(i) = x(i + 2) Then x(i) = 1 Else x(i) = 0
                                    depile2(np, vv, op, i, n, j, x)
                                Case "<" : If x(i) < x(i + 2) Then x(i) = 1 Else x(i) = 0
                                    depile2(np, vv, op, i, n, j, x)
                                Case ">" : If x(i) > x(i + 2) Then x(i) = 1 Else x(i) = 0
                                    depile2(np, vv, op, i, n, j, x)
                            End Select
                    End Select
                    ' The slots have shifted, so the same position is checked again. This makes
                    ' operators left-associative: 2^3^2 gives 8, then 8^2 = 64.
                    If np Then i = i - 1 : np = 0
                Next
            Loop Until Not np
        Next

        Dim r As Double
        ' Numbers that absorbed their sign remain as separate slots and are added here. For
        ' example, 2*3-1 gives slots 2, *, 3, -1; the product makes slots 6, -1, and the sum is 5.
        For i = 1 To j    'accumulation
            r = r + x(i)
        Next
        If Ass_Trace_ExprNum And Not NoHis Then PrintLine(nuHIS, "' (" & l & ")=" & r)
        ' Values below 1 in magnitude are rounded to 7 decimals: 0.123456789 times 1e7 rounds to
        ' 1234568, which gives 0.1234568.
        If Math.Abs(r) < 1 Then
            l = CInt(r * 10 ^ 7) / 10 ^ 7
        Else
            l = CStr(r)
        End If
        ' CStr formats with the current culture, so the decimal separator is normalised before the
        ' text goes back to the caller.
        RemplaceComma(l)
    End Sub
    ''' <summary>
    ''' Removes an operator slot and its right operand, and sets the flag that makes the caller scan
    ''' the same position again.
    ''' </summary>
    Private Sub depile2(ByRef change As Boolean, ByRef vv() As String, ByRef op() As String, ByRef i As Short, ByRef ii As Short, ByRef j As Short, ByRef x() As Double)
        change = True
        depile(vv, op, i, ii, j, x)
        depile(vv, op, i, ii, j, x)
    End Sub
    ''' <summary>
    ''' Keeps x(i), clears the name and operator of slot i, and drops slot i+1 by shifting every
    ''' later slot down one place; j decreases by 1. ii is the loop counter and returns changed, so
    ''' callers pass a scratch variable.
    ''' </summary>
    Private Sub depile(ByRef vv() As String, ByRef op() As String, ByRef i As Short, ByRef ii As Short, ByRef j As Short, ByRef x() As Double)
        vv(i) = "" : op(i) = ""
        For ii = i + 2 To j
            op(ii - 1) = op(ii) : vv(ii - 1) = vv(ii) : x(ii - 1) = x(ii)
        Next ii
        j = j - 1
    End Sub
    ''' <summary>
    ''' Adds the straight-line length between the bar's two end nodes to x(i), so repeated calls for
    ''' a group sum the lengths. For example, nodes at (0,0) and (3,4) add 5. A bar without two
    ''' positive end nodes adds nothing.
    ''' </summary>
    Sub calcul2Lbar(ByRef i As Short, ByRef x() As Double, ByRef j1 As Short, ByRef j2 As Short, ByRef bar As Short, ByRef dX As Single, ByRef dy As Single)
        j1 = jzz(bar, 1) : j2 = jzz(bar, 2) ' noeuds extremité barre
        If j1 > 0 And j2 > 0 Then
            dX = xzz(j2) - xzz(j1) : dy = yzz(j2) - yzz(j1)
            x(i) = x(i) + Math.Sqrt(dX * dX + dy * dy)
        End If
    End Sub

    ''' <summary>
    ''' Counts load cases whose name matches the wildcard pattern according to CompJoker; the count
    ''' starts from the function's default of 0.
    ''' </summary>
    Function NbCasNom(ByRef nom As String) As Short
        '=nombre de cas de charge dont le nom vérifie <nom>
        Dim i As Short

        For i = 1 To nbcas
            If CompJoker(nom, ncas(i)) Then NbCasNom = NbCasNom + 1
        Next
    End Function
    ''' <summary>
    ''' Counts load cases whose nature equals the given type.
    ''' </summary>
    Function NbCasNat(ByRef NatureCas As e_CaseType) As Short
        '=nombre de cas de charge dont la nature est N
        Dim i As Short

        For i = 1 To nbcas
            If nat(i) = NatureCas Then NbCasNat = NbCasNat + 1
        Next
    End Function

    ''' <summary>
    ''' Updates each argument in place. One containing "(" is evaluated by calcul, and one starting
    ''' with @ is replaced by the parameter's value and text; both steps can apply to the same
    ''' argument, in that order. The text, number and single views are all refreshed together.
    ''' </summary>
    Sub CalculExpression()
        Dim i, j As Short, l As String
        l = ""           'expression
        For i = 1 To xi
            j = InStr(xac(i), "(")
            If j > 0 Then
                l = xac(i)
                calcul(l)
                xac(i) = l
                xad(i) = Val(l)
                xas(i) = xad(i)
                ' xai is only updated when the value fits in a Short (up to 32767); otherwise it
                ' keeps its previous content.
                If Math.Abs(xad(i)) <= 32767 Then xai(i) = xad(i)
            End If
            If strleft(xac(i), "@") Then
                j = Val(Mid(xac(i), 2))
                If j > 0 Then
                    xad(i) = LectPara(j, l)
                    xas(i) = xad(i)
                    xac(i) = l
                    If Math.Abs(xad(i)) <= 32767 Then xai(i) = xad(i)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Lists every parameter that has both a value and a label in PARA_ED.MLT under dtrv, then
    ''' shows it in EDITION. The values come through LectPara, so for numbers 901 to 999 they are
    ''' taken from the current nesting level's block, while the labels come from the unshifted
    ''' records.
    ''' </summary>
    Sub ParaConsulter()
        Dim c As Short, f As String, p As String, par As Tpara, fo As String, valpara As Double, i As Short
        p = "" : i = FreeFile()
        NomFicEdit = dtrv & "PARA_ED.MLT"
        FileOpen(i, NomFicEdit, OpenMode.Output)
        PrintLine(i, "NuPara ValPara     Libellé paramètre")
        fo = "###    \         \ &"
        For c = 1 To LOF(NuFicPara) / Len(par)
            valpara = LectPara(c, p)
            p = Trim(p)
            If p > "" Then
                f = Trim(LectParaLib(c))
                If f > "" Then v(1) = c : s(2) = p : s(3) = cvDosWin(f) : PrintLine(i, usin(fo))
            End If
        Next
        FileClose(i)
        EDITION.ShowDialog()
    End Sub
End Module
