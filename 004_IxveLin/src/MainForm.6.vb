' Sets up the main form's keyboard shortcuts: KeyDown decodes the modifier state and dispatches
' Ctrl and Alt combinations, F1, zoom keys and single letters, while KeyPress handles typed
' characters such as U, X, N and 0. Most letters flip a display flag in CMN_PTQ_ATT.OptAffAtt for
' the current joint type held in CMN_PTQ_ATT.ATT_typ, or in module-level option records of the
' splice and Enc_PouPou modules, then call BL_GRAPH.redess to redraw. Both handlers skip
' joint-specific keys while ATT_typ is 0. KeyDown runs before KeyPress for the same key, so one
' press of H or N passes through both handlers.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class MainForm
    Inherits System.Windows.Forms.Form
#Region "Main_KeyPress - CHANGE - 07/02/2007"
    Private Sub Main_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier bits sit above the key code in KeyData: Shift is &H10000, Control &H20000 and
        ' Alt &H40000. Integer division therefore leaves 1, 2 or 4, or their sum; for example,
        ' Ctrl+Alt gives 6, which falls to the final Else branch.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim i As Integer
        If Shift = 2 Then '-   le test (=2) signifie que seule la touche CTRL est appuyée.
            Select Case KeyCode
                Case Asc("P")
                    Call BOLERO1.bascule_PERSPECTIVE()
                    KeyCode = 0
                Case Asc("X")
                    Call BOLERO1.Disp_Opt1(9999)
                    KeyCode = 0
                Case Asc("T")
                    Select Case CMN_PTQ_ATT.ATT_typ
                        Case e_JType.AngleGusset, e_JType.Enc_PouPou, e_JType.TubeBride, e_JType.TubeGusset
                            ' AffCota is forced on. In ModeDessin 0, axes, outline and section
                            ' names are enabled, and the cut line and the four masks are disabled.
                            ' In ModeDessin 1, three Pers flags are enabled. Any other ModeDessin
                            ' value only gets AffCota.
                            With CMN_PTQ_ATT.OptAffAtt(CMN_PTQ_ATT.ATT_typ)
                                .AffCota = True
                                Select Case .ModeDessin
                                    Case 0
                                        .Elev_Axe_P = True
                                        .Elev_Axe_S = True
                                        .Elev_Epure = True
                                        .Elev_TraitCoupe = False
                                        .Elev_mskBAR_P = False
                                        .Elev_mskBAR_S = False
                                        .Elev_mskPLA_P = False
                                        .Elev_mskPLA_S = False
                                        .Elev_NomSec_P = True
                                        .Elev_NomSec_S = True
                                    Case 1
                                        .Pers_PouAxe = True
                                        .Pers_Epure = True
                                        .Pers_TraitCoupe = True
                                End Select
                                BL_GRAPH.redess()
                            End With
                        Case e_JType.Splice1, e_JType.Splice2
                            ' Splice types apply BL06_OptAffVue_Tout to each of the four view
                            ' option records, then redraw once.
                            Call BL06_module_Eclissage.BL06_OptAffVue_Tout(BL06_module_Eclissage.BL06_OptAff_Elev)
                            Call BL06_module_Eclissage.BL06_OptAffVue_Tout(BL06_module_Eclissage.BL06_OptAff_Dessus)
                            Call BL06_module_Eclissage.BL06_OptAffVue_Tout(BL06_module_Eclissage.BL06_OptAff_Coupe)
                            Call BL06_module_Eclissage.BL06_OptAffVue_Tout(BL06_module_Eclissage.A06_OptAff_Persp)
                            BL_GRAPH.redess()
                    End Select
                    ' Returns whatever the joint type, so other types, including 0, get no change
                    ' and no redraw.
                    Exit Sub
                Case Asc("K")
                    Call BOLERO1.BL_TPL_Form_KeyDown_CtrlK()
                    KeyCode = 0
                    Exit Sub
                Case Else
                    ' Any other Ctrl key is passed on to g3d.Form_Common3DKeyDown_CtrlMask.
                    Call g3d.Form_Common3DKeyDown_CtrlMask(KeyCode)
            End Select
        ElseIf Shift = 4 Then
            Select Case KeyCode
                Case Asc("A")
                    ' Alt+A makes the same zoom call as the Home key below.
                    Call Global.IxveLin.GRAPH.cmdZoom(0, False)
                    KeyCode = 0
                    Shift = 0
                Case Asc("4"), Asc("1")
                    Call BOLERO1.bascule_PERSPECTIVE()
                    KeyCode = 0
                    Shift = 0
                Case Else

            End Select

        Else
            ' Reached with no modifier, with Shift alone, or with modifier combinations. F1 is
            ' served before the ATT_typ test, so it works even when ATT_typ is 0.
            Select Case KeyCode
                Case System.Windows.Forms.Keys.F1
                    Call COMMUN.CHM_PrgSommaire()
                Case Else
            End Select
            ' Every key below needs a current joint type; i is its index into OptAffAtt.
            If CMN_PTQ_ATT.ATT_typ = 0 Then Exit Sub
            i = CMN_PTQ_ATT.ATT_typ
            Select Case KeyCode
                Case Asc("W")
                    CMN_PTQ_ATT.OptAffAtt(i).Gen_Wld = Not CMN_PTQ_ATT.OptAffAtt(i).Gen_Wld
                    Call BL_GRAPH.redess()
                Case Asc("H")
                    With CMN_PTQ_ATT.OptAffAtt(i)
                        ' In mode 0, the S flag is copied from the toggled P flag, so both end
                        ' equal even if they differed before. H does not redraw here; KeyPress
                        ' redraws on the H character that follows.
                        Select Case .ModeDessin
                            Case 0
                                CMN_PTQ_ATT.OptAffAtt(i).ElevP_LigneCaché = Not CMN_PTQ_ATT.OptAffAtt(i).ElevP_LigneCaché
                                CMN_PTQ_ATT.OptAffAtt(i).ElevS_LigneCaché = CMN_PTQ_ATT.OptAffAtt(i).ElevP_LigneCaché
                            Case 1
                                CMN_PTQ_ATT.OptAffAtt(i).Pers_LigneCaché = Not CMN_PTQ_ATT.OptAffAtt(i).Pers_LigneCaché
                        End Select
                    End With
                Case Asc("N")
                    CMN_PTQ_ATT.OptAffAtt(i).notas = Not CMN_PTQ_ATT.OptAffAtt(i).notas
                    KeyCode = 0
                    Call BL_GRAPH.redess()
                Case Asc("P")
                    ' P only acts in mode 0; the S section-name flag is copied from P, as with H.
                    If CMN_PTQ_ATT.OptAffAtt(i).ModeDessin = 0 Then
                        CMN_PTQ_ATT.OptAffAtt(i).Elev_NomSec_P = Not CMN_PTQ_ATT.OptAffAtt(i).Elev_NomSec_P
                        CMN_PTQ_ATT.OptAffAtt(i).Elev_NomSec_S = CMN_PTQ_ATT.OptAffAtt(i).Elev_NomSec_P
                        Call BL_GRAPH.redess()
                    End If
                Case Asc("C")
                    If CMN_PTQ_ATT.OptAffAtt(i).ModeDessin = 0 Then
                        CMN_PTQ_ATT.OptAffAtt(i).AffCota = Not CMN_PTQ_ATT.OptAffAtt(i).AffCota
                        If CMN_PTQ_ATT.OptAffAtt(i).AffCota Then
                            Select Case CMN_PTQ_ATT.ATT_typ
                                ' Once dimensions have just been turned on for Enc_PouPou,
                                ' A07_ElevBou_Cotations is set to -1 (True as an integer) only if
                                ' it is 0 and OptAffAtt(7).VPLA_Pos is 0. OptAffAtt(7) is read
                                ' with a fixed index, not i.
                                Case e_JType.Enc_PouPou
                                    If CMN_PTQ_ATT.OptAffAtt(7).VPLA_Pos = 0 Then
                                        If Not BL07_Module_EncPouPou.A07_ElevBou_Cotations Then
                                            BL07_Module_EncPouPou.A07_ElevBou_Cotations = -1
                                        End If
                                    End If
                                Case e_JType.TubeBride
                                    ' For TubeBride, if all four dimension flags are off, the
                                    ' horizontal bolt and plate flags are switched on, and the
                                    ' vertical ones too only for a section of form K. If any flag
                                    ' was already on, all four are left as they are.
                                    If Not CMN_PTQ_ATT.OptAffAtt(CMN_PTQ_ATT.ATT_typ).VPLA_bou_cotV And Not CMN_PTQ_ATT.OptAffAtt(CMN_PTQ_ATT.ATT_typ).VPLA_bou_CotH And Not CMN_PTQ_ATT.OptAffAtt(CMN_PTQ_ATT.ATT_typ).VPLA_pla_CotV And Not CMN_PTQ_ATT.OptAffAtt(CMN_PTQ_ATT.ATT_typ).VPLA_pla_CotH Then
                                        CMN_PTQ_ATT.OptAffAtt(CMN_PTQ_ATT.ATT_typ).VPLA_bou_CotH = True
                                        If BL09_Module_AttTUBE_Brides.Att09.sec.pro.typ = METAL.e_SectionForm.K Then
                                            CMN_PTQ_ATT.OptAffAtt(CMN_PTQ_ATT.ATT_typ).VPLA_bou_cotV = True
                                            CMN_PTQ_ATT.OptAffAtt(CMN_PTQ_ATT.ATT_typ).VPLA_pla_CotV = True
                                        End If
                                        CMN_PTQ_ATT.OptAffAtt(CMN_PTQ_ATT.ATT_typ).VPLA_pla_CotH = True
                                    End If
                            End Select
                        End If
                        ' The redraw happens only in mode 0; in other modes, C changes nothing.
                        Call BL_GRAPH.redess()
                    End If
                    KeyCode = 0
                ' KeyCode holds a Keys value, and Asc("s") is 115, which equals Keys.F4. This case
                ' therefore fires on F4, not on the S letter key, which is Keys.S = 83.
                Case Asc("s")
                    Call ouvre_prop()
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Home
                    Call Global.IxveLin.GRAPH.cmdZoom(0, False)
                Case System.Windows.Forms.Keys.PageUp
                    ' PageUp, PageDown and the keypad +/- keys zoom about the last mouse position
                    ' stored in xmouse and ymouse, converted to Integer.
                    Call Global.IxveLin.GRAPH.Zoom_PageUp(CInt(Me.xmouse), CInt(Me.ymouse))
                ' Keys.Add and Keys.Subtract are the numeric keypad keys.
                Case System.Windows.Forms.Keys.Add
                    Call Global.IxveLin.GRAPH.Zoom_Plus(CInt(Me.xmouse), CInt(Me.ymouse))
                Case System.Windows.Forms.Keys.PageDown
                    Call Global.IxveLin.GRAPH.Zoom_PageDown(CInt(Me.xmouse), CInt(Me.ymouse))
                Case System.Windows.Forms.Keys.Subtract
                    Call Global.IxveLin.GRAPH.Zoom_Minus(CInt(Me.xmouse), CInt(Me.ymouse))
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Works on the typed character rather than the physical key, so upper and lower case are
    ''' listed together. Setting KeyAscii to 0 marks the character as handled at the end.
    ''' </summary>
    Private Sub Main_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim bb As Boolean
        Select Case KeyAscii
            Case Asc("U"), Asc("u")
                ' U opens RTF_Options modally, with COMMUN.OuvreOnglet set to 2 beforehand, and
                ' does so whatever ATT_typ is.
                COMMUN.OuvreOnglet = 2
                My.Forms.RTF_Options.ShowDialog(Me)
            Case Else
                If CMN_PTQ_ATT.ATT_typ = 0 Then
                Else
                    Dim i As Integer
                    i = CMN_PTQ_ATT.ATT_typ
                    Select Case KeyAscii
                        Case Asc("X"), Asc("x")
                            ' Once X turns Axe on, mode 0 enables both elevation axes if both were
                            ' off, and mode 1 enables Pers_PouAxe. Turning Axe on in those modes
                            ' thus leaves at least one of that mode's axis flags set.
                            CMN_PTQ_ATT.OptAffAtt(i).Axe = Not CMN_PTQ_ATT.OptAffAtt(i).Axe
                            If CMN_PTQ_ATT.OptAffAtt(i).Axe = True Then
                                Select Case CMN_PTQ_ATT.OptAffAtt(i).ModeDessin
                                    Case 0
                                        If Not CMN_PTQ_ATT.OptAffAtt(i).Elev_Axe_P And Not CMN_PTQ_ATT.OptAffAtt(i).Elev_Axe_S Then
                                            CMN_PTQ_ATT.OptAffAtt(i).Elev_Axe_P = True
                                            CMN_PTQ_ATT.OptAffAtt(i).Elev_Axe_S = True
                                        End If
                                    Case 1
                                        If Not CMN_PTQ_ATT.OptAffAtt(i).Pers_PouAxe Then CMN_PTQ_ATT.OptAffAtt(i).Pers_PouAxe = True
                                End Select
                            End If
                            Call BL_GRAPH.redess()
                        Case Asc("H"), Asc("h")
                            ' H only redraws here, after KeyDown has already flipped the
                            ' hidden-line flags.
                            Call BL_GRAPH.redess()
                        Case Asc("N"), Asc("n")
                            Select Case CMN_PTQ_ATT.ATT_typ
                                Case e_JType.Enc_PouPou
                                    BL07_Module_EncPouPou.A07_AffPointAccroch = Not (BL07_Module_EncPouPou.A07_AffPointAccroch)
                                Case e_JType.Splice1, e_JType.Splice2
                                    If CMN_PTQ_ATT.OptAffAtt(i).ModeDessin = 0 Then
                                        ' bb is Not(A Or B): if either flag is on, both are turned
                                        ' off, and only when both are off are both turned on. For
                                        ' example, A True and B False gives bb False. In
                                        ' perspective, the two flags are flipped separately and
                                        ' can stay unequal.
                                        bb = Not (BL06_module_Eclissage.BL06_OptAff_Elev.BouAME_Num Or BL06_module_Eclissage.BL06_OptAff_Dessus.BouAIL_Num)
                                        BL06_module_Eclissage.BL06_OptAff_Elev.BouAME_Num = bb
                                        BL06_module_Eclissage.BL06_OptAff_Dessus.BouAIL_Num = bb
                                    Else
                                        BL06_module_Eclissage.A06_OptAff_Persp.BouAIL_Num = Not BL06_module_Eclissage.A06_OptAff_Persp.BouAIL_Num
                                        BL06_module_Eclissage.A06_OptAff_Persp.BouAME_Num = Not BL06_module_Eclissage.A06_OptAff_Persp.BouAME_Num
                                    End If
                            End Select
                            Call BL_GRAPH.redess()
                            KeyAscii = 0
                        ' "à" shares the 0 key on a French AZERTY layout, so either character
                        ' toggles Elev_Eclatée. This only happens in mode 0 and is followed by
                        ' recadre rather than redess.
                        Case Asc("0"), Asc("à")
                            If CMN_PTQ_ATT.OptAffAtt(i).ModeDessin = 0 Then
                                CMN_PTQ_ATT.OptAffAtt(i).Elev_Eclatée = Not (CMN_PTQ_ATT.OptAffAtt(i).Elev_Eclatée)
                                Call Global.IxveLin.GRAPH.recadre()
                            End If
                            KeyAscii = 0
                    End Select
                End If
        End Select
        ' The possibly zeroed code is written back. Chr(0) together with Handled = True stops the
        ' character from being processed further, while unchanged codes pass through.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
#End Region
End Class
