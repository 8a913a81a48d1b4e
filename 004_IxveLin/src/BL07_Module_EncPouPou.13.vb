' Turns template field codes into formatted text by reading the module-level results in a07_VAL
' and a07_BAR. BL07_TplCodes is the public entry point. It checks the code's leading prefix and
' hands plate codes to BL07_TplCodes_Pla, beam codes to BL07_TplCodes_Pou, edge-bolt codes to
' BL07_TplCodes_RenBouExt, weld codes to BL_Soudures.TplCodes_Weld and bolt-row codes to
' BL07_TplCodes_bou. It resolves every remaining code itself. The code string is passed ByRef
' throughout, and the weld and bolt branches overwrite it, so the caller's variable can come back
' changed.
Imports VB = Microsoft.VisualBasic
Imports IxveLin.CAO_module
Imports IxveLin.RTF_module
Imports IxveLin.BL_Soudures
Imports IxveLin.BL_Liaison_FROP
Imports IxveLin.BL_Liaison_UTI
Imports IxveLin.BL06_module_Eclissage
Imports IxveLin.Math2d
Imports IxveLin.COMMUN
Imports IxveLin.METAL
Imports IxveLin.Cst
Imports IxveLin.BL07_Module_EncPouPou

Partial Module BL07_Module_EncPouPou


    '--------------------------------------------------------
    Private Function BL07_TplCodes_Pla(ByRef c As String, ByRef pla As t07_Platine, ByVal nurev As Short) As String
        '--------------------------------------------------------
        Dim prev2009 As Byte 'numéro du matériau de la platine
        ' The cases below are written as the part of the code that follows the PLAD./PLAG. prefix
        ' tested by the caller, such as SEC_NOM or WLD.TX. Any code not listed returns an empty
        ' string.
        Dim densite2011 As Single 'densité de la platine [kg/dm3]
        Dim qpla As Single, prix As Single, pderev As Single
        Dim Section As t_section
        Dim valout As String = ""

        Select Case c
            Case "SEC_NOM"
                ' Gives a name such as PL10x200 for thickness e = 10 and width b = 200, each
                ' formatted by valDIM.
                valout = "PL" & valDIM(pla.e) & "x" & valDIM(pla.b)
            Case "SEC_E", "SEC_TW"
                valout = valDIM(pla.e)
            Case "SEC_B", "SEC_H"
                valout = valDIM(pla.b)
            Case "MAT" : valout = NomMateriau(pla.numat)
            Case "LNG" : valout = valDIM(pla.lng)
            Case "POIDS"
                densite2011 = Materiau(pla.numat).d
                ' Dividing by 1,000,000 turns a volume in mm³ into dm³, which matches the density
                ' in kg/dm3. For example, 500 x 200 x 10 = 1,000,000 mm³, which is 1 dm³, and at a
                ' density of 7.85 that gives 7.85 kg.
                qpla = pla.lng * pla.b * pla.e / 1000000 * densite2011
                valout = valPDS(qpla)
            Case "PRIX"
                '2010.10.22
                '---------------------------------
                prev2009 = pla.numat
                ' IIf evaluates both of its arguments, so rev(nurev) is read even when nurev is 0.
                ' Its price is then discarded, and no per-unit surcharge is added.
                pderev = IIf(nurev <> 0, rev(nurev).prix, 0)
                Section = UTI_pl2sec(pla.e, pla.b) 'créer une pseudo section d'épaisseur pla.e et de largeur pla.b
                ' Prices the plate as if it were a section profile, using the material number held
                ' in prev2009. The surcharge is then scaled by the pseudo-section's car.sp, and
                ' the line below multiplies this per-length price by the plate length.
                prix = prfPrixML(Section.nuprf, Section.pro, Section.car, prev2009) + pderev * Section.car.sp
                prix = prix * pla.lng

                valout = valPRX(prix)

            Case Else
                ' Weld, section-check and traction sub-codes are matched on what remains after
                ' their prefix. A sub-code that is not listed, such as SY under SECRDM., leaves
                ' the result empty.
                If wStrLeft(c, "WLD.") Then
                    Select Case c
                        Case "IZ" : valout = valDIM4(pla.WLD_Iz)
                        Case "SX" : valout = valSEC(pla.WLD_Sx)
                        Case "SY" : valout = valSEC(pla.WLD_Sy)
                        Case "TX" : valout = valTX(pla.WLD_tx)
                        Case "TX_OBJ" : valout = pla.WLD_Tx_Obj
                    End Select
                ElseIf wStrLeft(c, "SECRDM.") Then
                    Select Case c
                        Case "IZ" : valout = valDIM4(pla.secRDM_Iz)
                        Case "SX" : valout = valSEC(pla.secRDM_Sx)
                        Case "TX" : valout = valTX(pla.secRDM_tx)
                    End Select
                ElseIf wStrLeft(c, "TRACTION.") Then
                    Select Case c
                        ' CInt(True) is -1 in VB, so Math.Abs renders the boolean flag as 1 or 0.
                        Case "PURE" : valout = Math.Abs(CInt(pla.SymTraction))
                        Case "N_ADM" : valout = valEFP(pla.N0adm)
                        Case "N_MAX" : valout = valEFP(pla.N0max)
                        Case "TXTRV" : valout = valTX(pla.N0txtrv)
                    End Select
                End If
        End Select
        BL07_TplCodes_Pla = valout
    End Function

    '--------------------------------------------------------
    Public Function BL07_TplCodes(ByRef c As String) As String
        '--------------------------------------------------------
        Dim val35 As Single, val As Single
        Dim nupos As Short, suffixe As Short
        Dim codechamp As String = ""  'valeur remplaçant le champ

        ' Codes that reach a sub-dispatcher without matching any case return this empty string.
        ' Only the final Select further down returns "???".
        BL07_TplCodes = ""

        ' The order of these prefix tests decides which handler gets a code, so a new prefix must
        ' not be a leading part of one tested earlier.
        If wStrLeft(c, "POUD.") Then
            BL07_TplCodes = BL07_TplCodes_Pou(c, a07_BAR.PouD)
        ElseIf wStrLeft(c, "POUG.") Then
            BL07_TplCodes = BL07_TplCodes_Pou(c, a07_BAR.PouG)
        ElseIf wStrLeft(c, "PLAD.") Then
            ' Each plate is priced with the revision number of the beam on the same side, right
            ' with PouD and left with PouG.
            BL07_TplCodes = BL07_TplCodes_Pla(c, a07_VAL.PLaD, a07_BAR.PouD.nurev)
        ElseIf wStrLeft(c, "PLAG.") Then
            BL07_TplCodes = BL07_TplCodes_Pla(c, a07_VAL.PLaG, a07_BAR.PouG.nurev)
        ElseIf wStrLeft(c, "REN_BOU_EXT.") Then
            ' After REN_BOU_EXT., the side (G or D) and the position (SUP or INF) pick one of four
            ' edge-bolt records. Any other combination returns an empty string.
            If wStrLeft(c, "G.SUP.") Then
                BL07_TplCodes = BL07_TplCodes_RenBouExt(c, a07_BAR.PouG.RenBouExtSup)
            ElseIf wStrLeft(c, "G.INF.") Then
                BL07_TplCodes = BL07_TplCodes_RenBouExt(c, a07_BAR.PouG.RenBouExtInf)
            ElseIf wStrLeft(c, "D.SUP.") Then
                BL07_TplCodes = BL07_TplCodes_RenBouExt(c, a07_BAR.PouD.RenBouExtSup)
            ElseIf wStrLeft(c, "D.INF.") Then
                BL07_TplCodes = BL07_TplCodes_RenBouExt(c, a07_BAR.PouD.RenBouExtInf)
            End If
        Else

            If wStrLeft(c, "OPT.AFF_") Then
                '2020.05.28 -------------------
                codechamp = BL_GRAPH.OptAffAtt_TplCodes(c)
                '/2020.05.28 ------------------
                BL07_TplCodes = codechamp
            ElseIf c = "D.WLDW_N" Then
                ' These four exact _N codes must be tested before the D.WLDW / G.WLDF prefix
                ' branches below, because those prefixes would also match them.
                codechamp = a07_VAL.PLaD.nWldW
                BL07_TplCodes = codechamp
            ElseIf c = "D.WLDF_N" Then
                codechamp = a07_VAL.PLaD.nWldF
                BL07_TplCodes = codechamp
            ElseIf c = "G.WLDW_N" Then
                codechamp = a07_VAL.PLaG.nWldW
                BL07_TplCodes = codechamp
            ElseIf c = "G.WLDF_N" Then
                codechamp = a07_VAL.PLaG.nWldF
                BL07_TplCodes = codechamp
                '----------------------------------------------'
            ElseIf wStrLeft(c, "D.WLDW") Then
                ' The remainder has the form index_subcode. For example, with a remainder of
                ' 2_LNG, suffixe is 2, nupos = Val("2") = 2, and c becomes LNG for weld number 2.
                ' No range check is made on nupos here, unlike in the NUBOU branch.
                suffixe = InStr(c, "_")
                nupos = VB.Val(Left(c, suffixe - 1))
                c = Mid(c, suffixe + 1)
                BL07_TplCodes = BL_Soudures.TplCodes_Weld(c, a07_VAL.PLaD.WldW(nupos))

            ElseIf wStrLeft(c, "D.WLDF") Then
                suffixe = InStr(c, "_")
                nupos = VB.Val(Left(c, suffixe - 1))
                c = Mid(c, suffixe + 1)
                BL07_TplCodes = BL_Soudures.TplCodes_Weld(c, a07_VAL.PLaD.WldF(nupos))

            ElseIf wStrLeft(c, "G.WLDW") Then
                suffixe = InStr(c, "_")
                nupos = VB.Val(Left(c, suffixe - 1))
                c = Mid(c, suffixe + 1)
                BL07_TplCodes = BL_Soudures.TplCodes_Weld(c, a07_VAL.PLaG.WldW(nupos))

            ElseIf wStrLeft(c, "G.WLDF") Then
                suffixe = InStr(c, "_")
                nupos = VB.Val(Left(c, suffixe - 1))
                c = Mid(c, suffixe + 1)
                BL07_TplCodes = BL_Soudures.TplCodes_Weld(c, a07_VAL.PLaG.WldF(nupos))
                    '----------------------------------------------'
            ElseIf wStrLeft(c, "NUBOU") Then
                suffixe = InStr(c, ".")
                nupos = VB.Val(Left(c, suffixe - 1))
                c = Mid(c, suffixe + 1)
                codechamp = ""
                ' Bolt indices are 1-based and must not exceed NbBou. For a remainder of 3.X with
                ' NbBou = 2, the field stays empty instead of reaching BL07_TplCodes_bou.
                If 0 < nupos And nupos <= a07_VAL.NbBou Then
                    codechamp = BL07_TplCodes_bou(c, nupos)
                End If
                BL07_TplCodes = codechamp

            ElseIf wStrLeft(c, "TRACTION.") Then
                Select Case c
                    Case "PURE"
                        ' The combined flag is nonzero when either plate is both
                        ' symmetric-traction and has a nonzero N0max. As above, Abs(CInt()) prints
                        ' it as 0 or 1.
                        codechamp = Math.Abs(CInt((a07_VAL.PLaD.SymTraction And a07_VAL.PLaD.N0max) Or (a07_VAL.PLaG.SymTraction And a07_VAL.PLaG.N0max)))
                    Case "N_ADM"
                        codechamp = valEFP(mini(a07_VAL.PLaD.N0adm, a07_VAL.PLaG.N0adm))
                    Case "N_MAX"
                        codechamp = valEFP(maxi(a07_VAL.PLaD.N0max, a07_VAL.PLaG.N0max))
                    Case "TXTRV"
                        ' The ratio takes the smallest admissible force over both plates and the
                        ' largest maximum force. With N0adm of 50 and 40 and N0max of 30 and 60,
                        ' it is 60 / 40 = 1.5. If the traction condition is false, the field stays
                        ' empty.
                        If a07_VAL.PLaD.SymTraction And a07_VAL.PLaD.N0max Or a07_VAL.PLaG.SymTraction And a07_VAL.PLaG.N0max Then
                            val = mini(a07_VAL.PLaD.N0adm, a07_VAL.PLaG.N0adm)
                            val35 = maxi(a07_VAL.PLaD.N0max, a07_VAL.PLaG.N0max)
                            ' When the admissible value is not positive but a positive load
                            ' exists, a fixed ratio of 2 is printed. When neither is positive, "0"
                            ' is printed.
                            If val > 0 Then
                                codechamp = valTX(val35 / val)
                            ElseIf val35 > 0 Then
                                codechamp = valTX(2)
                            Else
                                codechamp = "0"
                            End If
                        End If
                End Select
                BL07_TplCodes = codechamp

            Else
                Select Case c
                    Case "TITRE_STRUCTURE" : codechamp = BOLERO1.TitreStructure
                    Case "TITRE_ATTACHE" : codechamp = BOLERO1.TitreAttache
                    Case "NULIM_GDHAUT" : codechamp = a07_VAL.LimGdHaut
                    Case "LIM_GDHAUT"
                        ' Only values 0, 1 and 2 have a label. Any other value leaves the field
                        ' empty.
                        Select Case a07_VAL.LimGdHaut
                            Case 0 : codechamp = "NON"
                            Case 1 : codechamp = "NFP22460"
                            Case 2 : codechamp = "CTICM97"
                        End Select
                    ' All of these aliases return the same friction coefficient, so templates may
                    ' use any of them.
                    Case "C_FROTT", "C_FROT", "FROTT", "FROT", "COEF_FROT", "MU" : codechamp = a07_VAL.coef_frot
                    Case "CALCUL.WLD" : codechamp = Math.Abs(CInt(a07_VAL.Calcul_Wld))
                    Case "WLD_TX_OBJ"
                        ' The objective shown comes from the plate with the larger weld ratio, and
                        ' a tie goes to the left plate. It is blanked when that ratio is 0 or when
                        ' weld calculation is off.
                        If a07_VAL.Calcul_Wld Then
                            If a07_VAL.PLaD.WLD_tx > a07_VAL.PLaG.WLD_tx Then
                                codechamp = a07_VAL.PLaD.WLD_Tx_Obj
                                If a07_VAL.PLaD.WLD_tx = 0 Then codechamp = ""
                            Else
                                codechamp = a07_VAL.PLaG.WLD_Tx_Obj
                                If a07_VAL.PLaG.WLD_tx = 0 Then codechamp = ""
                            End If
                        Else
                            codechamp = ""
                        End If
                    Case "TX_QADM" : codechamp = valTX(a07_VAL.HR_txVmax)
                    Case "TX_QADM.TY" : codechamp = valEFP(a07_VAL.HR_txVmax_Ty)
                    Case "TX_QADM.SOM_QADM" : codechamp = valEFP(a07_VAL.HR_txVmax_somQadm)
                    Case "TX_QADM.NUMAX" : codechamp = a07_VAL.HR_txVmax_numax
                    Case "TX_QADM.NUPOU" : codechamp = a07_VAL.HR_txVmax_nupou
                    Case "WLD_TX" : codechamp = valTX(maxi(a07_VAL.PLaD.WLD_tx, a07_VAL.PLaG.WLD_tx))
                    Case "CALCUL.SECRDM" : codechamp = Math.Abs(CInt(a07_VAL.VerifSecRDM))
                    Case "SECRDM.TX" : codechamp = valTX(maxi(a07_VAL.PLaD.secRDM_tx, a07_VAL.PLaG.secRDM_tx))
                    Case "VERIF.PLA_SOUDABLE" : codechamp = a07_VAL.Verif_PLA_soudable
                    ' The class number and class name are only reported when kPVs is positive.
                    ' Otherwise CLASSE_ATT gives "0" and CLASSE_ATT_NOM gives an empty string.
                    Case "CLASSE_ATT" : codechamp = IIf(kPVs > 0, a07_VAL.ClasseAttHR, "0")
                    Case "CLASSE_ATT_NOM"
                        If kPVs > 0 Then
                            Select Case a07_VAL.ClasseAttHR
                                Case e_ClasseAtt.Courante : codechamp = msgout(-883)
                                Case e_ClasseAtt.Soignée : codechamp = msgout(-884)
                            End Select
                        Else
                            codechamp = ""
                        End If
                    Case "NB_ERR", "NBERR" : codechamp = a07_VAL.nberr
                    Case "BOU.NFILEV" : codechamp = a07_VAL.NbFileV
                    Case "BOU.NFILEH" : codechamp = a07_VAL.NbBou
                    ' The total bolt count is NbFileV times NbBou, for example 2 x 4 = 8.
                    Case "BOU.NBBOU" : codechamp = a07_VAL.NbFileV * a07_VAL.NbBou
                    Case "BOU.FIC" : codechamp = a07_VAL.BouFic
                    Case "BOU.TYP" : codechamp = libbou
                    Case "BOU.CLS" : codechamp = ChgComma(a07_VAL.BouClasse.ClasBou)
                    Case "BOU.SIGADM" : codechamp = valPRS(a07_VAL.BouClasse.sig)
                    Case "BOU.COEFPV" : codechamp = kPVs
                    Case "BOU.DIA" : codechamp = a07_VAL.BouDia.diabou
                    Case "BOU.DTR" : codechamp = valDIM(a07_VAL.BouDia.DiaTrou)
                    Case "BOU.DIA_CLE" : codechamp = valDIM(a07_VAL.BouDia.DiaCle)
                    Case "BOU.DIA_RONDELLE" : codechamp = valDIM(a07_VAL.BouDia.DiaRond)
                    Case "BOU.NBGRP" : codechamp = a07_VAL.NbGrpBou
                    Case "BOU.SEC_CIS" : codechamp = valSEC(a07_VAL.BouDia.surf)
                    Case "ANGPLA"
                        codechamp = a07_BAR.angPLA
                    Case "S.MINI" : codechamp = valDIM(a07_VAL.sMINI)
                    Case "S.MAXI" : codechamp = valDIM(a07_VAL.sMAXI)
                    Case "A.MINI" : codechamp = valDIM(a07_VAL.aMINI)
                    Case "A.MAXI" : codechamp = valDIM(a07_VAL.aMAXI)
                    Case "MAX_TXTRV" : codechamp = valTX(a07_VAL.txtrv)
                    Case "MAX_TXTRV_OBJ" : codechamp = a07_VAL.txtrv_obj
                    Case "MAX_TXTRV_POU"
                        ' Only 1 (right), 0 and -1 (left) are mapped. Any other value leaves the
                        ' field empty.
                        Select Case a07_VAL.txtrv_pou
                            Case 1 : codechamp = "droite"
                            Case 0 : codechamp = ""
                            Case -1 : codechamp = "gauche"
                        End Select
                    Case Else
                        ' Unknown top-level codes show "???" in the output, unlike the empty
                        ' result from the prefixed handlers.
                        codechamp = "???"
                End Select
                BL07_TplCodes = codechamp
            End If
        End If
    End Function
End Module
