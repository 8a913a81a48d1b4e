' Holds the shared state for one beam-and-plate connection and the routines that store its
' attachment points and write its text save records. BL07_Stock_PA adds or updates entries in the
' module-level a07_PA table and stores each point's abscissa in the frame given by A07_P0 and
' A07_DIRPLA, so those two and the table must be set up before the first call. The save routines
' write keyword lines with PrintLine to a file number the caller has already opened. BL07_Save_Pou
' also reads the end mode from the global a07_BAR instead of from the beam record it is given.
' BL07_Save_Platine writes its two end points through BL07_Save_PA.
Imports Microsoft.VisualBasic.FileIO.FileSystem

Partial Module BL07_Module_EncPouPou

    Private Const attTYP = CShort(7)
    Private OA As CMN_PTQ_ATT.t_OptAffAtt

    'orienté vers le ND
    Private NiEff() As Single
    Private NiConseil() As String
    Private NiFormul1() As String
    Private NiFormul2() As String
    Private nNi As Short
    Private Ni4Eff() As Single
    Private Ni4Formul1() As String
    Private Ni4Formul2() As String
    Private nNi4 As Short

    Private xass, yass As Single
    Private Const NMAX_WLD As Short = 20
    Private MsgRaid_NoBouExt_ini As Boolean

    'Booleano de sélection pour l'élévation du pouppoupou
    Public ED07_grpbou As Short
    Public ED07_tabbou1 As Boolean
    Public ED07_TabBou1_Notas As Boolean ' Tableau de boulons 1
    Public ED07_tabbou1_XL As Boolean
    Public ED07_tabbou1_pb As Boolean
    Public ED07_tabbou1_grp As Boolean
    Public ED07_tabbou1_nuPA As Boolean
    Public ED07_tabbou1_XPlaSUP As Boolean
    Public ED07_tabbou1_XPlaINF As Boolean
    Public ED07_tabbou1_XPivSUP As Boolean
    Public ED07_tabbou1_XPivINF As Boolean
    Public ED07_tabbou2 As Boolean
    Public ED07_TabBou2_Notas As Boolean 'Tableau de boulons 2
    Public ED07_tabbou2_DINF_nubou As Boolean
    Public ED07_tabbou2_DINF_nugrp As Boolean
    Public ED07_tabbou2_DINF_XPiv As Boolean
    Public ED07_tabbou2_DINF_type As Boolean
    Public ED07_tabbou2_DINF_N1ini As Boolean
    Public ED07_tabbou2_DINF_N1F0 As Boolean
    Public ED07_tabbou2_DINF_N1F1 As Boolean
    Public ED07_tabbou2_DINF_N1F2 As Boolean
    Public ED07_tabbou2_DINF_reduc As Boolean
    Public ED07_tabbou2_DINF_N1cal As Boolean
    Public ED07_tabbou2_DINF_MZcal As Boolean
    Public ED07_tabbou3 As Boolean
    Public ED07_TabBou3_Notas As Boolean 'Tableau de boulons 3
    Public ED07_tabbou3_DSUP_nubou As Boolean
    Public ED07_tabbou3_DSUP_nugrp As Boolean
    Public ED07_tabbou3_DSUP_xPiv As Boolean
    Public ED07_tabbou3_DSUP_type As Boolean
    Public ED07_tabbou3_DSUP_N1ini As Boolean
    Public ED07_tabbou3_DSUP_N1F0 As Boolean
    Public ED07_tabbou3_DSUP_N1F1 As Boolean
    Public ED07_tabbou3_DSUP_N1F2 As Boolean
    Public ED07_tabbou3_DSUP_reduc As Boolean
    Public ED07_tabbou3_DSUP_N1cal As Boolean
    Public ED07_tabbou3_DSUP_MZcal As Boolean

    Public ED07_tabPA As Short
    Public A07_edPA As t07_AffPA
    Public ED07_PA_colXpivINF As Boolean
    Public ED07_PA_colXpivSUP As Boolean

    Public ED07_SecPlaD As Short
    Public ED07_SecPlag As Short
    Public ED07_DistMinMax As Boolean
    Public ED07_WLD As Boolean
    Public ED07_Pivots As Boolean
    Public ED07_ResRecap As Boolean    'XC
    Public ED07_vbou As Boolean
    Public UTI2_A07_Fic_Faitages, UTI2_A07_Fic_Autres As String
    ''' <summary>
    ''' The enum value is the upper bound, so the array holds
    ''' e07_Bou_RepartMode.a07_BouRepartMode_LstX + 1 strings, indexed from 0.
    ''' </summary>
    Public A07_LstRepartMode(e07_Bou_RepartMode.a07_BouRepartMode_LstX) As String
    Public A07_NbRepartMode As Short

    Public A07_AffPointAccroch As Short
    Public A07_NoErrPouG As Boolean



#Region "Load Pou01"


    ''' <summary>
    ''' The three view constants 0, 1 and 2 line up with the indices of A07_AffPA, which is declared
    ''' with an upper bound of 2.
    ''' </summary>
    Public Const A07_VueElev As Short = 0, A07_VuePlat As Short = 1, A07_VuePers As Short = 2
    Public A07_AffPA(2) As t07_AffPA
    Public A07_XVuePlat As Single
    Public A07_YVuePlat As Single
    Public A07_Pla_Debordsup_Cot As Short
    Public A07_Pla_Debordinf_Cot As Short
    Public A07_OptGenBou_tri As Short
    Public A07_SupprBouCollision As Boolean
    Public A07_EpsBouCollision As Single
    Public A07_MsgDétailCollision As Boolean
    Public A07_MsgRappelsConstructifs As Boolean
    Public A07_Haunch_in_StandardFiles As Boolean

#End Region

#Region "ED07 GROUPES BOULONS"
    Public Const A07_MAXGRPBOU As Short = 9
    Public Const A07_MAX_LSTDST_BOU As Short = 10
    Public Const A07_MAXBOU As Short = 100
    Public Const A07_derOBJ As Short = 99
#End Region

#Region "t07_Barres ---------------------------"
    Const a07_MAX_AILE = CShort(6)
    Public a07_BAR As t07_Barres
    Public a07_VAL As t07_val
#End Region

#Region "t07_pa ==========================="
    Const a07_MAX_PA As Short = 100 'nb max de points d'attache d'un profil
    ''' <summary>
    ''' Counts the filled slots. Slot 0 is never filled, because the first added point takes index
    ''' 1. Being a Byte, it caps the count at 255 whatever size a07_PA is given.
    ''' </summary>
    Private a07_PA_n As Byte 'nb de points réels
    ''' <summary>
    ''' Dynamic array: BL07_Stock_PA sizes its checks by UBound of this array, not by a07_MAX_PA.
    ''' </summary>
    Private a07_PA() As t07_PA 'tableau de stockage

#End Region

    'BL07_Axes
    Private A07_P0 As point2D
    Private A07_DIRPLA As point2D

    'BL07_ChgLng
    Private A07_PlaPlan As t_line2d


#Region "BL07_Gestion_des_unites ======================================="
    ''' <summary>
    ''' Returns the index where the point was stored, or 0 when nothing was stored, since the result
    ''' is only assigned on success. When nuPA is 0 on entry, a new slot is appended and nuPA is set
    ''' to it by reference. For example, with a07_PA_n = 3 and UBound = 100, nuPA becomes 4 and 4 is
    ''' returned. When the count already equals UBound, 0 is returned and nuPA stays 0.
    ''' </summary>
    Private Function BL07_Stock_PA(ByRef p As point2D _
                    , ByRef typ As e07_PA_typ _
                    , ByRef PosV As CONSTANT.e_PosV _
                    , ByRef num As Short _
                    , ByVal coté As CONSTANT.e_PosH _
                    , Optional ByRef nuPA As Short = 0 _
                    , Optional ByRef ndxBOU As Short = 0 _
                    ) As Short

        If nuPA = 0 Then
            'le PA n'existe pas on l'ajoute
            If a07_PA_n = UBound(a07_PA) Then GoTo Sortie
            a07_PA_n += 1
            nuPA = a07_PA_n
        Else 'le PA existe déja on actualise ses données
            ' An existing index must lie between 1 and a07_PA_n. A negative index, or one beyond
            ' the points added so far, leaves the table untouched and returns 0.
            If nuPA < 0 Or a07_PA_n < nuPA Then GoTo Sortie
        End If

        ' Only the x component of the P_local result is kept. It is computed from the module
        ' origin A07_P0 and direction A07_DIRPLA, so these must describe the current plate before
        ' points are stored.
        Dim x As Single = P_local(A07_P0, A07_DIRPLA, p, False).x 'abscisse le PA dans le repère local de la platine

        If nuPA <= UBound(a07_PA) Then
            With a07_PA(nuPA)
                .p = p
                .num = num
                .ndx = ndxBOU
                .PosH = coté
                .typ = typ
                .PosV = PosV
                .X = x
                BL07_Stock_PA = nuPA
            End With
        End If
Sortie:
    End Function
#End Region


#Region "SAVE ----------------------------------------------------------------------"
    Private Sub BL07_Save_Jar(ByRef nusav As Short, ByRef Jar As t07_Jarret)
        PrintLine(nusav, "  TYP " & Jar.typ)
        PrintLine(nusav, "  LNG " & SDec(Jar.lng))
        PrintLine(nusav, "  H   " & ChgComma(Jar.hdeb_ini, Jar.hfin_ini))
        SaveSec(nusav, " SEC ", Jar.sec, False)
    End Sub

    Private Sub BL07_Save_RenBouExt(ByRef nusav As Short, ByRef pos As String, ByRef ren As t07_RenBouExt)
        Dim txt As String = "  REN_BOU_EXT." & pos
        PrintLine(nusav, txt & " E   " & ChgComma(ren.e_ini, ren.e))
        PrintLine(nusav, txt & " H   " & ChgComma(ren.H_ini, ren.h))
        PrintLine(nusav, txt & " L   " & ChgComma(ren.lng_Ini, ren.lng, ren.LngTout))
        PrintLine(nusav, txt & " B   0 " & ChgComma(ren.b))
        PrintLine(nusav, txt & " MAT " & MatIni_nu2str(ren.numat_ini))
    End Sub


    ''' <summary>
    ''' Maps a material code to its save text: -1 gives "=POU", 0 gives "=PLA", and a positive code
    ''' gives the material name. Any value below -1 falls through every case and yields an empty
    ''' string.
    ''' </summary>
    Private Function MatIni_nu2str(ByRef numat_ini As Short) As String
        Dim a As String = ""
        Select Case numat_ini
            Case -1 : a = "=POU"
            Case 0 : a = "=PLA"
            Case Is > 0 : a = NomMateriau(numat_ini)
        End Select
        Return a
    End Function


    Private Sub BL07_Save_RenAile(ByRef nusav As Short, ByRef pos As String, ByRef ren As t07_RenAile)
        Dim txt As String = "  REN_AILE." & pos
        PrintLine(nusav, txt & " TYP " & ren.typ)
        PrintLine(nusav, txt & " LNG " & ChgComma(ren.L_ini, ren.l))
        PrintLine(nusav, txt & " MAT " & MatIni_nu2str(ren.numat_ini))
        PrintLine(nusav, txt & " E   " & ChgComma(ren.e_ini, ren.e))
        PrintLine(nusav, txt & " B   " & ChgComma(ren.b_ini, ren.b))
    End Sub

    ''' <summary>
    ''' When blf is False, only the four reinforcement records are written and all beam data is
    ''' skipped. The flange records go SUP then INF, while the external bolt records go INF then
    ''' SUP.
    ''' </summary>
    Private Sub BL07_Save_Pou(ByRef nusav As Short, ByRef pou As t07_Poutre, ByRef blf As Boolean)

        ' vide réservé aux specs
        If blf Then
            PrintLine(nusav, "  TYP_POU " & CInt(pou.TypPou))
            PrintLine(nusav, "  MAT     " & NomMateriau(pou.numat))
            If pou.nurev > 0 Then PrintLine(nusav, "  REV     " & rev(pou.nurev).nom)
            SaveSec(nusav, "SECTION", pou.sec, False)

            PrintLine(nusav, "  HA.FIN  " & ChgComma(pou.Ha_fin))
            PrintLine(nusav, "  POS_SEC " & pou.SecPosY & " " & ChgComma(pou.SecDy))

            ' Print leaves the line open, and the matching case's PrintLine completes it with the
            ' two values that belong to that end mode. The mode comes from a07_BAR.FinMode, not
            ' from pou.
            Print(nusav, "  FIN_MODE  " & a07_BAR.FinMode & " ")
            Select Case a07_BAR.FinMode
                Case e07_FinPouMode.FinPouMode_XY : PrintLine(nusav, ChgComma(pou.FinX, pou.FinY))
                Case e07_FinPouMode.FinPouMode_PenteLng : PrintLine(nusav, ChgComma(pou.PENTE, pou.lng_Ini))
                Case e07_FinPouMode.FinPouMode_DxDy : PrintLine(nusav, ChgComma(pou.FinDx, pou.FinDy))
                Case e07_FinPouMode.FinPouMode_AngLng : PrintLine(nusav, ChgComma(pou.ang, pou.lng_Ini))
            End Select


            ' Both ART91 values are passed to Format_EFP with e_ZeroMode.formated. Each value is
            ' followed by its own text lines, the two formula strings for N_adm and the numax
            ' value for N_max.
            PrintLine(nusav, "  'ART91.N_adm   " & Format_EFP(pou.Nadm91, False, e_ZeroMode.formated))
            PrintLine(nusav, "  'ART91.FORMUL1 " & pou.Nadm91_f1)
            PrintLine(nusav, "  'ART91.FORMUL2 " & pou.Nadm91_f2)

            PrintLine(nusav, "  'ART91.N_max   " & Format_EFP(pou.Nmax91, False, e_ZeroMode.formated))
            PrintLine(nusav, "  'ART91.numax   " & pou.Nmax91_numax)
        End If

        BL07_Save_RenAile(nusav, "SUP", pou.RenAileSup)
        BL07_Save_RenAile(nusav, "INF", pou.RenAileInf)
        BL07_Save_RenBouExt(nusav, "INF", pou.RenBouExtInf)
        BL07_Save_RenBouExt(nusav, "SUP", pou.RenBouExtSup)
    End Sub
#End Region

    Private Sub BL07_Save_Platine(ByRef nusav As Short, ByRef pla As t07_Platine)
        ' The material line is written only for a positive code. For 0 or a negative code, no MAT
        ' line appears in the plate record.
        If pla.numat_ini > 0 Then PrintLine(nusav, "  MAT " & COMMUN.NomMateriau(pla.numat_ini))
        PrintLine(nusav, "  E   " & ChgComma(pla.e_ini, pla.e))
        PrintLine(nusav, "  B   " & ChgComma(pla.b_ini, pla.b))

        BL07_Save_PA(nusav, "P0", pla.p0, pla.P0_dx)
        BL07_Save_PA(nusav, "P1", pla.p1, pla.P1_dx)
        PrintLine(nusav, "  'LCAL    " & SDec(pla.lng))

        PrintLine(nusav, "  WLD.F " & SDec(pla.WLDf_a))
        PrintLine(nusav, "  WLD.W " & SDec(pla.WLDw_a))
        ' Because pla is passed ByRef, replacing a zero weld material with S235 also changes the
        ' caller's plate record, not just the saved text.
        If pla.WLD_numat = 0 Then pla.WLD_numat = COMMUN.S235.nu
        PrintLine(nusav, "  WLD.Q " & COMMUN.NomMateriau(pla.WLD_numat))

    End Sub

    Private Sub BL07_Save_PA(ByRef nusav As Short, ByRef w As String, ByRef p As t07_PA, ByRef dX As Single)
        ' Writes one space-separated line: the name, then the type as an integer, then num, then
        ' the horizontal side as an integer, then dX, then the vertical position as an integer,
        ' then the index. dX comes from the plate's P0_dx or P1_dx argument rather than from the
        ' point record.
        PrintLine(nusav, "  " & w & " " & CInt(p.typ) & " " & p.num & " " & CInt(p.PosH) & " " & SDec(dX) & " " & CInt(p.PosV) & " " & p.ndx)
    End Sub

End Module
