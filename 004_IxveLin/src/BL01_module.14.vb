' Builds a text of design advice for a bolted end-plate joint and prints the joint reports.
' Conseiller clears CONSEIL, then appends headed advice lines by reading values left in shared
' state: plate data in plx, resisting versus applied moments, bolt row limits in BouC, row
' positions in d, and the okdia/okcis flags. It ends by showing the advice icon on the main form
' only when text was produced. The report routines print through rtfPRINT, and the full report
' adds CONSEIL when okass is zero, so Conseiller must run after the joint values are filled and
' before that report.
Option Strict Off
Option Explicit On
Partial Module BL01_module
    ''' <summary>
    ''' Conseiller compares each applied moment with the resisting sum of the same side: lower-bolt
    ''' advice appears when SmomInf &lt; MAppInf, and upper-bolt advice when SmomSup &lt; MAppSup.
    ''' </summary>
    Public MAppSup As Single, MAppInf As Single 'Moment appliqué
    Public SmomInf As Single, SmomSup As Single 'Somme des moments résultant
    ''' <summary>
    ''' Both flags are tested with Not, so they follow the VB truth convention of -1 for true and 0
    ''' for false; a zero value adds the matching advice.
    ''' </summary>
    Public okdia As Short
    Public okcis As Short

    'DEFINITION DES ENCASTREMENTS
    Public ENC_PlaqAmePot_EpMini As Single
    ''' <summary>
    ''' These are read only when the web shear advice is built, where they are joined into the text
    ''' as they stand.
    ''' </summary>
    Public ENC_PlaqAmePot_Larg As Short

    Public Sub Conseiller()
        ' CODBOL, okcode and OKPLAT start at 0 and are set to -1 the first time their advice is
        ' written. This keeps the smaller-diameter, heading and plate-thickness lines from
        ' repeating when several checks fail.
        Dim i As Short, f As String, CODBOL As Short, okcode As Short, OKPLAT As Short

        ' Reset so advice from an earlier run does not pile up; an empty result hides the icon at
        ' the end.
        CONSEIL = ""

        If No_RenAileInf_BouExtInf Then
            f = "Impossible de mettre un renfort d'aile inf si boulons ext inf"
            ConseilTitre(f)
        End If


        'conseil si pb diametre trop gros
        If plx.b = 0 Then
            f = "Impossible de calculer la largeur de la platine:"
            ConseilTitre(f)
            ' The smaller diameter is suggested only when the chosen bolt differs from the first
            ' entry of bou.
            If bou(1).diabou <> plx.bou.diabou And CODBOL = 0 Then
                CONSEIL = CONSEIL & cr & "-> prendre un diamètre de boulons plus petit"
                CODBOL = -1
            End If
        End If

        'conseil si Smom < momappliqué
        If ((plx.s = 0 Or plx.Nf = 0)) Then

            ' A zero spacing or file count skips every moment, spacing, shear, traction and
            ' diameter check, because they all sit in the Else branch.
            f = "Distance NULLE entre les files verticales de boulons"
            ConseilTitre(f)
            If bou(1).diabou <> plx.bou.diabou And CODBOL = 0 Then
                CONSEIL = CONSEIL & cr & "-> prendre un diamètre de boulons plus petit"
                CODBOL = -1
            End If
            CONSEIL = CONSEIL & cr & "-> augmenter la largeur de la platine (si possible)"
        Else
            If SmomInf < MAppInf Then
                f = "Moment négatif (qui tend les boulons inférieurs) trop faible:"
                ConseilTitre(f)
                ' A nonzero EquilibreSup means the compression side governs. Bolt advice is then
                ' replaced by web and flange advice, and that advice is given only for the POUPOT
                ' joint type.
                If EquilibreSup <> 0 Then
                    CONSEIL = CONSEIL & cr & "car il est limité par la zone de compression supérieure"

                    If typ_enc1 = e_typ_enc1.POUPOT Then
                        If plx.rdsup.ep = 0 Then
                            CONSEIL = CONSEIL & cr & "-> mettre un raidisseur d'ame sur le poteau en face de la semelle supérieure de la traverse"
                        End If
                        CONSEIL = CONSEIL & cr & "-> augmenter l'épaisseur de l'ame du poteau"
                        CONSEIL = CONSEIL & cr & "-> augmenter l'épaisseur des semelles du poteau"
                        CONSEIL = CONSEIL & cr & "-> augmenter l'épaisseur des semelles de la traverse"
                    End If

                Else

                    ' Guards the BouC(Nb) access. The last row limited at "MAXI" leads to
                    ' larger-diameter or larger-class advice only when the current choice is not
                    ' already the last entry of bou or Clas.
                    If Nb > 0 Then
                        If Trim(BouC(Nb).Lim) = "MAXI" Then
                            If bou(nbou).diabou <> plx.bou.diabou Then
                                CONSEIL = CONSEIL & cr & "-> prendre un diamètre de boulons plus grand"
                            End If
                            If Clas(nclas).ClasBou <> plx.cla.ClasBou Then
                                CONSEIL = CONSEIL & cr & "-> prendre une classe de boulons plus grande"
                            End If
                        End If
                    End If
                    f = "en partie inférieure"
                    CONSEIL = CONSEIL & cr & "-> augmenter les nombres de boulons " & f & " (si possible)"
                    If plx.srxi.a = 0 Then
                        CONSEIL = CONSEIL & cr & "-> mettre des boulons extérieurs au dessous de la traverse"
                    ElseIf plx.rxi.e = 0 Then
                        CONSEIL = CONSEIL & cr & "-> raidir les boulons extérieurs au dessous de la traverse"
                    End If
                End If
                ' With two or more rows, plate thickness is advised only if the row before the
                ' last has a limit starting with "E", in any case. With fewer rows it is always
                ' advised, unless already written.
                If Nb > 1 Then
                    If UCase(Left(BouC(Nb - 1).Lim, 1)) = "E" Then
                        If Not OKPLAT Then
                            CONSEIL = CONSEIL & cr & "-> augmenter l'épaisseur de la platine"
                            OKPLAT = -1
                        End If
                    End If
                Else
                    If Not OKPLAT Then
                        CONSEIL = CONSEIL & cr & "-> augmenter l'épaisseur de la platine"
                        OKPLAT = -1
                    End If
                End If

            End If

            If SmomSup < MAppSup Then
                f = "Moment positif (qui tend les boulons supérieurs) trop faible"
                ConseilTitre(f)
                ' The upper side reads the same EquilibreSup flag as the lower side.
                If EquilibreSup <> 0 Then
                    CONSEIL = CONSEIL & cr & "car il est limité par la zone de compression inférieure"

                    If typ_enc1 = e_typ_enc1.POUPOT Then
                        If plx.rdinf.ep = 0 Then
                            CONSEIL = CONSEIL & cr & "-> mettre un raidisseur d'ame sur le poteau en face de la semelle inférieure de la traverse"
                        End If
                        CONSEIL = CONSEIL & cr & "-> augmenter l'épaisseur des semelles de la traverse"
                        CONSEIL = CONSEIL & cr & "-> augmenter l'épaisseur de l'ame du poteau"
                        CONSEIL = CONSEIL & cr & "-> augmenter l'épaisseur des semelles du poteau"
                        CONSEIL = CONSEIL & cr & "-> ajouter un plat sous la semelle inférieure de la traverse"
                    End If

                Else
                    ' The upper side judges the first bolt row, mirroring the use of the last row
                    ' for the lower side.
                    If Trim(BouC(1).Lim) = "MAXI" Then
                        If bou(nbou).diabou <> plx.bou.diabou Then
                            CONSEIL = CONSEIL & cr & "-> prendre un diamètre de boulons plus grand"
                        End If
                        If Clas(nclas).ClasBou <> plx.cla.ClasBou Then
                            CONSEIL = CONSEIL & cr & "-> prendre une classe de boulons plus grande"
                        End If
                    End If
                    f = "en partie supérieure"
                    CONSEIL = CONSEIL & cr & "-> augmenter les nombres de boulons " & f & " (si possible)"
                    If plx.srxs.a = 0 Then
                        CONSEIL = CONSEIL & cr & "-> mettre des boulons extérieurs au dessus de la traverse"
                    ElseIf plx.rxs.e = 0 Then
                        CONSEIL = CONSEIL & cr & "-> raidir les boulons extérieurs au dessus de la traverse"
                    End If
                End If
                ' Reads the second row's limit, so the upper-side advice assumes BouC holds at
                ' least two entries.
                If UCase(Left(BouC(2).Lim, 1)) = "E" Then
                    If Not OKPLAT Then
                        CONSEIL = CONSEIL & cr & "-> augmenter l'épaisseur de la platine"
                        OKPLAT = -1
                    End If
                End If

            End If

            ' vérifications des distances entre boulons
            For i = 2 To Nb
                f = ""
                ' Only column 1 of d is compared, as an absolute gap between neighbouring rows.
                ' For example, with d values 100 and 60 the gap is 40, which is flagged too small
                ' if dBoulMini is 45.
                If Math.Abs(d(i, 1) - d(i - 1, 1)) < dBoulMini Then
                    f = " trop petite"

                ElseIf Math.Abs(d(i, 1) - d(i - 1, 1)) > dBoulMaxi Then
                    f = " trop grande"
                End If
                ' A nonempty f marks a bad gap; the heading is written once, before the first
                ' offending pair.
                If f > "" Then
                    If Not okcode Then
                        ConseilTitre("Distance(s) entre les boulons:")
                        okcode = -1
                    End If


                    CONSEIL = CONSEIL & cr & "  " & Trim(BouC(i - 1).nom) _
                   & " et " & Trim(BouC(i).nom) _
                   & f


                End If
            Next i

            If typ_enc1 = e_typ_enc1.POUPOT Then
                ' OKPLAT is reused here as a web-shear failure flag, so earlier plate-advice state
                ' is dropped.
                OKPLAT = 0
                Select Case ENC_RaidAme_Type
                    Case 0 'aucune sécurité
                        If Not okcis Then
                            OKPLAT = -1
                        End If
                    Case 1 'Rs
                        ' For type 1 a positive EpRaidAme accepts the web even when okcis is zero.
                        ' Types 0 and 2 depend on okcis alone, and any other type value gives no
                        ' shear advice.
                        If Not (EpRaidAme > 0 Or okcis) Then
                            OKPLAT = -1
                        End If
                    Case 2 'plaque
                        If Not okcis Then
                            OKPLAT = -1
                        End If
                End Select

                If OKPLAT Then
                    f = "L'âme du poteau ne résiste pas à l'effort tranchant:"
                    ConseilTitre(f)
                    CONSEIL = CONSEIL & cr & "-> mettre un raidisseur diagonal"
                    CONSEIL = CONSEIL & cr & "   ou 1 ou 2 contre-plaque(s) pour une épaisseur requise de "
                    CONSEIL = CONSEIL & cr & "   " & ENC_PlaqAmePot_EpMini & " minimum (pour une largeur de " & ENC_PlaqAmePot_Larg & "mm)"

                    CONSEIL = CONSEIL & cr & "   (par le menu Raidisseurs/Poteau)"
                    CONSEIL = CONSEIL & cr & "-> augmenter l'épaisseur de l'ame du poteau"
                End If
            End If


            'conseil si rupture traction
            If EfNorMax > EfNorAdm And Not NoArt91N Then
                ' Shown only when the maximum traction exceeds the admissible value and NoArt91N
                ' is not set.
                f = "L'effort maxi de traction est hors norme (article 9.1 norme NF P 22-460)"
                ConseilTitre(f)
                CONSEIL = CONSEIL & cr & "-> augmenter platine"
                CONSEIL = CONSEIL & cr & "-> dans l'onglet Encastrements du menu Options\Calcul, enlever article 9.1"
                CONSEIL = CONSEIL & cr & "-> augmenter boulons"
            End If

            If Not okdia Then
                f = "Le boulon est trop petit par rapport aux pièces perçées"
                ConseilTitre(f)
                CONSEIL = CONSEIL & cr & "-> augmenter le diamétre des boulons"
            End If

        End If

        'affichage de l'icone Conseil
        MainForm.imgCONSEIL.Visible = (conseil > "")
    End Sub


    ''' <summary>
    ''' When okass is zero this prints imagex(-8, 2) followed by the detail message, then calls
    ''' MsgBatch_Impr; otherwise it prints only imagex(-8, 1).
    ''' </summary>
    Public Sub BL01_SimpleReport(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
        Dim t$

        If Not okass Then
            t$ = imagex(-8, 2) & BL1_MsgDétailIncorrect()

            rtfPRINT(rtf, t$, True, False, False)

            MsgBatch_Impr(rtf)
        Else
            rtfPRINT(rtf, imagex(-8, 1), True, False, False)
        End If


    End Sub

    ''' <summary>
    ''' Both branches print the same full text. Only a zero okass adds the advice, when it is
    ''' nonempty, and the batch message.
    ''' </summary>
    Public Sub BL01_FullReport(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)

        If Not okass Then

            rtfPRINT(rtf, BL01_FullReportText(), True, False, False)
            If CONSEIL > "" Then rtfPRINT(rtf, CONSEIL, True, False, False)

            MsgBatch_Impr(rtf)
        Else
            rtfPRINT(rtf, BL01_FullReportText(), True, False, False)
        End If


    End Sub

    Public Sub BL01_OPTGRA_save(ByRef f As String)
        Dim fr As Short
        Dim t$
        ' The number 1 is joined as text, so every option line starts with "   BL1  ".
        t$ = "   BL" & 1 & "  "
        fr = FreeFile()
        ' OpenMode.Output replaces any existing content of the file.
        FileOpen(fr, f, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)


        PrintLine(fr, "")
        PrintLine(fr, "REM Options d'affichage des encastrements")
        PrintLine(fr, "")
        ' Common options are written first, then the BL1-specific lines, each made of the prefix,
        ' a keyword and space-separated values.
        Call OPTGRA_Save_Cmn(fr, e_JType.enc, t$)

        PrintLine(fr, t$ & "VUES       " & BL1_elev)
        PrintLine(fr, t$ & "ELEV_ACRO  " & BL1_Acro_AffDeb & " " & BL1_Acro_AffLng)
        PrintLine(fr, t$ & "ELEV_RENF  " & BL1_Aff_DebRenf & " " & BL1_Aff_DebRenf_LongMini)
        PrintLine(fr, t$ & "ELEV_DIV   " & BL1_AffNiv & " " & BL1_AffPente & " " & GRAPH.BL1_AffNzz)
        PrintLine(fr, t$ & "RAID       " & FormRaidExt)

        FileClose(fr)

    End Sub
    ''' <summary>
    ''' Returns True only when Open01by07 is set, ATT_typ is enc and typ_enc1 is POUPOU; each failed
    ''' test exits with the default False.
    ''' </summary>
    Public Function test_Open01by07() As Boolean
        If Not Open01by07 Then Exit Function

        If Not ATT_typ = e_JType.enc Then Exit Function

        If Not typ_enc1 = e_typ_enc1.POUPOU Then Exit Function

        test_Open01by07 = True

    End Function
End Module
