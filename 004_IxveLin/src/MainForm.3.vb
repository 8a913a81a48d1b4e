' Fills drop-down menus with the names of standard files kept per category, and turns clicks on
' the main form's image buttons and menu entries into command strings or modal dialogs. Each
' BLnn_Ini_MnuFicSTD routine reads the file count nFicStd(n) and the names LstFicStd(n, i), then
' inserts one menu item per name after a placeholder item and wires every item to a shared click
' handler. Each image button records the pressed mouse button in DerButtonMouse on MouseDown, and
' its Click handler reads that value to pick a command, so MouseDown must run before Click.
' Several menu handlers set OuvreOnglet and then call ATT_Show, which opens the dialog that
' matches ATT_typ.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class MainForm
	Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------------------------------------
    Sub BL11_Ini_MnuFicSTD()
        '----------------------------------------------------------------------------------------------------
        ' Force ancrage ---- Charger la liste des fichiers tige d'ancrage standards dans le menu déroulant
        '____________________________________________________________________________________________________

        Dim i As Short
        ' One new item is built on each pass of the loop, and after insertion it is reached
        ' through its index in DropDownItems rather than through this variable.
        Dim Menu As System.Windows.Forms.ToolStripMenuItem

        Dim IndexDernFicSTD As Integer
        ' The placeholder _mnuGen11_0 marks where the list starts, so the new entries fill
        ' positions IndexDernFicSTD + 1 through IndexDernFicSTD + nFicStd(11), in list order.
        IndexDernFicSTD = mnusAtt11.DropDownItems.IndexOf(_mnuGen11_0)

        ' When category 11 has no standard files, only the placeholder is hidden and no items are
        ' added. Otherwise the placeholder keeps whatever visibility it already had.
        If nFicStd(11) = 0 Then
            _mnuGen11_0.Visible = False
            Exit Sub
        End If

        '###
        For i = 1 To nFicStd(11)
            Menu = New System.Windows.Forms.ToolStripMenuItem
            ' Inserting at placeholder index + i keeps the file order and pushes later items down.
            ' For example, with the placeholder at index 3 and two files, the first lands at 4 and
            ' the second at 5.
            mnusAtt11.DropDownItems.Insert(IndexDernFicSTD + i, Menu)
            ' LstFicStd is read from index 1 up to the count, matching the loop bounds.
            mnusAtt11.DropDownItems(IndexDernFicSTD + i).Text = LstFicStd(11, i)
            mnusAtt11.DropDownItems(IndexDernFicSTD + i).Visible = True
            ' The item was just created and has no handler yet, so RemoveHandler changes nothing
            ' and AddHandler leaves exactly one subscription. All inserted entries share
            ' mnuGen11_Click.
            RemoveHandler mnusAtt11.DropDownItems(IndexDernFicSTD + i).Click, AddressOf mnuGen11_Click
            AddHandler mnusAtt11.DropDownItems(IndexDernFicSTD + i).Click, AddressOf mnuGen11_Click
        Next i
        '###
    End Sub

    '----------------------------------------------------------------------------------------------------
    Sub BL12_Ini_MnuFicSTD()
        '----------------------------------------------------------------------------------------------------
        ' Force ancrage ---- Charger la liste des fichiers Poteau standards dans le menu déroulant
        '____________________________________________________________________________________________________

        Dim i As Short
        ' In VB.NET both names get the ToolStripMenuItem type, and on the next line both offsets
        ' are Integer.
        Dim Menu1, Menu2 As System.Windows.Forms.ToolStripMenuItem
        Dim IndexDernFicSTD1, IndexDernFicSTD2 As Integer
        ' Two separate menus receive the same list, each after its own placeholder, so each needs
        ' its own base offset.
        IndexDernFicSTD1 = mnuNEW12.DropDownItems.IndexOf(_mnuGen12_0)
        IndexDernFicSTD2 = mnus2new12.DropDownItems.IndexOf(_mnu2Gen12_0)

        ' Both placeholders are hidden together when category 12 is empty, which keeps the two
        ' menus consistent.
        If nFicStd(12) = 0 Then
            _mnuGen12_0.Visible = False
            _mnu2Gen12_0.Visible = False
            Exit Sub
        End If

        '###
        For i = 1 To nFicStd(12)
            ' Entries for the first menu are inserted and numbered exactly as in the category-11
            ' routine.
            Menu1 = New System.Windows.Forms.ToolStripMenuItem
            mnuNEW12.DropDownItems.Insert(IndexDernFicSTD1 + i, Menu1)
            mnuNEW12.DropDownItems(IndexDernFicSTD1 + i).Text = LstFicStd(12, i)
            mnuNEW12.DropDownItems(IndexDernFicSTD1 + i).Visible = True
            RemoveHandler mnuNEW12.DropDownItems(IndexDernFicSTD1 + i).Click, AddressOf mnuGen12_Click
            AddHandler mnuNEW12.DropDownItems(IndexDernFicSTD1 + i).Click, AddressOf mnuGen12_Click

            ' A ToolStripItem can belong to only one item collection, so the second menu gets its
            ' own new item carrying the same text.
            Menu2 = New System.Windows.Forms.ToolStripMenuItem
            mnus2new12.DropDownItems.Insert(IndexDernFicSTD2 + i, Menu2)
            mnus2new12.DropDownItems(IndexDernFicSTD2 + i).Text = LstFicStd(12, i)
            mnus2new12.DropDownItems(IndexDernFicSTD2 + i).Visible = True
            ' Entries in the second menu route to mnu2Gen12_Click rather than mnuGen12_Click, so
            ' clicks from the two menus reach different handlers.
            RemoveHandler mnus2new12.DropDownItems(IndexDernFicSTD2 + i).Click, AddressOf mnu2Gen12_Click
            AddHandler mnus2new12.DropDownItems(IndexDernFicSTD2 + i).Click, AddressOf mnu2Gen12_Click
        Next i
        '###
    End Sub

    '----------------------------------------------------------------------------------------------------
    Sub BL13_Ini_MnuFicSTD()
        '----------------------------------------------------------------------------------------------------
        ' Force ancrage ---- Charger la liste des fichiers Pied standards dans le menu déroulant
        '____________________________________________________________________________________________________
        Dim i As Short
        Dim Menu1, Menu2 As System.Windows.Forms.ToolStripMenuItem
        Dim IndexDernFicSTD1, IndexDernFicSTD2 As Integer
        ' This follows the same two-menu pattern as the category-12 routine, applied to category
        ' 13 with its own placeholders and handlers.
        IndexDernFicSTD1 = mnuNEW13.DropDownItems.IndexOf(_mnuGen13_0)
        IndexDernFicSTD2 = mnus2new13.DropDownItems.IndexOf(_mnu2Gen13_0)

        ' An empty category 13 hides both placeholders and leaves both menus without added
        ' entries.
        If nFicStd(13) = 0 Then
            _mnuGen13_0.Visible = False
            _mnu2Gen13_0.Visible = False
            Exit Sub
        End If

        '###
        For i = 1 To nFicStd(13)
            Menu1 = New System.Windows.Forms.ToolStripMenuItem
            mnuNEW13.DropDownItems.Insert(IndexDernFicSTD1 + i, Menu1)
            mnuNEW13.DropDownItems(IndexDernFicSTD1 + i).Text = LstFicStd(13, i)
            mnuNEW13.DropDownItems(IndexDernFicSTD1 + i).Visible = True
            RemoveHandler mnuNEW13.DropDownItems(IndexDernFicSTD1 + i).Click, AddressOf mnuGen13_Click
            AddHandler mnuNEW13.DropDownItems(IndexDernFicSTD1 + i).Click, AddressOf mnuGen13_Click

            ' Each name appears once in each menu, so index i in both menus maps to the same
            ' LstFicStd(13, i).
            Menu2 = New System.Windows.Forms.ToolStripMenuItem
            mnus2new13.DropDownItems.Insert(IndexDernFicSTD2 + i, Menu2)
            mnus2new13.DropDownItems(IndexDernFicSTD2 + i).Text = LstFicStd(13, i)
            mnus2new13.DropDownItems(IndexDernFicSTD2 + i).Visible = True
            RemoveHandler mnus2new13.DropDownItems(IndexDernFicSTD2 + i).Click, AddressOf mnu2Gen13_Click
            AddHandler mnus2new13.DropDownItems(IndexDernFicSTD2 + i).Click, AddressOf mnu2Gen13_Click
        Next i
        '###
    End Sub

    '----------------------------------------------------------------------------------------------------
    Sub BL14_Ini_MnuFicSTD()
        '----------------------------------------------------------------------------------------------------
        ' Force ancrage ---- Charger la liste des fichiers Bride standards dans le menu déroulant
        '____________________________________________________________________________________________________
        Dim i As Short
        Dim Menu1, Menu2 As System.Windows.Forms.ToolStripMenuItem
        Dim IndexDernFicSTD1, IndexDernFicSTD2 As Integer
        ' This repeats the two-menu pattern for category 14, with base offsets taken from the
        ' placeholders _mnuGen14_0 and _mnu2Gen14_0.
        IndexDernFicSTD1 = mnuNEW14.DropDownItems.IndexOf(_mnuGen14_0)
        IndexDernFicSTD2 = mnus2new14.DropDownItems.IndexOf(_mnu2Gen14_0)

        ' With no category-14 files, both placeholders are hidden and the routine returns before
        ' any insertion.
        If nFicStd(14) = 0 Then
            _mnuGen14_0.Visible = False
            _mnu2Gen14_0.Visible = False
            Exit Sub
        End If

        '###
        For i = 1 To nFicStd(14)
            Menu1 = New System.Windows.Forms.ToolStripMenuItem
            mnuNEW14.DropDownItems.Insert(IndexDernFicSTD1 + i, Menu1)
            mnuNEW14.DropDownItems(IndexDernFicSTD1 + i).Text = LstFicStd(14, i)
            mnuNEW14.DropDownItems(IndexDernFicSTD1 + i).Visible = True
            RemoveHandler mnuNEW14.DropDownItems(IndexDernFicSTD1 + i).Click, AddressOf mnuGen14_Click
            AddHandler mnuNEW14.DropDownItems(IndexDernFicSTD1 + i).Click, AddressOf mnuGen14_Click

            ' The second menu again receives a distinct item, placed at its own base offset + i.
            Menu2 = New System.Windows.Forms.ToolStripMenuItem
            mnus2new14.DropDownItems.Insert(IndexDernFicSTD2 + i, Menu2)
            mnus2new14.DropDownItems(IndexDernFicSTD2 + i).Text = LstFicStd(14, i)
            mnus2new14.DropDownItems(IndexDernFicSTD2 + i).Visible = True
            RemoveHandler mnus2new14.DropDownItems(IndexDernFicSTD2 + i).Click, AddressOf mnu2Gen14_Click
            AddHandler mnus2new14.DropDownItems(IndexDernFicSTD2 + i).Click, AddressOf mnu2Gen14_Click
        Next i
        '###
    End Sub

    '----------------------------------------------------------------------------------------------------
    Sub BL03_Ini_MnuFicSTD()
        '----------------------------------------------------------------------------------------------------
        ' Charger la liste des fichiers standards types Equerres dans le menu déroulant
        '____________________________________________________________________________________________________
        Dim i As Short
        Dim Menu As System.Windows.Forms.ToolStripMenuItem

        ' Unlike the other routines, the position here is fixed rather than looked up: the item at
        ' index 1 acts as the placeholder and is hidden when category 3 is empty.
        If nFicStd(3) = 0 Then
            mnuNew3.DropDownItems.Item(1).Visible = False
            Exit Sub
        End If

        '###
        For i = 1 To nFicStd(3)
            Menu = New System.Windows.Forms.ToolStripMenuItem
            ' Items go to index i + 1, directly after item 1. With three files they occupy indices
            ' 2, 3 and 4, in list order.
            mnuNew3.DropDownItems.Insert(i + 1, Menu)
            mnuNew3.DropDownItems(i + 1).Text = LstFicStd(3, i)
            mnuNew3.DropDownItems(i + 1).Visible = True
            RemoveHandler mnuNew3.DropDownItems(i + 1).Click, AddressOf mnuGen03_Click
            AddHandler mnuNew3.DropDownItems(i + 1).Click, AddressOf mnuGen03_Click
        Next i
        '###
    End Sub

    '----------------------------------------------------------------------------------------------------
    Public Sub att05_défaut2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles att05_défaut2.Click
        '----------------------------------------------------------------------------------------------------
        cmd("CREA_TUB_FAITAGE")
    End Sub

    '----------------------------------------------------------------------------------------------------
    Public Sub att05_mnudéfaut1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles att05_mnudéfaut1.Click
        '----------------------------------------------------------------------------------------------------
        cmd("CREA_TUB_POT")
    End Sub

    '----------------------------------------------------------------------------------------------------
    Private Sub imgEFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEFF.Click
        '----------------------------------------------------------------------------------------------------

        Select Case DerButtonMouse
            ' DerButtonMouse holds the button stored by imgEFF_MouseDown just before this Click.
            ' There, MouseButtons.Left, Right and Middle (&H100000, &H200000 and &H400000) become
            ' 1, 2 and 4 through integer division by &H100000. Middle, right and left each issue a
            ' different command, and any other value matches no Case and does nothing.
            Case e_MouseButton.MIDDLE
                cmd("TAB_CHA")
            Case e_MouseButton.RIGHT
                cmd("TAB_ATT")
            Case e_MouseButton.LEFT
                cmd("EFF")
        End Select

    End Sub

    '----------------------------------------------------------------------------------------------------
    Private Sub imgEFF_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEFF.MouseDown
        '----------------------------------------------------------------------------------------------------
        DerButtonMouse = CType(eventArgs.Button \ &H100000, e_MouseButton)
    End Sub

    '----------------------------------------------------------------------------------------------------
    Private Sub imgOptAff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOptAff.Click
        '----------------------------------------------------------------------------------------------------
        Select Case DerButtonMouse
            ' The left, middle and right buttons index cmd_icoDISP through S1_icoDISP, S2_icoDISP
            ' and S3_icoDISP respectively. This lets one image send three different commands,
            ' depending on the button recorded by imgOptAff_MouseDown.
            Case e_MouseButton.LEFT
                cmd(cmd_icoDISP(S1_icoDISP))
            Case e_MouseButton.MIDDLE
                cmd(cmd_icoDISP(S2_icoDISP))
            Case e_MouseButton.RIGHT
                cmd(cmd_icoDISP(S3_icoDISP))
        End Select

    End Sub

    '----------------------------------------------------------------------------------------------------
    Private Sub imgOptAff_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgOptAff.MouseDown
        '----------------------------------------------------------------------------------------------------
        DerButtonMouse = CType(eventArgs.Button \ &H100000, e_MouseButton)
    End Sub

    '----------------------------------------------------------------------------------------------------
    Private Sub imgTRACER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgTRACER.Click
        '----------------------------------------------------------------------------------------------------
        cmd("TRACER")
    End Sub

    '----------------------------------------------------------------------------------------------------
    Private Sub imgUTI_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgUTI.MouseDown
        '----------------------------------------------------------------------------------------------------
        DerButtonMouse = CType(eventArgs.Button \ &H100000, e_MouseButton)
    End Sub

    '----------------------------------------------------------------------------------------------------
    Private Sub imgVISION_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVISION.Click
        '----------------------------------------------------------------------------------------------------
        cmd("VISION")
    End Sub
    '----------------------------------------------------------------------------------------------------
    Public Sub mnuConsultTigesAncrage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuConsultTigesAncrage.Click
        '----------------------------------------------------------------------------------------------------
        Call consultfic(dprg & "Tigeancr.blx")
    End Sub

    '----------------------------------------------------------------------------------------------------
    Public Sub mnuDon6_Eff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDon6_Eff.Click
        '----------------------------------------------------------------------------------------------------
        cmd("EFF")
    End Sub

    '----------------------------------------------------------------------------------------------------
    Public Sub mnuDon6Att_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDon6Att.Click
        '----------------------------------------------------------------------------------------------------
        OuvreOnglet = 2
        ' OuvreOnglet is assigned before ATT_Show, so it already holds 2 when the dialog opens.
        ' The Gen, Pou, Att and Bou entries use 0, 1, 2 and 3.
        ATT_Show()
    End Sub

    '----------------------------------------------------------------------------------------------------
    Public Sub mnuDon6Bou_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDon6Bou.Click
        '----------------------------------------------------------------------------------------------------
        OuvreOnglet = 3
        ' Same sequence as the other entries, with OuvreOnglet set to 3 before the dialog opens.
        ATT_Show()
    End Sub

    ''' <summary>
    ''' Opens the dialog that matches the current ATT_typ, modally and owned by the main form.
    ''' ShowDialog blocks until that dialog closes, and an ATT_typ with no matching Case opens
    ''' nothing.
    ''' </summary>
    Sub ATT_Show()
        '----------------------------------------------------------------------------------------------------
        Select Case ATT_typ
            Case e_JType.Base_Isection
                BL02.ShowDialog(Me)

            Case e_JType.Clip_AngleSimple
                BL03.ShowDialog(Me)

            ' Both splice kinds share the BL06 dialog.
            Case e_JType.Splice1, e_JType.Splice2
                BL06.ShowDialog(Me)

            Case e_JType.Enc_PouPou
                BL07.ShowDialog(Me)

            Case e_JType.TubeBride
                BL09.ShowDialog(Me)

            Case e_JType.TubeGusset
                BL10.ShowDialog(Me)

            Case e_JType.TubeSoudure
                BL11.ShowDialog(Me)

            Case e_JType.Base_RectTube
                BL12.ShowDialog(Me)

            Case e_JType.Pied_TubeCirc_PLA
                BL13.ShowDialog(Me)
            Case e_JType.Pied_TubeCirc_BRD
                MsgBox("BL14.Show MODAL")
            Case e_JType.Tool_PlaqNyMxMy
                BL15.ShowDialog(Me)

            Case e_JType.Tool_GrpBou_Cis
                BL16.ShowDialog(Me)

            Case e_JType.Tool_CarSec_PRS
                BL17.ShowDialog(Me)

        End Select


    End Sub

    ''' <summary>
    ''' OuvreOnglet is set to 0 before the dialog opens.
    ''' </summary>
    Public Sub mnuDon6Gen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDon6Gen.Click
        '----------------------------------------------------------------------------------------------------
        OuvreOnglet = 0
        ATT_Show()
    End Sub

    ''' <summary>
    ''' OuvreOnglet is set to 1 before the dialog opens.
    ''' </summary>
    Public Sub mnuDon6Pou_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDon6Pou.Click
        '----------------------------------------------------------------------------------------------------
        OuvreOnglet = 1

        ATT_Show()
    End Sub

    '----------------------------------------------------------------------------------------------------
    Public Sub mnuEd_Unit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEd_Unit.Click
        '----------------------------------------------------------------------------------------------------
        cmd("UNITES_EDITION")

    End Sub
    '----------------------------------------------------------------------------------------------------
    Public Sub mnuEditer_OptionsRTF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditer_OptionsRTF.Click
        '----------------------------------------------------------------------------------------------------
        cmd("EDITER_OPT.RTF")

    End Sub

End Class
