' Declares enumerations and value structures for checking where diagonal bars meet a chord and a
' plate. The enumerations cover section state, attachment type, plate type, failure mode and
' failure-function kind. The structures hold per-bar force and moment series, failure results and
' plate data. Each structure that owns arrays has a New(dummy) constructor that allocates them at
' their VBFixedArray bounds, and a setFrom method that copies another instance. setFrom first
' re-dimensions each array to the source's upper bound and then copies element by element, so the
' target gets new top-level arrays of its own. t_res5 chains into the setFrom of its nested
' t_res_ruine and t_barre_treillis members, so every source array must already be allocated.
Partial Module BL05_module

    ''' <summary>
    ''' Each state has an explicit value from 0 to 4, so integers that are stored or compared match
    ''' these members directly.
    ''' </summary>
    Public Enum e_etat_section
        instable=0
        tout_comprimée=1
        tout_tendue=2
        partiel_comprimée_sup=3
        partiel_comprimée_inf=4
    End Enum

    ''' <summary>
    ''' The two attachment kinds have explicit values 0 and 1.
    ''' </summary>
    Public Enum e5_typatt
        e5_att_plat_poteau=0
        e5_att_plat_faitage=1
    End Enum

    ''' <summary>
    ''' Type d'assemblage:bridage circulaire (Nobé=1), bridage rectangulaire,platine rectangulaire
    ''' </summary>
    Public Enum e5_typpla
        ''' <summary>
        ''' NoPla is 0, so any e5_typpla variable left at its default value reads as NoPla.
        ''' </summary>
        NoPla=0
        BridCirc=1
        Bridrect=2
        PlatRect=3
        PlatCirc=4
    End Enum

    ''' <summary>
    ''' mode de ruine des barres 
    ''' </summary>
    Public Enum e_mode_ruine
        ''' <summary>
        ''' Only sections has an explicit value. Each later member is one more than the previous
        ''' one, so cisailt_membrure is 1 and soudure is 14. Inserting a member here shifts the
        ''' value of every member after it.
        ''' </summary>
        sections=0
        cisailt_membrure
        plastif_paroisup_membrure
        plastif_paroilateral_membrure
        poincnt_membrure
        plastif_barrestendues
        voilemt_paroilateral_membrure
        voilemt_barrescomprimees
        instabl_ame_membrure
        plastif_ame_membrure
        fissura_barres
        platine
        boulons
        gousset
        soudure
    End Enum
   
    ''' <summary>
    ''' Types des fonctions de rruine pour tx,max et val,max
    ''' </summary>
    Public Enum t_fRuine
        ''' <summary>
        ''' The values rise by one from fr_nul = 0, so fr_NoUNIT is 1 and fr_S is 6.
        ''' </summary>
        fr_nul=0
        fr_NoUNIT	
        fr_n
        fr_v							
        fr_AssBug		
        fr_M
        fr_S
    End Enum

    ''' <summary>
    ''' Holds one bar's scalar properties together with two indexed series, EffortNormal and moment.
    ''' </summary>
    Public Structure t_barre_treillis
        ''' <summary>
        ''' VBFixedArray(80) sets an upper bound of 80, which gives 81 elements, but the attribute
        ''' does not allocate anything. The array stays Nothing until New(dummy) or setFrom runs
        ''' ReDim on it.
        ''' </summary>
        <VBFixedArray(80)> Dim EffortNormal() As Single
        <VBFixedArray(80)> Dim moment() As Single
        Dim AngleMembrure As Single
        Dim LARGEUR As Single
        Dim hauteur As Single
        Dim epaisseur As Single
        Dim TypeProfil As Short
        Dim Fe As Single
        Dim e As Single
        ''' <summary>
        ''' The integer argument is ignored. A structure cannot declare its own parameterless
        ''' constructor, so this overload is how callers get the arrays allocated. Me.New() resets
        ''' every field first.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            Me.New()
            ReDim EffortNormal(80), moment(80)
        End Sub
        Public Sub setFrom(ByVal val As t_barre_treillis)
            Me.AngleMembrure = val.AngleMembrure
            Me.LARGEUR = val.LARGEUR
            Me.hauteur = val.hauteur
            Me.epaisseur = val.epaisseur
            Me.TypeProfil = val.TypeProfil
            Me.Fe = val.Fe
            Me.e = val.e

            ' The target takes the source's bounds, not the declared 80. For example, a source
            ' with UBound 40 gives 41-element target arrays. A source array that is Nothing makes
            ' UBound raise an error.
            ReDim Me.EffortNormal(UBound(val.EffortNormal))
            ReDim Me.moment(UBound(val.moment))

            For i As Integer = 0 To UBound(val.EffortNormal)
                Me.EffortNormal(i) = val.EffortNormal(i)
            Next

            For i As Integer = 0 To UBound(val.moment)
                Me.moment(i) = val.moment(i)
            Next
        End Sub
    End Structure

    ''' <summary>
    ''' Structure des fonctions de ruine pour l'assemblage d'une membure et des diagonales
    ''' </summary>
    Public Structure t_res_ruine
        Dim Np As Single
        Dim MP As Single
        ''' <summary>
        ''' fRuine, ValRuine, CasRuine, ValMaxRuine and txRuine each have upper bound 16, so each
        ''' holds 17 entries addressed by the same index.
        ''' </summary>
        <VBFixedArray(16)> Dim fRuine() As t_fRuine
        <VBFixedArray(16)> Dim ValRuine() As Single
        <VBFixedArray(16)> Dim CasRuine() As Short
        <VBFixedArray(16)> Dim ValMaxRuine() As Single
        <VBFixedArray(16)> Dim txRuine() As Single
        Dim txMAX As Single
        Dim l1 As Single
        Public Sub New(ByVal dummy As Integer)
            Me.New()
            ' The same dummy-argument pattern applies here. All five indexed arrays are allocated
            ' with 17 slots, and the scalars are left at zero.
            ReDim fRuine(16), ValRuine(16), CasRuine(16), ValMaxRuine(16), txRuine(16)
        End Sub
        Public Sub setFrom(ByVal val As t_res_ruine)
            Me.Np = val.Np
            Me.MP = val.MP
            Me.txMAX = val.txMAX
            Me.l1 = val.l1


            ' Each array is sized from its own source array, so if the source arrays differ in
            ' length, those lengths are kept.
            ReDim Me.fRuine(UBound(val.fRuine))
            ReDim Me.ValRuine(UBound(val.ValRuine))
            ReDim Me.CasRuine(UBound(val.CasRuine))
            ReDim Me.ValMaxRuine(UBound(val.ValMaxRuine))
            ReDim Me.txRuine(UBound(val.txRuine))

            For i As Integer = 0 To UBound(val.fRuine)
                Me.fRuine(i) = val.fRuine(i)
            Next

            For i As Integer = 0 To UBound(val.ValRuine)
                Me.ValRuine(i) = val.ValRuine(i)
            Next

            For i As Integer = 0 To UBound(val.CasRuine)
                Me.CasRuine(i) = val.CasRuine(i)
            Next

            For i As Integer = 0 To UBound(val.ValMaxRuine)
                Me.ValMaxRuine(i) = val.ValMaxRuine(i)
            Next

            For i As Integer = 0 To UBound(val.txRuine)
                Me.txRuine(i) = val.txRuine(i)
            Next
        End Sub
    End Structure

    ''' <summary>
    ''' Structure des fonctions de ruine pour l'assemblage des barres (diag) avec la platine
    ''' </summary>
    ''' <remarks>nuBarre (1 à 3): idem manteau ---- 1 et 2: diagon coupée à la membrure ; 3 : parasite
    ''' Fortement lié au pcN°5 poteau platine-diagonales</remarks>
    Public Structure t_res5
        Dim CodeVerif As Short
        Dim TauxDeTravail As Single
        Dim ModeRuineMaxi As e_mode_ruine
        Dim NuEltRuineMaxi As Short
        Dim NuCasRuineMaxi As Short
        Dim LongRecouvrement As Single
        Dim HautRecouvrement As Single
        Dim RecouvrRelatif As Single
        Dim ResRuineMemb As t_res_ruine

        ''' <summary>
        ''' ResRuineBarre and barre have upper bound 2, so each holds three elements. Those elements
        ''' are structures whose own arrays are not allocated by this declaration.
        ''' </summary>
        <VBFixedArray(2)> Dim ResRuineBarre() As t_res_ruine
        <VBFixedArray(2)> Dim nuBarre() As Short
        Dim CodeErreur As Short
        ''' <summary>
        ''' NuArticle has upper bound 16, which gives 17 entries, the same count as the indexed
        ''' arrays in t_res_ruine.
        ''' </summary>
        <VBFixedArray(16)> Dim NuArticle() As Integer

        Dim memb As t_barre_treillis
        <VBFixedArray(2)> Dim barre() As t_barre_treillis

        Public Sub New(ByVal dummy As Integer)
            Me.New()
            ' Only the top-level arrays are allocated here. ResRuineMemb, memb, and each element
            ' of ResRuineBarre and barre keep Nothing arrays until their own New(dummy) or setFrom
            ' runs.
            ReDim nuBarre(2), NuArticle(16), ResRuineBarre(2), barre(2)

        End Sub

        Public Sub setFrom(ByVal val As t_res5)
            Me.CodeVerif = val.CodeVerif
            Me.TauxDeTravail = val.TauxDeTravail
            Me.ModeRuineMaxi = val.ModeRuineMaxi
            Me.NuEltRuineMaxi = val.NuEltRuineMaxi
            Me.NuCasRuineMaxi = val.NuCasRuineMaxi
            Me.LongRecouvrement = val.LongRecouvrement
            Me.HautRecouvrement = val.HautRecouvrement
            Me.RecouvrRelatif = val.RecouvrRelatif
            ' Calling setFrom on the field changes the field itself, because Me inside a structure
            ' method refers to the stored instance. val.ResRuineMemb must have allocated arrays.
            Me.ResRuineMemb.setFrom(val.ResRuineMemb)
            Me.CodeErreur = val.CodeErreur
            Me.memb.setFrom(val.memb)

            ' ReDim fills ResRuineBarre and barre with default structures whose arrays are
            ' Nothing. The loops below give each element its own arrays through that element's
            ' setFrom.
            ReDim Me.ResRuineBarre(UBound(val.ResRuineBarre))
            ReDim Me.nuBarre(UBound(val.nuBarre))
            ReDim Me.NuArticle(UBound(val.NuArticle))
            ReDim Me.barre(UBound(val.barre))

            For i As Integer = 0 To UBound(val.ResRuineBarre)
                ' An array element is a variable, so setFrom updates the stored element in place
                ' and not a temporary copy.
                Me.ResRuineBarre(i).setFrom(val.ResRuineBarre(i))
            Next

            For i As Integer = 0 To UBound(val.barre)
                Me.barre(i).setFrom(val.barre(i))
            Next

            For i As Integer = 0 To UBound(val.nuBarre)
                Me.nuBarre(i) = val.nuBarre(i)
            Next

            For i As Integer = 0 To UBound(val.NuArticle)
                Me.NuArticle(i) = val.NuArticle(i)
            Next

        End Sub
    End Structure

    ''' <summary>
    ''' Most dimensions are kept twice, as an _ini value and a current value (b_ini/b, H_ini/h,
    ''' asoud_ini/asoud). e has only one value.
    ''' </summary>
    Public Structure t5_raid
        Dim e As Single
        Dim b_ini As Single
        Dim b As Single
        Dim H_ini As Single
        Dim h As Single
        Dim asoud_ini As Single
        Dim asoud As Single
    End Structure

    ''' <summary>
    ''' This structure declares no arrays and no constructor. t_don5.setFrom copies its diag
    ''' elements by plain assignment.
    ''' </summary>
    Public Structure t_BL5_diag
        Dim section As t_section
        Dim angle As Single
        Dim tourne As Boolean
        Dim numat As Short
        Dim MaxEff As t_BL4_MaxEff
        Dim dx_deb As Single
        Dim txtrv As Single


    End Structure

    Partial Public Structure t_don5

        ''' <summary>
        ''' Copies every scalar and nested member listed below by direct assignment. It then
        ''' rebuilds the diag, bou_centraux_dist and bou_x arrays at the source's bounds before
        ''' copying their elements.
        ''' </summary>
        Public Sub setFrom(ByVal val As t_don5)
            Me.nbre_diag = val.nbre_diag
            Me.mode_angle_diag = val.mode_angle_diag
            Me.excentr = val.excentr
            Me.prim_section = val.prim_section
            Me.prim_tourne = val.prim_tourne
            Me.prim_numat = val.prim_numat
            Me.prim_angle = val.prim_angle
            Me.memb_MaxFX = val.memb_MaxFX
            Me.memb_MaxMZ = val.memb_MaxMZ
            Me.pos_diag2_1 = val.pos_diag2_1
            Me.diag2_ds_diag1 = val.diag2_ds_diag1
            Me.Max_TxTrv = val.Max_TxTrv
            Me.G_txtrv_MaxMax = val.G_txtrv_MaxMax
            Me.memb_txtrv_max = val.memb_txtrv_max
            Me.TypAtt = val.TypAtt
            Me.Plat_E = val.Plat_E
            Me.Plat_E_ini = val.Plat_E_ini
            Me.Plat_B_ini = val.Plat_B_ini
            Me.Plat_B = val.Plat_B
            Me.Plat_H_ini = val.Plat_H_ini
            Me.Plat_H = val.Plat_H
            Me.Pla_Hmin = val.Pla_Hmin
            Me.Plat_numat = val.Plat_numat
            Me.Pla_XLmax = val.Pla_XLmax
            Me.Pla_XLmin = val.Pla_XLmin
            Me.Plat_débord_sup = val.Plat_débord_sup
            Me.Plat_débord_inf = val.Plat_débord_inf
            Me.NRaidPot = val.NRaidPot
            Me.RaidPot = val.RaidPot
            Me.RaidPlaSup = val.RaidPlaSup
            Me.RaidPlaInf = val.RaidPlaInf
            Me.RaidPlaBouCent = val.RaidPlaBouCent
            Me.RaidPotBouCent = val.RaidPotBouCent
            Me.nuDiagInf = val.nuDiagInf
            Me.nuDiagSup = val.nuDiagSup
            Me.Poteau_Coupe = val.Poteau_Coupe
            Me.bou_cls = val.bou_cls
            Me.BOU_Dia = val.BOU_Dia
            Me.Bou_surf = val.Bou_surf
            Me.bou_SigmaAdm = val.bou_SigmaAdm
            Me.Bou_Sigma = val.Bou_Sigma
            Me.Bou_txtrv = val.Bou_txtrv
            Me.Bou_dtr = val.Bou_dtr
            Me.Bou_dy_ini = val.Bou_dy_ini
            Me.Bou_dy = val.Bou_dy
            Me.bou_dy_max = val.bou_dy_max
            Me.bou_psup_ini = val.bou_psup_ini
            Me.bou_pince_sup = val.bou_pince_sup
            Me.bou_pinf_ini = val.bou_pinf_ini
            Me.bou_pince_inf = val.bou_pince_inf
            Me.PosRaidPotInf = val.PosRaidPotInf
            Me.PosRaidPotSup = val.PosRaidPotSup
            Me.PosRaidPlaInf = val.PosRaidPlaInf
            Me.PosRaidPlaSup = val.PosRaidPlaSup
            Me.bou_centraux_ajust = val.bou_centraux_ajust
            Me.bou_centraux_nb = val.bou_centraux_nb
            Me.bou_centraux_dx = val.bou_centraux_dx
            Me.TypPla = val.TypPla
            Me.Bride_Sigma = val.Bride_Sigma
            Me.Plat_SigmaAdm = val.Plat_SigmaAdm
            Me.BridR_Bou_Nb = val.BridR_Bou_Nb
            Me.BridR_Bou_NbIni = val.BridR_Bou_NbIni
            Me.bou_nb = val.bou_nb
            Me.bou_fx_max = val.bou_fx_max
            Me.bou_fx_max_adm = val.bou_fx_max_adm
            Me.gous_e = val.gous_e
            Me.gous_b_ini = val.gous_b_ini
            Me.gous_b = val.gous_b
            Me.gous_asoud_ini = val.gous_asoud_ini
            Me.gous_asoud = val.gous_asoud
            Me.gous_sigma = val.gous_sigma
            Me.G_Coin_sup_x = val.G_Coin_sup_x
            Me.G_Coin_sup_y = val.G_Coin_sup_y
            Me.G_Coin_inf_x = val.G_Coin_inf_x
            Me.G_Coin_inf_y = val.G_Coin_inf_y
            Me.d_bou_gous_min = val.d_bou_gous_min
            Me.d_bou_gous = val.d_bou_gous
            Me.GOU_txtrv = val.GOU_txtrv
            Me.Soud_numat = val.Soud_numat
            Me.txtrvmax = val.txtrvmax
            ' The three arrays are resized to the source's upper bounds, so each source array must
            ' already be allocated or UBound raises an error.
            ReDim Me.diag(UBound(val.diag))
            ReDim Me.bou_centraux_dist(UBound(val.bou_centraux_dist))
            ReDim Me.bou_x(UBound(val.bou_x))
            For i As Integer = 0 To UBound(val.diag)
                ' Each diag element is copied with ordinary structure assignment, not through a
                ' setFrom call as in t_res5.
                Me.diag(i) = val.diag(i)
            Next
            For i As Integer = 0 To UBound(val.bou_centraux_dist)
                Me.bou_centraux_dist(i) = val.bou_centraux_dist(i)
            Next
            For i As Integer = 0 To UBound(val.bou_x)
                Me.bou_x(i) = val.bou_x(i)
            Next
        End Sub

    End Structure

End Module
