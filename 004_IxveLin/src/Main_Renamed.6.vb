' Handles keyboard input for the main form: KeyDown splits keys by modifier (Ctrl, Alt, or the
' rest) into display-option presets, zoom commands and help, and KeyPress handles the character
' keys X, H, N and 0. Both handlers edit the OptAffAtt entry indexed by the current ATT_typ, then
' call BL_GRAPH.redess or GRAPH.recadre so the drawing reflects the new flags. Shift-H in KeyDown
' flips the hidden-line flags but leaves the redraw to KeyPress's H case. In KeyPress a zeroed
' KeyAscii is written back and marks the event handled.
Imports VB = Microsoft.VisualBasic
Partial Friend Class Main_Renamed
    Inherits System.Windows.Forms.Form
#Region "SOURIS & CLAVIER"

    Private Sub Main_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier bits sit above the low word of KeyData, so integer division by &H10000 gives 1
        ' for Shift, 2 for Ctrl and 4 for Alt. Ctrl+P (&H20050) yields 2, while Ctrl+Shift yields
        ' 3 and falls through to the Else branch.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Dim j As Integer
        ' Ctrl alone; in this handler KeyCode is a local copy, so zeroing it only affects the code
        ' that follows.
        If Shift = 2 Then  '---------------------- Ctrl
            Select Case KeyCode

                Case System.Windows.Forms.Keys.P 'CTRL-P
                    BOLERO1.bascule_PERSPECTIVE()
                    KeyCode = 0

                Case System.Windows.Forms.Keys.X 'CTRL-X
                    BOLERO1.Disp_Opt1(9999)
                    KeyCode = 0

                Case System.Windows.Forms.Keys.T 'CTRL-T
                    ' Ctrl-T applies a display preset only for the four attachment types below and
                    ' for splicing; any other type ignores the key.
                    Select Case CMN_PTQ_ATT.ATT_typ
                        Case CMN_PTQ_ATT.e_TypAtt.TypAtt_Enc_PouPou, CMN_PTQ_ATT.e_TypAtt.TypAtt_TubeBride, CMN_PTQ_ATT.e_TypAtt.TypAtt_TubeGousset, CMN_PTQ_ATT.e_TypAtt.TypAtt_CornGousset
                            ' The enum value of the attachment type is used directly as the index
                            ' into OptAffAtt.
                            j = CMN_PTQ_ATT.ATT_typ

                            CMN_PTQ_ATT.OptAffAtt(j).AffCota = True

                            ' ModeDessin 0 is elevation and 1 is perspective. Elevation turns on
                            ' dimensions, axes, sketch and section names and turns off cut lines
                            ' and bar/plate masks; perspective turns on axis, sketch and cut line.
                            Select Case CMN_PTQ_ATT.OptAffAtt(j).ModeDessin
                                Case 0  'ELEV.
                                    CMN_PTQ_ATT.OptAffAtt(j).Elev_Axe_P = True
                                    CMN_PTQ_ATT.OptAffAtt(j).Elev_Axe_S = True
                                    CMN_PTQ_ATT.OptAffAtt(j).Elev_Epure = True
                                    CMN_PTQ_ATT.OptAffAtt(j).Elev_TraitCoupe = False
                                    CMN_PTQ_ATT.OptAffAtt(j).Elev_mskBAR_P = False
                                    CMN_PTQ_ATT.OptAffAtt(j).Elev_mskBAR_S = False
                                    CMN_PTQ_ATT.OptAffAtt(j).Elev_mskPLA_P = False
                                    CMN_PTQ_ATT.OptAffAtt(j).Elev_mskPLA_S = False
                                    CMN_PTQ_ATT.OptAffAtt(j).Elev_NomSec_P = True
                                    CMN_PTQ_ATT.OptAffAtt(j).Elev_NomSec_S = True

                                Case 1 'PERS
                                    CMN_PTQ_ATT.OptAffAtt(j).Pers_PouAxe = True
                                    CMN_PTQ_ATT.OptAffAtt(j).Pers_Epure = True
                                    CMN_PTQ_ATT.OptAffAtt(j).Pers_TraitCoupe = True

                            End Select
                            BL_GRAPH.redess()

                        Case CMN_PTQ_ATT.e_TypAtt.TypAtt_Eclissage
                            ' Splicing keeps separate option sets for the elevation, top, section
                            ' and perspective views, so each one is reset by BL06_OptAffVue_Tout
                            ' before a single redraw.
                            With BL06_module_Eclissage
                                BL06_OptAffVue_Tout(.BL06_OptAff_Elev)
                                BL06_OptAffVue_Tout(.BL06_OptAff_Dessus)
                                BL06_OptAffVue_Tout(.BL06_OptAff_Coupe)
                                BL06_OptAffVue_Tout(.A06_OptAff_Persp)

                                BL_GRAPH.redess()
                            End With

                        Case Else
                    End Select

                Case System.Windows.Forms.Keys.K 'CTRL-K
                    BOLERO1.BL_TPL_Form_KeyDown_CtrlK()
                    KeyCode = 0

                Case Else
                    ' Ctrl keys not listed here are passed to the shared 3D Ctrl handler.
                    g3d.Form_Common3DKeyDown_CtrlMask(KeyCode)
            End Select
        ElseIf Shift = 4 Then  '---------------------- Alt
            Select Case KeyCode
                Case Keys.A  'ALT-A
                    ' Alt-A gives the same zoom call as Home in the unmodified branch.
                    Call GRAPH.cmdZoom((0), (False))
                    KeyCode = 0 : Shift = 0
                Case Keys.D1, Keys.D4  'ALT-1/4
                    BOLERO1.bascule_PERSPECTIVE()
                    KeyCode = 0 : Shift = 0
            End Select
        Else
            ' F1 is checked before the early exit, so help opens even when no attachment type is
            ' selected.
            Select Case KeyCode
                Case System.Windows.Forms.Keys.F1
                    Call COMMUN.CHM_PrgSommaire()
            End Select

            'MODIFICATION DES OPTIONS DESSINS
            If ATT_typ = e_TypAtt.TypAtt_Aucun Then Exit Sub

            j = ATT_typ
            ' Shift is not tested in this branch, so these letters act the same whether or not
            ' Shift is held.
            Select Case KeyCode
                Case System.Windows.Forms.Keys.W 'SHIFT-W
                    OptAffAtt(j).Gen_Wld = Not OptAffAtt(j).Gen_Wld
                    BL_GRAPH.redess()

                Case System.Windows.Forms.Keys.H 'SHIFT-H
                    ' In elevation the secondary hidden-line flag is copied from the toggled
                    ' primary, so the two end up equal even if they differed. No redraw happens
                    ' here because KeyPress's H case redraws.
                    Select Case OptAffAtt(j).ModeDessin
                        Case 0 'ELEV.
                            OptAffAtt(j).ElevP_LigneCaché = Not OptAffAtt(j).ElevP_LigneCaché
                            OptAffAtt(j).ElevS_LigneCaché = OptAffAtt(j).ElevP_LigneCaché
                        Case 1 'PERS
                            OptAffAtt(j).Pers_LigneCaché = Not OptAffAtt(j).Pers_LigneCaché

                    End Select

                Case System.Windows.Forms.Keys.N 'SHIFT +N
                    OptAffAtt(j).notas = Not OptAffAtt(j).notas
                    KeyCode = 0 'N ne sera plus considéré comme flèche gauche !
                    BL_GRAPH.redess()

                Case System.Windows.Forms.Keys.P 'SHIFT P
                    If OptAffAtt(j).ModeDessin = 0 Then 'ELEV
                        OptAffAtt(j).Elev_NomSec_P = Not OptAffAtt(j).Elev_NomSec_P
                        ' Section names of secondary and primary parts are kept in step the same
                        ' way as the hidden-line flags.
                        OptAffAtt(j).Elev_NomSec_S = OptAffAtt(j).Elev_NomSec_P
                        BL_GRAPH.redess()
                    End If

                Case System.Windows.Forms.Keys.C 'SHIFT +C
                    If OptAffAtt(j).ModeDessin = 0 Then 'ELEV
                        ' Dimensions toggle only in elevation. When they are switched on, some
                        ' types get defaults so that at least some dimensions show.
                        OptAffAtt(j).AffCota = Not OptAffAtt(j).AffCota
                        If OptAffAtt(j).AffCota Then
                            Select Case ATT_typ
                                Case CMN_PTQ_ATT.e_TypAtt.TypAtt_Enc_PouPou
                                    If OptAffAtt(CMN_PTQ_ATT.e_TypAtt.TypAtt_Enc_PouPou).VPLA_Pos = CMN_PTQ_ATT.e_CarPos.CarPos_SS Then

                                        ' Sets the flag to -1 (True) only when it is currently
                                        ' zero, so an existing non-zero value is kept.
                                        If Not A07_ElevBou_Cotations Then A07_ElevBou_Cotations = -1

                                    End If
                                Case CMN_PTQ_ATT.e_TypAtt.TypAtt_TubeBride
                                    With OptAffAtt(j)
                                        ' Defaults apply only when all four dimension flags are
                                        ' off, so a user's existing choice survives the toggle.
                                        ' Horizontal dimensions are always turned on, and vertical
                                        ' ones only for formk section profiles.
                                        If .VPLA_bou_cotV = False And .VPLA_bou_CotH = False _
                                        And .VPLA_pla_CotV = False And .VPLA_pla_CotH = False Then

                                            .VPLA_bou_CotH = True

                                            If Att09.sec.pro.typ = METAL.e_form_sec.formk Then
                                                .VPLA_bou_cotV = True
                                                .VPLA_pla_CotV = True
                                            End If
                                            .VPLA_pla_CotH = True
                                        End If
                                    End With

                                Case Else
                            End Select
                            '"case TubeSuspension" non géré car plsr cotes !
                        End If
                        BL_GRAPH.redess()
                    End If
                    ' The key is marked consumed even in perspective, where C changes nothing.
                    KeyCode = 0

                Case Keys.F4
                    Call ouvre_prop()
                    KeyCode = 0

                Case System.Windows.Forms.Keys.Home
                    Call GRAPH.cmdZoom((0), (False))

                Case System.Windows.Forms.Keys.PageUp     'PgUp
                    ' Zoom commands get the last stored mouse coordinates, rounded to integers by
                    ' CInt.
                    Call GRAPH.Zoom_PageUp(CInt(xmouse), CInt(ymouse))

                Case System.Windows.Forms.Keys.Add     '+
                    Call GRAPH.Zoom_Plus(CInt(xmouse), CInt(ymouse))

                Case System.Windows.Forms.Keys.PageDown     'PgDn
                    Call GRAPH.Zoom_PageDown(CInt(xmouse), CInt(ymouse))

                Case System.Windows.Forms.Keys.Subtract     '-
                    Call GRAPH.Zoom_Minus(CInt(xmouse), CInt(ymouse))

            End Select
        End If
    End Sub

    Private Sub Main_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Asc converts the character to its code so the Case list can compare characters both in
        ' upper and in lower case.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Dim j As Integer
        ' With no attachment type there is nothing to edit, and KeyChar is left untouched.
        If ATT_typ = e_TypAtt.TypAtt_Aucun Then Exit Sub

        j = ATT_typ
        Select Case KeyAscii

            'Touche X permet de masquer un axe :
            Case Asc("X"), Asc("x")
                ' When the axis flag is turned on, at least one axis display flag is forced on so
                ' the toggle has a visible effect: both elevation axes when both were off, or the
                ' perspective axis.
                OptAffAtt(j).Axe = Not OptAffAtt(j).Axe
                If OptAffAtt(j).Axe Then
                    Select Case OptAffAtt(j).ModeDessin
                        Case 0 'Elev
                            If OptAffAtt(j).Elev_Axe_P = False And OptAffAtt(j).Elev_Axe_S = False Then
                                OptAffAtt(j).Elev_Axe_P = True
                                OptAffAtt(j).Elev_Axe_S = True
                            End If

                        Case 1 'PERS
                            If Not OptAffAtt(j).Pers_PouAxe Then OptAffAtt(j).Pers_PouAxe = True

                    End Select
                End If
                BL_GRAPH.redess()

                'Touche H permet de masquer les lignes cachées :
            Case Asc("H"), Asc("h")
                ' H only redraws; the hidden-line flags are flipped in KeyDown.
                BL_GRAPH.redess()

                'touche N permet de masquer les noms des sections :
            Case Asc("N"), Asc("n")
                Select Case ATT_typ
                    Case CMN_PTQ_ATT.e_TypAtt.TypAtt_Enc_PouPou
                        ' CShort(Not x) flips the anchor-point flag between 0 and -1.
                        A07_AffPointAccroch = CShort(Not (A07_AffPointAccroch))

                    Case CMN_PTQ_ATT.e_TypAtt.TypAtt_Eclissage
                        If OptAffAtt(j).ModeDessin = 0 Then 'ELEV
                            ' is_pla is True if either numbering is shown, and both are then set
                            ' to its opposite. For example, elevation on and top off gives is_pla
                            ' True, so both go off, and the next press turns both on.
                            Dim is_pla As Boolean = (BL06_OptAff_Elev.BouAME_Num Or BL06_OptAff_Dessus.BouAIL_Num)
                            BL06_OptAff_Elev.BouAME_Num = Not is_pla
                            BL06_OptAff_Dessus.BouAIL_Num = Not is_pla

                        Else
                            ' In perspective each numbering is flipped on its own, so a mixed
                            ' state stays mixed.
                            A06_OptAff_Persp.BouAIL_Num = Not A06_OptAff_Persp.BouAIL_Num
                            A06_OptAff_Persp.BouAME_Num = Not A06_OptAff_Persp.BouAME_Num

                        End If

                End Select
                BL_GRAPH.redess()
                KeyAscii = 0

                'Touche 0 permet d'éclater l'élévation :
            Case Asc("0"), Asc("à")
                ' "à" sits on the same key as 0 on a French keyboard without Shift. Exploding the
                ' elevation changes its extent, so recadre is called instead of a plain redraw.
                If OptAffAtt(j).ModeDessin = 0 Then 'elev
                    OptAffAtt(j).Elev_Eclatée = Not OptAffAtt(j).Elev_Eclatée 'Elev.
                    GRAPH.recadre()
                End If
                KeyAscii = 0
        End Select

        ' A zeroed code becomes Chr(0) and Handled is set, so the character goes no further.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
#End Region

End Class
