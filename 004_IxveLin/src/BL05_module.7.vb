' Prints the input loads and maximum-effort results for a plate connection made of a member and
' one or more diagonals, and runs the calculation that fills res5. BL05_Ed is the entry point: it
' reads the option flags in AttOptED(5), prints location, sections, materials, loads and
' combinations, calls BL05_calcul, then prints maximum efforts, the recap and failure details.
' Each print helper writes RTF tables when uRTF is set, and otherwise builds a line image that
' PrintLine fills from the shared s and v arrays. BL05_calcul checks diagonal section types, fills
' the max-effort records, and copies geometry and materials into res5 and module-level variables
' before running the checks.
Option Strict Off
Option Explicit On

Partial Module BL05_module


    Dim de As Single

#Region "FONCTION ET SOUS-ROUTINES PRIVEES"
#Region "imprtf"
    ''' <summary>
    ''' Prints two load tables: diagonal loads from effd with one column per existing diagonal
    ''' (Diag2 and Diag3 appear only when nbre_diag exceeds 1 or 2), then Fx, Fy and Mz loads from
    ''' effg. In RTF mode the numeric title is given as a string through implicit conversion, and in
    ''' the other mode a title plus a line image is printed instead.
    ''' </summary>
    Private Sub EdDon_Eff_TubePoteau(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)
        Dim ti As String, tu As String

        If uRTF Then
            rtfPtitre(rtf, "#-477#")

            ti = 389
            ini_rtftab_eff(ti, rtf, "Diag1", IIf(don5.nbre_diag > 1, "Diag2", ""), IIf(don5.nbre_diag > 2, "Diag3", ""))
        Else
            rtfPtitre(rtf, 389)
            rtfPimag(rtf, 299)
        End If
        PrnEff(rtf, effd)

        If uRTF Then
            rtfSTL(rtf, 1)
            tu = 459
            ini_rtftab_eff(tu, rtf, "Fx", "Fy", "Mz")
        Else
            rtfPtitre(rtf, 459)
            rtfPimag(rtf, 31)
        End If
        PrnEff(rtf, effg)
    End Sub

    ''' <summary>
    ''' In this layout diag(1) is printed as the member column "Fx0", so diagonal labels run one
    ''' behind the diag index.
    ''' </summary>
    Private Sub EdDon_Eff_TubeTube(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)

        rtfPtitre(rtf, 389)
        If uRTF Then
            ini_rtftab_eff("", rtf, "Fx0", IIf(don5.nbre_diag > 1, "Diag1", ""), IIf(don5.nbre_diag > 2, "Diag2", ""))
        Else
            rtfPimag(rtf, 390)
        End If
        PrnEff(rtf, effd)

    End Sub
#End Region

#Region "imprtf_max"

#Region "Ini"
    ''' <summary>
    ''' Only the non-RTF path sets im, the line image that later BL04_Ed_MaxFx calls use to format
    ''' rows.
    ''' </summary>
    Private Sub Ini_EdRes_EffMaxElt(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef im As String)
        Dim tm As String
        If uRTF Then
            tm = 484
            ini_rtftab_effmax(tm, rtf, "", "Fx", "", True, "", 1.5)
        Else  'DOS
            Pimag(302, True) ' 1 Imag standard
            im = imag(303, False, False)
        End If
    End Sub

#End Region

#Region "O:EdRes_EffMaxElt"

    ''' <summary>
    ''' Prints max and min Fx with their combinations, with diag(1) labelled as the member. A second
    ''' row pair for diag(2), labelled "Diag1", is printed only when nbre_diag equals exactly 2.
    ''' </summary>
    Private Sub EdRes_EffMaxElt_TubeTube(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef im As String)
        Dim icol As Integer, icol2 As Integer

        Ini_EdRes_EffMaxElt(rtf, im)

        icol = 1
        BL04_Ed_MaxFx(rtf, "Memb", "MaxFx", don5.diag(icol).MaxEff.CmbMaxFx, don5.diag(icol).MaxEff.MaxFx, im)
        BL04_Ed_MaxFx(rtf, "Memb", "MinFx", don5.diag(icol).MaxEff.CmbMinFx, don5.diag(icol).MaxEff.MinFx, im)

        If don5.nbre_diag = 2 Then
            icol2 = 2
            BL04_Ed_MaxFx(rtf, "Diag" & 1, "MaxFx", don5.diag(icol2).MaxEff.CmbMaxFx, don5.diag(icol2).MaxEff.MaxFx, im)
            BL04_Ed_MaxFx(rtf, "Diag" & 1, "MinFx", don5.diag(icol2).MaxEff.CmbMinFx, don5.diag(icol2).MaxEff.MinFx, im)
        End If
        RTFtab_end(rtf, True)

    End Sub

#End Region

#Region "rtf:ged:ecrdebug.EdRes_EffMaxCmb"

#Region "O:EdRes_EffMaxCmb"
    ''' <summary>
    ''' Fills the first two RTF cells for one combination row. Base below -1000 encodes a
    ''' combination number, so -1003 prints 3. Other negative values are load cases, so -4 prints 4.
    ''' Zero leaves the number cell untouched, and a positive value prints "auto". The label from
    ''' CasMax_Libellé always goes in cell 2.
    ''' </summary>
    Private Sub EdRes_EffMaxCmb_RTF_nucmb(ByRef k As String, ByRef nucmb As CmbAuto_Module.t_NewNuCmb)
        k = CasMax_Libellé(nucmb)
        With nucmb
            Select Case .Base
                Case Is < -1000
                    RTFtab_val(1, -.Base - 1000, 0)
                Case Is < 0
                    RTFtab_val(1, -.Base, 0)
                Case 0
                Case Is > 0
                    RTFtab_text(1) = "auto"
            End Select
        End With
        RTFtab_text(2) = k
    End Sub

#End Region

#Region "O:EdRes_EffMaxCmb"
    ''' <summary>
    ''' Non-RTF counterpart of the routine above: it writes the kind into s(1) and the number into
    ''' v(2), which usin(im) reads when the line is printed. A positive Base prints the combination
    ''' name with 0, and zero leaves s and v as they were.
    ''' </summary>
    Private Sub EdRes_EffMaxCmb_Dos_nucmb(ByRef nucmb As CmbAuto_Module.t_NewNuCmb)
        With nucmb
            Select Case .Base
                Case Is < -1000
                    s(1) = "cmb"
                    v(2) = -.Base - 1000
                Case Is < 0
                    s(1) = "cas"
                    v(2) = -.Base
                Case 0
                Case Else
                    s(1) = .Name
                    v(2) = 0!
            End Select
        End With

    End Sub
#End Region

    ''' <summary>
    ''' nudiag, icmb, k and nucmb are ByRef and serve as loop variables, so the caller's variables
    ''' are overwritten. The table has a number column and a label column, then column 3 for
    ''' barre(1) as the member and column 2+n for each further diagonal n.
    ''' </summary>
    Private Sub EdRes_EffMaxCmb_TubeTube(ByRef nudiag As Short, ByRef icmb As Short, ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef k As String, ByRef im As String, ByRef nucmb As CmbAuto_Module.t_NewNuCmb)
        Dim icol As Short

        If uRTF Then
            RTFtab_Raz()
            '            colonne 1
            icol = 1
            RTFtab_inicol_num(icol, "Num", 1.2, "C")
            '            colonne 2
            icol = 2
            RTFtab_inicol(icol, "#-848#", 6, "", "", 1, "G", 5)

            '            colonne 3
            icol = 3
            RTFtab_inicol_EFP(icol, "Fx", 2)

            '            colonne 4
            '            colonne 5
            For nudiag = 2 To don5.nbre_diag
                icol = 2 + nudiag
                RTFtab_inicol_EFP(icol, "Fx" & CStr(nudiag - 1), 0)
            Next nudiag

            '            Titre 1
            icol = 1
            RTFtab_Xtitre(icol, "Combinaisons", 1, 2)
            icol = 2
            RTFtab_Xtitre(icol, "Memb", 3, 0)
            icol = 3
            ' The "Diag" title spans from column 4 to the last diagonal column, 2 + nbre_diag.
            RTFtab_Xtitre(icol, "Diag", 4, 2 + don5.nbre_diag)

            RTFtab_Start(rtf, 485, False, True, Ed_Unit <> 0, 3)
        Else  'dos
            If don5.nbre_diag = 1 Then
                rtfPimag(rtf, 191)
                im = imag(192, False, False)
            Else
                rtfPimag(rtf, 391)
                im = imag(392, False, False)
            End If
        End If


        ' Combinations whose Base is 0 are skipped. In RTF mode normal forces are divided by 1000,
        ' so 25000 prints as 25, while the other mode prints the raw values.
        For icmb = 1 To R5_NbMax
            nucmb = CodeCas(icmb)
            If nucmb.Base <> 0 Then
                If uRTF Then
                    EdRes_EffMaxCmb_RTF_nucmb(k, nucmb)
                    RTFtab_val(3, res5.barre(1).EffortNormal(icmb) / 1000, 0)
                    For nudiag = 2 To don5.nbre_diag
                        RTFtab_val(2 + nudiag, res5.barre(nudiag).EffortNormal(icmb) / 1000, 0)
                    Next nudiag
                    RTFtab_WriteLine(rtf)
                Else  'DOS
                    EdRes_EffMaxCmb_Dos_nucmb(nucmb)
                    v(3) = res5.barre(1).EffortNormal(icmb)
                    ' The non-RTF image has a single diagonal field, so with one diagonal it is
                    ' set to 0 and only barre(2) is ever printed there.
                    If don5.nbre_diag = 1 Then
                        v(4) = 0
                    Else
                        v(4) = res5.barre(2).EffortNormal(icmb)
                    End If
                    COMMUN.PrintLine(Nued, usin(im))
                End If
            End If
        Next icmb
        RTFtab_end(rtf)
    End Sub

#End Region

#End Region

#End Region

#Region "FONCTIONS ET SOUS-ROUTINES PUBLIQUES"

    ''' <summary>
    ''' CasMax is indexed by material number from 0 to 100 and marks the materials whose data
    ''' ImprMatSel prints.
    ''' </summary>
    Public Sub BL05_Ed(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
        Dim im As String = "", tm As String = ""
        Dim k As String = ""
        Dim CCC As CmbAuto_Module.t_NewNuCmb
        Dim CasMax As Boolean(), Lib_EdOpt As BOLERO1.t_AttOptED
        Dim numat As Short, iBarre_MaxFx As Short, iBarre_MaxMz As Short

        CasMax = New Boolean(100) {}
        Lib_EdOpt = AttOptED(5)
        If Lib_EdOpt.lieu Then
            BOLERO1.BL_EdDon_Lieu(rtf)
        End If


        If Lib_EdOpt.BarSec Then
            Select Case don5.TypAtt
                Case e5_typatt.e5_att_plat_poteau
                    BL5_EdDon_Bar_TubeSoud(numat, rtf, CasMax, im, tm)
                Case e5_typatt.e5_att_plat_faitage
                    BL5_EdDon_Bar_TubeTube(numat, rtf, CasMax, im, iBarre_MaxMz)
            End Select

            CasMax(don5.Plat_numat) = True
            If Lib_EdOpt.BarSecMat Then
                ImprMatSel(CasMax, rtf)
            End If
        End If

        If Lib_EdOpt.CHAeff1 Then
            rtfSTL(rtf, 1)
            Select Case don5.TypAtt
                Case e5_typatt.e5_att_plat_poteau
                    EdDon_Eff_TubePoteau(rtf)
                Case e5_typatt.e5_att_plat_faitage
                    EdDon_Eff_TubeTube(rtf)
            End Select
        End If

        If Lib_EdOpt.CmbPerso Then
            editRDMcmb(rtf, 0)
        End If

        ' The calculation runs here, after the input sections are printed and before any results,
        ' so the result sections below always show freshly computed values.
        BL05_calcul()

        If Lib_EdOpt.CmbAuto Then
            ' LaFerme (En fonction du type de calcul Simple ou CBS)
            BOLERO1.ATT_EdCmbAuto(rtf)
        End If

        If (BL5_EdRes_EffMaxElt Or BL5_EdRes_EffMaxCmb) Then
            rtfPtitre(rtf, 33)
            ' BL05_calcul, called above, sets TypPla to PlatRect.
            If don5.TypPla = e5_typpla.PlatRect Then
                If uRTF Then
                    ini_rtftab_effmax("", rtf, "Fx", "Ty", "Mz", True, "", 1.5)
                Else
                    Pimag(34, True) ' 1 Imag standard
                End If
                PrnEffMax(rtf, 36, autreposg, False)
                If don5.TypAtt = e5_typatt.e5_att_plat_poteau Then
                    PrnExcMax(rtf)
                End If
                PrnLstMax(rtf)
            Else
                If BL5_EdRes_EffMaxElt <> 0 Then
                    EdRes_EffMaxElt_TubeTube(rtf, tm)
                End If
                If BL5_EdRes_EffMaxCmb <> 0 Then
                    ' numat and iBarre_MaxFx are passed as scratch variables that the called
                    ' routine uses as its loop counters.
                    EdRes_EffMaxCmb_TubeTube(numat, iBarre_MaxFx, rtf, k, tm, CCC)
                End If
            End If
        End If
        If O5_EdRes_Recap Then
            BL5_EdRes_Recap(rtf)
        End If

        ' Edite les détails dans le cas d'un tracé
        If BL5_EdRes_Calcul Then
            Select Case don5.TypAtt
                ' Every attachment type takes this branch.
                Case Else
                    PrintDetailsRuine(rtf)
            End Select
        End If

    End Sub

#Region "ROUTINES DE CALCUL"

#Region "O:MAIN_MODULE.BL_CALCUL"
    ''' <summary>
    ''' The steps run in a fixed order: reset the result codes, validate the diagonals, compute max
    ''' efforts, copy geometry and materials, initialise failure results, then verify. On a rejected
    ''' section, CodeVerif is -1 and the routine returns before sys(20) is set.
    ''' </summary>
    Public Sub BL05_calcul(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
        Dim zer As New BL04_module_AttCORN_Gousset.t_BL4_MaxEff
        Dim i As Short, nbarre As Short
        Dim j As Short, nudiag As Short
        Dim numat As Short

        res5.CodeVerif = 0
        R5_NbMax = 0

        don5.TypPla = e5_typpla.PlatRect
        With don5
            NbBarre = .nbre_diag
            .memb_MaxFX = zer
            .memb_MaxMZ = zer


            For i = 1 To .nbre_diag
                With .diag(i)
                    .MaxEff = zer
                    Select Case .section.pro.Typ
                        ' Only K and O section forms are accepted, and all diagonals must share
                        ' the form of diag(1).
                        Case METAL.e_SectionForm.K, METAL.e_SectionForm.O
                        Case Else
                            res5.CodeVerif = -1
                            Exit Sub
                    End Select
                End With
            Next i
            For j = 2 To .nbre_diag
                If .diag(1).section.pro.Typ <> .diag(j).section.pro.Typ Then
                    MsgBox(("Les diagonales ne sont pas de même type de section"))
                    res5.CodeVerif = -1
                    Exit Sub
                End If
            Next j

            .Max_TxTrv = 0
            .G_txtrv_MaxMax = 0

            ' pour voir vers où se dirige les lignes de forces !!!!!!
            Mat_raz(effCM, 0)
            ' Column 1 of effg holds Fx and column 3 holds Mz, matching the Fx, Fy, Mz headers
            ' used when printing effg. Both the max and the min combination are then run through
            ' BL5_CalculEfforts.
            calcul_maxFX_kg(effg, 1, don5.memb_MaxFX)
            BL5_CalculEfforts(don5.memb_MaxFX.CmbMaxFx)
            BL5_CalculEfforts(don5.memb_MaxFX.CmbMinFx)

            calcul_maxFX_kg(effg, 3, don5.memb_MaxMZ)
            BL5_CalculEfforts(don5.memb_MaxMZ.CmbMaxFx)
            BL5_CalculEfforts(don5.memb_MaxMZ.CmbMinFx)

            .Max_TxTrv = .memb_txtrv_max


            With res5
                ' Width and height of the member are taken from the primary section only for types
                ' other than the ridge attachment.
                If don5.TypAtt <> e5_typatt.e5_att_plat_faitage Then
                    .memb.LARGEUR = LargeurProfil(don5.prim_section, don5.prim_tourne)
                    .memb.hauteur = HauteurProfil(don5.prim_section, don5.prim_tourne)
                End If
                ' Material fallback order is the primary section, then the first diagonal, then
                ' nuMatAcier. Yield strength and modulus are divided by 1000.
                numat = don5.prim_numat
                If numat = 0 Then numat = don5.diag(1).numat ' premiere diag
                If numat = 0 Then numat = nuMatAcier
                .memb.Fe = Materiau(numat).fy / 1000!
                .memb.e = Materiau(numat).e / 1000!
                .memb.TypeProfil = don5.prim_section.pro.Typ
                .memb.epaisseur = don5.prim_section.pro.tw

                For nudiag = 1 To don5.nbre_diag
                    i = nudiag
                    calcul_maxFX_kg(effd, nudiag, don5.diag(i).MaxEff)
                    BL5_CalculEfforts(don5.diag(i).MaxEff.CmbMaxFx)
                    BL5_CalculEfforts(don5.diag(i).MaxEff.CmbMinFx)

                    .barre(nudiag).LARGEUR = LargeurProfil(don5.diag(i).section, don5.diag(i).tourne)
                    .barre(nudiag).hauteur = HauteurProfil(don5.diag(i).section, don5.diag(i).tourne)
                    numat = don5.diag(i).numat
                    If numat = 0 Then numat = nuMatAcier
                    .barre(nudiag).Fe = Materiau(numat).fy / 1000!
                    .barre(nudiag).e = Materiau(numat).e / 1000!
                    .barre(nudiag).TypeProfil = don5.diag(i).section.pro.Typ
                    .barre(nudiag).epaisseur = don5.diag(i).section.pro.tw
                    ' For circular sections both dimensions are replaced by π/4·h, so h = 100
                    ' gives 78.54.
                    If don5.diag(i).section.pro.Typ = METAL.e_SectionForm.O Then
                        .barre(nudiag).hauteur = 3.14159265358979 / 4 * don5.diag(i).section.pro.h
                        .barre(nudiag).LARGEUR = .barre(nudiag).hauteur
                    End If

                    ' Max_TxTrv ends as the largest of the member rate and every diagonal's txtrv.
                    don5.Max_TxTrv = maxi(don5.Max_TxTrv, don5.diag(nudiag).txtrv)
                Next nudiag
            End With
        End With

        ' r0 = 0, pour l'instant, permet de savoir si il faut sur-équarir l'extrémité
        ' des tubes ou lancer REPON
        r0 = don5.prim_section.pro.r
        tw = don5.prim_section.pro.tw
        tf = don5.prim_section.pro.tf

        With res5
            .ModeRuineMaxi = e_mode_ruine.sections

            .LongRecouvrement = 0
            .HautRecouvrement = 0

            IniResRuine(.ResRuineMemb)
            fe0 = .memb.Fe
            e0 = .memb.e
            t0 = .memb.epaisseur
            b0 = .memb.LARGEUR
            h0 = .memb.hauteur
            ' Web height is the depth minus both flanges and root radii. For example, h0 = 200, tf
            ' = 10 and r0 = -12 give 200 - 2·22 = 156, since the radius is taken as an absolute
            ' value.
            hw = h0 - 2 * (tf + Math.Abs(r0))
            For nbarre = 1 To NbBarre
                IniResRuine(.ResRuineBarre(nbarre))
            Next nbarre

            ' Clears all 17 article references, indices 0 to 16, before the checks below fill
            ' them.
            For j = 0 To 16
                .NuArticle(j) = 0
            Next j
        End With

        If Not BL5_OptCal_NoVerifElément Then
            BL05_VerifSecTub()
        End If

        Call Verif5_pla(rtf, False)
        BL05_CalTxMax()
        ' Reached only when the whole calculation has run.
        sys(20) = 1

    End Sub

    ''' <summary>
    ''' nuMatDefaut is used when numat is 0, then nuMatAcier. If both are 0 the fixed value 24 is
    ''' returned, otherwise fy/1000 of the chosen material.
    ''' </summary>
    Function SigmaMat(ByVal numat As Short, Optional ByRef nuMatDefaut As Short = 0) As Single
        If numat = 0 Then numat = nuMatDefaut
        If numat = 0 Then numat = nuMatAcier
        If numat = 0 Then
            SigmaMat = 24
        Else
            SigmaMat = Materiau(numat).fy / 1000!
        End If
    End Function

#End Region

    ''' <summary>
    ''' Linear search for the first class whose ClasBou equals bou_cls exactly as a Single. If nclas
    ''' is 0 or nothing matches, the fallback of 48 is returned.
    ''' </summary>
    Private Sub BL5_cls_SigAdm(ByVal bou_cls As Single, ByRef SigAdm As Single)
        Dim i_cls As Short
        Dim trouve As Short
        trouve = 0
        For i_cls = 1 To nclas
            If Clas(i_cls).ClasBou = bou_cls Then
                trouve = i_cls
                Exit For
            End If
        Next i_cls
        If trouve > 0 Then
            SigAdm = Clas(trouve).sig
        Else
            SigAdm = 48 ' 24 + 24
        End If
    End Sub

#End Region

#Region "calcul de la surface et du diamtre de trou :bou_dia"
    ''' <summary>
    ''' Looks up the first bolt row with diabou equal to dia. When found, dia_cle is the largest of
    ''' key diameter, round diameter and hole diameter. When not found, estimates are used: for dia
    ''' = 20, the hole is 22, the area is (18)²·π/4 ≈ 254.5, and dia_cle is 30.
    ''' </summary>
    Private Sub BL5_bou_dia(ByRef dia As Short, ByRef dtr As Short, ByRef surf As Single, ByRef dia_cle As Single)
        Dim i_bou As Short, trouve As Short
        trouve = 0
        For i_bou = 1 To nbou
            If bou(i_bou).diabou = dia Then
                trouve = i_bou
                Exit For
            End If
        Next i_bou

        If trouve > 0 Then
            dtr = bou(trouve).DiaTrou
            surf = bou(trouve).surf
            dia_cle = maxi(bou(trouve).DiaCle, bou(trouve).DiaRond)
            dia_cle = maxi(dia_cle, dtr)

        Else
            dtr = dia + 2

            surf = (dia * 0.9) ^ 2 * 3.14159265358979 / 4
            dia_cle = dia + 10
        End If

    End Sub

#End Region

#End Region

End Module
