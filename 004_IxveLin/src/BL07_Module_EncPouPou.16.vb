' Writes the weld results for the right-hand plate (PLaD) and the general, spacing and
' maximum-force sections of the bolted-joint report. Output goes to a GrRtfDocumentEngine when
' uRTF is set, or to the plain-text channel Nued otherwise. BL07_Ed_Welds walks the flange welds
' and then the web welds. For each one it calls lieuF or lieuW for the row label and maxF or maxW
' to build the total row. BL07_LstBou_Tri fills caller-supplied 1-based arrays with bolt X
' coordinates and an index permutation, sorted by Math2d.tribul.
Option Strict Off
Option Explicit On

Imports RTFENGINECOMLib
Imports System.Math
Partial Module BL07_Module_EncPouPou

    ' variables

    '========================================================================

    Private Sub BL07_Ed_Welds(ByRef rtf As GrRtfDocumentEngine)
        ' affiche les resultats des calculs de soudure sur platine de droite
        Dim stt As String
        Dim formL, formH As String
        ' Column indices are locals that start at 0. The angle and rate columns (iC31, iC12) are
        ' only set up when Calcul_Wld holds, so a value of 0 means the column is absent and the
        ' row writes are skipped.
        Dim iC1, iC2, iC5, iC12, iC31, iC61, iC62, iC71, iC72 As Short
        Dim jmax As Short
        ' These accumulators start at 0 and are updated by maxF and maxW. aMAX and smaxy keep the
        ' largest throat and work rate seen, while lmaxx is a running sum of weld lengths rather
        ' than a maximum.
        Dim aMAX, lmaxx, smaxy As Single
        Dim iWLD, iPLA As Short

        ' --------
        ' mise en contexte
        rtfPtitre(rtf, "#-757#", "", False, False, False, False, False, False)
        ' test si WLD calculés
        If (Not a07_VAL.Calcul_Wld) Then
            ' When the welds are not computed, the report still continues and prints geometry and
            ' inertia; only the admissible-stress rows and the angle and rate columns are dropped.
            rtfPRINT(rtf, "Cordons de soudures non calculés", True, False, False)
            rtfSTL(rtf, 1)
        End If

        ' Table n°1 sur la platine supérieure
        RTFTab_LineStart(rtf, "", False, False, 4, 2, "-320", 7)

        ' qualité
        RTFTab_Line(rtf, "Qualité", NomMateriau(a07_VAL.PLaD.WLD_numat), "", "", 0, "")       ' materiau

        If a07_VAL.Calcul_Wld Then
            RTFTab_LinePRS(rtf, "Contrainte admissible", Materiau(a07_VAL.PLaD.WLD_numat).fy, "", 0)
            RTFTab_Line(rtf, "Coefficient k", WLD_coef_k(a07_VAL.PLaD.WLD_numat), "", "", 0, "")
        End If

        ' Inertie 
        RTFTab_LineDIM4(rtf, "Inertie des cordons de soudures", a07_VAL.PLaD.WLD_Iz, "", 0)
        ' Surface pour les soudures d'ame
        RTFTab_LineSEC(rtf, "Surface normale", a07_VAL.PLaD.WLD_Sx, "", 0)
        RTFTab_LineSEC(rtf, "Surface cisaillée", a07_VAL.PLaD.WLD_Sy, "", 0)
        RTFtab_end(rtf, False)

        ' Table 2 : Soudures sur les semelles
        ' le jeu de colonnes dépend du mode RTF ou STD

        If uRTF Then

            ' The column set is rebuilt from scratch here, so the order of the RTFtab_inicol calls
            ' below sets the column order in the table.
            RTFtab_Raz()
            ' cote
            iC1 = 1
            RTFtab_inicol(iC1, "lieu", 4, "", "", 1, "G", 5)
            ' valeurs
            RTFtab_inicol_DIM(iC2, "a", 1)      ' epaisseurs
            If (a07_VAL.Calcul_Wld) Then RTFtab_inicol_coef(iC31, "\symbol a", 1.5)  ' epaisseurs
            RTFtab_inicol_DIM(iC5, "long", 1.5) ' longueurs
            RTFtab_inicol_DIM(iC61, "X0", 1.5)  ' X0
            RTFtab_inicol_DIM(iC71, "Y0", 1.5)  ' Y0
            RTFtab_inicol_DIM(iC62, "X1", 1.5)  ' X1
            RTFtab_inicol_DIM(iC72, "Y1", 1.5)  ' Y1
            If (a07_VAL.Calcul_Wld) Then RTFtab_inicol_tx(iC12, "taux", 1.3, 5) ' taux de travail

            ' en tete
            RTFtab_Start(rtf, "Platine de droite", True, True, Ed_Unit, 0)

            'linge de la platine supérieure
            For iPLA = 1 To a07_VAL.PLaD.nWldF
                ' jmax only mirrors the loop index and is the index used into WldF.
                jmax = iPLA
                ' titre de la linge
                lieuF(iPLA, stt)
                RTFtab_init_Text()
                RTFtab_text(1) = stt
                ' valeurs
                RTFtab_val(iC2, a07_VAL.PLaD.WldF(jmax).a_cal, 0, False, e_ZeroMode.formated)      ' epaisseurs
                ' The guard skips the angle value when its column was not created, that is, when
                ' Calcul_Wld is false.
                If (iC31 <> 0) Then RTFtab_val(iC31, a07_VAL.PLaD.WldF(jmax).alpha, 0, False, e_ZeroMode.formated)  ' angle
                RTFtab_val(iC5, a07_VAL.PLaD.WldF(jmax).lng, 0, False, e_ZeroMode.formated) ' longueurs
                If (iC12 <> 0) Then
                    RTFtab_val(iC12, a07_VAL.PLaD.WldF(jmax).txtrv, 0, False, e_ZeroMode.formated) ' taux de travail
                End If
                RTFtab_val(iC61, a07_VAL.PLaD.WldF(jmax).p0.x, 0, False, e_ZeroMode.formated)  ' X0
                RTFtab_val(iC71, a07_VAL.PLaD.WldF(jmax).p0.y, 0, False, e_ZeroMode.formated)  ' Y0
                RTFtab_val(iC62, a07_VAL.PLaD.WldF(jmax).p1.x, 0, False, e_ZeroMode.formated)  ' X1
                RTFtab_val(iC72, a07_VAL.PLaD.WldF(jmax).p1.y, 0, False, e_ZeroMode.formated)  ' Y1
                'validation de la ligne
                RTFtab_WriteLine(rtf, False, False, False, 0, False)
                ' calcul du maximum
                maxF(iPLA, aMAX, smaxy, lmaxx)
            Next iPLA

            'linge de l'âme
            For iWLD = 1 To a07_VAL.PLaD.nWldW
                jmax = iWLD
                ' titre de la linge
                lieuW(iWLD, stt)
                RTFtab_init_Text()
                RTFtab_text(1) = stt
                ' valeurs
                RTFtab_val(iC2, a07_VAL.PLaD.WldW(jmax).a_cal, 0, False, e_ZeroMode.formated)      ' epaisseurs
                If (iC31 <> 0) Then RTFtab_val(iC31, a07_VAL.PLaD.WldW(jmax).alpha, 0, False, e_ZeroMode.formated)  ' angle
                RTFtab_val(iC5, a07_VAL.PLaD.WldW(jmax).lng, 0, False, e_ZeroMode.formated) ' longueurs
                RTFtab_val(iC61, a07_VAL.PLaD.WldW(jmax).p0.x, 0, False, e_ZeroMode.formated)  ' X0
                RTFtab_val(iC71, a07_VAL.PLaD.WldW(jmax).p0.y, 0, False, e_ZeroMode.formated)  ' Y0
                RTFtab_val(iC62, a07_VAL.PLaD.WldW(jmax).p1.x, 0, False, e_ZeroMode.formated)  ' X1
                RTFtab_val(iC72, a07_VAL.PLaD.WldW(jmax).p1.y, 0, False, e_ZeroMode.formated)  ' Y1
                If (iC12 <> 0) Then RTFtab_val(iC12, a07_VAL.PLaD.WldW(jmax).txtrv, 0, False, e_ZeroMode.formated) ' taux de travail

                ' validation de la ligne
                RTFtab_WriteLine(rtf, False, False, False, 0, False)
                'calcul du maximum
                maxW(iWLD, aMAX, smaxy, lmaxx)
            Next iWLD
            ' The total row is only written when welds are computed. iC12 is therefore guaranteed
            ' to have been created, which is why it is used here without the non-zero check.
            If (a07_VAL.Calcul_Wld) Then
                ' Total Maximum
                RTFtab_init_Text()
                RTFtab_text(1) = "Total & Maximum"
                RTFtab_val(iC2, aMAX, 0, False, e_ZeroMode.formated)      ' epaisseurs
                RTFtab_val(iC12, smaxy, 0, False, e_ZeroMode.formated)  ' taux de travail
                RTFtab_val(iC5, lmaxx, 0, False, e_ZeroMode.formated) ' longueurs
                RTFtab_WriteLine(rtf, False, False, False, 0, False)
            End If

            ' fin de table
            RTFtab_end(rtf, True)

        Else
            ' Edition STD

            stl()
            PrintLine(Nued, "Soudures - Platine de droite")
            PrintLine(Nued, "----------------------------")
            ' The header and the formL picture must keep the same field order: label, a, alpha,
            ' long, X0, Y0, X1, Y1, taux.
            PrintLine(Nued, "lieu                      ;a ;alpha;long;  X0;  Y0;  X1;  Y1;taux")
            formL = "\                        \;##;#.###;####;####;####;####;####;####"

            ' Platine de droite

            lmaxx = 0
            For iPLA = 1 To a07_VAL.PLaD.nWldF
                jmax = iPLA
                ' titre de la linge
                lieuF(iPLA, stt)
                s(1) = stt
                ' Lengths and coordinates are multiplied by 1000 and the work rate by 100 before
                ' printing. For example, a_cal 0.006 prints as 6 and txtrv 0.85 prints as 85;
                ' alpha is printed unscaled.
                v(2) = a07_VAL.PLaD.WldF(jmax).a_cal * 1000 : v(3) = a07_VAL.PLaD.WldF(jmax).alpha : v(4) = a07_VAL.PLaD.WldF(jmax).lng * 1000 : v(5) = a07_VAL.PLaD.WldF(jmax).p0.x * 1000 : v(6) = a07_VAL.PLaD.WldF(jmax).p0.y * 1000 : v(7) = a07_VAL.PLaD.WldF(jmax).p1.x * 1000 : v(8) = a07_VAL.PLaD.WldF(jmax).p1.y * 1000 : v(9) = a07_VAL.PLaD.WldF(jmax).txtrv * 100
                Pusin(formL, True)
                ' calcul du maximum
                maxF(iPLA, aMAX, smaxy, lmaxx)

            Next iPLA

            For iWLD = 1 To a07_VAL.PLaD.nWldW
                jmax = iWLD
                ' titre de la linge
                lieuW(iWLD, stt)
                s(1) = stt
                v(2) = a07_VAL.PLaD.WldW(jmax).a_cal * 1000 : v(3) = a07_VAL.PLaD.WldW(jmax).alpha : v(4) = a07_VAL.PLaD.WldW(jmax).lng * 1000 : v(5) = a07_VAL.PLaD.WldW(jmax).p0.x * 1000 : v(6) = a07_VAL.PLaD.WldW(jmax).p0.y * 1000 : v(7) = a07_VAL.PLaD.WldW(jmax).p1.x * 1000 : v(8) = a07_VAL.PLaD.WldW(jmax).p1.y * 1000 : v(9) = a07_VAL.PLaD.WldW(jmax).txtrv * 100
                Pusin(formL, True)
                ' calcul du maximum
                maxW(iWLD, aMAX, smaxy, lmaxx)

            Next iWLD

            ' Total Maximum
            formH = "Total et Maximum          ;##;   ;######;    ;    ;    ;    ;####"
            ' The total row fills v(1) to v(3) in the order aMAX, lmaxx, smaxy, which is the order
            ' of the ## fields in formH.
            v(1) = aMAX * 1000 : v(2) = lmaxx * 1000 : v(3) = smaxy * 100
            Pusin(formH, True)

        End If

    End Sub

    ''' <summary>
    ''' Builds the flange-weld label "aile N dessus/dessous" from the sign of nuobj, then adds a
    ''' side only when both ends lie on the same side of x = 0. For example, nuobj −2 with p0.x −0.1
    ''' and p1.x −0.05 gives "aile 2 dessous gauche". A weld crossing x = 0 gets no side, and nuobj
    ''' 0 reads "dessous".
    ''' </summary>
    Private Sub lieuF(ByRef nuWLD As Short, ByRef lieu As String)

        Dim iWLD As Short

        iWLD = nuWLD

        If a07_VAL.PLaD.WldF(iWLD).p0.x < 0 And a07_VAL.PLaD.WldF(iWLD).p1.x < 0 Then
            lieu = " gauche"
        ElseIf a07_VAL.PLaD.WldF(iWLD).p0.x > 0 And a07_VAL.PLaD.WldF(iWLD).p1.x > 0 Then
            lieu = " droite"
        Else
            lieu = ""
        End If
        lieu = "aile " & CStr(Abs(a07_VAL.PLaD.WldF(iWLD).nuobj)) & " " & IIf(a07_VAL.PLaD.WldF(iWLD).nuobj > 0, "dessus", "dessous") & lieu

    End Sub
    ''' <summary>
    ''' Folds one flange weld into the caller's accumulators through maxi for throat and rate, and
    ''' adds its length to somLNG.
    ''' </summary>
    Private Sub maxF(ByRef nuWLD As Short, ByRef aMAX As Single, ByRef txMAX As Single, ByRef somLNG As Single)

        Dim iWLD As Short

        iWLD = nuWLD
        aMAX = maxi(aMAX, a07_VAL.PLaD.WldF(iWLD).a_cal)
        txMAX = maxi(txMAX, a07_VAL.PLaD.WldF(iWLD).txtrv)
        somLNG = somLNG + a07_VAL.PLaD.WldF(iWLD).lng
    End Sub

    ''' <summary>
    ''' Unlike lieuF, the side is decided from p0.x alone. The values 99 and −99 of nuobj are
    ''' reserved for the upper and lower outer stiffener; any other value gives "ame N". For
    ''' example, nuobj 3 with p0.x 0 gives "ame 3".
    ''' </summary>
    Private Sub lieuW(ByRef nuWLD As Short, ByRef lieu As String)
        Dim iWLD As Short

        iWLD = nuWLD

        If a07_VAL.PLaD.WldW(iWLD).p0.x < 0 Then
            lieu = " gauche"
        ElseIf a07_VAL.PLaD.WldW(iWLD).p0.x > 0 Then
            lieu = " droite"
        Else
            lieu = ""
        End If
        Select Case a07_VAL.PLaD.WldW(iWLD).nuobj
            Case 99
                lieu = "Raid Bou Ext Sup" & lieu

            Case -99
                lieu = "Raid Bou Ext Inf" & lieu

            Case Else
                lieu = "ame " & CStr(a07_VAL.PLaD.WldW(iWLD).nuobj) & lieu

        End Select

    End Sub
    ''' <summary>
    ''' Same folding as maxF but over the WldW web welds, so both loops share one set of totals.
    ''' </summary>
    Private Sub maxW(ByRef nuWLD As Short, ByRef aMAX As Single, ByRef txMAX As Single, ByRef somLNG As Single)

        Dim iWLD As Short

        iWLD = nuWLD
        aMAX = maxi(aMAX, a07_VAL.PLaD.WldW(iWLD).a_cal)
        txMAX = maxi(txMAX, a07_VAL.PLaD.WldW(iWLD).txtrv)
        somLNG = somLNG + a07_VAL.PLaD.WldW(iWLD).lng
    End Sub

    ''' <summary>
    ''' Each row shows the limit value next to a text taken from the matching w-prefixed field,
    ''' prefixed with "=".
    ''' </summary>
    Private Sub BL07_ed_DistMinMax(ByRef rtf As GrRtfDocumentEngine)


        RTFTab_LineStart(rtf, "Pinces et distances entre boulons", True, True, 4, 2, "-320", 7)
        ' atmosphere
        RTFTab_Line(rtf, "atmosphère", IIf(a07_VAL.AtmosProtégée, "protégée", "normale"), "", "", 0, "")
        RTFTab_LineDIM(rtf, "distance s" & RTFindice("min"), a07_VAL.sMINI, "=" & a07_VAL.wSMINI, 0)
        RTFTab_LineDIM(rtf, "distance s" & RTFindice("max"), a07_VAL.sMAXI, "=" & a07_VAL.wSMAXI, 0)
        RTFTab_LineDIM(rtf, "pince a" & RTFindice("min"), a07_VAL.aMINI, "=" & a07_VAL.wAMINI, 0)
        RTFTab_LineDIM(rtf, "pince a" & RTFindice("max"), a07_VAL.aMAXI, "=" & a07_VAL.wAMAXI, 0)
        RTFTab_LineDIM(rtf, "épaisseur platine e" & RTFindice("max"), a07_VAL.eMAXI, "=" & a07_VAL.wEMAXI, 0)
        RTFtab_end(rtf, True)

    End Sub

    ''' <summary>
    ''' Writes the heading, the standard reference, the shared titles and the location, then one
    ''' table describing the bolts.
    ''' </summary>
    Private Sub BL07_ed_gen(ByRef rtf As GrRtfDocumentEngine)

        Dim stbou As String

        ' titres et description

        rtfPtitre(rtf, "#-853#", "", False, False, False, False, False, False)
        rtfPRINT(rtf,
            "Norme NFP22-460 + recommandations CTICM octobre 1997",
            True, False, False)
        ' les titres
        BL00_Ed_Titres(rtf)
        Att_Ed_Lieu(rtf)
        ' tableau de Caracteristiques principales

        stbou = IIf(kPVs > 0, "Boulons précontraints", "Boulons normaux") & " (fichier " & a07_VAL.BouFic & ")"
        RTFTab_LineStart(rtf, stbou, True, True, 4, 2, "-320", 7)

        ' kPVs > 0 selects preloaded bolts. kPVs is both the switch and the factor printed in the
        ' Pv = kPVs*As*σeb formula.
        If kPVs > 0 Then

            RTFTab_Line(rtf, "#-615#''Qualité", "'" & a07_VAL.BouClasse.ClasBou, "", "\symbol s\sub eb \nosupersub =" & valPRS(a07_VAL.BouClasse.sig) & Unit_PRS, 0, "")
            RTFTab_Line(rtf, "#-886#", "Pv", "", "=" & kPVs & "*As*\symbol s\sub eb \nosupersub ", 0, "")
            RTFTab_Line(rtf, "#-882# (\symbol m\sub f \nosupersub )", a07_VAL.coef_frot, "", "", 0, "")
            ' The joint class only changes the text shown: for Soignée the admissible slip formula
            ' gains a 1.1 factor.
            RTFTab_Line(rtf, "Attache", IIf(a07_VAL.ClasseAttHR = e_ClasseAtt.Soignée, "#-884#", "#-883#"), "", "Q" & RTFindice("adm") & "=" & IIf(a07_VAL.ClasseAttHR = e_ClasseAtt.Soignée, "1.1*", "") & "Pv*" & "\symbol m\sub f \nosupersub " & "*m", 0, "")

        Else

            'boulons normaux

            RTFTab_Line(rtf, "#-615#''qualité", "'" & a07_VAL.BouClasse.ClasBou, "", "\symbol s\sub red \nosupersub =" & valPRS(a07_VAL.BouClasse.sig) & Unit_PRS, 0, "")

        End If

        ' diabou is divided by 1000 while the other diameters are passed as is, so diabou is held
        ' at a scale 1000 times the hole, key and washer sizes.
        RTFTab_LineDIM(rtf, "Diamètre boulons", a07_VAL.BouDia.diabou / 1000, "", 0)
        RTFTab_LineDIM(rtf, "Diamètre trous", a07_VAL.BouDia.DiaTrou, "", 0)
        RTFTab_LineDIM(rtf, "Diamètre clé serrage", a07_VAL.BouDia.DiaCle, "h=" & valDIM(a07_VAL.BouDia.Hcle, False, False), 0)
        RTFTab_LineDIM(rtf, "Diamètre rondelles", a07_VAL.BouDia.DiaRond, "e=" & valDIM(a07_VAL.BouDia.EpRond, False, False), 0)
        RTFTab_LineSEC(rtf, "Section", a07_VAL.BouDia.surf, "", 0)
        RTFtab_end(rtf, True)


    End Sub

    ''' <summary>
    ''' Thin wrapper that hands the stored maximum-force counts and tables to the shared
    ''' Max_EditerEff writer, with rtf possibly Nothing.
    ''' </summary>
    Private Sub BL07_Ed_EffMax(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        ' procedure stadard d'écriture des résultats

        Max_EditerEff(a07_VAL.MaxNb, a07_VAL.MaxNfo, a07_VAL.MaxEff, rtf)

    End Sub


    ''' <summary>
    ''' X and ind are 1-based and must hold at least NbBou + 1 elements. nboo is set from NbBou and
    ''' then passed ByRef to tribul.
    ''' </summary>
    Private Sub BL07_LstBou_Tri(ByRef nboo As Short, ByRef ind() As Short, ByRef X() As Single, Optional ByRef sens As Short = -1)

        Dim j As Short
        Dim eps As Single

        ' nb de boulons

        nboo = a07_VAL.NbBou

        ' initialisations
        For j = 1 To nboo
            ' Coordinates are multiplied by sens (default −1) before sorting, so the sort
            ' direction on X follows the sign of sens.
            X(j) = a07_VAL.bou(j).X * sens
            ind(j) = j
        Next j

        ' determination de la valeur de tolerance pour la fonction tribul
        ' valeur comprise entre 0 et le diametre des trous

        Select Case A07_EpsBouCollision
            ' A negative setting is read as a fraction of the hole diameter; for example, −0.5
            ' with DiaTrou 0.022 gives eps 0.011. A positive setting is used as an absolute
            ' tolerance, and 0 leaves eps at 0.
            Case Is < 0
                eps = -A07_EpsBouCollision * a07_VAL.BouDia.DiaTrou
            Case Is > 0
                eps = A07_EpsBouCollision
        End Select

        ' Tri
        Math2d.tribul(nboo, X, ind, A07_SupprBouCollision, eps)

        ' replacement du signe

        For j = 1 To nboo
            ' Multiplying by sens again restores the true coordinates when sens is 1 or −1, while
            ' ind keeps the sorted order.
            X(j) = sens * X(j)
        Next j


    End Sub

End Module
