' Loads the anchor-rod steel grades and rod diameters from a text file into shared tables, and
' computes design values for the concrete of a column base. It turns template codes into formatted
' text for rods, bolt diameters, bolt grades, shear keys and the column. It also handles form
' commands that step through or pick the shear-key or column section. Section edits go into the
' shared copies BCH_sec_tmp and POT_sec_tmp, after which the form controls are refreshed. Option
' Strict Off allows the late-bound control access used on the forms passed as Object.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module mdl_pieds

    ''' <summary>
    ''' Reads fields in a fixed order: a header string that is discarded, tx, the grade count, fc28
    ''' and libtig. Then come one tx/cls pair per grade, the diameter count, and five values per
    ''' diameter. If FichierExiste returns False, the sub returns without touching any table.
    ''' </summary>
    Public Sub LireFicTigeAncr(ByRef f As String)


        Dim fut, no_ficair As Short
        Dim tig_no1, ntig As Short

        Dim tx, cls As Single

        Dim fc28 As Double
        Dim bid As String = ""

        If FichierExiste(f, True) = False Then Exit Sub

        ' FreeFile supplies an unused handle, and the Finally block closes it even when an Input
        ' call throws partway through the file.
        no_ficair = FreeFile()
        FileOpen(no_ficair, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        Try

        Input(no_ficair, bid)

        Input(no_ficair, tx)
        Input(no_ficair, tig_no1)
        Input(no_ficair, fc28)
        Input(no_ficair, libtig)

        'ajout des qualités d'acier
        If tig_no1 <= 12 Then
            nTigClas = tig_no1
        Else
            ' Only 12 grade slots are used. For example, a file listing 15 grades sets nTigClas to
            ' 12 and warns the user.
            nTigClas = 12
            MsgBox("fichier " & f & cr & "seules les " & 12 & " premières qualités d'acier sont prises en compte")
        End If

        ' The loop runs to tig_no1 rather than nTigClas, so the pairs beyond the twelfth are still
        ' read and the reading stays aligned for the diameter section. Only the first 12 are
        ' stored in TIGCLAS.
        For fut = 1 To tig_no1

            Input(no_ficair, tx)
            Input(no_ficair, cls)

            If fut <= 12 Then
                With TIGCLAS(fut)
                    .ClasBou = tx
                    .sig = cls
                End With
            End If
        Next
        Input(no_ficair, ntigdia)
        ' The diameter count is clamped to 20 with a warning, and the loop below then reads only
        ' ntigdia records.
        If ntigdia > 20 Then
            ntigdia = 20
            MsgBox("fichier " & f & cr & "seuls les " & 20 & " premiers diamètres de tiges sont pris en compte")
        End If
        ' Each diameter record is read in the order diabou, surf, DiaRond, DiaTrou, DiaCle into
        ' tigbou(ntig).
        For ntig = 1 To ntigdia
            With tigbou(ntig)
                Input(no_ficair, .diabou)
                Input(no_ficair, .surf)
                Input(no_ficair, .DiaRond)
                Input(no_ficair, .DiaTrou)
                Input(no_ficair, .DiaCle)
            End With
        Next ntig
        Finally
        FileClose(no_ficair)
        End Try

    End Sub

#Region "CALCUL PIED DE POTEAU"
    ''' <summary>
    ''' Clears the overall ratio and the per-side ratios. BCH_TplCodes reports the larger of tx1 and
    ''' tx2 for each side, so values left over from an earlier calculation would show through.
    ''' </summary>
    Public Sub BCH_calcul_ini(ByRef BCH As t_PiedBeche)
        BCH.tx = 0
        BCH.tx1A = 0
        BCH.tx1B = 0
        BCH.tx2A = 0
        BCH.tx2B = 0
    End Sub

#End Region

    ''' <summary>
    ''' fc28 is taken from the material's fy. Worked example: fc28 = 25 gives ftj = 60 + 1.5 = 61.5.
    ''' With coefadh = 1.5, ts_adm = 0.6 × 2.25 × 61.5 = 83.025. ts_admF1 holds the symbolic RTF
    ''' formula and ts_admF2 holds the same formula with the numbers filled in.
    ''' </summary>
    Public Sub BET_ini_nfo(ByRef BET As t_PiedBeton, ByRef coefadh As Single)

        'BETON
        'contrainte de calcul
        BET.fc28 = Materiau(BET.numat).fy
        BET.ftj = 60 + 0.06 * BET.fc28 'formule valable pour 28 jours et pour un ciment courant
        BET.ts_adm = 0.6 * coefadh ^ 2 * BET.ftj
        BET.ts_admF1 = "=0.6*\symbol y" & RTFindice("s") & "² *ftj"
        BET.ts_admF2 = "=0.6* " & coefadh & "² *" & valPRSba(BET.ftj)
        BET.fc = 0.85 * BET.fc28 / GAMMAB


    End Sub
    ''' <summary>
    ''' Codes starting with "DIA." or "CLS." go to the diameter or grade helper together with the
    ''' rod's stored record. Other codes are matched exactly, and an unknown code returns an empty
    ''' string.
    ''' </summary>
    Public Function TIG_TplCodes(ByRef c As String, ByRef TIG As t_PiedTige) As String
        Dim rtfc As String = ""

        If wStrLeft(c, "DIA.") Then
            rtfc = BOUDIA_TplCodes(c, TIG.dia_nfo)
        ElseIf wStrLeft(c, "CLS.") Then
            rtfc = BOUCLS_TplCodes(c, TIG.cls_nfo)
        Else
            Select Case c
                Case "CLS" : rtfc = ChgComma(TIG.cls, "", "", "", "", "", "")
                Case "DIA" : rtfc = valDIM(TIG.dia, False, False)
                Case "DTR" : rtfc = valDIM(TIG.dia_nfo.DiaRond, False, False)
                Case "TX" : rtfc = valTX(TIG.tx)
                Case "H" : rtfc = valDIM(TIG.h, False, False)
                Case "LNGD" : rtfc = valDIM(TIG.LgD, False, False) 'longueur de renfort
                Case "TYP" : rtfc = TIG.typ
                Case "COEFAD" : rtfc = ChgComma(TIG.coefadh, "", "", "", "", "", "")

                ' The plate is reported by its diameter, twice dsq_r. For example, dsq_r = 40
                ' gives 80.
                Case "PLQ.D" : rtfc = valDIM(2 * TIG.dsq_r, False, False)
                Case "PLQ.T" : rtfc = valDIM(TIG.dsq_e, False, False)

                Case "CRS.R" : rtfc = valDIM(TIG.crs_r, False, False) 'cornière de renfort
                Case "CRS.RET" : rtfc = valDIM(TIG.crs_ret, False, False)

                Case "PLASER.E" : rtfc = valDIM(TIG.Plaquette_e, False, False)
                Case "PLASER.B" : rtfc = valDIM(TIG.Plaquette_b, False, False)

            End Select
        End If

        TIG_TplCodes = rtfc
    End Function
    ''' <summary>
    ''' Maps a code to one field of a bolt-diameter record. DIA returns diabou without formatting,
    ''' while the others go through valDIM or valSEC.
    ''' </summary>
    Public Function BOUDIA_TplCodes(ByRef c As String, ByRef bou As Tbou) As String

        Dim rtfc As String = ""
        Select Case c
            Case "DTR" : rtfc = valDIM(bou.DiaTrou, False, False)
            Case "DIA" : rtfc = bou.diabou
            Case "CLE.D" : rtfc = valDIM(bou.DiaCle, False, False)
            Case "ROND.D" : rtfc = valDIM(bou.DiaRond, False, False)
            Case "ROND.T" : rtfc = valDIM(bou.EpRond, False, False)
            Case "CLE.H" : rtfc = valDIM(bou.Hcle, False, False)
            Case "SURF" : rtfc = valSEC(bou.surf)
        End Select
        BOUDIA_TplCodes = rtfc
    End Function
    ''' <summary>
    ''' Maps a code to one field of a steel-grade record, with the strength values formatted by
    ''' valPRS.
    ''' </summary>
    Public Function BOUCLS_TplCodes(ByRef c As String, ByRef cls As Tclas) As String
        Dim rtfc As String = ""
        Select Case c

            Case "DUC" : rtfc = cls.ductilité
            Case "CLS" : rtfc = ChgComma(cls.ClasBou, "", "", "", "", "", "")
            Case "FYB" : rtfc = valPRS(cls.fyb)
            Case "FUB" : rtfc = valPRS(cls.fub)
            Case "SIG_ADM" : rtfc = valPRS(cls.sig)
        End Select
        BOUCLS_TplCodes = rtfc
    End Function
    ''' <summary>
    ''' The plain codes V1P, V2P, TX_A and TX_B combine the two sides A and B. V1P and V2P take the
    ''' smaller capacity, and TX_A and TX_B take the larger ratio.
    ''' </summary>
    Public Function BCH_TplCodes(ByRef c As String, ByRef BCH As t_PiedBeche) As String
        Dim rtfc As String = ""

        Select Case c
            Case "SEC" : rtfc = LibelléSection(BCH.sec, False, 1, 1000, False, -1)
            Case "MAT" : rtfc = NomMateriau(BCH.numat)
            Case "TX" : rtfc = valTX(BCH.tx)
            Case "LNG" : rtfc = valDIM(BCH.lng, False, False)
            ' Converts tourne to Short and drops the sign, so only the magnitude appears in the
            ' text.
            Case "TOURN" : rtfc = Math.Abs(CShort(BCH.tourne))
            ' The weight is 7.85 times the section area times the length, where 7.85 is the usual
            ' density of steel.
            Case "PDS" : rtfc = valPDS(7.85# * BCH.sec.car.a * BCH.lng)

            Case "V1P" : rtfc = valEFP(mini(BCH.V1pA, BCH.V1pB), False)
            Case "V1P_A" : rtfc = valEFP(BCH.V1pA, False)
            Case "V1P_B" : rtfc = valEFP(BCH.V1pB, False)
            Case "V2P" : rtfc = valEFP(mini(BCH.V2pA, BCH.V2pB), False)
            Case "V2P_A" : rtfc = valEFP(BCH.V2pA, False)
            Case "V2P_B" : rtfc = valEFP(BCH.V2pB, False)

            Case "TX_A" : rtfc = valTX(maxi(BCH.tx1A, BCH.tx2A))
            Case "TX1_A" : rtfc = valTX(BCH.tx1A)
            Case "TX2_A" : rtfc = valTX(BCH.tx2A)
            Case "TX_B" : rtfc = valTX(maxi(BCH.tx1B, BCH.tx2B))
            Case "TX1_B" : rtfc = valTX(BCH.tx1B)
            Case "TX2_B" : rtfc = valTX(BCH.tx2B)

            ' Prefixed codes are tried only after no exact code matched. For SEC. codes, wSECTION
            ' writes its result back through rtfc.
            Case Else
                If wStrLeft(c, "SEC.") Then
                    'string of profile
                    wSECTION(c, rtfc, BCH.sec.pro, 1)
                ElseIf wStrLeft(c, "MAT.") Then
                    'Material
                    rtfc = TplCode_Mat(c, BCH.numat)
                End If

        End Select

        BCH_TplCodes = rtfc
    End Function
    ''' <summary>
    ''' Unlike BCH_TplCodes, the prefixes are tested before the exact codes.
    ''' </summary>
    Public Function POT_TplCodes(ByRef c As String, ByRef POT As t_PiedPoteau) As String
        Dim rtfc As String = ""

        If wStrLeft(c, "SEC.") Then
            'profile string
            wSECTION(c, rtfc, POT.sec.pro, 1)
        ElseIf wStrLeft(c, "MAT.") Then
            'Material string
            rtfc = TplCode_Mat(c, POT.numat)
        Else
            Select Case c
                Case "TOURN" : rtfc = Math.Abs(CShort(POT.tourne))
                Case "SEC" : rtfc = LibelléSection(POT.sec, False, 1, 1000, False, -1)
                Case "TX" : rtfc = valTX(POT.tx)
                Case "MAT" : rtfc = NomMateriau(POT.numat)
                ' REV stays empty when nurev is 0, so rev() is never indexed with 0.
                Case "REV" : If POT.nurev > 0 Then rtfc = rev(POT.nurev).nom
            End Select
        End If

        POT_TplCodes = rtfc

    End Function

    ''' <summary>
    ''' Returns True when the command was handled. It returns False for an unknown code or a
    ''' cancelled dialog. Offsets of -999 and 999 jump to the first or last section, and ±1 steps by
    ''' one. The form is passed through the Object variable Bid so that BCH_affi_sec can reach its
    ''' controls late-bound.
    ''' </summary>
    Public Function BCH_xcmd(ByRef c As String, ByRef f As Windows.Forms.Form) As Boolean
        Dim Bid As Object
        BCH_xcmd = True
        Select Case c
            Case "SECTION_BECHE_PREM"
                BCH_sec_tmp = Offset_Section(BCH_sec_tmp, -999, False)
                Bid = f
                BCH_affi_sec(Bid)
                f = Bid
            Case "SECTION_BECHE_PREC"
                BCH_sec_tmp = Offset_Section(BCH_sec_tmp, -1, False)
                Bid = f
                BCH_affi_sec(Bid)
                f = Bid
            Case "SECTION_BECHE_SUIV"
                BCH_sec_tmp = Offset_Section(BCH_sec_tmp, 1, False)
                Bid = f
                BCH_affi_sec(Bid)
                f = Bid
            Case "SECTION_BECHE_DERN"
                BCH_sec_tmp = Offset_Section(BCH_sec_tmp, 999, False)
                Bid = f
                BCH_affi_sec(Bid)
                f = Bid
            ' The SECTION dialog edits section_tmp with parameters passed in ML_str and ML_val.
            ' Only a return of -1 copies the result back, so a cancel leaves BCH_sec_tmp as it
            ' was.
            Case "SECTION_BECHE"
                ML_str(1) = "111"
                ML_val(1) = 1
                ML_val(2) = 2
                ML_val(3) = 0
                section_tmp = BCH_sec_tmp
                SECTION.ShowDialog()
                If ML_retour = -1 Then
                    BCH_sec_tmp = section_tmp
                    Bid = f
                    BCH_affi_sec(Bid)
                    f = Bid
                Else
                    BCH_xcmd = False
                End If


            Case Else
                BCH_xcmd = False

        End Select
    End Function
    ''' <summary>
    ''' Requires a form exposing cmdSECTION_BECHE, imgSEC_BECHE_Moins and imgSEC_BECHE_PLUS. The
    ''' caption shows the section label, and OnChange_Sec updates the two arrow images.
    ''' </summary>
    Private Sub BCH_affi_sec(ByRef f As Object)
        f.cmdSECTION_BECHE.Text = LibelléSection(BCH_sec_tmp, True, 1, 1000, False, -1)
        OnChange_Sec(BCH_sec_tmp, f.imgSEC_BECHE_Moins, f.imgSEC_BECHE_PLUS, False)
    End Sub

    ''' <summary>
    ''' Follows the same pattern as BCH_xcmd for the column section. Stepping commands always return
    ''' True.
    ''' </summary>
    Public Function POT_xcmd(ByRef c As String, ByRef f As Object) As Boolean


        Dim no As Short

        POT_xcmd = True
        Select Case c

            Case "POTSEC_PREM" : chgPOTSEC(-999, f)
            Case "POTSEC_PREC" : chgPOTSEC(-1, f)
            Case "POTSEC_SUIV" : chgPOTSEC(1, f)
            Case "POTSEC_DERN" : chgPOTSEC(999, f)


            Case "POT_SEC"
                ML_str(1) = CStr(-645)
                ML_val(1) = 998
                ML_val(2) = 999
                ML_val(3) = 0
                ML_val(4) = 0
                ML_val(5) = 0

                ' ML_val(10) to ML_val(19) are zeroed first and ML_val(14) is set afterwards.
                ' Reversing the order would wipe the -1.
                For no = 0 To 9
                    ML_val(10 + no) = 0
                Next no
                ML_val(14) = -1

                section_tmp = POT_sec_tmp
                SECTION.ShowDialog()
                If ML_retour = -1 Then
                    POT_sec_tmp = section_tmp
                    f.cmdPOTsec.Text = LibelléSection(POT_sec_tmp, True, 1, 1000, False, -1)
                    OnChgPOTSEC(f)
                Else
                    POT_xcmd = False
                End If

            Case Else
                POT_xcmd = False

        End Select
    End Function
    ''' <summary>
    ''' After a column section change, the material list is refreshed from the new profile number,
    ''' and then the arrow images are updated.
    ''' </summary>
    Private Sub OnChgPOTSEC(ByRef f As Object)

        OnChg_Sec_Mat(f.cmbPOTmat, POT_sec_tmp.nuprf)

        OnChange_Sec(POT_sec_tmp, f.imgPSEC_Moins, f.imgPSEC_PLUS, False)

    End Sub
    ''' <summary>
    ''' Shared by the four stepping commands: offset the section, relabel the button, then refresh
    ''' the material list and images.
    ''' </summary>
    Private Sub chgPOTSEC(ByRef d As Short, ByRef f As Object)
        'chargement d'une nouvelle section
        POT_sec_tmp = Offset_Section(POT_sec_tmp, d, False)
        f.cmdPOTsec.Text = LibelléSection(POT_sec_tmp, True, 1, 1000, False, -1)
        OnChgPOTSEC(f)
    End Sub


End Module
