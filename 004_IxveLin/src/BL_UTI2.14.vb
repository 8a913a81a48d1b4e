' Gathers the data for one fixed beam-on-column joint into shared form-level fields that later
' checks read. Extrait_Att08_EncPOUPOT first finds the column bar and the crossing bar of joint
' nuatt, works out column continuity or a haunch bar, and picks the right or left side from the
' angle between the bars. It then scans the GEO block of the result file for sections and reads
' lengths, forces, the DON_ATT block and the POT_RAID block. Last, it records this joint, then
' each sibling Enc_PouPot joint of the same group, through Aj_ATT_info_gosub, which appends to
' ATT_info after nbAtt is reset.
Imports IxveLin.CMN_PTQ_ATT

Partial Friend Class BL_UTI2
        Inherits System.Windows.Forms.Form

    '''Extrait_Att08_EncPOUPOT: Controle attache En cornière Encastré sur Poutre Poteau Poutre et Poteau Poutre Poteau
    Public Sub Extrait_Att08_EncPOUPOT(ByRef nuatt As Short)

        Dim gam As String
        Dim pect, asser As METAL.Tcar

        Dim typcol As Short
        Dim ang45, angAtt As Short
        Dim barD, barD2, barG, barG2 As Short

        Dim i, noeud, ires, itrav, btrav As Short
        Dim asup, ainf As Single
        Dim troug, tdroi As Boolean
        Dim b, c As Short
        Dim proft As METAL.Tprof
        Dim icas As Short
        Dim csupE, cinfE As Single
        Dim nbRech As Short
        Dim ComptSortieSSP As Short

        Dim T As Single
        Dim lgne As Short
        Dim tpoteim As METAL.Tprof, prft2 As METAL.Tprof, profGeom As METAL.Tprof
        Dim icol As Short
        Dim coef As Single
        Dim rltf As String
        Dim num_p1 As Short
        Dim ExtBar1, ExtBar2, ExtBar_AutrExtrem1, ExtBar_AutrExtrem2, e0 As Short

        Dim distance2, dx, dy, gx, gy As Single
        Dim delx, dely As Single
        Dim Session_UTI_User As Boolean = True

        ' Effz1 (81 x 7) is the force buffer that Aj_ATT_info_gosub fills for each joint it
        ' records; Effz2 (81 x 4) holds one sibling joint's forces at a time.
        Dim Effz1 As Double(,) = New Double(80, 6) {}
        Dim Effz2 As Double(,) = New Double(80, 3) {}


        ' Program data must be initialised before any bar, node or group table below is read.
        init_données_prog(True, Session_UTI_User)

        TitreStructure = StructureTitle
        readblockCHA()
        LireFicBou(BL1_FicBou_Defaut, False)

        gam = ""
        ' Zero means "no bar" for every side and haunch id; later tests such as btrad > 0, bacro >
        ' 0 and barG > 0 depend on this reset. Continuity, joint type and layout start at COIFFE,
        ' enc and POUPOT and may be changed below.
        gacro = 0 : gtrad = 0 : gtrag = 0
        bacro = 0 : btrad = 0 : btrag = 0
        nacro = 0
        Pcontinu = e_ColumnContinuity.COIFFE
        ATT_typ = e_JType.enc
        typ_enc1 = e_typ_enc1.POUPOT
        With PtqAtt(nuatt)
            ATT_nugrp = .nugrp
            ATT_nbbar = 1 ''cette attache a une seule barre 
            noeud = .nunoe
            Noe = noeud
            ' lstbar(1) is taken as the column and lstbar(2) as the crossing beam; ires is the end
            ' number of the column at this node.
            bpoto = .lstbar(1) ' barre poteau
            gpoto = ngr(bpoto)
            poto_numat = bar(bpoto).numat
            ires = Noe2ExtBar(bpoto, noeud)

            ' Looks for another bar that starts at this node while the column ends here at its end
            ' 1. Only the first such bar is used. With the same group and the same geometry the
            ' column is CONTINU; with the same group but a different geometry it stays COIFFE. A
            ' group of gpoto + 600 with a positive NB_métré becomes the haunch, e.g. gpoto 111 and
            ' bar group 711. Its far node is kept in nacro.
            For i = 1 To Nb ''recherche d'une autre poutre alignée avec le noeud courant

                If i <> bpoto And ires = 1 And jzz(i, 1) = noeud Then

                    If ngr(i) = gpoto Then         '' poutre identique a la barre poteau

                        If bar(bpoto).igeo <> bar(i).igeo Then Exit For ''si la geometrie de la poutre principale est differente de celle de la poutre secondaire
                        Pcontinu = e_ColumnContinuity.CONTINU
                        Exit For
                    Else
                        If gpoto \ 100 = 1 And ngr(i) = gpoto + 600 Then ''poutre Differente

                            If bar(i).NB_métré <= 0 Then Exit For

                            bacro = i
                            gacro = ngr(i)
                            nacro = jzz(i, 2)
                            Pcontinu = e_ColumnContinuity.ACR
                            Exit For
                        End If
                    End If
                End If
            Next i

            btrav = .lstbar(2) 'barre traversante 
        End With

        itrav = ngr(btrav)

        ' Some group pairs switch the layout to POTPOU. The test uses the hundreds digit of each
        ' group: a 5xx column with a 6xx crossing bar, or a 2xx or 3xx column with a 1xx or 6xx
        ' crossing bar. For example, gpoto 205 with itrav 103 gives 2 and 1, so POTPOU.
        Select Case gpoto \ 100
            Case 5 '' recherche si Poutre Poteau Poutre
                Select Case itrav \ 100
                    Case 6
                        typ_enc1 = e_typ_enc1.POTPOU
                End Select
            Case 2, 3 ''recherche si Poutre Poteau Poutre
                Select Case itrav \ 100
                    Case 1
                        typ_enc1 = e_typ_enc1.POTPOU
                    Case 6
                        typ_enc1 = e_typ_enc1.POTPOU
                End Select
        End Select

        Dim uncode As Short
        typcol = 0
        uncode = nugrp_nunef(itrav)
        ' Radian_2bar returns the angle in radians and sets ang45 through its ByRef argument. The
        ' Select below reads -1 as the crossing beam on the right, 1 as on the left, and 0 as a
        ' rejected joint.
        Dim radian As Single = Radian_2bar(bpoto, btrav, ang45)

        Select Case ang45
            Case -1 ''Arctg(1)  la poutre traversante est a droite 
                btrad = btrav
                gtrad = itrav
                td_numat = bar(btrav).numat
                dyd = dycm(btrav) * 1000 ''diametre de la PoutreGrille
                ExtBar_AutrExtrem2 = Noe_AutreExtrem(btrav, noeud, 0)
                ExtBar2 = Noe2ExtBar(btrav, noeud)

                ' RechBarTra fills barD and barD2 from the crossing bar and its two ends; their
                ' geometry indices are matched in the GEO scan.
                Call RechBarTra(btrav, barD, barD2, ExtBar_AutrExtrem2, ExtBar2)

                ' When the release value of the third component at this end of barD is odd,
                ' message -629 is shown and nothing more is extracted.
                If Rel(bar(barD).irel, ExtBar2, 3) Mod 2 = 1 Then
                    Call affmsg(-629, CStr(btrav), "", "", -628)
                    Exit Sub
                End If

                ' Right angle in degrees is the bar angle minus 90, e.g. 90 degrees gives angD =
                ' 0; POTPOU flips its sign.
                angD = r2d(radian) - 90

                If typ_enc1 = e_typ_enc1.POTPOU Then angD = -angD
                ang = angD
                assUTI = "D" & noeud
                retourUTI = 2
            Case 1   ''Atan(45)     poutre  traversante a gauche 
                btrag = btrav
                gtrag = itrav
                tg_numat = bar(btrav).numat
                dyG = dycm(btrav) * 1000 ''diametre de la PoutreGrille
                ExtBar_AutrExtrem1 = Noe_AutreExtrem(btrav, noeud, 0)
                ExtBar1 = Noe2ExtBar(btrav, noeud)

                Call RechBarTra(btrav, barG, barG2, ExtBar_AutrExtrem1, ExtBar1)

                If Rel(bar(barG).irel, ExtBar1, 3) Mod 2 = 1 Then
                    Call affmsg(-629, CStr(btrav), "", "", -628)
                    Exit Sub
                End If
                retourUTI = 1
                assUTI = "G" & noeud
                ' Left angle is the bar angle plus 90, brought back into (-180, 180]: 135 degrees
                ' gives 225, then -135.
                angg = r2d(radian) + 90
                If angg > 180 Then angg = angg - 360
                ang = angg
                ' In POTPOU every left-side value is moved into the right-side fields and the left
                ' ones are cleared. The GEO scan, force reading and DON_ATT reading then see a
                ' right-side joint.
                If typ_enc1 = e_typ_enc1.POTPOU Then
                    ' mise à jour des angles car on inverse D et G
                    angD = -angg
                    btrad = btrag : gtrad = gtrag
                    dyd = dyG
                    barD = barG
                    td_numat = tg_numat
                    assUTI = "D" & noeud
                    ExtBar2 = ExtBar1
                    ExtBar_AutrExtrem2 = ExtBar_AutrExtrem1
                    retourUTI = 2
                    btrag = 0 : gtrag = 0
                    barG = 0
                    barD2 = barG2
                    barG2 = 0
                End If
            Case 0
                ' Angle code 0 means no usable side, so message -630 names both bars and
                ' extraction stops.
                Call affmsg(-630, CStr(bpoto), CStr(btrav), "", -628)
                Exit Sub
        End Select

        Etude += " noeud:" & Noe



        Dim cpteur As Short
        tpoteim = New METAL.Tprof
        profGeom = New METAL.Tprof

        ''la detection des sections depend de la posset des barres traversante gauche et droite et de la barre de poteau
        ''initialisation du nombre de barres cherchées

        cpteur = 0

        ' nbRech counts the geometry matches expected in the GEO scan. It starts at 3, adds 1 for
        ' a haunch and adds 2 when both sides exist. With only a right beam and no haunch it is 3
        ' (column, barD, barD2).
        nbRech = 2
        nbRech = nbRech + 1
        If bacro > 0 Then nbRech = nbRech + 1
        If barG > 0 And barD > 0 Then nbRech = nbRech + 2

        ' Finds the GEO block and returns its line count in nlin. Each UTILectLig(27) then loads
        ' one line into xac, xai, xad and vgeo, and the line number is compared with each bar's
        ' igeo.
        Call UTIRechbloc(ficlia, "GEO", 0, ComptSortieSSP, nlin, ncola, ncoln) ''Recherche du tronçon geo"

        cpteur = 0

        '' initialisation des profils
        proft = New METAL.Tprof
        prft2 = New METAL.Tprof


        ' One line can match several bars, and each match adds to cpteur. The loop stops as soon
        ' as cpteur equals nbRech, otherwise it reads all nlin lines.
        For lgne = 1 To nlin

            Call UTILectLig(27)

            If lgne = bar(bacro).igeo Then
                ''la Profil en acier ameincissement est caracterise par le groupe de la poutre principale et le groupr caracterisant l'ameincissement bornee de 711 a 799
                LectProfUTI(agam, aref, acro, 0)
                cpteur = cpteur + 1
            End If

            If lgne = bar(bpoto).igeo Then '   lecture de la barre poteau
                ''la barre poteau peut etre un profil ou un pseudo profil
                Select Case bar(bpoto).jcod

                    ' A built-up section is turned into an equivalent I: h = tpoteim.h + 2 *
                    ' profGeom.tw and b = profGeom.h. For example, tpoteim.h 300 and profGeom.tw
                    ' 12 give poto.h 324.
                    Case METAL.e_cmbprf.formI_PRS  ''PRS SIMPLE OU DOUBLE
                        LectProfUTI(pgam, pref, tpoteim, 0)
                        PROFlab(bar(bpoto).Jprf2_Num, pgam, pref) ''recupere l'Index du profil afin de calculer les efforts sur les mécanisme
                        profcar("?", 0, bar(bpoto).Jprf2_Num, asser, profGeom, ComptSortieSSP)

                        pgam = ""
                        pref = 0
                        poto.typ = METAL.e_SectionForm.I
                        poto.h = tpoteim.h + 2 * profGeom.tw
                        poto.b = profGeom.h
                        poto.tw = tpoteim.tw
                        poto.tf = profGeom.tw 'valeur erronée prendre celle du pseudo
                        poto.r = 0

                    ' For the reinforced forms the side decides the source: the profile label for
                    ' one side and the section type for the other. Case 0 cannot occur here
                    ' because that angle code already left the Sub.
                    Case METAL.e_cmbprf.formIrenfI
                        Select Case ang45
                            Case -1
                                GoTo RechProfType
                            Case 1
                                GoTo RechProfLab
                            Case 0
                        End Select

                    Case METAL.e_cmbprf.formI2rfI
                        Select Case ang45
                            Case -1
                                GoTo RechProfLab
                            Case 1
                                GoTo RechProfType
                            Case 0
                        End Select

                    Case METAL.e_cmbprf.formIH,
                         METAL.e_cmbprf.formI2H,
                         METAL.e_cmbprf.formI2i_2H
                        GoTo RechProfLab

                    Case Else
                        GoTo RechProfType
                End Select
                ' The built-up branch and an unmatched case skip both readers and go straight to
                ' the counter.
                GoTo line307

RechProfLab:
                PROFlab(bar(bpoto).Jprf2_Num, pgam, pref) ''recupere l'Index du profil afin de calculer les efforts sur les mécanisme
                profcar("?", 0, bar(bpoto).Jprf2_Num, pect, poto, ComptSortieSSP)
                GoTo line307

RechProfType:
                Select Case bar(bpoto).cod
                    Case 1002
                        LectProfUTI(pgam, pref, poto, 0)
                    Case 2002
                        pgam = ""
                        pref = 0
                        icol = 5
                        coef = 1000
                        poto.h = vgeo(lgne, icol) * coef
                        poto.tw = vgeo(lgne, icol + 1) * coef
                        poto.b = vgeo(lgne, icol + 2) * coef
                        poto.tf = vgeo(lgne, icol + 3) * coef
                        poto.typ = METAL.e_SectionForm.I
                End Select
line307:

                cpteur = cpteur + 1
            End If

            ' When barD or barG is 0, these tests use bar(0).igeo.
            If lgne = bar(barD).igeo Then '
                LectProfUTI(tdgam, tdref, trad, 0)
                cpteur = cpteur + 1
            End If

            If lgne = bar(barG).igeo Then '
                LectProfUTI(tggam, tgref, trag, 0)
                cpteur = cpteur + 1
            End If

            ' End ExtBar2 chooses which pair of xad entries gives the top and bottom heights. For
            ' example, ExtBar2 = 1 reads xad(6) into asup and xad(2) into ainf.
            If lgne = bar(barD2).igeo Then '
                troug = True
                LectProfUTI("", 0, proft, ExtBar2)
                asup = xad(2 + ExtBar2 * 4) * 1000 '
                ainf = xad(6 - ExtBar2 * 4) * 1000 '
                cpteur = cpteur + 1
            End If

            ' Same reading for the left side, with tdroi as its flag and csupE and cinfE as its
            ' heights.
            If lgne = bar(barG2).igeo Then '
                tdroi = True
                LectProfUTI("", 0, prft2, ExtBar1)
                csupE = xad(2 + ExtBar1 * 4) * 1000 '
                cinfE = xad(6 - ExtBar1 * 4) * 1000 '
                cpteur = cpteur + 1
            End If

            If cpteur = nbRech Then
                Exit For
            End If

        Next lgne


        If troug = True Then
            If trad.b <> proft.b Or trad.tf <> proft.tf Or trad.tw <> proft.tw Then
                trad.h = asup
                trad.b = proft.b
                trad.tf = proft.tf
                trad.tw = proft.tw
                trad.typ = METAL.e_SectionForm.I
                trad.indice = ""
                Rend.sec.h = 0
            Else
                Rend.sec.h = (asup - ainf)
            End If
            ' A right-side second bar makes a POTPOU joint POUPOT and CONTINU again, and flipping
            ' angD's sign undoes the earlier flip.
            If typ_enc1 = e_typ_enc1.POTPOU Then
                typ_enc1 = e_typ_enc1.POUPOT
                Pcontinu = e_ColumnContinuity.CONTINU
                angD = -angD '' mise a jour des angles
            End If
        End If

        If tdroi = True Then
            If trag.b <> prft2.b Or trag.tf <> prft2.tf Or trag.tw <> prft2.tw Then
                trag.h = csupE
                trag.b = prft2.b
                trag.tf = prft2.tf
                trag.tw = prft2.tw
                trag.typ = METAL.e_SectionForm.I
                trag.indice = ""
                Reng.sec.h = 0
            Else
                Reng.sec.h = (csupE - cinfE)
            End If
        End If


        ' nacro is above zero only when the node loop found a haunch.
        If nacro > 0 Then
            yacro = yzz(nacro) ''abscisse amincissement
        End If

        ' The node coordinates stored here are the origin for the beam lengths below.
        With ATT_info(1)
            .noe_Z = Zportiq
            If Noe > 0 Then
                .noe_X = xzz(Noe)
                .noe_Y = yzz(Noe)
            End If
        End With

        If ExtBar_AutrExtrem2 > 0 Then
            dx = xzz(ExtBar_AutrExtrem2) : dy = yzz(ExtBar_AutrExtrem2)
        End If

        If ExtBar_AutrExtrem1 > 0 Then
            gx = xzz(ExtBar_AutrExtrem1) : gy = yzz(ExtBar_AutrExtrem1)
        End If

        ' Lengths are the plane distance to the far node times 1000, rounded: delx 3 and dely 4
        ' give 5, then 5000. CShort throws OverflowException for a distance above 32.767.
        With ATT_info(1)
            If ExtBar_AutrExtrem2 > 0 Then
                delx = dx - .noe_X
                dely = dy - .noe_Y
                distance2 = Math.Sqrt(delx ^ 2 + dely ^ 2)
                Rend.lng = CShort(Math.Round(distance2 * 1000))
            End If

            If ExtBar_AutrExtrem1 > 0 Then
                delx = gx - .noe_X
                dely = gy - .noe_Y
                distance2 = Math.Sqrt(delx ^ 2 + dely ^ 2)
                Reng.lng = CShort(Math.Round(distance2 * 1000))
            End If
        End With

        ' Channel 27 is the one UTILectLig reads, and it is closed before the next block search.
        FileClose(27)

        ' Forces are read only when bit 4 of rslt is set, and only for the sides that have a bar.
        If (rslt And 4) > 0 Then
            If btrad > 0 Then
                LectEff(ficlia, btrad, ExtBar2, effd)
            End If

            If btrag > 0 Then
                LectEff(ficlia, btrag, ExtBar1, effg)
            End If
        End If

        ' Default stiffener thickness is 10 when the flange is thicker than 10, else 8; POT_RAID
        ' lines may overwrite it.
        If trag.h > 0 Then
            If trag.tf > 10 Then T = 10 Else T = 8
            plg.rdsup.ep = T
            plg.rdinf.ep = T
        End If

        If trad.h > 0 Then
            If trad.tf > 10 Then T = 10 Else T = 8
            Pld.rdsup.ep = T
            Pld.rdinf.ep = T
        End If

        ''lire la limon et la platine

        sys(24) = 3 ''UTI limon ou cornieres

        ' cpteur is reused here as the result of the DON_ATT search for this joint.
        Call UTIRechbloc(ficlia, "DON_ATT", nuatt, cpteur, nlin, ncola, ncoln)

        If cpteur <> 0 Then


            ' An existing right beam always selects the right side; this covers POTPOU, whose left
            ' data were moved to the right. Otherwise ang45 decides, and plx receives the side
            ' just read.
            Select Case IIf(btrad > 0, -1, ang45)

                Case -1 ''POU_D$

                    Extrait_Att08_EncPOUPOT_LirePOU(Pld, Rend)
                    plx = Pld

                Case 1

                    Extrait_Att08_EncPOUPOT_LirePOU(plg, Reng)
                    plx = plg
                Case Else
            End Select

        End If


        ' Column-web stiffeners come from a block named after the node. Each line's keyword in
        ' xac(1) is compared in upper case.
        Call UTIRechbloc(ficlia, "POT_RAID." & Noe, 0, cpteur, nlin, ncola, ncoln)
        ''lire la raidisseur auame de poteau

        ENC_RaidAme_Type = 0     '' Lecture de raidisseurs

        If cpteur <> 0 Then


            For lgne = 1 To nlin

                Call UTILectLig(27)

                rltf = UCase(xac(1))
                Select Case rltf

                    Case "RAI_POT_OBLIQ"
                        ENC_RaidAme_Type = 1
                        EpRaidAme = xai(1)
                        DgRaidAme = xai(2)
                    Case "RAI_POT_PLAQ"
                        ENC_RaidAme_Type = 2
                        EpRaidAme = xai(1)
                        ENC_PlaqAmePot_Nbre = xai(2)
                        ENC_PlaqAmePot_Larg = xad(3)

                    Case "RAI_POT_PLAQ_2"
                        ENC_PlaqAmePot_PenteSup = xad(3)
                        ENC_PlaqAmePot_Nbouchon = xai(4)

                    ' Only "G" in xac(2) goes to the left side; any other value goes to the right.
                    Case "RAI_POT_TRA_SUP"
                        If xac(2) = "G" Then
                            plg.rdsup.ep = xai(1)
                            plg.rdsup.Ty = xai(2)
                            plg.rdsup.ew = xad(3)
                        Else ''XCAD="D"
                            Pld.rdsup.ep = xai(1)
                            Pld.rdsup.Ty = xai(2)
                            Pld.rdsup.ew = xad(3)
                        End If
                    Case "RAI_POT_TRA_INF"
                        If xac(2) = "G" Then
                            plg.rdinf.ep = xai(1)
                            plg.rdinf.Ty = xai(2)
                            plg.rdinf.ew = xad(3)
                        Else
                            Pld.rdinf.ep = xai(1)
                            Pld.rdinf.Ty = xai(2)
                            Pld.rdinf.ew = xad(3)
                        End If
                End Select

            Next


            ' A zero web-stiffener thickness cancels any type set by the keywords.
            If EpRaidAme = 0 Then ENC_RaidAme_Type = 0
        End If

        ''preparation du fichier

        Dim Gam2 As String = ""
        ' With nbAtt reset, Aj_ATT_info_gosub writes this joint into ATT_info(1), before any
        ' siblings.
        num_p1 = nuatt
        nbAtt = 0

        FileClose(27)
        Call Aj_ATT_info_gosub(num_p1, Effz1)

        ' NbPosD and NbPosG count the sibling joints stored on each side.
        NbPosD = 0 : NbPosG = 0

        Dim cnoeatt As Short

        ''APPEL DE LA SOUR AJATT UNIQUEMENT SI ON TROUVE UNE AUTRE ATTACHE EN CORNIERE ENCASTRE SUR POUPOT
        ''ON MET A JOUR DANS LISTE DE CONTROLE QUI SERA TESTE PAR LE SOUS PROGRAMME BL_STD13 DEDIE

        If ATT_nugrp > 0 Then
            ' Only joints of type Enc_PouPot in the same non-zero group are taken, and the current
            ' joint is skipped.
            For num_p1 = 1 To NbPtqAtt

                If num_p1 <> nuatt Then

                    With PtqAtt(num_p1)

                        If .JType = e_JType.Enc_PouPot And .nugrp = ATT_nugrp Then
                            ''attache de connection poutre semelle sœur 
                            b = .lstbar(1)
                            c = .lstbar(2)  ''la poutre continue 
                            cnoeatt = .nunoe

                            ' The sibling's own angle only sets its name "D" or "G" plus its node.
                            ' With code 0, Gam2 keeps its previous value, which is empty for the
                            ' first sibling.
                            Radian_2bar(b, c, angAtt) ''recuperation angle 45
                            Select Case angAtt
                                Case -1
                                    Gam2 = "D" & cnoeatt
                                Case 1
                                    Gam2 = "G" & cnoeatt

                            End Select

                            ' The storage side follows the current joint (POTPOU or ang45), not
                            ' the sibling's angle.
                            Select Case IIf(typ_enc1 = e_typ_enc1.POTPOU, -1, ang45)

                                Case -1 ''a droite
                                    NbPosD = NbPosD + 1
                                    With autreposd(NbPosD)
                                        .nom = Gam2
                                        .btrav = c
                                        .extrm = Noe2ExtBar(c, cnoeatt)
                                        .nunoe = cnoeatt
                                        ' Effz2 is cleared for cases 1 to 80 before each read, so
                                        ' forces from an earlier sibling cannot remain; only the
                                        ' first nbcas cases are copied.
                                        For i = 1 To 80
                                            For e0 = 1 To 3
                                                Effz2(i, e0) = 0
                                            Next e0
                                        Next i
                                        LectEff(ficlia, c, .extrm, Effz2)
                                        For icas = 1 To nbcas
                                            For e0 = 1 To 3
                                                .eff(icas, e0) = Effz2(icas, e0)
                                            Next e0
                                        Next icas
                                    End With
                                Case 1
                                    NbPosG = NbPosG + 1
                                    With autreposg(NbPosG)
                                        .nom = Gam2
                                        .btrav = c
                                        .extrm = Noe2ExtBar(c, cnoeatt)
                                        .nunoe = cnoeatt
                                        For i = 1 To 80
                                            For e0 = 1 To 3
                                                Effz2(i, e0) = 0
                                            Next e0
                                        Next i
                                        LectEff(ficlia, c, .extrm, Effz2)
                                        For icas = 1 To nbcas
                                            For e0 = 1 To 3
                                                .eff(icas, e0) = Effz2(icas, e0)
                                            Next e0
                                        Next icas
                                    End With
                            End Select
                            ' Each sibling is also added to ATT_info after the current joint.
                            Aj_ATT_info_gosub(num_p1, Effz1)
                        End If
                    End With
                End If
            Next num_p1
        End If
        FileClose(27)


    End Sub

    ''' <summary>
    ''' Adds one record to ATT_info at nbAtt + 1. It stores the joint number, its auto value, its
    ''' node and both bars with group and end index. When bit 4 of rslt is set it reads the crossing
    ''' bar's forces through effUTI and keeps the first nbcas cases as Single; otherwise it clears
    ''' all 80 cases.
    ''' </summary>
    Private Sub Aj_ATT_info_gosub(ByRef iATT As Short, ByRef effUTI As Double(,))

        nbAtt = nbAtt + 1
        Dim ia As Short, ib As Short, e0 As Short, noeud As Short, icas As Short

        ia = 1

        With ATT_info(nbAtt)
            .att_num = iATT
            .auto = PtqAtt(iATT).auto

            ' NOE_2_info must run before the bar loop, which reads the node number from .noe_num.
            NOE_2_info(nbAtt, PtqAtt(iATT).nunoe)

            For ib = 1 To 2
                e0 = PtqAtt(iATT).lstbar(ib)
                noeud = .noe_num
                With .bar(ib)
                    .num = e0
                    .GRP = ngr(e0)
                    .ext = Noe2ExtBar(e0, noeud)
                End With
            Next ib

            ' effUTI is the caller's buffer and is not cleared here. Cases after nbcas keep
            ' whatever the earlier reads left, but they are not copied.
            If (rslt And 4) > 0 Then
                With .bar(2)
                    LectEff(ficlia, .num, .ext, effUTI)
                End With
                For icas = 1 To nbcas
                    For e0 = 1 To 3
                        .eff(ia, icas, e0) = CSng(effUTI(icas, e0))
                    Next
                Next
            Else
                For icas = 1 To 80
                    For e0 = 1 To 3
                        .eff(ia, icas, e0) = 0
                    Next
                Next icas
            End If

        End With

    End Sub

End Class
