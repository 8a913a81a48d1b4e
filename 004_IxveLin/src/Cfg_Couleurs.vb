''' <summary>
''' Form that lets the user edit the colour and line width of several graph elements and the graph
''' background, then writes them back into the shared trait records and the configuration. On load,
''' each stored trait is copied into a swatch in the pic control array: the colour goes into
''' ForeColor and the width into Image.Tag.DrawWidth. Rows not used here are hidden. Clicking a
''' swatch picks a colour, and PLUS/MOINS change the width. LireValeur later reads the swatches
''' back, saves them and repaints the main graph background. With auto-validate on, ValideAuto
''' applies every edit at once; otherwise the Apply or Validate button applies them, and the
''' IsInitializing and iniLoadForm flags suppress applying while controls are being filled.
''' </summary>
Friend Class Cfg_Couleurs
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each P_ constant is a shared index into the pic, PLUS and MOINS control arrays, so one value
    ''' addresses a swatch and its two width buttons.
    ''' </summary>
    Const P_BAR As Short = 0
    Const P_PLA As Short = 1
    Const P_CCH As Short = 2
    Const P_AXE As Short = 3
    Const P_TXT As Short = 4
    Const P_BOU As Short = 5
    Const P_RUI As Short = 6
    Const P_COTTXT As Short = 7
    Const P_EFF As Short = 8
    Const P_TITRE As Short = 9
    Const P_FOND As Short = 10
    Const P_TOUS As Short = 11
    Const P_SEC As Short = 12
    Const P_CADRE As Short = 13
    Const P_COTLIN As Short = 14
    Const P_WLD As Short = 15

    ''' <summary>
    ''' Set once the last selected tab has been restored on first activation; cleared on close so
    ''' the next opening restores it again.
    ''' </summary>
    Dim iniSS As Boolean
    ''' <summary>
    ''' When true, each edit is applied immediately through ValideAuto; loaded from and saved to the
    ''' OptColor_AutoValide setting.
    ''' </summary>
    Dim AutoValide As Boolean
    Dim IsInitializing As Boolean

    '09/09/03 COMPLETE
    Private Sub annule()
        ' Closes without calling LireValeur, so edits not yet applied are dropped; edits already
        ' applied by auto-validate stay in effect.
        Me.Close()
    End Sub
    ''' <summary>
    ''' This handler and the two below return early while IsInitializing is set, and otherwise only
    ''' call ValideAuto, which does nothing unless auto-validate is on.
    ''' </summary>
    Private Sub chkEpAxe_tj_1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkEpAxe_tj_1.CheckStateChanged
        If IsInitializing Then
            Exit Sub
        End If
        ValideAuto()
    End Sub
    Private Sub cmbIMPRCOLOR_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbIMPRCOLOR.SelectedIndexChanged
        If IsInitializing Then
            Exit Sub
        End If
        ValideAuto()
    End Sub
    Private Sub cmbTRAIT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTRAIT.SelectedIndexChanged
        If IsInitializing Then
            Exit Sub
        End If
        ValideAuto()
    End Sub
    Private Sub Cfg_Couleurs_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Activated fires each time the form regains focus, so the flag limits the tab restore to
        ' the first activation.
        If Not iniSS Then
            SSTab_LastTab(Me, SSTab1, False, -1)
            iniSS = True
        End If
    End Sub
    Private Sub Cfg_Couleurs_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim Keyascii As Short = Asc(eventArgs.KeyChar)

        ' The character code is compared with Keys values, which equal the ASCII codes 13 for
        ' Enter and 27 for Escape.
        Select Case Keyascii
            Case System.Windows.Forms.Keys.Return
                valide()
            Case System.Windows.Forms.Keys.Escape
                annule()
        End Select
        eventArgs.KeyChar = Chr(Keyascii)
        If Keyascii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub Cfg_Couleurs_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SetupFormRead(Me, "")

        barOutilsInit(imgQUITTER, ICO.ImgQUITTER, "", 1, 0)
        barOutilsAjout(imgVALIDER, ICO.imgVALIDER, True, "")
        barOutilsAjout(imgAPPLIQUER, ICO.imgAPPLIQUER, False, "")
        barOutilsAjout_AutoVerif(Me)

        barOutilsAjout(imgTABPEN, ICO.imgTABPEN, True, "Table - traits")
        barOutilsAjout(imgTABFNT, ICO.imgTABFNT, False, "Table - #-1023#")

        ' Keeps ValideAuto inert while the swatches are being filled, so no half-loaded values are
        ' written back.
        iniLoadForm = True

        ' The background swatch gets the same fore and back colour so it shows as a solid block;
        ' LireValeur reads only its BackColor.
        pic(Cfg_Couleurs.P_FOND).BackColor = System.Drawing.ColorTranslator.FromOle(GraphBackColor)
        pic(Cfg_Couleurs.P_FOND).ForeColor = System.Drawing.ColorTranslator.FromOle(GraphBackColor)

        ' Only rows filled by T_init are read back in LireValeur; the rows hidden below are not
        ' read back.
        T_init(Cfg_Couleurs.P_BAR, BL_GRAPH.BarTrait)
        T_init(Cfg_Couleurs.P_PLA, BL_GRAPH.PlaTrait)
        pic(Cfg_Couleurs.P_AXE).Visible = False : MOINS(Cfg_Couleurs.P_AXE).Visible = False : PLUS(Cfg_Couleurs.P_AXE).Visible = False : lblBarAxe.Visible = False
        T_init(Cfg_Couleurs.P_TXT, BL_GRAPH.TxtTrait)
        pic(Cfg_Couleurs.P_BOU).Visible = False : MOINS(Cfg_Couleurs.P_BOU).Visible = False : PLUS(Cfg_Couleurs.P_BOU).Visible = False : lblBOU.Visible = False
        pic(Cfg_Couleurs.P_WLD).Visible = False : MOINS(Cfg_Couleurs.P_WLD).Visible = False : PLUS(Cfg_Couleurs.P_WLD).Visible = False
        pic(Cfg_Couleurs.P_CCH).Visible = False : MOINS(Cfg_Couleurs.P_CCH).Visible = False : PLUS(Cfg_Couleurs.P_CCH).Visible = False : lblLignesCach.Visible = False
        T_init(Cfg_Couleurs.P_RUI, TraitRuin)
        T_init(Cfg_Couleurs.P_TITRE, TPLtxt)
        T_init(Cfg_Couleurs.P_CADRE, TPLlin)
        lblCOT.Visible = False : pic(Cfg_Couleurs.P_COTTXT).Visible = False : MOINS(Cfg_Couleurs.P_COTTXT).Visible = False : PLUS(Cfg_Couleurs.P_COTTXT).Visible = False : lblCOTTXT.Visible = False
        pic(Cfg_Couleurs.P_COTLIN).Visible = False : MOINS(Cfg_Couleurs.P_COTLIN).Visible = False : PLUS(Cfg_Couleurs.P_COTLIN).Visible = False : lblCOTLIN.Visible = False
        pic(Cfg_Couleurs.P_EFF).Visible = False : MOINS(Cfg_Couleurs.P_EFF).Visible = False : PLUS(Cfg_Couleurs.P_EFF).Visible = False : lblEff.Visible = False
        T_init(Cfg_Couleurs.P_SEC, BL_GRAPH.SecTrait)

        ' With a row of 0, P_init skips the table lookup and only sets the button images, so the
        ' all-swatches row keeps its designer colour.
        P_init(Cfg_Couleurs.P_TOUS, 0)
        ' Passes 0 where PLUS passes 1 and MOINS passes -1, so every swatch is redrawn without a
        ' width step.
        P_refresh_All(0)

        Traceur_AffiCfg(Me)

        AutoValide = (System.Math.Abs(GCfgInt(Prog, "OptColor_AutoValide", 0)) <> 0)
        iniLoadForm = False

        ' CInt needs txtGrapTrait to hold a number at this point.
        UpDown1.Value = CInt(txtGrapTrait.Text)

        ' Runs after iniLoadForm is cleared, so if auto-validate is already on, the loaded values
        ' are applied once straight away.
        chkAutoValide_Click()
    End Sub
    ''' <summary>
    ''' Turning auto-validate on applies the current values at once and hides Validate and Apply.
    ''' The ON and OFF images swap so that only the one that changes the mode is shown. The state is
    ''' then persisted.
    ''' </summary>
    Private Sub chkAutoValide_Click()
        If AutoValide And Not iniLoadForm Then ValideAuto()

        imgVALIDER.Visible = Not (AutoValide)
        imgAPPLIQUER.Visible = Not (AutoValide)

        imgAUTOCALCUL_ON.Visible = Not (AutoValide)
        imgAUTOCALCUL_OFF.Visible = (AutoValide)

        WCfgInt(Prog, "OptColor_AutoValide", AutoValide)
    End Sub

    ''' <summary>
    ''' Single gate for immediate application: it only acts outside loading and with auto-validate
    ''' on.
    ''' </summary>
    Sub ValideAuto()
        '09/09/03 COMPLETE
        If iniLoadForm Or Not AutoValide Then Exit Sub

        LireValeur()
        redess()
    End Sub

    Private Sub imgAUTOCALCUL_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_OFF.Click
        AutoValide = False
        chkAutoValide_Click()
    End Sub
    Private Sub imgAUTOCALCUL_ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAUTOCALCUL_ON.Click
        AutoValide = True
        chkAutoValide_Click()
    End Sub

    ''' <summary>
    ''' Saves the window layout and current tab, whichever button closed the form.
    ''' </summary>
    Private Sub Cfg_Couleurs_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SetupFormSave(Me, "")
        SSTab_SaveDer(Me, SSTab1, False)
        iniSS = False
        Me.Dispose()
    End Sub
    Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
        LireValeur()
        redess()
    End Sub
    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        valide()
    End Sub
    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
        annule()
    End Sub

    ''' <summary>
    ''' Colour is taken as an OLE value from the swatch ForeColor, and width from
    ''' Image.Tag.DrawWidth. Both are written into t, which is ByRef, so the caller's shared record
    ''' changes. A nonempty key also saves them as "colour width", for example colour 255 with width
    ''' 2 becomes "255 2"; an empty key updates memory only.
    ''' </summary>
    Private Overloads Sub LecSaveTrait(ByRef cle As String, ByRef IndeX As Short, ByRef t As t_trait)
        t.DrawColor = System.Drawing.ColorTranslator.ToOle(pic(IndeX).ForeColor)
        t.DrawWidth = pic(IndeX).Image.Tag.DrawWidth
        If cle > "" Then WCfgStr(Prog, cle, CStr(t.DrawColor) & " " & CStr(t.DrawWidth), False)
    End Sub
    Private Sub LireValeur()
        '09/09/03 COMPLETE
        LecSaveTrait("TRAIT_BAR", Cfg_Couleurs.P_BAR, BL_GRAPH.BarTrait)
        LecSaveTrait("TRAIT_PLA", Cfg_Couleurs.P_PLA, BL_GRAPH.PlaTrait)
        LecSaveTrait("TRAIT_TXT", Cfg_Couleurs.P_TXT, BL_GRAPH.TxtTrait)
        LecSaveTrait("TRAIT_SEC", Cfg_Couleurs.P_SEC, BL_GRAPH.SecTrait)

        ' Both TPL traits are updated in memory with no key and then persisted together by
        ' TPL_STD_SaveCfg.
        LecSaveTrait("", Cfg_Couleurs.P_CADRE, TPLlin)
        LecSaveTrait("", Cfg_Couleurs.P_TITRE, TPLtxt)
        TPL_STD_SaveCfg("")
        Cotation_SaveCfg()

        ' The background comes from BackColor, which only the FOND case of P_Color changes.
        GraphBackColor = System.Drawing.ColorTranslator.ToOle(pic(Cfg_Couleurs.P_FOND).BackColor)

        LecSaveTrait("COL_RUIN", Cfg_Couleurs.P_RUI, TraitRuin)

        ' The main graph background is repainted here before the value is stored under
        ' GraphicsColors.
        MainForm.graph.BackColor = System.Drawing.ColorTranslator.FromOle(GraphBackColor)
        WCfgStr("GraphicsColors", "BackColor", CStr(GraphBackColor), False)

        ' Counterpart of Traceur_AffiCfg in Load; it reads that section of the form back.
        Traceur_RecupCfg(Me)
    End Sub
    Private Sub valide()
        '09/09/03 COMPLETE
        LireValeur()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loops over every swatch, hidden rows included, with the same step i.
    ''' </summary>
    Private Sub P_refresh_All(ByRef i As Short)
        Dim j As System.Int16
        For j = 0 To pic.Count - 1
            P_refresh(pic(j), i, -2)
        Next
    End Sub
    ''' <summary>
    ''' The shared colour dialog starts on the swatch's current colour; on Cancel nothing changes.
    ''' </summary>
    Private Sub P_Color(ByRef IndeX As Short)
        '09/09/03 COMPLETE
        Dim j As Short
        Dim rtColor As System.Windows.Forms.ColorDialog

        rtColor = dia1Color
        rtColor.Color = pic(IndeX).ForeColor
        If rtColor.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            rtColor = Nothing
            Exit Sub
        End If

        Select Case pic(IndeX).Tag
            ' TOUT sets the ForeColor of every swatch, hidden ones included; the background is
            ' read from BackColor, so it is not affected.
            Case "TOUT"
                For j = 0 To pic.Count - 1
                    pic(j).ForeColor = rtColor.Color
                    P_refresh(pic(j), 0, -2)
                Next j
            Case "FOND"
                pic(IndeX).BackColor = rtColor.Color
                P_refresh_All(0)
            Case Else
                pic(IndeX).ForeColor = rtColor.Color
                P_refresh(pic(IndeX), 0, -2)
        End Select
        rtColor = Nothing
    End Sub
    ''' <summary>
    ''' Only a nonzero row i reads colour and width from table(1, i), turning a width of 0 into 1;
    ''' with 0 it only sets the button images and tooltip.
    ''' </summary>
    Private Sub P_init(ByRef IndeX As Short, ByRef i As Short)
        'IND: indice du contrôle pic,plus,moins à traiter
        'I: ligne de la color2layer concernée
        Dim ep As Integer
        Dim col As Integer

        If i <> 0 Then
            col = 1 : ep = i
            pic(IndeX).ForeColor = System.Drawing.ColorTranslator.FromOle(table(col, ep).col)
            If table(1, i).ep = 0 Then table(col, ep).ep = 1
            pic(IndeX).Image.Tag.DrawWidth = table(col, ep).ep
        End If

        PLUS(IndeX).Image = ICO.imgPETIT_PLUS.Image
        With MOINS(IndeX)
            .Image = ICO.imgPETIT_MOINS.Image
            ToolTip1.SetToolTip(MOINS(IndeX), msgout(-363, "", "", ""))
        End With
    End Sub

    Private Sub MOINS_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MOINS.MouseDown
        ' Integer division maps the MouseButtons flags to small numbers: Left 1048576 gives 1,
        ' Right 2097152 gives 2. MouseDown fires before Click, so MOINS_Click sees the button just
        ' pressed.
        DerButtonMouse = eventArgs.Button \ &H100000 '(Boutons: MouseDown du premier, supression des boutons du deuxième) (ButtonXX \ 1048576)
    End Sub
    Private Sub pic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles pic.Click
        '09/09/03 COMPLETE
        Dim Index As Short = pic.GetIndex(eventSender)

        P_Color(Index)
        ValideAuto()
    End Sub
    Private Sub MOINS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MOINS.Click
        '09/09/03 COMPLETE
        Dim Index As Short = MOINS.GetIndex(eventSender)

        ' A right click redraws without a width step, while any other button steps the width down
        ' by one. On the TOUT row this applies to every swatch.
        Select Case DerButtonMouse
            Case CONSTANT.e_MouseButton.RIGHT
                If pic(Index).Tag = "TOUT" Then
                    P_refresh_All(0)
                Else
                    P_refresh(pic(Index), 0, -2)
                End If

            Case Else
                If pic(Index).Tag = "TOUT" Then
                    P_refresh_All(-1)
                Else
                    P_refresh(pic(Index), -1, -2)
                End If

        End Select

        ValideAuto()
    End Sub
    Private Sub PLUS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PLUS.Click
        '09/09/03 COMPLETE
        Dim Index As Short = PLUS.GetIndex(eventSender)

        ' On the TOUT row the width of every swatch steps up by one; otherwise only the clicked
        ' one changes.
        If pic(Index).Tag = "TOUT" Then
            P_refresh_All(1)
        Else
            P_refresh(pic(Index), 1, -2)
        End If

        ValideAuto()
    End Sub
    ''' <summary>
    ''' The trait is ByRef, so a width of 0 is corrected to 1 in the shared record itself, even if
    ''' the form is later cancelled.
    ''' </summary>
    Private Sub T_init(ByRef IndeX As Short, ByRef trait As t_trait)
        '09/09/03 COMPLETE
        pic(IndeX).ForeColor = System.Drawing.ColorTranslator.FromOle(trait.DrawColor)
        If trait.DrawWidth = 0 Then trait.DrawWidth = 1
        pic(IndeX).Image.Tag.DrawWidth = trait.DrawWidth

        PLUS(IndeX).Image = ICO.imgPETIT_PLUS.Image

        With MOINS(IndeX)
            .Image = ICO.imgPETIT_MOINS.Image
            ToolTip1.SetToolTip(MOINS(IndeX), msgout(-363, "", "", ""))
        End With
    End Sub
    Private Sub txtGrapTrait_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGrapTrait.TextChanged
        If IsInitializing Then
            Exit Sub
        End If
        ' The comparison stops the loop with UpDown1_ValueChanged: once the text matches the
        ' value, UpDown1 is not set again. Text that fails ValeurOk leaves UpDown1 unchanged.
        If txtGrapTrait.Text <> UpDown1.Value.ToString Then
            If ValeurOk(txtGrapTrait.Text, UpDown1) Then UpDown1.Value = CInt(txtGrapTrait.Text)
        End If
        ValideAuto()
    End Sub
    Private Sub UpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDown1.ValueChanged
        Me.txtGrapTrait.Text = UpDown1.Value.ToString()
    End Sub

    ''' <summary>
    ''' Both table editors open modally, so this form waits until they close.
    ''' </summary>
    Private Sub imgTABPEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgTABPEN.Click
        MX_tab_Pen.ShowDialog()
    End Sub
    Private Sub imgTABFNT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgTABFNT.Click
        MX_tab_Fnt.ShowDialog()
    End Sub
End Class
