' Builds display labels for bolt sets and profiles, computes the largest force on a bolt in a
' rectangular bolt group under shear, axial force and an eccentric moment, and drives the
' floor-attachment connection form. The form routines share the module-level section_tmp: the
' type-click handler resets it to a flat stiffener or an angle profile, and both that handler and
' the reader compare its b and h to decide whether the leg choice matters. ATT_LoadProp fills a
' value structure and a matching flag structure side by side, so callers can tell which fields the
' file actually set. The last two routines write text blocks for a cut's section properties and
' for an attachment's error messages.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Partial Module Calcul_Attaches_Planchers
    '-----------------------------------------------------------------------------------------------------

    '-----------------------------------------------------------------------------------------------------
    Public Function LibelléBouAtt(ByRef b As t_bou_att) As String
        '-----------------------------------------------------------------------------------------------------

        Dim BS As String
        ' Pince and trusquin are multiplied by this factor for display while the diameter is shown
        ' as stored, so pince_cal 0.035 prints as "p=35".
        Dim mm As Single
        mm = 1000
        ' A zero diameter marks a welded joint, whose label carries no bolt details at all.
        If b.dia = 0 Then
            BS = "Soudure"
        Else
            BS = "d=" & CStr(b.dia) &
                    " tq=" & CStr(b.trusq_cal * mm) &
                    " p=" & CStr(b.pince_cal * mm) &
                    " nb=" & CStr(b.nbre_cal)
        End If
        Return BS

    End Function
    '-----------------------------------------------------------------------------------------------------
    Public Function LibelléBouAtt2(ByRef b As t_bou_att) As String
        '-----------------------------------------------------------------------------------------------------

        Dim BS As String
        Dim mm As Single
        BS = ""
        mm = 1000
        ' Only a bolted joint with a positive horizontal distance gets the "x2" suffix, e.g.
        ' Dist_H_cal 0.07 gives "x2 dh=70"; a welded joint never does.
        If b.dia > 0 And b.Dist_H_cal > 0 Then BS = "x2 dh=" & CStr(b.Dist_H_cal * mm)
        ' The pince flag is appended even when the first part is empty, so the result can start
        ' with a space.
        If b.pb_pince Then BS = BS & " PbPince"
        Return BS

    End Function
    '-----------------------------------------------------------------------------------------------------
    Public Sub ImprDim_m(ByRef pro As Tprof) ' MODIF 30-06-2006
        '-----------------------------------------------------------------------------------------------------

        s(1) = Mid(libcod, pro.typ + 1, 1)
        ' Fills the shared s and v slots read by Pusin(-46); s(1) is the character of libcod at
        ' position typ+1, so typ 0 selects its first character, and each dimension is scaled by
        ' 1000.
        v(2) = pro.h * 1000
        v(3) = pro.tw * 1000
        v(4) = pro.b * 1000
        v(5) = pro.tf * 1000
        v(6) = pro.r * 1000
        Call Pusin(-46, True)

    End Sub
    '-----------------------------------------------------------------------------------------------------
    Public Sub Reseau_Boulons_Cisaillé_Excentricités(ByRef dmax_x As Single, ByVal Ny As Short, ByRef dmax_y As Single, ByVal Nx As Short, ByRef vmaxbou As Single, ByRef nuMsgErr As Short, ByRef V0 As Single, Optional ByRef eV0 As Single = 0, Optional ByRef n0 As Single = 0, Optional ByRef eN0 As Single = 0)
        '-----------------------------------------------------------------------------------------------------
        Dim a, b As Single
        Dim i, j, J0 As Short
        Dim m0, Ip, n0_b, v0_b As Single
        Dim nbou As Short
        Dim army(100) As Single, v As Single
        Dim armx As Single
        Dim arm(100) As Single
        Dim Ixy(100) As Single
        Dim dist_i As Single
        Dim Ri As Single
        Dim n_i As Single
        Dim a_i As Single
        Dim v_i As Single

        ' Moment about the group centre, built from the shear and axial force times their
        ' eccentricities; both default to zero, giving no moment.
        m0 = eV0 * V0 + eN0 * n0
        ' Nx and Ny are passed by value, so raising them to 1 only affects this calculation.
        If Nx <= 0 Then Nx = 1
        If Ny <= 0 Then Ny = 1
        nbou = Nx * Ny
        ' A single bolt cannot take a moment, so it is valid only when m0 is practically zero;
        ' otherwise error -175 is returned with a very large force.
        If nbou = 1 Then
            If Math.Abs(m0) < 0.000001 Then
                vmaxbou = Math.Sqrt(car(V0) + car(n0))
                nuMsgErr = 0
            Else
                nuMsgErr = -175 ' retour erreur application incorrecte du code
                vmaxbou = 999999999
            End If
        Else
            ' Above 100 bolts the local arrays would overflow, so error -176 is returned and
            ' vmaxbou is left as the caller passed it.
            If nbou <= 100 Then
                If Nx = 1 Then
                    a = 0
                Else
                    ' Spacing between rows; with dmax_x 0.2 and Nx 3, a is 0.1, placing bolts at
                    ' -0.1, 0 and 0.1.
                    a = dmax_x / (Nx - 1)
                End If
                If Ny = 1 Then
                    b = 0
                Else
                    b = dmax_y / (Ny - 1)
                End If
                i = 0
                ' The grid starts at minus half the overall width so the bolt pattern is centred
                ' on the origin where m0 acts.
                armx = -dmax_x / 2
                Ip = 0
                For j = 1 To Nx
                    v = -dmax_y / 2
                    For J0 = 1 To Ny
                        i = i + 1
                        arm(i) = armx
                        army(i) = v
                        ' Ixy holds car of the bolt's two coordinates and Ip sums them over the
                        ' grid, giving the distance used below and the group total the moment is
                        ' shared by.
                        Ixy(i) = car(armx) + car(v)
                        Ip = Ip + Ixy(i)
                        v = v + b
                    Next
                    armx = armx + a
                Next
                vmaxbou = 0
                ' Shear and axial force are first shared equally between all bolts before the
                ' moment part is added.
                v0_b = V0 / nbou
                n0_b = n0 / nbou
                ' Ip stays zero when both overall dimensions are zero, i.e. every bolt sits at the
                ' centre, so the moment share cannot be computed and error -175 is returned with
                ' 999.
                If Ip > 0 Then
                    For i = 1 To nbou
                        dist_i = Math.Sqrt(Ixy(i))
                        ' The moment force on a bolt grows with its distance from the centre, so
                        ' the corner bolts get the largest share.
                        Ri = m0 * dist_i / Ip
                        n_i = n0_b
                        a_i = v0_b
                        ' A bolt exactly at the centre takes no moment force, and skipping it
                        ' avoids dividing by a zero distance.
                        If dist_i > 0 Then
                            ' The moment force acts perpendicular to the bolt's arm, so its axial
                            ' part follows the y arm and its shear part follows the x arm, with
                            ' opposite signs.
                            n_i = n_i - Ri * army(i) / dist_i
                            a_i = a_i + Ri * arm(i) / dist_i
                        End If
                        v_i = Math.Sqrt(car(n_i) + car(a_i))
                        ' vmaxbou keeps the largest combined force over all bolts, starting from
                        ' zero.
                        vmaxbou = maxi(vmaxbou, v_i) '  vmaxbou avec excentrement
                    Next
                    nuMsgErr = 0
                Else
                    vmaxbou = 999
                    nuMsgErr = -175 ' retour erreur aplication incorrecte du code
                End If
            Else
                nuMsgErr = -176 ' retour erreur trop de boulons
            End If
        End If
    End Sub
    '-----------------------------------------------------------------------------------------------------
    Public Sub AttPlnch_InitVal_Connec(ByRef frm As Object, ByRef Typ_Connec As e_typ_elt_connec, ByRef Pos_Elt_connec As e_pos_elt_connec, ByRef GdAilePorteur As Boolean, Optional ByRef ini As Boolean = False)
        '-----------------------------------------------------------------------------------------------------
        With frm
            With .cmb_Connectyp
                ' With ini True the lists are already filled and only the selection is reset, so
                ' items are not added twice.
                If Not ini Then
                    With .items
                        .add("cornière")
                        .add("raidisseur")
                        .add("plat_plié")
                        .add("platine")
                    End With
                End If
                ' The enum value is used directly as the list index, so the item order above must
                ' match e_typ_elt_connec.
                .SelectedIndex = Typ_Connec
            End With
            With .cmb_Connec_PosElt2
                If Not ini Then
                    With .items
                        .add("droite") 'i = 0 à droite
                        .add("gauche") 'i = 1 à gauche
                        .add("ensemble") 'i = 2 ensemble
                    End With
                End If
                .SelectedIndex = Pos_Elt_connec
            End With
            With .cmb_CorniereAilePorteur
                If Not ini Then
                    With .items
                        .add("Grande aile") ' 0 grande aile
                        .add("Petite aile") ' 1 petite aile
                    End With
                End If
                ' Index 0 is the large leg and 1 the small leg, the same mapping
                ' AttPlnch_LireValConnec reads back.
                .Selectedindex = IIf(GdAilePorteur, 0, 1)
            End With
            If Not ini Then
                Call ini_smallSECTION_icon(.imgC_SEC, .imgC_SEC_moins, .imgC_SEC_plus)
            End If
        End With

    End Sub
    '-----------------------------------------------------------------------------------------------------
    Public Function AttPlnch_LireValConnec(ByRef frm As Object, ByRef Typ_Elt_Connec As e_typ_elt_connec, ByRef Pos_Elt_connec As e_pos_elt_connec, ByRef GdAilePorteur As Boolean) As Boolean
        '-----------------------------------------------------------------------------------------------------
        'Renvoie GdAilePorteur car 1:  petite aile 0:grande aile
        With frm
            Typ_Elt_Connec = .cmb_Connectyp.SelectedIndeX
            ' Only an angle is accepted here; any other type shows message -178 and returns False
            ' with the position and leg arguments left unchanged.
            If Typ_Elt_Connec <> e_typ_elt_connec.corniere Then
                Call affmsg(-178, "", "", "", "")
                Return False
            End If
            Pos_Elt_connec = .cmb_Connec_poselt2.SelectedIndeX
            ' For an equal-leg angle the leg choice makes no difference, so it is forced to the
            ' large leg whatever the combo shows.
            If Typ_Elt_Connec = e_typ_elt_connec.corniere And section_tmp.pro.b <> section_tmp.pro.h Then
                GdAilePorteur = (.cmb_CorniereAilePorteur.SelectedIndeX = 0)
            Else
                GdAilePorteur = True
            End If
            Return True
        End With
    End Function
    '-----------------------------------------------------------------------------------------------------
    Public Sub AttPlnch_cmb_ConnecTyp_click(ByRef frm As Object)
        '-----------------------------------------------------------------------------------------------------

        Dim retour As Short
        Dim _ConnecTyp As e_typ_elt_connec
        _ConnecTyp = frm.cmb_ConnecTyp.SelectedIndeX
        If _ConnecTyp = e_typ_elt_connec.Raidisseur Then
            ' The section is reset only when it is not already a rectangle, so a stiffener the
            ' user has already sized is kept when the type is chosen again.
            If section_tmp.pro.typ <> e_SectionForm.R Then ' on a changé de raidisseur
                section_tmp.nuprf = 0
                section_tmp.pro.typ = e_SectionForm.R
                section_tmp.pro.r = 0
                section_tmp.pro.h = 0.1
                section_tmp.pro.tw = 0.01
                section_tmp.pro.b = 0
                section_tmp.pro.tf = 0
                ' The geometric properties are recomputed from the new 0.1 by 0.01 rectangle
                ' before the section button label is refreshed from them.
                CarGeo(section_tmp.pro.typ, section_tmp.pro.h, section_tmp.pro.tw, section_tmp.pro.b, section_tmp.pro.tf, section_tmp.car)
                frm.cmdC_SECTION.Text = Libellésection(section_tmp, False, 1, 1000, False, -1)
            End If
        Else
            If section_tmp.pro.typ <> e_SectionForm.L Then
                ' Any non-stiffener type loads the "CAI" 120 profile, but only if the current
                ' section is not already an L.
                profcar_metre("CAI", 120, section_tmp.nuprf, section_tmp.car, section_tmp.pro, retour)
                frm.cmdC_SECTION.Text = Libellésection(section_tmp, False, 1, 1000, False, -1)
                ' For a folded plate nuprf is cleared after loading, so the geometry stays while
                ' the link to the catalogue profile is dropped.
                If _ConnecTyp = e_typ_elt_connec.plat_plié Then section_tmp.nuprf = 0 ' exclut les profilés d'entrée
            End If
        End If
        ' The leg selector is shown only for an unequal angle, the same condition
        ' AttPlnch_LireValConnec uses to read it.
        frm.cmb_CorniereAilePorteur.Visible = (_ConnecTyp = e_typ_elt_connec.corniere And section_tmp.pro.b <> section_tmp.pro.h)
    End Sub
    '------------------------------------------------------------------------------------------------------------
    Public Sub BL03_Ini_C_PosZ(ByRef cmb As ComboBox)
        '------------------------------------------------------------------------------------------------------------
        cmbAddItemData(cmb, "grugeage sup", 2, "", False, False)
        ' Item data codes run from 2 for the upper notch down to -2 for the lower one, with 0 on
        ' the joist axis and 20 kept apart for centring on the axis.
        cmbAddItemData(cmb, "dessus solive", 1, "", False, False)
        cmbAddItemData(cmb, "axe solive", 0, "", False, False)
        cmbAddItemData(cmb, "dessous solive", -1, "", False, False)
        cmbAddItemData(cmb, "grugeage inf", -2, "", False, False)
        cmbAddItemData(cmb, "centré axe solive", 20, "", False, False)
    End Sub

    '-----------------------------------------------------------------------------------------------------
    Public Sub ATT_LoadProp(ByRef ficpro As String, ByRef CCmn As t_cmn,
                                                ByRef VCmn As t_cmn,
                                                ByRef Ctab As t_At3_don, ByRef Vtab As t_At3_don)
        '-----------------------------------------------------------------------------------------------------
        Dim f As Single
        Dim JuskK As Short
        Dim s(100) As String
        Dim v(100) As Single
        Dim t As String
        Dim blCmn As New t_cmn
        Dim blatt As New t_At3_don(0)
        ' The flag structures are reset to blank, so after loading only keywords found in the file
        ' are marked; VCmn and Vtab are not reset, and fields absent from the file keep the
        ' caller's values.
        CCmn = blCmn
        Ctab.setFrom(blatt)
        JuskK = FreeFile()
        FileOpen(JuskK, ficpro, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        Do While Not EOF(JuskK)
            t = ""
            ' Each line is split into words in s, with the keyword in s(1), and numbers in v; f is
            ' the first numeric value, v(2).
            FicProp_LineInput(JuskK, s, v, t)
            f = v(2)
            Select Case s(1)
                Case "GRP"
                    VCmn.groupe = v(2)
                    CCmn.groupe = 1
                Case "MAT"
                    VCmn.nu = NuMaterio(s(2), False, -2147484)
                    CCmn.nu = 1
                Case "NOM"
                    VCmn.nom = s(2)
                    CCmn.nom = "1"
                Case "REV"
                    Vtab.nurev = REV_Name2nu(s(2), False)
                    Ctab.nurev = 1
                Case "NO_REV" ' pour compatibilite ascendante
                    ' An old file with NO_REV is read as revision number 0.
                    Vtab.nurev = 0
                    Ctab.nurev = 1
                Case "TYPE"
                    Vtab.c_typ = v(2)
                    ' Flags use -1, 1, "1" or True depending on the field type; each only means
                    ' the field was set by the file.
                    Ctab.c_typ = -1
                    Vtab.c_pos = v(3)
                    Ctab.c_pos = -1
                    Vtab.GdAile_Porteur = v(4) <> 0
                    Ctab.GdAile_Porteur = True
                Case "SECTION"
                    FicProp_LoadSection(Vtab.C_Sec, s, v)
                    Ctab.C_Sec.nuprf = 1
                Case "JEU"
                    Vtab.jeu = f
                    Ctab.jeu = -1
                Case "GRUG_SUP_H"
                    Vtab.grug_sup_ini.h = f
                    Ctab.grug_sup_ini.h = -1
                Case "GRUG_SUP_L"
                    Vtab.grug_sup_ini.l = f
                    Ctab.grug_sup_ini.l = -1
                Case "GRUG_INF_H"
                    Vtab.grug_inf_ini.h = f
                    Ctab.grug_inf_ini.h = -1
                Case "GRUG_INF_L"
                    Vtab.grug_inf_ini.l = f
                    Ctab.grug_inf_ini.l = -1
                Case "GRUG_LAT_H"
                    Vtab.grug_lat_ini.h = f
                    Ctab.grug_lat_ini.h = -1
                Case "GRUG_LAT_L"
                    Vtab.grug_lat_ini.l = f
                    Ctab.grug_lat_ini.l = -1
                Case "CLASSE_BOU"
                    Vtab.Classe_bou = f
                    Ctab.Classe_bou = -1
                Case "P_BOU"
                    Vtab.P_BOU.dia = v(2)
                    Vtab.P_BOU.pince = v(3)
                    Vtab.P_BOU.trusq = v(4)
                    Vtab.P_BOU.nbre = v(5)
                    Vtab.P_BOU.Dist_H = v(6)
                    Ctab.P_BOU.dia = -1
                    Ctab.P_BOU.pince = -1
                    Ctab.P_BOU.trusq = -1
                    Ctab.P_BOU.nbre = -1
                    Ctab.P_BOU.Dist_H = -1
                Case "S_BOU"
                    Vtab.S_bou.dia = v(2)
                    Vtab.S_bou.pince = v(3)
                    Vtab.S_bou.trusq = v(4)
                    Vtab.S_bou.nbre = v(5)
                    Vtab.S_bou.Dist_H = v(6)
                    Ctab.S_bou.dia = -1
                    Ctab.S_bou.pince = -1
                    Ctab.S_bou.trusq = -1
                    Ctab.S_bou.nbre = -1
                    Ctab.S_bou.Dist_H = -1
                Case "C_POSZ"
                    ' C_POSZ sets both position and offset, while the C.POSZ form below sets only
                    ' the position and leaves the offset to a separate C_DZ line.
                    Vtab.C_PosZ = v(2)
                    Ctab.C_PosZ = -1
                    Vtab.C_Dz = v(3)
                    Ctab.C_Dz = -1
                Case "C.POSZ"
                    Vtab.C_PosZ = v(2)
                    Ctab.C_PosZ = -1
                Case "C_DZ"
                    Vtab.C_Dz = f
                    Ctab.C_Dz = -1
                Case "C_LNG"
                    Vtab.C_lng_ini = f
                    Ctab.C_lng_ini = -1
                Case "DOUBLE_SOLIVE"
                    Vtab.DoubleSolive = f <> 0
                    Ctab.DoubleSolive = True
            End Select
        Loop
        ' Keywords not listed above are ignored, so unknown lines never stop the load.
        FileClose(JuskK)
    End Sub
    '-----------------------------------------------------------------------------------------------------
    Public Sub G_NotaCarNet(ByRef iCUT As Short, ByRef X As Single, ByRef Y As Single)
        '-----------------------------------------------------------------------------------------------------
        Dim s(10) As String
        Dim Nbt As Short
        ' The drawing origin is set to top-left and the cursor moved to (X, Y), so the text block
        ' is drawn downward from that point.
        glorg(e_lorg.sup_gauche)
        GDrawWidth(1)
        Call Gcsize(4, 0.6)
        Call gmove(X, Y)
        Nbt = Nbt + 1
        s(Nbt) = "Coupe" & CStr(iCUT)
        With A03_CARnet(iCUT)
            Nbt = Nbt + 1 : s(Nbt) = "Sx    =" & RTF_DelCMD(Format_SEC(.a, False), False)
            Nbt = Nbt + 1 : s(Nbt) = "Iz    =" & RTF_DelCMD(Format_DIM4(.Iz, False), False)
            Nbt = Nbt + 1 : s(Nbt) = "Welz.s=" & RTF_DelCMD(Format_DIM3(.WelYs, False), True)
            Nbt = Nbt + 1 : s(Nbt) = "Welz.i=" & RTF_DelCMD(Format_DIM3(.WelYi, False), True)
        End With
        With A03_CoupeNette(iCUT)
            ' The height is the cut's span Ymax minus Ymin, with the centroid distances to the
            ' lower and upper edges listed after it.
            Nbt = Nbt + 1 : s(Nbt) = "h     =" & RTF_DelCMD(Format_DIM(.Ymax - .Ymin, False, e_ZeroMode.formated), False)
            Nbt = Nbt + 1 : s(Nbt) = "cdg-inf=" & RTF_DelCMD(Format_DIM(.hINF, False, e_ZeroMode.formated), False)
            Nbt = Nbt + 1 : s(Nbt) = "cdg-sup=" & RTF_DelCMD(Format_DIM(.hSUP, False, e_ZeroMode.formated), False)
        End With
        ' Only the Nbt lines filled above are drawn, out of the 10 the array can hold.
        g_bloc_textes(Nbt, s, 1, False)
    End Sub
    '------------------------------------------------------------------------------------------------------------
    Public Sub BL03_Graph_LstErr(ByRef att As t_At3_don)
        '------------------------------------------------------------------------------------------------------------
        Dim n, J0 As Short
        ' The number of messages shown is the smallest of the attachment's error count, the
        ' display option limit and 20.
        n = minis(att.nberr, OptAffAtt(e_typatt.Sol_Attache).Aff_NbErr, 20, -939393, -939393, -939393, -939393)
        If n > 0 Then
            ' The array is sized only once n is known and filled from index 1, matching the numsg
            ' numbering.
            Dim s(n) As String
            For J0 = 1 To n
                s(J0) = msgout(att.numsg(J0), "", "", "")
            Next
            g_bloc_textes(n, s, 1, False)
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------
End Module
