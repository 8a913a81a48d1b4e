' Reads a block of keyed lines into the pla and ren parameters and into shared settings, turns
' menu clicks into command strings for xcmd or tag2cmd, and handles clicks on the drawing
' according to the current selection mode. Extrait_Att08_EncPOUPOT_LirePOU loops nlin times: it
' calls UTILectLig(27), then dispatches on the first text field of that line. The S1 menu handlers
' send numeric S1_MODE codes to xcmd. pic_Click reads S1mode, S1_OBJtyp and S1_OBJnum to act on
' PtqAtt entries. S1_etape carries the copy source from one click to the next.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class BL_UTI2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills pla and ren field by field from the lines that follow, and also sets several shared
    ''' values (okcis2, sigmae, atmosX, ficbou and others). Only ewf and eww are reset first, so a
    ''' key missing from the lines leaves whatever value the other fields already held.
    ''' </summary>
    Private Sub Extrait_Att08_EncPOUPOT_LirePOU(ByRef pla As Tpla, ByRef ren As TRen)

        '--- INIT

        pla.ewf = 0
        ' Zeroing here means that, without a SOUD_PLA line, pla.ewf and pla.eww end at 0 instead
        ' of keeping earlier values.
        pla.eww = 0

        '--- PROCESS

        For i As Short = 1 To nlin

            ' Each pass relies on this call refreshing xac, xad and xai for the current line. The
            ' loop reads exactly nlin lines, and a zero or negative nlin reads none.
            UTILectLig(27)

            ' UCase makes the key match regardless of case, so "acier" and "ACIER" reach the same
            ' branch. A key not listed here is skipped without any effect.
            Select Case UCase(xac(1))

                Case "SOUD_PLA"
                    ' Fields 1 and 2 come from xad, so they are read as decimal values.
                    pla.ewf = xad(1)
                    pla.eww = xad(2)

                Case "RES1"
                    ' These flags and limits go to shared variables, not to pla or ren.
                    okcis2 = xai(1)
                    sigcismax = xai(2)
                    okdia = xai(3)
                    okbou = xai(4)

                Case "RES2"
                    okmz = xai(1)
                    effN = xai(2)
                    okq = xai(3)
                    ' The fourth field is taken from xad while the first three come from xai.
                    kPVs = xad(4)

                Case "ACIER"
                    sigmae = xad(1)
                    ' A value above 100 is divided by ten, so 235 is stored as 23.5. A value of 24
                    ' stays 24.
                    If sigmae > 100 Then sigmae = sigmae / 10
                    Classe = xai(2)
                    ' Any class other than 1 collapses to 0, so 2 becomes 0 and 1 stays 1.
                    If Classe <> 1 Then Classe = 0
                    nuf = xad(3)
                    ' A zero in the third field falls back to 0.3.
                    If nuf = 0 Then nuf = 0.3
                    ' ecretage is True for any nonzero fourth field and False only for 0.
                    ecretage = (xai(4) <> 0)

                Case "REGLT"
                    atmosX = xai(1) 'coef aerodynamique au pot
                    ' The third field is not read on this line.
                    NoArt91N = xai(2)
                    A01_NoCisAmePot = (xai(4) <> 0)

                Case "GEOM"
                    'ne sert + depuis "bl02"
                    FormRaidExt = xai(1)

                Case "PLA"
                    'geometrie du pot
                    pla.e = xai(1)
                    ' e, b and h come from integer fields, while Y is taken from xad.
                    pla.b = xai(2)
                    pla.h = xai(3)
                    pla.Y = xad(4)

                Case "FIL"
                    'filiations
                    pla.Nf = xai(1) : pla.s = xai(2) : pla.sp = xai(3)

                Case "BOU_TRA"
                    ' BOU_TRA fills sr1 and BOU_REN fills sr2, with the same field order a, s, n.
                    pla.sr1.a = xai(1)
                    pla.sr1.s = xai(2)
                    pla.sr1.n = xai(3)

                Case "BOU_REN"
                    pla.sr2.a = xai(1)
                    pla.sr2.s = xai(2)
                    pla.sr2.n = xai(3)

                Case "BOU_DIA"
                    'composition des bouchons
                    ficbou = xac(2)
                    ' The file name from the second text field is kept both in the shared ficbou
                    ' and in pla.
                    pla.ficbou = ficbou
                    pla.bou.diabou = xai(1)
                    ' The second field is used twice: pla.ficbou takes its text form and ClasBou
                    ' takes its numeric form.
                    pla.cla.ClasBou = xad(2)
                    pla.bou.DiaTrou = xai(3)
                    pla.src.a = xai(4)

                Case "RAI_POT_TRA_SUP"
                    ' The SUP and INF lines fill rdsup and rdinf with the same order: ep, Ty, ew.
                    pla.rdsup.ep = xai(1) : pla.rdsup.Ty = xai(2) : pla.rdsup.ew = xai(3)

                Case "RAI_POT_TRA_INF"
                    pla.rdinf.ep = xai(1) : pla.rdinf.Ty = xai(2) : pla.rdinf.ew = xai(3)

                Case "BOU_EXT_SUP"
                    ' Only the upper line stores a label in libbou. The lower line has no text
                    ' counterpart.
                    pla.libbou = xac(2)
                    pla.srxs.a = xai(1)   'def abandon
                    pla.rxs.b = xai(2)
                    pla.rxs.e = xai(3)
                    pla.rxs.l = xai(4)

                Case "BOU_EXT_INF"
                    ' Same layout as BOU_EXT_SUP, written to srxi and rxi.
                    pla.srxi.a = xai(1)
                    pla.rxi.b = xai(2)
                    pla.rxi.e = xai(3)
                    pla.rxi.l = xai(4)

                Case "RAI_TRA"
                    ' This is the only key that writes into ren. All other keys go to pla or to
                    ' shared values.
                    ren.rdt.ep = xai(1) : ren.rdt.Ty = xai(2) : ren.rdt.ew = xai(3)

                Case "REN_SEM_INF"
                    ' Only the first field is used.
                    pla.ers = xai(1)

            End Select
        Next

    End Sub


    Private Sub imgZOOM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgZoom.Click
        ' Runs cmdZoom with 0 and False on a click of the zoom image.
        cmdZoom(0, False)
    End Sub

    Public Sub mnuAff_actualiser_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAff_actualiser.Click
        ' Each menu handler below only passes a fixed command string to xcmd. The work is done by
        ' the branch of xcmd that matches the string.
        xcmd("REDESS")
    End Sub
    Public Sub mnuAff_Inverser_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAff_Inverser.Click
        ' AFF_* strings ask for a category to be shown, and the matching MSK_* strings further
        ' down ask for it to be masked.
        xcmd("AFF_INVERSER")
    End Sub
    Public Sub mnuAff_Tab_Att_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAff_Tab_Att.Click
        ' The same AFF_VAL_ATT string is also sent by mnuTab_AffVal_ATP_Click.
        xcmd("AFF_VAL_ATT")
    End Sub
    Public Sub mnuAff_TabAtt_Annuler_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAff_TabAtt_Annuler.Click
        ' SUP_AFF_VAL_ATT is also sent by mnuTab_AffVal_ATP_annuler_Click.
        xcmd("SUP_AFF_VAL_ATT")
    End Sub
    Public Sub mnuAfficher_AttAUTO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAfficher_AttAUTO.Click
        xcmd("AFF.ATT_AUTO")
    End Sub
    Public Sub mnuAfficher_AttPERSO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAfficher_AttPERSO.Click
        xcmd("AFF.ATT_PERSO")
    End Sub
    Public Sub mnuAfficher_Cal_no_OK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAfficher_Cal_no_OK.Click
        xcmd("AFF_CAL.NO_OK")
    End Sub
    Public Sub mnuAfficher_Cal_OK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAfficher_Cal_OK.Click
        xcmd("AFF_CAL.OK")
    End Sub
    Public Sub mnuAfficher_NoCal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAfficher_NoCal.Click
        xcmd("AFF_NO.CAL")
    End Sub
    Public Sub mnuAfficher_tout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAfficher_tout.Click
        xcmd("AFF_TOUT")
    End Sub
    Public Sub mnuENVIRON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuENVIRON.Click
        xcmd("ENVIRON")
    End Sub
    Public Sub mnuisoler_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        ' Gets an offset by subtracting the position of _mnuIsoler_0 from the position of the
        ' clicked item. For example, a sender at position 5 with _mnuIsoler_0 at position 2 gives
        ' indice 3. The item at that position then supplies the Tag.
        Dim indice As Short = menus_AffQUE.DropDownItems.IndexOf(eventSender) - menus_AffQUE.DropDownItems.IndexOf(_mnuIsoler_0)
        ' The item Tag, read as a string, becomes the command through tag2cmd, so these entries
        ' are driven by their Tag values rather than by fixed strings.
        tag2cmd(CStr(menus_AffQUE.DropDownItems(indice).Tag))
    End Sub

    Public Sub mnuAssEXE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAssEXE.Click
        ' Each popup entry stores its command in PopupMnuCMD, then runs it on the clicked joint.
        PopupMnuCMD = "EXEC" : xcmd(PopupMnuCMD)
    End Sub
    Public Sub mnuAssImp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAssImp.Click
        ' Printing the note uses ASS.IMPR.NDC, and mnuAssTracer uses ASS.IMPR.GRAPH.
        PopupMnuCMD = "ASS.IMPR.NDC" : xcmd(PopupMnuCMD)
    End Sub
    Public Sub mnuAssINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAssINI.Click
        PopupMnuCMD = "INI" : xcmd(PopupMnuCMD)
    End Sub
    Public Sub mnuAssOPN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAssOPN.Click
        PopupMnuCMD = "OUVR" : xcmd(PopupMnuCMD)

    End Sub
    Public Sub mnuAssTracer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAssTracer.Click
        PopupMnuCMD = "ASS.IMPR.GRAPH" : xcmd(PopupMnuCMD)
    End Sub
    Public Sub mnuAssSEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAssSEL.Click
        PopupMnuCMD = "SELEC" : xcmd(PopupMnuCMD)
    End Sub
    Public Sub mnuAtt_S1_IsolerGRP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAtt_S1_IsolerGRP.Click
        ' The concatenation builds "S1_MODE.301". Codes 301 to 304 are the isolate modes, 310 to
        ' 314 the mask modes, 320 to 322 the empty modes and 330 to 332 the copy modes.
        Call xcmd("S1_MODE." & 301)
    End Sub
    Public Sub mnuAtt_S1_IsolerTYP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAtt_S1_IsolerTYP.Click
        Call xcmd("S1_MODE." & 302)
    End Sub
    Public Sub mnuAtt_S1_IsolerDIA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAtt_S1_IsolerDIA.Click
        Call xcmd("S1_MODE." & 303)
    End Sub
    Public Sub mnuAtt_S1_IsolerCLS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAtt_S1_IsolerCLS.Click
        Call xcmd("S1_MODE." & 304)
    End Sub
    Public Sub mnuAtt_S1_MasquerDIA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAtt_S1_MasquerDIA.Click
        Call xcmd("S1_MODE." & 313)
    End Sub
    Public Sub mnuAtt_S1_MasquerCLS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAtt_S1_MasquerCLS.Click
        Call xcmd("S1_MODE." & 314)
    End Sub
    Public Sub mnuAtt_S1_Copier_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAtt_S1_Copier.Click
        ' Resetting S1_etape to 0 makes the next left click in copy mode record the source instead
        ' of copying.
        S1_etape = 0
        Call xcmd("S1_MODE." & 330)
    End Sub
    Public Sub mnuAtt_S1_Copier_Grp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAtt_S1_Copier_Grp.Click
        ' The group and type copy entries reset S1_etape the same way before their codes 331 and
        ' 332.
        S1_etape = 0
        Call xcmd("S1_MODE." & 331)
    End Sub
    Public Sub mnuAtt_S1_Copier_Typ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAtt_S1_Copier_Typ.Click
        S1_etape = 0
        Call xcmd("S1_MODE." & 332)
    End Sub
    Public Sub mnuAtt_S1_Msk_1grp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAtt_S1_Msk_1grp.Click
        ' 311 and 312 mask by group and by type. 310 masks one entry at a time.
        Call xcmd("S1_MODE." & 311)
    End Sub
    Public Sub mnuAtt_S1_msk_1typ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAtt_S1_msk_1typ.Click
        Call xcmd("S1_MODE." & 312)
    End Sub
    Public Sub mnuAtt_S1_Msk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAtt_S1_Msk.Click
        Call xcmd("S1_MODE." & 310)
    End Sub
    Public Sub mnuAtt_S1_Vider_1att_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAtt_S1_Vider_1att.Click
        ' 320 empties one entry, and 321 and 322 empty every entry sharing the clicked group or
        ' type.
        Call xcmd("S1_MODE." & 320)
    End Sub
    Public Sub mnuAtt_S1_Vider_1grp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAtt_S1_Vider_1grp.Click
        Call xcmd("S1_MODE." & 321)
    End Sub

    Public Sub mnuAtt_S1_Vider_1typ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAtt_S1_Vider_1typ.Click
        Call xcmd("S1_MODE." & 322)
    End Sub

    Public Sub mnuAtt_Table_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAtt_Table.Click
        ' mnuTab_Att_Click sends the same TAB_ATP string.
        xcmd("TAB_ATP")
    End Sub
    Public Sub mnuConsultDerNDC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuConsultDerNDC.Click
        xcmd("OUVRE.EDITION.DER")
    End Sub
    Public Sub mnuEdFicUTI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEdFicUTI.Click
        ' NomFicEdit is set before the form is shown, so it already holds ficlia when EDITION
        ' opens. VB6.ShowForm with style 1 opens EDITION modally over this form.
        NomFicEdit = ficlia
        VB6.ShowForm(EDITION, 1, Me)
    End Sub
    Public Sub mnuEdOptAff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim indice As Short = menus_EdOptAff.DropDownItems.IndexOf(eventSender) - menus_EdOptAff.DropDownItems.IndexOf(_mnuEdOptAff_0)
        tag2cmd(CStr(menus_EdOptAff.DropDownItems(indice).Tag))
    End Sub
    Public Sub mnuFicDEF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFicDEF.Click
        ' mnuOpt_FicDef_Click sends the same BL_UTI_FICDEF command.
        xcmd("BL_UTI_FICDEF")
    End Sub
    Public Sub mnuFicImpr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFicImpr.Click
        xcmd("NOTE_OPT")
    End Sub
    Public Sub mnuFicRAZ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFicRAZ.Click
        ' File, print and draw entries send RAZ, NOTE_OPT and TRACER.
        xcmd("RAZ")
    End Sub
    Public Sub mnuFicTracer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFicTracer.Click
        xcmd("TRACER")
    End Sub
    Public Sub mnuHypGen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHypGen.Click
        xcmd("HYP.GEN")
    End Sub
    Public Sub mnuMasquer_AttAUTO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMasquer_AttAUTO.Click
        ' Counterparts of the AFF.ATT_* entries above, with MSK in place of AFF.
        xcmd("MSK.ATT_AUTO")
    End Sub
    Public Sub mnuMasquer_AttPERSO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMasquer_AttPERSO.Click
        xcmd("MSK.ATT_PERSO")
    End Sub
    Public Sub mnuMasquer_Cal_no_OK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMasquer_Cal_no_OK.Click
        xcmd("MSK_CAL.NO_OK")
    End Sub
    Public Sub mnuMasquer_Cal_OK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMasquer_Cal_OK.Click
        xcmd("MSK_CAL.OK")
    End Sub
    Public Sub mnuMasquer_NoCal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMasquer_NoCal.Click
        xcmd("MSK_NO.CAL")
    End Sub
    Public Sub mnuMasquer_tout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMasquer_tout.Click
        xcmd("MSK_TOUT")
    End Sub
    Public Sub mnuOpt_FicDef_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOpt_FicDef.Click
        xcmd("BL_UTI_FICDEF")
    End Sub
    Public Sub mnuOptAffUTI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptAffUTI.Click
        ' OPT.AFF.UTI, OPT.CALCUL and OPT.TRAITS each open their own option set through xcmd.
        xcmd("OPT.AFF.UTI")
    End Sub
    Public Sub mnuOptCalcul_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptCalcul.Click
        xcmd("OPT.CALCUL")
    End Sub
    Public Sub mnuOptCouleurs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptCouleurs.Click
        xcmd("OPT.TRAITS")
    End Sub
    Public Sub mnuQuitter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuQuitter.Click
        ' Quitting also goes through xcmd.
        xcmd("QUITTER")
    End Sub
    Public Sub mnuTab_AffVal_ATP_annuler_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTab_AffVal_ATP_annuler.Click
        xcmd("SUP_AFF_VAL_ATT")
    End Sub
    Public Sub mnuTab_AffVal_ATP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTab_AffVal_ATP.Click
        xcmd("AFF_VAL_ATT")
    End Sub
    Public Sub mnuTab_Att_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTab_Att.Click
        xcmd("TAB_ATP")
    End Sub
    Public Sub mnuTAB_BAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTAB_BAR.Click
        ' Each TAB_* entry sends its own table code.
        xcmd("TAB_BAR")
    End Sub
    Public Sub mnuTAB_CBA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTAB_CBA.Click
        xcmd("TAB_CBA")
    End Sub
    Public Sub mnuTab_Cha_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTab_Cha.Click
        xcmd("TAB_CHA")
    End Sub
    Public Sub mnuTab_Cmb_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTab_Cmb.Click
        xcmd("TAB_CMB")
    End Sub
    Public Sub mnuTAB_NOE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTAB_NOE.Click
        xcmd("TAB_NOE")
    End Sub
    Public Sub mnuTAB_TJP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTAB_TJP.Click
        xcmd("TAB_TJP")
    End Sub
    Public Sub mnuTracer_Att_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTracer_Att.Click
        ' TRACER.ATT and VALDEF follow the same pattern of one string per entry.
        xcmd("TRACER.ATT")
    End Sub
    Public Sub mnuvaldef_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuValDef.Click
        xcmd("VALDEF")
    End Sub

    ''' <summary>
    ''' Loads the entry numbered S1_OBJnum and sets assUTI to "A" plus that number, so entry 7 gives
    ''' "A7". It then asks BL_GRAPH to redraw.
    ''' </summary>
    Public Sub OBJATT_Afficher()
        Extrait_Att(S1_OBJnum)
        assUTI = "A" & CStr(S1_OBJnum)
        BL_GRAPH.redess()

    End Sub

    ''' <summary>
    ''' Uses the last mouse button recorded in DerButtonMouse rather than eventArgs. Only clicks
    ''' whose S1_OBJtyp is ATP are handled, and S1_OBJnum gives the PtqAtt index acted on.
    ''' </summary>
    Private Sub pic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        '--- clic droit ---
        Select Case DerButtonMouse
            Case e_MouseButton.RIGHT
                Select Case S1_OBJtyp
                    Case TypObjetUTI.ATP
                        ' A right click builds a context menu from mnuPOP and opens it at the
                        ' current cursor position.
                        Dim menu As ContextMenuStrip = transformMenuToCtxMenu(mnuPOP)
                        menu.Show(Control.MousePosition)
                End Select
                '--- clic gauche ---
            Case e_MouseButton.LEFT
                Select Case S1_OBJtyp
                    'Affichage attacheArrêt
                    Case TypObjetUTI.ATP

                        ' On a left click, S1mode picks the action. Mode 0 only displays the
                        ' clicked entry.
                        Select Case S1mode
                            Case 0
                                Call OBJATT_Afficher()

                            Case e_S1mode.S1_ATT_Masquer
                                Dim okok As Short
                                With PtqAtt(S1_OBJnum)
                                    ' Flags the clicked entry as masked and redraws. The count
                                    ' that follows leaves the mode unless none remain visible.
                                    .msk = True
                                End With
                                redess()
                                'Vérif existence d'attaches non masquées
                                okok = 0
                                ' Counts unmasked entries over 1 to NbPtqAtt. If the count is 0,
                                ' nothing is left to click, so the mode is cancelled.
                                For j As Short = 1 To NbPtqAtt
                                    With PtqAtt(j)
                                        If Not .msk Then okok = okok + 1
                                    End With
                                Next j
                                If okok = 0 Then S1_Annuler()

                            Case e_S1mode.S1_ATT_IsolerTYP
                                ' The isolate modes act once on the clicked entry's type,
                                ' diameter, class or group, then cancel the mode at once.
                                Call IsolerTYP(PtqAtt(S1_OBJnum).JType)
                                S1_Annuler()

                            Case e_S1mode.S1_ATT_IsolerDIA
                                Call IsolerDIA(S1_OBJnum)
                                S1_Annuler()

                            Case e_S1mode.S1_ATT_IsolerCLS
                                Call IsolerCLS(S1_OBJnum)
                                S1_Annuler()

                            Case e_S1mode.S1_ATT_IsolerGRP
                                Call IsolerGRP(PtqAtt(S1_OBJnum).nugrp)
                                S1_Annuler()

                            Case e_S1mode.S1_ATT_MasquerDIA
                                Call MasquerDIA(S1_OBJnum)
                                S1_Annuler()

                            Case e_S1mode.S1_ATT_MasquerCLS
                                Call MasquerCLS(S1_OBJnum)
                                S1_Annuler()
                            Case e_S1mode.S1_ATT_MasquerTYP
                                Dim compteg As Short
                                ' MasquerType returns a count in compteg. The mode is cancelled
                                ' only when that count is 0, so the user can keep masking types
                                ' while some remain.
                                Call MasquerType(PtqAtt(S1_OBJnum).JType, compteg)
                                If compteg = 0 Then S1_Annuler()

                            Case e_S1mode.S1_ATT_Copier
                                ' The first click stores the clicked entry as source in S1_Num(1)
                                ' and moves to stage 1. Each later click copies that source onto
                                ' the clicked entry. The stage stays 1, so several targets can
                                ' receive the same source.
                                If S1_etape = 0 Then
                                    S1_etape = 1
                                    S1_Num(1) = S1_OBJnum
                                Else
                                    Call ATT_Copier(S1_Num(1), S1_OBJnum)
                                    redess()
                                    'le mode ne change pas
                                End If

                            Case e_S1mode.S1_ATT_Vider
                                ' Empties the entry, then deletes its block, then redraws. The
                                ' mode stays active for further clicks.
                                ATT_vider(S1_OBJnum)
                                ATT_DelBLK(S1_OBJnum)
                                redess()

                            Case e_S1mode.S1_ATT_Vider_GRP  'oct 08 : pour pouvoir vider toutes les attaches
                                Dim g As Short
                                g = PtqAtt(S1_OBJnum).nugrp
                                ' Group 0 marks an entry with no group, so the handler shows a
                                ' message and exits before any emptying or redraw.
                                If g = 0 Then
                                    MsgBox("Cette attache est isolée !!!")
                                    Exit Sub
                                End If
                                ' Scans every entry from 1 to NbPtqAtt, the clicked one included,
                                ' and empties each one with the same group number.
                                For i As Short = 1 To NbPtqAtt
                                    With PtqAtt(i)
                                        If .nugrp = g Then
                                            ATT_vider(i)
                                            ATT_DelBLK(i)
                                        End If
                                    End With
                                Next
                                redess()
                            Case e_S1mode.S1_ATT_Vider_TYP  'oct 08 : pour pouvoir vider toutes les attaches
                                Dim t As e_JType
                                ' No zero check here: every entry whose JType equals the clicked
                                ' one is emptied, then the drawing is redrawn once.
                                t = PtqAtt(S1_OBJnum).JType
                                For i As Short = 1 To NbPtqAtt
                                    With PtqAtt(i)
                                        If .JType = t Then
                                            ATT_vider(i)
                                            ATT_DelBLK(i)
                                        End If
                                    End With
                                Next
                                redess()

                            Case e_S1mode.S1_ATT_MasquerGRP
                                Dim pass1 As Short
                                ' Masquer_Grp reports through pass1. A value of 0 cancels the
                                ' mode, and any other value keeps it for the next group.
                                Masquer_Grp(PtqAtt(S1_OBJnum).nugrp, pass1)
                                If pass1 = 0 Then S1_Annuler()

                        End Select
                End Select
        End Select

    End Sub


End Class
