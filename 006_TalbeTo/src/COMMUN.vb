' Holds the program's shared settings and working state as module-level fields and constants.
' These cover drawing pens and fonts, material tables, wind, snow and seismic settings, zoom and
' pan state, print and page layout options, recent-file menu entries and numeric tolerances. It
' also declares the Win32 and HTML Help entry points used elsewhere. Because this is a module,
' every member is shared and can be read or overwritten unqualified from anywhere in the project,
' so a value set by one routine is what every later caller sees. Each array is declared by its
' upper bound, so it holds one more slot than that bound, from index 0 to the bound.
Option Strict Off
Option Explicit On

Partial Module COMMUN
	
	
	Public CmbDetail_CondensEX As Boolean = True
	
	'---------------------------QR.qrFile_txt
    Public Const Perm_DefaultPrefix As String = "G"
    ''' <summary>
    ''' A String field starts as Nothing until assigned; the VB = operator treats Nothing as equal
    ''' to "", but calling a String method on it throws.
    ''' </summary>
    Public Perm_NamePrefix As String
    Public Const Wind_DefaultPrefix As String = "V"
    Public Wind_NamePrefix As String
#If EMISSION = 0 Then
    ''' <summary>
    ''' This block is compiled only when the conditional constant EMISSION equals 0; otherwise none
    ''' of these declarations exist. QR_lin has 101 slots, indices 0 to 100, and QR_nlin records how
    ''' many are in use.
    ''' </summary>
    Public QR_lin(100) As String ' lignes du fichier
    Public QR_nlin As Short 'nb de lignes
    Public nulog As Integer
    ''' <summary>
    ''' These five codes are distinct Short values, so a Select Case on them can tell each one
    ''' apart.
    ''' </summary>
    Public Const S1modeTyp_GRD As Short = 30
    Public Const S1modeTyp_DEL As Short = 31
    Public Const S1modeTyp_SCU As Short = 32
    Public Const S1FunctionBase_DEL As Short = 90
    Public Const S1FunctionBase_DEL_auto As Short = 91
''' <summary>
''' Each name in this Dim list carries its own type: GOAffCha is an e_AffEff_Cha, GONomCas a String.
''' </summary>
Public GOAffCha As e_AffEff_Cha, GONomCas As String
	Public NuCasActif As Short
	''' <summary>
	''' A loop For k = CaseTypeMin To CaseTypeMax walks every numeric value from RDM to TEMP,
	''' including any value in that range that has no name in the enum.
	''' </summary>
	Public Const CaseTypeMin As e_CaseType = e_CaseType.RDM
	Public Const CaseTypeMax As e_CaseType = e_CaseType.TEMP
	Public defaut As String
	Public xamin As Short, xty As Short, XAmaX As Short
	''' <summary>
	''' MAXCAS bounds ncas and tcas, giving each 81 slots, indices 0 to 80.
	''' </summary>
	Public Const MAXCAS As Short = 80
	Public cnat(10) As String
	''' <summary>
	''' ToOle converts to a BGR integer, and black converts to 0. The value is computed when the
	''' module's shared fields are first initialised.
	''' </summary>
	Public vbBlack As Integer = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
	Public ncas(MAXCAS) As String
	Public tcas(MAXCAS) As String
#End If
	Public nBasicColors As Short
    ''' <summary>
    ''' BasicColors has 11 slots, indices 0 to 10; nBasicColors holds a separate count.
    ''' </summary>
    Public BasicColors(10) As System.Drawing.Color
	''' <summary>
	''' cha_tab uses the literal bound 80, which matches MAXCAS but is not tied to it, so changing
	''' MAXCAS does not resize this array.
	''' </summary>
	Public cha_tab(80) As t_tab_cha
	'08/04/07 CalculVent
	Public PortalDirection As e_Direction
	Public EC8_NA As e_EC8_NA
	Public SeismCode As e_SeismCode = e_SeismCode.PS92_2011
	Public Const WR_infinity As Single = 9999
	Public WindCode As String
	Public WindRegion As e_WindRegion
	Public WindSupportsHeight As Single
	
	'04/09/08 calcul neige RN2007
	Public SnowCode As String
	Public SnowAltitude As Short
	Public SnowRegion As String
	Public SnowExptFall As Boolean
	Public SnowExptAccum As Boolean
	Public SnowExposingCoefficient As Single
	''' <summary>
	''' In VB.NET the trailing As Single applies to every name in the list, so all three fields are
	''' Single. The same holds for the next line.
	''' </summary>
	Public NeigeCoefAltN, SnowSk0, SnowSk As Single
	Public NeigeCoefAltE, NeigePe0, NeigePe, SnowSad As Single
	
	'30102012 Wizard
	'08/05/2015 ON NE STOCKE PLUS DANS LES SIMA - les GOF_XXXXX_
	Private indexMenuFlashInfo As Byte
	Public WizardCodes As Short
	
	
	'25112014 Definition minimale dans preproc
	Public EC1_NA As e_EC1_NA
	''' <summary>
	''' FireTime is a separate Short, not an e_GARBEROClimaticCode.
	''' </summary>
	Public ClimaticCode As e_GARBEROClimaticCode, FireTime As Short
	Public SteelCode As e_GARBEROSteelCode
	Public ConcreteCode As e_GARBEROConcreteCode
	''' <summary>
	''' Both autosave and auto-open flags start True when the module loads, before any setting is
	''' read.
	''' </summary>
	Public Unit_AutoSave As Boolean = True
	Public Unit_AutoOpen As Boolean = True
	
	'-----------------------------LEG_DES.mDEFAUT_TPL
	Public Const TPL_text_MAX_lin As Short = 15
	Public Const MAX_TPL_text As Short = 40
	''' <summary>
	''' The two-dimensional array is 2 by 41, that is 82 t_TPL_text entries. TPL_text_MAX_lin is not
	''' one of its bounds.
	''' </summary>
	Public TPL_text(1, MAX_TPL_text) As t_TPL_text
	
	'-----------------------------LEG_DES.mDESSIN_CM_F
	Public Const MAXDRAWSTYLE As Short = 6
	' 04/12/2008 : PEN_tab n'a pas vocation à contenir, entre autres, Dim_Style_CM() , Dim_Text_CM() , etc... et ne doit pas être remontée au module_(code client)
	' on déplace donc la structure t_PEN dans LEG_DES.mDESSIN_CM_F
	Public Const MAXPEN As Short = 100
	''' <summary>
	''' PEN_tab has 101 slots, indices 0 to MAXPEN, and nPEN counts the entries in use.
	''' </summary>
	Public PEN_tab(MAXPEN) As t_PEN
	
	Public nPEN As Short
	'définition des pens génériques
	Public penGROUND As Short
	Public penPAR As Short
	Public penWORKPLANE As Short
	Public penLTB As Short
	Public penMOMENT As Short
	Public penTYCURVE As Short
	Public penNXCURVE As Short
	Public penDCURVE As Short
	Public penEFP As Short
	Public penEFL As Short
	Public penEFS As Short
	Public penHIDENLINES As Short
	Public penAXE As Short
	Public penCM1 As Short
	Public penCM2 As Short
	Public penCM3 As Short
	Public penGRD As Short
	Public penCOT As Short
	Public penWLD As Short
	Public penBOU As Short
	Public penCIRCLE As Short 'trace de cercles, notamment pour dessin DC frames
	
	
	'----------------------------------LEG_MODL.lDESSIN_CM_F
	Public Const MAXFNT As Short = 50
	''' <summary>
	''' FNT_tab has 51 slots, indices 0 to MAXFNT, and nFNT counts the entries in use.
	''' </summary>
	Public FNT_tab(MAXFNT) As t_FNT
	
	Public nFNT As Short
	''' <summary>
	''' All nine font fields on this line are Short, because the single As clause covers the whole
	''' list. The same applies on the next two lines.
	''' </summary>
	Public fntBAR, fntNOE, fntLSTrea, fntLSTdep, fntLSTefn, fntREAnum, fntPOU, fntWLD, fntBOU As Short
	Public fntCOT, fntGRD, fntEFP, fntEFL, fntEFS As Short
	Public fntATT, fntPAR As Short
	Public FNT_PrintRatio As Single
	
	Public fntGLOBALAXIS As Short
	Public fntNOTA As Short
	Public fntMCURVE As Short
	Public fntTCURVE As Short
	Public fntNCURVE As Short
	Public fntRELAX As Short
	
	'Facteurs associés à TYPFAC, 3=compression, 2=traction, 1=flexion
	Public Const labelFX As String = "Fx"
	Public Const labelFY As String = "Fy"
	Public Const labelMZ As String = "Mz"
	
	'------------------------------------EDITION.mJoints
	Public Const MAXJTYPE As e_JType = CType(30, e_JType)
	Public Const JTYPEmin As e_JType = e_JType.enc
	Public Const JTYPEmax As e_JType = e_JType.VirtualHinge
	
	'-------------------------Steel_Definitions.ModuleRescue
	
	Public Const SteelRescue_E As Double = 21000000
	Public Const SteelRescue_G As Double = 8100000
	Public Const SteelRescue_D As Double = 7.85
	Public Const SteelRescue_FU As Double = 36000
	Public Const SteelRescue_FY As Double = 24000
	Public Const SteelRescue_dil As Double = 0.000011
	
	''' <summary>
	''' A Hashtable field starts as Nothing, so calling its methods before a New Hashtable is
	''' assigned throws NullReferenceException. The same holds for the four tables below.
	''' </summary>
	Public StandardIconsTooltips As Hashtable
	
	
	'------------------------------------------ObvaLin
	Public Printer As ObvaLin 'on tente d'utiliser la classe  22/06/04
	
	Public hashOpenedFiles As Hashtable
	Public hashReadOnlyOpenedFiles As Hashtable
	Public hashWriteOpenedFiles As Hashtable
	Public boolNextWriteIsOnNewLine As Hashtable
    Public UseStreamWriterForFileSaves As Boolean
	Public vSECBA As Boolean
    Public v2014 As Boolean '07072016

	''' <summary>
	''' These are comparison tolerances, each for one kind of quantity. For example, 2.00005 and 2.0
	''' differ by 0.00005, which is below epsDIM, so an Abs(a - b) &lt; epsDIM test treats them as
	''' equal.
	''' </summary>
	Public Const epsTAUX As Double = 0.001
	Public Const epsDIM As Double = 0.0001
	Public Const epsDEP As Double = 0.0001
	Public Const epsEFP As Double = 0.001
	Public Const epsSEC As Double = 0.000005
	Public Const epsMOM As Double = 0.001
	''' <summary>
	''' These two tolerances are Single constants, marked by the F suffix, unlike the Double ones
	''' above.
	''' </summary>
	Public Const epsRATIO As Single = 0.0001F
	Public Const epsSIG As Single = 0.01F 'precision sur sig
	
	''' <summary>
	''' These values are HTML Help commands for the uCommand argument of HtmlHelp. HH_HELP_CONTEXT
	''' passes a numeric context, which matches the Integer overload below.
	''' </summary>
	Private Const HH_DISPLAY_TOPIC As Integer = 0
	Private Const HH_HELP_CONTEXT As Integer = 15
	
	Public LineDecode As String
	Public LineDecode_Cmd As String
	
	Public Stats_UseTime As Single
	Public Stats_StartDate As Date
	Public Stats_NbStart As Short
	Private Const Stats_FicIni As String = "MELODY_STATS.INI"
	
	Public TRACE_LoadData As Boolean
	Public NoAskPara As Boolean = False
	
	''' <summary>
	''' Both spacing lists hold 11 Single slots, indices 0 to 10. NbLstEntraxPTQ and NbLstEntraxPOU
	''' count the filled entries in each.
	''' </summary>
	Public Const MaxLstEntrax As Short = 10
	Public NbLstEntraxPTQ As Short
	Public NbLstEntraxPOU As Short
	Public LstEntraxPTQ(MaxLstEntrax) As Single
	Public LstEntraxPOU(MaxLstEntrax) As Single
	
	''' <summary>
	''' There are two alternative codes, 0 and 1, for how a point is given.
	''' </summary>
	Public Const P_BY_XY As Short = 0
	Public Const P_BY_NUNOE As Short = 1
	Public CERCON As Tcercle
	
	''' <summary>
	''' LstPente holds 11 Single slots, and NbLstPente counts how many are filled.
	''' </summary>
	Public Const MaxLstPente As Short = 10
	Public LstPente(MaxLstPente) As Single
	Public NbLstPente As Short
	
	Public MnuDer_DirDon As Short
	Public SeqDraw_Page As e_SeqDraw_Page
	Public SeqDraw_Orientation As e_SeqDraw_Orientation
	Public BL_Lock_ValPTQ As Short
	Public ficlia As String
	Public assUTI As String
	Public confirm_suppr As Boolean
	Public APPLIC_Arrange As CONSTANT.e_arrange
	Public APPLIC_HideColumnHeaders As Boolean
	Public APPLIC_ColumnDATE As Boolean
	Public APPLIC_ColumnTIME As Boolean
	Public APPLIC_view As Short
	Public Macro_DoEvents_ON As Boolean
	Public Macro_DoEvents_Stop As Boolean
	Public Simul_ON As Boolean
	Public Simul_Stop As Boolean
	Public SimulTempo_Time As Single = 2
	''' <summary>
	''' Selec holds 10001 Short values, indices 0 to 10000, and lives for the whole run of the
	''' program.
	''' </summary>
	Public Selec(10000) As Short
	Public SeqDraw_Rtf_Count As Short
	Public SeqDraw_RTF_NbLine_Landscape As Short '==> Nombre de lignes par page en mode paysage  (RTF)
	Public SeqDraw_RTF_NbLine_Portrait1 As Short '==> Nombre de lignes par page en mode portrait sans titre (RTF)
	Public SeqDraw_RTF_NbLine_Portrait2 As Short '==> Nombre de lignes par page en mode portrait avec titre (RTF)
	Public SeqDrawPhases_OptionBase As Short '==> 0 ou 1 : premier mode en 0 ou 1
	Public SeqDraw_device As e_SeqDraw_device
	Public indexMnuDrawEachToDevice As Byte
	Public RTF_Editor As String
	Public RTF_FileName As String '==> sert à archiver le nom du fichier utilisé pour l'édition
	Public cancel_continue As Short
	Public Unload_on_save As Boolean
	Public JV_IsFCD As Short
	Public S1lib As String
	Public numat_S355 As Short
	Public numat_S235 As Short
	Public nuMatAcier As Short
	Public numat_S275 As Short
	Public numat_ACIER As Short
	Public nuMatFondation As Short
	Public S235 As Tmat
	Public ML_val(100) As Single
	Public ML_str(100) As String
	
	Public Const Locked_color As Integer = -2147483633 'Couleur de fond d'un champ grise LOCKED
	Public Const UnLocked_color As Integer = -2147483643 'Couleur de fond d'un champ blanc UNLOCKED
	
	Public OptAff_FileName As String
	Public ExitMLW_MLCAD As Short
	Public extensionSDNF As String
	Public Export_CAD_Path As String
	Public RepPage As String
	Public RepPag2 As String ' String mis a la suite du numero de page
	'==> sert lors de la suppression des .RAZ (menu Fenêtre)
	Public MnuDer_DerSav As Short
	Public MnuDer_DerCal_Verif As Boolean
	Public MnuDer_FicDon_Verif As Boolean
	Public MnuDer_DerCalcul As Short
	Public MnuDer_FicDon As Short
	Public MnuDer_FicDXF As Short
	Public Graph_AffValTab_Nom As Boolean
	Public Graph_AffValTab_unit As Boolean
	Public TableOption_AffUnités As Byte
	Public TableOption_HotTracking As Boolean
	Public TableOption_GridLines As Boolean
	Public DocOption_GridLines As Boolean
	Public TableOption_HoverSelection As Boolean
	Public MnuDer_FicDoc As Boolean
	Public MnuDer_FicTab As Boolean
	Public GDoc_DetailFiltre As Boolean
	Public Ftr_OnMnuOpen_Edit As Boolean
	Public MnuDer_FicFtr As Boolean
	Public Ftr_GridLines As Boolean
	Public MnuDer_FicAFF As Boolean
	Public TAB_icoSUPPRIMER As Boolean
	Public TAB_icoMODIFIER As Boolean
	Public TAB_icoMINI As Boolean
	Public TAB_icoINVERSER As Boolean
	Public TAB_icoMAXI As Boolean
	Public TAB_icoMODIF_TABLE As Boolean
	Public TAB_icoNOTE_AJ As Boolean
	Public TAB_icoEDIT As Boolean
	Public TAB_icoIMPR As Boolean
	Public TAB_icoFTR_MODIF As Boolean
	Public TAB_icoEXCEL As Boolean
	Public TAB_icoFTR_ACTIF As Boolean
	
	''' <summary>
	''' NoCr is a named False, so a call can pass it in place of a bare Boolean literal.
	''' </summary>
	Public Const NoCr As Boolean = False
	Public DecimalSeparatorIsComma As Boolean
	'==> Vrai si Format(1.1) donne 1.1 quand séparateur point est défini
	Public DecimalSeparatorPointOnly As Boolean
	Private Const cmb_MrqCmd As String = "}"
	
	Public OuvreOnglet As Short
	Public OuvreOnglet2 As Short
	Public FicHisPrg As String
	Public FicHisBak As String
	Public plntrv_type As e_plntrv
	Public AD_Folder As String '==> Dossier AD Pcompagnant le Pcommun (Software\\Welvidex\\Advance Design ADRelease)
	Public AD_FullName As String '==> fullname de AD.exe
	Public No_Msg_Definition_Minimale As Short
	Public GARBERO_Release As String
	Public GARBERO_Country As e_Country
	Public GARBERO_ExeFolder As String
	Public GARBERO_DefaultStudy As String '==> Default study for newly created Melody Models
	Public Msg_ConfirmExportAttache As Short
	Public ExportUTI_AncienAttch As e_ExportUTI_AncienAttch
	Public SurSavMLF_AutoSavUTI As Short
	Public AncienGRP_acro As Short
	Public AD_PublicRelease As String
	Public AD_WelvidexRelease As String
	Public AD_dSTANDARD As String '==> Standards folder from AD_WelvidexRelease release
	Public ML_retour As Short
	Public tmp_NoMsg As Boolean
	Public UseDefaultPrinter As Boolean ' Indique si on utilise l'imprimante par defaut
	Public GraphPrinterId As Short
	Public NotesPrinterId As Short
	Public PrinterPDF As String
	Public AutoDetection_PrinterPDF As Boolean
	Public Accroch_x As Single
	Public Accroch_y As Single
	Public matstd As Tmat
	
	Public Const MAXMAT As Short = 100
	''' <summary>
	''' NBMATER counts the materials in use. Materiau, NomMateriau and NomMateriauExport all share
	''' the bound MAXMAT, so each has 101 slots.
	''' </summary>
	Public NBMATER As Short
	Public Materiau(MAXMAT) As Tmat
	Public NomMateriau(MAXMAT) As String
	Public NomMateriauExport(MAXMAT) As String
	
	''' <summary>
	''' Each language code is exactly three characters, which matches the fixed length of
	''' Langue_Edition and Langue_Interface.
	''' </summary>
	Public Const FRANCAIS As String = "FRA"
	Public Const ESPAGNOL As String = "SPA"
	Public Const ANGLAIS As String = "ENG"
	Public Const ALLEMAND As String = "GER"
	Public Const ITALIEN As String = "ITA"
	Public Const NEERLANDAIS As String = "DUT"
	Public Const PORTUGAIS As String = "POR"
	Public Const ROUMAIN As String = "ROU"
	Public Const MALGACHE As String = "MAD"
	''' <summary>
	''' A FixedLengthString(3) always holds three characters: a shorter value is padded with spaces,
	''' for example "EN" becomes "EN ", and a longer one is truncated. Compare its .Value against
	''' the three-letter codes.
	''' </summary>
	Public Langue_Edition As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(3)
	Public Langue_Interface As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(3)
	
	Public uLong_Renamed As Single
	Public uForce As Single
	Private imgPrecedTop As Single
	Public imgPrecedLeft As Single
	Public standardImgButtonHeight As Single
	Public standardImgButtonWidth As Single
	Public titre_gamme_prog As String
	Public titre_prog As String
	Public prog_name As String
	Public Module_uses_EC1 As Boolean
	Public Module_uses_EC2 As Boolean
	Public Module_uses_EC3 As Boolean
	Public Module_uses_EC8 As Boolean
	
	''' <summary>
	''' NORMAL_PRIORITY_CLASS, value 32, is a CreateProcessA creation flag. INFINITE is the Short
	''' -1; widened to Integer it stays -1, which WaitForSingleObject reads as an unlimited wait.
	''' </summary>
	Private Const NORMAL_PRIORITY_CLASS As Integer = 32
	Private Const INFINITE As Short = -1
	
	Public ncoln As Short
	Public ncola As Short
	Public nulin As Short
	Public fic As String
	Public ficref As String
	Public Etude As String
	
	''' <summary>
	''' The five xa arrays each have 1001 slots, indices 0 to MAXXAX, and differ only in element
	''' type.
	''' </summary>
	Public Const MAXXAX As Short = 1000
	Public xai(MAXXAX) As Short
	Public xac(MAXXAX) As String
	Public xac0(MAXXAX) As String
	Public xas(MAXXAX) As Single
	Public xad(MAXXAX) As Double
	Public sys(30) As Short
	
	Public Const PI As Double = 3.14159265358979
	''' <summary>
	''' rPI is PI divided by 180, the degrees-to-radians factor. For example, 30 * rPI is about
	''' 0.5236.
	''' </summary>
	Public Const rPI As Double = 0.017453292519943278
	''' <summary>
	''' cos45 is rounded. The exact value is about 0.70711, so results built on it are off by about
	''' 0.00011 per unit.
	''' </summary>
	Public Const cos45 As Double = 0.707
	Public xi As Short
	Public xaX As Short
	''' <summary>
	''' MAXINT equals Short.MaxValue, maxLNG equals Integer.MaxValue stored as a Double, and
	''' MAXCOLOR is &amp;HFFFFFF, the largest 24-bit RGB value.
	''' </summary>
	Public Const MAXINT As Short = 32767
	Public Const maxLNG As Double = 2147483647
	Public Const MAXCOLOR As Integer = 16777215
	''' <summary>
	''' MAXSNG is close to Single.MaxValue but is stored as a Double.
	''' </summary>
	Public Const MAXSNG As Double = 3.402823E+38
	
	Public cr As String
	Public t As String
	Public rac As String ' Racine du nom des fichiers PGP
	Public rac3 As String 'ML ou LM ouLV ou LT ou AC ou AS ou gSP ou STR ou VC ou CT ou AD ou AE
	Public ProgID As e_ProgID
	Public client As String
	Public Hasp_NomClient As String
	Public dhgl As String
	Public disc As String
	Public dtrv As String ' Dossier de travail
	Public dwin As String
	Public ddxf As String
	Public DebFicDxf As String
	Public dxf As Tdxf
	Public prin As String
	Public module_Renamed As String
	Public Modprec As String
	Public modsuiv As String
	Public VersionWelvidex As String
	Public dRESOURCE As String
	Public Revi As String
	Public Prog As String ' c'est le nom du programme ("Joints","Cs1",..)ie sans le dd9_ au début Prog="AAAC_"+Rac
	Public vers As String
	Public dprg As String
	Public dHELP As String
	Public MyVisionPath As String
	Public serie As Short
	Public dSTANDARD As String
	Public nuHIS As Short
	''' <summary>
	''' Both message tables have 101 slots, indices 0 to 100.
	''' </summary>
	Public CommonMessages(100) As message
	Public ProgramMessages(100) As message
	Public ServicePackNum As Short = 0
	
	''' <summary>
	''' NomDer holds up to 10 recent file names, indices 0 to 9, and Nder counts those in use.
	''' </summary>
	Public Const MAXDER As Short = 9
	Public Nder As Short 'nb de derniers fichiers
	Public NomDer(MAXDER) As String
	Public s(20) As String
	Public v(25) As Single
	
	Public TitleFontName As String
	Public TitleFontSize As Single
	Public TitleUnderline As Short '0/1
	Public TitleBold As Short '0/1
	Public TitleItalic As Short '0/1
	Public TitleStrikeThru As Short '0/1
	Public TitleAlign As Short ' Alignement par dfaut des titres
	Public TitleRetraitG As Short ' Retrait  gauche par dfaut des titres (points)
	Public TitleColor As Integer
	Public TitleNum As Short ' titres numrots automatiquement
	Public titlecasse As Short
	Public TexteFontName As String
	Public TexteFontSize As Single
	Public TexteBold As Short '0/1
	Public TexteItalic As Short '0/1
	Public TexteRetraitG As Short ' Position gauche du texte (points)
	Public TexteColor As Integer
	Public PageMargeG As Short ' Marge gauche de la page
	Public PageMargeD As Short ' Marge droite de la page
	Public PageMargeSup As Short
	Public pageMargeInf As Short
	Public entete As Short
	Public EntDATe As Short
	Public EntTIMe As Short
	Public EntNFic As Short
	Public EntNuPag As Short ' ordre prise en compte n de page
	Public Nued As Short
	Public auteur As String
	Public ESC As String
	Public nul As String
	Private Const UNIQUE As Boolean = True
	Public tittit As String
	Public NomFicEdit As String
	
	Public fenZoom As RECT
	Public iniZoomX As Integer
	Public iniZoomY As Integer
	Public NoZoomAuto As Boolean
	Public DimZoomMini As Single
	Public Const VitesseZoom As Double = 0.3
	Public Const FacteurZoom As Double = 0.7
	Public xminZoom As Single
	Public xmaxZoom As Single
	Public yminZoom As Single
	Public ymaxZoom As Single
	Public PanFinX As Single
	Public PanDebX As Single
	Public PanDebY As Single
	Public PanFinY As Single
	Public DerButtonMouse As CONSTANT.e_MouseButton
	''' <summary>
	''' By default the right mouse button zooms and the left one pans.
	''' </summary>
	Public buttonZoom As CONSTANT.e_MouseButton = CONSTANT.e_MouseButton.RIGHT
	Public buttonDepl As CONSTANT.e_MouseButton = CONSTANT.e_MouseButton.LEFT
	
	Public Seuil_surDim As Byte
	Public DoubleSymboleStb As Short
	Public AffConVal As Byte
	Public NuFicPara As Short
	Public nuTxtCmn As Short ' Fichier .. texte Commun
	Public nuTxtPrg As Short ' Fichier .. texte Programme
	Public nuficUTI As Short
	Public iniLoadForm As Boolean
	Public ajoutNDC As Short ' ajout de "..." de sauvegarde automatique des notes de calcul
	Public NbTitImp As Short
	Public NbPagImp As Short
	Public miseaupoint As Boolean
	Public NomFicPrinter As String
	Public ficMATERIO As String
	Public nuficautosav As Short
	Public fAutoSav As Short
	Public NumAutoSav As Short ' numéro et nombre max de sauvegarde automatique des données
	Public MaxAutoSav As Short ' numéro et nombre max de sauvegarde automatique des données
	Public NuMaxAutoSav As Short
	Public AutoSavNiv As Short
	Public TitreDerAutoSav As String ' titre de la derniere sauvegarde automatique
	Public Const LENFICAUTOSAV As Short = 60
	Public typunitpente As e_TypeUnitPente
	Public FullPathExcel As String
	Public FullPathNavigator As String
	Public FicWinIni As String
	
	''' <summary>
	''' The two HtmlHelp declarations are overloads of the same ANSI entry point. VB picks one by
	''' the type of dwData: a String for a topic, an Integer for a context number.
	''' </summary>
	Private Declare Ansi Function HtmlHelp Lib "HHCtrl.ocx" Alias "HtmlHelpA" (ByVal hWndCaller As IntPtr, ByVal pszFile As String, ByVal uCommand As Integer, ByVal dwData As String) As Integer
	Private Declare Ansi Function HtmlHelp Lib "HHCtrl.ocx" Alias "HtmlHelpA" (ByVal hWndCaller As IntPtr, ByVal pszFile As String, ByVal uCommand As Integer, ByVal dwData As Integer) As Integer
	''' <summary>
	''' These follow the usual Win32 pattern. CreateProcessA fills PROCESS_INFORMATION,
	''' WaitForSingleObject blocks on the process handle, GetExitCodeProcess reads the result (259
	''' while the process is still running), and CloseHandle releases each returned handle.
	''' </summary>
	Private Declare Ansi Function WaitForSingleObject Lib "kernel32" (ByVal hHandle As Integer, ByVal dwMilliseconds As Integer) As Integer
	''' <summary>
	''' lpApplicationName and lpCurrentDirectory are declared As Integer, so passing 0 sends a null
	''' pointer and the whole command goes in lpCommandLine.
	''' </summary>
	Private Declare Ansi Function CreateProcessA Lib "kernel32" (ByVal lpApplicationName As Integer, ByVal lpCommandLine As String, ByVal lpProcessAttributes As Integer, ByVal lpThreadAttributes As Integer, ByVal bInheritHandles As Integer, ByVal dwCreationFlags As Integer, ByVal lpEnvironment As Integer, ByVal lpCurrentDirectory As Integer, ByRef lpStartupInfo As STARTUPINFO, ByRef lpProcessInformation As PROCESS_INFORMATION) As Integer
	Private Declare Ansi Function CloseHandle Lib "kernel32" (ByVal hObject As Integer) As Integer
	Private Declare Ansi Function GetExitCodeProcess Lib "kernel32" (ByVal hProcess As Integer, ByRef lpExitCode As Integer) As Integer
	''' <summary>
	''' A ByVal String in a Declare can be written back by the API, so the caller passes a
	''' preallocated buffer such as Space(260) with its size. The return value is the number of
	''' characters copied, and Left trims the result to that length.
	''' </summary>
	Public Declare Ansi Function GetSystemDirectory Lib "kernel32" Alias "GetSystemDirectoryA" (ByVal lpBuffer As String, ByVal nSize As Integer) As Integer
	Public Declare Ansi Function GetVersion Lib "kernel32" () As Integer
	Public Declare Ansi Function SetWindowPos Lib "user32" (ByVal hWnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer
	''' <summary>
	''' Passing Nothing as lpKeyName sends a null pointer, which deletes the whole section from the
	''' INI file.
	''' </summary>
	Public Declare Ansi Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
	''' <summary>
	''' The API copies either the found value or lpDefault into the caller's buffer and returns its
	''' length without the terminating null. A result of nSize - 1 means the value was cut short.
	''' </summary>
	Public Declare Ansi Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
	''' <summary>
	''' ShowCursor moves a display counter up or down rather than setting a state, and the cursor
	''' shows only while the counter is 0 or more. Calls must therefore be balanced.
	''' </summary>
	Public Declare Ansi Function ShowCursor Lib "user32" (ByVal bShow As Integer) As Integer
	Public Declare Ansi Function GetWindowsDirectory Lib "kernel32" Alias "GetWindowsDirectoryA" (ByVal lpBuffer As String, ByVal nSize As Integer) As Integer
	''' <summary>
	''' Passing Nothing to GetModuleHandle returns the handle of the running executable, which
	''' GetModuleFileName can then turn into its full path.
	''' </summary>
	Public Declare Ansi Function GetModuleHandle Lib "kernel32" Alias "GetModuleHandleA" (ByVal lpModuleName As String) As Integer
	Public Declare Ansi Function GetModuleFileName Lib "kernel32" Alias "GetModuleFileNameA" (ByVal hModule As Integer, ByVal lpFileName As String, ByVal nSize As Integer) As Integer
	Public Declare Ansi Function GetClassLong Lib "user32" Alias "GetClassLongA" (ByVal hWnd As Integer, ByVal nIndex As Integer) As Integer
	''' <summary>
	''' WinExec returns a value above 31 on success, and any smaller value is an error code.
	''' </summary>
	Public Declare Ansi Function WinExec Lib "kernel32" (ByVal lpCmdLine As String, ByVal nCmdShow As Integer) As Integer
	''' <summary>
	''' Unlike the ANSI declarations above, Declare Unicode marshals these strings as UTF-16. The
	''' DLL is loaded only at the first call, so a missing file surfaces then as
	''' DllNotFoundException.
	''' </summary>
	Public Declare Unicode Function launchLiveUpdate Lib "TALLAVANLiveUpdate13.dll" (ByVal nProductName As Integer, ByVal bReqOrAuto As Boolean, ByVal langId As Integer, ByVal sublangId As Short, ByVal szVersionNumber As String, ByVal nSpNumber As Integer, ByVal szRegPath As String, ByVal nAcadVersion As Integer, ByVal pParentWindow As IntPtr) As Boolean
End Module
