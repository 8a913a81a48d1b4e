' Dialog that lets the user pick a file by drive, folder and extension, then hands the chosen full
' path back through the shared v_ML_OPEN. The caller must set v_ML_OPEN to an extension code
' before the form loads. Load reads that code to choose the title, the start folder and the file
' pattern. Closing overwrites v_ML_OPEN with the chosen path, or with an empty string on cancel.
' An optional preview draws the bars of an MLF data file or shows a companion BMP for MLM/MLA
' files, and the preview flag and column widths are saved to the configuration.
Option Strict Off
Option Explicit On

#Region "Imports"
Imports System.Windows.Forms
Imports TalbeTo.COMMUN
Imports TalbeTo.cmn_ml_jv
Imports TalbeTo.GRAPH
#End Region

Friend Class ML_OPEN
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Path of the file now shown in the preview, used to skip reloading the same file; holds the
	''' MLF path for data files but the BMP path for MLM/MLA, and is emptied whenever the preview is
	''' cleared.
	''' </summary>
	Dim FicApercu As String
	Const IncrémentRatioLarg As Short = 5

	''' <summary>
	''' Folder and drive reached at load time, after the default path is applied; imgINIT_Click
	''' returns to them.
	''' </summary>
	Dim InitDir As String
	Dim InitDrv As String

	''' <summary>
	''' True only while InitializeComponent runs, so the Resize handler does not lay out controls
	''' that are still being built.
	''' </summary>
	Dim IsInitializing As Boolean
    ''' <summary>
    ''' Set by annule and valide so FormClosed keeps their result; any other way of closing clears
    ''' v_ML_OPEN.
    ''' </summary>
    Private bClosedFromACommand As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False

        'Add any initialization after the InitializeComponent() call
        initializeImage(picAPERCU)
    End Sub
    ''' <summary>
    ''' Cancel: the caller receives an empty string.
    ''' </summary>
    Private Sub annule()
        bClosedFromACommand = True
        v_ML_OPEN = ""
2:      Close()
    End Sub
	''' <summary>
	''' Swaps the last three characters for BMP, so "C:\P\A.MLM" becomes "C:\P\A.BMP"; loads it only
	''' if it exists and differs from the one shown, otherwise clears the preview.
	''' </summary>
	Private Sub ApercuFicBMP(ByRef f As String)
        Dim ff As String
3:      ff = Strings.Left(f, Len(f) - 3) & "BMP"
4:      If Dir(ff) > "" Then
            If ff = FicApercu Then Exit Sub
            ' The previous image is kept so it can be disposed only after the new one replaces it.
            Dim oldImg As System.Drawing.Image = picAPERCU.Image
5:          picAPERCU.Image = System.Drawing.Image.FromFile(ff)
            If oldImg IsNot Nothing Then oldImg.Dispose()
6:          picAPERCU.Image.Tag = New COMMUN.Picture_VB6Data
7:          FicApercu = ff
        Else
8:          FicApercu = ""
9:          clearGraphics_PictureBox(picAPERCU)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the file list on the folder just chosen and refreshes the preview for the new
    ''' selection.
    ''' </summary>
    Private Sub Dir1_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dir1.Change
10:     File1.Path = Dir1.Path
11:     testApercu()
    End Sub

    ''' <summary>
    ''' Moves to the root of the chosen drive; if that fails, for example on a drive that is not
    ''' ready, the error is shown, the previous drive and folder saved in ff are restored, and
    ''' execution resumes at L0 to refresh.
    ''' </summary>
    Private Sub Drive1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Drive1.SelectedIndexChanged
        Dim ff As String
        ff = Dir1.Path
        On Error GoTo L1
12:     Dir1.Path = Strings.Left(Drive1.Drive, 2) & "\"
13:     Dir1.Refresh
L0:
14:     File1.Refresh
15:     testApercu()
        On Error GoTo 0
        Exit Sub
L1:
16:     MsgBox(ErrorToString())
17:     Drive1.Drive = Strings.Left(ff, 2)
18:     Dir1.Path = ff
        Resume L0
    End Sub

    Private Sub File1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles File1.SelectedIndexChanged
19:     testApercu()
    End Sub

    Private Sub File1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles File1.DoubleClick
20:     valide()
    End Sub
    ''' <summary>
    ''' The Delete key deletes the selected file, as the delete button does.
    ''' </summary>
    Private Sub ML_OPEN_KeyDown _
     (ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) _
     Handles MyBase.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Delete
21:             supprime()
        End Select

    End Sub
    ''' <summary>
    ''' Escape cancels and Enter confirms; KeyAscii is never changed here, so the character is
    ''' written back as is and Handled is set only for a zero code.
    ''' </summary>
    Private Sub ML_OPEN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Escape
22:             annule()

            Case System.Windows.Forms.Keys.Enter
23:             valide()

        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Applies the saved form layout, then settings chosen by the extension code; errors up to On
    ''' Error GoTo 0 jump to L0 and resume at the next statement, so a bad default folder is
    ''' skipped. At the end it selects the file last opened, compared case-insensitively, which also
    ''' triggers its preview.
    ''' </summary>
    Private Sub ML_OPEN_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim InitFic As String
        Dim DefaultPath As String
        Dim j As Short
        Dim loadFromMLF_PTQ As Boolean
24:     SetupFormRead(Me, "")
        On Error GoTo L0
25:     bClosedFromACommand = False

        ' "MLF_PTQ" is turned into "MLF" before anything else, so pattern and preview work as for
        ' MLF and only the title differs.
        If v_ML_OPEN = "MLF_PTQ" Then
            v_ML_OPEN = "MLF"
            loadFromMLF_PTQ = True
        End If
        ' Stays empty for an unknown code, leaving the lists where they are.
        DefaultPath = ""
26:     Select Case v_ML_OPEN
            Case "UTI"
27:             Me.Text = "Ouvrir un fichier universel"
28:             DefaultPath = disc
            Case "MLF"
29:             Me.Text = "Ouvrir un fichier de données" & IIf(loadFromMLF_PTQ, " qui contient un portique", "")
30:             DefaultPath = disc
            Case "MLM"
31:             Me.Text = "Ouvrir un assistant"
32:             DefaultPath = dprg
            Case "MLA"
33:             Me.Text = "Ouvrir une application"
34:             DefaultPath = dprg
        End Select
35:     If DefaultPath > "" Then
36:         Drive1.Drive = Strings.Left(DefaultPath, 2) : Dir1.Path = Mid(DefaultPath, 3)
        End If
37:     InitDir = Dir1.Path : InitDrv = Drive1.Drive
38:     File1.Pattern = "*." & v_ML_OPEN
        ' From here on, errors are no longer skipped.
        On Error GoTo 0
39:     ML_OPEN_Apercu = CBool(GCfgInt("MELODY", "APERCU.OPEN", 1))
40:     DecompCfgStr("APERCU.LARGEURS", "", False, "MELODY")
41:     ML_OPEN_DirWidth = xai(1)
42:     ML_OPEN_FileWidth = xai(2)
43:     ML_OPEN_ViewWidth = xai(3)
        ' création des icones
44:     With ICO

45:         barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, 0)
46:         barOutilsAjout(imgOUVR, .imgOUVRIR, True, "")
47:         barOutilsAjout(imgINIT, .imgDEFAUT, True, "retour dans " & disc)
48:         barOutilsAjout(imgSUPR, .imgSUPR, True, "")
49:         barOutilsAjout(imgAPERCU, .imgZOOM_ON, True, "")

        End With

50:     With Drive1
51:         .Top = imgAPERCU.Top
52:         .Left = imgAPERCU.Left + imgAPERCU.Width + Microsoft.VisualBasic.Compatibility.VB6.TwipsToPixelsX(50)
        End With
54:     chgApercu(ML_OPEN_Apercu)
55:     picAPERCU.BackColor = System.Drawing.ColorTranslator.FromOle(GRAPH.GraphBackColor)
56:     InitFic = UCase(ExtractNameFile(GCfgStr(Prog, "DER_OPEN", "", False))) & "." & v_ML_OPEN
57:     For j = 1 To File1.Items.Count
58:         If UCase(File1.Items(j - 1)) = InitFic Then
59:             File1.SetSelected(j - 1, True)
60:             Exit For
            End If
        Next j

        Exit Sub
L0:
        ' Skips any statement that failed before On Error GoTo 0.
        Resume Next
    End Sub
    ''' <summary>
    ''' The flag goes through CShort, so True is written as "-1"; Load reads it back with CBool,
    ''' where any non-zero value means on. Widths are stored separated by spaces, e.g. "150 200
    ''' 300".
    ''' </summary>
    Public Sub Wcfg()
61:     WCfgStr(Prog, "APERCU.OPEN", CStr(CShort(ML_OPEN_Apercu)), False)
62:     WCfgStr("MELODY", "APERCU.LARGEURS", CShort(ML_OPEN_DirWidth) & " " & CShort(ML_OPEN_FileWidth) & " " & CShort(ML_OPEN_ViewWidth), False)
    End Sub
    ''' <summary>
    ''' Stores and saves the flag, shows the icon for the opposite action (zoom off while the
    ''' preview is on), lays the form out again and refreshes or clears the preview.
    ''' </summary>
    Private Sub chgApercu(ByRef flag As Boolean)
        Dim C_R As String
63:     ML_OPEN_Apercu = flag
64:     Wcfg()
65:     With imgAPERCU
66:         If flag Then
67:             .Image = ICO.imgZOOM_OFF.Image
68:             C_R = "#-825# aperçu"
            Else
69:             .Image = ICO.imgZOOM_ON.Image
70:             C_R = "#-824# aperçu"
            End If
        End With
71:     ToolTip1.SetToolTip(imgAPERCU, MsgNum(C_R, False))
72:     ML_OPEN_RESIZE(Me)
73:     testApercu()
    End Sub
    Private Sub ML_OPEN_FormResize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' Resize fires during InitializeComponent; layout waits until it ends.
        If IsInitializing Then Exit Sub
74:     ML_OPEN_RESIZE(Me)
    End Sub
    ''' <summary>
    ''' Saves the form layout whatever the close path; the result is cleared unless annule or valide
    ''' closed the form.
    ''' </summary>
    Private Sub ML_OPEN_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Not bClosedFromACommand Then
            v_ML_OPEN = ""
        End If
75:     SetupFormSave(Me, "")
76:     Me.Dispose()
    End Sub

    ''' <summary>
    ''' Goes back to the folder from load time and reapplies the extension filter.
    ''' </summary>
    Private Sub imgINIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgINIT.Click
78:     Drive1.Drive = InitDrv
77:     Dir1.Path = InitDir
79:     File1.Pattern = "*." & v_ML_OPEN
    End Sub

    Private Sub imgOUVR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOUVR.Click
80:         valide()
    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
81:         annule()
    End Sub

    Private Sub imgSUPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSUPR.Click
82:         supprime()
    End Sub

	''' <summary>
	''' Joins the list's folder and the selected name, adding a backslash only when the folder lacks
	''' one: "C:\" with "A.MLF" gives "C:\A.MLF". Returns an empty string when nothing is selected.
	''' </summary>
	Private Function RecupNomFile() As String
		Dim Fic, ff As String

        If File1.SelectedIndex >= 0 Then
            Fic = File1.Items(File1.SelectedIndex)
        Else
            Fic = ""
        End If
		If Fic > "" Then
            ff = File1.Path
            If Strings.Right(ff, 1) <> "\" Then ff = ff & "\"
            RecupNomFile = ff & Fic
        Else
            RecupNomFile = ""
        End If

    End Function

    ''' <summary>
    ''' Sends the selected file to the recycle bin; for an MLF file the same-named UTI file follows
    ''' it. The file built from the base name plus rac and "G" is then deleted for good if present.
    ''' </summary>
    Private Sub supprime()
        Dim f As String
        f = RecupNomFile()
        ' No selection, nothing deleted.
        If f > "" Then
83:         System_Renamed.w95recycle_1Fichier(Me.Handle.ToInt32, f, True)
84:         File1.Refresh()
85:         If StrRight(f, ".MLF", False) Then
86:             f = StrDelRight(f, 3) & "UTI"
87:             If FichierExiste(f, False) Then
88:                 System_Renamed.w95recycle_1Fichier(Me.Handle.ToInt32, f, True)
                End If
            End If
89:         f = StrDelRight(f, 3) & rac & "G"
90:         If FichierExiste(f, False) Then
                ' Permanent deletion, not through the recycle bin.
                My.Computer.FileSystem.DeleteFile(f)
            End If
        End If
    End Sub

    ''' <summary>
    ''' With the preview off or nothing selected, it clears the picture; otherwise it dispatches on
    ''' the extension code.
    ''' </summary>
    Private Sub testApercu()
        Dim f, lck As String
91:     If ML_OPEN_Apercu Then
92:         f = RecupNomFile
93:         If f > "" Then
94:             lck = v_ML_OPEN
95:             Select Case lck
                    Case "MLF"
                        ' pour eviter rafraichissement inutile
96:                     If f = FicApercu Then Exit Sub
97:                     FicApercu = f
98:                     ApercuFicMLF(f, picAPERCU)

                    ' The repeat check for these types happens inside ApercuFicBMP, against the
                    ' BMP path.
                    Case "MLM", "MLA"
99:                     ApercuFicBMP(f)
                End Select
            Else
100:            clearGraphics_PictureBox(picAPERCU)
101:            FicApercu = ""
            End If
        Else
102:        clearGraphics_PictureBox(picAPERCU)
103:        FicApercu = ""
        End If
    End Sub

    ''' <summary>
    ''' Confirm: the full path, or an empty string with no selection, becomes the result and is
    ''' saved as the last opened file for the next Load.
    ''' </summary>
    Private Sub valide()
104:     bClosedFromACommand = True
105:     v_ML_OPEN = RecupNomFile()
106:     WCfgStr(Prog, "DER_OPEN", v_ML_OPEN, False)
107:     Me.Close()
    End Sub

    ''' <summary>
    ''' Clicking the preview confirms the selection.
    ''' </summary>
    Private Sub picAPERCU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picAPERCU.Click
108:     valide()
    End Sub

    Private Sub imgAPERCU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAPERCU.Click
109:     chgApercu(Not ML_OPEN_Apercu)
110:     If ML_OPEN_Apercu Then testApercu()
    End Sub
    ''' <summary>
    ''' Saves and applies column widths after they change, then refreshes the preview to the new
    ''' size.
    ''' </summary>
    Sub OnChgWidth()
2:      Wcfg()
3:      ML_OPEN_RESIZE(Me)
4:      testApercu()
    End Sub
    ''' <summary>
    ''' Reads only node coordinates and bar ends from a data file and draws each bar as a line. If
    ''' the first field equals Prog, it reads the native layout: a title line, a comma line giving
    ''' node and bar counts, then records. Otherwise it reopens the file and reads the other layout,
    ''' where one number holds both bar ends. Only nodes used by a bar set the drawing bounds.
    ''' </summary>
    Sub ApercuFicMLF(ByRef f As String,
                     ByRef pic As PictureBox)

        Dim dummy As Double
        Dim i2, ih As Short
        ' Nodes are indexed from 1 to 200 and bars from 1 to 300; larger counts in the file raise
        ' an index error, and the Finally block still closes the file.
        Dim xa(200), ya(200) As Single
        ' nmo starts at zero; -1 marks a node used by at least one bar.
        Dim ar(300, 2) As Integer, nb_tj(100) As Integer, nmo(200) As Integer
        Dim reference As String
        Dim lic As Boolean, lic_MessageEDU_Loading As Boolean
        Dim nom As String
        ' Numeric start of the reference field via Val, e.g. "3.10" gives 3.1, which is above
        ' 3.06, so each native bar record has one more line to skip.
        Dim vers As Single
        Dim i As Short
        Dim jz As Short
        Dim m0, n1, n2 As Integer
        Dim ndi, nbj As Short
        Dim nm As Short
        Dim lc1 As String
        Dim j As Integer
        nom = ""
        reference = ""
        clearGraphics_PictureBox(pic)
12:     SetCurrentCursor(Cursors.WaitCursor)
13:     j = FreeFile()
        ' No Catch: read errors go to the caller after Finally runs.
        Try
14:     FileClose(j)
15:     FileOpen(j, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
16:     Input(j, nom)
17:     Input(j, reference)
18:     vers = CSng(Val(reference))
19:     lic_MessageEDU_Loading = InStr(vers, "_EDU") > 0
20:     If lic_MessageEDU_Loading Then LicenseType_msgEDU_LoadingFile(lic)

21:     ToolTip1.SetToolTip(pic, "Fichier créé par " & nom & " version=" & reference)
        ' Its last write time adds a day/month/year date to the tooltip.
        Dim fic As System.IO.FileInfo
22:     fic = My.Computer.FileSystem.GetFileInfo(f)
23:     With fic.LastWriteTime.ToLocalTime
24:         m0 = .Day : n1 = .Month : n2 = .Year
        End With
25:     ToolTip1.SetToolTip(pic, ToolTip1.GetToolTip(pic) & " modifié le " & m0.ToString() & "/" & n1.ToString() & "/" & n2.ToString())
26:     If nom = Prog Then
27:         lc1 = LineInput(j)
28:         If lc1 > "" Then ToolTip1.SetToolTip(pic, ToolTip1.GetToolTip(pic) & "   Titre=" & lc1)
29:         lc1 = LineInput(j) : xaX = 20 : DecompLineInput(lc1, ",")
30:         jz = xai(1) : ndi = xai(2)

31:         For i = 1 To jz
32:             Input(j, xa(i)) : Input(j, ya(i))
33:             If lic Then swapDBL(xa(i), ya(i))
34:             Input(j, dummy) : Input(j, dummy)
            Next i

35:         For i = 1 To ndi
36:             Input(j, ar(i, 1)) : Input(j, ar(i, 2))
37:             If lic Then swapINT(ar(i, 1), ar(i, 2))
38:             Input(j, dummy) : Input(j, dummy) : Input(j, dummy)
39:             Input(j, dummy) : Input(j, dummy) : Input(j, dummy)
40:             Input(j, i2) : Input(j, dummy)
41:             If i2 >= 20 Then lc1 = LineInput(j)
42:             If vers > 3.06 Then lc1 = LineInput(j)
            Next i
        Else
            'ouverture format anglais
43:         FileClose(j)
44:         FileOpen(j, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
45:         lc1 = LineInput(j) : Input(j, jz) : Input(j, ndi) : Input(j, dummy) : Input(j, dummy)
46:         Input(j, dummy) : Input(j, dummy) : Input(j, dummy) : Input(j, dummy)
47:         For i = 1 To jz
48:             Input(j, xa(i)) : Input(j, ya(i))
49:             Input(j, dummy) : Input(j, dummy)
            Next i
50:         For i = 1 To ndi
51:             Input(j, nm) : Input(j, dummy) : Input(j, dummy) : Input(j, dummy) : Input(j, dummy)
52:             Input(j, dummy) : Input(j, dummy) : Input(j, i2) : Input(j, dummy)
53:             ar(i, 1) = nm \ 125
54:             ar(i, 2) = nm Mod 125
55:             If i2 >= 20 Then lc1 = LineInput(j)
            Next i
        End If

56:     ToolTip1.SetToolTip(pic, ToolTip1.GetToolTip(pic) & "   " & jz & " noeuds " & ndi & " barres")

57:     FileClose(j)
58:     For i = 1 To ndi
59:         For ih = 1 To 2
60:             nbj = ar(i, ih)
61:             If 0 < nbj And nbj <= jz Then nmo(nbj) = -1
            Next ih
        Next i
        ' The box covers used nodes only, then grows by 1 on each side, so a single used node
        ' still gives a 2 by 2 area.
        Dim xmax, ymax, xmin, ymin As Single
        xmax = -1000000.0! : xmin = 1000000.0!
        ymax = -1000000.0! : ymin = 1000000.0!
63:     For i = 1 To jz
64:         If nmo(i) Then
65:             If xa(i) < xmin Then xmin = xa(i)
66:             If xa(i) > xmax Then xmax = xa(i)
67:             If ya(i) < ymin Then ymin = ya(i)
68:             If ya(i) > ymax Then ymax = ya(i)
            End If
        Next i
69:     ymax = ymax + 1 : ymin = ymin - 1 : xmax = xmax + 1 : xmin = xmin - 1
70:     Call SetImageScale(pic.Image, xmin, ymax, xmax, ymin)
71:     For i = 1 To ndi
72:         ih = ar(i, 1)
73:         nbj = ar(i, 2)
74:         If ih <= 200 And ih > 0 And nbj <= 200 And nbj > 0 Then
75:             If nmo(ih) And nmo(nbj) Then
76:                 DrawLineEx(pic.Image, xa(ih), ya(ih), xa(nbj), ya(nbj), PEN_tab(penAXE).Color, -1, 0)
                End If
            End If
        Next i
        Finally
            ' Closes the file and restores the cursor on success or error alike.
            FileClose(j)
77:         SetCurrentCursor(Cursors.Default)
        End Try
    End Sub

    ''' <summary>
    ''' Cleans the folder shown in the list, then refreshes the list to show what remains.
    ''' </summary>
    Private Sub cmdCleanFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCleanFolder.Click
78:     CLEAN_PROJECT(File1.Path)
79:     File1.Refresh()
    End Sub
End Class
