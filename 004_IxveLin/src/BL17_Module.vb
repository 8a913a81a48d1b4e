Option Strict Off
Option Explicit On

''' <summary>
''' Tool 17: the EC3 section properties of a welded plate girder (PRS) made of a top flange, a web
''' and a bottom flange joined by fillet welds. T17 holds the section as entered (the *_ini
''' fields keep the raw choice, 0 or a negative ratio) and as used; the OA17_* flags are the
''' drawing options and the OE17_* flags the note options of the BL17 form.
''' </summary>
Module BL17_Module
    Private Const attTYP As Short = e_JType.Tool_CarSec_PRS
    Const nprg As String = "ML_ATT17"

    Public Structure t_tool17
        Public bsup As Single           ' top flange width
        Public TFsup As Single          ' top flange thickness
        Public hw As Single             ' web depth
        Public TW_ini As Single         ' web thickness as entered: 0 = 6 mm, < 0 = ratio of hw
        Public tw As Single
        Public Binf_ini As Single       ' bottom flange width as entered: 0 = as the top flange
        Public Binf As Single
        Public TFinf_ini As Single      ' bottom flange thickness as entered: 0 = as the top flange
        Public TFinf As Single
        Public Bsoud_ini As Single      ' weld size as entered: < 0 = ratio of tw
        Public Bsoud As Single
        Public Ved As Single            ' design shear force
        Public nuMatSup_ini As Short    ' plate steels as chosen: 0 = the tools steel EC3outils_numat
        Public nuMatSup As Short
        Public nuMatAme_ini As Short
        Public nuMatAme As Short
        Public nuMatInf_ini As Short
        Public nuMatInf As Short
        Public fy As Single             ' yield strength of the tools steel
        Public fySUP As Single
        Public fyAME As Single          ' web yield strength, reduced for the shear force
        Public fyINF As Single
    End Structure
    Public T17 As t_tool17

    ' drawing options
    Public OA17_ANE As Boolean, OA17_ANP As Boolean, OA17_AN4 As Boolean
    Public OA17_SecINI As Boolean, OA17_SecEFF As Boolean, OA17_Sig4 As Boolean
    Public OA17_Cot4 As Boolean, OA17_CotAXE As Boolean
    Public OA17_MarginLeft As Single, OA17_MarginRight As Single, OA17_MarginSup As Single, OA17_MarginInf As Single

    ' note options
    Public OE17_PrnScr As Short
    Public OE17_ClasseAileINF As Boolean, OE17_FacteurForme As Boolean
    Public OE17_Tj_CarPL As Boolean, OE17_Tj_CarEL As Boolean
    Public OE17_TAB_PAROI_INI As Boolean, OE17_TAB_PAROI_EFF As Boolean
    Public OE17_INIcol_A As Boolean, OE17_INIcol_fy As Boolean, OE17_INIcol_epsi As Boolean
    Public OE17_INIcol_c As Boolean, OE17_INIcol_elan As Boolean, OE17_INIcol_Beff As Boolean
    Public OE17_EFFcol_A As Boolean, OE17_EFFcol_fy As Boolean
    Public OE17_EFFcol_yCDG As Boolean, OE17_EFFcol_yINF As Boolean, OE17_EFFcol_ySUP As Boolean
    Public OE17_EFFcol_yMIN As Boolean, OE17_EFFcol_yMAX As Boolean

    ''' <summary>
    ''' The section the calculation takes when nothing is entered: a 240 x 16 flange, a 600 mm
    ''' web of 6 mm, the same bottom flange, all in the tools steel.
    ''' </summary>
    Public Sub BL17_Data_Def()
        With T17
            .bsup = 0.24
            .TFsup = 0.016
            .hw = 0.6
            .TW_ini = 0
            .Binf_ini = 0
            .TFinf_ini = 0
            .Bsoud_ini = 0
            .Ved = 0
            .nuMatSup_ini = 0
            .nuMatAme_ini = 0
            .nuMatInf_ini = 0
        End With
        OA17_MarginLeft = 0.05
        OA17_MarginRight = 0.05
        OA17_MarginSup = 0.05
        OA17_MarginInf = 0.05
        OE17_PrnScr = 0
    End Sub

    ''' <summary>
    ''' Reads back what the BL17 form writes when it closes, in the same order.
    ''' </summary>
    Public Sub BL17_Load_Cfg()
        With T17
            DecompCfgStr("SUP", .bsup & " " & .TFsup & " " & .nuMatSup_ini, False, nprg)
            .bsup = xas(1) : .TFsup = xas(2) : .nuMatSup_ini = xai(3)
            DecompCfgStr("AME", .hw & " " & .TW_ini & " " & .nuMatAme_ini & " " & .Bsoud_ini, False, nprg)
            .hw = xas(1) : .TW_ini = xas(2) : .nuMatAme_ini = xai(3) : .Bsoud_ini = xas(4)
            DecompCfgStr("INF", .Binf_ini & " " & .TFinf_ini & " " & .nuMatInf_ini, False, nprg)
            .Binf_ini = xas(1) : .TFinf_ini = xas(2) : .nuMatInf_ini = xai(3)
            .Ved = GcfgSng(nprg, "V.ED", .Ved)
        End With

        GCfgLstBln(nprg, "OPTG1", "-1 -1 -1", OA17_ANE, OA17_ANP, OA17_AN4)
        GCfgLstBln(nprg, "OPTG2", "-1 -1 -1 -1 -1", OA17_SecINI, OA17_SecEFF, OA17_Sig4, OA17_Cot4, OA17_CotAXE)
        GCfgLstInt(nprg, "OPTG3", "0", OE17_PrnScr)
        GCfgLstBln(nprg, "OPTN1", "-1 -1 -1 -1 -1 -1", OE17_ClasseAileINF, OE17_FacteurForme, OE17_Tj_CarPL, OE17_Tj_CarEL, OE17_TAB_PAROI_INI, OE17_TAB_PAROI_EFF)
        GCfgLstBln(nprg, "OPTN2", "-1 -1 -1 -1 -1 -1", OE17_INIcol_A, OE17_INIcol_fy, OE17_INIcol_epsi, OE17_INIcol_c, OE17_INIcol_elan, OE17_INIcol_Beff)
        GCfgLstBln(nprg, "OPTN3", "-1 -1", OE17_EFFcol_A, OE17_EFFcol_fy)
        GCfgLstBln(nprg, "OPTN4", "-1 -1 -1 -1 -1", OE17_EFFcol_yCDG, OE17_EFFcol_yINF, OE17_EFFcol_ySUP, OE17_EFFcol_yMIN, OE17_EFFcol_yMAX)
    End Sub

    ''' <summary>
    ''' Turns the section as entered into the section used, by the rules of the form's note: the
    ''' defaults of BL17_Data_Def for a missing top flange or web, ratios for a negative web
    ''' thickness (of hw) or weld size (of tw), the top flange for a missing bottom one, the tools
    ''' steel for a plate with none; each plate's fy by its thickness under EN 10025, and the web's
    ''' fy reduced by (2 Ved / Vpl,Rd - 1)² for the shear force (EC3 6.2.8), 0 past Vpl,Rd.
    ''' </summary>
    Public Sub BL17_calcul()
        Dim VplRD, r As Single
        With T17
            .nuMatSup = .nuMatSup_ini : If .nuMatSup = 0 Then .nuMatSup = EC3outils_numat
            .nuMatAme = .nuMatAme_ini : If .nuMatAme = 0 Then .nuMatAme = EC3outils_numat
            .nuMatInf = .nuMatInf_ini : If .nuMatInf = 0 Then .nuMatInf = EC3outils_numat

            If .bsup <= 0 Then .bsup = 0.24
            If .TFsup <= 0 Then .TFsup = 0.016
            If .hw <= 0 Then .hw = 0.6
            .tw = .TW_ini
            If .tw = 0 Then .tw = 0.006
            If .tw < 0 Then .tw = .tw * -.hw
            .Binf = .Binf_ini : If .Binf <= 0 Then .Binf = .bsup
            .TFinf = .TFinf_ini : If .TFinf <= 0 Then .TFinf = .TFsup
            .Bsoud = .Bsoud_ini : If .Bsoud < 0 Then .Bsoud = .Bsoud * -.tw

            .fy = Materiau(EC3outils_numat).fy
            If EC3outils_EN10025 Then
                .fySUP = EC3_FyT(.nuMatSup, .TFsup)
                .fyAME = EC3_FyT(.nuMatAme, .tw)
                .fyINF = EC3_FyT(.nuMatInf, .TFinf)
            Else
                .fySUP = Materiau(.nuMatSup).fy
                .fyAME = Materiau(.nuMatAme).fy
                .fyINF = Materiau(.nuMatInf).fy
            End If

            VplRD = .hw * .tw * .fyAME / Math.Sqrt(3) / gamma_M0
            r = 1
            If VplRD > 0 Then
                r = (2 * Math.Abs(.Ved) / VplRD - 1) ^ 2
                If r > 1 Then r = 0
            End If
            .fyAME = Math2d.maxi(r * .fyAME, 0)
        End With
    End Sub

    ''' <summary>
    ''' Keywords must stay in step with BL17_Save. The first two lines are the header that
    ''' ATT_Save_Deb writes; a line whose keyword starts with a quote is a comment.
    ''' </summary>
    Public Sub BL17_Load(ByRef f As String)
        Dim S As String
        Dim unite As String = ""
        Dim Kdisc As String = ""
        Dim Krep As String = ""

        ATT_typ = e_JType.Tool_CarSec_PRS
        Dim fn As Short = FreeFile()
        FileOpen(fn, f, OpenMode.Input)
        Try
        S = LineInput(fn)
        S = LineInput(fn)
        Do While Not EOF(fn)
            LectDecode(fn, True, False)
            If StrLeft(xac(1), "'") Then Continue Do
            With T17
                Select Case UCase(xac(1))
                    Case "SUP.B" : .bsup = xas(2)
                    Case "SUP.TF" : .TFsup = xas(2)
                    Case "SUP.MAT" : .nuMatSup_ini = NuMaterio(xac(2), True)
                    Case "AME.H" : .hw = xas(2)
                    Case "AME.TW" : .TW_ini = xas(2)
                    Case "AME.MAT" : .nuMatAme_ini = NuMaterio(xac(2), True)
                    Case "AME.SOUD" : .Bsoud_ini = xas(2)
                    Case "INF.B" : .Binf_ini = xas(2)
                    Case "INF.TF" : .TFinf_ini = xas(2)
                    Case "INF.MAT" : .nuMatInf_ini = NuMaterio(xac(2), True)
                    Case "V.ED" : .Ved = xas(2)
                    Case "MAT"
                        Dim nu As Short = NuMaterio(xac(2), True)
                        If nu > 0 Then EC3outils_numat = nu
                    Case "EN10025" : EC3outils_EN10025 = (xai(2) <> 0)
                End Select
            End With
        Loop
        Finally
            FileClose(fn)
        End Try

        ' Only a file ending in .BLF17 becomes the current data file and can pull in its display
        ' options.
        If Not StrRight(f, ".BLF17") Then Exit Sub
        fic = f
        DecompNomFic(f, unite, Krep, ficref, Kdisc)
        If MnuDer_FicBLF Then
            saveder(f)
            maincaption(f)
            If (unite <> "A:") And (unite <> "B:") Then
                If Not StrLeft(UCase(f), UCase(dSTANDARD)) Then
                    disc = unite & Krep
                    savDisc("")
                End If
            End If
        End If
        If CMN_PTQ_ATT.OptAffAtt(attTYP).AutoLoad Then
            Dim nfic As String = StrDelRight(f, 5) + "BLG17"
            If FichierExiste(nfic) Then BL17_OPTGRA_Load(nfic)
        End If
    End Sub

    Public Sub BL17_Save(ByRef f As String)
        Dim Save_plqD As Boolean
        Dim bAnnul As Boolean
        Dim fn As Short

        ATT_Save_Deb(f, e_JType.Tool_CarSec_PRS, Save_plqD, fn, bAnnul, True)
        With T17
            PrintLine(fn, "MAT       " & NomMateriau(EC3outils_numat))
            PrintLine(fn, "EN10025   " & CShort(EC3outils_EN10025))
            PrintLine(fn, "SUP.B     " & ChgComma(.bsup))
            PrintLine(fn, "SUP.TF    " & ChgComma(.TFsup))
            ' A plate steel is written only when chosen; without the line it is the tools steel.
            If .nuMatSup_ini > 0 Then PrintLine(fn, "SUP.MAT   " & NomMateriau(.nuMatSup_ini))
            PrintLine(fn, "AME.H     " & ChgComma(.hw))
            PrintLine(fn, "AME.TW    " & ChgComma(.TW_ini))
            If .nuMatAme_ini > 0 Then PrintLine(fn, "AME.MAT   " & NomMateriau(.nuMatAme_ini))
            PrintLine(fn, "AME.SOUD  " & ChgComma(.Bsoud_ini))
            PrintLine(fn, "INF.B     " & ChgComma(.Binf_ini))
            PrintLine(fn, "INF.TF    " & ChgComma(.TFinf_ini))
            If .nuMatInf_ini > 0 Then PrintLine(fn, "INF.MAT   " & NomMateriau(.nuMatInf_ini))
            PrintLine(fn, "V.ED      " & ChgComma(.Ved))
        End With
        FileClose(fn)
        affmsg(-17, f)
        If Save_plqD Then OnSaveBLF(f)
    End Sub

    ''' <summary>
    ''' Display options (*.BLG17). A bare name is looked for in dSTANDARD and then in dprg.
    ''' </summary>
    Public Sub BL17_OPTGRA_Load(ByVal f As String)
        Dim DoCmd As Boolean = False
        Dim S As String
        If Not FichierExiste(f) And InStr(f, ":") = 0 And InStr(f, "\") = 0 Then
            If FichierExiste(dSTANDARD & f) Then
                f = dSTANDARD & f
            Else
                f = dprg & f
            End If
        End If
        If Not FichierExiste(f) Then
            affmsg(-19, f)
            Exit Sub
        End If
        Dim fn As Short = FreeFile()
        FileOpen(fn, f, OpenMode.Input)
        Do While Not EOF(fn)
            S = LineInput(fn)
            remplace(S, ",", ".")
            S = Trim(S)
            If StrLeft(S, "'") Or S = "" Then Continue Do
            DecompLineInput(S)
            If StrRight(xac(1), "*") Then
                remplace(xac(2), "*", " ")
                xac(1) = Left(xac(1), Len(xac(1)) - 1)
            End If
            xac(1) = UCase(xac(1))
            Select Case xac(1)
                Case "DIV" : OPTGRA_Load_LineDiv(DoCmd)
                Case "PEN" : OPTGRA_Load_LinePen()
                Case Else : OPTGRA_Load_Cmn(e_JType.Tool_CarSec_PRS)
            End Select
        Loop
        FileClose(fn)
        OptAff_FileName = f
        If MnuDer_FicAFF Then saveder(f)
        If DoCmd Then redess() : ZoomInit(False)
    End Sub
End Module
