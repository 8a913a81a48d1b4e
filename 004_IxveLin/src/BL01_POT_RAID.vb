' Edits the stiffener settings of a post, held in shared values: left and right upper and lower
' stiffeners, the web stiffening type, its thickness and clearance, and the plate count. On load,
' the form fills its combos and fields from those values and enables the left or right group only
' when trag.h or trad.h is above zero. On validation, valide writes the controls back under the
' same conditions, asks BL_GRAPH to redraw, and closes. Escape or the quit icon closes without
' writing anything.
Option Strict Off
Option Explicit On
Friend Class BL01_POT_RAID
	Inherits System.Windows.Forms.Form
	'==================
	'Poteau - Raidisseurs

	Private IsInitializing As Boolean

    ''' <summary>
    ''' Dispatches a command name from the toolbar or the keyboard; any other string does nothing.
    ''' </summary>
    Private Sub cmd(ByRef c As String)
        Select Case c
            Case "VAL"
                valide()
            Case "QUITTER"
                Close()
        End Select
    End Sub
	
	''' <summary>
	''' Web type index 0 is "Aucun", 1 is diagonal stiffeners and 2 is counter-plates, in the order
	''' Load adds them. The oblique thickness is enabled for types 1 and 2, the plate count is shown
	''' only for 2, and the clearance field only for 1.
	''' </summary>
	Private Sub cmbRaidAme_Type_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRaidAme_Type.SelectedIndexChanged

        Dim i As Short
        Dim ok As Boolean

        ' The handler returns early while IsInitializing is set, so no visibility change is made
        ' then.
        If IsInitializing Then Exit Sub

        i = cmbRaidAme_Type.SelectedIndex
        ok = (i > 0)
        lblEpRaidObliq.Enabled = ok
        cmbEpRaidObliq.Enabled = ok

        ok = (i = 2)
        cmbRaidAme_Plaque_Nbre.Visible = ok
        lblRaidAme_Plaque_Nbre.Visible = ok

        ok = (i = 1)
        lblDegagt.Visible = ok
        txtDegagt.Visible = ok

    End Sub
	
	Private Sub BL_POT_R_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Escape closes the form through the same path as the quit icon, so no values are written
        ' back.
        If KeyAscii = System.Windows.Forms.Keys.Escape Then cmd("QUITTER")

        eventArgs.KeyChar = Chr(KeyAscii)
        ' A key code of zero is marked handled so it goes no further.
        If KeyAscii = 0 Then eventArgs.Handled = True

    End Sub

	Private Sub BL_POT_R_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim i, ies, ied As Short
        Dim epsust$


        Call SetupFormRead(Me, "")

        Call barOutilsInit(imgQUIT, ICO.ImgQUITTER, "", 1, 0)
        Call barOutilsAjout(imgVAL, ICO.imgVALIDER, True, "")
        Call barOutilsAjout(imgAIDE, ICO.imgAIDE, True, "")

        '=========
        'GRADE1 ?
        ies = CShort(trag.h > 0)
        ied = CShort(trad.h > 0)

        cmbEpRaidSupG.Enabled = ies
        cmbFrmRaidSupG.Enabled = ies
        txtEW_RaidSupG.Enabled = ies

        cmbEpRaidInfG.Enabled = ies
        cmbFrmRaidInfG.Enabled = ies
        txtEW_RaidInfG.Enabled = ies

        CmbEpRaidSupD.Enabled = ied
        cmbFrmRaidSupD.Enabled = ied
        txtEW_RaidSupD.Enabled = ied

        cmbEpRaidInfD.Enabled = ied
        cmbFrmRaidInfD.Enabled = ied
        txtEW_RaidInfD.Enabled = ied

        ' Item 0 is "Aucun" and item i is EPLAQ(i) for i from 1 to nepl. The oblique combo is
        ' filled whichever sides are enabled.
        For i = 0 To nepl
            If (i = 0) Then
                epsust = "Aucun"
            Else
                epsust = EPLAQ(i)
            End If
            If (ies) Then
                cmbEpRaidSupG.Items.Add(epsust)
                cmbEpRaidInfG.Items.Add(epsust)
            End If
            If (ied) Then
                CmbEpRaidSupD.Items.Add(epsust)
                cmbEpRaidInfD.Items.Add(epsust)
            End If
            cmbEpRaidObliq.Items.Add(epsust)
        Next i

        lblRAIDSUPg.Enabled = ies
        lblRAIDINFg.Enabled = ies
        If (ies) Then
            With cmbFrmRaidSupG
                .Items.Add("Complet")
                .Items.Add("Partiel")
                ' Ty selects the list entry: 0 is "Complet" and 1 is "Partiel".
                .SelectedIndex = plg.rdsup.Ty
            End With
            With cmbFrmRaidInfG
                .Items.Add("Complet")
                .Items.Add("Partiel")
                .SelectedIndex = plg.rdinf.Ty
            End With
            ' The combo text is set directly from the stored thickness, so a value not in the list
            ' still shows. valide reads it back through DBLval.
            cmbEpRaidSupG.Text = plg.rdsup.ep
            txtEW_RaidSupG.Text = plg.rdsup.ew
            txtEW_RaidInfG.Text = plg.rdinf.ew
            cmbEpRaidInfG.Text = plg.rdinf.ep
        End If
        lblRAIDSUPd.Enabled = ied
        lblRAIDINFd.Enabled = ied
        If (ied) Then
            With cmbFrmRaidSupD
                .Items.Add("Complet")
                .Items.Add("Partiel")
                .SelectedIndex = Pld.rdsup.Ty
            End With
            With cmbFrmRaidInfD
                .Items.Add("Complet")
                .Items.Add("Partiel")
                .SelectedIndex = Pld.rdinf.Ty
            End With
            txtEW_RaidSupD.Text = Pld.rdsup.ew
            CmbEpRaidSupD.Text = Pld.rdsup.ep
            cmbEpRaidInfD.Text = Pld.rdinf.ep
            txtEW_RaidInfD.Text = Pld.rdinf.ew
        End If

        cmbEpRaidObliq.Text = EpRaidAme
        txtDegagt.Text = DgRaidAme


        With cmbRaidAme_Type
            With .Items
                .Add("Aucun")
                .Add("Raidisseurs diagonaux")
                .Add("Contre-plaque(s)")
            End With
            .SelectedIndex = ENC_RaidAme_Type
        End With

        ' The plate count is clamped to 1..2 so that SelectedIndex = count - 1 is 0 or 1. For
        ' example, a stored 0 becomes 1 and selects index 0.
        If (ENC_PlaqAmePot_Nbre < 1) Then ENC_PlaqAmePot_Nbre = 1
        If (ENC_PlaqAmePot_Nbre > 2) Then ENC_PlaqAmePot_Nbre = 2


        With cmbRaidAme_Plaque_Nbre
            .Items.Add("1")
            .Items.Add("2")
            .SelectedIndex = ENC_PlaqAmePot_Nbre - 1
        End With

        ' CInt(True) is -1, so Abs gives 1, which is Checked; False gives 0, which is Unchecked.
        chk_NoCisAmePot.CheckState = Math.Abs(CInt(A01_NoCisAmePot))


    End Sub

    Private Sub BL_POT_R_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The form setup is saved before Dispose releases the form.
        Call SetupFormSave(Me, "")
        Me.Dispose()

    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click

        Call CHMatt(e_JType.enc, "HTM\ENCAS_POT_R")

    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        cmd("QUITTER")
    End Sub

    Private Sub imgVAL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVAL.Click
        cmd("VAL")
    End Sub

    Private Sub valide()
        ' Each side is written only when its height is positive, the same test Load uses to enable
        ' its controls.
        If (trag.h > 0) Then
            plg.rdsup.ep = DBLval(cmbEpRaidSupG.Text)
            plg.rdsup.Ty = cmbFrmRaidSupG.SelectedIndex
            plg.rdsup.ew = DBLval(txtEW_RaidSupG.Text)
            plg.rdinf.Ty = cmbFrmRaidInfG.SelectedIndex
            plg.rdinf.ep = DBLval(cmbEpRaidInfG.Text)
            plg.rdinf.ew = DBLval(txtEW_RaidInfG.Text)
        End If
        If (trad.h > 0) Then
            Pld.rdsup.ep = DBLval(CmbEpRaidSupD.Text)
            Pld.rdsup.Ty = cmbFrmRaidSupD.SelectedIndex
            Pld.rdsup.ew = DBLval(txtEW_RaidSupD.Text)
            Pld.rdinf.ep = DBLval(cmbEpRaidInfD.Text)
            Pld.rdinf.Ty = cmbFrmRaidInfD.SelectedIndex
            Pld.rdinf.ew = DBLval(txtEW_RaidInfD.Text)
        End If
        DgRaidAme = DBLval(txtDegagt.Text)
        EpRaidAme = DBLval(cmbEpRaidObliq.Text)
        ENC_RaidAme_Type = cmbRaidAme_Type.SelectedIndex
        If ENC_PlaqAmePot_Nbre < 1 Then ENC_PlaqAmePot_Nbre = 1
        If ENC_PlaqAmePot_Nbre > 2 Then ENC_PlaqAmePot_Nbre = 2
        ' The count is taken from the combo index plus one, so index 0 gives 1 and index 1 gives
        ' 2.
        ENC_PlaqAmePot_Nbre = cmbRaidAme_Plaque_Nbre.SelectedIndex + 1
        ' If a web stiffening type is chosen but the thickness reads as 0, the thickness becomes
        ' 10.
        If (EpRaidAme = 0 And ENC_RaidAme_Type > 0) Then EpRaidAme = 10

        ' A CheckState of 1 is Checked, so the flag is True only when the box is checked.
        A01_NoCisAmePot = (chk_NoCisAmePot.CheckState = 1)

        ' The redraw runs after every shared value is stored, and Close then raises FormClosed.
        BL_GRAPH.redess()
        Me.Close()

    End Sub
End Class
