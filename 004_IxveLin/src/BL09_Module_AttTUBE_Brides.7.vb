' Computes the drawing limits for a tube attachment sketch and turns template codes into formatted
' text for its report. BL09_limstr fills four ByRef bounds through MaxElev_gosub, which resets
' them and then lets A09_MaxiVue widen them around a view. Depending on the drawing mode, the
' bounds are then either padded with margins or replaced by the projected box of the section.
' BL09_TplCodes reads the shared Att09 record, Att_info and the material tables, and picks a
' formatting helper from the code's prefix.
Imports VB = Microsoft.VisualBasic
Partial Module BL09_Module_AttTUBE_Brides


    Public Sub BL09_limstr(ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single)
        Dim Planelev2min, Planelev2max, Planelev3min, Planelev3max As Single

        ' Mode 0 frames flat views with margins, and mode 1 frames a projected 3D box; any other
        ' mode leaves the caller's bounds untouched.
        Select Case CMN_PTQ_ATT.OptAffAtt(09).ModeDessin
            Case 0
                Call MaxElev_gosub(VueElev, Xmin, Xmax, Ymin, Ymax, Planelev2min, Planelev2max, Planelev3min, Planelev3max)
                ' The side view widens the bounds only when OA.VPLA_Pos is nonzero, so a zero
                ' position frames the elevation view alone.
                If OA.VPLA_Pos <> 0 Then A09_MaxiVue(VueCote, Xmin, Xmax, Ymin, Ymax)

                With OptAffAtt(09)
                    ' Margins are applied after every view has been merged, so they pad the
                    ' combined frame; for example, Xmax 150 with MargeD 10 gives 160.
                    Xmax = Xmax + .MargeD
                    Xmin = Xmin - .MargeG
                    Ymax = Ymax + .MargeS
                    Ymin = Ymin - .MargeI
                End With

            Case 1
                ' In this mode only the Planelev copies are used, because the corner loop below
                ' overwrites Xmin..Ymax.
                Call MaxElev_gosub(VueElev, Xmin, Xmax, Ymin, Ymax, Planelev2min, Planelev2max, Planelev3min, Planelev3max)

                Dim dx, xc, dy, yc, dz As Single
                Dim Init As Boolean
                Dim I, J, K As Short
                Dim P As Math2d.point2D

                ' These are the half-widths and centres of the elevation extents; for example,
                ' Planelev2min -50 and Planelev2max 150 give dx 100 and xc 50, so the corners lie
                ' at x -50 and 150.
                dx = (Planelev2max - Planelev2min) / 2
                xc = (Planelev2max + Planelev2min) / 2
                dy = (Planelev3max - Planelev3min) / 2
                yc = (Planelev3max + Planelev3min) / 2
                ' The depth from DimMaxBRD is used symmetrically, placing corners at -dz and +dz.
                dz = DimMaxBRD()

                Init = False

                ' I, J and K each take only -1 and 1, so the triple loop visits the 8 corners of
                ' the box.
                For I = -1 To 1 Step 2
                    For J = -1 To 1 Step 2
                        For K = -1 To 1 Step 2
                            P = G3D_Point3DtoPoint2D(XYZ_Point3D(xc + dx * I, yc + dy * J, dz * K))
                            ' The first projected corner seeds all four bounds, so no sentinel
                            ' values remain; later corners go to maxmin with the current bounds,
                            ' and no margins are added in this mode.
                            If Not (Init) Then
                                Xmin = P.x : Xmax = P.x
                                Ymin = P.y : Ymax = P.y
                                Init = True
                            Else
                                maxmin(P.x, Xmax, Xmin, True)
                                maxmin(P.y, Ymax, Ymin, True)
                            End If
                        Next
                    Next
                Next
        End Select
    End Sub

    Private Sub MaxElev_gosub(ByRef VueElev As Calcul_Attaches_Planchers.TVue, ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single, ByRef X2min As Single, ByRef X2max As Single, ByRef Y2min As Single, ByRef Y2max As Single)
        'maxi de la vue elevation - Tuyau et train de tubes
        '==================================================
        'correction Xmax et Xmin
        Xmax = -10000
        Xmin = 10000
        Ymax = -10000
        Ymin = 10000

        Call A09_MaxiVue(VueElev, Xmin, Xmax, Ymin, Ymax)

        ' The copies are taken before the caller merges other views into Xmin..Ymax, so the X2/Y2
        ' outputs hold the elevation view alone.
        X2min = Xmin
        Y2min = Ymin
        X2max = Xmax
        Y2max = Ymax

    End Sub


    Public Sub A09_MaxiVue(ByRef Vue As Calcul_Attaches_Planchers.TVue, ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single)
        'maxi de la vue de Plancher  ou de la vue ELEVATION Plancher et Tuyau +
        'Contour General
        Dim dim4 As Single
        ' When Aff_Tpl is true for the current template, the top gets the full VPLA_Dis_ini;
        ' otherwise it gets half, like the other three sides.
        If Aff_Tpl(template.nutpl) Then
            dim4 = OA.VPLA_Dis_ini
        Else
            dim4 = OA.VPLA_Dis_ini / 2
        End If

        'correction Xmax et Xmin par rapport aux dimensions en ml18
        Xmax = maxi(Xmax, Vue.X + Vue.DxD + OA.VPLA_Dis_ini / 2)
        Xmin = mini(Xmin, Vue.X - Vue.dxg - OA.VPLA_Dis_ini / 2)
        ' Abs keeps the top allowance pointing outward even when VPLA_Dis_ini is negative.
        Ymax = maxi(Ymax, Vue.Y + Vue.DySup + Math.Abs(dim4))
        Ymin = mini(Ymin, Vue.Y - Vue.DyInf - OA.VPLA_Dis_ini / 2)
    End Sub

    ''' <summary>
    ''' Returns an empty string for a code under a known prefix with no matching case, and "???" for
    ''' an unrecognised code without a prefix.
    ''' </summary>
    Public Function BL09_TplCodes(ByRef c As String) As String   ' ATTACHES / TUYAU - TRAIN DE TUBES
        Dim val As String
        Dim t As Boolean
        Dim v As Short
        val = ""

        ' t selects the circular-tube fields (diameter) over the rectangular ones for the H, D and
        ' B codes.
        t = (Att09.sec.pro.typ = METAL.e_SectionForm.O)

        ' The exact "SEC_NOM" test must come before the "SEC_" prefix test, just as "MAT" must
        ' come before "MAT."; reversing them would send these codes into the prefix branch.
        If c = "SEC_NOM" Then
            val = METAL.LibelléSection(Att09.sec)
        ElseIf wStrLeft(c, "SEC_") Then
            BOLERO1.wSECTION(c, val, Att09.sec.pro)
        ElseIf c = "MAT" Then
            val = NomMateriau(Att09.TUB_numat)
        ElseIf wStrLeft(c, "MAT.") Then
            ' The inner cases compare c with bare suffixes such as "FY", so they rely on wStrLeft,
            ' which receives c ByRef, having removed the matched prefix.
            Select Case c
                Case "FY" : val = valPRS(Materiau(Att09.TUB_numat).fy)
            End Select
        ElseIf wStrLeft(c, "BRD.") Then
            ' After "BRD." is removed, the same sub-codes as for the tube are resolved against the
            ' BRD fields; the name is built as D<dia> or R<B>x<H>, followed by x<thickness>.
            If c = "SEC_NOM" Then
                If Att09.sec.pro.typ = METAL.e_SectionForm.O Then
                    val = "D" & valDIM(Att09.BrdC_Dia)
                Else
                    val = "R" & valDIM(Att09.BrdR_B) & "x" & valDIM(Att09.BrdR_H)
                End If
                val = val & "x" & valDIM(Att09.BRD_e)
            ElseIf c = "MAT" Then
                val = NomMateriau(Att09.BRD_numat)
            ElseIf wStrLeft(c, "MAT.") Then
                Select Case c
                    Case "FY" : val = valPRS(Materiau(Att09.BRD_numat).fy)
                End Select
            Else
                Select Case c
                    Case "E" : val = valDIM(Att09.BRD_e)
                    Case "E_INI" : val = valDIM(Att09.BRD_e_ini)                                     ' Saisie
                    Case "E_MIN" : val = valDIM(Att09.BrdR_E_min)                                    ' Min
                    Case "E_MAX" : val = valDIM(Att09.BrdR_E_max)                                    ' Max
                    ' For circular sections, H, D and B all return the diameter; otherwise they
                    ' return the rectangle's H or B.
                    Case "H", "D" : val = valDIM(IIf(t, Att09.BrdC_Dia, Att09.BrdR_H))
                    Case "H_INI", "D_INI" : val = valDIM(IIf(t, Att09.BrdC_Dia_ini, Att09.BrdR_H_ini))  ' Saisie
                    Case "B" : val = valDIM(IIf(t, Att09.BrdC_Dia, Att09.BrdR_B))
                    Case "B_INI" : val = valDIM(IIf(t, Att09.BrdC_Dia_ini, Att09.BrdR_B_ini))
                    Case "TXTRV" : val = FormatTX(Att09.BRD_txtrv)
                End Select
            End If
        ElseIf c = "REV" Then
            ' A zero TUB_nurev gives an empty string, and a nonzero value gives the matching name
            ' from rev.
            val = IIf(Att09.TUB_nurev, rev(Att09.TUB_nurev).nom, "")
        ElseIf wStrLeft(c, "OPT.AFF_") Then
            val = OptAffAtt_TplCodes(c)
        ElseIf wStrLeft(c, "TUB.") Then
            Select Case c
                Case "EC3_CLASSE" : val = Att09.TUB_ClasseEC3
                Case "SX_EFF" : val = valSEC(Att09.TUB_EC3_Sx)
                Case "NX_ADM" : val = valEFP(Att09.TUB_Np)
                Case "TXTRV" : val = FormatTX(Att09.TUB_txtrv)
            End Select
        ElseIf wStrLeft(c, "BOU.") Then
            Select Case c
                Case "NBBOU" : val = Att09.NbBou
                Case "FIC" : val = Att09.BouFic
                Case "TYP" : val = libbou
                Case "CLS" : val = ChgComma(Att09.BouClasse.ClasBou)
                Case "SIGADM" : val = valPRS(Att09.BouClasse.sig)
                Case "COEFPV" : val = kPVs
                Case "DIA" : val = Att09.BouDia.diabou
                Case "DTR" : val = valDIM(Att09.BouDia.DiaTrou)
                Case "DIA_CLE" : val = valDIM(Att09.BouDia.DiaCle)
                Case "DIA_RONDELLE" : val = valDIM(Att09.BouDia.DiaRond)
                Case "SEC_CIS" : val = valSEC(Att09.BouDia.surf)
                Case "SIGMA" : val = valPRS(Att09.Bou_Sigma)
                Case "TXTRV" : val = FormatTX(Att09.Bou_txtrv)
            End Select
        ElseIf wStrLeft(c, "WLD.") Or wStrLeft(c, "SOUD.") Then
            Select Case c
                Case "A_INI" : val = valDIM(Att09.WLD_a_ini, True)
                Case "A" : val = valDIM(Att09.WLD_a)
                Case "MAT" : val = NomMateriau(Att09.WLD_numat)
                Case "MAT.FY" : val = valPRS(Att09.WLD_fy)
                Case "TXTRV" : val = FormatTX(Att09.WLD_txtrv)
                Case "L" : val = valDIM(Att09.WLD_lng)
                Case "ALPHA" : val = Att09.WLD_alpha
                Case "SIGMA" : val = Att09.WLD_sigma
            End Select
        Else
            Select Case c
                Case "TITRE_STRUCTURE" : val = BOLERO1.TitreStructure
                Case "TITRE_ATTACHE" : val = BOLERO1.TitreAttache
                Case "MAXNX" : val = valEFP(Att09.MaxFx)
                Case "MAXNX_CMB" : val = CasMax_Libellé(Att09.MaxFx_nucmb)
                Case "MAX_TXTRV" : val = FormatTX(Att09.txtrv)
                Case "NBERR" : val = Att09.nberr
                Case "NR" : val = valEFP(Att09.nr)

                Case "POU.NUBAR"
                    val = ""
                    ' The number comes from the second bar entry of Att_info(1); when it equals
                    ' -2147484 or 0, the field stays empty.
                    v = Att_info(1).bar(2).num
                    If v <> -2147484 And v <> 0 Then
                        val = v
                    End If
                Case "POU.NUEXTBAR"
                    val = Att_info(1).bar(2).ext
                Case "POU.EXTBAR"
                    ' Only extremities 0 and 1 get a label ("Début" or "Fin"); any other value
                    ' leaves the field empty.
                    Select Case Att_info(1).bar(2).ext
                        Case 0 : val = "Début"
                        Case 1 : val = "Fin"
                    End Select
                Case "POU.NUGRP"
                    val = ""
                    v = Att_info(1).bar(2).GRP
                    If v <> -2147484 And v <> 0 Then
                        val = v
                    End If


                ' An unknown code yields "???" rather than an empty string, which sets it apart
                ' from a known code that has no value.
                Case Else : val = "???"
            End Select
        End If

        Return val
    End Function


End Module
