Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Module COMMUN

    Public Sub MakeDir(ByVal NomDir As String)
        Dim St As String = ""
        Dim NomN As String
        Dim NbDim As Short
        Dim Buf(100) As String
        Dim DimN As Short
        If InStr(NomDir, System.IO.Path.VolumeSeparatorChar) > 0 Then
            St = Left(NomDir, 2)
            NomN = Mid(NomDir, 3)
        Else
            NomN = NomDir
        End If
        DecompString(NomN, "\", 100, Buf, NbDim, False)
        NomN = St
        On Error GoTo Err
        For DimN = 1 To NbDim
            If Buf(DimN) > "" Then
                NomN = NomN & "\" & Buf(DimN)
                ChDrive(NomN)
                MkDir(NomN)
            End If
        Next DimN
        On Error GoTo 0
        Exit Sub
Err:
        Resume Next
    End Sub

    Public Function DirectoryOK( _
            ByRef DirectoryName As String, _
            Optional ByRef AffMsgNoDirExist As Boolean = NoCr) _
            As Boolean

        If FichierExiste(DirectoryName) Then
            DirectoryOK = (GetAttr(DirectoryName) And vbDirectory)
        Else
            DirectoryOK = False
        End If
        If Not DirectoryOK And AffMsgNoDirExist Then
            affmsg(-94, DirectoryName, "", "", "")
        End If
    End Function

    Public Function FichierExiste(ByVal NomFichier As String, _
            Optional ByVal AffMsgNoFileExist As Boolean = False _
            ) As Boolean
        Dim Attribut As Short

        If Trim(NomFichier) = "" Then
            Exit Function
        End If

        On Error GoTo err
        Attribut = GetAttr(NomFichier)

        ' L'erreur provient sans doute du fait que le chemin n'existe pas 
        FichierExiste = True
Err:
        If Err.Number Then
            If AffMsgNoFileExist Then
                MsgFileNoExist(NomFichier, "")
            End If
        End If
    End Function

    Public Function FichierSupprimer(ByRef FileName As String, _
            Optional ByRef AffMsgPb As Boolean = True, _
            Optional ByRef ErrNum As Short = 0) As Boolean
        Dim Reply As Short
        Dim Attrib As Short
        Dim Msg As String

        ErrNum = 0
        If My.Computer.FileSystem.FileExists(FileName) Then
            On Error GoTo err

            ' si le fichier a un statut de lecture seule, le traiter
            Attrib = GetAttr(FileName)
            If (Attrib And 1) Then
                Reply = MsgBox(
                        "le fichier est protégé en écriture." & vbCr &
                        "Voulez-vous réellement le supprimer ?",
                        MsgBoxStyle.YesNo)
                If Reply = MsgBoxResult.Yes Then
                    SetAttr(FileName, Attrib - 1)
                Else
                    Exit Function
                End If
            End If

            ' supprimer le fichier
            Kill(FileName)
            On Error GoTo 0
            FichierSupprimer = True

            Exit Function
err:
            If AffMsgPb Then
                If Err.Number = 70 Or Err.Number = 55 Then
                    Msg = vbCr & "Il faut toujours fermer chaque note de calcul au fur et à mesure"
                    If StrRight(FileName, ".RTF", False) Then
                        Msg = Msg & vbCr & "Melody va créer un fichier avec un incrément"
                    End If
                Else
                    Msg = ""
                End If
                MsgBox("Erreur n°" & Err.Number & vbCr &
                       Err.Description & Msg,
                       vbOKOnly)
                ErrNum = Err.Number
            End If
        End If

    End Function

    Public Function formatv(ByVal valeur As Double) As String

        formatv = valeur
        RemplaceComma(formatv)

    End Function

    Public Function frmtBUF( _
            ByVal v As Single, _
            ByRef U As String, _
            Optional ByVal lng As Short = 0) As String
        ' ***********************************************************
        ' permet de formater un réel sur lng positions
        ' ***********************************************************
        Dim W As String
        Dim AvecSigne As Boolean
        Dim Signe As Integer

        ' reconduction de la longueur antérieure ?
        If lng = 0 Then
            lng = Len(U)
        End If

        ' faire le codage avec ou sans signe selon la longueur
        AvecSigne = (lng < 0)
        If AvecSigne Then
            W = VB6.Format(System.Math.Abs(v), U)
        Else
            W = VB6.Format(v, U)
        End If

        ' si langue étrangère, remplacer le séparateur décimal par une virgule
        RemplaceComma(W)

        ' longueur
        frmtBUF = Space(System.Math.Abs(lng))

        ' remplir à droite
        frmtBUF = RSet(W, Len(frmtBUF))

        ' traiter éventuellement le signe
        If AvecSigne Then
            Signe = System.Math.Sign(v)
            If Signe < 0 Then
                frmtBUF = "-" & frmtBUF
            ElseIf Signe >= 0 Then
                frmtBUF = "+" & frmtBUF
            End If
        End If

    End Function

    Public Function GCfgInt(ByRef a As String, _
            ByRef key As String, _
            Optional ByRef defaut As Short = 0) As Short
        Dim N As Integer
        Dim W As String
        Dim W0 As String
        Dim Val As Double
        Dim Fic As String

        ' création du buffer
        Fic = FicWinIni
        W0 = defaut
        N = 100
        W = Space(N)

        N = GetPrivateProfileString(a, key, W0, W, N, Fic)

        ' traduire la chaine en valeurs numériques
        Val = Conversion.Val(W)
        If -32767 <= Val And Val <= 32767 Then
            GCfgInt = Val
        End If

    End Function

    Public Function GcfgLng(ByRef a As String, _
                            ByVal key As String, _
                            Optional ByRef defaut As Integer = 0) As Integer
        Dim N As Integer
        Dim W As String
        Dim W0 As String
        Dim Fic As String

        ' création du buffer
        Fic = FicWinIni
        W0 = defaut
        N = 100
        W = Space(N)
        N = GetPrivateProfileString(a, key, W0, W, N, Fic)
        GcfgLng = Val(W)

    End Function

    Public Function GcfgSng( _
            ByRef a As String, _
            ByRef key As String, _
            Optional ByRef defaut As Single = 0) _
            As Single
        Dim N As Integer
        Dim W As String
        Dim W0 As String
        Dim Fic As String

        ' création du buffer
        Fic = FicWinIni
        W0 = Uformat(defaut)
        N = 100
        W = Space(N)
        N = GetPrivateProfileString(a, key, W0, W, N, Fic)
        RemplaceComma(W)
        GcfgSng = Conversion.Val(W)
    End Function

    Public Function GCfgStr(ByRef a As String, _
            ByRef key As String, _
            Optional ByRef defaut As String = "", _
            Optional ByRef NoRemplaceComma As Boolean = NoCr) As String
        Dim N As Short
        Dim W As String
        Dim W0 As String
        Dim Fic As String

        ' création du buffer
        Fic = FicWinIni
        W0 = defaut
        N = 200
        W = Space(N)
        N = GetPrivateProfileString(a, key, W0, W, N, Fic)

        ' recadrage à gauche
        GCfgStr = LTrim(RTrim(W))

        ' supprimer tout début de chaine contenant un byte null
        N = InStr(GCfgStr, Chr(0))
        If N > 0 Then
            GCfgStr = Left(GCfgStr, N - 1)
        End If

        ' sur microsoft en France, on veut garder des séparateurs comas
        ' partout dans la session. Ici on les remplace par des points
        If DecimalSeparatorIsComma And Not NoRemplaceComma Then
            remplace(GCfgStr, ",", ".", -1)
        End If

    End Function

    Public Sub GcfgMatSng( _
        ByRef a As String, _
        ByRef key As String, _
        ByRef n As Short, ByRef v() As Single)
        ' ********************************************************************
        ' récupère les valeurs d'un vecteur ligne
        ' NB il faut tenir compte du cas où la priorité locale est inférieure
        ' aux valeurs par défaut. dans ce cas, la dimension du vecteur peut
        ' changer et la fonction doit retourner la dimension par défaut.
        ' ********************************************************************
        Dim W As String
        Dim buf(100) As String
        Dim Dim1 As Short

        W = GCfgStr(a, key, "", False)

        n = 0
        DecompString(W, " ", 100, buf, n, False)
        n = Math2d.mini(n, UBound(v, 1))

        For Dim1 = 1 To n
            v(Dim1) = Val(buf(Dim1))
        Next Dim1
    End Sub

    Public Sub hisMat2s( _
            ByRef titre As String, _
            ByRef M(,) As Single, _
            Optional ByVal nlin As Short = -1, _
            Optional ByVal Ncol As Short = -1, _
            Optional ByRef forma As String = "")
        Dim lin As Short
        Dim Col As Short

        ' déterminer les dimensions de la matrice à sortir
        If nlin = -1 Then
            nlin = UBound(M, 1)
        End If
        If Ncol = -1 Then
            Ncol = UBound(M, 2)
        End If

        ' lancer le dump
        PrintLine(nuHIS, titre)
        For lin = 1 To nlin
            For Col = 1 To Ncol
                If forma > "" Then
                    Print(nuHIS, frmtBUF(M(lin, Col), forma) & " ")
                Else
                    Print(nuHIS, M(lin, Col) & " ")
                End If
            Next Col
            PrintLine(nuHIS)
        Next lin
    End Sub

    Public Sub hisMat1s( _
            ByRef titre As String, _
            ByRef M() As Single, _
            Optional ByVal n As Short = -1, _
            Optional ByRef forma As String = "")
        Dim Dim1 As Short

        ' déterminer les dimensions du vecteur à sortir
        If n = -1 Then
            n = UBound(M, 1)
        End If

        ' lancer le dump
        Print(nuHIS, titre & " ")
        For Dim1 = 1 To n
            If forma > "" Then
                Print(nuHIS, frmtBUF(M(Dim1), forma) & " ")
            Else
                Print(nuHIS, M(Dim1) & " ")
            End If
        Next Dim1
        PrintLine(nuHIS)
    End Sub

    Public Sub his(Optional ByVal l As String = "", _
        Optional ByRef NoCr As Boolean = False, _
        Optional ByVal bMainMessage As Boolean = False)
        ' ****************************************************
        ' Sortir une ligne sur le fichier associé à hisNu
        ' ****************************************************
        If Not Ass_Trace_Sub And NbNivmac > 1 Then
        ElseIf nuHIS > 0 Then
            If NoCr Then
                Print(nuHIS, l)
            Else
                PrintLine(nuHIS, l)
            End If
        End If
        If nuENREG > 0 Then
            PrintLine(nuENREG, l)
        End If

        If bMainMessage Then
            MainMESSAGE(l, False)
        End If
    End Sub

    Public Sub hismsg(ByRef nu As Short, _
            Optional ByRef NoCr As Boolean = False, _
            Optional ByVal par1 As String = "", _
            Optional ByVal par2 As String = "", _
            Optional ByVal par3 As String = "")

        his(msgout(nu, par1, par2, par3), NoCr)
    End Sub

    Public Sub hisCHK(ByRef chk As CheckBox)
        Dim l As String
        Dim W As String

        If iniLoadForm Then
            Exit Sub
        End If
        If chk.Visible = False Or chk.Enabled = False Then
            Exit Sub
        End If

        W = chk.Text
        If W > "" Then
            W = " " & Chr(39) & W
        End If

        l = "  CHK " & chk.Tag & " " & chk.CheckState & W
        his(l)
    End Sub

    Public Sub hisActivControl(ByRef f As Object)
        Dim CF As String
        Dim c As Object

        On Error GoTo Fin
        c = f.ActiveControl
        CF = UCase(f.ActiveControl.Tag)
        If TypeOf f.ActiveControl Is TextBox Then
            his("  TXT " & CF & " " & Trim(c.Text))
        ElseIf TypeOf f.ActiveControl Is ComboBox Then
            If f.ActiveControl.DropDownStyle = ComboBoxStyle.DropDown _
                    And (StrLeft(f.ActiveControl.Name, "LST", False) _
                            Or StrLeft(UCase(f.ActiveControl.Name), "CMBLST", False)) Then
                hisCMBTXT(f.ActiveControl)
            Else
                With c
                    hisCMB2(CF, .Items(.SelectedIndex).ItemString, .SelectedIndex)
                End With
            End If
        ElseIf TypeOf f.ActiveControl Is CheckBox Then
            Dim l As String
            Dim st As Short
            l = "  CHK " & CF & " "
            st = c.CheckState
            l = l & st.ToString & " " & Chr(39) & c.Text
            his(l)
        End If
Fin:
    End Sub
    Public Sub hisCMBTXT(ByRef cmb As ComboBox)
        Dim W As String
        Dim cp As ComboBox

        If iniLoadForm Then Exit Sub
        With cmb
            cp = cmb
            W = "  CMB " & UCase(cp.Tag) & " " & cmb.Text
            his(W)
        End With
    End Sub
    Public Sub hisCMB(ByRef cmb As ComboBox)
        Dim W As String
        Dim ccmb As Object
        Dim Ind As Short

        If iniLoadForm Then Exit Sub
        With cmb
            With cmb
                Ind = .SelectedIndex
                If Ind = -1 Then
                    Exit Sub
                End If
            End With

            With CType(cmb, ComboBox)
                W = .Tag
                ccmb = cmb.Items(.SelectedIndex).ToString
                Ind = .SelectedIndex
                hisCMB2(W, ccmb, Ind)
                .SelectedIndex = Ind
                .Tag = W
            End With
        End With
    End Sub
    Public Function cmb_cmd(ByRef cmb As ComboBox, _
               Optional ByRef IndeX As Short = -1) As String
        Dim W As String
        Dim i As Short
        With cmb
            If IndeX > -1 Then
                W = cmb.Items(IndeX).ToString
            ElseIf .SelectedIndex > -1 Then
                W = cmb.Items(.SelectedIndex).ToString
            Else
                cmb_cmd = ""
                Exit Function
            End If
            i = InStr(W, "}")
            If i Then
                cmb_cmd = Trim(Mid(W, i + 1))
                Exit Function
            End If
        End With
        cmb_cmd = ""
    End Function
    Private Sub hisCMB2(ByRef tag As String, _
            ByRef Item As String, _
            ByRef listindeX As Short)
        Dim l As String
        Dim deb As String
        Dim W As String
        Dim i As Short

        If iniLoadForm Then
            Exit Sub
        End If

        W = Item
        i = InStr(W, "}")
        If i Then
            deb = Left(W, i - 1)
            W = Mid(W, i + 1)
        Else
            i = InStr(W, ":")
            If i > 0 Then
                deb = Mid(W, i + 1)
                W = Left(W, i - 1)
            Else
                deb = W
                W = "#" & listindeX
            End If
        End If
        If Trim(deb) <> W Then
            W = W & " " & Chr(39) & Trim(deb)
        End If

        l = "  CMB " & UCase(tag) & " " & W
        his(l)
    End Sub
    Public Sub hisImgCmb(ByVal cmb As AxMSComctlLib.AxImageCombo)
    End Sub

    Public Function Cmb_Item_SubItem(ByVal Item As String, ByVal SubItem As String, Optional ByRef noImag As Boolean = False) As String
        If InStr(Item, "#") > 0 And Not noImag Then Item = MsgNum(Item, False)
        If IsNumeric(Item) And Not noImag Then
            Item = imag(CShort(Val(Item)), False, False)
        End If

        Cmb_Item_SubItem = Item
        If SubItem > "" Then Cmb_Item_SubItem = Cmb_Item_SubItem & Space(50) & "}" & SubItem
    End Function

End Module
