' Links a form's ListView1 to arrays of t_cmn records. Each list row's text is read as an element
' number that indexes the array, and the row's selection state sets that record's Selec,
' selec_tmp, masquer or exist flag. Several routines act on every listed or existing element when
' no row is selected. Visibility and deletion changes end with redess, and deletions call autosav
' first and Ini_TabNoe afterwards. Smaller helpers reset the column table, save the form setup on
' unload, and turn the last mouse button into an edit or print command.
Option Strict Off
Option Explicit On
Partial Module tables

    ''' <summary>
    ''' Sets selec_tmp from the list rows. Rows whose number falls outside cmn's bounds are skipped.
    ''' A selected row with an existing element gets Selec, and every other in-range listed element
    ''' is set to False. For example, if rows 3, 5 and 7 are listed, only 5 is selected and Selec is
    ''' True, then cmn(5) becomes True and cmn(3) and cmn(7) become False. Unlisted elements are
    ''' left unchanged.
    ''' </summary>
    Public Sub TabXXX_chk_selecTMP(ByRef Selec As Boolean, ByRef cmn() As t_cmn, ByRef frm As Object, ByRef nbXXX As Short)
        Dim i, NB As Short
        Dim elt As Short
        With frm.ListView1
            NB = 0
            For i = 1 To .Items.Count
                ' Val returns 0 for text that does not start with a number, so such rows become
                ' index 0.
                elt = CShort(Val(.Items.Item(i - 1).Text))
                If LBound(cmn) <= elt And elt <= UBound(cmn) Then
                    If .Items.Item(i - 1).selected And CBool(cmn(elt).exist) Then
                        NB = NB + 1
                        cmn(elt).selec_tmp = Selec
                    Else
                        cmn(elt).selec_tmp = False
                    End If
                End If
            Next i
            ' When no existing element was selected, the flag is applied to every existing element
            ' instead of leaving them all False.
            If NB = 0 Then
                XXX_selecTMP_tout_flag(nbXXX, cmn, Selec)
            End If
        End With
    End Sub
    
    ''' <summary>
    ''' Works the same way as TabXXX_chk_selecTMP, but on the persistent Selec flag instead of
    ''' selec_tmp.
    ''' </summary>
    Public Sub TabXXX_chk_selec(ByRef Selec As Boolean, ByRef cmn() As t_cmn, ByRef frm As Object, ByRef nbXXX As Short)
        Dim i, NB As Short
        Dim elt As Short
        With frm.ListView1
            NB = 0
            For i = 1 To .Items.Count
                elt = CShort(Val(.Items.Item(i - 1).Text))
                If LBound(cmn) <= elt And elt <= UBound(cmn) Then
                    If .Items.Item(i - 1).selected And CBool(cmn(elt).exist) Then
                        NB = NB + 1
                        cmn(elt).Selec = Selec
                    Else
                        cmn(elt).Selec = False
                    End If
                End If
            Next i
            If NB = 0 Then
                XXX_selec_tout_flag(nbXXX, cmn, Selec)
            End If
        End With
    End Sub
    
    ''' <summary>
    ''' First clears Selec on elements 1 through nb, so afterwards exactly the selected rows with a
    ''' positive number are selected. The exist flag is not checked here.
    ''' </summary>
    Public Sub TabXXXselec_OBJselec(ByRef nb As Short, ByRef cmn() As t_cmn, ByRef frm As Object)
        Dim i, n As Short
        For i = 1 To CInt(nb)
            cmn(i).Selec = False
        Next i
        With frm.ListView1
            For i = 1 To .Items.Count
                n = CShort(Val(.Items.Item(i - 1).Text))
                If .Items.Item(i - 1).selected And n > 0 Then
                    cmn(n).Selec = True
                End If
            Next i
        End With
    End Sub
    
    ''' <summary>
    ''' Sets masquer on every selected row's element, then redraws. Rows with a number of 0 or less
    ''' are ignored.
    ''' </summary>
    Public Sub TabXXX_selec_AFF_masquer(ByRef cmn() As t_cmn, ByRef frm As Object, ByRef masquer As Boolean)
        Dim i, NumElt As Short
        With frm.ListView1
            For i = 1 To .Items.Count
                NumElt = CShort(Val(.Items.Item(i - 1).Text))
                If .Items.Item(i - 1).selected And NumElt > 0 Then
                    cmn(NumElt).masquer = masquer
                End If
            Next i
        End With
        redess()
    End Sub
    
    ''' <summary>
    ''' Makes the selected rows visible and hides every other listed row. Unlisted elements are not
    ''' touched. base0 also lets element 0 be changed, and bREDESS False lets a caller skip the
    ''' redraw, for example when it makes further changes first.
    ''' </summary>
    Public Sub TabXXX_selec_AFF_isoler(ByRef cmn() As t_cmn, ByRef frm As Object, Optional ByVal bREDESS As Boolean = True, Optional ByVal base0 As Boolean = False)
        Dim i, NumElt As Short
        With frm.ListView1
            For i = 1 To .Items.Count
                NumElt = CShort(Val(.Items.Item(i - 1).Text))
                If NumElt > 0 Or (base0 And NumElt = 0) Then
                    cmn(NumElt).masquer = Not .Items.Item(i - 1).selected
                End If
            Next i
        End With
        If bREDESS Then
            redess()
        End If
    End Sub
    
    ''' <summary>
    ''' Toggles masquer on the selected rows. If no row with a positive number is selected, it
    ''' toggles every listed row instead, then redraws.
    ''' </summary>
    Public Sub TabXXX_selec_AFF_inverser(ByRef cmn() As t_cmn, ByRef frm As Object)
        Dim i, NumElt, NB As Short
        With frm.ListView1
            For i = 1 To .Items.Count
                NumElt = CShort(Val(.Items.Item(i - 1).Text))
                If .Items.Item(i - 1).selected And NumElt > 0 Then
                    cmn(NumElt).masquer = Not cmn(NumElt).masquer
                    NB = NB + 1
                End If
            Next i
            If NB = 0 Then
                For i = 1 To .Items.Count
                    NumElt = CShort(Val(.Items.Item(i - 1).Text))
                    If NumElt > 0 Then
                        cmn(NumElt).masquer = Not cmn(NumElt).masquer
                    End If
                Next i
            End If
        End With
        redess()
    End Sub
    
    ''' <summary>
    ''' Toggles Selec the same way TabXXX_selec_AFF_inverser toggles masquer: the selected rows if
    ''' there are any, otherwise every listed row. It does not redraw.
    ''' </summary>
    Public Sub TabXXX_inverse_selec(ByRef cmn() As t_cmn, ByRef frm As Object, ByRef nbXXX As Short)
        Dim i, NumElt, NB As Short
        With frm.ListView1
            For i = 1 To .Items.Count
                NumElt = CShort(Val(.Items.Item(i - 1).Text))
                If .Items.Item(i - 1).selected And NumElt > 0 Then
                    cmn(NumElt).Selec = Not cmn(NumElt).Selec
                    NB = NB + 1
                End If
            Next i
            If NB = 0 Then
                For i = 1 To .Items.Count
                    NumElt = CShort(Val(.Items.Item(i - 1).Text))
                    If NumElt > 0 Then
                        cmn(NumElt).Selec = Not cmn(NumElt).Selec
                    End If
                Next i
            End If
        End With
    End Sub
    
    ''' <summary>
    ''' Deletes the elements of the selected rows after a count check and a Yes/No confirmation. It
    ''' returns True only when the deletion went ahead. redess runs on every path, including an
    ''' empty selection or a refusal.
    ''' </summary>
    Public Function TabXXX_supprimer(ByRef cmn() As t_cmn, ByRef frm As Object, ByRef nbXXX As Short, ByVal NomElt As String) As Boolean
        Dim i As Short
        Dim elt As Short
        Dim NB As Short
        Dim chaine As String
        NomElt = MsgNum(NomElt, False)
        NB = 0
        With frm.ListView1
            For i = 1 To .Items.Count
                elt = CShort(Val(.Items.Item(i - 1).Text))
                ' The first pass only counts the rows, so the prompt can state how many lines will
                ' go before anything changes.
                If .Items.Item(i - 1).selected And elt > 0 Then
                    NB = NB + 1
                End If
            Next i
            If NB = 0 Then
                MsgBox("Aucune ligne n'est sélectionnée")
                TabXXX_supprimer = False
            Else
                If NB = 1 Then
                    chaine = "la ligne sélectionnée"
                Else
                    chaine = "les " & NB & " lignes sélectionnées"
                End If
                If MsgBox("Voulez-vous supprimer " & chaine, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' The snapshot is taken before any exist flag is cleared, so it holds the
                    ' state from before the deletion.
                    autosav("Suppression de " & NB & " " & NomElt, "", "", "")
                    For i = 1 To .Items.Count
                        elt = CShort(Val(.Items.Item(i - 1).Text))
                        If .Items.Item(i - 1).selected And elt > 0 Then
                            ' Deletion only clears the flags. Array entries are kept, so element
                            ' numbers stay stable.
                            cmn(elt).exist = False
                            cmn(elt).Selec = False
                        End If
                    Next i
                    nbXXX = nbXXX
                    ' Shrinks nbXXX down to the highest element that still exists. For example,
                    ' with nbXXX = 10, elements 9 and 10 deleted and 8 existing, nbXXX ends at 8.
                    ' If every element was deleted, it ends at 0.
                    Do While nbXXX >= 1
                        If cmn(nbXXX).exist Then Exit Do
                        nbXXX = nbXXX - 1
                    Loop
                    Call Ini_TabNoe()
                    TabXXX_supprimer = True
                Else
                    TabXXX_supprimer = False
                End If
            End If
        End With
        redess()
    End Function
    
    ''' <summary>
    ''' Deletes using the Selec flags instead of the list, over elements 1 through nbXXX. Unlike
    ''' TabXXX_supprimer, it does not lower nbXXX.
    ''' </summary>
    Public Sub XXX_selec_supprimer(ByRef cmn() As t_cmn, ByRef nbXXX As Integer, ByRef NomElt As String)
        Dim reponse As Boolean
        Dim nsel, nssel, ideb As Short
        Dim i As Short
        nsel = 0
        For i = 1 To CShort(nbXXX)
            With cmn(i)
                If .exist And .Selec Then
                    nsel = nsel + 1
                    ' ideb keeps the last selected index. When nsel is 1 that is the only one,
                    ' which lets the message name it.
                    ideb = i
                End If
            End With
        Next i
        Select Case nsel
            Case 0
                Exit Sub
            Case 1
                reponse = MsgBox("Voulez-vous supprimer l'élément " & NomElt & " n° " & ideb, MsgBoxStyle.YesNo) = MsgBoxResult.Yes
            Case Is > 1
                reponse = MsgBox("Voulez-vous supprimer les " & nsel & " éléments sélectionnés " & NomElt, MsgBoxStyle.YesNo) = MsgBoxResult.Yes
        End Select
        If reponse Then
            autosav("Suppression de " & nsel & " " & NomElt, "", "", "")
            For i = 1 To CShort(nbXXX)
                With cmn(i)
                    If .exist And .Selec Then
                        .exist = False
                        .Selec = False
                        nssel = nssel + 1
                    End If
                End With
            Next i
            ' Rebuild and redraw happen only when at least one element was actually removed.
            If nssel > 0 Then
                Call Ini_TabNoe()
                Call redess()
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Counts the elements from 1 through nbXXX whose exist flag is set. It returns 0 when nbXXX is
    ''' 0 or less.
    ''' </summary>
    Public Function XXX_NbExist(ByRef nbXXX As Short, ByRef cmn() As t_cmn) As Short
        Dim i, NB As Short
        NB = 0
        For i = 1 To nbXXX
            With cmn(i)
                If .exist Then
                    NB = NB + 1
                End If
            End With
        Next i
        XXX_NbExist = NB
    End Function
    
    ''' <summary>
    ''' Applies one Selec value to every existing element and leaves deleted entries unchanged. The
    ''' TabXXX_chk_selec routines use it as their fallback when nothing is selected.
    ''' </summary>
    Public Sub XXX_selec_tout_flag(ByRef nbXXX As Short, ByRef cmn() As t_cmn, ByRef Selec As Boolean)
        Dim i As Short
        For i = 1 To nbXXX
            With cmn(i)
                If .exist Then
                    .Selec = Selec
                End If
            End With
        Next i
    End Sub
    
    ''' <summary>
    ''' Does the same as XXX_selec_tout_flag, but for selec_tmp.
    ''' </summary>
    Public Sub XXX_selecTMP_tout_flag(ByRef nbXXX As Short, ByRef cmn() As t_cmn, ByRef Selec As Boolean)
        Dim i As Short
        For i = 1 To nbXXX
            With cmn(i)
                If .exist Then
                    .selec_tmp = Selec
                End If
            End With
        Next i
    End Sub
    
    ''' <summary>
    ''' Marks the table window as closed and saves the form's setup through SetupFormSave.
    ''' </summary>
    Public Sub Table_Form_Unload(ByRef Cancel As Short, ByRef frm As System.Windows.Forms.Form)
        table_open = False
        Call SetupFormSave(frm, "")
    End Sub
    
    ''' <summary>
    ''' Resets the column table to one column, NUM_ELT, an integer of length 3. Assigning the empty
    ''' structure first clears any fields left over from earlier use of slot 1.
    ''' </summary>
    Public Sub Table_Nouveau()
        Dim ColonneVide As t_Column_table
        NbTab = 1
        TabTab(NbTab) = ColonneVide
        TabTab(NbTab).Name = "NUM_ELT"
        TabTab(NbTab).Title = "NUM_ELT"
        TabTab(NbTab).datatype = e_datatype._integer
        TabTab(NbTab).masquer = False
        TabTab(NbTab).length = 3
        TabTab(NbTab).Width = 1440
    End Sub
    
    ''' <summary>
    ''' Applies a selection command to the Selec array. If no row is selected, it acts on every
    ''' listed row with a positive number. Otherwise it acts only on the selected ones. NbSelec
    ''' returns the number of selected rows, and an unrecognized cmd changes nothing.
    ''' </summary>
    Public Sub Table_cmd_selec(ByRef lvw As ListView, ByRef cmd As String, Optional ByRef NbSelec As Short = Nothing)
        Dim i, j As Short
        NbSelec = 0
        With lvw
            For i = 1 To .Items.Count
                With .Items.Item(i - 1)
                    j = CShort(Val(.Text))
                    If .Selected Then NbSelec = NbSelec + 1
                End With
            Next i
            If NbSelec = 0 Then
                For i = 1 To .Items.Count
                    With .Items.Item(i - 1)
                        j = CShort(Val(.Text))
                        Select Case cmd
                            Case "SELECTION_MAXI"
                                If j > 0 Then Selec(j) = True
                            Case "SELECTION_MINI"
                                If j > 0 Then Selec(j) = 0
                            Case "INVERSER"
                                If j > 0 Then Selec(j) = Not Selec(j)
                        End Select
                    End With
                Next i
            Else
                For i = 1 To .Items.Count
                    With .Items.Item(i - 1)
                        j = CShort(Val(.Text))
                        If .Selected And j > 0 Then
                            Select Case cmd
                                Case "SELECTION_MAXI"
                                    Selec(j) = True
                                Case "SELECTION_MINI"
                                    Selec(j) = 0
                                Case "INVERSER"
                                    Selec(j) = Not Selec(j)
                            End Select
                        End If
                    End With
                Next i
            End If
        End With
    End Sub
    
    Public Function Table_kEDIT() As String
        Table_kEDIT = ""
        ' Left button edits, right button produces the PDF table, and the middle button or any
        ' other value returns an empty string.
        Select Case DerButtonMouse
            Case e_MouseButton.LEFT
                Table_kEDIT = "EDITER"
            Case e_MouseButton.MIDDLE
            Case e_MouseButton.RIGHT
                Table_kEDIT = "TAB.PDF"
        End Select
    End Function
    
    Public Function Table_kIMPR() As String
        Table_kIMPR = ""
        ' Left button prints landscape, right button prints portrait, and the middle button or any
        ' other value returns an empty string.
        Select Case DerButtonMouse
            Case e_MouseButton.LEFT
                Table_kIMPR = "IMPRIMER_LANDSCAPE"
            Case e_MouseButton.MIDDLE
            Case e_MouseButton.RIGHT
                Table_kIMPR = "IMPRIMER_PORTRAIT"
        End Select
    End Function
End Module
