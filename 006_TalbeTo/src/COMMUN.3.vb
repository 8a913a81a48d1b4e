' Shared helpers for the application's modules. affmsg shows messages and writes them to the
' history file. CHM and its variants open compiled help topics. The autosave routines keep an undo
' trail: 60-character titles are stored as records in a random-access file, with matching numbered
' data files. The toolbar builders lay buttons out left to right by passing the last position
' through imgPrecedTop and imgPrecedLeft. The rest are image, string, wildcard and clipboard
' utilities. AutoSavIni must open the title file before autosav runs, and barOutilsInit must set
' the standard button size before barOutilsAjout uses it.
Option Strict Off
Option Explicit On
Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.IO
Imports System.IO.File
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.Drawing.Imaging

Partial Module COMMUN

    ''' <summary>
    ''' Writes through FilePutObject. A -1 record number writes at the current position. Only an
    ''' IOException is caught and handed to handleReadOnlyFileWriteAttempt; other exceptions reach
    ''' the caller.
    ''' </summary>
    Public Sub FilePut(ByVal FileNumber As Object, ByVal Value As Object, Optional ByVal RecordNumber As Object = -1)

        Try
            VB.FileSystem.FilePutObject(FileNumber, Value, RecordNumber)
        Catch Excptn As IOException
            handleReadOnlyFileWriteAttempt(FileNumber, Excptn)
        End Try

    End Sub

    ''' <summary>
    ''' The form is reached late-bound, so a form without ToolTip1, or a control on no form, is
    ''' skipped silently. Empty text does nothing.
    ''' traduire False sets the text as given, for callers that have expanded it already.
    ''' </summary>
    Public Sub addTooltipToControl(ByVal ctrl As System.Windows.Forms.Control, Optional ByRef tooltipText As String = "", Optional ByVal traduire As Boolean = True)
        On Error GoTo L0
        If tooltipText > "" Then
            Dim LeForm As Object
            LeForm = ctrl.FindForm
            ' LeForm is typed Object, so ToolTip1 is resolved at run time under Option Strict Off.
            LeForm.ToolTip1.SetToolTip(ctrl, If(traduire, MsgNum(tooltipText), tooltipText))
        End If
        Exit Sub
L0:
    End Sub

    Public Sub AfficheCurseur()
        ' ShowCursor keeps a display counter, so each call undoes one earlier cacheCurseur.
        ShowCursor(1)
    End Sub

    ''' <summary>
    ''' The message number sets where the text goes. 10 and all other numbers go to MainMESSAGE
    ''' only. -10 is also logged. 11 and 12 also show a warning or critical box, are logged, and 12
    ''' stops a running macro.
    ''' </summary>
    Public Sub affmsg(ByRef nomess As Short, Optional ByVal par1 As String = "", Optional ByVal par2 As String = "", Optional ByVal par3 As String = "", Optional ByVal titre As String = "")
        Dim MsgStr As String
        Dim nuMsg As Short

        nuMsg = nomess
        ' Only parameters containing "#" are translated by MsgNum; plain text goes into the
        ' message unchanged.
        If InStr(par1, "#") > 0 Then par1 = MsgNum(par1)
        If InStr(par2, "#") > 0 Then par2 = MsgNum(par2)
        If InStr(par3, "#") > 0 Then par3 = MsgNum(par3)

        MsgStr = msgout(nuMsg, par1, par2, par3)

        ' The title is used only by the message boxes of cases 11 and 12.
        If titre = "" Then
            titre = titre_prog
        Else
            titre = MsgNum(titre)
        End If

        MainMESSAGE(MsgStr)

        Select Case nuMsg

            Case 10

            Case -10
                ' Informational lines go into the history with a leading apostrophe. They are
                ' copied to the recording file only while nuENREG is open.
                PrintLine(nuHIS, "'" & MsgStr)
                If nuENREG > 0 Then PrintLine(nuENREG, MsgStr)

            Case 11
                MsgBox(MsgStr, MsgBoxStyle.Exclamation, titre)
                ' The number and text are joined with no separator: number 11 with text "X" logs
                ' "' ERR11X".
                PrintLine(nuHIS, "' ERR" & CStr(nomess) & MsgStr)
                If nuENREG > 0 Then PrintLine(nuENREG, "' ERR" & CStr(nomess) & MsgStr)

            Case 12
                MsgBox(MsgStr, MsgBoxStyle.Critical, titre)
                PrintLine(nuHIS, "' ERR" & CStr(nomess) & MsgStr)
                If nuENREG > 0 Then PrintLine(nuENREG, "' ERR" & CStr(nomess) & MsgStr)
                If macrorun() Then stopmacro()

        End Select
    End Sub

    ''' <summary>
    ''' In miseaupoint mode help comes from a fixed local folder per rac3, ending in a backslash.
    ''' Otherwise dHELP is returned as it stands.
    ''' </summary>
    Function Q_dCHM() As String
        If miseaupoint Then
            Return "c:\CHM_FRA_MEL\" & rac3 & "\"
        Else
            Return (dHELP)
        End If
    End Function

    Public Sub CHM_News(ByRef version As String)
        CHM("Sommaire", Langue_Interface.Value & "_MEL_" & rac3 & "_" & version)
    End Sub

    ''' <summary>
    ''' Names with no ":" and no "\" are taken as relative to the help folder. Extensions are added
    ''' unless a name already ends with them or with a dot. With no file given, the default is
    ''' language &amp; "_MEL_" &amp; rac3 &amp; ".CHM". For example, ("Codage_Donnees_Principales",
    ''' "Entree_Financiere") becomes topic "Codage_Donnees_Principales.HTM" in rd &amp;
    ''' "Entree_Financiere.CHM".
    ''' </summary>
    Public Sub CHM(ByVal fHTM As String, Optional ByVal fCHM As String = "")
        ' Exemple d'appel :
        '                   CHM("Codage des données principales")
        '                   ou
        '                   CHM("EntreeFinancierCodageParametres", "Entree_Financiere")
        '                   CHM("Codage_Donnees_Principales.htm")
        '                   CHM("Codage_Donnees_Principales", "Entree_Financiere")
        Dim rd As String = Q_dCHM() '   rd = repertoire d'aide
        If fCHM = "" Then
            fCHM = rd & Langue_Interface.Value & "_MEL_" & rac3 & ".CHM"
        Else
            If InStr(fCHM, ":") = 0 And InStr(fCHM, "\") = 0 Then fCHM = rd & fCHM
            ' A trailing dot stops any extension being added, so "Aide." is used exactly as
            ' written.
            If Not StrRight(fCHM, ".CHM") And Not StrRight(fCHM, ".") Then fCHM = fCHM & ".CHM"
        End If
        If Not StrRight(fHTM, ".HTM") And Not StrRight(fHTM, ".") Then fHTM = fHTM & ".HTM"

        ' The topic is opened with the active form as owner, and only when the CHM file is found.
        If FichierExiste(fCHM, True) Then HtmlHelp(System.Windows.Forms.Form.ActiveForm.Handle, fCHM, HH_DISPLAY_TOPIC, fHTM)
    End Sub

    Public Sub CHM_PrgSommaire()
        CHM("Sommaire", "")
    End Sub

    ''' <summary>
    ''' Resolves names the same way as CHM, but in debug mode it uses the common CMN help folder,
    ''' and both names must be given.
    ''' </summary>
    Public Sub CHMcmn(ByVal fHTM As String, ByVal fCHM As String)
        Dim rd As String

        '   rd = repertoire d'aide
        If miseaupoint Then
            rd = "c:\CHM_FRA_MEL\CMN\"
        Else
            rd = dHELP
        End If

        If InStr(fCHM, ":") = 0 And InStr(fCHM, "\") = 0 Then fCHM = rd & fCHM
        If Not StrRight(fCHM, ".CHM") And Not StrRight(fCHM, ".") Then fCHM = fCHM & ".CHM"
        If Not StrRight(fHTM, ".HTM") And Not StrRight(fHTM, ".") Then fHTM = fHTM & ".HTM"

        If FichierExiste(fCHM, True) Then HtmlHelp(System.Windows.Forms.Form.ActiveForm.Handle, fCHM, HH_DISPLAY_TOPIC, fHTM)

    End Sub

    ''' <summary>
    ''' Looks for a .CHM and a .HLP beside the given name, with any .HLP suffix removed first. The
    ''' CHM is shown at its default topic only when it exists and either no HLP exists or the CHM is
    ''' strictly newer; equal timestamps choose HLP.
    ''' </summary>
    Public Sub AppelAideFile(ByRef HelpFile As String, ByRef keyHelp As String)
        Dim Hlp, Chm As String
        Dim YHLP, YCHM As Boolean
        Dim dateChm, DateHlp As Date
        Dim s As String

        Hlp = HelpFile
        If StrRight(Hlp, ".HLP") Then Hlp = StrDelRight(Hlp, 4)

        Chm = Hlp & ".CHM"
        YCHM = My.Computer.FileSystem.FileExists(Chm)

        Hlp = Hlp & ".HLP"
        YHLP = My.Computer.FileSystem.FileExists(Hlp)

        If YCHM Then dateChm = FileSystem.FileDateTime(Chm)
        If YHLP Then DateHlp = FileSystem.FileDateTime(Hlp)

        If YCHM And YHLP Then
            If dateChm > DateHlp Then s = "CHM" Else s = "HLP"
        ElseIf YCHM Then
            s = "CHM"
        ElseIf YHLP Then
            s = "HLP"
        Else
            s = ""
        End If

        Select Case s
            Case "HLP"
            Case "CHM" : HtmlHelp(System.Windows.Forms.Form.ActiveForm.Handle, Chm, HH_DISPLAY_TOPIC, 0)
        End Select

    End Sub

    ''' <summary>
    ''' Builds the topic as language &amp; "_" &amp; rac &amp; "/" &amp; keyHelp. CHM then adds
    ''' ".HTM" and uses the default help file.
    ''' </summary>
    Public Sub AppelAide(ByRef keyHelp As String, Optional ByVal HelpFileName As String = "")
        CHM(Langue_Interface.Value & "_" & rac & "/" & keyHelp)
    End Sub

    ''' <summary>
    ''' Timer counts seconds since midnight, so the +86400 Mod 86400 step handles a wait that
    ''' crosses midnight. Starting at 86399.5, at 0.5 the elapsed time is (0.5 - 86399.5 + 86400)
    ''' Mod 86400 = 1.0. DoEvents lets other UI events run during the wait, and Sleep(10) keeps the
    ''' loop from spinning the CPU.
    ''' </summary>
    Public Sub att(ByRef Temps_d_attente As Single)
        Dim Heure As Double

        'Attend le temps précisé en secondes tout en laissant l'application accessible
        'Mémorisation du temps courant
        Heure = Microsoft.VisualBasic.DateAndTime.Timer
        'Bouclage jusqu'à l'expiration du temps de temporisation
        While (VB.DateAndTime.Timer - Heure + 86400) Mod 86400 < Temps_d_attente
            'Donne le contrôle au système d'exploitation pour d'autres taches
            System.Windows.Forms.Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While


    End Sub

    ''' <summary>
    ''' Turns the message number into text first. autosav then sees a non-numeric title and only
    ''' passes it through MsgNum.
    ''' </summary>
    Public Sub autosavnu(ByVal numsg As Short)
        autosav(msgout(numsg))
    End Sub

    ''' <summary>
    ''' Adds one undo step. The title becomes record NumAutoSav of the file opened by AutoSavIni,
    ''' and the data is saved to the matching SAVnnnnn file and to _SAUV.DER. A numeric title such
    ''' as "25" is treated as a message number and formatted with par1..par3. Nothing is saved while
    ''' fAutoSav &gt; 0 or a macro runs.
    ''' </summary>
    Public Sub autosav(ByVal titrecmd As String, Optional ByVal par1 As String = "", Optional ByVal par2 As String = "", Optional ByVal par3 As String = "")
        Dim titrecod As New VB6.FixedLengthString(60)
        Dim n As Short

        If fAutoSav > 0 Then Exit Sub
        ' A negative counter, which AutoSavAnnule can leave, is brought back to 0 so the next
        ' record is number 1.
        If NumAutoSav < 0 Then NumAutoSav = 0
        If macrorun() Then Exit Sub

        NumAutoSav = NumAutoSav + 1

        MaxAutoSav = maxi(MaxAutoSav, NumAutoSav)
        If VB.IsNumeric(titrecmd) Then
            n = Val(titrecmd)
            titrecmd = msgout(n, par1, par2, par3)
        End If
        titrecmd = MsgNum(titrecmd)
        ' Padding with 60 spaces and storing in a 60-character fixed string makes every title
        ' exactly one 60-byte record, matching the record length set in AutoSavIni.
        titrecod.Value = titrecmd & Space(60)
        FilePut(nuficautosav, titrecod.Value, NumAutoSav, True)
        ' NumAutoSav has just been incremented, so the data file shares its number with the new
        ' title record.
        SaveDATA(AutoSavNomFic(0))
        SaveDATA(dtrv & rac & "_SAUV.DER")
        If MnuDer_DerSav Then
            saveder(dtrv & rac & "_SAUV.DER")
        End If
        MainForm.mnuUNDO.Enabled = True
        TitreDerAutoSav = titrecmd
        If Not MainForm.imgUNDO.Visible Then
            MainForm.imgUNDO.Visible = True
        End If

    End Sub

    Public Sub AutoSavAjNiv(ByRef i As Short)
        AutoSavNiv = AutoSavNiv + i
    End Sub

    ''' <summary>
    ''' A num of 0 means the current step. When that step or the given num is not positive, the
    ''' result is "".
    ''' </summary>
    Public Function AutoSav_TitreDer(Optional ByVal num As Short = 0) As String
        Dim titrecod As New VB6.FixedLengthString(60)

        If num = 0 Then num = NumAutoSav
        AutoSav_TitreDer = ""
        If num > 0 Then
            FileGet(nuficautosav, titrecod.Value, num, True)
            AutoSav_TitreDer = Trim(titrecod.Value)
        End If

    End Function

    ''' <summary>
    ''' Moves back one step without touching MaxAutoSav or any file. Going from 1 to 0 gives an
    ''' empty title; going from 0 to -1 also gives "", and autosav later resets the counter to 0.
    ''' </summary>
    Public Sub AutoSavAnnule()
        NumAutoSav = NumAutoSav - 1
        TitreDerAutoSav = AutoSav_TitreDer(NumAutoSav)
    End Sub

    ''' <summary>
    ''' Reopens the title file with 60-byte records, resets both counters and deletes every
    ''' SAV*.&lt;rac&gt;K file, so numbering starts again at SAV00001.
    ''' </summary>
    Public Sub AutoSavIni()
        Dim f As String

        If nuficautosav > 0 Then FileClose(nuficautosav)
        nuficautosav = FreeFile()
        FileOpen(nuficautosav, dtrv & "AUTOSAV." & rac & "T", OpenMode.Random, , , 60)
        NumAutoSav = 0
        MaxAutoSav = 0

        f = dtrv & "SAV*." & rac & "K"
        If Dir(f, FileAttribute.Normal) > "" Then Kill(f)

        TitreDerAutoSav = ""
    End Sub

    ''' <summary>
    ''' For example, num 7 with rac "ABC" gives dtrv &amp; "SAV00007.ABCK"; numbers above 99999 get
    ''' more digits.
    ''' </summary>
    Public Function AutoSavNomFic(Optional ByVal num As Short = 0) As String

        If num = 0 Then num = NumAutoSav
        AutoSavNomFic = dtrv & "SAV" & VB6.Format(num, "00000") & "." & rac & "K"

    End Function

    ''' <summary>
    ''' Places the first button of toolbar row nuBarOutils. Top is 50 twips plus (row - 1) times
    ''' (ImgQUITTER height in twips + 50), then menuStripHeight; for row 2 with a 480-twip icon that
    ''' is 580 twips. The position is kept in twips and the size in pixels for the barOutilsAjout
    ''' calls that follow.
    ''' </summary>
    Public Sub barOutilsInit(ByRef img As System.Windows.Forms.PictureBox, ByRef mainIMG As System.Windows.Forms.PictureBox, Optional ByRef ToolTipText As String = "", Optional ByRef nuBarOutils As Integer = 1, Optional ByVal menuStripHeight As Single = 0)

        CopieImg(img, mainIMG)
        With img
            .Top = menuStripHeight + VB6.TwipsToPixelsY(50 + ((nuBarOutils - 1) * (VB6.PixelsToTwipsY(ICO.ImgQUITTER.Height) + 50)))
            .Left = VB6.TwipsToPixelsX(50)
            ' This replaces the tooltip CopieImg has just set; the text passes through MsgNum
            ' twice, here and inside addTooltipToControl.
            If ToolTipText > "" Then addTooltipToControl(img, MsgNum(ToolTipText))
            imgPrecedTop = CSng(VB6.PixelsToTwipsY(.Top))
            imgPrecedLeft = CSng(VB6.PixelsToTwipsX(.Left) + VB6.PixelsToTwipsX(.Width))
            standardImgButtonHeight = .Height
            standardImgButtonWidth = .Width
        End With

    End Sub

    ''' <summary>
    ''' Keeps the image's own position and size and only sets the chaining position; the standard
    ''' button size is not recorded.
    ''' </summary>
    Public Sub SStab_barOutilsInit(ByRef img As System.Windows.Forms.PictureBox, ByRef mainIMG As System.Windows.Forms.PictureBox, Optional ByRef ToolTipText As String = "")

        CopieImg(img, mainIMG)
        With img
            If ToolTipText > "" Then addTooltipToControl(img, MsgNum(ToolTipText))
            imgPrecedTop = CSng(VB6.PixelsToTwipsY(.Top))
            imgPrecedLeft = CSng(VB6.PixelsToTwipsX(.Left) + VB6.PixelsToTwipsX(.Width))

        End With

    End Sub

    ''' <summary>
    ''' Puts the combo at the previous element's top and right edge, 50 twips further when decale is
    ''' set. It then moves the chain past the combo's own width, which is not changed.
    ''' </summary>
    Public Sub barOutilsAjout_Cmb(ByRef cmb As System.Windows.Forms.ComboBox, Optional ByRef decale As Boolean = False, Optional ByRef ToolTipText As String = "")

        Dim deca As Single

        If decale Then
            deca = 50
        Else
            deca = 0
        End If

        'Ajout de cmb le 16/06/2005
        With cmb
            .Top = VB6.TwipsToPixelsY(imgPrecedTop)
            .Left = VB6.TwipsToPixelsX(imgPrecedLeft + deca)
            If ToolTipText > "" Then addTooltipToControl(cmb, MsgNum(ToolTipText))
            'using Twips will cause error as highest value exceeded
            imgPrecedTop = CSng(VB6.PixelsToTwipsY(.Top))
            imgPrecedLeft = CSng(VB6.PixelsToTwipsX((.Left + .Width)))

        End With

    End Sub

    ''' <summary>
    ''' Chains like the combo version, but forces the size stored by the last barOutilsInit so all
    ''' buttons match.
    ''' </summary>
    Public Sub barOutilsAjout(ByRef img As System.Windows.Forms.PictureBox, ByRef mainIMG As System.Windows.Forms.PictureBox, Optional ByRef decale As Boolean = False, Optional ByRef ToolTipText As String = "")

        Dim deca As Single

        If decale Then
            deca = 50
        Else
            deca = 0
        End If

        CopieImg(img, mainIMG)

        'Ajout de img le 16/06/2005
        With img
            .Top = VB6.TwipsToPixelsY(imgPrecedTop)
            .Left = VB6.TwipsToPixelsX(imgPrecedLeft + deca)
            .Height = standardImgButtonHeight
            .Width = standardImgButtonWidth
            If ToolTipText > "" Then addTooltipToControl(img, MsgNum(ToolTipText))
            imgPrecedTop = CSng(VB6.PixelsToTwipsY(.Top))
            imgPrecedLeft = CSng(VB6.PixelsToTwipsX((.Left + .Width)))

        End With

    End Sub

    ''' <summary>
    ''' Copying into a new Bitmap gives img its own image, so later drawing by AddImageContent or
    ''' RestoreInitialImage does not change mainIMG. The default tooltip is looked up by the source
    ''' control's name.
    ''' </summary>
    Public Sub CopieImg(ByRef img As System.Windows.Forms.PictureBox, ByRef mainIMG As System.Windows.Forms.PictureBox)
        Dim bm As Bitmap

        bm = New Bitmap(mainIMG.Image)

        img.Image = bm

        addTooltipToControl(img, MsgNum(StandardIconsTooltips(mainIMG.Name)))

    End Sub

    ''' <summary>
    ''' inImage is ByRef, so the caller's variable is replaced by a new bitmap copy.
    ''' </summary>
    Public Sub CopieImgSimple(ByRef inImage As System.Drawing.Image, ByRef fromImage As System.Drawing.Image)
        Dim bm As Bitmap

        bm = New Bitmap(fromImage)

        inImage = bm

    End Sub

    ''' <summary>
    ''' Draws the overlay onto the PictureBox's current image in place. Repeated calls stack up
    ''' until RestoreInitialImage clears the image.
    ''' </summary>
    Public Sub AddImageContent(ByRef inImage As System.Windows.Forms.PictureBox, ByVal fromImage As System.Windows.Forms.PictureBox)
        Dim bm1 As Image
        Dim gr As System.Drawing.Graphics
        Dim bm2 As Bitmap

        bm1 = inImage.Image
        gr = Graphics.FromImage(bm1)
        bm2 = New Bitmap(fromImage.Image)
        bm2.MakeTransparent()
        gr.DrawImage(bm2, 0, 0)
        gr.Dispose()
        bm2.Dispose()
        inImage.Refresh()
    End Sub

    ''' <summary>
    ''' Clears the current image to the parent's background colour, then redraws InitialImage over
    ''' it, removing any overlays.
    ''' </summary>
    Public Sub RestoreInitialImage(ByRef inImage As System.Windows.Forms.PictureBox)
        Dim bm1 As Image
        Dim gr As System.Drawing.Graphics
        Dim bm2 As Bitmap

        bm1 = inImage.Image
        gr = Graphics.FromImage(bm1)
        bm2 = New Bitmap(inImage.InitialImage)

        gr.Clear(inImage.Parent.BackColor)
        gr.DrawImage(bm2, 0, 0)
        gr.Dispose()
        bm2.Dispose()
        inImage.Refresh()

    End Sub

    Public Sub SelectImage(ByRef image As System.Windows.Forms.PictureBox)
        AddImageContent(image, ICO.imgSELECTED)
    End Sub

    ''' <summary>
    ''' For example, "AB" &amp; vbNullChar &amp; "xyz " becomes "AB".
    ''' </summary>
    Function btrim(ByRef a As String) As String
        'coupe le texte à la premiere valeur nulle, si il y en a une.
        Dim n As Short, r As String

        r = a
        n = InStr(r, vbNullChar)
        If n > 0 Then r = Left(r, n - 1)
        btrim = Trim(r)

    End Function

    Public Sub cacheCurseur()
        Dim t As Short
        t = ShowCursor(False)
    End Sub

    ''' <summary>
    ''' Mode 0 gives all capitals and mode 1 capitalises only the first character. Mode 2
    ''' capitalises each character that follows a space, so "mise A JOUR" becomes "Mise A Jour";
    ''' mode 1 gives "Mise a jour". Any other mode returns "".
    ''' </summary>
    Function castit(ByRef casse As Short, ByRef titre As String) As String
        Dim i As Short
        Dim cart As String
        Dim car As String
        Dim strout As String

        Select Case casse
            Case 0 'majuscule
                castit = UCase(titre)
            Case 1 'initiales
                castit = UCase(Left(titre, 1)) & LCase(Mid(titre, 2))
            Case 2
                cart = " "
                strout = ""
                For i = 1 To Len(titre)
                    car = Mid(titre, i, 1)
                    If cart = " " Then
                        car = UCase(car)
                    Else
                        car = LCase(car)
                    End If
                    strout = strout & car
                    cart = car
                Next i
                castit = strout
            Case Else
                castit = ""
        End Select

    End Function

    ''' <summary>
    ''' Zero means not open. Setting the number back to 0 makes a second call do nothing.
    ''' </summary>
    Public Sub CloseF(ByRef nu As Integer)
        If nu <> 0 Then
            FileClose(nu)
            nu = 0
        End If
    End Sub

    ''' <summary>
    ''' Compares without case, position by position. "*" accepts the rest, "?" any character and "#"
    ''' one digit. "AB#*" matches "ab5xyz". "AB#" fails on "AB5X" because the longer word is
    ''' accepted only after a final "*". "AB?" matches "AB", since only a longer word is rejected.
    ''' </summary>
    Function CompJoker(ByVal filtre As String, ByVal mot As String) As Boolean
        Dim j As Short
        Dim cf, cmot As String

        filtre = UCase(filtre)
        mot = UCase(mot)
        CompJoker = True
        For j = 1 To Len(filtre)
            cf = Mid(filtre, j, 1)
            Select Case cf
                Case "*"
                    Exit For
                Case "?"

                Case "#" 'test signification chedif
                    cmot = Mid(mot, j, 1)
                    CompJoker = "0" <= cmot And cmot <= "9"
                Case Else
                    CompJoker = (cf = Mid(mot, j, 1))
            End Select
            If Not CompJoker Then Exit For
        Next j

        If Len(filtre) < Len(mot) Then
            If Right(filtre, 1) <> "*" Then CompJoker = False
        End If

    End Function

    ''' <summary>
    ''' Checks only the "#" positions up to the first "*", each of which must hold a digit in c;
    ''' other characters are not compared. With r "##-##" and c "12-3", position 5 lies past the end
    ''' of c, so the result is False.
    ''' </summary>
    Public Function CompJokNum(ByRef r As String, ByRef c As String) As Boolean
        Dim i, j, n As Short
        Dim C1 As Short

        CompJokNum = True
        n = Len(r)
        i = InStr(r, "*") - 1
        ' The limit applies only when "*" is not the first character; a leading "*" leaves the
        ' whole of r checked.
        If i < n And i > 0 Then n = i
        i = 0
        j = Len(c)

        Do
            'recherche du numéro de position du 1er  caractere "#" dans R
            i = InStr(i + 1, r, "#")
            If i = 0 Or i > n Then Exit Do
            If i > j Then
                CompJokNum = False 'si C est plus court alors que R(qui est le format demandé pour la concordance)
                Exit Do '=> ERREUR
            End If

            ' comparaison de C(i)  avec R(i)
            'si C(i) n'est pas un caractere numérique => ERREUR
            C1 = Asc(Mid(c, i, 1))
            If C1 < Asc("0") Or Asc("9") < C1 Then CompJokNum = False
            'tjs des chiffres?
        Loop

    End Function

    ''' <summary>
    ''' Condenses ascending runs in lst(1..Nx) in place: each run keeps its first value and then its
    ''' last value negated. [3,4,5,8] becomes [3,-5,8] with Nx 3. Writing in place works because k
    ''' never passes i.
    ''' </summary>
    Public Sub CondensLst(ByRef Nx As Short, ByRef lst() As Short)
        Dim i, j As Short
        Dim k, n As Short

        k = 0
        For i = 1 To Nx - 1
            If lst(i) + 1 = lst(i + 1) Then
                'plusieurs nombres de suite
                n = 1
                For j = i + 1 To Nx
                    If lst(j) <> lst(i) + n Then
                        Exit For
                    End If
                    n = n + 1
                Next
                k = k + 1 : lst(k) = lst(i)
                k = k + 1 : lst(k) = -lst(j - 1)
                ' Setting the loop variable skips the rest of the run. When the run reaches the
                ' end, i finishes past Nx and the last value is not added again.
                i = j - 1
            Else
                k = k + 1 : lst(k) = lst(i)
            End If
        Next
        'dernier n° de la liste
        If i = Nx Then k = k + 1 : lst(k) = lst(Nx)

        Nx = k

    End Sub

    Public Sub consultfic(ByRef f As String)

        If FichierExiste(f, True) Then
            NomFicEdit = f
            EDITION.ShowDialog()
            NomFicEdit = NomFicPrinter
        End If

    End Sub

    ''' <summary>
    ''' The history file is closed during editing and reopened in Append mode afterwards, so affmsg
    ''' logging carries on.
    ''' </summary>
    Public Sub consultHis()
        FileClose(nuHIS)
        nuHIS = 0
        Editeur(FicHisPrg)
        nuHIS = FreeFile()
        FileOpen(nuHIS, FicHisPrg, OpenMode.Append)
    End Sub

    Public Sub consultHisBak()
        consultfic(FicHisBak)
    End Sub

    ''' <summary>
    ''' "." lines become blank lines. Lines starting with "{" become numbered titles through NumTIT
    ''' and castit. For other lines, ";" becomes a tab when tableur is nonzero, otherwise a space.
    ''' The joined text replaces the clipboard, and NbLine returns the line count.
    ''' </summary>
    Public Sub CopyClipBoard(ByRef f As String, ByRef tableur As Short, ByRef NbLine As Integer) '1)tableur 0) non tableur')
        Dim nu As Short
        Dim t, mot As String
        Dim ntit As Short

        nu = FreeFile()
        FileOpen(nu, f, OpenMode.Input)
        t = ""
        ntit = 0
        NbLine = 0
        Do While Not EOF(nu)
            mot = LineInput(nu)
            If mot = "." Then
                mot = ""
            ElseIf StrLeft(mot, "{") Then
                ntit = ntit + 1
                mot = NumTIT(TitleNum, ntit) & castit(titlecasse, Mid(mot, 2))
            ElseIf tableur Then
                remplace(mot, ";", vbTab)
            Else
                remplace(mot, ";", " ")
            End If

            t = t & mot & cr
            NbLine += 1
        Loop
        FileClose(nu)

        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(t)
    End Sub
End Module
