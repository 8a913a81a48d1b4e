Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.math
Partial Module BL11_Module_AttTUBE_Soudés

    Private Sub Verif255K_54111(ByRef dvy As Single)
        Dim fc, gam0, A, N1, g As Single
        Dim Ramene, Nmax, MmaxN, Nmax1, Nmax2, NecrMax, Vmax, VRapportMax, VRapport, kN0 As Single
        Dim i1, NumcaVt, NumcaNt As Short
        Dim Nt1, Nt2, Vt, Vt1, Vt2, Vecrete, Vecl, Txma, Nt As Single
        Dim sin1, sin2 As Single

        NumcaNt = 1
        fc = 1.11
        If Att11.P_SEC.nuprf <> 0 Then
            Dim NomGam As String = METAL.Q_NomGam(Att11.P_SEC.nuprf)
            ' And binds tighter than Or, so fc becomes 1.22 for every IPE profile, and for HE
            ' profiles only when h0 is at least 360.
            If NomGam = "IPE" Or Left(NomGam, 2) = "HE" And h0 >= 360 Then
                fc = 1.22
            End If
        End If
        Ramene = Att11.LongRecouvrement
        sin1 = CSng(Sin(Att11.barre(1).AngleMembrure))
        sin2 = CSng(Sin(Att11.barre(2).AngleMembrure))
        kN0 = Att11.ResRuineMemb.NP
        VRapportMax = 0
        A = CSng(h0 * tw + 4 * r0 * tf + 0.86 * (r0 ^ 2))
        ' For Ramene >= 0, the factor on A is 1.2 - Ramene/h0; for example, Ramene = h0/2 gives
        ' 0.7·A. That value is passed with h0·tw to Math2d.Maxi. For negative Ramene, g is fixed
        ' at 1.2·A and the slot is tagged 54121 instead.
        If Ramene >= 0 Then
            g = CSng(Math2d.Maxi(A * (1.2 - Ramene / h0), h0 * tw))
            Att11.NuArticle(NumcaNt) = 54111
        Else
            g = CSng(1.2 * A)
            Att11.NuArticle(NumcaNt) = 54121
        End If
        N1 = g * fe0 / Sqrt(3)
        gam0 = (h0 - tf) / 2
        ' Only load cases classified K by VerifDomaineValidXXXVy are checked. Three ratios
        ' (normal, clipped shear, moment) compete against one running maximum, so slot 1 ends up
        ' describing whichever ratio was largest over all cases. Because the tests use strict >,
        ' an equal later ratio does not replace an earlier one. If every ratio is 0, slot 1 is not
        ' written.
        For NumcaVt = 1 To Att11.MaxNb
            If Att11.VerifK(NumcaVt) = t_type_assemblage.K Then
                Nmax = Att11.memb.EffortNormal(NumcaVt)
                MmaxN = Att11.memb.moment(NumcaVt)
                Nt1 = Att11.barre(1).EffortNormal(NumcaVt) * sin1
                Nt2 = Att11.barre(2).EffortNormal(NumcaVt) * sin2
                Nt = CSng(Math2d.Maxi(Abs(Nt1), Abs(Nt2)))
                Vecrete = V_Ecreté(Nt, dvy)
                ' The limit normal force is reduced by √3 times the clipped bar component, and it
                ' also scales Vmax below.
                NecrMax = CSng(kN0 - Vecrete * Sqrt(3))
                Vecl = Vecrete / N1
                Vmax = fc * (1 - Abs(Nmax / NecrMax)) * gam0 * NecrMax
                Vt = Abs(MmaxN / Vmax)
                Txma = Abs(Nmax / NecrMax)
                If Txma > VRapportMax Then
                    VRapportMax = Txma
                    Att11.ResRuineMemb.FRUINE(NumcaNt) = t_fRuine.fr_N
                    Att11.ResRuineMemb.valRuine(NumcaNt) = Nmax
                    Att11.ResRuineMemb.casRuine(NumcaNt) = NumcaVt
                    Att11.ResRuineMemb.ValMaxRuine(NumcaNt) = NecrMax
                End If
                If Vecl > VRapportMax Then
                    VRapportMax = Vecl
                    Att11.ResRuineMemb.FRUINE(NumcaNt) = t_fRuine.fr_V
                    Att11.ResRuineMemb.valRuine(NumcaNt) = Vecrete
                    Att11.ResRuineMemb.casRuine(NumcaNt) = NumcaVt
                    Att11.ResRuineMemb.ValMaxRuine(NumcaNt) = N1
                End If
                If Vt > VRapportMax Then
                    VRapportMax = Vt
                    Att11.ResRuineMemb.FRUINE(NumcaNt) = t_fRuine.fr_M
                    Att11.ResRuineMemb.valRuine(NumcaNt) = MmaxN
                    Att11.ResRuineMemb.casRuine(NumcaNt) = NumcaVt
                    Att11.ResRuineMemb.ValMaxRuine(NumcaNt) = Vmax
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Slot 8 keeps the largest clipped transverse bar component over K cases. The limit vmaxX is
    ''' the same for every case. It depends only on kcr, which uses the coefficient 2.26 here and
    ''' 1.44 in Verif255X_5421.
    ''' </summary>
    Private Sub Verif255K_54112(ByRef dvy As Single)
        Dim Nt, Vx, Vyd, Vyg, VmaxRuine As Single
        Dim NumcaVt, NumcaMt As Short
        Dim vmaxX, g, dvyg, dvyd As Single
        NumcaMt = 8
        g = Att11.LongRecouvrement
        Dim kcr As Single = CSng(2.26 * ee0 * (tw / hw) ^ 2)
        vmaxX = CSng(0.8 * tw * hw * fe0 / ((fe0 / kcr) ^ 0.6))
        VmaxRuine = 0
        ' A non-negative overlap gives article 54112; a negative one gives 54122.
        Att11.NuArticle(NumcaMt) = CInt(IIf(g >= 0, 54112, 54122))
        dvyg = Sin(Att11.barre(1).AngleMembrure)
        dvyd = Sin(Att11.barre(2).AngleMembrure)
        For NumcaVt = 1 To Att11.MaxNb
            If Att11.VerifK(NumcaVt) = t_type_assemblage.K Then
                Vyg = Att11.barre(1).EffortNormal(NumcaVt) * dvyg
                Vyd = Att11.barre(2).EffortNormal(NumcaVt) * dvyd
                Nt = CSng(Math2d.Maxi(Abs(Vyg), Abs(Vyd)))
                Vx = V_Ecreté(Nt, dvy)
                If Vx > VmaxRuine Then
                    VmaxRuine = Vx
                    Att11.ResRuineMemb.FRUINE(NumcaMt) = t_fRuine.fr_V
                    Att11.ResRuineMemb.valRuine(NumcaMt) = Vx
                    Att11.ResRuineMemb.casRuine(NumcaMt) = NumcaVt
                    Att11.ResRuineMemb.ValMaxRuine(NumcaMt) = vmaxX
                End If
            End If
        Next


    End Sub

    ''' <summary>
    ''' Same slot-8 scheme as Verif255K_54112, but every case up to MaxNb is taken regardless of
    ''' VerifK, and the components are not clipped by V_Ecreté.
    ''' </summary>
    Private Sub Verif255X_5421()
        Dim Vx As Single
        Dim VmaxRuine As Single
        Dim NumcaVt, NumcaMt As Short
        Dim vmaxX As Single
        NumcaMt = 8
        Att11.NuArticle(NumcaMt) = 5421
        Dim kcr As Single = CSng(1.44 * ee0 * (tw / hw) ^ 2)
        vmaxX = CSng(0.8 * tw * hw * fe0 / ((fe0 / kcr) ^ 0.6))
        VmaxRuine = 0
        For NumcaVt = 1 To Att11.MaxNb
            Vx = Math2d.Maxi(Abs(Att11.barre(1).EffortNormal(NumcaVt) * Sin(Att11.barre(1).AngleMembrure)), Abs(Att11.barre(2).EffortNormal(NumcaVt) * Sin(Att11.barre(2).AngleMembrure)))
            If Vx > VmaxRuine Then
                VmaxRuine = Vx
                Att11.ResRuineMemb.FRUINE(NumcaMt) = t_fRuine.fr_V
                Att11.ResRuineMemb.valRuine(NumcaMt) = Vx
                Att11.ResRuineMemb.casRuine(NumcaMt) = NumcaVt
                Att11.ResRuineMemb.ValMaxRuine(NumcaMt) = vmaxX
            End If
        Next

    End Sub

    ''' <summary>
    ''' Slot 9 of the chosen diagonal receives the clipped component of that bar's force at the case
    ''' left in nuca by rechNmaxAbs. The limit is bma·tw·fe0.
    ''' </summary>
    Private Sub Verif255_54113(ByRef nudiag As Short, ByRef dvy As Single)
        Dim bm, bma, Nmax, TxRMax, Nt, fe, e, ltd As Single
        Dim nuca, nuMt As Short
        nuMt = 9
        With Att11.diag(nudiag)
            ' The width used is h for O-form sections; for other forms it is b when the section is
            ' turned, and h when it is not.
            If .sec.pro.typ = METAL.e_SectionForm.O Then
                bm = .sec.pro.h
            ElseIf .tourne Then
                bm = .sec.pro.b
            Else
                bm = .sec.pro.h
            End If
        End With
        With Att11.barre(nudiag)
            ' ltd is |sin| of the bar angle. It converts the bar force to its transverse part and
            ' widens bm/ltd for shallow angles.
            ltd = Abs(Sin(Att11.barre(nudiag).AngleMembrure))
            e = .epaisseur
            bma = CSng(Math2d.Mini(2 * (e + 5 * (tf + r0)), bm / ltd + 5 * (tf + r0)))
            Nmax = 0
            nuca = -1
            rechNmaxAbs(Att11.barre(nudiag), Nmax, nuca)
            Nt = Nmax * ltd
            TxRMax = V_Ecreté(Nt, dvy)
            Att11.NuArticle(nuMt) = CInt(IIf(Att11.LongRecouvrement >= 0, 54113, 54123))
            With Att11.diag(nudiag)
                .ResRuineBarre.FRUINE(nuMt) = t_fRuine.fr_V
                .ResRuineBarre.valRuine(nuMt) = TxRMax
                .ResRuineBarre.casRuine(nuMt) = nuca
                .ResRuineBarre.ValMaxRuine(nuMt) = bma * tw * fe0
            End With

        End With

    End Sub

    ''' <summary>
    ''' Removes a dead band of width dvy from |v|. For example, v = -50 with dvy = 20 gives 30, and
    ''' v = 10 with dvy = 20 gives 0. With dvy = 0 the result is simply |v|.
    ''' </summary>
    Private Function V_Ecreté(ByRef v As Single, ByRef dvy As Single) As Single
        If Abs(v) > dvy Then
            V_Ecreté = Abs(v) - dvy
        Else
            V_Ecreté = 0
        End If
    End Function

    ''' <summary>
    ''' Slot 10 compares the extreme bar force with a limit built from the bar's own Fe, e and
    ''' epaisseur.
    ''' </summary>
    Private Sub Verif255_54114(ByRef nudiag As Short)
        Dim Nmax, TxRMax, fe, ef, e, gama As Single
        Dim nuca, nuMt As Short
        nuMt = 10
        With Att11.barre(nudiag)
            fe = .Fe
            ef = .e
            e = .epaisseur
            Nmax = 0
            nuca = -1
            rechNmaxAbs(Att11.barre(nudiag), Nmax, nuca)
            ' gama is 85 when the extreme force is positive and 60 otherwise, so the tf term in
            ' the limit is smaller in the positive case.
            gama = CSng(IIf(Nmax > 0, 85, 60))
            Att11.NuArticle(nuMt) = 54114
            With Att11.diag(nudiag)
                .ResRuineBarre.FRUINE(nuMt) = t_fRuine.fr_N
                .ResRuineBarre.valRuine(nuMt) = Nmax
                .ResRuineBarre.casRuine(nuMt) = nuca
                .ResRuineBarre.ValMaxRuine(nuMt) = 2 * fe * e * (2 * tw + ef / (gama * fe) * tf)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Slot 1 compares the extreme bar force with π·dm·t0·fe0·N1·beta/√3.
    ''' </summary>
    Private Sub Verif250_53111(ByRef nudiag As Short)
        Dim k, dm, N1, Nmax, beta As Single
        Dim nuca, nuMt As Short
        nuMt = 1
        With Att11.diag(nudiag)
            dm = .sec.pro.h
            k = Sin(.AngleMembLimite)
            beta = 1
            ' N1 = (1+k)/(2k²) grows as the angle flattens: k = 1 gives 1, and k = 0.5 (30°) gives
            ' 1.5/0.5 = 3.
            N1 = CSng((1 + k) / (2 * k ^ 2))
            Nmax = 0.0#
            nuca = -1
            rechNmaxAbs(Att11.barre(nudiag), Nmax, nuca)
            Att11.NuArticle(nuMt) = 53111
            .ResRuineBarre.FRUINE(nuMt) = t_fRuine.fr_N
            .ResRuineBarre.valRuine(nuMt) = Nmax
            .ResRuineBarre.casRuine(nuMt) = nuca
            .ResRuineBarre.ValMaxRuine(nuMt) = CSng(PI * dm * t0 * fe0 * N1 * beta / Sqrt(3))
        End With
    End Sub

    ''' <summary>
    ''' Computes l1 for diagonal nu1 and stores Att11.L2, both later read by Verif250_5312 and
    ''' Verif250_53122. Att11.L2 is shared and overwritten on each call, so after Verif250K only the
    ''' value from the nu1 = 2 call remains.
    ''' </summary>
    Private Sub Verif250_L1L2(ByRef nu1 As Short)
        Dim h0, h1, h2, t0, Ve1, Ve2, sin1, sin2, angl1, angl2, Ramene, l2, tw1, tw2, b0, delta, Txrmax As Single
        Dim nu2 As Short
        Dim C2, Va1, Va2, s1, s2, gamma1, lambda1, alpha, tmin As Single
        Dim Regle11 As Single
        ' nu2 is the other diagonal: 1 gives 2, and 2 gives 1.
        nu2 = CShort(3 - nu1)
        h0 = BL11_Module_AttTUBE_Soudés.h0
        angl1 = Att11.diag(nu1).AngleMembLimite
        sin1 = Sin(angl1)
        angl2 = Att11.diag(nu2).AngleMembLimite
        sin2 = Sin(angl2)
        ' The sign is flipped, so Ramene is positive when LongRecouvrement is negative.
        Ramene = -Att11.LongRecouvrement
        With Att11.diag(nu1)
            h1 = .sec.pro.h
            tw1 = .sec.pro.tw
        End With
        With Att11.diag(nu2)
            h2 = .sec.pro.h
            tw2 = .sec.pro.tw
        End With
        ' Ve = h/(2·sinθ); for example, h1 = 100 at 30° gives Ve1 = 100.
        Ve1 = h1 / (2 * sin1)
        Ve2 = h2 / (2 * sin2)
        t0 = CSng(Math2d.Mini(tw1, tw2))
        b0 = CSng((h0 / 2 + delta) * (1 / Tan(angl1) + 1 / Tan(angl2)))
        s1 = CSng(Ve1 * h2 / h1 + 0.6 * (Ve2 * h2 - Ve1 * h1) / h0)
        s2 = Ve1 * h2 / h1 + Ve2 * h1 / h2
        If Att11.Regle = e11_RegleAttTubSoud.Norme25X_amélio Then
            Regle11 = 2
        Else
            Regle11 = 1
        End If
        lambda1 = CSng(PI / 2 * Ve1 * (1 + h1 / (Regle11 * Ve1)) + 2 * Ve1 - 2 * Abs(Ramene) * s1 / s2)
        tmin = CSng(Math2d.Mini(Ve1, Ve2))
        Dim h1h2min As Single = CSng(Math2d.Mini(h1, h2))
        ' Regle11 is reused here as min(1, Ramene/tmin). For example, Ramene = 10 with tmin = 40
        ' gives 0.25, which scales the second L2 term.
        If Ramene > tmin Then
            Regle11 = 1
        Else
            Regle11 = Ramene / tmin
        End If
        Att11.L2 = CSng((h0 / 2 + delta) * Ramene / b0 + h1h2min ^ 2 / (4 * h0) * Regle11)
        Att11.diag(nu1).ResRuineBarre.l1 = lambda1
    End Sub

    ''' <summary>
    ''' Slot 2 limit, used only under the Norme25X_amélio rule. It reads t0, Att11.L2 and
    ''' Att11.FerTr.
    ''' </summary>
    Private Sub Verif250_53122(ByRef nu As Short)
        Dim k, dm, Ha, a1, Nmax As Single
        Dim nuca, nuMt As Short
        Dim delta As Single
        nuMt = 2
        delta = 1
        rechNmaxAbs(Att11.barre(nu), Nmax, nuca)
        ' When no load case is found for the bar (nuca left below 1), nothing is recorded.
        If nuca < 1 Then Return
        With Att11.diag(nu)
            dm = .sec.pro.h
            k = Sin(Att11.diag(nu).AngleMembLimite)
        End With
        Dim r As Single
        ' r is the member normal force at the bar's governing case divided by the section area.
        ' Zero or positive r keeps a1 = 1. Negative r is normalised by fe0, so r = 0.5 gives a1 =
        ' 1 - 0.23·0.75 = 0.8275.
        r = Att11.memb.EffortNormal(nuca) / Att11.P_SEC.car.a
        If r >= 0 Then
            a1 = 1
        Else
            r = Abs(r) / fe0
            a1 = CSng(1 - 0.23 * (r + r ^ 2))
        End If
        Ha = h0
        Att11.NuArticle(nuMt) = 53122
        With Att11.diag(nu)
            .ResRuineBarre.FRUINE(nuMt) = t_fRuine.fr_N
            .ResRuineBarre.valRuine(nuMt) = Nmax
            .ResRuineBarre.casRuine(nuMt) = nuca
            .ResRuineBarre.ValMaxRuine(nuMt) = CSng(8 * dm * t0 * fe0 * (t0 / Ha) ^ 0.5 * (Ha / dm) ^ 0.2 * (1 + k) / (2 * k) * a1 * delta + 2 * Att11.FerTr * Att11.L2 / (Sqrt(3) * k))
        End With

    End Sub
    ''' <summary>
    ''' Needs exactly two diagonals. The slot is 4 under Norme25X_amélio and 1 otherwise. The limit
    ''' uses l1 and Att11.L2, so Verif250_L1L2 must have run first.
    ''' </summary>
    Private Sub Verif250_5312(ByRef nu1 As Short)
        If Att11.nbdiag <> 2 Then Return
        Dim nu2, nuMt, NuMax As Short
        Dim beta, kv, Nmax, Nc As Single
        Dim Regle11 As Short
        If Att11.Regle = e11_RegleAttTubSoud.Norme25X_amélio Then
            Regle11 = 4
        Else
            Regle11 = 1
        End If
        rechNmaxComp(Att11.barre(nu1), Nc, NuMax)
        ' A positive result from rechNmaxComp clears the slot to fr_nul, so BL11_CalTxMax skips
        ' it, and no limit is computed.
        If Nc > 0 Then
            Att11.diag(nu1).ResRuineBarre.FRUINE(Regle11) = t_fRuine.fr_nul
            Return
        End If
        beta = 1
        nu2 = CShort(3 - nu1)
        Dim sin1, sin2, angl1, angl2 As Single
        angl1 = Att11.diag(nu1).AngleMembLimite
        sin1 = Sin(angl1)
        angl2 = Att11.diag(nu2).AngleMembLimite
        sin2 = Sin(angl2)

        Att11.NuArticle(Regle11) = 5312
        With Att11.diag(nu1)

            Nmax = CSng((fe0 * t0 * .ResRuineBarre.l1 * beta + 2 * Att11.FerTr * Att11.L2) / (Sqrt(3) * sin1))
            .ResRuineBarre.FRUINE(Regle11) = t_fRuine.fr_N
            .ResRuineBarre.valRuine(Regle11) = Nc
            .ResRuineBarre.casRuine(Regle11) = NuMax
            .ResRuineBarre.ValMaxRuine(Regle11) = Nmax
        End With

    End Sub

    ''' <summary>
    ''' Slot 2 is evaluated twice, once for the extreme tension case and once for the extreme
    ''' compression case. The two evaluations share rnMax, so the slot keeps whichever ratio |N/Np|
    ''' is larger.
    ''' </summary>
    Private Sub Verif250_53112(ByRef nudiag As Short)
        Dim Nmax, Ntraction As Single
        Dim A1, dm, lh0, s1, t1, vd As Single
        Dim delta, K, K2, alpha, gam, Np, rn, rnMax, yp, beta As Single
        Dim ncN, ncT, nuMt, nca As Short
        Dim nc As Single
        nuMt = 2
        rnMax = 0
        A1 = Att11.P_SEC.car.a
        dm = Att11.diag(nudiag).sec.pro.h
        vd = Sin(Att11.diag(nudiag).AngleMembLimite)
        beta = 1
        ' lh0 is the overlap over h0, computed through Math2d.Maxi with 0. It only affects k2 in
        ' cal_gosub.
        lh0 = CSng(Math2d.Maxi(Att11.LongRecouvrement, 0) / h0)
        yp = (1 + vd) / (2 * vd)
        ' Slot 0 of the member result is read as the member force. Its sign picks alpha, which is
        ' 1 when positive and 1 - 0.23(|s1|+s1²) otherwise.
        Ntraction = Att11.ResRuineMemb.valRuine(0) / A1
        s1 = Ntraction / fe0
        If s1 > 0 Then
            alpha = 1
        Else
            alpha = CSng(1 - 0.23 * (Abs(s1) + s1 * s1))
        End If

        nc = 0
        ncT = -1
        rechNmaxTraction(Att11.barre(nudiag), nc, ncT)
        cal_gosub(nc, ncT, lh0, yp, K2, alpha, gam, nudiag, nuMt, h0, dm, Np, rn, rnMax, beta)

        rechNmaxComp(Att11.barre(nudiag), nc, ncT)
        cal_gosub(nc, ncT, lh0, yp, K2, alpha, gam, nudiag, nuMt, h0, dm, Np, rn, rnMax, beta)
    End Sub

    ''' <summary>
    ''' The parameter h0 shadows the module field. k2 rises above 1 only for compression with two
    ''' diagonals: gd0 = 0 gives 0.38/0.19 = 2, and gd0 = 0.19 gives 1.5. The record is replaced
    ''' only when the new ratio is strictly greater than rmax.
    ''' </summary>
    Private Sub cal_gosub(ByRef nmax As Single, ByRef numax As Short, ByRef gd0 As Single, ByRef k As Single, ByRef k2 As Single, ByRef alpha As Single, ByRef gamma As Single, ByRef nudiag As Short, ByRef nuruine As Short, ByRef h0 As Single, ByRef d As Single, ByRef Np As Single, ByRef r As Single, ByRef rmax As Single, ByRef beta As Single)
        If Att11.nbdiag = 2 And nmax < 0 Then
            k2 = CSng((0.38 + gd0) / (0.19 + gd0))
        Else
            k2 = 1
        End If

        ' The exponent on h0/d is 0.5 for a positive force and 0.2 otherwise.
        If nmax > 0 Then
            gamma = 0.5
        Else
            gamma = 0.2
        End If
        Np = CSng(4 * d * t0 * fe0 * Sqrt(t0 / h0) * (h0 / d) ^ gamma * k * alpha * beta * k2)
        r = Abs(nmax / Np)
        If r > rmax Then
            rmax = r
            Att11.NuArticle(nuruine) = 53112
            With Att11.diag(nudiag)
                .ResRuineBarre.FRUINE(nuruine) = t_fRuine.fr_N
                .ResRuineBarre.valRuine(nuruine) = nmax
                .ResRuineBarre.casRuine(nuruine) = numax
                .ResRuineBarre.ValMaxRuine(nuruine) = Np
            End With
        End If
    End Sub

    ''' <summary>
    ''' Another slot-2 writer tagged 53112, with a closed-form limit. f6 is 6.4 for a positive
    ''' extreme force and 9.6 otherwise. The limit divides by 1.2 - dm/h0 and by the bar angle's
    ''' sine.
    ''' </summary>
    Private Sub Verif250_5512(ByRef nudiag As Short)
        Dim dm, beta, a1, Nmax, lh0, fe2, f6, vd As Single
        Dim nuMt, nca As Short
        nuMt = 2
        dm = Att11.diag(nudiag).sec.pro.h
        vd = Sin(Att11.diag(nudiag).AngleMembLimite)
        lh0 = Att11.ResRuineMemb.valRuine(0) / Att11.P_SEC.car.a / fe0
        If lh0 > 0 Then
            a1 = 1
        Else
            a1 = CSng(1 - 0.23 * (Abs(lh0) + lh0 * lh0))
        End If
        Nmax = 0.0#
        nca = -1
        rechNmaxAbs(Att11.barre(nudiag), Nmax, nca)
        f6 = CSng(IIf(Nmax > 0, 6.4, 9.6))
        Att11.NuArticle(nuMt) = 53112
        With Att11.diag(nudiag)
            .ResRuineBarre.FRUINE(nuMt) = t_fRuine.fr_N
            .ResRuineBarre.valRuine(nuMt) = Nmax
            .ResRuineBarre.casRuine(nuMt) = nca
            .ResRuineBarre.ValMaxRuine(nuMt) = CSng(f6 * t0 * t0 / (1.2 - dm / h0) * fe0 / vd * a1)
        End With
    End Sub

    Private Sub Verif250Y()
        Verif250_53111(1)
    End Sub

    Private Sub Verif250X()
        Verif250_53111(1)
        Verif250_5512(1)
    End Sub

    ''' <summary>
    ''' A positive overlap runs slots 1 and 2 on both diagonals. Otherwise L1L2 runs first for both
    ''' diagonals, because 5312 and 53122 consume its l1 and L2.
    ''' </summary>
    Private Sub Verif250K()
        If Att11.LongRecouvrement > 0 Then
            Verif250_53111(1)
            Verif250_53111(2)
            Verif250_53112(1)
            Verif250_53112(2)
        Else
            Verif250_L1L2(1)
            Verif250_L1L2(2)
            Verif250_5312(1)
            Verif250_5312(2)
            If Att11.Regle = e11_RegleAttTubSoud.Norme25X_amélio Then
                Verif250_53122(1)
                Verif250_53122(2)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A dvy of 0 means V_Ecreté passes |v| through unchanged.
    ''' </summary>
    Private Sub Verif255X()
        Verif255X_5421()
        Verif255_54113(1, 0)
        Verif255_54113(2, 0)
        Verif255_54114(1)
        Verif255_54114(2)
    End Sub

    Private Sub Verif255Y()
        Verif255Y_5431(1, -1)
        Verif255_54113(1, 0)
        Verif255_54114(1)
    End Sub

    ''' <summary>
    ''' Verification assemblage N.K
    ''' </summary>
    Private Sub Verif255K()
        Dim NumcaMt As Short
        Dim Dvy As Single = 0
        Dim Dvy1, Dvy2, lvxa, lvxb, Ramene As Single
        Dim HauteurB, rapHauteur, Vacrete, Vxcrete As Single
        Dim Cas255_54113, cas255_54114, Cas255_54123, faible1And2 As Boolean
        Dim nudiag As Short

        Vxcrete = 0
        Ramene = Att11.LongRecouvrement
        ' The mean of both bar widths divided by b0, rounded to 4 decimals. For example, widths
        ' 100 and 140 with b0 = 200 give 0.6.
        rapHauteur = CSng(Math.Round((Att11.barre(2).LARGEUR + Att11.barre(1).LARGEUR) / 2 / b0, 4))
        If Ramene < 0 Then
            ' Clipping is applied only with a negative overlap. Otherwise Vxcrete stays 0 and the
            ' checks below use the full components.
            Vxcrete = 2 * Att11.HautRecouvrement / Sqrt(3) * Math2d.Mini(Att11.barre(1).epaisseur * Att11.barre(1).Fe, Att11.barre(2).epaisseur * Att11.barre(2).Fe)
        End If
        Verif255K_54111(Vxcrete)
        Verif255K_54112(Vxcrete)
        If Att11.VerifKen2Y Then
            Verif255Y_5431(1, 0)
            Verif255Y_5431(2, 0)
        End If
        Verif255_54113(1, Vxcrete)
        Verif255_54113(2, Vxcrete)
        Cas255_54114 = False
        NumcaMt = 10
        If Ramene >= 0 Then
            ' VB names are case-insensitive, so cas255_54114 and Cas255_54114 are one variable.
            ' When both limits hold, slot 10 is neither tagged nor checked. For example,
            ' rapHauteur = 0.6 needs Ramene/tf < 3.2.
            If rapHauteur < 1 - 0.015 * b0 / tf And Ramene / tf < 20 - 28 * rapHauteur Then   '5.4.1.2.3
                cas255_54114 = True
            Else
                Att11.NuArticle(NumcaMt) = 54114
            End If
        Else
            Att11.NuArticle(NumcaMt) = 54124
            lvxb = CSng(Math.Round(1! - 0.008 * b0 / tf, 4))    '5.4.1.2.4, 2°
            ' These two tests only add messages through BL11_AjErr; the checks that follow still
            ' run.
            If rapHauteur > lvxb Then Call BL11_AjErr("sec1&2", COMMUN.msgout(110, rapHauteur, lvxb, ""), "5.4.1.2.4")
            If Att11.RecouvrRelatif < 0.1 Then Call BL11_AjErr("sec1&2", COMMUN.msgout(107, Math.Round(Att11.RecouvrRelatif, 2), "", ""), "5.4.1.2.4")
        End If
        If Not Cas255_54114 Then
            Verif255_54114(1)
            Verif255_54114(2)
        End If
    End Sub

    ''' <summary>
    ''' Classifies each load case as K or Y, and raises VerifKen2Y if any case, or the overlap rule,
    ''' gives Y. The parameter h0 shadows the module field.
    ''' </summary>
    Private Sub VerifDomaineValidXXXVy(ByVal h0 As Single, ByVal rapVyMin As Single)
        Dim Ve, Vge, Vd, Vgd, Vd2, rap1 As Single
        Dim nuca As Single
        Ve = Att11.LongRecouvrement
        ' An overlap above 0.6·h0 makes every case Y. The ratio and sign tests below can only
        ' switch a case to Y, never back to K.
        If Ve / h0 > 0.6 Then
            Att11.VerifKen2Y = True
            For nuca = 1 To Att11.MaxNb
                Att11.VerifK(nuca) = t_type_assemblage.Y
            Next
        Else
            Att11.VerifKen2Y = False
            For nuca = 1 To Att11.MaxNb
                Att11.VerifK(nuca) = t_type_assemblage.K
            Next
        End If
        For nuca = 1 To Att11.MaxNb
            Vge = Att11.barre(1).EffortNormal(nuca)
            Vgd = Att11.barre(2).EffortNormal(nuca)
            Vd = Vge * Sin(Att11.diag(1).AngleMembLimite)
            Vd2 = Vgd * Sin(Att11.diag(2).AngleMembLimite)
            ' Cases where the second bar's component is zero skip both tests. For rapVyMin = 0.5,
            ' a ratio of 0.4 or 2.5 forces Y. Both forces having the same non-zero sign also
            ' forces Y.
            If Vd2 <> 0 Then
                rap1 = Abs(Vd / Vd2)
                If rap1 < rapVyMin Or rap1 > (1 / rapVyMin) Then
                    Att11.VerifKen2Y = True
                    Att11.VerifK(nuca) = t_type_assemblage.Y
                End If
                If Sign(Vge) * Sign(Vgd) > 0 Then
                    Att11.VerifKen2Y = True
                    Att11.VerifK(nuca) = t_type_assemblage.Y
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Scans result slots 0 (or 1 when SBAR_NoVerif) through 16, first for the member and then for
    ''' each diagonal. It keeps each element's txmax and the overall largest ratio with its slot,
    ''' element and case.
    ''' </summary>
    Private Sub BL11_CalTxMax()
        Dim nu, icnr, nu2, ltd, nut As Short
        Dim txma, txRuine, val_Max As Single
        icnr = 0
        nu2 = -2   '  Groupe de combinaison
        txma = 0
        ltd = -1
        Att11.ResRuineMemb.txmax = 0
        For nut = 1 To Att11.nbdiag
            Att11.diag(nut).ResRuineBarre.txmax = 0
        Next
        For nu = IIf(Att11.SBAR_NoVerif, 1, 0) To 16
            If Att11.ResRuineMemb.fRuine(nu) <> t_fRuine.fr_nul Then
                txRuine = Att11.ResRuineMemb.txRuine(nu)
                val_Max = Att11.ResRuineMemb.ValMaxRuine(nu)
                ' A txRuine of -1 with a positive limit is replaced by |value/limit|; for example,
                ' 80 against 100 gives 0.8.
                If txRuine = -1 And val_Max > 0 Then txRuine = Abs(Att11.ResRuineMemb.valRuine(nu) / val_Max)
                Att11.ResRuineMemb.txmax = Math2d.Maxi(Att11.ResRuineMemb.txmax, txRuine)
                ' The strict < keeps the first maximum found. Within a slot the member is checked
                ' before the diagonals, and ltd records 0 for the member or the diagonal index.
                If txma < txRuine Then
                    txma = txRuine
                    icnr = nu
                    ltd = 0
                    nu2 = Att11.ResRuineMemb.casRuine(nu)
                End If
            End If
            For nut = 1 To Att11.nbdiag
                With Att11.diag(nut)
                    If .ResRuineBarre.fRuine(nu) <> t_fRuine.fr_nul Then
                        txRuine = .ResRuineBarre.txRuine(nu)
                        val_Max = .ResRuineBarre.ValMaxRuine(nu)
                        If txRuine = -1 And val_Max > 0 Then txRuine = Abs(.ResRuineBarre.valRuine(nu) / val_Max)
                        .ResRuineBarre.txmax = Math2d.Maxi(.ResRuineBarre.txmax, txRuine)
                        If txma < txRuine Then
                            txma = txRuine
                            icnr = nu
                            ltd = nut
                            nu2 = .ResRuineBarre.casRuine(nu)
                        End If
                    End If
                End With
            Next nut
        Next

        ' If no slot exceeds 0, the mode stays 0, the element stays -1 and the case stays -2.
        Att11.txtrv = txma
        Att11.ModeRuineMaxi = CType(icnr, e_mode_ruine)
        Att11.NuEltRuineMaxi = ltd
        Att11.NuCasRuineMaxi = nu2
    End Sub
End Module
