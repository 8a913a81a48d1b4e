Option Strict Off
Option Explicit On

''' <summary>
''' Note options shared by several joint types at once: the types marked in Selec (1 to 29, those
''' that exist). A box shows a chapter's state when all the types agree and stays grey
''' (indeterminate) when they differ; only the boxes left black or white are applied to every
''' marked type. With DirectOpen (opened from a joint's own note command), the note of the current
''' joint is produced after the options are validated.
''' </summary>
Friend Class BL_Ed_Opt1

    ''' <summary>
    ''' Key under which the window's settings are read at load and saved at close, by SetupFormRead
    ''' and SetupFormSave.
    ''' </summary>
    Const nprg As String = "BL_ED_OPT1"

    ''' <summary>The request of the note commands (BLimpr_Direct, set by xcmd_NOTE).</summary>
    Public Property DirectOpen As Boolean
        Get
            Return BLimpr_Direct
        End Get
        Set(ByVal v As Boolean)
            BLimpr_Direct = v
        End Set
    End Property

    ''' <summary>
    ''' Index i of this array is the chapter number Lire and Ecrire use, 0 for chg_Gen up to 13 for
    ''' chg_Pieces. A box added or moved here must be added or moved in both Select Case blocks too,
    ''' where any index past 12 falls to Pieces.
    ''' </summary>
    Private Function Chapitres() As CheckBox()
        Return New CheckBox() {chg_Gen, chg_Lieu, chg_BarSec, chg_BarSecMat, chg_CHAgen, chg_CHAeff1, chg_CHAeff2, _
                               chg_CmbPerso, chg_CmbAuto, chg_EffMax, chg_LstErr, chg_MetreBOU, chg_MetreSEC, chg_Pieces}
    End Function

    ''' <summary>
    ''' Chapter i of a type's options, in the order of Chapitres.
    ''' </summary>
    Private Function Lire(ByVal t As Short, ByVal i As Short) As Boolean
        ' Reads AttOptED(t) in memory, and Ecrire writes the same structure back with the same
        ' index mapping.
        With AttOptED(t)
            Select Case i
                Case 0 : Return .Gen
                Case 1 : Return .lieu
                Case 2 : Return .BarSec
                Case 3 : Return .BarSecMat
                Case 4 : Return .CHAgen
                Case 5 : Return .CHAeff1
                Case 6 : Return .CHAeff2
                Case 7 : Return .CmbPerso
                Case 8 : Return .CmbAuto
                Case 9 : Return .EffMax
                Case 10 : Return .lsterr
                Case 11 : Return .MétréBOU
                Case 12 : Return .MétréSEC
                Case Else : Return .Pieces
            End Select
        End With
    End Function

    Private Sub Ecrire(ByVal t As Short, ByVal i As Short, ByVal v As Boolean)
        With AttOptED(t)
            Select Case i
                Case 0 : .Gen = v
                Case 1 : .lieu = v
                Case 2 : .BarSec = v
                Case 3 : .BarSecMat = v
                Case 4 : .CHAgen = v
                Case 5 : .CHAeff1 = v
                Case 6 : .CHAeff2 = v
                Case 7 : .CmbPerso = v
                Case 8 : .CmbAuto = v
                Case 9 : .EffMax = v
                Case 10 : .lsterr = v
                Case 11 : .MétréBOU = v
                Case 12 : .MétréSEC = v
                Case Else : .Pieces = v
            End Select
        End With
    End Sub

    Private Function TypeMarqué(ByVal t As Short) As Boolean
        ' A type counts only when it is selected in Selec and exists in OptAffAtt. Load and
        ' VALIDER both use this test, so the types written are the ones listed and read at load.
        Return Selec(t) <> 0 And OptAffAtt(t).exist
    End Function

    Private Sub cmd(ByRef c As String)
        Dim t, i As Short
        Dim chk() As CheckBox = Chapitres()
        Select Case c
            Case "MAXI"
                ' MAXI and MINI change only the boxes, grey ones included, so those chapters will
                ' then be written to every marked type; nothing is stored before VALIDER.
                For Each b As CheckBox In chk : b.CheckState = CheckState.Checked : Next
            Case "MINI"
                For Each b As CheckBox In chk : b.CheckState = CheckState.Unchecked : Next
            Case "AIDE"
                ' CHMatt puts a topic given without a folder under the language's joints folder;
                ' ATT_typ is passed but picks no file there.
                CHMatt(ATT_typ, "BL_Ed_Opt1")
            Case "VALIDER"
                For t = 1 To 29
                    If TypeMarqué(t) Then
                        For i = 0 To UBound(chk)
                            ' A grey box is skipped, so that chapter keeps each type's own value:
                            ' for example, Gen True for type 3 and False for type 8 stays so.
                            If chk(i).CheckState <> CheckState.Indeterminate Then
                                Ecrire(t, i, chk(i).CheckState = CheckState.Checked)
                            End If
                        Next
                        ' Called once per marked type, after all its chapters are written.
                        AttOptED_Wcfg(t)
                    End If
                Next
                ' The request is read first and cleared before the note is produced, so the flag
                ' is already False while generNdcAss runs and a later opening starts without it.
                Dim direct As Boolean = DirectOpen
                DirectOpen = False
                ' The note is produced over the window, which closes after it.
                If direct Then generNdcAss(RTF_module.e_periphRTF.editor)
                Me.Close()
            Case "QUITTER"
                ' Cancelling also clears the request, so no note is produced and none carries over
                ' to the next opening.
                DirectOpen = False
                Me.Close()
        End Select
    End Sub

    Private Sub BL_Ed_Opt1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim t, i As Short
        ' premier stays True until the first marked type is met: that type sets every box, and
        ' each later type can only turn a box grey.
        Dim premier As Boolean = True
        Dim chk() As CheckBox = Chapitres()

        With ICO
            barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, 0)
            barOutilsAjout(imgVALIDE, .imgVALIDER, True, "")
            barOutilsAjout(imgMAXI, .imgMAXI, True, "")
            barOutilsAjout(imgMINI, .imgMINI, False, "")
            barOutilsAjout(imgAIDE, .imgAIDE, True, "")
        End With

        lstTYP.Items.Clear()
        For t = 1 To 29
            If TypeMarqué(t) Then
                ' The entry shows the type number on two digits, for example type 7 gives "07  "
                ' followed by its name.
                lstTYP.Items.Add(Format(t, "00") & "  " & JType2Name(t))
                For i = 0 To UBound(chk)
                    If premier Then
                        chk(i).CheckState = IIf(Lire(t, i), CheckState.Checked, CheckState.Unchecked)
                    ElseIf (chk(i).CheckState = CheckState.Checked) <> Lire(t, i) Then
                        chk(i).CheckState = CheckState.Indeterminate
                    End If
                Next
                premier = False
            End If
        Next
        ' With no type marked there is nothing to set.
        Frame1.Enabled = Not premier
        imgVALIDE.Enabled = Not premier

        SetupFormRead(Me, nprg)
    End Sub

    Private Sub BL_Ed_Opt1_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        SetupFormSave(Me, nprg)
        Me.Dispose()
    End Sub

    Private Sub BL_Ed_Opt1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If Asc(eventArgs.KeyChar) = System.Windows.Forms.Keys.Escape Then
            ' Escape acts as QUITTER, so no option is written.
            cmd("QUITTER")
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub imgMAXI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMAXI.Click
        cmd("MAXI")
    End Sub

    Private Sub imgMINI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgMINI.Click
        cmd("MINI")
    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        cmd("QUITTER")
    End Sub

    Private Sub imgVALIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALIDE.Click
        cmd("VALIDER")
    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        cmd("AIDE")
    End Sub
End Class
