' Shared helpers for file dialogs, list parsing, unit conversion and form-control editing. Lengths
' are shown divided by coef_DIS and read back multiplied by it. Forces work the same way with
' uForce, so display and input stay inverse while the unit setting is unchanged. The Don* routines
' parse edited text, call DonModif(-1) only when the value differs, and then always store the
' parsed value. Lists such as "3*2 5" are split by DecompLstLng into parallel count and value
' arrays, which AffLstLng and GetLstLng rebuild as text.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.Drawing
Imports System.Math
Partial Module COMMUN



    'ex SL_module

    Function Main_ShowSave(ByRef filedefault As String, ByVal Filter_Renamed As String, ByRef defaultext As String, Optional ByVal DialogTitle As String = "", Optional ByRef InitDir As String = "") As String
        ' Static, so the initial directory is taken from InitDir or disc only on the first call of
        ' the session; later calls keep the dialog's last folder unless InitDir equals dSTANDARD.
        Static first1 As Boolean
        Dim result As System.Windows.Forms.DialogResult
        Dim i_CharPos As Short
        Dim NoTranslate As Boolean
        NoTranslate = False
        Filter_Renamed = MsgNum(Filter_Renamed, NoTranslate)
        With MainForm.dia1Save
            .AddExtension = True

            ' Removing before adding keeps a single FileOk handler attached however many times the
            ' dialog is shown.
            RemoveHandler MainForm.dia1Save.FileOk, AddressOf HandleSaveDialogSaveClicked
            AddHandler MainForm.dia1Save.FileOk, AddressOf HandleSaveDialogSaveClicked

            ' The dialog itself never asks before overwriting an existing file.
            .OverwritePrompt = False
            If Not first1 Then
                .InitialDirectory = IIf(InitDir = "", disc, InitDir)
                first1 = True
            End If
            If InitDir = dSTANDARD Then
                .InitialDirectory = InitDir
            End If
            .DefaultExt = defaultext
            If DialogTitle = "" Then
                ' The title comes from the filter text before the first "|": "Fichier format
                ' DXF|*.DXF" gives position 19, so the title ends with the first 18 characters;
                ' with no "|" the previous title stays.
                i_CharPos = InStr(Filter_Renamed, "|")
                If i_CharPos Then .Title = "Sauver au format " & Left(Filter_Renamed, i_CharPos - 1)
            Else
                NoTranslate = False
                DialogTitle = MsgNum(DialogTitle, NoTranslate)
                .Title = DialogTitle
            End If
            .Filter = Filter_Renamed
            .FileName = filedefault
            result = .ShowDialog       ' Display the dialog box.
            ' Cancel returns "" and skips the title reset below.
            If result = System.Windows.Forms.DialogResult.Cancel Then

                Return ""
            End If
            .Title = ""
            Return .FileName
        End With
    End Function

    Function Main_ShowSaveDXF(Optional ByRef DefaultFileName As String = "") As String
        Dim Dir_ As String
        Dir_ = Export_CAD_Path
        If Dir_ = "" Then Dir_ = disc
        ' The DXF filter, extension and title are fixed; Export_CAD_Path only matters on the first
        ' dialog of the session or when it equals dSTANDARD.
        Return Main_ShowSave(DefaultFileName, "Fichier format DXF|*.DXF", "DXF", "Exportation au format DXF", Export_CAD_Path)
    End Function

    Sub DecompCfgStr(ByRef c As String, Optional ByVal defaut As String = "", Optional ByRef NoRemplaceComma As Boolean = False, Optional ByRef programme As String = "")
        Dim key As String
        Dim DEL As String

        ' The key is read from the current program's configuration unless another program name is
        ' given, then split on spaces.
        key = GCfgStr(IIf(programme = "", Prog, programme), c, defaut, NoRemplaceComma)

        DEL = " "
        DecompLineInput(key, DEL)
    End Sub

    Function castbyte(ByVal v As Single) As Byte
        ' Out-of-range values become 0 rather than being clamped: 255.6 gives 0, while 254.6 is
        ' rounded to 255 by the implicit conversion.
        If 0 <= v And v <= 255 Then
            castbyte = v
        Else
            castbyte = 0
        End If
    End Function

    Function vbornes(ByRef s As String, ByVal Min As Single, ByVal Max As Single) As Single
        Dim v As Single
        Select Case s
            ' "MAX" and "MIN" match only in upper case.
            Case "MAX"
                vbornes = Max
            Case "MIN"
                vbornes = Min
            Case Else
                v = Val(s)
                ' A value in [-1, 0) is a fraction of Max, checked before the Min clamp: "-0.5"
                ' with Max 200 gives 100 even if Min is 150.
                If -1 <= v And v < 0 Then
                    vbornes = -v * Max
                ElseIf v < Min Then
                    vbornes = Min
                ElseIf v > Max Then
                    vbornes = Max
                Else
                    vbornes = v
                End If
        End Select
    End Function
    Function QNomMatExport(ByVal numat As Short) As String
        ' Material 0 means the default steel; indexes outside 1..NBMATER give "S275". The export
        ' name is preferred, with a fallback to the plain material name.
        If numat = 0 Then numat = nuMatAcier
        If numat < 1 Or numat > NBMATER Then
            QNomMatExport = "S275"
        Else
            QNomMatExport = NomMateriauExport(numat)
            If QNomMatExport = "" Then QNomMatExport = NomMateriau(numat)
        End If
    End Function
    Sub WriteHeader(ByRef nu As Short, Optional ByRef Comment As String = "")
        Dim SP As String
        SP = ""
        If ServicePackNum > 0 Then SP = "_SP" & CStr(ServicePackNum)
        If LicenseType = e_LicenseType.EDUC Then SP = SP & "_EDU"
        ' With vers "5", Revi "2" and service pack 3, the version field reads "5.2_SP3", then
        ' "_EDU", ":key" and "/PROTECT=level" when those apply.
        WriteLine(nu, Prog, vers & "." & Revi & SP & IIf(HASP_NumClé > "", ":" & HASP_NumClé, "") & IIf(NiveauClé <> 0, "/PROTECT=" & NiveauClé, "") & Comment)
    End Sub
    Function FichiersExistent(ByRef fic As String) As Boolean
        ' Dir raises on malformed specs; the handler turns any error into False. A wildcard spec
        ' returns True if any file matches.
        On Error GoTo L1
        FichiersExistent = Dir(fic) > ""
L0:
        On Error GoTo 0 'désactive le traitement d'erreurs sur Dir$(filespec$)
        Exit Function
L1:
        FichiersExistent = False
        Resume L0
    End Function

    Sub OPTGRA_save_path(ByRef nufic As Short, ByRef key As String, ByVal p As String, Optional ByRef NoSavPath_STD As Boolean = False)
        Dim ptemp As String
        If NoSavPath_STD Then
            ' The folder comparison ignores case, so a file in dSTANDARD is written by name only.
            If UCase(ExtractPath(p)) = UCase(dSTANDARD) Then p = ExtractNameExtFile(p)
        End If
        ' Spaces would split the path into several tokens, so they become "*" and the key gets a
        ' "*" suffix: key "DIR" with "C:\A B\x" writes "DIR* C:\A*B\x".
        If InStr(p, " ") Then
            ptemp = Replace(p, " ", "*")
            PrintLine(nufic, key & "* " & ptemp)
        Else
            PrintLine(nufic, key & " " & p)
        End If
    End Sub

    Sub Cmb_Ini_FileNames(ByRef cmb As System.Windows.Forms.ComboBox, ByRef syntaxe As String, ByRef CurrentFileName As String, Optional ByVal ItemData As Short = 0, Optional ByVal MaskExt As Boolean = True)
        'cmb : le contrôle handle de la combo pour ajouter les éléments et Utiliser NOLABEL = TRUE
        'syntaxe : extension des fichiers. Ex : "*.STD"
        'CurrentFileName : sélection du fichier à la mise à jour de la liste des fichiers.
        'ItemData : valeur facultatoive associée à l'item ajouté de la combo

        Dim CurrentIndex As Short
        Dim FName As String
        Dim CurrentFichNum As String
        CurrentIndex = 0
        CurrentFichNum = UCase(CurrentFileName)
        ' Dir(spec) starts the enumeration and Dir() continues it; any other Dir call inside this
        ' loop would restart it.
        FName = Dir(syntaxe) 'Initialisation du rep. des fichiers mask
        Do While FName > ""

            If MaskExt Then FName = FileName_RemoveExtension(FName)
            CMB_AddItemData(cmb, FName, ItemData)

            ' With MaskExt, the match is made against the name without its extension, so
            ' CurrentFileName must be given the same way. The first item is selected when nothing
            ' matches.
            If CurrentFichNum = UCase(FName) Then CurrentIndex = cmb.Items.Count - 1
            FName = Dir() 'Récupère le fichier suivant
        Loop
        cmb.SelectedIndex = CurrentIndex
    End Sub
    Function FileName_RemoveExtension(ByVal FileName As String) As String
        Dim i As Short
        i = Len(FileName)
        ' Scans backwards to the last dot, so "a.b.std" gives "a.b"; a name without a dot is
        ' returned unchanged.
        While i >= 1
            If Mid(FileName, i, 1) = "." Then Exit While
            i = i - 1
        End While
        If i > 0 Then
            FileName_RemoveExtension = Left(FileName, i - 1)
        Else
            FileName_RemoveExtension = FileName
        End If
    End Function

    Function NomAutoFicXXX(ByRef extension As String, Optional ByRef Path As String = "", Optional ByVal typfic As Single = 0) As String
        'va remplacer la fonction Main_ShowSave
        'sans invite; renvoie le path complet du nom du fichier sans changer le path par défaut

        If (ficref = "") Then
            ' The last three characters of the automatic name are replaced by the extension, which
            ' assumes a three-letter extension.
            NomAutoFicXXX = newFileAutoNum(typfic)
            NomAutoFicXXX = Left(NomAutoFicXXX, Len(NomAutoFicXXX) - 3) & extension
        Else
            NomAutoFicXXX = disc & ficref & "." & extension
        End If
        If Path > "" Then
            ' A valid Path receives the file name with a trailing backslash ensured; a rejected
            ' one is cleared through ByRef so the caller sees it was not used.
            If DirectoryOK(Path, True) Then
                Dim syntaxe_ As String = Path
                If Not StrRight(syntaxe_, "\", False) Then syntaxe_ = syntaxe_ & "\"
                NomAutoFicXXX = syntaxe_ & ExtractNameExtFile(NomAutoFicXXX)
            Else
                Path = ""
            End If
        End If
    End Function

    Sub P_refresh(ByRef pic As PictureBox, Optional ByRef sign As Short = 0, Optional ByVal BackColor As Integer = -2)
        Dim lg As Single
        Dim ht, cx As Single
        With pic
            ' "FOND" boxes skip the line-width handling and draw nothing but the background.
            If .Tag = "FOND" Then GoTo suite
            lg = .Image.Tag.DrawWidth

            ' sign 0 resets the width to 1 except while a form is loading, 1 widens, and -1
            ' narrows but never below 1; the width lives in the image's Tag object.
            Select Case sign
                Case 0
                    If Not iniLoadForm Then lg = 1
                Case 1
                    lg = lg + 1
                Case -1
                    If lg > 1 Then lg = lg - 1
            End Select
            .Image.Tag.DrawWidth = lg
suite:
            ' -2 keeps the current colour, -1 uses GraphBackColor, and any other value is read as
            ' an OLE colour.
            Select Case BackColor
                Case -2
                Case -1
                    .BackColor = ColorTranslator.FromOle(GraphBackColor)
                Case Else
                    .BackColor = ColorTranslator.FromOle(BackColor)
            End Select
            clearGraphics_PictureBox(pic)
            With .ClientRectangle
                ' Pixel sizes are converted to twips before drawing. With a width of 1000 twips,
                ' the line runs from 100 to 900 at half height, and a "POINT" box gets a centred
                ' dot instead.
                cx = VB6.PixelsToTwipsX(.Width)
                ht = VB6.PixelsToTwipsY(.Height)
            End With
            Select Case .Tag
                Case "POINT"
                    DrawPoint(pic, cx / 2, ht / 2, ColorTranslator.ToOle(pic.ForeColor))
                Case "FOND"
                Case Else
                    DrawLineEx(pic.Image, (cx / 10), ht / 2, 9 * cx / 10, ht / 2, ColorTranslator.ToOle(pic.ForeColor), -1, 0)
            End Select
        End With
        pic.Refresh()
    End Sub

    Sub Lockchk(ByRef chk As System.Windows.Forms.CheckBox, ByRef lock_ As Boolean)
        chk.Enabled = Not lock_
    End Sub

    Sub LockLbl(ByRef lbl As Label, ByRef lock_ As Boolean)
        lbl.Enabled = Not lock_
    End Sub

    Sub LockTxt(ByRef txt As TextBox, ByRef lock_ As Boolean)
        With txt
            .ReadOnly = lock_
            ' A locked text box stays enabled but read-only, coloured with Locked_color.
            .BackColor = System.Drawing.ColorTranslator.FromOle(IIf(lock_, Locked_color, UnLocked_color))
        End With
    End Sub
    Sub LockCmb(ByRef cmb As System.Windows.Forms.ComboBox, ByRef lock_ As Boolean, Optional ByVal listindeX As Short = -2)
        'Listindex : comprise entre -2 et cmb.ItemCount : 
        'sélectionne d'office -2= Pas de changement
        'l'élément de la liste Listindex
        With cmb
            .Enabled = Not lock_
            .BackColor = ColorTranslator.FromOle(IIf(lock_, Locked_color, UnLocked_color))
            ' -2 leaves the selection alone, -1 clears it, and an index at or beyond the item
            ' count is ignored.
            If listindeX > -2 And listindeX < .Items.Count Then .SelectedIndex = listindeX
        End With
    End Sub

    Sub DecBlocUTI(ByRef nufic As Short, ByVal nomblk As String, ByVal nblin As Short, Optional ByVal ncoln As Short = 0, Optional ByVal ncola As Short = 0, Optional ByVal numBkl As Short = 0)
        ' Fields are written in the order name, block number, line count, ncola, ncoln, which
        ' differs from the parameter order.
        WriteLine(nufic, nomblk, numBkl, nblin, ncola, ncoln)
    End Sub
    Function imagNONOUI(ByVal f As Boolean) As String
        ' True selects image 2 and False image 1 of set -50.
        imagNONOUI = imagex(-50, IIf(f, 2, 1))
    End Function

    Sub VPrint(ByRef nu As Short, ByRef n As Short)
        Dim i As Short
        For i = 1 To n
            ' Prints v(1)..v(n) from the shared array, each preceded by a space, then ends the
            ' line; n = 0 writes an empty line.
            Print(nu, " " & Uformat(v(i)))
        Next i
        PrintLine(nu, "")
    End Sub

    Sub cmbAddItemData(ByRef cmb As System.Windows.Forms.ComboBox, ByVal caption As String, Optional ByVal ItemData As Integer = -2147484, Optional ByVal SubItem As String = "", Optional ByRef NoChgCase As Boolean = False, Optional ByVal NoChgCaption As Boolean = False)
        Dim wx As String
        ' ATTENTION : la version VB6 était  AddItem ( caption, indeX ) avec indeX = position de l'élément dans la combo
        ' --------------------------------------------------------------------------------------------------------------

        With cmb.Items
            wx = IIf(NoChgCaption, caption, MsgNum(caption, False))
            ' The sub-item is pushed out of view by 50 spaces and follows "}", so it can be
            ' recovered by splitting on "}".
            If SubItem > "" Then wx = wx & Space(50) & "}" & SubItem
            ' The caption is capitalised unless either flag is set.
            .Add(IIf(NoChgCase Or NoChgCaption, wx, Ucase1(wx)))
            ' The sentinel means no item data was given, so the item's own index is stored
            ' instead.
            If ItemData = -2147484 Then
                VB6.SetItemData(cmb, .Count - 1, .Count - 1)
            Else
                VB6.SetItemData(cmb, .Count - 1, ItemData)
            End If
        End With

    End Sub
    Function Ucase1(ByRef w As String) As String
        ' "hELLO wORLD" becomes "Hello world".
        Ucase1 = UCase(Left(w, 1)) & LCase(Mid(w, 2))
    End Function
    Function Ucase1mot(ByRef phrase As String) As String
        Dim s As String
        Dim c, p As String
        Dim j As Short
        Dim Maj_ As Boolean
        Maj_ = False
        Ucase1mot = ""
        p = " "
        For j = 1 To Len(phrase)
            c = Mid(phrase, j, 1)
            ' A letter is upper-cased after a space, "=", "\" or "/" (and at the start), and
            ' everything inside brackets stays upper case: "mur [ab]c/d" gives "Mur [AB]c/D".
            If (p = " " Or p = "=" Or p = "\" Or p = "/" Or Maj_) Then s = UCase((c)) Else s = LCase((c))
            Select Case s
                Case "["
                    Maj_ = True
                Case "]"
                    Maj_ = False
            End Select
            Ucase1mot = Ucase1mot & s
            p = c
        Next j
    End Function

    Sub AffEff(ByRef txt As System.Windows.Forms.TextBox, ByVal eff As Single)
        ' Shown in user units; GetEff multiplies by uForce on the way back.
        txt.Text = CStr(eff / uForce)
    End Sub

    Function coef_DIS() As Single
        'utilisé pour restituer la valeur non modifiée par les unités
        coef_DIS = 1
        ' Uses the reciprocal of the current conversion coefficient, then the default one, and
        ' returns 1 when both are zero to avoid dividing by zero; a coefficient of 1000 gives
        ' 0.001.
        If InputUnit Then
            If RTF_cvDIS.coef = 0 Then
                If RTFdef_cvDIS.coef = 0 Then Exit Function
                coef_DIS = 1 / RTFdef_cvDIS.coef
            Else
                coef_DIS = 1 / RTF_cvDIS.coef

            End If
        Else
            coef_DIS = uLong_Renamed
        End If
    End Function

    Sub AffLng(ByRef txt As System.Windows.Forms.TextBox, ByVal lng As Single, Optional ByRef rapport As Boolean = False)
        ' In ratio mode a negative value is shown as is, matching GetLng, which also skips
        ' conversion for it.
        If rapport And lng < 0 Then
            txt.Text = CStr(lng)
        Else
            txt.Text = CStr(lng / coef_DIS)
        End If
    End Sub

    Sub AffLstLng(ByRef txt As System.Windows.Forms.TextBox, ByVal LstLng As String, Optional ByRef Use_Ulong As Boolean = True)
        Dim m As Short
        Dim Nx As Short
        Dim nLng(30) As Short
        Dim lng(30) As Single
        Dim l_, ng_ As String
        Nx = Nothing
        l_ = ""
        ' Rebuilds each entry as "count*value", omitting a count of 1. With coef_DIS 0.001, "3*2
        ' 5" is shown as "3*2000 5000".
        DecompLstLng(LstLng, Nx, nLng, lng)
        For m = 1 To Nx
            If nLng(m) <> 1 Then l_ = l_ & CStr(nLng(m)) & "*"
            If Use_Ulong Then
                ng_ = CStr(lng(m) / coef_DIS)
            Else
                ng_ = CStr(lng(m))
            End If
            l_ = l_ & ng_ & " "
        Next m
        l_ = Trim(ChgComma(l_, "", "", "", "", "", ""))
        txt.Text = l_
    End Sub

    Function GetLstLng(ByVal l As String, Optional ByRef Use_Ulong As Boolean = True) As String
        Dim m As Short
        Dim Nx As Short
        Dim nLng(30) As Short
        Dim lng(30) As Single
        Dim ng_ As String
        Nx = Nothing
        GetLstLng = ""
        DecompLstLng(l, Nx, nLng, lng)
        For m = 1 To Nx
            If nLng(m) <> 1 Then GetLstLng = GetLstLng & CStr(nLng(m)) & "*"
            If Use_Ulong Then
                ' This is the inverse of AffLstLng, multiplying by coef_DIS so entered lengths go
                ' back to internal units.
                ng_ = CStr(lng(m) * coef_DIS)
            Else
                ng_ = CStr(lng(m))
            End If
            GetLstLng = GetLstLng & ng_ & " "
        Next m
        GetLstLng = Trim(ChgComma(GetLstLng, "", "", "", "", "", ""))
    End Function

    Sub DecompLstLng(ByVal LstLng As String, ByRef Nx As Short, ByRef nLng() As Short, ByRef lng() As Single)
        Dim m, j, nfact, lenl As Short
        Dim l_ As String
        Dim fx_ As Single
        Dim nbt_(1000) As String
        Dim indxX As Short

        LstLng = UCase(ChgComma(LstLng, "", "", "", "", "", ""))

        ' At most UBound(nLng) tokens are taken, 30 for the callers here.
        DecompString(LstLng, " ", UBound(nLng), nbt_, Nx, False)
        For m = 1 To Nx
            l_ = UCase(ChgComma(nbt_(m), "", "", "", "", "", ""))
            j = 0
            indxX = 0
            ' Only a "*" outside parentheses separates count from value: "(2*3)*4" splits at
            ' position 6 into "(2*3)" and "4".
            For lenl = 1 To Len(l_)
                Select Case Mid(l_, lenl, 1)
                    Case "("
                        j = j + 1
                    Case ")"
                        j = j - 1
                    Case "*"
                        If j <> 0 Then
                            'rien 
                        Else
                            indxX = lenl : Exit For
                        End If
                End Select
            Next lenl
            ' Without a top-level "*", "X" is accepted as the separator, in either case since the
            ' text is upper-cased: "3X2.5" gives count 3 and value 2.5.
            If indxX = 0 Then indxX = InStr(l_, "X")
            If indxX = 0 Then
                nfact = 1
                fx_ = caltxt(l_, True, False)
            Else
                nfact = CalTxt(Left(l_, indxX - 1), True, False)
                fx_ = caltxt(Mid(l_, indxX + 1), True, False)
            End If
            ' A negative count moves its sign to the value, so "-2*5" gives count 2 and value -5;
            ' a zero count becomes 1.
            If nfact < 0 Then nfact = -nfact : fx_ = -fx_
            If nfact = 0 Then nfact = 1
            nLng(m) = nfact : lng(m) = fx_
        Next m
    End Sub

    Sub DecompLstSng(ByRef LstSng As String, ByRef n As Short, ByRef v() As Single)
        Dim i As Short
        Dim l_ As String
        Dim nbt_(1000) As String
        DecompString(LstSng, " ", UBound(v), nbt_, n, False)
        For i = 1 To n
            l_ = UCase(ChgComma(nbt_(i), "", "", "", "", "", ""))
            ' Val stops at the first non-numeric character, so unlike DecompLstLng no expressions
            ' are evaluated.
            v(i) = Val(l_)
        Next i
    End Sub

    Function GetEff(ByVal l As String) As Single
        GetEff = caltxt(l, True, False) * uForce
    End Function

    Function GetLng(ByVal l As String, Optional ByRef rapport As Boolean = False) As Single
        ' In ratio mode a negative result is returned unconverted.
        GetLng = caltxt(l, True, False)
        If rapport And GetLng < 0 Then Exit Function
        GetLng = GetLng * coef_DIS
    End Function

    Sub DonEff(ByRef eff As Single, ByVal l As String)
        Dim s As Single
        s = GetEff(l)
        ' The modified flag is raised only on a real change, but the parsed value is always
        ' stored.
        If s <> eff Then DonModif(-1)
        eff = s
    End Sub

    Sub DonDIS(ByRef lng As Single, ByVal l As String, Optional ByRef Nom_Undo As String = "")
        Dim s As Single
        s = RTF_module.Get_DIS(l, False)
        If s <> lng Then
            ' The undo snapshot is taken once: Nom_Undo is cleared through ByRef so later calls
            ' with the same variable do not save again.
            If Nom_Undo > "" Then autosav(Nom_Undo, "", "", "") : Nom_Undo = ""
            DonModif(-1)
        End If
        lng = s
    End Sub

    Sub DonChk(ByRef ii As Short, ByVal chk As System.Windows.Forms.CheckBox, Optional ByRef modif As Boolean = False)
        Dim jj As Short
        With chk
            ' A True comparison converts to -1, so ii ends as -1 or 0, not 1.
            jj = (.CheckState = CheckState.Checked)
            If jj <> ii Then
                DonModif(-1) : modif = True
            End If
        End With
        ii = jj
    End Sub

    Sub DonChkB(ByRef ii As Boolean, ByVal chk As System.Windows.Forms.CheckBox, Optional ByRef modif As Boolean = False)
        Dim jj As Boolean
        With chk
            jj = (.CheckState = CheckState.Checked)
            If jj <> ii Then
                DonModif(-1) : modif = True
            End If
        End With
        ii = jj
    End Sub

    Sub DonBLN(ByRef ii As Boolean, ByVal l As String, Optional ByRef modif As Boolean = False, Optional ByRef Nom_Undo As String = "")
        Dim jj As Boolean
        ' Any non-zero result counts as True.
        jj = CBool(caltxt(l, True, False))
        If jj <> ii Then
            If Nom_Undo > "" Then autosav(Nom_Undo, "", "", "") : Nom_Undo = ""
            DonModif(-1) : modif = True
        End If
        ii = jj
    End Sub

    Sub DonInt(ByRef ii As Short, ByVal l As String, Optional ByRef mini As Short = -9999, Optional ByRef modif As Boolean = False, Optional ByRef Nom_Undo As String = "")
        Dim jj As Short
        jj = CalTxt(l, True, False)
        ' -9999 means no lower bound.
        If Not mini = -9999 And jj < mini Then jj = mini
        If jj <> ii Then
            If Nom_Undo > "" Then autosav(Nom_Undo, "", "", "") : Nom_Undo = ""
            DonModif(-1) : modif = True
        End If
        ii = jj
    End Sub

    Sub DonByt(ByRef ii As Byte, ByVal l As String, Optional ByRef mini As Short = -9999, Optional ByRef modif As Boolean = False)
        Dim jj As Byte
        ' Out-of-range input becomes 0 first, then the minimum applies: "300" with mini 1 gives 1.
        jj = castbyte(CalTxt(l, True, False))
        If Not mini = -9999 And jj < mini Then jj = mini
        If jj <> ii Then
            DonModif(-1) : modif = True
        End If
        ii = jj
    End Sub

    Sub IntChg(ByRef newVal As Short, ByRef oldVal As Short, ByRef chg As Boolean)
        ' chg is only ever set to True here, so the caller must clear it before a series of
        ' checks.
        If newVal <> oldVal Then chg = True
        oldVal = newVal
    End Sub
    Sub SngChg(ByRef s As Single, ByVal str_Renamed As String, ByRef chg As Boolean)
        Dim S_ As Single
        S_ = caltxt(str_Renamed, True, False)
        If s <> S_ Then chg = True
        s = S_
    End Sub
End Module
