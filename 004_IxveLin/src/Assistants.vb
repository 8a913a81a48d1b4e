' Runs assistant command files, nested up to MAXNIVMAC levels deep, and records new ones. It also
' builds the assistant, parameter and application menus. NbNivmac is the current depth: index n of
' NuFicMac and NomMac holds the open file number and path of level n. ouvreExecMac pushes a level,
' AttenteCmdFic reads commands from the top level, and FermExecNiv pops it. Slot 0 of NomMac holds
' the recording file name, and nuENREG is its file number while a recording is open.
Option Explicit On
Partial Module Assistants
    Public Ass_Trace_Sub As Short
    Public Ass_Trace_ExprNum As Short
    Public nuENREG As Short
    Public Const MAXNIVMAC As Short = 6
    ''' <summary>
    ''' Indices 0 to MAXNIVMAC: slot 0 holds the recording file and slots 1 to 6 hold execution
    ''' levels.
    ''' </summary>
    Public NomMac(MAXNIVMAC) As String
    Public NuFicMac(MAXNIVMAC) As Short
    Public NbNivmac As Short
    Public Ass_Aff_NuPara As Short
    ''' <summary>
    ''' Chains to another assistant. Inside an assistant it reads the target name, closes the
    ''' current level and opens the target at the same depth, so the stack does not grow. At depth 0
    ''' it opens xac(1) directly.
    ''' </summary>
    Public Sub cmdCHAIN()
        If NbNivmac <> 0 Then
            xaX = 1
            saisieDon(False)
            ' If no field was entered, the current level stays open and nothing is chained.
            If xi < 1 Then Exit Sub
            Call PrintLine(nuHIS, "' fin exécution niveau:" & NbNivmac & ":" & NomMac(NbNivmac))
            FileClose(NuFicMac(NbNivmac))
            NbNivmac = NbNivmac - 1
        End If
        ouvreExecMac(xac(1))
    End Sub

    Public Sub Ini_MnuPara()
        Dim ii As Short, caption As String, cmd As String
        caption = "Libellés" : cmd = "LIBPARA" : Call Aj_MnuPara(ii, caption, cmd)
        ' The variable names are swapped in this call, but the arguments are positional. The menu
        ' text is therefore the "#-442#" string and the command is PARA_AJ_FLAG, like every other
        ' entry.
        cmd = "#-442# options de saisie" : caption = "PARA_AJ_FLAG" : Call Aj_MnuPara(ii, cmd, caption)

        caption = "-" : cmd = "" : Call Aj_MnuPara(ii, caption, cmd)
        caption = "Saisie de valeurs" : cmd = "SAIPARA" : Call Aj_MnuPara(ii, caption, cmd)
        caption = "Saisie de profilés" : cmd = "SAIPROF" : Call Aj_MnuPara(ii, caption, cmd)

        caption = "-" : cmd = "" : Call Aj_MnuPara(ii, caption, cmd)
        caption = "Init avec valeurs" : cmd = "INIPARA" : Call Aj_MnuPara(ii, caption, cmd)
        caption = "Init avec profilés de barres" : cmd = "PRFPARA" : Call Aj_MnuPara(ii, caption, cmd)
        caption = "Init avec propriétés d'objets" : cmd = "PROPTAB_PARA" : Call Aj_MnuPara(ii, caption, cmd)
        caption = "Init avec propriétés de projet" : cmd = "VPRJ_PARA" : Call Aj_MnuPara(ii, caption, cmd)

        caption = "-" : cmd = "" : Call Aj_MnuPara(ii, caption, cmd)
        caption = "Init avec maximum d'une liste" : cmd = "PARA_MAX" : Call Aj_MnuPara(ii, caption, cmd)
        caption = "Init avec minimum d'une liste" : cmd = "PARA_MIN" : Call Aj_MnuPara(ii, caption, cmd)
        caption = "Init avec maximum absolu d'une liste" : cmd = "PARA_MAXABS" : Call Aj_MnuPara(ii, caption, cmd)

        caption = "-" : cmd = "" : Call Aj_MnuPara(ii, caption, cmd)
        caption = "Vider variables (assistants)" : cmd = "RESET_FIC_PARA" : Call Aj_MnuPara(ii, caption, cmd)

        caption = "-" : cmd = "" : Call Aj_MnuPara(ii, caption, cmd)
        caption = "Aide sur le développement d'assistants" : cmd = "DEV.HLP" : Call Aj_MnuPara(ii, caption, cmd)
    End Sub

    ''' <summary>
    ''' Indexes must match the order in Ini_MnuASS: item 3 is the ask/no-ask toggle and items 7 to
    ''' 10 are the four recorder entries.
    ''' </summary>
    Public Sub refreshMnuASS()
        Dim nenreg As Boolean, ien As Short
        With MainForm.mnuMACmaxi
            nenreg = (nuENREG > 0)
            If .DropDownItems.Count < 3 Then Exit Sub
            With .DropDownItems(3)
                ' The toggle shows and triggers the opposite of the current NoAskPara state.
                If NoAskPara Then
                    .Text = msgout(-1014, "", "", "")
                    .Tag = "ASK.PARA"
                Else
                    .Text = msgout(-1013, "", "", "")
                    .Tag = "NO_ASK.PARA"
                End If
            End With
            ien = 7
            With .DropDownItems
                If ien >= .Count Then Exit Sub
                ' While recording (nuENREG > 0), the start and append entries are disabled and the
                ' stop entries enabled. With no recording it is the reverse.
                .Item(ien).Enabled = Not (nenreg) ' Début assistant enregistreur
                .Item(ien + 1).Enabled = Not (nenreg)  ' Ajouter assistant enregistreur
                .Item(ien + 2).Enabled = (nenreg) 'fin
                .Item(ien + 3).Enabled = (nenreg) 'Arrêter et Editer le fichier
            End With
        End With
    End Sub

    ''' <summary>
    ''' Pops one execution level and does nothing at depth 0.
    ''' </summary>
    Public Sub FermExecNiv()
        If NbNivmac > 0 Then
            his("' fin exécution niveau: " & NbNivmac, False, False)
            FileClose(NuFicMac(NbNivmac))
            NbNivmac = NbNivmac - 1
        End If
    End Sub

    ''' <summary>
    ''' Returns the next non-empty command from the deepest open assistant in the global cmd. At the
    ''' end of a file it pops that level and continues reading from the parent level. When the last
    ''' level closes, it sets xi = -1 and cmd to empty to tell the caller no file commands remain.
    ''' </summary>
    Public Sub AttenteCmdFic()
        While NbNivmac > 0
            If EOF(NuFicMac(NbNivmac)) Then
                FermExecNiv()
                If NbNivmac = 0 Then
                    xi = -1
                    cmd = ""
                    Exit While
                End If
                Continue While
            End If
            Dim cmdLu As String : cmdLu = LineInput(NuFicMac(NbNivmac))
            remplace(cmdLu, vbTab, " ", -1)
            remplace(cmdLu, vbNullChar, " ", -1)
            ' A line whose first character sorts above "~" is treated as empty and skipped.
            If Left(cmdLu, 1) > "~" Then cmdLu = ""
            cmd = RTrim(LTrim(UCase(EnlevRem(cmdLu))))
            ' A line such as "@12" is replaced by the command that LectPara reads for parameter
            ' 12. Zero or non-numeric values leave cmd unchanged.
            If StrLeft(cmd, "@", False) Then
                Dim nuPARa As Short : nuPARa = Val(Mid(cmd, 2))
                If nuPARa > 0 Then Call LectPara(nuPARa, cmd)
            End If
            If cmd > "" Then Exit Sub
        End While
    End Sub
    ''' <summary>
    ''' Starts recording to a new file, or to an existing one when ajout is True. Only one recording
    ''' may be open at a time.
    ''' </summary>
    Public Sub cmdenregmac(Optional ByRef ajout As Boolean = False)
        Dim m As String, f As String, t As String
        If nuENREG > 0 Then
            affmsg(-85, "", "", "", "")
            Exit Sub
        End If
        If ajout Then
            m = "#-625#|*." & rac & "M"
            t = rac & "M"
            f = Main_ShowOpen(m, t, "#-624# #-442#", dSTANDARD, "", "", False, False)
        Else
            m = ""
            t = "#-625#|*." & rac & "M"
            f = rac & "M"
            f = Main_ShowSave(m, t, f, "#-624# #-410#", dSTANDARD)
        End If
        If f > "" Then
            affmsg(-86, f, "", "", "")
            nuENREG = FreeFile()
            ' Append keeps the commands already in the file. Output truncates the file. Both write
            ' a new header.
            If ajout Then
                FileOpen(nuENREG, f, OpenMode.Append, OpenAccess.Default, OpenShare.Default, -1)
            Else
                FileOpen(nuENREG, f, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
            End If
            Call WIZARD_WriteHeader(nuENREG)
            NomMac(0) = f
        End If
    End Sub

    Public Sub WIZARD_WriteHeader(ByRef nu As Short)
        PrintLine(nu, "'" & Prog & " " & vers & " (c) WELVIDEX")
        PrintLine(nu, "")
        PrintLine(nu, "VERSION")
        PrintLine(nu, vers & "." & Revi)
        PrintLine(nu, "")
    End Sub

    ''' <summary>
    ''' Conditional execution: field 1 is the condition, field 2 the assistant and fields 3 onward
    ''' its arguments. It runs only when xai(1) is nonzero and at least one field was read.
    ''' </summary>
    Public Sub cmb_EXEC_SI()
        nucmd = 0
        inisaisie()
        xaX = 1000
        saisieDon(False)
        If xai(1) <> 0 And xi > 0 Then
            If NbNivmac = MAXNIVMAC Then
                affmsg(-88, "", "", "", "")
                Exit Sub
            End If
            Dim ii As Short, iiP As Short
            For ii = 3 To xi
                ' Arguments of the level about to open go to parameters 900 + (level+1)*100 + 1
                ' onward. For example, from depth 0, ii = 3 gives 900 + 100 + 1 = 1001.
                iiP = 900 + (NbNivmac + 1) * 100 + ii - 2
                Call EcritParaVal(iiP, xac(ii))
            Next
            ouvreExecMac(xac(2))
        End If

    End Sub

    ''' <summary>
    ''' Asks for an assistant name followed by arguments, stores the arguments as parameters of the
    ''' next level, and opens the assistant. The depth limit is checked before any input.
    ''' </summary>
    Public Sub cmdexecmac(Optional ByRef Path As String = "")
        If NbNivmac = MAXNIVMAC Then
            affmsg(-88, "", "", "", "")
            Exit Sub
        End If
        nucmd = 0
        inisaisie()
        xaX = 1000
        Dim ii As Short, iiP As Short
        saisieDon(False)
        If xi > 0 Then
            For ii = 2 To xi
                ' Same numbering as cmb_EXEC_SI, shifted because the arguments start at field 2.
                ' From depth 1, ii = 2 gives 900 + 200 + 1 = 1101.
                iiP = 900 + (NbNivmac + 1) * 100 + ii - 1
                Call EcritParaVal(iiP, xac(ii))
            Next
            ' An asterisk in the name stands for a space.
            ouvreExecMac(Replace(xac(1), "*", " ", 1, -1, CompareMethod.Binary), Path)
        End If
    End Sub
    ''' <summary>
    ''' Reopens the parameter store as a random-access file whose record length is the size of one
    ''' Tpara record.
    ''' </summary>
    Public Sub OpenFicPara()
        Dim Tpara0 As Tpara
        CloseF(NuFicPara)
        NuFicPara = FreeFile()
        FileClose(NuFicPara)
        FileOpen(NuFicPara, dtrv & "PARAM." & rac & "T", OpenMode.Random, OpenAccess.Default, OpenShare.Default, Len(Tpara0))
    End Sub

    ''' <summary>
    ''' Deleting the file before reopening leaves an empty parameter store.
    ''' </summary>
    Public Sub ResetFicPara()
        CloseF(NuFicPara)
        Kill(dtrv & "PARAM." & rac & "T")
        Call OpenFicPara()
    End Sub
    ''' <summary>
    ''' Resolves the name, then pushes a new execution level. The extension is appended when the
    ''' last four characters contain no dot, and Path (by default dprg) is prepended when the name
    ''' has neither a colon nor a backslash. For example, "CALC" becomes dprg &amp; "CALC." &amp;
    ''' rac &amp; "M".
    ''' </summary>
    Public Sub ouvreExecMac(ByVal tnt As String, Optional ByVal Path As String = "", Optional ByVal NoSave_MnuDer As Boolean = False)

        If Path = "" Then Path = dprg
        If InStr(Right(tnt, 4), ".") = 0 Then
            tnt = tnt & "." & rac & "M"
        End If
        If InStr(tnt, ":") = 0 And InStr(tnt, "\") = 0 Then
            tnt = Path & tnt
        End If
        If Dir(tnt) > "" Then
            ' The autosave runs only when the outermost assistant starts, not for nested ones.
            If NbNivmac = 0 Then
                autosav("Exécution assistant " & tnt, "", "", "")
            End If
            NbNivmac = NbNivmac + 1
            affmsg(-89, tnt, NbNivmac, "", "")
            Call PrintLine(nuHIS, "' début exécution niveau:" & NbNivmac & ":" & tnt)
            ' Argument tracing runs only when Ass_Trace_ExprNum is nonzero and more than one field
            ' was entered. It labels the arguments from @901 upward.
            If xi > 1 And Ass_Trace_ExprNum Then
                Dim ii As Short
                Call Print(nuHIS, "' arguments:")
                For ii = 2 To xi
                    Call Print(nuHIS, " @" & (900 + ii - 1) & "=" & xac(ii))
                Next
                Call PrintLine(nuHIS, "")
            End If
            NuFicMac(NbNivmac) = FreeFile()
            FileOpen(NuFicMac(NbNivmac), tnt, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

            NomMac(NbNivmac) = tnt
            If Not NoSave_MnuDer Then
                ' Only a top-level file with the standard extension is added to the recent list,
                ' and only when MnuDer_FicAss is set.
                If (NbNivmac = 1 And UCase(Right(tnt, 4)) = "." & rac & "M") And (MnuDer_FicAss) Then
                    saveder(tnt)
                End If
            End If
        Else
            ' A missing file leaves the depth unchanged.
            affmsg(-19, tnt, "", "", "")
        End If
    End Sub

    Public Sub Ini_MnuASS()
        Dim ii As Short, caption As String, cmd As String
        caption = "#-690# #-686#" : cmd = "EXEC" : Call Aj_MnuASS(ii, caption, cmd)
        caption = "#-690# un sous-assistant Welvidex" : cmd = "EXEC.MSM" : Call Aj_MnuASS(ii, caption, cmd)
        caption = "#-690# #-687#" : cmd = "EXEC_STD" : Call Aj_MnuASS(ii, caption, cmd)
        ' The numeric code is stored as its text form in caption.
        caption = -1013 : cmd = "NO_ASK.PARA" : Call Aj_MnuASS(ii, caption, cmd)
        caption = "-" : cmd = "" : Call Aj_MnuASS(ii, caption, cmd)
        caption = -708 : cmd = "EXE_BATCH" : Call Aj_MnuASS(ii, caption, cmd)

        '--- Assistant enregistreur
        caption = "-" : cmd = "" : Call Aj_MnuASS(ii, caption, cmd)
        caption = -498 : cmd = "ENREG" : Call Aj_MnuASS(ii, caption, cmd) 'Début assistant enregistreur
        caption = "#-442# #-498#" : cmd = "AJ_ENREG" : Call Aj_MnuASS(ii, caption, cmd) 'Ajouter assistant enregistreur
        caption = -691 : cmd = "FERME" : Call Aj_MnuASS(ii, caption, cmd)
        caption = "#-691# && #-544#" : cmd = "FERME_EDITER" : Call Aj_MnuASS(ii, caption, cmd)

    End Sub
    ''' <summary>
    ''' Each Aj_ helper adds an item at position i and then increments i, so successive calls
    ''' starting from an unset Short fill positions 0, 1, 2 and so on.
    ''' </summary>
    Private Sub Aj_MnuAPPLIC(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "")
        With MainForm
            createMenuItems(.mnuApplications, i, caption, COMMANDE, 0)
        End With
        i = i + 1
    End Sub

    Private Sub Aj_MnuPara(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "")
        With MainForm
            createMenuItems(.mnuParam, i, caption, COMMANDE, 0)
        End With
        i = i + 1
    End Sub

    Private Sub Aj_MnuASS(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "")
        With MainForm
            createMenuItems(.mnuMACmaxi, i, caption, COMMANDE, 0)
        End With
        i = i + 1
    End Sub

    Public Sub Ini_MnuAPPLIC()
        Dim ii As Short, caption As String, cmd As String
        caption = "#-497# #-721#" : cmd = "OUVRE.APPLIC" : Call Aj_MnuAPPLIC(ii, caption, cmd)
        caption = "#-497# #-722#" : cmd = "OUVRE.APPLIC_STD" : Call Aj_MnuAPPLIC(ii, caption, cmd)
        caption = "Créer 1 application" : cmd = "CREA.APPLIC" : Call Aj_MnuAPPLIC(ii, caption, cmd)
    End Sub
End Module
