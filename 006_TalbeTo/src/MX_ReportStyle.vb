' Edits one ReportStyle held in the Style field, so the caller must set Style before the form
' loads, because ME_Load reads it at once. Loading copies the style's rubric-name template, column
' widths and flags into the controls. Toolbar clicks and the Escape key all go through xcmd, which
' dispatches on a command string. VALIDER reads the controls back into Style, calls Style.WCfg,
' sets ok to True and closes, while QUITTER closes with ok False, so the caller checks ok once the
' dialog returns.
Option Strict Off
Option Explicit On
Public Class MX_ReportStyle
    Dim IsInitializing As Boolean
    Dim ExitSub As Boolean
    Friend Style As ReportStyle
    Friend ok As Boolean

    ''' <summary>
    ''' Saves the form's setup before disposing it; SetupFormRead in ME_Load restores what is saved
    ''' here.
    ''' </summary>
    Private Sub ME_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        COMMUN.SetupFormSave(Me, "")
        Me.Dispose()
    End Sub

    Private Sub ME_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Escape (code 27) acts like the QUITTER button, and a key code of 0 is marked handled so
        ' it goes no further.
        Dim Cle As Short = Convert.ToInt16(Asc(eventArgs.KeyChar))
        If Cle = 27 Then xcmd("QUITTER")
        eventArgs.KeyChar = Chr(Cle)
        If Cle = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' Only the NeverRubricsNames check box goes through COMMUN.IO_chk, and op is passed on
    ''' unchanged: "E" at load, "L" at validation, and 0 or 1 from MINI and MAXI.
    ''' </summary>
    Private Sub IO(ByRef op As String, Optional ByRef NoModifDétails As Boolean = False)
        COMMUN.IO_chk(Me.chk_NeverRubricsNames, Style.NeverRubricsNames, op)
    End Sub

    ''' <summary>
    ''' Each command is logged through his, after the active control is recorded, before the branch
    ''' runs.
    ''' </summary>
    Private Sub xcmd(ByRef c As String)
        Call hisActivControl(Me)
        Call his("CMD " & c, False, False)
        ExitSub = False
        Select Case c
            Case "MINI"
                ' iniLoadForm is raised around these programmatic control changes and lowered
                ' afterwards, as ME_Load also does.
                iniLoadForm = True
                Call Check_All(Me, 0)
                Call IO(0)
                iniLoadForm = False
            Case "MAXI"
                iniLoadForm = True
                Call Check_All(Me, 1)
                Call IO(1)
                iniLoadForm = False
            Case "QUITTER"
                ML_retour = 0
                Me.Close()
                ok = False
                ExitSub = True
            Case "VALIDER"
                ' WCfg is called only after every field has been assigned, and all widths go
                ' through caltxt with the same arguments.
                Call IO("L")
                Style.RubricName = Me.cmb_RubricName.Text
                Style.colGRP_NameWidth = caltxt(Me.txt_colgrp_namewidth, True, False)
                Style.colGRP_LstbarWidth = caltxt(Me.txt_colgrp_lstbarwidth, True, False)
                Style.colCAS_NameWidth = caltxt(Me.txt_colCAS_namewidth, True, False)
                Style.colCAS_TitleWidth = caltxt(Me.txt_colCAS_TitleWidth, True, False)
                Style.colSTR_NameWidth = caltxt(Me.txt_colSTR_NameWidth, True, False)
                Style.colSTR_TitleWidth = caltxt(Me.txt_colSTR_TitleWidth, True, False)
                Style.linSTR_once = (Me.chk_linSTR_once.CheckState = CheckState.Checked)
                Style.colMAT_NameWidth = caltxt(Me.txt_colMAT_NameWidth, True, False)
                Style.colSEC_NameWidth = caltxt(Me.txt_colSEC_NameWidth, True, False)

                Style.WCfg()
                Me.ok = True
                Me.Close()
                ExitSub = True
        End Select
    End Sub

    Private Sub ME_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With ICO
            Call barOutilsInit(imgQUITTER, .ImgQUITTER, "", 1, 0)
            Call barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
            Call barOutilsAjout(imgMAXI, .imgMAXI, True, "")
            Call barOutilsAjout(imgMINI, .imgMINI, False, "")
            Call barOutilsAjout(imgAIDE, .imgAIDE, True, "")
        End With
        iniLoadForm = True
        ' The choices are name templates whose angle-bracket tokens stay as literal text, and the
        ' saved RubricName is then put into the combo's text.
        With cmb_RubricName.Items
            .Add("<RUBRICNAME>")
            .Add("<DIR> - <RUBRICNAME>")
            .Add("<PDIR> - <DIR> - <RUBRICTITLE>")
            .Add("<FILENAME> - <RUBRICTITLE>")
            .Add("<DIR> - <FILETITLE> - <RUBRICTITLE>")
        End With
        cmb_RubricName.Text = Style.RubricName

        txt_colgrp_namewidth.Text = Style.colGRP_NameWidth
        txt_colgrp_lstbarwidth.Text = Style.colGRP_LstbarWidth
        txt_colCAS_namewidth.Text = Style.colCAS_NameWidth
        txt_colCAS_TitleWidth.Text = Style.colCAS_TitleWidth
        txt_colSTR_NameWidth.Text = Style.colSTR_NameWidth
        txt_colSTR_TitleWidth.Text = Style.colSTR_TitleWidth
        txt_colMAT_NameWidth.Text = Style.colMAT_NameWidth
        txt_colSEC_NameWidth.Text = Style.colSEC_NameWidth
        Call iniCHK(chk_linSTR_once, Style.linSTR_once)

        ' Runs after the combo is filled, so if the check box state changes, its CheckedChanged
        ' handler can disable the combo for the loaded value.
        Call IO("E")
        iniLoadForm = False
        SetupFormRead(Me, "")
        Me.Text = Style.Name
    End Sub
    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
        Call xcmd("QUITTER")
    End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        Call xcmd("VALIDER")
    End Sub

    Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
        Call xcmd("MAXI")
    End Sub

    Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
        Call xcmd("MINI")
    End Sub

    Private Sub imgAIDE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgAIDE.Click
        Call CHM("ReportStyle", "")
    End Sub

    Private Sub chk_NeverRubricsNames_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_NeverRubricsNames.CheckedChanged
        ' The rubric-name template can be edited only while the never-names option is unchecked.
        cmb_RubricName.Enabled = (chk_NeverRubricsNames.CheckState = CheckState.Unchecked)
    End Sub

End Class
