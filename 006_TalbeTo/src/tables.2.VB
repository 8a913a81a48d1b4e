Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports TalbeTo.COMMUN
Imports TalbeTo.CONSTANT
Partial Module tables
    '------Utilisation---------------
    ' dimensionnement :

    ' ajout colonne


    ' gestion fichier

    Public Sub Table_TrouveDecNomCol(ByRef Xnomprop As String, ByRef trouve As Boolean, ByRef col As t_Column_table)
        ' = NomChamp[]Indice=Titre[nomColE]ColE=FormT
        Const pgname = "Table_TrouveDecNomCol"
        Dim Ib As Short
        Dim cour As String
        Dim i As Short
        Dim xn As Short, j As Short, nligne As Short
        Dim indice As Short, yn As Short, xk As Short, Indent As String = ""
        Dim xligne As String
        Dim tabmat(100, 10) As String
        Dim ncol(10) As Short
        Dim cible As String
        Dim xligneDec(100) As String
        Dim ligneDec(100) As String
        Dim xkk As Short

        nligne = 1
        ligneDec(1) = ""

        trouve = TrouveBlocTable(Ib, "TABLE_NOMCOL", False)

        indice = InStr(Xnomprop, "[")
        If indice = 0 Then
            cible = Xnomprop
        Else
            xkk = InStr(indice + 1, Xnomprop, "]")
            cible = Left(Xnomprop, indice) & Mid(Xnomprop, xkk)
            indice = VB.Val(Mid(Xnomprop, indice + 1))
        End If

        If trouve = True Then
            trouve = False

            ' ligne logique en cours assemblee jusqu'a trouver "<>"

            Dim DimLDec As Short
            Dim xligneColE(10) As String
            Dim DimCDec As Short

            While EOF(Ib) = False
                cour = LineInput(Ib)
                cour = UCase(NoBlanc(cour))

                If cour = "" Then Exit While

                If StrLeft(cour, "_ ", False) Then
                    ' on ajoute si commence par " _ "
                    Indent = " " & Trim(Mid(cour, 2))

                ElseIf cour = ". " Then

                ElseIf StrLeft(cour, "<>", False) Then
                    ' fin de transcri de depart
                    ' fin de bloc
                    nligne = 1
                    ligneDec(1) = ""

                ElseIf StrLeft(cour, "<", False) Then

                    ' on revoit que si commence par <

                    ' supprime les espaces
                    remplace(cour, " ", "", -1)
                    xligne = Mid(cour, 2, Len(cour) - 2)

                    remplace(xligne, "><", "#", -1)

                    DecompString(xligne, "#", 100, xligneDec, DimLDec, False)
                    For xn = 1 To DimLDec
                        xligne = (Mid(xligneDec(xn), 1))
                        DecompString(xligne, "|", 10, xligneColE, ncol(xn), False)
                        For i = 1 To ncol(xn)
                            tabmat(xn, i) = xligneColE(i)
                        Next i
                    Next xn
                    ' maj
                    nligne = 0
                    xn = 1
                    For j = 1 To ncol(xn)
                        xligneDec(j) = tabmat(xn, j)
                    Next j
                    nligne = ncol(xn)
                    For xn = 2 To DimLDec
                        xk = 0
                        For j = 1 To ncol(xn) - 1
                            For i = 1 To nligne
                                xk = xk + 1
                                xligneDec(nligne + xk) = xligneDec(i)
                            Next i
                        Next j

                        yn = 0

                        For j = 1 To ncol(xn)
                            For i = 1 To nligne
                                yn = yn + 1
                                xligneDec(yn) = xligneDec(yn) & tabmat(xn, j)
                            Next i
                        Next j

                        nligne = nligne + xk
                    Next xn

                    ' max
                    If nligne > 100 Then
                        nligne = 100
                    End If

                    For xn = 1 To nligne
                        ligneDec(xn) = xligneDec(xn)
                    Next xn
                    If nligne = 0 Then
                        nligne = 1
                        ligneDec(1) = ""
                    End If

                Else
                    trouve = False

                    For xk = 1 To nligne
                        If StrLeft(ligneDec(xk) & cour, UCase(cible), False) Then

                            trouve = True
                            Exit For
                        End If
                    Next xk

                    If trouve Then
                        col = New t_Column_table
                        ' trouve ligne => on decompose
                        DecompString(cour, " ", 30, xligneDec, DimCDec, False)
                        If DimCDec = 1 Then
                            DecompString(cour & Indent, " ", 30, xligneDec, DimCDec, False)
                        End If

                        With col
                            .Name = UCase(cible)
                            Select Case UCase(xligneDec(2))
                                Case "DIM" : .datatype = e_datatype._dim
                                Case "DIM2" : .datatype = e_datatype._dim2
                                Case "DIM3" : .datatype = e_datatype._dim3
                                Case "DIM4" : .datatype = e_datatype._dim4
                                Case "DEPL" : .datatype = e_datatype._depl
                                Case "DIST" : .datatype = e_datatype._distance
                                Case "PRSS" : .datatype = e_datatype._contrainte
                                Case "EFF" : .datatype = e_datatype._effort
                                Case "MOM" : .datatype = e_datatype._moment
                                Case "VOL" : .datatype = e_datatype._volume

                                Case "INT", "I", "E", "ENTIER" : .datatype = e_datatype._integer
                                Case "SNG", "DBL", "S", "R", "REEL" : .datatype = e_datatype._single
                                Case "TXT", "STR", "T", "TEXT", "TEXTE", "STRING", "S" : .datatype = e_datatype._text
                                Case "BLN", "BOOLEEN", "BOOLEAN" : .datatype = e_datatype._boolean
                                Case "ENU", "ENUM" : .datatype = e_datatype._enum
                                Case Else : .datatype = e_datatype._unknown
                            End Select
                            Select Case UCase(xligneDec(3))
                                Case "RIGHT", "DROIT", "DROITE", "R", "D", VB6.Format(e_alignt_horiz.right) : .alignment = e_alignt_horiz.right
                                Case "LEFT", "GAUCHE", "L", "G", VB6.Format(e_alignt_horiz.left) : .alignment = e_alignt_horiz.left
                                Case "CENTER", "CENTRE", "MIDDLE", "C", "M", VB6.Format(e_alignt_horiz.center) : .alignment = e_alignt_horiz.center
                            End Select

                            .Forma = xligneDec(4)

                            .length = xligneDec(5)

                            .Title = IIf(xligneDec(6) = "_", "", xligneDec(6))

                            If indice > 0 Then
                                remplace(.Title, "[]", indice, -1)
                                remplace(.Name, "[]", indice, -1)
                            End If

                            .coef = VB.Val(xligneDec(7))
                            If .coef = 0 Then .coef = 1
                            .Width = VB.Val(xligneDec(8))
                            For i = 9 To DimCDec
                                Select Case UCase(xligneDec(i))
                                    Case "MAX" : .max = True
                                    Case "MIN" : .Min = True
                                    Case "MINNONNUL" : .MinNonNul = True
                                    Case "SOM" : .Som = True
                                    Case "MAXABS" : .MaxAbs = True
                                    Case "NBR" : .Nbr = True
                                    Case "NBRNUL" : .NbrNul = True
                                    Case "NBRTXT" : .NbrTxt = True
                                    Case "NBRNONNUL" : .NbrNonNul = True
                                    Case "NUMMAX" : .NumMax = True
                                    Case "NUMMIN" : .NumMin = True
                                    Case "NUMMINNONNUL" : .NumMinNonNul = True
                                    Case "NUMMAXABS" : .NumMaxAbs = True

                                End Select
                            Next i
                        End With

                        Exit While
                    End If
                End If
            End While

            FileClose(Ib)
        End If

    End Sub

    Public Sub Tab_RemplaceCol(ByRef tb As t_Column_table, ByVal nomprop As String)
        Const pgname = "Tab_RemplaceCol"
        Dim bidon As Boolean, NomProp2 As String
        Dim tb2 As t_Column_table
        Dim i As Short

        tb2 = New t_Column_table

        ' table specif au projet

        i = InStr(nomprop, "=")
        If i <> 0 Then NomProp2 = Left(nomprop, i - 1) Else NomProp2 = nomprop

        Table_TrouveDecNomCol(NomProp2, bidon, tb2)
        If bidon = True Then
            tb = tb2
            tb.Name = nomprop
        End If

    End Sub

    Public Sub Tab_AjCol(ByRef nbtb As Short, ByRef tb() As t_Column_table, ByVal nomprop As String)
        Const pgname = "Tab_AjCol"
        Const tb_MaxCol = 30
        Dim bidon As Boolean, NomProp2 As String, i As Short

        Dim tb2 As t_Column_table
        tb2 = New t_Column_table

        If nbtb = tb_MaxCol Then Exit Sub

        ' table specif au projet

        i = InStr(nomprop, "=")
        If i <> 0 Then NomProp2 = Left(nomprop, i - 1) Else NomProp2 = nomprop

        Table_TrouveDecNomCol(NomProp2, bidon, tb2)
        If bidon = True Then
            nbtb = nbtb + 1
            tb(nbtb) = tb2
            tb(nbtb).Name = nomprop
        End If

    End Sub

    '------------------------------------------------------------------
    ' Name:	Initialise l'affichage d'un tableau
    '
    '------------------------------------------------------------------
    Public Sub Tab_IniAff(ByRef lvw As System.Windows.Forms.ListView)
        '--------------------
        ' csts
        Const PgName = "Tab_IniAff"
        '--------------------
        ' Var locales
        Dim i As Short, tit As String, align As e_alignt_horiz, wid As Short
        Dim ha As System.Windows.Forms.HorizontalAlignment
        '---------------------------------------

        Call Tab_Ini_Opt(lvw)

        With lvw
            .Columns.Clear()
            .View = System.Windows.Forms.View.Details
            .Refresh()

            .Alignment = System.Windows.Forms.ListViewAlignment.Default
            .HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Clickable
            For i = 1 To NbTab
                With TabTab(i)
                    wid = .Width
                    If .masquer Then wid = 0
                    align = .alignment
                    If i = 1 Then align = e_alignt_horiz.left
                    tit = Trim(.Title)
                    If tit = "" Then
                        tit = Trim(.Name)
                    End If
                End With

                If align = e_alignt_horiz.left Then ha = System.Windows.Forms.HorizontalAlignment.Left
                If align = e_alignt_horiz.right Then ha = System.Windows.Forms.HorizontalAlignment.Right
                If align = e_alignt_horiz.center Then ha = System.Windows.Forms.HorizontalAlignment.Center

                ' ajoute un en tete de colonne
                .Columns.Insert(i - 1, tit, CInt(VB6.TwipsToPixelsX(wid)), ha)
            Next i
        End With
    End Sub

    Public Sub tab_width(ByRef lvw As ListView)
        Const pgname = "tab_width"
        Dim Col As Short
        Dim wCol As ListView.ColumnHeaderCollection
        wCol = lvw.Columns
        For Col = 1 To NbTab
            If Col <= wCol.Count Then
                TabTab(Col).Width = VB6.PixelsToTwipsX(wCol.Item(Col - 1).Width)
            End If
        Next Col
    End Sub

    Public Sub table_enreg_sous(ByRef lvw As ListView, Optional ByRef NomFicTab As String = "")
        Const pgname = "table_enreg_sous"
        tab_width(lvw)
        Dim Nomfic As String
        Nomfic = table_ini_diaTab(e_Mode_CMDialog.ShowSave)
        If Nomfic > "" Then
            Call tab_Save(Nomfic, NbTab, TabTab, False)
            NomFicTab = Nomfic
            Table_SaveDer(Nomfic)
            If MnuDer_FicTab Then
                saveder(Nomfic)
            End If
        End If

    End Sub

    Public Sub table_ouvrir_der(ByRef IndeX As Short)

        Const pgname = "table_ouvrir_der"
        Dim NomFic As String

        NomFic = ListTabDer(IndeX)

        Call tab_load(NomFic, NbTab, TabTab)
        ML_retour = -1
        If MnuDer_FicTab Then
            saveder(NomFic)
        End If

    End Sub

    Public Sub TABLE_ouvrir()
        Const pgname = "TABLE_ouvrir"

        Dim NomFic As String

        NomFic = table_ini_diaTab(e_Mode_CMDialog.ShowOpen)
        ML_retour = 0
        If NomFic > "" Then
            Call tab_load(NomFic, NbTab, TabTab)
            ML_retour = -1

            Table_SaveDer(NomFic)
            If MnuDer_FicTab Then
                saveder(NomFic)
            End If

        End If


    End Sub

    Function table_ini_diaTab(Optional ByRef ModeShow As e_Mode_CMDialog = e_Mode_CMDialog.ShowOpen) As String
        '===================================================
        Dim titre, masque As String
        '-------------------------------------
        ' titre
        titre = "#-710#/" & IIf(ModeShow = e_Mode_CMDialog.ShowOpen, "#-497#", "Sauver")


        masque = "#-711# " & MsgNum(Table_Objet, False) & "|*." & table_ext
        table_ini_diaTab = Init_CMdia(4112, masque, table_ext, dSTANDARD, titre, ModeShow)
    End Function

End Module
