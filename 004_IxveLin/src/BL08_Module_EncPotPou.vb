' Holds the working data of one type-8 connection, a beam-to-column joint, in the shared record
' Att08, along with its display options and list of errors. BL08_TplCodes turns a template code
' into text taken from Att08 and from the common tables. The remaining routines read the module's
' settings from the configuration, write the common graphic options to a file, and show the list
' of errors.
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports IxveLin.COMMUN

Module BL08_Module_EncPotPou
  '---------------------------------------------- Module BL08 "attache poutre / poteau"
  Const attTYP As Short = 8
  Const nprg = "ML_ATT08"

  ''' <summary>
  ''' Filled by ini_OA from OptAffAtt(attTYP), which holds the display options for this connection
  ''' type.
  ''' </summary>
  Private OA As t_OptAffAtt

  '--------------------------------------------- variables relatives à une BL08
  Public BL08_AutoVerif As Boolean

  Public Att08 As t_att08
  ''' <summary>
  ''' The POT and POU sides each keep a section as entered (_ini) and a turned copy used for
  ''' calculation, plus a material number and a coating number.
  ''' </summary>
  Public Structure t_att08
    Dim POT_sec_ini As t_section ' section de calcul
    Dim POT_sec As t_section ' section de calcul tournée
    Dim POT_numat As Short
    Dim POT_nurev As Short
    Dim POU_sec_ini As t_section ' section de calcul
    Dim POU_sec As t_section ' section de calcul tournée
    Dim POU_numat As Short
    Dim POU_nurev As Short
    Dim NbFileV As Short
    Dim NbBou As Short
    Dim BouFic As Single
    Dim BouClasse As Tclas
    Dim BouDia As Tbou
    Dim BouJeu As Single
    Dim NbGrpBou As Short
    '------------------------------------------ gestion des erreurs
    Dim nberr As Short
    <VBFixedArray(20)> Dim lsterr() As String
    ''' <summary>
    ''' A structure cannot declare a parameterless Sub New, so this one takes a dummy argument; it
    ''' sizes lsterr to 21 entries (0 to 20) so that errors can be stored straight away.
    ''' </summary>
    Public Sub New(dummy As Integer)
      ReDim Me.lsterr(20)
    End Sub
    ''' <summary>
    ''' Copies the record field by field; lsterr is reallocated and filled one entry at a time
    ''' because assigning the array would leave both records sharing one array.
    ''' </summary>
    Public Sub setFrom(val As t_att08)
      Me.POT_sec_ini = val.POT_sec_ini
      Me.POT_sec = val.POT_sec
      Me.POT_numat = val.POT_numat
      Me.POT_nurev = val.POT_nurev
      Me.POU_sec_ini = val.POU_sec_ini
      Me.POU_sec = val.POU_sec
      Me.POU_numat = val.POU_numat
      Me.POU_nurev = val.POU_nurev
      Me.NbFileV = val.NbFileV
      Me.NbBou = val.NbBou
      Me.BouFic = val.BouFic
      Me.BouClasse = val.BouClasse
      Me.BouDia = val.BouDia
      Me.BouJeu = val.BouJeu
      Me.NbGrpBou = val.NbGrpBou
      Me.nberr = val.nberr
      ReDim Me.lsterr(UBound(val.lsterr))
      For k As Short = 0 To UBound(val.lsterr)
        Me.lsterr(k) = val.lsterr(k)
      Next
    End Sub
  End Structure

  '================================================= conventions de nom
  '/ _titre_stru --> Titre de la structure
  '=========================================================================

  Function BL08_TplCodes(ByRef c As String) As String
    ' POT., POU. and OPT.AFF_ codes are sent by their prefix to that side of Att08 or to
    ' OptAffAtt_TplCodes; every other code goes through the Select. A coating number of 0 gives an
    ' empty string, and an unknown code gives "???".
    Dim r As String = ""
    BL08_TplCodes = ""
    If wStrLeft(c, "POT.") Then
      If c = "SEC_NOM" Then
        r = LibelléSection(Att08.POT_sec_ini)
      ElseIf wStrLeft(c, "SEC_") Then
        wSECTION(c, r, Att08.POT_sec.pro)
      ElseIf c = "MAT" Then
        r = NomMateriau(Att08.POT_numat)
      ElseIf c = "REV" Then
        r = IIf(Att08.POT_nurev <> 0, rev(Att08.POT_nurev).nom, "")
      End If
    ElseIf wStrLeft(c, "POU.") Then
      If c = "SEC_NOM" Then
        r = LibelléSection(Att08.POU_sec_ini)
      ElseIf wStrLeft(c, "SEC_") Then
        wSECTION(c, r, Att08.POU_sec.pro)
      ElseIf c = "MAT" Then
        r = NomMateriau(Att08.POU_numat)
      ElseIf c = "REV" Then
        r = IIf(Att08.POU_nurev <> 0, rev(Att08.POU_nurev).nom, "")
      End If
    ElseIf wStrLeft(c, "OPT.AFF_") Then
      r = OptAffAtt_TplCodes(c)
    Else

      Select Case c

        Case "TITRE_STRUCTURE"
          r = TitreStructure
        Case "TITRE_ATTACHE"
          r = TitreAttache

        Case "NBERR"
          r = Att08.nberr

        Case "BOU.NFILEV"
          r = Att08.NbFileV
        Case "BOU.NFILEH"
          r = Att08.NbBou
        Case "BOU.NBBOU"
          ' The total bolt count is derived: for example, 2 vertical rows of 4 bolts each give 8.
          r = Att08.NbFileV * Att08.NbBou
        Case "BOU.FIC"
          r = Att08.BouFic
        Case "BOU.TYP"
          r = libbou
        Case "BOU.CLS"
          r = ChgComma(Att08.BouClasse.ClasBou)
        Case "BOU.SIGADM"
          r = valPRS(Att08.BouClasse.sig)
        Case "BOU.COEFPV"
          r = [kPVs]

        Case "BOU.DIA"
          r = Att08.BouDia.diabou
        Case "BOU.DTR"
          r = valDIM(Att08.BouDia.DiaTrou)
        Case "BOU.DIA_CLE"
          r = valDIM(Att08.BouDia.DiaCle)
        Case "BOU.DIA_RONDELLE"
          r = valDIM(Att08.BouDia.DiaRond)
        Case "BOU.NBGRP"
          r = Att08.NbGrpBou
        Case "BOU.SEC_CIS"
          r = valSEC(Att08.BouDia.surf)

        Case Else
          r = "???"
      End Select

    End If
    BL08_TplCodes = r
  End Function

  Sub BL08_Graph_LstErr()
    BL_Graph_LstErr(Att08.nberr, Att08.lsterr, OptAffAtt(attTYP).Aff_NbErr)
  End Sub

  Sub BL08_Data_def()
  End Sub


  Sub BL08_Load_Cfg()
    ' Any nonzero stored value, negative or positive, turns automatic checking on; the default of
    ' -1 also turns it on.
    BL08_AutoVerif = (Math.Abs(GCfgInt(Prog, "BL08_AutoVerif", -1)) <> 0)
    OptAffAtt_Gcfg((COMMUN.e_JType.Enc_PouPot))
  End Sub

  Sub BL08_Load(ByRef f As String, Optional ByRef SaveName_LastNames As Boolean = True, Optional ByRef NoLoad_All As Boolean = False)


  End Sub

  Sub BL08_OPTGRA_save(ByRef f As String)
    ' FreeFile returns a file number not yet in use; the file is closed once OPTGRA_Save_Cmn has
    ' written the common options for type 8.
    Dim n As Short = FreeFile()
    COMMUN.FileOpen(n, f, OpenMode.Output)
    OPTGRA_Save_Cmn(n, attTYP)
    FileClose(n)
  End Sub


  Sub BL08_calcul()

  End Sub

  Sub BL08_OPTGRA_Load(ByVal f As String)
  End Sub

  Private Sub ini_OA()
    OA = OptAffAtt(attTYP)
    BL_ini_OA(COMMUN.e_JType.Enc_PouPot)
  End Sub


End Module
