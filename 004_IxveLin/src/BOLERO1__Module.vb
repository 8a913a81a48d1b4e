' Sets up and resets the program's global joint-calculation state and hands work to the per-joint
' modules BL01 to BL17. init_données_prog reads the configuration and template files only while
' the private Short kl is still 0, then sets it to -1, so later calls only run its reset part. The
' Lire__ routines copy fields from the shared xai, xad and xac arrays into the load and joint
' tables, keeping indices 1 to 80. loadDATA picks a module loader from the file extension. PrnAss
' sets the RTF page layout, then calls the printing routine for the current ATT_typ.
Option Strict Off
Option Explicit On

Imports RTFENGINECOMLib
Imports IxveLin.COMMUN
Imports IxveLin.METAL

Partial Module BOLERO1

    ''' <summary>
    ''' ToutInit only controls the allocation of ATT_info; the configuration block below is guarded
    ''' by kl, so it runs on the first call whatever the arguments. Passing ToutInit_SaufCmb = True
    ''' skips the final ini_nuficcmb call and leaves its state as it was.
    ''' </summary>
    Public Sub init_données_prog(Optional ByRef ToutInit As Boolean = True, Optional ByRef ToutInit_SaufCmb As Boolean = False)  'v2000.0.4516

        Dim ii As Short
        Dim Keyfic As String
        Dim FN, SCPLIB As String
        Dim FICTPL() As String
        Dim WTrait As GRAPH.t_trait
        Dim jumax As Short, ju As Short
        Dim jt As COMMUN.e_JType

        Dim TPL_STD_TypeSource As Short
        Dim prf As METAL.Tprof
        Dim ren As TRen
        Dim tpla As Tpla

        prf = New METAL.Tprof
        ren = New TRen
        tpla = New Tpla

        SCPLIB = ""
        DimZoomMini = 0.01
        If ToutInit Then
            ' ATT_info must have an upper bound of at least 40. Each joint record gets its bars
            ' and force tables here (t_ATT_InfoEff leaves them unallocated until New).
            For ii = 1 To 40  'VDIS    'ecran graphique
                ATT_info(ii) = New t_ATT_InfoEff(0)
                Mat_raz(ATT_info(ii).eff, 0)
                Mat_raz(ATT_info(ii).eff0, 0)
            Next ii
        End If

        uLong_Renamed = 0.001
        NbPosG = 0
        NbPosD = 0
        nbAtt = 1


        ' These two reads run on every call, whether or not ToutInit is set.
        Call LireFicBou("ORDINAIR", False)
        Call LireFicTrusq()

        OuvreOnglet = -1

        ' wzz is reset over 1 to 80, the same range the load-case tables use below.
        For ii = 1 To 80
            wzz(ii) = 1
        Next ii

        ATT_nugrp = 0
        TitreStructure = ""
        TitreAttache = ""

        ' FICTPL is sized 0 to 30 so the jt loop can index it up to 30; slots not assigned below
        ' stay Nothing.
        ReDim FICTPL(30)
        ' kl is a Short tested as a Boolean: Not 0 is -1 (True) and Not -1 is 0 (False). It is set
        ' to -1 near the end of this block, so once set, later calls skip straight to the reset
        ' part.
        If Not kl Then

            ico_Gcfg()

            GCfgLstBln("ML_ATT", "ED.EFF_MAX.COL", "-1 -1 -1 -1", _
                EffMax_nuMAX, EffMax_NomMax, EffMax_LibCmb, EffMax_nuATT, False, False, False)

            ' After each DecompCfgStr call the fields are read back by position from xai, xad and
            ' xac, in the order of the default string: for "MOUSE" "0 1", DS1_Screen takes field 1
            ' and DS3_Screen field 2.
            DecompCfgStr("MOUSE", "0 1", False, "")
            DS1_Screen = xai(1)
            DS3_Screen = xai(2)

            GCfgTab(Prog, "AFF.ATP_TAB", ATP_AffTAB, ATP_AffTAB_Nom)
            If ATP_AffTAB Then Call ATP_AffTAB_Charger()
            Call PtqAtt_LoadCfg()
            AttAff = True
            UseWinFont = GCfgInt(Prog, "USE.FONT.WINDOWS", -1) 'v2000.0.4317
            ' SCPLIB stays empty unless the Windows fonts folder holds cour.ttf; it is only the
            ' fallback for the nota font name below.
            If FichierExiste(System_Renamed.GetWindowsDir() & "\fonts\cour.ttf", False) Then
                SCPLIB = "Courier New"
            End If


            DecompCfgStr("AFF.NOTAS.FONT.VALUES", "10", False, "")
            ' The default "10" carries only the size; bold, italic and underline come from fields
            ' 2 to 4.
            Nota_Font.size = xai(1)
            Nota_Font.bold = xai(2)
            Nota_Font.italic = xai(3)
            Nota_Font.Underline = xai(4)
            Nota_Font.Name = GCfgStr(Prog, "AFF.NOTAS.FONT.NAME", SCPLIB, False)
            Call Cotation_LoadCfg()

            ' Each joint module loads its settings here; where a BLxx_Data_Def exists it is called
            ' before the matching Load_Cfg.
            BL01_module.BL01_Load_Cfg()
            BL02_module_PIEDS.BL02_Load_Cfg()
            BL03_module_ArtPou_corn.BL03_Data_Def()
            BL03_module_ArtPou_corn.BL03_Load_Cfg()
            BL04_module_AttCORN_Gousset.BL04_Data_Def()
            BL04_module_AttCORN_Gousset.BL04_Load_Cfg()
            BL05_module.BL05_Data_Def()
            BL05_module.BL05_Load_Cfg()

            BL06_module_Eclissage.BL06_Data_Def()
            BL06_module_Eclissage.BL06_Load_Cfg()
            BL07_Module_EncPouPou.BL07_Data_Def()
            BL07_Module_EncPouPou.BL07_Load_Cfg()


            BL08_Module_EncPotPou.BL08_Data_def()
            BL08_Module_EncPotPou.BL08_Load_Cfg()


            BL09_Module_AttTUBE_Brides.BL09_Data_Def()
            BL09_Module_AttTUBE_Brides.BL09_Load_Cfg()

            BL10_Module_AttTUBE_Gousset.BL10_Data_Def()
            BL10_Module_AttTUBE_Gousset.BL10_Load_Cfg()


            BL11_Module_AttTUBE_Soudés.BL11_Data_def()
            BL11_Module_AttTUBE_Soudés.BL11_Load_Cfg()

            BL12_PiedRect.BL12_Data_Def()
            BL12_PiedRect.BL12_Load_Cfg()

            BL13_PiedCirc_PLA.BL13_Data_Def()
            BL13_PiedCirc_PLA.BL13_Load_Cfg()


            BL14_PiedCirc_BRD.BL14_Data_Def()
            BL14_PiedCirc_BRD.BL14_Load_Cfg()


            BL15_PlaqBou_NyMxMz.BL15_Data_Def()
            BL15_PlaqBou_NyMxMz.BL15_Load_Cfg()

            BL16_GrpBou_Cis.BL16_Data_Def()
            BL16_GrpBou_Cis.BL16_Load_Cfg()


            BL17_Module.BL17_Data_Def()
            BL17_Module.BL17_Load_Cfg()

            'init param graphique
            '---------------------------------------
            '         'Attache:
            With WTrait
                ' WTrait is the default handed to LoadTrait: black, width 1 for the BAR, TXT and
                ' SEC keys, then blue, width 2 for PLA.
                .DrawColor = ColorTranslator.ToOle(Color.Black) 'Noir
                .DrawWidth = 1
            End With
            LoadTrait("TRAIT_BAR", BarTrait, WTrait)
            LoadTrait("TRAIT_TXT", TxtTrait, WTrait)
            LoadTrait("TRAIT_SEC", SecTrait, WTrait)
            With WTrait
                .DrawColor = ColorTranslator.ToOle(Color.Blue)
                .DrawWidth = 2
            End With
            LoadTrait("TRAIT_PLA", PlaTrait, WTrait)

            'fichiers 
            FICTPL(1) = "Encastrements de poutres.BL_TPL01"      ' BL01_FON"    'fond de plan eclissage
            ' FICTPL is indexed by joint type number; 23 shares the splice template of 6, and
            ' types with no entry get no file name.
            FICTPL(2) = "Pieds de poteaux.BL_TPL02"    '"pieds de poteaux.BL_TPL02"
            FICTPL(3) = "Articulations de poutres.BL_TPL03"      '"Articulations de poutres.BL_TPL03"
            FICTPL(6) = "Eclissages.BL_TPL06"   '" BL06_Eclissage.BL_TPL06"     'fond de plan eclissage
            FICTPL(23) = "Eclissages.BL_TPL06"   '" BL06_Eclissage.BL_TPL06"    'fond de plan eclissage
            FICTPL(7) = "Encastrements de poutres.BL_TPL07"    '"BL07_Encastrements de poutres.BL_TPL07"    'fond de plan eclissage
            FICTPL(9) = "Attaches de tubes en traction par brides.BL_TPL09"    '"BL09_Attaches de tubes en traction par brides.BL_TPL09"
            FICTPL(11) = "Tubes par soudures.BL_TPL11"   '"BL11_Tubes par soudures.BL_TPL11"
            FICTPL(13) = "default.BL_TPL13"

            ' jt runs from e_JType.enc up to 30, the upper bound of FICTPL.
            For jt = e_JType.enc To 30    'toutes les attaches 

                ' & "" turns an unset slot into "": under Mono a Nothing string cannot reach the INI call.
                FN = FICTPL(jt) & ""

                ' A name is looked for in dSTANDARD first, then in dprg; if found in neither it is
                ' cleared, which selects source type 1 below.
                If FN > "" Then
                    If FichierExiste(dSTANDARD & FN, False) Then
                        'fichier format standard
                        FN = dSTANDARD & FN
                    Else
                        If FichierExiste(dprg & FN, False) Then
                            FN = dprg & FN
                        Else
                            'fichier format ancien
                            FN = ""
                        End If
                    End If
                End If

                'descripteur ZP_v5_BASE_aff.TPL 

                Keyfic = "BL" & jt & "_"
                ' Source type 1 when no template file was found, 2 otherwise; Keyfic is for
                ' example "BL6_" when jt = 6.
                TPL_STD_TypeSource = IIf(FN = "", 1, 2)
                Call TPL_STD_LoadCfg(TPL_STD_TypeSource, 3, Keyfic)
                Call TPL_LoadName(FN, "", Keyfic)

                ' Aff_Tpl and TPL_FileName are read right after the two loads for this jt and
                ' copied into row jt, indices 0 and 1, of BL_Tpl and BL_TPL_FileName.
                For ju = 0 To 1
                    BL_Tpl(jt, ju) = Aff_Tpl(ju)                     'v2000.0.4826
                    BL_TPL_FileName(jt, ju) = TPL_FileName(ju)       'v2000.0.4826
                Next ju

            Next jt

            With WTrait
                .DrawColor = ColorTranslator.ToOle(Color.Blue)
                .DrawWidth = 1
            End With
            IniTitreTypSec()
            BL1_AffNzz = 0
            ' Replaced a few lines below by the NEIGE key, whose default is the same 1.66.
            NeigeCoefExtrem = 1.66

            Call IniDon_Pied()

            sigmae = 24         '        'f_yraid:limite élastique de l'enrobage bton

            ' With the default "0.30  24 21000", nuf becomes 0.30 from the text of field 1 and
            ' sigmae 24 from field 2.
            DecompCfgStr("ACIER", "0.30  24 21000", False, "")
            nuf = valtxt(xac(1))
            sigmae = xad(2)
            ' A value above 100 is divided by 10, so 240 and 24 both end up as 24.
            If sigmae > 100 Then sigmae = sigmae / 10

            Call Ini_FicPlats()
            Call Load_T1T2MIN()
            METAL.Get_FicCvPrf_Names()
            lectprof("")

            LireFicTigeAncr(dprg & "TIGEANCR.BLX")


            ficlia = ""

            DecompCfgStr("FIC.BOU", "HR 10.9", False, "")   'v200c27
            ficbou = xac(1)
            ' Falls back to "HR" when the name is empty or when Dir finds no file named ficbou &
            ' ".BLB"; with no folder prefixed, Dir searches relative to the current directory.
            If ficbou = "" Then
                ficbou = "HR"
            Else
                If Dir(ficbou & ".BLB") = "" Then ficbou = "HR"
            End If

            BL1_FicBou_Defaut = ficbou  'v2000.0.4705
            BL1_ClsBou_Defaut = xad(2)
            ' A class read as 0 becomes 10.9.
            If BL1_ClsBou_Defaut = 0 Then BL1_ClsBou_Defaut = 10.9

            DecompCfgStr("DEF.NORME", "1 0 0", False, "")
            Classe = xai(1)
            ' Any value other than 1 is stored as 0, so Classe is always 0 or 1.
            If Classe <> 1 Then Classe = 0
            atmosX = xai(2)
            NoArt91N = xai(3)  'v2000.0.4827

            ENCAS_BouOrdi_Verif = GCfgInt(Prog, "ENCAS_BOU_ORDI", -1)
            ENCAS_ModeCalcul_EffCis_AmePot = GCfgInt(Prog, "ENCAS_MODE_EFFCIS_AMEPOT", 0)   'v200c11

            DecompCfgStr("CTICM97", "-1 1.1 -1", False, "")
            CTICM97 = xai(1)

            gammaM0_cis_poteau = xad(2)   'v200c10
            ' A zero field falls back to 1.1, the same as the default string.
            If gammaM0_cis_poteau = 0 Then gammaM0_cis_poteau = 1.1

            ' IIf evaluates both branches, so xai(3) is read even when -1 is the value kept.
            EncHaut_1erBOU = IIf(xi > 2, xai(3), -1)    'v200c4

            DecompCfgStr("OPT.CALCUL", "0 0", False, "")
            ecretage = xai(1)
            A01_NoCisAmePot_2Pou = xai(2)

            DecompCfgStr("NEIGE", "1.66", False, "")
            NeigeCoefExtrem = xad(1)

            DecompCfgStr("OPT.GRA.CAR", ".7 3", False, "")
            taille = xad(1)
            interl = xad(2)

            ' Non-positive text size or line spacing fall back to 0.7 and 3.
            If taille <= 0 Then 'v2000.0.4706
                taille = 0.7
            End If       'v2000.0.4706
            If interl <= 0 Then 'v2000.0.4706
                interl = 3
            End If       'v2000.0.4706
            GcfgUTI()

            ' Fields 1, 2 and 3 of ENVIRON go to No_Msg_Definition_Minimale, OpenData_OnMnuNew and
            ' BL_Lock_ValPTQ.
            DecompCfgStr("ENVIRON", "0 -1 -1", False, "")
            No_Msg_Definition_Minimale = xai(1)

            OpenData_OnMnuNew = xai(2)

            BL_Lock_ValPTQ = xai(3)

            MnuDer_FicAFF = GCfgInt(Prog, "ENVIRON.MNUDER.BLG", 0)
            MnuDer_FicBLF = GCfgInt(Prog, "ENVIRON.MNUDER.BLF", -1)
            MnuDer_FicUTI = GCfgInt(Prog, "ENVIRON.MNUDER.UTI", -1)

            DecompCfgStr("CALCULER_FIC_DER", "-1", False, "")
            CalculerFicDer = xai(1)

            DecompCfgStr("OpenData_OnFileByCmdLine", "-1", False, "")   'v2000.0.4530
            OpenData_OnFileByCmdLine = xai(1)   'v2000.0.4530

            DecompCfgStr("Open01by07", "", False, "")   'v2000.0.4525
            Open01by07 = xai(1) 'v2000.0.4525

            DefaultCalledSimulation = GCfgInt(Prog, "DEFAUT_SETTINGS", 0)

            kl = -1 'v2000.0.4689
            BL1_elev = -1 'v2000.0.4689

            NoZoomAuto = False

            CmbAuto_Gcfg_LstFic()
            CmbAuto_Charger()

            LireCoefROCK(dprg & "SYSTEM.BLX")

            ' Each call reads key "DEFAUT_" plus the given name with its own default string.
            loadDefautEncas(DefautEncas_FAITAGE, "FAITAGE", "-1 12 15")
            loadDefautEncas(DefautEncas_ARBA_POT, "ARBA_POT", "0 20 20")
            loadDefautEncas(DefautEncas_POU_POT, "POU_POT", "0 20 20")
            loadDefautEncas(DefautEncas_POU_POU, "POU_POU", "-1 12 15")
            loadDefautEncas(DefautEncas_POT_POU, "POT_POU", "0 12 10")

        End If       'defaut
        '_______________________________________________________


        assUTI = "" 'v2000.0.1408
        ' Runs on every call: the member sets poto, trag and trad each get the fresh prf, their
        ' text and reference cleared, and the material nuMatAcier; the trag and trad sets also get
        ' ren, tpla and zero angle and offset.
        Etude = ""      'v2000.0.2106
        poto = prf
        pgam = ""
        pref = 0
        poto_numat = nuMatAcier          'v2000.0.2610
        trag = prf
        tggam = ""
        tgref = 0
        Reng = ren
        plg = tpla
        angg = 0
        dyG = 0
        tg_numat = nuMatAcier            'v2000.0.2610
        trad = prf
        tdgam = ""
        tdref = 0
        Rend = ren
        Pld = tpla
        angD = 0
        dyd = 0
        td_numat = nuMatAcier            'v2000.0.2610
        ENC_RaidAme_Type = 0

        ' File names and the per-member counters are cleared before the load cases.
        fic = ""
        ficref = ""
        gpoto = 0
        gacro = 0
        gtrad = 0
        gtrag = 0
        bpoto = 0
        bacro = 0
        btrad = 0
        btrag = 0
        Noe = 0


        '- efforts
        For ii = 1 To 80
            ' Every load case 1 to 80 is emptied and typed RDM; nbcas goes back to 0 so
            ' Lire__gen_cha can raise it again.
            tcas(ii) = ""
            ncas(ii) = ""
            For jumax = 1 To 3
                effg(ii, jumax) = 0
                effd(ii, jumax) = 0
            Next jumax
            nat(ii) = e_CaseType.RDM
        Next ii
        nbcas = 0

        ' With ATT_typ = Aucun, PrnAss prints nothing until a joint type is set again.
        ATT_typ = e_JType.Aucun

        ' Only the BL01 to BL03 modules are reset here.
        BL01_module.BL01_raz()
        BL02_module_PIEDS.BL02_raz()
        BL03_module_ArtPou_corn.BL03_raz()

        Call maincaption("")

        If Not ToutInit_SaufCmb Then
            ini_nuficcmb()
        End If
        sys(20) = 0
        '_______________________________________________
        Exit Sub

    End Sub

    ''' <summary>
    ''' Splits a group code into hundreds G, tens nu and units nve. For example 123 gives "poteau 3
    ''' niv 2" (Str puts a space before a positive number), 496 gives "acrotère 6", and 412, or any
    ''' G outside 1, 2, 3 and 5, gives "traverse 412" with the whole code.
    ''' </summary>
    Public Function LABELT(ByRef ngr As Short) As String

        Dim nve As Short, nu As Short
        Dim G As Short 'type
        Dim l As String

        ' Int floors the Double quotient, so 199 / 100 = 1.99 gives 1.
        G = Int(ngr / 100)
        nve = ngr Mod 10
        nu = Int((ngr Mod 100) / 10)
        Select Case G
            Case 1
                l = "poteau" & Str(nve)
                ' The level suffix is added only for G = 1 and G = 5, and only when the tens digit
                ' is not zero.
                If nu > 0 Then l = l & " niv" & Str(nu)
            Case 2
                l = "arba G nef" & Str(nve)
            Case 3
                l = "arba D nef" & Str(nve)
            Case 5
                l = "plancher nef" & Str(nve)
                If nu > 0 Then l = l & " niv" & Str(nu)
            Case Else
                If G = 4 And nu = 9 Then
                    l = "acrotère" & Str(nve)
                Else
                    l = "traverse" & Str(ngr)
                End If
        End Select

        LABELT = l

    End Function

    ''' <summary>
    ''' Stores one force record into row ntr of eff: ntr from field 2, the three components from
    ''' fields 3 to 5. An index outside 1 to 80 is ignored and eff stays as it was.
    ''' </summary>
    Public Sub Lire__eff(ByRef eff(,) As Double)

        Dim ntr As Short

        ntr = xai(2)
        If 0 < ntr And ntr <= 80 Then
            eff(ntr, 1) = xad(3)
            eff(ntr, 2) = xad(4)
            eff(ntr, 3) = xad(5)
        End If

    End Sub

    ''' <summary>
    ''' Fills load case ntr (field 2) with its name (field 3), text (field 4) and type (field 5),
    ''' where -1 means ELU. nbcas keeps the highest index seen, not a count: cases 1 and 5 alone
    ''' give nbcas = 5.
    ''' </summary>
    Public Sub Lire__gen_cha()

        Dim ntr As Short
        Dim x As String

        ntr = xai(2)

        If 0 < ntr And ntr <= 80 Then
            nbcas = maxi(nbcas, ntr)
            x = xac(3)
            remplace(x, "_", " ", 0)
            ' A single space left after remplace is stored as an empty string.
            If x = " " Then x = ""
            ncas(ntr) = x

            x = xac0(4)
            remplace(x, "_", " ", 0)
            If x = " " Then x = ""
            tcas(ntr) = x

            nat(ntr) = xai(5)
            If nat(ntr) = -1 Then nat(ntr) = e_CaseType.ELU
        End If

    End Sub

    ''' <summary>
    ''' Sets the node coordinates of joint 1 only: field 2 goes to noe_Y, field 3 to noe_X and field
    ''' 4 to noe_Z. A value beyond ±1000, such as 1500 or -2000, becomes 0, and each kept value is
    ''' narrowed to Single.
    ''' </summary>
    Public Sub Lire__gen_xy()
        Dim x As Single
        Dim i As Integer

        i = 1

        x = xad(2)
        If Math.Abs(x) > 1000 Then x = 0  'v105a
        ATT_info(i).noe_Y = x

        x = xad(3)
        If Math.Abs(x) > 1000 Then x = 0  'v105a
        ATT_info(i).noe_X = x

        x = xad(4)
        If Math.Abs(x) > 1000 Then x = 0  'v105a
        ATT_info(i).noe_Z = x
    End Sub

    ''' <summary>
    ''' Each loader receives the whole path f; the BLF15 to BLF17 loaders take it without the flags
    ''' passed to the others.
    ''' </summary>
    Public Sub loadDATA(ByRef f As String, Optional ByRef RelireTout As Boolean = False)
        ' The extension is compared in upper case, the old ones (.BL1 to .BL6, .BLF, .RCF) with
        ' the type they became. Any other extension does nothing.
        Select Case ExtractExtFile(f)

            Case "BL1", "BLF", "BLF01"
                BL01_module.BL01_Load(f, True)

            Case "BL2", "RCF", "BLF02"
                BL02_module_PIEDS.BL02_Load(f, True, False, False)

            Case "BL3", "BLF03"
                BL03_module_ArtPou_corn.BL03_Load(f, True, False, False)

            Case "BL4", "BLF04"
                BL04_module_AttCORN_Gousset.BL04_load(f, True, False, False)

            Case "BL5", "BLF05"
                BL05_module.BL05_Load(f, True, False)

            ' BLF23 uses the splice loader, matching the FICTPL entry that shares template 6.
            Case "BL6", "BLF06", "BLF23"
                BL06_module_Eclissage.BL06_load(f, True, False, False)

            Case "BLF07"
                BL07_Module_EncPouPou.BL07_Load(f, True, False, False)

            Case "BLF08"
                BL08_Module_EncPotPou.BL08_Load(f, True, False)

            Case "BLF09"
                BL09_Module_AttTUBE_Brides.BL09_Load(f, True, False, False)

            Case "BLF10"
                BL10_Module_AttTUBE_Gousset.BL10_Load(f, True, False, False)

            Case "BLF11"
                BL11_Module_AttTUBE_Soudés.BL11_Load(f, True, False, False)

            Case "BLF12"
                BL12_PiedRect.BL12_Load(f, True, False, False)

            Case "BLF13"
                BL13_PiedCirc_PLA.BL13_Load(f, True, False, False)


            Case "BLF14"
                BL14_PiedCirc_BRD.BL14_Load(f, True, False, False)

            Case "BLF15"
                BL15_PlaqBou_NyMxMz.BL15_Load(f)

            Case "BLF16"
                BL16_GrpBou_Cis.BL16_Load(f)
            Case "BLF17"
                BL17_Module.BL17_Load(f)

        End Select

    End Sub

    ''' <summary>
    ''' Reads key "DEFAUT_" &amp; NomDefaut, for example "DEFAUT_POU_POT" with default "0 20 20",
    ''' and stores integer fields 1 to 4 in bext, dia, ep and er, in that order.
    ''' </summary>
    Public Sub loadDefautEncas(ByRef defaut As TdefautEncas, ByRef NomDefaut As String, ByRef ChaineDefaut As String)

        DecompCfgStr("DEFAUT_" & NomDefaut, ChaineDefaut, False, "")
        defaut.bext = xai(1)
        defaut.dia = xai(2)
        defaut.ep = xai(3)
        defaut.er = xai(4)

    End Sub

    ''' <summary>
    ''' Maps entries i0 to i1 onto record fields starting at 2, field = i - i0 + 2, so with i0 = 3
    ''' entry 3 reads field 2 and entry 5 reads field 4.
    ''' </summary>
    Public Sub LoadQval(ByRef i0 As Short, ByRef i1 As Short)
        Dim i As Short
        Dim ii As Short

        For i = i0 To i1
            Vimpose(i) = 0
            ii = i - i0 + 2
            ' A non-zero number marks the entry as imposed (Vimpose = -1) and is stored. Otherwise
            ' Val parses the text after its first character: "L12" gives 12, an empty or
            ' non-numeric rest gives 0, and the entry stays not imposed.
            If xad(ii) <> 0 Then
                Vimpose(i) = -1
                qval(2, i) = xad(ii)
            Else
                qval(2, i) = Val(Mid(xac(ii), 2))
            End If

        Next i

    End Sub

    ''' <summary>
    ''' rtf may be Nothing; it is passed on as given to the layout and printing calls.
    ''' </summary>
    Public Sub PrnAss(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)

        Dim jtp As Integer

        If ATT_typ = e_JType.Aucun Then Exit Sub

        '_______________________________________________
        '- Activation format RTF

        jtp = ATT_typ

        If uRTF Then

            ' Portrait calls rtfSTL with 1, prints the main text with False, then calls rtfSTL
            ' with 2; Landscape prints it with True and changes no style. Any other PrnScr value
            ' prints no main text.
            Select Case AttOptED(jtp).PrnScr
                Case PrnScrFormat.Portrait
                    'format portrait pour l'attache

                    rtfSTL(rtf, 1)          'format paysage
                    rtf_MAINprnscr(rtf, False)  'texte principal de l'attache
                    rtfSTL(rtf, 2)          'format portrait

                Case PrnScrFormat.Landscape
                    'format paysage pour l'attache
                    rtf_MAINprnscr(rtf, True)  'texte principal de l'attache

            End Select

        End If
        '_______________________________________________

        Select Case ATT_typ

            ' Splice1 and Splice2 share BL06_Ed; a type with no case here prints nothing after the
            ' main text.
            Case e_JType.enc
                BL01_module.BL01_Ed(rtf)

            Case e_JType.Base_Isection
                BL02_module_PIEDS.BL02_Ed(rtf)


            Case e_JType.Clip_AngleSimple
                BL03_module_ArtPou_corn.BL03_Ed(rtf)

            Case e_JType.AngleGusset
                BL04_module_AttCORN_Gousset.BL04_Ed(rtf)

            Case e_JType.Tube
                BL05_module.BL05_Ed(rtf)

            Case e_JType.Splice1, e_JType.Splice2
                BL06_module_Eclissage.BL06_Ed(rtf)

            Case e_JType.Enc_PouPou
                BL07_Module_EncPouPou.BL07_Ed(rtf)

            Case e_JType.TubeBride
                BL09_Module_AttTUBE_Brides.BL09_Ed(rtf)

            Case e_JType.TubeGusset
                BL10_Module_AttTUBE_Gousset.BL10_Ed(rtf)

            Case e_JType.TubeSoudure
                BL11_Module_AttTUBE_Soudés.BL11_Ed(rtf)

            Case e_JType.Base_RectTube
                BL12_PiedRect.BL12_Ed(rtf)

            Case e_JType.Pied_TubeCirc_PLA
                BL13_PiedCirc_PLA.BL13_Ed(rtf)


            Case e_JType.Pied_TubeCirc_BRD
                BL14_PiedCirc_BRD.BL14_Ed(rtf)


            Case e_JType.Tool_PlaqNyMxMy
                BL15_PlaqBou_NyMxMz.BL15_Ed(rtf)

            Case e_JType.Tool_GrpBou_Cis
                BL16_GrpBou_Cis.BL16_Ed(rtf)

        End Select

    End Sub


    'LEGENDES DES ONGLETS
    'L1 - enc poutre
    'L2 - pied poteau
    'L3 - artic
    'L4 - acrot
    'L5 - long/planch
    'L6 - 2tubes
    'L7 - enc pp

    'INITIALISATIONS A LA PREMIERE EXECUTION SEULEMENT------------------

    '--------------

    '--OPTIONS-------


    '___________________________________________________
    'REUNION D'ELEMENTS A MEMORISER POUR DIVERSES ATTACHES (V158c, avril 2005)
    '__HEADER_____________________________________________________________________
    '- Generale

    '___________________________________________________

    '_____________________________________________________
    '- Noeud  T(i) E(i) ngr(i)
    '- NEF
    '_____________________________________________________
    '- Acier

    '______________________________________________________________________________
    '- Valeurs Géométriques
    'Apou_px,apotxy,ori_x,ori_y
    '_____________________________________________________________

    Private kl As Short

    '____________________________________________________________________________
    '- Efforts: 


End Module
