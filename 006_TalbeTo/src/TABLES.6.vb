' Accumulates per-column statistics for a table and handles the table window's closing, caption
' and selection or display commands. ValBasCol is called once per element value, and each
' accumulator holds gVALINVAL until its first valid value replaces it. Each statistic is updated
' only when its flag in TabTab is set, and an element number is kept beside each extreme.
' Table_CmdCmn routes command strings to selection and masking helpers on the cmn array, then
' redraws through Aff_TabXXX. Table_Quitter saves column widths and definitions only while
' table_open is set, then clears it.
Option Strict Off
Option Explicit On

Partial Module tables

    ' **********************************************************************
    '/* 30/12/94 */
    Public Sub ValBasCol(ByRef nucol As Short, ByRef v As Single, ByVal nuelt As Integer, ByRef t As String)

        ' An invalid value updates nothing, not even the text count, whatever t holds.
        If v = gVALINVAL Then Exit Sub

        '/  max
        If TabTab(nucol).max Or TabTab(nucol).NumMax Then
            ' The extreme is tracked when either the value or its element number is requested. A
            ' strict comparison keeps the first element on ties: values 3, 5, 5 at elements 1, 2,
            ' 3 give max 5 at element 2.
            If TabMax(nucol) = gVALINVAL Then
                TabMax(nucol) = v
                TabNumMax(nucol) = nuelt
            ElseIf v > TabMax(nucol) Then
                TabMax(nucol) = v
                TabNumMax(nucol) = nuelt
            End If
        End If

        '/   minimum
        If TabTab(nucol).Min Or TabTab(nucol).NumMin Then
            ' The same rule as the maximum applies: the first valid value replaces the marker, and
            ' later values replace it only when strictly smaller.
            If TabMin(nucol) = gVALINVAL Then
                TabMin(nucol) = v
                TabNumMin(nucol) = nuelt
            ElseIf v < TabMin(nucol) Then
                TabMin(nucol) = v
                TabNumMin(nucol) = nuelt
            End If
        End If

        '/    somme
        If TabTab(nucol).Som Then
            ' The first valid value replaces the marker instead of being added to it.
            If TabSom(nucol) = gVALINVAL Then
                TabSom(nucol) = v
            ElseIf v <> gVALINVAL Then
                TabSom(nucol) = TabSom(nucol) + v
            End If
        End If

        '/   minimum non nul
        If v <> 0.0# Then
            If (TabTab(nucol).MinNonNul Or TabTab(nucol).NumMinNonNul) Then
                If TabMinNonNul(nucol) = gVALINVAL Then
                    TabMinNonNul(nucol) = v
                    TabNumMinNonNul(nucol) = nuelt
                ElseIf v < TabMinNonNul(nucol) Then
                    TabMinNonNul(nucol) = v
                    TabNumMinNonNul(nucol) = nuelt
                End If
            End If
        End If

        '/   maximum en valeur absolue
        If TabTab(nucol).MaxAbs Or TabTab(nucol).NumMaxAbs Then
            If TabMaxAbs(nucol) = gVALINVAL Then
                TabMaxAbs(nucol) = v
                TabNumMaxAbs(nucol) = nuelt
            ElseIf Math.Abs(v) > Math.Abs(TabMaxAbs(nucol)) Then
                TabMaxAbs(nucol) = v
                TabNumMaxAbs(nucol) = nuelt
            End If
        End If

        '/   nbr d elt  ( le flag "nbr" active la demande de nombre d'elt )
        If TabTab(nucol).Nbr Then
            ' Every valid value is counted, zeros included, starting at 1 in place of the marker.
            If TabNbr(nucol) = gVALINVAL Then
                TabNbr(nucol) = 1
            Else
                TabNbr(nucol) = TabNbr(nucol) + 1
            End If
        End If

        '/   nbr d elt  nuls
        If TabTab(nucol).NbrNul And v = 0.0# Then
            If TabNbrNul(nucol) = gVALINVAL Then
                TabNbrNul(nucol) = 1
            Else
                TabNbrNul(nucol) = TabNbrNul(nucol) + 1
            End If
        End If

        '/   nbr d elt  non nuls
        If TabTab(nucol).NbrNonNul And v <> 0.0# Then
            If TabNbrNonNul(nucol) = gVALINVAL Then
                TabNbrNonNul(nucol) = 1
            Else
                TabNbrNonNul(nucol) = TabNbrNonNul(nucol) + 1
            End If
        End If

        '/   nbr d elt  non vide
        If TabTab(nucol).NbrTxt And Trim(t) > "" Then
            If TabNbrTxt(nucol) = gVALINVAL Then
                TabNbrTxt(nucol) = 1
            Else
                TabNbrTxt(nucol) = TabNbrTxt(nucol) + 1
            End If
        End If

    End Sub

    ' **********************************************************************
    '/* 29/12/94 */
    '/*   Procedure de fermeture de la macro-commande TABLE  */
    Public Sub Table_Quitter(ByRef lvw As Windows.Forms.ListView)   '/ui

        ' Column widths are captured from the list view before the definitions are saved, so the
        ' saved file holds the current layout.
        If table_open Then
            Call tab_width(lvw)
            Call tab_Save(Table_NomFicDef, NbTab, TabTab, True)

            ' Writes -1 under table_ext in the program's configuration.
            Call wcfgInt(prog_name, table_ext, -1)

        End If

        ' The flag is cleared in every case, so a second call saves nothing.
        table_open = False '/ui
    End Sub

    ' **********************************************************************
    '/*  07/02/95  */
    Public Sub Table_Caption(ByRef frm As Windows.Forms.Form)   '/ui

        Dim s, nomfic As String

        nomfic = ""

        ' The #-nnn# tokens stay in the string until MsgNum resolves the whole caption at the end.
        s = "#-710#" & "/" & MsgNum(Table_Objet, False)

        If Table_Titre > "" Then
            s = s & " """ & Table_Titre & """"
        End If

        If FTR_NomFic > "" Then
            ' nomfic receives one component of FTR_NomFic, shown in quotes with the filter's
            ' active or inactive state.
            Call DecompNomFic(FTR_NomFic, "", "", nomfic, "")
            s = s & (" #-697# """ & nomfic & """" & " " _
                  & IIf(Ftr_Actif, "activé", "désactivé"))
        End If

        frm.Text = MsgNum(s, False)

    End Sub



    ' ********************************************************************
    '/* 02/02/95  */
    '/*  Procedure de commande interne à la macro-commande TABLE  */
    Public Function Table_CmdCmn(ByRef frm As Windows.Forms.Form _
                               , ByRef cmd As String _
                               , ByRef nb As Short _
                               , ByRef cmn() As t_cmn _
                               ) As Boolean

        Dim i As Short

        ' The function returns True except in Case Else, which tells the caller whether the
        ' command was recognised.
        Table_CmdCmn = True

        ' **** traiter chaque commande ****
        Select Case cmd

            Case "REFRESH"

                Call Aff_TabXXX()

            Case "SELECTION_MINI"

                Call TabXXX_chk_selec(False, cmn, frm, nb) ' normalement ce tableau ne se trie pas
                Call Aff_TabXXX()

            Case "SELECTION_MAXI"

                Call TabXXX_chk_selec(True, cmn, frm, nb)  ' normalement ce tableau ne se trie pas
                Call Aff_TabXXX()

            Case "INVERSER"

                Call TabXXX_inverse_selec(cmn, frm, nb)
                Call Aff_TabXXX()

            Case "SELEC_AFFICHER"

                Call TabXXX_selec_AFF_masquer(cmn, frm, False)
                Call Aff_TabXXX()

            Case "SELEC_INVERSER_AFFICHAGE"

                Call TabXXX_selec_AFF_inverser(cmn, frm)
                Call Aff_TabXXX()

            Case "SELEC_MASQUER"

                Call TabXXX_selec_AFF_masquer(cmn, frm, True)
                Call Aff_TabXXX()

            Case "SELEC_ISOLER"

                Call TabXXX_selec_AFF_isoler(cmn, frm, True, False)
                Call Aff_TabXXX()

            Case "TOUT_DESELECTIONNER"

                Call XXX_selec_tout_flag(nb, cmn, False)
                Call Aff_TabXXX()

            Case "TOUT_SELECTIONNER"

                Call XXX_selec_tout_flag(nb, cmn, True)
                Call Aff_TabXXX()

            Case "SELEC_DESELECTIONNER"

                Call TabXXX_selec_sélectionner(cmn, frm, False)
                Call Aff_TabXXX()

            Case "SELEC_SELECTIONNER"

                Call TabXXX_selec_sélectionner(cmn, frm, True)
                Call Aff_TabXXX()

            Case "TOUT_INVERSER_AFFICHAGE"

                ' cmn is used from index 1 to nb, and entries whose exist is False keep their
                ' masked state.
                For i = 1 To nb
                    If cmn(i).exist Then cmn(i).masquer = Not (cmn(i).masquer)
                Next i

                Call Aff_TabXXX()

            Case "TOUT_MASQUER"

                For i = 1 To nb
                    If cmn(i).exist Then cmn(i).masquer = True
                Next i

                Call Aff_TabXXX()

            Case "TOUT_AFFICHER"

                For i = 1 To nb
                    If cmn(i).exist Then cmn(i).masquer = False
                Next i

                Call Aff_TabXXX()

            Case Else

                Table_CmdCmn = False

        End Select

    End Function
    '/* 01/02/13    2013-f03 change selectionner non à partir de la chk mais de la Selected pour éviter bug marron*/
    Public Sub TabXXX_selec_sélectionner(ByRef cmn() As t_cmn, ByRef frm As Object, ByRef sélection As Boolean)
        Dim i As Short, nuelt As Short
        With frm.ListView1
            ' Item indexes start at 0, hence i - 1. Each item's text holds its element number in
            ' cmn.
            For i = 1 To .Items.Count
                With .Items(i - 1)
                    nuelt = CShort(Val(.Text))
                    ' The row's Selected state is read rather than its check box. Text that Val
                    ' reads as 0 gives nuelt 0 and is skipped.
                    If .selected And nuelt > 0 Then

                        cmn(nuelt).Selec = sélection

                    End If
                End With

            Next
        End With
    End Sub


End Module
