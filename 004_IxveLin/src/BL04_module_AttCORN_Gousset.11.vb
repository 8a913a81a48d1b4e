Partial Module BL04_module_AttCORN_Gousset

    ' Index of this joint type in the print options (AttOptED) and display options.
    Public Enum e_typeAtt
        de04 = e_JType.AngleGusset
    End Enum

    ' Section kinds the gusset checks single out (pro.typ).
    Public Enum e_profilé
        cornieres = METAL.e_SectionForm.L
    End Enum

    ' Paragraph break inside a text of the RTF note.
    Private Const RTF_par As String = "\par "

    ' Rotation of the primary section as drawn: turned (PSEC_Tourne) shows its other axis.
    Public Enum t_AffRot
        Rot0 = 0
        Rot90 = 90
    End Enum

    Private Function BL04_PSEC_rot() As t_AffRot
        BL04_PSEC_rot = IIf(Att04.PSEC_Tourne, t_AffRot.Rot90, t_AffRot.Rot0)
    End Function

    ''' <summary>
    ''' Kind of the primary member from its section, as the form tells them apart: an angle, a T
    ''' or a built-up section is a chord, any other a column. With fModule the module's prim_type
    ''' takes it too.
    ''' </summary>
    Public Function BL04_TypePrim(ByVal fModule As Boolean) As e04_prim_type
        Dim t As e04_prim_type
        Select Case Att04.prim_section.pro.typ
            Case METAL.e_SectionForm.C, METAL.e_SectionForm.L, METAL.e_SectionForm.T
                t = e04_prim_type.membrure
            Case Else
                t = e04_prim_type.poteau
        End Select
        If fModule Then prim_type = t
        BL04_TypePrim = t
    End Function

    ' Short label of a group of bolts: number and diameter.
    Private Function LibelléBoulons_Court(ByRef b As t_bl4_bou) As String
        LibelléBoulons_Court = CStr(b.nbre) & " M" & CStr(b.diabou)
    End Function

    ' Distances of a group of bolts: edge distances, spacing and gauge line.
    Private Function LibelléBoulons_Dist(ByRef b As t_bl4_bou) As String
        LibelléBoulons_Dist = "p1=" & RTF_module.FormatDIM(b.pince1) & " e=" & RTF_module.FormatDIM(b.ecart) & _
            " p2=" & RTF_module.FormatDIM(b.pince2) & " tq=" & RTF_module.FormatDIM(b.trusq)
    End Function

    ''' <summary>
    ''' Bolts of a member as calculated (cal) from what the user gave (ini), for a member of
    ''' section pro: the bolt of the bolt file with that diameter (its hole in m, its area in m2
    ''' in res.B_surf), the distances given as ratios (negative) taken on the hole, and the gauge
    ''' line from its mode (see BL04.4: 0 auto, -999 mini, 999 maxi, above 0 a length, below 0 a
    ''' ratio of the leg): on an angle, the gauge table of its leg (auto halfway between its
    ''' bounds), else half the leg. nud names the diagonal (0: the chord) in the errors.
    ''' </summary>
    Private Sub BL04_calcul_bou(ByRef ini As t_bl4_bou, ByRef cal As t_bl4_bou, ByRef res As t_bl4_bou_res, ByRef pro As METAL.Tprof, ByVal nud As Short)
        Dim i, ib, it As Short
        Dim tmin, tmax As Single
        cal = ini
        ib = 0
        For i = 1 To METAL.nbou
            If METAL.bou(i).diabou = ini.diabou Then ib = i : Exit For
        Next
        If ib = 0 Then
            BL04_AjErr(IIf(nud = 0, "Principal", "secondaire" & CStr(nud)), "boulon M" & ini.diabou & " absent du fichier " & METAL.ficbou)
            res.B_surf = 0
        Else
            cal.DiaTrou = METAL.bou(ib).DiaTrou / 1000
            res.B_surf = METAL.bou(ib).surf / 1000000
        End If
        cal.pince1 = Dim_x_Dim(ini.pince1, cal.DiaTrou)
        cal.pince2 = Dim_x_Dim(ini.pince2, cal.DiaTrou)
        cal.ecart = Dim_x_Dim(ini.ecart, cal.DiaTrou)

        tmin = pro.h / 2 : tmax = pro.h / 2
        If pro.typ = METAL.e_SectionForm.L Then
            it = rech_id_trusq(pro.h * 1000)
            If it > 0 Then
                tmin = METAL.Trusq_L(it).trsq_mini / 1000
                tmax = METAL.Trusq_L(it).trsq_maxi / 1000
            End If
        End If
        Select Case ini.trusq
            Case 0 : cal.trusq = (tmin + tmax) / 2
            Case -999 : cal.trusq = tmin
            Case 999 : cal.trusq = tmax
            Case Else : cal.trusq = Dim_x_Dim(ini.trusq, pro.h)
        End Select
    End Sub

    ''' <summary>
    ''' Forces on the bolts of a group of nt bolts in one line at spacing b, for the largest axial
    ''' force MMaxi: f1x its share, f1y the share of the moment of the eccentricity kexc taken by
    ''' the end bolt (elastic, M.rmax/Sum r2), f1 their resultant; then the bolt shear stress
    ''' (1.54 f1 on ncis planes of area Ant), and the bearing stresses on the cis angles of
    ''' thickness cw and on the gusset of thickness nb, bolt diameter di, as the caller's note
    ''' prints them: f1x = N/nt, f1 = √(f1x²+f1y²), τ = 1.54·f1/Ant/ncis, f1/cis/(cw·di) and
    ''' f1/(nb·di) (BL04_calcul_NbrBou). Ed and header are those of the caller.
    ''' </summary>
    Private Sub test_nb_bou_gosub(ByVal cw As Single, ByRef MTRV As Single, ByRef MCRV As Single, ByRef F1 As Single, ByVal MMaxi As Single, _
                                  ByVal nt As Short, ByVal di As Single, ByRef F1X As Single, ByRef F1Y As Single, ByVal Ed As Boolean, ByVal header As String, _
                                  ByVal b As Single, ByVal kexc As Single, ByVal cis As Short, ByVal nb As Single, ByVal Ant As Single, ByVal ncis As Short, ByRef Tauc As Single)
        Dim i As Short, r, rmax, sr2 As Single
        F1X = MMaxi / nt
        F1Y = 0
        If nt > 1 And b > 0 And kexc <> 0 Then
            For i = 1 To nt
                r = (i - (nt + 1) / 2) * b
                sr2 = sr2 + r * r
            Next i
            rmax = (nt - 1) * b / 2
            F1Y = MMaxi * kexc * rmax / sr2
        End If
        F1 = Math.Sqrt(F1X * F1X + F1Y * F1Y)
        Tauc = 0 : If Ant > 0 Then Tauc = 1.54 * F1 / Ant / ncis
        MTRV = 0 : If cw > 0 And di > 0 Then MTRV = F1 / cis / (cw * di)
        MCRV = 0 : If nb > 0 And di > 0 Then MCRV = F1 / (nb * di)
    End Sub

    ''' <summary>
    ''' Ends a row of the check table: its ratio w2 in the ratio column (bold above 1), and keeps
    ''' the largest ratio in w.
    ''' </summary>
    Private Sub Wtx_gosub(ByRef w As Single, ByVal w2 As Single, ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)
        RTFtab_val(5, w2, 0, w2 > 1, RTF_module.e_ZeroMode.formated)
        RTFtab_WriteLine(rtf, False, False, False, IIf(w2 > 1, 5, 0), False)
        w = Math2d.maxi(w, w2)
    End Sub

End Module
