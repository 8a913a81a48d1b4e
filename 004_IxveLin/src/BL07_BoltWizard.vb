' Dialog that gathers the settings for adding or resetting one bolt group, keeps them in the
' configuration store under section nprg, and fills tmpGrp with the group's placement for the
' chosen bolt type. On load the controls are filled from the stored values. The toolbar buttons
' all go through xcmd: VALIDER and APPLIQUER call GetValues and close only if it succeeds, while
' QUITTER closes at once. NbGrpBou is read but never set here, so its value must come from outside
' the form.
Option Strict Off
Option Explicit On
Public Class BL07_BoltWizard

    Dim key As String

    ''' <summary>
    ''' Scratch group built by GetValues; only its distribution, end points, offsets and counts are
    ''' written, so a bolt type matched by no Case leaves it as it was.
    ''' </summary>
    Friend tmpGrp As New BL07_Module_EncPouPou.t07_GrpBou(0)
    Friend BoltType As e_BoltWizard_Mode
    Private Distance As Single
    Private Number As Short
    Friend ResetBolts As Boolean
    Friend TopEdge As Single
    Friend TopEdge_Change As Boolean
    Friend BotEdge As Single
    Friend BotEdge_Change As Boolean

    Friend NbGrpBou As Short

    Private Const nprg As String = "ML_ATT07"


    Private Sub BL07_BoltWizard_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        With ICO
            Call barOutilsInit(Me.imgQUIT, .ImgQUITTER, " ", 1, 0)
            Call barOutilsAjout(Me.imgVALIDER, .imgVALIDER, True, " ")
            Call barOutilsAjout(Me.imgAPPLIQUER, .imgAPPLIQUER, False, " ")
            Call barOutilsAjout(Me.imgHELP, .imgAIDE, False, " ")
        End With

        With Me.cmbMode.Items
            .Clear()
            .Add("réinitialer")
            .Add("nouveau")
        End With

        With Me.cmbBoltType.Items
            .Clear()
            .Add("Dessus")
            .Add("Poutre")
            .Add("Jarret")
            .Add("Dessous")
            .Add("Platine")
        End With

        iniLoadForm = True
        ' Default index 1 selects "nouveau", so a first run adds a group rather than resetting.
        Me.cmbMode.SelectedIndex = GCfgInt(nprg, key & "MODE", 1)
        ' Setting SelectedIndex raises cmbBoltType_SelectedIndexChanged, which sets the visibility
        ' of the bolt-number controls to match the stored type during load.
        Me.cmbBoltType.SelectedIndex = GCfgInt(nprg, key & "BOLT_TYPE", 0)
        Me.txtTopEdge.Text = valDIM(GcfgSng(nprg, key & "TOP_EDGE", 0), False, False)
        Me.txtBotEdge.Text = valDIM(GcfgSng(nprg, key & "BOT_EDGE", 0), False, False)
        Me.txtDistance.Text = valDIM(GcfgSng(nprg, key & "BOLT_DISTANCE", 0.03F), False, False)
        ' The stored integer is shown as text, so with no stored value the box shows "2".
        Me.txtNumber.Text = CStr(CInt(GCfgInt(nprg, key & "BOLT_NUMBER", 2)))

        Call SetupFormRead(Me, "")
        iniLoadForm = False
    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        xcmd("QUITTER")
    End Sub
    Private Sub imgAPPLIQUER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPPLIQUER.Click
        xcmd("APPLIQUER")
    End Sub
    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        xcmd("VALIDER")
    End Sub

    Public Function GetValues() As Boolean
        Dim i As Short
        GetValues = False
        i = CShort(Me.cmbMode.SelectedIndex)

        ' Index 0 is "réinitialer", so only that entry sets ResetBolts.
        Me.ResetBolts = (i = 0)
        Me.BoltType = Me.cmbBoltType.SelectedIndex
        Me.TopEdge = Get_DIM(Me.txtTopEdge.Text, False, False)
        Me.TopEdge_Change = (Me.chkTopEdge.CheckState = CheckState.Checked)

        Me.BotEdge = Get_DIM(Me.txtBotEdge.Text, False, False)
        Me.BotEdge_Change = (Me.chkBotEdge.CheckState = CheckState.Checked)

        Me.Distance = Get_DIM(Me.txtDistance.Text, False, False)
        ' Option Strict Off lets the control's value convert to Short implicitly.
        Me.Number = txtNumber.Value
        ' Adding is refused once 9 groups exist; on refusal nothing is written to tmpGrp or the
        ' configuration. Resetting skips the limit.
        If Not Me.ResetBolts And Me.NbGrpBou = 9 Then
            MsgBox("Impossible" & vbCr & "Nombre maxi de groupes de boulons atteint")
            Return False
        End If

        ' Return True si OK sinon False

        Select Case Me.BoltType
            ' Group runs from the beam underside to the plate underside with a list-of-distances
            ' distribution; the start is pulled back by Distance, e.g. 0.03 gives P0_dx = -0.03.
            Case e_BoltWizard_Mode.BoltGroup_underBeam         'ajout de 1 dessous poutre
                With Me.tmpGrp
                    .RepartMode = e07_Bou_RepartMode.a07_BouRepartMode_LstDist
                    .Origine = 0
                    .p0.typ = e07_PA_typ.PA_Poutre : .p0.PosV = e_PosV.Dessous : .p0.num = 0 : .p0.PosH = e_PosH.right : .P0_dx = -Me.Distance
                    .p1.typ = e07_PA_typ.PA_Platine : .p1.PosV = e_PosV.Dessous : .p1.num = 0 : .p1.PosH = e_PosH.right : .P1_dx = 0
                    .NbBou = Me.Number
                    .DistMax = 0.1
                    .dist = 0
                    .nLstE = 0
                End With
            ' Same as the underside case on the top faces, but the beam-end offset is +Distance
            ' instead of -Distance.
            Case e_BoltWizard_Mode.BoltGroup_onBeam  'ajout de 1 grp dessus poutre
                With Me.tmpGrp
                    .RepartMode = e07_Bou_RepartMode.a07_BouRepartMode_LstDist
                    .Origine = 0
                    .p0.typ = e07_PA_typ.PA_Poutre : .p0.PosV = e_PosV.Dessus : .p0.num = 0 : .p0.PosH = e_PosH.right : .P0_dx = +Me.Distance
                    .p1.typ = e07_PA_typ.PA_Platine : .p1.PosV = e_PosV.Dessus : .p1.num = 0 : .p1.PosH = e_PosH.right : .P1_dx = 0
                    .NbBou = Me.Number
                    .DistMax = 0.1
                    .dist = 0
                    .nLstE = 0
                End With
            ' Group spans the plate from its top to its bottom, inset by Distance at each end
            ' (-Distance at the start, +Distance at the end), with bolts placed by count.
            Case e_BoltWizard_Mode.BoltGroup_inPlate 'ajout de 1 grp dans la platine
                With Me.tmpGrp
                    .RepartMode = e07_Bou_RepartMode.a07_BouRepartMode_NbBou
                    .Origine = 0
                    .p0.typ = e07_PA_typ.PA_Platine : .p0.PosV = e_PosV.Dessus : .p0.num = 0 : .p0.PosH = e_PosH.right : .P0_dx = -Me.Distance
                    .p1.typ = e07_PA_typ.PA_Platine : .p1.PosV = e_PosV.Dessous : .p1.num = 0 : .p1.PosH = e_PosH.right : .P1_dx = Me.Distance
                    .NbBou = Me.Number
                    .DistMax = 0.1
                    .dist = 0
                    .nLstE = 0
                End With
            Case e_BoltWizard_Mode.BoltGroup_inBeam, e_BoltWizard_Mode.BoltGroup_inHaunch 'ajout de 1 grp entre ailes
                Dim n As Short
                ' n picks the flange pair the group lies between: BoltGroup_inBeam uses flanges 1
                ' and 2, BoltGroup_inHaunch uses 2 and 3.
                Select Case Me.BoltType
                    Case e_BoltWizard_Mode.BoltGroup_inBeam : n = 1
                    Case e_BoltWizard_Mode.BoltGroup_inHaunch : n = 2
                End Select
                With Me.tmpGrp
                    .RepartMode = e07_Bou_RepartMode.a07_BouRepartMode_NbBou
                    .Origine = 0
                    .p0.typ = e07_PA_typ.PA_aile : .p0.PosV = e_PosV.Dessous : .p0.num = n : .p0.PosH = e_PosH.right : .P0_dx = -Me.Distance
                    .p1.typ = e07_PA_typ.PA_aile : .p1.PosV = e_PosV.Dessus : .p1.num = n + 1 : .p1.PosH = e_PosH.right : .P1_dx = Me.Distance
                    .NbBou = Me.Number
                    .DistMax = 0.1
                    .dist = 0
                    .nLstE = 0
                End With
        End Select

        ' Settings are saved only after a successful read, so the next Load restores these values.
        ' BoltType is stored as its integer and restored as the combo index.
        Call wcfgInt(nprg, key & "MODE", i)
        Call WcfgSng(nprg, key & "TOP_EDGE", Me.TopEdge)
        Call WcfgSng(nprg, key & "BOT_EDGE", Me.BotEdge)
        Call WcfgSng(nprg, key & "BOLT_DISTANCE", Me.Distance)
        Call wcfgInt(nprg, key & "BOLT_NUMBER", Me.Number)
        Call wcfgInt(nprg, key & "BOLT_TYPE", Me.BoltType)

        Return True
    End Function

    ''' <summary>
    ''' Sets ML_retour to 1 for VALIDER, 2 for APPLIQUER and 0 for QUITTER before closing. A failed
    ''' GetValues keeps the form open and leaves ML_retour unchanged.
    ''' </summary>
    Public Sub xcmd(ByVal c As String)
        Select Case c
            Case "APPLIQUER"
                If Me.GetValues() Then
                    ML_retour = 2
                    Me.Close()
                End If
            Case "VALIDER"
                If Me.GetValues() Then
                    ML_retour = 1
                    Me.Close()
                End If
            Case "QUITTER"
                ' Closes without GetValues, so nothing is saved and the public fields keep their
                ' earlier values.
                ML_retour = 0
                Me.Close()
        End Select
    End Sub

    Private Sub cmbBoltType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBoltType.SelectedIndexChanged
        Dim t As e_BoltWizard_Mode
        Dim linked, multi As Boolean

        ' Option Strict Off lets the combo index convert directly to the enum.
        t = Me.cmbBoltType.SelectedIndex
        linked = False : multi = False
        Select Case t
            Case e_BoltWizard_Mode.BoltGroup_inBeam
                linked = True
            Case e_BoltWizard_Mode.BoltGroup_inHaunch
                linked = True
            Case e_BoltWizard_Mode.BoltGroup_inPlate
                linked = True
                multi = True
            Case e_BoltWizard_Mode.BoltGroup_onBeam
                multi = True
            Case e_BoltWizard_Mode.BoltGroup_underBeam
                multi = True
        End Select
        ' Only linked drives visibility, so the bolt count is shown for the in-beam, in-haunch and
        ' in-plate types and hidden for the on-beam and under-beam types.
        Me.lblNumber.Visible = (linked)
        Me.txtNumber.Visible = (linked)
    End Sub

    Private Sub imgHELP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgHELP.Click
        ' Opens the help page for this dialog under the Enc_PouPou topic.
        CHMatt(e_JType.Enc_PouPou, "A07_BoltWizard.htm")
    End Sub
End Class
