Option Strict Off
Option Explicit On

''' <summary>
''' Seismic data sheet of the load cases: the cases of seismic nature (e_CaseType.EQ) with their
''' names and titles, as the combinations use them (CmbNewmark_GenAuto).
''' </summary>
Friend Class MP_SIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One row per load case whose nature is seismic: its case number, its name from ncas and its
    ''' title from tcas.
    ''' </summary>
    Private WithEvents lvwCAS As System.Windows.Forms.ListView
    Private WithEvents cmdFERMER As System.Windows.Forms.Button
    Private lblNB As System.Windows.Forms.Label

    Public Sub New()
        MyBase.New()
        lvwCAS = New System.Windows.Forms.ListView
        cmdFERMER = New System.Windows.Forms.Button
        lblNB = New System.Windows.Forms.Label
        ' Layout stays suspended while the three controls are set up and added;
        ' ResumeLayout(False) then resumes it without forcing an immediate layout pass.
        SuspendLayout()
        With lvwCAS
            .Name = "lvwCAS"
            .View = System.Windows.Forms.View.Details
            .FullRowSelect = True
            .Location = New System.Drawing.Point(8, 32)
            .Size = New System.Drawing.Size(420, 220)
            .Columns.Add("n°", 40)
            .Columns.Add("Nom", 120)
            .Columns.Add("Titre", 250)
        End With
        With lblNB
            .Name = "lblNB"
            .Location = New System.Drawing.Point(8, 8)
            .Size = New System.Drawing.Size(420, 18)
        End With
        With cmdFERMER
            .Name = "cmdFERMER"
            .Text = "Fermer"
            .Location = New System.Drawing.Point(348, 260)
            .Size = New System.Drawing.Size(80, 24)
        End With
        Controls.AddRange(New System.Windows.Forms.Control() {lblNB, lvwCAS, cmdFERMER})
        ' Fermer is both the accept and the cancel button, so Enter and Escape both close the
        ' sheet.
        AcceptButton = cmdFERMER
        CancelButton = cmdFERMER
        ClientSize = New System.Drawing.Size(436, 292)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Name = "MP_SIS"
        Text = "Données sismiques"
        ResumeLayout(False)
    End Sub

    Private Sub MP_SIS_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i, n As Short
        ' Clearing first keeps rows from piling up if the form is loaded again.
        lvwCAS.Items.Clear()
        ' The first column is the case index i, not a running count, so the numbers can skip: if
        ' only cases 2 and 5 are seismic, the rows read 2 and 5 and n ends at 2.
        For i = 1 To CMN_CM.nbcas
            If CMN_CM.nat(i) = e_CaseType.EQ Then
                With lvwCAS.Items.Add(CStr(i))
                    .SubItems.Add(ncas(i))
                    .SubItems.Add(tcas(i))
                End With
                n = n + 1
            End If
        Next
        ' With no seismic case the label says so; otherwise it shows the count, e.g. "3 cas
        ' sismique(s)".
        lblNB.Text = IIf(n = 0, "Il n'y a aucun cas sismique", n & " cas sismique(s)")
    End Sub

    Private Sub cmdFERMER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFERMER.Click
        Me.Close()
    End Sub
End Class
