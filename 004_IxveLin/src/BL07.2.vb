' Shows and edits bolt groups for the form: Aff_TabBou rebuilds the bolt list view from the
' form-level working array GrpBou, using column indexes that the Load handler assigns. The Load
' handler builds the toolbars and combos, copies the groups from a07_VAL into GrpBou, and then
' syncs the dependent controls while iniLoadForm is True. The chg* routines step a section by d,
' relabel its button and refresh its controls. When coupling applies, they copy index 0 onto index
' 1, and each one ends with VerifAuto.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class BL07
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Writes three rows per group: a group row, then one row for each of its two points, so 2
    ''' groups give 6 rows (indexes 0 to 5). The previous selection nulinTABBOU is restored only
    ''' when it lies between 1 and Count-1, so index 0 is never reselected here.
    ''' </summary>
    Sub Aff_TabBou()
        ' Scratch group, filled by setFrom from GrpBou(i) on each pass; the row text is read from
        ' GR.
        Dim GR As New t07_GrpBou(0)
        Dim itm As ListViewItem
        Dim i As Short     'index pour les boulons
        Dim textAff As String

        With lvwBOU
            .Items.Clear()
            For i = 1 To NbGrpBou
                GR.setFrom(GrpBou(i))
                itm = .Items.Add("")
                ' The group number goes in column 0; Option Strict Off lets the Short be assigned
                ' to Text directly.
                itm.Text = i
                textAff = A07_LstRepartMode(GR.RepartMode)
                Select Case GR.RepartMode
                    ' Modes measured from an origin point get "/P" plus Origine+1 appended; +
                    ' binds tighter than &, so Origine 0 gives "/P1".
                    Case e07_Bou_RepartMode.a07_BouRepartMode_DistCst, e07_Bou_RepartMode.a07_BouRepartMode_LstDist, e07_Bou_RepartMode.a07_BouRepartMode_LstX
                        textAff = textAff & "/P" & GR.Origine + 1
                End Select
                ListView_AddSubItem(itm, TabBou_RepartMode, textAff)
                ' The distance column depends on the mode: a dimensioned distance, a bolt count,
                ' the list text from ListRepart(i), or a single space for any other mode.
                Select Case GR.RepartMode
                    Case e07_Bou_RepartMode.a07_BouRepartMode_DistCst
                        textAff = RTF_module.valDIM(GR.dist, False, False)
                    Case e07_Bou_RepartMode.a07_BouRepartMode_NbBou
                        textAff = CStr(GR.NbBou)
                    Case e07_Bou_RepartMode.a07_BouRepartMode_DistMax
                        textAff = RTF_module.valDIM(GR.DistMax, False, False)
                    Case e07_Bou_RepartMode.a07_BouRepartMode_LstDist, e07_Bou_RepartMode.a07_BouRepartMode_LstX
                        textAff = ListRepart(i)
                    Case Else
                        textAff = " "
                End Select
                ListView_AddSubItem(itm, TabBou_Dist, textAff)

                ' AddLine_gosub takes itm ByRef and replaces it, so after these calls itm refers
                ' to the Point2 row.
                AddLine_gosub(itm, i, 1, GR.p0, GR.P0_dx)
                AddLine_gosub(itm, i, 2, GR.p1, GR.P1_dx)
            Next i
            If 0 < nulinTABBOU And nulinTABBOU <= .Items.Count - 1 Then
                .Items(nulinTABBOU).Selected = True
            End If
        End With
    End Sub
    ''' <summary>
    ''' Adds one point row for group nugrp: column 0 repeats the group number, the Mode column reads
    ''' "Point" plus nup, and the following columns hold the point type, the vertical and horizontal
    ''' position labels, the object number and dX.
    ''' </summary>
    Private Sub AddLine_gosub(ByRef itm As ListViewItem,
                              ByRef nugrp As Short,
                              ByRef nup As Short,
                              ByRef p As t07_PA,
                              ByRef dX As Single)
        itm = lvwBOU.Items.Add("")
        itm.Text = nugrp
        ListView_AddSubItem(itm, TabBou_RepartMode, "Point" & nup)
        ListView_AddSubItem(itm, TabBou_P_type, BL07_LibPA_type(p.typ))
        ListView_AddSubItem(itm, TabBou_P_posV, Lib_PosV(p.PosV))
        ListView_AddSubItem(itm, TabBou_P_posH, Lib_PosH(p.PosH))
        ' The object number is written only for PA_aile points: num 1 shows "sup", 99 shows "inf",
        ' and any other value is shown as is.
        Select Case p.typ
            Case e07_PA_typ.PA_aile
                Select Case p.num
                    Case 1
                        ListView_AddSubItem(itm, TabBou_P_nuobj, "sup")
                    Case 99
                        ListView_AddSubItem(itm, TabBou_P_nuobj, "inf")
                    Case Else
                        ListView_AddSubItem(itm, TabBou_P_nuobj, p.num)
                End Select

        End Select
        ListView_AddSubItem(itm, TabBou_P_dx, RTF_module.valDIM(dX, False, False))
    End Sub
    ''' <summary>
    ''' The order matters: columns and combos must exist before affi_val and the forced change
    ''' handlers run, and iniLoadForm stays True until the last handler call.
    ''' </summary>
    Private Sub BL07_FormLoad(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short
        Dim nbcol As Short
        Dim it_col As ColumnHeader
        Dim l As ICO = My.Forms.ICO
        barOutilsInit(imgQUIT, l.ImgQUITTER, "", 1, 0)
        barOutilsAjout(imgVALIDER, l.imgVALIDER, True, "")
        barOutilsAjout(imgAPPLIQUER, l.imgAPPLIQUER, False, "")
        barOutilsAjout_AutoVerif((Me))
        barOutilsAjout(imgSAVE, l.imgSAUVE, True, "")
        barOutilsAjout(imgEFFORTS, l.imgEFFORTS, True, "-477")
        barOutilsAjout(imgNOTE, l.imgNOTE, True, "#-650#: #-603#=#-517# #-607#=#-544#")
        barOutilsAjout(imgTRACER, l.imgTRACER, False, "")
        barOutilsAjout(imgVISION, l.imgVISION, True, "")
        barOutilsAjout(imgDISP, l.imgoption_aff, True, "")
        barOutilsAjout(imgAIDE, l.imgAIDE, True, "#-677#: #-603#=#-679# #-607#=#-681#")
        ' Each of these control arrays is indexed 0 and 1, and every entry gets its small plus or
        ' minus image.
        For i = 0 To 1
            imgPETITPLUS(imgPouSec_PLUS(i))
            imgPETITMOINS(imgPouSec_Moins(i))
            imgPETITMOINS(imgJARSUP_SEC_Moins(i))
            imgPETITPLUS(imgJARSUP_SEC_Plus(i))
            imgPETITMOINS(imgJARINF_SEC_Moins(i))
            imgPETITPLUS(imgJARINF_SEC_Plus(i))
        Next i
        imgPREDIM_DIABOU.Image = ICO.imgRUNMACRO.Image
        Me.ToolTip1.SetToolTip(Me.imgPREDIM_DIABOU, msgout(-450, "", "", ""))
        imgPREDIM_EPLA.Image = ICO.imgRUNMACRO.Image
        Me.ToolTip1.SetToolTip(Me.imgPREDIM_EPLA, msgout(-450, "", "", ""))
        With imgBOU_Modifier
            ' Puts the modify button above the list, raised by the add button's height plus 75
            ' twips converted to pixels.
            .Top = lvwBOU.Top - imgBOU_Ajouter.Height - VB6.TwipsToPixelsY(75)
            .Left = lvwBOU.Left
            SStab_barOutilsInit(imgBOU_Modifier, l.imgPROP, "")
        End With
        barOutilsAjout(imgBoltWizard, l.imgPLUS, True, "Assistant 'ajouter de boulons'")

        barOutilsAjout(imgBOU_Ajouter, l.imgADD_LIN, True, "#-442# #-613#")
        barOutilsAjout(imgBOU_Supprimer, l.imgSUPR, True, "")
        barOutilsAjout(imgBOU_Quitter, l.ImgQUITTER, False, "Revenir au tableau sans valider")
        barOutilsAjout(imgBOU_Valider, l.imgVALIDER, False, "Valider et Revenir au tableau")
        barOutilsAjout(imgBOU_PREC, l.imgArrowLeft, True, "")
        barOutilsAjout(imgBOU_PREC, l.imgArrowLeft, True, "")
        With imgBOU_PREC
            ' Centres lblNUBOU vertically on the previous button and places it just to the right.
            ' The next button then goes to the right of the label.
            lblNUBOU.Top = .Top + (imgBOU_PREC.Height - lblNUBOU.Height) / 2
            lblNUBOU.Left = .Left + .Width
        End With
        With lblNUBOU
            imgBOU_SUIV.Top = imgBOU_PREC.Top
            imgBOU_SUIV.Left = .Left + .Width
            imgBOU_SUIV.Image = ICO.imgArrowRight.Image
        End With


        ini_icoPROP(Me, 7, True, False)
        l = Nothing

        ' Stays True while the Load handler sets up the controls and is cleared before the final
        ' VerifAuto.
        iniLoadForm = True
        wPouD = msgout(84, "", "", "")
        Ini_lblOptEd(Me, True)
        ModifBOU = False

        With cmbART91.Items
            .Add("jamais (hors norme)")
            .Add("toujours")
            .Add("")
            .Add("uniquement en traction (hors norme)")
        End With
        With cmbFROT
            With .Items
                .Add("")
                .Add("0.30=Acier")
                .Add("0.18=Galva")
            End With
            .SelectedIndex = 0
        End With

        For i = 0 To 1
            Cmb_AddLstItem(cmbPouTyp(i), "constante", "variable", "", "", "")
            Cmb_AddLstItem(cmbSecPos(i), -664, -504, -663, "", "")
            Cmb_AddLstItem(cmbRenAileSup(i), -442, -712, "", "", "")
            Cmb_AddLstItem(cmbRenAileInf(i), -442, -712, "", "", "")
            Cmb_AddLstItem(cmbJarretSup_TYP(i), -673, "Auto", -713, "", "")
            Cmb_AddLstItem(cmbJarretInf_TYP(i), -673, "Auto", -713, "", "")
            IniLstEp(cmbPLA_E(i), -2147484, 0, 0, True, True)
            IniLstEp(cmbRenAileSup_E(i), 0, 0, 0, False, True)
            IniLstEp(cmbRenAileInf_E(i), 0, 0, 0, False, True)
        Next i
        For i = 0 To 3
            IniLstEp(cmbRBE_e(i), 0, 0, 0, False, True)
        Next i

        ' Combo indexes 0 to A07_NbRepartMode-1 match A07_LstRepartMode, the same list used for
        ' the Mode column in Aff_TabBou.
        For i = 0 To A07_NbRepartMode - 1
            cmbBOU_RepartMode.Items.Add(A07_LstRepartMode(i))
        Next i
        Cmb_AddLstItem(cmbBOU_Origine, "Point1", "Point2", "", "", "")
        Cmb_AddLstItem(cmbPouG, -507, "Colinéaire", -713, "", "")

        Cmb_AddLstItem(cmbClasseAttHR, "#-883#", "#-884#", "", "", "")

        Cmb_AddLstItem(cmbFinMode, "Angle", "Dx+Dy", "X+Y", "Pente", "")

        Cmb_AddLstItem(cmbDirPla, -430, "Ortho", "Bisectrice", "", "")

        CMB_AddItemData(cmbNbFilesV, 2, 2)
        CMB_AddItemData(cmbNbFilesV, 4, 4)

        ' Works on copies: the group count and groups 1 to NbGrpBou are copied into GrpBou with
        ' setFrom, and edits go to these copies.
        NbGrpBou = a07_VAL.NbGrpBou

        For i = 1 To a07_VAL.NbGrpBou
            GrpBou(i).setFrom(a07_VAL.GrpBou(i))
        Next i

        ' Column indexes are assigned in sequence from 1, keeping column 0 for the group number:
        ' RepartMode=1, Dist=2, P_type=3, P_nuobj=4, P_posV=5, P_posH=6, P_dx=7, so nbcol is 8.
        ' Reordering these lines reorders the columns.
        i = 0
        i += 1
        TabBou_RepartMode = i
        i += 1
        TabBou_Dist = i
        i += 1
        TabBou_P_type = i
        i += 1
        TabBou_P_nuobj = i
        i += 1
        TabBou_P_posV = i
        i += 1
        TabBou_P_posH = i
        i += 1
        TabBou_P_dx = i
        nbcol = i + 1
        For i = 1 To nbcol
            it_col = lvwBOU.Columns.Add("")
        Next i

        Tab_Ini_Opt(lvwBOU)
        With lvwBOU
            .View = View.Details
            With .Columns
                With .Item(0)
                    .Text = "Num"
                    .Width = VB6.TwipsToPixelsX(590)
                End With
                With .Item(TabBou_RepartMode)
                    .Text = "Mode"
                    .Width = VB6.TwipsToPixelsX(950)
                End With
                With .Item(TabBou_P_type)
                    .Text = "type"
                    .Width = VB6.TwipsToPixelsX(810)
                End With
                With .Item(TabBou_P_nuobj)
                    .Text = "num"
                    .Width = VB6.TwipsToPixelsX(510)
                End With
                With .Item(TabBou_P_posV)
                    .Text = "posV"
                    .Width = VB6.TwipsToPixelsX(980)
                End With
                ' posH is the only column given a title here but no width.
                With .Item(TabBou_P_posH)
                    .Text = "posH"
                End With
                With .Item(TabBou_P_dx)
                    .Text = "Dx"
                    .Width = VB6.TwipsToPixelsX(810)
                End With
                With .Item(TabBou_Dist)
                    .Text = "Distances"
                    .Width = VB6.TwipsToPixelsX(1050)
                End With
            End With
            .Alignment = ListViewAlignment.Default
            ' 7.8 * 75 gives 585 pixels.
            .Width = 7.8 * 75
        End With
        ' Runs after every column has been created and titled, using the key "BL07_TAB.BOU".
        Call LoadListView_setup(lvwBOU, "BL07_TAB.BOU")

        With cmbOptGenBou_tri.Items
            .Add("décroissant")
            .Add("Aucun")
            .Add("croissant")
        End With

        With cmbLIM_GdHaut.Items
            .Add("aucunes")
            .Add("NFP22-460")
            .Add("CTICM 97")
        End With
        ' Starts on group 1 and list row 1, which Aff_TabBou accepts as a selection index.
        nuGRPBOUselec = 1
        nulinTABBOU = 1

        affi_val()
        chkAutoVerif_Click()
        xcmd("INIT")
        JAR_Visible()
        ' Change handlers are called directly with empty event arguments so that the dependent
        ' controls match the loaded values.
        chk_sym_jar_CheckStateChanged(chk_sym_jar, New System.EventArgs())
        chk_sym_pla_CheckStateChanged(chk_Sym_Pla, New System.EventArgs())
        cmbPouG_SelectedIndexChanged(cmbPouG, New System.EventArgs())

        iniCHK(chk_Haunch_in_StandardFiles, A07_Haunch_in_StandardFiles)

        SetupFormRead(Me, nprg)

        iniLoadForm = False
        VerifAuto()
    End Sub

    ''' <summary>
    ''' Moves pou section nupou by step d with Offset_Section and relabels its button. While cmbPouG
    ''' is not on its third entry (index 2), a change to section 0 is also copied to section 1.
    ''' </summary>
    Sub chgPOUSEC(ByRef d As Short, ByRef nupou As Short)
        POU_sec(nupou) = Offset_Section(POU_sec(nupou), d, False)
        cmdPOUsec(nupou).Text = LibelléSection(POU_sec(nupou), True, 1, 1000, False, -1)
        OnChgSEC_POU(nupou)
        If nupou = 0 And cmbPouG.SelectedIndex <> 2 Then
            POU_sec(1) = POU_sec(0)
            cmdPOUsec(1).Text = LibelléSection(POU_sec(0), True, 1, 1000, False, -1)
            OnChgSEC_POU(1)
        End If
        VerifAuto()
    End Sub
    ''' <summary>
    ''' Same pattern as chgPOUSEC, but the upper haunch section 0 is copied to section 1 only while
    ''' chk_sym_jar is checked.
    ''' </summary>
    Sub chgSEC_JARSUP(ByRef d As Short, ByRef nupou As Short)
        JarSup_Sec(nupou) = Offset_Section(JarSup_Sec(nupou), d, False)
        SEC_JarSup(nupou).Text = LibelléSection(JarSup_Sec(nupou), True, 1, 1000, False, -1)
        OnChgSEC_JARSUP(nupou)
        If nupou = 0 And chk_sym_jar.CheckState = CheckState.Checked Then
            JarSup_Sec(1) = JarSup_Sec(0)
            SEC_JarSup(1).Text = LibelléSection(JarSup_Sec(0), True, 1, 1000, False, -1)
            OnChgSEC_JARSUP(1)
        End If
        VerifAuto()
    End Sub
    ''' <summary>
    ''' Same as chgSEC_JARSUP for the lower haunch sections, using the same chk_sym_jar box.
    ''' </summary>
    Sub chgSEC_JARINF(ByRef d As Short, ByRef nupou As Short)
        JarInf_Sec(nupou) = Offset_Section(JarInf_Sec(nupou), d, False)
        SEC_JarINF(nupou).Text = LibelléSection(JarInf_Sec(nupou), True, 1, 1000, False, -1)
        OnChgSEC_JARINF(nupou)
        If nupou = 0 And chk_sym_jar.CheckState = CheckState.Checked Then
            JarInf_Sec(1) = JarInf_Sec(0)
            SEC_JarINF(1).Text = LibelléSection(JarInf_Sec(0), True, 1, 1000, False, -1)
            OnChgSEC_JARINF(1)
        End If
        VerifAuto()
    End Sub

    ''' <summary>
    ''' Updates the material combo from the section's nuprf and the plus and minus buttons for that
    ''' section. VerifAuto runs here and again at the end of the calling chg routine.
    ''' </summary>
    Sub OnChgSEC_POU(ByRef nupou As Short)
        OnChg_Sec_Mat(cmbPOUmat(nupou), POU_sec(nupou).nuprf)
        OnChange_Sec(POU_sec(nupou), imgPouSec_Moins(nupou), imgPouSec_PLUS(nupou), False)
        VerifAuto()
    End Sub
    ''' <summary>
    ''' Refreshes the upper haunch stepper buttons for section nupou, then checks again.
    ''' </summary>
    Sub OnChgSEC_JARSUP(ByRef nupou As Short)
        OnChange_Sec(JarSup_Sec(nupou), imgJARSUP_SEC_Moins(nupou), imgJARSUP_SEC_Plus(nupou), False)
        VerifAuto()
    End Sub
    ''' <summary>
    ''' Refreshes the lower haunch stepper buttons for section nupou, then checks again.
    ''' </summary>
    Sub OnChgSEC_JARINF(ByRef nupou As Short)
        OnChange_Sec(JarInf_Sec(nupou), imgJARINF_SEC_Moins(nupou), imgJARINF_SEC_Plus(nupou), False)
        VerifAuto()
    End Sub

End Class
