' Declares the records for a beam splice calculation. t_eclisse holds the beam and plate inputs:
' the web plate, plus outer and intermediate flange plates whose presence is flagged by PLe and
' PLi. It also holds the web and flange bolt layouts and the computed results, error list and
' per-plate maxima. The smaller structures are its parts: t6_GrpBou describes a bolt group,
' t6_ResBou one bolt's results and t6_ResGrpBou a whole group's results, while t6_OptAff_Vue and
' the enums carry display and classification choices. A VBFixedArray attribute only records a size
' and does not allocate, so a t_eclisse must be built with New(dummy) before its arrays are used.
' Copying one through setFrom gives it arrays of its own instead of shared ones.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module BL06_module_Eclissage
    ''' <summary>
    ''' Dim inside a Structure declares a public field, so every member below can be written by any
    ''' caller. A plain assignment of one t_eclisse to another copies the scalar fields but leaves
    ''' both records pointing at the same array instances, which is why setFrom exists.
    ''' </summary>
    Public Structure t_eclisse

        Dim POU_sec As METAL.t_section
        'Numéro d'acier et révision de la poutre 
        Dim POU_numat, POU_nurev, POU_nuext As Short
        '      pour la poutre ext on calcule le jeu par non à ce niveau
        Dim jeu As Single ' jeu poutre
        Dim POU_pb_colli As Boolean
        Dim PLa_sec As METAL.t_section
        Dim PLA_numat As Short 'Numéro d'acier et révision de la platine AME
        Dim PLA_nurev As Short
        Dim PLA_long_ini As Single ' Longuer initiale de la platine AME
        Dim PLa_long_cal As Single ' longuer calculé de la platine AME !!!!
        Dim PLa_pos As Short
        Dim PLa_pb_colli As Boolean
        Dim PLe As Boolean 'Présence d'eusse
        Dim PLe_sec As METAL.t_section 'Section platine EUSSE
        Dim PLe_numat As Short 'Numéro d'acier et révision de la platine EUSSE
        Dim PLe_nurev As Short
        Dim PLe_long_ini As Single ' Longuer initiale de la platine EUSSE
        Dim PLe_long_cal As Single ' longuer calculé de la platine EUSSE ???????
        Dim PLe_pb_colli As Boolean ' PB DE COLLISION PLATINE Eusse
        Dim PLi As Boolean 'Présence d'intermédiaire

        Dim PLi_sec As METAL.t_section 'Section platine Interméiaire
        Dim PLi_numat As Short
        Dim PLi_nurev As Short
        Dim PLi_long_ini As Single ' Longuer initiale de la platine Inter
        Dim PLi_long_cal As Single ' longuer calculé de la platine Inter !!!
        Dim PLi_pb_colli As Boolean 'On a un pb de collision PLAINT
        Dim PLI_x As Single

        Dim DeformationGenante As Boolean
        Dim Verif_MaxDistance As Short '0=pas de verif maxi 1ou 2 suvant à  l'âme ou à  l'aile
        Dim Filetage_NoCis As Boolean
        Dim ProfilesCollisionTolerance As Single
        Dim coef_frot As Single
        'Modif MODIF_MATRICE_BOU
        Dim ClasseAttHR As e_ClasseAtt
        Dim NoTest_MaxEdgeX As Boolean
        '***************************** BOULON AME
        Dim BouFic As String
        Dim BouCls As Single
        Dim BouAme_NbGrp As Byte
        Dim BouAme_Dia As Short
        Dim BouAme_Jeu As Single
        Dim BouAME_SymX As Boolean
        ''' <summary>
        ''' VBFixedArray(2) means bounds 0 to 2, i.e. three group slots. The storage itself is
        ''' created only by the ReDim in New(dummy) or setFrom.
        ''' </summary>
        <VBFixedArray(2)> Dim BouAME() As t6_GrpBou
        Dim POUame_VPdia_adm As Single
        Dim POUame_tx As Single
        Dim PLA_VPdia_adm As Single
        Dim PLA_tx As Single
        '***************************** BOULON AILE
        Dim BouAil_NbGrp As Byte
        Dim BouAil_Dia As Short
        Dim BouAil_Jeu As Single
        Dim BouAIL_SymX As Boolean
        ''' <summary>
        ''' Same layout as BouAME: three t6_GrpBou slots, indices 0 to 2, allocated only by
        ''' New(dummy) or setFrom.
        ''' </summary>
        <VBFixedArray(2)> Dim BouAIL() As t6_GrpBou
        Dim POUail_VPdia_adm As Single
        Dim POUail_tx As Single
        Dim PLE_VPdia_adm As Single
        Dim PLE_tx As Single
        Dim PLI_VPdia_adm As Single
        Dim PLI_tx As Single
        '********************************
        Dim RESBOU_Cls As METAL.Tclas
        Dim RESBOU_BouAme As METAL.Tbou
        Dim RESBOU_BouAil As METAL.Tbou
        Dim cal As Boolean
        Dim txtrv As Single
        Dim pb_pince As Boolean
        Dim pb_collision As Boolean
        'platine d'âme
        Dim BouAme_Nb As Short
        ''' <summary>
        ''' 51 per-bolt result slots, indices 0 to 50; BouAil_Lst below has the same size.
        ''' </summary>
        <VBFixedArray(50)> Dim BouAme_Lst() As t6_ResBou
        Dim BouAme_Cal As t6_ResGrpBou
        'platine d'aile
        Dim BouAil_Nb As Short
        <VBFixedArray(50)> Dim BouAil_Lst() As t6_ResBou
        Dim BouAil_cal As t6_ResGrpBou
        '
        Dim nberr As Short
        ''' <summary>
        ''' 256 message slots, indices 0 to 255. After ReDim each entry is Nothing until assigned.
        ''' </summary>
        <VBFixedArray(255)> Dim lsterr() As String

        Dim QuotePartNx_1Aile As Single
        Dim QuotePartNx_Ame As Single
        Dim QuotePartMz_Ame As Short

        Dim MaxNb As Short
        ''' <summary>
        ''' 21 entries, indices 0 to 20. MaxEff below is a 21 by 4 grid, i.e. 84 Single values.
        ''' </summary>
        <VBFixedArray(20)> Dim MaxNfo() As BOLERO1.t_MaxNfo
        <VBFixedArray(20, 3)> Dim MaxEff(,) As Single

        ''' <summary>
        ''' The PLA group here, and the PLE and PLI groups below, each store a maximum together with
        ''' the quantities recorded alongside it. Only the PLA group has fibre, Ty0, sensx and the
        ''' second bolt count and list (nbbouD, lstbouD). The PLE and PLI groups instead carry FxMz
        ''' and FxNx.
        ''' </summary>
        Dim PLA_maxSGnet As Single
        Dim PLA_maxSGnet_x As Single
        Dim PLA_maxSGnet_Inet As Single
        Dim PLA_maxSGnet_Snet As Single
        Dim PLA_maxSGnet_IVSnet As Single
        Dim PLA_maxSGnet_IVInet As Single
        Dim PLA_maxSGnet_ycdg As Single
        Dim PLA_maxSGnet_numax As Short
        Dim PLA_maxSGnet_fibre As String
        Dim PLA_maxSGnet_Mz0 As Single
        Dim PLA_maxSGnet_Ty0 As Single
        Dim PLA_maxSGnet_Fx0 As Single
        Dim PLA_maxSGnet_nbbou As Short
        Dim PLA_maxSGnet_lstbou As String
        Dim PLA_maxSGnet_sensx As Short
        Dim PLA_maxSGnet_somVxBou As Single
        Dim PLA_maxSGnet_somVyBou As Single
        Dim PLA_maxSGnet_somMzBou As Single
        Dim PLA_maxSGnet_nbbouD As Short
        Dim PLA_maxSGnet_lstbouD As String

        Dim PLE_maxSGnet As Single
        Dim PLE_maxSGnet_x As Single
        Dim PLE_maxSGnet_Inet As Single
        Dim PLE_maxSGnet_Snet As Single
        Dim PLE_maxSGnet_IVSnet As Single
        Dim PLE_maxSGnet_IVInet As Single
        Dim PLE_maxSGnet_ycdg As Single
        Dim PLE_maxSGnet_numax As Short
        Dim PLE_maxSGnet_Mz0 As Single
        Dim PLE_maxSGnet_FxMz As Single
        Dim PLE_maxSGnet_FxNx As Single
        Dim PLE_maxSGnet_Fx0 As Single
        Dim PLE_maxSGnet_nbbou As Short
        Dim PLE_maxSGnet_lstbou As String
        Dim PLE_maxSGnet_somVxBou As Single
        Dim PLE_maxSGnet_somVyBou As Single
        Dim PLE_maxSGnet_somMzBou As Single

        Dim PLI_maxSGnet As Single
        Dim PLI_maxSGnet_x As Single
        Dim PLI_maxSGnet_Inet As Single
        Dim PLI_maxSGnet_Snet As Single
        Dim PLI_maxSGnet_IVSnet As Single
        Dim PLI_maxSGnet_IVInet As Single
        Dim PLI_maxSGnet_ycdg As Single
        Dim PLI_maxSGnet_numax As Short
        Dim PLI_maxSGnet_Mz0 As Single
        Dim PLI_maxSGnet_FxMz As Single
        Dim PLI_maxSGnet_FxNx As Single
        Dim PLI_maxSGnet_Fx0 As Single
        Dim PLI_maxSGnet_nbbou As Short
        Dim PLI_maxSGnet_lstbou As String
        Dim PLI_maxSGnet_somVxBou As Single
        Dim PLI_maxSGnet_somVyBou As Single
        Dim PLI_maxSGnet_somMzBou As Single


        ''' <summary>
        ''' The dummy argument is never read; a Structure cannot declare a parameterless Sub New.
        ''' Each ReDim gives its array the size named by the matching VBFixedArray attribute, with
        ''' every element at its default. A t_eclisse created any other way has all seven arrays set
        ''' to Nothing.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            ReDim BouAME(2), BouAIL(2)
            ReDim BouAme_Lst(50)
            ReDim BouAil_Lst(50), lsterr(255)
            ' MaxEff is allocated as two-dimensional, rows 0 to 20 and columns 0 to 3, so it must
            ' be indexed with two subscripts.
            ReDim MaxNfo(20), MaxEff(20, 3)
        End Sub
        ''' <summary>
        ''' Copies val into this instance. The non-array fields are assigned one by one first. Each
        ''' array is then reallocated to val's bounds and filled element by element, so later writes
        ''' to one record's arrays do not show in the other. Every array in val must already be
        ''' allocated, for instance by New(dummy), since UBound on an unallocated array throws.
        ''' Bounds are taken from val, so an array of another size in val is reproduced at that
        ''' size.
        ''' </summary>
        Public Sub setFrom(ByVal val As t_eclisse)
            Me.POU_sec = val.POU_sec
            Me.POU_numat = val.POU_numat
            Me.POU_nurev = val.POU_nurev
            Me.POU_nuext = val.POU_nuext
            Me.jeu = val.jeu
            Me.POU_pb_colli = val.POU_pb_colli
            Me.PLa_sec = val.PLa_sec
            Me.PLA_numat = val.PLA_numat
            Me.PLA_nurev = val.PLA_nurev
            Me.PLA_long_ini = val.PLA_long_ini
            Me.PLa_long_cal = val.PLa_long_cal
            Me.PLa_pos = val.PLa_pos
            Me.PLa_pb_colli = val.PLa_pb_colli
            Me.PLe = val.PLe
            Me.PLe_sec = val.PLe_sec
            Me.PLe_numat = val.PLe_numat
            Me.PLe_nurev = val.PLe_nurev
            Me.PLe_long_ini = val.PLe_long_ini
            Me.PLe_long_cal = val.PLe_long_cal
            Me.PLe_pb_colli = val.PLe_pb_colli
            Me.PLi = val.PLi
            Me.PLi_sec = val.PLi_sec
            Me.PLi_numat = val.PLi_numat
            Me.PLi_nurev = val.PLi_nurev
            Me.PLi_long_ini = val.PLi_long_ini
            Me.PLi_long_cal = val.PLi_long_cal
            Me.PLi_pb_colli = val.PLi_pb_colli
            Me.PLI_x = val.PLI_x
            Me.DeformationGenante = val.DeformationGenante
            Me.Verif_MaxDistance = val.Verif_MaxDistance
            Me.Filetage_NoCis = val.Filetage_NoCis
            Me.ProfilesCollisionTolerance = val.ProfilesCollisionTolerance
            Me.coef_frot = val.coef_frot
            Me.ClasseAttHR = val.ClasseAttHR
            Me.NoTest_MaxEdgeX = val.NoTest_MaxEdgeX
            Me.BouFic = val.BouFic
            Me.BouCls = val.BouCls
            Me.BouAme_NbGrp = val.BouAme_NbGrp
            Me.BouAme_Dia = val.BouAme_Dia
            Me.BouAme_Jeu = val.BouAme_Jeu
            Me.BouAME_SymX = val.BouAME_SymX
            Me.POUame_VPdia_adm = val.POUame_VPdia_adm
            Me.POUame_tx = val.POUame_tx
            Me.PLA_VPdia_adm = val.PLA_VPdia_adm
            Me.PLA_tx = val.PLA_tx
            Me.BouAil_NbGrp = val.BouAil_NbGrp
            Me.BouAil_Dia = val.BouAil_Dia
            Me.BouAil_Jeu = val.BouAil_Jeu
            Me.BouAIL_SymX = val.BouAIL_SymX
            Me.POUail_VPdia_adm = val.POUail_VPdia_adm
            Me.POUail_tx = val.POUail_tx
            Me.PLE_VPdia_adm = val.PLE_VPdia_adm
            Me.PLE_tx = val.PLE_tx
            Me.PLI_VPdia_adm = val.PLI_VPdia_adm
            Me.PLI_tx = val.PLI_tx
            Me.RESBOU_Cls = val.RESBOU_Cls
            Me.RESBOU_BouAme = val.RESBOU_BouAme
            Me.RESBOU_BouAil = val.RESBOU_BouAil
            Me.cal = val.cal
            Me.txtrv = val.txtrv
            Me.pb_pince = val.pb_pince
            Me.pb_collision = val.pb_collision
            Me.BouAme_Nb = val.BouAme_Nb
            Me.BouAme_Cal = val.BouAme_Cal
            Me.BouAil_Nb = val.BouAil_Nb
            Me.BouAil_cal = val.BouAil_cal
            Me.nberr = val.nberr
            Me.QuotePartNx_1Aile = val.QuotePartNx_1Aile
            Me.QuotePartNx_Ame = val.QuotePartNx_Ame
            Me.QuotePartMz_Ame = val.QuotePartMz_Ame
            Me.MaxNb = val.MaxNb
            Me.PLA_maxSGnet = val.PLA_maxSGnet
            Me.PLA_maxSGnet_x = val.PLA_maxSGnet_x
            Me.PLA_maxSGnet_Inet = val.PLA_maxSGnet_Inet
            Me.PLA_maxSGnet_Snet = val.PLA_maxSGnet_Snet
            Me.PLA_maxSGnet_IVSnet = val.PLA_maxSGnet_IVSnet
            Me.PLA_maxSGnet_IVInet = val.PLA_maxSGnet_IVInet
            Me.PLA_maxSGnet_ycdg = val.PLA_maxSGnet_ycdg
            Me.PLA_maxSGnet_numax = val.PLA_maxSGnet_numax
            Me.PLA_maxSGnet_fibre = val.PLA_maxSGnet_fibre
            Me.PLA_maxSGnet_Mz0 = val.PLA_maxSGnet_Mz0
            Me.PLA_maxSGnet_Ty0 = val.PLA_maxSGnet_Ty0
            Me.PLA_maxSGnet_Fx0 = val.PLA_maxSGnet_Fx0
            Me.PLA_maxSGnet_nbbou = val.PLA_maxSGnet_nbbou
            Me.PLA_maxSGnet_lstbou = val.PLA_maxSGnet_lstbou
            Me.PLA_maxSGnet_sensx = val.PLA_maxSGnet_sensx
            Me.PLA_maxSGnet_somVxBou = val.PLA_maxSGnet_somVxBou
            Me.PLA_maxSGnet_somVyBou = val.PLA_maxSGnet_somVyBou
            Me.PLA_maxSGnet_somMzBou = val.PLA_maxSGnet_somMzBou
            Me.PLA_maxSGnet_nbbouD = val.PLA_maxSGnet_nbbouD
            Me.PLA_maxSGnet_lstbouD = val.PLA_maxSGnet_lstbouD
            Me.PLE_maxSGnet = val.PLE_maxSGnet
            Me.PLE_maxSGnet_x = val.PLE_maxSGnet_x
            Me.PLE_maxSGnet_Inet = val.PLE_maxSGnet_Inet
            Me.PLE_maxSGnet_Snet = val.PLE_maxSGnet_Snet
            Me.PLE_maxSGnet_IVSnet = val.PLE_maxSGnet_IVSnet
            Me.PLE_maxSGnet_IVInet = val.PLE_maxSGnet_IVInet
            Me.PLE_maxSGnet_ycdg = val.PLE_maxSGnet_ycdg
            Me.PLE_maxSGnet_numax = val.PLE_maxSGnet_numax
            Me.PLE_maxSGnet_Mz0 = val.PLE_maxSGnet_Mz0
            Me.PLE_maxSGnet_FxMz = val.PLE_maxSGnet_FxMz
            Me.PLE_maxSGnet_FxNx = val.PLE_maxSGnet_FxNx
            Me.PLE_maxSGnet_Fx0 = val.PLE_maxSGnet_Fx0
            Me.PLE_maxSGnet_nbbou = val.PLE_maxSGnet_nbbou
            Me.PLE_maxSGnet_lstbou = val.PLE_maxSGnet_lstbou
            Me.PLE_maxSGnet_somVxBou = val.PLE_maxSGnet_somVxBou
            Me.PLE_maxSGnet_somVyBou = val.PLE_maxSGnet_somVyBou
            Me.PLE_maxSGnet_somMzBou = val.PLE_maxSGnet_somMzBou
            Me.PLI_maxSGnet = val.PLI_maxSGnet
            Me.PLI_maxSGnet_x = val.PLI_maxSGnet_x
            Me.PLI_maxSGnet_Inet = val.PLI_maxSGnet_Inet
            Me.PLI_maxSGnet_Snet = val.PLI_maxSGnet_Snet
            Me.PLI_maxSGnet_IVSnet = val.PLI_maxSGnet_IVSnet
            Me.PLI_maxSGnet_IVInet = val.PLI_maxSGnet_IVInet
            Me.PLI_maxSGnet_ycdg = val.PLI_maxSGnet_ycdg
            Me.PLI_maxSGnet_numax = val.PLI_maxSGnet_numax
            Me.PLI_maxSGnet_Mz0 = val.PLI_maxSGnet_Mz0
            Me.PLI_maxSGnet_FxMz = val.PLI_maxSGnet_FxMz
            Me.PLI_maxSGnet_FxNx = val.PLI_maxSGnet_FxNx
            Me.PLI_maxSGnet_Fx0 = val.PLI_maxSGnet_Fx0
            Me.PLI_maxSGnet_nbbou = val.PLI_maxSGnet_nbbou
            Me.PLI_maxSGnet_lstbou = val.PLI_maxSGnet_lstbou
            Me.PLI_maxSGnet_somVxBou = val.PLI_maxSGnet_somVxBou
            Me.PLI_maxSGnet_somVyBou = val.PLI_maxSGnet_somVyBou
            Me.PLI_maxSGnet_somMzBou = val.PLI_maxSGnet_somMzBou
            '
            ReDim Me.BouAME(UBound(val.BouAME))
            ReDim Me.BouAIL(UBound(val.BouAIL))
            ReDim Me.BouAme_Lst(UBound(val.BouAme_Lst))
            ReDim Me.BouAil_Lst(UBound(val.BouAil_Lst))
            ReDim Me.lsterr(UBound(val.lsterr))
            ReDim Me.MaxNfo(UBound(val.MaxNfo))
            ' Both dimensions are read separately with UBound(…, 1) and UBound(…, 2). A source
            ' allocated by New(dummy) yields a 21 by 4 target.
            ReDim Me.MaxEff(UBound(val.MaxEff, 1), UBound(val.MaxEff, 2))
            Dim k As Integer
            ' t6_GrpBou, and t6_ResBou in the loops below, contain only value-type fields. Each
            ' element assignment therefore copies the whole record.
            For k = 0 To UBound(val.BouAME)
                Me.BouAME(k) = val.BouAME(k)
            Next k
            For k = 0 To UBound(val.BouAIL)
                Me.BouAIL(k) = val.BouAIL(k)
            Next k
            For k = 0 To UBound(val.BouAme_Lst)
                Me.BouAme_Lst(k) = val.BouAme_Lst(k)
            Next k
            For k = 0 To UBound(val.BouAil_Lst)
                Me.BouAil_Lst(k) = val.BouAil_Lst(k)
            Next k
            ' Strings are immutable, so copying the references still leaves the two error lists
            ' independent.
            For k = 0 To UBound(val.lsterr)
                Me.lsterr(k) = val.lsterr(k)
            Next k
            For k = 0 To UBound(val.MaxNfo)
                Me.MaxNfo(k) = val.MaxNfo(k)
            Next k
            ' The nested loops copy every cell row by row. With the New(dummy) bounds that is 21 ×
            ' 4 = 84 assignments.
            For k = 0 To UBound(val.MaxEff, 1)
                Dim j As Integer
                For j = 0 To UBound(val.MaxEff, 2)
                    Me.MaxEff(k, j) = val.MaxEff(k, j)
                Next j
            Next k
        End Sub
    End Structure
    'JOINTS AUTONOMES FORMULE 2000

    Public Structure t6_ResBou
        ''' <summary>
        ''' One record per bolt, kept in BouAme_Lst or BouAil_Lst. Being made only of Byte, Single
        ''' and Boolean fields, it is copied whole by assignment.
        ''' </summary>
        Dim nugrp As Byte
        Dim X As Single
        Dim Y As Single
        Dim tx As Single
        Dim FileEXT As Boolean
        Dim dCDG As Single
        Dim pb_pince As Boolean
        Dim pb_dist As Boolean
        Dim pb_colli As Boolean
        Dim Tx_kMz As Single
        Dim Ty_kMz As Single
        Dim VMax As Single
        Dim Vmax_numax As Byte
        Dim VxNx As Single
        Dim VxMz As Single
        Dim VyTy As Single
        Dim VyMz As Single
    End Structure
    ''' <summary>
    ''' Group-level result, stored once per side in BouAme_Cal and BouAil_cal. All its fields are
    ''' value types, so the single assignments in setFrom copy it completely.
    ''' </summary>
    Public Structure t6_ResGrpBou
        Dim dmax_adm As Single
        Dim dmin_adm As Single
        Dim Xmax As Single
        Dim Ymax As Single
        Dim Xmin As Single
        Dim Ymin As Single
        Dim Pmin_x As Single
        Dim Pmin_y As Single
        Dim Dmax As Single
        ''' <summary>
        ''' The bolt-number fields here, dmin_nubou1/2 and Txmax_nubou are Bytes, limited to 0–255.
        ''' </summary>
        Dim dmax_nubou1 As Byte
        Dim dmax_nubou2 As Byte
        Dim dMIN As Single
        Dim dmin_nubou1 As Byte
        Dim dmin_nubou2 As Byte
        Dim cdg_x As Single
        Dim cdg_y As Single
        Dim NbBou_OutLimit As Boolean
        'calcul des trous oblongue 03/02/2000
        Dim ep As Single
        Dim somD2 As Single
        Dim Nplan_cis As Byte
        Dim Sec_cis As Single
        Dim Vadm As Single
        Dim VMax As Single
        Dim txMAX As Single
        Dim Txmax_nubou As Byte
        Dim Txmax_numax As Short
    End Structure
    ''' <summary>
    ''' One bolt group, held in the BouAME and BouAIL slots. In a zero-initialised record PosP0 is
    ''' MilieuJoint (value 0). Nx and Ny are Bytes, so each count is limited to 0–255.
    ''' </summary>
    Public Structure t6_GrpBou
        Dim PosP0 As e6_PosBou
        Dim dX As Single
        Dim dy As Single
        Dim Nx As Byte
        Dim ex As Single
        Dim Ny As Byte
        Dim ey As Single
    End Structure
    ''' <summary>
    ''' Display options for a view, kept apart from t_eclisse. It holds masking flags for each part,
    ''' X/Y dimensioning flags for each bolt side and plate, per-side axis style, numbering, Tx and
    ''' centroid switches, and an X, Y pair.
    ''' </summary>
    Public Structure t6_OptAff_Vue
        Dim TraitCoupe As Boolean
        Dim msk_PouG As Boolean
        Dim msk_PouD As Boolean
        Dim msk_PLa As Boolean
        Dim msk_PLe As Boolean
        Dim msk_trouAME As Boolean
        Dim msk_trouAIL As Boolean
        Dim cotX_bouAME_Pou As Boolean
        Dim cotY_bouAME_Pou As Boolean
        Dim cotX_bouAIL_Pou As Boolean
        Dim cotY_bouAIL_Pou As Boolean
        Dim cotX_bouAME_PLa As Boolean
        Dim cotY_bouAME_PLa As Boolean
        Dim cotX_bouAIL_PLe As Boolean
        Dim cotY_bouAIL_PLe As Boolean
        ''' <summary>
        ''' BouAME_Axe and BouAIL_Axe take e6_typAXEbou values; a default record holds Non, the
        ''' enum's zero member.
        ''' </summary>
        Dim BouAME_Axe As e6_typAXEbou
        Dim BouAME_Num As Boolean
        Dim BouAME_Tx As Short
        Dim BouAME_cdg As Boolean
        Dim BouAIL_Axe As e6_typAXEbou
        Dim BouAIL_Num As Boolean
        Dim BouAIL_Tx As Short
        Dim BouAIL_cdg As Boolean
        Dim X As Single
        Dim Y As Single
    End Structure
    Public Enum e_ClasseAtt
        Courante = 1
        Soignée = 2
    End Enum
    ''' <summary>
    ''' Values are explicit and start at 0, so an unset field of this type reads as Non.
    ''' </summary>
    Public Enum e6_typAXEbou
        Non = 0
        axe = 1
        Plus = 2
        Croix = 3
        nugrp = 4
    End Enum
    ''' <summary>
    ''' Type of t6_GrpBou.PosP0. MilieuJoint is 0 and is therefore the value any new group carries
    ''' until set.
    ''' </summary>
    Public Enum e6_PosBou
        MilieuJoint = 0
        CoupePoutre = 1
        ExtrémitéEclisse = 2
        MilieuMoitiéEclisse = 3
    End Enum
End Module
