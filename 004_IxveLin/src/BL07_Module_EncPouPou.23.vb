' Checks a bolted beam connection for one load case and keeps the worst results across cases.
' BL07_Calcul_Verif projects the reference forces onto the beam axis, flags an axial force above
' pou.Nadm91 as a07_VAL.art91 allows, then calls BL07_calcul_Verif_Qadm and finally derives the
' design moment MzCAL with its axial-force part kFX. BL07_calcul_Verif_Qadm picks between
' preloaded slip-resistant bolts (METAL.kPVs > 0) and ordinary bolts checked by VBOU_verif.
' Running maxima live in a07_VAL and pou, keyed by numax. The caller's ini_Qadm_HR flag makes the
' input-data diagnostics appear only once.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Module BL07_Module_EncPouPou

#Region "verif des boulons"
    'Verification des boulons
    Private Sub BL07_calcul_Verif_Qadm( _
                            ByRef pou As t07_Poutre, _
                            ByRef Ty As Single, _
                            ByRef Mz As Single, _
                            ByRef fx As Single, _
                            ByRef Nb As Int16, _
                            ByRef ini_Qadm_HR As Boolean, _
                            ByVal numax As Int16, _
                            ByVal coté As Short)


        Dim i As Int16
        Dim Ni As Single
        Dim Qadm As Single
        Dim N_f1 As String
        Dim N_f2 As String
        ' Work record for the bolt check; it is filled from a07_VAL and copied into a07_VAL.vbou
        ' when retained.
        Dim b As New mdl_verifBOU.t_verifBOU(0)
        Dim tx As Single

        N_f1 = "" : N_f2 = ""

        b.kPVs = METAL.kPVs : b.kPVu = METAL.kPVu
        b.nuf = a07_VAL.coef_frot : b.ClasseAtt = a07_VAL.ClasseAttHR
        b.BouCls = a07_VAL.BouClasse
        b.BouDia = a07_VAL.BouDia : b.BouFic = a07_VAL.BouFic
        b.BouDia.diabou = a07_VAL.BouDia.diabou
        b.Filetage_NoCis = a07_VAL.Filetage_NoCis
        b.nb_PlanCis = 1
        ' Nb is ByRef, so the caller also gets the total bolt count, bolts per row times rows.
        Nb = a07_VAL.NbBou * a07_VAL.NbFileV


        ' A positive kPVs selects preloaded bolts; the else branch handles ordinary bolts.
        If METAL.kPVs > 0 Then
            b.norme = "NFP22-460"


            BOLERO1.nuf = a07_VAL.coef_frot
            ' A non-positive friction coefficient falls back to 0.3. It is reported only while
            ' ini_Qadm_HR is still False.
            If BOLERO1.nuf <= 0 Then
                If Not ini_Qadm_HR Then
                    Call BL07_AjErr("#-879# ", "#-882#=" & CStr(BOLERO1.nuf))
                End If
                BOLERO1.nuf = 0.3
            End If


            Select Case a07_VAL.ClasseAttHR
                Case e_ClasseAtt.Soignée : b.coefClasseAtt = 1.1
                Case e_ClasseAtt.Courante : b.coefClasseAtt = 1
                Case Else : b.coefClasseAtt = 1
                    If Not ini_Qadm_HR Then
                        Call BL07_AjErr("#-879# ", _
                            "classe d'attache=" & CStr(a07_VAL.ClasseAttHR))
                    End If
            End Select


            Dim f As Single, Qadm0max As Single
            Dim sig As Single
            Dim PvS As Single
            Dim Ni0 As Single


            ' The preload is Pv = kPVs * sig * f, using the bolt's stress area and the stress of
            ' its grade.
            f = b.BouDia.surf : sig = b.BouCls.sig
            b.Pv = b.kPVs * sig * f : PvS = b.Pv
            If Not ini_Qadm_HR Then
                If f <= 0 Then Call BL07_AjErr("#-879# ", "section filetée=" & Format_SEC(f))
                If sig <= 0 Then Call BL07_AjErr("#-879# ", "\symbol s\sub adm \nosupersub =" & Format_PRS(sig))
            End If
            ' From here on, later calls skip the data diagnostics above.
            ini_Qadm_HR = True
            Qadm0max = 0

            'calcul du Ni des boulons
            Select Case Mz
                Case Is > 0 'si Mz>0 il y a compression à la semelle sup
                    For i = 1 To a07_VAL.NbBou
                        If pou.PIVsup.MzRES <> 0 Then
                            With pou.BOUinf(i)
                                ' For Mz > 0 the tension comes from the lower bolts, reduced by
                                ' their reduc factor and scaled by the ratio of the applied moment
                                ' to the resisting moment.
                                Ni0 = .Ni * .reduc
                            End With
                            Ni0 *= Mz / pou.PIVsup.MzRES
                            ' Slip resistance per bolt is the class coefficient times friction
                            ' times the remaining preload. Example: 1.1 * 0.3 * (100 - 20) = 26.4.
                            Qadm = b.coefClasseAtt * BOLERO1.nuf * (PvS - Ni0)
                            ' When tension exceeds the preload, the resistance goes negative; it
                            ' is reported and counted as zero.
                            If Qadm < 0 Then
                                Call BL07_AjErr("#-879# ", _
                                  "#-746#=" & valEFP(Ni0) & " > Pv=" & Format_EFP(PvS))
                                Qadm = 0
                            End If
                            Qadm0max += Qadm
                        End If
                    Next
                    ' The per-row sum is doubled, so two bolts per row are assumed.
                    Qadm0max *= 2

                Case Is < 0 'si Mz<0 il y a compression à la semelle inf
                    For i = 1 To a07_VAL.NbBou
                        If pou.PIVinf.MzRES <> 0 Then
                            With pou.BOUsup(i)
                                Ni0 = .Ni * .reduc
                            End With
                            ' For a negative moment the upper bolts are used with -Mz, which keeps
                            ' the ratio positive.
                            Ni0 *= -Mz / pou.PIVinf.MzRES 'sens opposé
                            Qadm = b.coefClasseAtt * BOLERO1.nuf * (PvS - Ni0)
                            If Qadm < 0 Then
                                Call BL07_AjErr("#-879# ", _
                                    "#-746#=" & valEFP(Ni0) & " > Pv=" & Format_EFP(PvS))
                                Qadm = 0
                            End If
                            Qadm0max += Qadm
                        End If
                    Next
                    Qadm0max *= 2

                Case Else 'sinon (Mz=0) alors Ni au prorata des nB
                    ' With no moment, only a positive (tensile) fx is shared equally among the Nb
                    ' bolts; compression leaves the full preload.
                    If fx > 0 Then
                        Ni0 = (fx) / Nb
                    Else 'sinon on ne tient pas compte de fx
                        Ni0 = 0
                    End If
                    Qadm = b.coefClasseAtt * BOLERO1.nuf * (PvS - Ni0) 'QadmS
                    If Qadm < 0 Then
                        Call BL07_AjErr("#-879# ", _
                            "#-746#=" & valEFP(Ni0) & " > Pv=" & Format_EFP(PvS))
                        Qadm = 0
                    End If
                    ' Here every bolt has the same resistance, so the total is Qadm times Nb.
                    Qadm0max = Qadm * Nb 'Qadm total
            End Select

            ' Usage ratio of the shear to the total slip resistance. Only the largest ratio and
            ' its case data are kept.
            tx = Abs(Ty) / Qadm0max 'tx=rapport Vmax/Qadm
            If tx > a07_VAL.HR_txVmax Then
                a07_VAL.HR_txVmax = tx
                a07_VAL.HR_txVmax_somQadm = Qadm0max
                a07_VAL.HR_txVmax_Ty = Ty
                a07_VAL.HR_txVmax_numax = numax
                a07_VAL.HR_txVmax_nupou = coté
            End If

            ' In this branch a07_VAL.vbou is overwritten on every call, whatever the ratio.
            a07_VAL.vbou.setFrom(b)

        Else 'sinon si boulon à froid

            Dim Ni_MAX As Single
            'boulonnerie rasants

            Ni_MAX = 0
            ' Ni_MAX starts at 0, so only positive tensions are retained. If none is positive, N
            ' stays 0 and the formula strings stay empty.
            Select Case Mz
                Case Is > 0
                    For i = 1 To a07_VAL.NbBou
                        If pou.PIVsup.MzRES <> 0 Then
                            Ni = pou.BOUinf(i).Ni * Mz / pou.PIVsup.MzRES
                            If Ni > Ni_MAX Then
                                Ni_MAX = Ni 'on cherche le Ni max à l'ELU
                                ' N_f1 and N_f2 hold the symbolic and numeric forms of the
                                ' governing tension for the report.
                                N_f1 = "N" & CStr(i) & "*Mc/Mr"
                                N_f2 = valEFP(pou.BOUinf(i).Ni) & "*" & _
                                    valMOM(Mz) & "/" & valMOM(pou.PIVsup.MzRES)
                            End If
                        End If
                    Next
                Case Is < 0
                    For i = 1 To a07_VAL.NbBou
                        If pou.PIVinf.MzRES <> 0 Then
                            Ni = pou.BOUsup(i).Ni * (-Mz) / pou.PIVinf.MzRES
                            If Ni > Ni_MAX Then
                                Ni_MAX = Ni 'on cherche le Ni max à l'ELU
                                N_f1 = "N" & CStr(i) & "*Mc/Mr"
                                N_f2 = valEFP(pou.BOUsup(i).Ni) & "*" & _
                                    valMOM(-Mz) & "/" & valMOM(pou.PIVinf.MzRES)
                            End If
                        End If
                    Next
                Case Else
                    ' With no moment, the tension is fx shared equally; it may be negative here.
                    Ni_MAX = fx / Nb 'sinon Ni au prorata des nB
                    N_f1 = "Fx/nB"
                    N_f2 = valEFP(fx) & "/" & CStr(Nb)
            End Select
            b.N = Ni_MAX : b.N_f1 = N_f1 : b.N_f2 = N_f2


            ' Shear is shared equally among all Nb bolts.
            b.V = Ty / Nb : b.V_f1 = "Ty/nB" : b.V_f2 = valEFP(Ty) & "/" & CStr(Nb)
            With b
                ' VBOU_verif fills b.tx from N and V.
                Call VBOU_verif(b)
            End With

            ' The stored check is replaced only when this case gives a higher ratio.
            If b.tx > a07_VAL.vbou.tx Then a07_VAL.vbou.setFrom(b)

        End If


    End Sub


    'verification stricte de l'assemblage ELU 'NB!! ne teste pas si les ailes sont en chape
    Private Sub BL07_Calcul_Verif( _
                            ByRef pou As t07_Poutre, _
                            ByRef pla As t07_Platine, _
                            ByRef Nb As Int16, _
                            ByRef wCOTE As String, _
                            ByRef Mz As Single, _
                            ByRef MzCAL As Single, _
                            ByRef fx As Single, _
                            ByRef Fx0 As Single, _
                            ByRef Ty As Single, _
                            ByRef Ty0 As Single, _
                            ByRef kFX As Single, _
                            ByRef numax As Int16, _
                            ByRef ini_Qadm_HR As Boolean, _
                            ByVal coté As Short)

        'résolution Fx,Ty,Mz à l'aplomb de la poutre
        fx = Fx0 * Sin(BOLERO1.ang) - Ty0 * Cos(BOLERO1.ang) 'Ref->poutre
        ' fx and Ty are written back to the caller, who passes zero angle-free values in Fx0 and
        ' Ty0.
        Ty = Fx0 * Cos(BOLERO1.ang) + Ty0 * Sin(BOLERO1.ang) 'Ref->poutre

        Dim oki As Boolean

        Dim T As Single = Mz
        ' A moment below 0.1 % of the axial force counts as zero, but only for the out-of-limit
        ' test below.
        If Abs(Mz) < Abs(fx) * 0.001F Then T = 0


        If Abs(fx) > pou.Nadm91 And T <> 0 Then 'si Fx hors norme
            oki = True
            ' art91 selects which excess is reported: 0 none, 1 both signs, 2 compression only, 3
            ' tension only. Any other value reports both.
            Select Case a07_VAL.art91
                Case 0 : oki = False
                Case 1 : oki = True
                Case 2 : oki = (fx < 0)
                Case 3 : oki = (fx > 0)
            End Select

            If oki Then
                ' pou.Nmax91 keeps the signed force of the case with the largest magnitude.
                If Abs(fx) > Abs(pou.Nmax91) Then
                    pou.Nmax91 = fx
                    pou.Nmax91_numax = numax
                End If
                Call BL07_AjErr(wCOTE, "Fx hors norme=" & _
                    valEFP(fx) & ">" & valEFP(pou.Nadm91) & Unit_EFP())
            End If
        End If

        'calcul Qadm
        Call BL07_calcul_Verif_Qadm(pou, Ty, Mz, fx, Nb, ini_Qadm_HR, numax, coté)


        'verif découpage:  ni->tabCIS1 ti->tabCIS2 fx->tabCIS3 
        Select Case Mz
            Case 0 'cet état est conduit en général (après résolution) (si Mz=0)
                ' With no moment, only the largest axial force is recorded on the plate.
                pla.N0max = Math2d.maxi(pla.N0max, fx)

            Case Is < 0 'position sup/fx traction
                If fx > 0 Then
                    ' fx is ByRef, so the clipped value also reaches the caller; the Qadm check
                    ' above has already used the unclipped value.
                    fx = Math2d.mini(fx, pou.Nadm91) ' Fx=10000 : si Nadm91=9994 ; on limite l'effort à 9994
                End If

                ' Extra moment from the axial force, using the inner flange area b * es of the
                ' lower pivot over pou.a, times pou.PIV_hp.
                kFX = fx * pou.PIV_hp * (pou.PIVinf.b * pou.PIVinf.es / pou.a)


                ' kFX is kept only if it does not leave the sum negative. Example: Mz=-50, kFX=20
                ' gives -30, so kFX becomes 0 and MzCAL=50. With kFX=70 the sum is 20, so
                ' MzCAL=20.
                If Mz + kFX < 0 Then kFX = 0
                MzCAL = Abs(Mz + kFX)

                ' The largest design moment and its case are stored per pivot.
                If MzCAL > pou.PIVinf.MzCAL Then 'Mémorise le Mmax de ce mode de calcul
                    pou.PIVinf.MzCAL = MzCAL
                    pou.PIVinf.MzCAL_numax = numax
                End If

            Case Is > 0 'position inf/fx traction
                If fx < 0 Then
                    fx = Math2d.maxi(fx, -pou.Nadm91) ' Fx=-10000 : si Nadm91=9994 ; on limite l'effort à 9994
                End If

                ' Mirror of the negative-moment case, using the upper pivot; kFX is dropped when
                ' Mz + kFX stays positive.
                kFX = fx * pou.PIV_hp * (pou.PIVsup.b * pou.PIVsup.es / pou.a)

                If Mz + kFX > 0 Then kFX = 0
                MzCAL = Abs(Mz + kFX)
                If MzCAL > pou.PIVsup.MzCAL Then 'Mémorise le Mmax de ce mode de calcul
                    pou.PIVsup.MzCAL = MzCAL
                    pou.PIVsup.MzCAL_numax = numax
                End If
        End Select


    End Sub
#End Region


End Module
