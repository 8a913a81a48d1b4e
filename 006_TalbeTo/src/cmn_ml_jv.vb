Option Strict Off
Option Explicit On

Imports System.Management
Imports System.Drawing.Drawing2D

Partial Module cmn_ml_jv

#Region "GTW: ID graph Statique"

    Public Const gr_diag_ps As Short = 800 'diagramme referencé par son folio paroi sol

    'Diagramme pvt:
    Public Const gr_diag_pv_corn As Short = 832           'diagramme de contrainte dans un corniere (page contrainte admissible)
    Public Const gr_diag_pv_tube As Short = 833           'diagramme de contrainte dans un tube (page contrainte admissible)

    'Plots de la page qstb:
    Public Const gr_ptqstb_pot As Short = 430
    Public Const gr_ptqstb_pou As Short = 460 'plot du graph de punctionnement du pot
    Public Const gr_ptqstb_pou2 As Short = 860

    'Boutons de la page PS (Potelets)
    Public Const gr_buton_ps As Short = 401      'potelets
    Public Const gr_buton_pv As Short = 402      'poutre verticale

    'optaff: autoload graps
    'optaff: autoload tables
    'optaff: autoload maps
    Public Const kAutoOpenOptAff As String = "AUTOLOAD_OPTAFF"
    Public Const kAutoSaveOptAff As String = "AUTOSAVE_OPTAFF"

#End Region

#Region "optaff"
    'optaff: autoload tables
    'optaff: autoload graph
    'optaff: autoload maps
    'optaff:flags
    Public OptAff_AutoOpen As Boolean
#End Region

#Region "optaff"
    'optaff: autoload graps
    'optaff: autoload tables
    'optaff: autoload maps
    'optaff:flags
    Public IndexMnu_OptAff_AutoOpen As Byte
#End Region

#Region "optaff"
    'optaff: autoload tables
    'optaff: autoload graps
    'optaff: autoload maps
    'optaff:flags
    Public OptAff_AutoSave As Boolean
#End Region

#Region "optaff"
    'optaff: autoload tables
    'optaff: autoload graph
    'optaff: autoload maps
    'optaff:flags
    Public IndexMnu_OptAff_AutoSave As Byte
#End Region

#Region "optaff"
    'optaff: autoload tables
    'optaff: autoload graph
    'optaff: autoload maps
    'optaff:texts
    Public IndexMnu_OptAff_TextTurbo As Byte
#End Region

#Region "Boite dialogue ouverture"
    Public ML_OPEN_Apercu As Boolean
    Public ML_OPEN_FileWidth As Short
    Public ML_OPEN_DirWidth As Short
    Public ML_OPEN_ViewWidth As Short
#End Region

#Region "autres"
    Public repeter As String
    Public LibelleSaisieSuppl As String 'permet d'avoir une zone de saisie complémentaire
#End Region

#Region "IcoExplorer"
    Public IcoExportRes_ArcheSML As Short
    Public Opt_AvExport As Short
#End Region

#Region "declaration donnees supplementaires cdp"
    'potelets
    Public DimFutPot As Single
    Public SOL_SigmaAdmELU As Single
    Public hFUT As Single

    'Supprimer les previews avant import Fichier 3 format XP
    Public BATSML_DelPrevF3 As Boolean
    'Remplacer les previews existante par les nouvelles à l'import
    Public BATSML_DelPrevESI As Boolean

    Public SML_etage As Short
    Public SML_variante As String
    Public SML_Length As Single
    Public SML_Width As Single
    Public SML_Height As Single

    Public SML_Warning_RDM As Boolean
    Public SML_Warning_ELU As Boolean

    Public SML_Warning_WindsNames_NoMatch As Boolean

    'Eriture du style sur les etriers:
    Public SML_StyleFR As String
    Public SML_StyleEC As String

    Public PTQSML_EffDallage As Boolean
    Public PTQSML_NoPoteletPignon As Boolean
#End Region

#Region "VIDEO"
    Public v_ML_OPEN As String
#End Region


#Region "CTE: Nommation du produit"
    Public NomApplic As String
    Public OpenWindowStyle As OpenWindowStyles
#End Region

    Public okagain As Boolean

    Public MnuDer_FicAss As Short
    Public MnuDer_FicApp As Short

    Dim lignex As String
    ' Nom contenant le texte du menu a afficher
    Public Saisie_Hlp_Rubriq As String
    ' Nom contenant la rubrique du menu associée au <F1>
    Public Saisie_Hlp_Fichier As String
    ' Nom contenant le nom du fichier HELP associé au <F1>
    Public Saisie_Goto_Prev As String
    ' Nom contenant le nom de la rubrique ou l'on retourne quand on <ESC>
    Public Saisie_Goto_Prev_sav As String
    ' Nom contenant la sauvegarde anterieure de la rubrique ou l'on retourne quand on <ESC>
    '---------------
    ' Terminologie
    '---------------
    ' FONTE DES TEXTES

    Public TxTrv_Font As COMMUN.t_Font
    '----------------------
    ' Chemin Racine des SML
    '----------------------

    Public SmRac As String

#Region "VB6 extension"

#Region "gestion des selections classiquement utilisees"
    'les fonctions ..lst_selec sont utilisees pour la verification de selection multiples.
    'selection puis selection de pieces d'un element de structure cmn
    Public Const tous As Short = -999
    ''' <summary>
    ''' The keyword TOUS in a list, and the number -999 (the value of tous), both mean every
    ''' existing element in the selection parsers below.
    ''' </summary>
    Public Const txtTOUS As String = "TOUS"
    Public Const NBCAR_NOM As Short = 10

    Public ML_TabXXX_visible As Boolean

    'definition des types:
    ' t_cmn: type intermediaire pour le transfert de commandes
    'sans ambiguite
    Public rev_cmn(100) As t_cmn
    'def:
    'exist: la commande peut etre selctionnee
    'Selec: la commande Picking, depuis une liste de nom ou une selection directe dans un plan, est  selectionnee
    'selec_tmp: la commande est selectionnee pour des operations avec les menus du Fichier ('Edition, export etc..)

    Public Function XXX_lst_selec(ByRef Nb As Short, ByRef cmn() As t_cmn, Optional ByRef selTMP As Boolean = False) As String
        'proc de controle du nombre de selection, deselection de commandes symetriques
        'construit une liste de selection comprenant le premier element de chaque groupe d'element symetrique
        ' exemple "1 4 TOUS" pour le groupe symetrique comprenant [1] et [2], [4]à[7]

        Dim i As Short, j As Short
        ' Elements are indexed 1..Nb and groups 1..900. An element whose groupe is outside 1..900
        ' adds to NbTOT but never to NbSEL, so TOUS is only returned when every existing element
        ' belongs to such a group.
        Dim tsec_ini(Math.Max(Nb, 300)) As Short
        Dim tsec_grp(Math.Max(Nb, 300)) As Short
        Dim tsec_num(900) As Short
        Dim tsec_nsel(900) As Short
        Dim NbTOT As Short, NbSEL As Short
        Dim selec As String

        For i = 1 To Nb
            With cmn(i)
                If .exist Then
                    NbTOT = NbTOT + 1
                    If selTMP Then
                        ' CShort(True) is -1, so a selected element holds -1 (all bits set). The
                        ' bitwise And in the clearing loop below therefore still works as a
                        ' logical And.
                        tsec_ini(i) = CShort(.selec_tmp) 'recupere l'etat tmp de selection
                    Else
                        tsec_ini(i) = CShort(.Selec) 'recupere l'etat de selection
                    End If

                    'recupere le nombre de  barre exist groupe par groupe
                    If 0 < .groupe And .groupe <= 900 Then
                        tsec_num(.groupe) = tsec_num(.groupe) + 1
                        'recupere les groupes des barres selectionnees
                        'recupere le nombre de  barre selectionnees groupe par groupe
                        If tsec_ini(i) Then
                            tsec_grp(i) = .groupe
                            tsec_nsel(.groupe) = tsec_nsel(.groupe) + 1
                            NbSEL = NbSEL + 1 'recupere le nombre total de selection
                        End If
                    End If
                End If
            End With
        Next

        ' When every existing element is selected, the single keyword TOUS is returned instead of
        ' a list.
        If NbTOT = NbSEL And NbSEL > 0 Then
            Return (txtTOUS)
        Else

            'construction e de la chaine de retour:
            ' joker sur les groupes entiers de barres s'ils sont selctionnes integralement
            'exemple" "..."1 -1 -2 ..."
            ' que l'on peut ramener a" 1 TOUS ...

            selec = ""
            For j = 1 To 900
                ' A group is written as its negated number only when all its existing members are
                ' selected. Those members are then cleared from tsec_ini so cvLstElt does not list
                ' them again. Example: [1] and [2] of group 1 are both selected, and [4] is
                ' selected but [3] of group 2 is not. The result starts with "-1", then cvLstElt
                ' lists 4.
                If (tsec_nsel(j) = tsec_num(j)) And (tsec_nsel(j) > 0) Then
                    selec = selec & " " & (-j)
                    For i = 1 To Nb
                        If tsec_ini(i) And (tsec_grp(i) = j) Then
                            tsec_ini(i) = 0
                        End If
                    Next
                End If
            Next

            selec = selec & " " & COMMUN.cvLstElt(Nb, tsec_ini, " ", "A", "")
            Return (Trim(selec))

        End If

    End Function

    ''' <summary>
    ''' Gives the same result as XXX_lst_selec with selTMP = True, with larger element tables.
    ''' </summary>
    Public Function XXX_lst_selec_tmp(ByRef Nb As Short, ByRef cmn() As t_cmn) As String
        'proc de controle du nombre de selection, deselection de commandes symetriques
        Dim i As Short, j As Short
        Dim tsec_ini(1000) As Short
        Dim tsec_grp(1000) As Short
        Dim tsec_num(900) As Short
        Dim tsec_nsel(900) As Short
        Dim NbTOT As Short, NbSEL As Short
        Dim selec As String

        For i = 1 To Nb
            With cmn(i)
                If .exist Then
                    NbTOT = NbTOT + 1
                    tsec_ini(i) = CShort(.selec_tmp)
                    If 0 < .groupe And .groupe <= 900 Then
                        tsec_num(.groupe) = tsec_num(.groupe) + 1
                        If .selec_tmp Then
                            tsec_grp(i) = .groupe
                            tsec_nsel(.groupe) = tsec_nsel(.groupe) + 1
                            NbSEL = NbSEL + 1
                        End If
                    End If
                End If
            End With
        Next

        If NbTOT = NbSEL And NbSEL > 0 Then
            Return (txtTOUS)
        Else

            selec = ""
            For j = 1 To 900
                If (tsec_nsel(j) = tsec_num(j)) And (tsec_nsel(j) > 0) Then
                    selec = selec & " " & (-j)
                    For i = 1 To Nb
                        If tsec_ini(i) And (tsec_grp(i) = j) Then
                            tsec_ini(i) = 0
                        End If
                    Next
                End If
            Next

            selec = selec & " " & COMMUN.cvLstElt(Nb, tsec_ini, " ", "A", "")
            Return (Trim(selec))

        End If

    End Function

    Public Sub XXX_selec_ED(ByRef Nb As Short, ByRef cmn() As t_cmn, ByRef list_mode As e_lst_mode_ed, ByRef lst As String, ByRef filtre As String)
        Dim j As Short
        Dim xia0 As Short, xia1 As Short, xid As Short, i As Short

        Select Case list_mode
            Case e_lst_mode_ed.ruine
                ' Ruine mode clears the edit selection only when sys(20) is 0; otherwise selec_ed
                ' is left as it is.
                If sys(20) = 0 Then
                    For j = 1 To Nb
                        cmn(j).selec_ed = False
                    Next
                End If

            Case e_lst_mode_ed.filtre
                ' Without the filter file, every existing element is taken, as in tout mode.
                If My.Computer.FileSystem.FileExists(filtre) Then
                    tables.Filtre_Charger(filtre)
                    Filtre_Sélection(False, False, False, True)
                Else
                    For j = 1 To Nb
                        cmn(j).selec_ed = (cmn(j).exist)
                    Next
                End If

            Case e_lst_mode_ed.selected
                For j = 1 To Nb
                    With cmn(j)
                        .selec_ed = (.exist And .Selec)
                    End With
                Next

            Case e_lst_mode_ed.affich
                For j = 1 To Nb
                    With cmn(j)
                        .selec_ed = (.exist And Not .masquer)
                    End With
                Next

            Case e_lst_mode_ed.aucun
                For j = 1 To Nb
                    cmn(j).selec_ed = False
                Next

            Case e_lst_mode_ed.tout
' This point is also reached by GoTo from the liste case. After this loop the Select ends, so list
' tokens after TOUS or -999 are never read.
SelecTout:
                For j = 1 To Nb
                    With cmn(j)
                        .selec_ed = (.exist)
                    End With
                Next

            Case e_lst_mode_ed.liste
                Dim strTemp As String = UCase(lst)
                ' The list is upper-cased first because names are compared against
                ' UCase(Trim(nom)); the tokens are then read from COMMUN.xi, xac and xai.
                DecompLineInput(strTemp, " ")

                ' Liste mode starts from an empty edit selection, so an empty list selects nothing
                ' and each token only adds.
                For j = 1 To Nb
                    cmn(j).selec_ed = False
                Next
                If COMMUN.xi = 0 Then Return

                For j = 1 To COMMUN.xi
                    Select Case UCase(Left(COMMUN.xac(j), 1))
                        ' Tokens whose first character sorts between "A" and "Z" are name patterns matched with
                        ' CompJoker against the upper-cased, trimmed name; every other token is
                        ' read as a number.
                        Case "A" To "Z" 'GAG: lettre
                            Select Case COMMUN.xac(j)
                                Case txtTOUS
                                    GoTo SelecTout
                                Case Else
                                    For i = 1 To Nb
                                        If cmn(i).exist Then
                                            If CompJoker(COMMUN.xac(j), UCase(Trim(cmn(i).nom))) Then
                                                cmn(i).selec_ed = (cmn(i).exist)
                                            End If
                                        End If
                                    Next
                            End Select
                        Case Else
                            'GAG: chiffre
                            Select Case COMMUN.xai(j)
                                Case -999 'GAG: tout
                                    GoTo SelecTout
                                ' A negative number n selects all existing members of group -n.
                                Case Is < 0 'GAG: les éléments symétriques de la barre
                                    For i = 1 To Nb
                                        If cmn(i).exist And cmn(i).groupe = -COMMUN.xai(j) Then
                                            cmn(i).selec_ed = True
                                        End If
                                    Next
                                Case Is > 0 'GAG: barre
                                    ' decomelt turns the token into a start, end and step; indices
                                    ' outside 1..Nb are skipped.
                                    decomelt(COMMUN.xac(j), xia0, xia1, xid)
                                    For i = xia0 To xia1 Step xid
                                        If 0 < i And i <= Nb Then
                                            cmn(i).selec_ed = (cmn(i).exist)
                                        End If
                                    Next
                            End Select
                    End Select
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Sets Selec, or selec_tmp when selTMP is True, from a space-separated list. With ini False,
    ''' the list adds to the current selection.
    ''' </summary>
    Public Sub XXX_selec_LST(ByRef Nb As Short, ByRef cmn() As t_cmn, ByRef lst As String, ByRef ini As Boolean, ByRef maxNNN As Short, _
                             Optional ByRef list_mode As e_lst_mode_ed = e_lst_mode_ed.liste, Optional ByRef selTMP As Boolean = False)
        Dim xia0 As Short, xia1 As Short, xid As Short, i As Short, j As Short
        Dim strTemp As String

        Select Case list_mode
            Case e_lst_mode_ed.aucun
                If selTMP Then
                    XXX_ini_selec_tmp(Nb, cmn, False)
                Else
                    XXX_ini_selec(Nb, cmn, False)
                End If

            ' With selTMP, XXX_ini_selec_tmp sets selec_tmp on every slot, including non-existing
            ' ones, whereas XXX_selec_tout sets Selec only on existing elements.
            Case e_lst_mode_ed.tout
                If selTMP Then
                    XXX_ini_selec_tmp(Nb, cmn, True)
                Else
                    XXX_selec_tout(Nb, cmn)
                End If

            Case e_lst_mode_ed.liste
                strTemp = UCase(lst)
                DecompLineInput(strTemp, " ")

                If ini Then
                    If selTMP Then
                        XXX_ini_selec_tmp(Nb, cmn, False)
                    Else
                        XXX_ini_selec(Nb, cmn, False)
                    End If
                End If

                If COMMUN.xi = 0 Then Return

                For j = 1 To COMMUN.xi
                    Select Case UCase(Left(COMMUN.xac(j), 1))
                        Case "A" To "Z" 'GAG: lettre
                            Select Case COMMUN.xac(j)
                                Case txtTOUS
                                    If selTMP Then
                                        XXX_ini_selec_tmp(Nb, cmn, True)
                                    Else
                                        XXX_selec_tout(Nb, cmn)
                                    End If
                                    ' TOUS ends the parse at once; later tokens are ignored.
                                    Exit Sub
                                Case Else
                                    For i = 1 To Nb
                                        If cmn(i).exist Then
                                            If CompJoker(COMMUN.xac(j), UCase(Trim(cmn(i).nom))) Then
                                                If selTMP Then cmn(i).selec_tmp = True Else cmn(i).Selec = True
                                            End If
                                        End If
                                    Next
                            End Select
                        Case Else
                            'GAG: chiffre
                            Select Case COMMUN.xai(j)
                                Case -999 'GAG: tout
                                    If selTMP Then
                                        XXX_ini_selec_tmp(Nb, cmn, True)
                                    Else
                                        XXX_selec_tout(Nb, cmn)
                                    End If
                                    Exit Sub
                                Case Is < 0 'GAG: les éléments symétriques de la barre
                                    XXX_Selec_Groupe(Nb, cmn, -COMMUN.xai(j), selTMP)
                                Case Is > 0 'GAG: barre
                                    decomelt(COMMUN.xac(j), xia0, xia1, xid)
                                    For i = xia0 To xia1 Step xid
                                        ' A range index must lie within both maxNNN and Nb to be
                                        ' used.
                                        If 0 < i And i <= maxNNN Then
                                            If 0 < i And i <= Nb Then
                                                If selTMP Then cmn(i).selec_tmp = cmn(i).exist Else cmn(i).Selec = cmn(i).exist
                                            End If
                                        End If
                                    Next
                            End Select
                    End Select
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Temporary selection read straight from a text box. Name tokens other than TOUS are ignored
    ''' here.
    ''' </summary>
    Public Sub XXX_selec_tmp_LST(ByRef Nb As Short, ByRef cmn() As t_cmn, ByRef txtLST As TextBox, ByRef ini As Boolean, ByRef maxNNN As Short)
        Dim xia0 As Short, xia1 As Short, xid As Short, i As Short, j As Short

        Dim strTemp As String = UCase(txtLST.Text)
        DecompLineInput(strTemp, " ")

        If ini Then XXX_ini_selec_tmp(Nb, cmn, False)

        If COMMUN.xi = 0 Then Exit Sub
        For j = 1 To COMMUN.xi
            Select Case UCase(COMMUN.xac(j))
                Case "A" To "Z" 'GAG: lettre
                    Select Case COMMUN.xac(j)
                        Case txtTOUS
                            XXX_selecTMP_tout(Nb, cmn, True)
                            Exit Sub
                        Case Else
                    End Select
                Case Else
                    'GAG: chiffre
                    Select Case COMMUN.xai(j)
                        Case -999 'GAG: tout
                            XXX_selecTMP_tout(Nb, cmn, True)
                            Exit Sub
                        Case Is < 0 'GAG: les éléments symétriques de la barre
                            XXX_SelecTMP_Groupe(Nb, cmn, -COMMUN.xai(j))
                        Case Is > 0 'GAG: barre
                            decomelt(COMMUN.xac(j), xia0, xia1, xid)
                            For i = xia0 To xia1 Step xid
                                If 0 < i And i <= maxNNN Then
                                    If 0 < i And i <= Nb Then cmn(i).selec_tmp = cmn(i).exist
                                End If
                            Next
                    End Select
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Leaves visible only the existing elements whose nu equals numat; non-existing ones keep
    ''' their masquer flag.
    ''' </summary>
    Public Sub XXX_chg_aff_numat(ByRef Nb As Short, ByRef cmn() As t_cmn, ByRef numat As Short)
        Dim i As Short
        For i = 1 To Nb
            With cmn(i)
                If .exist Then .masquer = (.nu <> numat)
            End With
        Next
    End Sub

    Public Sub XXX_chg_mask_inverse(ByRef Nb As Short, ByRef cmn() As t_cmn)
        Dim i As Short
        For i = 1 To Nb
            With cmn(i)
                If .exist Then .masquer = Not (.masquer)
            End With
        Next
    End Sub

    Public Sub XXX_chg_mask_tout(ByRef Nb As Short, ByRef cmn() As t_cmn, ByRef mask As Boolean)
        Dim i As Short
        For i = 1 To Nb
            With cmn(i)
                If .exist Then .masquer = mask
            End With
        Next
    End Sub

    Public Sub XXX_selec_tout(ByRef Nb As Short, ByRef cmn() As t_cmn)
        Dim i As Short
        For i = 1 To Nb
            With cmn(i)
                .Selec = (.exist)
            End With
        Next
    End Sub

    Public Sub XXX_selecTMP_tout(ByRef Nb As Short, ByRef cmn() As t_cmn, Optional ByRef Selec As Boolean = True)
        Dim i As Short
        For i = 1 To Nb
            With cmn(i)
                .selec_tmp = (.exist And Selec)
            End With
        Next
    End Sub

    ''' <summary>
    ''' With defaut True, only visible existing elements are selected; with False, every slot,
    ''' existing or not, is cleared.
    ''' </summary>
    Public Sub XXX_ini_selec(ByRef Nb As Short, ByRef cmn() As t_cmn, Optional ByRef defaut As Boolean = False)
        Dim i As Short
        For i = 1 To Nb
            With cmn(i)
                If defaut Then
                    .Selec = (.masquer = False And .exist)
                Else
                    .Selec = False
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Unlike XXX_selecTMP_tout, this ignores exist and sets every slot to defaut.
    ''' </summary>
    Public Sub XXX_ini_selec_tmp(ByRef Nb As Short, ByRef cmn() As t_cmn, Optional ByRef defaut As Boolean = False)
        Dim i As Short
        For i = 1 To Nb
            cmn(i).selec_tmp = defaut
        Next
    End Sub
    Public Function XXX_Nbre(ByRef Nb As Short, ByRef cmn() As t_cmn) As Short
        Dim i As Short
        XXX_Nbre = 0
        For i = 1 To Nb
            If cmn(i).exist Then XXX_Nbre = XXX_Nbre + 1
        Next
    End Function
    ''' <summary>
    ''' Counts the warning flag on every slot, existing or not.
    ''' </summary>
    Public Function XXX_NbWarning(ByRef Nb As Short, ByRef cmn() As t_cmn) As Short
        Dim i As Short
        XXX_NbWarning = 0
        For i = 1 To Nb
            If cmn(i).warning Then XXX_NbWarning = XXX_NbWarning + 1
        Next
    End Function

    ''' <summary>
    ''' Returns the lowest index of a selected existing element, or 0 when none is selected.
    ''' </summary>
    Public Function XXX_Prem_selec(ByRef Nb As Short, ByRef cmn() As t_cmn, Optional ByRef selTMP As Boolean = False) As Short
        Dim i As Short
        XXX_Prem_selec = 0
        For i = 1 To Nb
            With cmn(i)
                If .exist Then
                    If selTMP Then
                        If cmn(i).selec_tmp Then
                            XXX_Prem_selec = i
                            Exit For
                        End If
                    Else
                        If cmn(i).Selec Then
                            XXX_Prem_selec = i
                            Exit For
                        End If
                    End If
                End If
            End With
        Next
    End Function

    'permet de selectionner tout les elements d'un groupe
    Public Sub XXX_Selec_Groupe(ByRef Nb As Short, ByRef cmn() As t_cmn, ByRef groupe As Short, Optional ByRef selTMP As Boolean = False)
        Dim i As Short
        For i = 1 To Nb
            With cmn(i)
                If .exist And .groupe = groupe Then
                    If selTMP Then
                        .selec_tmp = True
                    Else
                        .Selec = True
                    End If
                End If
            End With
        Next
    End Sub

    Public Sub XXX_SelecTMP_Groupe(ByRef Nb As Short, ByRef cmn() As t_cmn, ByRef groupe As Short)
        Dim i As Short
        For i = 1 To Nb
            With cmn(i)
                If .exist And .groupe = groupe Then .selec_tmp = True
            End With
        Next
    End Sub

    ''' <summary>
    ''' Work-plane marker in unit coordinates, as one closed polygon.
    ''' </summary>
    Public Function ContourPlanTravail() As GRAPH.t_contour
        ContourPlanTravail = New GRAPH.t_contour(0)
        ContourPlanTravail.Npolygones = 1
        If COMMUN.plntrv_type = COMMUN.e_plntrv.xy Then
            ' xy marker: an arrow along x with its tip at (1, 0), and a bar up the y axis, 0.1
            ' wide, ending in a point at y = 0.6 + 0.05 = 0.65. Points 4, 5 and 8 mirror points 2,
            ' 1 and 6 so the outline stays symmetric.
            ContourPlanTravail.Polygones(1).Npoints = 8
            With ContourPlanTravail.Polygones(1)
                .x(1) = -0.05
                .y(1) = -0.1
                .x(2) = 0.9
                .y(2) = .y(1)
                .x(3) = 1
                .y(3) = 0
                .x(4) = .x(2)
                .y(4) = -.y(2)
                .x(5) = -.x(1)
                .y(5) = -.y(1)
                .x(6) = .x(5)
                .y(6) = 0.6
                .x(7) = 0
                .y(7) = .y(6) + .x(6)
                .x(8) = .x(1)
                .y(8) = .y(6)
            End With
        ElseIf COMMUN.plntrv_type = COMMUN.e_plntrv.r Then
            ' Radial marker: the same x arrow, then an arc band centred on (0, 0.1) with outer
            ' radius 0.5 (points 5 to 10) and inner radius 0.3 (points 12 to 17), with an
            ' arrowhead at (-0.1, 0.5) between them. Check: (0.476, 0.255) is 0.5 from the centre,
            ' since 0.476² + 0.155² ≈ 0.25.
            ContourPlanTravail.Polygones(1).Npoints = 18
            With ContourPlanTravail.Polygones(1)
                .x(1) = -0.05
                .y(1) = -0.1
                .x(2) = 0.9
                .y(2) = .y(1)
                .x(3) = 1
                .y(3) = 0
                .x(4) = .x(2)
                .y(4) = -.y(2)
                .x(5) = 0.5
                .y(5) = .y(4)
                .x(6) = 0.476
                .y(6) = 0.255
                .x(7) = 0.405
                .y(7) = 0.394
                .x(8) = 0.294
                .y(8) = 0.505
                .x(9) = 0.155
                .y(9) = 0.576
                .x(10) = 0
                .y(10) = 0.6
                .x(11) = -0.1
                .y(11) = 0.5
                .x(12) = 0
                .y(12) = 0.4
                .x(13) = 0.093
                .y(13) = 0.385
                .x(14) = 0.176
                .y(14) = 0.343
                .x(15) = 0.243
                .y(15) = 0.276
                .x(16) = 0.285
                .y(16) = 0.193
                .x(17) = 0.3
                .y(17) = 0.1
                .x(18) = -0.05
                .y(18) = 0.1
            End With
        End If

    End Function

    Public PlnTrv_Aff As Short
    Public PlnTrv_No_Impr As Short
    Public PlnTrv_Taille As Single

    Public Sub PlnTrv_LoadCfg()
        ' The work plane itself is reset to the xy plane at the origin, with direction (1, 0), on
        ' every load; only the three display options come from the configuration.
        COMMUN.plntrv_type = COMMUN.e_plntrv.xy
        Math2d.plntrv_p.x = 0
        Math2d.plntrv_p.y = 0
        Math2d.plntrv_angle = 0
        Math2d.plntrv_mode_dir = Math2d.e_plntrv_mode_dir.angle
        Math2d.plntrv_dir.x = 1
        Math2d.plntrv_dir.y = 0

        ' Default "-1 1 -1": display on (-1 is True), size 1, and the third flag on. The order
        ' must match Plntrv_SaveCfg.
        DecompCfgStr("AFF_PLNTRV2", "-1 1 -1", False, "")
        PlnTrv_Aff = COMMUN.xai(1)
        PlnTrv_Taille = COMMUN.xad(2)
        PlnTrv_No_Impr = COMMUN.xai(3)

    End Sub

    Public Sub Plntrv_SaveCfg()
        ' Writes the three values under the same key and in the order PlnTrv_LoadCfg reads them.
        WCfgStr(COMMUN.Prog, "AFF_PLNTRV2", CStr(PlnTrv_Aff) & " " & CStr(PlnTrv_Taille) & " " & CStr(PlnTrv_No_Impr), False)
    End Sub
#End Region

#End Region

#Region "tipp"
    'remplacement carouselle
    'carouselle: dans les classes ds_div
#End Region


End Module
