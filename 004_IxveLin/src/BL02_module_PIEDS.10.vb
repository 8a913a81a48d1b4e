' Draws a plate and its anchor rods in elevation, writes the plate's data to a file, and holds
' small helpers for the plate check. Crosse fills xw/yw with the closed outline of a hooked rod.
' dessin2 shifts and mirrors those points, draws them, and stores the anchor bar's position in
' YbarAncr and xbarAncr. CotaBarAncr then dimensions that bar, so dessin2 must run before it.
' BL02_Save writes keyword sections, each closed by FIN, using SaveQval for qval ranges. The other
' helpers set the hole diameter, the plate stress and the error list.
Partial Module BL02_module_PIEDS

#Region "descrip"

    ''' <summary>
    ''' Dimensions the anchor bar horizontally from x = 0 to its centre, placed two r below the bar
    ''' centre. It reads YbarAncr, which dessin2 sets only for crosse rods, so it must run after
    ''' dessin2.
    ''' </summary>
    Private Sub CotaBarAncr(ByRef xbarAncr As Single, ByRef r As Single, ByRef xc() As Single)
        If OA.AffCota And BL2_Elev_AffCot_BarAncr Then
            xc(1) = 0
            xc(2) = xbarAncr + DxPlatine
            Dim y = YbarAncr - r * 2
            glorg(e_lorg.inf_milieu)
            GcotH(1, y, xc, 0, 1)
        End If
    End Sub


    ''' <summary>
    ''' With trou set, draws the plate-hole edges at xa ± RTrouPLA and, when PRE_e &gt; 0, two lines
    ''' of length PRE_e*10 at xa ± rax. Otherwise it draws the rod outline built by Crosse.
    ''' </summary>
    Private Sub dessin2(ByRef yv As Single, ByRef trou As Boolean, ByRef r As Single, ByRef n As Short, ByRef f As Short, ByRef xa As Single, ByRef ra As Single, ByRef rax As Single, ByRef xw() As Single, ByRef yw() As Single, ByRef XX() As Single, ByRef xbarAncr As Single)
        Dim i, j As Short
        If trou Then
            For i = -1 To 1 Step 2
                gmove(xa + RTrouPLA * i + DxPlatine, yv + epcal)
                gidraw(0, Epla)
            Next
            If pied.PRE_e > 0 Then
                For i = -1 To 1 Step 2
                    gmove(xa + rax * i + DxPlatine, 0)
                    gidraw(0, -pied.PRE_e * 10)
                Next
            End If
        Else
            For i = 1 To n
                ' f mirrors the outline about xa, and DxPlatine shifts it like every other x drawn
                ' here. XX must hold at least n entries.
                XX(i) = xa - xw(i) * f + DxPlatine
            Next
            Gpolyline(n, XX, yw, True)
            If pied.TIG.typ = e_TypeTige.crosse2D Or pied.TIG.typ = e_TypeTige.crosse3D Then
                ' The bar centre sits at yw(2) - r + 2.5*ra. For example, yw(2) = -0.3, r = 0.05
                ' and ra = 0.01 give -0.325.
                YbarAncr = yw(2) - r + ra + ra * 1.5
                j = pied.TIG.SensCrosses
                xbarAncr = xa - r * f * j
                Gcercle(xbarAncr + DxPlatine, YbarAncr, ra * 1.5)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Builds the outline in order: down the left edge, along the outer half-circle about (r,
    ''' yw(2)), up L2 and across the rod width d, back down, along the inner half-circle, then up
    ''' the right edge to Lsup. It yields n = 2*cote + 6 points, so with cote = 8 the arrays need 22
    ''' entries.
    ''' </summary>
    Private Sub Crosse(ByRef tige As TTige, ByRef l1 As Single, ByRef d As Single, ByRef cote As Short, ByRef L2 As Single, ByRef r As Single, ByRef xw() As Single, ByRef yw() As Single, ByRef n As Short)
        Dim i As Short
        Dim dth As Single

        xw(1) = -d / 2#
        yw(1) = tige.Lsup
        xw(2) = xw(1)
        yw(2) = -l1 - Epla
        n = 2
        ' The arc angles run from pi/cote to pi, in cote steps. The start angle of 0 is already
        ' point 2, since r - (r + d/2) = -d/2.
        dth = 3.14159265358979 / cote
        Dim rmoy As Single = r + d / 2
        For i = 1 To cote
            Dim j As Short = 2 + i
            ' At angle pi the outer arc ends at x = 2r + d/2, level with yw(2).
            xw(j) = r - Math.Cos(dth * i) * rmoy
            yw(j) = yw(2) - Math.Sin(dth * i) * rmoy
        Next
        n = cote + 2
        xw(n + 1) = xw(n)
        yw(n + 1) = yw(n) + L2
        ' Steps left by d, so the inner arc starts at 2r - d/2, which is its angle-0 point.
        xw(n + 2) = xw(n) - d
        yw(n + 2) = yw(n + 1)
        xw(n + 3) = xw(n + 2)
        yw(n + 3) = yw(n)
        n += 3
        rmoy = r - d / 2
        For i = 1 To cote
            Dim j As Short = n + i
            xw(j) = r + Math.Cos(dth * i) * rmoy
            yw(j) = yw(2) - Math.Sin(dth * i) * rmoy
        Next
        n = n + cote + 1
        ' The inner arc ends at x = d/2. This point closes the right edge back up to Lsup.
        xw(n) = xw(n - 1)
        yw(n) = yw(1)
        ' Mirrors the whole outline about x = 0 in this display mode when the hooks point the
        ' other way.
        If BL2_AffTige = 2 And pied.TIG.SensCrosses = -1 Then
            For i = 1 To n
                xw(i) = -xw(i)
            Next
        End If
    End Sub

#End Region

    Public Sub BL02_Save(ByRef fx As String)
        Dim i, j As Short
        Dim e As Single
        Dim s As String
        Dim BLF As Boolean
        Dim nbtot As Boolean
        ' BLF and nbtot, as they stand after this call, decide which of the sections below are
        ' written.
        ATT_Save_Deb(fx, e_JType.Base_Isection, BLF, nusav, nbtot, False)
        PrintLine(nusav, "  BETON " & Ebeton & " " & sigbet)
        If hmas > 0 Or lmas > 0 Then
            PrintLine(nusav, "  MASSIF " & hmas & " " & lmas)
        End If
        PrintLine(nusav, "  VERIF.TIGE.ADD80 " & pied.TIG.FlexionMode)

        PrintLine(nusav, "  VERIF.TP.T1T2MIN " & CShort(pied.Verif_PLA_soudable))
        PrintLine(nusav, "  EPMAX_ENC_NORAID " & BL2_EpMaxPlaEncNoRaid)

        ' The block of computed results is written only when sys(20) is 1 and nbtot is False.
        If sys(20) = 1 And Not nbtot Then
            PrintLine(nusav, "")
            PrintLine(nusav, "   'TP.T1T2MIN " & pied.tp_t1min & " " & pied.tp_t2min)
            BL_Save_taux(nusav, maxi(txtrvACIER, txTrvBeton), "")
            PrintLine(nusav, "   'NBERR " & pied.nberr)
            PrintLine(nusav, "   'REGLE CM66")
            If pied.nberr > 0 Then
                BL_SavBlkERR(nusav, pied.nberr, pied.lsterr)
            End If
        End If
        PrintLine(nusav, "FIN")
        '------------------------------- Potelet (Prof) 
        If BLF Then
            PrintLine(nusav, "POT")
            PrintLine(nusav, "  MAT " & NomMateriau(poto_numat))
            If pgam > "" Then
                PrintLine(nusav, "  PRO " & pgam & " " & pref)
            Else
                PrintLstSng(nusav, "  I ", poto.h, poto.tw, poto.b, poto.tf, poto.r)
            End If
            For i = 1 To nbAtt
                PrintLine(nusav, "")
                PrintLine(nusav, "  ATT.NUM " & i)
                ATT_Save_eff(nusav, i, 1)
                PrintLine(nusav, "")
            Next
            PrintLine(nusav, "  ROTMAX " & rotmax)
            PrintLine(nusav, "FIN")
            ' -----------------------   Tiges : Section AncrageS... 
        End If
        PrintLine(nusav, "")
        PrintLine(nusav, "TIG")
        PrintLine(nusav, "  TIG.CRS.SENS " & pied.TIG.SensCrosses)
        PrintLine(nusav, "  TIG.PRE_NOSHEAR " & CShort(pied.TIG.PRE_NoShear))
        PrintLine(nusav, "FIN")
        PrintLine(nusav, "APP")
        If Pied_numat > 0 Then
            PrintLine(nusav, "  MAT_PLATS " & NomMateriau(Pied_numat))
        End If
        PrintLine(nusav, "  OPTIONS " & BL2_ToujoursTiges & " " & BL2_ToujoursBeche & " " & BL2_NoEffHoriz & " " & BL2_ENC_Beche_Pos)
        PrintLine(nusav, "  RAID_ART " & don2.R_Art.d_ext_raid & " " & don2.R_Art.ang & " " & don2.R_Art.ep_horiz & " " & don2.R_Art.ep_obliq & " " & don2.R_Art.larg & " " & don2.R_Art.haut & " " & don2.R_Art.pos)
        PrintLine(nusav, "  COEF_ADAPT " & psiac)
        SaveQval("  PLATINE ", 1, 3)
        SaveQval("  BOULON  ", 5, 6)
        SaveQval("  BECHE   ", 34, 34)
        ' Writes VERIF when value 35 is imposed, otherwise OPTIM.
        PrintLine(nusav, "  BECHE_PROF " & gamBECHE & " " & refBECHE & " " & IIf(Vimpose(35), "VERIF", "OPTIM"))
        PrintLine(nusav, "  MAT_BECHE " & NomMateriau(Beche_numat))

        If qval(2, 41) = 1 Then
            SaveQval("  RAIDL   ", 43, 44)
        End If
        If qval(2, 47) = 1 Then
            SaveQval("  RAIDT   ", 49, 50)
        End If
        PrintLine(nusav, "  ADHER " & qval(2, 22))
        If qval(2, 8) = 1 Then
            SaveQval("  FILE.EXT", 9, 12)
        End If
        If qval(2, 13) = 1 Then
            SaveQval("  FILE.INT", 15, 16)
        End If
        If qval(2, 18) = 1 Then
            SaveQval("  FILE.CEN", 21, 21)
        End If

        PrintLine(nusav, "  PRESCEL " & pied.PRE_e)
        PrintLine(nusav, "  CALAGE " & pied.Calage_Ep)
        PrintLstSng(nusav, "  PLATINE_TROU ", pied.Platine_DiaTrou_Mode, pied.Platine_DiaTrou_ModeVal, pied.Platine_DiaTrou_ValCal)
        PrintLstSng(nusav, "  PLAQUETTE_DIM ", pied.Plaquette_Ep, pied.Plaquette_Dim_Mode, pied.Plaquette_Dim_ModeVal, pied.Plaquette_Dim_ValCal)

        ' Str puts a leading space before a non-negative number.
        SaveQval("  TIGE " & Str(pied.TIG.typ), 23, 23)
        PrintLine(nusav, "  L1MIN " & qval(2, 24))
        PrintLine(nusav, "FIN")
        '------------------------------------------------------------------
        If BLF Then
            CBU_PrintFile(nusav, True)
            CmbAuto_PrintFile(nusav)
        End If
        If Not nbtot Then
            A02_Métré_LstBou()
            ATT_Métré_LstBou_SaveBLF(nusav)
            A02_Métré_LstSec()
            ATT_Métré_LstSec_SaveBLF(nusav)
        End If
        ' The file is closed before the message and before OnSaveBLF runs.
        FileClose(nusav)
        affmsg(-17, fx, "", "", "")
        If BLF Then
            OnSaveBLF(fx)
        End If
    End Sub

    ''' <summary>
    ''' Writes elt and then one token per qval(2, j) over the inclusive range i0..i1. A zero value
    ''' gives an empty token, and a value that is not imposed gets a "?" prefix. For example, an
    ''' unimposed zero writes just "?". If i0 &gt; i1, only elt is written.
    ''' </summary>
    Public Sub SaveQval(ByRef elt As String, ByRef i0 As Short, ByRef i1 As Short)
        Dim j As Short
        Dim s As String
        Print(nusav, elt & " ")
        For j = i0 To i1
            s = ""
            If qval(2, j) <> 0 Then s = Uformat(qval(2, j))
            If Not Vimpose(j) Then s = "?" & s
            Print(nusav, s & " ")
        Next
        PrintLine(nusav, "")
    End Sub

    ''' <summary>
    ''' Returns True at the first attachment and load case whose eff(1, j, 3) is set. With no
    ''' attachments or cases, it ends with the default False.
    ''' </summary>
    Public Function test_BL2_encas() As Boolean
        Dim i, j As Short
        For i = 1 To nbAtt
            For j = 1 To nbcas
                If ATT_info(i).eff(1, j, 3) Then Return True
            Next
        Next
    End Function

    Private Function BL2arrondi(ByRef v As Single) As Single
        ' Single is widened to Double and rounded to one decimal with midpoint-to-even rounding,
        ' so 0.25 gives 0.2 and 0.75 gives 0.8.
        Return Math.Round(v, 1)
    End Function

    Private Sub BL02_AjErr(ByVal msgerr As String)
        Dim i As Short
        ' Once the list is full, further messages are dropped silently.
        If pied.nberr = UBound(pied.lsterr) Then Exit Sub
        If IsNumeric(msgerr) Then
            msgerr = msgout(CShort(Val(msgerr)), "", "", "")
        End If
        If InStr(msgerr, "#") Then msgerr = MsgNum(msgerr, False)
        ' The count is raised before storing, so messages fill lsterr from index 1.
        pied.nberr = pied.nberr + 1
        pied.lsterr(pied.nberr) = msgerr
    End Sub

    ''' <summary>
    ''' Returns the bolt diameter, divided by 1000, in dia. For example, 20 gives 0.02. Rapport with
    ''' ModeVal 1.1 then gives 0.022, and Jeu with 0.002 also gives 0.022. Any other mode leaves
    ''' ValCal as it was.
    ''' </summary>
    Private Sub DiaTrou(ByRef dia As Single, ByRef XphiTrou As Single)
        dia = qval(2, 5) / 1000
        Select Case pied.Platine_DiaTrou_Mode
            Case 3
                pied.Platine_DiaTrou_ValCal = XphiTrou / 1000
            Case e_TrouMode.Rapport
                pied.Platine_DiaTrou_ValCal = dia * pied.Platine_DiaTrou_ModeVal
            Case e_TrouMode.Jeu
                pied.Platine_DiaTrou_ValCal = dia + pied.Platine_DiaTrou_ModeVal
            Case e_TrouMode.Diamètre
                pied.Platine_DiaTrou_ValCal = pied.Platine_DiaTrou_ModeVal
        End Select
    End Sub

    ''' <summary>
    ''' Sets BL2_Pla_Sigma4. It stays 0 unless both lpla and the plate thickness qval(2, 3) are
    ''' positive, which also keeps every division below off zero.
    ''' </summary>
    Private Sub BL2_Pla_Sigma4_gosub(ByVal lpla As Single, ByVal mmax1 As Single, ByVal mmax2 As Single, ByVal mmax3 As Single, ByVal mmax4 As Single, ByVal mmax5 As Single)
        Dim mmax As Single
        BL2_Pla_Sigma4 = 0
        If lpla > 0 And qval(2, 3) > 0 Then
            Select Case BL2_EpPlaMode
                Case 7
                    BL2_Pla_Sigma4 = 0
                    If pied.PotoArt_pla_Ntmax > 0 Then
                        ' Scales the admissible stress by the ratio Nt/Ntmax, and gives 0 when
                        ' Ntmax is not positive.
                        BL2_Pla_Sigma4 = psiac * Plats_sigmaAdm * 100 * pied.PotoArt_Nt / pied.PotoArt_pla_Ntmax
                    End If
                Case 6
                    BL2_Pla_Sigma4 = fasou / 1.017 / qval(2, 3) ^ 2
                Case 5
                    ' Uses 6M/(b*t^2), the bending stress of a rectangular section of width lpla.
                    ' For example, mmax5 = 200, t = 2 and lpla = 10 give 30, and 0.3 after the
                    ' final division.
                    BL2_Pla_Sigma4 = 6 * mmax5 / qval(2, 3) ^ 2 / lpla
                ' Catches every positive mode not handled above. A mode outside 1-4 leaves mmax at
                ' 0, so the stress is 0.
                Case Is > 0
                    Select Case BL2_EpPlaMode
                        Case 1
                            mmax = mmax1
                        Case 2
                            mmax = mmax2
                        Case 3
                            mmax = mmax3
                        Case 4
                            mmax = mmax4
                    End Select
                    BL2_Pla_Sigma4 = 6 * mmax / qval(2, 3) ^ 2
            End Select
            BL2_Pla_Sigma4 = BL2_Pla_Sigma4 / 100 '  en présentation pour avoir plus de chiffres significatifs 
        End If
    End Sub

End Module
