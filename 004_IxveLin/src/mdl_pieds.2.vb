' Writes the report tables for two kinds of part, steel plus concrete checks for BCH and anchor
' rod checks for TIG, and reads part settings from input lines that have already been split. Each
' writer prints a title, opens a table with RTFTab_LineStart, adds rows and closes it with
' RTFtab_end, so every row must be written between those two calls. Boolean flags set how much
' detail appears: EdDon flags add input data, EdRes flags add intermediate results, and each check
' block is written only when its rate is positive. The load routines handle one split line per
' call, choosing a field by the keyword in position 1 and reading its value from position 2.
Partial Module mdl_pieds

    ''' <summary>
    ''' Writes rows in a fixed order: section and length, the steel material with its A checks, then
    ''' the concrete material with its B checks. Every rate and resistance printed here must already
    ''' be stored in BCH and BET.
    ''' </summary>
    Public Sub BCH_Ed(ByRef BCH As t_PiedBeche, ByRef BET As t_PiedBeton, Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing, Optional ByRef EdDon2 As Boolean = False, Optional ByRef EdRes2 As Boolean = False, Optional ByRef Aperçu As Boolean = False)
        ' EdRes1 is true when either detail flag is set, so asking for data detail also shows the
        ' summary result rows.
        Dim EdRes1 As Boolean = EdDon2 Or EdRes2
        If BCH.titre > "" Then rtfPtitre(rtf, BCH.titre)

        ' The title token depends on the overall rate: tx=1.2 picks "#-927#", and tx=1.0 or below
        ' picks "#-926#".
        rtfPtitre(rtf, "#111# " & IIf(BCH.tx > 1, "#-927#", "#-926#") & " (taux=" & Format_TX(BCH.tx) & ")")
        RTFTab_LineStart(rtf, "", -2, , 8, 2, "-320", 6)
        ' With VB Boolean-to-integer conversion, True Or 2 gives -1 and False Or 2 gives 2, so
        ' this argument is either -1 or 2.
        RTFTab_Line(rtf, "#-548#", LibelléSection(BCH.sec, False), , "", EdRes1 Or 2)
        ' Profile dimensions and area are printed only as input detail.
        If EdDon2 Then
            RTFTab_LineDIM(rtf, "- #-671# (h)", BCH.sec.pro.h)
            RTFTab_LineDIM(rtf, "- #-667# (tw)", BCH.sec.pro.tw)
            RTFTab_LineDIM(rtf, "- #-715# (b)", BCH.sec.pro.b)
            RTFTab_LineDIM(rtf, "- #-666# (tf)", BCH.sec.pro.tf)
            RTFTab_LineDIM(rtf, "- rayon (r)", BCH.sec.pro.r)
            RTFTab_LineSEC(rtf, "- aire (A)", BCH.sec.car.a)
        End If
        RTFTab_LineDIM(rtf, "#-654# (Lq)", BCH.lng, , EdRes1 Or 2)
        RTFTab_Line(rtf, "#-925#", NomMateriau(BCH.numat), , , EdRes1 Or 2)
        If EdRes2 Then RTFTab_LinePRS(rtf, "- contrainte admissible (fy)", Materiau(BCH.numat).fy)

        ' A rate of zero or less means this check was not computed, so the whole block is skipped.
        If BCH.tx1A > 0 Then
            RTFTab_LineEFP(rtf, "effort appliqué (V1)", BCH.tx1A_V, BCH.tx1A_cas, EdRes1)
            If EdRes2 Then
                ' In preview mode the two formula lines go on separate table rows. Otherwise they
                ' share one cell, joined by the RTF "\par " paragraph break.
                If Aperçu = True Then
                    RTFTab_LineSEC(rtf, "- section cisaillée (Av1)", BCH.Av1, BCH.Av1F1)
                    RTFTab_Line(rtf, "", , , BCH.Av1F2)
                Else
                    RTFTab_LineSEC(rtf, "- section cisaillée (Av1)", BCH.Av1, BCH.Av1F1 & "\par " & BCH.Av1F2)
                End If
                If Aperçu = True Then
                    RTFTab_LineEFP(rtf, "- effort résistant (V1p)", BCH.V1pA, BCH.V1pA1)
                    RTFTab_Line(rtf, "", , , BCH.V1pA2)
                Else
                    RTFTab_LineEFP(rtf, "- effort résistant (V1p)", BCH.V1pA, BCH.V1pA1 & "\par " & BCH.V1pA2)
                End If
            End If
            ' The arrow marker flags a rate above 1. The row flag is true when results are
            ' requested, when this rate equals the governing rate tx, or when it exceeds 1, so a
            ' failing or governing check is never left out.
            RTFTab_LineTX(rtf, "taux1 #-925#", BCH.tx1A, IIf(BCH.tx1A > 1, "<<<<<<<<<<<<<<", ""), (EdRes1 Or BCH.tx1A = BCH.tx Or BCH.tx1A > 1))
        End If

        If BCH.tx2A > 0 Then
            RTFTab_LineEFP(rtf, "effort appliqué (V2)", BCH.tx2A_V, BCH.tx2A_cas, EdRes1)
            If EdRes2 Then
                If Aperçu = True Then
                    RTFTab_LineSEC(rtf, "- section cisaillée (Av2)", BCH.av2, BCH.Av2F1)
                    RTFTab_Line(rtf, "", , , BCH.Av2F2)
                Else
                    RTFTab_LineSEC(rtf, "- section cisaillée (Av2)", BCH.av2, BCH.Av2F1 & "\par " & BCH.Av2F2)
                End If
                If Aperçu = True Then
                    RTFTab_LineEFP(rtf, "- effort résistant (V2p)", BCH.V2pA, BCH.V2pA1)
                    RTFTab_Line(rtf, "", , , BCH.V2pA2)
                Else
                    RTFTab_LineEFP(rtf, "- effort résistant (V2p)", BCH.V2pA, BCH.V2pA1 & "\par " & BCH.V2pA2)
                End If
            End If
            RTFTab_LineTX(rtf, "taux2 #-925#", BCH.tx2A, IIf(BCH.tx2A > 1, "<<<<<<<<<<<<<<", ""), (EdRes1 Or BCH.tx2A = BCH.tx Or BCH.tx2A > 1))
        End If

        ' The concrete material row comes before the B checks, which use the BET values.
        RTFTab_Line(rtf, "#-897#", NomMateriau(BET.numat), , , EdRes1)
        If EdDon2 Then
            RTFTab_LinePRSba(rtf, "- fc28", BET.fc28)
            ' The formula is text only. The value shown is BET.fc as already stored, not
            ' recomputed here.
            RTFTab_LinePRSba(rtf, "- fbc", BET.fc, "=0.85*fc28/" & GAMMAB)
        End If

        If BCH.tx1B > 0 Then
            RTFTab_LineEFP(rtf, "effort appliqué (V1)", BCH.tx1B_V, BCH.tx1B_cas, EdRes1)
            If EdRes2 Then
                If Aperçu = True Then
                    RTFTab_LineEFP(rtf, "- effort résistant (V1p)", BCH.V1pB, BCH.V1pB1)
                    RTFTab_Line(rtf, "", , , BCH.V1pB2)
                Else
                    RTFTab_LineEFP(rtf, "- effort résistant (V1p)", BCH.V1pB, BCH.V1pB1 & "\par " & BCH.V1pB2)
                End If
            End If
            RTFTab_LineTX(rtf, "taux1 #-897#", BCH.tx1B, IIf(BCH.tx1B > 1, "<<<<<<<<<<<<<<", ""), (EdRes1 Or BCH.tx1B = BCH.tx Or BCH.tx1B > 1))
        End If

        If BCH.tx2B > 0 Then
            RTFTab_LineEFP(rtf, "effort tranchant (V2)", BCH.tx2B_V, BCH.tx2B_cas, EdRes1)
            If EdRes2 Then
                If Aperçu = True Then
                    RTFTab_LineEFP(rtf, "- effort résistant (V2p)", BCH.V2pB, BCH.V2pB1)
                    RTFTab_Line(rtf, "", , , BCH.V2pB2)
                Else
                    ' Outside preview, the V2 concrete check shows its full breakdown (q, Me,
                    ' Pmax, Fmax) before the resulting V2p. Each formula uses two "=" lines.
                    RTFTab_Line(rtf, "- coefficient q", BCH.V2pAw_q, , BCH.V2pAw_AbaqName)
                    RTFTab_LineMOM(rtf, "- moment adm dans l'ame (Me)", BCH.V2pAw_Mmax, "=" & BCH.V2pAw_Mmax1 & "\par =" & BCH.V2pAw_Mmax2)
                    RTFTab_LinePRS(rtf, "- Pression adm contre l'ame (Pmax)", BCH.V2pAw_Pmax, "=" & BCH.V2pAw_Pmax1 & "\par =" & BCH.V2pAw_Pmax2)
                    RTFTab_LineEFP(rtf, "- Effort adm équivalent (Fmax)", BCH.V2pAw_Fmax, "=" & BCH.V2pAw_Fmax1 & "\par =" & BCH.V2pAw_Fmax2)
                    RTFTab_LineEFP(rtf, "=> effort résistant (V2p)", BCH.V2pB, BCH.V2pB1 & "\par " & BCH.V2pB2)
                End If
            End If
            RTFTab_LineTX(rtf, "taux2 #-897#", BCH.tx2B, IIf(BCH.tx2B > 1, "<<<<<<<<<<<<<<", ""), (EdRes1 Or BCH.tx2B = BCH.tx Or BCH.tx2B > 1))
        End If
        RTFtab_end(rtf)
    End Sub
    ''' <summary>
    ''' Writes one rod's title, any stored error messages, then a table of data and check results.
    ''' numax and nutig only label the final maximum-rate row.
    ''' </summary>
    Public Sub TIG_Ed(ByRef TIG As t_PiedTige, ByRef BET As t_PiedBeton, Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing, Optional ByRef EdDon1 As Boolean = False, Optional ByRef EdDon2 As Boolean = False, Optional ByRef EdRes2 As Boolean = False, Optional ByRef numax As Short = 0, Optional ByRef nutig As Short = 0)
        Dim titre As String = imag(252)
        ' The rate is added to the title only when there is a rate or an error. Any error selects
        ' the "#-927#" token even when the rate is 1 or below.
        If TIG.tx > 0 Or TIG.nberr > 0 Then titre = titre & " " & IIf(TIG.tx > 1 Or TIG.nberr > 0, "#-927#", "#-926#") & " (taux=" & Format_TX(TIG.tx) & ")"
        rtfPtitre(rtf, titre)
        Dim i As Short
        ' Error messages are stored from index 1 to nberr and are printed before the table.
        If TIG.nberr > 0 Then
            For i = 1 To TIG.nberr
                rtfPRINT(rtf, TIG.lsterr(i), True)
            Next
            rtfSTL(rtf, 1)
        End If

        Dim x As String = ""
        If EdDon1 Then x = imag(489) & " " & imagex(287, TIG.typ)
        ' The table header names the rod type only when EdDon1 is set. Otherwise the header text
        ' is empty.
        RTFTab_LineStart(rtf, x, 2, , 6, 2, "-320", 7)
        If EdDon1 Then
            ' The stored diameter is divided by 1000 before printing, so 20 is printed as 0.02.
            RTFTab_LineDIM(rtf, imag(292) & " (d)", TIG.dia_nfo.diabou / 1000)
            If EdDon2 Then RTFTab_LineSEC(rtf, -86, TIG.dia_nfo.surf)
            RTFTab_Line(rtf, 241, TIG.cls_nfo.ClasBou)
            If EdDon2 Then RTFTab_LinePRS(rtf, "contrainte admissible (fy)", TIG.cls_nfo.sig)
            ' The height row is left out for the straight type.
            If TIG.typ <> e_TypeTige.droite Then RTFTab_LineDIM(rtf, "#114# (H)", TIG.h)
        End If
        If EdDon2 Then
            RTFTab_Line(rtf, imag(253) & " (\symbol y" & RTFindice("s") & ")", TIG.coefadh)
            Select Case TIG.typ
                Case e_TypeTige.plaque
                    RTFTab_LineDIM(rtf, "plaque - rayon (r)", TIG.dsq_r)
                    RTFTab_LineDIM(rtf, "plaque - épaisseur (t)", TIG.dsq_e)
                Case e_TypeTige.crosse2D, e_TypeTige.crosse3D
                    RTFTab_LineDIM(rtf, "longueur droite de la tige (Ld)", TIG.LgD)
                    ' A bend diameter is printed as twice the stored radius, so crs_r=0.05 prints
                    ' as 0.1.
                    RTFTab_LineDIM(rtf, "crosse - diamètre de cintrage (D)", TIG.crs_r * 2)
                    RTFTab_LineDIM(rtf, "plaque - retour (L2)", TIG.crs_ret)
                    RTFTab_LineDIM(rtf, "barre d'ancrage - diamètre (dc)", GAMMAB * TIG.dia, "=1.5*d")
            End Select
            ' The minimum distance row applies only to the plate type and only when d1 was set.
            If TIG.typ = e_TypeTige.plaque And TIG.d1 > 0 Then
                RTFTab_LineDIM(rtf, "distance mini (d1)", TIG.d1, "distance horizontale minimum :\par - de la tige aux faces du massif\par - entre tiges")
            End If
        End If

        If EdDon2 Then RTFTab_LinePRSba(rtf, imag(289) & " (\symbol t" & RTFindice("s.adm") & ")", BET.ts_adm, BET.ts_admF1 & "\par " & BET.ts_admF2)
        If TIG.exc > 0 Then RTFTab_LineDIM(rtf, "#-923# - #-670# (exc)", TIG.exc, "pour Mz=exc*V")
        If TIG.txA > 0 Then
            RTFTab_Line(rtf, "vérification de la section (additif 80)", , , , 999)
            RTFTab_LineTX(rtf, "taux", TIG.txA, , 999)
            If EdRes2 Then
                ' Each force row is printed only when that force is nonzero. The Np shown is the
                ' stored value divided by 1.25.
                If TIG.txA_efN <> 0 Then RTFTab_LineEFP(rtf, "#-881# - #-746# (N)", TIG.txA_efN, "Np=" & valEFP(TIG.Np / 1.25))
                If TIG.txA_efV <> 0 Then RTFTab_LineEFP(rtf, "#-881# - #-877# (V)", TIG.txA_efV, "Vp=" & valEFP(TIG.VP))
                If TIG.txA_efM <> 0 Then RTFTab_LineMOM(rtf, "#-923# - #-820#", TIG.txA_efM, "=exc*V")
                If TIG.txA_cas > "" Then RTFTab_Line(rtf, "chargement", TIG.txA_cas, , , 0)
            End If
        End If
        If TIG.txB > 0 Then
            RTFTab_Line(rtf, "vérification de la tige au soulèvement", , , , 999)
            RTFTab_LineTX(rtf, "taux", TIG.txB, , 999)
            If EdRes2 Then
                ' titre is reused here as scratch text for the formula cell.
                titre = "=" & TIG.Ld_Nx_F1 & "\par =" & TIG.Ld_Nx_F2
                RTFTab_LineEFP(rtf, "Effort maxi repris par la longueur droite", TIG.Ld_Nx, titre)
                If TIG.Dq_Nx > 0 Then
                    titre = ""
                    ' Builds "=F1\par=F2", leaving out empty parts. The break goes in only when
                    ' both parts exist, so an empty F1 with F2="x" gives "=x".
                    If TIG.Dq_Nx_F1 > "" Then titre = "=" & TIG.Dq_Nx_F1
                    If TIG.Dq_Nx_F1 > "" And TIG.Dq_Nx_F2 > "" Then titre = titre & "\par"
                    If TIG.Dq_Nx_F2 > "" Then titre = titre & "=" & TIG.Dq_Nx_F2
                    RTFTab_LineEFP(rtf, "Effort maxi repris par " & imagex(287, TIG.typ), TIG.Dq_Nx, titre)
                    ' The total is shown only when the end piece carries force, as the sum of both
                    ' parts.
                    RTFTab_LineEFP(rtf, "Effort total maxi repris", TIG.Ld_Nx + TIG.Dq_Nx)
                End If
            End If
        End If
        If TIG.tx <> 0 Then
            titre = ""
            ' The label combines the load set number and the rod number. The break is added only
            ' when both numbers are nonzero, and an empty label results when both are zero.
            If numax <> 0 Then titre = "efforts max n°" & numax
            If numax <> 0 And nutig <> 0 Then titre = titre & "\par "
            If nutig <> 0 Then titre = titre & "tige n°" & nutig
            ' The maximum row combines txB and txA through Math2d.maxi and is shown whenever the
            ' overall rate is nonzero.
            RTFTab_LineTX(rtf, "taux max", Math2d.maxi(TIG.txB, TIG.txA), titre, 999)
        End If

        RTFtab_end(rtf)
    End Sub

    Public Sub BCH_Load(ByRef BCH As t_PiedBeche)
        ' The keyword is upper-cased, so "mat" and "MAT" match the same case. Unknown keywords
        ' leave BCH unchanged.
        Select Case UCase(xac(1))
            Case "MAT" : BCH.numat = NuMaterio(xac(2))
            Case "SEC" : LoadSec_m(BCH.sec)
            Case "LNG" : BCH.lng = xas(2)
            ' Any nonzero integer value sets the flag. Zero clears it.
            Case "TOURN" : BCH.tourne = xai(2) <> 0
        End Select
    End Sub
    Public Sub POT_Load(ByRef POT As t_PiedPoteau)
        ' Unlike BCH_Load, the keyword is compared exactly as read, without upper-casing. An empty
        ' keyword matches the first case and does nothing.
        Select Case xac(1)
            Case ""

            Case "TOURN" : POT.tourne = xai(2) <> 0
            Case "MAT" : POT.numat = NuMaterio(xac(2))
            Case "REV" : POT.nurev = REV_Name2nu(xac(2))
            Case "SEC" : LoadSec_m(POT.sec)
        End Select

    End Sub
End Module
