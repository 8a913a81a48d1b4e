Partial Module BOLERO1


    ''' <summary>
    ''' Selection data for one bar of a connection. It holds only value fields and a string, so a
    ''' plain assignment copies it completely.
    ''' </summary>
    Public Structure t_ATT_InfoBAR
        Dim num As Short        ' (select) numero de barre sélectionnée (i.e barre attache)
        Dim ndx As Byte         ' (select) index de la barre sélectionnée dans liste barre de l'attache (0 à 3)
        Dim GRP As Short        ' (select) code group (posi. barre) d'ATT.sel. pour appui BARAP selectionnée ==> GRP=1 appui sur l'axe de la poutre
        Dim ext As Byte        ' (select) Extrémité de barre 0=début 1=fin
        Dim sys As String       ' (virtuel) le couple (numagl,nugénéral) doit former le numéro de système 
        Dim idGTC As Short      ' (select) Identifie Division unique dans laquelle se trouvent les barres linéaires de l'attache.
    End Structure

    Public Structure t_ATT_Info
        Dim att_num As Short
        Dim auto_Renamed As Boolean
        Dim noe_num As Short
        Dim noe_nom As String
        Dim noe_titre As String
        Dim noe_X As Single
        Dim noe_Y As Single
        Dim noe_Z As Single
        Dim noe_sup As Single
        ''' <summary>
        ''' VBFixedArray does not allocate anything; lstbar and lstgrp stay Nothing until New or
        ''' setFrom runs ReDim.
        ''' </summary>
        <VBFixedArray(4)> Dim lstbar() As Short
        <VBFixedArray(4)> Dim lstgrp() As Short

        ''' <summary>
        ''' A structure cannot declare a parameterless Sub New, so the unused dummy argument is what
        ''' lets callers get the arrays allocated.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            ' ReDim x(4) gives indices 0 to 4, that is five elements.
            ReDim lstbar(4)
            ReDim lstgrp(4)
        End Sub

        ''' <summary>
        ''' Deep copy. Assigning one structure to another copies only the array references, so both
        ''' would share lstbar and lstgrp.
        ''' </summary>
        Public Sub setFrom(ByVal val As t_ATT_Info)
            att_num = val.att_num
            auto_Renamed = val.auto_Renamed
            noe_num = val.noe_num
            noe_nom = val.noe_nom
            noe_titre = val.noe_titre
            noe_X = val.noe_X
            noe_Y = val.noe_Y
            noe_Z = val.noe_Z
            noe_sup = val.noe_sup
            ReDim lstbar(4)
            ReDim lstgrp(4)
            ' val must have been built through New or setFrom. Arrays left at Nothing, or holding
            ' fewer than five elements, make this loop throw.
            For i As Integer = 0 To 4
                lstbar(i) = val.lstbar(i)
                lstgrp(i) = val.lstgrp(i)
            Next
        End Sub
    End Structure

    Public Structure t_ATT_InfoEff
        Dim att_num As Short
        Dim [auto] As Boolean      ' indicateur:   attache  automatique  (par Renumerotation)
        Dim noe_num As Short
        Dim noe_nom As String
        Dim noe_titre As String
        Dim noe_X As Single
        Dim noe_Y As Single
        Dim noe_Z As Single
        Dim noe_sup As Single

        ''' <summary>
        ''' VBFixedArray does not allocate here either; bar, eff, bar0 and eff0 stay Nothing until
        ''' New or setFrom runs.
        ''' </summary>
        <VBFixedArray(4)> Dim bar() As t_ATT_InfoBAR  'infos sur les 4 barres soit 2 appuis continus
        Dim eff(,,) As Single
        '(Eff(ibar,numcmb,iser)

        <VBFixedArray(2)> Dim bar0() As t_ATT_InfoBAR  'infos sur bar0(1) bar appuyée et bar0(2) bar d'appui biele.
        Dim eff0(,,) As Single
        '(Eff(ibar,numcmb,iser)

        Public Sub New(ByVal dummy As Integer)
            ReDim bar(4)
            ' Each size is an upper bound. 5 bars by 81 combinations by 7 values gives 5 x 81 x 7
            ' = 2835 Singles.
            ReDim eff(4, 80, 6)
            ReDim bar0(2)
            ReDim eff0(2, 80, 3)
        End Sub

        Public Sub setFrom(ByVal val As t_ATT_InfoEff)
            att_num = val.att_num
            [auto] = val.[auto]
            noe_num = val.noe_num
            noe_nom = val.noe_nom
            noe_titre = val.noe_titre
            noe_X = val.noe_X
            noe_Y = val.noe_Y
            noe_Z = val.noe_Z
            noe_sup = val.noe_sup
            ' Fresh arrays are allocated before copying, so this instance never shares arrays with
            ' val.
            ReDim bar(4)
            ReDim eff(4, 80, 6)
            ReDim bar0(2)
            ReDim eff0(2, 80, 3)
            Dim i, j, k As Integer
            ' Loop bounds come from val. If its arrays are larger than the sizes above, the copy
            ' throws. If they are smaller, the remaining elements stay zero.
            For i = 0 To UBound(val.bar, 1)
                bar(i) = val.bar(i)
            Next
            For i = 0 To UBound(val.eff, 1)
                For j = 0 To UBound(val.eff, 2)
                    For k = 0 To UBound(val.eff, 3)
                        eff(i, j, k) = val.eff(i, j, k)
                    Next
                Next
            Next
            For i = 0 To UBound(val.bar0, 1)
                bar0(i) = val.bar0(i)
            Next
            For i = 0 To UBound(val.eff0, 1)
                For j = 0 To UBound(val.eff0, 2)
                    For k = 0 To UBound(val.eff0, 3)
                        eff0(i, j, k) = val.eff0(i, j, k)
                    Next
                Next
            Next
        End Sub
    End Structure


    ''' <summary>
    ''' Support on another beam, together with the forces passing through its node.
    ''' </summary>
    Public Structure TautrePos                   'Appui sur autre poutre appelé ATTCH.POS. 
        Dim nunoe As Short              'noeud de l'appui AUTRE POSITION 
        Dim nom As String                'Dénomination 
        Dim btrav As Short              'Barre filante sur pilier ou poutre automax
        Dim extrm As Short             'ordonnée relative de l'extrémité de l'encastrement dans la poutre(même référentiel que la poutre 1) devra être transformée en ordonnées absolues 
        <VBFixedArray(80, 3)> Dim eff(,) As Double   'tableau des efforts transite par le noeud appuye (ou forces condensées provenant des barre appuyées)
        Dim X As Single                  'abscisse du noeud appui par rapport au construction appuyée 
        Dim Y As Single                  ' ordonnée relative Y du noeud d'appui(même référentiel que la poutre 1)
        Dim sym As Single               'pos ctr(0) ou àgauche (1) ou à droite (-1)  par rapport à y=0 (usage exclusif pour les efforts transites par liaison)

        Public Sub New(ByVal dummy As Integer)
            ' 81 by 4 Doubles, indices 0 to 80 and 0 to 3.
            ReDim eff(80, 3)
        End Sub

        Public Sub setFrom(ByVal val As TautrePos)
            nunoe = val.nunoe
            nom = val.nom
            btrav = val.btrav
            extrm = val.extrm
            ' Reallocated first so eff is not shared with val. The loop bounds follow val, as in
            ' t_ATT_InfoEff.setFrom.
            ReDim eff(80, 3)
            For i As Integer = 0 To UBound(val.eff, 1)
                For j As Integer = 0 To UBound(val.eff, 2)
                    eff(i, j) = val.eff(i, j)
                Next
            Next
            X = val.X
            Y = val.Y
            sym = val.sym
        End Sub
    End Structure

    Public Enum TypObjetML
        POT = 0
        POU = 1
    End Enum

    Public Enum e_mode_DiaBou
        none = -1
        [auto] = 0
    End Enum

    Public Enum e_ref_accroch
        debut = 0
    End Enum

    Public Structure t_AttOptED
        Dim PrnScr As PrnScrFormat
        Dim Gen As Boolean
        Dim BarSec As Boolean
        Dim BarSecMat As Boolean
        Dim lieu As Boolean
        Dim CHAgen As Boolean
        Dim CHAgen_num As Boolean
        Dim CHAgen_nom As Boolean
        Dim CHAgen_typ As Boolean
        Dim CHAgen_lib As Boolean
        Dim CHAeff1 As Boolean
        Dim CHAeff2 As Boolean
        Dim CHAeff_numCHA As Boolean
        Dim CHAeff_nomCHA As Boolean
        Dim CHAeff_typCHA As Boolean
        Dim CHAeff_libCHA As Boolean
        Dim CmbPerso As Boolean
        Dim CmbAuto As Boolean
        Dim EffMax As Boolean
        Dim lsterr As Boolean
        Dim MétréBOU As Boolean
        Dim MétréSEC As Boolean
        Dim Pieces As Boolean
        Dim PiecesDON2 As Boolean
        Dim PiecesRES2 As Boolean
    End Structure


    Public Structure TdefautEncas
        Dim bext As Short
        Dim dia As Short
        Dim ep As Short
        Dim er As Short
    End Structure

    Public Structure t_MaxNfo
        Dim nucmb As t_NewNuCmb
        Dim nuatt As Byte
        Dim nubar As Byte
        Dim nom As String
        Dim v As Single
    End Structure

    Public Structure t_Métré_Bou
        Dim lib_Renamed As String
        Dim Nb As Short
        Dim dia As Short
        Dim cls As Single
        Dim lng As Single
    End Structure

    Public Structure t_Métré_Sec
        Dim sec As t_section
        Dim numat As Short
        Dim nurev As Byte
        Dim lng As Single
        Dim Nb As Byte
        Dim fact As Single
    End Structure

    Public Structure t_Métré_Gou
        Dim surf As Single
        Dim numat As Short
        Dim nurev As Byte
        Dim e, b, h As Single
        Dim n As Byte
    End Structure

    ''' <summary>
    ''' Returns numat_S235 whatever the bar number.
    ''' </summary>
    Public Function BARMAT_numat(ByVal nubar As Short) As Short

        BARMAT_numat = numat_S235
    End Function

    Public Sub CondensLstBar(ByVal nLstBar As Short, ByVal LstBar() As Short,
                             ByRef nLstBar2 As Short, ByRef LstBar2() As Short)


    End Sub

    Public Function StockEff(ByRef nucas As Short, ByRef nuelt As Short, ByVal V1 As Double,
                             ByVal V2 As Double, ByVal V3 As Double, ByRef TypEff As e_type_eff, ByRef DirEff As e_dir_eff,
                             Optional ByVal NoAffMsg As Boolean = False,
                             Optional ByVal hERR As Short = 0, Optional ByVal nERR As Short = 0) As Boolean


    End Function

    Public Sub Create_ELUCase_from_SelectedUComb()


    End Sub

    Public Sub SEI_majREA(nucas As Short, ByVal nunoe As Short, ByVal wmaj As Short)

    End Sub
    Public Sub SEI_majEFF(ByVal nucas As Short, ByVal nunoe As Short, ByVal wmaj As Short)

    End Sub

    Public Sub DFOPOT_OPTCAL_ShowDialog()


    End Sub

    Public Sub DFOPOT_Create_from_SelectedComb()
    End Sub


End Module
