' Runs one command string from this form's menus and toolbar against the joint drawing. xcmd logs
' the command and stores it for the repeat button. Prefix commands (S1_MODE., SEQ.TRACAGE,
' DEV.SEQDRAW=) are handled first and then clear the string. A Select Case then opens dialogs,
' masks or shows joints by type, group, calculation state, bolt diameter or bolt class, or writes
' the calculation note as RTF or text. Dialogs exchange values through shared globals such as
' ML_val, ML_str, ML_retour and retourUTI. Unless a branch exits early, the tail refreshes the
' zoom and repeat icons and the sequence-drawing menu check marks.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.IO.Directory

Partial Friend Class BL_UTI2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' c is ByRef, so when a prefix command is consumed the caller's string is also left empty.
    ''' </summary>
    Private Sub xcmd(ByRef c As String)
        Dim xai10 As Short
        Dim pj6 As Single
        Dim xai As Short
        Dim br As String
        Dim k As Short
        Dim fd As Short
        Dim f As Short
        Dim h As Short
        Dim w As Short
        Dim u, uurtf As RTFENGINECOMLib.GrRtfDocumentEngine
        Dim pab As COMMUN.e_JType
        Dim i_tmp() As Integer

        ' s starts empty, so an S1 mode with no matching case passes an empty message to MsgNum.
        Dim s As String = ""
        Dim cr As String = "CMD " & c
        Dim l As String
        ' Every command is logged with the "CMD " prefix before anything runs, including commands
        ' that later close the form.
        his(cr, False, False)
        ' UNDO and REDO are not stored, so CTRL+Y replays the last real command rather than an
        ' undo step.
        If c <> "UNDO" And c <> "REDO" Then
            repeatCMDuti = c
            ToolTip1.SetToolTip(imgREPEAT, msgout(-873, "", "", "") & " (CTRL+Y) : " & c)
        End If
        ' S1 modes only set the click mode and show the matching instruction; the action itself
        ' happens on later clicks on the drawing.
        If wStrLeft(c, "S1_MODE.") Then
            S1mode = Val(c)
            Select Case S1mode
                Case e_S1mode.S1_ATT_MasquerTYP : s = "Cliquez sur une attache pour masquer son type"
                Case e_S1mode.S1_ATT_MasquerGRP : s = "Cliquez sur une attache pour masquer son groupe"
                Case e_S1mode.S1_ATT_MasquerDIA : s = "Cliquez sur une attache pour masquer son diamètre de boulons"
                Case e_S1mode.S1_ATT_MasquerCLS : s = "Cliquez sur une attache pour masquer sa qualité de boulons"
                Case e_S1mode.S1_ATT_Masquer : s = "Cliquez sur les attaches à masquer"
                Case e_S1mode.S1_ATT_IsolerTYP : s = "Cliquez sur une attache pour isoler son type"
                Case e_S1mode.S1_ATT_IsolerGRP : s = "Cliquez sur une attache pour isoler son groupe"
                Case e_S1mode.S1_ATT_IsolerDIA : s = "Cliquez sur une attache pour isoler son diamètre de boulons"
                Case e_S1mode.S1_ATT_IsolerCLS : s = "Cliquez sur une attache pour isoler sa qualité de boulons"
                Case e_S1mode.S1_ATT_Vider : s = "Cliquez sur une attache pour la vider"
                Case e_S1mode.S1_ATT_Vider_GRP : s = "Cliquez sur une attache pour vider toutes les attaches de son groupe"
                Case e_S1mode.S1_ATT_Vider_TYP : s = "Cliquez sur une attache pour vider toutes les attaches de son type"
                Case e_S1mode.S1_ATT_Copier : s = "cliquez sur l'attache à copier puis sur des attaches de même type"
                Case e_S1mode.S1_ATT_Copier_GRP : s = "cliquez sur l'attache à copier puis sur des attaches de même type"
                Case e_S1mode.S1_ATT_Copier_TYP : s = "cliquez sur l'attache à copier sur toutes les attaches de ce type"
            End Select
            Aff_S1msg(MsgNum(s, False))
            ' Clearing c keeps the Select Case below from running any named command for this
            ' input.
            c = ""
        Else
            '------------------------------------------------------------
            If StrLeft(c, "SEQ.TRACAGE", False) Then
                ' Sequence drawing uses the device currently held in SeqDraw_device, which
                ' DEV.SEQDRAW= commands change.
                SEQDRAW_Exec(c, SeqDraw_device)
                c = ""
            ElseIf wStrLeft(c, "DEV.SEQDRAW=") Then
                ' A new device takes effect in the check marks refreshed at the end of this
                ' method.
                SeqDraw_GetDevice(c)
                c = ""
            End If
            '------------------------------------------------------------
        End If
        ' A fresh RTF engine is created on every call; only the NOTE branch writes through it.
        u = New RTFENGINECOMLib.GrRtfDocumentEngine
        Select Case c
            Case "PTQ.COPY"
                ' Clearing first leaves only the drawing's background image on the clipboard.
                My.Computer.Clipboard.Clear()
                My.Computer.Clipboard.SetImage(Pic.BackgroundImage)
            Case "TAB_PEN"
                MX_tab_Pen.ShowDialog()
            Case "TAB_FNT"
                MX_tab_Fnt.ShowDialog()
            Case "SENDTO"
                UTI_SendAnEmail()
            Case "SEQNOTE"
                SEQNOTE_Exec()
            Case "OPT.SEQNOTE", "OPT.SEQDRAW"
                BL_UTI_SEQ.ShowDialog()
            Case "ENVIRON"
                ENVIRONT.ShowDialog()
            Case "BL_UTI_FICDEF"
                BL_UTI_FICDEF.ShowDialog()
            Case "TRACER.ATT"
                BL_GRAPH.MLgraph(e_Periph_graph.impr, "")
            Case "AFF_VAL_ATT"
                ' During a macro run the table name comes from the macro rather than from an open
                ' dialog, and it is logged so the run shows which file was used.
                If macrorun() Then
                    br = MacroSaisieNomFic("")
                Else
                    s = "BLTAB_ATP"
                    br = Main_ShowOpen("#-389#|*." & s, s, "Tables", "", "" & dSTANDARD, "", False, False)
                End If
                ' Any non-empty string compares greater than "", so this proceeds only when a name
                ' was obtained.
                If br > "" Then
                    If macrorun() Then
                        his(br, False, False)
                    End If
                    ' The flag and name are set before loading, then saved with ATP_WCfgTab, then
                    ' the drawing is redrawn to show the table values.
                    ATP_AffTAB = True
                    ATP_AffTAB_Nom = br
                    ATP_AffTAB_Charger()
                    ATP_WCfgTab()
                    redess()
                End If
            Case "SUP_AFF_VAL_ATT"
                ' Undoes AFF_VAL_ATT in the same order: clear the flag and name, save the
                ' configuration, redraw.
                ATP_AffTAB = False
                ATP_AffTAB_Nom = ""
                ATP_WCfgTab()
                redess()
            Case "EXEC", "OUVR"
                ' The joint last clicked is already read (Extrait_Att); closing hands it to the main window.
                If retourUTI > 0 Then Close() : Exit Sub
            Case "REDESS"
                redess()
            Case "AFF_ATT.PREM"
                AFF_ATT_PREM()
            Case "AFF_ATT.GRP" : chg_ATTmsk_grp(False)
            Case "AFF_ATT.NOGRP" : chg_ATTmsk_nogrp(False)
            Case "MSK_ATT.GRP" : chg_ATTmsk_grp(True)
            Case "MSK_ATT.NOGRP" : chg_ATTmsk_nogrp(True)
            Case "AFF.ATT_AUTO" : chg_ATTaff_Origine(True)
            Case "AFF.ATT_PERSO" : chg_ATTaff_Origine(False)
            Case "MSK.ATT_AUTO" : chg_ATTmsk_Origine(True)
            Case "MSK.ATT_PERSO" : chg_ATTmsk_Origine(False)
            Case "AFFQUE_ATT.AUTO" : chg_ATTaffque_Origine(True)
            Case "AFFQUE_ATT.PERSO" : chg_ATTaffque_Origine(False)
            Case "AFF_INVERSER"
                chg_ATTmsk_inverse()
            ' Case ranges compare strings, so the two ranges take two-digit and one-digit
            ' suffixes; for "ED.OPT_TYP7", StrRight_Int supplies the trailing joint type, which
            ' picks the print dialog.
            Case "ED.OPT_TYP00" To "ED.OPT_TYP99", "ED.OPT_TYP0" To "ED.OPT_TYP9"
                pab = StrRight_Int(c)
                Select Case pab
                    Case _
    e_JType.Base_Isection
                        BL02_IMPR.ShowDialog()
                    Case _
    e_JType.AngleGusset
                        BL04_Impr.ShowDialog()
                    ' Both splice types share one print dialog; any type not listed falls to the
                    ' generic BL_IMPR.
                    Case e_JType.Splice1, e_JType.Splice2
                        BL06_Impr.ShowDialog()
                    Case _
    e_JType.Enc_PouPou
                        BL07_Impr.ShowDialog()
                    Case _
    e_JType.TubeBride
                        BL09_Impr.ShowDialog()
                    Case _
    e_JType.TubeGusset
                        BL10_Impr.ShowDialog()
                    Case Else
                        BL_IMPR.ShowDialog()
                End Select
            Case "AFFQUE_TYP00" To "AFFQUE_TYP99", "AFFQUE_TYP0" To "AFFQUE_TYP9"
                pab = StrRight_Int(c)
                chg_ATTaffQUE_typ(pab)
            Case "AFF_TYP00" To "AFF_TYP99", "AFF_TYP0" To "AFF_TYP9"
                pab = StrRight_Int(c)
                chg_ATTmsk_typ(False, pab)
            Case "MSK_TYP00" To "MSK_TYP99", "MSK_TYP0" To "MSK_TYP9"
                pab = StrRight_Int(c)
                chg_ATTmsk_typ(True, pab)
            Case "OPT.AFF2_TYP01" To "OPT.AFF2_TYP99", "OPT.AFF2_TYP1" To "OPT.AFF2_TYP9"
                ' The type number is passed negated, so "OPT.AFF2_TYP05" calls OptAff_Show with -5
                ' if StrRight_Int returns 5.
                OptAff_Show(-StrRight_Int(c))
            ' Type 0 and the bare OPT.AFF1 open options with 9999, and type 99 has its own
            ' routine. The first matching Case wins, so these must stay above the 01–98 range.
            Case "OPT.AFF1_TYP00", "OPT.AFF1_TYP0", "OPT.AFF1"
                Disp_Opt1(9999)
            Case "OPT.AFF1_TYP99"
                Disp_Opt1_999()
            Case "OPT.AFF1_TYP01" To "OPT.AFF1_TYP98", "OPT.AFF1_TYP1" To "OPT.AFF1_TYP9"
                pab = StrRight_Int(c)
                Disp_Opt1(pab)
            Case "AFF_TOUT"
                chg_ATTmsk_tout(False)
            Case "MSK_TOUT"
                chg_ATTmsk_tout(True)
            Case "AFF_CAL.NO_OK" : chg_ATTmsk_CalNoOK(False)
            Case "MSK_CAL.NO_OK" : chg_ATTmsk_CalNoOK(True)
            Case "AFF_CAL.OK" : chg_ATTmsk_CalOK(False)
            Case "MSK_CAL.OK" : chg_ATTmsk_CalOK(True)
            Case "AFF_NO.CAL" : chg_ATTmsk_NoCal(False)
            Case "MSK_NO.CAL" : chg_ATTmsk_NoCal(True)
            Case "TAB_ATP"
                ' ML_val(1) is reset so a value left by an earlier dialog is not taken as a joint
                ' picked in the table.
                ML_val(1) = 0
                BL_Tab_AtP.ShowDialog()
                redess()
                ' When the table dialog returns a joint number, that joint is extracted and the
                ' form closes, handing it back like EXEC.
                If ML_val(1) > 0 Then
                    Extrait_Att(ML_val(1))
                    Close()
                    Exit Sub
                End If
            Case "TAB_CHA"
                BL_Tab_cas.ShowDialog()
            Case "TAB_NOE"
                BL_Tab_Noe.ShowDialog()
            Case "TAB_BAR"
                BL_Tab_Bar.ShowDialog()
            Case "TAB_CMB"
                ' IniLabCmb gets two zeroed arguments before the combination dialog opens; the
                ' automatic-combination case below does the same.
                xai10 = 0
                w = 0
                CmbAuto_Module.IniLabCmb(xai10, w)
                ML_Tab_cmb.ShowDialog()
            Case "TAB_CBA"
                w = 0
                xai10 = 0
                CmbAuto_Module.IniLabCmb(w, xai10)
                Tab_CmbAuto.ShowDialog()
            Case "TAB_TJP"
                BL_Tab_TJP.ShowDialog()
            Case "OPT.CALCUL"
                Bl_OPT_CALCUL.ShowDialog()
            Case "HYP.GEN"
                ' Current settings travel into BL_UTI_GEN through ML_str and ML_val; on return,
                ' ML_retour = -1 is the branch that reads them back.
                ML_str(1) = Etude
                ML_val(1) = Zportiq
                ML_val(2) = UTI_BL4_DeformationGenante
                ML_val(3) = NeigeCoefExtrem
                ML_val(4) = UTI_BL4_NbBouMini
                BL_UTI_GEN.ShowDialog()
                If ML_retour = -1 Then
                    ' traiter le titre
                    If Etude <> ML_str(1) Then
                        ChgTitreUTI(ML_str(1))
                        Etude = ML_str(1)
                    End If
                    ' traiter le calcul
                    f = -(Zportiq <> ML_val(1) Or UTI_BL4_DeformationGenante <> ML_val(2) Or UTI_BL4_NbBouMini <> ML_val(4))
                    Zportiq = ML_val(1)
                    UTI_BL4_DeformationGenante = ML_val(2)
                    UTI_BL4_NbBouMini = ML_val(4)
                    ' ChgBlocOptCal runs only when one of those three values changed.
                    If f Then ChgBlocOptCal()
                End If
            Case "VALDEF"
                VAL_DEFAUT.ShowDialog()
            Case "OPT.TRAITS"
                Cfg_Couleurs.ShowDialog()
                redess()
            Case "OUVRE.EDITION.DER"
                NomFicEdit = NomFicPrinter
                ' Dir returns an empty string when the previous printer output file does not
                ' exist, so the message is shown instead of the editor.
                If Dir(NomFicEdit) = "" Then
                    MsgBox("Il n'y a pas de note de calcul précédente")
                Else
                    EDITION.ShowDialog()
                End If
            Case "RAZ"
                ' Removes all result blocks, then redraws so the cleared results disappear.
                DelAllBlk_RES()
                redess()
            Case "TRACER_ATT"
                BL_GRAPH.MLgraph(e_Periph_graph.ecran, "")
            Case "TRACER"
                UTI2_TracerPortique(e_Periph_graph.impr, "")
            Case "OPT.AFF.ASS"
                OptAff_Don.ShowDialog()
            Case "OPT.AFF.UTI"
                BL_UTI_AFF.ShowDialog()
                redess()
            Case "QUITTER"
                ' FileClose takes a list of file numbers; a one-element array closes only channel
                ' 27.
                ReDim i_tmp(0)
                i_tmp(0) = 27
                FileClose(i_tmp)
                ' retourUTI = 0 tells the caller no joint is to be opened, unlike EXEC and OUVR,
                ' which close only when retourUTI > 0.
                retourUTI = 0
                Close()
                ' End stops the whole application when this form was started with exit_auto_uti,
                ' not just the form.
                If exit_auto_uti Then
                    End
                End If
                Exit Sub
            Case "NOTE", "NOTE_OPT"
                ' xai selects the output action: NOTE always uses 1, NOTE_OPT takes the choice
                ' left in COMMUN.xai(50) by BL_UTI_ED, and 0 cancels.
                If c = "NOTE" Then
                    xai = 1
                Else
                    BL_UTI_ED.ShowDialog()
                    xai = COMMUN.xai(50)
                End If
                If xai = 0 Then Exit Sub
                SetCurrentCursor(Cursors.WaitCursor)
                ' l keeps the current RTF file name so it can be restored once the note is done.
                l = "" : If uRTF Then l = RTF_FileName
                If uRTF Then
                    ' In RTF mode the note goes to ficlia.RTF through the engine, and Nued is
                    ' zeroed because no text channel is opened.
                    RTF_FileName = ficlia & ".RTF"
                    Nued = 0
                    MainMESSAGE("Préparation du fichier " & RTF_FileName, False)
                    uurtf = u
                    RTF_OpenDoc(RTF_FileName, u)
                Else
                    NomFicEdit = ficlia & ".TXT"
                    ' In text mode FreeFile supplies an unused channel for ficlia.TXT, which is
                    ' closed after the recap is written.
                    Nued = FreeFile()
                    FileOpen(Nued, NomFicEdit, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
                End If
                ' The recap is written to whichever output was opened above.
                EdRecapitulatifs(u)
                SetCurrentCursor(Cursors.Default)
                If uRTF Then
                    ' The document is closed before it is opened, printed or converted.
                    u.CloseDocument(False)
                    ' RTF actions: 1 opens the file, 2 prints it, 3 prints it as PDF and then
                    ' rereads uRTF from BL_UTI_ED's RTF check box.
                    Select Case xai
                        Case 1
                            MainMESSAGE("ouverture du fichier " & RTF_FileName, False)
                            SetCurrentCursor(Cursors.Default)
                            RTF_module.OpenNoteRTF(RTF_FileName)
                        Case 2
                            SetCurrentCursor(Cursors.WaitCursor)
                            MainMESSAGE("Début de l'impression", False)
                            u.PrintDocument(RTF_FileName)
                            MainMESSAGE("Impression finie", False)
                            SetCurrentCursor(Cursors.Default)
                        Case 3
                            RTF_module.PrintRTFAsPDF(u)
                            uRTF = (BL_UTI_ED.chk_RTF.CheckState = 1)
                    End Select
                    RTF_FileName = l
                Else
                    ReDim i_tmp(0)
                    i_tmp(0) = Nued
                    FileClose(i_tmp)
                    ' Text actions: 1 opens the editor, 2 prints only if at least one recap or
                    ' bolt/plate edition flag is set, 4 exports to Excel.
                    Select Case xai
                        Case 1
                            EDITION.ShowDialog()
                        Case 2
                            If (edUTI_Recap Or EdUTImtrBOU Or EdUTImtrPLA) Then Imprime()
                        Case 4
                            exportexcel("")
                    End Select
                End If
            Case Else
                ' Commands handled by ExecCmd_mnuConsult go no further; the prefix tests run only
                ' when it returns False.
                If ExecCmd_mnuConsult(c) Then
                ElseIf wStrLeft(c, "AFF.DIA=") Then
                    ' A joint is shown (msk = 0) when at least one of its bolts has diameter k.
                    ' Exit For stops at the first match. For example, a joint with 16 and 20 bolts
                    ' is shown by AFF.DIA=20.
                    k = Val(c)
                    For h = 1 To NbPtqAtt
                        For w = 1 To PtqAtt(h).nbLstBou
                            If PtqAtt(h).LstBou(w).dia = k Then
                                PtqAtt(h).msk = 0
                                Exit For
                            End If
                        Next
                    Next
                    redess()
                ElseIf wStrLeft(c, "AFF.CLS=") Then
                    ' Bolt class is read as a Single so a fractional class value is kept in the
                    ' comparison.
                    pj6 = Val(c)
                    For h = 1 To NbPtqAtt
                        For w = 1 To PtqAtt(h).nbLstBou
                            If PtqAtt(h).LstBou(w).cls = pj6 Then
                                PtqAtt(h).msk = 0
                                Exit For
                            End If
                        Next
                    Next
                    redess()
                ElseIf wStrLeft(c, "MSK.DIA=") Then
                    k = Val(c)
                    For h = 1 To NbPtqAtt
                        For w = 1 To PtqAtt(h).nbLstBou
                            If PtqAtt(h).LstBou(w).dia = k Then
                                ' MSK.DIA= mirrors AFF.DIA=, setting msk = 1 on every joint with a
                                ' matching bolt diameter.
                                PtqAtt(h).msk = 1
                                Exit For
                            End If
                        Next
                    Next
                    redess()
                ElseIf wStrLeft(c, "MSK.CLS=") Then
                    pj6 = Val(c)
                    For h = 1 To NbPtqAtt
                        For w = 1 To PtqAtt(h).nbLstBou
                            If PtqAtt(h).LstBou(w).cls = pj6 Then
                                ' MSK.CLS= mirrors AFF.CLS=, masking every joint with at least one
                                ' bolt of that class.
                                PtqAtt(h).msk = 1
                                Exit For
                            End If
                        Next
                    Next
                    redess()
                End If
        End Select

TEST2:
        ' Runs after every command that does not exit early: the zoom icon hides when the form is
        ' maximized, and the repeat icon appears once a command is stored.
        imgZoom.Visible = (WindowState <> FormWindowState.Maximized)
        imgREPEAT.Visible = (repeatCMDuti > "")
        With menusTracerPTQchq.DropDownItems
            ' Check marks sit at fixed offsets from indexMnuDrawEachToDevice, and offsets 3, 6 and
            ' 9 are not touched. Each item at a used offset must stay a ToolStripMenuItem or
            ' DirectCast throws. Within each group of device, page size and orientation, only the
            ' item matching the current setting is checked.
            DirectCast(.Item(indexMnuDrawEachToDevice + 0), ToolStripMenuItem).Checked = SeqDraw_device = e_SeqDraw_device.ScreenWithPause
            DirectCast(.Item(indexMnuDrawEachToDevice + 1), ToolStripMenuItem).Checked = SeqDraw_device = e_SeqDraw_device.ScreenWithTempo
            DirectCast(.Item(indexMnuDrawEachToDevice + 2), ToolStripMenuItem).Checked = SeqDraw_device = e_SeqDraw_device.Printer
            DirectCast(.Item(indexMnuDrawEachToDevice + 4), ToolStripMenuItem).Checked = SeqDraw_device = e_SeqDraw_device.RTF
            DirectCast(.Item(indexMnuDrawEachToDevice + 5), ToolStripMenuItem).Checked = SeqDraw_device = e_SeqDraw_device.PDF
            DirectCast(.Item(indexMnuDrawEachToDevice + 7), ToolStripMenuItem).Checked = SeqDraw_Page = e_SeqDraw_Page.Half
            DirectCast(.Item(indexMnuDrawEachToDevice + 8), ToolStripMenuItem).Checked = SeqDraw_Page = e_SeqDraw_Page.Full
            DirectCast(.Item(indexMnuDrawEachToDevice + 10), ToolStripMenuItem).Checked = SeqDraw_Orientation = e_SeqDraw_Orientation.Portrait
            DirectCast(.Item(indexMnuDrawEachToDevice + 11), ToolStripMenuItem).Checked = SeqDraw_Orientation = e_SeqDraw_Orientation.Landscape
        End With
    End Sub
End Class
