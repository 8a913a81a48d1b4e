' Computes the drawing extents of a splice assembly and prints its table of maximum forces.
' BL06_limstr reorders section sizes and takes half-lengths from the longest plate plus lead-ins.
' It places the section and top views beside the elevation, then returns the extents either as
' flat views with margins or as projected box corners. BL06_Ed_EffMax walks the stored maxima and
' either fills an RTF table or prints formatted text lines, emitting the header once through the
' FM1 flag.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module BL06_module_Eclissage

	'===========================================
	' BL06_module_Eclissage.bas
	' gestion des modules Bolero Attaches : partie eclissage
	' (ensemble des procs utilisees par ATTCH )
	'-------------------------------------------


    '-------------------------------------------
    '- CALCS

    Public Sub BL06_limstr(ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single)
        '==========================================================
        ' calcul de l'encombrement geometrique de la structure : extremites de boite englobante
        '----------------------------------------------------------

        ini_OA()

        ' The ByRef outputs are reset, so a ModeDessin other than 0 or 1 returns an all-zero box,
        ' while mode 1 overwrites them with the first projected corner.
        Xmax = 0 : Xmin = 0 : Ymin = 0 : Ymax = 0

        ' This runs before any section dimension is read below, so every sum uses the converted
        ' sizes.
        BL06_sections_mmTOm()

        ' After the swaps, h holds the larger of h and tw for the inner and outer plate sections.
        If PLiSec.pro.tw > PLiSec.pro.h Then Math2d.swap(PLiSec.pro.h, PLiSec.pro.tw)
        If PLeSec.pro.tw > PLeSec.pro.h Then Math2d.swap(PLeSec.pro.h, PLeSec.pro.tw)

        Dim hPou, bPou, DxPLa As Single
        ' Vertical extents are symmetric about the elevation origin, so only half the beam height
        ' and width are kept.
        hPou = pousec.pro.h / 2
        bPou = pousec.pro.b / 2

        ' DxPLa first takes the longest of PLa and of PLe or PLi where those are enabled. For
        ' example, PLa 0.6 and PLe 0.8 give 0.8, so BasDx is 0.4 plus BarS_amorce.
        DxPLa = Eclisse.PLa_long_cal
        If Eclisse.PLe Then DxPLa = Math2d.maxi(DxPLa, Eclisse.PLe_long_cal)
        If Eclisse.PLi Then DxPLa = Math2d.maxi(DxPLa, Eclisse.PLi_long_cal)
        Dim BasDx, BasDy As Single
        ' BasDx is the reach to the left (Xmin) and BasDy the reach to the right (Xmax), because
        ' each side has its own lead-in.
        BasDx = DxPLa / 2 + OA.BarS_amorce
        BasDy = DxPLa / 2 + OA.BarP_amorce

        ' DxPLa is reused as the width across the web: tw plus two flange widths for C or two
        ' thicknesses for R. With tw 0.01 and a C of b 0.05 this gives 0.11, and bPou becomes
        ' max(0.055, half beam width).
        DxPLa = pousec.pro.tw
        Select Case plasec.pro.typ
            Case METAL.e_SectionForm.C
                DxPLa = DxPLa + 2 * plasec.pro.b
            Case METAL.e_SectionForm.R
                If plasec.pro.tw > plasec.pro.h Then Math2d.swap(plasec.pro.h, plasec.pro.tw)
                DxPLa = DxPLa + 2 * plasec.pro.tw
        End Select
        bPou = Math2d.maxi(DxPLa / 2, bPou)

        ' The section view sits right (+1) or left (-1) of the elevation, offset by the elevation
        ' reach on that side, the gap and the half width bPou. Any other value leaves its position
        ' unchanged.
        Select Case BL06_Vue_PosCoupe
            Case 1 : BL06_OptAff_Coupe.X = BL06_OptAff_Elev.X + BasDy + BL06_Vue_DxElevCoupe + bPou : BL06_OptAff_Coupe.Y = BL06_OptAff_Elev.Y
            Case -1 : BL06_OptAff_Coupe.X = BL06_OptAff_Elev.X - (BasDx + BL06_Vue_DxElevCoupe + bPou) : BL06_OptAff_Coupe.Y = BL06_OptAff_Elev.Y
        End Select

        ' The top view sits above (+1) or below (-1), offset by the half height, the gap and bPou.
        Select Case BL06_Vue_PosDessus
            Case 1 : BL06_OptAff_Dessus.X = BL06_OptAff_Elev.X : BL06_OptAff_Dessus.Y = BL06_OptAff_Elev.Y + hPou + BL06_Vue_DyElevDessus + bPou
            Case -1 : BL06_OptAff_Dessus.X = BL06_OptAff_Elev.X : BL06_OptAff_Dessus.Y = BL06_OptAff_Elev.Y - (hPou + BL06_Vue_DyElevDessus + bPou)
        End Select

        Select Case OptAffAtt(6).ModeDessin

            Case 0
                ' The extents start from the elevation alone, and only the side facing the section
                ' view is then pushed out to that view.
                Xmax = BasDy + OA.MargeD
                Xmin = -(BasDx + OA.MargeG)
                Ymax = hPou + OA.MargeS
                Ymin = -(hPou + OA.MargeI)
                Select Case BL06_Vue_PosCoupe
                    Case 1 : Xmax = BL06_OptAff_Coupe.X + bPou + OA.MargeD
                    Case -1 : Xmin = BL06_OptAff_Coupe.X - (bPou + OA.MargeG)
                End Select
                Dim VueDessus As Boolean = BL06_Vue_PosDessus <> 0
                If VueDessus Then
                    If Eclisse.POU_sec.pro.typ = METAL.e_SectionForm.I And (Eclisse.PLe Or Eclisse.PLi) Then GoTo SautDessous
                    If BL06_OptAff_Dessus.msk_PouG And BL06_OptAff_Dessus.msk_PouD And BL06_OptAff_Dessus.msk_PLa Then VueDessus = False
                End If
SautDessous:
                If VueDessus Then
                    Select Case BL06_Vue_PosDessus
                        Case 1 : Ymax = BL06_OptAff_Dessus.Y + bPou + OA.MargeS
                        Case -1 : Ymin = BL06_OptAff_Dessus.Y - (bPou + OA.MargeI)
                    End Select
                End If

            Case 1
                Dim xBas, yBas, zBas As Single
                ' The box is enlarged by 20% and shifted along z by half the reach difference.
                ' With BasDx 0.5 and BasDy 0.6, xBas is 0.66 and zBas is 0.05, so z spans -0.61 to
                ' 0.71.
                xBas = (BasDy + BasDx) / 2 * 1.2
                zBas = (BasDy - BasDx) / 2
                yBas = hPou * 1.2
                Dim zP As Single : zP = bPou * 1.2
                Dim Xp As Single
                Dim Yp As Single
                Dim k As Boolean, b, h, Ypt As Short
                Dim P3D As g3d.point3d
                Dim P2D As Math2d.point2D
                k = True
                ' Each of the eight corners is projected to 2D. The first one seeds all four
                ' extents, and the others are folded in through Math2d.maxmin.
                For b = -1 To 1 Step 2
                    For h = -1 To 1 Step 2
                        For Ypt = -1 To 1 Step 2
                            P3D = g3d.XYZ_Point3D(zP * Ypt, yBas * h, zBas + xBas * b)
                            P2D = g3d.G3D_Point3DtoPoint2D(P3D)
                            Xp = P2D.x : Yp = P2D.y
                            If k Then
                                k = False
                                Xmin = Xp : Ymin = Yp : Xmax = Xp : Ymax = Yp
                            Else
                                Math2d.maxmin(Xp, Xmax, Xmin, True)
                                Math2d.maxmin(Yp, Ymax, Ymin, True)
                            End If
                        Next Ypt
                    Next h
                Next b

        End Select

    End Sub

#Region "fct(s) affichages des resultats (Eff)"

    ''' <summary>
    ''' One row is written per maximum, indexed 1 to Eclisse.MaxNb. When that count is zero, neither
    ''' a header nor the closing style is produced.
    ''' </summary>
    Private Sub BL06_Ed_EffMax(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
        '========================================================
        ' Efforts Maximums
        '--------------------------

        Dim FM1 As Boolean
        Dim lib1, lib2 As String : lib1 = "" : lib2 = ""
        FM1 = False

        Dim colNumCmb, colNumAtt, colNumBar, colNomMAX, colCombi As Short
        Dim colFx, colFy, colMz As Short

        Dim IAT, ImxNb As Short

        For IAT = 1 To Eclisse.MaxNb

            If uRTF Then
                ' Optional columns are created only when their flags hold. Their numbers otherwise
                ' stay 0, which is why each row tests them before writing.
                If FM1 = False Then

                    FM1 = True
                    RTFtab_Raz()
                    If EffMax_nuMAX = True Then RTFtab_inicol_num(colNumCmb, "cmb", 1.2, "C")
                    If nbAtt > 1 Then RTFtab_inicol_num(colNumAtt, "att", 1.5, "C")
                    If ATT_nbbar > 1 Then RTFtab_inicol_num(colNumBar, "bar", 1.2, "C")
                    RTFtab_inicol_EFP(colFx, "Fx", -1.8)
                    RTFtab_inicol_EFP(colFy, "Fy", -1.8)
                    RTFtab_inicol_MOM(colMz, "Mz", -1.8)
                    ' The column naming the maximum type is added only when there is more than one
                    ' maximum.
                    If EffMax_NomMax = True And Eclisse.MaxNb > 1 Then RTFtab_inicol(colNomMAX, "Types de maximum", 2.5, "", "", 1, "G", 5)
                    If EffMax_LibCmb Then RTFtab_inicol(colCombi, "Détails combinaisons", 8.5, "", "", 1, "G", 5)

                    RTFtab_Start(rtf, CStr(182), True, True, Ed_Unit, 0)

                End If
                If colNumCmb <> 0 Then Call RTFtab_val(colNumCmb, IAT, 0, False, e_ZeroMode.formated)
                ImxNb = IAT
                If colNumAtt > 0 Then Call RTFtab_val(colNumAtt, Eclisse.MaxNfo(ImxNb).nuatt, 0, False, e_ZeroMode.formated)
                If colNumBar > 0 Then Call RTFtab_val(colNumBar, Eclisse.MaxNfo(ImxNb).nubar, 0, False, e_ZeroMode.formated)
                If colNomMAX > 0 Then RTFtab_text(colNomMAX) = Eclisse.MaxNfo(ImxNb).nom
                If colCombi > 0 Then RTFtab_text(colCombi) = BOLERO1.CasMax_Libellé(Eclisse.MaxNfo(ImxNb).nucmb)

                Call RTFtab_val(colFx, Eclisse.MaxEff(IAT, 1), 0, False, e_ZeroMode.formated)
                Call RTFtab_val(colFy, Eclisse.MaxEff(IAT, 2), 0, False, e_ZeroMode.formated)
                Call RTFtab_val(colMz, Eclisse.MaxEff(IAT, 3), 0, False, e_ZeroMode.formated)

                RTFtab_WriteLine(rtf, False, False, False, 0, False)

            Else

                ' In text mode the two line templates are captured once, with the title.
                If FM1 = False Then

                    FM1 = True
                    ptitre(CStr(182), False, True)
                    PrintLine(Nued, imag(183, False, False))

                    lib1 = CStr(184)
                    lib2 = CStr(185)

                End If
                ' The shared arrays v and s are loaded before each PrintLine that formats lib1 and
                ' lib2 through usin. s(5) serves the first line and s(1) the second.
                v(1) = IAT

                v(2) = Eclisse.MaxEff(IAT, 1)
                v(3) = Eclisse.MaxEff(IAT, 2)
                v(4) = Eclisse.MaxEff(IAT, 3)

                s(5) = BOLERO1.CasMax_Libellé(Eclisse.MaxNfo(IAT).nucmb)
                PrintLine(Nued, usin(lib1))

                s(1) = Eclisse.MaxNfo(IAT).nom
                PrintLine(Nued, usin(lib2))

            End If
        Next IAT

        ' The closing runs only if at least one row was written. The RTF table end applies only in
        ' RTF mode, while rtfSTL runs in both modes.
        If FM1 Then
            If uRTF Then
                RTFtab_end(rtf, False)
            End If
            rtfSTL(rtf, 1)
        End If

    End Sub

#End Region

End Module
