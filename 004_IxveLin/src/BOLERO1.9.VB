Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports RTFENGINECOMLib

Partial Module BOLERO1


#Region "Effort Max"

    Public Function ATT_ProgCodes(ByRef w As String) As String

        Dim i, j, nb As Short
        Select Case w


            Case "TYPE_NUM" : w = ATT_typ

            Case "TYPE_TITRE" : w = JType2Name(ATT_typ)

            Case "NB_ATT" : w = nbAtt

            Case "GRP" : w = ATT_nugrp

            Case "NB_BAR" : w = ATT_nbbar

            Case "NB_NUBAR"

                For i = 1 To nbAtt
                    For j = 1 To ATT_nbbar
                        If ATT_info(i).bar(j).num > 0 Then nb = nb + 1
                    Next j
                Next i
                w = nb

            Case "NB_NUGRP"

                For i = 1 To nbAtt
                    For j = 1 To ATT_nbbar
                        If ATT_info(i).bar(j).GRP > 0 Then nb = nb + 1
                    Next j
                Next i
                w = nb

            Case "NB_NUNOE"
                For i = 1 To nbAtt
                    If ATT_info(i).noe_num > 0 Then nb = nb + 1
                Next i
                w = nb

            Case "LSTBAR"
                w = ""
                For i = 1 To nbAtt
                    For j = 1 To ATT_nbbar
                        w = w & " " & CStr(ATT_info(i).bar(j).num)
                    Next j
                Next i
                w = Trim(w)

            Case "LSTGRP"
                w = ""
                For i = 1 To nbAtt
                    For j = 1 To ATT_nbbar
                        If ATT_info(i).bar(j).GRP > 0 And ATT_info(i).bar(j).num > 0 Then
                            w = w & " " & CStr(ATT_info(i).bar(j).GRP)
                        End If
                    Next j
                Next i
                w = Trim(w)

            Case "LSTNOE"
                w = ""
                For i = 1 To nbAtt
                    If ATT_info(i).noe_num > 0 Then
                        w = w & " " & CStr(ATT_info(i).noe_num)
                    End If
                Next i
                w = Trim(w)
            Case Else
                w = "ATT." & w
        End Select
        Return w

    End Function

    Public Sub Att_Ed_Lieu(ByRef rtf As GrRtfDocumentEngine)

        Dim colnum As Short
        Dim val As Single
        Dim ATT_nu As Short
        Dim End_nu As Short
        Dim gr As String
        Dim bShow_Noe As Boolean
        Dim bShow_Any As Boolean
        Dim titre As String
        Dim res As String
        Dim suffix As String
        Dim largNoe As Single = 1.5

        Dim colXnoe As Short
        Dim colYnoe As Short
        Dim colZnoe As Short
        Dim col_barnum(10) As Short
        Dim col_grpnum(10) As Short
        Dim bShow_grp(10) As Boolean
        Dim ColNnoe As Short

        For ATT_nu = 1 To nbAtt
            With ATT_info(ATT_nu)
                If .noe_num <> 0 Then
                    bShow_Noe = True
                    bShow_Any = True
                End If
                If btrim(.noe_nom) > "" Or btrim(.noe_titre) > "" Then
                    bShow_Noe = True
                    largNoe = 5
                    bShow_Any = True
                End If
                For End_nu = 1 To ATT_nbbar
                    With .bar(End_nu)
                        If .num <> 0 Or .GRP <> 0 Then
                            bShow_grp(End_nu) = True
                            bShow_Any = True
                        End If
                    End With

                Next End_nu
                If .noe_X <> -2147484.0F Then bShow_Any = True
                If .noe_Y <> -2147484.0F Then bShow_Any = True
                If .noe_Z <> -2147484.0F Then bShow_Any = True
            End With
        Next ATT_nu

        If bShow_Any = False Then Exit Sub

        If nbAtt > 1 Then
            titre = "Groupe d'attaches"   '#-477#
            If ATT_nugrp <> 0 Then
                titre = titre & " " & ATT_nugrp
            End If
        Else
            titre = ""
        End If

        If uRTF Then


            RTFtab_Raz()
            If nbAtt > 1 Then
                suffix = "att"
                val = 1.2 : res = "G"
                RTFtab_inicol_num(colnum, suffix, val, res)
            End If

            For End_nu = 1 To ATT_nbbar
                If bShow_grp(End_nu) Then

                    suffix = "bar" & End_nu
                    val = 1.5 : res = "G"
                    RTFtab_inicol_num(col_barnum(End_nu), suffix, val, res)
                    suffix = "grp" & End_nu
                    val = 1.5 : res = "G"
                    RTFtab_inicol_num(col_grpnum(End_nu), suffix, val, res)

                End If
            Next End_nu
            If bShow_Noe Then
                RTFtab_inicol(ColNnoe, "noeud", largNoe, "", "", 1, "G", 5)
            End If

            RTFtab_inicol_DIS(colXnoe, "x", 0, 8)
            RTFtab_inicol_DIS(colYnoe, "y", 0, 8)
            RTFtab_inicol_DIS(colZnoe, "z", 0, 8)

            RTFtab_Start(rtf, titre, False, True, Ed_Unit, 0)

        ElseIf titre > "" Then
            ptitre(titre, False, True)
        End If

        For ATT_nu = 1 To nbAtt
            With ATT_info(ATT_nu)

                If uRTF Then

                    RTFtab_init_Text()
                    RTFtab_val(colnum, ATT_nu, 0, False, e_ZeroMode.formated)

                    For End_nu = 1 To ATT_nbbar
                        With .bar(End_nu)
                            If .num <> 0 And col_barnum(End_nu) > 0 Then
                                gr = IIf(.ext = 1, "Fin", "Début")
                                RTFtab_text(col_barnum(End_nu)) = .num & "\par " & gr
                            End If
                            If .GRP <> 0 And col_grpnum(End_nu) > 0 Then
                                RTFtab_val(col_grpnum(End_nu), .GRP, 0, False, e_ZeroMode.formated)
                            End If
                        End With
                    Next End_nu
                    If ColNnoe > 0 Then
                        gr = ""
                        If .noe_num <> 0 Then gr = .noe_num
                        gr = Trim(gr & " " & btrim(.noe_nom))
                        If btrim(.noe_titre) > "" Then
                            gr = gr & "\par " & btrim(.noe_titre)
                        End If
                        RTFtab_text(ColNnoe) = gr
                    End If
                    If .noe_X <> -2147484.0F Then RTFtab_val(colXnoe, .noe_X, 0, False, e_ZeroMode.formated)
                    If .noe_Y <> -2147484.0F Then RTFtab_val(colYnoe, .noe_Y, 0, False, e_ZeroMode.formated)
                    If .noe_Z <> -2147484.0F Then RTFtab_val(colZnoe, .noe_Z, 0, False, e_ZeroMode.formated)

                    RTFtab_WriteLine(rtf, False, False, False, 0, False)


                Else
                    If nbAtt > 1 Then
                        PrintLine(Nued, "Attache " & ATT_nu)
                    End If

                    gr = ""
                    For End_nu = 1 To ATT_nbbar
                        With .bar(End_nu)
                            If .num <> 0 Then
                                gr = gr & " " & IIf(.ext = 1, "Fin", "Début") & .num
                                If .GRP <> 0 Then gr = gr & "(" & .GRP & ")"
                            End If
                        End With
                    Next End_nu
                    If gr > "" Then
                        PrintLine(Nued, "- Liste barres (groupes) :" & gr)
                    End If

                    gr = ""
                    If .noe_num <> 0 Then gr = .noe_num
                    gr = Trim(gr & " " & btrim(.noe_nom))
                    If btrim(.noe_titre) > "" Then gr = gr & " (" & btrim(.noe_titre) & ")"
                    If .noe_X <> -2147484.0F Then gr = gr & " x=" & .noe_X
                    If .noe_Y <> -2147484.0F Then gr = gr & " y=" & .noe_Y
                    If .noe_Z <> -2147484.0F Then gr = gr & " z=" & .noe_Z

                    If gr > "" Then
                        PrintLine(Nued, "- Noeud : " & gr)
                    End If
                End If

            End With
        Next ATT_nu
        If uRTF Then
            RTFtab_end(rtf, False)
        End If

    End Sub

    Public Function Max_Empile_nuCmb(ByRef MaxNb As Short, ByRef LstMax() As t_MaxNfo, ByRef max As t_MaxNfo) As Short

        Dim i As Short

        If max.nucmb.Base <> 0 Then
            For i = 1 To MaxNb
                If SameNewNuCmb(LstMax(i).nucmb, max.nucmb) And LstMax(i).nuatt = max.nuatt And LstMax(i).nubar = max.nubar Then
                    LstMax(i).nom = LstMax(i).nom & " " & max.nom
                    Return i
                End If
            Next i
            MaxNb = MaxNb + 1
            LstMax(MaxNb).nucmb = max.nucmb
            LstMax(MaxNb).nom = max.nom
            LstMax(MaxNb).nuatt = max.nuatt
            LstMax(MaxNb).nubar = max.nubar
            Return MaxNb
        End If
        Return 0

    End Function

    Public Sub BL_Ed_EFFmax_treillis(ByRef MaxNb As Short, ByRef MaxNfo() As t_MaxNfo, ByRef nb1 As Short, ByRef Eff1(,,) As Single, ByRef nb2 As Short, ByRef Eff2(,,) As Single, ByRef typ As e_JType, Optional ByRef rtf As GrRtfDocumentEngine = Nothing)

        Dim ie As Short
        Dim bShow1(5, 3) As Boolean
        Dim bShow2(5, 3) As Boolean
        Dim larg As Single
        Dim bStarted As Boolean
        Dim col1(5, 3) As Short
        Dim col2(5, 3) As Short
        Dim colLib, colNuMax, colNuAtt, colNom As Short
        Dim comp, nuMax As Short
        Dim bAny As Boolean

        If uRTF Then
            For nuMax = 1 To MaxNb
                For ie = 1 To nb1
                    For comp = 1 To 3
                        If Math.Abs(Eff1(nuMax, ie, comp)) > 0.01 Then
                            bShow1(ie, comp) = True
                            bAny = True
                        End If
                    Next comp
                Next ie
                For ie = 1 To nb2
                    For comp = 1 To 3
                        If Math.Abs(Eff2(nuMax, ie, comp)) > 0.01 Then
                            bShow2(ie, comp) = True
                            bAny = True
                        End If
                    Next comp
                Next ie
            Next nuMax

            If Not bAny Then Exit Sub

            rtfPtitre(rtf, "#-519# - #-477#", "", False, False, False, False, False, False)

            larg = -1.7
            For nuMax = 1 To MaxNb
                If Not bStarted Then
                    bStarted = True
                    RTFtab_Raz()
                    If EffMax_nuMAX Then
                        RTFtab_inicol_num(colNuMax, "MAX\par num", 1.2, "C")
                    End If
                    For ie = 1 To nb1
                        If bShow1(ie, 1) Then RTFtab_inicol_EFP(col1(ie, 1), "Fx0" & ie, larg)
                        If bShow1(ie, 2) Then RTFtab_inicol_EFP(col1(ie, 2), "Ty0" & ie, larg)
                        If bShow1(ie, 3) Then RTFtab_inicol_MOM(col1(ie, 3), "Mz0" & ie, larg)
                    Next ie
                    For ie = 1 To nb2
                        If bShow2(ie, 1) Then RTFtab_inicol_EFP(col2(ie, 1), "Fx" & ie, larg)
                        If bShow2(ie, 2) Then RTFtab_inicol_EFP(col2(ie, 2), "Ty" & ie, larg)
                        If bShow2(ie, 3) Then RTFtab_inicol_MOM(col2(ie, 3), "Mz" & ie, larg)
                    Next ie
                    If EffMax_NomMax Then
                        RTFtab_inicol(colNom, "MAX\par #-774#", 2.5, "", "", 1, "G", 5)
                    End If
                    If EffMax_LibCmb Then
                        RTFtab_inicol(colLib, "MAX\par #-849#", 8, "", "", 1, "G", 5)
                    End If
                    If EffMax_nuATT And nbAtt > 1 Then
                        RTFtab_inicol_num(colNuAtt, "ATT\par num", 1.2, "C")
                    End If
                    RTFtab_Start(rtf, "", True, True, Ed_Unit, 0)
                End If

                If colNuMax <> 0 Then RTFtab_val(colNuMax, nuMax, 0, False, e_ZeroMode.formated)
                For ie = 1 To nb1
                    For comp = 1 To 3
                        RTFtab_val(col1(ie, comp), Eff1(nuMax, ie, comp), 0, False, e_ZeroMode.formated)
                    Next comp
                Next ie
                For ie = 1 To nb2
                    For comp = 1 To 3
                        RTFtab_val(col2(ie, comp), Eff2(nuMax, ie, comp), 0, False, e_ZeroMode.formated)
                    Next comp
                Next ie
                If colNom > 0 Then RTFtab_text(colNom) = MaxNfo(nuMax).nom
                If colLib > 0 Then RTFtab_text(colLib) = CasMax_Libellé(MaxNfo(nuMax).nucmb)
                If colNuAtt > 0 Then RTFtab_val(colNuAtt, MaxNfo(nuMax).nuatt, 0, False, e_ZeroMode.formated)

                RTFtab_WriteLine(rtf, False, False, False, 0, False)
            Next nuMax
            If bStarted Then
                RTFtab_end(rtf, True)
            End If
        End If

    End Sub

    Public Sub Max_EditerEff(ByRef MaxNb As Short, ByRef MaxNfo() As t_MaxNfo, ByRef MaxEff(,) As Single, Optional ByRef rtf As GrRtfDocumentEngine = Nothing)

        Dim bShowMz, bShowFx, bShowTy As Boolean
        Dim nuMax As Short
        Dim fmt As String = ""
        Dim bStarted As Boolean
        Dim lg, colLib, colMz, colNuMax, colFx, colTy, colNom As Short
        Dim buf As String

        If uRTF Then
            For nuMax = 1 To MaxNb
                If Math.Abs(MaxEff(nuMax, 1)) > 0.01 Then bShowFx = True
                If Math.Abs(MaxEff(nuMax, 2)) > 0.01 Then bShowTy = True
                If Math.Abs(MaxEff(nuMax, 3)) > 0.01 Then bShowMz = True
            Next nuMax

            For nuMax = 1 To MaxNb
                If Not bStarted Then
                    bStarted = True
                    RTFtab_Raz()
                    If EffMax_nuMAX Then
                        RTFtab_inicol_num(colNuMax, "NuMax", 1.5, "C")
                    End If
                    If bShowFx Then RTFtab_inicol_EFP(colFx, "Fx", 0)
                    If bShowTy Then RTFtab_inicol_EFP(colTy, "Ty", 0)
                    If bShowMz Then RTFtab_inicol_MOM(colMz, "Mz", 0)
                    If EffMax_NomMax Then
                        RTFtab_inicol(colNom, "Types de maximum", 2.5, "", "", 1, "G", 5)
                    End If
                    If EffMax_LibCmb Then
                        RTFtab_inicol(colLib, "Détails combinaisons", 8.5, "", "", 1, "G", 5)
                    End If
                    RTFtab_Start(rtf, "", True, True, Ed_Unit, 0)
                End If

                If colNuMax <> 0 Then RTFtab_val(colNuMax, nuMax, 0, False, e_ZeroMode.formated)
                RTFtab_val(colFx, MaxEff(nuMax, 1), 0, False, e_ZeroMode.formated)
                RTFtab_val(colTy, MaxEff(nuMax, 2), 0, False, e_ZeroMode.formated)
                RTFtab_val(colMz, MaxEff(nuMax, 3), 0, False, e_ZeroMode.formated)
                If colNom > 0 Then RTFtab_text(colNom) = MaxNfo(nuMax).nom
                If colLib > 0 Then RTFtab_text(colLib) = CasMax_Libellé(MaxNfo(nuMax).nucmb)

                RTFtab_WriteLine(rtf, False, False, False, 0, False)
            Next nuMax
            If bStarted Then
                RTFtab_end(rtf, True)
            End If
        Else
            lg = Len("TypeMax")
            For nuMax = 1 To MaxNb
                lg = maxi(lg, Len(MaxNfo(nuMax).nom))
            Next nuMax
            stl()
            For nuMax = 1 To MaxNb
                If Not bStarted Then
                    bStarted = True
                    buf = Space(lg)
                    buf = LSet("TypeMax", Len(buf))
                    PrintLine(Nued, "numax;   Nx;      Ty;      Mz   ;" & buf & ";Détails combinaisons")
                    buf = "\" & Space(lg - 2) & "\"
                    fmt = " #0  ;###0.000;###0.000;###0.000;" & buf & ";&"
                End If
                v(1) = nuMax
                v(2) = MaxEff(nuMax, 1)
                v(3) = MaxEff(nuMax, 2)
                v(4) = MaxEff(nuMax, 3)
                s(5) = MaxNfo(nuMax).nom
                s(6) = CasMax_Libellé(MaxNfo(nuMax).nucmb)
                Pusin(fmt, True)
            Next nuMax
        End If

    End Sub

#End Region

End Module
