''' <summary>
''' Preferences form for a single option: a checkbox tied to CmbDetail_CondensEX, with quit,
''' validate and help images on a toolbar. On load, the toolbar is built, the checkbox is set from
''' the current value while iniLoadForm is True, and the saved form layout is restored. The toolbar
''' clicks, the Escape key and the CMD steps that the macro loop in ME_Activated reads all run
''' through xcmd. VALIDER copies the checkbox back into CmbDetail_CondensEX, writes it to the
''' configuration and then closes the form. Closing saves the layout and disposes the form.
''' </summary>
Public Class XX_Preferences

    Private IsInitializing As Boolean, iniSS As Boolean
    Dim ExitSub As Boolean
    Dim cal As Boolean

    ''' <summary>
    ''' Every command is logged before it runs. ExitSub tells the macro loop in ME_Activated to
    ''' stop: QUITTER and VALIDER set it, unknown commands clear it.
    ''' </summary>
    Private Sub xcmd(ByRef c As String)
        Dim h As String = "CMD " & c
        Dim a As Boolean
        his(h, False, False)
        Select Case c
            Case Is = "AIDE"
                CHMcmn("CMN_PREFER", "FRA_MEL_CMN")
            Case Is = "QUITTER"
                Me.Close()
                ExitSub = True
            Case Is = "VALIDER"
                ' chk_get fills both CmbDetail_CondensEX and a from the checkbox; redess below
                ' runs only when a comes back True.
                chk_get(chk_CmbDetail_CondensEX, CmbDetail_CondensEX, a)
                ' The value is written to the MELODY configuration section before the form closes.
                wcfgInt("MELODY", "CMBdetail.CondensEX", CmbDetail_CondensEX)
                If (a = True) Then redess()
                Me.Close()
                ExitSub = True
            Case Else
                ExitSub = False
        End Select
    End Sub

    Private Sub chk_CmbDetail_CondensEX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_CmbDetail_CondensEX.CheckedChanged
        hisCHK(chk_CmbDetail_CondensEX)
    End Sub


    Private Sub ME_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        iniLoadForm = True
        With ICO
            barOutilsInit(ImgQuitter, .ImgQUITTER, "", 1, 0)
            barOutilsAjout(imgVALIDER, .imgVALIDER, True, "")
            barOutilsAjout(imgAIDE, .imgAIDE, True, "")
        End With
        cal = (sys(20) = 1)
        ' iniLoadForm is True only while iniCHK copies CmbDetail_CondensEX into the checkbox, and
        ' it is cleared before the layout is read.
        iniLoadForm = True
        iniCHK(chk_CmbDetail_CondensEX, CmbDetail_CondensEX)
        iniLoadForm = False
        SetupFormRead(Me, "")
    End Sub

    Private Sub ME_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' iniSS goes True on the first activation and back to False in ME_FormClosed.
        If (iniSS = False) Then iniSS = True
        xaX = 5
        inisaisie()
        ' Each pass reads one macro step through saisieDon. The loop ends when NbNivmac falls to
        ' zero, or when a CMD step sets ExitSub.
        While (NbNivmac > 0)
            Dim tmp As Boolean = False
            cmn_ml_jv.saisieDon(tmp)
            ' Steps that leave xi at zero or below are skipped without dispatching.
            If (xi > 0) Then
                Select Case xac(1)
                    Case Is = "CHK"
                        chk_activate(Me)
                    Case Is = "CMB"
                        cmb_activate(Me)
                    Case Is = "CMD"
                        xcmd(xac(2))
                        If (ExitSub = True) Then Exit Sub
                    Case Is = "TXT"
                        txt_activate(Me)
                    Case Else
                        ' A step kind not handled here is passed to cmdcmn, with its name in cmd.
                        cmd = xac(1)
                        cmdcmn()
                End Select
            End If
        End While
    End Sub

    Private Sub ME_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If (KeyAscii = System.Windows.Forms.Keys.Escape) Then
            ' Escape takes the same path as the quit image.
            xcmd("QUITTER")
        End If
        ' KeyAscii is written back unchanged, so the key is marked handled only when its character
        ' code is zero.
        eventArgs.KeyChar = Chr(KeyAscii)
        If (KeyAscii = 0) Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub ME_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The layout is saved before Dispose, while the form still holds its position and size.
        SetupFormSave(Me, "")
        iniSS = False
        Me.Dispose()
    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        xcmd("AIDE")
    End Sub

    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click
        xcmd("QUITTER")
    End Sub

    Private Sub imgVALIDER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDER.Click
        xcmd("VALIDER")
    End Sub
End Class
