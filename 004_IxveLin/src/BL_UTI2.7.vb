' Builds the report tables for the attachments: a node and bar table, a load-case list, a bolt
' summary, and a parts list with weights. It also reads per-case extreme forces from a file. Each
' Ed_ routine writes either an RTF table, when uRTF is set, or plain text lines to Nued; text
' lines are filled through the shared v() and s() slots and formatted by usin. RTF tables follow a
' fixed order: rtfPtitre, RTFtab_Raz, column setup, RTFtab_Start, then per row RTFtab_init_Text,
' cell writes and RTFtab_WriteLine, and finally RTFtab_end. PtqAtt and NbPtqAtt supply the
' attachment data, and entries whose msk is set are skipped everywhere.
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports RTFENGINECOMLib
Imports IxveLin.RTF_module
Imports IxveLin.Math2d
Imports IxveLin.UTI

Partial Friend Class BL_UTI2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists each unmasked attachment with its node, its first bar and that bar's group, and its
    ''' second bar and group when it has one. The column-key variables start at zero and serve as
    ''' the column references for the later RTFtab_val and RTFtab_Xtitre calls.
    ''' </summary>
    Public Sub Ed_Lieux(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        Dim nbr As Short
        Dim btp As Short
        Dim bal As Short
        Dim nbb As Short
        Dim msg As String
        Dim nbs As Short
        Dim kb As Short
        Dim kbp As Short

        Dim a As Short
        Dim b As Short
        Dim l1 As Short
        Dim trm As Boolean

        Dim Fmt1$, Fmt2$
        Dim msgLen As Short

        Fmt1 = ""
        Fmt2 = ""
        msg = ""

        ' trm becomes True as soon as any unmasked attachment has a nonzero nugrp. Only then is a
        ' separate group column added.
        For a = 1 To NbPtqAtt
            If PtqAtt(a).msk Then GoTo NextA
            If PtqAtt(a).nugrp Then trm = True
NextA:
        Next a

        'rtfTitre & RTFtab_Init & RTFtab_Start
        rtfPtitre(rtf, "#-652#", "", False, False, False, False, False, False)

        If uRTF Then
            'inicol
            RTFtab_Raz()
            ' With groups, the "#-389#" heading spans two narrow columns (bal to btp). Without
            ' groups, one column of width 2 takes the same space.
            If trm Then
                RTFtab_inicol(bal, "Num", 1, "", "", 1, "G", 5)
                RTFtab_inicol(btp, "Grp", 1, "", "", 1, "G", 5)
                RTFtab_Xtitre(1, "#-389#", bal, btp)
            Else
                RTFtab_inicol(bal, "Num", 2, "", "", 1, "G", 5)
                RTFtab_Xtitre(1, "#-389#", bal, bal)
            End If

            ' Node, primary bar/group and secondary bar/group columns, grouped under three
            ' spanning headings below.
            RTFtab_inicol_num(nbr, "Num", 2, "C")
            RTFtab_inicol_num(nbb, "#-601#''bar", 2, "C")
            RTFtab_inicol_num(nbs, "groupe", 2, "C")
            RTFtab_inicol_num(kbp, "#-601#''bar", 2, "C")
            RTFtab_inicol_num(kb, "groupe", 2, "C")

            RTFtab_Xtitre(2, "Noeuds", nbr, nbr)
            RTFtab_Xtitre(3, "Eléments principaux", nbb, nbs)
            RTFtab_Xtitre(4, "Eléments secondaires", kbp, kb)

            RTFtab_Start(rtf, "", False, True, False, -1)
        Else
            ' In text mode, two header lines are followed by two semicolon-separated row formats.
            ' Fmt2 leaves the secondary bar and group empty for attachments with a single bar.
            PrintLine(Nued, "Repere;Noeud;primaire;   ;secondaire")
            PrintLine(Nued, "      ;     ;barre;groupe;barre;groupe")
            Fmt1 = "\    \;  ##0;  ###;###   ;  ###;###"
            Fmt2 = "\    \;  ##0;  ###;###   ;     ;"
        End If

        'print lines
        For l1 = 1 To NbPtqAtt
            With PtqAtt(l1)
                If .msk Then GoTo NextL1
                If uRTF Then
                    RTFtab_init_Text()
                    RTFtab_val(bal, l1, 0, False, e_ZeroMode.formated)
                    ' The group cell is written only when nugrp is nonzero, so ungrouped rows
                    ' leave it blank.
                    If .nugrp Then RTFtab_val(btp, .nugrp, 0, False, e_ZeroMode.formated)
                    RTFtab_val(nbr, .nunoe, 0, False, e_ZeroMode.formated)

                    'bar
                    a = .lstbar(1)
                    RTFtab_val(nbb, a, 0, False, e_ZeroMode.formated)
                    RTFtab_val(nbs, ngr(a), 0, False, e_ZeroMode.formated)
                    'bar2
                    If 1 < .nbbar Then
                        b = .lstbar(2)
                        RTFtab_val(kbp, b, 0, False, e_ZeroMode.formated)
                        RTFtab_val(kb, ngr(b), 0, False, e_ZeroMode.formated)
                    End If

                    RTFtab_WriteLine(rtf, False, False, False, 0, False)
                Else
                    s(1) = l1
                    v(2) = .nunoe
                    ' Text output picks its format by bar count, and msgLen acts only as a print
                    ' flag. With nbbar = 1, slots 1 to 4 are filled and Fmt2 is used; with 2,
                    ' slots 1 to 6 are filled and Fmt1 is used. Any other count prints nothing for
                    ' that attachment.
                    Select Case .nbbar
                        Case 1
                            a = .lstbar(1)
                            v(3) = a
                            v(4) = ngr(a)
                            msgLen = 5
                            msg = Fmt2
                        Case 2
                            a = .lstbar(1)
                            v(3) = a
                            v(4) = ngr(a)
                            b = .lstbar(2)
                            v(5) = b
                            v(6) = ngr(b)
                            msgLen = 7
                            msg = Fmt1
                        Case Else
                            'Error
                            msgLen = 0
                    End Select
                    If msgLen Then PrintLine(Nued, usin(msg))
                End If 'rtf or file
            End With
NextL1:
        Next l1

        'end
        RTFtab_end(rtf, False)
    End Sub

    ''' <summary>
    ''' Writes one RTF row per load case 1..nbcas: case number, type label cnat(nat(case)), name
    ''' ncas and description tcas. This table has no text-mode branch.
    ''' </summary>
    Private Sub Ed_Chargements(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        Dim nbl As Short
        Dim kn As Short
        Dim i As Short
        Dim ic As Short

        'rtfTitre & RTFtab_Init & RTFtab_Start
        rtfPtitre(rtf, "Chargements", "", False, False, False, False, False, False)

        'inicol
        RTFtab_Raz()
        RTFtab_inicol(1, "Cas", 1.5!, "", "", 1, "G", 5)
        RTFtab_inicol(2, "Type", 3, "", "", 1, "G", 5)
        RTFtab_inicol(3, "Nom", 2, "", "", 1, "G", 5)
        RTFtab_inicol(4, "#-848#", 9, "", "", 1, "G", 5)

        RTFtab_Start(rtf, "", False, True, False, 0)

        'print lines
        For nbl = 1 To nbcas
            RTFtab_init_Text()
            RTFtab_text(1) = nbl
            RTFtab_text(2) = cnat(nat(nbl))
            RTFtab_text(3) = ncas(nbl)
            RTFtab_text(4) = tcas(nbl)
            RTFtab_WriteLine(rtf, False, False, False, 0, False)
        Next nbl

        'end
        RTFtab_end(rtf, False)
    End Sub

    ''' <summary>
    ''' Merges every bolt list of the unmasked attachments into one line per distinct bolt label.
    ''' Each line gives the total bolt count and the space-separated numbers of the attachments that
    ''' use it.
    ''' </summary>
    Private Sub Ed_Boulons(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        Dim l1 As Short
        Dim nbdp As Short
        Dim i As Short
        Dim lng As Short
        Dim j As Short
        Dim k As Short
        Dim nbBou As Short

        Dim kNom As Short
        Dim kDia As Short
        Dim kCls As Short
        Dim kLng As Short
        Dim kNb As Short
        Dim kAtt As Short

        Dim trm As Boolean

        ' Parallel working arrays indexed 1..nbBou, so at most 300 distinct labels fit. Fname is
        ' the label key, Fi the sort permutation, nbm the total count, Fstr the attachment list,
        ' and Fnam/Fc/Fcl/Fd the name, diameter, class and scaled length.
        Dim Fname() As String = New String(300) {}
        Dim nbm() As Integer = New Integer(300) {}
        Dim Fstr() As String = New String(300) {}
        Dim Fi() As Short = New Short(300) {}

        Dim Fcl() As Single = New Single(300) {}
        Dim Fd() As Single = New Single(300) {}
        Dim Fnam() As String = New String(300) {}
        Dim Fc() As Single = New Single(300) {}

        Dim nomtmp As String
        Dim msg As String
        Dim msgLen As Short
        Dim test As Short

        msg = ""
        'rtfTitre & RTFtab_Init & RTFtab_Start
        rtfPtitre(rtf, 142, "", False, False, False, False, False, False)

        'Inicol
        If uRTF Then
            RTFtab_Raz()
            RTFtab_inicol(kNom, "#-774#", 2, "", "", 1, "G", 5)
            RTFtab_inicol(kDia, "#-733#", 2, "", "", 1, "G", 5)
            RTFtab_inicol(kCls, "#-615#", 2, "", "", 1, "G", 5)
            RTFtab_inicol_DIM(kLng, "#-670#", 2.5!)
            RTFtab_inicol_num(kNb, "#-653#", 2, "C")
            RTFtab_inicol(kAtt, "#-389#", 8, "", "", 1, "G", 5)
            RTFtab_Start(rtf, "", False, True, False, 0)
        Else
            PrintLine(Nued, "NbrBoulons;QualitéBoulons;Attaches")
            msg = "   ##     ;\            \;&"
        End If

        'LstBou
        nbBou = 0
        For l1 = 1 To NbPtqAtt
            With PtqAtt(l1)
                If .msk Then GoTo NextL1
                For nbdp = 1 To .nbLstBou
                    With .LstBou(nbdp)
                        ' Bolt groups with a zero or negative Nbr are ignored.
                        If 0 < .Nbr Then
                            lng = .Nbr
                            ' The label built by PtqAtt_LibBouLst is the merge key. Two groups
                            ' count as the same bolt only if their labels match exactly.
                            nomtmp = PtqAtt_LibBouLst(l1, nbdp, True, True, True)
                            i = 0
                            ' Linear search for the label. On a match, i becomes -1 and j keeps
                            ' the matching slot. Otherwise i stays 0 and a new slot is appended
                            ' below.
                            For j = 1 To nbBou
                                If Fname(j) <> nomtmp Then GoTo NextJ
                                i = -1
                                GoTo EndJ
NextJ:
                            Next j
EndJ:
                            If i = 0 Then
                                nbBou = nbBou + 1
                                j = nbBou
                                Fname(j) = nomtmp
                                Fi(nbBou) = nbBou
                                Fnam(nbBou) = PtqAtt(l1).LstBou(nbdp).lib_Renamed
                                Fc(nbBou) = PtqAtt(l1).LstBou(nbdp).dia
                                Fcl(nbBou) = PtqAtt(l1).LstBou(nbdp).cls
                                ' The stored length is lng divided by 1000, so 20 becomes 0.02. It
                                ' is shown in the length column only when positive.
                                Fd(nbBou) = PtqAtt(l1).LstBou(nbdp).lng / 1000
                            End If '(not found)
                            ' Counts accumulate across attachments. For example, 4 bolts in
                            ' attachment 1 plus 6 of the same label in attachment 3 give 10.
                            nbm(j) = nbm(j) + lng
                            ' Both the list and the search term are padded with spaces so only
                            ' whole numbers match. Searching " 2 " in " 1 12 " fails, so 2 is
                            ' appended; " 12 " would be found and not repeated.
                            If 0 = InStr(Fstr(j) & " ", " " & l1 & " ") Then
                                Fstr(j) = Fstr(j) & " " & l1
                            End If
                        End If
                    End With
                Next nbdp
            End With 'PtqAtt(l1)
NextL1:
        Next l1

        ' Fi starts as the insertion order and is passed with the labels to StrTri2. Rows are then
        ' read through Fi(j), with k the slot holding the line's data.
        StrTri2(nbBou, Fname, Fi, False)
        'print
        For j = 1 To nbBou
            k = Fi(j)
            If uRTF Then
                RTFtab_init_Text()
                RTFtab_text(kNom) = Fnam(k)
                RTFtab_text(kDia) = Fc(k)
                RTFtab_val(kCls, Fcl(k), 0, False, e_ZeroMode.formated)
                If 0 < Fd(k) Then RTFtab_val(kLng, Fd(k), 0, False, e_ZeroMode.formated)
                RTFtab_val(kNb, nbm(k), 0, False, e_ZeroMode.formated)
                RTFtab_text(kAtt) = Fstr(k)
                RTFtab_WriteLine(rtf, False, False, False, 0, False)
            Else
                v(1) = nbm(k)
                ' The text line takes the label from Fname(j) rather than Fname(k), unlike the
                ' other cells.
                s(2) = Fname(j)
                s(3) = Fstr(k)
                PrintLine(Nued, usin(msg))
            End If
        Next j

        'rtfEndArray
        RTFtab_end(rtf, False)
    End Sub

    ''' <summary>
    ''' Builds the parts list: sections merged by name, material and length. Each line gives the
    ''' count, the unit and total weight, and the attachments that use the part, followed by a TOTAL
    ''' line.
    ''' </summary>
    Private Sub Ed_Pièces(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        Dim nomk As String

        Dim h As Short
        Dim l As Short
        Dim k As Short
        Dim i As Short
        Dim j As Short
        Dim l1 As Short
        Dim nbdp As Short

        Dim kNom As Short
        Dim kMat As Short
        Dim kNb As Short
        Dim kLng As Short
        Dim kPds As Short
        Dim kPdsT As Short
        Dim kAtt As Short

        Dim nbd As Short
        Dim nbp As Short

        ' Up to 200 distinct parts in slots 1..nbp. FL holds the length, Fnu the material number,
        ' Fnb the count, Fsurf the section area and Fstr the attachment list.
        Dim Fname() As String = New String(200) {}
        Dim FL() As Single = New Single(200) {}
        Dim Fnu() As Integer = New Integer(200) {}
        Dim Fnb() As Integer = New Integer(200) {}
        Dim Fsurf() As Single = New Single(200) {}
        Dim Fstr() As String = New String(200) {}

        Dim PtqAtt_s As Single

        Dim msg As String
        Dim msgLen As Short

        Dim dk As Single
        Dim px As Single
        Dim pxTot As Single

        Dim rtfTest As Short

        Dim Fsort() As String
        Dim Fi() As Short

        msg = ""
        nomk = ""

        rtfPtitre(rtf, "#-837# - #-852#", "", False, False, False, False, False, False)

        'Initialisation des tableaux
        If uRTF Then
            RTFtab_Raz()
            RTFtab_inicol(kNom, "#-468#", 4, "", "", 1, "G", 5)
            RTFtab_inicol(kMat, "#-549#", 2, "", "", 1, "G", 5)
            RTFtab_inicol_num(kNb, "#-653#", 2, "C")
            RTFtab_inicol_DIM(kLng, "#-655#", 2.5!)
            RTFtab_inicol_PDS(kPds, "Poids #-852#", 2)
            RTFtab_inicol_PDS(kPdsT, "Poids Totaux", 2)
            RTFtab_inicol(kAtt, "numéros #-389#", 3, "", "", 1, "G", 5)

            RTFtab_Start(rtf, "", False, True, Ed_Unit <> 0, 0)
        Else
            Pimag(146, True)
            msg = imag(147, False, False)
        End If

        'liste
        For l1 = 1 To NbPtqAtt
            With PtqAtt(l1)
                If .msk Then GoTo NextL1
                For nbdp = 1 To .nbLstSec
                    With .LstSec(nbdp)
                        ' Spaces are removed from the section name, so names that differ only in
                        ' spacing merge into one part.
                        nomk = Replace(.nomSEC, " ", "", 1, -1, CompareMethod.Binary)

                        ' j is a Short used as a found flag (False is 0, True is -1). The search
                        ' does not stop at a match, but slots are unique by key, so at most one
                        ' matches.
                        j = False
                        For i = 1 To nbp
                            If _
                                (Fname(i) = nomk) And _
                                (Fnu(i) = .numat) And _
                                (FL(i) = .lng) _
                            Then
                                Fnb(i) = Fnb(i) + .Nb
                                ' Same whole-number padded search as in the bolt table, to avoid
                                ' listing an attachment twice.
                                If 0 = InStr(Fstr(i) & " ", " " & l1 & " ") Then
                                    Fstr(i) = Fstr(i) & " " & l1
                                End If
                                j = True
                            End If
                        Next i

                        ' A new part takes the section area of its first occurrence, and its list
                        ' starts with a leading space that Trim later removes.
                        If Not j Then
                            nbp = nbp + 1
                            Fname(nbp) = nomk
                            Fnu(nbp) = .numat
                            FL(nbp) = .lng
                            Fnb(nbp) = .Nb
                            Fsurf(nbp) = .Sx
                            Fstr(nbp) = " " & l1
                        End If
                    End With
                Next nbdp
            End With 'PtqAtt(l1)
NextL1:
        Next l1

        Fsort = New String(300) {}
        Fi = New Short(300) {}

        ' Preparation chaine et lancement tri
        For i = 1 To nbp
            Fstr(i) = Trim(Fstr(i))
            ' The sort key pads the material to two digits and the length in thousandths to four.
            ' For example, name S1, material 3 and length 1.5 give "S1 03 1500", so values up to
            ' four digits order correctly as text.
            Fsort(i) = Fname(i) & " " & VB6.Format(Fnu(i), "00") & " " & VB6.Format(FL(i) * 1000, "0000")
            Fi(i) = i
        Next i

        StrTri2(nbp, Fsort, Fi, False)

        ' edition
        For k = 1 To nbp
            i = Fi(k)

            dk = Materiau(Fnu(i)).d
            ' Unit weight = area × length × material density d from Materiau. pxTot multiplies it
            ' by the merged count, and nbd sums the counts for the TOTAL line.
            px = Fsurf(i) * FL(i) * dk
            pxTot = px * Fnb(i)
            nbd = nbd + Fnb(i)
            If uRTF Then
                RTFtab_text(kNom) = Fname(i)
                RTFtab_text(kMat) = NomMateriau(Fnu(i))
                RTFtab_val(kNb, Fnb(i), 0, False, e_ZeroMode.formated)
                ' Length is left blank when StrLeft(Fname, "G", False) holds and the name contains
                ' "_S". Every other part shows its length.
                If StrLeft(Fname(i), "G", False) And InStr(Fname(i), "_S") Then
                    RTFtab_text(kLng) = ""
                Else
                    RTFtab_val(kLng, FL(i), 0, False, e_ZeroMode.formated)
                End If

                RTFtab_val(kPds, px, 0, False, e_ZeroMode.formated)
                RTFtab_val(kPdsT, pxTot, 0, False, e_ZeroMode.formated)
                RTFtab_text(kAtt) = Fstr(i)
                RTFtab_WriteLine(rtf, False, False, False, 0, False)
            Else
                s(1) = Fname(i)
                s(2) = NomMateriau(Fnu(i))
                v(3) = Fnb(i)
                ' Text output scales length and both weights by 1000 before formatting with the
                ' picture from imag(147).
                v(4) = FL(i) * 1000
                v(5) = px * 1000
                v(6) = pxTot * 1000
                PrintLine(Nued, usin(msg))
            End If

            ' PtqAtt_s accumulates the total weight over all printed parts.
            PtqAtt_s = PtqAtt_s + pxTot
        Next k

        ' The TOTAL line appears only with two or more distinct parts. The RTF row writes the
        ' summed count and weight into fixed column numbers 3 and 6.
        If 1 < nbp Then
            RTFtab_init_Text()
            If uRTF Then
                RTFtab_text(1) = "TOTAL"
                RTFtab_val(3, nbd, 0, False, e_ZeroMode.formated)
                RTFtab_val(6, PtqAtt_s, 0, False, e_ZeroMode.formated)
                RTFtab_WriteLine(rtf, False, False, False, 0, False)
            Else
                msg = imag(148, False, False)
                v(1) = nbd
                v(2) = PtqAtt_s
                PrintLine(Nued, usin(msg))
            End If
        End If

        ' RTFtab_end is called here only in RTF mode.
        If uRTF Then
            RTFtab_end(rtf, False)
        End If

    End Sub

    ''' <summary>
    ''' Fills eff(cas, 1..3) for each load case from the extremes that UTILectEff reads from ficlia,
    ''' converted by N2t and rounded. eff must therefore allow row indexes up to nbcas and column
    ''' index 3.
    ''' </summary>
    Private Sub LectEff(ByRef ficlia As String, ByRef btrad As Short, extrem As Short, ByRef eff As Double(,))
        'ficlia    -> chemin du fichier analysé
        'btrad     -> booléen indiquant si l'on apelle une bibliotheque SIXPACK ou une biblio UTILISATEUR
        'extrem    -> à true pour extremums de géométrie, à false pour extremums d'effort
        'eff(,)    -> tableau de reception des extremums recherchés

        Dim ExtCalcul(80, 6) As Double

        ' ExtCalcul has rows 0..80, so nbcas must not exceed 80 for the loop below.
        UTILectEff(ficlia, btrad, extrem, ExtCalcul)

        Dim cas As Short
        Dim k As Short

        For cas = 1 To nbcas
            eff(cas, 1) = N2t(ExtCalcul(cas, 1))
            eff(cas, 2) = N2t(ExtCalcul(cas, 2))
            ' Only extreme columns 1, 2 and 6 are kept; they become eff columns 1, 2 and 3.
            eff(cas, 3) = N2t(ExtCalcul(cas, 6))

            For k = 1 To 3
                ' System.Math.Round with three decimals rounds midpoints to the even digit, so
                ' 2.0005 can give 2 rather than 2.001.
                eff(cas, k) = Round(eff(cas, k), 3)
            Next k
        Next cas

    End Sub

End Class
