' Prints the load-case tables, the extreme-effort tables and the bolt data sheet of a joint
' report. The shared flag uRTF picks the output. When it is set, output goes into an RTF document
' through the RTFtab_* table helpers. Otherwise it goes to file Nued as text lines, formatted by
' usin with layouts from imag/imagex. In text mode, values reach the layouts through the shared
' arrays s and v, which are filled just before each Print or PrintLine. PrnEffMax relies on
' LigneEffMax, which either collects one table row per extreme or prints it at once. The module
' also saves and reloads the RepPage/RepPag2 strings and the load-case list, and dispatches data
' saving by joint type.
Imports System.Math

Partial Module BOLERO1

    ''' <summary>
    ''' For each load case 1 to 80, prints the three efforts eff(case,1..3) with the case label, the
    ''' case name and a nature tag. An RDM case is skipped when all three magnitudes are at most
    ''' 0.0001, but cases of any other nature are printed even when their efforts are zero. Counters
    ''' number the tags in print order, so the third printed seismic case is tagged "SISMIQ 3"
    ''' whatever its case number.
    ''' </summary>
    Public Sub PrnEff(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef eff As Double(,))
        Dim nucas As Short
        Dim Nom As String

        Dim nucatSIM As Short, nucatPT As Short, nucatS As Short, nucatEx As Short, nucatrdm As Short, nucatV As Short

        Dim nupt2 As Short

        ' The efforts are narrowed from Double to Single before they are tested and printed.
        Dim ef1 As Single, ef2 As Single, ef3 As Single
        Dim imp2 As String
        Dim nn2 As Boolean, init0 As Boolean
        Dim v0 As Single
        ' The text-mode line layout is fetched once and reused by usin for every row.
        imp2 = imag(32, False, False)
        nucatS = 0
        nupt2 = 0
        nucatV = 0
        For nucas = 1 To 80
            ef1 = eff(nucas, 1)
            ef2 = eff(nucas, 2)
            ef3 = eff(nucas, 3)
            If Abs(ef2) > 0.0001 Or Abs(ef1) > 0.0001 Or Abs(ef3) > 0.0001 Or CMN_CM.nat(nucas) <> e_CaseType.RDM Then
                Select Case CMN_CM.nat(nucas)
                Case e_CaseType.EQ
                    nucatSIM = nucatSIM + 1
                    Nom = "SISMIQ " & nucatSIM
                Case e_CaseType.RDM
                    nucatrdm = nucatrdm + 1
                    Nom = "RDM " & nucatrdm
                Case e_CaseType.PERM
                    Nom = "CP"
                Case e_CaseType.SNOW
                    Nom = "NEIGE"
                    nucatS = nucatS + 1
                Case e_CaseType.TEMP
                    Nom = "TEMP"
                    nucatPT = nucatPT + 1
                Case e_CaseType.ACC
                    Nom = "N ACC"
                    nucatS = nucatS + 1
                Case e_CaseType.WIND
                    nucatV = nucatV + 1
                    Nom = "VENT " & nucatV
                ' Bridge cases are numbered in pairs through xnupont: the first PR case gives
                ' "PONT 1 1/2", the second "PONT 1 2/2" and the third "PONT 2 1/2".
                Case e_CaseType.PR
                    nupt2 = nupt2 + 1
                    Nom = "PONT" & xnupont(nupt2)
                Case e_CaseType.EX1
                    nucatEx = nucatEx + 1
                    Nom = "EXPL1"
                    nucatEx = nucatEx + 1
                ' EX2 tags come from xnupont on the explosion counter, which EX1 cases also
                ' advance.
                Case e_CaseType.EX2
                    nucatEx = nucatEx + 1
                    Nom = "EXPL" & xnupont(nucatEx)
                Case e_CaseType.ELU
                    Nom = "ELU"
                Case Else
                    Nom = "????"
                End Select
                ' Only effort columns with a positive index get a value. Columns 1 and 2 always
                ' receive the label and the name.
                If uRTF Then
                    RTFtab_text(1) = tcas(nucas)
                    RTFtab_text(2) = ncas(nucas)
                    If NuColEff1 > 0 Then
                        ' v0 and init0 are reset before each RTFtab_val call, so every column
                        ' starts from the same values.
                        v0 = 0 : init0 = False
                        RTFtab_val(NuColEff1, ef1, v0, init0, e_ZeroMode.formated)
                    End If
                    If NuColEff2 > 0 Then
                        v0 = 0 : init0 = False
                        RTFtab_val(NuColEff2, ef2, v0, init0, e_ZeroMode.formated)
                    End If
                    If NuColEff3 > 0 Then
                        v0 = 0 : init0 = False
                        RTFtab_val(NuColEff3, ef3, v0, init0, e_ZeroMode.formated)
                    End If
                    RTFtab_text(NuColNat) = Nom
                    nn2 = False : init0 = False
                    RTFtab_WriteLine(rtf, nn2, init0, False, 0, False)
                Else
                    ' Text mode fills slots 1 to 6 of s/v, which the imp2 layout reads, then
                    ' writes the line.
                    s(1) = tcas(nucas)
                    s(2) = ncas(nucas)
                    v(3) = ef1
                    v(4) = ef2
                    v(5) = ef3
                    s(6) = Nom
                    PrintLine(Nued, usin(imp2))
                End If
            End If
        Next nucas
        ' RTFtab_end is called after the loop in both output modes.
        nn2 = False : RTFtab_end(rtf, nn2)
        nupt2 = nupt2 + nucatEx
    End Sub

    ''' <summary>
    ''' Reports the effCM rows 1 to 5 that hold extreme efforts, each paired with the combination
    ''' index and position from its own pair of globals. A row is skipped when its governing
    ''' component is below 0.001 in magnitude.
    ''' </summary>
    Public Sub PrnEffMax(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef nuIMAGE As Short, ByRef apos() As TautrePos, Optional ByRef V2 As Boolean = False)
        Dim k As Short, imp As String
        Dim CasMax As String = ""
        ' These are row buffers for the RTF table, filled from index 1 by LigneEffMax, with k as
        ' their count. At most 5 rows are filled because five extremes are tested.
        Dim posmax(10) As String, poscmb(10) As String, Cmax(10) As String, ef1(10) As Double, ef2(10) As Double, ef3(10) As Double, gotmax As Boolean
        Dim init0 As Boolean
        Dim u As Short, il As Short
        Dim nucol As Short
        Dim v As Single
        Dim rr As Boolean
        imp = imag(35, False, False)
        ' The governing component is column 2 for row 3, column 1 for rows 1 and 2, and column 3
        ' for rows 4 and 5. The order of the calls sets the row order and decides which extreme's
        ' efforts a merged row keeps.
        If Abs(effCM(3, 2)) >= 0.001 Then
            nucol = NuColEff2
            LigneEffMax(CasMax, iCmbMaxAbsF2, V2, nuposMaxAbsF2, apos, nuIMAGE, 3, gotmax, il, k, posmax, poscmb, Cmax, ef1, ef2, ef3, imp)
        End If
        If Abs(effCM(2, 1)) >= 0.001 Then
            nucol = NuColEff1
            LigneEffMax(CasMax, iCmbMaxF1, V2, nuposMaxF1, apos, nuIMAGE, 2, gotmax, il, k, posmax, poscmb, Cmax, ef1, ef2, ef3, imp)
        End If
        If Abs(effCM(1, 1)) >= 0.001 Then
            nucol = NuColEff1
            LigneEffMax(CasMax, iCmbMinF1, V2, nuposMinF1, apos, nuIMAGE, 1, gotmax, il, k, posmax, poscmb, Cmax, ef1, ef2, ef3, imp)
        End If
        If Abs(effCM(4, 3)) >= 0.001 Then
            nucol = NuColEff3
            LigneEffMax(CasMax, iCmbMaxMz, V2, nuposMaxMz, apos, nuIMAGE, 4, gotmax, il, k, posmax, poscmb, Cmax, ef1, ef2, ef3, imp)
        End If
        If Abs(effCM(5, 3)) >= 0.001 Then
            nucol = NuColEff3
            LigneEffMax(CasMax, iCmbMinMz, V2, nuposMinMz, apos, nuIMAGE, 5, gotmax, il, k, posmax, poscmb, Cmax, ef1, ef2, ef3, imp)
        End If
        ' A merged row lists several extreme labels in Cmax, separated by RTF paragraph breaks.
        ' Its three effort values are those of the first extreme added for that position and
        ' combination.
        If uRTF Then
            For u = 1 To k
                If NuColPos > 0 Then RTFtab_text(NuColPos) = posmax(u)
                If NuColMax > 0 Then RTFtab_text(NuColMax) = Cmax(u)
                If NuColEff1 > 0 Then v = ef1(u) : init0 = False : RTFtab_val(NuColEff1, v, 0, init0, e_ZeroMode.formated)
                If NuColEff2 > 0 Then v = ef2(u) : init0 = False : RTFtab_val(NuColEff2, v, 0, init0, e_ZeroMode.formated)
                If NuColEff3 > 0 Then v = ef3(u) : init0 = False : RTFtab_val(NuColEff3, v, 0, init0, e_ZeroMode.formated)
                RTFtab_text(NuColCmb) = poscmb(u)
                rr = False : init0 = False
                RTFtab_WriteLine(rtf, rr, init0, False, 0, False)
            Next u
        End If
        rr = True : RTFtab_end(rtf, rr)
    End Sub

    ''' <summary>
    ''' k receives the combination label and is compared with Lcmb. nl is the running row count of
    ''' the caller's buffers, and il serves as the loop index. The position text comes from n: with
    ''' V2 it is the number itself. Otherwise -1 gives an empty string, 0 gives assUTI and any other
    ''' value gives the name of apos(n).
    ''' </summary>
    Public Sub LigneEffMax(ByRef k As String, ByRef nucmb As t_NewNuCmb, ByRef V2 As Boolean, ByRef n As Short,
                                ByRef apos() As TautrePos,
                                ByRef nuIMAGE As Short, ByRef l As Short,
                                ByRef trouve As Boolean, ByRef il As Short, ByRef nl As Short,
                                ByRef Lpos() As String, ByRef Lcmb() As String, ByRef Lmax() As String,
                                ByRef Lef1() As Double, ByRef Lef2() As Double, ByRef Lef3() As Double, ByRef im As String)
        k = CasMax_Libellé(nucmb)
        If V2 Then
            s(1) = CStr(n)
        Else
            Select Case n
            Case -1
                s(1) = "" : GoTo ET1
            Case 0
                s(1) = assUTI : GoTo ET1
            End Select
            s(1) = (apos(n).nom)
        End If
' s(2) holds the label of extreme l taken from text image nuIMAGE, and is set in both modes.
ET1:      s(2) = imagex(nuIMAGE, l)
        If uRTF Then
            trouve = False
            ' A row matches only when both its position text and its combination label are equal.
            ' For example, if max F1 and min F1 occur at the same position under the same
            ' combination, the second call appends its label under the first instead of adding a
            ' row. The loop does not stop at the first match.
            For il = 1 To nl
                If Lpos(il) = s(1) And Lcmb(il) = k Then
                    trouve = True
                    If Lmax(il) > "" Then Lmax(il) = Lmax(il) & "\par "
                    Lmax(il) = Lmax(il) & s(2)
                End If
            Next il
            ' A new row copies all three efforts of effCM row l, not only the governing one.
            If Not trouve Then
                nl = nl + 1
                Lpos(nl) = s(1)
                Lcmb(nl) = k
                Lmax(nl) = s(2)
                Lef1(nl) = effCM(l, 1)
                Lef2(nl) = effCM(l, 2)
                Lef3(nl) = effCM(l, 3)
            End If
        Else
            ' Text mode prints each extreme at once, with no merging, using s(1) and s(2) set
            ' above as fields of the same line.
            v(3) = effCM(l, 1)
            v(4) = effCM(l, 2)
            v(5) = effCM(l, 3)
            s(6) = k
            PrintLine(Nued, usin(im))
        End If
    End Sub
    ''' <summary>
    ''' Prints the bolt sheet. It starts with a table of bolt classes, capped at 9 columns. When
    ''' kPVs is positive, it adds one row per bolt giving kPVs × class stress × bolt area for each
    ''' class. It ends with one geometry line per bolt. kPVs = 0 selects wording variant 2 of image
    ''' 123 and subtitle 114 instead of 130.
    ''' </summary>
    Public Sub PrnFicBou(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)
        Dim ib As Short
        Dim striF As String
        Dim strif2 As String
        Dim strif3 As String
        Dim strif4 As String
        Dim stri2 As String
        Dim nuImagX As Short, ni As Short, Nptcol As Short, nu99 As Short

        rtfPtitre(rtf, 113, " " & ficbou, False, False, False, False, False, False)

        nuImagX = 1
        If kPVs = 0 Then nuImagX = 2
        Print(Nued, imag(115, False, False) & imagex(116, nuImagX))

        If kPVs > 0 Then v(1) = kPVs : Pusin(117, True) Else stl()

        If kPVs = 0 Then nu99 = 114 Else nu99 = 130
        Pnusoutitre(nu99, "", True, True)

        ' Visual Basic names are case-insensitive, so striF3 here is the same variable as strif3.
        strif2 = imagex(122, 1)
        striF3 = imagex(122, 2)
        strif4 = imagex(122, 3)
        stri2 = imagex(122, 4)

        Print(Nued, imag(119, False, False))

        ' Classes beyond the ninth are not printed.
        Nptcol = nclas : If Nptcol > 9 Then Nptcol = 9
        For ib = 1 To Nptcol
            v(1) = Clas(ib).ClasBou
            ' Print writes without ending the line, so the cells of one row stay on the same line.
            Print(Nued, usin(strif2))
        Next ib

        stl()
        s(1) = imagex(123, nuImagX)
        Print(Nued, usin(imag(120, False, False)))
        For ib = 1 To Nptcol
            v(1) = Clas(ib).sig
            Print(Nued, usin(strif4))
        Next ib

        stl()
        If kPVs > 0 Then
            For ni = 1 To nbou
                s(1) = "Pv D=" & bou(ni).diabou
                Print(Nued, usin(imag(120, False, False)))
                For ib = 1 To Nptcol
                    ' For example, kPVs 0.3, stress 640 and area 2.45 give 470.4 in that class
                    ' column.
                    v(1) = kPVs * Clas(ib).sig * bou(ni).surf
                    Print(Nued, usin(stri2))
                Next ib
                ' Bolt rows are padded to nine cells with the filler layout when fewer than nine
                ' classes exist.
                For ib = Nptcol + 1 To 9
                    Print(Nued, striF3)
                Next ib
                stl()
            Next ni
        End If

        Pnusoutitre(129, "", True, True)

        Pimag(125, True)
        striF = imag(127, False, False)

        ' Each bolt gives one line of five fields, ending with its area surf, in layout 127.
        For ni = 1 To nbou
            With bou(ni)
                v(1) = .diabou
                v(2) = .DiaTrou
                v(3) = .DiaRond
                v(4) = .DiaCle
                v(5) = .surf
                PrintLine(Nued, usin(striF))
            End With
        Next ni
    End Sub

    ''' <summary>
    ''' Each string is saved only when it is non-empty, under its own key. lire__rep_page and
    ''' lire__rep_pag2 each read one value, into RepPage or RepPag2 respectively.
    ''' </summary>
    Public Sub sauv__rep_page(ByRef nusav As Short)
        If RepPage > "" Then sauv_str_blanc(nusav, "REP_PAGE", RepPage)
        If RepPag2 > "" Then sauv_str_blanc(nusav, "REP_PAG2", RepPag2)
    End Sub
    Public Sub lire__rep_page()
        lire_str_blanc(RepPage)
    End Sub
    Public Sub lire__rep_pag2()
        lire_str_blanc(RepPag2)
    End Sub
    ''' <summary>
    ''' Writes the snow coefficient line, then one CHA line per case with its number, name, label
    ''' and nature. Name and label are trimmed and passed to remplace to turn spaces into
    ''' underscores. An empty name or label is written as "_", so it still takes up a field.
    ''' </summary>
    Public Sub Sauv__gen_cha(ByRef nusav As Short)
        Dim nucas As Short
        Dim Ncas1 As String, Ncas2 As String
        PrintLine(nusav, "  NEIGE " & ChgComma(CMN_CM.NeigeCoefExtrem, "", "", "", "", "", ""))
        For nucas = 1 To CMN_CM.nbcas
            Ncas1 = Trim$(ncas(nucas))
            remplace(Ncas1, " ", "_", 0)
            If Ncas1 = "" Then Ncas1 = "_"

            Ncas2 = Trim$(tcas(nucas))
            remplace(Ncas2, " ", "_", 0)
            If Ncas2 = "" Then Ncas2 = "_"

            PrintLine(nusav, "  CHA " & nucas & " " & Ncas1 & " " & Ncas2 & " " & CMN_CM.nat(nucas))
        Next nucas
    End Sub

    ''' <summary>
    ''' Both splice types share BL06_Save. Unlisted types only show a message box and save nothing,
    ''' yet the educational-licence notice still follows for them.
    ''' </summary>
    Public Sub SaveDATA(ByRef fx As String)
        Select Case ATT_typ
            Case e_JType.enc : BL01_Save(fx)
            Case e_JType.Base_Isection : BL02_Save(fx)
            Case e_JType.Clip_AngleSimple : BL03_Save(fx)
            Case e_JType.AngleGusset : BL04_Save(fx)
            Case e_JType.Tube : BL05_Save(fx)
            Case e_JType.Splice1, e_JType.Splice2 : BL06_Save(fx)
            Case e_JType.Enc_PouPou : BL07_Save(fx)
            Case e_JType.TubeBride : BL09_Save(fx)
            Case e_JType.TubeGusset : BL10_Save(fx)
            Case e_JType.TubeSoudure : BL11_save(fx)
            Case e_JType.Base_RectTube : BL12_Save(fx)
            Case e_JType.Pied_TubeCirc_PLA : BL13_Save(fx)
            Case e_JType.Pied_TubeCirc_BRD : BL14_Save(fx)
            Case e_JType.Tool_PlaqNyMxMy : BL15_Save(fx)
            Case e_JType.Tool_GrpBou_Cis : BL16_Save(fx)
            Case e_JType.Tool_CarSec_PRS : BL17_Save(fx)
            Case Else : MsgBox("à faire")
        End Select
        If LicenseType = e_LicenseType.EDUC Then LicenseType_msgEDU_SavingFile()
    End Sub

    ''' <summary>
    ''' An odd Np gives pair Np\2+1, part 1, and an even Np gives pair Np\2, part 2. Str adds a
    ''' leading space to each number, so 3 gives " 2 1/2" and 4 gives " 2 2/2".
    ''' </summary>
    Public Function xnupont(ByRef Np As Short) As String
        Dim nusn As Short, nut2 As Short
        If Np Mod 2 = 1 Then
            nusn = Np \ 2 + 1 : nut2 = 1
        Else
            nusn = Np \ 2 : nut2 = 2
        End If
        xnupont = Str(nusn) & Str(nut2) & "/2"
    End Function

    ''' <summary>
    ''' Lists the load cases as a table whose columns are chosen by the AttOptED(typ) flags, and
    ''' does nothing when there are no cases. The name and label columns appear only when their flag
    ''' is set and at least one case has a non-empty entry.
    ''' </summary>
    Public Sub BL_Ed_CHAgen(ByRef typ As e_JType, Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
        Dim nucas As Short

        Dim nuaffColNum As Short, nuaffColNom As Short, nuaffColNatS As Short, nuaffColNatL As Short
        Dim nc As Short, c As String
        Dim trouveS As Boolean, trouveL As Boolean
        If CMN_CM.nbcas = 0 Then Exit Sub
        rtfPtitre(rtf, "#-484# - #-853#", "", False, False, False, False, False, False)
        With AttOptED(typ)
            If uRTF Then
                For nucas = 1 To CMN_CM.nbcas
                    If ncas(nucas) > "" Then trouveS = True
                    If tcas(nucas) > "" Then trouveL = True
                Next nucas
                RTFtab_Raz()
                ' Column indexes start at 0, and a column that is not created keeps 0, so the
                ' tests below skip it.
                If .CHAgen_num Then RTFtab_inicol_num(nuaffColNum, "Num", 1.2!, "C")
                If .CHAgen_nom And trouveS Then RTFtab_inicol(nuaffColNom, "#-555#", 2.0!, "", "", 1.0!, "G", 5)
                If .CHAgen_typ Then RTFtab_inicol(nuaffColNatS, "#-774#", 2.0!, "", "", 1.0!, "G", 5)

                If .CHAgen_lib And trouveL Then
                    RTFtab_inicol(nuaffColNatL, "#-849#", 7.0!, "", "", 1.0!, "G", 5)
                End If

                RTFtab_Start(rtf, "", True, True, False, 0)

                For nucas = 1 To CMN_CM.nbcas
                    RTFtab_init_Text()
                    If nuaffColNum Then RTFtab_val(nuaffColNum, nucas, 0, False, e_ZeroMode.formated)
                    If nuaffColNom Then RTFtab_text(nuaffColNom) = ncas(nucas)
                    If nuaffColNatS Then RTFtab_text(nuaffColNatS) = nucas2nomnat(nucas)
                    If nuaffColNatL Then
                        c = tcas(nucas)
                        ' Snow cases get the extreme snow coefficient appended to their label, on
                        ' a new RTF paragraph.
                        If CMN_CM.nat(nucas) = e_CaseType.SNOW Then
                            c = c & "\par (" & msgout(-589, "", "", "") & "=" & CMN_CM.NeigeCoefExtrem & ")"
                        End If
                        RTFtab_text(nuaffColNatL) = c
                    End If

                    RTFtab_WriteLine(rtf, False, False, False, 0, False)
                Next nucas
                RTFtab_end(rtf, False)
            Else
                ' Text mode ignores the AttOptED flags and prints the number, name, nature and
                ' label of every case, using layout -140 under header -139.
                nc = -139 : Pimag(nc, True)
                nc = -140 : c = imag(nc, False, False)
                For nucas = 1 To CMN_CM.nbcas
                    v(1) = nucas : s(2) = ncas(nucas) : s(3) = nucas2nomnat(nucas) : s(4) = tcas(nucas)
                    Pusin(c, True)
                Next nucas
            End If
        End With
    End Sub

End Module
