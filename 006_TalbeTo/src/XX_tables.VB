Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports RTFENGINECOMLib

Module XX_tables

    Private iniValTAB_EC3 As Boolean

    Public nuMnuTabMur As Short
    Public nuMnuTabPou As Short
    Public nuMnuTabPot As Short
    Public nuMnuTabDal As Short
    Public nuMnuTabCmbUSER As Short
    Public nuMnuTabPnd As Short
    Public nuMnuTabCmbAUTO As Short
    Public nuMnuTabEfL As Short
    Public nuMnuTabEfP As Short
    Public nuMnuTabEfS As Short
    Public nuMnuTabAtt As Short
    Public nuMnuTabCot As Short

    Private Table_NuPot As Short
    Private Table_NuPnd As Short
    Private Table_NuPou As Short
    '_______________________________________________________________________________
    Public Function ValPropXXX(ByRef nu As Short, Optional ByRef nucol As Short = 0, Optional ByRef v As Single = 0, Optional ByRef k As String = "", _
                    Optional ByRef obj_nom As String = "", Optional ByRef NoUse_XstDef As Boolean = False) As String

        Dim obj As String
        obj = VB.UCase(IIf(obj_nom = "", table_obj, obj_nom))

        k = VB.UCase(k)
        Select Case obj

            Case "PRF" : ValPropXXX = ValProp_ProfRef(nu, nucol, v, k, NoUse_XstDef)

            Case Else : ValPropXXX = ""
        End Select

    End Function
    '_______________________________________________________________________________'
    Public Sub Aff_TabXXX()

        Select Case (table_obj)
            Case "PRF" : Aff_TabProfRef()
        End Select

    End Sub
    '_______________________________________________________________________________
    Public Function ValPropCmn(ByRef k As String, ByRef cmn As t_cmn, ByRef v As Single, ByRef t As String) As Boolean
        'V01-OK cmn

        ValPropCmn = True
        Select Case (k)
            Case "NUM_GRP" : v = CSng(cmn.groupe)
            Case "NOM", "NOM_ELT" : t = VB.Trim(cmn.nom)
            Case "SELEC" : v = CSng(cmn.Selec)
            Case "MASQUE" : v = CSng(cmn.masquer)
            Case Else : ValPropCmn = False
        End Select

    End Function
    '______________________________________________________________________________'
    Public Sub OuvreTable(ByRef fictab As String)
        '01-Ouverture d'une table

        Dim ext As String = ""
        Call DecompNomFic(fictab, "", "", "", ext)

        Table_NomFicDef = fictab

        Select Case UCase(VB.Right(ext, 3))
            Case "PRF" : table_open = True : Tab_Prf_Ref.ShowDialog()
        End Select

    End Sub
    '______________________________________________________________________________'
    Public Sub XX_Const_Table(ByRef NomItem As String)
    End Sub
    '_______________________________________________________________________________
    Public Sub GDoc_Edit_Table(ByRef Ncol As Short, ByRef col() As t_Column_table, Optional ByVal periph As Short = 1, Optional ByRef rtf As GrRtfDocumentEngine = Nothing)

        Dim cmn(1) As t_cmn

        Select Case table_obj
            Case "PRF" : Call GDoc_Edit_TableXXX(Ncol, col, -gam(TABPRF_nugam).nref, cmn, periph, rtf)
        End Select

    End Sub
    '_______________________________________________________________________________
    Public Sub GDoc_Ini_mnuTable()

    End Sub
    '_______________________________________________________________________________
    Public Function LibelléObjet(ByRef NomObjet As String) As String

        Select Case NomObjet
            Case "GAM" : LibelléObjet = "Gammes Profilés"
            Case "PRF" : LibelléObjet = "Gamme " & gam(TABPRF_nugam).nom
            Case "*" : LibelléObjet = "Tous"

            Case Else : LibelléObjet = "????"
        End Select

    End Function
    '_______________________________________________________________________________
    Public Sub Filtre_Sélection(Optional ByRef masquer As Boolean = True, Optional ByRef Selec As Boolean = False, _
                                Optional ByRef selec_tmp As Boolean = False, Optional ByRef selec_ed As Boolean = False)

        Dim ext As String = ""
        Call DecompNomFic(FTR_NomFic, "", "", "", ext)
        table_obj = VB.UCase(VB.Strings.Right(ext, 3))

        MsgBox("L'affichage par filtre n'est pas prévu pour les " & LibelléObjet(table_obj) & " (" & table_obj & ")")

    End Sub
    '_______________________________________________________________________________
    Public Sub table_ini_selec()

    End Sub
    '_______________________________________________________________
    Public Function Table_AideNUM(ByRef nom_v As String) As String

        Select Case nom_v
            Case Else : Table_AideNUM = Table_AideNUM_cmn(nom_v)
        End Select

    End Function
    '_______________________________________________________________
    Public Sub GDoc_Ini_mnuSeqImp()

    End Sub
    '_______________________________________________________________
    Public Sub GDoc_Ini_mnuNote()

        Call GDoc_Aj_mnuNote(0, "Standard", "N_CM")

    End Sub
    '_______________________________________________________________
    Public Sub Aff_TabProfRef()

        Call Table_Ini_bas()

        '01-OK proa
        'V19

        With Tab_Prf_Ref.ListView1 : .Items.Clear()

            Dim aff_unit As Boolean
            For i As Short = 1 To gam(TABPRF_nugam).nref
                If FTR_AffObj(i) Then
                    If Not aff_unit Then aff_unit = True : Call Table_Aff_unit(Tab_Prf_Ref.ListView1) '<------------
                    Dim itm As ListViewItem = .Items.Add("")
                    With itm
                        Dim frcont As Boolean = ProRef_Visible(TABPRF_nugam, i)
                        .ForeColor = IIf(frcont, Color.Black, Color.Cyan)

                        .Text = ValProp_ProfRef(i, 1)

                        For nu As Short = 2 To NbTab : Call ListView_AddSubItem(itm, nu - 1, ValProp_ProfRef(i, nu)) : Next
                    End With
                End If
            Next
        End With

        Call Table_Aff_bas(Tab_Prf_Ref.ListView1)

    End Sub
    '_______________________________________________________________
    Public Function ValProp_ProfRef(ByVal nuref As Integer, Optional ByRef nucol As Short = 0, Optional ByRef v As Single = 0, Optional ByRef k As String = "", Optional ByRef NoUse_XstDef As Boolean = False) As String
        ValProp_ProfRef = ""

        Dim nugam As Short = TABPRF_nugam : If nugam < 1 Or nugam > ngam Then Exit Function
        If nuref < 1 Or nuref > gam(nugam).nref Then Exit Function

        Dim nucar As Short
        Dim nuprf As Short
        Dim car, cm As Tcar
        Dim prof As Tprof
        Dim ty As e_SectionForm
        Dim cmn As t_cmn
        Dim Tprfref(101) As Single
        Dim retour As Short
        Dim s As String = ""
        Dim nucm As Short : nucm = TABPRF_numat : If nucm = 0 Then nucm = nuMatAcier
        Dim col As t_Column_table

        Call proflist_nugam(nugam, Tprfref)
        cmn.nu = nucm

        nucar = 1000 : nuprf = nugam * 101 + nuref
        Call profcar("?", 0, nuprf, car, prof, retour)
        Call profcar_metre("?", 0, nuprf, cm, prof, retour)

        If nucol > 0 Then col = TabTab(nucol) : k = UCase(col.Name)

        ty = prof.typ '<------ENV_cmn//
        Select Case k
            Case "DOUBLON"
                v = 0
                For nu As Short = 1 To nuref - 1
                    If Tprfref(nuref) = Tprfref(nu) Then
                        v = -1
                        Exit For
                    End If
                Next
            Case "RATIO_F_W" : If (ty = e_SectionForm.I And prof.tw > 0) Then v = prof.tf / prof.tw Else v = XstDef
            Case "POIDS_ML" : v = cm.a * Materiau(nucm).d
            Case "R_GIR.Y" : v = (cm.iy / cm.a) ^ 0.5
            Case "R_GIR.Z" : v = (cm.Iz / cm.a) ^ 0.5
            Case "NC.ADM" : If (nucm > 0) Then v = cm.a * Materiau(nucm).fy

            Case "GAM.NOM" : ValProp_ProfRef = btrim(gam(nugam).nom)
            Case "GAM.ALIAS" : ValProp_ProfRef = NomProfAlias(nugam)
            Case "GAM.NOM_EXPORT" : ValProp_ProfRef = NomProfExport(nugam)
            Case "PRF.NOM" : ValProp_ProfRef = btrim(gam(nugam).nom) & Tprfref(nuref)
            Case "PRF.ALIAS" : ValProp_ProfRef = NomOTUAprof(NomProfAlias(nugam), prof, nuprf)
            Case "PRF.NOM_EXPORT" : ValProp_ProfRef = NomOTUAprof(NomProfExport(nugam), prof, nuprf)

            Case "SX" : v = cm.a
            Case "SY" : v = cm.Avz : If v = 0 Then v = XstDef
            Case "SZ" : v = cm.Avy : If v = 0 Then v = XstDef
            Case "SP" : v = cm.sp : If v = 0 Then v = XstDef

            Case "IY" : v = cm.iy
            Case "WELYS" : v = cm.WelYs
            Case "WELYI" : v = cm.WelYi
            Case "WPLY" : v = cm.Wply
            Case "MY.EL" : If (nucm > 0) Then v = Mini(cm.WelYs, cm.WelYi) * Materiau(nucm).fy

            Case "IZ" : v = cm.Iz
            Case "WELZ" : v = cm.WelZ
            Case "WPLZ" : v = cm.Wplz

            Case "IT" : v = cm.It
            Case "WT" : v = cm.Wt

            Case "IW" : v = cm.Iw

            Case "DIABOU_H"
                v = 0
                If (ty = e_SectionForm.L Or ty = e_SectionForm.T) Then v = DiaBou_DimAile(prof.h)
                If v = 0 Then v = XstDef

            Case "DIABOU_B"
                v = 0
                If (ty = e_SectionForm.L) Then v = DiaBou_DimAile(prof.b)
                If v = 0 Then v = XstDef

            Case "GAM.FIC_SEC" : v = CSng(gamref(nuprf).FicSec)

            Case "NUM" : v = nuref
            Case "REF" : v = Tprfref(nuref)
            Case "NUPRF" : v = CSng(nuprf)
            Case "H" : v = prof.h
            Case "B", "HS" : v = prof.b
            Case "TW", "EA" : v = prof.tw
            Case "TF", "ES" : v = prof.tf : If (prof.typ = e_SectionForm.R Or prof.typ = e_SectionForm.O) Then v = XstDef
            Case "R" : v = prof.r : If (prof.typ = e_SectionForm.R Or prof.typ = e_SectionForm.O) Then v = XstDef

            Case "HA"
                v = XstDef
                Dim ia As Integer = 0
                Select Case prof.typ
                    Case e_SectionForm.O : If (prof.tw > 0) Then ia = 2
                    Case e_SectionForm.I, e_SectionForm.K, e_SectionForm.U, e_SectionForm.C : ia = 2
                    Case e_SectionForm.T : ia = 1
                End Select
                If ia > 0 Then v = prof.h - ia * prof.tf

            Case "OBSOLETE"
                Dim b As Boolean : FileGet(nufic_vis_prf, b, nuprf) : v = IIf(b, "", b2s(True))

            Case "PRIX"
                Dim prix As Single : FileGet(nufic_prx_prf, prix, nuprf) : v = IIf(prix <> 0, prix, -2147484)

            Case Else

                If StrLeft(k, "DIV_") Then
                    Call ValTab_Div(k, ValProp_ProfRef, v)
                ElseIf ValPropMat(k, cmn, v, ValProp_ProfRef) Then '00-OK
                ElseIf wStrLeft(k, "EC3_") Then
                    Call ValPropPrfEC3(k, prof, cm, nucm, v, ValProp_ProfRef)
                Else
                    s = "?????" : Exit Function
                End If

        End Select

        If NoUse_XstDef And (v = XstDef) Then v = 0

        If nucol > 0 Then
            Call FormatProp(col, v, ValProp_ProfRef)
            Call TabAffFtr(col, ValProp_ProfRef)
            Call ValBasCol(nucol, v, nuref, ValProp_ProfRef)
        End If

    End Function

End Module
