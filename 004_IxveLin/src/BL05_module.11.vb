' Evaluates failure checks for a truss chord and its diagonals, then reports them. Each check
' writes its worst load case per mode (0 to 16) into res5.ResRuineMemb for the chord and
' res5.ResRuineBarre for each bar: a flag, a value, a limit, a ratio and a case number.
' IniResRuine sets a record's ratio to -1 and its case to -1. While the ratio stays -1, readers
' derive it as |ValRuine| / ValMaxRuine. BL05_CalTxMax scans these records for the governing
' ratio, mode, element and case, and sets the fields that BL5_EdRes_Recap prints.
' PrintDetailsRuine lists every flagged mode and element.
Imports VB = Microsoft.VisualBasic
Imports System.io
Partial Module BL05_module

    ''' <summary>
    ''' For rectangular plates, prints the plate and bolt detail first: always for post attachments,
    ''' but only for the PlatRect plate type on ridge attachments. Then, for each mode, it prints a
    ''' bold heading and one line per flagged element.
    ''' </summary>
    Private Sub PrintDetailsRuine(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)
        Dim alemenPrint As Boolean      'calemen: indique qu'on a écrit qqch dans cet élément
        Dim Ncas As Short
        Dim NbEltDiag As Short    '  nombre de diagonales
        Dim NuCmb As t_NewNuCmb
        Dim NbEltexamen As Short
        Dim iElt As Short, iruine As Short      '  boucles sur éléments et modes
        Dim ind As String
        Dim txj As Single, vaj As Single, vmaj As Single
        Dim msg As String

        NbEltDiag = don5.nbre_diag
        ' This catalog text is the template for the article number, and its length also sets the
        ' blank padding in plain-text output.
        ind = COMMUN.imag(353, False, False)
        Select Case don5.TypAtt
            Case e5_typatt.e5_att_plat_poteau
                BL05_calcul_PlatRect_Bou(rtf, True)
            Case e5_typatt.e5_att_plat_faitage
                Select Case don5.TypPla
                    Case e5_typpla.PlatRect
                        BL05_calcul_PlatRect_Bou(rtf, True)
                End Select
        End Select

        ' With BL5_OptCal_NoVerifElément set, mode 0 is skipped; BL05_CalTxMax starts from the
        ' same mode, so the printout and the maximum search cover the same modes.
        NbEltexamen = IIf(BL5_OptCal_NoVerifElément, 1S, 0S)
        For iruine = NbEltexamen To 16    '  boucle iRuine
            alemenPrint = (res5.ResRuineMemb.fRuine(iruine) <> t_fRuine.fr_nul)
            ' The heading is printed when the chord or any diagonal is flagged in this mode.
            For iElt = 1 To NbEltDiag
                If res5.ResRuineBarre(iElt).fRuine(iruine) <> t_fRuine.fr_nul Then
                    alemenPrint = True
                End If
            Next iElt
            If alemenPrint Then
                rtfSTL(rtf, 1S)
                msg = ""
                ' An article number of 0 or less gives no prefix in RTF, and spaces as wide as the
                ' template in plain text, so mode titles stay aligned.
                If res5.NuArticle(iruine) > 0 Then
                    msg = COMMUN.usinS(ind, CStr(res5.NuArticle(iruine)), "", "", "", "")
                ElseIf Not uRTF Then
                    msg = Space(Len(ind))
                End If
                ' Mode 0 prints only its title, with no "Mode n" prefix.
                If iruine > 0 Then
                    msg = msg & "Mode " & CStr(iruine)
                End If
                msg = msg & " " & COMMUN.imag(nuTitreModeRuine(CType(iruine, e_mode_ruine)), False, False)
                If uRTF Then rtf.SetBold(True)
                rtfPRINT(rtf, VB.Trim(msg), True, False, False)
                If uRTF Then rtf.SetBold(False)

                txj = res5.ResRuineMemb.txRuine(iruine)
                vaj = res5.ResRuineMemb.ValRuine(iruine)
                vmaj = res5.ResRuineMemb.ValMaxRuine(iruine)
                ' A ratio still at -1 is derived from the value and its limit, e.g. ValRuine =
                ' -150 and ValMaxRuine = 200 give 0.75. If the limit is 0 or less, txj stays -1,
                ' which is non-zero, so the line is still printed.
                If txj = -1 And vmaj > 0 Then txj = Math.Abs(vaj) / vmaj


                ' The chord line needs both a flag and a non-zero ratio, so a flagged mode with a
                ' ratio of exactly 0 prints its heading but no chord line.
                If res5.ResRuineMemb.fRuine(iruine) <> t_fruine.fr_nul And txj <> 0 Then
                    rtfPRINT(rtf, COMMUN.imag(365, False, False) & " ", False, False, False)
                    Ncas = res5.ResRuineMemb.CasRuine(iruine)
                    ' A case number of -1 is the value IniResRuine leaves, and then no combination
                    ' label is printed.
                    If Ncas > -1 Then
                        NuCmb = CodeCas(Ncas)
                        PrnNuCmb(rtf, NuCmb)
                    End If
                    PrintValRuine(res5.ResRuineMemb, iruine, rtf)
                End If

                For iElt = 1 To NbEltDiag
                    txj = res5.ResRuineBarre(iElt).txRuine(iruine)
                    vaj = res5.ResRuineBarre(iElt).ValRuine(iruine)
                    vmaj = res5.ResRuineBarre(iElt).ValMaxRuine(iruine)
                    If txj = -1 And vmaj > 0 Then txj = Math.Abs(vaj) / vmaj

                    If res5.ResRuineBarre(iElt).fRuine(iruine) <> t_fruine.fr_nul And txj <> 0 Then
                        ' Catalog text 366 gets the diagonal index filled in as the element label.
                        rtfPRINT(rtf, COMMUN.usinV(COMMUN.imag(366, False, False), CSng(iElt), 0, 0, 0, 0) & " ", False, False, False)
                        Ncas = res5.ResRuineBarre(iElt).CasRuine(iruine)
                        If Ncas > -1 Then
                            NuCmb = CodeCas(Ncas)
                            PrnNuCmb(rtf, NuCmb)
                        End If
                        PrintValRuine(res5.ResRuineBarre(iElt), iruine, rtf)
                    End If
                Next iElt
            End If
        Next iruine
    End Sub

    ''' <summary>
    ''' Prints the overall ratio, adding " !!!!!" when it is above 1. Then it prints a status from
    ''' CodeVerif, the unstable envelopes, and the governing mode, element and case left by
    ''' BL05_CalTxMax.
    ''' </summary>
    Private Sub BL5_EdRes_Recap(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)
        '=   Etat de l'élément, taux de travail, cas ayant donné Taux = 1
        Dim enTete As Boolean
        Dim ele_ncar As String
        Dim NbEltDiag As Short '  nombre de diagonales de l'eltDim
        Dim indice, ind As Short
        Dim ibar As Short
        Dim NuCmb As t_NewNuCmb

        NbEltDiag = don5.nbre_diag
        '==   Titre général
        rtfPtitre(rtf, "Récapitulatif calcul  -  taux de travail " & Format_TX(res5.TauxDeTravail, False),
                  IIf(res5.TauxDeTravail > 1, " !!!!!", ""), False, False, False, False, False, False)

        rtfSTL(rtf, 1S)
        ' Bold only when CodeVerif is non-zero. Codes -1 and -2 print their catalog message and
        ' return. Any other non-zero code, such as -3 from BL05_CalTxMax, prints the generic line
        ' and carries on.
        If uRTF Then rtf.SetBold(res5.CodeVerif <> 0)

        Select Case res5.CodeVerif
            Case 0  '-- pas d'anomalie
            Case -1   '--Elt non vérifié 
                rtfPimag(rtf, 376, True, 0, 0, 0)
                If uRTF Then rtf.SetBold(False)
                Exit Sub
            Case -2   '--longueur flambement de barre non définie 
                rtfPimag(rtf, 377, True, 0, 0, 0)
                If uRTF Then rtf.SetBold(False)
                Exit Sub
            Case Else
                rtfPRINT(rtf, "  type de retour inconnu ???", True, False, False)
        End Select
        If uRTF Then rtf.SetBold(False)
        If res5.CodeVerif <> 0 Then rtfSTL(rtf, 1S)

        ' Only rectangular plates on post or ridge attachments list the envelope indices whose
        ' state is instable. The header line is printed once, before the first such index.
        If don5.TypAtt = e5_typatt.e5_att_plat_poteau Or don5.TypAtt = e5_typatt.e5_att_plat_faitage Then
            If don5.TypPla = e5_typpla.PlatRect Then
                For indice = 1 To R5_NbMax
                    If R5max(indice).Etat = e_etat_section.instable Then
                        If Not enTete Then
                            rtfSTL(rtf, 1S)
                            rtfPRINT(rtf, "Impossible d'équilibrer les torseurs-enveloppe:", False, False, False)
                            enTete = True
                        End If
                        rtfPRINT(rtf, CStr(indice) & " ", False, False, False)
                    End If
                Next indice
                If enTete Then
                    rtfPRINT(rtf, "", True, False, False)
                    rtfSTL(rtf, 1S)
                End If
            End If
        End If

        '  impression nom de barre + cas ayant donné Taux=1
        COMMUN.v(1) = res5.ModeRuineMaxi
        ' The mode title comes from nuTitreModeRuine, and COMMUN.v(1) holds the mode number for
        ' the catalog text.
        rtfPRINT(rtf, COMMUN.usin(COMMUN.imag(370, False, False)) & COMMUN.imag(nuTitreModeRuine(res5.ModeRuineMaxi), False, False) & " (", False, False, False)


        '  'NOMBARRE' : Boulon, Chape, Gousset, noeud, Platine, soudure
        If (res5.NuEltRuineMaxi >= -19 And res5.NuEltRuineMaxi <= -10) Or (res5.NuEltRuineMaxi >= -29 And res5.NuEltRuineMaxi <= -20) Then
            ' Codes -10 to -29 pack the diagonal index in the tens digit and the component in the
            ' units digit. For -17: ibar = 17 \ 10 = 1, and the component is (17 Mod 10) * -1 =
            ' -7, so the output is "soudure diagonale 1,". Units digits other than 8, 7, 4 and 5
            ' print only the diagonal. Code -1 and codes below -29 print no element name.
            ibar = CShort(Math.Abs(res5.NuEltRuineMaxi) \ 10)       'indice barre
            Select Case CShort((Math.Abs(res5.NuEltRuineMaxi) Mod 10) * Math.Sign(res5.NuEltRuineMaxi))
                Case -8
                    rtfPRINT(rtf, "chape ", False, False, False)
                Case -7
                    rtfPRINT(rtf, "soudure ", False, False, False)
                Case -4
                    rtfPRINT(rtf, "gousset ", False, False, False)
                Case -5
                    rtfPRINT(rtf, "#-613# ", False, False, False)
            End Select
            rtfPRINT(rtf, "diagonale " & CStr(ibar) & ",", False, False, False)
        ElseIf res5.NuEltRuineMaxi = -4 Then
            rtfPRINT(rtf, "gousset,", False, False, False)
        ElseIf res5.NuEltRuineMaxi = -3 Then
            rtfPRINT(rtf, "#-613#,", False, False, False)
        ElseIf res5.NuEltRuineMaxi = -2 Then
            rtfPRINT(rtf, "platine,", False, False, False)
        ElseIf res5.NuEltRuineMaxi = 0 Then
            rtfPRINT(rtf, "membrure,", False, False, False)
        ElseIf res5.NuEltRuineMaxi > 0 Then
            rtfPRINT(rtf, "barre " & CStr(res5.NuEltRuineMaxi) & ",", False, False, False)
        End If
        ' Only case numbers above 0 are resolved, so the -1 default and the -2 start value of
        ' BL05_CalTxMax print nothing. A Base below -1000 is combination -Base-1000 (e.g. -1003
        ' gives cmb 3), another negative Base is simple case -Base, and a positive Base prints its
        ' first detail text.
        If res5.NuCasRuineMaxi > 0 Then
            NuCmb = CodeCas(res5.NuCasRuineMaxi)
            Select Case NuCmb.Base
                Case Is < -1000S
                    ind = (-NuCmb.Base) - 1000S
                    ele_ncar = CBU_Module.ncmb(ind)
                    rtfPRINT(rtf, " cmb " & CStr(ind) & IIf(ele_ncar > "", "(" & ele_ncar & ")", ""), False, False, False)
                Case Is < 0
                    ind = -NuCmb.Base
                    ele_ncar = COMMUN.ncas(ind)
                    rtfPRINT(rtf, " cas " & CStr(ind) & IIf(ele_ncar > "", "(" & ele_ncar & ")", ""), False, False, False)
                Case Is > 0
                    ele_ncar = NuCmb.Detail(0)
                    rtfPRINT(rtf, " " & ele_ncar, False, False, False)
            End Select
        End If
        rtfPRINT(rtf, ")", True, False, False)
    End Sub
    ''' <summary>
    ''' Maps a mode to the catalog number of its title. Modes not listed fall through and return 0,
    ''' the default for Short.
    ''' </summary>
    Function nuTitreModeRuine(ByVal nuruine As e_mode_ruine) As Short
        Select Case nuruine
            Case e_mode_ruine.sections : nuTitreModeRuine = 354S
            Case e_mode_ruine.plastif_paroisup_membrure : nuTitreModeRuine = 355S
            Case e_mode_ruine.cisailt_membrure : nuTitreModeRuine = 356S
            Case e_mode_ruine.plastif_paroilateral_membrure : nuTitreModeRuine = 357S
            Case e_mode_ruine.poincnt_membrure : nuTitreModeRuine = 358S
            Case e_mode_ruine.plastif_barrestendues : nuTitreModeRuine = 359S
            Case e_mode_ruine.voilemt_paroilateral_membrure : nuTitreModeRuine = 360S
            Case e_mode_ruine.voilemt_barrescomprimees : nuTitreModeRuine = 361S
            Case e_mode_ruine.instabl_ame_membrure : nuTitreModeRuine = 362S
            Case e_mode_ruine.plastif_ame_membrure : nuTitreModeRuine = 363S
            Case e_mode_ruine.fissura_barres : nuTitreModeRuine = 364S
            Case e_mode_ruine.platine : nuTitreModeRuine = 396S
            Case e_mode_ruine.boulons : nuTitreModeRuine = 397S
            Case e_mode_ruine.gousset : nuTitreModeRuine = 473S
            Case e_mode_ruine.soudure : nuTitreModeRuine = 474S
        End Select


    End Function
    Function HauteurProfil(ByRef sec As METAL.t_section, Optional ByRef tourne As Boolean = False) As Single
        Select Case sec.pro.typ
            Case METAL.e_SectionForm.I, METAL.e_SectionForm.O
                Return sec.pro.h
            Case METAL.e_SectionForm.K
                Return IIf(tourne, sec.pro.b, sec.pro.h)
        End Select
    End Function
    Function LargeurProfil(ByRef sec As METAL.t_section, Optional ByRef tourne As Boolean = False) As Single
        Select Case sec.pro.typ
            Case METAL.e_SectionForm.I
                Return sec.pro.b
            Case METAL.e_SectionForm.O
                Return sec.pro.h
            Case METAL.e_SectionForm.K
                Return IIf(tourne, sec.pro.h, sec.pro.b)
        End Select
    End Function

    ''' <summary>
    ''' Scans all R5_NbMax envelopes for the most negative normal force. If none is below 0, nmax
    ''' stays 0 and the index stays -1, and the strict comparison keeps the first index on ties.
    ''' </summary>
    Private Sub rechNmaxComp(ByRef pBarre As t_barre_treillis, ByRef nmax As Single, ByRef numaxMax As Short)
        Dim Nmmax As Single
        Dim ih As Short
        nmax = 0
        numaxMax = -1
        For ih = 1 To R5_NbMax
            Nmmax = pBarre.EffortNormal(ih)
            If nmax > Nmmax Then numaxMax = ih : nmax = Nmmax
        Next ih
    End Sub
    ''' <summary>
    ''' The mirror of rechNmaxComp: it finds the most positive normal force, or leaves 0 and -1 when
    ''' no force is above 0.
    ''' </summary>
    Private Sub rechNmaxTraction(ByRef pBarre As t_barre_treillis, ByRef nmax As Single, ByRef nuCasMax As Short)
        Dim Nmmax As Single
        Dim ih As Short
        nmax = 0
        nuCasMax = -1
        For ih = 1 To R5_NbMax
            Nmmax = pBarre.EffortNormal(ih)
            If nmax < Nmmax Then nuCasMax = ih : nmax = Nmmax
        Next ih
    End Sub
    ''' <summary>
    ''' Finds the largest magnitude but keeps its sign. For forces 50, -80 and 80 the result is -80
    ''' at index 2, because a tie does not replace the earlier index.
    ''' </summary>
    Private Sub rechNmaxAbs(ByRef pBarre As t_barre_treillis, ByRef nmax As Single, ByRef nuCasMax As Short)
        Dim Nmmax As Single
        Dim ih As Short
        nmax = 0
        nuCasMax = -1
        For ih = 1 To R5_NbMax
            Nmmax = pBarre.EffortNormal(ih)
            If Math.Abs(nmax) < Math.Abs(Nmmax) Then nuCasMax = ih : nmax = Nmmax
        Next ih
    End Sub

    ''' <summary>
    ''' For each case it forms N/A ± M/W for both fibres and keeps the larger magnitude. For
    ''' example, N/A = 10 and M/W = 25 give 35 and -15, and 35 is kept. The worst case across all
    ''' cases goes into chord mode 0 with limit fe0, but only when at least one case had non-zero
    ''' bending (srMax &gt; 0).
    ''' </summary>
    Sub VerifContrainteMembrure()
        Dim nbCas As Short
        Dim ia, ica As Short
        Dim su, sv, smax As Single, srMax As Single
        Dim A, W As Single
        Dim tau As Single

        A = don5.prim_section.car.A
        W = don5.prim_section.car.WelZ
        tau = 0
        ica = 0
        nbCas = R5_NbMax
        smax = 0 : srMax = 0
        For ia = 1 To nbCas
            ' Despite its name, tau holds the axial stress N/A here.
            tau = (res5.memb.EffortNormal(ia) / A)
            sv = res5.memb.moment(ia) / W
            srMax = Math2d.maxi(srMax, Math.Abs(sv))
            su = (tau + sv)
            sv = (tau - sv)
            If Math.Abs(su) < Math.Abs(sv) Then su = sv
            If Math.Abs(smax) < Math.Abs(su) Then
                ica = ia
                smax = su
            End If
        Next ia
        ' txRuine is not written here, so a reset record keeps -1 and its ratio is later derived
        ' from ValRuine / fe0.
        If srMax > 0 Then
            'ok                stockage pire cas
            res5.ResRuineMemb.CasRuine(0S) = ica
            res5.ResRuineMemb.ValRuine(0S) = smax
            res5.ResRuineMemb.fRuine(0S) = t_fRuine.fr_S
            res5.ResRuineMemb.ValMaxRuine(0S) = fe0
        End If
    End Sub
    ''' <summary>
    ''' Resets modes 0 to 16: no flag, case -1, and ratio -1, which marks "derive from value /
    ''' limit". Np, MP and l1 are also zeroed.
    ''' </summary>
    Sub IniResRuine(ByRef pRRuine As t_res_ruine)
        Dim imode As Short
        imode = 0S
        Do
            pRRuine.fRuine(imode) = t_fRuine.fr_nul
            pRRuine.CasRuine(imode) = -1
            pRRuine.txRuine(imode) = -1
            pRRuine.Np = 0
            pRRuine.MP = 0
            pRRuine.l1 = 0
            imode = imode + 1S
        Loop Until imode > 16
    End Sub
    ''' <summary>
    ''' Scans the chord and each bar in every mode. It keeps each element's highest ratio in txMAX,
    ''' and tracks the overall maximum with its mode, element (0 for the chord, iElt for a bar) and
    ''' case. Rectangular plates can then be overridden by the plate ratio (mode 11, element -2) or
    ''' the bolt stress ratio (mode 12, element -3).
    ''' </summary>
    Private Sub BL05_CalTxMax()
        ' vérif contrainte membre, recherche taux de travail maxi and nom de l'élémet, cas 
        Dim iBarreMax As Short
        Dim jCasMax As Short
        Dim iModeMax As Short
        Dim elt As Short, iElt As Short
        Dim ib As Short

        Dim txMaxAj As Single
        Dim vj, vmaj As Single, xsx As Single
        ' If nothing is flagged, the result is ratio 0, mode 0, element -1 and case -2, so the
        ' recap prints no element and no case.
        iModeMax = 0 : jCasMax = -2
        txMaxAj = 0
        iBarreMax = -1
        res5.ResRuineMemb.txMAX = 0
        For iElt = 1 To NbBarre : res5.ResRuineBarre(iElt).txMAX = 0 : Next iElt

        For elt = IIf(BL5_OptCal_NoVerifElément, 1S, 0S) To 16S

            If res5.ResRuineMemb.fRuine(elt) <> t_fRuine.fr_nul Then
                vj = res5.ResRuineMemb.txRuine(elt)
                vmaj = res5.ResRuineMemb.ValMaxRuine(elt)
                If vj = -1 And vmaj > 0 Then vj = Math.Abs(res5.ResRuineMemb.ValRuine(elt) / vmaj)
                res5.ResRuineMemb.txMAX = Math2d.maxi(res5.ResRuineMemb.txMAX, vj)
                ' The strict comparison keeps the first maximum, and within a mode the chord is
                ' checked before the bars.
                If txMaxAj < vj Then
                    txMaxAj = vj
                    iModeMax = elt
                    iBarreMax = 0S
                    jCasMax = res5.ResRuineMemb.CasRuine(elt)
                End If
            End If

            For iElt = 1 To NbBarre
                If res5.ResRuineBarre(iElt).fRuine(elt) <> t_fruine.fr_nul Then
                    vj = res5.ResRuineBarre(iElt).txRuine(elt)
                    vmaj = res5.ResRuineBarre(iElt).ValMaxRuine(elt)
                    If vj = -1 And vmaj > 0 Then vj = Math.Abs(res5.ResRuineBarre(iElt).ValRuine(elt) / vmaj)
                    res5.ResRuineBarre(iElt).txMAX = Math2d.maxi(res5.ResRuineBarre(iElt).txMAX, vj)
                    If txMaxAj < vj Then
                        txMaxAj = vj
                        iModeMax = elt
                        iBarreMax = iElt
                        jCasMax = res5.ResRuineBarre(iElt).CasRuine(elt)
                    End If
                End If
            Next iElt
        Next elt

        Select Case don5.TypPla
            Case e5_typpla.PlatRect
                If txMaxAj < don5.txtrvmax Then txMaxAj = don5.txtrvmax : iModeMax = 11S : iBarreMax = -2S
                If don5.bou_SigmaAdm > 0 Then
                    xsx = don5.Bou_Sigma / don5.bou_SigmaAdm
                    If txMaxAj < xsx Then txMaxAj = xsx : iModeMax = 12S : iBarreMax = -3S
                End If
        End Select

        ' Per-element maxima are stored as rounded percentages, e.g. 0.834 becomes 83.
        res5.ResRuineMemb.txMAX = CInt(res5.ResRuineMemb.txMAX * 100)
        For iElt = 1 To NbBarre : res5.ResRuineBarre(iElt).txMAX = CInt(res5.ResRuineBarre(iElt).txMAX * 100) : Next iElt

        res5.TauxDeTravail = txMaxAj
        res5.ModeRuineMaxi = CType(iModeMax, e_mode_ruine)
        res5.NuEltRuineMaxi = iBarreMax    'numérotation barre m,b,g,d.... 
        res5.NuCasRuineMaxi = jCasMax

        'controles résultats pour mise en page
        BL_out = False : BR_out = False
        ' Rectangular plates get CodeVerif -3 if any envelope is unstable, or if a plate or bolt
        ' limit is exceeded. BL_out is set for bolt overstress, a bolt ratio above 1, fewer than
        ' two bolts, Bou_dy above its maximum, a tight gusset distance, or too narrow a pitch. For
        ' the pitch: Bou_dy = 200 with 3 bolts gives 100, which is less than 3 * 40 = 120 when
        ' Bou_dtr = 40. GS_out is set here but does not feed CodeVerif.
        Select Case don5.TypPla
            Case e5_typpla.PlatRect
                For ib = 1 To R5_NbMax
                    If R5max(ib).Etat = e_etat_section.instable Then res5.CodeVerif = -3 : Exit For 'Elt instable
                Next ib

                BR_out = don5.Bride_Sigma > don5.Plat_SigmaAdm
                BL_out = don5.Bou_Sigma > don5.bou_SigmaAdm Or don5.Bou_txtrv > 1!
                If don5.BridR_Bou_Nb > 1 Then
                    xsx = don5.Bou_dy / (don5.BridR_Bou_Nb - 1)
                    BL_out = BL_out Or (xsx < 3S * don5.Bou_dtr)
                Else
                    BL_out = True
                End If
                If don5.bou_dy_max < don5.Bou_dy Then BL_out = True
                If don5.TypAtt = e5_typatt.e5_att_plat_poteau Then
                    If don5.prim_section.pro.b - 3S * don5.Bou_dtr < don5.Bou_dy Then BL_out = True
                End If
                GS_out = don5.gous_sigma > don5.Plat_SigmaAdm
                If don5.gous_e > 0 And don5.d_bou_gous < don5.d_bou_gous_min Then BL_out = True
        End Select

        If (BR_out Or BL_out) Then res5.CodeVerif = -3  ' Elt instable ou non vérifié

    End Sub
    ''' <summary>
    ''' The plastic modulus is taken about z for a rotated K section and about y otherwise. When
    ''' that modulus is 0, a K section has it rebuilt from its geometry, an O section keeps 0, and
    ''' any other section shows a message and keeps 0.
    ''' </summary>
    Private Sub VerifRuinePlastiq()
        Dim wOk As METAL.Tcar
        Dim su, sv, smax As Single, facBiax As Single, fac As Single
        Dim indic As Short
        Dim nuCasMax, ia As Short
        Dim A, wp As Single
        nuCasMax = 0 : smax = 0 : indic = 0S
        A = don5.prim_section.car.A
        If don5.prim_section.pro.typ = METAL.e_SectionForm.K And don5.prim_tourne Then
            wp = don5.prim_section.car.Wplz
        Else
            wp = don5.prim_section.car.Wply
        End If
        If wp = 0 Then
            Select Case don5.prim_section.pro.typ
                Case METAL.e_SectionForm.K
                    METAL.CarGeoK(wOk, don5.prim_section.pro.h, don5.prim_section.pro.tw, don5.prim_section.pro.b, don5.prim_section.pro.tf)
                    wp = IIf(don5.prim_tourne, wOk.Wplz, wOk.Wply)
                Case METAL.e_SectionForm.O
                Case Else
                    MsgBox("Module Plastique Wpl pas renseigné")
            End Select
        End If
        ' The per-case ratio is |N|/Np + |M|/MP. For example, N = 300, Np = 1000, M = 20 and MP =
        ' 100 give 0.3 + 0.2 = 0.5. This is stored in chord mode 0 with limit 1, the same slot
        ' that VerifContrainteMembrure fills.
        res5.ResRuineMemb.Np = A * fe0
        res5.ResRuineMemb.MP = wp * fe0
        For ia = 1 To R5_NbMax
            su = Math.Abs(res5.memb.EffortNormal(ia) / res5.ResRuineMemb.Np)
            sv = Math.Abs(res5.memb.moment(ia))
            ' Profile type 4 or a zero modulus drops bending entirely. The ratio is then |N|/Np,
            ' stored as the force N against the limit Np.
            If res5.memb.TypeProfil = 4 Or wp = 0 Then
                facBiax = 0
                sv = 0
            Else
                facBiax = (sv / res5.ResRuineMemb.MP)
            End If
            If sv <> 0 Then
                fac = (su + facBiax)
                ' smax starts at 0, so a case only records when its ratio is strictly positive and
                ' higher than every earlier case.
                If fac > smax Then
                    smax = fac
                    res5.ResRuineMemb.ValRuine(indic) = fac
                    res5.ResRuineMemb.txRuine(indic) = fac
                    res5.ResRuineMemb.ValMaxRuine(indic) = 1
                    res5.ResRuineMemb.CasRuine(indic) = ia
                    res5.ResRuineMemb.fRuine(indic) = t_fRuine.fr_NoUNIT
                End If
            Else
                fac = su
                If fac > smax Then
                    smax = fac
                    res5.ResRuineMemb.ValRuine(indic) = res5.memb.EffortNormal(ia)
                    res5.ResRuineMemb.CasRuine(indic) = ia
                    res5.ResRuineMemb.txRuine(indic) = fac
                    res5.ResRuineMemb.ValMaxRuine(indic) = res5.ResRuineMemb.Np
                    res5.ResRuineMemb.fRuine(indic) = t_fRuine.fr_n
                End If
            End If
        Next ia

        '   Vérif Section Tubulaire
        BL05_VerifSecTub()
    End Sub

    ''' <summary>
    ''' For each bar, Np = A * Fe, and the largest |N| over the envelopes goes into mode 0 as ratio
    ''' |N|/Np. For example, N = -120 and Np = 400 give 0.3. The flag is always set, but a bar with
    ''' no force gets ratio 0 and case -1, so PrintDetailsRuine skips its line.
    ''' </summary>
    Private Sub BL05_VerifSecTub()
        Dim ia As Short, Nmax As Single, nuCasMax As Short
        Dim sv As Single, indic As Short

        indic = 0S
        For ia = 1 To NbBarre
            res5.ResRuineBarre(ia).Np = don5.diag(ia).section.car.A * res5.barre(ia).Fe
            rechNmaxAbs(res5.barre(ia), Nmax, nuCasMax)
            sv = Math.Abs(Nmax) / res5.ResRuineBarre(ia).Np
            With res5.ResRuineBarre(ia)
                .ValRuine(indic) = Nmax
                .CasRuine(indic) = nuCasMax
                .txRuine(indic) = sv
                .ValMaxRuine(indic) = res5.ResRuineBarre(ia).Np
                .fRuine(indic) = t_fRuine.fr_n
            End With
        Next ia
    End Sub
End Module
