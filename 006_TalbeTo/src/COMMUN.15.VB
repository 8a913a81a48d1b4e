Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility


Imports System.Windows.Forms
Imports System.IO
Imports System.Drawing.Printing
Partial Module COMMUN


    Public Sub CmbLoadList(ByRef cmb As ComboBox, ByRef numsg As Short, Optional ByVal indexdefaut As Short = -2)

        ' Constante -2 à la place de Error (car impossible à declarer en VB.NET)
        Dim imemo, im As Short
        Dim str1, str2 As String
        Dim i As Short


        With cmb
            imemo = .SelectedIndex
            .Items.Clear()
nlign:      im = 1
            Do While im <= 100
                str1 = MsgOutX(numsg, im)
                If str1 = "" Then Exit Do
                If StrLeft(str1, "#") Then
                    numsg = CShort(Mid(str1, 2))
                    GoTo nlign
                End If
                i = InStr(str1, "}")
                If i Then str2 = Left(str1, i - 1) : str1 = Mid(str1, i + 1) Else str1 = str1 : str2 = ""
                .Items.Add(str1) : If str2 > "" Then VB6.SetItemData(cmb, .Items.Count - 1, str2)
                im = CShort(im + 1)
            Loop

            If indexdefaut <> -2 Then imemo = indexdefaut
            If imemo < .Items.Count Then .SelectedIndex = imemo
        End With

    End Sub
    Public Sub CmbLoadListIndirect(ByRef cmb As ComboBox, ByVal numsg As Short, Optional ByVal indexdefaut As Short = -2)

        ' Constante -2 à la place de Error (car impossible à declarer en VB.NET)
        Dim imemo, k, im, numsg1, numsg2, j As Short
        Dim str1 As String


        numsg1 = CShort(Val(MsgOutX(numsg, 1)))
        numsg2 = CShort(Val(MsgOutX(numsg, 2)))

        With cmb
            imemo = .SelectedIndex
            .Items.Clear()
            For im = 1 To numsg2
                k = CShort(numsg1 - 1 + im)
                str1 = msgout(k)
                If StrLeft(str1, "#") Then
                    j = CShort(Mid(str1, 2))
                    str1 = msgout(j)
                End If
                .Items.Add(str1)

            Next im

            If indexdefaut <> -2 Then imemo = indexdefaut
            If imemo < .Items.Count Then .SelectedIndex = imemo
        End With

    End Sub

    Public Sub TabForm_Resize(ByRef frm As Form, ByRef ListView1 As ListView, ByRef imgQUITTER As PictureBox)
        With frm
            If .WindowState <> FormWindowState.Minimized Then
                With ListView1
                    .Top = imgQUITTER.Top + imgQUITTER.Height
                    .Left = imgQUITTER.Left + VB6.TwipsToPixelsX(50)
                    .Height = frm.Height - .Top - VB6.TwipsToPixelsY(1000)
                    .Width = frm.Width - VB6.TwipsToPixelsX(400)
                End With
            End If
        End With
    End Sub

    Public Sub TestScreen()
        Dim msg As String

        If (VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) / VB6.TwipsPerPixelY < 768 Or VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) / VB6.TwipsPerPixelX < 1024) And Not No_Msg_Definition_Minimale Then
            msg = "Définition écran trop faible, la définition minimale conseillée est de 1024x768"
            msg = msg & cr
            msg = msg & cr & "Pour changer la configuration:"
            msg = msg & cr & "     menu Démarrer/Paramètres/Panneau de configuration"
            msg = msg & cr & "     icone Affichage"
            msg = msg & cr & "     onglet paramètres"
            msg = msg & cr & "     jauge Espace de travail"
            msg = msg & cr
            msg = msg & cr & "Pour ne plus avoir ce message, menu Options/Environnement"
            MsgBox(msg, MsgBoxStyle.OkOnly, Prog)
        End If
    End Sub

    Public Sub iniCmbPlageNum(ByRef cmb As ComboBox, Optional ByVal ideb As Short = 1, Optional ByVal ifin As Short = 0, Optional ByVal valeur As Short = -999, Optional ByVal préfixe As String = "", Optional ByRef ini_itemdata As Boolean = False)
        Dim j As Short = -1 , i  As Short

        With cmb
            With .Items
                For i = ideb To ifin
                    .Add(préfixe & CStr(i))
                    VB6.SetItemData(cmb, .Count - 1, i)
                    If i = valeur Then j = CShort(.Count - 1)
                Next i
            End With
            .SelectedIndex = j
        End With
    End Sub

    Public Sub iniCmbPlageAZ(ByRef cmb As ComboBox, Optional ByVal car_deb As String = "", Optional ByVal car_fin As String = "", Optional ByVal car As String = "")
        Dim j As Short = -1 , i As Short 
        Dim s As String

        With cmb
            With .Items
                For i = Asc(car_deb) To Asc(car_fin)
                    s = Chr(i)
                    .Add(s)
                    If s = car Then j = CShort(.Count - 1)
                Next i
            End With
            .SelectedIndex = j
        End With
    End Sub

    Public Function b2s(ByVal f As Boolean, Optional ByVal non As String = "") As String
        Dim K As Short
        If f Then K = -674 : Return msgout(K)
        If non = "" Then K = -673 : non = msgout(K)
        Return non

    End Function

    Public Sub Cmb_Load_ListVal(ByRef cmb As ComboBox, ByRef titre As String, Optional ByRef listval_defaut As String = "", Optional ByRef VAL_DEFAUT As String = "")
        Dim im As Short

        DecompCfgStr(titre & "_LIST", listval_defaut)
        With cmb.Items
            .Clear()
            For im = 1 To xi
                If xad(im) <> 0 Then .Add(CStr(xad(im)))
            Next im
        End With

        iniIndexCmbVal(cmb, GCfgStr(Prog, titre & "_DEFAUT", VAL_DEFAUT))


    End Sub

    Public Sub Cmb_Save_ListVal(ByRef cmb As ComboBox, ByRef titre As String)
        Dim sval_list As String
        Dim nv, i As Integer
        Dim val_list(10) As Single
        Dim trib(100) As Short

        Dim v As Single
        Dim vtxt As Single

        Const nul As Single = 0

        ' Récupération de la Valeur éventuelle du "Combo"
        nv = nul
        With cmb
            For i = 0 To .Items.Count - 1
                v = VB6.GetItemString(cmb, i)
                If v <> nul Then nv = nv + 1 : val_list(nv) = v
                If nv = 5 Then Exit For
            Next

            ' Si l'utilisateur a saisie une valeur inconnu, alors il faut l'ajouter comme choix "possible"
            vtxt = caltxt(.Text, True)
            If vtxt <> nul Then
                nv = nv + 1
                val_list(nv) = vtxt
            End If
        End With

        Call tribul(nv, val_list, trib, True)

        If nv > nul Then
            sval_list = ""
            For i = 1 To nv
                sval_list = sval_list & " " & CStr(val_list(i))
            Next
            WCfgStr(Prog, titre & "_LIST", sval_list)
            If vtxt <> nul Then
                sval_list = CStr(vtxt)
                WCfgStr(Prog, titre & "_DEFAUT", sval_list)
            End If
        End If

    End Sub

    Public Function cmb_list(ByRef cmb As ComboBox) As String
        With cmb
            If .SelectedIndex = -1 Then
                cmb_list = ""
            Else
                cmb_list = cmb.Items(.SelectedIndex).ToString
            End If
        End With

    End Function

    Public Function cmb_val(ByRef cmb As ComboBox) As Single
        With cmb
            cmb_val = CSng(DBLval(ChgComma(VB6.GetItemString(cmb, .SelectedIndex))))
        End With

    End Function

    Public Function CountCharInStr(ByRef str_Renamed As String, ByRef chr_Renamed As String) As Short

        Dim i As Short
        Dim s1 As String

        s1 = Left(chr_Renamed, 1)
        CountCharInStr = 0
        For i = 1 To Len(str_Renamed)
            If Mid(str_Renamed, i, 1) = s1 Then CountCharInStr = CountCharInStr + 1
        Next i

    End Function
    Public Sub IniPrinter(ByRef PrinterNu As Short)

        Dim i As Short
        Dim P As Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer

        If Not UseDefaultPrinter Then
            i = 0
            For Each P In Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printers
                If i = PrinterNu Then
                    Printer.RealPrinter = P
                    Exit For
                End If
                i += 1
            Next
        End If
    End Sub

    Public Sub Ini_imgIMPR(ByRef img As PictureBox)

        Dim str1 As String

        On Error GoTo erreur
        str1 = imag(-310) & " sur " & Printer.DeviceName
        On Error GoTo 0

        addTooltipToControl(img, str1 & "," & MsgNum("#-607#=Config"))
        Exit Sub

erreur:
        str1 = imag(-310)
        Resume Next

    End Sub

    Public Function DefaultPrinter_Name() As String

        On Error GoTo erreur
        DefaultPrinter_Name = Printer.DeviceName
        On Error GoTo 0
        Exit Function

erreur:
        DefaultPrinter_Name = imag(-308)
        Resume Next

    End Function

    Public Function imag_GAUCHE() As String
        imag_GAUCHE = imagex(-6, 1)
    End Function

    Public Function imag_DROITE() As String
        imag_DROITE = imagex(-6, 2)
    End Function

    Public Function VonMises(ByVal sxx As Single, ByVal Sxy As Single, Optional ByVal Sxz As Single = 0) As Single

        VonMises = VonMisesCoques(sxx, 0, 0, Sxy, Sxz, 0)

    End Function
    Public Function VonMisesCoques(ByVal sxx As Single, ByVal Syy As Single, ByVal SZZ As Single, ByVal Sxy As Single, ByVal Sxz As Single, ByVal Syz As Single) As Single

        Dim K As Single

        K = sxx * sxx + Syy * Syy + SZZ * SZZ - (sxx * Syy + sxx * SZZ + Syy * SZZ) + 3# * (Sxy ^ 2 + Sxz ^ 2 + Syz ^ 2)

        VonMisesCoques = CSng(Math.Sqrt(K))

    End Function

    Public Sub PusinV1S2(ByRef nu As Short, ByVal V1 As Single, ByVal s2 As String)
        v(1) = V1
        s(2) = s2
        Pusin(CStr(nu))
    End Sub

    Public Sub PusinS1V2(ByRef nu As Short, ByVal s1 As String, ByVal V2 As Single)
        s(1) = s1
        v(2) = V2
        Pusin(CStr(nu))
    End Sub

    Public Sub PusinS1V(ByRef nu As Short, ByVal s1 As String, ByVal V1 As Single, Optional ByVal V2 As Single = 0, Optional ByVal V3 As Single = 0, Optional ByVal v4 As Single = 0, Optional ByVal v5 As Single = 0, Optional ByVal v6 As Single = 0)
        s(1) = s1
        v(2) = V1
        v(3) = V2
        v(4) = V3
        v(5) = v4
        v(6) = v5
        v(7) = v6
        Pusin(CStr(nu))
    End Sub

    Public Sub PusinV(ByRef nu As Short, Optional ByVal V1 As Single = 0, Optional ByVal V2 As Single = 0, Optional ByVal V3 As Single = 0, Optional ByVal v4 As Single = 0)
        v(1) = V1
        v(2) = V2
        v(3) = V3
        v(4) = v4
        Pusin(CStr(nu))
    End Sub

    Public Function usinV(ByRef im As String, Optional ByVal V1 As Single = 0, Optional ByVal V2 As Single = 0, Optional ByVal V3 As Single = 0, Optional ByVal v4 As Single = 0, Optional ByVal v5 As Single = 0) As String

        v(1) = V1
        v(2) = V2
        v(3) = V3
        v(4) = v4
        v(5) = v5
        usinV = usin(im)

    End Function
    Public Function usinS(ByRef im As String, Optional ByVal V1 As String = "", Optional ByVal V2 As String = "", Optional ByVal V3 As String = "", Optional ByVal v4 As String = "", Optional ByVal v5 As String = "") As String

        s(1) = V1
        s(2) = V2
        s(3) = V3
        s(4) = v4
        s(5) = v5
        usinS = usin(im)

    End Function

    Public Sub PusinS(ByRef nu As Short, Optional ByVal S1 As String = "", Optional ByVal s2 As String = "", Optional ByVal S3 As String = "")
        s(1) = S1
        s(2) = s2
        s(3) = S3
        Pusin(CStr(nu))
    End Sub
    Public Sub PusinMat(ByRef nu As Short, ByRef Nb As Short, ByRef mat() As Single, Optional ByVal coef As Single = 0)
        Dim i As Short
        Dim Str As String

        If coef = 0 Then coef = 1
        Print(Nued, imagex(nu, 1))
        Str = imagex(nu, 2)

        For i = 1 To Nb
            v(1) = mat(i) * coef
            Print(Nued, usin(Str))
        Next i

        PrintLine(Nued, "")
    End Sub
    Public Sub PusinMat2Lin(ByRef nu As Short, ByRef Nb As Short, ByRef mat(,) As Single, ByRef nulin As Short, Optional ByVal coef As Single = 0)
        Dim i As Short
        Dim Str As String

        If coef = 0 Then coef = 1
        Print(Nued, imagex(nu, 1))
        Str = imagex(nu, 2)

        For i = 1 To Nb
            v(1) = mat(nulin, i) * coef
            Print(Nued, usin(Str))
        Next i

        PrintLine(Nued, "")
    End Sub
    Public Function StrDel1ierMot(ByVal s As String, Optional ByRef c As String = " ") As String
        ' Supprime le 1ier mot d'une chaine de caratère
        ' Le délimiteur est "c" par défaut = " "
        Dim n As Short

        s = Trim(s)
        n = InStr(s, c)
        If n = 0 Then StrDel1ierMot = "" Else StrDel1ierMot = Mid(s, n)
        If c = " " Then StrDel1ierMot = Trim(StrDel1ierMot)
    End Function

    Public Function Str1ierMot(ByVal s As String, Optional ByRef c As String = " ") As String
        ' Retourne le 1ier mot d'une chaine de caratère
        ' Le délimiteur est "c" par défaut = " "
        Dim n As Short

        s = Trim(s)
        n = InStr(s, c)
        If n = 0 Then Str1ierMot = s : Exit Function
        Str1ierMot = Left(s, n - 1)
        If c = " " Then Str1ierMot = Trim(Str1ierMot)
    End Function


    Public Function StrGetTab(Optional ByVal s As String = "") As Short
        Dim n As Short

        n = InStr(s, "\\")
        If 0 < n Then OuvreOnglet = CShort(Val(Mid(s, n + 2))) Else OuvreOnglet = -1
        StrGetTab = OuvreOnglet
    End Function

    Public Function StrMidDot(ByRef s As String, Optional ByRef c As String = ".") As String

        Dim n As Short

        ' Retourne la suite de la chaine s, apres le "point" c
        n = InStr(s, c)
        If n = 0 Then StrMidDot = "" : Exit Function ' sinon il y a une erreur
        StrMidDot = Mid(s, n + 1)
        Select Case c
            Case "."
                StrMidDot = Str1ierMot(StrMidDot, c)
            Case " "
                StrMidDot = Trim(StrMidDot)
        End Select
    End Function

    Public Function LabelFont(ByRef f As t_Font) As String
        With f
            If Trim(.Name) = "" Then
                LabelFont = "cliquez ici pour définir la fonte"
            Else
                LabelFont = Trim(.Name) & " taille" & CStr(.size)
                If .bold Then LabelFont = LabelFont & " Gras"
                If .italic Then LabelFont = LabelFont & " Italic"
                If .Underline Then LabelFont = LabelFont & " souligné"
            End If
        End With

    End Function

    Public Function StrInverse(ByRef a As String) As String

        Dim i As Short

        StrInverse = ""
        For i = 1 To Len(a)
            StrInverse = Mid(a, i, 1) & StrInverse
        Next i

    End Function

    Public Function Color_2_name(ByRef col As Integer) As String

        Dim K As Short
        Dim str As String

        Color_2_name = col

        Select Case col

            Case System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
                K = -915
            Case System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red)
                K = -916
            Case System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Blue)
                K = -917
            Case System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Lime)
                K = -918
            Case System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Cyan)
                K = -919
            Case System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Magenta)
                K = -920
            Case System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Yellow)
                K = -921
            Case System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
                K = -922
            Case System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Brown)
                Color_2_name = "Marron"
        End Select

        If K Then str = msgout(K) : Color_2_name = Ucase1(str)

    End Function
    Public Function Stress_InternalUnit_to_UserUnit(ByVal StressValue As Single) As Single
        Stress_InternalUnit_to_UserUnit = StressValue / uForce * coef_DIS() ^ 2
    End Function
    Public Function Stress_UserUnit_to_InternalUnit(ByVal StressValue As Single) As Single
        Stress_UserUnit_to_InternalUnit = StressValue * uForce / coef_DIS() ^ 2
    End Function


    Public Sub MainMESSAGE(ByRef M As String, Optional ByRef IsNotNumeric As Boolean = False)
        Dim t As String
        t = MsgNum(M, IsNotNumeric) & S1lib

        With MainForm._StatusBar_Panel1
            .Text = t
        End With

    End Sub

    Public Sub PusinMatS(ByRef nu As Short, ByRef Nb As Short, ByRef mat() As String)

        Dim i As Short
        Dim Str As String

        Str = imagex(nu, 2)
        Print(Nued, imagex(nu, 1))

        For i = 1 To Nb
            s(1) = mat(i)
            Print(Nued, usin(Str))
        Next i

        stl()

    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' renvoi la valeur Val_Renamed dans la plage
    ' Min-Max
    ''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function ValMinMax(ByVal Val_Renamed As Single, Optional ByVal Min As Single = 0, Optional ByVal Max As Single = 0) As Single

        ' Renvoi la valeur si dans la plage
        ' Autrement renvoi la limite adéquat

        Select Case Val_Renamed
            Case Is < Min
                ValMinMax = Min
            Case Is > Max
                ValMinMax = Max
            Case Else
                ValMinMax = Val_Renamed
        End Select
    End Function
    Public Sub cmb_ini_mode_ed(ByRef cmb As ComboBox, ByRef genre As e_genre, Optional ByVal listindeX As Short = -2)
        Dim i, Mn As Short

        Mn = CShort(IIf(genre = e_genre.feminin, -162, -163))

        With cmb
            For i = 1 To 3
                .Items.Add(MsgOutX(Mn, i))
            Next i
            If listindeX > -2 Then .SelectedIndex = listindeX
        End With

    End Sub

    Public Sub cmb_ListIndex(ByRef cmb As ComboBox, ByVal listindeX As Short)
        With cmb
            Select Case listindeX

                Case Is < 0
                    If .Items.Count > 0 Then .SelectedIndex = 0
                Case Is > .Items.Count - 1
                    .SelectedIndex = .Items.Count - 1
                Case Else
                    .SelectedIndex = listindeX

            End Select
        End With
    End Sub
    Public Function TrouveBlocSystem(ByRef nufic As Short, ByRef bloc As String, Optional ByRef NoMsg As Boolean = False, Optional ByVal RRAC As String = "") As Boolean

        Dim a As String
        Dim b As String
        Dim K As Short

        TrouveBlocSystem = False
        If RRAC = "" Then RRAC = rac
        a = dprg & "system." & RRAC & "X"
        If Dir(a) > "" Then
            nufic = FreeFile()
            FileOpen(nufic, a, OpenMode.Input)
            Do While EOF(nufic) = False
                b = LineInput(nufic)
                TrouveBlocSystem = (UCase(Trim(b)) = bloc)
                If TrouveBlocSystem Then Exit Do
            Loop
            If Not (TrouveBlocSystem Or NoMsg) Then K = -74 : affmsg(K, a, bloc) : FileClose(nufic)
        Else
            K = -1 : affmsg(K, a)
        End If
    End Function

    Public Function Wmodule() As String
        Wmodule = CStr(IIf(sys(20) = 0, "Datas", "Results"))
    End Function


    Public Function MaterialType2Name(ByVal TypeMat As e_MaterialType, Optional ByRef NomCourt As Boolean = False) As String

        Dim K As Short
        If NomCourt Then
            Select Case TypeMat
                Case e_MaterialType.steel : Return "CM"
                Case e_MaterialType.concrete : Return "BA"
                Case e_MaterialType.timber : Return "CB"
                Case Else : Return "??"
            End Select
        Else
            Select Case TypeMat
                Case e_MaterialType.steel : K = -914
                Case e_MaterialType.concrete : K = -897
                Case e_MaterialType.timber : K = -913
                Case Else : K = -713
            End Select
            Return msgout(K)
        End If
    End Function
    Public Sub Cfg_PathNavigator()
        Dim f As String
        '
        f = Main_ShowOpen("Programmes|*.EXE", "EXE", "Emplacement de votre navigateur")
        If (f > "") And (Right(f, 5) <> "*.EXE") Then
            FullPathNavigator = f
            WCfgStr("PATH", "NAVIGATOR", FullPathNavigator)
        End If
    End Sub

    Public Sub Ouvrir_Site_Melody()
        Ouvrir_Site_Web("http://www.vendor.example/fr/melody.asp")
    End Sub

    Public Sub Ouvrir_Site_démoAVI()
        Ouvrir_Site_Web("http://www.vendor.example/fr/movielist.asp")
    End Sub

    Public Sub Ouvrir_Site_démoAVI_MELODY()
        Ouvrir_Site_Web("http://www.vendor.example/Fr/movielist.asp?ProductID=5")
    End Sub
    Public Sub Ouvrir_Site_démoAVI_ADV_STEEL()
        Ouvrir_Site_Web("http://www.vendor.example/Fr/movielist.asp?ProductID=2")
    End Sub
    Public Sub Ouvrir_Site_démoAVI_ADV_DESIGN()
        Ouvrir_Site_Web("http://www.vendor.example/Fr/movielist.asp?ProductID=7")
    End Sub

End Module
