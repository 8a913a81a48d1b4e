' Localizes and adapts a form's visible text: its caption, its icon and the text and tooltips of
' its child controls. The unit strings and the plane-coordinate mode (polar when plntrv_type is
' e_plntrv.r) are read once at the start. A single pass over the collected child controls then
' works on each one according to its type. Labels get fixed coordinate captions, unit strings or
' MsgNum-translated text, followed by placeholder substitution. Most other control types pass
' their text or tooltip through MsgNum or wCAPTION, and every branch except MenuStrip sets a
' tooltip through the form's ToolTip1.
Imports VB = Microsoft.VisualBasic
Partial Module COMMUN


    ''' <summary>
    ''' frm is untyped, so Text, Tag, Name, Icon and ToolTip1 are late-bound and resolved at run
    ''' time; a form lacking one of them fails only when the line using it runs.
    ''' </summary>
    Sub iniLabelsUnités(ByRef frm)
        Dim I As Short

        Dim J As Short
        Dim bISR As Boolean
        Dim nomCTL As String
        Dim STR As String
        Dim unt_dim As String
        Dim unt_dimba As String
        Dim unt_dep As String
        Dim unt_dis As String
        Dim unt_efp As String
        Dim unt_efl As String
        Dim unt_efs As String
        Dim unt_prs As String
        Dim unt_pnt As String
        Dim unt_vlv As String
        Dim unt_vit As String
        Dim unt_rot As String
        Dim unt_mom As String
        Dim unt_tx As String
        Dim unt_prsba As String
        Dim unt_pds As String
        Dim unitOfLen As String
        Dim unitOfFrc As String
        Dim unitOfSec As String
        Dim unitOfAng As String

        Dim CTLS() As Control
        Dim extStr() As String
        Dim ctl As Object
        Dim chk As CheckBox
        Dim tabCtl As TabControl
        Dim pct As PictureBox

        Dim idx As Integer
        Dim ctlSuffix As String
        Dim mnu As MenuStrip 'MNU_TOP

        ' Each unit string is fetched once here and reused for every matching control below, so a
        ' unit change shows only on the next call.
        unitOfLen = Lng_Unit(0)
        unitOfAng = ang_unit()
        unitOfFrc = Eff_Unit("")
        unitOfSec = Dim_Unit()

        ' bISR selects the polar wording (Rayon/Angle) over the Cartesian wording (X/Y) in every
        ' caption chosen below.
        bISR = plntrv_type = e_plntrv.r

        unt_dim = Unit_DIM()
        unt_dimba = Unit_DIMba()
        unt_dep = Unit_DEP()
        unt_dis = Unit_DIS()
        unt_efp = Unit_EFP()
        unt_efl = Unit_EFL()
        unt_efs = Unit_EFS()
        unt_prs = Unit_PRS()
        unt_pnt = Unit_PNT()
        unt_vlv = Unit_VLV()
        unt_vit = Unit_VIT()
        unt_rot = Unit_ROT()
        unt_mom = Unit_MOM()
        unt_tx = Unit_TX()
        unt_prsba = Unit_PRSba()
        unt_pds = Unit_PDS()

        ctl = frm
        ' The caption falls back in order: the MsgNum1 translation of the current text passed
        ' through Ucase1mot, then the form's Tag if that is empty, then Prog if the Tag is empty
        ' too.
        nomCTL = MsgNum1(ctl.Text)
        STR = Ucase1mot(CStr(nomCTL))
        If STR = "" Then STR = ctl.tag
        If STR = "" Then
            STR = Prog
        End If
        ctl.Text = STR

        ' CTLS starts with a single slot and is filled by getAllChildControls; a slot left as
        ' Nothing fails every TypeOf test in the loop and is skipped.
        ReDim CTLS(0)
        Call getAllChildControls(CType(frm, Control), CTLS)

        If ctl.Name.ToUpper <> "MAIN_RENAMED" Then ctl.Icon = MainForm.Icon

        For I = 0 To UBound(CTLS)
            If TypeOf CTLS(I) Is Label Then
                With CTLS(I)
                    ' Only the first 10 characters of the normalized name take part in matching,
                    ' so labels that share those 10 characters get the same treatment.
                    nomCTL = UCase(Left(getNormalizedName(.Name), 10))
                    wStrLeft(nomCTL, "_")
                    ' For names beginning URTF_, the name is reduced further with StrDelRightNum
                    ' and wStrRight before any match is tried.
                    If StrLeft(nomCTL, "URTF_", False) Then
                        nomCTL = StrDelRightNum(nomCTL)
                        wStrRight(nomCTL, "_")
                    End If
                    ' Everything from a double underscore onward is dropped; for example, TRV1__3
                    ' gives J = 5 and is cut to TRV1, so it gets the TRV1 caption.
                    J = InStr(nomCTL, "__")
                    If J > 0 Then
                        nomCTL = Left(nomCTL, J - 1)
                    End If
                    ' Fixed coordinate captions are tried first, and only names that match none of
                    ' them fall through to unit or translated text.
                    Select Case nomCTL
                        Case "TRV2"
                            .Text = IIf(bISR, "Angle:", "Ordonnée:")
                        Case "TRV1"
                            .Text = IIf(bISR, "Rayon:", "Abscisse:")
                        Case "TRV1_DEB"
                            .Text = IIf(bISR, "Rayon Début:", "X Début:")
                        Case "TRV2_DEB"
                            .Text = IIf(bISR, "Angle Début:", "Y Début:")
                        Case "TRV1_FIN"
                            .Text = IIf(bISR, "Rayon Fin:", "X Fin:")
                        Case "TRV2_FIN"
                            .Text = IIf(bISR, "Angle Fin:", "Y Fin:")
                        Case "D_TRV2" : 'RID0927
                            .Text = IIf(bISR, "d_angle:", "dy:")
                        Case "D_TRV1" : 'RID0927
                            .Text = IIf(bISR, "d_rayon:", "dx:")
                        Case "T1_DIR" : 'RID0927
                            .Text = IIf(bISR, "Rayon Pdirection:", "X Pdirection:")
                        Case "T2_DIR" : 'RID0927
                            .Text = IIf(bISR, "Angle Pdirection:", "Y Pdirection:")
                        Case Else
                            ' Here the result of wStrLeft picks the branch; the first
                            ' underscore-separated piece then selects the unit string, and a piece
                            ' with no Case leaves the label text unchanged.
                            If wStrLeft(nomCTL, "URTF_") Then
                                Dim extRTF() As String
                                extRTF = Split(nomCTL, "_")
                                Select Case extRTF(0)
                                    Case "PNT" : .Text = unt_pnt
                                    Case "DEP" : .Text = unt_dep
                                    Case "DIM" : .Text = unt_dim
                                    Case "DIMBA" : .Text = unt_dimba
                                    Case "DIS" : .Text = unt_dis
                                    Case "EFP" : .Text = unt_efp
                                    Case "EFL" : .Text = unt_efl
                                    Case "EFS" : .Text = unt_efs
                                    Case "PRS" : .Text = unt_prs
                                    Case "VLV" : .Text = unt_vlv
                                    Case "VIT" : .Text = unt_vit
                                    Case "ROT" : .Text = unt_rot
                                    Case "MOM" : .Text = unt_mom
                                    Case "TX" : .Text = unt_tx
                                    Case "PRSBA" : .Text = unt_prsba
                                End Select
                            ElseIf wStrLeft(nomCTL, "UNITE_") Then
                                ' TRV2 and T2 show the angle unit in polar mode and the length
                                ' unit otherwise; a name with no Case keeps its designer text.
                                Select Case nomCTL
                                    Case "TRV1", "T1"
                                        .Text = unitOfLen
                                    Case "TRV2", "T2"
                                        .Text = IIf(bISR, unitOfAng, unitOfLen)
                                    Case "LONG" : .Text = unitOfLen
                                    Case "ANGL" : .Text = unitOfAng
                                    Case "FORC" : .Text = unitOfFrc
                                    Case "SECT" : .Text = unitOfSec
                                End Select

                            Else
                                ' Labels that match neither prefix have their own text translated
                                ' by MsgNum.
                                .Text = MsgNum(.Text)
                            End If
                    End Select

                    ' Placeholder substitution runs after every branch, so text produced by MsgNum
                    ' can also carry %U_...% tokens that resolve to units.
                    .Text = Replace(.Text, "%U_PDS%", unt_pds)
                    .Text = Replace(.Text, "%U_EFP%", unt_efp)
                    .Text = Replace(.Text, "%U_EFL%", unt_efl)
                    .Text = Replace(.Text, "%U_EFS%", unt_efs)

                    ' The existing tooltip is read back, translated by MsgNum and set again, so an
                    ' empty tooltip goes through MsgNum as well.
                    frm.ToolTip1.SetToolTip(CTLS(I), MsgNum(frm.ToolTip1.GetToolTip(CTLS(I))))


                End With
            ElseIf TypeOf CTLS(I) Is TextBox Then
                With CTLS(I)
                    frm.ToolTip1.SetToolTip(CTLS(I), MsgNum(frm.ToolTip1.GetToolTip(CTLS(I))))
                End With
            ElseIf TypeOf CTLS(I) Is PictureBox Then
                pct = CType(CTLS(I), PictureBox)
                With pct
                    ' Images named IMG or _IMG that are at most 35 pixels in both dimensions
                    ' switch to AutoSize; for example, 32x32 qualifies and 36x20 does not.
                    If (UCase(.Name).StartsWith("_IMG")) Or _
                        (UCase(.Name).StartsWith("IMG")) Then
                        If (.Height <= 35) And _
                            (.Width <= 35) Then
                            .SizeMode = PictureBoxSizeMode.AutoSize
                        End If
                    End If
                    ' The plane-type picture shows the polar or the XY icon from ICO, following
                    ' bISR.
                    If UCase(.Name) = "IMGPLNTRV" Then
                        Select Case bISR
                            Case True
                                .Image = ICO.imgPLNTRV_R.Image
                            Case Else
                                .Image = ICO.imgPLNTRV_XY.Image
                        End Select
                    End If
                    frm.ToolTip1.SetToolTip(pct, MsgNum(frm.ToolTip1.GetToolTip(pct)))
                End With
            ElseIf TypeOf CTLS(I) Is ComboBox Then
                With CTLS(I)
                    frm.ToolTip1.SetToolTip(CTLS(I), MsgNum(frm.ToolTip1.GetToolTip(CTLS(I))))
                End With
            ElseIf TypeOf CTLS(I) Is CheckBox Then
                chk = CType(CTLS(I), CheckBox)
                With chk
                    ' Unlike labels, checkbox names are matched in full rather than cut to 10
                    ' characters.
                    ctlSuffix = UCase(getNormalizedName(.Name))
                    Select Case ctlSuffix
                        Case "CHG_T1_DEB"
                            .Text = IIf(bISR, "Changer Rayon Début", "Changer X Début")
                        Case "CHG_T1_FIN"
                            .Text = IIf(bISR, "Changer Rayon Fin", "Changer X Fin")
                        Case "CHG_T2_DEB"
                            .Text = IIf(bISR, "Changer Angle Début", "Changer Y Début")
                        Case "CHG_T2_FIN"
                            .Text = IIf(bISR, "Changer Angle Fin", "Changer Y Fin")
                        Case "CHG_T1"
                            .Text = IIf(bISR, "Changer Rayon", "Changer X")
                        Case "CHG_T2"
                            .Text = IIf(bISR, "Changer Angle", "Changer Y")
                        Case "CHG_T1_TAB"
                            STR = "Début"
                            ' For the _TAB variants, the index taken from the name picks the end:
                            ' 0 gives Début and any other index gives Fin, so index 1 in polar
                            ' mode yields Changer Rayon Fin.
                            Select Case getNormalizedNameIndex(.Name)
                                Case 0
                                    STR = "Début"
                                Case Else
                                    STR = "Fin"
                            End Select
                            .Text = IIf(bISR, "Changer Rayon " & STR, "Changer X " & STR)

                        Case "CHG_T2_TAB"
                            STR = "Début"
                            Select Case getNormalizedNameIndex(.Name)
                                Case 0
                                    STR = "Début"
                                Case Else
                                    STR = "Fin"
                            End Select
                            .Text = IIf(bISR, "Changer Angle " & STR, "Changer Y " & STR)
                        Case Else
                            .Text = MsgNum(.Text)
                    End Select
                    frm.ToolTip1.SetToolTip(chk, MsgNum(frm.ToolTip1.GetToolTip(chk)))
                End With
            ElseIf TypeOf CTLS(I) Is TabControl Then
                tabCtl = CType(CTLS(I), TabControl)
                With tabCtl
                    For J = 0 To .TabCount - 1
                        ' Each tab page caption is passed through wCAPTION in turn, from index 0
                        ' to TabCount - 1.
                        .TabPages.Item(J).Text = wCAPTION(.TabPages.Item(J).Text) 'RID1260
                    Next
                    frm.ToolTip1.SetToolTip(tabCtl, MsgNum(frm.ToolTip1.GetToolTip(tabCtl)))
                End With
            ElseIf TypeOf CTLS(I) Is GroupBox Then
                With CTLS(I)
                    ' The group box caption goes through wCAPTION rather than MsgNum, in the same
                    ' way as the tab pages.
                    .Text = wCAPTION(.Text) 'RID1260
                    frm.ToolTip1.SetToolTip(CTLS(I), MsgNum(frm.ToolTip1.GetToolTip(CTLS(I))))
                End With
            ElseIf TypeOf CTLS(I) Is MenuStrip Then
                mnu = CType(CTLS(I), MenuStrip)
                idx = 0
                ' Each top-level item is cast with CType, so every top-level item must be a
                ' ToolStripMenuItem or the cast throws InvalidCastException; no tooltip is set for
                ' the strip itself.
                For idx = 0 To mnu.Items.Count - 1
                    Dim tsmmnui As ToolStripMenuItem = _
                            CType(mnu.Items.Item(idx),  _
                                  ToolStripMenuItem)
                    setToolStripItemsText(tsmmnui)
                Next
            ElseIf TypeOf CTLS(I) Is Button Then
                With CTLS(I)
                    ' Buttons are translated only when their text contains '#', so captions
                    ' without it keep their designer text.
                    If InStr(.Text, "#") > 0 Then
                        .Text = MsgNum(.Text)
                    End If
                    frm.ToolTip1.SetToolTip(CTLS(I), MsgNum(frm.ToolTip1.GetToolTip(CTLS(I))))
                End With
            End If
        Next
    End Sub

End Module
