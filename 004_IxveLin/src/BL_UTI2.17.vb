' Reads keyword-tagged records into shared settings, one routine per joint type. Each routine
' loops nlin times, calls UTILectLig(27), upper-cases the keyword in xac(1) and copies the
' matching fields from xai, xad, xas or xac into Eclisse or into module-level display variables.
' BLUTI_Load06 fills the design and result data of Eclisse. The other routines fill display
' options and pass GEN. records (and, in 10 and 04, GENGOU. records) to OptAffAtt_LoadUTI or
' OptAffGou_LoadUTI. A keyword that matches no case is skipped, and a repeated keyword overwrites
' the values stored before it.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports System


Partial Friend Class BL_UTI2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills Eclisse from nlin records: plain settings, plate sections and indexed bolt groups and
    ''' bolt results. The values land in fields and array slots that other code reads later.
    ''' </summary>
    Public Sub BLUTI_Load06()
        Dim ii, kk, jj As Short
        Dim xst As String

        ' UTILectLig is called before xac, xai, xad or xas are read, so every Case works on the
        ' record just fetched in this pass.
        For ii = 1 To nlin

            UTILectLig(27)

            ' UCase makes the keyword match case-insensitive, so "cal1" and "CAL1" take the same
            ' branch.
            xst = UCase(xac(1))
            Select Case xst

                Case "CAL1"
                    Eclisse.DeformationGenante = xai(1)
                    ' Only the magnitude is kept, so a stored -5 and a stored 5 both give 5.
                    Eclisse.Verif_MaxDistance = Math.Abs(xai(2))
                    Eclisse.Filetage_NoCis = xai(3)
                    Eclisse.ProfilesCollisionTolerance = CSng(xad(4))
                Case "CAL2"
                    ' The friction coefficient comes from xas, not xad like most decimal values in
                    ' this routine.
                    Eclisse.coef_frot = xas(1)
                    Eclisse.ClasseAttHR = xai(2)
                    Eclisse.NoTest_MaxEdgeX = xai(3)

                Case "FICBOU"
                    ' The text field gives the file name, while the numeric fields of the same
                    ' record fill the class and the sig value of RESBOU_Cls.
                    Eclisse.BouFic = xac(2)
                    Eclisse.BouCls = xad(1)
                    Eclisse.RESBOU_Cls.sig = xad(2)

                Case "POU1"
                    Eclisse.jeu = xad(1)

                Case "PLA1"
                    ' The material number is looked up from the name text in xac(2), while the
                    ' position and both lengths come from the numeric fields.
                    Eclisse.PLA_numat = NuMaterio(xac(2), True, -2147484)
                    Eclisse.PLa_pos = xai(1)
                    Eclisse.PLA_long_ini = xad(2)
                    Eclisse.PLa_long_cal = xad(3)
                Case "PLA2"
                    ' "" < xac(2) holds only for a non-empty name, so an empty name stores 0. IIf
                    ' evaluates both arguments, so REV_Name2nu still runs on an empty name, but
                    ' its result is thrown away.
                    Eclisse.PLA_nurev = IIf("" < xac(2), REV_Name2nu(xac(2), True), 0)

                Case "PLE1"
                    Eclisse.PLe_numat = NuMaterio(xac(2), True, -2147484)
                    Eclisse.PLe = xai(1)
                    Eclisse.PLe_long_ini = xad(2)
                    Eclisse.PLe_long_cal = xad(3)
                Case "PLE2"
                    Eclisse.PLe_nurev = IIf("" < xac(2), REV_Name2nu(xac(2), True), 0)

                Case "PLI1"
                    ' Besides the fields shared with PLA1 and PLE1, PLI1 reads a fourth value into
                    ' PLI_x.
                    Eclisse.PLi_numat = NuMaterio(xac(2), True, -2147484)
                    Eclisse.PLi = xai(1)
                    Eclisse.PLi_long_ini = xad(2)
                    Eclisse.PLi_long_cal = xad(3)
                    Eclisse.PLI_x = xad(4)
                Case "PLI2"
                    Eclisse.PLi_nurev = IIf("" < xac(2), REV_Name2nu(xac(2), True), 0)

                Case "BOU_AME1"
                    ' The bolt settings for AME and AIL share one layout: diameter, clearance, an
                    ' X-symmetry flag and a group count. This keeps the two branches parallel.
                    Eclisse.BouAme_Dia = xad(1)
                    Eclisse.BouAme_Jeu = xad(2)
                    Eclisse.BouAME_SymX = xai(3)
                    Eclisse.BouAme_NbGrp = xai(4)
                Case "BOU_AME2"
                    Eclisse.RESBOU_BouAme.DiaCle = xad(1)
                    Eclisse.RESBOU_BouAme.DiaRond = xad(2)
                    Eclisse.RESBOU_BouAme.DiaTrou = xad(3)
                    Eclisse.RESBOU_BouAme.surf = xad(4)
                Case "BOU_AME_CDG"
                    Eclisse.BouAme_Cal.cdg_x = xad(1)
                    Eclisse.BouAme_Cal.cdg_y = xad(2)

                Case "BOU_AIL1"
                    Eclisse.BouAil_Dia = xad(1)
                    Eclisse.BouAil_Jeu = xad(2)
                    Eclisse.BouAIL_SymX = xai(3)
                    Eclisse.BouAil_NbGrp = xai(4)
                Case "BOU_AIL2"
                    Eclisse.RESBOU_BouAil.DiaCle = xad(1)
                    Eclisse.RESBOU_BouAil.DiaRond = xad(2)
                    Eclisse.RESBOU_BouAil.DiaTrou = xad(3)
                    Eclisse.RESBOU_BouAil.surf = xad(4)
                Case "BOU_AIL_CDG"
                    Eclisse.BouAil_cal.cdg_x = xad(1)
                    Eclisse.BouAil_cal.cdg_y = xad(2)

                Case "BOU_AME_GRP"
                    ' The group index is the text of xac(2) converted with Val. "3" gives slot 3,
                    ' text with no digits gives 0, and under Option Strict Off a decimal such as
                    ' "2.5" is rounded when stored into the Short.
                    jj = Val(xac(2))
                    ' Each group gets a start position, offsets dX and dy, counts Nx and Ny, and
                    ' spacings ex and ey, read from the alternating integer and decimal fields 1
                    ' to 7.
                    Eclisse.BouAME(jj).PosP0 = xai(1)
                    Eclisse.BouAME(jj).dX = xad(2)
                    Eclisse.BouAME(jj).dy = xad(3)
                    Eclisse.BouAME(jj).Nx = xai(4)
                    Eclisse.BouAME(jj).ex = xad(5)
                    Eclisse.BouAME(jj).Ny = xai(6)
                    Eclisse.BouAME(jj).ey = xad(7)
                Case "BOU_AME_RES"
                    ' The bolt result slot is also chosen by the record's own xac(2) index, so
                    ' results can come in any order. An index seen twice keeps the later values.
                    kk = Val(xac(2))
                    Eclisse.BouAme_Lst(kk).X = xad(1)
                    Eclisse.BouAme_Lst(kk).Y = xad(2)
                    Eclisse.BouAme_Lst(kk).nugrp = xai(3)
                    ' pb_colli, pb_pince and pb_dist are integer flags taken from fields 5 to 7 of
                    ' the same record.
                    Eclisse.BouAme_Lst(kk).tx = xad(4)
                    Eclisse.BouAme_Lst(kk).pb_colli = xai(5)
                    Eclisse.BouAme_Lst(kk).pb_pince = xai(6)
                    Eclisse.BouAme_Lst(kk).pb_dist = xai(7)

                Case "BOU_AIL_GRP"
                    jj = Val(xac(2))
                    Eclisse.BouAIL(jj).PosP0 = xai(1)
                    Eclisse.BouAIL(jj).dX = xad(2)
                    Eclisse.BouAIL(jj).dy = xad(3)
                    Eclisse.BouAIL(jj).Nx = xai(4)
                    Eclisse.BouAIL(jj).ex = xad(5)
                    Eclisse.BouAIL(jj).Ny = xai(6)
                    Eclisse.BouAIL(jj).ey = xad(7)
                Case "BOU_AIL_RES"
                    kk = Val(xac(2))
                    Eclisse.BouAil_Lst(kk).X = xad(1)
                    Eclisse.BouAil_Lst(kk).Y = xad(2)
                    Eclisse.BouAil_Lst(kk).nugrp = xai(3)
                    Eclisse.BouAil_Lst(kk).tx = xad(4)
                    Eclisse.BouAil_Lst(kk).pb_colli = xai(5)
                    Eclisse.BouAil_Lst(kk).pb_pince = xai(6)
                    Eclisse.BouAil_Lst(kk).pb_dist = xai(7)

                Case Else
                    ' Keywords with no exact case are tested for a plate prefix. The record then
                    ' goes to BLUTI_LoadSEC with the section of that plate. PLA1 and PLA2 never
                    ' reach here, since they have no underscore.
                    If wStrLeft(xst, "PLA_") Then
                        BLUTI_LoadSEC(xst, Eclisse.PLa_sec)
                    ElseIf wStrLeft(xst, "PLE_") Then
                        BLUTI_LoadSEC(xst, Eclisse.PLe_sec)
                    ElseIf wStrLeft(xst, "PLI_") Then
                        BLUTI_LoadSEC(xst, Eclisse.PLi_sec)
                    End If

            End Select

        Next

    End Sub


    ''' <summary>
    ''' Loads the display options for the Splice1 joint type. Only the MISEPAGE and DIV keywords set
    ''' BL06 variables; any other keyword is ignored.
    ''' </summary>
    Public Sub BLUTI_Load06_Aff()
        Dim ii As Short
        Dim xst As String

        For ii = 1 To nlin

            UTILectLig(27)

            xst = UCase(xac(1))
            ' Any keyword starting with GEN. is passed whole, with the joint type, to the shared
            ' attribute loader instead of being matched here.
            If wStrLeft(xst, "GEN.") Then
                Call OptAffAtt_LoadUTI(e_JType.Splice1, xst)
            Else

                Select Case xst
                    Case "MISEPAGE"
                        BL06_Vue_DxElevCoupe_ini = xad(1)
                        BL06_Vue_DyElevDessus_ini = xad(2)
                        ' MISEPAGE uses integer fields 5 and 6 for the view positions and skips
                        ' fields 3 and 4.
                        BL06_Vue_PosDessus = xai(5)
                        BL06_Vue_PosCoupe = xai(6)
                    Case "DIV"
                        BL06_OptAff_Max_nu = xai(1)
                        BL06_OptAff_Max_BouAME_vec = xai(2)
                        BL06_OptAff_Max_BouAME_val = xai(3)
                        BL06_VueCoupe_DessinCongés = xai(4)
                        BL06_VuePersp_DessinCongés = xai(5)
                End Select
            End If

        Next

    End Sub


    ''' <summary>
    ''' Same loop as BLUTI_Load06_Aff, for the Enc_PouPou joint type, filling the A07 and BL07
    ''' display settings.
    ''' </summary>
    Public Sub BLUTI_Load07_Aff()
        Dim ii As Short
        Dim xst As String

        For ii = 1 To nlin

            UTILectLig(27)

            xst = UCase(xac(1))
            If wStrLeft(xst, "GEN.") Then
                Call OptAffAtt_LoadUTI(e_JType.Enc_PouPou, xst)
            Else

                Select Case xst
                    Case "PLA.COT_DEBORDS"
                        A07_Pla_Debordsup_Cot = xad(1)
                        A07_Pla_Debordinf_Cot = xad(2)
                    Case "PLA.POS2"
                        A07_XVuePlat = xad(1)
                        A07_YVuePlat = xad(2)
                    Case "NOTA"
                        ' NOTA holds six integer flags: fields 1 to 3 for the D side and fields 4
                        ' to 6 for the G side, each as MzSup, Mzinf and nx.
                        BL07_NotasBOU_D_MzSup = xai(1)
                        BL07_NotasBOU_D_Mzinf = xai(2)
                        BL07_NotasBOU_D_nx = xai(3)
                        BL07_NotasBOU_G_MzSup = xai(4)
                        BL07_NotasBOU_G_Mzinf = xai(5)
                        BL07_NotasBOU_G_nx = xai(6)
                    Case "DIV"
                        A07_AffPointAccroch = xai(1)
                        A07_NoErrPouG = xai(2)
                        A07_ElevBou_axes = xai(3)
                        A07_ElevBou_trous = xai(4)
                        A07_ElevBou_Cotations = xai(5)

                End Select

            End If

        Next

    End Sub

    ''' <summary>
    ''' Loads the display options for the TubeBride joint type, splitting keywords by prefix before
    ''' matching the remaining suffix.
    ''' </summary>
    Public Sub BLUTI_Load09_Aff()
        Dim ii As Short
        Dim xst As String


        For ii = 1 To nlin

            UTILectLig(27)

            xst = UCase(xac(1))
            If wStrLeft(xst, "GEN.") Then
                Call OptAffAtt_LoadUTI(e_JType.TubeBride, xst)

            ElseIf wStrLeft(xst, "VUE_PLA_") Then
                ' Mid drops the prefix. For "VUE_PLA_MSK", Len("VUE_PLA_") is 8, so Mid starts at
                ' character 9 and yields "MSK".
                Select Case Mid(xst, Len("VUE_PLA_") + 1)
                    Case "MSK"
                        A09_VueBRD_MasquerTUBE = xad(1)
                End Select

            ElseIf wStrLeft(xst, "VUE_ELEV_") Then
                ' The same suffix can mean different things under different prefixes, so "MSK"
                ' here sets the elevation masks rather than the plate view mask.
                Select Case Mid(xst, Len("VUE_ELEV_") + 1)
                    Case "MSK"
                        A09_Elev_mskPLAg = xai(1)
                        A09_Elev_mskPLAd = xai(2)
                    Case "BOU"
                        A09_ElevBou_axes = xai(1)
                        A09_ElevBou_trous = xai(2)

                End Select
            End If

        Next

    End Sub


    ''' <summary>
    ''' Loads the display options for the TubeGusset joint type. GENGOU. records fill A10_ElevPGOU
    ''' through OptAffGou_LoadUTI.
    ''' </summary>
    Public Sub BLUTI_Load10_Aff()
        Dim ii As Short
        Dim xst As String

        For ii = 1 To nlin

            UTILectLig(27)

            xst = UCase(xac(1))
            If wStrLeft(xst, "GEN.") Then
                Call OptAffAtt_LoadUTI(e_JType.TubeGusset, xst)
            ElseIf wStrLeft(xst, "GENGOU.") Then
                Call OptAffGou_LoadUTI(A10_ElevPGOU, xst)
            Else

                Select Case xst
                    Case "ELEV.WLDTXT"
                        ' The weld text is kept as the raw text of field 2, not converted to a
                        ' number.
                        A10_txt_PWLD = xac(2)
                    Case "ELEV.SBOU"
                        A10_Elev_SBOU_axe = xai(1)
                        A10_Elev_SBOU_trou = xai(2)
                    Case "ELEV.SCOT"
                        A10_Elev_SBOU_cotX = xai(1)
                        A10_Elev_SGOU_cotX = xai(2)
                        A10_Elev_SBOU_cotY = xai(3)
                        A10_Elev_SGOU_cotY = xai(4)
                    Case "ELEV.PGOU"
                        A10_Elev_PGOU_ini = xai(1)

                End Select

            End If

        Next

    End Sub


    ''' <summary>
    ''' Mirrors BLUTI_Load10_Aff for the AngleGusset joint type, with A04 targets. Here the weld
    ''' text and the PGOU start value share the single ELEV.DIV record.
    ''' </summary>
    Public Sub BLUTI_Load04_Aff()
        Dim ii As Short
        Dim xst As String

        For ii = 1 To nlin

            UTILectLig(27)

            xst = UCase(xac(1))
            If wStrLeft(xst, "GEN.") Then
                Call OptAffAtt_LoadUTI(e_JType.AngleGusset, xst)
            ElseIf wStrLeft(xst, "GENGOU.") Then
                Call OptAffGou_LoadUTI(A04_ElevPGOU, xst)
            Else

                Select Case xst
                    Case "ELEV.SBOU"
                        A04_Elev_SBOU_axe = xai(1)
                        A04_Elev_SBOU_trou = xai(2)
                    Case "ELEV.SCOT"
                        A04_Elev_SBOU_cotX = xai(1)
                        A04_Elev_SGOU_cotX = xai(2)
                        A04_Elev_SBOU_cotY = xai(3)
                        A04_Elev_SGOU_cotY = xai(4)
                    Case "ELEV.DIV"
                        ' ELEV.DIV mixes field kinds: text from xac(2) and four integers from
                        ' xai(1) to xai(4) in the same record.
                        A04_txt_PWLD = xac(2)
                        A04_Elev_PGOU_ini = xai(1)
                        A04_ElevS_axeNE = xai(2)
                        A04_ElevS_axeTq = xai(3)
                        A04_GOU_LinBloc = xai(4)

                End Select

            End If

        Next

    End Sub

End Class
