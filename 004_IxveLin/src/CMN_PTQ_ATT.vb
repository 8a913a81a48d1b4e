Option Explicit On 
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module CMN_PTQ_ATT
    Public ATT_typ As e_JType

    Public Const MAXATTGRP As Short = 40 'max dans une même selection

    Public Const MAXBARATT As Short = 4
    Public Const MAXBOUATT As Short = 4
    Public Const MAXSECATT As Short = 10
    Public Const MAX_PTQATT As Short = 200
    ''' <summary>
    ''' Count of used entries in PtqAtt; every scan in this module runs from 1 to NbPtqAtt, so slot
    ''' 0 is never read as a joint.
    ''' </summary>
    Public NbPtqAtt As Short

    Public AttAff As Boolean
    Public Att_AffGrp As Boolean
    Public Att_AffNum As Boolean
    Public Att_AffGrp_Index As Boolean
    Public Att_Fill As Short
    Public Att_AffBou As Boolean
    Public Att_AffBOU_Lng As Boolean
    Public Att_AffSec As Short
    Public Att_AffSec_Mat As Boolean
    Public Att_AffSec_Lng As Boolean
    Public Att_AffSec_Nbr As Boolean

    ''' <summary>
    ''' Indexed directly by the numeric e_JType value; the configuration loops visit 1 to 30, and
    ''' Att_Symbol falls back to a size of 1 for any type outside 0 to 30.
    ''' </summary>
    Public OptAffAtt(30) As t_OptAffAtt

    Public Structure t_OptAffAtt
        Dim exist As Boolean
        Dim existFR As Boolean
        Dim existEC As Boolean
        Dim GTCname As String
        Dim ResearchName As String
        Dim GTCname1 As String
        Dim GTCname2 As String
        Dim GTCname3 As String

        Dim Axe As Boolean

        Dim aff As Boolean
        Dim AutoVerif As Boolean
        Dim AutoAff As Boolean

        Dim notas As Boolean
        Dim Notas_Interligne As Single

        ''' <summary>
        ''' Scale factor applied to every symbol dimension in Att_Symbol; PtqAtt_LoadCfg replaces a
        ''' zero here with 1 before it builds the configuration default.
        ''' </summary>
        Dim SYMBOLsize As Single
        Dim Pen As GRAPH.t_trait
        Dim nbbar As Byte

        Dim ModeDessin As Byte

        Dim Pers_RotH As Single
        Dim Pers_RotV As Single

        Dim TitreDessin As String

        Dim Aff_NbErr As Short

        ' cotations
        Dim Text_Csize As Single

        Dim AffCota As Boolean
        Dim LngCotaCourt As Single
        Dim Cota_Csize As Single

        ' coté elevation appuis

        Dim BarP_amorceINI As Single
        Dim BarP_amorce As Single
        Dim BarS_amorceINI As Single
        Dim BarS_amorce As Single

        Dim Elev_Axe_P As Boolean

        Dim Elev_NomSec_P As Boolean
        Dim Elev_AffSec_P As Boolean
        Dim Elev_mskBAR_P As Boolean
        Dim Elev_mskPLA_P As Boolean
        Dim Elev_MskTX_P As Boolean

        Dim Elev_MskTX_S As Boolean
        Dim Elev_mskWLD_g As Boolean
        Dim Elev_mskWLD_d As Boolean

        Dim Elev_Axe_S As Boolean

        Dim Elev_NomSec_S As Boolean
        Dim Elev_AffSec_S As Boolean


        Dim Elev_mskBAR_S As Boolean
        Dim Elev_mskPLA_S As Boolean

        Dim Elev_Epure As Boolean ' demande de separation
        Dim Elev_TraitCoupe As Boolean
        Dim ElevP_LigneCaché As Boolean
        Dim ElevS_LigneCaché As Boolean

        Dim Elev_Eclatée As Boolean
        Dim Elev_Eclatée_DistS As Single
        Dim Elev_Eclatée_DistP As Single

        Dim Elev_nudiag As Boolean
        Dim Elev_Bou1TXT As String
        Dim Elev_Bou2TXT As String
        Dim Plat_Bou1TXT As String
        Dim Plat_Bou2TXT As String

        ' wld
        Dim Gen_Wld As Boolean
        'élévation
        Dim Elev_WldP As Boolean
        Dim Elev_WLD1TXT As String
        'élévation
        Dim Elev_WldS As Boolean
        Dim Elev_WLD2TXT As String

        Dim Plat_WldP As Boolean
        Dim Plat_WLD1TXT As String

        Dim Plat_WldS As Boolean
        Dim Plat_WLD2TXT As String


        Dim Pers_WldP As Boolean
        Dim Pers_WLD1TXT As String

        Dim Pers_WldS As Boolean
        Dim Pers_WLD2TXT As String
        Dim Pers_PouAxe As Boolean
        Dim Pers_CSize As Single
        Dim Pers_Epure As Boolean
        Dim Pers_TraitCoupe As Boolean
        Dim Pers_LigneCaché As Boolean
        Dim Pers_RepereXYZ As Boolean

        Dim VPLA_Pos As Short
        Dim VPLA_Dis_ini As Single
        Dim VPLA_Dis As Single

        Dim VPLA_pla_CotH As Boolean
        Dim VPLA_pla_CotV As Boolean

        Dim VPLA_bou_CotH As Boolean
        Dim VPLA_bou_cotV As Boolean

        Dim MargeG_ini As Single
        Dim MargeG As Single

        Dim MargeD_ini As Single
        Dim MargeD As Single

        Dim MargeS_ini As Single
        Dim MargeS As Single

        Dim MargeI_ini As Single
        Dim MargeI As Single

        Dim AutoLoad As Boolean
        Dim AutoSave As Boolean

        Dim DXF_Scale As Single
        Dim DXF_CSize As Single
    End Structure

    ''' <summary>
    ''' One bolt line of a joint, read by PtqAtt_LibBouLst and by the TYPE.NBBOU and TYPE.DIA_*
    ''' queries; Nbr is summed as a count and dia is compared as a diameter.
    ''' </summary>
    Public Structure t_PtqLstBou
        Dim Nbr As Byte
        Dim dia As Byte
        Dim cls As Single
        Dim lng As Single
        Dim lib_Renamed As String
    End Structure

    Public Structure t_PtqLstSec
        Dim nomSEC As String
        Dim Sx As Single
        Dim sp As Single
        Dim numat As Byte
        Dim nurev As Byte
        Dim lng As Single
        Dim Nb As Byte
    End Structure

    ''' <summary>
    ''' Builds a message key for a joint type and returns what MsgNum makes of it. Most cases pass a
    ''' negative or small number as a string; a few pass literal French text, some with a #-521#
    ''' token embedded. Any type not listed gives "????".
    ''' </summary>
    Public Function JType2Name(ByVal JType As e_JType) As String
        Dim a As String
        Select Case JType
            Case e_JType.Pied_TubeCirc_BRD
                a = CStr(-895)
            Case e_JType.Pied_TubeCirc_PLA
                a = CStr(-893)
            Case e_JType.Base_RectTube
                a = CStr(-892)
            Case e_JType.Base_Isection
                a = CStr(-535)

            Case e_JType.Base_Cut
                a = "pied réduit"
            Case e_JType.enc
                a = "ancien encastrement"
            Case e_JType.Splice1
                a = "#-521# (ame&aile)"
            Case e_JType.Splice2
                a = "#-521# (ame)"


            Case e_JType.Enc_PouPou
                a = CStr(-523)
            Case e_JType.Enc_PouPot
                a = CStr(-525)
            Case e_JType.TubeBride
                a = CStr(-527)
            Case e_JType.Clip_AngleSimple
                a = CStr(-532)

            Case e_JType.Clip_Plate
                a = CStr(-1092)

            Case e_JType.Clip_Stiffener
                a = CStr(-1090)
            Case e_JType.Clip_AngleSkewed
                a = CStr(-1094)
            Case e_JType.AngleGusset
                a = CStr(-753)

            Case e_JType.TubeGusset
                a = CStr(-755)

            Case e_JType.TubeSoudure
                a = CStr(-754)
            Case e_JType.Tube
                a = "attaches de tubes"


            Case e_JType.Tool_PlaqNyMxMy
                a = CStr(42)
            Case e_JType.Tool_GrpBou_Cis
                a = CStr(51)
            Case e_JType.Tool_CarSec_PRS
                a = CStr(118)
            Case e_JType.VirtualHinge
                a = "articulation fictive"
            Case Else
                a = "????"
        End Select
        Return MsgNum(a)
    End Function
    ''' <summary>
    ''' Joint table indexed 0 to 200; entries 1 to NbPtqAtt are the live joints, and the type
    ''' counters and the INDEX query rely on that numbering.
    ''' </summary>
    Public PtqAtt(200) As t_PtqAtt

    ''' <summary>
    ''' One joint: its type, up to four bars in lstbar(1..4), a group number, and its bolt and
    ''' section lists. The array fields are reference types, so a default instance has them set to
    ''' Nothing until New(0) or setFrom allocates them.
    ''' </summary>
    Public Structure t_PtqAtt
        Dim JType As e_JType

        Dim nbbar As Byte ' 1 2 3 4
        Dim msk As Boolean

        ''' <summary>
        ''' Bars meeting at the joint. lstbar(1) is the reference bar whose far end orients the
        ''' symbol, and lstbar(2) the second bar. For a one-bar joint, Att_nunoe reads lstbar(2) as
        ''' an end selector instead of a bar.
        ''' </summary>
        <VBFixedArray(MAXBARATT)> Dim lstbar() As Short

        Dim err As Boolean
        Dim nugrp As Short
        ''' <summary>
        ''' Node number stored with the joint; ATT_nubar_continue uses this field, while Att_nunoe
        ''' recomputes the node from the bars.
        ''' </summary>
        Dim nunoe As Short

        Dim auto As Boolean
        Dim BLK_don As Boolean
        Dim BLK_res As Boolean
        Dim txtrv As Single

        '         genere GTC
        Dim AttOK As Boolean
        Dim nberr As Short

        Dim nbLstBou As Byte
        <VBFixedArray(MAXBOUATT)> Dim LstBou() As t_PtqLstBou

        Dim nbLstSec As Byte
        <VBFixedArray(MAXSECATT)> Dim LstSec() As t_PtqLstSec

        ''' <summary>
        ''' The argument only exists because a structure constructor needs a parameter; the call
        ''' allocates lstbar, LstBou and LstSec with upper bounds MAXBARATT, MAXBOUATT and
        ''' MAXSECATT.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            ReDim lstbar(MAXBARATT)
            ReDim LstBou(MAXBOUATT)
            ReDim LstSec(MAXSECATT)
        End Sub
        ''' <summary>
        ''' Deep copy: a plain structure assignment would leave both values sharing the same arrays.
        ''' Here fresh arrays are allocated and filled element by element. val's three arrays must
        ''' already be allocated, otherwise indexing them fails.
        ''' </summary>
        Public Sub setFrom(ByVal val As t_PtqAtt)
            JType = val.JType
            nbbar = val.nbbar
            msk = val.msk

            ' Re-dimensioning before the copy drops this instance's old array reference, so later
            ' edits to val.lstbar cannot show through.
            ReDim lstbar(MAXBARATT)
            Dim i As Integer
            For i = 0 To MAXBARATT
                lstbar(i) = val.lstbar(i)
            Next
            err = val.err
            nugrp = val.nugrp
            nunoe = val.nunoe

            auto = val.auto
            BLK_don = val.BLK_don
            BLK_res = val.BLK_res

            txtrv = val.txtrv
            AttOK = val.AttOK
            nberr = val.nberr

            nbLstBou = val.nbLstBou
            ReDim LstBou(MAXBOUATT)
            For i = 0 To MAXBOUATT
                LstBou(i) = val.LstBou(i)
            Next
            nbLstSec = val.nbLstSec
            ReDim LstSec(MAXSECATT)
            For i = 0 To MAXSECATT
                LstSec(i) = val.LstSec(i)
            Next
        End Sub
    End Structure
    ''' <summary>
    ''' xzz and yzz hold node coordinates by node number, and Sup holds each node's support
    ''' condition; all three are indexed 0 to MAXNOE.
    ''' </summary>
    Public Const MAXNOE As Short = 200
    Public Const MAXBAR As Short = 300
    Public xzz(MAXNOE) As Double
    Public yzz(MAXNOE) As Double
    Public Sup(MAXNOE) As e_appui
    ''' <summary>
    ''' The values work as bit sets that support() decodes. Bit 4 gives X, bit 2 gives Y and bit 1
    ''' gives R, so ARTI = 6 is X and Y, and ENCAS = 7 adds R.
    ''' </summary>
    Public Enum e_appui As Short
        none = 0
        VERTI = 2
        horiz = 4
        ARTI = 6
        ENCAS = 7
    End Enum
    ''' <summary>
    ''' jzz(b, 1) and jzz(b, 2) are the start and end node of bar b. Test_BarresJointes,
    ''' Noe_AutreExtrem, BAR_Length and the symbol code all read the bar ends from here.
    ''' </summary>
    Public jzz(MAXBAR, 2) As Short

    Public ngr(MAXBAR) As Short ' affectation du numero de groupe de barre poutre
    Public Const MAXNEF As Short = 30
    ''' <summary>
    ''' Frame bay table, one row per bay up to nef. Noe_PosPortiq compares node numbers with columns
    ''' 1 to 5, and EstNef2versants compares columns 2 to 4.
    ''' </summary>
    Public pnef(MAXNEF, 8) As Short
    ''' <summary>
    ''' Sets the built-in defaults for every joint type, then replaces display flags, symbol size
    ''' and pen from the saved configuration. The two helper calls must come first: the loop at the
    ''' end only visits types whose exist flag is already set, and it uses their preset SYMBOLsize
    ''' as the default.
    ''' </summary>
    Sub PtqAtt_LoadCfg()
        Dim nu As Short

        PtqAtt_LoadCfg_Bases()

        PtqAtt_LoadCfg_Clips()


        ' Both splice variants share the GTC name "SpliceJoint" and are told apart only by
        ' ResearchName.
        nu = e_JType.Splice1
        OptAffAtt(nu).exist = True
        OptAffAtt(nu).existFR = True
        OptAffAtt(nu).existEC = True
        OptAffAtt(nu).GTCname = "SpliceJoint"
        OptAffAtt(nu).ResearchName = "SpliceJoint1"
        OptAffAtt(nu).Pen.DrawColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Lime)
        OptAffAtt(nu).nbbar = 2

        nu = e_JType.Splice2
        OptAffAtt(nu).exist = True
        OptAffAtt(nu).existFR = True
        OptAffAtt(nu).existEC = True
        OptAffAtt(nu).GTCname = "SpliceJoint"
        OptAffAtt(nu).ResearchName = "SpliceJoint2"
        OptAffAtt(nu).Pen.DrawColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Lime)
        OptAffAtt(nu).nbbar = 2

        nu = e_JType.Enc_PouPou
        OptAffAtt(nu).exist = True
        OptAffAtt(nu).existFR = True
        OptAffAtt(nu).existEC = True
        OptAffAtt(nu).GTCname = "ApexSingleHaunch"
        OptAffAtt(nu).Pen.DrawColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Blue)
        OptAffAtt(nu).nbbar = 2

        nu = e_JType.Enc_PouPot
        OptAffAtt(nu).exist = True
        OptAffAtt(nu).Pen.DrawColor = &H80FF
        ' This type has no GTCname and leaves existFR and existEC at their default False; its
        ' colour is given as a raw OLE value instead of a named colour.
        OptAffAtt(nu).nbbar = 2

        nu = e_JType.TubeBride
        OptAffAtt(nu).exist = True
        OptAffAtt(nu).existFR = True
        OptAffAtt(nu).existEC = True
        OptAffAtt(nu).GTCname = "FlangeHaunch"
        OptAffAtt(nu).Pen.DrawColor = &H80FF
        OptAffAtt(nu).nbbar = 2

        nu = e_JType.AngleGusset
        OptAffAtt(nu).exist = True
        OptAffAtt(nu).existFR = True
        OptAffAtt(nu).existEC = False
        OptAffAtt(nu).Pen.DrawColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Lime)
        OptAffAtt(nu).nbbar = 2
        nu = e_JType.enc
        OptAffAtt(nu).exist = True
        OptAffAtt(nu).existFR = True
        OptAffAtt(nu).existEC = False
        OptAffAtt(nu).Pen.DrawColor = vbBlack
        OptAffAtt(nu).nbbar = 1

        nu = e_JType.TubeGusset
        OptAffAtt(nu).exist = True
        OptAffAtt(nu).existFR = True
        OptAffAtt(nu).existEC = True
        ' The gusset type leaves GTCname empty and carries three names in GTCname1 to GTCname3
        ' instead.
        OptAffAtt(nu).GTCname = ""
        OptAffAtt(nu).GTCname1 = "SingleGusset"
        OptAffAtt(nu).GTCname2 = "DoubleGusset"
        OptAffAtt(nu).GTCname3 = "TripleGusset"
        OptAffAtt(nu).Pen.DrawColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Blue)
        OptAffAtt(nu).nbbar = 3
        nu = e_JType.TubeSoudure
        OptAffAtt(nu).exist = True
        OptAffAtt(nu).existFR = True
        OptAffAtt(nu).existEC = False
        OptAffAtt(nu).Pen.DrawColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Lime)
        OptAffAtt(nu).nbbar = 3
        nu = e_JType.Tube
        OptAffAtt(nu).exist = True
        OptAffAtt(nu).existFR = True
        OptAffAtt(nu).existEC = False
        OptAffAtt(nu).Pen.DrawColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Lime)
        OptAffAtt(nu).nbbar = 3

        nu = e_JType.Tool_PlaqNyMxMy
        ' Unlike the other tool entries, whether this one exists follows the miseaupoint flag.
        OptAffAtt(nu).exist = miseaupoint
        OptAffAtt(nu).existFR = True
        OptAffAtt(nu).existEC = False
        OptAffAtt(nu).Pen.DrawColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Lime)
        ' The tool types take no bars (nbbar 0); Att_Symbol has no case for them and returns
        ' False.
        OptAffAtt(nu).nbbar = 0

        nu = e_JType.Tool_GrpBou_Cis
        OptAffAtt(nu).exist = True
        OptAffAtt(nu).existFR = True
        OptAffAtt(nu).existEC = False
        OptAffAtt(nu).Pen.DrawColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Lime)
        OptAffAtt(nu).nbbar = 0
        nu = e_JType.Tool_CarSec_PRS
        OptAffAtt(nu).exist = True
        OptAffAtt(nu).existFR = True
        OptAffAtt(nu).existEC = False
        OptAffAtt(nu).Pen.DrawColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Lime)
        OptAffAtt(nu).nbbar = 0

        Dim s1 As String = "OPT_AFF.ATT"
        Dim d1 As String = "0 0 1"
        Dim Q1 As Boolean = False
        Dim k1 As String = "MELODY"

        ' Reads the global display switches under key "OPT_AFF.ATT" with default "0 0 1". After
        ' the call, xai(1), xai(2) and xai(4) are taken as the on/off, number and group switches.
        Call DecompCfgStr(s1, d1, Q1, k1)
        AttAff = xai(1)
        Att_AffNum = xai(2)
        Att_AffGrp = xai(4)
        ' Only types with exist set get their own entries, so unknown type numbers keep the
        ' defaults written above.
        For nu = 1 To 30
            If OptAffAtt(nu).exist Then
                Dim es As String
                es = VB6.Format(nu, "00")
                ' A zero size would collapse every symbol dimension, so types with no preset size
                ' default to 1. Clips keep 0.5 and the virtual hinge keeps 0.2.
                If OptAffAtt(nu).SYMBOLsize = 0 Then
                    OptAffAtt(nu).SYMBOLsize = 1
                End If
                ' Key and default for a type, e.g. nu = 7 with size 1 gives key "OPT_AFF.J07" and
                ' default "-1 1". Field 1 sets aff and field 2 sets SYMBOLsize.
                s1 = "OPT_AFF.J" & es
                d1 = "-1 " & OptAffAtt(nu).SYMBOLsize
                Q1 = False
                k1 = "MELODY"
                DecompCfgStr(s1, d1, Q1, k1)
                OptAffAtt(nu).aff = xai(1)
                OptAffAtt(nu).SYMBOLsize = xad(2)
                ' Pen entry "TRAIT_Jnn" defaults to the preset colour and width 2. Field 1 sets
                ' the colour and field 2 the width.
                s1 = "TRAIT_J" & es
                d1 = OptAffAtt(nu).Pen.DrawColor & " " & 2
                Q1 = False
                k1 = "MELODY"
                DecompCfgStr(s1, d1, Q1, k1)
                OptAffAtt(nu).Pen.DrawColor = xad(1)
                OptAffAtt(nu).Pen.DrawWidth = xai(2)
                ' The line style is not read from the configuration; it is always reset to plein.
                OptAffAtt(nu).Pen.DrawStyle = e_drawstyle.plein
            End If
        Next nu
    End Sub

    ''' <summary>
    ''' Presets for the clip joints and the virtual hinge, called from PtqAtt_LoadCfg before its
    ''' configuration loop.
    ''' </summary>
    Private Sub PtqAtt_LoadCfg_Clips()
        Dim nu As Short

        nu = e_JType.Clip_AngleSimple
        OptAffAtt(nu).exist = True
        OptAffAtt(nu).existFR = True
        OptAffAtt(nu).existEC = True
        OptAffAtt(nu).GTCname = "USClipAngle"
        OptAffAtt(nu).Pen.DrawColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Blue)
        OptAffAtt(nu).nbbar = 2
        ' Clip symbols are half the default size; this preset survives the zero check in
        ' PtqAtt_LoadCfg and becomes the configuration default.
        OptAffAtt(nu).SYMBOLsize = 0.5

        nu = e_JType.Clip_AngleSkewed
        OptAffAtt(nu).exist = True
        OptAffAtt(nu).existFR = False
        OptAffAtt(nu).existEC = True
        OptAffAtt(nu).GTCname = "USClipAngleSkewed"
        OptAffAtt(nu).Pen.DrawColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Cyan)
        OptAffAtt(nu).nbbar = 2
        OptAffAtt(nu).SYMBOLsize = 0.5

        nu = e_JType.Clip_Stiffener
        OptAffAtt(nu).exist = True
        OptAffAtt(nu).existFR = False
        OptAffAtt(nu).existEC = True
        OptAffAtt(nu).GTCname = "SingleSideEndPlate"
        OptAffAtt(nu).Pen.DrawColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Green)
        OptAffAtt(nu).nbbar = 2
        OptAffAtt(nu).SYMBOLsize = 0.5

        nu = e_JType.Clip_Plate
        OptAffAtt(nu).exist = True
        OptAffAtt(nu).existFR = False
        OptAffAtt(nu).existEC = True
        OptAffAtt(nu).GTCname = "ShearPlateNew"
        OptAffAtt(nu).Pen.DrawColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Orange)
        OptAffAtt(nu).nbbar = 2
        OptAffAtt(nu).SYMBOLsize = 0.5

        nu = e_JType.VirtualHinge
        OptAffAtt(nu).exist = True
        OptAffAtt(nu).existFR = True
        OptAffAtt(nu).existEC = True
        OptAffAtt(nu).GTCname = ""
        OptAffAtt(nu).Pen.DrawColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Pink)
        OptAffAtt(nu).nbbar = 2
        OptAffAtt(nu).SYMBOLsize = 0.2
    End Sub

    ''' <summary>
    ''' Finds a bar that continues numemb1 straight through the joint node. The bar must be in the
    ''' same beam group, touch .nunoe, not already be in lstbar(1..4), and pass the collinearity
    ''' test. The first match is returned; with no match the function returns 0, and SymbolGousset
    ''' then closes its outline at the node.
    ''' </summary>
    Public Function ATT_nubar_continue(ByRef numemb1 As Short, ByRef nuatt As Short) As Short
        Dim nub As Short
        With PtqAtt(nuatt)
            For nub = 1 To Nb
                ' Because of the group test, a bar meeting the node from another group never
                ' counts as a continuation, even when it is aligned.
                If ngr(nub) = ngr(numemb1) And (jzz(nub, 1) = .nunoe Or jzz(nub, 2) = .nunoe) Then
                    ' This check leaves out numemb1 itself and the joint's other listed bars;
                    ' without it, the member would match itself.
                    If nub <> .lstbar(1) And nub <> .lstbar(2) And nub <> .lstbar(3) And nub <> .lstbar(4) Then
                        If Test_BarresColinéaires(numemb1, nub) Then
                            Return nub
                        End If
                    End If
                End If
            Next nub
        End With
    End Function

    ''' <summary>
    ''' Builds a joint's outline in p(1..Np) and closes it with p(Np+1) = p(1), so p must be sized
    ''' to at least Np+2 (a seven-point outline for the six-point support shapes). It also returns a
    ''' text anchor pTXT with its alignment code lTXT, a fill seed pFLOODFILL, and a drawing angle
    ''' ang. The result is False when the joint node cannot be found or the type has no symbol.
    ''' </summary>
    Public Function Att_Symbol(ByRef nuatt As Short, ByRef Np As Short, ByRef p() As point2D, ByRef pTXT As point2D, ByRef pFLOODFILL As point2D, Optional ByRef lTXT As Short = 0, Optional ByRef ang As Single = 0) As Boolean
        Dim Status As Boolean = True
        Dim L2 As Single
        Dim H2 As Single

        Dim Nup0 As Short

        Dim nunoe As Short
        Dim nubar1 As Short

        Dim nutr0 As Short
        Dim nutr1 As Short
        Dim nutr2 As Short

        Dim typ As e_JType

        Dim pXZWorld3 As point2D
        Dim pXZWorld4 As point2D
        Dim sinV1V2 As Single
        Dim Radian2 As Single
        Dim sn As Short

        With PtqAtt(nuatt)
            nubar1 = .lstbar(1)
            nutr0 = .lstbar(2)
            nutr1 = .lstbar(3)
            nutr2 = .lstbar(4)

            typ = .JType
            Status = True
            Dim SYMBOLsize As Single

            ' Symbol size comes from the type's display options only when the type is inside
            ' OptAffAtt's 0 to 30 range.
            If .JType < 0 Or 30 < .JType Then
                SYMBOLsize = 1
            Else
                SYMBOLsize = OptAffAtt(typ).SYMBOLsize
            End If

            ' One-bar joints (bases) are drawn at the bar's chosen end node, oriented by the bar's
            ' other end.
            If .nbbar = 1 Then
                nunoe = Att_nunoe(nuatt)
                If nunoe = 0 Then
                    Return False
                End If
                Dim pXZNoeud As point2D = Math2d.xy2p(xzz(nunoe), yzz(nunoe))

                Nup0 = Noe_AutreExtrem(nubar1, nunoe)
                Dim pXZWorld As point2D = Noe2p(Nup0)
                ' Base dimensions for size 1: L2 = 0.4 gives H2 = 0.28 and x3 = -0.56, then L2
                ' becomes 0.4 / 1.4 ≈ 0.286. The shape builders receive the reduced L2.
                L2 = 0.4 * SYMBOLsize
                H2 = L2 * 0.7
                Dim x3 As Single = -L2 * 1.4
                L2 = L2 / 1.4
                ' For base joints the shape depends on the node's support. A fixed support always
                ' takes the fixed-end shape. Otherwise Base_Cut takes its own triangle, and the
                ' other base types take vertical-roller, horizontal-roller or pinned shapes.
                Select Case typ
                    Case e_JType.Base_Cut
                        Select Case Sup(nunoe)
                            Case e_appui.ENCAS
                                GoTo SymbolEncastrement
                            Case Else
                                sym_PiedCut(Np, p, pTXT, pFLOODFILL, lTXT, ang, L2, H2, pXZNoeud, pXZWorld)
                        End Select
                    Case e_JType.Base_Isection, e_JType.Base_RectTube
                        Select Case Sup(nunoe)
                            Case e_appui.VERTI
                                sym_AppV(Np, p, pXZNoeud, pXZWorld, L2, H2, x3, pFLOODFILL, pTXT, lTXT, ang)
                            Case e_appui.horiz
                                sym_AppH(Np, p, pTXT, pFLOODFILL, lTXT, ang, L2, H2, pXZNoeud, pXZWorld, x3)

                            Case e_appui.ENCAS
                                GoTo SymbolEncastrement
                            Case Else
                                sym_PiedArt(Np, p, pTXT, pFLOODFILL, lTXT, ang, L2, H2, pXZNoeud, pXZWorld)

                        End Select
                    Case Else
                        GoTo SymbolInconnu

                End Select
                ' The GoTo jumps skip the fixed-end and unknown labels so that each path runs
                ' exactly one builder before FINSUP closes the outline.
                GoTo FINSUP
SymbolEncastrement:
                sym_PiedEnc(Np, p, pTXT, pFLOODFILL, lTXT, ang, L2, H2, pXZNoeud, pXZWorld)
                GoTo FINSUP
SymbolInconnu:
                Status = False
            ElseIf Test_BarresJointes(nubar1, nutr0, nunoe) Then
                Dim b1n1 As Short
                Dim b1n2 As Short
                b1n1 = jzz(nubar1, 1) ' noeud début
                b1n2 = jzz(nubar1, 2) ' noeud fin
                Dim dxb1 As Single = xzz(b1n2) - xzz(b1n1)
                Dim dyb1 As Single = yzz(b1n2) - yzz(b1n1)
                ' Ang1 is the direction of bar 1 from its start to its end node. The splice
                ' rectangle is rotated by it, and the clip case uses it to pick the text position.
                Dim Ang1 As Single = Math2d.angle_radian(dxb1, dyb1)
                ang = Ang1

                Dim pXZNoeud As point2D = Math2d.xy2p(xzz(nunoe), yzz(nunoe))
                Dim pXZWorld As point2D = Noe2p(Noe_AutreExtrem(nubar1, nunoe))
                Dim pXZWorld2 As point2D = Noe2p(Noe_AutreExtrem(nutr0, nunoe))

                ' A straight continuation of bar 1 through the node; SymbolGousset uses its
                ' presence to extend the outline past the node.
                Dim bc As Short = ATT_nubar_continue(nubar1, nuatt)
                ' Third and fourth bars count only if their far end resolves to a node; otherwise
                ' they are zeroed so SymbolGousset leaves them out.
                If nutr1 > 0 Then
                    Dim nunoeb3 As Short
                    nunoeb3 = Noe_AutreExtrem(nutr1, nunoe)
                    If nunoeb3 <> 0 Then
                        pXZWorld3 = Noe2p(nunoeb3)
                    Else
                        nutr1 = 0
                    End If
                End If
                If nutr2 > 0 Then
                    Dim nunoeb4 As Short
                    nunoeb4 = Noe_AutreExtrem(nutr2, nunoe)
                    If nunoeb4 <> 0 Then
                        pXZWorld4 = Noe2p(nunoeb4)
                    Else
                        nutr2 = 0
                    End If
                End If

                Select Case typ
                    ' Clips: a triangle with its apex at the node and its base 0.4·size off bar 1.
                    ' sn puts the base on the side of bar 1 where bar 2 lies, judged from the sign
                    ' of AngleVect2D's fourth output.
                    Case e_JType.Clip_AngleSkewed, e_JType.Clip_Plate, e_JType.Clip_Stiffener, e_JType.Clip_AngleSimple
                        H2 = 0.4 * SYMBOLsize

                        ' The returned value is overwritten later; only Radian2, and so sn, is
                        ' used here.
                        ang = Math2d.AngleVect2D(vecteur2D_Renamed(pXZNoeud, pXZWorld), vecteur2D_Renamed(pXZNoeud, pXZWorld2), 0, Radian2)
                        sn = -Math.Sign(Radian2)

                        Np = 3

                        p(1) = pXZNoeud
                        p(2) = Math2d.pt_repere_xy(pXZNoeud, pXZWorld, H2, -H2 * sn)
                        p(3) = Math2d.pt_repere_xy(pXZNoeud, pXZWorld, -H2, -H2 * sn)


                        ' Fill seed halfway from the node to the base, so it falls inside the
                        ' triangle.
                        pFLOODFILL = Math2d.pt_repere_xy(pXZNoeud, pXZWorld, 0, -H2 * sn / 2)
                        lTXT = 0
                        ' The text anchor is special-cased only when bar 1 is exactly horizontal
                        ' (0°) or vertical (90°). Any other angle, or 90° with sn = 0, leaves lTXT
                        ' at 0 and takes the fallback below.
                        Select Case (R2D(Ang1))
                            Case 0
                                pTXT = pXZNoeud
                                lTXT = 4
                            Case 90
                                pTXT = p(3)
                                Select Case sn
                                    Case -1
                                        lTXT = 1
                                    Case 1
                                        lTXT = 7
                                End Select
                        End Select
                        If lTXT = 0 Then
                            pTXT = Math2d.pt_repere_xy(pXZNoeud, pXZWorld, H2, -H2 * sn)
                            lTXT = IIf(sn = -1, 1, 7)
                        End If
                        ' Clip text is drawn unrotated whatever the bar direction.
                        ang = 0
                        GoTo FINBAR1
                    ' Splices only set the rectangle's half-height here: 0.075·size for Splice2
                    ' and 0.15·size for Splice1. They then fall through to the shared rectangle
                    ' after the Select.
                    Case e_JType.Splice2
                        H2 = 0.075 * SYMBOLsize
                    Case e_JType.Splice1
                        H2 = 0.15 * SYMBOLsize
                    ' Beam-to-beam knee: a box across the angle bisector of the two bars. At size
                    ' 1 it is 0.5 long (±H2) and 0.2 wide (±L2).
                    Case e_JType.Enc_PouPou
                        H2 = 0.25 * SYMBOLsize
                        L2 = 0.1 * SYMBOLsize


                        Dim vb As Math2d.vecteur2D
                        ' The bisector of the two bar directions from the node, normalised next so
                        ' that H2 is a true length.
                        vb = Math2d.vec_bisectrice_3p(pXZNoeud, pXZWorld, pXZWorld2)

                        Dim nu As Math2d.vecteur2D = Math2d.VecteurNormé(vb)

                        p(1) = Math2d.Pt_add_v(pXZNoeud, nu, -H2)
                        p(2) = Math2d.Pt_add_v(pXZNoeud, nu, H2)

                        ' The bisector segment offset by +L2 and -L2 gives the box's long sides.
                        ' Line2's points are taken in reverse order so the four corners run round
                        ' the box.
                        Dim Line1 As t_line2d = Math2d.Parall_Line2d_2pt2d(p(1), p(2), L2)
                        Dim Line2 As t_line2d = Math2d.Parall_Line2d_2pt2d(p(1), p(2), -L2)

                        Np = 4


                        p(1) = Line1.Deb
                        p(2) = Line1.fin

                        p(3) = Line2.fin
                        p(4) = Line2.Deb

                        pFLOODFILL = Math2d.Pt_milieu(p(1), p(3))
                        pTXT = Math2d.Pt_add_v(pXZNoeud, nu, -H2)

                        lTXT = 4

                        ' The text angle runs perpendicular to the bisector, i.e. along the box's
                        ' long edge.
                        ang = Math2d.angle_radian(-nu.y, nu.x)

                        GoTo FINBAR1


                    ' Beam-to-column joint: a 0.4·size by 0.2·size rectangle along bar 1, placed
                    ' on bar 2's side of bar 1 through sn.
                    Case e_JType.Enc_PouPot
                        H2 = 0.2 * SYMBOLsize
                        L2 = 0.2 * SYMBOLsize

                        ang = Math2d.AngleVect2D(vecteur2D_Renamed(pXZNoeud, pXZWorld), vecteur2D_Renamed(pXZNoeud, pXZWorld2), 0, Radian2)
                        sn = -Math.Sign(Radian2)

                        Np = 4

                        p(1) = Math2d.pt_repere_xy(pXZNoeud, pXZWorld, H2, -L2 * sn)
                        p(2) = Math2d.pt_repere_xy(pXZNoeud, pXZWorld, H2, 0)
                        p(3) = Math2d.pt_repere_xy(pXZNoeud, pXZWorld, -H2, 0)
                        p(4) = Math2d.pt_repere_xy(pXZNoeud, pXZWorld, -H2, -L2 * sn)
                        pFLOODFILL = Math2d.Pt_milieu(p(1), p(3))
                        ang = 0
                        ' Integer division puts group numbers 600 to 699 on the node anchor (e.g.
                        ' 612 \ 100 = 6); all other groups anchor at corner p(1).
                        If ngr(nutr0) \ 100 = 6 Then
                            lTXT = 4
                            pTXT = pXZNoeud
                        Else
                            pTXT = p(1)
                            lTXT = IIf(sn = -1, 1, 7)
                        End If

                        GoTo FINBAR1
                    ' Flange joint: two points along each bar at H2 = 0.15·size from the node,
                    ' making a quadrilateral that spans the angle between bars 1 and 2.
                    Case e_JType.TubeBride
                        H2 = 0.3 * SYMBOLsize / 2

                        Np = 4
                        p(1) = Math2d.Point_axelocal_2pt(pXZNoeud, pXZWorld, H2, 0)

                        p(2) = Math2d.pt_repere_xy(pXZNoeud, pXZWorld, 0, H2)

                        p(3) = Math2d.Point_axelocal_2pt(pXZNoeud, pXZWorld2, H2, 0)

                        p(4) = Math2d.pt_repere_xy(pXZNoeud, pXZWorld2, 0, H2)

                        pFLOODFILL = Math2d.Pt_milieu(p(1), p(3))
                        pTXT = p(2)
                        lTXT = 4

                        ang = Math2d.angle_radian(pXZWorld.x - pXZNoeud.x, pXZWorld.y - pXZNoeud.y)

                        GoTo FINBAR1
                    ' The gusset types share one builder. It takes the optional third and fourth
                    ' bars and the continuation bar bc, and sets its own H2 and Np.
                    Case e_JType.TubeSoudure, e_JType.AngleGusset, e_JType.TubeGusset
                        SymbolGousset(nuatt, H2, Np, pFLOODFILL, p, pTXT, lTXT, SYMBOLsize, pXZNoeud, pXZWorld, pXZWorld2, nutr1, pXZWorld3, nutr2, pXZWorld4, bc, sinV1V2)

                        GoTo FINBAR1
                    ' The hinge triangle is oriented by bar 2's far end, not bar 1's.
                    Case e_JType.VirtualHinge
                        SymbolHinge2(Np, p, pTXT, pFLOODFILL, lTXT, SYMBOLsize, pXZNoeud, pXZWorld2, ang)
                        GoTo FINBAR1
                    Case Else
                        GoTo SymbolInconnu2
                End Select

                ' Shared splice rectangle, built centred on the origin. At size 1, Splice1 gives
                ' 1.0 by 0.3; p(5) is the top middle, used for the text.
                L2 = 0.5 * SYMBOLsize
                Np = 4
                p(1) = Math2d.xy2p(-L2, -H2)
                p(2) = Math2d.xy2p(L2, -H2)
                p(3) = Math2d.xy2p(L2, H2)
                p(4) = Math2d.xy2p(-L2, H2)
                p(5) = Math2d.xy2p(0, H2)
                ' Np+1 = 5 points are moved to the node and rotated by ang (bar 1's direction), so
                ' the text anchor p(5) turns with the rectangle.
                Math2d.ChgRep_LstP((Np + 1), p, pXZNoeud, ang)
                pFLOODFILL = Math2d.Pt_milieu(p(1), p(3))
                pTXT = p(5)
                lTXT = 4
                GoTo FINBAR1
SymbolInconnu2:
                Status = False
FINBAR1:
            End If
FINSUP:
            ' Every path that reaches here closes the outline by repeating the first point after
            ' the last one.
            p(Np + 1) = p(1)
        End With
        Return Status
    End Function

    ''' <summary>
    ''' Horizontal-roller base: six points starting at the node. x3 (negative) puts the far edge
    ''' beyond the first pair of points, and x3 + L2 gives the middle vertex. The text sits at x3
    ''' with alignment 6.
    ''' </summary>
    Public Sub sym_AppH(ByRef Np As Short, ByRef p() As point2D, ByRef pTXT As point2D, ByRef pFLOODFILL As point2D, ByRef lTXT As Short, ByRef ang As Single, ByRef L2 As Single, ByRef H2 As Single, ByRef p0 As point2D, ByRef p1 As point2D, ByRef x3 As Single)
        Np = 6
        p(1) = p0
        p(2) = Math2d.pt_repere_xy(p0, p1, -H2, -L2)
        p(3) = Math2d.pt_repere_xy(p0, p1, -H2, x3)
        p(4) = Math2d.pt_repere_xy(p0, p1, 0, x3 + L2)
        p(5) = Math2d.pt_repere_xy(p0, p1, H2, x3)
        p(6) = Math2d.pt_repere_xy(p0, p1, H2, -L2)


        pFLOODFILL = Math2d.pt_repere_xy(p0, p1, 0, -L2 / 2)
        pTXT = Math2d.pt_repere_xy(p0, p1, 0, x3)
        lTXT = 6
        ang = 0
    End Sub
    ''' <summary>
    ''' Vertical-roller base: same outline as sym_AppH with the two offsets passed to pt_repere_xy
    ''' swapped, which turns the shape a quarter turn.
    ''' </summary>
    Public Sub sym_AppV(ByRef Np As Short, ByRef p() As point2D, ByRef p0 As point2D, ByRef p1 As point2D, ByRef L2 As Single, ByRef H2 As Single, ByRef x3 As Single, ByRef pFLOODFILL As point2D, ByRef pTXT As point2D, ByRef lTXT As Short, ByRef ang As Single)
        Np = 6
        p(1) = p0
        p(2) = Math2d.pt_repere_xy(p0, p1, -L2, -H2)
        p(3) = Math2d.pt_repere_xy(p0, p1, x3, -H2)
        p(4) = Math2d.pt_repere_xy(p0, p1, x3 + L2, 0)
        p(5) = Math2d.pt_repere_xy(p0, p1, x3, H2)
        p(6) = Math2d.pt_repere_xy(p0, p1, -L2, H2)


        pFLOODFILL = Math2d.pt_repere_xy(p0, p1, -L2 / 2, 0)
        pTXT = Math2d.pt_repere_xy(p0, p1, x3, 0)
        lTXT = 6
        ang = 0
    End Sub
    ''' <summary>
    ''' Fixed base: a rectangle from the node back to -L2, ±H2 wide; the first and last points both
    ''' lie on the node line so the outline stays closed.
    ''' </summary>
    Public Sub sym_PiedEnc(ByRef Np As Short, ByRef p() As point2D, ByRef pTXT As point2D, ByRef pFLOODFILL As point2D, ByRef lTXT As Short, ByRef ang As Single, ByRef L2 As Single, ByRef H2 As Single, ByRef p0 As point2D, ByRef p1 As point2D)
        Np = 5
        p(1) = p0
        p(2) = Math2d.pt_repere_xy(p0, p1, 0, -H2)
        p(3) = Math2d.pt_repere_xy(p0, p1, -L2, -H2)
        p(4) = Math2d.pt_repere_xy(p0, p1, -L2, H2)
        p(5) = Math2d.pt_repere_xy(p0, p1, 0, H2)


        pFLOODFILL = Math2d.pt_repere_xy(p0, p1, -L2 / 2, 0)
        pTXT = Math2d.pt_repere_xy(p0, p1, -L2, 0)
        lTXT = 6
        ang = 0
    End Sub
    ''' <summary>
    ''' Pinned base: a triangle with its apex on the node and its base at -L2, H2 either side.
    ''' </summary>
    Public Sub sym_PiedArt(ByRef Np As Short, ByRef p() As point2D, ByRef pTXT As point2D, ByRef pFLOODFILL As point2D, ByRef lTXT As Short, ByRef ang As Single, ByRef L2 As Single, ByRef H2 As Single, ByRef p0 As point2D, ByRef p1 As point2D)
        Np = 3
        p(1) = p0
        pFLOODFILL = Math2d.pt_repere_xy(p0, p1, -L2 / 2, 0)
        p(2) = Math2d.pt_repere_xy(p0, p1, -L2, -H2)
        p(3) = Math2d.pt_repere_xy(p0, p1, -L2, H2)

        pTXT = Math2d.pt_repere_xy(p0, p1, -L2, 0)
        lTXT = 6
        ang = 0
    End Sub
    ''' <summary>
    ''' Cut base: a triangle with its base through the node (±H2) and its apex at -L2; it is the
    ''' reverse of the pinned triangle.
    ''' </summary>
    Public Sub sym_PiedCut(ByRef Np As Short, ByRef p() As point2D, ByRef pTXT As point2D, ByRef pFLOODFILL As point2D, ByRef lTXT As Short, ByRef ang As Single, ByRef L2 As Single, ByRef H2 As Single, ByRef p0 As point2D, ByRef p1 As point2D)
        Np = 3

        pFLOODFILL = Math2d.pt_repere_xy(p0, p1, -L2 / 2, 0)
        p(1) = Math2d.pt_repere_xy(p0, p1, 0, H2)
        p(2) = Math2d.pt_repere_xy(p0, p1, -L2, 0)
        p(3) = Math2d.pt_repere_xy(p0, p1, 0, -H2)

        pTXT = Math2d.pt_repere_xy(p0, p1, -L2, 0)
        lTXT = 6
        ang = 0
    End Sub
    ''' <summary>
    ''' Hinge triangle with its apex at p0 and its base at distance SYMBOLsize toward p1, also
    ''' SYMBOLsize wide. With the preset size 0.2, that is a 0.2 by 0.2 triangle.
    ''' </summary>
    Public Sub SymbolHinge2(ByRef Np As Short, ByRef p() As point2D, ByRef pTXT As point2D, ByRef pFLOODFILL As point2D, ByRef lTXT As Short, ByRef SYMBOLsize As Single, ByVal p0 As point2D, ByVal p1 As point2D, ByRef ang As Single)
        Dim L1 As Single ' longueur de l'MAJ-element (selon l'extrémité)
        Dim H1 As Single ' demi largeur de l'MAJ-element

        H1 = SYMBOLsize
        L1 = H1
        Np = 3
        pFLOODFILL = Math2d.pt_repere_xy(p0, p1, L1 / 2, 0)
        p(1) = p0
        p(2) = Math2d.pt_repere_xy(p0, p1, L1, H1 / 2)
        p(3) = Math2d.pt_repere_xy(p0, p1, L1, -H1 / 2)
        ' The text goes to whichever base corner is higher on y, so the label stays above the
        ' symbol whatever the bar direction.
        If p(2).y > p(3).y Then
            pTXT = p(2)

        Else
            pTXT = p(3)
        End If


        lTXT = 4
        ang = 0
    End Sub
    ''' <summary>
    ''' Gusset outline: one point 0.4·size along each bar from p0, except bar 1, which gets half
    ''' that. Optional bars 3 and 4 are added only when their number is positive. The outline ends
    ''' with a point behind the node when a continuation bar exists, and at the node otherwise. Np
    ''' ends between 3 and 5.
    ''' </summary>
    Public Sub SymbolGousset(ByRef nuatt As Short, ByRef H2 As Single, ByRef Np As Short, ByRef pFLOODFILL As point2D, ByRef p() As point2D, ByRef pTXT As point2D, ByRef lTXT As Short, ByRef SYMBOLsize As Single, ByRef p0 As point2D, ByRef p1 As point2D, ByRef p2 As point2D, ByRef b3 As Short, ByRef p3 As point2D, ByRef b4 As Short, ByRef p4 As point2D, ByRef numemb2 As Short, ByRef sinV1V2 As Single)
        With PtqAtt(nuatt)

            H2 = 0.4 * SYMBOLsize
            Np = 2
            ' Bar 1's point sits at half the distance of the others, so the gusset is shorter
            ' along the main member.
            p(1) = Math2d.pt_repere_xy(p0, p1, H2 / 2, 0)
            p(2) = Math2d.pt_repere_xy(p0, p2, H2, 0)
            If b3 > 0 Then
                Np = Np + 1
                p(Np) = Math2d.pt_repere_xy(p0, p3, H2, 0)
            End If
            If b4 > 0 Then
                Np = Np + 1
                p(Np) = Math2d.pt_repere_xy(p0, p4, H2, 0)
            End If

            ' The closing point: -H2/2 on bar 1 mirrors the first point across the node when the
            ' member continues; otherwise the outline closes at p0.
            Np = Np + 1
            If numemb2 > 0 Then
                p(Np) = Math2d.pt_repere_xy(p0, p1, -H2 / 2, 0)
            Else
                p(Np) = Math2d.pt_repere_xy(p0, p1, 0, 0)
            End If
            pFLOODFILL_sub(Np, p, pFLOODFILL)

            pTXT = p0

            ' The text alignment (6 or 4) follows the sign of the value Angle_3points returns for
            ' (P0P2, P0P1), so the label goes to one side or the other of bar 1.
            Math2d.Angle_3points(p0, p2, p1, False, 0, sinV1V2) ' sin angle (P0P2,P0P1)

            lTXT = IIf(sinV1V2 > 0, 6, 4)


        End With
    End Sub

    ''' <summary>
    ''' The fill seed is the plain average of p(1..Np). Np must be positive; SymbolGousset always
    ''' passes at least 3.
    ''' </summary>
    Private Sub pFLOODFILL_sub(ByRef Np As Short, ByRef p() As point2D, ByRef pFLOODFILL As point2D)
        Dim nup As Short
        pFLOODFILL.x = 0 : pFLOODFILL.y = 0
        For nup = 1 To Np
            pFLOODFILL.x = pFLOODFILL.x + p(nup).x
            pFLOODFILL.y = pFLOODFILL.y + p(nup).y
        Next nup
        pFLOODFILL.x = pFLOODFILL.x / Np
        pFLOODFILL.y = pFLOODFILL.y / Np
    End Sub

    ''' <summary>
    ''' Returns the smallest group number from 1 to 900 that no joint uses, e.g. groups 1, 2 and 4
    ''' in use give 3. Numbers outside that range are ignored, and the function returns 0 when all
    ''' 900 are taken.
    ''' </summary>
    Public Function Att_NextGroup(ByVal typ As e_JType) As Short
        Dim flgNum(900) As Boolean
        Dim nugrp As Short
        Dim attid As Short
        For attid = 1 To NbPtqAtt
            With PtqAtt(attid)
                If 0 < .nugrp And .nugrp <= 900 Then
                    flgNum(.nugrp) = True
                End If
            End With
        Next attid
        For nugrp = 1 To 900
            If Not flgNum(nugrp) Then
                Return nugrp
            End If
        Next nugrp
    End Function

    ''' <summary>
    ''' Lists the joints whose node (from Att_nunoe) is nunoe, as space-separated joint numbers,
    ''' with the count in nbAtt. Joints 3 and 7 on the node give "3 7" and 2; no match gives "" and
    ''' 0.
    ''' </summary>
    Public Sub StrLstAtt(ByVal nunoe As Short, ByRef nbAtt As Single, ByRef lstatt As String)
        Dim attid As Short
        nbAtt = 0
        lstatt = ""
        For attid = 1 To NbPtqAtt
            Select Case Att_nunoe(attid)
                Case nunoe
                    lstatt = lstatt & " " & attid
                    nbAtt = nbAtt + 1
                Case Else
            End Select
        Next attid
        lstatt = Trim(lstatt)
    End Sub

    ''' <summary>
    ''' Node of a joint. A one-bar joint reads lstbar(2) as an end code: -1 or 0 picks bar 1's start
    ''' node and 1 its end node, matching the 0/1 codes of Noe2ExtBar. Any other code returns 0. For
    ''' 2 to 4 bars, the result is the node shared by bars 1 and 2, or 0 when they are not joined.
    ''' </summary>
    Public Function Att_nunoe(ByVal nuatt As Short) As Short
        Dim b1 As Short
        Dim b2 As Short

        With PtqAtt(nuatt)
            b1 = .lstbar(1)
            b2 = .lstbar(2)
            Select Case .nbbar
                Case 1
                    Select Case b2
                        Case -1, 0
                            Att_nunoe = jzz(b1, 1)
                        Case 1
                            Att_nunoe = jzz(b1, 2)
                    End Select
                ' The ByRef argument lets Test_BarresJointes write the shared node straight into
                ' the function's return value.
                Case 2, 3, 4
                    Test_BarresJointes(b1, b2, Att_nunoe)

            End Select
        End With
    End Function

    ''' <summary>
    ''' True only when the two bars share exactly one end node, which is returned in nunoe.
    ''' Identical or reversed node pairs count as the same bar, and bars with no common node count
    ''' as disjoint. Both cases give False with nunoe = 0; e.g. bars (3,5) and (5,8) give True and
    ''' 5.
    ''' </summary>
    Public Function Test_BarresJointes(ByRef b1 As Short, ByRef b2 As Short, Optional ByRef nunoe As Short = 0) As Boolean
        Dim b1n1 As Short
        Dim b1n2 As Short
        Dim b2n1 As Short
        Dim b2n2 As Short
        b1n1 = jzz(b1, 1) ' noeud début
        b1n2 = jzz(b1, 2) ' noeud fin
        b2n1 = jzz(b2, 1) ' noeud début
        b2n2 = jzz(b2, 2) ' noeud fin
        ' barres jointes ?
        nunoe = 0
        ' And binds tighter than Or, so this reads as (same start and same end) Or (ends swapped).
        If b1n1 = b2n1 And b1n2 = b2n2 Or b1n2 = b2n1 And b1n1 = b2n2 Then
            ' meme barre
        ElseIf b1n1 <> b2n1 And b1n2 <> b2n1 And b1n1 <> b2n2 And b1n2 <> b2n2 Then
            ' pas jointes
        Else
            ' Exactly one pair of ends matches at this point, so only one of the two assignments
            ' applies.
            If b1n1 = b2n1 Or b1n1 = b2n2 Then
                nunoe = b1n1
            End If
            If b1n2 = b2n1 Or b1n2 = b2n2 Then
                nunoe = b1n2
            End If
            Return True
        End If
    End Function
    Public Sub cmbJTYPE_AddItemData(ByVal cmb As ComboBox, ByVal JType As e_JType)
        CMB_AddItemData(cmb, JType2Name(JType), JType)
    End Sub

    ''' <summary>
    ''' Compares the start-to-end direction vectors of the two bars and treats them as collinear
    ''' when AngleVect2D returns a magnitude below 0.001.
    ''' </summary>
    Public Function Test_BarresColinéaires(ByRef b1 As Short, ByRef b2 As Short) As Boolean
        Dim Radian As Single
        Dim b1n1 As Short
        Dim b1n2 As Short
        Dim b2n1 As Short
        Dim b2n2 As Short
        b1n1 = jzz(b1, 1) ' noeud début
        b1n2 = jzz(b1, 2) ' noeud fin
        b2n1 = jzz(b2, 1) ' noeud début
        b2n2 = jzz(b2, 2) ' noeud fin

        Dim dxb1x1 As Single = xzz(b1n2) - xzz(b1n1)
        Dim dyb1x1 As Single = yzz(b1n2) - yzz(b1n1)
        Dim dxb2x2 As Single = xzz(b2n2) - xzz(b2n1)
        Dim dyb2x2 As Single = yzz(b2n2) - yzz(b2n1)

        Dim Vect1 As Math2d.vecteur2D
        Dim Vect2 As Math2d.vecteur2D
        Vect1.x = dxb1x1 : Vect1.y = dyb1x1
        Vect2.x = dxb2x2 : Vect2.y = dyb2x2

        Radian = AngleVect2D(Vect1, Vect2, 0, 0)
        ' The test uses the bars' stored orientation, so it depends on which way each bar is
        ' numbered in jzz.
        Return (Math.Abs(Radian) < 0.001)
    End Function
    ''' <summary>
    ''' Angle between the two bars, measured from their shared node toward each far end. coté gets
    ''' minus the sign of AngleVect2D's fourth output, the same side code that Att_Symbol calls sn.
    ''' Bars that are not joined return 0 with coté = 0.
    ''' </summary>
    Public Function Radian_2bar(ByRef b1 As Short, ByRef b2 As Short, Optional ByRef coté As Short = 0) As Single
        Dim nutr0 As Short

        If Test_BarresJointes(b1, b2, nutr0) Then
            Dim pXZNoeud As point2D = Math2d.xy2p(xzz(nutr0), yzz(nutr0))
            Dim pXZWorld As point2D = Noe2p(Noe_AutreExtrem(b1, nutr0))
            Dim pXZWorld2 As point2D = Noe2p(Noe_AutreExtrem(b2, nutr0))

            Dim Radian2 As Single

            Radian_2bar = AngleVect2D(vecteur2D_Renamed(pXZNoeud, pXZWorld), vecteur2D_Renamed(pXZNoeud, pXZWorld2), 0, Radian2)
            coté = -Math.Sign(Radian2)
        Else
            coté = 0
        End If
    End Function


    ''' <summary>
    ''' Measures both bars from the shared node and treats them as orthogonal when the fourth output
    ''' of AngleVect2D exceeds 0.998 in magnitude. Bars that are not joined give False.
    ''' </summary>
    Public Function Test_BarresOrtho(ByRef b1 As Short, ByRef b2 As Short) As Boolean
        Dim Radian As Single
        Dim nutr0 As Short

        If Test_BarresJointes(b1, b2, nutr0) Then
            Dim pXZNoeud As point2D = Math2d.xy2p(xzz(nutr0), yzz(nutr0))
            Dim pXZWorld As point2D = Noe2p(Noe_AutreExtrem(b1, nutr0))
            Dim pXZWorld2 As point2D = Noe2p(Noe_AutreExtrem(b2, nutr0))


            AngleVect2D(vecteur2D_Renamed(pXZNoeud, pXZWorld), vecteur2D_Renamed(pXZNoeud, pXZWorld2), 0, Radian)
            Return (Math.Abs(Radian) > 0.998)
        End If
    End Function

    ''' <summary>
    ''' Presets for the one-bar base joints, called first by PtqAtt_LoadCfg. Types with exist =
    ''' False here are skipped by its configuration loop and by ATT_DisplayAll.
    ''' </summary>
    Private Sub PtqAtt_LoadCfg_Bases()
        Dim nu As Short
        nu = e_JType.Base_Isection
        OptAffAtt(nu).exist = True
        OptAffAtt(nu).existFR = True
        OptAffAtt(nu).existEC = True
        OptAffAtt(nu).GTCname = "BasePlate"
        OptAffAtt(nu).Pen.DrawColor = vbBlack
        OptAffAtt(nu).nbbar = 1

        nu = e_JType.Base_RectTube 'rectangular tubing base plate 
        OptAffAtt(nu).exist = False
        OptAffAtt(nu).existFR = False
        OptAffAtt(nu).existEC = True
        OptAffAtt(nu).GTCname = "TubeBasePlate"
        OptAffAtt(nu).Pen.DrawColor = vbBlack
        OptAffAtt(nu).nbbar = 1

        nu = e_JType.Base_Cut 'Basetailored column end 
        OptAffAtt(nu).exist = True
        OptAffAtt(nu).existFR = True
        OptAffAtt(nu).existEC = True
        OptAffAtt(nu).GTCname = "BasePlateCut"
        OptAffAtt(nu).Pen.DrawColor = vbBlack
        OptAffAtt(nu).nbbar = 1

        nu = e_JType.Pied_TubeCirc_BRD ' Fond entretoise soude sur Brides
        OptAffAtt(nu).exist = False
        OptAffAtt(nu).existFR = False
        OptAffAtt(nu).existEC = False
        OptAffAtt(nu).Pen.DrawColor = vbBlack
        OptAffAtt(nu).nbbar = 1

        nu = e_JType.Pied_TubeCirc_PLA ' Fond entretoise soude sur Platine
        OptAffAtt(nu).exist = False
        OptAffAtt(nu).existFR = False
        OptAffAtt(nu).existEC = False
        OptAffAtt(nu).Pen.DrawColor = vbBlack
        OptAffAtt(nu).nbbar = 1
    End Sub


    ''' <summary>
    ''' Returns the end of bar b opposite nunoe, and reports which end that is (1 or 2) in
    ''' nuAutreExt. A node that is on neither end is treated as the start node, so the bar's end
    ''' node is returned.
    ''' </summary>
    Public Function Noe_AutreExtrem(ByRef b As Short, ByRef nunoe As Short, Optional ByRef nuAutreExt As Short = 0) As Short
        nuAutreExt = IIf(jzz(b, 2) = nunoe, 1, 2)
        Return jzz(b, nuAutreExt)
    End Function
    ''' <summary>
    ''' Nothing is assigned for node numbers of zero or below, so the caller gets point2D's default
    ''' value.
    ''' </summary>
    Public Function Noe2p(ByRef nunoe As Short) As point2D
        If 0 < nunoe Then
            Return Math2d.xy2p(xzz(nunoe), yzz(nunoe))
        End If
    End Function
    ''' <summary>
    ''' nAtt is capped at MAX_PTQATT from the line count even when some lines are skipped. Each line
    ''' goes to the slot numbered by nulin, and lines outside 1 to MAX_PTQATT are dropped. Fields
    ''' 10 to 13 go to lstbar(1) to lstbar(4), sized on first use.
    ''' </summary>
    Public Sub PtqAtt_LoadUTI(ByRef nblin As Short, ByRef nAtt As Short, ByRef Att() As t_PtqAtt)
        nAtt = Math2d.mini(nblin, MAX_PTQATT)
        Dim i As Short
        For i = 1 To nblin
            Call COMMUN.UTILectLig()
            If 0 < nulin And nulin <= MAX_PTQATT Then
                Dim p As Integer = nulin
                If Att(p).lstbar Is Nothing Then Att(p) = New t_PtqAtt(0)
                With Att(p)
                    .JType = xai(1)
                    .nbbar = xai(2)
                    .nunoe = xai(3)
                    .nugrp = xai(4)

                    ' Any nonzero value in field 5 marks the joint as automatic.
                    .auto = (xai(5) <> 0)

                    Dim j As Short
                    For j = 10 To 13
                        .lstbar(j - 9) = xai(j)
                    Next j
                End With
            End If

        Next i
    End Sub


    ''' <summary>
    ''' Answers one named property of joint nu, numeric ones in v and text ones in t; unknown keys
    ''' return False. Keys starting with "TYPE." summarise all joints sharing nu's JType. Several
    ''' keys return NOVAL instead of 0 or an empty value.
    ''' </summary>
    Public Function fValPropCmnPtqAtt(ByRef nu As Integer, ByRef k As String, ByRef t As Object, ByRef v As Object) As Boolean
        Dim b1 As Short
        Dim b2 As Short

        Dim i As Short
        Dim Tlb(0 To 100) As Short
        Dim num As Short
        Dim grp As Short

        With PtqAtt(nu)
            fValPropCmnPtqAtt = True
            Select Case k
                Case "AUTO"
                    v = .auto
                Case "PERSO"
                    ' This is a comparison, not a chained assignment: v gets True when the joint
                    ' is not automatic.
                    v = .auto = False
                Case "ORIGINE"
                    t = IIf(.auto, "AUTO", "PERSO")
                Case "ERR"
                    v = .err
                Case "NBATTGRP"
                    grp = .nugrp
                    If 0 < grp Then

                        v = 0
                        For b1 = 1 To NbPtqAtt
                            If PtqAtt(b1).nugrp = grp Then v = v + 1
                        Next b1
                    Else
                        v = NOVAL
                    End If
                Case "INDEX"
                    grp = .nugrp
                    If 0 < grp Then
                        v = 0
                        ' Counting only up to nu gives the joint's 1-based position in its group:
                        ' with group members 2, 5 and 9, joint 5 gets 2.
                        For b1 = 1 To nu
                            If PtqAtt(b1).nugrp = grp Then v = v + 1
                        Next b1
                    Else
                        v = NOVAL
                    End If

                Case "ANGLE"
                    If .nbbar = 2 Then
                        v = R2D(Radian_2bar(.lstbar(1), .lstbar(2)))
                    Else
                        v = NOVAL
                    End If

                Case "AFF"
                    ' Not msk converts to -1 (True) or 0 (False), so the absolute value gives 1
                    ' for a visible joint and 0 for a masked one.
                    v = Math.Abs(CInt(Not .msk))
                Case "NUM_GRP", "GRP"
                    v = .nugrp
                    If v = 0 Then v = NOVAL
                Case "NUM"
                    v = nu
                Case "NB_BAR"
                    v = .nbbar
                Case "LSTBAR"
                    t = ""
                    For i = 1 To .nbbar
                        If .lstbar(i) > 0 Then
                            t = t & " " & .lstbar(i)
                        End If
                    Next i

                    t = Trim(t)

                Case "LSTGRP"
                    t = ""
                    For i = 1 To .nbbar
                        If .lstbar(i) > 0 Then
                            t = t & " " & ngr(.lstbar(i))
                        End If
                    Next i

                    t = Trim(t)

                Case "NUM_NOE"
                    v = Att_nunoe(nu)
                Case "TYPE.NUM", "TYPE"
                    v = .JType
                Case "TYPE.NOM", "NOM"
                    t = JType2Name(.JType)
                Case "TYPE.TXTRV"
                    v = 0
                    For i = 1 To NbPtqAtt

                        If .JType = PtqAtt(i).JType Then
                            v = Math2d.maxi(v, PtqAtt(i).txtrv)
                        End If
                    Next i
                    ' The largest txtrv over the type passes through valTX, and a zero result
                    ' becomes NOVAL.
                    v = valTX(CType(v, Single))
                    If v = 0 Then v = NOVAL
                Case "TYPE.NB_ATT"
                    v = 0
                    For i = 1 To NbPtqAtt

                        If .JType = PtqAtt(i).JType Then
                            v = v + 1
                        End If
                    Next i
                Case "TYPE.NBBOU"
                    v = 0
                    For b1 = 1 To NbPtqAtt
                        If PtqAtt(nu).JType = PtqAtt(b1).JType Then
                            For b2 = 1 To PtqAtt(b1).nbLstBou
                                v = v + PtqAtt(b1).LstBou(b2).Nbr
                            Next b2
                        End If
                    Next b1

                Case "TYPE.DIA_MIN"

                    v = 0
                    For b1 = 1 To NbPtqAtt
                        If PtqAtt(nu).JType = PtqAtt(b1).JType Then
                            For b2 = 1 To PtqAtt(b1).nbLstBou
                                ' The minimum starts at 0, so the result relies on MiniNonNul
                                ' skipping zero values.
                                v = MiniNonNul(v, PtqAtt(b1).LstBou(b2).dia, 0, 0)
                            Next b2
                        End If
                    Next b1

                Case "TYPE.DIA_MAX"
                    v = 0
                    For b1 = 1 To NbPtqAtt
                        If PtqAtt(nu).JType = PtqAtt(b1).JType Then
                            For b2 = 1 To PtqAtt(b1).nbLstBou
                                v = maxi(v, PtqAtt(b1).LstBou(b2).dia)
                            Next b2
                        End If
                    Next b1

                Case "TYPE.NBDIA", "TYPE.LSTDIA"

                    v = 0
                    For b1 = 1 To NbPtqAtt
                        If PtqAtt(nu).JType = PtqAtt(b1).JType Then
                            For b2 = 1 To PtqAtt(b1).nbLstBou
                                ' Aj_LstInt collects diameters into Tlb with count num; NBDIA
                                ' returns the count, and LSTDIA passes the list through tribulINT
                                ' before strLstInt builds the text with a space separator.
                                Aj_LstInt(PtqAtt(b1).LstBou(b2).dia, num, Tlb)
                            Next b2
                        End If
                    Next b1
                    Select Case k
                        Case "TYPE.NBDIA"
                            v = num
                        Case "TYPE.LSTDIA"
                            Call tribulINT(num, Tlb)
                            t = strLstInt(num, Tlb, " ")
                    End Select
                Case "TYPE.NBERR"
                    v = 0
                    For b1 = 1 To NbPtqAtt
                        If PtqAtt(nu).JType = PtqAtt(b1).JType Then
                            v = v + PtqAtt(b1).nberr
                        End If
                    Next b1
                    If v = 0 Then v = NOVAL
                Case "TYPE.NBATT_CAL"
                    v = 0
                    For b1 = 1 To NbPtqAtt
                        If PtqAtt(nu).JType = PtqAtt(b1).JType And PtqAtt(b1).BLK_res Then
                            v = v + 1
                        End If
                    Next b1

                Case Else
                    fValPropCmnPtqAtt = False
            End Select

        End With
    End Function
    ''' <summary>
    ''' Cycles the joint display with each key press: off → on with plain symbols → with numbers →
    ''' with groups (only if some joint has a group) → off. With no groups the cycle goes from
    ''' numbers straight back to off.
    ''' </summary>
    Public Sub Att_KeyPress_J()
        Dim i As Short
        Dim grp As Boolean
        For i = 1 To NbPtqAtt
            If PtqAtt(i).nugrp > 0 Then
                grp = True
                Exit For
            End If
        Next
        ' When switching on while no existing type is enabled, every type is enabled so that
        ' something appears.
        If Not AttAff Then
            AttAff = True
            i = 0
            Dim nu As Short
            For nu = 1 To 30
                If OptAffAtt(nu).exist And OptAffAtt(nu).aff Then i = i + 1
            Next nu
            If i = 0 Then Call ATT_DisplayAll()
            Att_AffNum = False
            Att_AffGrp = False

        ElseIf Not Att_AffNum Then
            Att_AffNum = True
            Att_AffGrp = False
        ElseIf grp Then
            If Not Att_AffGrp Then
                Att_AffGrp = True
            Else
                AttAff = False
            End If
        Else
            AttAff = False
        End If
    End Sub
    ''' <summary>
    ''' Turns the joint display on, unmasks every joint, and enables each type exactly when it
    ''' exists.
    ''' </summary>
    Public Sub ATT_DisplayAll()
        AttAff = True
        Dim i As Short
        For i = 1 To NbPtqAtt
            PtqAtt(i).msk = False
        Next i
        Dim nu As Short
        For nu = 1 To 30
            OptAffAtt(nu).aff = OptAffAtt(nu).exist
        Next nu
    End Sub
    ''' <summary>
    ''' Spells out a support code as X, Y and R flags from bits 4, 2 and 1, each followed by sep.
    ''' With sep = "," ARTI (6) gives "X,Y,", ENCAS (7) gives "X,Y,R," and none (0) gives "".
    ''' </summary>
    Public Function support(ByRef s As Short, ByRef sep As String) As String
        Dim nap As Short
        support = ""
        For nap = 2 To 0 Step -1
            ' Mid$("XYR", 3 - nap, 1) maps nap 2, 1, 0 to X, Y, R respectively.
            If (s And 2 ^ nap) > 0 Then
                support = support & Mid$("XYR", 3 - nap, 1) & sep
            End If
        Next nap

    End Function

    ''' <summary>
    ''' Names a node's position in the bay table: column foot, eave end or column head, start or end
    ''' of a rafter, or ridge. It returns "" when there are no bays or the node matches none of
    ''' these. Column labels count from 101, e.g. with two bays the feet pnef(1,1), pnef(2,1) and
    ''' pnef(2,5) give 101, 102 and 103.
    ''' </summary>
    Public Function Noe_PosPortiq(ByVal nu As Short) As String
        If nef = 0 Then Return ""
        Dim i As Short
        Dim nup As Short
        Dim flg As Boolean
        ' The extra pass i = nef + 1 checks the last bay's column 5, which is the rightmost column
        ' foot.
        For i = 1 To nef + 1
            If i = nef + 1 Then
                nup = i - 1
                flg = (nu = pnef(nup, 5))
            Else
                nup = i
                flg = (nu = pnef(nup, 1))
            End If
            If flg Then
                Return "Pied Poteau " & 100 + i
            End If
        Next i
        ' The leftmost and rightmost heads become eave ends when the matching foot column holds 0.
        If nu = pnef(1, 2) Then
            If pnef(1, 1) = 0 Then
                Return "Extrêmité Auvent Gauche"
            Else
                Return "Tête Poteau 101"
            End If
        End If
        If nu = pnef(nef, 4) Then
            If pnef(nef, 5) = 0 Then
                Return "Extrêmité Auvent Droit"
            Else
                Return "Tête Poteau " & 100 + nef + 1
            End If
        End If
        Dim no2 As Short
        Dim no3 As Short
        Dim noN As Short
        ' Between bays nup-1 and nup, the higher of the two rafter end nodes is the column head;
        ' the other is named as a rafter start or end. When both y values are equal, no3 is taken
        ' as the head.
        For nup = 2 To nef
            no2 = pnef(nup - 1, 4)
            no3 = pnef(nup, 2)
            If no2 > 0 And no3 > 0 Then
                ' If no2 and no3 are the same node, the head case matches first, so the rafter
                ' labels are not reached.
                noN = IIf(yzz(no2) > yzz(no3), no2, no3)
                Select Case nu
                    Case noN
                        Return "Tête Poteau " & 100 + nup
                    Case no2
                        Return "Fin Arba Nef " & nup - 1
                    Case no3
                        Return "Debut Arba Nef " & nup
                End Select
            End If
        Next nup
        ' The ridge is reported only for bays that EstNef2versants accepts.
        For nup = 1 To nef
            If EstNef2versants(nup) Then
                If nu = pnef(nup, 3) Then
                    Return "Faitage Nef " & nup
                End If
            End If
        Next nup
        Return ""

    End Function
    ''' <summary>
    ''' A bay is taken as two-sloped when its column 3 node differs from both columns 2 and 4.
    ''' Numbers above nef or below 0 give False; 0 itself is accepted.
    ''' </summary>
    Public Function EstNef2versants(ByRef nunef As Short) As Boolean
        If nunef < 0 Or nef < nunef Then Return False

        Return pnef(nunef, 2) <> pnef(nunef, 3) And pnef(nunef, 3) <> pnef(nunef, 4)
    End Function
    ''' <summary>
    ''' Straight-line length between the bar's end nodes, e.g. (0,0) to (3,4) gives 5; the result is
    ''' 0 if either end node number is not positive.
    ''' </summary>
    Public Function BAR_Length(ByRef j As Short) As Single
        Dim dxb As Single
        Dim dYB As Single
        Dim bn1 As Short = jzz(j, 1) ' noeud début
        Dim bn2 As Short = jzz(j, 2) ' noeud fin

        If bn1 > 0 And bn2 > 0 Then
            dxb = xzz(bn2) - xzz(bn1)
            dYB = yzz(bn2) - yzz(bn1)
            Return Math.Sqrt(dxb * dxb + dYB * dYB)
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Builds the text for one bolt line: count (unless NoNbr), lib_Renamed and diameter, class
    ''' (unless NoCls), and length only when Aff_EpSer is set and the length is positive. Line
    ''' numbers outside 1 to nbLstBou, or above MAXBOUATT, give "".
    ''' </summary>
    Public Function PtqAtt_LibBouLst(ByVal nuPtqAtt As Short, ByVal nuLstBou As Short, Optional ByRef NoNbr As Boolean = False, Optional ByRef NoCls As Boolean = False, Optional ByRef Aff_EpSer As Boolean = False) As String
        PtqAtt_LibBouLst = ""
        If nuLstBou < 1 Or MAXBOUATT < nuLstBou Then Exit Function
        With PtqAtt(nuPtqAtt)
            ' nbLstBou, not the array size, limits which lines are valid, so entries past the
            ' count are never shown.
            If nuLstBou > .nbLstBou Or .nbLstBou = 0 Then Exit Function
            With .LstBou(nuLstBou)
                If Not NoNbr Then PtqAtt_LibBouLst = CmpTC(.Nbr)
                PtqAtt_LibBouLst = PtqAtt_LibBouLst & .lib_Renamed & CmpTC(.dia)
                If Not NoCls Then PtqAtt_LibBouLst = PtqAtt_LibBouLst & " " & COMMUN.ChgComma(.cls)
                If 0 < .lng And Aff_EpSer Then PtqAtt_LibBouLst = PtqAtt_LibBouLst & " L" & CmpTC(.lng)
            End With
        End With
    End Function

    ''' <summary>
    ''' Sets the graphic text size to 4 × the chosen size with a 0.6 factor, e.g. a size of 1.5
    ''' gives Gcsize(6, 0.6). Type 0 uses the global taille, and any other value uses that type's
    ''' Text_Csize.
    ''' </summary>
    Public Sub GCsizeTXT(Optional ByRef attTYP As Short = 0)
        Dim nu As Integer
        Dim csize As Single
        If attTYP = 0 Then
            ' A size below 0.1 is replaced by 1 and written back to the stored setting, so the
            ' correction persists.
            If taille < 0.1 Then taille = 1
            csize = taille
        Else
            nu = attTYP
            If OptAffAtt(nu).Text_Csize < 0.1 Then OptAffAtt(nu).Text_Csize = 1
            csize = OptAffAtt(nu).Text_Csize
        End If
        GRAPH.Gcsize(4 * csize, 0.6)
    End Sub
    ''' <summary>
    ''' Same scaling as GCsizeTXT but for dimension text: the cotation font size for type 0, or the
    ''' type's Cota_Csize otherwise.
    ''' </summary>
    Public Sub GCsizeCOT(Optional ByRef attTYP As Short = 0)
        Dim csize As Single
        If attTYP = 0 Then
            csize = FNT_tab(fntCOT).CSize
        Else
            csize = OptAffAtt(attTYP).Cota_Csize
        End If
        ' Unlike GCsizeTXT, a non-positive size is replaced by 1 only for this call and is not
        ' stored.
        If csize <= 0 Then csize = 1
        GRAPH.Gcsize(4 * csize, 0.6)

    End Sub

    ''' <summary>
    ''' Counts the existing joint types that at least one joint uses; Exit For stops after the first
    ''' match, so each type is counted once.
    ''' </summary>
    Public Function NbTypAtt_Utilisés() As Short
        Dim nu As Short
        Dim attid As Short
        Dim cpt As Short
        For nu = 1 To 30
            If OptAffAtt(nu).exist Then
                For attid = 1 To NbPtqAtt
                    If PtqAtt(attid).JType = nu Then
                        cpt = cpt + 1
                        Exit For
                    End If
                Next attid
            End If
        Next nu

        Return cpt
    End Function

    ''' <summary>
    ''' Counts the joint types among 1 to 30 whose exist flag is set, whether or not any joint uses
    ''' them.
    ''' </summary>
    Public Function NbTypAtt_Total() As Short
        Dim nu As Short
        Dim cpt As Short
        For nu = 1 To 30
            If OptAffAtt(nu).exist Then cpt = cpt + 1
        Next nu
        Return cpt
    End Function

    ''' <summary>
    ''' Returns 0 when the node is bar b's start, 1 when it is the end, and -1 otherwise. A bar
    ''' whose two ends are the same node reports 0.
    ''' </summary>
    Public Function Noe2ExtBar(ByRef b As Short, ByRef nunoe As Short) As Short
        Dim nunoe_x As Short = nunoe
        If (nunoe_x = jzz(b, 1)) Then Return 0

        If (nunoe_x = jzz(b, 2)) Then Return 1
        Return -1
    End Function
    ''' <summary>
    ''' True for the three base types that PtqAtt_LoadCfg_Bases configures with a single bar; the
    ''' two circular-tube base types are not included.
    ''' </summary>
    Public Function JType_Bases(ByVal JType As e_JType) As Boolean
        Select Case JType
            Case e_JType.Base_Cut, e_JType.Base_Isection, e_JType.Base_RectTube
                Return True
            Case Else
                Return False
        End Select

    End Function
    ''' <summary>
    ''' True for both splices, the beam-to-beam knee and the flange joint, all configured with two
    ''' bars; the beam-to-column and gusset types are not included.
    ''' </summary>
    Public Function JType_BeamEnds(ByVal JType As e_JType) As Boolean
        Select Case JType
            Case e_JType.Splice1, e_JType.Enc_PouPou, e_JType.TubeBride, e_JType.Splice2
                Return True
            Case Else
                Return False
        End Select

    End Function

End Module
