' Sets up, edits, saves, reloads and reports the parts of a column base: anchor rods, the column
' post, a shear key and the concrete. Each part follows the same path. A *_Data_Def routine fills
' defaults from the configuration section "ML_ATT" plus the two-digit joint type. The *_affi_val
' routine pushes the values into form controls, *_lire_val reads them back, *_save writes keyword
' lines and *_Load parses them from the COMMUN fields. The rod routines share the class and
' diameter tables TIGCLAS and tigbou with their counts. TIG_FormLoad must fill the combos from
' those tables before TIG_affi_val selects in them.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports RTFENGINECOMLib



Partial Module mdl_pieds
    Private Const LstRea As String = "RXRYRzMxMyMZ"
    '
    Public Const ksi_PLA As Double = 1.185  'durete articulation pieds pliés type QuadaNor (16 Juillet 2010)
    ''' <summary>
    ''' Only BET_Ed uses this, and only as text in the sigma bc label; nothing in this module
    ''' divides by it.
    ''' </summary>
    Public Const GAMMAB As Double = 1.5 '           pour BETON
    '
    Public Const MAXTIGCLS As Short = 12 ' classes des tiges de pieds      ' pour l'instant on reste en FU24-12 puis en FU24-16 'COMMUN.Weld.mxCls
    Public Const MAXTIGDIA As Short = 20 ' diametres des tiges de pieds    '
    ''' <summary>
    ''' Loop bound for tigbou in TIG_FormLoad, TIG_affi_val and TIG_lire_val; combo index i stands
    ''' for table entry i+1.
    ''' </summary>
    Public ntigdia As Short
    Public nTigClas As Short
    '
    Public libtig As String
    ''' <summary>
    ''' diabou is in millimetres: the form shows diabou/1000, and TIG_affi_val matches it against
    ''' CInt(dia*1000), so 0.02 m pairs with 20.
    ''' </summary>
    Public tigbou(MAXTIGDIA) As METAL.Tbou          '  table des boulons
    Public TIGCLAS(MAXTIGCLS) As METAL.Tclas        '             type, classe et contraintes admissibles  ( a revoir )
    ''' <summary>
    ''' Holds the shear key section while the form is open; BCH_lire_val copies it back, so
    ''' BCH_affi_val must have run for the same key first.
    ''' </summary>
    Public BCH_sec_tmp As METAL.t_section
    Public POT_sec_tmp As METAL.t_section
''' <summary>
''' The item order set here is the mapping the other routines rely on: type index = typ-1, adherence
''' index 0 or 1 = 1.0 or 1.5, flexion index = FlexionMode.
''' </summary>
Public Sub TIG_FormLoad(ByRef f As Object, Optional ByRef outil As Boolean = False)
    Dim n As Short
    '  combos des pieds droits  ,voir fichier 'eurocodes.ini'  &  sub 'TIG_init()

    '----------------------------------------------------------------------------
    '  COMBO des classes des tiges filetées DIN 933
    For n = 1 To nTigClas
        f.cmbTIG_CLS.Items.Add(COMMUN.ChgComma(CType(TIGCLAS(n).ClasBou, String)))
    Next n

    '  COMBO des diametres des tiges filetées DIN 933
    '----------------------------------------------------------------------------
    For n = 1 To ntigdia
        f.cmbTIG_DIA.Items.Add(RTF_module.valDIM(tigbou(n).diabou / 1000.0#))
    Next n

    '----------------------------------------------------------------------------
    '  COMBO des types de tiges
    '----------------------------------------------------------------------------
    For n = 1 To 4
        ' Four labels from text resource 287, so a rod type must lie in 1 to 4 to be selectable.
        f.cmbTIG_TYP.Items.Add(COMMUN.imagex(287, n))
    Next n
    With f.cmbTIG_ADHERENCE.Items
        .Add("1")
        .Add("1.5")
    End With
    '
    With f.cmbTIG_ModeFlexion.Items
        .Add("Non")
        .Add("épaisseur calage")
        .Add("épaisseur calage+platine")
        .Add("calage+platine+plaquette")
    End With

    ' -- combo sens crosses --
    If outil = False Then

        With f
            ' The item data (+1 or -1) becomes TIG.SensCrosses; the configured default 1 selects
            ' "X intérieur".
            CMB_AddItemData(.cmb_SensCrosses, "X intérieur", 1)
            CMB_AddItemData(.cmb_SensCrosses, "X extérieur", -1)
        End With

    End If
    ' -- combo epaisseur plaquette ..
    If outil = False Then
        With f
            ' TIG_affi_val calls the same list routine again, centred on the rod's plate
            ' thickness.
            IniLstEp(.cmb_EpPlaquette, -2147484.0!, 0.0!, 0.0!, False, True)
        End With
    End If
End Sub

Public Sub BCH_FormLoad(ByRef f As Object)
    imgPETITPLUS(f.imgSEC_BECHE_PLUS)
    imgPETITMOINS(f.imgSEC_BECHE_Moins)
    f.imgSEC_BECHE.Image = ICO.imgPETIT_SEC.Image
End Sub
    ''' <summary>
    ''' Example: attTYP 5 reads section "ML_ATT05"; without entries the rod is class 6.8, 0.02 m
    ''' diameter, type 2, 0.3 m long. coefadh is set to 1 regardless of configuration.
    ''' </summary>
    Public Sub TIG_Data_Def(ByRef TIG As t_PiedTige, ByRef attTYP As e_JType)
        Dim cle As String = "ML_ATT" & VB6.Format(attTYP, "00")
        With TIG
            .cls = COMMUN.GcfgSng(cle, "TIG.CLS", 6.8!)
            .dia = COMMUN.GcfgSng(cle, "TIG.DIA", 0.02!)
            .typ = COMMUN.GcfgSng(cle, "TIG.TYP", 2.0!)
            .coefadh = 1.0!
            .h = COMMUN.GcfgSng(cle, "TIG.H", 0.3!)
            .FlexionMode = COMMUN.GcfgSng(cle, "TIG.FLEXION_MODE", 0.0!)
            .Plaquette_e = COMMUN.GcfgSng(cle, "TIG.PLQTT_E", 0.01!)
            .Plaquette_b_ini = COMMUN.GcfgSng(cle, "TIG.PLQTT_B", 0.05!)
            .SensCrosses = COMMUN.GcfgSng(cle, "TIG.CROSSE_SENS", 1.0!)
            .PRE_NoShear = False
        End With
    End Sub

    ''' <summary>
    ''' Only the rectangular tube and the two round-tube joint types get a built-in section family
    ''' and reference. Other types keep "" and 0 unless the configuration provides "POT.GAM" and
    ''' "POT.REF".
    ''' </summary>
    Public Sub POT_Data_Def(ByRef POT As t_PiedPoteau, ByRef attTYP As e_JType)
        Dim secdef As String = ""
        Dim cle As String = "ML_ATT" & VB6.Format(attTYP, "00")
        Dim REF As Single
        Select Case attTYP
            Case e_JType.Base_RectTube
                secdef = "TRECF"
                REF = 2005.0
            Case e_JType.Pied_TubeCirc_PLA, e_JType.Pied_TubeCirc_BRD
                secdef = "TRONF"
                REF = 2194.0
        End Select
        secdef = COMMUN.GCfgStr(cle, "POT.GAM", secdef)
        REF = COMMUN.GcfgSng(cle, "POT.REF", REF)
        With POT
            METAL.profcar_metre(secdef, REF, .sec.nuprf, .sec.car, .sec.pro)
            .numat = COMMUN.NuMaterio(COMMUN.GCfgStr(cle, "POT.MAT", COMMUN.NomMateriau(COMMUN.nuMatAcier)))
            ' A material number of 0 falls back to steel.
            If .numat = 0 Then .numat = COMMUN.nuMatAcier
            .nurev = 0
            .tourne = False
            .tx = 0.0!
        End With
    End Sub

    ''' <summary>
    ''' Defaults to an HEA 100 section; the length is fixed at 0.1 rather than read from
    ''' configuration.
    ''' </summary>
    Public Sub BCH_Data_Def(ByRef BCH As t_PiedBeche, ByRef attTYP As e_JType)
        Dim nomsec As String
        Dim refsec As Single
        Dim cle As String = "ML_ATT" & VB6.Format(attTYP, "00")
        nomsec = COMMUN.GCfgStr(cle, "BCH.SEC.GAM", "HEA")
        refsec = COMMUN.GcfgSng(cle, "BCH.SEC.REF", 100.0!)
        ' Load Secidth, Secdepth, ShearY, Sx, Ix, Zx, Isy, Iz, Zz, Area
        METAL.profcar_metre(nomsec, refsec, BCH.sec.nuprf, BCH.sec.car, BCH.sec.pro)
        BCH.lng = 0.1
        BCH.numat = COMMUN.NuMaterio(COMMUN.GCfgStr(cle, "BCH.MAT", COMMUN.NomMateriau(COMMUN.nuMatAcier)))
        If BCH.numat = 0 Then BCH.numat = COMMUN.nuMatAcier
        BCH.tourne = False
    End Sub

    Public Sub BET_Data_Def(ByRef BET As t_PiedBeton, ByRef attTYP As e_JType)
        Dim cle As String = "ML_ATT" & VB6.Format(attTYP, "00")
        With BET
            .numat = COMMUN.NuMaterio(COMMUN.GCfgStr(cle, "BET.NOM", "B20"))            ' materiau Beton
            ' A zero material number here falls back to the foundation material, not to steel.
            If .numat = 0 Then .numat = COMMUN.nuMatFondation
        End With
    End Sub

    Public Sub BET_affi_val(ByRef f As Object, ByRef BET As mdl_pieds.t_PiedBeton)
        COMMUN.CmbMat_InitTyp(f.cmbSML_mat, BET.numat, COMMUN.e_MaterialType.concrete)
    End Sub

    Public Sub BET_lire_val(ByRef f As Object, ByRef BET As mdl_pieds.t_PiedBeton, ByVal attTYP As e_JType)
        BET.numat = COMMUN.CmbMat_numat(f.cmbSML_mat)
    End Sub

    ''' <summary>
    ''' Shows the rod in the controls TIG_FormLoad filled: the class and diameter items follow the
    ''' TIGCLAS and tigbou tables, one item each. A tool form (outil) has no crosses or plaquette
    ''' controls.
    ''' </summary>
    Public Sub TIG_affi_val(ByRef f As Object, ByRef TIG As t_PiedTige, Optional ByVal outil As Boolean = False)
        Dim n As Short
        f.cmbTIG_CLS.SelectedIndex = -1
        For n = 1 To nTigClas
            ' The match uses exact Single equality, so a class that differs from a table value
            ' even slightly leaves no selection.
            If TIGCLAS(n).ClasBou = TIG.cls Then f.cmbTIG_CLS.SelectedIndex = n - 1 : Exit For
        Next n
        ' The index is set once: a form may follow the list with a spinner that cannot show -1.
        Dim k As Short = -1
        For n = 1 To ntigdia
            ' The diameter is rounded to whole millimetres before comparing; for example 0.0199 m
            ' gives 20 and matches a 20 mm entry.
            If tigbou(n).diabou = CInt(TIG.dia * 1000) Then k = n - 1 : Exit For
        Next n
        f.cmbTIG_DIA.SelectedIndex = k
        ' typ 1 to 4 maps to index 0 to 3.
        f.cmbTIG_TYP.SelectedIndex = TIG.typ - 1
        ' Any coefficient other than exactly 1.5 shows as the first item, 1.
        f.cmbTIG_ADHERENCE.SelectedIndex = IIf(TIG.coefadh = 1.5!, 1, 0)
        f.txtTIG_H.Text = RTF_module.valDIM(TIG.h, False, False)
        ' A negative mode shows at the same index as its absolute value; reading back then stores
        ' the positive value, so -2 becomes 2.
        f.cmbTIG_ModeFlexion.SelectedIndex = Math.Abs(TIG.FlexionMode)
        If outil = False Then
            COMMUN.Cmb_ListIndex_ItemData(f.cmb_SensCrosses, TIG.SensCrosses, -2)
            ' The thickness is passed through its displayed text and parsed back before the list
            ' is rebuilt, so the list sees the rounded value.
            METAL.IniLstEp(f.cmb_EpPlaquette, DBLval(RTF_module.valDIM(TIG.Plaquette_e, False, False)), 0, 0, False, True)
            f.txtPLAQUETTE_b.Text = RTF_module.valDIM(TIG.Plaquette_b_ini, False, False)
        End If
    End Sub

    ''' <summary>
    ''' Reads back what TIG_affi_val shows. A list with no selection keeps the value it had.
    ''' </summary>
    Public Sub TIG_lire_val(ByRef f As Object, ByRef TIG As t_PiedTige, ByVal attTYP As e_JType, Optional ByVal outil As Boolean = False)
        Dim n As Short
        n = f.cmbTIG_CLS.SelectedIndex
        ' Index n maps to table entry n+1; -1 or an index past the count leaves the class
        ' unchanged.
        If n >= 0 And n < nTigClas Then TIG.cls = TIGCLAS(n + 1).ClasBou
        n = f.cmbTIG_DIA.SelectedIndex
        If n >= 0 And n < ntigdia Then TIG.dia = tigbou(n + 1).diabou / 1000.0#
        If f.cmbTIG_TYP.SelectedIndex >= 0 Then TIG.typ = f.cmbTIG_TYP.SelectedIndex + 1
        ' Unlike the other lists, no selection does not keep the old value: it gives 1.0.
        TIG.coefadh = IIf(f.cmbTIG_ADHERENCE.SelectedIndex = 1, 1.5!, 1.0!)
        ' The height is always overwritten from the text box.
        TIG.h = RTF_module.Get_DIM(CStr(f.txtTIG_H.Text), False, False)
        If f.cmbTIG_ModeFlexion.SelectedIndex >= 0 Then TIG.FlexionMode = f.cmbTIG_ModeFlexion.SelectedIndex
        If outil = False Then
            TIG.SensCrosses = COMMUN.CMB_ItemData(f.cmb_SensCrosses)
            ' A negative thickness is stored as 0.
            TIG.Plaquette_e = Math2d.maxi(RTF_module.Get_DIM(CStr(f.cmb_EpPlaquette.Text), False, False), 0)
            TIG.Plaquette_b_ini = RTF_module.Get_DIM(CStr(f.txtPLAQUETTE_b.Text), False, False)
        End If
    End Sub

    ''' <summary>
    ''' Shows the shear key; its section goes through BCH_sec_tmp, which the section commands of
    ''' BCH_xcmd step through.
    ''' </summary>
    Public Sub BCH_affi_val(ByRef f As Object, ByRef BCH As t_PiedBeche)
        ' BCH_affi_sec shows the section from BCH_sec_tmp, so this copy must come first.
        BCH_sec_tmp = BCH.sec
        BCH_affi_sec(f)
        f.txtBCH_lng.Text = RTF_module.valDIM(BCH.lng, False, False)
        COMMUN.CmbMat_InitTyp(f.cmbBCH_MAT, BCH.numat, COMMUN.e_MaterialType.steel)
        f.chk_BCH_tourner.CheckState = IIf(BCH.tourne, System.Windows.Forms.CheckState.Checked, System.Windows.Forms.CheckState.Unchecked)
    End Sub

    Public Sub BCH_lire_val(ByRef f As Object, ByRef BCH As t_PiedBeche, ByVal attTYP As e_JType)
        BCH.sec = BCH_sec_tmp
        BCH.lng = RTF_module.Get_DIM(CStr(f.txtBCH_lng.Text), False, False)
        BCH.numat = COMMUN.CmbMat_numat(f.cmbBCH_MAT)
        BCH.tourne = (f.chk_BCH_tourner.CheckState = System.Windows.Forms.CheckState.Checked)
    End Sub
    Public Sub BET_save(ByRef nusav As Short, ByRef BET As t_PiedBeton)
        COMMUN.PrintLine(nusav, "  BET.MAT " & COMMUN.NomMateriau(BET.numat))
    End Sub

    ''' <summary>
    ''' Lines starting with an apostrophe carry derived values (stresses, hole diameter, area, LgD,
    ''' tx). TIG_Load has no case for these keywords, so they are never read back into the rod.
    ''' </summary>
    Public Sub TIG_save(ByRef nusav As Short, ByRef TIG As t_PiedTige)
        COMMUN.PrintLine(nusav, "  TIG.CLS " & COMMUN.ChgComma(CType(TIG.cls, String)))
        COMMUN.PrintLine(nusav, "  'TIG.CLS.SIG " & COMMUN.ChgComma(CType(TIG.cls_nfo.sig, String)))
        COMMUN.PrintLine(nusav, "  'TIG.CLS.FY " & COMMUN.ChgComma(CType(TIG.cls_nfo.fyb, String)))
        COMMUN.PrintLine(nusav, "  'TIG.CLS.FU " & COMMUN.ChgComma(CType(TIG.cls_nfo.fub, String)))
        COMMUN.PrintLine(nusav, "  TIG.DIA " & COMMUN.ChgComma(CType(TIG.dia, String)))
        COMMUN.PrintLine(nusav, "  'TIG.DIA.DTR " & COMMUN.ChgComma(CType(TIG.dia_nfo.DiaTrou, String)))
        COMMUN.PrintLine(nusav, "  'TIG.DIA.SX  " & COMMUN.ChgComma(CType(TIG.dia_nfo.surf, String)))
        COMMUN.PrintLine(nusav, "  TIG.TYP " & CStr(TIG.typ))
        COMMUN.PrintLine(nusav, "  TIG.ADH " & COMMUN.ChgComma(CType(TIG.coefadh, String)))
        COMMUN.PrintLine(nusav, "  TIG.H ", COMMUN.ChgComma(CType(TIG.h, String)))
        COMMUN.PrintLine(nusav, "  'TIG.LNGD ", COMMUN.ChgComma(CType(TIG.LgD, String)))
        COMMUN.PrintLine(nusav, "  TIG.FLEX_MODE " & CStr(TIG.FlexionMode))
        'ajout version 1400
        COMMUN.PrintLine(nusav, "  'TIG.TX " & COMMUN.ChgComma(TIG.tx))
        COMMUN.PrintLine(nusav, "  TIG.PLQTT_E   " & CStr(TIG.Plaquette_e))
        COMMUN.PrintLine(nusav, "  TIG.PLQTT_B   " & CStr(TIG.Plaquette_b_ini))
        '
        COMMUN.PrintLine(nusav, "  TIG.CRS.SENS " & CStr(TIG.SensCrosses))
        ' PRE_NoShear
        COMMUN.PrintLine(nusav, "  TIG.PRE_NOSHEAR " & CStr(CInt(TIG.PRE_NoShear)))


    End Sub

    Public Sub POT_Save(ByRef nusav As Short, ByRef POT As t_PiedPoteau)
        COMMUN.PrintLine(nusav, "  MAT " & COMMUN.NomMateriau(POT.numat))
        METAL.SaveSec(nusav, "SEC", POT.sec)
        ' The coating line is written only when a coating is set; a zero nurev writes nothing.
        If POT.nurev > 0 Then COMMUN.PrintLine(nusav, "  REV     " & METAL.rev(POT.nurev).nom)
        ' CShort(True) is -1.
        COMMUN.PrintLine(nusav, "  TOURN  " & CStr(CShort(POT.tourne)))
        COMMUN.PrintLine(nusav, "  'POT.TX " & COMMUN.ChgComma(POT.tx))
    End Sub

    Public Sub BCH_save(ByRef nusav As Short, ByRef BCH As t_PiedBeche)
        METAL.SaveSec(nusav, "BCH.SEC", BCH.sec)
        COMMUN.PrintLine(nusav, "  BCH.LNG   " & COMMUN.ChgComma(CType(BCH.lng, String)))
        COMMUN.PrintLine(nusav, "  BCH.MAT   " & COMMUN.NomMateriau(BCH.numat))
        COMMUN.PrintLine(nusav, "  TOURN     " & CStr(CShort(BCH.tourne)))
        ' Each tx value is written only when positive, and only as an apostrophe line.
        If BCH.tx1A > 0 Then COMMUN.PrintLine(nusav, "  'BCH.TX1A " & COMMUN.ChgComma(CType(BCH.tx1A, String)))
        If BCH.tx2A > 0 Then COMMUN.PrintLine(nusav, "  'BCH.TX2A " & COMMUN.ChgComma(CType(BCH.tx2A, String)))
        If BCH.tx1B > 0 Then COMMUN.PrintLine(nusav, "  'BCH.TX1B " & COMMUN.ChgComma(CType(BCH.tx1B, String)))
        If BCH.tx2B > 0 Then COMMUN.PrintLine(nusav, "  'BCH.TX2B " & COMMUN.ChgComma(CType(BCH.tx2B, String)))
    End Sub

    ''' <summary>
    ''' The keyword in field 1 is upper-cased, so case does not matter; the value is in field 2. A
    ''' keyword with no case leaves the rod unchanged.
    ''' </summary>
    Public Sub TIG_Load(ByRef tige As t_PiedTige)
        Dim nume As String
        nume = VB.UCase(COMMUN.xac(1))
        Select Case nume
            Case "CLS"
                tige.cls = COMMUN.xas(2)

            Case "DIA"
                tige.dia = COMMUN.xas(2)

            Case "TYP"
                tige.typ = COMMUN.xai(2)


            Case "ADH"
                tige.coefadh = COMMUN.xas(2)

            Case "H"
                tige.h = COMMUN.xas(2)

            Case "FLEX_MODE"
                tige.FlexionMode = COMMUN.xai(2)


                ' ajout version 1400
            Case "PLQTT_E"
                tige.Plaquette_e = COMMUN.xas(2)
            Case "PLQTT_B"
                tige.Plaquette_b_ini = COMMUN.xas(2)


            Case "CRS.SENS"
                tige.SensCrosses = COMMUN.xai(2)

            Case "PRE_NOSHEAR"
                ' Any non-zero value, including the -1 that TIG_save writes, sets the flag.
                tige.PRE_NoShear = (COMMUN.xai(2) <> 0)
        End Select
    End Sub

    Public Sub BET_Load(ByRef BET As t_PiedBeton)
        Select Case VB.UCase(COMMUN.xac(1))
            ' Unlike BET_Data_Def, there is no fallback here when the material name is not
            ' recognised.
            Case "MAT" : BET.numat = COMMUN.NuMaterio(COMMUN.xac(2), False)
        End Select
    End Sub

    ''' <summary>
    ''' Prints the values already held in BET; the formulas after the names are label text only and
    ''' compute nothing. For fc28 = 25 MPa, the ftj label reads 0.6+0.06*25, so it agrees with the
    ''' printed value only if BET.ftj is 2.1.
    ''' </summary>
    Public Sub BET_Ed(ByRef BET As t_PiedBeton, Optional ByRef rtf As GrRtfDocumentEngine = Nothing)

        Call RTF_module.rtfPtitre(rtf, "#-897# " & COMMUN.NomMateriau(BET.numat))
        '
        '
        'Ligne du tableau Rtf
        Call RTF_module.RTFTab_LineStart(rtf, "", True, False, 6.0!, 2.0!, "-320", 4.0!)
        '
        Call RTF_module.RTFTab_LinePRSba(rtf, "fc28", BET.fc28, "", 0)

        Call RTF_module.RTFTab_LinePRSba(rtf, "ftj", BET.ftj, "=0.6MPa+0.06*" & RTF_module.valPRSba(BET.fc28) _
                                  & RTF_module.Unit_PRSba(), 0)

        ' The name is RTF markup that renders sigma with the subscript bc.
        Call RTF_module.RTFTab_LinePRSba(rtf, "\symbol s\sub bc \nosupersub ", BET.fc, "=0.85*fc28/" & GAMMAB, 0)


        ' Closes the table opened by RTFTab_LineStart; without it the following report text would
        ' land inside the table.
        Call RTF_module.RTFtab_end(rtf, False)

    End Sub

End Module
