Option Strict Off
Option Explicit On

''' <summary>
''' Routines that every joint module (BL01..BL16) calls under BOLERO1: display options before a
''' drawing, the common GEN block of a connection file, the work ratio and error lines, the note
''' options (ED.*) and the extreme forces over the combinations.
''' </summary>
Partial Module BOLERO1

    ''' <summary>
    ''' The steel bar's identifier in the external structure model, set per bar of a joint on the
    ''' joint place screen (BL_LIEU).
    ''' </summary>
    Partial Public Structure t_ATT_InfoBAR
        Dim idALDENOR As Short
    End Structure

#Region "Options d'affichage"

    ''' <summary>
    ''' Before a drawing: the working values of the type's display options start again from the
    ''' values read from the settings or the .BLG file (the *_ini fields), so a module that scales
    ''' them (e.g. VPLA_Dis in mm) never scales them twice. The perspective view takes the type's
    ''' rotations.
    ''' </summary>
    Public Sub BL_ini_OA(ByVal typ As COMMUN.e_JType)
        With OptAffAtt(typ)
            .BarP_amorce = .BarP_amorceINI
            .BarS_amorce = .BarS_amorceINI
            .VPLA_Dis = .VPLA_Dis_ini
            If .ModeDessin = 1 Then
                g3d.G3D_rot_v = .Pers_RotV
                g3d.G3D_rot_h = .Pers_RotH
            End If
        End With
        MiseEnPage_MargeDEF(typ)
    End Sub

    ''' <summary>
    ''' Page layout of the flat views: the margins around the drawing take the type's margins as
    ''' set in its options (GEN.MARGES / OptAff_MARGES).
    ''' </summary>
    Public Sub MiseEnPage_MargeDEF(ByVal typ As COMMUN.e_JType)
        With OptAffAtt(typ)
            .MargeD = .MargeD_ini
            .MargeG = .MargeG_ini
            .MargeS = .MargeS_ini
            .MargeI = .MargeI_ini
        End With
    End Sub

#End Region

#Region "Fichier BLF : bloc GEN commun"

    ''' <summary>
    ''' Reads one line of a GEN block (already decoded in xac/xai/xad) that the joint module does
    ''' not know itself: the lines ATT_Save_Deb writes for every type. With NoLoadAll (a preset
    ''' merged into the current joint) the study data (load cases, titles) are kept.
    ''' </summary>
    Public Sub BL_LoadGen_Cmn(ByVal NoLoadAll As Boolean, ByVal typ As COMMUN.e_JType)
        Select Case xac(1)
            Case "REP_PAGE", "REP_PAGE_*"
                If Not NoLoadAll Then lire__rep_page()
            Case "REP_PAG2", "REP_PAG2_*"
                If Not NoLoadAll Then lire__rep_pag2()
            Case "NEIGE"
                If Not NoLoadAll Then CMN_CM.NeigeCoefExtrem = xad(2)
            Case "CHA"
                If Not NoLoadAll Then Lire__gen_cha()
            Case "XY"
                If Not NoLoadAll Then Lire__gen_xy()
            Case "AUTO_VERIF"
                OptAffAtt(typ).AutoVerif = (xai(2) <> 0)
            Case "TITRE_ETUDE"
                If Not NoLoadAll Then Etude = Reste_Ligne()
            Case "TITRE_STRUC"
                If Not NoLoadAll Then TitreStructure = Reste_Ligne()
        End Select
    End Sub

    ''' <summary>
    ''' The text after the key word of the line last read by LectDecode, with its case and spaces.
    ''' </summary>
    Private Function Reste_Ligne() As String
        Return Trim(Mid(Trim(LineDecode), Len(xac(1)) + 1))
    End Function

    ''' <summary>
    ''' Result line of the GEN block: "'TXMAX ratio [extra]". The tables read it back
    ''' (JFile_ReadResult) and the study screen lists it.
    ''' </summary>
    Public Sub BL_Save_taux(ByVal nusav As Short, ByVal txtrv As Single, Optional ByVal extra As String = "")
        PrintLine(nusav, "   'TXMAX " & ChgComma(CStr(txtrv)) & extra)
    End Sub

    ''' <summary>
    ''' Adds one message to a joint's error list: "place : message", the #-n# codes turned into
    ''' text. A full list takes no more messages.
    ''' </summary>
    Public Sub BL_AjErr(ByVal lieu As String, ByVal msgerr As String, ByRef nberr As Short, ByRef lsterr() As String)
        If nberr >= UBound(lsterr) Then Exit Sub
        If IsNumeric(msgerr) Then msgerr = msgout(CShort(Val(msgerr)), "", "", "")
        Dim w As String = IIf(lieu > "", lieu & " : " & msgerr, msgerr)
        If InStr(w, "#") Then w = MsgNum(w, False)
        nberr = nberr + 1
        lsterr(nberr) = w
    End Sub

#End Region

#Region "Note de calcul"

    ''' <summary>
    ''' Chapter of the automatic combinations in a joint's note, RTF or text as the note is.
    ''' </summary>
    Public Sub ATT_EdCmbAuto(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
        If uRTF Then
            CmbAuto_Module.CmbAuto_Ed_RTF(rtf)
        Else
            CmbAuto_Module.CmbAuto_Ed_Txt()
        End If
    End Sub

    ''' <summary>
    ''' Writes the note options of a joint type (AttOptED) into its note file, one "ED." line per
    ''' option, the same keys and order as AttOptED_Wcfg. Note_Load_ATTOPT reads them back.
    ''' </summary>
    Public Sub AttOptED_SaveNote(ByVal nufic As Short, ByVal typ As COMMUN.e_JType)
        With AttOptED(typ)
            PrintLine(nufic, "ED.GEN " & CShort(.Gen) & " " & CShort(.PrnScr))
            PrintLine(nufic, "ED.BAR_SEC " & CShort(.BarSec) & " " & CShort(.BarSecMat))
            PrintLine(nufic, "ED.LIEU " & CShort(.lieu))
            PrintLine(nufic, "ED.CHA_GEN " & CShort(.CHAgen))
            PrintLine(nufic, "ED.CHA_EFF1 " & CShort(.CHAeff1))
            PrintLine(nufic, "ED.CHA_EFF2 " & CShort(.CHAeff2))
            PrintLine(nufic, "ED.CHA_GEN.COL " & CShort(.CHAgen_num) & " " & CShort(.CHAgen_nom) & " " & CShort(.CHAgen_typ) & " " & CShort(.CHAgen_lib))
            PrintLine(nufic, "ED.CHA_EFF.COL " & CShort(.CHAeff_numCHA) & " " & CShort(.CHAeff_nomCHA) & " " & CShort(.CHAeff_typCHA) & " " & CShort(.CHAeff_libCHA))
            PrintLine(nufic, "ED.MTR " & CShort(.MétréBOU) & " " & CShort(.MétréSEC))
            PrintLine(nufic, "ED.LST_ERR " & CShort(.lsterr))
            PrintLine(nufic, "ED.CMB_PERSO " & CShort(.CmbPerso))
            PrintLine(nufic, "ED.CMB_AUTO " & CShort(.CmbAuto))
            PrintLine(nufic, "ED.EFF_MAX " & CShort(.EffMax))
            PrintLine(nufic, "ED.EFF_MAX.COL " & CShort(EffMax_nuMAX) & " " & CShort(EffMax_NomMax) & " " & CShort(EffMax_LibCmb) & " " & CShort(EffMax_nuATT))
            PrintLine(nufic, "ED.PIECES " & CShort(.Pieces) & " " & CShort(.PiecesDON2) & " " & CShort(.PiecesRES2))
        End With
    End Sub

    ''' <summary>
    ''' One "ED." line of a note file, its prefix already removed by the caller: lex(1) is the key,
    ''' vals(2), vals(3)... its values.
    ''' </summary>
    Public Sub Note_Load_ATTOPT(ByRef lex() As String, ByRef vals() As Single, ByVal typ As COMMUN.e_JType)
        With AttOptED(typ)
            Select Case UCase(lex(1))
                Case "GEN" : .Gen = (vals(2) <> 0) : .PrnScr = vals(3)
                Case "BAR_SEC" : .BarSec = (vals(2) <> 0) : .BarSecMat = (vals(3) <> 0)
                Case "LIEU" : .lieu = (vals(2) <> 0)
                Case "CHA_GEN" : .CHAgen = (vals(2) <> 0)
                Case "CHA_EFF1" : .CHAeff1 = (vals(2) <> 0)
                Case "CHA_EFF2" : .CHAeff2 = (vals(2) <> 0)
                Case "CHA_GEN.COL"
                    .CHAgen_num = (vals(2) <> 0) : .CHAgen_nom = (vals(3) <> 0)
                    .CHAgen_typ = (vals(4) <> 0) : .CHAgen_lib = (vals(5) <> 0)
                Case "CHA_EFF.COL"
                    .CHAeff_numCHA = (vals(2) <> 0) : .CHAeff_nomCHA = (vals(3) <> 0)
                    .CHAeff_typCHA = (vals(4) <> 0) : .CHAeff_libCHA = (vals(5) <> 0)
                Case "MTR" : .MétréBOU = (vals(2) <> 0) : .MétréSEC = (vals(3) <> 0)
                Case "LST_ERR" : .lsterr = (vals(2) <> 0)
                Case "CMB_PERSO" : .CmbPerso = (vals(2) <> 0)
                Case "CMB_AUTO" : .CmbAuto = (vals(2) <> 0)
                Case "EFF_MAX" : .EffMax = (vals(2) <> 0)
                Case "EFF_MAX.COL"
                    EffMax_nuMAX = (vals(2) <> 0) : EffMax_NomMax = (vals(3) <> 0)
                    EffMax_LibCmb = (vals(4) <> 0) : EffMax_nuATT = (vals(5) <> 0)
                Case "PIECES"
                    .Pieces = (vals(2) <> 0) : .PiecesDON2 = (vals(3) <> 0) : .PiecesRES2 = (vals(4) <> 0)
            End Select
        End With
    End Sub

#End Region

#Region "Aide, efforts, listes"

    ''' <summary>
    ''' Help topic of a joint screen, in the program's help file. A topic given with its folder
    ''' (e.g. "HTM\ENCAS_POT_R") is used as it is; otherwise it is looked up in the joints folder of
    ''' the interface language (as the study screen does, "FRA_ATT/..."). The topic names carry
    ''' the joint type already (A02_AFF, A07_PROP ...), so typ picks no other file.
    ''' </summary>
    Public Sub CHMatt(ByVal typ As COMMUN.e_JType, ByVal topic As String)
        If InStr(topic, "\") = 0 And InStr(topic, "/") = 0 Then
            topic = Langue_Interface.Value & "_" & rac3 & "/" & topic
        End If
        CHM(topic, "")
    End Sub

    ''' <summary>
    ''' Extreme forces of one column of eff (eff(case, col): a member or diagonal force per load
    ''' case) over the combinations that check bars, with the combinations that give them.
    ''' </summary>
    Public Sub Calcul_MaxFX_kg(ByRef eff(,) As Double, ByVal col As Short, ByRef MaxEff As BL04_module_AttCORN_Gousset.t_BL4_MaxEff)
        Dim v(80) As Single
        Dim flags As CBU_Module.t_cmb_tab
        Dim vmi, vma As Single
        Dim cmi As New CmbAuto_Module.t_NewNuCmb
        Dim cma As New CmbAuto_Module.t_NewNuCmb
        Dim lbltab, nucaslab As Short
        Dim i As Short

        MaxEff.MaxFx = 0 : MaxEff.MinFx = 0
        MaxEff.CmbMaxFx = cma : MaxEff.CmbMinFx = cmi
        If CMN_CM.nbcas = 0 Then Exit Sub
        CmbAuto_Module.IniLabCmb(lbltab, nucaslab)
        For i = 1 To Math.Min(CInt(CMN_CM.nbcas), 80)
            v(i) = CSng(eff(i, col))
        Next
        flags.BARcm = True
        CmbAuto_Module.CmbAuto_MinMax(v, flags, vmi, vma, cmi, cma)
        MaxEff.MaxFx = vma : MaxEff.CmbMaxFx = cma
        MaxEff.MinFx = vmi : MaxEff.CmbMinFx = cmi
    End Sub

    ''' <summary>
    ''' A number written short for a label (bolts "4M20", lengths "L60"): no spaces, a dot as the
    ''' decimal sign.
    ''' </summary>
    Public Function CmpTC(ByVal v As Single) As String
        Return ChgComma(Trim(CStr(v)))
    End Function

    ''' <summary>
    ''' Edges of a gusset outline kept in a Short as bits: bit 0 for edge 1, bit 1 for edge 2 ...
    ''' Bit2Lst gives the list shown to the user ("1 3 4"), Lst2Bit reads it back (spaces, commas
    ''' or semicolons between the numbers; numbers outside 1..15 are left out).
    ''' </summary>
    Public Function Bit2Lst(ByVal bits As Short) As String
        Dim s As String = ""
        Dim n As Short
        For n = 1 To 15
            If (bits And CShort(2 ^ (n - 1))) <> 0 Then s = s & IIf(s = "", "", " ") & n
        Next
        Return s
    End Function

    Public Function Lst2Bit(ByVal lst As String) As Short
        Dim bits As Integer = 0
        Dim w As String
        Dim n As Integer
        For Each w In Split(Replace(Replace(lst, ";", " "), ",", " "), " ")
            If Trim(w) <> "" Then
                n = CInt(Val(w))
                If 1 <= n And n <= 15 Then bits = bits Or CInt(2 ^ (n - 1))
            End If
        Next
        Return CShort(bits)
    End Function

#End Region

End Module
