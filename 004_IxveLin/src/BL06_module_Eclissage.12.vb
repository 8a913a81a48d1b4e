' Resolves one template placeholder code for a splice joint into its display text, reading from
' the shared Eclisse record and a few module-level values such as kPVs. The code is matched by
' exact value or by prefix, in a fixed ElseIf order. It is then either passed to a helper or
' formatted inline with valEFP, valMOM, valDIM, valPDS, valPRX and valTX. The helpers are
' BL06_TplCodes_Bou for bolt groups, empile_sec with LibelléSection or wSECTION for profiles, and
' OptAffAtt_TplCodes for display options. Plate counts derived at the top scale per-plate weights,
' prices and lengths, and codes that match nothing come back as "???".
Partial Module BL06_module_Eclissage


    ''' <summary>
    ''' Résout les codes du modèle pour les attaches
    ''' </summary>
    Public Function BL06_TplCodes(ByRef c As String) As String
        ' The result starts empty and is set from b only at the end, so a branch that leaves b
        ' unset, such as a flange bolt code on a non-I section, returns an empty string.
        BL06_TplCodes = "" : Dim b As String = ""

        ' PLi and PLe plates are counted only for an I-shaped beam section, so every PLI and PLE
        ' count and value below depends on this flag.
        Dim blnIprofil As Boolean = Eclisse.POU_sec.pro.typ = e_SectionForm.I
        Dim nbSections As Short = IIf(Eclisse.PLa_pos = 0, 2, 1)
        Dim nbPLi As Short = IIf(Eclisse.PLi And blnIprofil, 4, 0)
        Dim nbPLe As Short = IIf(Eclisse.PLe And blnIprofil, 2, 0)

        Dim symBouAil As Boolean  ' indique si le boulonnage d'aile est symétrique

        symBouAil = blnIprofil And Eclisse.BouAil_Dia = Eclisse.BouAme_Dia And Math.Abs(Eclisse.BouAil_cal.ep - Eclisse.BouAme_Cal.ep) < 0.002

        Dim nbDia1, nbDia2 As Short

        ' These arrays are filled by empile_sec and read at indexes 1 to 3, while typ as set there
        ' gates the SEC2 and SEC3 codes.
        Dim LecSec As t_section() = New t_section(3) {}
        Dim lessect(3) As Short

        Dim nqf As Single
        Dim s As String = ""
        Dim typ As Short

        Dim UptOpt As Single
        Dim UptOptPrx As Byte
        Dim Uptpds, Uptpdi, Uptped As Single
        Dim UptPRX, Uptprs, Uptpri, Uptpre As Single

        ' Web bolt counts are doubled and flange counts multiplied by four before
        ' BL06_TplCodes_Bou formats the requested bolt field.
        If wStrLeft(c, "BOU.AME_") Then
            b = BL06_TplCodes_Bou(c, Eclisse.BouAme_NbGrp, Eclisse.BouAme_Dia, Eclisse.BouAme_Jeu, Eclisse.BouAME, Eclisse.BouAme_Nb * 2, Eclisse.BouAme_Cal, Eclisse.RESBOU_BouAme)
        ElseIf wStrLeft(c, "BOU.AIL_") Then
            If blnIprofil Then b = BL06_TplCodes_Bou(c, Eclisse.BouAil_NbGrp, Eclisse.BouAil_Dia, Eclisse.BouAil_Jeu, Eclisse.BouAIL, Eclisse.BouAil_Nb * 4, Eclisse.BouAil_cal, Eclisse.RESBOU_BouAil)
        ElseIf wStrLeft(c, "DIA1_") Then
            ' With matching bolting, DIA1 covers web and flange bolts together: 3 web and 2 flange
            ' bolts give 3*2 + 2*4 = 14.
            nbDia1 = Eclisse.BouAme_Nb * 2
            If symBouAil Then nbDia1 = nbDia1 + Eclisse.BouAil_Nb * 4

            b = BL06_TplCodes_Bou(c, Eclisse.BouAme_NbGrp, Eclisse.BouAme_Dia, Eclisse.BouAme_Jeu, Eclisse.BouAME, nbDia1, Eclisse.BouAme_Cal, _
            Eclisse.RESBOU_BouAme)
        ElseIf wStrLeft(c, "DIA2_") Then
            ' DIA2 stays empty unless symBouAil holds, and it then uses the flange bolt group with
            ' four times BouAil_Nb bolts.
            If symBouAil Then
                nbDia2 = Eclisse.BouAil_Nb * 4
                b = BL06_TplCodes_Bou(c, Eclisse.BouAil_NbGrp, Eclisse.BouAil_Dia, Eclisse.BouAil_Jeu, Eclisse.BouAIL, nbDia2, Eclisse.BouAil_cal, _
                 Eclisse.RESBOU_BouAil)
            End If
        ElseIf wStrLeft(c, "SEC1_NOM") Then
            ' The longer SEC1_NOM and SEC1_NB prefixes are tested before SEC1_, which would
            ' otherwise capture them, and SEC2 and SEC3 follow the same order; empile_sec is rerun
            ' on every call because nothing is kept between calls.
            empile_sec(nbSections, nbPLi, nbPLe, typ, LecSec, lessect)
            b = LibelléSection(LecSec(1))
        ElseIf wStrLeft(c, "SEC2_NOM") Then
            empile_sec(nbSections, nbPLi, nbPLe, typ, LecSec, lessect)
            ' Entry 2 is reported only when typ exceeds 1 and entry 3 only when it exceeds 2;
            ' otherwise the code yields an empty string.
            b = IIf(typ > 1, LibelléSection(LecSec(2)), "")
        ElseIf wStrLeft(c, "SEC3_NOM") Then
            empile_sec(nbSections, nbPLi, nbPLe, typ, LecSec, lessect)
            b = IIf(typ > 2, LibelléSection(LecSec(3)), "")
        ElseIf wStrLeft(c, "SEC1_NB") Then
            empile_sec(nbSections, nbPLi, nbPLe, typ, LecSec, lessect)
            ' The Short count held in lessect is converted implicitly to the string result.
            b = lessect(1)
        ElseIf wStrLeft(c, "SEC2_NB") Then
            empile_sec(nbSections, nbPLi, nbPLe, typ, LecSec, lessect)
            b = IIf(typ > 1, lessect(2), "")
        ElseIf wStrLeft(c, "SEC3_NB") Then
            empile_sec(nbSections, nbPLi, nbPLe, typ, LecSec, lessect)
            b = IIf(typ > 2, lessect(3), "")
        ElseIf wStrLeft(c, "SEC1_") Then
            empile_sec(nbSections, nbPLi, nbPLe, typ, LecSec, lessect)
            ' wSECTION writes the requested property of the profile into s, using what remains in
            ' c.
            wSECTION(c, s, LecSec(1).pro)
            b = s
        ElseIf wStrLeft(c, "SEC2_") Then
            empile_sec(nbSections, nbPLi, nbPLe, typ, LecSec, lessect)
            If typ > 1 Then
                wSECTION(c, s, LecSec(2).pro)
                b = s
            Else
                b = ""
            End If
        ElseIf wStrLeft(c, "SEC3_") Then
            empile_sec(nbSections, nbPLi, nbPLe, typ, LecSec, lessect)
            If typ > 2 Then
                wSECTION(c, s, LecSec(3).pro)
                b = s
            Else
                b = ""
            End If
            ' EFFORTS extrémaux
        ElseIf wStrLeft(c, "EFF.MAXABS_") Then
            '   (utilise le module RTF du projet)
            Select Case c
                ' The Select compares c with the bare suffixes NX, TY and MZ, so it relies on c
                ' holding only the part after the prefix once wStrLeft matches; indexes 1, 2 and 3
                ' pick the component, MZ is formatted as a moment, and any other suffix leaves s
                ' empty.
                Case "NX" : EffMax_MaxAbs_gosub(nqf, 1) : s = valEFP(nqf, False)
                Case "TY" : EffMax_MaxAbs_gosub(nqf, 2) : s = valEFP(nqf, False)
                Case "MZ" : EffMax_MaxAbs_gosub(nqf, 3) : s = valMOM(nqf, False)
            End Select
            b = s
        ElseIf wStrLeft(c, "EFF.MAX_") Then
            Select Case c
                ' This uses the same 1, 2, 3 component mapping as the block above, with values
                ' read through EffMax_Max_gosub.
                Case "NX" : EffMax_Max_gosub(nqf, 1) : s = valEFP(nqf, False)
                Case "TY" : EffMax_Max_gosub(nqf, 2) : s = valEFP(nqf, False)
                Case "MZ" : EffMax_Max_gosub(nqf, 3) : s = valMOM(nqf, False)
            End Select
            b = s
        ElseIf wStrLeft(c, "EFF.MIN_") Then
            Select Case c
                Case "NX" : EffMax_Min_gosub(nqf, 1) : s = valEFP(nqf, False)
                Case "TY" : EffMax_Min_gosub(nqf, 2) : s = valEFP(nqf, False)
                Case "MZ" : EffMax_Min_gosub(nqf, 3) : s = valMOM(nqf, False)
            End Select
            b = s
        ElseIf wStrLeft(c, "MAX.AFF_") Then
            ' A display index outside 1..MaxNb gives an empty string instead of reading MaxNfo or
            ' MaxEff.
            If BL06_OptAff_Max_nu >= 1 And BL06_OptAff_Max_nu <= Eclisse.MaxNb Then
                Dim NuCmb As t_NewNuCmb, n As Short
                n = BL06_OptAff_Max_nu
                NuCmb = Eclisse.MaxNfo(n).nucmb
                Select Case c
                    Case "NU" : s = n
                    Case "CMB.NU" : s = NuCmb.Base
                    Case "CMB.TITRE" : s = CasMax_Libellé(NuCmb)
                    Case "AME_TY0"
                        s = valEFP(Eclisse.MaxEff(n, 2), False)
                    Case "AME_FX0"
                        ' The web's part of the axial force and moment is the stored maximum times
                        ' the web quote-part, so MaxEff 100 with QuotePartNx_Ame 0.6 prints 60;
                        ' TY0 is printed whole.
                        s = valEFP(Eclisse.MaxEff(n, 1) * Eclisse.QuotePartNx_Ame, False)
                    Case "AME_MZ0"
                        s = valMOM(Eclisse.MaxEff(n, 3) * Eclisse.QuotePartMz_Ame, False)
                    Case Else : s = ""
                End Select
            Else
                s = ""
            End If
            b = s
        ElseIf c = "POU.SEC_NOM" Then    ' Pour l'ensemble
            b = LibelléSection(Eclisse.POU_sec, False)
        ElseIf wStrLeft(c, "POU.SEC_") Then
            wSECTION(c, s, Eclisse.POU_sec.pro)
            b = s
        ElseIf c = "PLA.SEC_NOM" Then    ' Pour l'âme
            b = LibelléSection(Eclisse.PLa_sec, False)
        ElseIf wStrLeft(c, "PLA.SEC_") Then
            wSECTION(c, s, Eclisse.PLa_sec.pro)
            b = s
        ElseIf c = "PLI.SEC_NOM" Then    ' Pour la platine Inf.
            b = LibelléSection(Eclisse.PLi_sec, False)
        ElseIf wStrLeft(c, "PLI.SEC_") Then
            wSECTION(c, s, Eclisse.PLi_sec.pro)
            b = s
        ElseIf c = "PLE.SEC_NOM" Then    ' Pour l'ailette
            b = LibelléSection(Eclisse.PLe_sec, False)
        ElseIf wStrLeft(c, "PLE.SEC_") Then
            wSECTION(c, s, Eclisse.PLe_sec.pro)
            b = s
        ElseIf wStrLeft(c, "OPT.AFF_") Then
            b = OptAffAtt_TplCodes(c)
        Else
            ' Codes without a known prefix are matched exactly here, and anything unmatched gives
            ' "???".
            Select Case c
                '               CODES RELATIFS AU CALCUL
                '               ------------------------
                Case "TITRE_STRUCTURE" : s = TitreStructure
                Case "TITRE_ATTACHE" : s = TitreAttache
                Case "NBMAX" : s = CStr(Eclisse.MaxNb)
                Case "QUOTEPART.FX_AME" : s = Math.Round(Eclisse.QuotePartNx_Ame, 2)
                Case "QUOTEPART.FX_AIL" : s = Math.Round(Eclisse.QuotePartNx_1Aile, 2)
                Case "QUOTEPART.MZ_AME" : s = Math.Round(Eclisse.QuotePartMz_Ame, 2)
                ' The flange moment share is the complement of the web share: QuotePartMz_Ame
                ' 0.637 prints 0.36 after rounding to two decimals.
                Case "QUOTEPART.MZ_AIL" : s = Math.Round(1 - Eclisse.QuotePartMz_Ame, 2)
                Case "C_FROTT", "C_FROT", "FROTT", "FROT", "COEF_FROT", "MU"
                    s = Eclisse.coef_frot
                Case "TX", "TXTRV" : s = valTX(Eclisse.txtrv)
                Case "POU.AIL_VDIA.ADM" : s = valEFP(Eclisse.POUail_VPdia_adm, False)
                Case "POU.AME_VDIA.ADM" : s = valEFP(Eclisse.POUame_VPdia_adm, False)
                ' The beam value shown is the larger of the web and flange tx values, taken with
                ' Math2d.maxi.
                Case "POU.TX" : s = valTX(Math2d.maxi(Eclisse.POUame_tx, Eclisse.POUail_tx))
                Case "PLA_VDIA.ADM" : s = valEFP(Eclisse.PLA_VPdia_adm, False)
                Case "PLA.TX" : s = valTX(Eclisse.PLA_tx)
                Case "PLE_VDIA.ADM" : s = valEFP(Eclisse.PLE_VPdia_adm, False)
                Case "PLE.TX" : s = valTX(Eclisse.PLE_tx)
                Case "PLI_VDIA.ADM" : s = valEFP(Eclisse.PLI_VPdia_adm, False)
                Case "PLI.TX" : s = valTX(Eclisse.PLI_tx)
                Case "PLA_SIGMAX" : s = valPRS(Eclisse.PLA_maxSGnet)
                ' When kPVs is zero or below, the class prints as "0" and its name as empty; a
                ' class other than the two listed also leaves the name empty.
                Case "CLASSE_ATT" : s = IIf(kPVs > 0, Eclisse.ClasseAttHR, "0")
                Case "CLASSE_ATT_NOM"
                    If kPVs > 0 Then
                        Select Case Eclisse.ClasseAttHR
                            Case e_ClasseAtt.Courante : s = msgout(-883)
                            Case e_ClasseAtt.Soignée : s = msgout(-884)
                        End Select
                    Else : s = ""
                    End If
                Case "NB_ERR", "NBERR"
                    s = Eclisse.nberr
                Case "NB_PB.COLLI"
                    ' Flagged bolts are counted across both the web and flange lists, each read
                    ' from index 1 to its count, and an empty list adds nothing.
                    Dim Icount As Short, Cnt1 As Short
                    Icount = 0
                    For Cnt1 = 1 To Eclisse.BouAme_Nb
                        If Eclisse.BouAme_Lst(Cnt1).pb_colli Then Icount = Icount + 1
                    Next Cnt1
                    For Cnt1 = 1 To Eclisse.BouAil_Nb
                        If Eclisse.BouAil_Lst(Cnt1).pb_colli Then Icount = Icount + 1
                    Next Cnt1
                    s = CStr(Icount)
                Case "NB_PB.DIST"
                    Dim Icount As Short, Cnt1 As Short
                    Icount = 0
                    For Cnt1 = 1 To Eclisse.BouAme_Nb
                        If Eclisse.BouAme_Lst(Cnt1).pb_dist Then Icount = Icount + 1
                    Next Cnt1
                    For Cnt1 = 1 To Eclisse.BouAil_Nb
                        If Eclisse.BouAil_Lst(Cnt1).pb_dist Then Icount = Icount + 1
                    Next Cnt1
                    s = CStr(Icount)
                Case "NB_PB.PINCE"
                    Dim Icount As Short, Cnt1 As Short
                    Icount = 0
                    For Cnt1 = 1 To Eclisse.BouAme_Nb
                        If Eclisse.BouAme_Lst(Cnt1).pb_dist Then Icount = Icount + 1
                    Next Cnt1
                    For Cnt1 = 1 To Eclisse.BouAil_Nb
                        If Eclisse.BouAil_Lst(Cnt1).pb_dist Then Icount = Icount + 1
                    Next Cnt1
                    s = CStr(Icount)
                '               POUR l'ENSEMBLE (GORDING ou TRANSVERSE)
                '               ---------------------------------------
                Case "POU.NUBAR"
                    s = ""
                    ' typ is reused here to hold the bar number, and both -2147484 and 0 give an
                    ' empty string.
                    typ = ATT_info(1).bar(2).num
                    If Not typ = -2147484 And Not typ = 0 Then
                        s = CStr(typ)
                    End If
                Case "POU.NUEXTBAR"
                    s = CStr(ATT_info(1).bar(2).ext)
                Case "POU.EXTBAR"
                    ' Extremity 0 prints "Début", 1 prints "Fin", and any other value leaves s
                    ' empty.
                    Select Case ATT_info(1).bar(2).ext
                        Case 0 : s = "Début"
                        Case 1 : s = "Fin"
                    End Select

                Case "POU.NUGRP"
                    s = ""
                    typ = ATT_info(1).bar(2).GRP
                    If Not typ = -2147484 And Not typ = 0 Then
                        s = CStr(typ)
                    End If

                Case "RECOUVR.CONGES"
                    s = valDIM(Eclisse.ProfilesCollisionTolerance, False, False)
                Case "POU.TOL", "POU.JEU" : s = valDIM(Eclisse.jeu, False, False)
                '           POUR l'ENSEMBLE (GORDING ou TRANSVERSE) et les platines d'attache
                ' ::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
                Case "NBSEC"
                    ' The typ value set by empile_sec is printed as the section count.
                    empile_sec(nbSections, nbPLi, nbPLe, typ, LecSec, lessect)
                    s = typ
                Case "NBDIA"
                    ' One diameter is reported unless the section is I-shaped and the flange
                    ' diameter differs from the web's; unlike symBouAil, the ep values are not
                    ' compared here.
                    s = 1
                    If blnIprofil Then
                        If Eclisse.BouAil_Dia <> Eclisse.BouAme_Dia Then s = 2
                    End If
                Case "PL_POIDS"
                    ' Total plate weight sums each per-plate weight times its count: 10 per web
                    ' plate ×2, 3 per PLi ×4 and 1 per PLe ×2 give 34, and zero counts drop the
                    ' PLi and PLe terms on non-I sections.
                    PLA_poids_gosub(UptOpt, Uptpds) : pli_poids_gosub(UptOpt, Uptpdi) : PLE_poids_gosub(UptOpt, Uptped)
                    s = valPDS(Uptpds * nbSections + Uptpdi * nbPLi + Uptped * nbPLe)
                Case "PL_PRIX"
                    ' Prices follow the same sum, with each per-plate price returned in the last
                    ' argument of its gosub.
                    PLA_prix_gosub(UptOptPrx, UptPRX, Uptprs) : PLI_prix_gosub(UptOptPrx, UptPRX, Uptpri) : PLE_prix_gosub(UptOptPrx, UptPRX, Uptpre)
                    s = valPRX(Uptprs * nbSections + Uptpri * nbPLi + Uptpre * nbPLe)
                '            POUR LE BOULONNAGE
                '            ------------------
                Case "BOU_FIC" : s = Eclisse.BouFic
                Case "BOU_CLS" : s = Eclisse.BouCls
                Case "BOU_SIGADM" : s = valPRS(Eclisse.RESBOU_Cls.sig * 1000)
                Case "BOU_COEFPV" : s = kPVs

                Case "POU.MAT" : s = NomMateriau(Eclisse.POU_numat)
                Case "PLA.MAT" : s = NomMateriau(Eclisse.PLA_numat)
                Case "PLI.MAT" : s = NomMateriau(Eclisse.PLi_numat)
                Case "PLE.MAT" : s = NomMateriau(Eclisse.PLe_numat)

                ' A nonzero revision number selects the name from rev, and zero gives an empty
                ' string.
                Case "POU.REV" : s = IIf(Eclisse.POU_nurev, rev(Eclisse.POU_nurev).nom, "")
                Case "PLA.REV" : s = IIf(Eclisse.PLA_nurev, rev(Eclisse.PLA_nurev).nom, "")
                Case "PLI.REV" : s = IIf(Eclisse.PLi_nurev, rev(Eclisse.PLi_nurev).nom, "")
                Case "PLE.REV" : s = IIf(Eclisse.PLe_nurev, rev(Eclisse.PLe_nurev).nom, "")

                Case "PLA.LNG" : s = valDIM(Eclisse.PLa_long_cal, False, False)
                Case "PLI.LNG" : s = valDIM(Eclisse.PLi_long_cal, False, False)
                Case "PLE.LNG" : s = valDIM(Eclisse.PLe_long_cal, False, False)
                Case "PLA.POIDS" : PLA_poids_gosub(UptOpt, Uptpds) : s = valPDS(Uptpds)
                Case "PLI.POIDS" : pli_poids_gosub(UptOpt, Uptpdi) : s = IIf(Eclisse.PLi And blnIprofil, valPDS(Uptpdi), "")
                Case "PLE.POIDS" : PLE_poids_gosub(UptOpt, Uptped) : s = IIf(Eclisse.PLe And blnIprofil, valPDS(Uptped), "")
                Case "PLA.PRIX" : PLA_prix_gosub(UptOptPrx, UptPRX, Uptprs) : s = valPRX(Uptprs)
                Case "PLI.PRIX" : PLI_prix_gosub(UptOptPrx, UptPRX, Uptpri) : s = IIf(Eclisse.PLi And blnIprofil, valPRX(Uptpri), "")
                Case "PLE.PRIX" : PLE_prix_gosub(UptOptPrx, UptPRX, Uptpre) : s = IIf(Eclisse.PLe And blnIprofil, valPRX(Uptpre), "")
                Case "PLA.TPRIX" : PLA_prix_gosub(UptOptPrx, UptPRX, Uptprs) : s = valPRX(Uptprs * nbSections)
                Case "PLI.TPRIX" : PLI_prix_gosub(UptOptPrx, UptPRX, Uptpri) : s = IIf(Eclisse.PLi And blnIprofil, valPRX(Uptpri * nbPLi), "")
                Case "PLE.TPRIX" : PLE_prix_gosub(UptOptPrx, UptPRX, Uptpre) : s = IIf(Eclisse.PLe And blnIprofil, valPRX(Uptpre * nbPLe), "")
                Case "PLA.TPOIDS" : PLA_poids_gosub(UptOpt, Uptpds) : s = valPDS(Uptpds * nbSections)
                ' Totals need no gate because nbPLi and nbPLe are already 0 when those plates do
                ' not apply, so the total formats as zero.
                Case "PLI.TPOIDS" : pli_poids_gosub(UptOpt, Uptpdi) : s = valPDS(Uptpdi * nbPLi)
                Case "PLE.TPOIDS" : PLE_poids_gosub(UptOpt, Uptped) : s = valPDS(Uptped * nbPLe)

                Case "PLA.TLNG" : s = valDIM(Eclisse.PLa_long_cal, False, False) * nbSections
                Case "PLI.TLNG" : s = valDIM(Eclisse.PLi_long_cal, False, False) * nbPLi
                Case "PLE.TLNG" : s = valDIM(Eclisse.PLe_long_cal, False, False) * nbPLe

                ' The plate counts printed here are the values derived at the top of the function.
                Case "PLA.N" : s = nbSections
                Case "PLI.N" : s = nbPLi
                Case "PLE.N" : s = nbPLe

                Case Else : s = "???"
            End Select
            b = s
        End If

        ' This is the single return point, and every branch reaches it through b.
        BL06_TplCodes = b
    End Function


End Module
