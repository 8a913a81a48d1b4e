' Builds the printed report for an end-plate moment connection, either as RTF tables through the
' RTFtab_* helpers when uRTF is set, or as plain text lines written to the Nued channel. The data
' part, gated by edBL1_Don, lists the connected profiles and the initial forces on the right and
' left members. The results part runs only when sys(20) is 1 and prints the moment and force
' checks, the edge-bolt check, the column web shear check and a conclusion. The verdict builds up
' in the local OKm, which starts from the moment comparison and is cleared by each later failing
' check before the conclusion reads it. Values pass between steps through module-level state such
' as the s() and v() slots, tra, typ_enc1 and the computed results. The routine ends by flushing
' batch messages and closing Nued.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module BL01_module
    ''' <summary>
    ''' rtf is optional and passed ByRef; every RTF helper receives it, while the text path writes
    ''' to Nued instead. The routine has no early exit, so MsgBatch_Impr and CloseF(Nued) at the
    ''' bottom run after whichever sections the flags selected.
    ''' </summary>
    Public Sub BL01_Ed(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
        Dim i, nlig, p2 As Short
        ' pg, pr, pn and pnf are reused as scratch strings in several sections, so their content
        ' at any point depends on which earlier branches ran.
        Dim pg, pr, pn, pnf As String
        Dim OKm As Boolean
        ' pi holds the composed table title for the initial-force blocks, built as "title -
        ' subtitle" from two imag lookups.
        Dim pi, pti As String
        Dim kpoto As Short
        Dim lign As String
        Dim ligp As String
        ' tabc receives the advice text split on vbCr for the conclusion section.
        Dim tabc() As String

        '------------------------ EXTRACTION DES ELEMENTS A EDITER

        Dim Ed As t_AttOptED = AttOptED(1)
        Dim Ecart As String

        ' These strings start empty because pn and pr are later handed to Ed_DonAtt and
        ' EdResBou_sub, and ligp and pti to EdResNorm_sub, even when the sections that fill them
        ' were skipped.
        pn = ""
        pr = ""
        pti = ""
        ligp = ""

        '------------------------------------------------------------------------------- EN-TETE

        ' identification du projet
        If sys(20) = 0 Then BL1_Init_SigAdm()
        ' The data part is not tied to sys(20), so it prints whenever edBL1_Don is set, both
        ' before and after calculation.
        If edBL1_Don Then
            If uRTF Then
                rtfPtitre(rtf, "Données de l'encastrement " & assUTI, "", False, False, False, False, False, False)
            Else
                ' In text mode the heading carries the joint type name in double quotes, and
                ' template 15 follows it; RTF mode uses a single title line instead.
                PnutitreFix(9, assUTI, """" & JType2Name(ATT_typ) & """")
                rtfPimag(rtf, 15, True, 0, 0, 0)
            End If

            ' Etude > "" is a string comparison that is true for any non-empty text, so the job
            ' line needs both sys(9) nonzero and a job name.
            If sys(9) <> 0 And Etude > "" Then
                rtfPRINT(rtf, "#-845# Affaire: " & Etude, True, False, False)
            End If

            ' The header block uses templates 12/13 when kPVs is positive and 1/2 otherwise.
            If kPVs > 0 Then
                rtfPimag(rtf, 12, True, 13, 0, 0)

            Else
                rtfPimag(rtf, 1, True, 2, 0, 0)

            End If

            If Ed.lieu Then BL_EdDon_Lieu(rtf)

            ' The upstand (acrotère) line needs both the location block enabled and the ACR
            ' continuity mode; v(1) is staged with yacro just before template 65 is printed.
            If Pcontinu = e_ColumnContinuity.ACR And Ed.lieu Then
                v(1) = yacro
                rtfPusin(rtf, 65, False)
                ' When nacro is positive its value is printed with template 20; otherwise only a
                ' blank spacing line is emitted.
                If nacro > 0 Then
                    rtfPusinV(rtf, 20, nacro, 0, 0, 0)
                Else
                    rtfSTL(rtf, 1)
                End If
            End If

            ' The profile table lists the column or beam, the optional upstand, and the right and
            ' left members, each as one row.
            If Ed.BarSec Then
                '-------------------------------------------------------------------------------rtfTABPRF()
                rtfSTL(rtf, 1)
                If uRTF Then
                    RTFtab_Raz()
                    ' Columns 1 and 2 are free text for the element label and profile name;
                    ' columns 3 to 8 are dimension columns filled by RTFtab_val below.
                    RTFtab_inicol(1, "élément", 4, "", "", 1, "G", 5)
                    RTFtab_inicol(2, "profilés", 3, "", "", 1, "G", 5)
                    RTFtab_inicol_DIM(3, "haut", 1.5!)
                    RTFtab_inicol_DIM(4, "larg", 1.5!)
                    RTFtab_inicol_DIM(5, "ép Ame", 1.5!)
                    RTFtab_inicol_DIM(6, "ép Aile", 1.5!)
                    RTFtab_inicol_DIM(7, "rayon", 1.5!)
                    RTFtab_inicol_DIM(8, "dy", 1.5!)
                    ' The angle column is formatted as a rotation when BL1_AffPente is 2, and
                    ' through the PNT variant in every other case.
                    If BL1_AffPente = 2 Then
                        RTFtab_inicol_ROT(9, "angle", 1.5!)
                    Else
                        RTFtab_inicol_PNT(9, "angle", 1.5!)
                    End If
                    ' The last-but-one argument turns on the unit row only when Ed_Unit is
                    ' nonzero.
                    RTFtab_Start(rtf, "Profilés à attacher", False, True, Ed_Unit <> 0, 0)
                Else
                    rtfPimag(rtf, 21, True, 0, 0, 0)

                    '2)Profiles
                    rtfPimag(rtf, 22, True, 0, 0, 0)

                    '4)Angles et Pentes
                    rtfPimag(rtf, 23, True, 0, 0, 0)

                    i27 = imag(27, False, False)
                End If

                ' The column/beam row only exists for the POUPOT and POTPOU joint types; for
                ' POUPOT the first row is labelled as the column, otherwise as the beam.
                If typ_enc1 = e_typ_enc1.POUPOT Or typ_enc1 = e_typ_enc1.POTPOU Then

                    ' pnf receives template 24, which the text path prints through usin for both
                    ' the main row and the upstand row.
                    pnf = imag(24, False, False)
                    pn = ""
                    ' The profile name is built from the range and reference only when pgam is
                    ' non-empty; pr takes the numeric gpoto as text only when it is positive.
                    If pgam > "" Then pn = GamRef2Str(pgam, pref)
                    pr = ""
                    If gpoto > 0 Then pr = gpoto
                    If typ_enc1 = e_typ_enc1.POUPOT Then
                        s(1) = "POTEAU"
                    Else
                        s(1) = "POUTRE"
                    End If
                    s(2) = pr
                    s(3) = pn
                    v(4) = poto.h
                    v(5) = poto.b
                    v(6) = poto.tw
                    v(7) = poto.tf
                    v(8) = poto.r

                    If uRTF Then
                        RTFtab_init_Text()
                        ' With s(1) = "POTEAU" and gpoto = 3, the first cell reads "POTEAU 3"; a
                        ' zero gpoto leaves just "POTEAU".
                        RTFtab_text(1) = s(1) & IIf(gpoto > 0, " " & gpoto, "")
                        ' The material index defaults to poto_numat, but for a joint of type enc
                        ' in POTPOU layout it switches to td_numat before the material name is
                        ' appended to the profile name.
                        i = poto_numat
                        If ATT_typ = e_JType.enc And typ_enc1 = e_typ_enc1.POTPOU Then i = td_numat
                        pn = pn & " " & NomMateriau(i)
                        RTFtab_text(2) = pn
                        ' v(4)..v(8) hold h, b, tw, tf and r; i - 1 shifts them into table columns
                        ' 3..7, and dividing by 1000 turns a stored 300 into 0.3. The dy and angle
                        ' columns stay empty for this row.
                        For i = 4 To 8
                            RTFtab_val(i - 1, v(i) / 1000, 0, False, RTF_module.e_ZeroMode.formated)
                        Next

                        RTFtab_WriteLine(rtf, True, False, False, 0, False)

                    Else

                        ' usin receives only the template, and the only data set just before this
                        ' call is in s() and v().
                        PrintLine(Nued, usin(pnf))

                    End If

                    '5)description de l'acrotere
                    If Pcontinu = e_ColumnContinuity.ACR Then
                        ' The upstand row repeats the main-row layout with the acro dimensions;
                        ' unlike the main row, no material name is appended to pn.
                        pn = ""
                        If agam > "" Then pn = GamRef2Str(agam, aref)
                        pr = ""
                        If gacro > 0 Then pr = gacro
                        s(1) = "ACROTERE"
                        s(2) = pr
                        s(3) = pn
                        v(4) = acro.h
                        v(5) = acro.b
                        v(6) = acro.tw
                        v(7) = acro.tf
                        v(8) = acro.r

                        If uRTF Then
                            RTFtab_init_Text()
                            RTFtab_text(1) = s(1) & IIf(gacro > 0, " " & gacro, "")
                            RTFtab_text(2) = pn

                            For i = 4 To 8

                                RTFtab_val(i - 1, v(i) / 1000, 0, False, RTF_module.e_ZeroMode.formated)

                            Next

                            RTFtab_WriteLine(rtf, True, False, False, 0, False)
                        Else
                            PrintLine(Nued, usin(pnf))

                        End If


                    End If

                    'DIMENSION AME
                    If Not uRTF Then

                        ' And binds tighter than Or in Visual Basic, so this reads fRaidAme() Or
                        ' (ENC_RaidAme_Type = 2 And typ_enc1 <> POUPOU).
                        If fRaidAme() Or ENC_RaidAme_Type = 2 And typ_enc1 <> e_typ_enc1.POUPOU Then
                            s(1) = IIf(typ_enc1 = e_typ_enc1.POUPOT, "Ame Poteau", "Ame Poutre")
                            ' Type 1 prints a constant-thickness stiffener line from template i27
                            ' with v(3) = EpRaidAme; type 2 describes one or two reinforcing
                            ' plates with their thickness and width.
                            Select Case ENC_RaidAme_Type
                                Case 1
                                    ' RAIDISSEUR EPAISSEUR CONSTANTE
                                    s(2) = ""
                                    v(3) = EpRaidAme
                                    Print(Nued, usin(i27))
                                    ' The clearance text is added only for a positive DgRaidAme.
                                    If DgRaidAme > 0 Then Print(Nued, "Degagement=" & DgRaidAme & "mmm")
                                    rtfSTL(rtf, 1)

                                Case 2
                                    ' PLAQUE RENFORCEMENT AME
                                    Print(Nued, "      " & s(1) & " renforcée par " & ENC_PlaqAmePot_Nbre & " ")
                                    ' The plate noun is singular for 1 and plural for 2; any other
                                    ' count prints no noun.
                                    Select Case ENC_PlaqAmePot_Nbre
                                        Case 1
                                            Print(Nued, "Plaque")
                                        Case 2
                                            Print(Nued, "Plaques")
                                    End Select
                                    PrintLine(Nued, " de " & EpRaidAme & "mm de " & ENC_PlaqAmePot_Larg & "mm de largeur")
                                    PrintLine(Nued, "      (prévoir des bouchons de soudures en plus des cordons périphériques)")
                            End Select

                        End If

                        '---------------------------------------------------------------------

                    End If

                End If

                '6) profiles à attacher
                i25 = imag(25, False, False)

                '7)Ame initiale Poutre
                i26 = imag(26, False, False)

                '6)plaque rajoutée a l'ame
                i28 = imag(28, False, False)

                ' A member with zero height is treated as absent, so PrnTrav is called once for
                ' each of the right ("D") and left ("G") members that has a profile.
                If trad.h > 0 Then PrnTrav(rtf, "D", tdgam, tdref, gtrad, trad, dyd, angD, Rend, Pld)
                If trag.h > 0 Then PrnTrav(rtf, "G", tggam, tgref, gtrag, trag, dyG, angg, Reng, plg)

                ' The table is closed in both modes, after the rows from the main, upstand and
                ' member sections have been written.
                RTFtab_end(rtf, True)
            End If

            '---------------------------------------------------------------------------------
            ' EDITION DES EFFORTS INITIAUX (EN 1er car sinon pas APREM)
            '---------------------------------------------------------------------------------
            If trad.h > 0 And (tra <> "G") Then

                ' The right-side initial forces are printed unless tra is "G"; the title uses
                ' template 156 for POTPOU and 30 otherwise, joined to subtitle 155.
                If Ed.CHAeff1 Then

                    pi = imag(IIf(typ_enc1 = e_typ_enc1.POTPOU, 156, 30), False, False) & " - " & imag(155, False, False)


                    If uRTF Then
                        ' RTF mode opens a three-column force table (Fx, Fy, Mz); text mode writes
                        ' the title and the header template 31 as plain lines.
                        ini_rtftab_eff(pi, rtf, "Fx", "Fy", "Mz", True)
                    Else
                        rtfSTL(rtf, 1)
                        PrintLine(Nued, pi)
                        PrintLine(Nued, imag(31, False, False))
                    End If

                    PrnEff(rtf, effd)

                    ' Extra load positions are listed only when NbPosD is positive, using header
                    ' 31 and the autreposd set.
                    If NbPosD > 0 Then
                        ImprAutresEfforts(rtf, 31, NbPosD, autreposd)
                    End If

                End If

                ' The plate-plane variant uses the same title prefix with subtitle 159 and is
                ' printed through BL01_PrnEffIni_Pla from the same effd forces.
                If edBL1_EffIni_Pla Then

                    pi = imag(IIf(typ_enc1 = e_typ_enc1.POTPOU, 156, 30), False, False) & " - " & imag(159, False, False)

                    If uRTF Then

                        ini_rtftab_eff(pi, rtf, "Fx", "Fy", "Mz", True)
                    Else
                        rtfSTL(rtf, 1)
                        PrintLine(Nued, pi)
                        PrintLine(Nued, imag(31, False, False))
                    End If
                    BL01_PrnEffIni_Pla(rtf, effd)
                End If
            End If

            ' Left-side forces exist only for POUPOT and are skipped when tra is "D", so with tra
            ' = "G" this block prints and the right-side one above does not.
            If trag.h > 0 And typ_enc1 = e_typ_enc1.POUPOT And (tra <> "D") Then

                If Ed.CHAeff1 Then

                    pi = imag(29, False, False) & " - " & imag(155, False, False)


                    If uRTF Then

                        ini_rtftab_eff(pi, rtf, "Fx", "Fy", "Mz", True)
                    Else
                        rtfSTL(rtf, 1)
                        PrintLine(Nued, pi)
                        PrintLine(Nued, imag(31, False, False))
                    End If

                    PrnEff(rtf, effg)

                    If NbPosG > 0 Then
                        ImprAutresEfforts(rtf, 31, NbPosG, autreposg)
                    End If

                End If

                If edBL1_EffIni_Pla Then

                    pi = imag(29, False, False) & " - " & imag(159, False, False)

                    If uRTF Then
                        ini_rtftab_eff(pi, rtf, "Fx", "Fy", "Mz", True)
                    Else
                        rtfSTL(rtf, 1)
                        PrintLine(Nued, pi)
                        PrintLine(Nued, imag(31, False, False))
                    End If

                    BL01_PrnEffIni_Pla(rtf, effg)

                End If

            End If

            ' User-defined load combinations close the data part when the CmbPerso option is set.
            If Ed.CmbPerso Then editRDMcmb(rtf, 0)

        End If

        '-------------------------------------------------------------------------------
        ' APRES CALCUL
        '-------------------------------------------------------------------------------
        If sys(20) = 1 Then

            ' When EdRes is off, only the normative results block in the Else branch at the end is
            ' printed.
            If EdRes Then

                ' tittit is module-level. With tra = "D" and gtrad = 2 it becomes " DROITE 2",
                ' because Str puts a leading space before positive numbers. POTPOU and POUPOU
                ' clear it, since the title then carries no side.
                If tra = "D" Then
                    tittit = " DROITE"
                    If gtrad > 0 Then tittit = tittit & Str(gtrad)
                Else
                    tittit = " GAUCHE"
                    If gtrag > 0 Then tittit = tittit & Str(gtrag)
                End If
                If typ_enc1 = e_typ_enc1.POTPOU Or typ_enc1 = e_typ_enc1.POUPOU Then
                    tittit = ""

                End If
                lign = tittit

                rtfPtitre(rtf, 10, tittit & " " & assUTI, False, False, False, False, False, False)

                '1)*******************CARACTERISTIQUES GEOMETRIQUES

                If Ed.EffMax Then
                    If uRTF Then
                        ini_rtftab_effmax("Efforts maximum dans le plan de platine", rtf, _
                                           "Fx", "Ty", "Mz+k*Fx", True, "", 1.5!)
                    Else
                        Pimag(33, True)
                        Pimag(34, True)
                    End If
                    ' The left-side position set is used only when tra is "G"; every other value
                    ' of tra uses the right-side set.
                    If tra = "G" Then
                        PrnEffMax(rtf, 36, autreposg, False)
                    Else
                        PrnEffMax(rtf, 36, autreposd, False)
                    End If
                    rtfPRINT(rtf, "k=(h-tfc)*(b*tfc)/A      avec tfc=épaisseur aile comprimée", True, False, False)
                End If

                'Recherche des combinaison automatique
                If edBL1_LstCmbAuto Then
                    ' Automatic combinations are printed only when Test_CmbAuto_Ed_TXT returns
                    ' True; the mode then selects the RTF or text writer.
                    If Test_CmbAuto_Ed_TXT() Then
                        If uRTF Then
                            CmbAuto_Ed_RTF(rtf)
                        Else
                            CmbAuto_Ed_Txt()
                        End If
                    End If
                End If


                If edBL1_DonAtt Then
                    ' At this point pn and pr still hold whatever the data part last stored there
                    ' (profile or upstand names), or the empty strings set at the top; p2 is never
                    ' assigned here, so it keeps its default of 0.
                    Ed_DonAtt(rtf, pn, pr, p2)
                End If

                If EdResSoud Then EdResSoud_sub(rtf)

                If EdResNorm Then EdResNorm_sub(ligp, pti, rtf)

                If EdResBou Then EdResBou_sub(ligp, rtf, pn)

                ' The Ni bolt results have no text-mode writer and are printed only in RTF mode.
                If EdResBou_Ni And uRTF Then EdResBou_Ni_sub(rtf, pn)

                rtfSTL(rtf, 1)

                'ROND D'ENCRAGE
                rtfPimag(rtf, IIf(typ_enc1 <> e_typ_enc1.POTPOU, 83, 118), False, 0, 0, 0)   'item cotes
                ' The tension area airt is divided by 1000000 and the length ha + ess + esi2 by
                ' 1000; for example 400 + 12 + 12 = 424 is shown as 0.424.
                rtfPusinS(rtf, 89, "At=" & Format_SEC(airt / 1000000!, False), Format_DIM((ha + ess + esi2) / 1000, False, RTF_module.e_ZeroMode.formated), "", "")
                rtfSTL(rtf, 1)

                'Verification de la résistance reglementaire
                '-------------------------------------------------------------------------------rtfVERIFRES()
                '9)******************************************************TABLEAU
                If uRTF Then
                    RTFtab_Raz()
                    RTFtab_inicol(1, "", 10, "", "", 1, "G", 5)
                    RTFtab_inicol(2, "sup", 2.5!, "", "", 1, "D", 5)
                    RTFtab_inicol(3, "inf", 2.5!, "", "", 1, "D", 5)
                    ' The unit column is declared only when Ed_Unit is set, but each row below
                    ' still fills cell 4.
                    If Ed_Unit Then
                        RTFtab_inicol(4, "", 1.5!, "", "", 1, "D", 5)
                    End If

                    RTFtab_Start(rtf, "", False, True, False, 0)

                    RTFtab_text(1) = "Moments appliqués"
                    RTFtab_text(2) = Format_MOM(MAppSup, True, RTF_module.e_ZeroMode.formated)
                    RTFtab_text(3) = Format_MOM(MAppInf, True, RTF_module.e_ZeroMode.formated)
                    RTFtab_text(4) = Unit_MOM()
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)

                    RTFtab_text(1) = "Moments résistants"
                    RTFtab_text(2) = Format_MOM(SmomSup, True, RTF_module.e_ZeroMode.formated)
                    RTFtab_text(3) = Format_MOM(SmomInf, True, RTF_module.e_ZeroMode.formated)
                    RTFtab_text(4) = Unit_MOM()
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)

                    RTFtab_text(1) = "Taux de travail de l'attache"
                    ' The utilisation rate is applied/resisting × 100, for example 45 / 60 × 100 =
                    ' 75 %. A zero resisting moment shows 999 instead of dividing by zero.
                    v(1) = 999 : If SmomSup <> 0 Then v(1) = MAppSup / SmomSup * 100

                    v(2) = 999 : If SmomInf <> 0 Then v(2) = MAppInf / SmomInf * 100

                    RTFtab_text(2) = Math.Round(v(1))
                    RTFtab_text(3) = Math.Round(v(2))
                    RTFtab_text(4) = "%"
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)


                    RTFtab_text(1) = "Efforts admissible"
                    RTFtab_set_bold(True, 1, 1)
                    RTFtab_text(2) = ""
                    RTFtab_text(3) = ""
                    RTFtab_text(4) = ""
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)

                    RTFtab_set_bold(False, 1, 1)
                    ' Each row takes its upper-side value from the ...Sup variable and its
                    ' lower-side value from the ...Inf variable, matching the "sup" and "inf"
                    ' columns.
                    RTFtab_text(1) = "- compression (Nc" & RTFindice("adm") & "=Ac*Fy-Fx*Act/At)"
                    RTFtab_text(2) = Format_EFP(NcAdmSup, True, RTF_module.e_ZeroMode.formated)
                    RTFtab_text(3) = Format_EFP(NcAdmInf, True, RTF_module.e_ZeroMode.formated)
                    RTFtab_text(4) = Unit_EFP()
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)

                    RTFtab_text(1) = "- traction (\symbol SNi'=2*\symbol SEffAdm(i)*Réduc(i))"
                    RTFtab_text(2) = Format_EFP(StracSup, True, RTF_module.e_ZeroMode.formated)
                    RTFtab_text(3) = Format_EFP(StracInf, True, RTF_module.e_ZeroMode.formated)
                    RTFtab_text(4) = Unit_EFP()
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)

                    RTFtab_text(1) = "Dimensions au droit de la platine"
                    RTFtab_set_bold(True, 1, 1)
                    RTFtab_text(2) = ""
                    RTFtab_text(3) = ""
                    RTFtab_text(4) = ""
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)

                    RTFtab_set_bold(False, 1, 1)
                    RTFtab_text(1) = "- Largeurs ailes"
                    RTFtab_text(2) = Format_DIM(hss / 1000, True, RTF_module.e_ZeroMode.formated)
                    RTFtab_text(3) = Format_DIM(hsi / 1000, True, RTF_module.e_ZeroMode.formated)
                    RTFtab_text(4) = Unit_DIM()
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)

                    RTFtab_text(1) = "- Epaisseurs âmes"
                    RTFtab_text(2) = Format_DIM(eas / 1000, True, RTF_module.e_ZeroMode.formated)
                    RTFtab_text(3) = Format_DIM(eai / 1000, True, RTF_module.e_ZeroMode.formated)
                    RTFtab_text(4) = Unit_DIM()
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)

                    RTFtab_text(1) = "- Epaisseurs ailes"
                    RTFtab_text(2) = Format_DIM(ess / 1000, True, RTF_module.e_ZeroMode.formated)

                    RTFtab_text(3) = Format_DIM(esi / 1000, True, RTF_module.e_ZeroMode.formated)

                    RTFtab_text(4) = Unit_DIM()
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)

                    RTFtab_text(1) = "- hauteur zone comprimée"
                    RTFtab_text(2) = Format_DIM(Xsup / 1000, True, RTF_module.e_ZeroMode.formated)
                    RTFtab_text(3) = Format_DIM(Xinf / 1000, True, RTF_module.e_ZeroMode.formated)
                    RTFtab_text(4) = Unit_DIM()
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)


                    ' The separate beam (Act) and column (Acp) compressed-area rows appear only
                    ' for POUPOT and POTPOU. The admissible area label then reads min(Act,Acp);
                    ' otherwise it reads Act alone.
                    If typ_enc1 = e_typ_enc1.POUPOT Or typ_enc1 = e_typ_enc1.POTPOU Then
                        RTFtab_text(1) = "- surface zone comprimée traverse (Act)"
                        RTFtab_text(2) = Format_SEC(ActSup / 1000! / 1000, True)
                        RTFtab_text(3) = Format_SEC(ActInf / 1000! / 1000, True)
                        RTFtab_text(4) = Unit_SEC()
                        RTFtab_WriteLine(rtf, False, False, False, 0, False)

                        RTFtab_text(1) = "Surface zone comprimée poteau (Acp)"
                        RTFtab_text(2) = Format_SEC(AcpSup / 1000! / 1000, True)
                        RTFtab_text(3) = Format_SEC(AcpInf / 1000! / 1000, True)
                        RTFtab_text(4) = Unit_SEC()
                        RTFtab_WriteLine(rtf, False, False, False, 0, False)

                        Ecart = "min(Act,Acp)"
                    Else
                        Ecart = "Act"
                    End If


                    RTFtab_text(1) = "Surface zone comprimée admissible (Ac=" & Ecart & ")"
                    RTFtab_text(2) = Format_SEC(AcSup / 1000! / 1000, True)
                    RTFtab_text(3) = Format_SEC(AcInf / 1000! / 1000, True)
                    RTFtab_text(4) = Unit_SEC()
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)

                    RTFtab_end(rtf, False)

                Else

                    'moments appliqués
                    Pimag(78, True)
                    PusinV(79, MAppSup, MAppInf, 0, 0)

                    'module résistant

                    PusinV(80, SmomSup, SmomInf, 0, 0)

                    'Tx de travail
                    v(1) = 999 : If SmomSup <> 0 Then v(1) = MAppSup / SmomSup * 100

                    v(2) = 999 : If SmomInf <> 0 Then v(2) = MAppInf / SmomInf * 100

                    Pusin(81, True)

                    'Efforts admissible
                    PusinV(82, NcAdmSup, NcAdmInf, 0, 0)

                    PusinV(88, StracSup, StracInf, 0, 0)

                    'Dimensions
                    stl()
                    ' The text path prints the dimension rows from templates 99, 98, 90 and 84,
                    ' then the compressed-area rows 85–87 under the same joint-type rule as the
                    ' RTF table.
                    PusinV(99, hss, hsi, 0, 0)
                    PusinV(98, eas, eai, 0, 0)
                    PusinV(90, ess, esi2, 0, 0)
                    PusinV(84, Xsup, Xinf, 0, 0)

                    If typ_enc1 = e_typ_enc1.POUPOT Or typ_enc1 = e_typ_enc1.POTPOU Then
                        rtfPusinV(rtf, 85, ActSup, ActInf, 0, 0)
                        rtfPusinV(rtf, 86, AcpSup, AcpInf, 0, 0)
                    End If
                    rtfPusinV(rtf, 87, AcSup, AcInf, 0, 0)

                End If

                rtfSTL(rtf, 1)

                '------------------------------------------------------------------------------------------
                '   RESISTANCE ENCASTREMENT
                OKm = (MAppSup <= SmomSup And MAppInf <= SmomInf)
                If Not OKm Then
                    rtfPimag(rtf, 93, True, 0, 0, 0)
                End If

                'Effort Normal
                '-------------------------------------------------------------------------------rtfCheckADMNOR()

                If EfNorMax <> 0 Or EfTraMax <> 0 Then
                    If uRTF Then
                        RTFtab_Raz()
                        ' The shared table of other checks has five columns: label, maximum,
                        ' admissible, rate and a remark marker.
                        RTFtab_inicol(1, "Autres vérifications", 5, "", "", 1, "G", 5)
                        RTFtab_inicol_EFP(2, "Maximum", 2.5!)
                        RTFtab_inicol_EFP(3, "Admissible", 2.5!)
                        RTFtab_inicol_tx(4, "Taux", 2, 5)
                        RTFtab_inicol(5, "Commentaire", 3, "", "", 1, "G", 5)
                        RTFtab_Start(rtf, "", True, True, Ed_Unit <> 0, 0)
                    End If

                    If EfNorMax <> 0 Then


                        pn = "<"
                        pr = ""

                        ' An exceeded normal force sets the ">" sign and "!!!" marker in every
                        ' case, but clears OKm only when NoArt91N is False.
                        If EfNorMax > EfNorAdm Then
                            pr = "!!!"
                            pn = ">"
                            If Not NoArt91N Then OKm = False
                        End If

                        If uRTF Then
                            RTFtab_text(1) = "Effort traction"
                            RTFtab_val(2, EfNorMax / 1000, 0, False, RTF_module.e_ZeroMode.formated)
                            RTFtab_val(3, EfNorAdm / 1000, 0, False, RTF_module.e_ZeroMode.formated)
                            ' A zero admissible normal force shows "????" in the rate cell and
                            ' queues a batch message instead of dividing.
                            If EfNorAdm = 0 Then
                                RTFtab_text(4) = "????"
                                MsgBatch_Add("Effort Normal Admissible NUL")
                            Else
                                RTFtab_val(4, EfNorMax / EfNorAdm, 0, False, RTF_module.e_ZeroMode.formated)
                            End If

                            RTFtab_text(5) = pr
                            ' The fifth argument is 4 only when the maximum exceeds the admissible
                            ' value, and 0 otherwise.
                            RTFtab_WriteLine(rtf, False, False, False, IIf(EfNorMax > EfNorAdm, 4, 0), False)
                        Else
                            v(1) = EfNorMax
                            s(2) = pn
                            v(3) = EfNorAdm
                            s(4) = pr
                            Pusin(95, True)
                        End If
                    End If
                    If EfTraMax <> 0 Then
                        ' For shear, okq alone decides the marker and OKm; the comparison with
                        ' EfTraAdm below only picks the ">" or "<" sign shown.
                        If okq Then
                            pr = ""
                        Else
                            OKm = False
                            pr = "!!!"
                        End If
                        If EfTraMax > EfTraAdm Then
                            pn = ">"
                        Else
                            pn = "<"
                        End If

                        ' The text template is 97 when kPVs is positive and 5 otherwise; it is
                        ' used only in the Else branch below.
                        kpoto = IIf(kPVs > 0, 97, 5)

                        If uRTF Then
                            RTFtab_text(1) = "Effort tranchant"
                            RTFtab_val(2, EfTraMax / 1000, 0, False, RTF_module.e_ZeroMode.formated)
                            RTFtab_val(3, EfTraAdm / 1000, 0, False, RTF_module.e_ZeroMode.formated)
                            If EfTraAdm = 0 Then
                                RTFtab_text(4) = "????"
                                MsgBatch_Add("Effort tranchant admissible NUL")
                            Else
                                RTFtab_val(4, EfTraMax / EfTraAdm, 0, False, RTF_module.e_ZeroMode.formated)
                            End If
                            RTFtab_text(5) = pr
                            RTFtab_WriteLine(rtf, False, False, False, IIf(EfTraMax > EfTraAdm, 4, 0), False)
                        Else
                            'Effort Tranchant
                            v(1) = EfTraMax
                            s(2) = pn
                            v(3) = EfTraAdm
                            s(4) = pr
                            Pusin(kpoto, True)

                        End If
                    End If

                    If uRTF Then
                        RTFtab_end(rtf, False)
                        rtfSTL(rtf, 1)
                        ' In RTF mode the admissible normal force is followed by its two
                        ' expression strings, w1_EfNorAdm and w2_EfNorAdm.
                        rtfPRINT(rtf, "Effort Normal Admissible= " & w1_EfNorAdm & " = " & w2_EfNorAdm, True, False, False)

                    End If

                End If

                'verification du non grippage
                If Not fpince Then
                    ' A failed gripping check (fpince False) and a failed edge distance check
                    ' (okdia False) each clear OKm and print their own message template.
                    OKm = False
                    rtfPimag(rtf, 96, True, 0, 0, 0)
                End If

                'VERIFICATION DISTANCE MINI BOULON DE BORD (PLIB#17)
                If Not okdia Then
                    OKm = False
                    rtfPimag(rtf, 3, True, 0, 0, 0)
                End If

                ' The end-bolt table is printed only when METAL.kPVs is 0 and both
                ' edBL1_Verif_BouOrdi and ENCAS_BouOrdi_Verif are set.
                If METAL.kPVs = 0 And edBL1_Verif_BouOrdi And ENCAS_BouOrdi_Verif Then

                    If uRTF Then

                        RTFtab_Raz()
                        RTFtab_inicol(1, "Vérification des boulons d'extrémité (NF P22-230)", 5, "", "", 1, "G", 5)
                        RTFtab_inicol(2, "sup", 2.5!, "", "", 1, "D", 5)
                        RTFtab_inicol(3, "inf", 2.5!, "", "", 1, "D", 5)
                        RTFtab_inicol(4, " ", 2, "", "", 1, "G", 5)
                        RTFtab_inicol(5, "Commentaire", 4, "", "", 1, "G", 5)
                        RTFtab_Start(rtf, "", True, True, False, 0)

                        RTFtab_init_Text()
                        RTFtab_text(1) = "Nb boulons en traction"
                        RTFtab_text(2) = NbtrcSup
                        RTFtab_text(3) = NbtrcInf
                        RTFtab_WriteLine(rtf, False, False, False, 0, False)

                        RTFtab_init_Text()
                        RTFtab_text(1) = "Traction par Fx"
                        RTFtab_text(2) = valEFP(MaxSupTn / 1000, False)
                        RTFtab_text(3) = valEFP(MaxInfTn / 1000, False)
                        RTFtab_text(4) = Unit_EFP()
                        RTFtab_WriteLine(rtf, False, False, False, 0, False)

                        RTFtab_init_Text()
                        RTFtab_text(1) = "Traction par Mz"
                        RTFtab_text(2) = valEFP(MaxSupTm / 1000, False)
                        RTFtab_text(3) = valEFP(MaxInfTm / 1000, False)
                        RTFtab_text(4) = Unit_EFP()
                        RTFtab_WriteLine(rtf, False, False, False, 0, False)

                        RTFtab_init_Text()
                        RTFtab_text(1) = "--> total"
                        ' The total row adds the Fx and Mz tension parts before scaling, so 20000
                        ' + 35000 gives 55.
                        RTFtab_text(2) = valEFP((MaxSupTn + MaxSupTm) / 1000, False)
                        RTFtab_text(3) = valEFP((MaxInfTn + MaxInfTm) / 1000, False)
                        RTFtab_text(4) = Unit_EFP()
                        RTFtab_WriteLine(rtf, False, False, False, 0, False)

                        RTFtab_init_Text()
                        RTFtab_text(1) = "Effort de cisaillement"
                        RTFtab_text(2) = valEFP(MaxSupQ1 / 1000, False)
                        RTFtab_text(3) = valEFP(MaxInfQ1 / 1000, False)
                        RTFtab_text(4) = Unit_EFP()
                        RTFtab_WriteLine(rtf, False, False, False, 0, False)

                        RTFtab_init_Text()
                        RTFtab_text(1) = "Vérif traction"
                        ' The stresses are multiplied by 1000 for display, but the exceed test
                        ' compares the raw MaxSupS1/MaxInfS1 against plx.Cla.Sig.
                        RTFtab_text(2) = valPRS(MaxSupS1 * 1000)
                        RTFtab_text(3) = valPRS(MaxInfS1 * 1000)
                        RTFtab_text(4) = Unit_PRS()
                        ' When either side exceeds the limit, "!!!!!!" and an RTF paragraph break
                        ' come before the article reference in the remark cell.
                        RTFtab_text(5) = IIf(MaxSupS1 > plx.Cla.Sig Or MaxInfS1 > plx.Cla.Sig, "!!!!!!" & "\par ", "") & "CM66 article 6.3.1"
                        RTFtab_WriteLine(rtf, False, False, False, 0, False)

                        RTFtab_init_Text()
                        RTFtab_text(1) = "Vérif traction+cisaillement"
                        RTFtab_text(2) = valPRS(MaxSupS2 * 1000)
                        RTFtab_text(3) = valPRS(MaxInfS2 * 1000)
                        RTFtab_text(4) = Unit_PRS()
                        RTFtab_text(5) = IIf(MaxSupS2 > plx.Cla.Sig Or MaxInfS2 > plx.Cla.Sig, "!!!!!!" & "\par ", "") & "CM66 article 6.3.3"
                        RTFtab_WriteLine(rtf, False, False, False, 0, False)

                        RTFtab_end(rtf, False)


                    Else

                        'Tableau de verification des boulons en bord de platine

                        stl()
                        Pimag(105, True)

                        PusinV(106, NbtrcSup, NbtrcInf, 0, 0)
                        PusinV(107, MaxSupTn, MaxInfTn, 0, 0)
                        PusinV(108, MaxSupTm, MaxInfTm, 0, 0)
                        PusinV(109, MaxSupTn + MaxSupTm, MaxInfTn + MaxInfTm, 0, 0)
                        PusinV(110, MaxSupQ1, MaxInfQ1, 0, 0)

                        'Verification de la traction
                        v(1) = MaxSupS1
                        v(2) = MaxInfS1
                        ' The text path uses the same exceed test but stages the marker in s(3)
                        ' with v(1) and v(2) before templates 111 and 112.
                        s(3) = "" : If MaxSupS1 > plx.Cla.Sig Or MaxInfS1 > plx.Cla.Sig Then s(3) = "!!!!!!"
                        Pusin(111, True)

                        'Verification de la traction+ cisaillement
                        v(1) = MaxSupS2
                        v(2) = MaxInfS2
                        s(3) = "" : If MaxSupS2 > plx.Cla.Sig Or MaxInfS2 > plx.Cla.Sig Then s(3) = "!!!!!!"
                        Pusin(112, True)

                    End If

                End If

                '-------------------------------------------------------------------------------
                ' RESISTANCE A L'EFFORT TRANCHANT
                '-------------------------------------------------------------------------------
                If typ_enc1 = e_typ_enc1.POUPOT Or typ_enc1 = e_typ_enc1.POTPOU Then

                    ' Only POUPOT adds the column profile to the title; with pgam "AB " and pref
                    ' "12", pr becomes " AB12". The title template is 131 for POUPOT and 126 for
                    ' POTPOU.
                    pr = "" : If typ_enc1 = e_typ_enc1.POUPOT And pgam > "" Then pr = " " & Trim(pgam) & pref

                    rtfPtitre(rtf, IIf(typ_enc1 = e_typ_enc1.POUPOT, 131, 126), pr, False, False, True, False, False, False)

                    pg = ""
                    ' pg gets a value only when one of the two members is absent. Type 2
                    ' reinforcement with a passing shear check clears it.
                    If trad.h = 0 Or trag.h = 0 Then
                        'titre permanent dans le cas d'un constructeur
                        pg = IIf(okcis, imag(135, False, False), "")

                        If ENC_RaidAme_Type = 2 And okcis Then pg = ""
                        If uRTF Then
                            pg = Replace(pg, "(", "", 1, -1, CompareMethod.Binary)
                            pg = " : " & Replace(pg, ")", "", 1, -1, CompareMethod.Binary)
                        Else
                            pg = ""
                        End If
                    End If

                    ' The CTICM97 rule adds template 169 before the shear figures.
                    If CTICM97 Then rtfPRINT(rtf, imag(169, False, False), True, False, False)

                    ' The shear figures are printed only when BL1_CalCis returns True; otherwise
                    ' template 136 is printed instead.
                    If BL1_CalCis() Then

                        If uRTF Then
                            rtfPRINT(rtf, "Effort tranchant maximum (Vmax) = " & _
                                Format_EFP(EffCisMax / 1000, False, RTF_module.e_ZeroMode.formated), True, False, False)

                            rtfPRINT(rtf, vbTab & "= " & BL1_EffCisMax_formule1, True, False, False)
                            rtfPRINT(rtf, vbTab & "= " & BL1_EffCisMax_formule2, True, False, False)
                        Else
                            v(1) = EffCisMax
                            rtfPusin(rtf, 132, False)
                            PrintLine(Nued, pg)

                        End If

                        rtfPRINT(rtf, "Surface cisaillée (Av) = " & _
                            Format_SEC(Scis / 1000000, False), True, False, False)
                        rtfPRINT(rtf, vbTab & "= " & BL1_Scis_formule1, True, False, False)
                        rtfPRINT(rtf, vbTab & "= " & BL1_Scis_formule2, True, False, False)

                        pn = "<" : pnf = ""
                        ' In a single-line If, both statements after Then depend on the condition,
                        ' so a failed shear check sets ">" together with the "****" marker.
                        If Not okcis Then pn = ">" : pnf = "****"

                        i = 0

                        ' With reinforcing plates, template 168 reports plate count, thickness,
                        ' stress and admissible stress in both modes; the other branches print the
                        ' plain stress comparison.
                        If ENC_RaidAme_Type = 2 Then
                            'PLAQUES RENFORCEMENT AME POTEAU

                            v(1) = ENC_PlaqAmePot_Nbre
                            v(2) = EpRaidAme
                            v(3) = sigcismax
                            s(4) = pn
                            v(5) = BL1_SigAdmPot
                            s(6) = pnf
                            rtfPusin(rtf, 168, True)

                        ElseIf uRTF Then
                            rtfPRINT(rtf, "Contrainte cisaillement = " & valPRS(sigcismax * 1000) & _
                                " " & pn & " " & valPRS(BL1_SigAdmPot * 1000) & _
                                Unit_PRS() & "     " & pnf, True, False, False)

                            rtfPRINT(rtf, vbTab & "= " & BL1_sigcismax_formule1, True, False, False)
                            rtfPRINT(rtf, vbTab & "= " & BL1_sigcismax_formule2, True, False, False)
                        Else
                            v(1) = sigcismax
                            s(2) = pn
                            v(3) = BL1_SigAdmPot
                            s(4) = pnf
                            Pusin(133, True)
                        End If
                        ' The gammaM0 shear factor line is printed only in text mode under
                        ' CTICM97.
                        If CTICM97 And Not uRTF Then PusinV(154, 0, gammaM0_cis_poteau, 0, 0)

                        If ENC_RaidAme_Type = 2 Then
                            rtfSTL(rtf, 1)
                            rtfPimag(rtf, 476, True, 0, 0, 0)
                            rtfPusinV(rtf, 477, BL1_SurfCis0_Pot, 0, 0, 0)
                            v(1) = BL1_TauxCis0_Pot
                            s(2) = "<"
                            v(3) = BL1_SigAdmPot
                            s(4) = ""
                            ' The unreinforced web check (BL1_TauxCis0_Pot against BL1_SigAdmPot)
                            ' flips the sign to ">" and sets "****" only when exceeded.
                            If BL1_TauxCis0_Pot > BL1_SigAdmPot Then
                                s(2) = ">"
                                s(4) = "****"
                            End If
                            rtfPusin(rtf, 478, True)
                            ' The minimum-plate lines appear only if at least one minimum is
                            ' positive. The heading is template 479 for two plates and 480
                            ' otherwise, and each minimum is printed only when positive.
                            If ENC_PlaqAmePot_EpMini > 0 Or _
                            ENC_PlaqAmePot_LargMini > 0 Or _
                            ENC_PlaqAmePot_SurfMini > 0 Then
                                rtfPimag(rtf, IIf(ENC_PlaqAmePot_Nbre = 2, 479, 480), True, 0, 0, 0)

                                If ENC_PlaqAmePot_SurfMini > 0 Then
                                    rtfPusinV(rtf, 481, ENC_PlaqAmePot_SurfMini, 0, 0, 0)
                                End If

                                If ENC_PlaqAmePot_EpMini > 0 Then
                                    rtfPusinV(rtf, 482, ENC_PlaqAmePot_EpMini, ENC_PlaqAmePot_Larg, 0, 0)
                                End If

                                If ENC_PlaqAmePot_LargMini > 0 Then
                                    rtfPusinV(rtf, 483, ENC_PlaqAmePot_LargMini, EpRaidAme, 0, 0)
                                End If

                            End If

                        End If

                    Else
                        rtfPimag(rtf, 136, True, 0, 0, 0)

                    End If

                End If

                '----------------------------------------------------------
                '   CONCLUSIONS

                '----------------------------------------------------------

                rtfPtitre(rtf, "CONCLUSION", "", False, False, False, False, False, False)
                ' BL1_ok is folded into OKm here, after all the other checks, so the conclusion
                ' sees every failure.
                If Not BL1_ok Then OKm = False

                If OKm Then
                    rtfPimag(rtf, 91, True, 0, 0, 0)
                    ' The success wording uses template 92 when kPVs is positive and 4 otherwise.
                    ' okcis never clears OKm, so a failed web shear check adds a reinforcement
                    ' note to a positive conclusion.
                    rtfPimag(rtf, IIf(kPVs > 0, 92, 4), True, 0, 0, 0)
                    If Not okcis Then rtfPRINT(rtf, "Mais il faut renforcer l'ame du poteau qui ne résiste pas à l'effort tranchant Vmax", True, False, False)
                Else
                    rtfPimag(rtf, 94, True, 0, 0, 0)
                End If

                If Not okass And edBL1_conseils Then
                    ' Split on vbCr and looping to UBound - 1 leaves out the last piece; with "A"
                    ' & vbCr & "B" & vbCr the three pieces are A, B and "", and A and B are
                    ' printed.
                    tabc = Split(conseil, vbCr)
                    For nlig = 0 To UBound(tabc) - 1
                        pg = tabc(nlig)
                        rtfPRINT(rtf, pg, True, False, False)
                    Next
                End If
            Else
                ' Without EdRes, the after-calculation part prints only the normative results
                ' block, using the same ligp and pti strings.
                If EdResNorm Then EdResNorm_sub(ligp, pti, rtf)
            End If
        End If

        ' Batch messages, including any queued above for a zero admissible force, are printed
        ' before the output channel is closed.
        MsgBatch_Impr(rtf)

        CloseF(Nued)

    End Sub

End Module
