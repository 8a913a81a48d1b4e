' Maps the in-memory beam-to-beam moment end-plate joint onto the a07 bar and connection records
' (section, plate, welds, bolt rows and groups, haunches, flange and extended stiffeners, forces),
' and computes drawing limits and a few elevation details for the same joint. BL01_to_BL07 must
' run its checks and fills in order: later steps read earlier ones, such as the haunch flag before
' the second bolt group and the full right plate before the left copy. BL01_limStr,
' ElevArretPotoAvecBlsExt and ElevRaidSupPoto share the module-level outline arrays (read at
' points 1 and 2) and the profiles trdb and trgb.
Partial Module BL01_module

    ''' <summary>
    ''' Inside BL01_limStr these names are hidden by its ByRef parameters dg and dc, so that routine
    ''' reads the caller's values, not these fields.
    ''' </summary>
    Private dc As Single
    Private dg As Single
    ''' <summary>
    ''' trdb is only used with right-side data (ytd, Pld) and trgb with left-side data (ytg, plg),
    ''' for profile height h and flange thickness tf.
    ''' </summary>
    Private trdb As METAL.Tprof
    Private trgb As METAL.Tprof

    ''' <summary>
    ''' Set only by BL01_limStr, when plate display is on and the matching beam exists. It keeps the
    ''' X reached after adding two flange widths, before the last margins.
    ''' </summary>
    Private xd As Single ' X droite [en mm]
    Private xg As Single ' X gauche [en mm]

    ' The beam outlines of BL_CalculTrav, points 1 to 10.
    Private xtg(10) As Single ' xtg indique la distance du bord gauche de 1 si de la colonne
    Private ytg(10) As Single ' ytg indique allure de la poutre en fonction de la distance au bord de la colonne
    Private xtd(10) As Single ' xtd indique la distance du bord droit de 1 si de la colonne
    Private ytd(10) As Single ' ytd indique allure de la poutre en fonction de la distance au bord de la colonne

    ''' <summary>
    ''' Converts the stored joint into a07_BAR and a07_VAL. Lengths in mm are divided by 1000 to
    ''' give metres.
    ''' </summary>
    Public Sub BL01_to_BL07()
        Dim gorge As Single
        Dim bJarret As Boolean
        Dim ncas As Short, ncomp As Short

        If Not ATT_typ = e_JType.enc Or Not typ_enc1 = e_typ_enc1.POUPOU Then
            MsgBox("L'attache en mémoire n'est pas un encastrement poutre-poutre", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' A zero bolt diameter means no design is in memory yet. A batch design is run first, and
        ' ModeBatch is reset once it returns.
        If Pld.bou.diabou = 0 Then
            BL_Liaison_ADM.ModeBatch = True
            BL1_TestCalcul_PouD_Pot()
            BL_Liaison_ADM.ModeBatch = False
        End If

        ATT_typ = e_JType.Enc_PouPou

        a07_BAR.FinMode = e07_FinPouMode.FinPouMode_AngLng
        a07_BAR.ModePouG = 0
        a07_BAR.dirPLA = 0
        a07_BAR.PouD.TypPou = e07_TypPou.e07_TypPou_Cst
        a07_BAR.PouD.nurev = 0
        a07_BAR.PouD.numat = BL1_Pou_numat

        ' A non-empty catalogue name loads the section through METAL.profcar_metre. Otherwise the
        ' section is built from the trad dimensions with profile number 0.
        If tdgam > "" Then
            METAL.profcar_metre(tdgam, tdref, a07_BAR.PouD.sec.nuprf, a07_BAR.PouD.sec.car, a07_BAR.PouD.sec.pro, 0)
        Else
            a07_BAR.PouD.sec.nuprf = 0
            a07_BAR.PouD.sec.pro.h = trad.h / 1000
            a07_BAR.PouD.sec.pro.tf = trad.tf / 1000
            a07_BAR.PouD.sec.pro.tw = trad.tw / 1000
            a07_BAR.PouD.sec.pro.b = trad.b / 1000
            a07_BAR.PouD.sec.pro.r = trad.r / 1000
            a07_BAR.PouD.sec.pro.typ = trad.typ
        End If
        a07_BAR.PouD.SecPosY = 0
        a07_BAR.PouD.SecDy = dyd / 1000
        a07_BAR.PouD.ang = angD
        a07_BAR.PouD.lng_Ini = 3 * a07_BAR.PouD.sec.pro.b

        a07_VAL.BouFic = ficbou
        a07_VAL.BouJeu = 0
        a07_VAL.BouClasse.ClasBou = Pld.cla.ClasBou
        a07_VAL.BouDia.diabou = Pld.bou.diabou
        a07_VAL.ClasseAttHR = Classe
        a07_VAL.coef_frot = nuf
        a07_VAL.AtmosProtégée = atmosX
        ' Gives 2 under CTICM97 and 1 otherwise, only when EncHaut_1erBOU is set; otherwise 0.
        If EncHaut_1erBOU Then
            a07_VAL.LimGdHaut = IIf(CTICM97, 2, 1)
        Else
            a07_VAL.LimGdHaut = 0
        End If

        a07_VAL.Sym_Pla = True
        a07_VAL.Sym_RenBouExt = True
        a07_VAL.Sym_RenAile = True
        a07_VAL.Sym_Jar = True

        'Platine
        a07_VAL.PLaD.numat_ini = 0
        a07_VAL.PLaD.b_ini = Pld.b / 1000
        a07_VAL.PLaD.e_ini = Pld.e / 1000
        a07_VAL.PLaD.p0.typ = e07_PA_typ.PA_aile
        a07_VAL.PLaD.p0.PosV = e_PosV.Dessus
        a07_VAL.PLaD.p0.num = 1
        a07_VAL.PLaD.p0.PosH = e_PosH.right
        ' Plate origin above the top flange: the extended stiffener width if both it and the top
        ' extended row exist, else row distance plus 1.5 hole diameters plus 0.01. Example:
        ' srxs.a=40, DiaTrou=22 gives (40+33+0.01)/1000 = 0.07301 m. With no extended row it is
        ' the flange thickness.
        If Pld.srxs.a > 0 And Pld.rxs.b > 0 Then
            a07_VAL.PLaD.P0_dx = Pld.rxs.b / 1000
        ElseIf Pld.srxs.a > 0 And Pld.rxs.b = 0 Then
            a07_VAL.PLaD.P0_dx = (Pld.srxs.a + 1.5 * Pld.bou.DiaTrou + 0.01) / 1000
        Else
            a07_VAL.PLaD.P0_dx = trad.tf / 1000
        End If
        a07_VAL.PLaD.p1 = a07_VAL.PLaD.p0
        ' The second plate point uses the same anchor, shifted down by the plate height. Example:
        ' h=500 with P0_dx=0.07301 gives -0.42699 m.
        a07_VAL.PLaD.P1_dx = -Pld.h / 1000 + a07_VAL.PLaD.P0_dx

        'Soudures
        gorge = Pld.ewf
        If gorge > 0 Then gorge = gorge / 1000
        a07_VAL.PLaD.WLDf_a = gorge
        gorge = Pld.eww
        If gorge > 0 Then gorge = gorge / 1000
        a07_VAL.PLaD.WLDw_a = gorge
        a07_VAL.PLaD.WLD_numat = S235.nu
        a07_VAL.Calcul_Wld = True
        a07_VAL.VerifSecRDM = False
        a07_VAL.VerifSecRDM_WithExtStiffeners = False
        a07_VAL.Verif_PLA_soudable = False

        'Files de boulons
        a07_VAL.NbFileV = Pld.Nf
        a07_VAL.FileV_DistInt_ini = Pld.s / 1000
        a07_VAL.FileV_dIntExt = Pld.sp / 1000
        ' Outer gauge is the inner gauge plus both inner-to-outer steps. Example: s=100, sp=50
        ' gives 0.2 m.
        a07_VAL.FileV_DistExt = (Pld.s + 2 * Pld.sp) / 1000

        'Groupes de boulons
        a07_VAL.NbGrpBou = 0
        If Pld.sr1.a > 0 Then
            a07_VAL.NbGrpBou = a07_VAL.NbGrpBou + 1
            ' n bolts start sr1.a below flange 1. The negative dist steps each further bolt down
            ' by sr1.s.
            With a07_VAL.GrpBou(a07_VAL.NbGrpBou)
                .NbBou = Pld.sr1.n
                .Origine = 0
                .RepartMode = e07_Bou_RepartMode.a07_BouRepartMode_DistCst
                .p0.typ = e07_PA_typ.PA_aile
                .p0.PosV = e_PosV.Dessous
                .p0.num = 1
                .p0.PosH = e_PosH.right
                .P0_dx = -Pld.sr1.a / 1000
                .p1.typ = e07_PA_typ.PA_Platine
                .p1.PosV = e_PosV.Dessous
                .p1.num = 0
                .p1.PosH = e_PosH.right
                .P1_dx = 0
                .dist = -Pld.sr1.s / 1000
            End With
        End If

        'Jarrets
        If Rend.sec.h > 0 And Rend.lng > 0 Then
            bJarret = True
            a07_VAL.Sym_Jar = False
            a07_BAR.PouD.JarretInf.typ = e07_TypJarret.JarretAutre
            a07_BAR.PouD.JarretInf.lng = Rend.lng / 1000
            a07_BAR.PouD.JarretInf.hdeb_ini = Rend.sec.h / 1000
            a07_BAR.PouD.JarretInf.hfin_ini = 0
            a07_BAR.PouD.JarretInf.sec = a07_BAR.PouD.sec
            a07_BAR.PouD.lng_Ini = a07_BAR.PouD.JarretInf.lng + a07_BAR.PouD.sec.pro.b
            a07_BAR.PouG.JarretInf.typ = e07_TypJarret.JarretAutre
            a07_BAR.PouG.JarretInf.lng = Rend.lng / 1000
            a07_BAR.PouG.JarretInf.hfin_ini = Rend.sec.h / 1000
            a07_BAR.PouG.JarretInf.hdeb_ini = 0
            a07_BAR.PouG.JarretInf.sec = a07_BAR.PouG.sec
            a07_BAR.PouG.lng_Ini = a07_BAR.PouG.JarretInf.lng + a07_BAR.PouG.sec.pro.b
        End If
        a07_BAR.PouD.JarretSup.typ = e07_TypJarret.JarretAucun

        'Renforts d'aile
        a07_BAR.PouD.RenAileSup.typ = e07_RenAile_Typ.RenAile_Typ_Ajouter
        a07_BAR.PouD.RenAileSup.e_ini = 0
        a07_BAR.PouD.RenAileInf.typ = e07_RenAile_Typ.RenAile_Typ_Ajouter
        a07_BAR.PouD.RenAileInf.e_ini = Pld.ers / 1000

        ' Needs bJarret from the haunch block above, so that block must stay first. This row is
        ' measured from flange 2 rather than flange 1.
        If Pld.sr2.a > 0 And bJarret Then
            a07_VAL.NbGrpBou = a07_VAL.NbGrpBou + 1
            With a07_VAL.GrpBou(a07_VAL.NbGrpBou)
                .NbBou = Pld.sr2.n
                .Origine = 0
                .RepartMode = e07_Bou_RepartMode.a07_BouRepartMode_DistCst
                .p0.typ = e07_PA_typ.PA_aile
                .p0.PosV = e_PosV.Dessous
                .p0.num = 2
                .p0.PosH = e_PosH.right
                .P0_dx = -Pld.sr2.a / 1000
                .p1.typ = e07_PA_typ.PA_Platine
                .p1.PosV = e_PosV.Dessous
                .p1.PosH = e_PosH.right
                .p1.num = 0
                .P1_dx = 0
                .dist = -Pld.sr2.s / 1000
            End With
        End If

        ' A single bolt above the flange at src.a, with flange number 99 as given.
        If Pld.src.a > 0 Then
            a07_VAL.NbGrpBou = a07_VAL.NbGrpBou + 1
            With a07_VAL.GrpBou(a07_VAL.NbGrpBou)
                .NbBou = 1
                .Origine = 0
                .RepartMode = e07_Bou_RepartMode.a07_BouRepartMode_DistCst
                .p0.typ = e07_PA_typ.PA_aile
                .p0.PosV = e_PosV.Dessus
                .p0.num = 99
                .p0.PosH = e_PosH.right
                .P0_dx = Pld.src.a / 1000
                .p1.typ = e07_PA_typ.PA_Platine
                .p1.PosV = e_PosV.Dessus
                .p1.PosH = e_PosH.right
                .p1.num = 0
                .P1_dx = 0
                .dist = 0
            End With
        End If

        If Pld.srxi.a > 0 Then
            a07_VAL.NbGrpBou = a07_VAL.NbGrpBou + 1
            With a07_VAL.GrpBou(a07_VAL.NbGrpBou)
                .NbBou = 1
                .Origine = 0
                .RepartMode = e07_Bou_RepartMode.a07_BouRepartMode_DistCst
                .p0.typ = e07_PA_typ.PA_aile
                .p0.PosV = e_PosV.Dessous
                .p0.num = 99
                .p0.PosH = e_PosH.right
                .P0_dx = -Pld.srxi.a / 1000
                .p1.typ = e07_PA_typ.PA_Platine
                .p1.PosV = e_PosV.Dessous
                .p1.PosH = e_PosH.right
                .p1.num = 0
                .P1_dx = 0
                .dist = 0
            End With
        End If

        ' The bottom extended stiffener is only defined when it has a thickness and the bottom
        ' extended row exists. The left bar gets the same values through setFrom.
        If Pld.rxi.e > 0 And Pld.srxi.a > 0 Then
            a07_BAR.PouD.RenBouExtInf.numat_ini = 0
            a07_BAR.PouD.RenBouExtInf.e_ini = Pld.rxi.e / 1000
            a07_BAR.PouD.RenBouExtInf.H_ini = Pld.rxi.b / 1000
            a07_BAR.PouD.RenBouExtInf.lng_Ini = Pld.rxi.l / 1000
            a07_BAR.PouG.RenBouExtInf.setFrom(a07_BAR.PouD.RenBouExtInf)
        End If

        ' Values of FormRaidExt other than 0 and 1 leave RenBouExt_chanfrein as it was.
        Select Case FormRaidExt
            Case 0
                a07_VAL.RenBouExt_chanfrein = -0.5
            Case 1
                a07_VAL.RenBouExt_chanfrein = 1
        End Select

        If Pld.srxs.a > 0 Then
            a07_VAL.NbGrpBou = a07_VAL.NbGrpBou + 1
            With a07_VAL.GrpBou(a07_VAL.NbGrpBou)
                .NbBou = 1
                .Origine = 0
                .RepartMode = e07_Bou_RepartMode.a07_BouRepartMode_DistCst
                .p0.typ = e07_PA_typ.PA_aile
                .p0.PosV = e_PosV.Dessus
                .p0.num = 1
                .p0.PosH = e_PosH.right
                .P0_dx = Pld.srxs.a / 1000
                .p1.typ = e07_PA_typ.PA_Platine
                .p1.PosV = e_PosV.Dessus
                .p1.PosH = e_PosH.right
                .p1.num = 0
                .P1_dx = 0
                .dist = 0
            End With
        End If

        If Pld.rxs.e > 0 And Pld.srxs.a > 0 Then
            a07_BAR.PouD.RenBouExtSup.numat_ini = 0
            a07_BAR.PouD.RenBouExtSup.e_ini = Pld.rxs.e / 1000
            a07_BAR.PouD.RenBouExtSup.H_ini = Pld.rxs.b / 1000
            a07_BAR.PouD.RenBouExtSup.lng_Ini = Pld.rxs.l / 1000
            a07_BAR.PouG.RenBouExtSup.setFrom(a07_BAR.PouD.RenBouExtSup)
        End If

        ' Must follow every PLaD assignment, since the left plate takes the right plate's settings
        ' as they stand here.
        a07_VAL.PLaG = a07_VAL.PLaD
        a07_VAL.art91 = IIf(NoArt91N, 0, 1)

        'Efforts
        nbAtt = 1
        For ncas = 1 To nbcas
            For ncomp = 1 To 3
                ATT_info(1).eff(1, ncas, ncomp) = effd(ncas, ncomp)
            Next
        Next
    End Sub

    ''' <summary>
    ''' True only for an enc POUPOT joint with a positive web stiffener thickness. It is then
    ''' cleared when both beams exist, or when the single existing beam's plate has no top stiffener
    ''' thickness.
    ''' </summary>
    Function fRaidAme() As Boolean

        fRaidAme = (EpRaidAme > 0) And (ATT_typ = e_JType.enc) And (typ_enc1 = e_typ_enc1.POUPOT)
        If (trad.h > 0) And (trag.h > 0) Then
            fRaidAme = False
        ElseIf trad.h > 0 Then
            If Pld.rdsup.ep = 0 Then fRaidAme = False
        ElseIf (trag.h > 0) Then
            If (plg.rdsup.ep = 0) Then fRaidAme = False
        End If
    End Function
    ''' <summary>
    ''' Drawing limits in mm. dg and dc are caller-supplied margins. X limits come from the column
    ''' half-depth, beam outlines and plate views; Y limits come from beam levels, profile heights
    ''' and column continuity.
    ''' </summary>
    Sub BL01_limStr(ByRef Xmin As Single, ByRef Xmax As Single, ByRef Ymin As Single, ByRef Ymax As Single, ByRef dg As Single, ByRef dc As Single)
        Dim tanD As Single
        Dim tanG As Single
        Dim erpts As Single
        Dim YracMax As Single
        Dim YpotInf As Single
        Dim YpotSup As Single
        Dim ymx As Single, y0 As Single
        Dim yass As Single

        ymx = yacro * 1000
        y0 = ATT_info(1).noe_Y
        ' A node Y of -2147484 is treated as 0 before converting metres to mm.
        If y0 = -2147484 Then y0 = 0
        y0 = y0 * 1000

        tanG = CSng(Math.Tan(angg / 180 * Math.PI))
        tanD = CSng(Math.Tan(angD / 180 * Math.PI))

        Xmax = 0
        Xmin = 0

        ' In elevation X starts at ±half column depth. With a right beam the limit becomes outline
        ' point xtd(1), cut to BL1_Aff_DebRenf_LongMini when that option is on, the outline is
        ' longer, a haunch exists and rdt has no thickness; the cut is kept in CoupeRenf_xmax.
        ' With no right beam one dg is added, plus six more with BL1_AffNiv. Example: poto.h=300,
        ' dg=20 gives 170, or 290 with levels shown.
        If BL1_elev Then
            Xmax = poto.h / 2
            Xmin = -Xmax
            xENC_Aff_DebRenfD = False
            xENC_Aff_DebRenfG = False
            If trad.h > 0 Then
                Xmax = xtd(1)
                xENC_Aff_DebRenfD = BL1_Aff_DebRenf And Xmax > BL1_Aff_DebRenf_LongMini And Rend.lng > 0 And Rend.sec.h > 0
                If Rend.rdt.ep > 0 Then xENC_Aff_DebRenfD = False
                If xENC_Aff_DebRenfD Then
                    Xmax = BL1_Aff_DebRenf_LongMini
                    CoupeRenf_xmax = Xmax
                End If
            Else
                Xmax = Xmax + dg
                If BL1_AffNiv Then Xmax = Xmax + 6 * dg
            End If
            If trag.h > 0 Then
                Xmin = xtg(1)
                xENC_Aff_DebRenfG = BL1_Aff_DebRenf And Xmin < -BL1_Aff_DebRenf_LongMini And Reng.lng > 0 And Reng.sec.h > 0
                If Reng.rdt.ep > 0 Then xENC_Aff_DebRenfG = False
                If xENC_Aff_DebRenfG Then
                    Xmin = -BL1_Aff_DebRenf_LongMini
                    CoupeRenf_xmin = Xmin
                End If
            Else
                Xmin = Xmin - dg
            End If
        End If

        ' Leaves room for the plate view: two flange widths to xd, then one more width and a
        ' margin. Example: Xmax=400, b=200 gives xd=800, then 1000 plus 5*dc or dg.
        If (OA.VPLA_Pos <> 0) And (trad.h > 0) Then
            Xmax = Xmax + 2 * trad.b
            xd = Xmax
            Xmax = Xmax + (trad.b)
            If OA.notas Then
                Xmax = Xmax + 5 * dc
            Else
                Xmax = Xmax + dg
            End If
        Else
            Xmax = Xmax + dg
        End If

        If (OA.VPLA_Pos <> 0) And (trag.h > 0) Then
            Xmin = Xmin - 2 * trag.b
            xg = Xmin
            Xmin = Xmin - (trag.b + dg)
        Else
            Xmin = Xmin - dg
        End If

        'calcul des Ymax, Ymin pour faire les courbes dans les blocs 1 et 2
        Ymax = y0
        Ymin = y0
        ' Beam level at the outer plate face: node level plus offset, plus or minus (half column
        ' depth + plate thickness) times the slope; left subtracts and right adds. Example: y0=0,
        ' dyd=0, poto.h=300, Pld.e=20, angD=5° gives about 14.9.
        yass = y0 + dyG - (poto.h / 2 + plg.e) * tanG
        YpotSup = y0 + dyd + (poto.h / 2 + Pld.e) * tanD
        If trag.h > 0 Then BL_CalculYmax(yass, plg, ytg, Ymax, Ymin)
        If trad.h > 0 Then BL_CalculYmax(YpotSup, Pld, ytd, Ymax, Ymin)

        ' Lowest point subtracts profile height, haunch height and extended bottom stiffener width
        ' from each beam level. Highest point adds profile height.
        YpotInf = y0
        YracMax = y0
        If trad.h > 0 Then
            YpotInf = mini(YpotInf, YpotSup - trdb.h - Rend.sec.h - Pld.rxi.b)
            YracMax = maxi(YracMax, YpotSup + trdb.h)
        End If
        If trag.h > 0 Then
            YpotInf = mini(YpotInf, yass - trgb.h - Reng.sec.h - plg.rxi.b)
            YracMax = maxi(YracMax, yass + trgb.h)
        End If

        ' POUPOT in elevation: ACR continuity stops 0.75 column depth above the top beam when
        ' display-start is on and the column goes more than one depth higher, otherwise it reaches
        ' the column top ymx. CONTINU adds half a depth. Ymin is replaced by the low point minus a
        ' quarter depth. POTPOU adds one column depth above and three plate widths below.
        Select Case typ_enc1
            Case e_typ_enc1.POUPOT
                If BL1_elev Then
                    Select Case Pcontinu
                        Case e_ColumnContinuity.ACR
                            If BL1_Acro_AffDeb And ((ymx - YracMax) > poto.h) Then
                                erpts = CSng(YracMax + poto.h * 0.75)
                                Ymax = CSng(maxi(Ymax, erpts))
                            Else
                                Ymax = CSng(maxi(Ymax, ymx))
                            End If
                        Case e_ColumnContinuity.CONTINU
                            Ymax = CSng(maxi(Ymax, YracMax + poto.h / 2))
                    End Select
                    Ymin = YpotInf - poto.h / 4
                End If
            Case e_typ_enc1.POTPOU
                Ymax = Ymax + poto.h
                Ymin = Ymin - 3 * Pld.b
            Case Else
                Ymax = CSng(maxi(Ymax, YpotSup + Pld.b / 2))
        End Select

    End Sub
    ''' <summary>
    ''' OA takes the first display option set before BL_ini_OA is applied for enc joints.
    ''' </summary>
    Private Sub ini_OA()


        OA = OptAffAtt(1)

        BL_ini_OA(e_JType.enc)

    End Sub


    ''' <summary>
    ''' The column stops at the highest of yass2, outline point 2 of each existing beam, and the
    ''' plate Y of each side that has top extended bolts. That level goes to points 2 and 3 of a
    ''' four-point line; the other points and X are as left by the caller.
    ''' </summary>
    Private Sub ElevArretPotoAvecBlsExt(ByRef YpotSup As Single, ByRef yass2 As Single)
        YpotSup = yass2

        If trag.h > 0 Then YpotSup = maxi(YpotSup, ytg(2))
        If trad.h > 0 Then YpotSup = maxi(YpotSup, ytd(2))

        If (plg.srxs.n > 0) Then YpotSup = maxi(YpotSup, plg.Y)
        If (Pld.srxs.n > 0) Then YpotSup = maxi(YpotSup, Pld.Y)

        Y(2) = YpotSup
        Y(3) = Y(2)
        Gcourbe(4, X, Y)
    End Sub

    ''' <summary>
    ''' With a positive thickness erpts, the stiffener centre lies half a flange below outline point
    ''' 2 of the right beam, or of the left one when trdb has no height. After drawing, Yrdsup is
    ''' lowered by half the thickness. Example: ytd(2)=500, tf=16, erpts=12 gives 492, then 486.
    ''' </summary>
    Private Sub ElevRaidSupPoto(ByRef Yrdsup As Single, ByRef erpts As Short, ByRef trpts As Short)

        If erpts > 0 Then

            If trdb.h > 0 Then
                Yrdsup = CSng(ytd(2) + (-trdb.tf / 2))
            Else
                Yrdsup = ytg(2) + (-trgb.tf / 2)
            End If

            BL1_ElevRaidPoto(Yrdsup, erpts, trpts, 1)
            Yrdsup = CSng(Yrdsup - erpts / 2)
        End If
    End Sub


    'Si contreventement 1=CAPAC ou 2=ICOM66 ou 3=ICOM88 ou 4=CM66 ou 99=CTICM97     CONTREV

    'Si Encastrement avec poteau soudé sur platine, Locial

    'Tprrf pour bloc1  , type = renforcement

    'Tprrf pour bloc1  , type = renforcement

    'Tpla pour bloc1 , plaque, type = Plaque "Dimensions de la plaque d'about"

    Public xENC_Aff_DebRenfG As Boolean
    ''' <summary>
    ''' Set by BL01_limStr when a side's view is cut. The CoupeRenf values are only written when the
    ''' matching flag is true, so otherwise they keep earlier values.
    ''' </summary>
    Public xENC_Aff_DebRenfD As Boolean

    Public CoupeRenf_xmax As Single
    Public CoupeRenf_xmin As Single
End Module
