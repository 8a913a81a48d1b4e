' Writes the bolt results section of the calculation report. EdResBou_sub prints one row per bolt
' with its dimension, admissible force, upper and lower reduction rates and the criterion that
' limits the bolt. The output is either an RTF table or fixed-format text lines, depending on
' uRTF. It then adds a closing sentence and, when flagged, a block on tall embeddings.
' EdResBou_Ni_sub builds an RTF table of each bolt's admissible force with the formulas behind it,
' split into inner and outer rows. Both routines follow the sequence RTFtab_Raz, column setup,
' RTFtab_Start, one RTFtab_WriteLine per bolt, then RTFtab_end.
Partial Module BL01_module
    ''' <summary>
    ''' When either EncGdHaut_sup or EncGdHaut_inf is True, EdResBou_sub appends the tall-embedding
    ''' block, and each flag also gates the printing of its own limit height.
    ''' </summary>
    Public EncGdHaut_sup As Boolean
    Public EncGdHaut_sup_hlim As Single
    Public EncGdHaut_inf As Boolean
    Public EncGdHaut_inf_hlim As Single
    ''' <summary>
    ''' EncGdHaut_h is rounded to whole millimetres when printed, while the limit heights below are
    ''' printed unrounded.
    ''' </summary>
    Public EncGdHaut_h As Single
    Public EncGdHaut_hlim_avec_BouExt As Single
    Public EncGdHaut_hlim_sans_BouExt As Single

    ''' <summary>
    '''effort axial dans les boulons
    ''' </summary>
    Private Sub EdResBou_sub(ByRef im As String, ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef w As String)
        ' i3 is the bolt index in the loop and is then reused to hold the message number passed to
        ' imag.
        Dim i3 As Short

        Call rtfSTL(rtf, 1)

        ' Both output modes must fill the same six columns for each bolt: name, dimension,
        ' admissible force, two reduction rates and the limiting criterion.
        If uRTF Then
            Call RTFtab_Raz()

            Call RTFtab_inicol(1, "#-613#", 2.5, "", "", 1, "G", 5)
            Call RTFtab_inicol_DIM(2, "Cote", 2)
            Call RTFtab_inicol_EFP(3, "EffAdm", 0)
            Call RTFtab_inicol_tx(4, "RéducSup", 2.5, 5)
            Call RTFtab_inicol_tx(5, "RéducInf", 2.5, 5)
            Call RTFtab_inicol(6, "Boulons limités par", 6, "", "", 1, "G", 5)

            Call RTFtab_Start(rtf, "", False, True, Ed_Unit <> 0, 0)
        Else
            'Sauter une ligne
            Call PrintLine(Nued, imag(72, False, False))
            ' im is returned to the caller by reference and serves as the line template that usin
            ' fills for each bolt.
            im = imag(73, False, False)
        End If

        For i3 = 1 To Nb

            ' The limit code is trimmed and upper-cased before matching, so "max " and "MAXI" both
            ' give the bolt-quality text; an unknown code leaves the column empty.
            w = BouC(i3).Lim

            Select Case UCase(RTrim(w))
                Case "MAXI", "MAX"
                    w = "Qualité Boulons"
                Case "EVH"
                    w = "Epaisseur platine et entraxes"
                Case "VH"
                    w = "Entraxes verticaux et horizontaux"
                Case "V"
                    w = "Entraxes verticaux"

                Case Else
                    w = ""
            End Select

            If uRTF Then
                RTFtab_text(1) = BouC(i3).nom

                Call RTFtab_val(2, d(i3, 1) / 1000, 0, False, e_ZeroMode.formated)
                Call RTFtab_val(3, nzz(i3) / 1000, 0, False, e_ZeroMode.formated)
                Call RTFtab_val(4, dnzz(i3, 1) * dnz2(i3, 1), 0, False, e_ZeroMode.formated)
                Call RTFtab_val(5, dnzz(i3, 2) * dnz2(i3, 2), 0, False, e_ZeroMode.formated)
                RTFtab_text(6) = w

                Call RTFtab_WriteLine(rtf, False, False, False, 0, False)

            Else

                ' s and v are shared buffers read by usin(im), and the indices must match the
                ' template fields.
                s(1) = BouC(i3).nom
                v(2) = d(i3, 1)
                v(3) = nzz(i3)
                v(4) = dnzz(i3, 1) * 100 * dnz2(i3, 1)
                v(5) = dnzz(i3, 2) * 100 * dnz2(i3, 2)

                s(6) = w

                Call PrintLine(Nued, usin(im))
            End If
        Next i3

        Call RTFtab_end(rtf, False)

        Call rtfSTL(rtf, 1)

        w = imag(74, False, False)

        ' The closing sentence is message 74 followed by 157 for the POTPOU embedding type;
        ' otherwise it is 75 when renx.sec.h is 0 and 76 when it is not.
        If typ_enc1 = e_typ_enc1.POTPOU Then
            i3 = 157
        Else
            If renx.sec.h = 0 Then
                i3 = 75
            Else
                i3 = 76
            End If
        End If

        w = Trim(w) & " " & Trim(imag(i3, False, False))

        Call rtfPRINT(rtf, w, True, False, False)

        If EncGdHaut_sup Or EncGdHaut_inf Then
            Call rtfSTL(rtf, 1)
            ' Bold is applied only in RTF mode, whereas the title itself goes through rtfPRINT in
            ' both modes.
            If uRTF Then rtf.SetBold(True)
            Call rtfPRINT(rtf, "encastrements de grande hauteur", True, False, False)
            If uRTF Then rtf.SetBold(False)

            Call rtfPRINT(rtf, "hauteur de l'encastrement=" & Math.Round(EncGdHaut_h, 0) & "mm", True, False, False)

            Call rtfPRINT(rtf, "hauteur limite sans boulons extérieurs=" & EncGdHaut_hlim_sans_BouExt & "mm", True, False, False)
            Call rtfPRINT(rtf, "hauteur limite avec boulons extérieurs=" & EncGdHaut_hlim_avec_BouExt & "mm", True, False, False)

            If EncGdHaut_inf Then
                Call rtfPRINT(rtf, "hauteur limite inférieure=" & EncGdHaut_inf_hlim & "mm", True, False, False)
            End If

            If EncGdHaut_sup Then
                Call rtfPRINT(rtf, "hauteur limite supérieure=" & EncGdHaut_sup_hlim & "mm", True, False, False)
            End If
        End If
    End Sub


    Private Sub EdResBou_Ni_sub(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef w As String)
        Dim s1, s2 As String
        Dim ni As Short
        Dim s As String
        Dim ni2, NiMax, NiTous As Short

        Call RTFtab_Raz()
        Call RTFtab_inicol(1, "#-613#", 2.5, "", "", 1, "G", 5)
        Call RTFtab_inicol_EFP(2, "EffAdm", 0)

        ' A formula mode of 0 disables a column, 1 shows formul1 text, 2 shows formul2 with its
        ' evaluated value, and 3 shows both. Two formula columns are 7 wide each, and a single one
        ' is 10 wide.
        If EdResBou_Ni_formulMAX > 0 Then
            If EdResBou_Ni_formulTout > 0 Then
                Call RTFtab_inicol(NiMax, "formule de EffAdm", 7, "", "", 1, "G", 5)
                Call RTFtab_inicol(NiTous, "autres formules", 7, "", "", 1, "G", 5)
            Else
                Call RTFtab_inicol(NiMax, "formules de EffAdm", 10, "", "", 1, "G", 5)
            End If
        Else
            If EdResBou_Ni_formulTout > 0 Then
                Call RTFtab_inicol(NiTous, "formules de EffAdm", 10, "", "", 1, "G", 5)
            End If
        End If
        Call RTFtab_Start(rtf, "", True, True, Ed_Unit <> 0, 0)

        For ni = 1 To Nb

            RTFtab_text(1) = BouC(ni).nom

            Call RTFtab_val(2, nzz(ni) / 1000, 0, False, e_ZeroMode.formated)

            If NiMax > 0 Then
                ' In mode 3, the tab prefix indents the formul2 and value lines under the formul1
                ' line.
                s = IIf(EdResBou_Ni_formulMAX = 3, vbTab, "")
                s1 = ""
                s2 = ""

                If EdResBou_Ni_formulMAX = 1 Or EdResBou_Ni_formulMAX = 3 Then
                    ' nuFormulMaxi indexes the inner-row formula that governs the admissible
                    ' force.
                    s1 = "=" & BouC(ni).formul1(BouC(ni).nuFormulMaxi)
                End If

                If EdResBou_Ni_formulMAX = 2 Or EdResBou_Ni_formulMAX = 3 Then
                    s2 = s & "=" & BouC(ni).formul2(BouC(ni).nuFormulMaxi)
                    If BouC(ni).nNi4 > 0 Then
                        ' "\par" breaks a line inside the RTF cell, and values are divided by 1000
                        ' as in the EffAdm column.
                        s2 = s2 & "\par " & s & "=" & Format_EFP(BouC(ni).NiEff(BouC(ni).nuFormulMaxi) / 1000, False, e_ZeroMode.formated)
                    End If

                End If

                w = ""
                ' The group header appears only when outer rows exist, so a bolt with a single
                ' group gets no heading.
                If BouC(ni).nNi4 > 0 Then w = "Files intérieures:\par "

                ' The separator is added only when both parts are non-empty; for example, mode 1
                ' yields s1 alone.
                w = w & s1 & IIf(s1 > "" And s2 > "", "\par ", "") & s2

                If BouC(ni).nNi4 > 0 Then
                    s1 = ""
                    s2 = ""

                    If EdResBou_Ni_formulMAX = 1 Or EdResBou_Ni_formulMAX = 3 Then
                        ' Outer rows use nuFormul4Maxi with formul41, formul42 and Ni4Eff. In
                        ' modes 2 and 3, the evaluated value is always appended.
                        s1 = s1 & "\par =" & BouC(ni).formul41(BouC(ni).nuFormul4Maxi)
                    End If
                    If EdResBou_Ni_formulMAX = 2 Or EdResBou_Ni_formulMAX = 3 Then
                        s2 = s2 & "\par " & s & "=" & BouC(ni).formul42(BouC(ni).nuFormul4Maxi)
                        s2 = s2 & "\par " & s & "=" & Format_EFP(BouC(ni).Ni4Eff(BouC(ni).nuFormul4Maxi) / 1000, False, e_ZeroMode.formated)
                    End If
                    w = w & "\par Files extérieures:"
                    w = w & s1 & s2
                End If
                RTFtab_text(NiMax) = w
            End If

            If NiTous > 0 Then
                s = IIf(EdResBou_Ni_formulTout = 3, vbTab, "")
                w = ""
                If BouC(ni).nNi4 > 0 Then w = "Files intérieures:"

                ' The loop runs from 0 to nNi inclusive, so nNi is the highest index. When the
                ' governing column is active, its formula is skipped so that it is not repeated.
                For ni2 = 0 To BouC(ni).nNi
                    s1 = "" : s2 = ""
                    If (EdResBou_Ni_formulMAX > 0 And ni2 <> BouC(ni).nuFormulMaxi) Or EdResBou_Ni_formulMAX = 0 Then
                        If EdResBou_Ni_formulTout = 1 Or EdResBou_Ni_formulTout = 3 Then
                            s1 = "=" & BouC(ni).formul1(ni2)
                        End If
                        If EdResBou_Ni_formulTout = 2 Or EdResBou_Ni_formulTout = 3 Then
                            s2 = s & "=" & BouC(ni).formul2(ni2) & "\par " & s & "=" & Format_EFP(BouC(ni).NiEff(ni2) / 1000, False, e_ZeroMode.formated)
                        End If
                        ' A break is added before each entry except the first, and also after the
                        ' inner header when there is one.
                        If w > "" Then w = w & "\par "
                        w = w & s1 & IIf(s1 > "" And s2 > "", "\par ", "") & s2
                    End If
                Next ni2

                If BouC(ni).nNi4 > 0 Then
                    w = w & "\par Files extérieures:"
                    For ni2 = 0 To BouC(ni).nNi4
                        s1 = "" : s2 = ""
                        If (EdResBou_Ni_formulMAX > 0 And ni2 <> BouC(ni).nuFormul4Maxi) Or EdResBou_Ni_formulMAX = 0 Then
                            If EdResBou_Ni_formulTout = 1 Or EdResBou_Ni_formulTout = 3 Then
                                s1 = "=" & BouC(ni).formul41(ni2)
                            End If
                            If EdResBou_Ni_formulTout = 2 Or EdResBou_Ni_formulTout = 3 Then
                                s2 = s & "=" & BouC(ni).formul42(ni2) & "\par " & s & "=" & Format_EFP(BouC(ni).Ni4Eff(ni2) / 1000, False, e_ZeroMode.formated)
                            End If
                            ' Each outer entry is prefixed with a break, because the "Files
                            ' extérieures" header always comes before it.
                            w = w & "\par " & s1 & IIf(s1 > "" And s2 > "", "\par ", "") & s2
                        End If
                    Next ni2
                End If

                RTFtab_text(NiTous) = w
            End If

            ' One row is written per bolt, whichever formula columns were set up.
            Call RTFtab_WriteLine(rtf, False, False, False, 0, False)

        Next ni

        Call RTFtab_end(rtf, False)

    End Sub

End Module
