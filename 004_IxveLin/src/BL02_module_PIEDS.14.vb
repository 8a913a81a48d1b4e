' Reads and writes the keyword-per-line note file holding the options for bases and head plates,
' and prints the table of maximum support efforts. BL02_NoteSave writes one "KEYWORD value" line
' per option, and BL02_NoteLoad reads lines in the same form. The loader dispatches on the
' keyword, so the order of lines in the file does not matter. BL02_Ed_EffMax reads pied.MaxEff and
' pied.MaxNfo and writes either an RTF table or fixed-format text to Nued, depending on
' RTF_module.uRTF.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module BL02_module_PIEDS

    'RES OPTIONS : Piedroits-Têtes d'assiette
    '---------------------------------------

#Region "SAUV/RESTIT NOTE INTRO"

    Public Sub BL02_NoteLoad(ByRef f As String)

        Dim ligne, motcle As String, i, j As Short
        Dim nval As Short, valeurs() As Single
        Dim lexval() As String
        Dim nuchap As Short
        Dim t0, t As Single
        Dim nuf, ret, deci As Short

        ' Each line is split into at most 30 space-separated tokens; lexval(1) is the keyword and
        ' valeurs(k) is the numeric value of token k, filled from index 1 to nval.
        ReDim lexval(30), valeurs(30)
        nuf = FreeFile()
        FileOpen(nuf, f, OpenMode.Input)
        While Not EOF(nuf)
            ligne = LineInput(nuf)
            ligne = Trim(ligne)
            i = InStr(ligne, " ")
            If i Then
                motcle = Trim(Mid(ligne, i))
            Else
                motcle = ""
            End If
            DecompString(ligne, " ", 30, lexval, nval, False)
            For i = 1 To nval
                valeurs(i) = Val(lexval(i))
            Next

            ' The option value is always the second token, so "RES_SOUD 1" sets ED02_ResSoud to 1.
            t0 = valeurs(2)

            Select Case lexval(1)

                Case "RES_SOUD" : ED02_ResSoud = t0
                Case "RES_TIGE" : ED02_TigeAdd80 = t0

                Case "RES_POT.ART_AME.TRAC" : ED02_PotoArt_AmeTraction = t0
                Case "RES_POT.ART_PLA.TRAC" : ED02_PotoArt_PlaTraction = t0

                Case Else

                    ' Keywords this module does not own are passed on by prefix: "EDCMN_" goes to
                    ' the common loader and "ED." goes to the join-options loader with the
                    ' I-section base type. Any other keyword is ignored.
                    If wStrLeft(lexval(1), "EDCMN_") Then
                        RTF_module.Note_Load_CMN(lexval, valeurs)
                    ElseIf wStrLeft(lexval(1), "ED.") Then
                        BOLERO1.Note_Load_ATTOPT(lexval, valeurs, e_JType.Base_Isection)
                    End If

            End Select

        End While
        FileClose(nuf)

    End Sub

    Public Sub BL02_NoteSave(ByRef f As String)

        Dim nuf As Short

        nuf = FreeFile()
        FileOpen(nuf, f, OpenMode.Output)

        ' These keywords must match the Case labels in BL02_NoteLoad for a saved note to load
        ' back.
        PrintLine(nuf, "RES_TIGE " & ED02_TigeAdd80)
        PrintLine(nuf, "RES_SOUD " & ED02_ResSoud)
        PrintLine(nuf, "RES_POT.ART_AME.TRAC " & ED02_PotoArt_AmeTraction)
        PrintLine(nuf, "RES_POT.ART_PLA.TRAC " & ED02_PotoArt_PlaTraction)

        ' The join type passed here matches the one BL02_NoteLoad uses for "ED." lines.
        AttOptED_SaveNote(nuf, e_JType.Base_Isection)

        ' Page-setup data is appended only when EdSavMisePage is set.
        If EdSavMisePage Then
            SaveMisePage(nuf)
        End If

        FileClose(nuf)

    End Sub

#End Region

#Region "AFF EFFORT Max"    'BOL

    Private Sub BL02_Ed_EffMax(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)

        Dim ok_Rx, ok_Ry, ok_Mz, init, negligeable As Boolean
        Dim col_nu, col_type, col_cas, col_calc, col_gr, col_Rx, col_Ry, col_Mz As Short
        Dim ligne As String = ""

        'pour éviter le cadre vide on commence par examiner les col utiles
        For i As Integer = 1 To pied.MaxNb

            If Math.Abs(pied.MaxEff(i, 1)) > 0.0001 Then ok_Ry = True 'attention appuis élastiques
            If Math.Abs(pied.MaxEff(i, 2)) > 0.0001 Then ok_Rx = True 'attention appuis élastiques 
            If Math.Abs(pied.MaxEff(i, 3)) > 0.0001 Then ok_Mz = True
        Next

        For i As Integer = 1 To pied.MaxNb

            ' The header is built on the first row only, so nothing at all is printed when
            ' pied.MaxNb is 0. The same init flag decides whether the table is closed at the end.
            If Not init Then
                init = True

                If RTF_module.uRTF Then

                    RTF_module.RTFtab_Raz()

                    If BOLERO1.EffMax_nuMAX Then
                        RTF_module.RTFtab_inicol_num(col_nu, "max", 1.2, "C")
                    End If

                    If BOLERO1.nbAtt > 1 Then
                        RTF_module.RTFtab_inicol_num(col_type, "pied", 1.5, "C")
                        RTF_module.RTFtab_inicol_num(col_gr, "grp", 1.2, "C")
                    End If

                    If ok_Rx Then RTF_module.RTFtab_inicol_EFP(col_Rx, "Rx", -1.8)
                    If ok_Ry Then RTF_module.RTFtab_inicol_EFP(col_Ry, "Ry", -1.8)
                    If ok_Mz Then RTF_module.RTFtab_inicol_MOM(col_Mz, "Mz", -1.8)

                    ' The "Types de maximum" column is added only when there is more than one
                    ' maximum.
                    If BOLERO1.EffMax_NomMax And pied.MaxNb > 1 Then
                        RTF_module.RTFtab_inicol(col_calc, "Types de maximum", 2.5, "", "", 1.0, "G", 5)
                    End If

                    If BOLERO1.EffMax_LibCmb Then
                        RTF_module.RTFtab_inicol(col_cas, "Détails combinaisons", 8.5, "", "", 1.0, "G", 5)
                    End If

                    RTF_module.RTFtab_Start(rtf, "", True, True, Ed_Unit <> 0)

                Else

                    PrintLine(Nued, "max pied bar    Rx      Ry      Mz   Combinaison")
                    PrintLine(Nued, "                ton     ton    m.ton Types de maximum")
                    ' This is the mask that PuSin fills from V(1) to V(6): the maximum number, the
                    ' support, the bar, then Rx, Ry and Mz with three decimals.
                    ligne = "###  ### ### ##0.000 ##0.000 ##0.000 "

                End If

            End If

            If RTF_module.uRTF Then

                If col_nu Then
                    RTF_module.RTFtab_val(col_nu, i)
                End If

                With pied.MaxNfo(i)

                    If col_type > 0 Then
                        RTF_module.RTFtab_val(col_type, .nuatt)
                    End If

                    If col_gr > 0 Then
                        ' A group number is written only when the first bar of that support has a
                        ' positive GRP.
                        If BOLERO1.ATT_info(.nuatt).bar(1).GRP > 0 Then RTF_module.RTFtab_val(col_gr, BOLERO1.ATT_info(.nuatt).bar(1).GRP)
                    End If


                End With

                RTF_module.RTFtab_val(col_Ry, pied.MaxEff(i, 1))
                RTF_module.RTFtab_val(col_Rx, pied.MaxEff(i, 2))
                RTF_module.RTFtab_val(col_Mz, pied.MaxEff(i, 3))
                If col_calc > 0 Then
                    RTF_module.RTFtab_text(col_calc) = pied.MaxNfo(i).nom
                End If
                If col_cas > 0 Then
                    RTF_module.RTFtab_text(col_cas) = CasMax_Libellé(pied.MaxNfo(i).nucmb)
                End If
                RTF_module.RTFtab_WriteLine(rtf)

            Else

                V(1) = i
                V(2) = pied.MaxNfo(i).nuatt
                V(3) = pied.MaxNfo(i).nubar
                ' In text mode Rx is placed before Ry, which follows the printed header rather
                ' than the index order of MaxEff.
                V(4) = pied.MaxEff(i, 2)
                V(5) = pied.MaxEff(i, 1)
                V(6) = pied.MaxEff(i, 3)
                PuSin(ligne, False)
                PrintLine(Nued, CasMax_Libellé(pied.MaxNfo(i).nucmb))
                ' The name of the maximum type is printed under the row, indented by the width of
                ' the mask.
                PrintLine(Nued, Space(Len(ligne)) & pied.MaxNfo(i).nom)

            End If

        Next

        ' The RTF table is closed with RTFtab_end, and the text listing is ended with stl().
        If init Then
            If RTF_module.uRTF Then
                RTFtab_end(rtf, True)
            Else
                stl()
            End If
        End If

    End Sub

#End Region

End Module
