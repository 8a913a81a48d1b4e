' Exports a bolted tube-to-flange joint held in Att09 to a DO4 3D file, loads and saves its note
' options, and writes its report. The DO4 export fills a fresh DO4 file in a fixed order. First
' come stacked groups and the bolt section, then the group, material, section and attachment
' lists. Next come element declarations, then the bolt segments and face polygons that reuse those
' element numbers. The note loader and saver share the ED09_ flags with the report, which reads
' them to decide whether the weld and bolt detail sections are printed.
Imports RTFENGINECOMLib

Partial Module BL09_Module_AttTUBE_Brides

#Region "lecture/Ecriture données"


#Region "DO4"


    ''' <summary>
    ''' Element numbers link declarations to geometry: Bride 2 uses 1 and up, Bride 1 uses 50 and
    ''' up, the tube faces use 101 and up and 201 and up, and bolts use 301 and up. The geometry
    ''' written later must reuse exactly these numbers. DO4_Init has to run before anything is
    ''' stacked or written, and DO4_Close ends the file.
    ''' </summary>
    Public Sub BL09_saveDo4(ByRef f As String)
        Dim NumBarreS As Short
        Dim NumBarreP As Short
        Dim IsecT As Short
        Dim sapbou As Single
        Dim sapbride As Single
        Dim alpha As Single
        Dim a1 As Single
        Dim i As Short, j As Short
        Dim factFusion As Single
        Dim Angle As Single
        Dim BrdRPos_x As Single

        Dim sec As New t_section
        Dim gtmp As String
        Dim Num_Attache As Short
        Dim depy As Single
        Dim alpha2 As Single
        Dim h As Single
        Dim BrdRPos_y As Single
        Dim Lst_ng3Dtubes As Short
        Dim DebGrp As Short
        Dim Prof As Single
        Dim depX As Single
        Dim LargeurCoque As Single
        Dim LargeurTube As Single
        Dim cNomMatCoq As String
        Dim cNomMatBOU As String
        Dim ng3DTubes As String
        Dim ng3DBride1 As String
        Dim ng3DBride2 As String
        Dim ng3Dboun As String
        Dim lepaisseur As Single
        Dim bisxptube As Boolean

        Dim IsecBOU As Short

        Dim hBride1 As Short
        Dim hBride2 As Short

        Dim sPdo4 As Short
        Dim Points3d(4) As g3d.point3d


        Call DO4_Init(f)

        ' Flags both the tube and flange materials so that DO4_Write_LstMat includes them in the
        ' material list.
        DO4_SelMat(Att09.TUB_numat) = True
        DO4_SelMat(Att09.BRD_numat) = True

        cNomMatCoq = NomMateriau(Att09.TUB_numat)
        cNomMatBOU = NomMateriau(Att09.BRD_numat)

        ng3Dboun = "#-613#''Boulons"
        ng3DTubes = "Tubes"
        lepaisseur = Att09.BRD_e
        ' Only section type O takes the circular path: Prof becomes the flange diameter. Every
        ' other type is treated as a rectangular plate of height BrdR_H and width BrdR_B.
        bisxptube = Att09.sec.pro.typ = e_SectionForm.O
        If bisxptube Then
            Prof = Att09.BrdC_Dia
        Else
            Prof = Att09.BrdR_H
            LargeurCoque = Att09.BrdR_B
        End If

#Region "empile les groupes"

        ' The handles returned by stacking are later passed as the group of each element. The tube
        ' and both flanges are shell groups, and the bolts form one beam group.
        Lst_ng3Dtubes = DO4_Empile_GrpSUR(ng3DTubes, "COQUE", 0)
        ng3DBride1 = "Bride 1"
        hBride1 = DO4_Empile_GrpSUR(ng3DBride1, "COQUE", 0)
        ng3DBride2 = "Bride 2"
        hBride2 = DO4_Empile_GrpSUR(ng3DBride2, "COQUE", 0)

        DebGrp = DO4_Empile_GrpFIL(ng3Dboun, "POUTRE", 0)
        sapbou = Att09.BouDia.diabou
        NumBarreS = DebGrp
        ' The bolt section gets diabou/1000 as its diameter, so a diabou of 20 gives a round
        ' section of 0.02. The report applies the same scaling.
        Call CarGeoO(sec.car, sapbou / 1000, 0)
        sec.pro.typ = e_SectionForm.O
        sec.pro.h = sapbou / 1000
        IsecBOU = DO4_Empile_Sec(sec)

        h = Att09.sec.pro.h
        LargeurTube = Att09.sec.pro.b
        ' The section's tf serves as the shell thickness of every tube element and also sets the
        ' mid-wall radius of the tube faces below.
        sapbride = Att09.sec.pro.tf

        Call DO4_Write_LstGrp()
        Call DO4_Write_LstMat()
        ' Bolt material name made of "Q" and the bolt class. The bolt material line is written
        ' with it, and every bolt element reuses it.
        gtmp = "Q" + ChgComma(CStr(Att09.BouClasse.ClasBou), "", "", "", "", "", "")
        Call DO4_Write_LinMatBOU(gtmp)

        Call DO4_Write_LstSec()

        NumBarreP = DO4_Empile_att_ART("", "")   'attache tube
        Call DO4_Write_LstAtt()

        ' Bolt elements start at 301 with one per NbBou. The segment loop below also restarts from
        ' 300, so segment n lands on bolt element n.
        Dim NumAttache As Short = 300
        For sPdo4 = 1 To Att09.NbBou
            NumAttache += 1
            Call DO4_Write_EltFIL(NumAttache, NumBarreS, gtmp, IsecBOU,
                                  e_pos_z.mil, e_pos_z.mil, 1, 1, 0)
        Next

#End Region

        ' A rectangular flange is one plate element per side: 1 in Bride 2 and 50 in Bride 1, both
        ' with the flange material and thickness BRD_e.
        If Not bisxptube Then
            Call DO4_Write_EltSRF(1, hBride2, cNomMatBOU, lepaisseur)
            Call DO4_Write_EltSRF(50, hBride1, cNomMatBOU, lepaisseur)
        End If

#Region "selon section "


        ' A circular section gets 32 triangular sectors per flange (2–33 and 51–82) and 32 tube
        ' strips per side. A K section gets four tube walls per side. Any other section type
        ' declares no tube elements.
        Select Case Att09.sec.pro.typ
            Case e_SectionForm.O
                'bride 2 face arrière
                For sPdo4 = 1 To 32
                    Call DO4_Write_EltSRF(1 + sPdo4, hBride2, cNomMatBOU, lepaisseur)
                Next

                'bride 1 face avant

                For sPdo4 = 1 To 32
                    Call DO4_Write_EltSRF(50 + sPdo4, hBride1, cNomMatBOU, lepaisseur)
                Next

                'Tube
                'Partie supérior - dessus
                For sPdo4 = 1 To 32
                    Call DO4_Write_EltSRF(100 + sPdo4, Lst_ng3Dtubes, cNomMatCoq, sapbride)
                Next

                'Partie inférieur- dessous
                For sPdo4 = 1 To 32
                    Call DO4_Write_EltSRF(200 + sPdo4, Lst_ng3Dtubes, cNomMatCoq, sapbride)
                Next


            Case e_SectionForm.K
                'Tube
                'Partie supérior - dessus
                For sPdo4 = 1 To 4
                    Call DO4_Write_EltSRF(100 + sPdo4, Lst_ng3Dtubes, cNomMatCoq, sapbride)
                Next

                'Partie inférieur- dessous
                For sPdo4 = 1 To 4
                    Call DO4_Write_EltSRF(200 + sPdo4, Lst_ng3Dtubes, cNomMatCoq, sapbride)
                Next

        End Select

#End Region

#Region "Ecris les barres"

        ' Each bolt runs along z from -depy to +depy, which is 0.003 past the plate thickness on
        ' each side. For example, e=0.02 gives -0.023 to 0.023.
        depy = lepaisseur + 0.003
        depX = -depy

        Num_Attache = 300

        If bisxptube Then
            ' Bolts sit evenly on a radius of LargeurTube/2 + BOU_e1, starting on the +x axis.
            ' NbBou=8 gives a step of π/4. sapbou is reused here as the y coordinate.
            factFusion = (2 * Math.PI) / Att09.NbBou        'angle entre 2 boulons
            BrdRPos_x = LargeurTube / 2 + Att09.BOU_e1  'position boulons pour grd arête bride
            alpha = 0
            For isecT = 1 To Att09.NbBou        'fusionne et enregistre les elts du DO4
                a1 = BrdRPos_x * Math.Cos(alpha)
                sapbou = BrdRPos_x * Math.Sin(alpha)
                Num_Attache = Num_Attache + 1
                Call DO4_Write_Segment3D(Num_Attache, a1, sapbou, depX, a1, sapbou, depy)
                alpha = alpha + factFusion
            Next
        Else
            Select Case Att09.BrdR_Bou_Pos
                Case e09_bou_pos.dessus_dessous
                    ' Two rows sit at y = ±(h/2 + BOU_e1), with the bolts centred on x. Nb=3 and
                    ' dist=0.1 give x = -0.1, 0, 0.1. The start x is reset for each row.
                    For j = -1 To 1 Step 2    'si j=-1 bas (dessus) sinon haut (dessus)
                        BrdRPos_x = -(Att09.BrdR_Bou_Nb - 1) * Att09.BrdR_Bou_dist / 2
                        a1 = (h / 2 + Att09.BOU_e1) * j      'L'arête exterieur dessus
                        For isecT = 1 To Att09.BrdR_Bou_Nb    'fusionne et enregistre les elts du DO4
                            Num_Attache = Num_Attache + 1
                            Call DO4_Write_Segment3D(Num_Attache, BrdRPos_x, a1, depX, BrdRPos_x, a1, depy)
                            BrdRPos_x = BrdRPos_x + Att09.BrdR_Bou_dist
                        Next
                    Next
                ' Same centring, but the rows sit at x = ±(LargeurTube/2 + BOU_e1) and the bolts
                ' are spread along y. Any other BrdR_Bou_Pos value writes no bolt segments.
                Case e09_bou_pos.gauche_droit
                    For j = -1 To 1 Step 2    'si j=-1 gauche si >0 droit
                        BrdRPos_y = -(Att09.BrdR_Bou_Nb - 1) * Att09.BrdR_Bou_dist / 2
                        a1 = (LargeurTube / 2 + Att09.BOU_e1) * j      'L'arête exterieur gauche
                        For isecT = 1 To Att09.BrdR_Bou_Nb    'fusionne et enregistre les elts du DO4
                            Num_Attache = Num_Attache + 1
                            Call DO4_Write_Segment3D(Num_Attache, a1, BrdRPos_y, depX, a1, BrdRPos_y, depy)
                            BrdRPos_y = BrdRPos_y + Att09.BrdR_Bou_dist
                        Next

                    Next
            End Select
        End If

#End Region

#Region "chanfrein"
        ' Circular case only: segments along the axis for elements 50 and 1. They reach from the
        ' flange faces to the bar lead lengths OA.BarP_amorce and -OA.BarS_amorce.
        If bisxptube Then
            Call DO4_Write_Segment3D(50, 0.0#, 0, lepaisseur, 0, 0, OA.BarP_amorce)
            Call DO4_Write_Segment3D(1, 0.0#, 0, -lepaisseur, 0, 0, -OA.BarS_amorce)
        End If
#End Region

        ' The 2D forms list is written only when at least one section has been stacked.
        If DO4_nbsec > 0 Then Call DO4_Write_LstForme2D()
        If bisxptube Then
            Dim r As Single

            ' π/16 times 32 steps gives exactly one full turn, which matches the 32 sector
            ' elements declared per ring.
            Angle = Math.PI * (1 / 16)      'valeur arbitraire
            r = Prof / 2
            ' Point 1 stays at the face centre while points 2 and 3 step around the circle of
            ' radius Prof/2 in the xz plane, so each triangle is one sector of the fan.
            Points3d(1).X = 0
            Points3d(1).Y = -lepaisseur / 2
            Points3d(1).Z = 0
            Points3d(2).Y = Points3d(1).Y
            Points3d(3).Y = Points3d(1).Y

            alpha = 0

            For i = 1 To 32
                Points3d(2).X = r * Math.Cos(alpha)
                Points3d(2).Z = r * Math.Sin(alpha)

                Points3d(3).X = r * Math.Cos(alpha + Angle)
                Points3d(3).Z = r * Math.Sin(alpha + Angle)

                ' The face at y=-e/2 becomes elements 51–82 (Bride 1). The face at +e/2 becomes
                ' 2–33 (Bride 2).
                Call DO4_Write_PGone3D_LstP3D(50 + i, 3, Points3d)

                alpha = alpha + Angle
            Next

            '2eme face de bride
            Points3d(1).Y = lepaisseur / 2
            Points3d(2).Y = Points3d(1).Y
            Points3d(3).Y = Points3d(1).Y

            alpha = 0
            For i = 1 To 32
                Points3d(2).X = r * Math.Cos(alpha)
                Points3d(2).Z = r * Math.Sin(alpha)
                Points3d(3).X = r * Math.Cos(alpha + Angle)
                Points3d(3).Z = r * Math.Sin(alpha + Angle)

                Call DO4_Write_PGone3D_LstP3D(1 + i, 3, Points3d)
                alpha = alpha + Angle
            Next

            'cordon
            alpha2 = (h - sapbride) / 2
            alpha = 0
            For i = 1 To 32
                Points3d(1).X = alpha2 * Math.Cos(alpha)
                Points3d(1).Y = -lepaisseur
                Points3d(1).Z = alpha2 * Math.Sin(alpha)

                Points3d(2).X = alpha2 * Math.Cos(alpha + Angle)
                Points3d(2).Y = -lepaisseur
                Points3d(2).Z = alpha2 * Math.Sin(alpha + Angle)

                ' Points 3 and 4 copy 2 and 1 and change only Y, so the order 1-2-3-4 goes round
                ' the quad.
                Points3d(3) = Points3d(2)
                Points3d(3).Y = -OA.BarP_amorce
                Points3d(4) = Points3d(1)
                Points3d(4).Y = -OA.BarP_amorce

                Call DO4_Write_PGone3D_LstP3D(200 + i, 4, Points3d)

                alpha = alpha + Angle
            Next

            alpha = 0
            For i = 1 To 32
                Points3d(1).X = alpha2 * Math.Cos(alpha)
                Points3d(1).Y = lepaisseur
                Points3d(1).Z = alpha2 * Math.Sin(alpha)

                Points3d(2).X = alpha2 * Math.Cos(alpha + Angle)
                Points3d(2).Y = lepaisseur
                Points3d(2).Z = alpha2 * Math.Sin(alpha + Angle)

                Points3d(3) = Points3d(2)
                Points3d(3).Y = OA.BarS_amorce
                Points3d(4) = Points3d(1)
                Points3d(4).Y = OA.BarS_amorce
                Call DO4_Write_PGone3D_LstP3D(100 + i, 4, Points3d)

                alpha = alpha + Angle
            Next
        Else
            Dim r As Single
            Dim alpha3 As Single


            ' Here alpha holds a half-width, not an angle. The plate rectangle is written at
            ' y=-e/2 as element 1 and at +e/2 as element 50.
            r = Prof / 2    'semi largeur de la platine dans le sens du tube
            alpha = LargeurCoque / 2    'semi largeur de la platine vertical

            g3d.LstP3D_RECTxz_y(-lepaisseur / 2, -alpha, -r, alpha, r, Points3d, 0)
            Call DO4_Write_PGone3D_LstP3D(1, 4, Points3d)
            g3d.LstP3D_RECTxz_y(lepaisseur / 2, -alpha, -r, alpha, r, Points3d, 0)

            Call DO4_Write_PGone3D_LstP3D(50, 4, Points3d)

            '************semelles paralles
            alpha2 = (h - sapbride) / 2
            alpha3 = (LargeurTube - sapbride) / 2

            'face arriere de l'aile jusqu'au boulon
            'face arriere semelle extrados
            g3d.LstP3D_RECTyz_X(-alpha3, lepaisseur, -alpha2, OA.BarP_amorce, alpha2, Points3d, 0)
            Call DO4_Write_PGone3D_LstP3D(201, 4, Points3d)

            g3d.LstP3D_RECTyz_X(alpha3, lepaisseur, -alpha2, OA.BarP_amorce, alpha2, Points3d, 0)
            Call DO4_Write_PGone3D_LstP3D(202, 4, Points3d)

            'face arriere semelle intrados
            g3d.LstP3D_RECTxy_z(alpha2, alpha3, lepaisseur, -alpha3, OA.BarP_amorce, Points3d, 0)
            Call DO4_Write_PGone3D_LstP3D(203, 4, Points3d)

            g3d.LstP3D_RECTxy_z(-alpha2, alpha3, lepaisseur, -alpha3, OA.BarP_amorce, Points3d, 0)
            Call DO4_Write_PGone3D_LstP3D(204, 4, Points3d)

            'Face avant de l'aile jusqu'au boulon
            'face avant semelle extrados
            g3d.LstP3D_RECTyz_X(-alpha3, -lepaisseur, -alpha2, -OA.BarS_amorce, alpha2, Points3d, 0)
            Call DO4_Write_PGone3D_LstP3D(101, 4, Points3d)

            g3d.LstP3D_RECTyz_X(alpha3, -lepaisseur, -alpha2, -OA.BarS_amorce, alpha2, Points3d, 0)
            Call DO4_Write_PGone3D_LstP3D(102, 4, Points3d)

            'face avant semelle intrados
            g3d.LstP3D_RECTxy_z(alpha2, alpha3, -lepaisseur, -alpha3, -OA.BarS_amorce, Points3d, 0)
            Call DO4_Write_PGone3D_LstP3D(103, 4, Points3d)

            g3d.LstP3D_RECTxy_z(-alpha2, alpha3, -lepaisseur, -alpha3, -OA.BarS_amorce, Points3d, 0)
            Call DO4_Write_PGone3D_LstP3D(104, 4, Points3d)


        End If

        Call DO4_Close()

    End Sub

#End Region

#Region "note"

    ''' <summary>
    ''' Reads f line by line, and the first token picks the handler. "RES" sets the three ED09 flags
    ''' from columns 2–4, with any nonzero value meaning True. Tokens starting "EDCMN_" go to
    ''' Note_Load_CMN and those starting "ED." go to Note_Load_ATTOPT for the tube-flange type.
    ''' Every other line is ignored.
    ''' </summary>
    Public Sub BL09_NoteLoad(ByRef f As String)
        Dim ligne As String
        Dim no As String
        Dim GChaine As String
        Dim n As Short
        Dim fno As Short
        Dim NbColonneOK As Short
        Dim valNote As Single
        Dim Lst(30) As String
        Dim ValNum(30) As Single

        fno = FreeFile()
        Call FileOpen(fno, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

        Do Until EOF(fno)
            GChaine = LineInput(fno)
            ligne = Trim$(GChaine)

            n = InStr(ligne, " ")
            If n = 0 Then
                no = ""
            Else
                no = Trim$(Mid$(ligne, n))
            End If

            GChaine = " "
            ' Splits the line on spaces into at most 30 columns. Val turns each column into a
            ' number, so the keyword column itself reads as 0.
            Call DecompString(ligne, GChaine, 30, Lst, NbColonneOK, False)

            For n = 1 To NbColonneOK
                ValNum(n) = Val(Lst(n))
            Next

            valNote = ValNum(2)

            Select Case Lst(1)
                Case "RES"
                    ED09_détails = Not (valNote = 0)
                    ED09_Soudure = Not (ValNum(3) = 0)
                    ED09_ValInterm = Not (ValNum(4) = 0)

                Case Else
                    If wStrLeft(Lst(1), "EDCMN_") Then
                        Note_Load_CMN(Lst, ValNum)
                    ElseIf wStrLeft(Lst(1), "ED.") Then
                        Note_Load_ATTOPT(Lst, ValNum, e_JType.TubeBride)
                    End If
            End Select
        Loop
        Call FileClose(fno)

    End Sub


#Region "Ed_Gen"

    ''' <summary>
    ''' kPVs &gt; 0 selects the preloaded-bolt layout, which shows σeb and Pv = kPVs*As*σeb.
    ''' Otherwise only σred is shown. The bolt tensile force is surf*sig, labelled Tu for circular
    ''' sections and Tr for the rest.
    ''' </summary>
    Private Sub BL09_ed_gen(ByRef rtf As GrRtfDocumentEngine)
        Dim titre As String
        Dim ch As String


        Call rtfPtitre(rtf, "#-853#", "", False, False, False, False, False, False)   'choix barre
        Call BL00_Ed_Titres(rtf)
        Call Att_Ed_Lieu(rtf)
        titre = CStr(IIf(kPVs > 0, "Boulons précontraints", "Boulons normaux"))
        ch = titre & " (fichier " & Att09.BouFic & ")"

        Call RTFTab_LineStart(rtf, ch, True, True, 4, 2, "-320", 7)

        If kPVs > 0 Then
            Call RTFTab_Line(rtf, "#-615#", "'" & Att09.BouClasse.ClasBou, "", "\symbol s\sub eb \nosupersub =" & valPRS(Att09.BouClasse.sig) & Unit_PRS(), 0, "")
            Call RTFTab_Line(rtf, "#-886#", "Pv", "", "=" & kPVs & "*As*" & "\symbol s\sub eb \nosupersub ", 0, "")
        Else
            Call RTFTab_Line(rtf, "#-615#", "'" & Att09.BouClasse.ClasBou, "", "\symbol s\sub red \nosupersub =" & valPRS(Att09.BouClasse.sig) & Unit_PRS(), 0, "")
        End If
        Call RTFTab_LineDIM(rtf, "Diamètre boulons", Att09.BouDia.diabou / 1000.0#, "", 0)
        Call RTFTab_LineDIM(rtf, "Diamètre trous", Att09.BouDia.DiaTrou, "", 0)
        Call RTFTab_LineDIM(rtf, "Diamètre clé serrage", Att09.BouDia.DiaCle, "h=" & valDIM(Att09.BouDia.Hcle, False, False), 0)
        Call RTFTab_LineDIM(rtf, "Diamètre rondelles", Att09.BouDia.DiaRond, "e=" & valDIM(Att09.BouDia.EpRond, False, False), 0)
        Call RTFTab_LineSEC(rtf, "Section", Att09.BouDia.surf, "", 0)
        Call RTFTab_LineEFP(rtf, "Effort en traction d'un boulon", Att09.BouDia.surf * Att09.BouClasse.sig, CStr(IIf(Att09.sec.pro.typ = e_SectionForm.O, "(Tu)", "(Tr)")), 0)
        Call RTFtab_end(rtf, True)

    End Sub
#End Region


    ''' <summary>
    ''' Report parts follow the flags of AttOptED(9) in a fixed order. Max efforts are skipped when
    ''' the only case is ELU. The detail parts need ED09_détails as loaded from the note, and the
    ''' weld part also needs ED09_Soudure. Bolt details exist only for sections O and K.
    ''' </summary>
    Public Sub BL09_Ed(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        Dim optED As t_AttOptED
        optED = AttOptED(9)


        If optED.Gen Then Call BL09_ed_gen(rtf)

        If optED.CHAeff1 Or optED.CHAeff2 Then
            Call Ed_EffDon(rtf, optED.CHAeff1, optED.CHAeff2)
        End If
        If optED.CmbPerso Then Call editRDMcmb(rtf, 0)
        If optED.CmbAuto Then Call ATT_EdCmbAuto(rtf)
        If optED.EffMax AndAlso Not (nbcas = 1 And nat(1) = e_CaseType.ELU) Then
            Call Max_EditerEff(Att09.MaxNb, Att09.MaxNfo, Att09.MaxEff, rtf)
        End If

        If ED09_détails Then
            If ED09_Soudure Then Call BL09_ed_soudure(rtf)
            Select Case Att09.sec.pro.typ
                Case e_SectionForm.O
                    Call BL09_Calcul_BridCirc_Bou(rtf, True)
                Case e_SectionForm.K
                    Call BL09_Calcul_BridRect_Bou(rtf, True)
            End Select
        End If

        ' The error list appears only when the option is set and at least one error is recorded.
        If optED.lsterr And Att09.nberr > 0 Then Call Ed_LstErr(Att09.nberr, Att09.lsterr, rtf, False)

        ' Each take-off list is built first, then edited.
        If optED.MétréBOU Then
            Call A09_Métré_LstBou()
            Call ATT_Métré_LstBou_Ed(rtf)
        End If
        If optED.MétréSEC Then
            Call A09_Métré_LstSec()
            Call ATT_Métré_LstSec_Ed(rtf)
        End If

    End Sub

#Region "encours"

    ''' <summary>
    ''' Writes an RTF table when uRTF is set, and otherwise plain lines to Nued. The σw value is the
    ''' precomputed Att09.WLD_sigma, and the formula text is only a label.
    ''' </summary>
    Private Sub BL09_ed_soudure(Optional ByRef rtf As GrRtfDocumentEngine = Nothing)

        Dim Note As String = ""
        If uRTF Then
            Call RTFTab_LineStart(rtf, "#-756#", True, True, 4, 2, "-320", 7)
            Call RTFTab_LineDIM(rtf, "#-669# (a)", Att09.WLD_a, "", 0)
            Call RTFTab_LineDIM(rtf, "#-654# (L)", Att09.WLD_lng, "", 0)
            Call RTFTab_Line(rtf, "#-615#", NomMateriau(Att09.WLD_numat), "", "", 0, "")
            Call RTFTab_LinePRS(rtf, "\symbol s\sub adm \nosupersub ", Att09.WLD_fy, "", 0)
            Call RTFTab_LineEFP(rtf, "effort traction maximum (F)", Att09.MaxFx, "", 0)

            ' The reduction row appears only when alpha differs from 1. WLD_coef_alpha fills Note
            ' with the explanation printed beside it.
            If Att09.WLD_alpha <> 1 Then
                Call WLD_coef_alpha(Att09.WLD_a, "", Note)
                Call RTFTab_Line(rtf, "coef réduction (\symbol a)", CStr(Att09.WLD_alpha), "", Note, 0, "")
            End If
            Call RTFTab_LinePRS(rtf, "\symbol s" & RTFindice("w"), Att09.WLD_sigma, "F/(0.85*L*a*\symbol a)", 0)
            Call RTFTab_LineTX(rtf, "taux de travail", Att09.WLD_txtrv, "", 0)

            Call RTFtab_end(rtf, True)
        Else
            Call PrintLine(Nued)
            Call PrintLine(Nued, msgout(-756, "", "", ""))
            Call PrintLine(Nued, "   " & msgout(-669, "", "", "") & " (a)=" & FormatDIM(Att09.WLD_a))
            Call PrintLine(Nued, "   " & msgout(-664, "", "", "") & " (L)=" & FormatDIM(Att09.WLD_lng))
            Call PrintLine(Nued, "   " & msgout(-675, "", "", "") & "=" & NomMateriau(Att09.WLD_numat))
            Call PrintLine(Nued, "   contrainte admissible =" & FormatPRS(Att09.WLD_fy))
            Call PrintLine(Nued, "   effort traction maximum (F)=", FormatEFP(Att09.MaxFx, e_ZeroMode.formated))
            If Att09.WLD_alpha <> 1 Then Call PrintLine(Nued, "   coef réduction (alpha)=", Att09.WLD_alpha)
            Call PrintLine(Nued, "   contrainte =" & valPRS(Att09.WLD_sigma))
            ' The ratio is printed as a percentage, so 0.75 becomes 75%.
            Call PrintLine(Nued, "   taux de travail =", CStr(Att09.WLD_txtrv * 100) & "%")
            Call PrintLine(Nued, "")
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Writes the flags as CShort, so True becomes -1 and False becomes 0. NoteLoad reads any
    ''' nonzero value as True, so "RES -1 0 -1" comes back as details on, weld off and intermediate
    ''' values on. The joint options follow, and the page layout is written only when EdSavMisePage
    ''' is set.
    ''' </summary>
    Public Sub BL09_NoteSave(ByRef f As String)
        Dim fno As Short

        fno = FreeFile()
        Call FileOpen(fno, f, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        Call PrintLine(fno, "RES         " & CShort(ED09_détails) & " " & CShort(ED09_Soudure) & " " & CShort(ED09_ValInterm))
        Call AttOptED_SaveNote(fno, e_JType.TubeBride)
        If EdSavMisePage Then Call SaveMisePage(fno)
        Call FileClose(fno)

    End Sub

#End Region

#End Region

End Module
