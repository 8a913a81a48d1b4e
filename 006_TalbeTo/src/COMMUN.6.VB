Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports System.Drawing
Imports Microsoft.Win32
Imports VB = Microsoft.VisualBasic
Partial Module COMMUN

    Public Sub HISTORIC_init()
        If nuHIS > 0 Then FileClose(nuHIS)
        FicHisPrg = dtrv & "HISTORIC." & rac & "T"
        FicHisBak = dtrv & "HIST_BAK." & rac & "T"
        If Dir(FicHisPrg) > "" Then
            If Dir(FicHisBak) > "" Then Kill(FicHisBak)
            Rename(FicHisPrg, FicHisBak)
        End If
        nuHIS = CShort(FreeFile())
        FileOpen(nuHIS, FicHisPrg, OpenMode.Output)
    End Sub
    Public Sub hisNumUpD(ByRef txt As System.Windows.Forms.NumericUpDown)
        Dim w As String
        If Not iniLoadForm Then
            w = "  TXT " & UCase(txt.Tag) & " " & ChgComma(Trim(txt.Text), "", "", "", "", "", "")
            his(w, False, False)
        End If
    End Sub
    Public Sub hisTXT(ByRef txt As System.Windows.Forms.TextBox)
        Dim w As String
        If Not iniLoadForm Then
            w = "  TXT " & UCase(txt.Tag) & " " & ChgComma(Trim(txt.Text), "", "", "", "", "", "")
            his(w, False, False)
        End If
    End Sub
    Public Sub I_cmb(ByRef cmb As System.Windows.Forms.ComboBox, ByRef v As String)
        Dim i As Short, n As Short
        Dim li As String
        If StrLeft(v, "#", False) Then
            n = CShort(Val(Mid(v, 2)))
            If (0 <= n And n < cmb.Items.Count) Then cmb.SelectedIndex = n
        Else
            n = Len(v)
            If n = 0 Then Exit Sub
            For i = 0 To cmb.Items.Count - 1
                li = CStr(VB6.GetItemString(cmb, CInt(i)))
                If StrLeft(li, v, False) Then 'Dxm  Dan
                    cmb.SelectedIndex = i : Exit Sub
                End If
            Next
            MsgBox("Le mot-clé " & v & " n'est pas connu") ' v est invalide
        End If
    End Sub
    Public Sub cmb_txtline(ByRef cmb As System.Windows.Forms.ComboBox)
        Dim w As String
        Dim i As Short
        w = ""
        For i = 3 To xi
            w = w & xac(i) & " "
        Next i
        cmb.Text = Trim(w)
    End Sub
    Public Sub I_txtline(ByRef txt As System.Windows.Forms.TextBox)
        Dim w As String
        Dim i As Short
        w = ""
        For i = 3 To xi
            w = w & xac(i) & " "
        Next i
        txt.Text = Trim(w)
    End Sub
    Public Function imag(ByRef n As Short, Optional ByRef NoCvDos As Boolean = False, Optional ByRef ChgPointVirgule As Boolean = False) As String
        Dim nu As Short
        Dim s As String
        Dim coll As libout
        Dim a1 As String, i1 As Short
        If n < -LOF(nuTxtCmn) \ Len(coll) Or n > LOF(nuTxtPrg) \ Len(coll) Or n = 0 Then
            s = Str(n) & " ?????"
        Else
            nu = nuTxtPrg : If n < 0 Then nu = nuTxtCmn
            FileGet(nu, coll, Math.Abs(n))
            a1 = coll.txt : i1 = InStr(a1, "þ")
            s = a1 : If i1 > 0 Then s = Left(a1, InStr(a1, "þ") - 1)
        End If
        If ChgPointVirgule Then s = Replace(s, ";", " ")
        If uRTF Then
            s = Replace(s, "~\", "\sub ")
            s = Replace(s, "~~", "\nosupersub")
            s = Replace(s, "~/", "\super ")
        Else
            s = Replace(s, "~\", "")
            s = Replace(s, "~~", "")
            s = Replace(s, "~/", "")
        End If
        If NoCvDos Then imag = s Else imag = cvDosWin(s)
    End Function
    Public Function imagev(ByRef n As Short, Optional ByVal s1 As String = "", Optional ByVal s2 As String = "", Optional ByVal s3 As String = "") As String
        Dim s As String
        s = imag(n) : remplace(s, "&", s1, 1) : remplace(s, "&", s2, 1) : remplace(s, "&", s3, 1) : imagev = s
    End Function
    Public Function imagex(ByVal n As Short, ByVal rang As Short) As String
        Dim s As String
        s = imag(n) : imagex = extraitrang(s, rang)
    End Function
    Public Sub Imprime_Titre(ByVal titre As String)
        Dim TitreHt As Single, TextHt As Single
        TextHt = Printer.TextHeight("I")
        NbTitImp = CShort(NbTitImp + 1) : titre = NumTIT(TitleNum, NbTitImp) & castit(titlecasse, titre)
        TitreHt = Printer.TextHeight(titre)
        If Printer.CurrentY + TitreHt + 5 * TextHt > Printer.ScaleHeight - pageMargeInf Then SautPage()
        EscTIT()
        Select Case TitleAlign
            Case 0 : Printer.CurrentX = CShort(PageMargeG + TitleRetraitG)
            Case 1 : Printer.CurrentX = PageMargeG + ((Printer.ScaleWidth - PageMargeG - PageMargeD - Printer.TextWidth(titre)) / 2)
            Case 2 : Printer.CurrentX = Printer.ScaleWidth - Printer.TextWidth(titre) - PageMargeD
        End Select
        Printer.Print(titre) : EscTXT()
    End Sub
    Public Sub Imprime_Init()
        Call IniPrinter(NotesPrinterId)
        Printer.Orientation = 1 : EscTXT() : Printer.ScaleMode = 6 : SautPage()
    End Sub
    Public Sub Imprime_Ligne(ByRef l As String)
        Dim TextHt As Single
        TextHt = Printer.TextHeight("I")
        If Printer.CurrentY + TextHt > Printer.ScaleHeight - pageMargeInf Then SautPage()
        Printer.CurrentX = CShort(PageMargeG + TexteRetraitG) : Printer.Print(l)
    End Sub
    Public Sub Imprime_Fin()
        NbPagImp = CShort(NbPagImp + Printer.Page) : Printer.EndDoc()
    End Sub
    Public Sub Sauver_Edition_sous(ByRef f As String)
        Dim s As String = " ", m As String
        Dim i As Short, o As Short
        i = CShort(FreeFile())
        FileOpen(i, NomFicEdit, OpenMode.Input)
        o = CShort(FreeFile())
        FileOpen(o, f, OpenMode.Output)
        While Not EOF(CInt(i))
            s = LineInput(CInt(i)) : remplace(s, ";", " ", 0)
            m = Left(s, 1)
            Select Case m
                Case "{" : PrintLine(o, Mid(s, 2)) : PrintLine(o) 'Bookmark section
                Case Else
                    If s = "." Then s = ""
                    PrintLine(o, s)
            End Select
        End While
        FileClose(i, o)
    End Sub
    Public Sub Imprime()
        Dim s As String = " "
        Dim i As Short
        On Error GoTo L1
        SetCurrentCursor(System.Windows.Forms.Cursors.WaitCursor)
        i = CShort(FreeFile())
        FileOpen(i, NomFicEdit, OpenMode.Input)
        Imprime_Init()
        While Not EOF(CInt(i))
            s = LineInput(CInt(i)) : remplace(s, ";", " ", 0)
            Select Case Left(s, 1)
                Case "{" : Imprime_Titre(Mid(s, 2))
                Case "." : s = "" : Imprime_Ligne(s)
                Case Else : Imprime_Ligne(s)
            End Select
        End While
        Imprime_Fin()
L0:     FileClose(i)
        ajoutNDC = 0
        SetCurrentCursor(System.Windows.Forms.Cursors.Default)
        On Error GoTo 0
        Exit Sub
L1:     If MsgBox("Erreur " & Err.Number & ":" & ErrorToString() & cr & "Voulez-vous continuer l'impression ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Resume Next
        Resume L0
    End Sub
    Public Sub BasicColors_Init()
        nBasicColors = 0
        nBasicColors = CShort(nBasicColors + 1)
        BasicColors(nBasicColors) = System.Drawing.Color.Black
        nBasicColors = CShort(nBasicColors + 1)
        BasicColors(nBasicColors) = System.Drawing.Color.Red
        nBasicColors = CShort(nBasicColors + 1)
        BasicColors(nBasicColors) = System.Drawing.Color.Blue
        nBasicColors = CShort(nBasicColors + 1)
        BasicColors(nBasicColors) = System.Drawing.Color.Lime
        nBasicColors = CShort(nBasicColors + 1)
        BasicColors(nBasicColors) = System.Drawing.Color.Cyan
        nBasicColors = CShort(nBasicColors + 1)
        BasicColors(nBasicColors) = System.Drawing.Color.Magenta
        nBasicColors = CShort(nBasicColors + 1)
        BasicColors(nBasicColors) = System.Drawing.Color.Yellow
        nBasicColors = CShort(nBasicColors + 1)
        BasicColors(nBasicColors) = System.Drawing.Color.White
        nBasicColors = CShort(nBasicColors + 1)
        BasicColors(nBasicColors) = System.Drawing.Color.Brown
    End Sub
    Public Function BasicColors_NextColor(ByVal c As System.Drawing.Color) As System.Drawing.Color
        Dim i As Short
        For i = 1 To nBasicColors
            If BasicColors(i) = c Then
                If i = nBasicColors Then
                    Return BasicColors(1)
                Else
                    Return BasicColors(i + 1)
                End If
            End If
        Next i
        Return System.Drawing.Color.Black
    End Function
    Public Function BasicColors_NextColor(ByVal c As Integer) As Integer
        Dim i As Short, o As Integer
        For i = 1 To nBasicColors
            o = System.Drawing.ColorTranslator.ToOle(BasicColors(i))
            If o = c Then
                If i = nBasicColors Then
                    Return System.Drawing.ColorTranslator.ToOle(BasicColors(1))
                Else
                    Return System.Drawing.ColorTranslator.ToOle(BasicColors(i + 1))
                End If
            End If
        Next i
        Return System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
    End Function
    Public Function BasicColors_PrevColor(ByVal c As System.Drawing.Color) As System.Drawing.Color
        Dim i As Short
        For i = 1 To nBasicColors
            If BasicColors(i) = c Then
                If i = 1 Then
                    Return BasicColors(nBasicColors)
                Else
                    Return BasicColors(i - 1)
                End If
            End If
        Next i
        Return System.Drawing.Color.Black
    End Function
    Public Function BasicColors_PrevColor(ByVal c As Integer) As Integer
        Dim i As Short, o As Integer
        For i = 1 To nBasicColors
            o = System.Drawing.ColorTranslator.ToOle(BasicColors(i))
            If o = c Then
                If i = 1 Then
                    Return System.Drawing.ColorTranslator.ToOle(BasicColors(nBasicColors))
                Else
                    Return System.Drawing.ColorTranslator.ToOle(BasicColors(i - 1))
                End If
            End If
        Next i
        Return System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
    End Function
    Private Sub init_CODEclimatic(ByVal hkey As String)
        Dim som As String
        Dim dan As AAP_SYSDEC_DAN
        Dim trouve As Boolean, i As Short
        Dim a() As e_EC1_NA, nbenr As Short
        ClimaticCode = e_GARBEROClimaticCode.FR
        EC1_NA = e_EC1_NA.FRANCE
        If GARBERO_Release > "" Then
            som = "" : dan = AAP_SYSDEC_DAN.FRANCE
            GetKeyValue(hkey, "SOFTWARE\Welvidex\GARBERO Platform\" & GARBERO_Release, "ClimaticCode", som)
            ClimaticCode = CInt(Val(som))
            If ClimaticCode = e_GARBEROClimaticCode.EC Then
                GetKeyValue(hkey, "SOFTWARE\Welvidex\GARBERO Platform\" & GARBERO_Release, "DANClimatic", som)
                If som = "" Then
                    EC1_NA = e_EC1_NA.FRANCE
                Else
                    dan = CInt(Val(som))
                    Select Case dan
                        Case AAP_SYSDEC_DAN.EUROPE : EC1_NA = e_EC1_NA.GENERAL
                        Case AAP_SYSDEC_DAN.FRANCE : EC1_NA = e_EC1_NA.FRANCE
                        Case AAP_SYSDEC_DAN.ROMANIA : EC1_NA = e_EC1_NA.ROMANIA
                        Case Else : EC1_NA = e_EC1_NA.FRANCE
                    End Select
                End If
            End If
        End If
        'Vrification que l'annexe choisie est comprise dans la liste
        ReDim a(100)
        EC1_ListLocalization(nbenr, a)
        trouve = False
        For i = 0 To nbenr - 1
            If a(i) = EC1_NA Then
                trouve = True
                Exit For
            End If
        Next i
        If Not trouve Then
            MsgBox("L'annexe nationale n°" & CStr(EC1_NA) & " de l'eurocode1 n'est pas supporté par MELODY")
            EC1_NA = e_EC1_NA.FRANCE
        End If
    End Sub
    Private Sub init_CODEconcrete(ByVal hKey As String)
        Dim som As String
        ConcreteCode = e_GARBEROConcreteCode.FR
        If GARBERO_Release > "" Then
            som = ""
            GetKeyValue(hKey, "SOFTWARE\Welvidex\GARBERO Platform\" & GARBERO_Release, "ConcreteCode", som)
            ConcreteCode = CType(Val(som), e_GARBEROConcreteCode)
            Select Case ConcreteCode
                Case e_GARBEROConcreteCode.FR, e_GARBEROConcreteCode.EC
                Case Else : ConcreteCode = e_GARBEROConcreteCode.FR
            End Select
        End If
    End Sub
    Private Sub init_CODEsteel(ByVal hKey As String)
        Dim som As String, dan As AAP_SYSDEC_DAN, trouve As Boolean
        Dim a() As FTEngineEC3eclaration.EC3_LOCALIZATION, nbenr As Short, i As Short
        SteelCode = e_GARBEROSteelCode.FR : EC3_NA = FTEngineEC3eclaration.EC3_LOCALIZATION.ec3_france
        If GARBERO_Release > "" Then
            som = "" : dan = AAP_SYSDEC_DAN.FRANCE
            GetKeyValue(hKey, "SOFTWARE\Welvidex\GARBERO Platform\" & GARBERO_Release, "SteelCode", som)
            SteelCode = CType(Val(som), e_GARBEROSteelCode)
            Select Case SteelCode
                Case e_GARBEROSteelCode.FR, e_GARBEROSteelCode.EC
                Case Else : SteelCode = e_GARBEROSteelCode.EC
            End Select
            GetKeyValue(hKey, "SOFTWARE\Welvidex\GARBERO Platform\" & GARBERO_Release, "DANmetal", som)
            dan = CInt(Val(som))
            Select Case dan
                Case AAP_SYSDEC_DAN.EUROPE : EC3_NA = FTEngineEC3eclaration.EC3_LOCALIZATION.ec3_general
                Case AAP_SYSDEC_DAN.FRANCE : EC3_NA = FTEngineEC3eclaration.EC3_LOCALIZATION.ec3_france
                Case AAP_SYSDEC_DAN.ROMANIA : EC3_NA = FTEngineEC3eclaration.EC3_LOCALIZATION.ec3_romania
                Case Else : EC3_NA = FTEngineEC3eclaration.EC3_LOCALIZATION.ec3_france
            End Select
        End If
        'Vrification que l'annexe choisie est comprise dans la liste
        trouve = False
        ReDim a(100)
        EC3_ListLocalization(nbenr, a)
        For i = 0 To nbenr - 1
            If a(i) = EC3_NA Then
                trouve = True
                Exit For
            End If
        Next i
        If Not trouve Then
            MsgBox("L'annexe nationale n°" & CStr(EC3_NA) & " de l'eurocode3 n'est pas supporté par MELODY")
            EC3_NA = FTEngineEC3eclaration.EC3_LOCALIZATION.ec3_france
        End If
    End Sub
    Private Sub init_CODEsismical(ByVal hKey As String)
        Dim som As String, dan As AAP_SYSDEC_DAN, trouve As Boolean
        Dim a() As e_EC8_NA, nbLoc As Short, i As Short
        EC8_NA = e_EC8_NA.FRANCE
        If GARBERO_Release > "" Then
            som = "" : dan = AAP_SYSDEC_DAN.FRANCE
            GetKeyValue(hKey, "SOFTWARE\Welvidex\GARBERO Platform\" & GARBERO_Release, "SeismicCode", som)
            Select Case Val(som)
                Case 35 : SeismCode = e_SeismCode.EC
                Case 33 : SeismCode = e_SeismCode.PS92_2011
            End Select
            If SeismCode = e_SeismCode.EC Then
                GetKeyValue(hKey, "SOFTWARE\Welvidex\GARBERO Platform\" & GARBERO_Release, "DANSeismic", som)
                dan = CInt(Val(som))
                Select Case dan
                    Case AAP_SYSDEC_DAN.EUROPE : EC8_NA = e_EC8_NA.GENERAL
                    Case AAP_SYSDEC_DAN.FRANCE : EC8_NA = e_EC8_NA.FRANCE
                    Case Else : EC8_NA = e_EC8_NA.FRANCE
                End Select
            End If
        End If
        'Vrification que l'annexe choisie est comprise dans la liste
        trouve = False
        ReDim a(100)
        EC8_ListLocalization(nbLoc, a)
        For i = 0 To nbLoc - 1
            If a(i) = EC8_NA Then
                trouve = True
                Exit For
            End If
        Next i
        If Not trouve Then
            MsgBox("L'annexe nationale n°" & CStr(EC8_NA) & " de l'eurocode8 n'est pas supporté par MELODY")
            EC8_NA = e_EC8_NA.FRANCE
        End If
    End Sub
End Module
'Dossier de travail %Dtrv (Local ou prestation)
'  Note.Rac(Caractre usuel appareil) ou C....?(Concept)ou Projet.Rac(Projet)
'    Fichiers de Dossier de Travail ou Synthse
'Dossier d'appareil %Dapp (Local ou prestation)
'  Caractre usuel appareil
'    Fichiers de paramtre : mot-clef=relation
'      Dossier de projet %Pdat (Local ou prestation)
'      Dossier de ressources %DRr (Local ou prestation)
'         Fichiers de ressources centralises : mot-clef=index et relations en liste
'Dossier d'HISTORIC=Prestation de Servitude %PsN (Local ou labo)
' - HISTORIC=Fichier des sauvegardes locales ou des envois de donnes clients
' - Dir... Fichiers graphiques
' - *.* Fichier globalement sauvegard ou retourn par le client
