' Saves the state of a connection of kind typ_enc1 to a keyword text file and computes the
' governing effort for each bolt. BL01_Save writes sections that each end with "FIN": header
' options, check results, the column, the ACR part, the right and left members, then combinations
' and quantity lists. BL1_Init_SigAdm must run before the bolt routines because they read
' BL1_SigAdmPou and BL1_SigAdmPot. BL1_BouCen_Cal fills the candidate-effort tables, and
' BL1_Bou_MaxEff takes the smallest positive entry into nzz and BouC. BL1_Bou_MaxEff4f then adds a
' second table's minimum to nzz, so it must run after BL1_Bou_MaxEff.
Imports IxveLin.BL02_module
Imports IxveLin.BL03_module
Imports IxveLin.BL04_module
Imports IxveLin.COMMUN
Imports IxveLin.BOLERO1
Imports IxveLin.BL_Liaison_ADM
Imports IxveLin.RTF_module
Imports IxveLin.METAL

Partial Module BL01_module

    Public atmosX As Short
    Public NoArt91N As Short
    Public typ_enc1 As e_typ_enc1
    Private BL1_PV_formul1 As String
    Private BL1_PV_formul2 As String
    ''' <summary>
    ''' Number of filled candidate slots in the BL1_Ni* arrays (indices 1 to BL1_nNi).
    ''' BL1_Bou_MaxEff sets it back to 0, so each bolt starts with an empty table.
    ''' </summary>
    Private BL1_nNi As Short
    Private BL1_nNi4 As Short
    Private BL1_n11 As Single
    Private BL1_nn11 As String
    Private BL1_n12 As Single
    Private BL1_nn12 As String
    Private BL1_n13 As Single
    Private BL1_nn13 As String
    Public BL1_Vmax1bou As Single
    Public BL1_txCisBou As Single
    Public BL1_PV As Single
    Public BL1_SigAdmPot As Single
    Public BL1_Pou_numat As Short
    ''' <summary>
    ''' Allowable stress of the member checked by the bolt formulas: yield strength fy divided by
    ''' 1000, set by BL1_Init_SigAdm.
    ''' </summary>
    Public BL1_SigAdmPou As Single
    Public ecretage As Boolean
    Public A01_NoCisAmePot As Boolean
    Public A01_NoCisAmePot_2Pou As Boolean
    Public CTICM97 As Short
    Public EncHaut_1erBOU As Short
    Public ENCAS_ModeCalcul_EffCis_AmePot As Short
    Public gammaM0_cis_poteau As Single
    Public Pcontinu As e_ColumnContinuity
    Public poto_numat As Short
    Public pgam As String
    Public pref As Single
    Public EpRaidAme As Short
    Public DgRaidAme As Short
    Public yacro As Single
    Public aref As Single
    Public agam As String
    Public nacro As Short
    Public trad As METAL.Tprof
    Public tdref As Single
    Public angD As Single
    Public dyd As Single
    Public tdgam As String
    Public Rend As TRen
    Public td_numat As Short
    Public trag As METAL.Tprof
    Public tgref As Single
    Public angg As Single
    Public dyG As Single
    Public tggam As String
    Public Reng As TRen
    Public tg_numat As Short
    Public Pld As Tpla
    Public plg As Tpla
    Public ENC_RaidAme_Type As Short
    Public ENC_PlaqAmePot_Nbre As Short
    ''' <summary>
    ''' Candidate-effort tables that run in parallel by index. Slot 0 is overwritten by
    ''' BL1_Bou_MaxEff with the base capacity. Slots 1 to BL1_nNi are appended by BL1_BouCen_Cal and
    ''' BL1_AjNi_eap.
    ''' </summary>
    Private BL1_NiEff() As Single
    Private BL1_NiConseil() As String
    Private BL1_NiFormul1() As String
    Private BL1_NiFormul2() As String
    Private BL1_Ni4Eff() As Single
    Private BL1_Ni4Formul1() As String
    Private BL1_Ni4Formul2() As String

    ''' <summary>
    ''' Draws segments from point i-1 to point i for i = 2..n, so the arrays are read from index 1.
    ''' When n is 1 or less the loop draws nothing, and closing adds the segment from point n back
    ''' to point 1.
    ''' </summary>
    Public Sub CoupeRenf_Gpolyline(ByRef n As Short, ByRef X() As Single, ByRef Y() As Single, Optional ByRef polyline_closed As Boolean = False)
        Dim i As Short
        For i = 2 To n
            CoupeRenf_GLine(X(i - 1), Y(i - 1), X(i), Y(i))
        Next i
        If polyline_closed Then
            CoupeRenf_GLine(X(n), Y(n), X(1), Y(1))
        End If
    End Sub

    ''' <summary>
    ''' fx is ByRef, so the caller gets back the renamed path when the ".BL1" variant is chosen.
    ''' </summary>
    Public Sub BL01_Save(ByRef fx As String)
        Dim withData, noResults As Boolean
        Dim nbErr As Short
        Dim isBL1 As Boolean

        ' Three conditions select the ".BL1" variant: a call from AS, the AlwaysSaveBL01_ForAS
        ' flag, or a name already ending in ".BL1". isBL1 is passed on to BL01_Save_Pla for each
        ' plate.
        isBL1 = HASP_Module.Called = HASP_Module.e_Called.CalledBy_AS Or AlwaysSaveBL01_ForAS Or COMMUN.StrRight(fx, ".BL1", False)
        If isBL1 Then
            fx = COMMUN.Replace(fx, ".BLF01", ".BL1", 1, -1, CompareMethod.Binary)
        End If
        ' Opens the file on channel BOLERO1.nusav and reports through withData and noResults
        ' whether input data and results are written. Every later PrintLine depends on this
        ' channel being open.
        BOLERO1.ATT_Save_Deb(fx, COMMUN.e_JType.enc, withData, BOLERO1.nusav, noResults, False)

        COMMUN.PrintLine(BOLERO1.nusav, "  BOU     " & COMMUN.ChgComma(CStr(BOLERO1.Classe) & " " & CStr(BOLERO1.nuf), "", "", "", "", "", "") & " " & METAL.ficbou)
        COMMUN.PrintLine(BOLERO1.nusav, "  ATMOS   " & CStr(atmosX))
        COMMUN.PrintLine(BOLERO1.nusav, "  A91     " & CStr(NoArt91N))
        COMMUN.PrintLine(BOLERO1.nusav, "  FRX     " & CStr(BOLERO1.FormRaidExt))
        COMMUN.PrintLine(BOLERO1.nusav, "  CTICM97 " & CStr(CTICM97) & " " & COMMUN.ChgComma(CStr(gammaM0_cis_poteau), "", "", "", "", "", "") & " " & CStr(EncHaut_1erBOU))
        COMMUN.PrintLine(BOLERO1.nusav, "  OPT_CAL_1 " & CStr(CShort(ENCAS_BouOrdi_Verif)) & " " & CStr(ENCAS_ModeCalcul_EffCis_AmePot) & " " & CStr(CShort(A01_NoCisAmePot_2Pou)) & " " & CStr(CShort(A01_NoCisAmePot)))
        COMMUN.PrintLine(BOLERO1.nusav, "  ECRET_MZ  " & CStr(CShort(ecretage)))
        COMMUN.PrintLine(BOLERO1.nusav, "")

        ' The results block is written only when results exist. nbErr is 1 when BOLERO1.okass is
        ' false and keeps its default 0 otherwise.
        If Not noResults Then
            BOLERO1.BL_Save_taux(BOLERO1.nusav, BOLERO1.txtrvmax, "")
            If Not BOLERO1.okass Then
                nbErr = 1
            End If
            COMMUN.PrintLine(BOLERO1.nusav, "   'NBERR " & CStr(nbErr))
            COMMUN.PrintLine(BOLERO1.nusav, "   'REGLE NF.P22-460")
        End If
        COMMUN.PrintLine(BOLERO1.nusav, "FIN")

        ' A POUPOU connection has no column block. POUPOT is headed "POT" and POTPOU is headed
        ' "POT\POU".
        If typ_enc1 <> e_typ_enc1.POUPOU Then
            Select Case typ_enc1
                Case e_typ_enc1.POUPOT
                    COMMUN.PrintLine(BOLERO1.nusav, "POT")
                Case e_typ_enc1.POTPOU
                    COMMUN.PrintLine(BOLERO1.nusav, "POT\POU")
            End Select
            If withData Then
                ' A named profile is saved as its name and reference. Otherwise the raw section
                ' dimensions of poto are written on an "I" line.
                If pgam > "" Then
                    COMMUN.PrintLine(BOLERO1.nusav, "  PRO " & pgam & " " & CStr(pref))
                Else
                    COMMUN.PrintLine(BOLERO1.nusav, "  I " & COMMUN.ChgComma(CStr(poto.h), CStr(poto.tw), CStr(poto.b), CStr(poto.tf), CStr(poto.r), "", ""))
                End If
                COMMUN.PrintLine(BOLERO1.nusav, "  MAT " & COMMUN.NomMateriau(poto_numat))
                Select Case Pcontinu
                    Case e_ColumnContinuity.COIFFE
                        COMMUN.PrintLine(BOLERO1.nusav, "  CON NON")
                    Case e_ColumnContinuity.CONTINU
                        COMMUN.PrintLine(BOLERO1.nusav, "  CON POT")
                    Case e_ColumnContinuity.ACR
                        COMMUN.PrintLine(BOLERO1.nusav, "  CON ACR")
                End Select
            End If
            ' The link line is written only when a link file name is set and the column link index
            ' is positive. The same test guards the ACR and beam link lines below.
            If COMMUN.ficlia > "" And BOLERO1.gpoto > 0 Then
                COMMUN.PrintLine(BOLERO1.nusav, "  LIA " & CStr(BOLERO1.gpoto) & " " & CStr(BOLERO1.bpoto))
            End If
            If EpRaidAme > 0 Then
                Select Case ENC_RaidAme_Type
                    Case 1
                        COMMUN.PrintLine(BOLERO1.nusav, "   RAI AME OBLIQ " & CStr(EpRaidAme) & " " & CStr(DgRaidAme))
                    Case 2
                        COMMUN.PrintLine(BOLERO1.nusav, "   RAI AME PLAQ " & CStr(EpRaidAme) & " " & CStr(ENC_PlaqAmePot_Nbre))
                End Select
            End If
            COMMUN.PrintLine(BOLERO1.nusav, "FIN")
        End If

        ' The ACR block exists only for POUPOT with continuity ACR, and only when data are saved.
        If typ_enc1 = e_typ_enc1.POUPOT And Pcontinu = e_ColumnContinuity.ACR Then
            If withData Then
                COMMUN.PrintLine(BOLERO1.nusav, "ACR")
                If agam > "" Then
                    COMMUN.PrintLine(BOLERO1.nusav, "  PRO " & agam & " " & CStr(aref))
                End If
                COMMUN.PrintLine(BOLERO1.nusav, "  Y " & COMMUN.ChgComma(CStr(yacro), "", "", "", "", "", ""))
                If COMMUN.ficlia > "" And BOLERO1.gacro > 0 Then
                    COMMUN.PrintLine(BOLERO1.nusav, "  LIA " & CStr(BOLERO1.gacro) & " " & CStr(BOLERO1.bacro) & " " & CStr(nacro))
                End If
                COMMUN.PrintLine(BOLERO1.nusav, "FIN")
            End If
        End If

        ' A beam side is saved only when its profile height is positive. The "TRA" header, the
        ' plate data and "FIN" are written even without data, while material, section, link and
        ' efforts need withData.
        If trad.h > 0 Then
            COMMUN.PrintLine(BOLERO1.nusav, "TRA D")
            If withData Then
                COMMUN.PrintLine(BOLERO1.nusav, "  MAT " & COMMUN.NomMateriau(td_numat))
                BL01_Save_Tra(BOLERO1.nusav, tdgam, tdref, trad, dyd, angD, Rend)
                If COMMUN.ficlia > "" And BOLERO1.gtrad > 0 Then
                    COMMUN.PrintLine(BOLERO1.nusav, "  LIA " & CStr(BOLERO1.gtrad) & " " & CStr(BOLERO1.btrad))
                End If
                BOLERO1.Sauv__eff(BOLERO1.nusav, BOLERO1.effd)
            End If
            BL01_Save_Pla(BOLERO1.nusav, Pld, isBL1, trad, angD)
            COMMUN.PrintLine(BOLERO1.nusav, "FIN")
        End If

        If trag.h > 0 Then
            COMMUN.PrintLine(BOLERO1.nusav, "TRA G")
            If withData Then
                COMMUN.PrintLine(BOLERO1.nusav, "  MAT " & COMMUN.NomMateriau(tg_numat))
                BL01_Save_Tra(BOLERO1.nusav, tggam, tgref, trag, dyG, angg, Reng)
                If COMMUN.ficlia > "" And BOLERO1.gtrag > 0 Then
                    COMMUN.PrintLine(BOLERO1.nusav, "  LIA " & CStr(BOLERO1.gtrag) & " " & CStr(BOLERO1.btrag))
                End If
                BOLERO1.Sauv__eff(BOLERO1.nusav, BOLERO1.effg)
            End If
            BL01_Save_Pla(BOLERO1.nusav, plg, isBL1, trag, angg)
            COMMUN.PrintLine(BOLERO1.nusav, "FIN")
        End If

        If withData Then
            CBU_Module.CBU_PrintFile(BOLERO1.nusav, True)
            CmbAuto_Module.CmbAuto_PrintFile(BOLERO1.nusav)
        End If
        ' The quantity lists are rebuilt by A01_Métré_LstBou and A01_Métré_LstSec just before each
        ' is written, so they reflect the current results.
        If Not noResults Then
            A01_Métré_LstBou()
            BOLERO1.ATT_Métré_LstBou_SaveBLF(BOLERO1.nusav)
            A01_Métré_LstSec()
            BOLERO1.ATT_Métré_LstSec_SaveBLF(BOLERO1.nusav)
        End If
        ' The file is closed before the message and the OnSaveBLF notification, so both see a
        ' complete file. Batch mode skips both.
        COMMUN.FileClose(BOLERO1.nusav)

        If Not BL_Liaison_ADM.ModeBatch Then
            COMMUN.affmsg(-17, fx, "", "", "")
            If withData Then
                BOLERO1.OnSaveBLF(fx)
            End If
        End If
    End Sub

    Public Sub ChoixZoneAuto()
    End Sub

    ''' <summary>
    ''' def is ByRef: a zero def is replaced by -0.7, and the caller's variable keeps that value. A
    ''' negative def is a factor on EP1 and a positive def is an absolute thickness. The result is
    ''' never below 3. For example, EP1 = 10 with def 0 gives 0.7*10 = 7, and EP1 = 2 gives 1.4,
    ''' which is raised to 3.
    ''' </summary>
    Public Function EpSou1p(ByVal EP1 As Single, Optional ByRef def As Single = 0) As Single
        If def = 0 Then
            def = -0.7
        End If
        Dim ep As Single
        Select Case def
            Case Is < 0
                ep = -def * EP1
            Case Is > 0
                ep = def
        End Select
        EpSou1p = Math2d.maxi(3, ep)
    End Function

    Public Sub BL1_Init_SigAdm()
        ' A material number of 0 falls back to COMMUN.nuMatAcier for the column and both beams
        ' before any fy is read.
        If poto_numat = 0 Then
            poto_numat = COMMUN.nuMatAcier
        End If
        If tg_numat = 0 Then
            tg_numat = COMMUN.nuMatAcier
        End If
        If td_numat = 0 Then
            td_numat = COMMUN.nuMatAcier
        End If
        ' Each case sets fy/1000 from a different pair of material numbers. For POUPOT, the beam
        ' side given by BOLERO1.tra ("G" selects the left beam) supplies BL1_Pou_numat.
        Select Case typ_enc1
            Case e_typ_enc1.POUPOU
                BL1_SigAdmPou = COMMUN.Materiau(td_numat).fy / 1000
            Case e_typ_enc1.POUPOT
                BL1_SigAdmPot = COMMUN.Materiau(poto_numat).fy / 1000
                If BOLERO1.tra = "G" Then
                    BL1_Pou_numat = tg_numat
                Else
                    BL1_Pou_numat = td_numat
                End If
                BL1_SigAdmPou = COMMUN.Materiau(BL1_Pou_numat).fy / 1000
            Case e_typ_enc1.POTPOU
                BL1_SigAdmPot = COMMUN.Materiau(td_numat).fy / 1000
                BL1_SigAdmPou = COMMUN.Materiau(poto_numat).fy / 1000
        End Select
    End Sub

    Public Sub BL1_Bou_MaxEff(ByRef nu As Short)
        Dim formul1, formul2 As String
        Dim i As Short
        Dim eff, effRed As Single
        Dim nuMaxi As Short
        Dim sSurf, sSig, sAdm, conseil As String

        ' When METAL.kPVs is positive, the base capacity is BL1_PV with its stored formulas.
        ' Otherwise it is 0.8*surf*sig, given both symbolically and with values for the RTF
        ' report.
        If METAL.kPVs > 0 Then
            eff = BL1_PV
            conseil = "MAX"
            formul1 = BL1_PV_formul1
            formul2 = BL1_PV_formul2
        Else
            eff = 0.8 * BOLERO1.plx.bou.surf * BOLERO1.plx.cla.sig
            sSig = RTF_module.valPRS(BOLERO1.plx.cla.sig * 1000)
            sSurf = RTF_module.FormatSEC(BOLERO1.plx.bou.surf / 1000000)
            sAdm = "\symbol s" & RTF_module.RTFindice("adm")
            formul1 = "0.8*" & sAdm & "*As"
            formul2 = "0.8*" & sSig & "*" & sSurf
            ' Above a shear ratio of 0.6, the interaction value sqrt((surf*sig)² - 2.36*V1²) is
            ' used if it is smaller, with a negative radicand clamped to 0. For example, surf*sig
            ' = 100 and V1 = 50 give 10000 - 5900 = 4100, whose root is about 64.0. That is below
            ' 0.8*100 = 80, so 64.0 is kept.
            If BL1_txCisBou > 0.6 Then
                effRed = (BOLERO1.plx.bou.surf * BOLERO1.plx.cla.sig) ^ 2 - 2.36 * BL1_Vmax1bou ^ 2
                If effRed < 0 Then
                    effRed = 0
                Else
                    effRed = Math.Sqrt(effRed)
                End If
                If effRed < eff Then
                    eff = effRed
                    formul1 = "\symbol Ö((As*" & sAdm & ")²-2.36*V1²)"
                    formul2 = "\symbol Ö((" & sSurf & "*" & sSig & ")²-2.36*" & RTF_module.FormatEFP(BL1_Vmax1bou / 1000, RTF_module.e_ZeroMode.formated) & "²)"
                End If
            End If
            conseil = "MAX"
        End If

        ' Slot 0 receives the base capacity, then slots 0 to BL1_nNi are copied into BouC(nu) so
        ' the report can list every candidate.
        BouC(nu).nNi = BL1_nNi
        BouC(nu).nNi4 = 0
        BL1_NiEff(0) = eff
        BL1_NiConseil(0) = "MAX"
        BL1_NiFormul1(0) = formul1
        BL1_NiFormul2(0) = formul2
        For i = 0 To BL1_nNi
            BouC(nu).formul1(i) = BL1_NiFormul1(i)
            BouC(nu).formul2(i) = BL1_NiFormul2(i)
            BouC(nu).NiEff(i) = BL1_NiEff(i)
        Next i
        BouC(nu).nuFormulMaxi = 0

        ' And binds tighter than Or, so an entry is taken when it is a smaller positive value, or
        ' when nothing has been kept yet (eff = 0). Zero entries are therefore skipped after the
        ' first. For example, efforts [100, 80, 0, 90] keep 80 at index 1, with the advice text of
        ' that slot.
        If BL1_nNi > 0 Then
            eff = 0
            For i = 0 To BL1_nNi
                If eff > BL1_NiEff(i) And BL1_NiEff(i) > 0 Or eff = 0 Then
                    eff = BL1_NiEff(i)
                    conseil = BL1_NiConseil(i)
                    nuMaxi = i
                End If
            Next i
        Else
            ' With no candidates, eff is capped in turn by BL1_n11, BL1_n12 and BL1_n13, and the
            ' advice text follows the last cap applied.
            If eff > BL1_n11 Then
                eff = BL1_n11
                conseil = BL1_nn11
            End If
            If eff > BL1_n12 Then
                eff = BL1_n12
                conseil = BL1_nn12
            End If
            If eff > BL1_n13 Then
                eff = BL1_n13
                conseil = BL1_nn13
            End If
        End If

        ' nzz(nu) is assigned here, and BL1_Bou_MaxEff4f later adds to it. BouC(nu).nNi4 is also
        ' reset here, so the 4f routine must follow this one and not precede it.
        nzz(nu) = eff
        BouC(nu).Lim = conseil
        BouC(nu).nuFormulMaxi = nuMaxi
        BouC(nu).nuFormul4Maxi = 0
        BouC(nu).nNi4 = 0
        BL1_nNi = 0
    End Sub

    Public Sub BL1_Bou_MaxEff4f(ByRef nu As Short)
        Dim formul1, formul2 As String
        Dim i As Short
        Dim eff As Single
        Dim nuMaxi As Short
        Dim sSurf, sSig As String

        ' Same base capacity as BL1_Bou_MaxEff but without the shear reduction and without advice
        ' texts, applied to the second table.
        If METAL.kPVs > 0 Then
            eff = BL1_PV
            formul1 = BL1_PV_formul1
            formul2 = BL1_PV_formul2
        Else
            eff = 0.8 * BOLERO1.plx.bou.surf * BOLERO1.plx.cla.sig
            sSig = RTF_module.valPRS(BOLERO1.plx.cla.sig * 1000)
            sSurf = RTF_module.FormatSEC(BOLERO1.plx.bou.surf / 1000000)
            formul1 = "0.8*SigmaAdm*A"
            formul2 = "0.8*" & sSig & "*" & sSurf
        End If

        BouC(nu).nNi4 = BL1_nNi4
        BL1_Ni4Eff(0) = eff
        BL1_Ni4Formul1(0) = formul1
        BL1_Ni4Formul2(0) = formul2
        For i = 0 To BL1_nNi4
            BouC(nu).formul41(i) = BL1_Ni4Formul1(i)
            BouC(nu).formul42(i) = BL1_Ni4Formul2(i)
            BouC(nu).Ni4Eff(i) = BL1_Ni4Eff(i)
        Next i
        BouC(nu).nuFormul4Maxi = 0

        If BL1_nNi4 > 0 Then
            eff = 0
            For i = 0 To BL1_nNi4
                If eff > BL1_Ni4Eff(i) And BL1_Ni4Eff(i) > 0 Or eff = 0 Then
                    eff = BL1_Ni4Eff(i)
                    nuMaxi = i
                End If
            Next i
        Else
            If eff > BL1_n11 Then
                eff = BL1_n11
            End If
            If eff > BL1_n12 Then
                eff = BL1_n12
            End If
        End If

        ' Adds this table's minimum to the value BL1_Bou_MaxEff stored, so nzz(nu) holds the sum
        ' of both governing efforts.
        nzz(nu) = nzz(nu) + eff
        BouC(nu).nuFormul4Maxi = nuMaxi
        BL1_nNi4 = 0
    End Sub

    ''' <summary>
    ''' Resets both counters, appends the candidate efforts for bolt nu from the BouC geometry (s2,
    ''' a1, a2, a1p, a2p) and the thicknesses e, esp and eap, then resolves them through
    ''' BL1_Bou_MaxEff.
    ''' </summary>
    Public Sub BL1_BouCen_Cal(ByRef nu As Short, ByVal e As Single, ByVal esp As Single, ByVal eap As Single)
        Dim a1, a1p, a2, a2p, s2 As Single

        s2 = BouC(nu).s2
        a1 = BouC(nu).a1
        a2 = BouC(nu).a2
        a1p = BouC(nu).a1p
        a2p = BouC(nu).a2p
        BL1_nNi = 0
        BL1_nNi4 = 0

        BL1_nNi = BL1_nNi + 1
        ' A zero a1, or s2 + a2 equal to 0, makes this ratio divide by zero. The second candidate
        ' below is guarded against this, but this one is not.
        BL1_NiEff(BL1_nNi) = 375 * e * (a2 / a1 * s2 / (s2 + a2))
        BL1_NiConseil(BL1_nNi) = "evh"
        BL1_NiFormul1(BL1_nNi) = "375*e*(a2/a1*s2/(s2 + a2))"
        BL1_NiFormul2(BL1_nNi) = "375*" & CStr(RTF_module.val_mm(e)) & "*(" & CStr(RTF_module.val_mm(a2)) & "/" & CStr(RTF_module.val_mm(a1)) & "*" & CStr(RTF_module.val_mm(s2)) & "/(" & CStr(RTF_module.val_mm(s2)) & "+" & CStr(RTF_module.val_mm(a2)) & "))"

        ' The second "vh" candidate exists only for POUPOT and only when a1p and s2 + a2p are
        ' positive, which keeps its divisions finite.
        If typ_enc1 = e_typ_enc1.POUPOT AndAlso (a1p > 0 And s2 + a2p > 0) Then
            BL1_nNi = BL1_nNi + 1
            BL1_NiEff(BL1_nNi) = 375 * esp * (a2p / a1p * s2 / (s2 + a2p))
            BL1_NiConseil(BL1_nNi) = "vh"
            BL1_NiFormul1(BL1_nNi) = "375*esp*(a2p/a1p*s2/(s2 + a2p))"
            BL1_NiFormul2(BL1_nNi) = "375*" & CStr(RTF_module.val_mm(esp)) & "*(" & CStr(RTF_module.val_mm(a2p)) & "/" & CStr(RTF_module.val_mm(a1p)) & "*" & CStr(RTF_module.val_mm(s2)) & "/(" & CStr(RTF_module.val_mm(s2)) & "+" & CStr(RTF_module.val_mm(a2p)) & "))"
        End If

        BL1_nNi = BL1_nNi + 1
        ' Uses the web thickness of the current beam BOLERO1.trax and the allowable stress from
        ' BL1_Init_SigAdm.
        BL1_NiEff(BL1_nNi) = 0.5 * BL1_SigAdmPou * BOLERO1.trax.tw * s2
        BL1_NiConseil(BL1_nNi) = "v"
        BL1_NiFormul1(BL1_nNi) = "0.5*\symbol s\sub adm \nosupersub *ea*s2"
        BL1_NiFormul2(BL1_nNi) = "0.5*" & RTF_module.valPRS(BL1_SigAdmPou * 1000) & "*" & CStr(RTF_module.val_mm(BOLERO1.trax.tw)) & "*" & CStr(RTF_module.val_mm(s2))

        ' For POUPOT, the candidate based on the column allowable stress and eap is appended last,
        ' before the minimum is taken.
        If typ_enc1 = e_typ_enc1.POUPOT Then
            BL1_AjNi_eap(s2, "s2", eap)
        End If
        BL1_Bou_MaxEff(nu)
    End Sub

    ''' <summary>
    ''' Appends one candidate 0.5*BL1_SigAdmPot*eap*SA at the next free slot, labelled "v". wa is
    ''' only the length's name as shown in the symbolic formula.
    ''' </summary>
    Public Sub BL1_AjNi_eap(ByVal SA As Single, ByVal wa As String, ByVal eap As Single)
        BL1_nNi = BL1_nNi + 1
        BL1_NiEff(BL1_nNi) = 0.5 * BL1_SigAdmPot * eap * SA
        BL1_NiConseil(BL1_nNi) = "v"
        BL1_NiFormul1(BL1_nNi) = "0.5*\symbol s\sub adm \nosupersub " & RTF_module.RTFindice("p") & "*eap*" & wa
        BL1_NiFormul2(BL1_nNi) = "0.5*" & RTF_module.valPRS(BL1_SigAdmPot * 1000) & "*" & CStr(RTF_module.val_mm(eap)) & "*" & CStr(RTF_module.val_mm(SA))
    End Sub

End Module
