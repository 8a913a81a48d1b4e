' Builds the report tables for the eclisse check: a section table for the beam and each plate
' group, then one "Détail contrainte maxi" table each for the inner flange plates (PLi), the outer
' flange plates (PLe) and the web plates (PLa). Every routine reads results already stored in the
' module-level Eclisse record and the Materiau array, and writes them through the shared RTFTab_*
' helpers. Each detail table is opened with RTFTab_LineStart, filled line by line, and closed with
' RTFtab_end(rtf, True). The section table instead branches on uRTF, between RTF table rows and
' the ImprSec plotting path.
Option Strict Off
Option Explicit On
Imports RTFENGINECOMLib
Partial Module BL06_module_Eclissage

    'Type commun

#Region "Sub BL06_Ed_TabSec"
    ''' <summary>
    ''' Prints one row for the beam and one for the web plates, plus a row for each flange plate
    ''' group that Eclisse.PLe or Eclisse.PLi enables. It then optionally lists the materials of the
    ''' printed rows. The same row order is kept in both the RTF branch and the ImprSec branch.
    ''' </summary>
    Private Sub BL06_Ed_TabSec(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        ' Indexed directly by material number, so only numbers from 0 to 100 fit. Each printed row
        ' sets its material's flag, and ImprMatSel then lists only the flagged materials. A
        ' material shared by several rows is flagged once, so it is listed once.
        Dim TabSel(100) As Boolean 'permet de marquer les matériaux de chaque section imprimée
        Dim Poutre As String = "Poutres"
        Dim Titre As String

        'écriture du tableau
        If uRTF Then
            'initialisation du tableau RTF (sections)
            rtfSTL(rtf, 1)
            RTFtab_TabSec_ini(rtf, "", 4, False)

            'impression Poutre
            RTFtab_TabSec_lin(rtf, Poutre, Eclisse.POU_sec, Eclisse.POU_numat, False, 1, -2147484)
        Else 'reimp par traçage
            'impression Poutre
            ImprSec(Poutre, Eclisse.POU_sec, True, False, Eclisse.POU_numat, False, 1)
        End If
        ' Marked after the branch, so the material is recorded whichever output path printed the
        ' row.
        TabSel(Eclisse.POU_numat) = True

        'impression eclisse d'ame
        If Eclisse.PLa_pos = 0 Then
            ' PLa_pos = 0 means two web plates and any other value means one.
            ' BL06_Ed_DétailSigMax_PLA uses the same test to choose its multiplier nb.
            Titre = "2 Eclisses d'ame"
        Else
            Titre = "1 Eclisse d'ame"
        End If
        If uRTF Then
            RTFtab_TabSec_lin(rtf, Titre, Eclisse.PLa_sec, Eclisse.PLA_numat, False, 1, -2147484)
        Else
            ImprSec(Titre, Eclisse.PLa_sec, False, False, Eclisse.PLA_numat, False, 1)
        End If
        TabSel(Eclisse.PLA_numat) = True

        'impression des autres eclisses
        If Eclisse.PLe Then
            ' The plate counts are fixed text in the titles; the row appears only when the
            ' Eclisse.PLe flag is set.
            Titre = "2 Eclisses ext d'ailes"
            If uRTF Then
                RTFtab_TabSec_lin(rtf, Titre, Eclisse.PLe_sec, Eclisse.PLe_numat, False, 1, -2147484)
            Else
                ImprSec(Titre, Eclisse.PLe_sec, False, False, Eclisse.PLe_numat, False, 1)
            End If
            TabSel(Eclisse.PLe_numat) = True
        End If
        If Eclisse.PLi Then
            Titre = "4 Eclisses int d'ailes"
            If uRTF Then
                RTFtab_TabSec_lin(rtf, Titre, Eclisse.PLi_sec, Eclisse.PLi_numat, False, 1, -2147484)
            Else
                ImprSec(Titre, Eclisse.PLi_sec, False, False, Eclisse.PLi_numat, False, 1)
            End If
            TabSel(Eclisse.PLi_numat) = True
        End If

        'fin du tableau RTF (sections)
        RTFtab_end(rtf, False)

        'impression des matériaux sélectionnés
        If AttOptED(6).BarSecMat Then
            ' Runs only when the BarSecMat option of AttOptED(6) is set, and only after the
            ' section table has been closed above.
            rtfSTL(rtf, 1)
            ImprMatSel(TabSel, rtf)
            rtfSTL(rtf, 1)
        End If
    End Sub
#End Region

#Region "Sub BL06_Ed_PLI_DétailSigMax"
    ''' <summary>
    ''' Writes the detail of the maximum net stress in the inner flange plates. It shows the gross
    ''' properties, the stress checked against the material fy, where and under which maximum it
    ''' occurs, the net section properties, and the force terms behind it. Optional lines appear
    ''' only when their value is nonzero or differs from its neutral value.
    ''' </summary>
    Private Sub BL06_Ed_DétailSigMax_PLI(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        'déclarations
        Dim Dtrou As Single
        Dim PRSadm As Single 'contrainte admissible caractéristique Mat
        Dim hPou As Single 'hauteur de la poutre / axe aile eclisse
        Dim hPLI As Single 'hauteur PLI /  au bord inf de l'eclisse
        Dim comb As t_NewNuCmb 'numéro de combinaison pour affichage combinaison
        Dim numax As Short 'n° de la MAXI pour affichage combinaison
        Dim Aval As Short 'Aval de la contrainte
        Dim Val, Newligne, Comm As String

        ' Stays empty unless the flange quote-part differs from 1, so by default the Fx line label
        ' gets no suffix.
        Newligne = ""

        'saisie tableau RTF : sollicitations
        RTFTab_LineStart(rtf, "Eclisses intérieures d'ailes\par Détail contrainte maxi", True, True, 6, 2.5, "-320", 7)

        'saisie tableau RTF:introduction des données PLI
        Dtrou = Eclisse.RESBOU_BouAil.DiaTrou / 1000
        ' The stored hole diameter is divided by 1000 before display; for example, 22 is shown as
        ' 0.022.
        RTFTab_Line(rtf, "section", LibelléSection(Eclisse.PLi_sec, False, 1, 1000, False, -1), "", "", 0, "")
        hPou = Eclisse.POU_sec.pro.h
        ' Half the plate height is the reference for the centroid test further down.
        hPLI = Eclisse.PLi_sec.pro.h / 2
        RTFTab_LineDIM(rtf, "épaisseur", Eclisse.PLi_sec.pro.tw, "", 0)
        RTFTab_LineDIM(rtf, "diamètre trous", Dtrou, "", 0)
        RTFTab_LineSEC(rtf, "- section brute", Eclisse.PLi_sec.car.a, "", 0)
        RTFTab_LineDIM4(rtf, "- inertie brute", Eclisse.PLi_sec.car.iy, "", 0)

        'saisie tableau RTF: Contrainte maxi
        PRSadm = Materiau(Eclisse.PLi_numat).fy
        ' The text starts as fy followed by its unit; a comparison sign, a verdict and the ratio
        ' are then added around it.
        Val = valPRS(PRSadm) & Unit_PRS()
        ' Compares the absolute stress with fy, so tension and compression are checked alike. For
        ' example, a stress of -250 with fy 235 gives "> 235… !!!!!" and Aval 4, while -200 gives
        ' "< 235… ok" and Aval 2.
        If Math.Abs(Eclisse.PLI_maxSGnet) > PRSadm Then
            Val = "> " & Val & " !!!!!"
            Aval = 4
        Else
            Val = "< " & Val & " ok"
            Aval = 2
        End If
        ' Appends the utilisation ratio |stress|/fy in brackets; for example, 250/235 is about
        ' 1.06.
        Val = Val & " (" & Format_TX(Math.Abs(Eclisse.PLI_maxSGnet) / PRSadm, False) & ")"
        RTFTab_LinePRS(rtf, "Contrainte Maximum", Eclisse.PLI_maxSGnet, Val, Aval)
        Val = ""
        ' Val is reset first, so the abscissa line carries a bolt list only when at least one bolt
        ' lies at that section.
        If Eclisse.PLI_maxSGnet_nbbou > 0 Then
            Val = "boulons n° " & Eclisse.PLI_maxSGnet_lstbou
        End If
        RTFTab_LineDIM(rtf, "abscisse (x)", Eclisse.PLI_maxSGnet_x, Val, 0)
        numax = Eclisse.PLI_maxSGnet_numax
        comb = Eclisse.MaxNfo(numax).nucmb
        ' Decodes comb.Base into the text for the maximum line. For example, -1003 gives "comb 3",
        ' -5 gives "cas  5" and -1000 gives "cas  1000", while any positive value gives empty
        ' text. A value of 0 matches no case, so Val keeps the bolt text set above.
        Select Case comb.Base
            Case Is < -1000
                Val = "comb " & CStr(-comb.Base - 1000)
            Case Is < 0
                Val = "cas  " & CStr(-comb.Base)
            Case Is > 0
                Val = ""
        End Select
        RTFTab_Line(rtf, "maximum n°" & CStr(numax), Val, "", CasMax_Libellé(comb), 0, "")
        ' The centroid distance is printed only when the net centroid moves from mid-height by
        ' more than 1e-5.
        If Math.Abs(Eclisse.PLI_maxSGnet_ycdg - hPLI) > 0.00001 Then
            RTFTab_LineDIM(rtf, "- dist cdg / bord inf de PLI", Eclisse.PLI_maxSGnet_ycdg - hPLI, "", 0)
        End If
        RTFTab_LineSEC(rtf, "- section nette", Eclisse.PLI_maxSGnet_Snet, "", 0)
        RTFTab_LineDIM4(rtf, "- inertie nette", Eclisse.PLI_maxSGnet_Inet, "", 0)
        RTFTab_LineDIM3(rtf, "- I/V sup", Eclisse.PLI_maxSGnet_IVSnet, "", 0)
        RTFTab_LineDIM3(rtf, "- I/V inf", Eclisse.PLI_maxSGnet_IVInet, "", 0)
        If Eclisse.PLI_maxSGnet_Mz0 <> 0 Then
            RTFTab_LineMOM(rtf, "Mz(0)", Eclisse.PLI_maxSGnet_Mz0, "", 0)
            Comm = "Mz(0)+"
        Else
            Comm = ""
        End If
        ' The Newligne suffix "*QuotePart" marks the Fx-driven axial force as already scaled by
        ' the displayed quote-part.
        If Eclisse.QuotePartNx_1Aile <> 1 Then
            Val = "QuotePart"
            Newligne = "*" & Val
            RTFTab_Line(rtf, "Quote-Part Fx dans aile poutre", Math.Round(Eclisse.QuotePartNx_1Aile, 2), "", "", 0, "")
        End If
        If Eclisse.PLI_maxSGnet_FxNx <> 0 Then
            RTFTab_LineEFP(rtf, "Effort axial dû à Fx" & Newligne, Eclisse.PLI_maxSGnet_FxNx, "(NxFx)", 0)
        End If
        ' h is printed together with NxMz because that force is labelled Mz/h.
        If Eclisse.PLI_maxSGnet_FxMz <> 0 Then
            RTFTab_LineDIM(rtf, "Distance cdg des ailes", hPou, "(h)", 0)
            RTFTab_LineEFP(rtf, "Effort axial dû à Mz/h", Eclisse.PLI_maxSGnet_FxMz, "(NxMz)", 0)
        End If
        If Eclisse.PLI_maxSGnet_Fx0 <> 0 Then
            ' The third column shows, as text only, how Fx(0) is formed from NxFx and NxMz.
            RTFTab_LineEFP(rtf, "Fx(0)", Eclisse.PLI_maxSGnet_Fx0, "=Maxi(|NxFx-NxMz|,|NxFx+NxMz|)", 0)
        End If
        If Eclisse.PLI_maxSGnet_somVxBou <> 0 Then
            RTFTab_LineEFP(rtf, "som vx boulons >x", Eclisse.PLI_maxSGnet_somVxBou, "", 0)
        End If
        If Eclisse.PLI_maxSGnet_somVyBou <> 0 Then
            RTFTab_LineEFP(rtf, "som vy boulons >x", Eclisse.PLI_maxSGnet_somVyBou, "", 0)
        End If
        ' The bolt moment sum uses a 1e-5 tolerance, while the other sums are skipped only when
        ' they are exactly zero.
        If Math.Abs(Eclisse.PLI_maxSGnet_somMzBou) > 0.00001 Then
            RTFTab_LineEFP(rtf, "som mz/x boulons >x", Eclisse.PLI_maxSGnet_somMzBou, "", 0)
        End If
        'Fin du tableau RTF (sollicitations)
        RTFtab_end(rtf, True)

    End Sub
#End Region

#Region "Sub BL06_Ed_PLE_DétailSigMax"
    ''' <summary>
    ''' Writes the same detail table as the PLI routine, but for the outer flange plates, using the
    ''' PLE_maxSGnet_* results and the PLe section and material. It takes its hole diameter from the
    ''' same flange bolt record, RESBOU_BouAil.
    ''' </summary>
    Private Sub BL06_Ed_DétailSigMax_PLE(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        'déclarations
        Dim Dtrou As Single
        Dim PRSadm As Single 'contrainte admissible caractéristique Mat
        Dim hPou As Single 'hauteur de la poutre / axe aile eclisse
        Dim hPLI As Single 'hauteur PLI /  au bord inf de l'eclisse
        Dim comb As t_NewNuCmb 'numéro de combinaison pour affichage combinaison
        Dim numax As Short 'n° de la MAXI pour affichage combinaison
        Dim Aval As Short 'Aval de la contrainte
        Dim Val, Newligne, Comm As String

        Newligne = ""

        'saisie tableau RTF : sollicitations
        RTFTab_LineStart(rtf, "Eclisses ext d'ailes\par Détail contrainte maxi", True, True, 6, 2.5, "-320", 7)

        'saisie tableau RTF:introduction des données PLE
        Dtrou = Eclisse.RESBOU_BouAil.DiaTrou / 1000
        RTFTab_Line(rtf, "section", LibelléSection(Eclisse.PLe_sec, False, 1, 1000, False, -1), "", "", 0, "")
        hPou = Eclisse.POU_sec.pro.h
        ' Despite the variable name, this holds half the height of the PLe plate, which is the
        ' reference for the centroid offset test.
        hPLI = Eclisse.PLe_sec.pro.h / 2
        RTFTab_LineDIM(rtf, "épaisseur", Eclisse.PLe_sec.pro.tw, "", 0)
        RTFTab_LineDIM(rtf, "diamètre trous", Dtrou, "", 0)
        RTFTab_LineSEC(rtf, "- section brute", Eclisse.PLe_sec.car.a, "", 0)
        RTFTab_LineDIM4(rtf, "- inertie brute", Eclisse.PLe_sec.car.iy, "", 0)

        'saisie tableau RTF: Contrainte maxi
        PRSadm = Materiau(Eclisse.PLe_numat).fy
        Val = valPRS(PRSadm) & Unit_PRS()
        ' Same verdict rule as for PLi: Aval 4 when |stress| exceeds fy, otherwise Aval 2.
        If Math.Abs(Eclisse.PLE_maxSGnet) > PRSadm Then
            Val = "> " & Val & " !!!!!"
            Aval = 4
        Else
            Val = "< " & Val & " ok"
            Aval = 2
        End If
        Val = Val & " (" & Format_TX(Math.Abs(Eclisse.PLE_maxSGnet) / PRSadm, False) & ")"
        RTFTab_LinePRS(rtf, "Contrainte Maximum", Eclisse.PLE_maxSGnet, Val, Aval)
        Val = ""
        If Eclisse.PLE_maxSGnet_nbbou > 0 Then
            Val = "boulons n° " & Eclisse.PLE_maxSGnet_lstbou
        End If
        RTFTab_LineDIM(rtf, "abscisse (x)", Eclisse.PLE_maxSGnet_x, Val, 0)
        numax = Eclisse.PLE_maxSGnet_numax
        comb = Eclisse.MaxNfo(numax).nucmb
        ' Same decoding as for PLi: below -1000 it is a combination, from -1000 to -1 it is a
        ' case, positive gives empty text, and 0 keeps the previous Val.
        Select Case comb.Base
            Case Is < -1000
                Val = "comb " & CStr(-comb.Base - 1000)
            Case Is < 0
                Val = "cas  " & CStr(-comb.Base)
            Case Is > 0
                Val = ""
        End Select
        RTFTab_Line(rtf, "maximum n°" & CStr(numax), Val, "", CasMax_Libellé(comb), 0, "")
        If Math.Abs(Eclisse.PLE_maxSGnet_ycdg - hPLI) > 0.00001 Then
            ' Prints the offset of the net centroid from mid-height, and only when that offset
            ' exceeds 1e-5.
            RTFTab_LineDIM(rtf, "- dist cdg / axe aile", Eclisse.PLE_maxSGnet_ycdg - hPLI, "", 0)
        End If
        RTFTab_LineSEC(rtf, "- section nette", Eclisse.PLE_maxSGnet_Snet, "", 0)
        RTFTab_LineDIM4(rtf, "- inertie nette", Eclisse.PLE_maxSGnet_Inet, "", 0)
        RTFTab_LineDIM3(rtf, "- I/V sup", Eclisse.PLE_maxSGnet_IVSnet, "", 0)
        RTFTab_LineDIM3(rtf, "- I/V inf", Eclisse.PLE_maxSGnet_IVInet, "", 0)
        If Eclisse.PLE_maxSGnet_Mz0 <> 0 Then
            RTFTab_LineMOM(rtf, "Mz(0)", Eclisse.PLE_maxSGnet_Mz0, "", 0)
            Comm = "Mz(0)+"
        Else
            Comm = ""
        End If
        ' When the quote-part is not 1, the Fx-driven force line is labelled with "*QuotePart".
        If Eclisse.QuotePartNx_1Aile <> 1 Then
            Val = "QuotePart"
            Newligne = "*" & Val
            RTFTab_Line(rtf, "Quote-Part Fx dans aile poutre", Math.Round(Eclisse.QuotePartNx_1Aile, 2), "", "", 0, "")
        End If
        If Eclisse.PLE_maxSGnet_FxNx <> 0 Then
            RTFTab_LineEFP(rtf, "Effort axial dû à Fx" & Newligne, Eclisse.PLE_maxSGnet_FxNx, "(NxFx)", 0)
        End If
        If Eclisse.PLE_maxSGnet_FxMz <> 0 Then
            RTFTab_LineDIM(rtf, "Distance cdg des ailes", hPou, "(h)", 0)
            RTFTab_LineEFP(rtf, "Effort axial dû à Mz/h", Eclisse.PLE_maxSGnet_FxMz, "(NxMz)", 0)
        End If
        If Eclisse.PLE_maxSGnet_Fx0 <> 0 Then
            RTFTab_LineEFP(rtf, "Fx(0)", Eclisse.PLE_maxSGnet_Fx0, "=Maxi(|NxFx-NxMz|,|NxFx+NxMz|)", 0)
        End If
        If Eclisse.PLE_maxSGnet_somVxBou <> 0 Then
            RTFTab_LineEFP(rtf, "som vx boulons >x", Eclisse.PLE_maxSGnet_somVxBou, "", 0)
        End If
        If Eclisse.PLE_maxSGnet_somVyBou <> 0 Then
            RTFTab_LineEFP(rtf, "som vy boulons >x", Eclisse.PLE_maxSGnet_somVyBou, "", 0)
        End If
        If Math.Abs(Eclisse.PLE_maxSGnet_somMzBou) > 0.00001 Then
            RTFTab_LineEFP(rtf, "som mz/x boulons >x", Eclisse.PLE_maxSGnet_somMzBou, "", 0)
        End If
        'Fin du tableau RTF (sollicitations)
        RTFtab_end(rtf, True)

    End Sub
#End Region

#Region "Sub BL06_Ed_PLa_DétailSigMax"
    ''' <summary>
    ''' Writes the web plate detail table. Gross properties are multiplied by the number of plates,
    ''' and the stress is checked against fy, but unlike the flange tables no ratio is shown. The
    ''' output also includes the fibre, a signed abscissa, and two bolt lists: bolts at x and bolts
    ''' at or beyond x.
    ''' </summary>
    Private Sub BL06_Ed_DétailSigMax_PLA(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        'cette sub ne traite que PLa_pos = 0 ou 2
        'déclarations
        Dim nb As Short 'nombre eclisse d'ame
        Dim Dtrou As Single
        Dim PRSadm As Single 'contrainte admissible caractéristique Mat
        Dim hMIL As Single 'hauteur mileulaire ame poutre / axe aile eclisse
        Dim comb As t_NewNuCmb 'numéro de combinaison pour affichage combinaison
        Dim numax As Short 'n° de la MAXI pour affichage combinaison
        Dim Aval As Short 'Aval de la contrainte
        Dim Val, Newligne, Comm As String

        ' Newligne becomes "=Fx*QuotePart" only when Fx(0) is printed and the web quote-part
        ' differs from 1.
        Newligne = ""

        'saisie tableau RTF : sollicitations
        RTFTab_LineStart(rtf, "Eclisse d'ame\par Détail contrainte maxi", True, True, 4, 2.5, "-320", 7)

        'saisie tableau RTF:introduction des données PLI ou PLa_pos=0
        nb = IIf(Eclisse.PLa_pos = 0, 2, 1)
        ' Uses the web bolt record; the flange tables use RESBOU_BouAil instead.
        Dtrou = Eclisse.RESBOU_BouAme.DiaTrou / 1000
        RTFTab_Line(rtf, "section", LibelléSection(Eclisse.PLa_sec, False, 1, 1000, False, -1), "", "Nombre=" & CStr(nb), 0, "")
        hMIL = Eclisse.PLa_sec.pro.h / 2
        RTFTab_LineDIM(rtf, "épaisseur ame", Eclisse.PLa_sec.pro.tw, "", 0)
        RTFTab_LineDIM(rtf, "diamètre trous", Dtrou, "", 0)
        ' Gross area and inertia are scaled by nb; for example, a plate area of 30 is shown as 60
        ' when there are two plates.
        RTFTab_LineSEC(rtf, "- section brute", Eclisse.PLa_sec.car.a * nb, "", 0)
        RTFTab_LineDIM4(rtf, "- inertie brute", Eclisse.PLa_sec.car.iy * nb, "", 0)

        'saisie tableau RTF: Contrainte maxi
        PRSadm = Materiau(Eclisse.PLA_numat).fy
        Val = valPRS(PRSadm) & Unit_PRS()
        ' Aval 4 flags |stress| > fy and Aval 2 marks it as acceptable. No ratio is appended here.
        If Math.Abs(Eclisse.PLA_maxSGnet) > PRSadm Then
            Val = "> " & Val & " !!!!!"
            Aval = 4
        Else
            Val = "< " & Val & " ok"
            Aval = 2
        End If
        RTFTab_LinePRS(rtf, "Contrainte Maximum", Eclisse.PLA_maxSGnet, Val, Aval)
        Val = "fibre " & Eclisse.PLA_maxSGnet_fibre
        ' The abscissa is multiplied by PLA_maxSGnet_sensx, so the displayed x carries the
        ' direction sign; the fibre name goes in the comment column.
        RTFTab_LineDIM(rtf, "abscisse (x)", Eclisse.PLA_maxSGnet_x * Eclisse.PLA_maxSGnet_sensx, Val, 0)
        If Eclisse.PLA_maxSGnet_nbbou > 0 Then
            ' The bolt list text is prefixed with an apostrophe before being written.
            RTFTab_Line(rtf, "Liste des boulons en x", _
                        "'" & Eclisse.PLA_maxSGnet_lstbou, "", "", 0, "")
        End If
        numax = Eclisse.PLA_maxSGnet_numax
        comb = Eclisse.MaxNfo(numax).nucmb
        ' Same comb.Base decoding as in the flange tables. A value of 0 keeps the "fibre …" text
        ' set above.
        Select Case comb.Base
            Case Is < -1000
                Val = "comb " & CStr(-comb.Base - 1000)
            Case Is < 0
                Val = "cas  " & CStr(-comb.Base)
            Case Is > 0
                Val = ""
        End Select
        RTFTab_Line(rtf, "maximum n°" & CStr(numax), Val, "", CasMax_Libellé(comb), 0, "")
        ' The test compares the centroid with mid-height, but the line prints the raw ycdg,
        ' labelled as measured from the underside of the plate.
        If Math.Abs(Eclisse.PLA_maxSGnet_ycdg - hMIL) > 0.00001 Then
            RTFTab_LineDIM(rtf, "- dist cdg / dessous eclisse", Eclisse.PLA_maxSGnet_ycdg, "", 0)
        End If
        RTFTab_LineSEC(rtf, "- section nette", Eclisse.PLA_maxSGnet_Snet, "", 0)
        RTFTab_LineDIM4(rtf, "- inertie nette", Eclisse.PLA_maxSGnet_Inet, "", 0)
        RTFTab_LineDIM3(rtf, "- I/V sup", Eclisse.PLA_maxSGnet_IVSnet, "", 0)
        RTFTab_LineDIM3(rtf, "- I/V inf", Eclisse.PLA_maxSGnet_IVInet, "", 0)
        If Eclisse.PLA_maxSGnet_Mz0 <> 0 Then
            RTFTab_LineMOM(rtf, "Mz(0)", Eclisse.PLA_maxSGnet_Mz0, "", 0)
            Comm = "Mz(0)+"
        Else
            Comm = ""
        End If
        If Eclisse.PLA_maxSGnet_Ty0 <> 0 Then
            RTFTab_LineEFP(rtf, "Ty(0)", Eclisse.PLA_maxSGnet_Ty0, "", 0)
        End If
        ' The quote-part line and the "=Fx*QuotePart" note appear only when Fx(0) itself is
        ' nonzero.
        If Eclisse.PLA_maxSGnet_Fx0 <> 0 Then
            If Eclisse.QuotePartNx_Ame <> 1 Then
                Val = "QuotePart"
                Newligne = "=Fx*" & Val
                RTFTab_Line(rtf, "Quote-Part Fx dans ame poutre", Math.Round(Eclisse.QuotePartNx_Ame, 2), "", "", 0, "")
            End If
            RTFTab_LineEFP(rtf, "Fx(0)", Eclisse.PLA_maxSGnet_Fx0, Newligne, 0)
        End If
        If Eclisse.PLA_maxSGnet_somVxBou <> 0 Then
            RTFTab_LineEFP(rtf, "som vx boulons >x", Eclisse.PLA_maxSGnet_somVxBou, "", 0)
        End If
        If Eclisse.PLA_maxSGnet_somVyBou <> 0 Then
            RTFTab_LineEFP(rtf, "som vy boulons >x", Eclisse.PLA_maxSGnet_somVyBou, "", 0)
        End If
        ' Here the bolt moment sum is skipped only when it is exactly zero, with no tolerance.
        If Eclisse.PLA_maxSGnet_somMzBou <> 0 Then
            RTFTab_LineEFP(rtf, "som mz/x boulons >x", Eclisse.PLA_maxSGnet_somMzBou, "", 0)
        End If
        ' Lists the bolts at or beyond x, which is a separate list from the "bolts at x" list
        ' printed after the abscissa.
        If Eclisse.PLA_maxSGnet_nbbouD > 0 Then
            RTFTab_Line(rtf, "Liste des boulons >ou= à x", _
                        "'" & Eclisse.PLA_maxSGnet_lstbouD, "", "", 0, "")
        End If

        'Fin du tableau RTF (sollicitations)
        RTFtab_end(rtf, True)
    End Sub
#End Region

End Module
