' Public structures, size constants and global arrays that any code in the project can read or
' write, plus public procedures for data files, templates, command parameters, drawing,
' calculation and mail. Most procedures here contain no statements, so calling them changes no
' state. The functions among them that assign no result return their type's default, zero or
' False. The few with bodies either return a fixed value, forward to another routine, or, in
' calculML's case, call redess unless told not to. Option Strict Off lets the file use implicit
' narrowing conversions and late-bound calls.
Option Strict Off
Option Explicit On
Imports visual_basic = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports RTFENGINECOMLib

Module XX_Module
    '_______________________________________________________________________________'
    Public Structure t_pha
        ''' <summary>
        ''' This is the structure's only field. Members declared with Dim inside a Structure are
        ''' Public, so any code can set i directly.
        ''' </summary>
        Dim i As Short
        ''' <summary>
        ''' A VB structure cannot declare a parameterless Sub New. This constructor ignores dummy
        ''' and leaves i at 0, so New t_pha(5) produces the same value as an unconstructed element
        ''' of PHA_tab.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
        End Sub
    End Structure
    '_______________________________________________________________________________'
    Public Structure t_OptAffAtt
        ''' <summary>
        ''' Both fields are public because they are declared with Dim, and they read 0 in every
        ''' OptAffAtt element until something assigns them.
        ''' </summary>
        Dim Text_Csize As Single
        Dim Cota_Csize As Single
    End Structure
    '_______________________________________________________________________________'
    Public Const maxpha As Short = 10 'V13
    ''' <summary>
    ''' A VB array bound is the highest index, so with maxpha = 10 this array holds 11 elements,
    ''' indexes 0 to 10. FicCmbAuto uses the same bound and also has 11 slots.
    ''' </summary>
    Public PHA_tab(maxpha) As t_pha

    Public Cot_Taille As Single
    Public taille As Single
    Public att_typ As Short '//?

    Public NbNivmac As Short

    ''' <summary>
    ''' NuFicMac and NomMac are declared with this bound, so each has 5 slots, indexes 0 to 4, not
    ''' 4.
    ''' </summary>
    Public Const MAXNIVMAC As Short = 4
    Public nuENREG As Short
    Public nucmd As Short

    Public Ass_Trace_Sub As Boolean

    ': IMA-006 <-------------------------------------------------------------------------
    Public cmd As String
    Public Ass_Aff_NuPara As Short
    Public Ass_Trace_ExprNum As Short
    Public ligne As String
    '___________________________________________________________
    Public Default_interline As Single
    Public CoefCsizePRN As Single

    Public nutpl As Short
    '_______________
    Public nef As Short
    Public nbcmb As Short
    ':Test de la structure suivant les cas des noeuds de départ
    Public StructureNoeDep As Boolean
    '_______________________________________________________________________________
    Public OptAffAtt(1) As t_OptAffAtt
    '_______________________________________________________________________________
    Public NuFicMac(MAXNIVMAC) As Short
    '_______________________________________________________________________________
    Public NomMac(MAXNIVMAC) As String
    '_______________________________________________________________________________
    Public Const JVMAXNOE As Short = 300
    '_______________
    'nouvelles dimensions de tableaux
    '_______________
    Public Const MAXNOE As Short = 200
    Public Const MAXBAR As Short = 300
    Public Const MAXGRP As Short = 900 '<----------
    '_______________________________________________________________________________
    '//?
    Public ncmb(1000) As String
    Public nbFicCmbAuto As Short
    Public FicCmbAuto(maxpha) As String
    Public ZoneAuto As Boolean
    ''' <summary>
    ''' A bound of 1 gives two entries, indexes 0 and 1. Aff_Tpl and OptAffAtt use the same bound.
    ''' </summary>
    Public TPL_FileName(1) As String
    Public Aff_Tpl(1) As Short ':00-OK

    '_______________________________________________________________________________
    Public Sub OpenFicPara()
    End Sub

    '_______________________________________________________________________________
    Public Sub SaveDATA(ByRef fic As String)

    End Sub
    '_______________________________________________________________________________

    Public Sub loadDATA(ByRef fic As String, ByRef flag As Boolean)

    End Sub
    '_______________________________________________________________________________
    Public Sub ResetFicPara()

    End Sub
    '_______________________________________________________________________________
    Public Sub redess()

    End Sub

    '_______________________________________________________________________________
    Public Sub mlgraph(ByRef periph As e_Periph_graph)

    End Sub
    '_______________________________________________________________________________
    ':ok
    Public Function TPL_ReplaceCode(ByRef periph As e_Periph_graph, ByRef w As String) As String
        ' Returns w unchanged whatever periph holds. Although both parameters are ByRef, neither
        ' is assigned here, so the caller's variables keep their values.
        TPL_ReplaceCode = w
    End Function
    '_______________________________________________________________________________
    Public Sub calcul(ByRef l As String, ByRef NoHis As Boolean)

    End Sub
    '_______________________________________________________________________________
    ':Lecture d'un paramètre dans une ligne de commande
    Public Function LectPara(ByRef nupara As Short, ByRef l As String) As Double

    End Function
    '_______________________________________________________________________________
    Public Sub inisaisie()

        '08_OK

    End Sub
    '_______________________________________________________________________________
    ':ok
    Public Sub ouvreExecMac(ByRef fic As String)

    End Sub
    '_______________________________________________________________________________
    Public Function LectParaLib(ByRef nupara As Short) As String
        ' Returns the empty string for every nupara, so a caller cannot tell one parameter from
        ' another by this result.
        LectParaLib = ""
    End Function
    '_______________________________________________________________________________
    Public Sub EcritParaVal(ByRef nupara As Short, ByRef w As String)

    End Sub

    '_______________________________________________________________________________
    ': OPTGRA_save()</V14>
    Public Sub OPTGRA_save(ByRef f As String, Optional ByRef inclure_recadrer As Boolean = False, Optional ByRef AjMnuDer As Boolean = True)

    End Sub
    '_______________________________________________________________________________
    Public Sub NoteTXT_Editer(ByRef f As String, Optional ByRef periph As Short = 0, Optional ByRef NoClose As Boolean = False)

    End Sub
    '_______________________________________________________________________________
    Public Function TPL_Load(ByRef mode As Short) As Boolean

    End Function
    '_______________________________________________________________________________
    Public Sub ProgCodes(ByRef prop As String)

    End Sub
    '_______________________________________________________________________________
    Public Function nbXXX(Optional ByRef obj_nom As String = "") As Short
    End Function
    '_______________________________________________________________________________
    Public Sub cmdCHAIN()

    End Sub
    '_______________________________________________________________________________
    Public Sub cmdPARA_AJ_FLAG()
    End Sub
    '_______________________________________________________________________________
    Public Sub FermExecNiv()


    End Sub
    '_______________________________________________________________________________
    Public Sub mllectu()
    End Sub
    '_______________________________________________________________________________
    Public Sub calculML(Optional ByRef CalOptim As Boolean = False, _
                        Optional ReCal_OnSecChg As Boolean = False, _
                        Optional ByRef NoRedess As Boolean = False)

        ' NoRedess defaults to False, so a plain calculML() call always ends in redess. CalOptim
        ' and ReCal_OnSecChg are accepted but never read, so passing True for either has no effect
        ' here.
        If Not NoRedess Then Call redess()

    End Sub
    '_______________________________________________________________________________
    Public Sub CalculExpression()
    End Sub

    '_______________________________________________________________________________
    Public Function Lib_Rep_FileX(ByRef i As Short) As String
        ' Returns the empty string for every i. Lib_Rep_FileY below behaves the same way.
        Lib_Rep_FileX = ""
    End Function
    '_______________________________________________________________________________
    Public Function Lib_Rep_FileY(ByRef i As Short) As String
        Lib_Rep_FileY = ""
    End Function
    '_______________________________________________________________________________
    Public Sub test_SurSavMLF_AutoSavUTI()

    End Sub
    '_______________________________________________________________________________
    Public Sub init_données_prog(ByRef b As Boolean)
    End Sub
    '_______________________________________________________________________________
    ': OPTGRA_load()
    Public Sub OPTGRA_load(ByRef f As String, Optional ByRef b As Boolean = False)
    End Sub
    '_______________________________________________________________________________
    Public Sub NoteRTF_Editer(ByRef f As String, ByRef rtf As GrRtfDocumentEngine)

    End Sub
    '_______________________________________________________________________________
    ': Exec_SeqTraçage()
    '_______________________________________________________________________________
    Public Sub Exec_SeqTraçage(ByRef c As String, ByRef SimulTracChq As Boolean)


    End Sub
    '_______________________________________________________________________________
    Public Sub Ini_TabNoe()

    End Sub
    '_______________________________________________________________________________
    ':ok
    Public Sub ML_LimStr(ByRef xminZoom As Single, ByRef xmaxZoom As Single, ByRef yminZoom As Single, ByRef ymaxZoom As Single)


    End Sub
    '_______________________________________________________________________________
    ':-ok
    Public Sub ChoixZoneAuto()

    End Sub
    '_______________________________________________________________________________
    Public Sub TPL_Form_KeyDown_CtrlK()

    End Sub

    '_______________________________________________________________________________
    ': Exec_SeqTraçageRTF()
    Public Sub Exec_SeqTraçageRTF(ByRef c As String, ByRef device As e_SeqDraw_device, ByRef rtf As GrRtfDocumentEngine)


    End Sub
    '_______________________________________________________________________________
    Public Sub PRG_SendAnEmail()
        ' The catalogues have no study file: the mail carries the files every program attaches.
        Dim Nb As Short = 0
        ' The bound 12 gives 13 slots, indexes 0 to 12. Nb starts at zero, so the attachment list
        ' is built from an empty count.
        Dim FileList(12) As String
        ' This call runs before SendAnEmail, so whatever count and entries it records in Nb and
        ' FileList are what the mail receives. Reversing the two calls would send an empty list.
        Add_CommonAttachedFiles(Nb, FileList)
        ' The mail subject comes from titre_prog. The two empty strings and the skipped fourth
        ' argument are passed by position, and the final True is forwarded as given.
        SendAnEmail(titre_prog, "", "", , Nb, FileList, True)
    End Sub
    '_______________________________________________________________________________
    Public Sub PEN_TabInit_Prog()

    End Sub
    '_______________________________________________________________________________
    Public Sub cmdcmn()
        ' The whole command is delegated to cmn_ml_jv.cmd_cmn_ml_jv, and this module adds nothing
        ' before or after that call.
        Call cmn_ml_jv.cmd_cmn_ml_jv() '<-- Version 905
    End Sub
    '_______________________________________________________________________________
End Module
