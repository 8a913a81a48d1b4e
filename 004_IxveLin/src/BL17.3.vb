' Reads the BL17 form's display options and a welded I-section's plate sizes, steels and design
' shear, then classifies its three plates, computes its bending resistance and writes the results
' to an RTF note shown in ED_rtf. Everything runs in one pass through calcul. Options go to the
' shared OA17_/OE17_ flags and dimensions and steels fill T17. The plates are then stacked in the
' shared pla array, which feeds the elastic and plastic properties. For class 4 an effective
' four-piece section in PLAeff is built and refined. uRTF and RTF_AutoNumFile are saved on entry
' and restored at L0, including when the RTF document cannot be opened.
Imports RTFENGINECOMLib
Imports System.Math
Imports IxveLin.COMMUN
Imports IxveLin.CONSTANT
Imports IxveLin.EC3_Module
Imports IxveLin.METAL
Imports IxveLin.Math2d
Imports IxveLin.RTF_module
Imports IxveLin.BL17_Module

Partial Friend Class BL17
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PrnScr above 0 adds a screen capture of imgSEC to the note, and the value 2 is passed to
    ''' RTF_addPRNSCR as True; 0 or -1 adds none.
    ''' </summary>
    Sub calcul(Optional ByVal PrnScr As Short = 0)
        'PrnScr=-1 => pas de PrnSCR

        Dim ValStr As String

        Dim oCH As New GrRtfDocumentEngine
        ' While iniLoadForm is set nothing is read or written, so control events raised during
        ' loading cannot produce a partial note.
        If iniLoadForm Then Exit Sub

        OA17_ANE = (chk_AffANE.CheckState = System.Windows.Forms.CheckState.Checked)
        OA17_ANP = (chk_AffANP.CheckState = System.Windows.Forms.CheckState.Checked)
        OA17_AN4 = (chk_AffAN4.CheckState = System.Windows.Forms.CheckState.Checked)

        OE17_PrnScr = cmbPrnScr.SelectedIndex

        OA17_SecINI = (chk_AffSecINI.CheckState = System.Windows.Forms.CheckState.Checked)
        OA17_SecEFF = (chk_AffSecEFF.CheckState = System.Windows.Forms.CheckState.Checked)

        OA17_Sig4 = (chk_AffSIG4.CheckState = System.Windows.Forms.CheckState.Checked)
        OA17_Cot4 = (chk_Cot4.CheckState = System.Windows.Forms.CheckState.Checked)
        OA17_CotAXE = (chk_Cot_Axe.CheckState = System.Windows.Forms.CheckState.Checked)

        ValStr = txt_MarginLeft.Text
        OA17_MarginLeft = Get_DIM(ValStr)

        ValStr = txt_MarginRight.Text
        OA17_MarginRight = Get_DIM(ValStr)

        ValStr = txt_MarginSup.Text
        OA17_MarginSup = Get_DIM(ValStr)

        ValStr = txt_MarginInf.Text
        OA17_MarginInf = Get_DIM(ValStr)


        OE17_ClasseAileINF = (chk_ClasseAileINF.CheckState = System.Windows.Forms.CheckState.Checked)
        OE17_FacteurForme = (chk_FacteurForme.CheckState = System.Windows.Forms.CheckState.Checked)

        OE17_INIcol_A = (chk_INIcol_A.CheckState = System.Windows.Forms.CheckState.Checked)
        OE17_INIcol_fy = (chk_INIcol_fy.CheckState = System.Windows.Forms.CheckState.Checked)
        OE17_INIcol_epsi = (chk_INIcol_epsi.CheckState = System.Windows.Forms.CheckState.Checked)
        OE17_INIcol_c = (chk_INIcol_c.CheckState = System.Windows.Forms.CheckState.Checked)
        OE17_INIcol_elan = (chk_INIcol_elan.CheckState = System.Windows.Forms.CheckState.Checked)
        OE17_INIcol_Beff = (chk_INIcol_Beff.CheckState = System.Windows.Forms.CheckState.Checked)

        OE17_EFFcol_A = (chk_EFFcol_A.CheckState = System.Windows.Forms.CheckState.Checked)
        OE17_EFFcol_fy = (chk_EFFcol_fy.CheckState = System.Windows.Forms.CheckState.Checked)
        OE17_EFFcol_yCDG = (chk_EFFcol_yCDG.CheckState = System.Windows.Forms.CheckState.Checked)
        OE17_EFFcol_yINF = (chk_EFFcol_yINF.CheckState = System.Windows.Forms.CheckState.Checked)
        OE17_EFFcol_ySUP = (chk_EFFcol_ySUP.CheckState = System.Windows.Forms.CheckState.Checked)
        OE17_EFFcol_yMIN = (chk_EFFcol_yMIN.CheckState = System.Windows.Forms.CheckState.Checked)
        OE17_EFFcol_yMAX = (chk_EFFcol_yMAX.CheckState = System.Windows.Forms.CheckState.Checked)

        OE17_Tj_CarPL = (chk_Tj_CarPL.CheckState = System.Windows.Forms.CheckState.Checked)
        OE17_Tj_CarEL = (chk_Tj_CarEL.CheckState = System.Windows.Forms.CheckState.Checked)


        OE17_TAB_PAROI_INI = (chk_TAB_PAROI_INI.CheckState = System.Windows.Forms.CheckState.Checked)
        OE17_TAB_PAROI_EFF = (chk_TAB_PAROI_EFF.CheckState = System.Windows.Forms.CheckState.Checked)

        Dim uRTF_sav As Boolean
        Dim AutoNumFile_sav As Single
        Dim oCH_sav As GrRtfDocumentEngine
        Dim niv As Short

        ' uRTF is forced on and auto-numbering is turned off only around Init_EdRTF; both are put
        ' back at L0 whatever the outcome.
        uRTF_sav = uRTF
        uRTF = True
        '-----------------------------------------------------------------------
        AutoNumFile_sav = RTF_AutoNumFile
        RTF_AutoNumFile = False
        '-----------------------------------------------------------------------
        On Error GoTo L1
        '-----------------------------------------------------------------------

        oCH_sav = oCH

        Init_EdRTF(oCH, disc & "ML_ATT17.RTF")
        On Error GoTo 0
        '-----------------------------------------------------------------------
        RTF_AutoNumFile = AutoNumFile_sav
        '-----------------------------------------------------------------------

        If PrnScr > 0 Then
            RTF_addPRNSCR(oCH, imgSEC.Image, PrnScr = 2)
        End If

        EC3outils_EN10025 = (chkEN10025.CheckState = System.Windows.Forms.CheckState.Checked)

        ' A steel item of 0 for a flange or the web means "same as the main steel", so each plate
        ' falls back to EC3outils_numat.
        EC3outils_numat = CMB_ItemData(cmbACIER)
        T17.nuMatSup_ini = CMB_ItemData(cmbACIERsup)
        T17.nuMatSup = T17.nuMatSup_ini
        If T17.nuMatSup = 0 Then T17.nuMatSup = EC3outils_numat
        T17.nuMatAme_ini = CMB_ItemData(cmbACIERame)
        T17.nuMatAme = T17.nuMatAme_ini
        If T17.nuMatAme = 0 Then T17.nuMatAme = EC3outils_numat
        T17.nuMatInf_ini = CMB_ItemData(cmbACIERinf)
        T17.nuMatInf = T17.nuMatInf_ini
        If T17.nuMatInf = 0 Then T17.nuMatInf = EC3outils_numat

        ' Empty or non-positive entries fall back to defaults: 0.24 × 0.016 top flange and a 0.6
        ' deep web.
        T17.bsup = Get_DIM(txtBsup.Text)
        If T17.bsup <= 0 Then T17.bsup = 0.24

        T17.TFsup = Get_DIM(txtTFsup.Text)
        If T17.TFsup <= 0 Then T17.TFsup = 0.016

        T17.hw = Get_DIM(txtHW.Text)
        If T17.hw <= 0 Then T17.hw = 0.6


        ' A negative web thickness is read as a fraction of the web depth: -0.01 with hw = 0.6
        ' gives tw = 0.006; zero gives the 0.006 default.
        T17.TW_ini = Get_DIM(txtTW.Text, True)
        T17.tw = T17.TW_ini
        Select Case T17.tw
            Case Is = 0
                T17.tw = 0.006
            Case Is < 0
                T17.tw = T17.tw * -T17.hw
        End Select



        T17.Binf_ini = Get_DIM(txtBinf.Text)
        T17.Binf = T17.Binf_ini
        ' The bottom flange copies the top flange's width and thickness when its own entry is
        ' empty or non-positive, so the default section is symmetric.
        If T17.Binf <= 0 Then T17.Binf = T17.bsup

        T17.TFinf_ini = Get_DIM(txtTFinf.Text)
        T17.TFinf = T17.TFinf_ini
        If T17.TFinf <= 0 Then T17.TFinf = T17.TFsup


        ' A negative weld size is a multiple of the web thickness: -1 with tw = 0.006 gives Bsoud
        ' = 0.006.
        T17.Bsoud_ini = Get_DIM(txtSOUD.Text, True)
        T17.Bsoud = T17.Bsoud_ini
        If T17.Bsoud < 0 Then T17.Bsoud = T17.Bsoud * -T17.tw

        T17.Ved = Get_EFP(txtV_ED.Text)

        T17.fy = Materiau(EC3outils_numat).fy
        ' With the EN 10025 option each plate's fy depends on its own thickness through EC3_FyT;
        ' otherwise the material table's fy is used unchanged.
        If EC3outils_EN10025 Then
            T17.fySUP = EC3_FyT(T17.nuMatSup, T17.TFsup)
            T17.fyAME = EC3_FyT(T17.nuMatAme, T17.tw)
            T17.fyINF = EC3_FyT(T17.nuMatInf, T17.TFinf)
        Else
            T17.fySUP = Materiau(T17.nuMatSup).fy
            T17.fyAME = Materiau(T17.nuMatAme).fy
            T17.fyINF = Materiau(T17.nuMatInf).fy
        End If


        Dim AW As Single
        Dim VplRD As Single
        Dim r As Single
        AW = T17.hw * T17.tw
        ' VplRD uses the unreduced web fy, since the reduction below is applied only after it.
        VplRD = AW * T17.fyAME / Sqrt(3) / gamma_M0
        ' The web yield strength is multiplied by r = 1 − (2·|Ved|/VplRD − 1)². |Ved| up to
        ' 0.5·VplRD keeps r = 1, |Ved| = 0.75·VplRD gives 0.75, |Ved| = VplRD gives 0, and |Ved|
        ' above VplRD gives r < 0, which is forced to 0.
        r = 1 - (2 * Abs(T17.Ved) / VplRD - 1) ^ 2
        If Abs(T17.Ved) <= VplRD / 2 Then r = 1
        If r < 0 Then r = 0
        T17.fyAME = maxi(r * T17.fyAME, 0)
        ' msgW_failed flags a web that has lost all its yield strength to shear.
        msgW_failed = (T17.fyAME <= 0)
        '----------------------------------------
        npla = 3
        ' Plates are indexed top to bottom: 1 top flange, 2 web, 3 bottom flange, so odd indices
        ' are flanges.
        pla(1).nom = "AileSUP" : pla(1).h = T17.TFsup : pla(1).b = T17.bsup : pla(1).fy = T17.fySUP
        pla(2).nom = "AME" : pla(2).h = T17.hw : pla(2).b = T17.tw : pla(2).fy = T17.fyAME
        pla(3).nom = "AileINF" : pla(3).h = T17.TFinf : pla(3).b = T17.Binf : pla(3).fy = T17.fyINF
        ' Yinf holds each plate's mid-height above the section bottom. For the defaults: plate 3
        ' at 0.008, plate 2 at 0.008 + (0.6 + 0.016)/2 = 0.316, plate 1 at 0.316 + 0.308 = 0.624.
        pla(npla).Yinf = pla(npla).h / 2
        For niv = npla - 1 To 1 Step -1
            pla(niv).Yinf = pla(niv + 1).Yinf + (pla(niv).h + pla(niv + 1).h) / 2
        Next niv

        Dim YeG As Single
        Dim ym, epsi_m As Single

        Dim ffmini As Single, FFmaxi As Single
        Dim fCDG As Single
        Dim EFFinf_COMP As Single
        Dim b_adj As Single

        '----------------------------------------
        YeG = 0
        ym = 0
        epsi_m = 0

        fCLASSE4 = False
        For niv = 1 To npla
            With pla(niv)
                .epsi = EC3_Epsilon(.fy)

                .Sx = .b * .h
                ' epsi_m accumulates Sx·fy, the full plastic axial capacity, and ym accumulates
                ' the gross area; both are used later as totals.
                epsi_m = epsi_m + .Sx * .fy
                ym = ym + .Sx

                YeG = YeG + .Sx * .Yinf

                .iy = .b * .h ^ 3 / 12
                ' Flanges are checked as outstands in compression. c is half the flange width
                ' beyond the adjacent plate's width, less the weld: (0.24 − 0.006)/2 = 0.117, so
                ' c/t = 0.117/0.016 ≈ 7.31 without weld.
                If niv Mod 2 = 1 Then
                    b_adj = 0
                    If niv > 1 Then b_adj = maxi(b_adj, pla(niv - 1).b)
                    If niv < npla Then b_adj = maxi(b_adj, pla(niv + 1).b)

                    .c = (.b - b_adj) / 2 - T17.Bsoud

                    .ctf = .c / .h
                    EC3_ParoiConsole(.c, .h, .fy, e_ParoiStatut.Comprimée, , , , .Classe, e_ParoiStatut.Tendue, EFFinf_COMP)

                    .b_eff = 0
                    If .Classe = 4 Then
                        fCLASSE4 = True
                        ' The effective width rebuilds the flange from the effective outstand
                        ' returned by EC3_ParoiConsole, adding the weld on each side and the
                        ' adjacent web thickness.
                        .b_eff = (EFFinf_COMP + T17.Bsoud) * 2 + b_adj
                    End If
                Else
                    ' For the web the weld is removed at both ends and slenderness is c/tw, e.g.
                    ' 0.6/0.006 = 100; its class is set later against the plastic axis.
                    .c = .h - 2 * T17.Bsoud
                    .ctf = .c / .b
                End If

            End With
        Next

        ' yCDGinf is the centroid height above the bottom; the symmetric defaults give 0.316.
        yCDGinf = YeG / ym

        Dim y_ini As Boolean, ymini As Single, ymaxi As Single
        Dim ixx_G As Single

        '-(1)-(ini)---------
        y_ini = False
        ixx_G = 0
        ' The loop finds the section's lowest and highest fibres and sums each plate's own inertia
        ' plus its parallel-axis term about the centroid.
        For niv = 1 To npla
            With pla(niv)
                ffmini = .Yinf - .h / 2
                FFmaxi = .Yinf + .h / 2

                If y_ini Then
                    ymini = mini(ymini, ffmini)
                    ymaxi = maxi(ymaxi, FFmaxi)
                Else
                    y_ini = True
                    ymini = ffmini
                    ymaxi = FFmaxi
                End If

                ixx_G = ixx_G + (.iy + .Sx * (yCDGinf - .Yinf) ^ 2)

            End With
        Next

        ' ymaxi is the total height (0.632 by default), so yCDGsup is the centroid's distance from
        ' the top.
        yCDGsup = ymaxi - yCDGinf

        '(2)-----------------
        Dim wxe_i, wxe_s As Single
        '---------------
        wxe_i = ixx_G / yCDGinf
        wxe_s = ixx_G / yCDGsup
        '------------------

        Dim WPLa As Single
        Dim MRD_ASEIG As Single
        ' Each plate's top and bottom fibre is tested with that plate's own fy, giving the moment
        ' at which it first yields; the smallest non-zero value governs. With a shear-reduced web,
        ' its fibres 0.3 from the axis govern over the flange tips at 0.316 once fyAME < 0.949·fy.
        ' A fibre lying exactly on the axis is skipped to avoid dividing by zero.
        For niv = 1 To npla
            For i As Short = -1 To 1 Step 2
                fCDG = Abs(pla(niv).Yinf + i * pla(niv).h / 2 - yCDGinf)
                If fCDG <> 0 Then
                    WPLa = pla(niv).fy * ixx_G / fCDG
                    MRD_ASEIG = MiniNonNul(MRD_ASEIG, WPLa, 0, 0)

                End If
            Next
        Next niv
        MRD_ASEIG = MRD_ASEIG / gamma_M0

        For niv = 1 To npla
            ' ySUP is each plate's mid-height measured down from the top of the section.
            pla(niv).ySUP = ymaxi - pla(niv).Yinf
        Next

        Dim ANP As Single
        Dim som_ANP_RE As Single

        '------------------------------------
        ' ANI(FYi*Wyi=ANP
        ANP = epsi_m / 2
        '-----------------------
        som_ANP_RE = 0
        yANPsup = 0
        Dim coeff_y As Single
        Dim b_yANP As Boolean
        Dim niv_yANP As Single
        niv_yANP = 0
        b_yANP = False
        For niv = 1 To npla
            niv_yANP = niv

            ' Whole plates are passed while their force stays within the half; the plate that
            ' holds the axis contributes only the depth (remaining force)/(fy·b). Defaults: half =
            ' 0.00564·fy, the top flange takes 0.00384·fy, so 0.0018/0.006 = 0.3 of web is added
            ' and yANPsup = 0.316.
            If ANP < som_ANP_RE + pla(niv).Sx * pla(niv).fy Then
                b_yANP = True
                coeff_y = (ANP - som_ANP_RE) / pla(niv).fy / pla(niv).b
                yANPsup = yANPsup + coeff_y
                Exit For
            Else
                som_ANP_RE = som_ANP_RE + pla(niv).Sx * pla(niv).fy
                yANPsup = yANPsup + pla(niv).h

            End If
        Next niv
        ' yANPinf measures the same axis from the bottom.
        yANPinf = ymaxi - yANPsup

        Dim yp1, ym1 As Single
        Dim I_WPLayns, WPLayns As Single
        Dim beta, yne, yns As Single
        '------------------------------------
        I_WPLayns = 0
        WPLayns = 0
        For niv = 1 To npla
            '---------
            yp1 = pla(niv).Yinf + pla(niv).h / 2
            ym1 = pla(niv).Yinf - pla(niv).h / 2
            ' A plate cut by the axis adds b·β²/2 for each side; others add their area times the
            ' distance of their mid-height from the axis. I_WPLayns is the plastic modulus and
            ' WPLayns the fy-weighted plastic moment. The symmetric defaults give 0.00236544 from
            ' the flanges plus 0.00054 from the web.
            If ym1 < yANPinf And yANPinf < yp1 Then
                beta = Abs(yp1 - yANPinf)
                yne = beta * pla(niv).b * beta / 2
                I_WPLayns = I_WPLayns + Abs(yne)
                WPLayns = WPLayns + pla(niv).fy * Abs(yne)
                beta = Abs(yANPinf - ym1)
                yns = beta * pla(niv).b * beta / 2
                I_WPLayns = I_WPLayns + Abs(yns)
                WPLayns = WPLayns + pla(niv).fy * Abs(yns)
            Else
                I_WPLayns = I_WPLayns + pla(niv).Sx * Abs(yANPinf - pla(niv).Yinf)
                WPLayns = WPLayns + pla(niv).Sx * pla(niv).fy * Abs(yANPinf - pla(niv).Yinf)
            End If


            '-calcul Classe-------
            If niv Mod 2 = 0 Then
                ' Only the web (even index) is classified here because its stress state depends on
                ' the plastic axis. An axis above the web top means fully tensioned, class 1. An
                ' axis below its bottom means fully compressed. Otherwise the web is compressed
                ' over yp1 − yANPinf.
                Select Case yANPinf
                    Case Is > yp1
                        pla(niv).Classe = 1
                    Case Is < ym1
                        EC3_ParoiIntérieure(pla(niv).c, pla(niv).b, pla(niv).fy, e_ParoiStatut.Comprimée, , , , pla(niv).Classe)
                    Case Else
                        EC3_ParoiIntérieure(pla(niv).c, pla(niv).b, pla(niv).fy, e_ParoiStatut.DiagPL_Bord1_Comp, yp1 - yANPinf, , , pla(niv).Classe)
                End Select
                ' A class returned as 34 is folded into 4 so the later tests (> 3 and = 4) treat
                ' it as class 4.
                If pla(niv).Classe = 34 Then pla(niv).Classe = 4
                If pla(niv).Classe > 3 Then fCLASSE4 = True
                '------------------
            End If
        Next niv

        ' Only the plastic moment is divided by gamma_M0 here; MRD_ASEIG was divided earlier.
        WPLayns = WPLayns / gamma_M0


        Dim MPLeff_GS As Single
        Dim MPLeff_DS As Single
        Dim MPLeff_Neg_DS As Single
        Dim bp_plateau_IN, bm_plateau_Sol As Single
        Dim CarEff As METAL.Tcar

        Dim VAL_1(20) As Single

        Dim niv1 As Short


        ' With any class 4 plate the section is rebuilt as four pieces: the top flange at its
        ' effective width, the web split at mid-depth into a half hung from its top and a half
        ' standing on its bottom, and the bottom flange at full width.
        If fCLASSE4 Then
            '--proportion-groupe-efficace------------------------------------------------

            nPLAeff = 4
            '----------------------------
            '-(1)-AILE SUP--------------
            '-----------------------------
            With PLAeff(1)
                .nom = "AILE SUP"
                .align = e_alignt_vertical.MILIEU
                .Y = pla(1).Yinf
                .b = IIf(pla(1).Classe = 4, pla(1).b_eff, pla(1).b)
                .h = pla(1).h
                .fy = pla(1).fy
            End With
            '------------------------
            '-(2)-ame/sup-----------
            '-----------------------
            With PLAeff(2)
                .nom = "ame sup"
                .align = e_alignt_vertical.DESSUS
                .Y = pla(2).Yinf + pla(2).h / 2
                .h = pla(2).h / 2
                .b = pla(2).b
                .fy = pla(2).fy
            End With
            '-----------------------
            '-(3)-ame/inf-----------
            '-----------------------
            With PLAeff(3)
                .nom = "ame inf"
                .align = e_alignt_vertical.DESSOUS
                .Y = pla(2).Yinf - pla(2).h / 2
                .h = pla(2).h / 2
                .b = pla(2).b
                .fy = pla(2).fy
            End With
            '----------------------------
            '-(4)-AILE INF--------------
            '-----------------------------
            With PLAeff(4)
                .nom = "AILE INF"
                .align = e_alignt_vertical.MILIEU
                .Y = pla(3).Yinf
                .h = pla(3).h
                .b = pla(3).b
                .fy = pla(3).fy
            End With


            Dim Pic_121 As Short = 0
            ' PRSCar returns the effective section properties used in the "Caractéristiques
            ' efficaces" table and sets yCDGeff, which Meff_gosub then uses to fill the three
            ' moment variables.
            CarEff = METAL.PRSCar(nPLAeff, PLAeff, yCDGeff)

            Meff_gosub(MPLeff_DS, MPLeff_GS, MPLeff_Neg_DS)
            VAL_1(0) = MPLeff_DS

            ' For a class 4 web the two web pieces are resized repeatedly. The moment variables
            ' are reused first as the web ends' distances from the effective centroid, net of
            ' weld, giving the compressed depth and end stresses passed to EC3_ParoiIntérieure.
            ' The returned effective lengths plus weld become the new piece heights, and the
            ' section is recomputed.
            If pla(2).Classe > 3 Then

                Do
                    MPLeff_Neg_DS = PLAeff(3).Yinf + T17.Bsoud - yCDGeff
                    MPLeff_GS = PLAeff(2).ySUP - T17.Bsoud - yCDGeff

                    Call EC3_ParoiIntérieure(MPLeff_GS - MPLeff_Neg_DS _
                        , pla(2).b, pla(2).fy, e_ParoiStatut.DiagEL_Bord1_Comp, , -MImin * MPLeff_GS, -MImin * MPLeff_Neg_DS _
                        , 0, , bp_plateau_IN, bm_plateau_Sol)

                    PLAeff(2).h = T17.Bsoud + bp_plateau_IN

                    PLAeff(3).h = T17.Bsoud + bm_plateau_Sol

                    CarEff = METAL.PRSCar(nPLAeff, PLAeff, yCDGeff)

                    Meff_gosub(MPLeff_DS, MPLeff_GS, MPLeff_Neg_DS)

                    ' The loop has no convergence test: it always runs 21 passes and records each
                    ' pass's moment in VAL_1(1) to VAL_1(20).
                    If Pic_121 = 20 Then Exit Do

                    Pic_121 = Pic_121 + 1
                    VAL_1(Pic_121) = MPLeff_DS

                Loop
            End If

            MPLeff_DS = MPLeff_DS / gamma_M0

        Else
            '--pas de groupe efficace----------------------------------------------------
            nPLAeff = 0

        End If


        ' The section class is the worst class over all three plates, the bottom flange included
        ' even when its class is hidden from the table.
        PRS_classe = 0
        For niv = 1 To npla
            PRS_classe = maxi(pla(niv).Classe, PRS_classe)
        Next

        oCH.SetBold(True)
        ' Class 1–2 prints the plastic moment, class 3 the elastic moment and class 4 the
        ' effective moment as My,rd.
        Select Case PRS_classe
            Case 1, 2
                rtfPRINT(oCH, "My,rd=Mpl,y=" & Format_MOM(WPLayns), True)
            Case 3
                rtfPRINT(oCH, "My,rd=Mel,y=" & Format_MOM(MRD_ASEIG), True)
            Case Is > 3
                rtfPRINT(oCH, "My,rd=Meff,y=" & Format_MOM(MPLeff_DS), True)
        End Select
        oCH.SetBold(False)
        '----------------------
        rtfSTL(oCH, 1)
        '-(00)-Paroi-----------------------------------------------------------------
        If OE17_TAB_PAROI_INI Then
            Call RTFtab_Raz()

            Dim COLh As Short
            Dim COLb As Short
            Dim COLA As Short
            Dim COLfy As Short
            Dim COLepsi As Short
            Dim COLc As Short
            Dim COLelan As Short
            Dim COLclasse As Short
            Dim COLBeff As Short

            ' Each optional column index starts at 0 and is passed to its RTFtab_inicol helper
            ' only when its option is checked.
            RTFtab_inicol(1, "Paroi", 1.5)
            COLh = 0 : RTFtab_inicol_DIM(COLh, "h", 1.5)
            COLb = 0 : RTFtab_inicol_DIM(COLb, "b", 1.5)

            COLA = 0 : If OE17_INIcol_A Then RTFtab_inicol_SEC(COLA, "A", 2)
            COLfy = 0 : If OE17_INIcol_fy Then RTFtab_inicol_PRS(COLfy, "fy", 0)
            COLepsi = 0 : If OE17_INIcol_epsi Then RTFtab_inicol(COLepsi, "\symbol e", 1.5, , "0.00", , "D")
            COLc = 0 : If OE17_INIcol_c Then RTFtab_inicol_DIM(COLc, "c", 2)
            COLelan = 0 : If OE17_INIcol_elan Then RTFtab_inicol(COLelan, "Elanct", 1.5, , "0.00", , "D")
            COLclasse = 0 : RTFtab_inicol(COLclasse, "classe", 1.5, , , , "D")
            COLBeff = 0 : If fCLASSE4 And OE17_INIcol_Beff Then RTFtab_inicol_DIM(COLBeff, "Beff", 1.5)
            RTFtab_Start(oCH, , , , Ed_Unit <> 0)

            For niv = 1 To npla
                With pla(niv)
                    Call RTFtab_init_Text()
                    RTFtab_text(1) = .nom
                    RTFtab_val(COLh, .h)
                    RTFtab_val(COLb, .b)
                    RTFtab_val(COLA, .Sx)
                    RTFtab_val(COLfy, .fy)
                    RTFtab_val(COLepsi, .epsi)

                    Dim affClasse As Boolean
                    affClasse = True
                    ' The bottom flange's c, slenderness, class and effective width are printed
                    ' only when OE17_ClasseAileINF is checked.
                    If niv = 3 Then affClasse = OE17_ClasseAileINF

                    If affClasse Then
                        RTFtab_val(COLc, .c)
                        RTFtab_val(COLelan, .ctf)

                        If niv Mod 2 = 1 Then
                            If .Classe = 4 Then RTFtab_val(COLBeff, .b_eff)
                        End If
                        RTFtab_val(COLclasse, .Classe)
                    End If

                    RTFtab_WriteLine(oCH)
                End With
            Next niv

            RTFtab_init_Text()
            RTFtab_text(1) = "total"
            ' The total row shows the overall height and the gross area summed earlier in ym.
            RTFtab_val(COLh, ymaxi)
            RTFtab_val(COLA, ym)
            RTFtab_WriteLine(oCH)

            RTFtab_end(oCH)
        End If

        '------------------
        '------------------
        Dim bAffPL, bAffEL As Boolean
        ' Plastic properties are shown for class 1–2, or for higher classes on request; elastic
        ' ones for class 1–3, or for class 4 on request.
        bAffPL = (OE17_Tj_CarPL And PRS_classe > 2) Or (PRS_classe < 3)
        bAffEL = OE17_Tj_CarEL Or PRS_classe < 4
        If bAffPL Or bAffEL Then
            RTFTab_LineStart(oCH, "Caractéristiques section brute", r = 0, , 4, 2, "-320", 7)
            RTFTab_LineSEC(oCH, "Surface", ym)
            RTFTab_LineDIM4(oCH, "Inertie", ixx_G)
            ' The warning appears whenever r is 0, which covers |Ved| at or above VplRD.
            RTFTab_LineEFP(oCH, "Effort Résistant tranchant (Vpl,rd)", VplRD, IIf(r = 0, " ----> l'âme ne résiste pas à l'effort tranchant !!!!!", ""))
            RTFtab_end(oCH)
        End If

        If bAffPL Then
            RTFTab_LineStart(oCH, "Caractéristiques plastiques", False, , 4, 2, "-320", 7)
            RTFTab_LineDIM(oCH, "Distance ANP / dessous", yANPinf)
            RTFTab_LineDIM(oCH, "Distance ANP / dessus", yANPsup)

            RTFTab_LineDIM3(oCH, "Wpl,y", I_WPLayns)
            RTFTab_LineMOM(oCH, "Mpl,y,rd", WPLayns)
            If MRD_ASEIG <> 0 And OE17_FacteurForme Then
                ' Both moments are already divided by gamma_M0, so the ratio is the pure shape
                ' factor; the defaults with equal fy and no shear reduction give about
                ' 0.0029054/0.0026478 ≈ 1.10.
                RTFTab_Line(oCH, "facteur de forme (f)", CStr(Math.Round(WPLayns / MRD_ASEIG, 2)))
            End If

            RTFtab_end(oCH)
        End If

        If bAffEL Then
            RTFTab_LineStart(oCH, "Caractéristiques élastiques", False, , 4, 2, "-320", 7)

            RTFTab_LineDIM(oCH, "distance CDG /dessous", yCDGinf)
            RTFTab_LineDIM(oCH, "distance CDG /dessus", yCDGsup)

            RTFTab_LineDIM3(oCH, "Wel,y,inf", wxe_i)
            RTFTab_LineDIM3(oCH, "Wel,y,sup", wxe_s)

            RTFTab_LineMOM(oCH, "Mel,y,rd", MRD_ASEIG)

            RTFtab_end(oCH)

        End If
        '-------------------------------
        If fCLASSE4 Then
            '-------------------------------------
            RTFTab_LineStart(oCH, "Caractéristiques efficaces", False, , 4, 2, "-320", 7)

            With CarEff

                RTFTab_LineDIM3(oCH, "Weff,y.c", .WelYs)
                RTFTab_LineDIM3(oCH, "Weff,y.t", .WelYi)

                RTFTab_LineDIM(oCH, "distance CDG /dessous", yCDGeff)

                RTFTab_LineDIM4(oCH, "Iy,eff", .Iz)
                RTFTab_LineMOM(oCH, "Meff,y", MPLeff_DS)

            End With

            RTFtab_end(oCH)
        End If

        '-(02)-------(EFFICACE)--------------------------------------SANS-CONTRAINTE----
        If fCLASSE4 Then
            If OE17_TAB_PAROI_EFF Then

                ' The effective section's lowest and highest extents are found over all four
                ' pieces for the yMIN/yMAX columns and the total row.
                EFFymin = PLAeff(1).Yinf
                EFFymax = PLAeff(1).ySUP
                For niv1 = 2 To nPLAeff
                    EFFymin = mini(EFFymin, PLAeff(niv1).Yinf)
                    EFFymax = maxi(EFFymax, PLAeff(niv1).ySUP)
                Next
                '-------------------------------------------------------------------
                rtfPRINT(oCH, "", True)

                Call RTFtab_Raz()

                Dim COLh As Short
                Dim COLb As Short
                Dim COLA As Short
                Dim COLfy As Short
                Dim COLyCDG As Short
                Dim COLyINF As Short
                Dim COLySUP As Short
                Dim COLyMIN As Short
                Dim COLyMAX As Short

                RTFtab_inicol(1, "Paroi", 2)
                COLh = 0 : RTFtab_inicol_DIM(COLh, "h", 1.5)
                COLb = 0 : RTFtab_inicol_DIM(COLb, "b", 1.5)

                COLA = 0 : If OE17_EFFcol_A Then RTFtab_inicol_SEC(COLA, "A", 2)
                COLfy = 0 : If OE17_EFFcol_fy Then RTFtab_inicol_PRS(COLfy, "fy", 0)
                COLyCDG = 0 : If OE17_EFFcol_yCDG Then RTFtab_inicol_DIM(COLyCDG, "yCDG", 2)
                COLyINF = 0 : If OE17_EFFcol_yINF Then RTFtab_inicol_DIM(COLyINF, "yINF", 2)
                COLySUP = 0 : If OE17_EFFcol_ySUP Then RTFtab_inicol_DIM(COLySUP, "ySUP", 2)
                COLyMIN = 0 : If OE17_EFFcol_yMIN Then RTFtab_inicol_DIM(COLyMIN, "yMIN", 2)
                COLyMAX = 0 : If OE17_EFFcol_yMAX Then RTFtab_inicol_DIM(COLyMAX, "yMAX", 2)

                RTFtab_Start(oCH, , , , Ed_Unit <> 0)

                ' ym is reused to total the effective pieces' areas for the last row.
                ym = 0

                For niv1 = 1 To nPLAeff
                    With PLAeff(niv1)
                        Call RTFtab_init_Text()
                        RTFtab_text(1) = .nom
                        RTFtab_val(COLh, .h)
                        RTFtab_val(COLb, .b)
                        RTFtab_val(COLA, .Sx)
                        ym = ym + .Sx
                        RTFtab_val(COLfy, .fy)
                        RTFtab_val(COLyCDG, .yCDG)
                        RTFtab_val(COLyINF, .Yinf)
                        RTFtab_val(COLySUP, .ySUP)
                        RTFtab_val(COLyMIN, .yCDG - EFFymin)
                        RTFtab_val(COLyMAX, EFFymax - .yCDG)


                        RTFtab_WriteLine(oCH)

                    End With
                Next niv1

                RTFtab_init_Text()
                RTFtab_text(1) = "total"
                RTFtab_val(COLh, EFFymax - EFFymin)
                RTFtab_val(COLyINF, EFFymin)
                RTFtab_val(COLySUP, EFFymax)
                RTFtab_val(COLA, ym)
                RTFtab_WriteLine(oCH)

                RTFtab_end(oCH, True)
            End If
        End If

        Aperçu()

        '-------------------------------------------------------------------------
        oCH.CloseDocument(False)

        ED_rtf.LoadFile(RTFoutputFILE)
        If RTF_SavDerMnu Then Call saveder(RTFoutputFILE)
' Shared exit for both normal completion and the error path: restores uRTF and RTF_AutoNumFile and
' resets the cursor.
L0:
        uRTF = uRTF_sav
        RTF_AutoNumFile = AutoNumFile_sav
        Call SetCurrentCursor(Cursors.Default)
        On Error GoTo 0
        Exit Sub
' Reached only from a failure during document initialisation; reports the error number and text,
' then resumes at L0.
L1:
        MsgBox("erreur " & Err.Number & " : " & Err.Description & vbCr & vbCr & _
        "Note au format RTF impossible", , "Edition au format RTF")
        Resume L0

    End Sub

End Class
