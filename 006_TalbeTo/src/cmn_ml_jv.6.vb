' Manages per-entry display and selection flags held in arrays of t_cmn, and reads and writes the
' grid display options. The masking and filter routines hide or flag entries, and
' Filtre_Sélection_XXX ends with a redraw. raz_rev_select_tmp, rev_select_tmp and
' Rev_SelectTmp_List share the rev_cmn array and are meant to run in that order: clear the marks,
' mark the entries, then list them. The grid option block must be read back in the same line order
' it was written. The other routines compute polygon area, place helper controls on the main form,
' draw a 3D axis marker and change the phase of selected entries.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

Partial Module cmn_ml_jv
    '==========================================================

    '----------------------------------------------------------
    '   SAUVEGARDE des POLYLIGNES
    '----------------------------------------------------------
    Public Sub getmsk(ByRef Nb As Short, ByRef cmn() As t_cmn, ByRef msk() As Boolean, Optional ByVal Base0 As Boolean = False)
        ' Saves each existing entry's masquer flag into msk at the same index, then forces masquer
        ' to True, so every existing entry ends hidden while msk keeps its earlier state. Indexes
        ' run from 1, or from 0 when Base0 is True, up to Nb inclusive, so msk needs at least Nb+1
        ' slots. Entries that do not exist leave msk(i) unchanged.
        Dim i As Short
        '
        Dim n1_i As Short
        '--------------------------------------
        n1_i = IIf(Base0, 0, 1)
        For i = n1_i To Nb
            With cmn(i)
                If .exist Then
                    msk(i) = .masquer
                    .masquer = True
                End If
            End With
        Next
    End Sub
    '----------------------------------------------------------


    Public Function calcul_surf_i(ByRef i As Short, ByRef cmn() As t_cmn, ByRef PP(,) As Math2d.point2D) As Single
        ' P2D holds indices 0 to 100 and is filled from index 1, so the entry's Np must not exceed
        ' 100. Math.Abs drops the sign returned by AireSgnPoly2D, so a clockwise outline and a
        ' counterclockwise outline of the same shape give the same area.
        Dim j, Np As Short
        Dim P2D(100) As Math2d.point2D
        '========================================
        With cmn(i)
            Np = .Np
            '
            For j = 1 To Np
                P2D(j) = PP(i, j)
            Next
            '
            calcul_surf_i = Math.Abs(Math2d.AireSgnPoly2D(P2D, Np))
        End With
    End Function

    '------------------------------------------------
    Public Sub raz_rev_select_tmp()
        ' Clears selec_tmp on every rev_cmn entry from 0 to METAL.NbRev, including entry 0. Call
        ' this before rev_select_tmp, or marks from an earlier pass remain.
        Dim i As Short
        '
        For i = 0 To METAL.NbRev
            rev_cmn(i).selec_tmp = False
        Next
    End Sub

    '-------------------------------------------------    
    Public Function Rev_SelectTmp_List() As String
        ' Each marked name is preceded by a space, so a non-empty result starts with a space, and
        ' an empty string means nothing is marked. Example: if entries 0 and 2 are marked and
        ' rev(2).nom is "A  ", the result is " aucun A".
        Dim i As Short
        Dim rev As String
        '
        Rev_SelectTmp_List = ""
        For i = 0 To METAL.NbRev
            If rev_cmn(i).selec_tmp Then
                If i = 0 Then
                    rev = "aucun"
                Else
                    rev = Trim(METAL.rev(i).nom)
                End If
                Rev_SelectTmp_List = Rev_SelectTmp_List & " " & rev
            End If
        Next
    End Function
    '=============================================================
    '   Filtre_Sélection_XXX Rev
    '   
    '=============================================================
    Public Enum OpenWindowStyles
        Melody = 0
        Windows = 1
    End Enum

    Public Enum e_lst_mode_ed
        aucun = 0
        tout = 1
        affich = 2
        selected = 3
        liste = 4
        filtre = 5
        ruine = 6
        selecPOU = 7
    End Enum

    ''' <summary>
    ''' exist gates the loops over these entries. Np is the vertex count read by calcul_surf_i,
    ''' nurev indexes rev_cmn in rev_select_tmp, and nupha is rewritten by CMNSelec_chgPHA.
    ''' </summary>
    Public Structure t_cmn
        Dim groupe As Short
        Dim Selec As Boolean
        Dim selec_tmp As Boolean
        Dim selec_ed As Boolean
        Dim exist As Boolean
        Dim nu As Short
        Dim nurev As Short
        Dim Np As Byte
        Dim masquer As Boolean
        Dim warning As Boolean
        <VBFixedString(10)> Dim nom As String
        Dim nupha As Short
    End Structure

    Public Sub Filtre_Sélection_XXX(ByRef Nb As Short, _
                             ByRef cmn() As t_cmn, _
                             Optional ByRef masquer As Boolean = True, _
                             Optional ByRef Selec As Boolean = False, _
                             Optional ByRef selec_tmp As Boolean = False, _
                             Optional ByRef selec_ed As Boolean = False)
        ' For each existing entry, FTR_AffObj(i) decides whether it passes the filter. That one
        ' result is written to masquer (inverted) and to each selection flag whose option is True.
        ' Tot counts the existing entries. NbAff counts the visible entries and is only updated
        ' when masquer is requested.
        Dim i As Short '       entier
        Dim Aff As Boolean '   logique
        Dim Tot, NbAff As Short '  entier
        Dim TxtObj As String
        '=========================================
        '
        Tot = 0
        NbAff = 0

        '
        For i = 1 To Nb
            With cmn(i)
                If .exist Then
                    Tot = Tot + 1
                    Aff = FTR_AffObj(i)
                    '
                    If masquer Then
                        .masquer = Not Aff
                        If Not .masquer Then NbAff = NbAff + 1
                    End If
                    If Selec Then .Selec = Aff
                    If selec_tmp Then .selec_tmp = Aff
                    If selec_ed Then .selec_ed = Aff
                End If
            End With
        Next
        '------------------------------------
        If Tot > NbAff And masquer Then
            ' The message appears only when hiding was requested and at least one entry is now
            ' hidden. Example: 7 visible out of 10 gives "Affichage 7/10" followed by the object
            ' label.
            TxtObj = LibelléObjet(table_obj)
            '
            MsgBox("Affichage " & NbAff & "/" & Tot & " " & TxtObj & cr & cr & _
                   "Pour tout afficher:" & cr & _
                   "  dans le module général : Options/Affichage/Tout" & cr & _
                   "  dans la table des " & TxtObj & " : Tout/Affichage/Afficher")
        End If
        '-----------------------------------
        redess()
    End Sub




    Public Sub Trame_WriteBloc_OptAff(ByRef nu As Short)
        '----------------------------------------------
        '  #-132# Options / Affichage / Trame
        '----------------------------------------------
        DecBlocUTI(nu, "OPTAFF_TRAME", 4, 4, 0, 0)

        WriteLine(nu, 1, Trame_debord_ymax, Trame_debord_ymin, Trame_debord_xmin, Trame_debord_xmax)
        WriteLine(nu, 2, Trame_Pos_Rep_X, Trame_Pos_Rep_Y, Trame_Lorg_RepX, Trame_Lorg_RepZ)
        WriteLine(nu, 3, FNT_tab(fntGRD).CSize, 0, 0, 0)
        WriteLine(nu, 4, GRID_onZOOM_V, GRID_onZOOM_H, 0, 0)

    End Sub


    Public Sub Trame_LireBloc_OptAff(ByRef nblin As Short)
        Dim i As Short
        For i = 1 To nblin
            Call UTILectLig()
            Select Case i
                Case 1
                    Trame_debord_ymax = xad(1)
                    Trame_debord_ymin = xad(2)
                    Trame_debord_xmin = xad(3)
                    Trame_debord_xmax = xad(4)
                Case 2
                    Trame_Pos_Rep_X = xai(1)
                    Trame_Pos_Rep_Y = xai(2)
                    Trame_Lorg_RepX = xai(3)
                    Trame_Lorg_RepZ = xai(4)
                Case 3
                    FNT_tab(fntGRD).CSize = xad(1)
                Case 4
                    GRID_onZOOM_V = (xai(1) <> 0)
                    GRID_onZOOM_H = (xai(2) <> 0)
            End Select
        Next
    End Sub

    Public Sub Trame_GetOptAff(ByRef frm As Object, Optional ByRef Nom_Undo As String = "")
        ' frm is late-bound, so the named controls must exist on the form passed at run time. Any
        ' incoming Nom_Undo is replaced with the fixed label before it is handed to each Don*
        ' call. When rac is "ML", the zoom flags come from check boxes, and otherwise from combo
        ' box indexes.
        With frm
            Nom_Undo = "#-495# Options Affiche Trame"
            DonDIS(Trame_debord_ymax, .txtDEBORD_YMAX.Text, Nom_Undo)
            DonDIS(Trame_debord_ymin, .txtDEBORD_YMIN.Text, Nom_Undo)
            DonDIS(Trame_debord_xmax, .txtDEBORD_XMAX.Text, Nom_Undo)
            DonDIS(Trame_debord_xmin, .txtDEBORD_XMIN.Text, Nom_Undo)
            DonInt(Trame_Pos_Rep_X, .cmbPOS_REP_X.SelectedIndex, -9999, False, Nom_Undo)
            DonInt(Trame_Pos_Rep_Y, .cmbPOS_REP_Y.SelectedIndex, -9999, False, Nom_Undo)
            DonInt(Trame_No_Impr, CShort(.chkGrd_No_Impr.CheckState), -9999, False, Nom_Undo)
            If rac = "ML" Then
                DonInt(GRID_onZOOM_H, .chk_OnZoom_Files_h.checkstate, -9999, False, Nom_Undo)
                DonInt(GRID_onZOOM_V, .chk_OnZoom_Files_v.checkstate, -9999, False, Nom_Undo)
            Else
                DonBLN(GRID_onZOOM_H, .cmb_GRID_onZOOM_H.selectedindex, False, Nom_Undo)
                DonBLN(GRID_onZOOM_V, .cmb_GRID_onZOOM_v.selectedindex, False, Nom_Undo)
            End If
        End With
    End Sub

    Public Sub init_imgPROP()
        Dim res As Boolean
        Dim s As Short
        Dim pic As RECT
        Dim gph As RECT
        Dim ptP As RECT
        Dim dx, dy As Short
        ' hors-bord / client 
        Dim dcly, dclx As Integer
        '
        With MainForm
            ' ScaleMode is saved here, set to 1 for the measurements, and restored before the
            ' helper controls are hidden.
            s = .GRAPH.BackgroundImage.Tag.ScaleMode
            .GRAPH.BackgroundImage.Tag.ScaleMode = 1

            res = System_Renamed.GetWindowRect(.PicRef.Handle.ToInt32, ptP)
            res = System_Renamed.GetWindowRect(.GRAPH.Handle.ToInt32, gph)
            res = System_Renamed.GetClientRect(.GRAPH.Handle.ToInt32, pic)
            ' dans ce cadre de Form, pic.left = gph.left = 0
            '     gph.right = client.hors bord/client en x
            dclx = (gph.right - gph.left - pic.right) / 2
            ' si ._DT1._HEADER, pic.top = 20, gph.top = 0
            '   gph.bottom = client.hors bord/client en y
            dcly = (gph.bottom - gph.top - pic.bottom) / 2

            ' Places PicPlace at PicRef's left and bottom edges, relative to GRAPH and less the
            ' border, while keeping PicRef's width and height.
            res = System_Renamed.MoveWindow(.PicPlace.Handle.ToInt32, ptP.left - gph.left - dclx, ptP.bottom - gph.top - dcly, ptP.right - ptP.left, ptP.bottom - ptP.top, True)
            dx = dclx
            dy = dcly

            .imgPROP.Left = .imgS1.Left - .GRAPH.Left - dx
            .imgPROP.Top = 0

            .GRAPH.BackgroundImage.Tag.ScaleMode = s

            .PicRef.Visible = False
            .PicPlace.Visible = False
            .imgPROP.Visible = False
        End With
    End Sub


    Public Sub Draw3D_Repere()
        Dim p0, p As Math2d.point2D
        Dim x, y, z As Single
        '
        gldir(0)
        ' Label direction and origin are set once. The pen is reset before each move from the
        ' origin, because FNT_set and glabel are called between the segments.
        Call glorg(CONSTANT.e_lorg.mil_milieu)
        ' Draw X axis.
        x = 0
        y = 0
        z = 0
        p0 = G3D_XYZ_Point2D(x, y, z)
        PEN_set(penWORKPLANE, False, False)
        GmoveP(p0)

        ' The axis lengths are 1.5, 1 and 0.5 times PlnTrv_Taille for X, Y and Z. Each axis is
        ' projected through G3D_XYZ_Point2D and labelled at its far end.
        x = 1.5 * PlnTrv_Taille
        y = 0
        z = 0
        p = G3D_XYZ_Point2D(x, y, z)
        GdrawP(p)
        FNT_set(COMMUN.fntGLOBALAXIS)
        glabel("X")
        ' Draw Y axis.
        PEN_set(penWORKPLANE, False, False)
        GmoveP(p0)

        x = 0
        y = 1 * PlnTrv_Taille
        z = 0
        p = G3D_XYZ_Point2D(x, y, z)
        GdrawP(p)
        FNT_set(COMMUN.fntGLOBALAXIS)
        glabel("Y")

        ' Draw Z axis.
        PEN_set(penWORKPLANE, False, False)
        GmoveP(p0)

        x = 0
        y = 0
        z = 0.5 * PlnTrv_Taille
        p = G3D_XYZ_Point2D(x, y, z)
        GdrawP(p)
        FNT_set(COMMUN.fntGLOBALAXIS)
        glabel("Z")
    End Sub


    '------------------------------------------------------
    '   CMN phasé (sélection)
    '------------------------------------------------------
    Public Sub CMNSelec_chgPHA(ByVal nuPHA As Short, ByRef nb As Short, ByRef cmn() As t_cmn, ByRef ini As Boolean)
        '-----------------------------------------------------------------------
        Dim i As Short
        '
        For i = 1 To nb
            With cmn(i)
                ' Selection is read from COMMUN.Selec(i). Only entries whose phase actually
                ' differs are changed.
                If (COMMUN.Selec(i) And (.nupha <> nuPHA)) Then
                    ' ini is ByRef, so autosav runs at most once per batch: a caller that passes
                    ' True skips it, and the caller learns whether anything changed. The redraw
                    ' below also runs when ini came in True, even if nothing changed in this call.
                    If Not ini Then
                        ini = True
                        Call COMMUN.autosav("Changer\nuPHA")
                    End If
                    .nupha = nuPHA
                End If
            End With
        Next
        '
        If ini Then
            redess()
        End If
    End Sub

    '----------------------------------------------
    Public Sub rev_select_tmp(ByRef n As Short, ByRef cmn() As t_cmn)
        Dim i As Short
        '
        For i = 1 To n
            ' Marks the rev_cmn entry named by each existing entry's nurev. Duplicates simply set
            ' True again, and marks accumulate until raz_rev_select_tmp clears them. A nurev of 0
            ' appears as "aucun" in Rev_SelectTmp_List.
            If cmn(i).exist Then
                rev_cmn(cmn(i).nurev).selec_tmp = True
            End If
        Next
    End Sub

End Module
