' Writes one of three bolt tables for the right-hand beam connection, chosen by nutabbou: 1 lists
' geometry, 2 lists results for the INF moment, and 3 lists results for the SUP moment. Columns
' are declared first, depending on the ED07_tabbou* flags. Then the bolts are sorted and each one
' becomes a row, read from a07_VAL.bou and from a07_BAR.PouD.BOUsup/BOUinf. Output goes to the RTF
' table engine when uRTF is set, or else to the text output through PrintLine and Pusin. An
' optional notes file is appended at the end.
Imports RTFENGINECOMLib

Partial Module BL07_Module_EncPouPou

    'Variables Ed_TabBouX-------------------------------------------------------------------

    'Variables===============================================================================
    '========================================================================================



    '-------------------------------------------------------------------------------------
    Private Sub BL07_Ed_TabBou(ByRef rtf As GrRtfDocumentEngine, ByRef nutabbou As Short)
        '-------------------------------------------------------------------------------------

        Dim iBou As Short
        Dim iBou_PA As Short
        Dim titre5 As String = ""
        Dim isFichierVERIF As Boolean

        Dim Ycalc As String 'format de la ligne pour Ed_txt

        'positions des colonnes
        Dim IC_Ibo As Short 'numéro du boulon
        ' Every IC_ index starts at 0 and only gets a column number if the matching RTFtab_inicol*
        ' call runs below. The code treats 0 as "column not in this table", so every cell write is
        ' guarded by IC_x <> 0.
        Dim IC_GRP As Short 'groupe
        Dim IC_nuPA As Short 'numéro du point
        Dim IC_XL As Short 'X local
        Dim IC_XPlaI As Short 'X dessous platine
        Dim IC_XPlaS As Short 'X dessus platine
        Dim IC_XPivI As Short 'Y du pivot inférieur
        Dim IC_XPivS As Short 'Y du pivot supérieur

        'colonnes moment INF
        Dim IC_typI As Short 'type de boulon
        Dim IC_N1iniI As Short 'N1min
        Dim IC_reducI As Short 'réduction
        Dim IC_N1calI As Short 'N1'
        Dim IC_MZcalI As Short 'MZ'
        Dim IC_N1F0I As Short 'formule F0
        Dim IC_formI As Short 'formules F1, F2

        'colonnes moment SUP
        Dim IC_typS As Short 'type de boulon
        Dim IC_N1iniS As Short 'N1min
        Dim IC_reducS As Short 'réduction
        Dim IC_N1calS As Short 'N1'
        Dim IC_MZcalS As Short 'MZ'
        Dim IC_N1F0S As Short 'formule F0
        Dim IC_formS As Short 'formules F1, F2

        ' DX1 is the bolt's distance above the lower pivot (X - XPiv), and DX2 is its distance
        ' below the upper pivot (XPivs - X).
        Dim DX1 As Single
        Dim DX2 As Single

        Dim XPiv As Single
        Dim XPivs As Single

        ' Running totals over all rows. Numeric locals start at 0 in VB, so no reset is needed
        ' before the row loop.
        Dim MzCalcInf As Single
        Dim MzCalcsup As Single
        Dim TotN1inf As Single
        Dim TotN1sup As Single
        Dim TotN1calInf As Single
        Dim TotN1calSup As Single

        Dim YPlaDS As Single
        Dim YPlaDI As Single

        Dim ipA0 As Short
        Dim ipA1 As Short

        Dim valEF As Single
        Dim strEF As String

        Dim iPos As Short
        ' Filled by BL07_LstBou_Tri: iPos gets the bolt count and Pos(1..iPos) the bolt indices in
        ' sorted order. The rows are written in that order.
        Dim Pos(100) As Short
        Dim cbou_triZ(100) As Single

        'Initialisation TAB------------------------------------------------------------------------
        RTFtab_Raz()

        '...........................................................................................
        Select Case nutabbou
            ' Geometry table: the bolt number column is always present, and every other column
            ' depends on its own flag.
            Case 1
                RTFtab_inicol_num(IC_Ibo, "Num", 1.2, "C")
                If ED07_tabbou1_grp Then
                    RTFtab_inicol(IC_GRP, "groupe", 1.5, "", "", 1, "C", 5)
                End If
                If ED07_tabbou1_nuPA Then
                    RTFtab_inicol_num(IC_nuPA, "Num Point", 1.2, "C")
                End If
                If ED07_tabbou1_XL Then
                    RTFtab_inicol_DIM(IC_XL, "X\par local", 2.0)
                End If
                If ED07_tabbou1_XPlaINF Then
                    RTFtab_inicol_DIM(IC_XPlaI, "X\par Dessous PlatineD", 2.0)
                End If
                If ED07_tabbou1_XPlaSUP Then
                    RTFtab_inicol_DIM(IC_XPlaS, "X\par Dessus PlatineD", 2.0)
                End If
                If ED07_tabbou1_XPivINF Then
                    RTFtab_inicol_DIM(IC_XPivI, "Y" & RTFindice("Pivot.inf"), 2.0)
                End If
                If ED07_tabbou1_XPivSUP Then
                    RTFtab_inicol_DIM(IC_XPivS, "Y" & RTFindice("Pivot.sup"), 2.0)
                End If
                titre5 = "boulons - généralités"
                isFichierVERIF = ED07_TabBou1_Notas
            ' The INF moment table shows the distance to the upper pivot, because its MZ' column
            ' is built from DX2.
            Case 2
                titre5 = "boulons - résultats pour moment INF - poutre à droite"

                If ED07_tabbou2_DINF_nubou Then
                    RTFtab_inicol_num(IC_Ibo, "Num", 1.2, "C")
                End If
                If ED07_tabbou2_DINF_nugrp Then
                    RTFtab_inicol(IC_GRP, "groupe", 1.5, "", "", 1, "C", 5)
                End If
                If ED07_tabbou2_DINF_XPiv Then
                    RTFtab_inicol_DIM(IC_XPivS, "Y" & RTFindice("Pivot.sup"), 2.0)
                End If
                If ED07_tabbou2_DINF_type Then
                    RTFtab_inicol(IC_typI, "type", 1.5, "", "", 1, "C", 5)
                End If
                If ED07_tabbou2_DINF_N1ini Then
                    RTFtab_inicol_EFP(IC_N1iniI, "N1" & RTFindice("min"), 0)
                End If
                If ED07_tabbou2_DINF_reduc Then
                    RTFtab_inicol_tx(IC_reducI, "réduc", 1.5, 5)
                End If
                If ED07_tabbou2_DINF_N1cal Then
                    RTFtab_inicol_EFP(IC_N1calI, "N1'", 0)
                End If
                If ED07_tabbou2_DINF_MZcal Then
                    RTFtab_inicol_MOM(IC_MZcalI, "MZ'\par =2*y*N1'", 0)
                End If
                If ED07_tabbou2_DINF_N1F0 Then
                    RTFtab_inicol(IC_N1F0I, " ", 1.5, "", "", 1, "C", 5)
                End If
                ' F1 and F2 share one wide, left-aligned column; the row code puts both in it, one
                ' per paragraph, when both flags are on.
                If ED07_tabbou2_DINF_N1F1 Or ED07_tabbou2_DINF_N1F2 Then
                    RTFtab_inicol(IC_formI, "formules", 6.0, "", "", 1, "G", 5)
                End If
                isFichierVERIF = ED07_TabBou2_Notas
            Case 3
                ' Mirror of table 2: the SUP moment table shows the distance to the lower pivot,
                ' because its MZ' column uses DX1.
                titre5 = "boulons - résultats pour moment SUP"
                If ED07_tabbou3_DSUP_nubou Then
                    RTFtab_inicol_num(IC_Ibo, "Num", 1.2, "C")
                End If
                If ED07_tabbou3_DSUP_nugrp Then
                    RTFtab_inicol(IC_GRP, "groupe", 1.5, "", "", 1, "C", 5)
                End If
                If ED07_tabbou3_DSUP_xPiv Then
                    RTFtab_inicol_DIM(IC_XPivI, "Y" & RTFindice("Pivot.inf"), 2.0)
                End If
                If ED07_tabbou3_DSUP_type Then
                    RTFtab_inicol(IC_typS, "type", 1.5, "", "", 1, "C", 5)
                End If
                If ED07_tabbou3_DSUP_N1ini Then
                    RTFtab_inicol_EFP(IC_N1iniS, "N1" & RTFindice("min"), 0)
                End If
                If ED07_tabbou3_DSUP_reduc Then
                    RTFtab_inicol_tx(IC_reducS, "réduc", 1.5, 5)
                End If
                If ED07_tabbou3_DSUP_N1cal Then
                    RTFtab_inicol_EFP(IC_N1calS, "N1'", 0)
                End If
                If ED07_tabbou3_DSUP_MZcal Then
                    RTFtab_inicol_MOM(IC_MZcalS, "MZ'\par =2*y*N1'", 0)
                End If
                If ED07_tabbou3_DSUP_N1F0 Then
                    RTFtab_inicol(IC_N1F0S, " ", 1.5, "", "", 1, "C", 5)
                End If
                If ED07_tabbou3_DSUP_N1F1 Or ED07_tabbou3_DSUP_N1F2 Then
                    RTFtab_inicol(IC_formS, "formules", 6.0, "", "", 1, "G", 5)
                End If
                isFichierVERIF = ED07_TabBou3_Notas
        End Select

        ' The RTF table gets the title and a flag set from Ed_Unit. The text path only prints the
        ' title.
        If uRTF Then
            RTFtab_Start(rtf, titre5, True, True, Ed_Unit <> 0, 0)
        Else
            ptitre(titre5, False, True)
        End If
        'Trier par X croissants
        BL07_LstBou_Tri(iPos, Pos, cbou_triZ, -1)

        ' Plate edge positions are only needed by the table 1 columns X Dessous/Dessus PlatineD.
        Select Case nutabbou
            Case 1
                ipA0 = a07_VAL.PLaD.iPA0
                ' A point index of 0 means the plate point is not set, and the edge value stays 0.
                If ipA0 > 0 Then
                    YPlaDS = a07_PA(ipA0).X
                End If
                ipA1 = a07_VAL.PLaD.iPA1
                If ipA1 > 0 Then
                    YPlaDI = a07_PA(ipA1).X
                End If
                'permuter pour que la semelle SUP soit en premier
                If YPlaDS > YPlaDI Then
                    ' After this, YPlaDS holds the smaller X of the two plate points and YPlaDI
                    ' the larger.
                    swap(YPlaDS, YPlaDI)
                End If
        End Select

        '...........................................................................................
        XPiv = a07_BAR.PouD.PIVinf.X
        ' Pivot X values are read once and used for every bolt's DX1 and DX2.
        XPivs = a07_BAR.PouD.PIVsup.X

        'format de la ligne de commentaire pour Ed_txt
        Ycalc = ""
        If uRTF Then
            ' Each row is one bolt, taken in Pos order; iBou_PA is that bolt's index into the bolt
            ' arrays.
            For iBou = 1 To iPos
                iBou_PA = Pos(iBou)
                ' Resets the row's cells, so a column left unwritten for this bolt does not keep
                ' the previous bolt's value.
                RTFtab_init_Text()
                If IC_Ibo <> 0 Then RTFtab_val(IC_Ibo, iBou_PA, 0, False, e_ZeroMode.formated)

                With a07_VAL.bou(iBou_PA)
                    If IC_GRP <> 0 Then RTFtab_text(IC_GRP) = .nugrp & "." & .IndeX
                    If IC_nuPA <> 0 Then RTFtab_val(IC_nuPA, .iPA, 0, False, e_ZeroMode.formated)
                    If IC_XL <> 0 Then RTFtab_val(IC_XL, .X, 0, False, e_ZeroMode.formated)

                    ' Example: X = 0.30, XPiv = 0.05, XPivs = 0.45 gives DX1 = 0.25 and DX2 =
                    ' 0.15.
                    DX1 = .X - XPiv
                    DX2 = -(.X - XPivs)
                    If IC_XPivI <> 0 Then RTFtab_val(IC_XPivI, DX1, 0, False, e_ZeroMode.formated)
                    If IC_XPivS <> 0 Then RTFtab_val(IC_XPivS, DX2, 0, False, e_ZeroMode.formated)
                    ' Distance above the lower plate edge and, negated, distance below the upper
                    ' plate edge, so both are positive for a bolt between the edges.
                    If IC_XPlaI <> 0 Then RTFtab_val(IC_XPlaI, .X - YPlaDS, 0, False, e_ZeroMode.formated)
                    If IC_XPlaS <> 0 Then RTFtab_val(IC_XPlaS, -(.X - YPlaDI), 0, False, e_ZeroMode.formated)
                End With

                ' Both the SUP and INF result records are read for every row whatever the table.
                ' Only the columns declared for the current table produce cells or add to totals.
                With a07_BAR.PouD.BOUsup(iBou_PA)
                    If IC_typS <> 0 Then RTFtab_text(IC_typS) = BL07_BOUtype2str(.type)
                    If IC_N1iniS <> 0 Then
                        RTFtab_val(IC_N1iniS, .Ni, 0, False, e_ZeroMode.formated)
                        TotN1sup = TotN1sup + .Ni
                    End If
                    If IC_reducS <> 0 Then
                        RTFtab_val(IC_reducS, .reduc, 0, False, e_ZeroMode.formated)
                    End If
                    If IC_N1calS <> 0 Then
                        RTFtab_val(IC_N1calS, .Ni * .reduc, 0, False, e_ZeroMode.formated)
                        TotN1calSup = TotN1calSup + .Ni * .reduc
                    End If
                    ' MZ' = 2·N1'·y, with y = DX1 for the SUP moment. Example: Ni = 10, reduc =
                    ' 0.8, DX1 = 0.25 gives N1' = 8 and MZ' = 4.0.
                    valEF = 2 * .Ni * .reduc * DX1
                    If IC_MZcalS <> 0 Then
                        RTFtab_val(IC_MZcalS, valEF, 0, False, e_ZeroMode.formated)
                        MzCalcsup = MzCalcsup + valEF
                    End If
                    If IC_N1F0S <> 0 Then
                        RTFtab_text(IC_N1F0S) = .Ni_F0
                    End If
                    ' The comparison is evaluated first; True becomes -1 (all bits set), so the
                    ' bitwise And is non-zero only when the formula column exists and the bolt
                    ' type is known.
                    If IC_formS And .type <> e07_BOU_type.e07_BOU_Inconnu Then
                        strEF = ""
                        If ED07_tabbou3_DSUP_N1F1 Then
                            strEF = "=" & .Ni_F1
                        End If
                        ' "\par " is an RTF paragraph break, so F1 and F2 sit on separate lines in
                        ' the same cell.
                        If ED07_tabbou3_DSUP_N1F1 And ED07_tabbou3_DSUP_N1F2 Then strEF = strEF & "\par "
                        If ED07_tabbou3_DSUP_N1F2 Then strEF = strEF & "=" & .Ni_F2
                        RTFtab_text(IC_formS) = strEF
                    End If
                End With
                With a07_BAR.PouD.BOUinf(iBou_PA)
                    If IC_typI <> 0 Then RTFtab_text(IC_typI) = BL07_BOUtype2str(.type)
                    If IC_N1iniI <> 0 Then
                        RTFtab_val(IC_N1iniI, .Ni, 0, False, e_ZeroMode.formated)
                        TotN1inf = TotN1inf + .Ni
                    End If
                    If IC_N1F0I <> 0 Then
                        RTFtab_text(IC_N1F0I) = .Ni_F0
                    End If
                    If IC_reducI <> 0 Then
                        RTFtab_val(IC_reducI, .reduc, 0, False, e_ZeroMode.formated)
                    End If
                    If IC_N1calI <> 0 Then
                        RTFtab_val(IC_N1calI, .Ni * .reduc, 0, False, e_ZeroMode.formated)
                        TotN1calInf = TotN1calInf + .Ni * .reduc
                    End If
                    ' The INF moment uses the distance below the upper pivot. Example: Ni = 10,
                    ' reduc = 0.8, DX2 = 0.15 gives MZ' = 2.4.
                    valEF = 2 * .Ni * .reduc * DX2

                    If IC_MZcalI <> 0 Then
                        RTFtab_val(IC_MZcalI, valEF, 0, False, e_ZeroMode.formated)
                        MzCalcInf = MzCalcInf + valEF
                    End If
                    ' Same test as for the SUP formula column: the cell is written only if
                    ' IC_formI is set and the type is not e07_BOU_Inconnu.
                    If IC_formI And .type <> e07_BOU_type.e07_BOU_Inconnu Then
                        strEF = ""
                        If ED07_tabbou2_DINF_N1F1 Then
                            strEF = "=" & .Ni_F1
                        End If
                        If ED07_tabbou2_DINF_N1F1 And ED07_tabbou2_DINF_N1F2 Then strEF = strEF & "\par "
                        If ED07_tabbou2_DINF_N1F2 Then strEF = strEF & "=" & .Ni_F2
                        RTFtab_text(IC_formI) = strEF
                    End If
                End With
                RTFtab_WriteLine(rtf, False, False, False, 0, False)
            Next
            'Total
            If IC_N1iniI Or IC_N1iniS Or IC_N1calI Or IC_N1calS Then
                RTFtab_init_Text()
                ' The label goes in the first column, whatever that column is for this table.
                RTFtab_text(1) = "total"
                If IC_N1iniS <> 0 Then RTFtab_val(IC_N1iniS, TotN1sup, 0, False, e_ZeroMode.formated)
                If IC_N1iniI <> 0 Then RTFtab_val(IC_N1iniI, TotN1inf, 0, False, e_ZeroMode.formated)
                If IC_N1calS <> 0 Then RTFtab_val(IC_N1calS, TotN1calSup, 0, False, e_ZeroMode.formated)
                If IC_N1calI <> 0 Then RTFtab_val(IC_N1calI, TotN1calInf, 0, False, e_ZeroMode.formated)
                If IC_MZcalS <> 0 Then RTFtab_val(IC_MZcalS, MzCalcsup, 0, False, e_ZeroMode.formated)
                If IC_MZcalI <> 0 Then RTFtab_val(IC_MZcalI, MzCalcInf, 0, False, e_ZeroMode.formated)
                RTFtab_WriteLine(rtf, False, False, False, 0, False)
            End If
            ' Closes the RTF table started by RTFtab_Start; it must come after the total row.
            RTFtab_end(rtf, True)
        Else
            'format de la ligne de commentaire pour Ed_txt
            Select Case nutabbou
                ' For text output, each table gets a semicolon-separated header and a Pusin
                ' pattern whose fields match the v and s values set per row.
                Case 1
                    PrintLine(Nued, "Boulons;Groupe;Point;X_local")
                    Ycalc = "   ##  ;\    \;  ## ;  #####"
                Case 2
                    PrintLine(Nued, "Boulons;Groupe;Y_pivot_sup;type;  N1min;  N1'")
                    Ycalc = "   ##  ;\    \;   ####    ;\  \;###.###;###.###;&"
                Case 3
                    PrintLine(Nued, "Boulons;Groupe;Y_pivot_inf;type;  N1min;  N1'")
                    Ycalc = "   ##  ;\    \;   ####    ;\  \;###.###;###.###;&"
            End Select

            ' v holds the numbers and s the strings for the current row. Only the slots used by
            ' the current table's pattern are filled before Pusin prints the row.
            For iBou = 1 To iPos
                iBou_PA = Pos(iBou)
                v(1) = iBou_PA
                With a07_VAL.bou(iBou_PA)
                    s(2) = .nugrp & "." & .IndeX
                End With

                Select Case nutabbou
                    Case 1
                        With a07_VAL.bou(iBou_PA)
                            v(3) = .iPA 'num point A
                            ' Lengths are scaled by 1000 for the text output; the RTF path passes
                            ' them unscaled.
                            v(4) = .X * 1000  'X
                        End With
                    Case 2
                        With a07_VAL.bou(iBou_PA)
                            ' Same as DX2 in the RTF path, scaled by 1000.
                            v(3) = -(.X - XPivs) * 1000 'Y local
                        End With

                        With a07_BAR.PouD.BOUinf(iBou_PA)
                            s(4) = BL07_BOUtype2str(.type)
                            v(5) = .Ni
                            ' Unlike the RTF path, the text totals are added for every bolt, with
                            ' no column flags involved.
                            TotN1inf = TotN1inf + .Ni
                            v(6) = .Ni * .reduc
                            TotN1calInf = TotN1calInf + .Ni * .reduc
                            s(7) = .Ni_F0
                        End With

                    Case 3
                        With a07_VAL.bou(iBou_PA)
                            v(3) = (.X - XPiv) * 1000 'Y local
                        End With
                        With a07_BAR.PouD.BOUsup(iBou_PA)
                            s(4) = BL07_BOUtype2str(.type)
                            v(5) = .Ni
                            TotN1sup = TotN1sup + .Ni
                            v(6) = .Ni * .reduc
                            TotN1calSup = TotN1calSup + .Ni * .reduc
                            s(7) = .Ni_F0
                        End With
                End Select
                Pusin(Ycalc, True)
            Next

            ' A single total pattern with two numeric fields, filled from v(1) and v(2) below.
            Ycalc = "  total;      ;           ;    ;###.###;###.###"

            Select Case nutabbou
                Case 1
                ' The geometry table has no force columns, so it gets no total line.
                Case 2
                    v(1) = TotN1inf
                    v(2) = TotN1calInf
                    Pusin(Ycalc, True)
                Case 3
                    v(1) = TotN1sup
                    v(2) = TotN1calSup
                    Pusin(Ycalc, True)
            End Select

        End If

        'Notas
        If isFichierVERIF Then
            ' The notes file name carries the table number; for example, table 2 reads
            ' "Ed_Att07_TabBou2_Notas.txt".
            Ed_FicNota("Ed_Att07_TabBou" & nutabbou & "_Notas.txt", rtf)
        End If
        '----------------------------------------------------------------------------
    End Sub
End Module
