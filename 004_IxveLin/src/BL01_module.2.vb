' Writes three report sections for a beam connection: the composition of the bolted attachment,
' the weld sizes, and a per-bolt table of spacing values. When uRTF is set, output goes through
' the RTF engine and its table helpers; otherwise it goes to the plain-text channel Nued through
' Print, PrintLine and the imag and usin text templates. The routines read shared state (plx,
' renx, trax, BouC, Nb, sys) and the module-level weld and force fields below. Those values must
' be filled before these routines run.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.PowerPacks
Imports IxveLin.COMMUN
Imports IxveLin.COMMUN4
Imports IxveLin.BOLERO1
Imports IxveLin.METAL
Imports IxveLin.RTF_module

Partial Module BL01_module
    ''' <summary>
    ''' Compared only in Ed_DonAtt, and only when sys(20) is 1, to decide whether note 103/104 is
    ''' printed.
    ''' </summary>
    Public EfNorMax, EfNorAdm As Single

    ''' <summary>
    ''' Weld sizes, one per welded joint. In the RTF table they are divided by 1000; in plain text
    ''' they are passed to PusinV unscaled.
    ''' </summary>
    Public SOUAPL As Single
    Public SOUCP As Single
    Public SOURPL As Single
    Public SOURRT As Single
    Public SOUSPL As Single
    Public SOUTP As Single

    ''' <summary>
    ''' Fills the shared s and v slots before each template call that uses them, so keep the order.
    ''' w and ww are caller-owned scratch strings. nfil returns the number of weld lines counted for
    ''' the platine.
    ''' </summary>
    Private Sub Ed_DonAtt(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef w As String, ByRef ww As String, ByRef nfil As Short)
        rtfPtitre(rtf, "Composition de l'attache")
        If plx.bou.diabou > 0 Then
            rtfPRINT(rtf, imag(57) & Str(plx.h) & "x" & plx.b & "x" & plx.e & "mm", True, , False)
            v(1) = plx.bou.diabou
            s(2) = libbou & plx.cla.ClasBou
            v(3) = plx.bou.surf
            rtfPusin(rtf, 38, True)
            rtfPusinV(rtf, 39, plx.bou.DiaTrou, plx.bou.DiaRond, plx.bou.DiaCle)
            ' A positive kPVs selects the preloaded-bolt wording: the sigma value, the friction
            ' coefficient nuf, and the preload force kPVs x As x sigma. Otherwise only the bolt
            ' class stress is printed with item 6.
            If kPVs > 0 Then
                ' The RTF output gets symbol markup with an index; plain text gets the literal
                ' name.
                ww = IIf(uRTF, "\symbol s" & RTFindice("eb"), "SigmaEB")
                w = "       " + ww + "=" + valPRS(plx.cla.sig * 1000) & Unit_PRS() & " Coefficient de frottement=" _
                & VB6.Format(nuf, "0.0")
                rtfPRINT(rtf, w, True)
                w = "       Effort Précontrainte=" + VB6.Format(kPVs, "0.0") + "xAsx" + ww + "=" _
                & Format_EFP(plx.PRECONT / 1000, False)
                rtfPRINT(rtf, w, True)
            Else
                rtfPusinV(rtf, 6, plx.cla.sig)
            End If
            rtfPusinV(rtf, 50, plx.Nf)
            rtfPusinV(rtf, 55, plx.s)
            ' With four bolts per row the printed value is three times plx.sp, for example sp=70
            ' gives 210.
            If plx.Nf = 4 Then
                rtfPusinV(rtf, 56, plx.sp * 2 + plx.sp)
            End If
        End If

        '*****************************************************************
        nfil = 0
        ' nfil counts bolt lines per row. Each present weld group adds 1, and a multi-line group
        ' adds its extra lines. For example, srxs present plus sr1 with n=3 gives 1+1+2=4; with
        ' Nf=2, item 64 prints 8.
        If plx.srxs.a > 0 Or plx.srxi.a > 0 Then
            rtfPimag(rtf, 51)
            If plx.srxs.a > 0 Then
                rtfPusinV(rtf, 52, plx.srxs.a)
                nfil = nfil + 1
            End If
            If plx.rxs.b > 0 Then
                rtfPusinV(rtf, 53, plx.rxs.e, plx.rxs.b, plx.rxs.l)
            End If
            If plx.srxi.a > 0 Then
                rtfPusinV(rtf, 54, plx.srxi.a)
                nfil = nfil + 1
            End If
            If plx.rxi.b > 0 Then
                rtfPusinV(rtf, 53, plx.rxi.e, plx.rxi.b, plx.rxi.l)
            End If
        End If
        If plx.sr1.a > 0 Then
            rtfPimag(rtf, 58)
            rtfPusinV(rtf, 59, plx.sr1.a)
            rtfPusinV(rtf, 63, plx.sr1.n * plx.Nf)
            nfil = nfil + 1
            ' The gate is on the spacing sr1.s, while the added count uses sr1.n.
            If plx.sr1.s > 1 Then
                rtfPusinV(rtf, 60, plx.sr1.s)
                nfil = nfil + plx.sr1.n - 1
            End If
        End If
        If plx.sr2.a > 0 And plx.sr2.n > 0 Then
            rtfPimag(rtf, 61)
            rtfPusinV(rtf, 62, plx.sr2.a)
            rtfPusinV(rtf, 63, plx.sr2.n * plx.Nf)
            nfil = nfil + 1
            If plx.sr2.n > 1 Then
                rtfPusinV(rtf, 60, plx.sr2.s)
                nfil = nfil + plx.sr2.n - 1
            End If
        End If
        If plx.src.a > 0 Then
            ' The label depends on whether a reinforcement section height exists.
            w = IIf(renx.sec.h > 0, "Renfort", "Traverse")
            rtfPusinS1V2(rtf, 66, w, plx.src.a)
            nfil = nfil + 1
        End If
        rtfPusinV(rtf, 64, nfil * plx.Nf)
        If plx.ers > 0 Then
            Dim h As Single
            If tra = "G" Then h = trag.b Else h = trad.b
            ' h is taken from the left or right beam according to tra. For example, h=200 and
            ' ers=10 give "180x400e10".
            w = h - 20 & "x" & h * 2 & "e" & CType(plx.ers, String)
            rtfPRINT(rtf, "renforcement aile inférieure: " + w, True)
        End If

        rtfSTL(rtf, 1)
        Dim c As Short = Classe
        ' Classe is clamped to 1 or 2 because imagex is indexed by it, and any other value falls
        ' back to 1.
        If c < 1 Or c > 2 Then c = 1
        s(1) = imagex(14, c)
        rtfPusin(rtf, 16, True)

        rtfPusinS(rtf, 18, valPRS(BL1_SigAdmPou * 1000) & Unit_PRS())
        If atmosX Then rtfPimag(rtf, 100, , 137, 101, 102)

        ' The note is tied to NoArt91N. When sys(20) is 1, it also requires the maximum normal
        ' force to exceed the admissible one.
        Dim b As Boolean = NoArt91N
        If sys(20) = 1 Then b = (EfNorMax > EfNorAdm) And NoArt91N
        If b Then rtfPimag(rtf, 103, , 104)


    End Sub

    '##################################################### Ed_ResSoud
    Private Sub EdResSoud_sub(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)
        ' Outputs each weld as a labelled row. Optional rows appear only when the weld value is
        ' positive and the matching stiffener or plate actually has a thickness.
        Dim nf As Short
        If uRTF Then
            RTFtab_Raz()
            nf = 1
            RTFtab_inicol(nf, Trim(imag(42)), 8)
            nf = 2
            RTFtab_inicol_DIM(nf, Unit_DIM(), 2.0)
            RTFtab_Start(rtf, "", True)
            RTFtab_text(1) = "Ame poutre contre platine"
            RTFtab_val(2, SOUAPL / 1000)
            RTFtab_WriteLine(rtf)
            RTFtab_text(1) = "Semelle poutre contre platine"
            RTFtab_val(2, SOUSPL / 1000)
            RTFtab_WriteLine(rtf)
            If SOURRT > 0 And renx.rdt.ep > 0 Then
                RTFtab_text(1) = "Raidisseur poutre (renfort)"
                RTFtab_val(2, SOURRT / 1000)
                RTFtab_WriteLine(rtf)
            End If
            If SOUTP > 0 And plx.rdsup.ep > 0 Then
                RTFtab_text(1) = "Raidisseur sup du poteau"
                RTFtab_val(2, SOUTP / 1000)
                RTFtab_WriteLine(rtf)
            End If
            If SOUCP > 0 And plx.rdinf.ep > 0 Then
                RTFtab_text(1) = "Raidisseur inf du poteau"
                RTFtab_val(2, SOUCP / 1000)
                RTFtab_WriteLine(rtf)
            End If
            If SOURPL > 0 And (plx.rxs.e > 0 Or plx.rxi.e > 0) Then
                RTFtab_text(1) = "Raidisseur platine"
                RTFtab_val(2, SOURPL / 1000)
                RTFtab_WriteLine(rtf)
            End If
            RTFtab_end(rtf)
            ' In the RTF path the thick-flange note (tf above 16) follows the whole table, while
            ' the plain-text path prints it right after the flange row.
            If trax.tf > 16 Then
                rtfSTL(rtf, 1)
                rtfPRINT(rtf, Trim(imag(49)), True)
            End If
        Else
            ' The RTF paragraph markers in the template are replaced by spaces for plain text.
            PrintLine(Nued, Replace(imag(42), "\par ", " "))
            PusinV(47, SOUAPL)
            PusinV(48, SOUSPL)
            If trax.tf > 16 Then Pimag(49)
            If SOURRT > 0 And renx.rdt.ep > 0 Then
                PusinV(43, SOURRT)
            End If
            If SOUTP > 0 And plx.rdsup.ep > 0 Then
                PusinV(44, SOUTP)
            End If
            If SOUCP > 0 And plx.rdinf.ep > 0 Then
                PusinV(45, SOUCP)
            End If
            If SOURPL > 0 And (plx.rxs.e > 0 Or plx.rxi.e > 0) Then
                PusinV(46, SOURPL)
            End If
        End If
    End Sub
    '##################################################### Ed_ResNorm
    Private Sub EdResNorm_sub(ByRef im As String, ByRef im2 As String, ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)
        ' Builds one row per bolt, 1 to Nb, from BouC. Columns 2 to 9 hold s1, s2 and a1 to a6,
        ' and columns 10 to 15 hold a1p to a6p only for the POUPOT connection type. With Nb zero,
        ' only the header and closing are produced.
        Dim i, j As Short
        rtfPtitre(rtf, "Valeurs de la norme NF-P-22-460", "")
        If uRTF Then
            RTFtab_Raz()
            j = 1
            RTFtab_inicol(j, "#-613#", 2.5)
            j = 2
            RTFtab_inicol_DIM(j, "s1", 2)
            j = 3
            RTFtab_inicol_DIM(j, "s2", 2)
            j = 4
            RTFtab_inicol_DIM(j, "a1", 2)
            j = 5
            RTFtab_inicol_DIM(j, "a2", 2)
            j = 6
            RTFtab_inicol_DIM(j, "a3", 2)
            j = 7
            RTFtab_inicol_DIM(j, "a4", 2)
            j = 8
            RTFtab_inicol_DIM(j, "a5", 2)
            j = 9
            RTFtab_inicol_DIM(j, "a6", 2)
            If typ_enc1 = BL01_module.e_typ_enc1.POUPOT Then
                j = 10
                ' The negative width appears to size the six extra columns in the same way that
                ' the later RTFtab_set_Width calls use negative widths.
                RTFtab_inicol_DIM(j, "a1p", -1.8)
                j = 11
                RTFtab_inicol_DIM(j, "a2p", -1.8)
                j = 12
                RTFtab_inicol_DIM(j, "a3p", -1.8)
                j = 13
                RTFtab_inicol_DIM(j, "a4p", -1.8)
                j = 14
                RTFtab_inicol_DIM(j, "a5p", -1.8)
                j = 15
                RTFtab_inicol_DIM(j, "a6p", -1.8)
            End If
            ' Narrows the column ranges 2 to 3 and 4 to 15.
            RTFtab_set_Width(-1.2, 2, 3)
            RTFtab_set_Width(-1.1, 4, 15)
            RTFtab_Start(rtf, , False, , Ed_Unit <> 0)
        Else
            Print(Nued, imag(68))
            If typ_enc1 = BL01_module.e_typ_enc1.POUPOT Then
                Pimag(70)
            Else
                PrintLine(Nued)
            End If
            ' Plain-text row templates are returned to the caller through im and im2. They are set
            ' only in this branch.
            im = imag(69)
            im2 = imag(71)
        End If
        For i = 1 To Nb
            s(1) = Trim(BouC(i).nom)
            v(2) = BouC(i).s1
            ' For bolts whose type has absolute value 1, s2 is reported as zero.
            If Math.Abs(BouC(i).typ) = 1 Then v(3) = 0 Else v(3) = BouC(i).s2
            v(4) = BouC(i).a1
            v(5) = BouC(i).a2
            v(6) = BouC(i).a3
            v(7) = BouC(i).a4
            v(8) = BouC(i).a5
            v(9) = BouC(i).a6
            If uRTF Then
                RTFtab_text(1) = s(1)
                For j = 2 To 9
                    ' Values are divided by 1000 for the table, matching the unit column set up
                    ' through RTFtab_inicol_DIM.
                    RTFtab_val(j, v(j) / 1000)
                Next j
            Else
                Print(Nued, usin(im))
            End If

            ' The v slots 1 to 6 are reused for the primed values. In RTF they go to columns 10 to
            ' 15 of the same row, which is written only afterwards.
            If typ_enc1 = BL01_module.e_typ_enc1.POUPOT Then
                v(1) = BouC(i).a1p
                v(2) = BouC(i).a2p
                v(3) = BouC(i).a3p
                v(4) = BouC(i).a4p
                v(5) = BouC(i).a5p
                v(6) = BouC(i).a6p
                If uRTF Then
                    For j = 1 To 6
                        RTFtab_val(9 + j, v(j) / 1000)
                    Next j
                Else
                    PrintLine(Nued, usin(im2))
                End If
            Else
                If Not uRTF Then PrintLine(Nued)
            End If
            If uRTF Then RTFtab_WriteLine(rtf, True)

        Next i
        ' Closes the table once all rows have been written.
        RTFtab_end(rtf)
    End Sub

End Module
