' Sizes and checks the welds joining a beam end to its end plate, and prepares related bolt and
' thickness data. BL07_Calcul_Soudures places flange and web seams inside the plate's vertical
' extent through pla. It then builds the weld group's area, centroid and Iz, and keeps each seam's
' worst Von Mises ratio over the load cases held in a07_VAL. NiEff_BouExt fills the module-level
' Ni/Ni4 arrays with formula values and their printable text. Verif_PLA_soudable compares the
' thinnest web part with the plate's minimum weldable thickness, and the last two routines copy
' one bolt row's data into BouAxe.
Imports System
Imports System.Math
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Information
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Drawing


Imports IxveLin.COMMUN
Imports IxveLin.BL07_Module_EncPouPou
Imports Microsoft.VisualBasic.FileIO
Imports IxveLin.RTF_module
Imports IxveLin.BL_Ailes
Imports IxveLin.Math2d
Imports IxveLin.COMMUN.Misc_Affaire
Imports IxveLin.Math3d
Imports IxveLin.BL_Soudures
Imports IxveLin.BL_Platines
Imports IxveLin.A_HTML


Partial Module BL07_Module_EncPouPou


#Region "Globales"


#End Region


#Region "BoulonsV"

#End Region

    ''' <summary>
    ''' The seam counters are zeroed here, so the seam lists read later hold only what this call's
    ''' Aj_Wld_Aile and Aj_Wld_Ame calls leave in pla. sens = 1 selects the "PouD" message label and
    ''' the sign applied to flange angles; any other value selects "PouG".
    ''' </summary>
    Private Sub BL07_Calcul_Soudures(ByRef pla As t07_Platine, ByRef pou As t07_Poutre, ByRef sens As Short)
        Dim angRel As Single
        Dim bAile As Single
        Dim cote As String
        Dim ep, epAdj As Single
        Dim effX, effN As Single
        Dim msgInfFait, msgSupFait, iniMsgWld As Boolean
        Dim Iz As Single
        Dim nomObj As String
        Dim txMax, yMax, yMin, sumSy, effM As Single
        Dim nbHorsTx, nuD, nuG, ia, ime, ie, iw As Short
        Dim actif As Boolean
        Dim bPla, xMin, xMax As Single
        Dim aireF(20) As Single
        Dim sigVM As Single
        Dim aireW(20) As Single
        Dim aireTot, sigPerp, sigma, tauPerp, aireAme, tauPar, demiEp, taux, effT, effV, dist As Single
        Dim wld As BL_Soudures.t_weld
        Dim xLim, xInf, xSup, yG As Single
        Dim yF(20) As Single
        Dim yW(20) As Single

        cote = CStr(IIf(sens = 1, "PouD", "PouG"))
        pla.nWldF = 0
        pla.nWldW = 0
        ' The plate's vertical extent comes from its two points. A zero index leaves that bound at
        ' 0. The swap keeps xMin <= xMax whatever order the points are in.
        If pla.iPA0 > 0 Then
            xMin = a07_PA(pla.iPA0).X
        End If
        If pla.iPA1 > 0 Then
            xMax = a07_PA(pla.iPA1).X
        End If
        If xMin > xMax Then
            Math2d.swap(xMin, xMax)
        End If
        bPla = pla.b
        ' A weld material number of 0 falls back to S235.
        wld.matnu = pla.WLD_numat
        If wld.matnu = 0 Then
            wld.matnu = COMMUN.S235.nu
        End If

        ' For each calculated flange, the top face gets a seam if the plate reaches at least 25%
        ' into the flange thickness. Example: xInf=100, xSup=120 gives xLim=105. A plate top of
        ' 110 moves the seam to y=110, while a plate top of 103 drops it. A flange wholly below
        ' xMin is dropped too.
        For ia = 1 To pou.NbAileCAL
            bAile = CSng(Math2d.mini(pou.AileCAL(ia).b, bPla))
            ep = pou.AileCAL(ia).e
            xSup = pou.AileCAL(ia).Xsup
            xInf = pou.AileCAL(ia).Xinf
            If xInf > xSup Then
                Math2d.swap(xInf, xSup)
            End If
            xLim = CSng((xSup - xInf) * 0.25 + xInf)
            If xSup < xMax Then
                actif = True
            ElseIf xMax >= xLim Then
                xSup = xMax
                actif = True
            Else
                actif = False
            End If
            If xSup < xMin Then
                actif = False
            End If
            pou.AileCAL(ia).nuWLD_sup_d = 0
            pou.AileCAL(ia).nuWLD_sup_g = 0
            If actif Then
                wld.p0.y = xSup
                wld.p1.y = xSup
                ' epAdj is the thickness of the part meeting this flange face. Above flange 1 it
                ' is the upper exterior stiffener; otherwise it is web ia-1.
                If 1 < ia Then
                    epAdj = pou.Ame(ia - 1).e
                Else
                    epAdj = pou.RenBouExtSup.e
                End If
                ' A positive nuobj marks a top-face seam and a negative one a bottom-face seam.
                ' The later label "Aile" & nuobj therefore prints bottom seams as, for example,
                ' "Aile-2".
                wld.nuobj = ia
                wld.a_ini = pla.WLDf_a
                w_a_cal(wld, ep)
                ' The throat a_cal is converted into a leg along the plate for a flange inclined
                ' by ang. With ang=0 the divisor is cos(π/4), so a=5 gives about 7.07 for both
                ' Esoud_sup and Esoud_inf.
                pou.AileCAL(ia).Esoud_sup = CSng(wld.a_cal / Math.Cos((1.570796326794895 - pou.AileCAL(ia).ang * sens) / 2))
                pou.AileCAL(ia).Esoud_inf = CSng(wld.a_cal / Math.Cos((1.570796326794895 + pou.AileCAL(ia).ang * sens) / 2))
                Aj_Wld_Aile(wld, pla, nuD, nuG, iniMsgWld, cote, bAile, epAdj)
                pou.AileCAL(ia).nuWLD_sup_d = CByte(nuD)
                pou.AileCAL(ia).nuWLD_sup_g = CByte(nuG)
                ' The "plate overhang too short" reminder is emitted at most once per call. It
                ' fires when a right seam exists and xMax, rounded to 3 decimals, stops below the
                ' flange top plus the weld leg.
                If nuD <> 0 AndAlso (Math.Round(xMax, 3) < Math.Round(pou.AileCAL(ia).Xsup + pou.AileCAL(ia).Esoud_sup, 3) And A07_MsgRappelsConstructifs) AndAlso Not msgSupFait Then
                    msgSupFait = True
                    BL07_AjErr(cote & " Soudure AileSUP", "Débord platine=" & RTF_module.valDIM(xMax, False, False) & "<" & RTF_module.valDIM(pou.AileCAL(ia).Xsup + pou.AileCAL(ia).Esoud_sup, False, True))
                End If
            End If
            ' The bottom face mirrors the top-face rule. It needs the plate bottom to lie no
            ' higher than 75% of the flange thickness, measured from xInf, and it clamps xInf to
            ' xMin.
            xLim = CSng((xSup - xInf) * 0.75 + xInf)
            pou.AileCAL(ia).nuWLD_inf_d = 0
            pou.AileCAL(ia).nuWLD_inf_g = 0
            If xInf > xMin Then
                actif = True
            ElseIf xMin <= xLim Then
                xInf = xMin
                actif = True
            Else
                actif = False
            End If
            If xInf > xMax Then
                actif = False
            End If
            If actif Then
                wld.p0.y = xInf
                wld.p1.y = xInf
                ' Below the last flange, the adjoining part is the lower exterior stiffener;
                ' otherwise it is web ia.
                If ia < pou.NbAileCAL Then
                    epAdj = pou.Ame(ia).e
                Else
                    epAdj = pou.RenBouExtInf.e
                End If
                wld.nuobj = -ia
                wld.a_ini = pla.WLDf_a
                w_a_cal(wld, ep)
                Aj_Wld_Aile(wld, pla, nuD, nuG, iniMsgWld, cote, bAile, epAdj)
                pou.AileCAL(ia).nuWLD_inf_d = CByte(nuD)
                pou.AileCAL(ia).nuWLD_inf_g = CByte(nuG)
                If (Math.Round(xMin, 3) > Math.Round(pou.AileCAL(ia).Xinf - pou.AileCAL(ia).Esoud_inf, 3) And nuD > 0 And A07_MsgRappelsConstructifs) AndAlso Not msgInfFait Then
                    msgInfFait = True
                    BL07_AjErr(cote & " Soudure AileINF", "Débord platine=" & RTF_module.valDIM(pou.AileCAL(ia).Xinf - xMin, False, True) & "<" & RTF_module.valDIM(pou.AileCAL(ia).Esoud_inf, False, True))
                End If
            End If
        Next

        ' The upper exterior stiffener spans h above the top face of flange 1. It is tagged 99 so
        ' the result label can name it. Its leg is a_cal·√2, for example 5 → 7.07.
        pou.RenBouExtSup.Esoud = 0
        If pou.RenBouExtSup.e > 0 Then
            ep = pou.RenBouExtSup.e
            demiEp = ep / 2
            wld.a_ini = pla.WLDw_a
            w_a_cal(wld, ep)
            xInf = pou.AileCAL(1).Xsup
            xSup = xInf + pou.RenBouExtSup.h
            wld.nuobj = 99
            Aj_Wld_Ame(wld, pla, nuD, nuG, iniMsgWld, cote, demiEp, xInf, xSup, xMin, xMax)
            pou.RenBouExtSup.Esoud = CSng(wld.a_cal * Math.Sqrt(2))
            pou.RenBouExtSup.nuWLD_g = CByte(nuG)
            pou.RenBouExtSup.nuWLD_d = CByte(nuD)
        End If

        ' Each web keeps its own Xinf..Xsup range. Aj_Wld_Ame receives the plate limits xMin and
        ' xMax, and demiEp is half the web thickness.
        For ime = 1 To pou.NbAme
            ep = pou.Ame(ime).e
            demiEp = ep / 2
            wld.a_ini = pla.WLDw_a
            w_a_cal(wld, ep)
            xInf = pou.Ame(ime).Xinf
            xSup = pou.Ame(ime).Xsup
            wld.nuobj = ime
            Aj_Wld_Ame(wld, pla, nuD, nuG, iniMsgWld, cote, demiEp, xInf, xSup, xMin, xMax)
            pou.Ame(ime).Esoud = CSng(wld.a_cal * Math.Sqrt(2))
            pou.Ame(ime).nuWLD_g = CByte(nuG)
            pou.Ame(ime).nuWLD_d = CByte(nuD)
        Next

        ' The lower exterior stiffener hangs h below the bottom face of the last flange and is
        ' tagged -99.
        pou.RenBouExtInf.Esoud = 0
        If pou.RenBouExtInf.e > 0 Then
            ep = pou.RenBouExtInf.e
            demiEp = ep / 2
            wld.a_ini = pla.WLDw_a
            w_a_cal(wld, ep)
            xSup = pou.AileCAL(pou.NbAileCAL).Xinf
            xInf = xSup - pou.RenBouExtInf.h
            wld.nuobj = -99
            Aj_Wld_Ame(wld, pla, nuD, nuG, iniMsgWld, cote, demiEp, xInf, xSup, xMin, xMax)
            pou.RenBouExtInf.Esoud = CSng(wld.a_cal * Math.Sqrt(2))
            pou.RenBouExtInf.nuWLD_g = CByte(nuG)
            pou.RenBouExtInf.nuWLD_d = CByte(nuD)
        End If

        ' txtrv is reset because it later holds the running maximum over all load cases. Seam
        ' length comes from its end points. A seam without a yield strength gets S235's fy and
        ' matching k.
        For iw = 1 To pla.nWldW
            pla.WldW(iw).txtrv = 0
            pla.WldW(iw).lng = Math2d.GetDistance(pla.WldW(iw).p0, pla.WldW(iw).p1)
            If pla.WldW(iw).matfy = 0 Then
                pla.WldW(iw).matfy = COMMUN.S235.fy
                pla.WldW(iw).matk = BL_Soudures.WLD_coef_k(COMMUN.S235.nu)
            End If
        Next
        For iw = 1 To pla.nWldF
            pla.WldF(iw).txtrv = 0
            pla.WldF(iw).lng = Math2d.GetDistance(pla.WldF(iw).p0, pla.WldF(iw).p1)
            If pla.WldF(iw).matfy = 0 Then
                pla.WldF(iw).matfy = COMMUN.S235.fy
                pla.WldF(iw).matk = BL_Soudures.WLD_coef_k(COMMUN.S235.nu)
            End If
        Next

        ' Results are cleared before the optional exit, so with weld calculation disabled they
        ' read 0.
        pla.WLD_Iz = 0
        pla.WLD_Sx = 0
        pla.WLD_Sy = 0
        pla.WLD_tx = 0
        If Not a07_VAL.Calcul_Wld Then
            Exit Sub
        End If

        sumSy = 0
        aireTot = 0
        aireAme = 0
        yMax = -999
        yMin = 999
        ' Area of each seam = a_cal·lng·alpha. Web seams are also summed into aireAme, which
        ' carries the in-plane shear, and sumSy gathers the first moment used for the centroid yG.
        For iw = 1 To pla.nWldW
            yMax = CSng(Math2d.maxis(yMax, pla.WldW(iw).p0.y, pla.WldW(iw).p1.y, -939393, -939393, -939393, -939393))
            yMin = CSng(Math2d.minis(yMin, pla.WldW(iw).p0.y, pla.WldW(iw).p1.y, -939393, -939393, -939393, -939393))
            yW(iw) = (pla.WldW(iw).p0.y + pla.WldW(iw).p1.y) / 2
            aireW(iw) = pla.WldW(iw).a_cal * pla.WldW(iw).lng * pla.WldW(iw).alpha
            aireTot += aireW(iw)
            aireAme += aireW(iw)
            sumSy += yW(iw) * aireW(iw)
        Next
        For iw = 1 To pla.nWldF
            yMax = CSng(Math2d.maxis(yMax, pla.WldF(iw).p0.y, pla.WldF(iw).p1.y, -939393, -939393, -939393, -939393))
            yMin = CSng(Math2d.minis(yMin, pla.WldF(iw).p0.y, pla.WldF(iw).p1.y, -939393, -939393, -939393, -939393))
            yF(iw) = (pla.WldF(iw).p0.y + pla.WldF(iw).p1.y) / 2
            aireF(iw) = pla.WldF(iw).a_cal * pla.WldF(iw).lng * pla.WldF(iw).alpha
            aireTot += aireF(iw)
            sumSy += yF(iw) * aireF(iw)
        Next
        ' yG stays 0 when the total weld area is 0.
        If aireTot <> 0 Then
            yG = sumSy / aireTot
        End If

        ' Iz is taken about yG with the parallel-axis rule. Web seams run along y and add
        ' a·alpha·lng³/12. Flange seams run across y and add (a·alpha)³·lng/12. Example: a flange
        ' seam with a=5, alpha=1, lng=200 at 150 from yG adds 1000·150² = 22.5e6 plus about 2083.
        Iz = 0
        For iw = 1 To pla.nWldW
            Iz = CSng(Iz + aireW(iw) * (yW(iw) - yG) ^ 2 + pla.WldW(iw).a_cal * pla.WldW(iw).alpha * pla.WldW(iw).lng ^ 3 / 12)
        Next
        For iw = 1 To pla.nWldF
            Iz = CSng(Iz + aireF(iw) * (yF(iw) - yG) ^ 2 + (pla.WldF(iw).a_cal * pla.WldF(iw).alpha) ^ 3 * pla.WldF(iw).lng / 12)
        Next
        pla.WLD_Iz = Iz
        pla.WLD_Sx = aireTot
        pla.WLD_Sy = aireAme

        ' N and V are rotated by the plate-to-beam angle. effX is normal to the plate and effT
        ' lies in it. At 90° effX = N and effT = V.
        angRel = Math2d.D2R(a07_BAR.angPLA - pou.ang)
        txMax = 0
        nomObj = ""
        nbHorsTx = 0
        For ie = 1 To a07_VAL.MaxNb
            effN = a07_VAL.MaxEff(ie, 1)
            effV = a07_VAL.MaxEff(ie, 2)
            effX = CSng(effN * Math.Sin(angRel) - effV * Math.Cos(angRel))
            effT = CSng(effN * Math.Cos(angRel) + effV * Math.Sin(angRel))
            effM = a07_VAL.MaxEff(ie, 3)
            ' If no web seam exists, tauPar keeps its previous value, which is 0 on the first
            ' pass.
            If aireAme <> 0 Then
                tauPar = effT / aireAme
            End If
            For iw = 1 To pla.nWldW
                ' dist is the farther seam end from yG, so the moment term uses the larger lever
                ' arm. sigma is split equally into sigPerp and tauPerp, each sigma/√2.
                dist = CSng(Math2d.MaxiAbs(pla.WldW(iw).p0.y - yG, pla.WldW(iw).p1.y - yG))
                sigma = Math.Abs(effX / aireTot + effM / Iz * dist)
                sigPerp = CSng(sigma / Math.Sqrt(2))
                tauPerp = CSng(sigma / Math.Sqrt(2))
                sigVM = COMMUN.VonMises(sigPerp, tauPerp, tauPar)
                taux = pla.WldW(iw).matk * sigVM / pla.WldW(iw).matfy
                ' A seam is counted once, on the first load case that takes its ratio past 1,
                ' because the test reads txtrv before it is raised.
                If taux > 1 AndAlso pla.WldW(iw).txtrv <= 1 Then
                    nbHorsTx += 1
                End If
                pla.WldW(iw).txtrv = CSng(Math2d.maxi(pla.WldW(iw).txtrv, taux))
                ' txMax and nomObj track the seam with the largest ratio. The 99/-99 tags name the
                ' stiffeners, and a web number is shown only when there are several webs.
                If pla.WldW(iw).txtrv > txMax Then
                    txMax = pla.WldW(iw).txtrv
                    Select Case pla.WldW(iw).nuobj
                        Case 99
                            nomObj = "RaidBouExtSup"
                        Case -99
                            nomObj = "RaidBouExtInf"
                        Case Else
                            If pou.NbAme > 1 Then
                                nomObj = "Ame" & CStr(pla.WldW(iw).nuobj)
                            Else
                                nomObj = "Ame"
                            End If
                    End Select
                End If
            Next
            For iw = 1 To pla.nWldF
                dist = CSng(Math2d.MaxiAbs(pla.WldF(iw).p0.y - yG, pla.WldF(iw).p1.y - yG))
                ' Without weld area or inertia, flange seams get sigma = 999, which forces a ratio
                ' above 1.
                If Not (aireTot = 0) And Not (Iz = 0) Then
                    sigma = Math.Abs(effX / aireTot + effM / Iz * dist)
                Else
                    sigma = 999
                End If
                sigPerp = CSng(sigma / Math.Sqrt(2))
                tauPerp = CSng(sigma / Math.Sqrt(2))
                ' Flange seams take no parallel shear, because effT is carried by the webs alone.
                sigVM = COMMUN.VonMises(sigPerp, tauPerp, 0)
                taux = pla.WldF(iw).matk * sigVM / pla.WldF(iw).matfy
                If taux > 1 AndAlso pla.WldF(iw).txtrv <= 1 Then
                    nbHorsTx += 1
                End If
                pla.WldF(iw).txtrv = CSng(Math2d.maxi(pla.WldF(iw).txtrv, taux))
                If pla.WldF(iw).txtrv > txMax Then
                    txMax = pla.WldF(iw).txtrv
                    nomObj = "Aile" & CStr(pla.WldF(iw).nuobj)
                End If
            Next
        Next
        pla.WLD_tx = txMax
        pla.WLD_Tx_Obj = nomObj
        If nbHorsTx > 0 Then
            BL07_AjErr("#-757# à " & cote, CStr(nbHorsTx) & " cordons avec taux >" & RTF_module.Format_TX(1, False))
        End If
    End Sub

    ''' <summary>
    ''' Emits the weld message only on the first call for a given flag, then sets the flag so later
    ''' calls stay silent.
    ''' </summary>
    Private Sub MsgWld(ByRef ini_MsgWld As Boolean, ByRef coté As String)
        If Not ini_MsgWld Then
            ini_MsgWld = True
            BL07_AjErr("#-757# à " & coté, "#-267#")
        End If
    End Sub

    ''' <summary>
    ''' With ea &gt; 0 the value is 375·emm·(a2/a1 + a4/a3). Otherwise a1 and a2 are set to 0, which
    ''' the caller sees through ByRef, and the value is 375·emm·(a4/a3·s/(s+a4)). Example: emm=10,
    ''' a4=40, a3=50, s=60 gives 1800 before DaN2ton. The printed formula shows e, not emm. A failed
    ''' divisor guard adds no entry.
    ''' </summary>
    Private Sub NiEff_BouExt(ByRef sp As Single, ByRef bAILE As Single, ByRef wCOTE As String, ByRef nn11 As String, ByRef e As Single, ByRef emm As Single, ByRef s As Single, ByRef ea As Single, ByRef a1 As Single, ByRef a2 As Single, ByRef a3 As Single, ByRef a4 As Single)
        nNi = 0
        nNi4 = 0
        If ea > 0 Then
            If a1 > 0 And a3 > 0 Then
                nNi += 1
                NiEff(nNi) = CSng(Math2d.DaN2ton(375 * emm * (a2 / a1 + a4 / a3)))
                NiConseil(nNi) = nn11
                NiFormul1(nNi) = "375*e*(a2/a1+a4/a3)"
                NiFormul2(nNi) = "375*" & RTF_module.valDIM(e, False, False) & "*(" & RTF_module.valDIM(a2, False, False) & "/" & RTF_module.valDIM(a1, False, False) & "+" & RTF_module.valDIM(a4, False, False) & "/" & RTF_module.valDIM(a3, False, False) & ")"
            End If
        Else
            a2 = 0
            a1 = 0
            If a3 > 0 And s + a4 > 0 Then
                nNi += 1
                NiEff(nNi) = CSng(Math2d.DaN2ton(375 * emm * (a4 / a3 * s / (s + a4))))
                NiConseil(nNi) = nn11
                NiFormul1(nNi) = "375*e*(a4/a3*s/(s+a4))"
                NiFormul2(nNi) = "375*" & RTF_module.valDIM(e, False, False) & "*(" & RTF_module.valDIM(a4, False, False) & "/" & RTF_module.valDIM(a3, False, False) & "*" & RTF_module.valDIM(s, False, False) & "/(" & RTF_module.valDIM(s, False, False) & "+" & RTF_module.valDIM(a4, False, False) & "))"
            End If
        End If
        ' Ni4 slot 0 is cleared first. With four vertical bolt rows and the outer row within
        ' bAILE, slot 0 copies NiEff(0) and one entry is added using the inner-to-outer spacing sp
        ' in place of s. sp is written back to the caller. An outer row beyond bAILE triggers
        ' msgFileExt_out instead.
        Ni4Eff(0) = 0
        Ni4Formul1(0) = ""
        Ni4Formul2(0) = ""
        If a07_VAL.NbFileV = 4 Then
            If a07_VAL.FileV_DistExt <= bAILE Then
                Ni4Eff(0) = NiEff(0)
                Ni4Formul1(0) = NiFormul1(0)
                Ni4Formul2(0) = NiFormul2(0)
                sp = a07_VAL.FileV_dIntExt
                nNi4 += 1
                Ni4Eff(nNi4) = CSng(Math2d.DaN2ton(375 * emm * (a4 / a3 * sp / (sp + a4))))
                Ni4Formul1(nNi4) = "375*e*(a4/a3*s'/(s'+a4))"
                Ni4Formul2(nNi4) = "375*" & RTF_module.valDIM(e, False, False) & "*(" & RTF_module.valDIM(a4, False, False) & "/" & RTF_module.valDIM(a3, False, False) & "*" & RTF_module.valDIM(sp, False, False) & "/(" & RTF_module.valDIM(sp, False, False) & "+" & RTF_module.valDIM(a4, False, False) & "))"
            Else
                msgFileExt_out(wCOTE, bAILE)
            End If
        End If
    End Sub

    ''' <summary>
    ''' tMin is the smallest non-zero thickness among the exterior stiffeners and all webs. It is
    ''' stored in tw_min only when the check is enabled, because the exit comes first.
    ''' </summary>
    Private Sub Verif_PLA_soudable(ByRef pou As t07_Poutre, ByRef pla As t07_Platine)
        Dim nonSoudable As Boolean
        Dim ia As Short
        Dim tMin As Single = 0
        tMin = Math2d.MiniNonNul(tMin, pou.RenBouExtSup.e, 0, 0)
        For ia = 1 To pou.NbAme
            tMin = Math2d.MiniNonNul(tMin, pou.Ame(ia).e, 0, 0)
        Next
        tMin = Math2d.MiniNonNul(tMin, pou.RenBouExtInf.e, 0, 0)
        If Not a07_VAL.Verif_PLA_soudable Then
            Exit Sub
        End If
        nonSoudable = False
        ' The plate is flagged when tMin is below either positive minimum. The message quotes the
        ' smaller non-zero of the two minima.
        If pla.tp_t1min > 0 And tMin < pla.tp_t1min Then
            nonSoudable = True
        End If
        If pla.tp_t2min > 0 And tMin < pla.tp_t2min Then
            nonSoudable = True
        End If
        If nonSoudable Then
            BL07_AjErr("#116#", COMMUN.msgout(117, RTF_module.Format_DIM(pla.e, False, RTF_module.e_ZeroMode.formated), "", "") & " : t_min=" & RTF_module.Format_DIM(Math2d.MiniNonNul(pla.tp_t1min, pla.tp_t2min, 0, 0), False, RTF_module.e_ZeroMode.formated))
        End If
        pla.tw_min = tMin
    End Sub

    ''' <summary>
    ''' Copies type and the Ni values of upper bolt nubou into the axis bolt with the same index.
    ''' </summary>
    Private Sub BouSup_BouAxe(ByRef pou As t07_Poutre, nubou As Short)
        pou.BouAxe(nubou).type = pou.BOUsup(nubou).type
        pou.BouAxe(nubou).Ni_F0 = pou.BOUsup(nubou).Ni_F0
        pou.BouAxe(nubou).Ni_F1 = pou.BOUsup(nubou).Ni_F1
        pou.BouAxe(nubou).Ni_F2 = pou.BOUsup(nubou).Ni_F2
        pou.BouAxe(nubou).Ni = pou.BOUsup(nubou).Ni
    End Sub

    ''' <summary>
    ''' Does the same as BouSup_BouAxe, taking the data from the lower bolt nubou.
    ''' </summary>
    Private Sub BouInf_BouAxe(ByRef pou As t07_Poutre, nubou As Short)
        pou.BouAxe(nubou).type = pou.BOUinf(nubou).type
        pou.BouAxe(nubou).Ni_F0 = pou.BOUinf(nubou).Ni_F0
        pou.BouAxe(nubou).Ni_F1 = pou.BOUinf(nubou).Ni_F1
        pou.BouAxe(nubou).Ni_F2 = pou.BOUinf(nubou).Ni_F2
        pou.BouAxe(nubou).Ni = pou.BOUinf(nubou).Ni
    End Sub

End Module
