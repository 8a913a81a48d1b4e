' Fills several New submenus with one item per entry of LstFicStd. It also routes menu and
' toolbar-image clicks either to the cmd dispatcher, with a command string, or to a modal form
' chosen by ATT_typ. The image handlers work in pairs: MouseDown stores the pressed button in the
' shared field DerButtonMouse, and the Click that follows reads it to pick a command, because a
' Click's EventArgs carries no button. The Don6 menu handlers set OuvreOnglet before calling
' ATT_Show, so the value is already in place when the form opens. The menu builders read nFicStd
' and LstFicStd, so they give useful results only after those are filled.
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Main_Renamed
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Inserts one item per standard file after the template item in both the mnuNEW12 and
    ''' mnus2new12 dropdowns, so the two menus list the same names in the same order. When files
    ''' exist the template item is left as it is; when there are none it is hidden in both menus.
    ''' </summary>
    Sub BL12_Ini_MnuFicSTD()
        Dim I As Short

        Dim pos As Integer
        Dim pos2 As Integer

        ' Both positions are taken before any insert, so the new items land directly below each
        ' template. If a template is not in its dropdown, IndexOf gives -1 and inserting starts at
        ' index 0.
        pos = mnuNEW12.DropDownItems.IndexOf(_mnuGen12_0)
        pos2 = mnus2new12.DropDownItems.IndexOf(_mnu2Gen12_0)

        If nFicStd(12) = 0 Then
            _mnuGen12_0.Visible = False
            _mnu2Gen12_0.Visible = False
            Exit Sub
        End If

        ' Example: with the template at index 2 and nFicStd(12)=3, LstFicStd(12,1..3) go to
        ' indices 3, 4 and 5. LstFicStd is read from index 1, not 0.
        For I = 1 To nFicStd(12)

            Dim m As New System.Windows.Forms.ToolStripMenuItem
            mnuNEW12.DropDownItems.Insert(pos + I, m)
            mnuNEW12.DropDownItems.Item(pos + I).Text = LstFicStd(12, I)
            mnuNEW12.DropDownItems.Item(pos + I).Visible = True
            ' Removing before adding keeps each item at a single subscription to mnuGen12_Click.
            ' Every inserted item shares that handler, so the handler has to tell the items apart
            ' through its sender.
            RemoveHandler mnuNEW12.DropDownItems.Item(pos + I).Click, AddressOf mnuGen12_Click
            AddHandler mnuNEW12.DropDownItems.Item(pos + I).Click, AddressOf mnuGen12_Click

            Dim m2 As New System.Windows.Forms.ToolStripMenuItem
            ' mnus2new12 gets its own item with the same text, wired to mnu2Gen12_Click instead.
            mnus2new12.DropDownItems.Insert(pos2 + I, m2)
            mnus2new12.DropDownItems.Item(pos2 + I).Text = LstFicStd(12, I)
            mnus2new12.DropDownItems.Item(pos2 + I).Visible = True
            RemoveHandler mnus2new12.DropDownItems.Item(pos2 + I).Click, AddressOf mnu2Gen12_Click
            AddHandler mnus2new12.DropDownItems.Item(pos2 + I).Click, AddressOf mnu2Gen12_Click


        Next

    End Sub

    ''' <summary>
    ''' Works the same way as the BL12 builder, using index 13, the mnuNEW13 and mnus2new13
    ''' dropdowns, and their own Click handlers.
    ''' </summary>
    Sub BL13_Ini_MnuFicSTD()
        Dim I As Short

        Dim pos As Integer
        Dim pos2 As Integer

        pos = mnuNEW13.DropDownItems.IndexOf(_mnuGen13_0)
        pos2 = mnus2new13.DropDownItems.IndexOf(_mnu2Gen13_0)

        If nFicStd(13) = 0 Then
            _mnuGen13_0.Visible = False
            _mnu2Gen13_0.Visible = False
            Exit Sub
        End If

        For I = 1 To nFicStd(13)
            Dim m As New System.Windows.Forms.ToolStripMenuItem
            mnuNEW13.DropDownItems.Insert(pos + I, m)
            mnuNEW13.DropDownItems.Item(pos + I).Text = LstFicStd(13, I)
            mnuNEW13.DropDownItems.Item(pos + I).Visible = True
            RemoveHandler mnuNEW13.DropDownItems.Item(pos + I).Click, AddressOf mnuGen13_Click
            AddHandler mnuNEW13.DropDownItems.Item(pos + I).Click, AddressOf mnuGen13_Click

            Dim m2 As New System.Windows.Forms.ToolStripMenuItem
            mnus2new13.DropDownItems.Insert(pos2 + I, m2)
            mnus2new13.DropDownItems.Item(pos2 + I).Text = LstFicStd(13, I)
            mnus2new13.DropDownItems.Item(pos2 + I).Visible = True
            RemoveHandler mnus2new13.DropDownItems.Item(pos2 + I).Click, AddressOf mnu2Gen13_Click
            AddHandler mnus2new13.DropDownItems.Item(pos2 + I).Click, AddressOf mnu2Gen13_Click

        Next

    End Sub

    ''' <summary>
    ''' Works the same way as the BL12 builder, using index 14, the mnuNEW14 and mnus2new14
    ''' dropdowns, and their own Click handlers.
    ''' </summary>
    Sub BL14_Ini_MnuFicSTD()

        Dim I As Short
        Dim pos As Integer
        Dim pos2 As Integer

        pos = mnuNEW14.DropDownItems.IndexOf(_mnuGen14_0)
        pos2 = mnus2new14.DropDownItems.IndexOf(_mnu2Gen14_0)

        If nFicStd(14) = 0 Then
            _mnuGen14_0.Visible = False
            _mnu2Gen14_0.Visible = False

            Exit Sub
        End If


        For I = 1 To nFicStd(14)

            Dim m As New System.Windows.Forms.ToolStripMenuItem
            mnuNEW14.DropDownItems.Insert(pos + I, m)
            mnuNEW14.DropDownItems.Item(pos + I).Text = LstFicStd(14, I)
            mnuNEW14.DropDownItems.Item(pos + I).Visible = True
            RemoveHandler mnuNEW14.DropDownItems.Item(pos + I).Click, AddressOf mnuGen14_Click
            AddHandler mnuNEW14.DropDownItems.Item(pos + I).Click, AddressOf mnuGen14_Click

            Dim m2 As New System.Windows.Forms.ToolStripMenuItem
            mnus2new14.DropDownItems.Insert(pos2 + I, m2)
            mnus2new14.DropDownItems.Item(pos2 + I).Text = LstFicStd(14, I)
            mnus2new14.DropDownItems.Item(pos2 + I).Visible = True
            RemoveHandler mnus2new14.DropDownItems.Item(pos2 + I).Click, AddressOf mnu2Gen14_Click
            AddHandler mnus2new14.DropDownItems.Item(pos2 + I).Click, AddressOf mnu2Gen14_Click

        Next

    End Sub


    Sub BL03_Ini_MnuFicSTD()
        Dim I As Short


        If nFicStd(3) = 0 Then

            mnuNew3.DropDownItems(1).Visible = False
            Exit Sub
        End If

        For I = 1 To nFicStd(3)

            Dim m As New System.Windows.Forms.ToolStripMenuItem
            mnuNew3.DropDownItems.Insert(I + 1, m)
            mnuNew3.DropDownItems.Item(I + 1).Text = LstFicStd(3, I)
            mnuNew3.DropDownItems.Item(I + 1).Visible = True
            RemoveHandler mnuNew3.DropDownItems.Item(I + 1).Click, AddressOf mnuGen03_Click
            AddHandler mnuNew3.DropDownItems.Item(I + 1).Click, AddressOf mnuGen03_Click
        Next

    End Sub

    Public Sub att05_défaut2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles att05_défaut2.Click
        Call cmd("CREA_TUB_FAITAGE")
    End Sub
    Public Sub att05_mnudéfaut1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles att05_mnudéfaut1.Click
        Call cmd("CREA_TUB_POT")
    End Sub
    ''' <summary>
    ''' Acts on the button stored by imgEFF_MouseDown: middle runs TAB_CHA, right runs TAB_ATT and
    ''' left runs EFF. Any other value, such as a combination of buttons, does nothing.
    ''' </summary>
    Private Sub imgEFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEFF.Click

        Select Case DerButtonMouse

            Case e_mouse_button.MIDDLE_BUTTON
                Call cmd("TAB_CHA")
            Case e_mouse_button.RIGHT_BUTTON
                Call cmd("TAB_ATT")
            Case e_mouse_button.LEFT_BUTTON

                Call cmd("EFF")
        End Select
    End Sub
    Private Sub imgEFF_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEFF.MouseDown

        ' MouseButtons.Left, Right and Middle are &H100000, &H200000 and &H400000, so integer
        ' division by &H100000 yields 1, 2 and 4 for the e_mouse_button cast. None yields 0.
        DerButtonMouse = CType(CInt(eventArgs.Button) \ &H100000, e_mouse_button)
    End Sub
    ''' <summary>
    ''' The command string comes from cmd_icoDISP, indexed by S1_icoDISP, S2_icoDISP or S3_icoDISP
    ''' for the left, middle or right button respectively.
    ''' </summary>
    Private Sub imgOptAff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOptAff.Click

        Select Case DerButtonMouse

            Case e_mouse_button.LEFT_BUTTON
                Call cmd(cmd_icoDISP(S1_icoDISP))
            Case e_mouse_button.MIDDLE_BUTTON
                Call cmd(cmd_icoDISP(S2_icoDISP))
            Case e_mouse_button.RIGHT_BUTTON
                Call cmd(cmd_icoDISP(S3_icoDISP))
        End Select

    End Sub
    Private Sub imgOptAff_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgOptAff.MouseDown

        DerButtonMouse = CType(CInt(eventArgs.Button) \ &H100000, e_mouse_button)
    End Sub

    Private Sub imgTRACER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTRACER.Click
        Call cmd("TRACER")

    End Sub
    ''' <summary>
    ''' Records the pressed button in DerButtonMouse, in the same way as the other images' MouseDown
    ''' handlers.
    ''' </summary>
    Private Sub imgUTI_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgUTI.MouseDown

        DerButtonMouse = CType(CInt(eventArgs.Button) \ &H100000, e_mouse_button)
    End Sub
    Private Sub imgVISION_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVISION.Click
        Call cmd("VISION")
    End Sub
    Public Sub mnuConsultTigesAncrage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuConsultTigesAncrage.Click
        ' dprg is joined to the file name as is, with no separator added.
        Call consultfic(dprg & "Tigeancr.blx")
    End Sub
    Public Sub mnuDon6_Eff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDon6_Eff.Click
        Call cmd("EFF")
    End Sub
    Public Sub mnuDon6Att_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDon6Att.Click
        ' OuvreOnglet is set before ATT_Show is called; these menus use the values 0 to 3, and
        ' ATT_Show itself does not read the value.
        OuvreOnglet = 2
        Call ATT_Show()
    End Sub
    Public Sub mnuDon6Bou_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDon6Bou.Click
        OuvreOnglet = 3
        Call ATT_Show()
    End Sub
    ''' <summary>
    ''' Opens the form that matches the current ATT_typ modally (the 1 passed to VB6.ShowForm), so
    ''' the call returns only after that form closes. TypAtt_Pied_TubeCirc_BRD only shows a message
    ''' box, and types not listed here do nothing.
    ''' </summary>
    Sub ATT_Show()

        Select Case ATT_typ
            Case CMN_PTQ_ATT.e_TypAtt.typatt_pied
                VB6.ShowForm(BL02, 1, Nothing)
            Case CMN_PTQ_ATT.e_TypAtt.TypAtt_Art_Corn
                VB6.ShowForm(BL03, 1, Nothing)
            Case CMN_PTQ_ATT.e_TypAtt.TypAtt_Eclissage
                VB6.ShowForm(BL06, 1, Nothing)
            Case CMN_PTQ_ATT.e_TypAtt.TypAtt_Enc_PouPou
                VB6.ShowForm(BL07, 1, Nothing)
            Case CMN_PTQ_ATT.e_TypAtt.TypAtt_TubeBride
                VB6.ShowForm(BL09, 1, Nothing)
            Case CMN_PTQ_ATT.e_TypAtt.TypAtt_TubeGousset
                VB6.ShowForm(BL10, 1, Nothing)
            Case CMN_PTQ_ATT.e_TypAtt.TypAtt_TubeSoudure
                VB6.ShowForm(BL11, 1, Nothing)
            Case CMN_PTQ_ATT.e_TypAtt.TypAtt_Pied_TubeRect
                VB6.ShowForm(BL12, 1, Nothing)
            Case CMN_PTQ_ATT.e_TypAtt.TypAtt_Pied_TubeCirc_PLA
                VB6.ShowForm(BL13, 1, Nothing)
            Case CMN_PTQ_ATT.e_TypAtt.TypAtt_Pied_TubeCirc_BRD
                MsgBox("BL14.Show MODAL")
            Case CMN_PTQ_ATT.e_TypAtt.Tool_PlaqNyMxMy
                VB6.ShowForm(BL15, 1, Nothing)
            Case CMN_PTQ_ATT.e_TypAtt.Tool_GrpBou_Cis
                VB6.ShowForm(BL16, 1, Nothing)
            Case CMN_PTQ_ATT.e_TypAtt.Tool_CarSec_PRS
                VB6.ShowForm(BL17, 1, Nothing)

        End Select

    End Sub

    Public Sub mnuDon6Gen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDon6Gen.Click
        OuvreOnglet = 0
        Call ATT_Show()
    End Sub
    Public Sub mnuDon6Pou_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDon6Pou.Click
        OuvreOnglet = 1
        Call ATT_Show()
    End Sub
    Public Sub mnuEd_Unit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEd_Unit.Click
        Call cmd("UNITES_EDITION")
    End Sub
    Public Sub mnuEditer_OptionsRTF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditer_OptionsRTF.Click
        Call cmd("EDITER_OPT.RTF")
    End Sub

End Class
