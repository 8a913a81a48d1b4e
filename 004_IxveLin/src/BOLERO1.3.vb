' Writes the joint-load tables of an RTF report, one table per attache or per attache and bar,
' with one row per load case. BL_Ed_CHAeff_treillis scans the eff0 and eff arrays of ATT_info to
' choose its force columns and then writes the rows itself. Ed_EffDonDiag and Ed_EffDon first skip
' attaches or bars whose forces are all zero, then open a table through ini_rtftab_eff and hand
' the rows to PrnEffDiag or PrnEff2, which close the table with RTFtab_end. Every routine reads
' shared module state (nbAtt, nbcas, ATT_info, uRTF, tcas, ncas), and nucas2nomnat turns a case
' index into its nature label.
Option Strict Off
Option Explicit On
Partial Module BOLERO1

#Region "Edition CHAits/effort treillis"
''' <summary>
''' b1 adds the eff0 forces of two bars and nb2 sets how many bars of eff are read. The first pass
''' covers every attache and case, so all attaches share one column layout. Each bar/component pair
''' gets a column if any attache and case exceeds 0.01 in magnitude.
''' </summary>
Public Sub BL_Ed_CHAeff_treillis(ByRef typ As COMMUN.e_JType, ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef b1 As Boolean, ByRef nb2 As Short)
    Dim ET As Boolean
    Dim sNAT As Boolean
    Dim sNUCAS As Boolean
    Dim aLIB As Boolean
    Dim prn1(,) As Boolean
    Dim prn2(,) As Boolean
    Dim fNAT As Boolean
    Dim fNUCAS As Boolean
    Dim s As String
    Dim sCol As String
    Dim pcas As Boolean
    Dim cas As Short
    Dim bar As Short
    Dim val As Short
    Dim i As Short
    Dim nu1(,) As Short
    Dim nu2(,) As Short
    ' Indices run from 1 and slot 0 is unused; prn2 and nu2 allow bars 1 to 3, so nb2 must not
    ' exceed 3.
    ReDim prn2(3, 3)
    ReDim nu1(2, 3)
    ReDim prn1(2, 3)
    ReDim nu2(3, 3)
'-recherche des effort à editer
    For i = 1 To nbAtt
        For cas = 1 To nbcas
            If b1 Then
                For bar = 1 To 2
                    For val = 1 To 3
                        If Math.Abs(ATT_info(i).eff0(bar, cas, val)) > 0.01 Then
                            prn1(bar, val) = True
                            ET = True
                        End If
                    Next val
                Next bar
            End If
            For bar = 1 To nb2
                For val = 1 To 3
                    If Math.Abs(ATT_info(i).eff(bar, cas, val)) > 0.01 Then
                        prn2(bar, val) = True
                        ET = True
                    End If
                Next val
            Next bar
        Next cas
    Next i
    ' When no force passes the threshold anywhere, nothing is written, not even the title.
    If Not ET Then Exit Sub
'- description du tableau
With AttOptED(typ)
    aLIB = .CHAeff_libCHA
    sNAT = .CHAeff_numCHA
    sNUCAS = .CHAeff_nomCHA
    pcas = .CHAeff_typCHA
End With
    ' A column that would be empty in every row is dropped. The label column (aLIB) needs a
    ' nonempty tcas, and the case-name column (sNUCAS) needs a nonempty ncas.
    For i = 1 To nbcas
        If ncas(i) <> "" Then fNUCAS = True
        If tcas(i) <> "" Then fNAT = True
    Next i
    If Not fNUCAS Then sNUCAS = False
    If Not fNAT Then aLIB = False
    ' If the name, label and type columns are all off, the number column is forced on so each row
    ' still identifies its case.
    If Not sNUCAS And Not pcas And Not aLIB Then sNAT = True
    ' These column indices stay 0 unless the header setup assigns them. The row code below fills
    ' only columns whose index is nonzero.
    Dim colNum As Short
    Dim colNAT As Short
    Dim colNAL As Short
    Dim colTYP As Short
'titre du tableau
    rtfPtitre(rtf, "#-484# - #-477#''Chargements - Efforts", "", False, False, False, False, False, False)
'boucle sur les Cas
    For i = 1 To nbAtt
    Dim nu As Integer = i
        s = ""
        If nbAtt > 1 Then s = "Attache " & i & "/" & nbAtt
'- recherche des efforts != 0
    Dim ARPXint As Single
    ' fNAT is reused here and now means "table already opened for this attache". The header is
    ' built at the first case with a nonzero force, so an attache with no forces produces no
    ' table.
    fNAT = False
        For cas = 1 To nbcas
            ' ARPXint is only a 0/1 flag. It uses an exact <> 0 test, so a case whose forces are
            ' all below 0.01 still gets a row, shown against the columns chosen in the first pass.
            ARPXint = 0
            If b1 Then
                For bar = 1 To 2
                    For val = 1 To 3
                        If ATT_info(nu).eff0(bar, cas, val) <> 0 Then ARPXint = 1
                    Next val
                Next bar
            End If
            For bar = 1 To nb2
                For val = 1 To 3
                    If ATT_info(nu).eff(bar, cas, val) <> 0 Then ARPXint = 1
                Next val
            Next bar
            If ARPXint = 1 Then
                If Not fNAT Then
                    fNAT = True
                    If uRTF Then
                        RTFtab_Raz()
                        If sNAT Then RTFtab_inicol_num(colNum, "Num", 1.2, "C")
                        If aLIB Then RTFtab_inicol(colNAL, "#-849#", 6, "", "", 1, "G", 5)
                        If sNUCAS Then RTFtab_inicol(colNAT, "#-555#", 2, "", "", 1, "G", 5)
                        If pcas Then RTFtab_inicol(colTYP, "#-774#", 6, "", "", 1, "G", 5)
                        For bar = 1 To 2
                            For val = 1 To 3
                                nu1(bar, val) = 0
                                If prn1(bar, val) Then
                                    ' Mid takes two characters of "FxFyMz": for val = 2, (2-1)*2+1
                                    ' = 3 gives "Fy". eff0 bar 1 then becomes "Fy01", and eff bar
                                    ' 2 below becomes "Fy2". The bar number is added under the Fx
                                    ' header only.
                                    sCol = Mid("FxFyMz", (val - 1) * 2 + 1, 2) & "0" & bar
                                    If ATT_info(i).bar0(bar).num > 0 And val = 1 Then sCol = sCol & "\par Barre " & ATT_info(i).bar0(bar).num
                                    If val = 3 Then
                                        RTFtab_inicol_MOM(nu1(bar, val), sCol, 0)
                                    Else
                                        RTFtab_inicol_EFP(nu1(bar, val), sCol, 0)
                                    End If
                                End If
                            Next val
                        Next bar
                        For bar = 1 To nb2
                            For val = 1 To 3
                                nu2(bar, val) = 0
                                If prn2(bar, val) Then
                                    sCol = Mid("FxFyMz", (val - 1) * 2 + 1, 2) & bar
                                    If ATT_info(i).bar(bar).num > 0 And val = 1 Then sCol = sCol & "\par Barre " & ATT_info(i).bar(bar).num
                                    If val = 3 Then
                                        RTFtab_inicol_MOM(nu2(bar, val), sCol, 0)
                                    Else
                                        RTFtab_inicol_EFP(nu2(bar, val), sCol, 0)
                                    End If
                                End If
                            Next val
                        Next bar
                        RTFtab_Start(rtf, s, True, True, Ed_Unit <> 0, 0)
                    Else
                        ' Without RTF output the whole routine stops after this message, and any
                        ' remaining attaches are not written.
                        MsgBox("à faire édition format texte")
                        Exit Sub
                    End If
                End If
                ' Columns come from the global scan, so this attache may show zeros in a column
                ' that another attache needed.
                If colNum Then RTFtab_val(colNum, cas, 0, False, e_ZeroMode.formated)
                If colNAL Then RTFtab_text(colNAL) = tcas(cas)
                If colNAT Then RTFtab_text(colNAT) = ncas(cas)
                If colTYP Then RTFtab_text(colTYP) = nucas2nomnat(cas)
                For bar = 1 To 2
                    For val = 1 To 3
                        If prn1(bar, val) Then
                            RTFtab_val(nu1(bar, val), ATT_info(nu).eff0(bar, cas, val), 0, False, e_ZeroMode.formated)
                        End If
                    Next val
                Next bar
                For bar = 1 To nb2
                    For val = 1 To 3
                        If prn2(bar, val) Then
                            RTFtab_val(nu2(bar, val), ATT_info(nu).eff(bar, cas, val), 0, False, e_ZeroMode.formated)
                        End If
                    Next val
                Next bar
                RTFtab_WriteLine(rtf, True, False, False, 0, False)
            End If
        Next cas
        ' A table is closed only if one was opened for this attache.
        If fNAT And uRTF Then RTFtab_end(rtf, True)
    Next i
End Sub
#End Region

#Region "Edition effort DIADET"
''' <summary>
''' An attache qualifies when component 1 (Fx) is nonzero for any of its ATT_nbbar bars in any case.
''' The section title is written once, before the first qualifying attache. Up to three Fx columns
''' are headed, one per bar, and fx2/fx3 stay empty when there are fewer bars. titlePDone is False
''' only for the first table.
''' </summary>
Public Sub Ed_EffDonDiag(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)
Dim fNAT As Boolean
Dim s As String
Dim titleDone As Boolean
Dim titlePDone As Boolean
Dim nu As Short
Dim cas As Short
Dim bar As Short
    Dim fx1, fx2, fx3 As String
    fx2 = ""
    fx3 = ""
'boucle sur les Cas
    For nu = 1 To nbAtt
        fNAT = False
        For cas = 1 To nbcas
            For bar = 1 To ATT_nbbar
                If ATT_info(nu).eff(bar, cas, 1) <> 0 Then fNAT = True
            Next bar
            If fNAT Then Exit For
        Next cas
        If Not fNAT Then Continue For
        If Not titleDone Then
            titleDone = True
            rtfPtitre(rtf, "#-484# - #-477# - Barres secondaires", "", False, False, False, False, False, False)
        End If

        s = ""
        If nbAtt > 1 Then s = "Attache " & nu & "/" & nbAtt
        If uRTF Then
        Dim i As Integer = nu
            fx1 = "Fx1"
            If ATT_info(i).bar(1).num > 0 Then fx1 = fx1 & "\par Barre " & ATT_info(i).bar(1).num
            If ATT_nbbar > 1 Then
                fx2 = "Fx2"
                If ATT_info(i).bar(2).num > 0 Then fx2 = fx2 & "\par Barre " & ATT_info(i).bar(2).num
            End If
            If ATT_nbbar > 2 Then
                fx3 = "Fx3"
                If ATT_info(i).bar(3).num > 0 Then fx3 = fx3 & "\par Barre " & ATT_info(i).bar(3).num
            End If
            ini_rtftab_eff(s, rtf, fx1, fx2, fx3, titlePDone)
            titlePDone = True
        Else
            ' In text mode the attache heading is printed and format 8 is emitted instead of an
            ' RTF table.
            rtfSTL(rtf, 1)
            PrintLine(Nued, s)
            Pimag(8, True)
        End If
        PrnEffDiag(rtf, nu)
    Next nu
End Sub
''' <summary>
''' Each row shows component 1 (Fx) of bars 1, 2 and 3 for one case. A row is written when any of
''' the three exceeds 0.0001 in magnitude. The table was opened by the caller, and RTFtab_end closes
''' it here in both output modes.
''' </summary>
Public Sub PrnEffDiag(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef nuatt As Short)
Dim nat As Short
Dim eff1 As Single
Dim eff2 As Single
Dim eff3 As Single
Dim nom_nat As String
Dim natobj As String
Dim str As String = imag(32, False, False)
    With ATT_info(nuatt)
        For nat = 1 To nbcas
            '---recherche des résultats non nuls---
            eff1 = .eff(1, nat, 1)
            eff2 = .eff(2, nat, 1)
            eff3 = .eff(3, nat, 1)
            If Math.Abs(eff2) > 0.0001 Or Math.Abs(eff1) > 0.0001 Or Math.Abs(eff3) > 0.0001 Then
                nom_nat = nucas2nomnat(nat)
                If uRTF Then
                    natobj = tcas(nat)
                    ' With no case label the case number is shown instead, converted to text under
                    ' Option Strict Off.
                    If natobj = "" Then natobj = nat
                    RTFtab_text(1) = natobj
                    RTFtab_text(2) = ncas(nat)
                    If NuColEff1 > 0 Then RTFtab_val(NuColEff1, eff1, 0, False, e_ZeroMode.formated)
                    If NuColEff2 > 0 Then RTFtab_val(NuColEff2, eff2, 0, False, e_ZeroMode.formated)
                    If NuColEff3 > 0 Then RTFtab_val(NuColEff3, eff3, 0, False, e_ZeroMode.formated)
                    RTFtab_text(NuColNat) = nom_nat
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)
                Else
                    ' s and v are module-level arrays read by usin to fill the format returned by
                    ' imag(32); the local str holds that format.
                    s(1) = tcas(nat)
                    s(2) = ncas(nat)
                    v(3) = eff1
                    v(4) = eff2
                    v(5) = eff3
                    s(6) = nom_nat
                    PrintLine(Nued, usin(str))
                End If
            End If
        Next nat
    End With
    RTFtab_end(rtf, False)
End Sub
#End Region

#Region "Edition CHAits/effort"
''' <summary>
''' Eff1 and Eff2 choose the bar range. With both True it is 1..ATT_nbbar, Eff1 alone gives bar 1
''' only, and Eff2 alone gives 2..ATT_nbbar. With both False the range is 2..1, so nothing is
''' written.
''' </summary>
Public Sub Ed_EffDon(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, Optional ByRef Eff1 As Boolean = True, Optional ByRef Eff2 As Boolean = True)
Dim fNAT As Boolean
Dim s As String
Dim titlePDone As Boolean
Dim nu As Short
Dim deb As Short = IIf(Eff1, 1, 2)
Dim fin As Short = IIf(Eff2, ATT_nbbar, 1)
Dim cas As Short
Dim no_bar As Short
Dim val As Short
'boucle sur les Cas
    For nu = 1 To nbAtt
        For no_bar = deb To fin
            fNAT = False
            ' A bar gets its own table only if some case has a nonzero Fx, Fy or Mz. Exit For
            ' stops the scan at the first such case.
            For cas = 1 To nbcas
                For val = 1 To 3
                    If ATT_info(nu).eff(no_bar, cas, val) <> 0 Then fNAT = True
                Next val
                If fNAT Then Exit For
            Next cas
            If Not fNAT Then Continue For

            s = ""
            If nbAtt > 1 Then s = "Attache " & nu & "/" & nbAtt
            ' Example: with 3 attaches and 2 bars the heading reads "Attache 2/3 Barre 1/2".
            If nbAtt > 1 And ATT_nbbar > 1 Then s = s & " "
            If ATT_nbbar > 1 Then s = s & "Barre " & no_bar & "/" & ATT_nbbar

            If uRTF Then
' The joint type limits the columns: TubeBride shows Fx only, Clip_AngleSimple shows Fx and Fy,
' and any other type shows Fx, Fy and Mz.
Select Case ATT_typ
    Case COMMUN.e_JType.TubeBride
                ini_rtftab_eff(s, rtf, "Fx", "", "", titlePDone)
    Case COMMUN.e_JType.Clip_AngleSimple
                ini_rtftab_eff(s, rtf, "Fx", "Fy", "", titlePDone)
    Case Else
                ini_rtftab_eff(s, rtf, "Fx", "Fy", "Mz", titlePDone)
End Select
                titlePDone = True
            Else
                rtfSTL(rtf, 1)
                PrintLine(Nued, s)
                Pimag(31, True)
            End If
            PrnEff2(rtf, nu, no_bar)
        Next no_bar
    Next nu
End Sub
#End Region

#Region "convert nuCas To nomNat"
''' <summary>
''' The label is built by walking cases 1..icas and counting earlier cases of the same nature, so
''' the result belongs to case icas. Example: natures WIND, RDM, WIND with icas = 3 give NuVent = 2,
''' so "VENT2". If icas is 0 or less the loop does not run and the result is "".
''' </summary>
Public Function nucas2nomnat(ByRef icas As Short) As String
    nucas2nomnat = ""
Dim nuELU, nuEXPL, nupont As Short
Dim k As Short
Dim nuforc As Short
Dim nuTemp As Short
Dim NuVent As Short
Dim nuSism As Short
    For k = 1 To icas
        If nat(k) = COMMUN.e_CaseType.EQ Then  'sismique
            nuSism = nuSism + 1
            nucas2nomnat = "SISMIQ " & nuSism
        ElseIf nat(k) = COMMUN.e_CaseType.RDM Then  'RDM
            nuELU = nuELU + 1
            nucas2nomnat = "RDM " & nuELU
        ElseIf nat(k) = COMMUN.e_CaseType.PERM Then  'permanent
            ' Permanent, snow and accidental cases get fixed labels with no counter, so repeated
            ' cases of these natures share one label.
            nucas2nomnat = "CP"
        ElseIf nat(k) = COMMUN.e_CaseType.SNOW Then 'neige
            nucas2nomnat = "NEIGE"
        ElseIf nat(k) = COMMUN.e_CaseType.ACC Then 'accidentel
            nucas2nomnat = "N ACC"
        ElseIf nat(k) = COMMUN.e_CaseType.WIND Then ' vent
            NuVent = NuVent + 1
            nucas2nomnat = "VENT" & NuVent
        ElseIf nat(k) = COMMUN.e_CaseType.TEMP Then 'temperature
            nuTemp = nuTemp + 1
            nucas2nomnat = "TEMP" & nuTemp
        ElseIf nat(k) = COMMUN.e_CaseType.PR Then
            nupont = nupont + 1
            nucas2nomnat = "PONT" & xNUpont(nupont)
        ElseIf nat(k) = COMMUN.e_CaseType.Ex1 Then  'Explosion
            ' Ex1 adds 2 to nuEXPL, so after one Ex1 case the next Ex2 case is labelled with
            ' xNUpont(3).
            nuEXPL = nuEXPL + 1
            nucas2nomnat = "EXPL1"
            nuEXPL = nuEXPL + 1
        ElseIf nat(k) = COMMUN.e_CaseType.Ex2 Then  'Explosion
            nuEXPL = nuEXPL + 1
            nucas2nomnat = "EXPL" & xNUpont(nuEXPL)
        ElseIf nat(k) = COMMUN.e_CaseType.ELU Then  'BAEL
            nuforc = nuforc + 1
            nucas2nomnat = "ELU" & nuforc
        Else
            nucas2nomnat = "????"
        End If
    Next k
End Function
#End Region

''' <summary>
''' Writes the rows for a single bar: Fx, Fy and Mz are eff components 1 to 3 of bar nubar. The
''' caller opens the table and this routine closes it.
''' </summary>
Public Sub PrnEff2(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef nuatt As Short, ByRef nubar As Short)
Dim nat As Short
Dim eff1 As Single
Dim eff2 As Single
Dim eff3 As Single
Dim nom_nat As String
Dim natobj As String
Dim str As String = imag(32, False, False)
    With ATT_info(nuatt)
        For nat = 1 To nbcas
            '---recherche des résultats non nuls---
            eff1 = .eff(nubar, nat, 1)
            eff2 = .eff(nubar, nat, 2)
            eff3 = .eff(nubar, nat, 3)
            ' A non-RDM case is always printed, even when all its forces are zero. An RDM case is
            ' printed only when some component exceeds 0.0001.
            If Math.Abs(eff2) > 0.0001 Or Math.Abs(eff1) > 0.0001 Or Math.Abs(eff3) > 0.0001 _
            Or CMN_CM.nat(nat) <> COMMUN.e_CaseType.RDM Then 'RDM
                nom_nat = nucas2nomnat(nat)
                If uRTF Then
                    natobj = tcas(nat)
                    ' Snow rows get a second line in the label cell holding message -589 and the
                    ' value of NeigeCoefExtrem. Unlike PrnEffDiag, an empty tcas is not replaced
                    ' by the case number.
                    If CMN_CM.nat(nat) = COMMUN.e_CaseType.SNOW Then
                        natobj = natobj & "\par (" & msgout(-589, "", "", "") & "=" & NeigeCoefExtrem & ")"
                    End If
                    RTFtab_text(1) = natobj
                    RTFtab_text(2) = ncas(nat)
                    If NuColEff1 > 0 Then RTFtab_val(NuColEff1, eff1, 0, False, e_ZeroMode.formated)
                    If NuColEff2 > 0 Then RTFtab_val(NuColEff2, eff2, 0, False, e_ZeroMode.formated)
                    If NuColEff3 > 0 Then RTFtab_val(NuColEff3, eff3, 0, False, e_ZeroMode.formated)
                    RTFtab_text(NuColNat) = nom_nat
                    RTFtab_WriteLine(rtf, False, False, False, 0, False)
                Else
                    s(1) = tcas(nat)
                    s(2) = ncas(nat)
                    v(3) = eff1
                    v(4) = eff2
                    v(5) = eff3
                    s(6) = nom_nat
                    PrintLine(Nued, usin(str))
                End If
            End If
        Next nat
    End With
    RTFtab_end(rtf, False)
End Sub

End Module
