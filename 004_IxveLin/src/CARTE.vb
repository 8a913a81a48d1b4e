' A map-picking form whose load step finds the entry named in ML_str(1) in MAP_DATA.TXT, shows
' that map image and reads each region's color from the pixel at its sample point. Moving the
' mouse over the image looks up the color under the cursor, stores it in LastColor and shows the
' region name in a label tinted with that color. A map click or a note-label click turns LastColor
' back into a region name and closes the form with ML_retour = -1 and the name in ML_str(1).
' Escape or the quit icon closes it with 0 and an empty string. Optional note labels come from a
' second file, and their visibility is saved per map under KeyAffNota.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class CARTE
	Inherits System.Windows.Forms.Form
	
	Dim ExitSub As Boolean
	Dim NbCol As Short
	''' <summary>
	''' col and reg are parallel tables over indices 1 to NbCol: col(i) holds the OLE color sampled
	''' for region reg(i), and it stays 0 when the sample point lies outside the image.
	''' </summary>
	Dim col(10) As Integer
	Dim reg(10) As String
	Dim NomFicHlp As String
	Dim NomRubriqueAide As String
	Dim Map_Title As String
	Dim Carte_Nom As String
	Dim MOT_region As String
	Dim KeyAffNota As String
	Dim TitreNota As String
	Dim NbNOTA As Short
	Dim NOTA(1000) As String
	Dim xNOTA(1000) As Integer
	Dim yNOTA(1000) As Integer
	''' <summary>
	''' Holds the last usable color seen under the cursor, with 0 meaning none; the click handlers
	''' read it instead of sampling the pixel again.
	''' </summary>
	Dim LastColor As Integer
	
	Private IsInitializing As Boolean
	
    Private Sub chkAffNota_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAffNota.CheckStateChanged

        If IsInitializing Then Exit Sub

        Dim Etat As Boolean, i As Short

        Etat = (chkAffNota.CheckState = System.Windows.Forms.CheckState.Checked)

        ' CShort(True) is -1, so Abs stores 1 for checked and 0 for unchecked.
        wcfgInt(Prog, KeyAffNota, Math.Abs(CShort(Etat)))

        ' A VB.NET Static local in an instance method is kept per form, so this first pass runs
        ' once per form; the loop below then sets each label to the checkbox state.
        Static Init As Boolean = True

        If Init Then
            For i = 1 To NbNOTA
                lblNOTA(i).Visible = True
            Next
            Init = False
        End If

        For i = 1 To NbNOTA
            lblNOTA(i).Visible = Etat
        Next

    End Sub

    Private Sub CARTE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = System.Windows.Forms.Keys.Escape Then
            xcmd(("QUITTER"))
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub CARTE_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Buf As String
        Dim i As Short
        Dim j As String
        Dim TCtrl(10) As String
        Dim NbDec As Short
        Dim Fnum As Short
        Dim x, y As Integer
        Dim NomFicNOTA As String

        NomFicNOTA = ""

        j = ""

        SetupFormRead(Me)

        With ICO
            barOutilsInit(imgQUITTER, .ImgQUITTER)
            barOutilsAjout(imgEDIT, .imgEDIT, True, "Liste des cantons")
        End With
        ' ML_str(1) brings in the map entry name, and Load clears it at the end so the same slot
        ' can carry the chosen region back.
        Carte_Nom = ML_str(1)
        Fnum = FreeFile()

        ' After the line holding the map name, the fields read are: image file, region count, that
        ' many x, y, name triples in twips, help file, help topic, a title line and a region-word
        ' line.
        FileOpen(Fnum, dRESOURCE & "MAP_DATA.TXT", OpenMode.Input)
        Do While Not EOF(Fnum)
            Buf = LineInput(Fnum)
            If Buf = Carte_Nom Then
                With imgCARTE
                    Input(Fnum, j)
                    .BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
                    .BackgroundImage = System.Drawing.Image.FromFile(dRESOURCE & j)
                    Input(Fnum, NbCol)

                    With CType(.BackgroundImage, System.Drawing.Bitmap)
                        For i = 1 To NbCol
                            Input(Fnum, x)
                            Input(Fnum, y)
                            Input(Fnum, reg(i))

                            Dim ix, iy As Integer
                            ' At 96 DPI there are 15 twips per pixel, so x = 1500 samples pixel
                            ' column 100.
                            ix = VB6.TwipsToPixelsX(x)
                            iy = VB6.TwipsToPixelsY(y)

                            ' Points on row or column 0 or past the image edge are skipped, which
                            ' leaves that region's color at 0 so it never matches a hovered color.
                            If 0 < ix And ix < .Width And 0 < iy And iy < .Height Then
                                col(i) = ColorTranslator.ToOle(.GetPixel(ix, iy))
                            End If
                        Next i
                    End With


                    Input(Fnum, NomFicHlp)
                    NomFicHlp = Trim(NomFicHlp)
                    Input(Fnum, NomRubriqueAide)
                    NomRubriqueAide = Trim(NomRubriqueAide)
                    Map_Title = Trim(LineInput(Fnum))
                    Me.Text = Map_Title
                    ' The help icon appears only when both the help file and the topic are
                    ' non-empty.
                    imgEDIT.Visible = NomFicHlp > "" And NomRubriqueAide > ""


                End With
                MOT_region = NoBlanc(LineInput(Fnum))
                ' A value such as "#12" is taken as message number 12 and replaced by msgout(12).
                If StrLeft(MOT_region, "#") Then
                    MOT_region = msgout(Val(Mid(MOT_region, 2)))
                End If
                Exit Do
            End If
        Loop
        FileClose(Fnum)


        ' A second pass from the top of the file finds the case-insensitive "<map>_FICNOTA" line,
        ' so it can sit anywhere in the file; the field after it names the note file.
        FileOpen(Fnum, dRESOURCE & "MAP_DATA.TXT", OpenMode.Input)
        Do While Not EOF(Fnum)
            Buf = LineInput(Fnum)
            If UCase(Buf) = UCase(Carte_Nom & "_FICNOTA") Then
                Input(Fnum, NomFicNOTA)
                NomFicNOTA = Trim(NomFicNOTA)
                Exit Do
            End If
        Loop
        KeyAffNota = "CARTE_" & Carte_Nom & "_AFFNOTA"

        If NomFicNOTA > "" Then
            If FichierExiste(dRESOURCE & NomFicNOTA) Then
                chkAffNota.Visible = True
                FileClose(Fnum)

                FileOpen(Fnum, dRESOURCE & NomFicNOTA, OpenMode.Input)
                Input(Fnum, TitreNota)

                If StrLeft(TitreNota, "#") Then
                    TitreNota = msgout(Val(Mid(TitreNota, 2)))
                End If
                chkAffNota.Text = TitreNota

                NbNOTA = 0
                Do While Not EOF(Fnum)
                    Buf = LineInput(Fnum)
                    ' Only lines giving exactly three parts become labels: part 1 is the text,
                    ' part 2 the left and part 3 the top, both in twips, so "A 3000 4500" is
                    ' placed at 200, 300 pixels.
                    DecompString(Buf, " ", 3, TCtrl, NbDec)
                    If NbDec = 3 Then
                        NbNOTA = NbNOTA + 1
                        lblNOTA.Load(NbNOTA)
                        With lblNOTA.Item(NbNOTA)
                            .Top = VB6.TwipsToPixelsY(Val(TCtrl(3)))
                            .Left = VB6.TwipsToPixelsX(Val(TCtrl(2)))
                            .Text = TCtrl(1)
                        End With
                    End If
                Loop
                ' The saved state defaults to 1 (checked); setting CheckState raises
                ' CheckStateChanged, which shows or hides the labels unless IsInitializing is set.
                chkAffNota.CheckState = GCfgInt(Prog, KeyAffNota, 1)

                FileClose(Fnum)

            Else
                FileClose(Fnum)
                chkAffNota.Visible = False
            End If
        Else
            FileClose(Fnum)
            chkAffNota.Visible = False
        End If


        LastColor = 0

        ML_retour = 0
        ML_str(1) = ""
    End Sub
	
	''' <summary>
	''' Dispatches a command string: "QUITTER" returns 0, and "REG_&lt;name&gt;" returns -1 with the
	''' name, so "REG_Nord" puts "Nord" in ML_str(1); other strings are ignored.
	''' </summary>
	Sub xcmd(ByRef c As String)
		
		his("CMD " & c)
		ExitSub = False
		
        Select Case c
            Case "QUITTER"
                ML_retour = 0
                ML_str(1) = ""
                ExitSub = True
                Me.Close()
            Case Else
                If StrLeft(c, "REG_") Then
                    ML_retour = -1
                    ML_str(1) = Mid(c, Len("REG_") + 1)
                    Me.Close()
                    ExitSub = True
                End If
        End Select

    End Sub

    ''' <summary>
    ''' The background image is detached and disposed, because Image.FromFile keeps the source file
    ''' open until the image is released.
    ''' </summary>
    Private Sub CARTE_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SetupFormSave(Me)
        Dim imgFond As System.Drawing.Image = imgCARTE.BackgroundImage
        imgCARTE.BackgroundImage = Nothing
        If imgFond IsNot Nothing Then imgFond.Dispose()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Linear search in which the first equal color wins, so duplicate colors resolve to the lower
    ''' index; no match gives "".
    ''' </summary>
    Function Col_to_RegV(ByRef COULEUR As Integer) As String
        Dim i As Short

        For i = 1 To NbCol
            If COULEUR = col(i) Then
                Col_to_RegV = reg(i)
                Exit Function
            End If
        Next i

        Col_to_RegV = ""

    End Function
	
    Private Sub imgCARTE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgCARTE.MouseDown
        ' MouseButtons values are &H100000 for left and &H200000 for right, so this division gives
        ' 1 or 2.
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim xtwips As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim ytwips As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        ' A right click asks for note text and logs it together with the twip position through
        ' his, without picking a region.
        If Button = 2 Then
            Dim semdsi As String = InputBox("Nota ?")
            If semdsi > "" Then
                his("     " & xtwips & "," & ytwips & "," & semdsi)
            End If
        ElseIf LastColor > 0 Then

            his("' x=" & xtwips & " y=" & ytwips & " couleur=" & LastColor)

            Dim XRegion As String
            XRegion = Col_to_RegV(LastColor)
            If XRegion > "" Then
                xcmd("REG_" & XRegion)
            End If
        End If

    End Sub

    Private Sub imgCARTE_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgCARTE.MouseMove
        Dim Button As Short = eventArgs.Button \ &H100000

        Dim i As Integer
        Dim x, y As Single

        x = eventArgs.X
        y = eventArgs.Y

        With CType(imgCARTE.BackgroundImage, System.Drawing.Bitmap)

            ' GetPixel throws outside the bitmap, so the position is checked first; column and row
            ' 0 are also excluded.
            If x < 1 Or x >= .Width Then Exit Sub
            If y < 1 Or y >= .Height Then Exit Sub

            i = ColorTranslator.ToOle(.GetPixel(x, y))

            ' Colors outside 0 to &HFFFFFF clear LastColor. White clears it and updates the label,
            ' which hides it unless white is a region color. Black changes nothing, so crossing a
            ' black border keeps the previous region.
            If i < 0 Or 16777215I < i Then
                LastColor = 0
            ElseIf i = ColorTranslator.ToOle(Color.White) Then
                LastColor = 0
                Display_NomRégion(i)
            ElseIf i <> vbBlack Then
                LastColor = i
                Display_NomRégion(i)
            End If

        End With

    End Sub

    Sub Display_NomRégion(ByRef c As Integer)

        Dim r As String
        Dim v As Boolean

        r = Col_to_RegV(c)
        v = (r <> "")
        With lblNomRégion
            .Visible = v
            If v Then
                .Text = " " & MOT_region & " " & r
                ' The label background takes the region's own color.
                .BackColor = ColorTranslator.FromOle(c)

            End If
        End With

    End Sub


    Private Sub imgEDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEDIT.Click
        CHM(NomRubriqueAide, NomFicHlp)
    End Sub


    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
        xcmd(("QUITTER"))
    End Sub

    ''' <summary>
    ''' Clicking a note label picks the region that was last hovered, the same as a left click on
    ''' the map.
    ''' </summary>
    Private Sub lblNOTA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblNOTA.Click
        Dim Index As Short = lblNOTA.GetIndex(eventSender)
        If LastColor > 0 Then
            his("' nota(" & Index & ") couleur=" & LastColor)
            Dim XRegion As String
            XRegion = Col_to_RegV(LastColor)
            If XRegion > "" Then
                xcmd("REG_" & XRegion)
            End If
        End If
    End Sub
End Class
