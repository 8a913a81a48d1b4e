' Formats the stored results of a beam, one of its pivots and its plate into the report, without
' computing anything. Each block goes either to RTF table rows through the rtf engine when uRTF is
' set, or to plain text lines in file number Nued. BL07_Ed_Pivot writes the beam header once,
' guarded by the caller's ini_EdPOU flag, and then the flange, web, compression and tension
' figures of one pivot. So a caller reporting both pivots of a beam passes the same flag to both
' calls. BL07_Ed_TabSec lists the sections and plates in use and can append the material table.
Imports System.Math
Imports RTFENGINECOMLib

Partial Module BL07_Module_EncPouPou

#Region "Variables"
'-------------------------------------------------------------------------------------------------
#End Region


#Region "Ecriture Rapport Pivot"
    ''' <summary>
    ''' Writes the report for one pivot of pou. The beam header runs only while ini_EdPOU is False
    ''' and sets it True through ByRef, so later calls for the same beam skip it; the flag must be
    ''' reset before a new beam. In the RTF branch each table row is built from four parallel
    ''' strings: label, value, unit and formula. Every "\par" adds one line to a column, so a line
    ''' added to one column needs a "\par" in the others or the columns drift out of line.
    ''' </summary>
    Private Sub BL07_Ed_Pivot(ByRef pou As t07_Poutre, ByRef senspou As Short, ByRef PIV As t07_pivot, ByRef sensPIV As Short, ByRef nomPOU As String, ByRef ini_EdPOU As Boolean, Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        '==================================================
        Dim txtFor As String
        ' fyAile keeps the flange yield strength after fy is reused for the web, so the web fy is
        ' printed only when the two differ.
        Dim fy, fyAile As Single
        Dim txtPiv, txtLib, txtUni, txtVal, txt, txtF As String
        '==================================================

        If Not ini_EdPOU Then
            rtfPtitre(rtf, nomPOU, "", False, False, False, False, False, False)
            ' Assigned through ByRef, so the caller sees True and the header is not repeated for
            ' the other pivot.
            ini_EdPOU = True
            If uRTF Then
                RTFTab_LineStart(rtf, "", True, True, 6, 2, "-320", 7)
                RTFTab_LineDIM(rtf, "distance entre cdg des ailes", pou.PIV_hp, "", 0)
                txtLib = "section de poutre"
                txtVal = ""
                txtUni = ""
                txtFor = ""
                ' RTF rows carry message numbers as markers such as #-805#, whereas the text
                ' branch calls msgout with the same numbers.
                txtLib = txtLib & "\par - #-805# (A)"
                txtVal = txtVal & "\par " & valSEC(pou.a)
                txtUni = txtUni & "\par " & Unit_SEC()
                txtFor = txtFor & "\par"
                txtLib = txtLib & "\par - capacité (A*fy)"
                txtVal = txtVal & "\par " & valEFP(pou.NcAdm, False)
                txtUni = txtUni & "\par " & Unit_EFP()
                txtFor = txtFor & "\par"
                txtLib = txtLib & "\par - #-807# (article 9.1)"
                txtVal = txtVal & "\par " & valEFP(pou.Nadm91, False)
                txtUni = txtUni & "\par " & Unit_EFP()
                txtFor = txtFor & "\par =" & pou.Nadm91_f1
                ' Blank cells in the label, value and unit columns put Nadm91_f2 on its own line
                ' under Nadm91_f1 in the formula column.
                txtLib = txtLib & "\par"
                txtVal = txtVal & "\par"
                txtUni = txtUni & "\par"
                txtFor = txtFor & "\par =" & pou.Nadm91_f2
                ' The row and its numax formula appear only for a non-zero Nmax91; zero hides them
                ' in both branches.
                If pou.Nmax91 <> 0 Then
                    txtLib = txtLib & "\par - effort maxi > admissible article 9.1"
                    txtVal = txtVal & "\par " & valEFP(pou.Nmax91, False)
                    txtUni = txtUni & "\par " & Unit_EFP()
                    txtFor = txtFor & "\par numax=" & pou.Nmax91_numax
                End If
                RTFTab_Line(rtf, txtLib, txtVal, txtUni, txtFor, 0, "D")
                RTFtab_end(rtf, False)
            Else
                ' The text branch writes the same header values, one PrintLine per value, with the
                ' labels and values joined by "=".
                PrintLine(Nued, "distance entre cdg des ailes" & Format_DIM(pou.PIV_hp, False, e_ZeroMode.formated))
                PrintLine(Nued, "section de poutre")
                PrintLine(Nued, "- " & msgout(-805, "", "", "") & " (A)=" & Format_SEC(pou.a, False))
                PrintLine(Nued, "- capacité (A*fy)=" & Format_EFP(pou.NcAdm, False, e_ZeroMode.formated))
                txt = "- " & msgout(-807, "", "", "") & " (article 9.1)=" & Format_EFP(pou.Nadm91, False, e_ZeroMode.formated)
                PrintLine(Nued, txt & " =" & pou.Nadm91_f1)
                ' Space(Len(txt)) indents the second formula so it starts directly under the first
                ' one, past the label and value.
                PrintLine(Nued, Space(Len(txt)) & " =" & pou.Nadm91_f2)
                If pou.Nmax91 <> 0 Then
                    PrintLine(Nued, "effort maxi> admissible article 9.1 = " & valEFP(pou.Nmax91, False) & " numax=" & pou.Nmax91_numax)
                End If
            End If
        End If

        ' Only sensPIV = 1 gives "inférieur"; every other value, 0 or -1 included, is labelled
        ' "supérieur".
        txtPiv = "Pivot " & IIf(sensPIV = 1, "inférieur", "supérieur")
        rtfPtitre(rtf, nomPOU & " - " & txtPiv, "", False, False, False, False, False, False)

        fy = 0
        ' With nuAILE at 0 or below, AileCAL is not indexed and fy stays 0, so the flange row
        ' shows a zero yield strength.
        If PIV.nuAILE > 0 Then
            fy = pou.AileCAL(PIV.nuAILE).fy
        End If
        fyAile = fy

        If uRTF Then
            RTFTab_LineStart(rtf, "", True, False, 6, 2, "-320", 7)
            If PIV.LimGdHaut_On Then
                txtLib = "Encastrements de grandes hauteurs"
                txtVal = ""
                txtUni = ""
                txtLib = txtLib & "\par - hauteur de référence"
                txtVal = txtVal & "\par " & valDIM(PIV.LimGdHaut_Href, False, False)
                txtUni = txtUni & "\par " & Unit_DIM()
                ' 1 and 2 add a reference line under the height; 0, or any other value, adds
                ' nothing.
                Select Case a07_VAL.LimGdHaut
                    Case 0
                    Case 1
                        txtLib = txtLib & "\par - norme NF P22-460"
                    Case 2
                        txtLib = txtLib & "\par - recommandations du CTICM d'octobre 97"
                End Select
                RTFTab_Line(rtf, txtLib, txtVal, txtUni, "", 0, "D")
            End If

            'aile
            txtLib = "#-808#"
            txtVal = ""
            txtUni = ""
            txtLib = txtLib & "\par - #-715# (b)"
            txtVal = txtVal & "\par " & valDIM(PIV.b, False, False)
            txtUni = txtUni & "\par " & Unit_DIM()
            txtLib = txtLib & "\par - #-669# (tf)"
            txtVal = txtVal & "\par " & valDIM(PIV.es, False, False)
            txtUni = txtUni & "\par " & Unit_DIM()
            txtLib = txtLib & "\par - #-803# (fy)"
            txtVal = txtVal & "\par " & valPRS(fy)
            txtUni = txtUni & "\par " & Unit_PRS()
            RTFTab_Line(rtf, txtLib, txtVal, txtUni, "", 0, "D")

            'ame
            fy = 0
            ' fy is reset before the lookup, so a web index of 0 or below yields 0 rather than
            ' keeping the flange value.
            If PIV.nuAME > 0 Then
                fy = pou.Ame(PIV.nuAME).fy
            End If
            txtLib = "#-809#"
            txtVal = ""
            txtUni = ""
            txtFor = ""
            txtLib = txtLib & "\par - #-671# (hwc)"
            txtVal = txtVal & "\par " & valDIM(PIV.hc, False, False)
            txtUni = txtUni & "\par " & Unit_DIM()
            ' The web height formula spans two lines, hc_f1 and hc_f2, matched by the blank label,
            ' value and unit cells just below.
            txtFor = txtFor & "\par =" & PIV.hc_f1
            txtLib = txtLib & "\par"
            txtVal = txtVal & "\par"
            txtUni = txtUni & "\par"
            txtFor = txtFor & "\par =" & PIV.hc_f2
            txtLib = txtLib & "\par - #-669# (tw)"
            txtVal = txtVal & "\par " & valDIM(PIV.ea, False, False)
            txtUni = txtUni & "\par " & Unit_DIM()
            ' Equal steels give a single fy line under the flange. For example, a flange at 235
            ' and a web at 275 differ, so a second fy line is added for the web.
            If fyAile <> fy Then
                txtLib = txtLib & "\par - #-803# (fy)"
                txtVal = txtVal & "\par " & valPRS(fy)
                txtUni = txtUni & "\par " & Unit_PRS()
            End If
            RTFTab_Line(rtf, txtLib, txtVal, txtUni, txtFor, 0, "D")

            RTFTab_LineSEC(rtf, "#-805# compression", PIV.ac, "", 0)
            txt = "=" & PIV.NcAdm_f1 & "\par =" & PIV.NcAdm_f2
            RTFTab_LineEFP(rtf, "#-807# compression", PIV.NcAdm, txt, 0)
            ' Exact equality means the tension sum was left unchanged, so one row suffices.
            ' Otherwise both sums are shown, and the leading "\par" in the value and unit cells
            ' lines them up with the two sub-labels.
            If PIV.somN1cal = PIV.somN1ini Then
                RTFTab_LineEFP(rtf, "#-807# somme traction", PIV.somN1cal, "", 0)
            Else
                RTFTab_Line(rtf, "#-807# somme traction\par - avant réduction\par - aprés réduction", "\par " & valEFP(PIV.somN1ini, False) & "\par " & valEFP(PIV.somN1cal, False), "\par" & Unit_EFP() & "\par" & Unit_EFP(), "", 0, "")
            End If
            RTFTab_LineMOM(rtf, "Moment résistant", PIV.MzRES, "", 0)
            RTFtab_end(rtf, False)
        Else
            If PIV.LimGdHaut_On Then
                PrintLine(Nued, "Encastrements de grandes hauteurs")
                ' Print leaves the line open, so the case below finishes it: 0 only ends the line,
                ' while 1 and 2 append the reference text.
                Print(Nued, "- hauteur de référence=" & Format_DIM(PIV.LimGdHaut_Href, False, e_ZeroMode.formated))
                Select Case a07_VAL.LimGdHaut
                    Case 0
                        PrintLine(Nued, "")
                    Case 1
                        PrintLine(Nued, "- norme NF P22-460")
                    Case 2
                        PrintLine(Nued, "- recommandations du CTICM d'octobre 97")
                End Select
            End If

            'aile
            PrintLine(Nued, msgout(-808, "", "", ""))
            ' fy still holds the flange value here; the web value is loaded only afterwards, as in
            ' the RTF branch.
            PrintLine(Nued, "- " & msgout(-715, "", "", "") & " (b)=" & Format_DIM(PIV.b, False, e_ZeroMode.formated))
            PrintLine(Nued, "- " & msgout(-669, "", "", "") & " (tf)=" & Format_DIM(PIV.es, False, e_ZeroMode.formated))
            PrintLine(Nued, "- " & msgout(-803, "", "", "") & " (fy)=" & Format_PRS(fy, False))

            'ame
            fy = 0
            ' Same web lookup as the RTF branch, so the comparison with fyAile behaves identically
            ' in both outputs.
            If PIV.nuAME > 0 Then
                fy = pou.Ame(PIV.nuAME).fy
            End If
            PrintLine(Nued, msgout(-809, "", "", ""))
            txt = "- " & msgout(-671, "", "", "") & " (hwc)=" & Format_DIM(PIV.hc, False, e_ZeroMode.formated)
            txtF = PIV.hc_f1
            ' DeleteRTFcmd works on the local copy in txtF, so PIV.hc_f1 keeps its content for any
            ' later RTF use; strings are immutable and only the local is passed ByRef.
            DeleteRTFcmd(txtF, False)
            PrintLine(Nued, txt & " =" & txtF)
            txtF = PIV.hc_f2
            DeleteRTFcmd(txtF, False)
            PrintLine(Nued, Space(Len(txt)) & " =" & txtF)
            PrintLine(Nued, "- " & msgout(-669, "", "", "") & " (tw)=" & Format_DIM(PIV.ea, False, e_ZeroMode.formated))
            If fyAile <> fy Then
                PrintLine(Nued, "- " & msgout(-803, "", "", "") & " (fy)=" & Format_PRS(fy, False))
            End If

            PrintLine(Nued, msgout(-805, "", "", "") & " compression=" & Format_SEC(PIV.ac, False))
            txt = "- " & msgout(-807, "", "", "") & " compression=" & Format_EFP(PIV.NcAdm, False, e_ZeroMode.formated)
            PrintLine(Nued, txt & "=" & PIV.NcAdm_f1)
            ' Padding with Space(Len(txt)) aligns NcAdm_f2 under NcAdm_f1, as for the header
            ' formulas.
            PrintLine(Nued, Space(Len(txt)) & "=" & PIV.NcAdm_f2)
            If PIV.somN1cal = PIV.somN1ini Then
                PrintLine(Nued, msgout(-807, "", "", "") & " somme traction" & Format_EFP(PIV.somN1cal, False, e_ZeroMode.formated))
            Else
                ' When the tension sum was reduced, a heading line is followed by the values
                ' before and after reduction.
                PrintLine(Nued, msgout(-807, "", "", "") & " somme traction:")
                PrintLine(Nued, "- avant réduction=" & Format_EFP(PIV.somN1ini, False, e_ZeroMode.formated))
                PrintLine(Nued, "- aprés réduction=" & Format_EFP(PIV.somN1cal, False, e_ZeroMode.formated))
            End If
            PrintLine(Nued, "Moment résistant=" & Format_MOM(PIV.MzRES, False, e_ZeroMode.formated))
        End If
    End Sub
#End Region


#Region "Ecriture Rapport Tableaux des sections"
    '****************************************************************************************************************
    '*    EDITION EDITION EDITION EDITION EDITION EDITION EDITION EDITION EDITION EDITION EDITION EDITION EDITION *
    '****************************************************************************************************************

    Private Sub BL07_Ed_TabSec(ByRef nomPOU As String, ByRef pou As t07_Poutre, ByRef pla As t07_Platine, Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        '==================================================
        Dim Selmat(100) As Boolean
        '==================================================
        Dim ent, enf As String
        ' txtes holds the label of the lower haunch row, and is later reused for the end stiffener
        ' rows.
        Dim txtes As String
        '``````````````````````````````````````````````````````````````````````````````````````````````````
        'ent le type de renforcement sup, enf le type de renforcement inf
        'ent = typrenf sup, enf = typrenf inf
        'pour les renforcements

        rtfSTL(rtf, 1)

        '--------------------------------------------------------
        If uRTF Then
            ' Opens the section table titled with the beam name; the text branch only prints the
            ' name.
            rtfTab_TabSec_ini(rtf, nomPOU, 3, True)
        Else
            PrintLine(Nued, nomPOU)
        End If
        '--------------------------------------------------------

        enf = ""
        ' ent and enf stay empty when a flange plate has zero thickness or its typ matches neither
        ' case.
        ent = ""
        ' With both haunches present, the lower one gets the extra code #-664# so its row differs
        ' from the upper row; a lone lower haunch keeps the plain label.
        If (pou.JarretInf.typ <> e07_TypJarret.JarretAucun) And (pou.JarretSup.typ <> e07_TypJarret.JarretAucun) Then
            txtes = "#-798# #-664#"
        Else
            txtes = "#-798#"
        End If

        ' A flange plate counts only when its thickness e is positive; typ then chooses
        ' replacement or reinforcement wording.
        If pou.RenAileSup.e > 0 Then
            Select Case pou.RenAileSup.typ
                Case e07_RenAile_Typ.RenAile_Typ_Remplacer
                    ent = "Remplacement #-665# #-663#"
                Case e07_RenAile_Typ.RenAile_Typ_Ajouter
                    ent = "Renforcement #-665# #-663#"
            End Select
        End If

        If pou.RenAileInf.e > 0 Then
            Select Case pou.RenAileInf.typ
                Case e07_RenAile_Typ.RenAile_Typ_Remplacer
                    enf = "Remplacement #-665# #-664#"
                Case e07_RenAile_Typ.RenAile_Typ_Ajouter
                    enf = "Renforcement #-665# #-664#"
            End Select
        End If

        If uRTF Then
            ' The beam section is always the first row; the haunch rows follow and also pass their
            ' lengths.
            rtfTab_TabSec_lin(rtf, "#-644#", pou.sec, pou.numat, False, 1)

            If pou.JarretInf.typ <> e07_TypJarret.JarretAucun Then
                rtfTab_TabSec_lin(rtf, txtes, pou.JarretInf.sec, pou.numat, False, 1, pou.JarretInf.lng)
            End If

            If pou.JarretSup.typ <> e07_TypJarret.JarretAucun Then
                rtfTab_TabSec_lin(rtf, "#-798# #-663#", pou.JarretSup.sec, pou.numat, False, 1, pou.JarretSup.lng)
            End If

            If pou.RenAileSup.e > 0 Then
                ' UTI_pl2sec turns plate thickness and width into a section value for the row,
                ' with the plate length l as the last argument.
                rtfTab_TabSec_lin(rtf, ent, UTI_pl2sec(pou.RenAileSup.e, pou.RenAileSup.b), pou.RenAileSup.numat, False, 1, pou.RenAileSup.l)
            End If
            If pou.RenAileInf.e > 0 Then
                rtfTab_TabSec_lin(rtf, enf, UTI_pl2sec(pou.RenAileInf.e, pou.RenAileInf.b), pou.RenAileInf.numat, False, 1, pou.RenAileInf.l)
            End If

            'plaque de bout
            If (pou.RenBouExtSup.e > 0) And (pou.RenBouExtSup.e_ini > 0) Then
                ' An end stiffener row needs both the current e and e_ini positive; either at zero
                ' suppresses the row.
                txtes = "#-799# #-656# #-663#"
                rtfTab_TabSec_lin(rtf, txtes, UTI_pl2sec(pou.RenBouExtSup.e, pou.RenBouExtSup.b), pou.RenBouExtSup.numat, False, 1, pou.RenBouExtSup.lng)
            End If
            If (pou.RenBouExtInf.e > 0) And (pou.RenBouExtInf.e_ini > 0) Then
                txtes = "#-799# #-656# #-664#"
                rtfTab_TabSec_lin(rtf, txtes, UTI_pl2sec(pou.RenBouExtInf.e, pou.RenBouExtInf.b), pou.RenBouExtInf.numat, False, 1, pou.RenBouExtInf.lng)
            End If

            'platine
            rtfTab_TabSec_lin(rtf, "#-656#", UTI_pl2sec(pla.e, pla.b), pla.numat, False, 1, pla.lng)
        Else
            ' The text branch lists no flange plates, and prints the plate before the end
            ' stiffeners.
            ImprSec("#-644#", pou.sec, True, False, pou.numat, True)

            If pou.JarretInf.typ <> e07_TypJarret.JarretAucun Then
                ImprSec(txtes, pou.JarretInf.sec, False, False, pou.numat, False)
            End If

            If pou.JarretSup.typ <> e07_TypJarret.JarretAucun Then
                ImprSec("#-798# #-663#", pou.JarretSup.sec, False, False, pou.numat, False)
            End If

            ImprPla("#-656#", UTI_pl2sec(pla.e, pla.b), pla.lng, False, pla.numat, False)

            'plaque de bout
            If (pou.RenBouExtSup.e > 0) And (pou.RenBouExtSup.e_ini > 0) Then
                ' Here the width is rounded to 3 decimals and the length multiplied by 1000 before
                ' ImprPla, unlike the RTF rows. The labels are fixed text rather than message
                ' markers.
                ImprPla("Raid Sup", UTI_pl2sec(pou.RenBouExtSup.e, Round(pou.RenBouExtSup.b, 3)), pou.RenBouExtSup.lng * 1000, False, pou.RenBouExtSup.numat, False)
            End If
            If (pou.RenBouExtInf.e > 0) And (pou.RenBouExtInf.e_ini > 0) Then
                ImprPla("Raid Inf", UTI_pl2sec(pou.RenBouExtInf.e, Round(pou.RenBouExtInf.b, 3)), pou.RenBouExtInf.lng * 1000, False, pou.RenBouExtInf.numat, False)
            End If
        End If

        ''saisie materiaux 
        Selmat(pou.numat) = 1 : Selmat(pla.numat) = 1


        '---------------------------------------------------------
        rtfTab_end(rtf, True)
        ' Only pou.numat and pla.numat are flagged in Selmat; the 1 converts to True, and both
        ' indices must lie within 0 to 100. When BarSecMat is set, ImprMatSel gets the flags and
        ' rtfSTL(rtf, 1) is called again, as at the start.
        If AttOptED(7).BarSecMat Then
            ImprMatSel(Selmat, rtf)
            rtfSTL(rtf, 1)
        End If
        '---------------------------------------------------------

    End Sub
#End Region

End Module
