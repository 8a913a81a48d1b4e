Partial Module BL01_module

    ' Joint arrangement of the moment connection: beam to beam, beam to column, column on beam.
    Public Enum e_typ_enc1
        POUPOU = 0
        POUPOT = 1
        POTPOU = 2
    End Enum

    ' Column at the joint: capped (CON NON / 0), running through (CON POT / 1), stub (CON ACR / 2).
    Public Enum e_ColumnContinuity
        COIFFE = 0
        CONTINU = 1
        ACR = 2
    End Enum

    ' Place of a bolt row on the end plate (BouC(n).typ): the lower interior row is non_definie.
    Public Enum e_Pos_Boulons_Encastrement
        non_definie = 0
        EXTERIEURS = 1
        INTERIEURS = 2
        CENTRAUX = 3
        INFERIEURS = 4
    End Enum

    ' Haunch (renfort) under a beam: its section, length, angle, flange and stiffener.
    Public Structure TRen
        Dim sec As METAL.Tprof
        Dim lng As Single
        Dim ang As Single
        Dim tf As Single
        Dim rdt As Traid
    End Structure

    ' Stiffener: type (1 partial, else complete), thickness, weld.
    Public Structure Traid
        Dim Ty As Short
        Dim ep As Single
        Dim ew As Single
    End Structure

    ' Outer stiffener of the end plate beyond a flange: height, thickness, length.
    Public Structure Trex
        Dim b As Single
        Dim e As Single
        Dim l As Single
    End Structure

    ' Series of bolt rows: first row at a from the flange, level Y, n rows spaced s.
    Public Structure TSERIE
        Dim a As Single
        Dim Y As Single
        Dim n As Short
        Dim s As Single
    End Structure

    ' End plate of one beam and its bolts.
    Public Structure Tpla
        Dim e As Single             ' thickness
        Dim b As Single             ' width
        Dim h As Single             ' height
        Dim Y As Single             ' level of the top edge
        Dim s As Single             ' gauge
        Dim sp As Single            ' outer gauge (4 bolts a row)
        Dim ers As Single           ' plate under the lower flange
        Dim ewf As Single           ' flange weld
        Dim eww As Single           ' web weld
        Dim Nf As Short             ' bolts a row (2 or 4)
        Dim nr As Short             ' bolt rows
        Dim PRECONT As Single       ' preload of one bolt
        Dim ficbou As String        ' bolt file
        Dim libbou As String        ' bolt label
        Dim bou As METAL.Tbou
        Dim cla As METAL.Tclas
        Dim rdsup As Traid          ' column stiffeners facing the flanges
        Dim rdinf As Traid
        Dim rxs As Trex             ' outer stiffeners above and below
        Dim rxi As Trex
        Dim sr1 As TSERIE           ' rows under the upper flange
        Dim sr2 As TSERIE           ' rows above the haunch flange
        Dim src As TSERIE           ' rows of the haunch
        Dim srxs As TSERIE          ' outer rows above and below
        Dim srxi As TSERIE
    End Structure

    ' Maximum of bolt rows (the pivot search holds 20).
    Public Const BL1_NBMAX As Short = 20
    ' Maximum of resistance formulas kept for one bolt.
    Public Const BL1_NIMAX As Short = 20

    ' One bolt row: its place, its distances and the resistance formulas tried.
    Public Structure TBC
        Dim typ As e_Pos_Boulons_Encastrement
        Dim nom As String
        Dim Lim As String               ' governing formula (advice)
        Dim s1 As Single, s2 As Single  ' spacings above and below
        Dim a1 As Single, a2 As Single, a3 As Single, a4 As Single, a5 As Single, a6 As Single
        Dim a1p As Single, a2p As Single, a3p As Single, a4p As Single, a5p As Single, a6p As Single
        Dim erx As Single               ' outer stiffener thickness
        Dim erp As Single               ' column stiffener thickness
        Dim est As Single               ' flange thickness
        Dim arp As Single               ' weld of the column stiffener
        Dim asp As Single               ' weld of the plate
        Dim nNi As Short, nNi4 As Short
        Dim nuFormulMaxi As Short, nuFormul4Maxi As Short
        Dim NiEff() As Single, formul1() As String, formul2() As String
        Dim Ni4Eff() As Single, formul41() As String, formul42() As String
    End Structure

    ' Check of the joint, kept for the note and the control window.
    Public EfTraMax, EfTraAdm As Single          ' shear on the bolts, acting and allowed
    Public okq As Short                          ' -1 when the shear check holds
    Public airt As Single                        ' beam area of the axial check
    Public w1_EfNorAdm, w2_EfNorAdm As String
    Public StracSup, StracInf, RatioSup, RatioInf As Single
    Public NcAdmSup, NcAdmInf As Single
    Public ActSup, ActInf, AcpSup, AcpInf, AcSup, AcInf As Single
    Public Xsup, Xinf As Single
    Public BL1_kNxSup, BL1_kNxInf As Single
    Public fpince As Short
    Public Scis, EffCisMax, sigcismax As Single
    Public BL1_SurfCis0_Pot, BL1_TauxCis0_Pot As Single
    Public BL1_Scis_formule1, BL1_Scis_formule2 As String
    Public BL1_sigcismax_formule1, BL1_sigcismax_formule2 As String
    Public BL1_EffCisMax_formule1, BL1_EffCisMax_formule2 As String
    Public ENC_PlaqAmePot_SurfMini, ENC_PlaqAmePot_LargMini As Single
    Public ENC_PlaqAmePot_Nbouchon As Short
    ' picture lines of the text note
    Public i25, i26, i27, i28 As String

    ''' <summary>
    ''' Adds a bolt row at level yb (d(Nb, 1)); the first row of a calculation sizes the arrays.
    ''' </summary>
    Private Sub BL1_Bou_Add(ByVal typ As e_Pos_Boulons_Encastrement, ByVal yb As Single)
        Dim i As Short
        If Nb = 0 Then
            ReDim BouC(BL1_NBMAX), d(BL1_NBMAX, 2), nzz(BL1_NBMAX), dnzz(BL1_NBMAX, 2), dnz2(BL1_NBMAX, 2)
            ReDim BL1_NiEff(BL1_NIMAX), BL1_NiConseil(BL1_NIMAX), BL1_NiFormul1(BL1_NIMAX), BL1_NiFormul2(BL1_NIMAX)
            ReDim BL1_Ni4Eff(BL1_NIMAX), BL1_Ni4Formul1(BL1_NIMAX), BL1_Ni4Formul2(BL1_NIMAX)
            For i = 0 To BL1_NBMAX
                With BouC(i)
                    ReDim .NiEff(BL1_NIMAX), .formul1(BL1_NIMAX), .formul2(BL1_NIMAX)
                    ReDim .Ni4Eff(BL1_NIMAX), .formul41(BL1_NIMAX), .formul42(BL1_NIMAX)
                End With
            Next i
        End If
        If Nb >= BL1_NBMAX Then Exit Sub
        Nb = Nb + 1
        BouC(Nb).typ = typ
        d(Nb, 1) = yb
    End Sub

    ''' <summary>
    ''' Row outside a flange: pince a4, spacing s1 to the next row, outer stiffener erx, column
    ''' stiffener erp and its weld arp, flange est, plate weld asp, gauge s.
    ''' </summary>
    Public Sub BL1_BouExt_Sav(ByVal a4 As Single, ByVal s1 As Single, ByVal erx As Single, ByVal erp As Single, ByVal arp As Single, ByVal est As Single, ByVal asp As Single, ByVal s As Single, ByVal typ As e_Pos_Boulons_Encastrement, ByVal a1 As Single, ByVal a2 As Single, ByVal a1p As Single, ByVal a2p As Single, ByVal yb As Single)
        BL1_Bou_Add(typ, yb)
        With BouC(Nb)
            .a4 = a4 : .s1 = s1 : .s2 = s
            .erx = erx : .erp = erp : .arp = arp : .est = est : .asp = asp
            .a1 = a1 : .a2 = a2 : .a1p = a1p : .a2p = a2p
        End With
    End Sub

    ''' <summary>
    ''' Row inside the beam next to a flange: a6 from the flange, spacings s1 (outer row) and s2.
    ''' </summary>
    Public Sub BL1_BouInt_Sav(ByVal a6 As Single, ByVal s1 As Single, ByVal s2 As Single, ByVal erp As Single, ByVal arp As Single, ByVal est As Single, ByVal asp As Single, ByVal typ As e_Pos_Boulons_Encastrement, ByVal a1 As Single, ByVal a2 As Single, ByVal a1p As Single, ByVal a2p As Single, ByVal yb As Single)
        BL1_Bou_Add(typ, yb)
        With BouC(Nb)
            .a6 = a6 : .s1 = s1 : .s2 = s2
            .erp = erp : .arp = arp : .est = est : .asp = asp
            .a1 = a1 : .a2 = a2 : .a1p = a1p : .a2p = a2p
        End With
    End Sub

    ''' <summary>
    ''' Central row, away from the flanges: spacing s2.
    ''' </summary>
    Public Sub BL1_BouCen_Sav(ByVal s2 As Single, ByVal a1 As Single, ByVal a2 As Single, ByVal a1p As Single, ByVal a2p As Single, ByVal yb As Single)
        BL1_Bou_Add(e_Pos_Boulons_Encastrement.CENTRAUX, yb)
        With BouC(Nb)
            .s2 = s2
            .a1 = a1 : .a2 = a2 : .a1p = a1p : .a2p = a2p
        End With
    End Sub

    Public Encas_CtrlA_Form As BL_CTRLA

    ''' <summary>
    ''' The checks of the joint, one line each, as the note's conclusion counts them: moments,
    ''' axial force, shear on the bolts, edge distances, bolt size, and the column web (which the
    ''' conclusion reports without failing it). Values come with each line when withValues is set;
    ''' onlyFailed keeps the failing ones.
    ''' </summary>
    Private Function BL1_CtrlLines(ByVal withValues As Boolean, ByVal onlyFailed As Boolean) As String
        Dim r As String = ""
        Dim ok As Boolean
        ok = (MAppSup <= SmomSup)
        If Not (onlyFailed And ok) Then r = r & cr & "Moment sup." & IIf(withValues, " " & valMOM(MAppSup) & IIf(ok, " <= ", " > ") & valMOM(SmomSup), "") & IIf(ok, "", " !!!")
        ok = (MAppInf <= SmomInf)
        If Not (onlyFailed And ok) Then r = r & cr & "Moment inf." & IIf(withValues, " " & valMOM(MAppInf) & IIf(ok, " <= ", " > ") & valMOM(SmomInf), "") & IIf(ok, "", " !!!")
        If EfNorMax <> 0 Then
            ok = (EfNorMax <= EfNorAdm) Or (NoArt91N <> 0)
            If Not (onlyFailed And ok) Then r = r & cr & "Effort traction" & IIf(withValues, " " & valEFP(EfNorMax / 1000) & IIf(EfNorMax <= EfNorAdm, " <= ", " > ") & valEFP(EfNorAdm / 1000), "") & IIf(ok, "", " !!!")
        End If
        If EfTraMax <> 0 Then
            ok = (okq <> 0)
            If Not (onlyFailed And ok) Then r = r & cr & "Effort tranchant" & IIf(withValues, " " & valEFP(EfTraMax / 1000) & IIf(EfTraMax <= EfTraAdm, " <= ", " > ") & valEFP(EfTraAdm / 1000), "") & IIf(ok, "", " !!!")
        End If
        If fpince = 0 Then r = r & cr & "Pinces insuffisantes (grippage) !!!"
        If okdia = 0 Then r = r & cr & "Boulon trop petit pour les pièces percées !!!"
        If Not BL1_ok Then r = r & cr & "Prédimensionnement impossible !!!"
        If okcis = 0 Then r = r & cr & "Ame du poteau à renforcer (effort tranchant)" & IIf(withValues, " " & valPRS(sigcismax * 1000) & " > " & valPRS(BL1_SigAdmPot * 1000) & Unit_PRS(), "")
        BL1_CtrlLines = r
    End Function

    ''' <summary>
    ''' The joint holds when the moments, the axial force (unless article 91 is waived), the bolt
    ''' shear, the edge distances and the bolt size all pass, as in the note's conclusion.
    ''' </summary>
    Private Function BL1_AssOK() As Boolean
        BL1_AssOK = BL1_ok And (MAppSup <= SmomSup) And (MAppInf <= SmomInf) _
            And (EfNorMax <= EfNorAdm Or NoArt91N <> 0) And (okq <> 0) And (fpince <> 0) And (okdia <> 0)
    End Function

    ''' <summary>The failing checks, appended to the "incorrect" title of the drawing and of the short note.</summary>
    Public Function BL1_MsgDétailIncorrect() As String
        BL1_MsgDétailIncorrect = BL1_CtrlLines(False, True)
    End Function

    ''' <summary>Title of the result and every check with its values, for the full note.</summary>
    Public Function BL01_FullReportText() As String
        BL01_FullReportText = imagex(-8, IIf(okass, 1, 2)) & BL1_CtrlLines(True, False)
    End Function

    ''' <summary>
    ''' Control of the joint: sets okass and the largest work rate, then shows the checks in the
    ''' control window (values and advice as its options ask), which is opened or closed as
    ''' CTRLA_visible says.
    ''' </summary>
    Public Sub AffCtrlAss()
        Dim t As String
        okass = BL1_AssOK()
        If SmomSup > 0 Then txtrvmax = maxi(txtrvmax, MAppSup / SmomSup)
        If SmomInf > 0 Then txtrvmax = maxi(txtrvmax, MAppInf / SmomInf)
        If EfNorAdm > 0 Then txtrvmax = maxi(txtrvmax, EfNorMax / EfNorAdm)
        If EfTraAdm > 0 Then txtrvmax = maxi(txtrvmax, EfTraMax / EfTraAdm)
        If ModeBatch Then Exit Sub
        If CTRLA_visible Then
            If Encas_CtrlA_Form Is Nothing OrElse Not Encas_CtrlA_Form.Created Then
                Encas_CtrlA_Form = New BL_CTRLA
                Microsoft.VisualBasic.Compatibility.VB6.ShowForm(Encas_CtrlA_Form, 0, MainForm)
            End If
        Else
            If Not Encas_CtrlA_Form Is Nothing Then
                With Encas_CtrlA_Form : .Close() : .Dispose() : End With
            End If
            Exit Sub
        End If
        clearGraphics_Form(Encas_CtrlA_Form)
        t = imagex(-8, IIf(okass, 1, 2)) & BL1_CtrlLines(CTRLA_AffValCalcul <> 0, False)
        If CTRLA_AffConseils <> 0 And CONSEIL > "" Then t = t & cr & CONSEIL
        With Encas_CtrlA_Form
            For Each lig As String In Split(Replace(t, vbLf, ""), vbCr)
                DrawTextEx(.BackgroundImage, .Font, .ForeColor, lig, True, 0)
            Next
        End With
    End Sub

    ''' <summary>Bolts of the joint for the quantity list: every row of the plates drawn.</summary>
    Private Sub A01_Métré_LstBou()
        Dim n As Short, lng As Single
        ATT_Métré_LstBou_ini()
        ' Grip: the plate and what it is bolted on (the column flange, or the other plate).
        lng = plx.e + IIf(typ_enc1 = e_typ_enc1.POUPOU, plx.e, poto.tf)
        n = Nb * plx.Nf
        If typ_enc1 = e_typ_enc1.POUPOT And trag.h > 0 And trad.h > 0 Then n = 2 * n
        If n > 0 Then ATT_Métré_LstBou_add(plx.libbou, n, plx.bou.diabou, plx.cla.ClasBou, lng)
    End Sub

    ''' <summary>End plates and column stiffeners of the joint for the quantity list (sizes in m).</summary>
    Private Sub A01_Métré_LstSec()
        Dim n As Short, num As Short
        ATT_Métré_LstSec_ini()
        n = 1
        If typ_enc1 = e_typ_enc1.POUPOU Or (trag.h > 0 And trad.h > 0) Then n = 2
        num = IIf(tra = "G", tg_numat, td_numat)
        If plx.e > 0 And plx.b > 0 Then ATT_Métré_LstSec_add(UTI_pl2sec(plx.e / 1000, plx.b / 1000), num, 0, plx.h / 1000, n)
        If plx.rdsup.ep > 0 Then ATT_Métré_LstSec_add(UTI_pl2sec(plx.rdsup.ep / 1000, (poto.b - poto.tw) / 2000), poto_numat, 0, (poto.h - 2 * poto.tf) / 1000, 2)
        If plx.rdinf.ep > 0 Then ATT_Métré_LstSec_add(UTI_pl2sec(plx.rdinf.ep / 1000, (poto.b - poto.tw) / 2000), poto_numat, 0, (poto.h - 2 * poto.tf) / 1000, 2)
    End Sub

    ''' <summary>
    ''' Front view of an end plate beside the elevation, at abscissa x0: the plate from its top
    ''' level pla.Y, the beam section (trb, top at y2s) with its haunch, and the bolt holes of the
    ''' pla.nr rows of yb on the gauges s (and sp with four bolts a row). M is the side (-1 left).
    ''' </summary>
    Private Sub BL1_platine(ByVal M As Short, ByVal x0 As Single, ByVal y2s As Single, ByRef yb() As Single, ByRef trb As Tprof, ByRef ren As TRen, ByRef pla As Tpla, ByVal ang As Single)
        Dim lig As Short, ybas As Single, r As Single
        'plaque
        Gtrait(PlaTrait)
        If pla.b > 0 And pla.h > 0 Then Grectangle(x0 - pla.b / 2, x0 + pla.b / 2, pla.Y - pla.h, pla.Y)
        'section de la traverse: semelles, ame, et renfort eventuel
        Gtrait(BarTrait)
        ybas = y2s - trb.h
        Grectangle(x0 - trb.b / 2, x0 + trb.b / 2, y2s - trb.tf, y2s)
        Grectangle(x0 - trb.b / 2, x0 + trb.b / 2, ybas, ybas + trb.tf)
        If ren.sec.h > 0 Then
            Grectangle(x0 - ren.sec.b / 2, x0 + ren.sec.b / 2, ybas - ren.sec.h, ybas - ren.sec.h + ren.sec.tf)
            ybas = ybas - ren.sec.h + ren.sec.tf
        End If
        Grectangle(x0 - trb.tw / 2, x0 + trb.tw / 2, ybas + trb.tf, y2s - trb.tf)
        'trous des boulons
        PEN_set(penBOU, False, False)
        r = pla.bou.DiaTrou / 2
        For lig = 1 To pla.nr
            Gcercle(x0 - pla.s / 2, yb(lig), r)
            Gcercle(x0 + pla.s / 2, yb(lig), r)
            If pla.Nf = 4 Then
                Gcercle(x0 - pla.sp / 2, yb(lig), r)
                Gcercle(x0 + pla.sp / 2, yb(lig), r)
            End If
        Next lig
    End Sub

    ' Bolt file of the joints given by the configuration (BOU line of the INI), as the class.
    Public BL1_FicBou_Defaut As String

    ''' <summary>
    ''' Value of a title-block code of the moment joint ("T01_" then the code): TYPE, TX, the
    ''' bolts (BOU_FIC, BOU_LIB, BOU_CLS, BOU_DIA, BOU_NB), the end plate (PLA.E, PLA.B, PLA.H),
    ''' the column and the beam (POT.SEC.*, POT.MAT.*, TRA.SEC.*, TRA.MAT.*). Unknown codes give "".
    ''' </summary>
    Public Function BL01_TplCodes(ByVal c As String) As String
        Dim s As String = ""
        wStrLeft(c, "T01_")
        If wStrLeft(c, "BOU_") Then
            Select Case c
                Case "FIC" : s = plx.ficbou
                Case "LIB" : s = plx.libbou
                Case "CLS" : s = plx.cla.ClasBou
                Case "DIA" : s = plx.bou.diabou
                Case "NB" : s = Nb * plx.Nf
            End Select
        ElseIf wStrLeft(c, "PLA.") Then
            Select Case c
                Case "E" : s = FormatDIM(plx.e / 1000)
                Case "B" : s = FormatDIM(plx.b / 1000)
                Case "H" : s = FormatDIM(plx.h / 1000)
            End Select
        ElseIf wStrLeft(c, "POT.") Then
            If wStrLeft(c, "MAT.") Then
                s = TplCode_Mat(c, poto_numat)
            ElseIf wStrLeft(c, "SEC.") Then
                wSECTION(c, s, poto)
            End If
        ElseIf wStrLeft(c, "TRA.") Then
            If wStrLeft(c, "MAT.") Then
                s = TplCode_Mat(c, IIf(tra = "G", tg_numat, td_numat))
            ElseIf wStrLeft(c, "SEC.") Then
                wSECTION(c, s, trax)
            End If
        Else
            Select Case c
                Case "TX" : s = FormatTX(txtrvmax)
                Case "TYPE"
                    Select Case typ_enc1
                        Case e_typ_enc1.POUPOU : s = "POUTRE-POUTRE"
                        Case e_typ_enc1.POUPOT : s = "POUTRE-POTEAU"
                        Case e_typ_enc1.POTPOU : s = "POTEAU-POUTRE"
                    End Select
            End Select
        End If
        BL01_TplCodes = s
    End Function

    ''' <summary>
    ''' Results of the moment joint into the link file (*.UTI) of the structure, in the DON_ATT
    ''' block the link reader takes back (BL_UTI2: checks, steel, rules, then the plate, its bolt
    ''' rows and stiffeners, the haunch), then its result, bolts and plates.
    ''' </summary>
    Public Sub BL01_SaveUTI()
        Dim nuatt, attNUM As Short
        If Not FichierExiste(ficlia, False) Then Exit Sub

        For nuatt = 1 To nbAtt
            delBlocUTI(ficlia, "???_ATT", ATT_info(nuatt).att_num)
        Next nuatt

        savUTI_nufic = FreeFile()
        FileOpen(savUTI_nufic, ficlia, OpenMode.Append, OpenAccess.Default, OpenShare.Default, -1)
        savUTI_NbColN = 5
        A01_Métré_LstBou()
        A01_Métré_LstSec()

        For nuatt = 1 To nbAtt
            attNUM = ATT_info(nuatt).att_num
            savUTI_nulin = 0
            DecBlocUTI(savUTI_nufic, "DON_ATT", 19, savUTI_NbColN, 2, attNUM)
            With plx
                savUTI_WLin("SOUD_PLA", "", .ewf, .eww)
                savUTI_WLin("RES1", "", okcis2, sigcismax, okdia, okbou)
                savUTI_WLin("RES2", "", okmz, effN, okq, kPVs)
                savUTI_WLin("ACIER", "", sigmae, Classe, nuf, CShort(ecretage))
                savUTI_WLin("REGLT", "", atmosX, NoArt91N, 0, CShort(A01_NoCisAmePot))
                savUTI_WLin("GEOM", "", FormRaidExt)
                savUTI_WLin("PLA", "", .e, .b, .h, .Y)
                savUTI_WLin("FIL", "", .Nf, .s, .sp)
                savUTI_WLin("BOU_TRA", "", .sr1.a, .sr1.s, .sr1.n)
                savUTI_WLin("BOU_REN", "", .sr2.a, .sr2.s, .sr2.n)
                savUTI_WLin("BOU_DIA", .ficbou, .bou.diabou, .cla.ClasBou, .bou.DiaTrou, .src.a)
                savUTI_WLin("RAI_POT_TRA_SUP", "", .rdsup.ep, .rdsup.Ty, .rdsup.ew)
                savUTI_WLin("RAI_POT_TRA_INF", "", .rdinf.ep, .rdinf.Ty, .rdinf.ew)
                savUTI_WLin("BOU_EXT_SUP", .libbou, .srxs.a, .rxs.b, .rxs.e, .rxs.l)
                savUTI_WLin("BOU_EXT_INF", "", .srxi.a, .rxi.b, .rxi.e, .rxi.l)
                savUTI_WLin("RAI_TRA", "", renx.rdt.ep, renx.rdt.Ty, renx.rdt.ew)
                savUTI_WLin("REN_SEM_INF", "", .ers)
                savUTI_WLin("REN", "", renx.sec.h, renx.lng)
                savUTI_WLin("TXTRV", "", txtrvmax, CShort(okass), Nb)
            End With
            savUTIRES(e_JType.enc, attNUM, txtrvmax, okass, 0)
            ATT_Métré_LstBou_SaveUTI(attNUM)
            ATT_Métré_LstSec_SaveUTI(attNUM)
        Next nuatt

        FileClose(savUTI_nufic)
    End Sub

    ''' <summary>
    ''' Drawing of a column under a beam (POTPOU), in elevation: the beam (poto) runs level over
    ''' the node, the column (trad) stands under it on its end plate (Pld), and the plate's bolt
    ''' rows, placed from the column's flanges as its series give them, cross the beam's flange.
    ''' </summary>
    Public Sub BL01_Graph_POTsousPOU(ByRef qtyp As e_Periph_graph, Optional ByRef qfic As String = "")
        Dim hc As Single = trad.h / 2, e As Single = Pld.e
        Dim lp As Single = maxi(Pld.h / 2, hc)
        Dim lb As Single = maxi(3 * hc, 2 * poto.h), lc As Single = maxi(4 * hc, 2 * poto.h)
        Dim n As Short, X(BL1_NBMAX) As Single
        ini_OA()
        Ginit(qtyp, qfic)
        If qtyp = e_Periph_graph.ecran Then Gclear()
        Select Case Aff_Tpl(nutpl)
            Case e_tpl_type.BA_Norm : TPL_draw(qtyp)
            Case e_tpl_type.ML_Norm : MLcartouche(qtyp)
            Case e_tpl_type.Auc : Aff_Titre_Graphique(qtyp)
        End Select
        Gshow(-lb, lb, -e - lc, poto.h + lp)
        Gtrait(BarTrait)
        Grectangle(-lb, lb, 0, poto.h)
        GLine(-lb, poto.tf, lb, poto.tf) : GLine(-lb, poto.h - poto.tf, lb, poto.h - poto.tf)
        Grectangle(-hc, hc, -e, -e - lc)
        GLine(-hc + trad.tf, -e, -hc + trad.tf, -e - lc) : GLine(hc - trad.tf, -e, hc - trad.tf, -e - lc)
        Gtrait(PlaTrait)
        Grectangle(-lp, lp, -e, 0)
        ' Rows: outer ones beyond each flange, then the series inside the upper and lower flanges.
        If Pld.srxs.a > 0 Then n += 1 : X(n) = hc + Pld.srxs.a
        For i As Short = 0 To Pld.sr1.n - 1
            n += 1 : X(n) = hc - trad.tf - Pld.sr1.a - i * Pld.sr1.s
        Next
        If Pld.src.a > 0 Then n += 1 : X(n) = -hc + trad.tf + Pld.src.a
        If Pld.srxi.a > 0 Then n += 1 : X(n) = -hc - Pld.srxi.a
        For i As Short = 1 To n
            GLine(X(i), -e - Pld.bou.diabou, X(i), poto.tf + Pld.bou.diabou)
        Next
        If qtyp <> e_Periph_graph.ecran Then galpha()
    End Sub

End Module
