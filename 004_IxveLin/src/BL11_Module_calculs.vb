' Checks a welded tube joint between a chord and its diagonals. It validates the section shapes,
' combines each attachment's per-load-case forces into min/max envelopes, and then runs the
' norm-specific resistance checks. BL11_calcul follows a fixed order: section rotation and
' compatibility, then envelope search for chord forces, diagonal forces, resultants and chord
' stresses. Each non-zero extreme is stacked into Att11.MaxNfo through Max_Empile_nuCmb.
' Max_CalculEffS and Max_CalculEffP then rebuild the concurrent forces of each stacked
' combination, which fill the bar and chord records. The joint type found by DetermTypeAssemblage
' and the chord profile shape choose which verification routines run.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Module BL11_Module_AttTUBE_Soudés

    ''' <summary>
    ''' Set from the chord section during BL11_calcul (tf and e0 both from pro.tf), so any module
    ''' routine reading them must run after that step.
    ''' </summary>
    Private tf As Single
    Private e0 As Single
    ''' <summary>
    ''' Set in BL11_calcul from the chord height minus twice the sum of tf and the absolute root
    ''' radius.
    ''' </summary>
    Private hw As Single


    ''' <summary>
    ''' Requires Att11, ATT_info, nbAtt and nbcas to be filled beforehand. Errors are collected
    ''' through BL11_AjErr, and only an incompatible section or an unknown joint shape ends the run
    ''' early; other logged errors let it continue.
    ''' </summary>
    Sub BL11_calcul()

        ' Tlam and x_d hold the cosine and sine of each diagonal's angle, indexed by diagonal from
        ' 1.
        Dim Tlam(3) As Single
        Dim x_d(3) As Single
        Dim av, nuMat, an As Short
        Dim i, j As Short
        Dim t_max As Short
        Dim angle As Single
        Dim x As Single

        ' Each t_MaxNfo keeps an extreme value .v with its combination number .nucmb and a label
        ' .nom; the index j = 1..2 matches the first index of eff0.
        Dim MinX(2), MinY(2) As t_MaxNfo
        Dim MaxX(2), MaxY(2) As t_MaxNfo
        Dim MinLocY(2), MaxLocY(2) As t_MaxNfo
        Dim MaxSxxP(2), MaxSxxN(2), MinSxxP(2), MinSxxN(2) As t_MaxNfo
        Dim MaxRx, MinRx, MaxRy, MinRy As New t_MaxNfo

        Dim NewNuCmbMax, NewNuCmbMin As New t_NewNuCmb
        Dim NewNuCmbMIN_M, NewNuCmbMAX_M, NewNuCmb As t_NewNuCmb
        Dim nbAtt0 As Short
        Dim Eff0GRP(,) As Double
        Dim EffGRP(,) As Double
        ' Column 1 of EffGRP holds one value per load case in rows 1..nbcas, so nbcas may not
        ' exceed 80; in Eff0GRP, row 1 is read as the minimum and row 2 as the maximum.
        ReDim Eff0GRP(80, 3)
        ReDim EffGRP(80, 3)

        'INITIALISATION
        Att11.txtrv = 0
        Att11.nberr = 0
        Att11.ResRuineMemb.txMAX = 0 'txmax  membrure 

        Att11.P_SEC = Att11.sec_ini

        'ON TOURNE AU BESOIN
        For i = 1 To Att11.nbdiag
            With Att11.diag(i)
                .sec = .sec_ini
                .txtrv = 0
                .ResRuineBarre.txMAX = 0
                ' Only K-shaped diagonal sections are rotated; a .tourne flag on any other shape
                ' has no effect.
                If (.tourne) Then
                    If .sec.pro.typ = e_SectionForm.K Then Sec_tourne(.sec)
                End If
            End With
        Next

        'verif compatibilite PROFIL PRINCIPAL & SECONDAIRE
        Dim erreur As Boolean = False
        Select Case Att11.P_SEC.pro.typ
            Case e_SectionForm.I
                If Att11.P_tourne Then
                    BL11_AjErr("principale", "section en i tournée non prévue", "")
                    erreur = True
                End If
            Case e_SectionForm.O
                For i = 1 To Att11.nbdiag
                    If Att11.diag(i).sec_ini.pro.typ <> e_SectionForm.O Then
                        BL11_AjErr("secondaire" & i, Err_No.section_non_compatible_avec_sect_crculair, "")
                        erreur = True
                    End If
                Next
                ' Skips the general diagonal check, since the stricter O-only rule above already
                ' covers it.
                GoTo FinVerif
            Case e_SectionForm.K
                If Att11.P_tourne Then Sec_tourne(Att11.P_SEC)
            Case Else
                BL11_AjErr("principale", "section non prévue", "")
                erreur = True
                GoTo FinVerif
        End Select
        For i = 1 To Att11.nbdiag
            With Att11.diag(i).sec_ini
                If .pro.typ <> e_SectionForm.O And .pro.typ <> e_SectionForm.K Then
                    BL11_AjErr("secondaire" & i, "section non prévue", "")
                    erreur = True
                End If
            End With
        Next
FinVerif:
        ' Any compatibility error ends the run here, before any envelope is stacked.
        If erreur = True Then Exit Sub


        'FIN VERIF

        '		/////////////////////	
        '		// RECHERCHE DES Mmax //
        '		/////////////////////		
        Att11.MaxNb = 0
        NewNuCmbMIN_M = New t_NewNuCmb
        NewNuCmbMAX_M = New t_NewNuCmb
        NewNuCmb = New t_NewNuCmb
        For j = 1 To 2
            With MaxY(j)
                .nom = "MaxNx0" & j
            End With
            With MinY(j)
                .nom = "MinNx0" & j
            End With
            With MaxX(j)
                .nom = "MaxMz0" & j
            End With
            With MinX(j)
                .nom = "MinMz0" & j
            End With
        Next

        ' For each chord entry j, components 1 and 3 of eff0 are enveloped over every attachment
        ' av and every load case.
        For j = 1 To 2

            For av = 1 To nbAtt

                nbAtt0 = av
                For an = 1 To nbcas
                    EffGRP(an, 1) = ATT_info(nbAtt0).eff0(j, an, 1)
                Next
                ' calculCMB turns the per-case column into min and max over the load combinations.
                ' Max_MinGRP and Max_MaxGRP keep the running extreme across attachments together
                ' with its combination and attachment number av.
                calculCMB(EffGRP, Eff0GRP, NewNuCmbMax, NewNuCmbMin, NewNuCmbMIN_M, NewNuCmbMAX_M, NewNuCmb)
                Max_MinGRP(MinY(j), CSng(Eff0GRP(1, 1)), NewNuCmbMin, av, 0)
                Max_MaxGRP(MaxY(j), CSng(Eff0GRP(2, 1)), NewNuCmbMax, av, 0)
                For an = 1 To nbcas
                    EffGRP(an, 1) = ATT_info(nbAtt0).eff0(j, an, 3)
                Next
                calculCMB(EffGRP, Eff0GRP, NewNuCmbMax, NewNuCmbMin, NewNuCmbMIN_M, NewNuCmbMAX_M, NewNuCmb)
                Max_MinGRP(MinX(j), CSng(Eff0GRP(1, 1)), NewNuCmbMin, av, 0)
                Max_MaxGRP(MaxX(j), CSng(Eff0GRP(2, 1)), NewNuCmbMax, av, 0)
            Next

            ' Only non-zero extremes are stacked, so a force that is null in every case adds no
            ' entry; the stacking order fixes the index t_max used afterwards.
            If MaxY(j).v <> 0 Then Max_Empile_nuCmb(Att11.MaxNb, Att11.MaxNfo, MaxY(j))
            If MinY(j).v <> 0 Then Max_Empile_nuCmb(Att11.MaxNb, Att11.MaxNfo, MinY(j))
            If MaxX(j).v <> 0 Then Max_Empile_nuCmb(Att11.MaxNb, Att11.MaxNfo, MaxX(j))
            If MinX(j).v <> 0 Then Max_Empile_nuCmb(Att11.MaxNb, Att11.MaxNfo, MinX(j))
        Next

        '		//////////////////////////////////////////////////////////
        '		// RECHERCHE DES EFFORTS NORMAUX MAXIMAUX POUR CHAQUE DIAG//
        '		// Att11.MaxEff(Att11.MaxNb, i, Nx, Ny, Mz)                              //
        '		//////////////////////////////////////////////////////////
        For i = 1 To Att11.nbdiag
            MaxLocY(i).nom = "MaxFx" & i
            MinLocY(i).nom = "MinFx" & i
        Next

        ' Applies the same envelope to each diagonal's component 1 and copies the result, with its
        ' combination number, into the diagonal's MaxFx and MinFx.
        For i = 1 To Att11.nbdiag
            For av = 1 To nbAtt
                nbAtt0 = av
                For an = 1 To nbcas
                    EffGRP(an, 1) = ATT_info(nbAtt0).eff(i, an, 1)
                Next
                calculCMB(EffGRP, Eff0GRP, NewNuCmbMax, NewNuCmbMin, NewNuCmbMIN_M, NewNuCmbMAX_M, NewNuCmb)
                Max_MinGRP(MinLocY(i), CSng(Eff0GRP(1, 1)), NewNuCmbMin, av, 0)
                Max_MaxGRP(MaxLocY(i), CSng(Eff0GRP(2, 1)), NewNuCmbMax, av, 0)
            Next
            With Att11.diag(i)
                .MaxFx = MaxLocY(i).v
                .MaxFx_nucmb = MaxLocY(i).nucmb
                .MinFx = MinLocY(i).v
                .MinFx_nucmb = MinLocY(i).nucmb
            End With
            If MaxLocY(i).v <> 0 Then Max_Empile_nuCmb(Att11.MaxNb, Att11.MaxNfo, MaxLocY(i))
            If MinLocY(i).v <> 0 Then Max_Empile_nuCmb(Att11.MaxNb, Att11.MaxNfo, MinLocY(i))

        Next


        '		////////////////////
        '		// RECHERCHE DE Rx //
        '		////////////////////		
        For i = 1 To Att11.nbdiag
            ' Example: a diagonal at 60 degrees gives Tlam 0.5 and x_d about 0.866, so a force of
            ' 100 adds 50 to the Rx sum and 86.6 to the Ry sum.
            angle = D2R(Att11.diag(i).angle)
            Tlam(i) = CSng(Cos(angle))
            x_d(i) = CSng(Sin(angle))
        Next

        MaxRx.nom = "MaxRx"
        MinRx.nom = "MinRx"
        MaxRy.nom = "MaxRy"
        MinRy.nom = "MinRy"
        Dim MaxFe(80) As Single
        Dim MaxFn(80) As Single

        ' Resultants are summed per load case before combining, because the extreme of a sum is
        ' not the sum of the separate extremes.
        For av = 1 To nbAtt
            nbAtt0 = av

            For an = 1 To nbcas
                MaxFe(an) = 0
                MaxFn(an) = 0
                For i = 1 To Att11.nbdiag
                    MaxFe(an) += Tlam(i) * ATT_info(nbAtt0).eff(i, an, 1)
                    MaxFn(an) += x_d(i) * ATT_info(nbAtt0).eff(i, an, 1)
                Next
            Next

            For an = 1 To nbcas
                EffGRP(an, 1) = MaxFe(an)
            Next
            calculCMB(EffGRP, Eff0GRP, NewNuCmbMax, NewNuCmbMin, NewNuCmbMIN_M, NewNuCmbMAX_M, NewNuCmb)
            Max_MinGRP(MinRx, CSng(Eff0GRP(1, 1)), NewNuCmbMin, av, 0)
            Max_MaxGRP(MaxRx, CSng(Eff0GRP(2, 1)), NewNuCmbMax, av, 0)

            For an = 1 To nbcas
                EffGRP(an, 1) = MaxFn(an)
            Next
            calculCMB(EffGRP, Eff0GRP, NewNuCmbMax, NewNuCmbMin, NewNuCmbMIN_M, NewNuCmbMAX_M, NewNuCmb)
            Max_MinGRP(MinRy, CSng(Eff0GRP(1, 1)), NewNuCmbMin, av, 0)
            Max_MaxGRP(MaxRy, CSng(Eff0GRP(2, 1)), NewNuCmbMax, av, 0)

        Next

        If MaxRx.v <> 0 Then Max_Empile_nuCmb(Att11.MaxNb, Att11.MaxNfo, MaxRx)
        If MinRx.v <> 0 Then Max_Empile_nuCmb(Att11.MaxNb, Att11.MaxNfo, MinRx)
        If MaxRy.v <> 0 Then Max_Empile_nuCmb(Att11.MaxNb, Att11.MaxNfo, MaxRy)
        If MinRy.v <> 0 Then Max_Empile_nuCmb(Att11.MaxNb, Att11.MaxNfo, MinRy)
        '		////////////////////
        '		// RECHERCHE DES Sxx //
        '		////////////////////		
        For j = 1 To 2
            With MaxSxxP(j)
                .nom = "MaxSxx0" & j & "+"
            End With
            With MaxSxxN(j)
                .nom = "MaxSxx0" & j & "-"
            End With
            With MinSxxP(j)
                .nom = "MinSxx0" & j & "+"
            End With
            With MinSxxN(j)
                .nom = "MinSxx0" & j & "-"
            End With
        Next
        Dim a0, wz0 As Single
        'recherche des effforts extremes sur la membrure
        a0 = Att11.P_SEC.car.a
        wz0 = Att11.P_SEC.car.WelYi
        Dim aa, wz As Single
        Dim SxxPlus(80), SxxMoins(80) As Single

        ' The stress per case is component 1 over a0, plus or minus component 3 over wz0. Example:
        ' 100 and 50 with a0 = 10 and wz0 = 5 give 10 + 10 = 20 and 10 - 10 = 0, and both signs
        ' are enveloped.
        If a0 <> 0 And wz0 <> 0 Then
            For j = 1 To 2
                For av = 1 To nbAtt
                    nbAtt0 = av
                    For an = 1 To nbcas
                        aa = ATT_info(nbAtt0).eff0(j, an, 1) / a0
                        wz = ATT_info(nbAtt0).eff0(j, an, 3) / wz0
                        SxxPlus(an) = aa + wz
                        SxxMoins(an) = aa - wz
                    Next
                    For an = 1 To nbcas
                        EffGRP(an, 1) = SxxPlus(an)
                    Next
                    calculCMB(EffGRP, Eff0GRP, NewNuCmbMax, NewNuCmbMin, NewNuCmbMIN_M, NewNuCmbMAX_M, NewNuCmb)
                    Max_MinGRP(MinSxxP(j), CSng(Eff0GRP(1, 1)), NewNuCmbMin, av, 0)
                    Max_MaxGRP(MaxSxxP(j), CSng(Eff0GRP(2, 1)), NewNuCmbMax, av, 0)

                    For an = 1 To nbcas
                        EffGRP(an, 1) = SxxMoins(an)
                    Next
                    calculCMB(EffGRP, Eff0GRP, NewNuCmbMax, NewNuCmbMin, NewNuCmbMIN_M, NewNuCmbMAX_M, NewNuCmb)
                    Max_MinGRP(MinSxxN(j), CSng(Eff0GRP(1, 1)), NewNuCmbMin, av, 0)
                    Max_MaxGRP(MaxSxxN(j), CSng(Eff0GRP(2, 1)), NewNuCmbMax, av, 0)
                Next

                If MinSxxP(j).v <> 0 Then Max_Empile_nuCmb(Att11.MaxNb, Att11.MaxNfo, MinSxxP(j))
                If MaxSxxP(j).v <> 0 Then Max_Empile_nuCmb(Att11.MaxNb, Att11.MaxNfo, MaxSxxP(j))
                If MinSxxN(j).v <> 0 Then Max_Empile_nuCmb(Att11.MaxNb, Att11.MaxNfo, MinSxxN(j))
                If MaxSxxN(j).v <> 0 Then Max_Empile_nuCmb(Att11.MaxNb, Att11.MaxNfo, MaxSxxN(j))
            Next

        Else
            ' With a zero area or modulus, the stress search is skipped and an error is logged,
            ' but the run goes on.
            If a0 = 0 Then BL11_AjErr("Sec0", "valeur de Sx nulle", "")
            If wz0 = 0 Then BL11_AjErr("Sec0", "valeur de Wz nulle", "")
        End If


        'ON RECHERCHE LES CMB DES EFFORTS MAXI CORRESPONDANTS
        Max_CalculEffS(Att11.MaxNb, Att11.MaxNfo, Att11.MaxEff, Att11.nbdiag)
        Max_CalculEffP(Att11.MaxNb, Att11.MaxNfo, Att11.MaxEf0)
        '	/////////////////////////////////////////////////////////////////
        '	// AJUSTEMENT DES DONNEES DANS LE STYLE DES AUTRES MODULES BL11 //
        '	/////////////////////////////////////////////////////////////////

        'On ajuste d'abord l'effort normal des diagonales
        For i = 1 To Att11.nbdiag
            ' These type checks only log errors and do not stop the run.
            Select Case Att11.diag(i).sec.pro.typ
                Case e_SectionForm.K, e_SectionForm.O
                Case Else : BL11_AjErr("secondaire" & i, "type de section non prévu", "")
            End Select
        Next
        'erreur si les diag n'ont pas le même type
        For i = 2 To Att11.nbdiag
            If Att11.diag(1).sec.pro.typ <> Att11.diag(i).sec.pro.typ Then BL11_AjErr("secondaires", "Les sections n'ont pas le même type", "")
        Next

        'ON REINITIALISE LES EFFORTS SUR LA MEMBRURE
        Mat_raz(effCM, 0)

        Att11.txtrv = Att11.memb_txtrv_max

        'on renseigne les caractéristiques de la membrure
        Att11.memb.LARGEUR = Att11.P_SEC.pro.b
        Att11.memb.hauteur = Att11.P_SEC.pro.h
        Att11.memb.TypeProfil = Att11.P_SEC.pro.typ
        Att11.memb.epaisseur = Att11.P_SEC.pro.tw

        ' The material falls back from the chord's number to the first diagonal's, then to
        ' nuMatAcier. The second If belongs to the first one's Then branch, so it runs only when
        ' the chord has no material.
        nuMat = Att11.P_numat : If nuMat = 0 Then nuMat = Att11.diag(1).numat : If nuMat = 0 Then nuMat = nuMatAcier

        Att11.memb.Fe = Materiau(nuMat).fy
        Att11.memb.e = Materiau(nuMat).e

        'caractéristiques des diags

        For i = 1 To Att11.nbdiag
            Dim nudiag As Short = i
            With Att11.barre(i)
                .LARGEUR = LargeurProfil(Att11.diag(nudiag).sec, False)
                .hauteur = HauteurProfil(Att11.diag(nudiag).sec, False)
                .Fe = Materiau(Att11.diag(nudiag).numat).fy
                .e = Materiau(Att11.diag(nudiag).numat).e

                .TypeProfil = Att11.diag(nudiag).sec.pro.typ
                .epaisseur = Att11.diag(nudiag).sec.pro.tw
                If Att11.diag(nudiag).sec.pro.typ = e_SectionForm.O Then
                    ' For circular diagonals, height and width are both replaced by pi/4 times the
                    ' profile h.
                    .hauteur = 0.7853981633974475R * Att11.diag(nudiag).sec.pro.h
                    .LARGEUR = .hauteur
                End If
            End With
            ' The joint's txtrv ends as the largest of memb_txtrv_max and every diagonal's txtrv.
            Att11.txtrv = maxi(Att11.txtrv, Att11.diag(nudiag).txtrv)
        Next

        'les effforts
        For i = 1 To Att11.nbdiag
            For t_max = 1 To Att11.MaxNb
                Att11.barre(i).EffortNormal(t_max) = Att11.MaxEff(t_max, i, 1)
            Next t_max
        Next

        For t_max = 1 To Att11.MaxNb
            ' For each extreme case, the chord moment is picked by MaxiAbs from component 3 of the
            ' two chord entries.
            Att11.memb.moment(t_max) = MaxiAbs(Att11.MaxEf0(t_max, 1, 3), Att11.MaxEf0(t_max, 2, 3))
        Next


        '	///////////////////////////////////////////////////////
        '	// decalage d'axe eventuel entre membrure et diagonales
        '	///////////////////////////////////////////////////////
        'les efeforts normaux sont projetés sous la pente

        r0 = Att11.P_SEC.pro.r
        tw = Att11.P_SEC.pro.tw
        tf = Att11.P_SEC.pro.tf
        ' With two diagonals and a non-zero exc_ini, the sum x of the diagonal forces projected on
        ' the chord, times Att11.exc, is added to both chord entries' moment and to memb.moment.
        ' Example: 100 at 45 degrees and -80 at 135 degrees give x = 70.7 + 56.6 = 127.3.
        If Att11.nbdiag = 2 And Att11.exc_ini <> 0 Then
            angle = 0 '// PAS DE DECALAGE POUR LA DIAGONALE ??
            For t_max = 1 To Att11.MaxNb
                x = 0
                For i = 1 To Att11.nbdiag
                    x += Att11.barre(i).EffortNormal(t_max) * Cos(D2R(Att11.diag(i).angle - angle))
                Next
                ' Here nuMat is only a loop index over the two chord entries; it is recomputed
                ' below before being used as a material number.
                For nuMat = 1 To 2
                    Att11.MaxEf0(t_max, nuMat, 3) = Att11.MaxEf0(t_max, nuMat, 3) + x * Att11.exc
                Next
                Att11.memb.moment(t_max) = Att11.memb.moment(t_max) + x * Att11.exc
            Next
        End If


        Att11.norme = e11_norme.NoNorme

        For i = 1 To Att11.nbdiag
            Att11.diag(i).AngleEntre20et30 = False
            IniResRuine(Att11.diag(i).ResRuineBarre)
        Next
        ' The joint type and overlap values are reset so that DetermTypeAssemblage and
        ' calculRecouvrement start from a neutral state.
        Att11.TypeAssemblage = t_type_assemblage.inconnu
        Att11.ModeRuineMaxi = e_mode_ruine.sections
        Att11.LongRecouvrement = 0
        Att11.HautRecouvrement = 0
        Att11.L2 = 0

        IniResRuine(Att11.ResRuineMemb)

        nuMat = Att11.P_numat : If nuMat = 0 Then nuMat = Att11.diag(1).numat : If nuMat = 0 Then nuMat = nuMatAcier
        fe0 = Materiau(nuMat).fy
        ee0 = Materiau(nuMat).e
        e0 = Att11.P_SEC.pro.tf
        t0 = Att11.P_SEC.pro.tw
        b0 = Att11.P_SEC.pro.b
        h0 = Att11.P_SEC.pro.h

        '// calcul de debord, angle, hw, rv	hw = dist tangente
        hw = h0 - 2 * (Att11.P_SEC.pro.tf + Abs(Att11.P_SEC.pro.r))

        For i = 1 To Att11.nbdiag
            IniResRuine(Att11.diag(i).ResRuineBarre)
        Next

        'On recherche le type d'attache, en deduire les elements voisins 
        'et orienter les diagonales
        'en fonction des angles
        For nuMat = 0 To 16 : Att11.NuArticle(nuMat) = 0 : Next

        DetermTypeAssemblage()

        ' Without a known joint shape no check can be chosen, so the run stops here.
        If Att11.TypeAssemblage = t_type_assemblage.inconnu Then
            BL11_AjErr("", "forme d'attache inconnue", "")
            Exit Sub
        End If

        ' The overlap is computed only for N and K joints.
        If Att11.TypeAssemblage = t_type_assemblage.N Or Att11.TypeAssemblage = t_type_assemblage.K Then calculRecouvrement()

        ' When SBAR_NoVerif is set, both the plastic failure check and, for O chords, the chord
        ' stress check are skipped.
        If (Att11.SBAR_NoVerif = False) Then
            VerifRuinePlastiq()
            If Att11.memb.TypeProfil = e_SectionForm.O Then
                VerifContrainteMembrure()
            End If
        End If

        ' FerTr is the smaller of thickness times yield for bars 1 and 2; with fewer than two
        ' diagonals, the next line overwrites it with bar 1's value alone.
        Att11.FerTr = mini(Att11.barre(1).epaisseur * Att11.barre(1).Fe, Att11.barre(2).epaisseur * Att11.barre(2).Fe)
        If Att11.nbdiag < 2 Then Att11.FerTr = Att11.barre(1).epaisseur * Att11.barre(1).Fe

        Select Case Att11.memb.TypeProfil
            Case e_SectionForm.I
                Att11.norme = e11_norme.NFP22_258
                VerifDomaineValid258()
                Select Case Att11.TypeAssemblage
                    Case t_type_assemblage.K, t_type_assemblage.N
                        Verif258K()
                    Case t_type_assemblage.T, t_type_assemblage.Y
                        Verif258Y(1)
                    Case t_type_assemblage.X
                        Verif258X()
                End Select

            Case e_SectionForm.O
                Att11.norme = e11_norme.NFP22_250
                VerifDomaineValid250()
                Select Case Att11.TypeAssemblage
                    Case t_type_assemblage.K, t_type_assemblage.N
                        Verif250K()
                    Case t_type_assemblage.T, t_type_assemblage.Y
                        Verif250Y()
                    Case t_type_assemblage.X
                        Verif250X()
                End Select

            Case e_SectionForm.K
                Att11.norme = e11_norme.NFP22_255
                VerifDomaineValid255()
                Select Case Att11.TypeAssemblage
                    Case t_type_assemblage.K, t_type_assemblage.N
                        Verif255K()
                    Case t_type_assemblage.T, t_type_assemblage.Y
                        Verif255Y()
                    Case t_type_assemblage.X
                        Verif255X()
                End Select
        End Select

        ' BL11_CalTxMax runs after every check above, so it sees all of their results.
        BL11_CalTxMax()

        sys(20) = 1   'pour taguer ce module comme etant calculé

    End Sub

End Module
