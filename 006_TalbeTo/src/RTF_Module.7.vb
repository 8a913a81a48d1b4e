' Reads unit definitions from the text file ED_UNIT.MLX in dprg and writes titles and unit tables
' to a GrRtfDocumentEngine document. LoadDefaultUnit scans the file twice: the first pass finds
' the country block and its DEFAULT pairs, and the second copies the named unit lines into the
' RTFdef_cv globals. RTFoptions_IniUnit fills an options form list from one section of the same
' file. STP_auto and rtfPtitre share the ini_STP_auto flag, so the page break comes before the
' second and later titles. EdRTF_Lst_Unit calls STP_auto and rtfPtitre, then runs the RTFtab_
' sequence Raz, inicol, Start, WriteLine per row, end.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module RTF_module

    ''' <summary>
    ''' On the first pass each line is upper-cased, passed through EnlevRem and split on spaces into
    ''' s(1) to s(6). A line "DEFAULT DIS M" inside the matching COUNTRY block stores
    ''' Liste_Pays(1)="DIS" and Liste_DefOfPays(1)="M". The second pass then looks for a line equal
    ''' to "DIS" and copies the first following line whose first word is M.
    ''' </summary>
    Private Sub LoadDefaultUnit(ByRef CountryName As String)

        'lecture du fichier d'unité ED_UNIT.mlx pour chargement des unités par défaut
        Dim i As Short
        Dim s(6) As String
        Dim nbpays As Short
        ' Entries are stored from index 1 by nbpays, so at most 100 DEFAULT lines fit.
        Dim Liste_Pays(100) As String
        Dim Liste_DefOfPays(100) As String

        Dim fichier As String
        Dim h, chain As String

        Dim nb As Short

        Dim w As t_tabunit
        Dim NumDefOfPays As Short

        fichier = dprg & "ED_UNIT.MLX"

        If FichierExiste(fichier, False) Then

            ' The same file number serves both passes; closing and reopening it restarts reading
            ' at the top, because unit sections may lie before or after the COUNTRY block.
            NumDefOfPays = FreeFile()

            FileOpen(NumDefOfPays, fichier, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

            Do While Not VB.FileSystem.EOF(NumDefOfPays)
                chain = VB.FileSystem.LineInput(NumDefOfPays)
                h = UCase$(chain)
                chain = EnlevRem(h)

                Call DecompString(chain, " ", 0, s, nb, True)

                ' Only the first matching COUNTRY block is read: the Exit Do after its inner loop
                ' leaves the scan once the block ends at a blank line or EOF.
                If (s(1) = "COUNTRY" And s(2) = UCase$(CountryName)) Then
                    Do While Not VB.FileSystem.EOF(NumDefOfPays)
                        chain = VB.FileSystem.LineInput(NumDefOfPays)
                        chain = EnlevRem(chain)
                        If chain = "" Then Exit Do
                        Call DecompString(chain, " ", 0, s, nb, True)
                        s(2) = UCase$(s(2))
                        s(3) = UCase$(s(3))
                        ' The inner lines are not upper-cased before splitting, so s(1) is
                        ' compared through UCase$ and lowercase "default" is accepted; lines with
                        ' an empty key or label are ignored.
                        If UCase$(s(1)) = "DEFAULT" And (s(2) > "") And (s(3) > "") Then
                            nbpays = nbpays + 1
                            Liste_Pays(nbpays) = s(2)
                            Liste_DefOfPays(nbpays) = s(3)

                        End If
                    Loop
                    Exit Do
                End If
            Loop

            FileClose(NumDefOfPays)

            FileOpen(NumDefOfPays, fichier, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

            Do While Not VB.FileSystem.EOF(NumDefOfPays)
                chain = VB.FileSystem.LineInput(NumDefOfPays)

                ' The section header must be the whole raw line, upper-cased, with no comment
                ' stripping. After a section is consumed, chain holds the last line read, and the
                ' remaining keys in this For loop are compared against that line.
                For i = 1 To nbpays
                    If UCase$(chain) = Liste_Pays(i) Then
                        Do While Not VB.FileSystem.EOF(NumDefOfPays)
                            chain = VB.FileSystem.LineInput(NumDefOfPays)
                            chain = EnlevRem(chain)
                            If chain = "" Then Exit Do
                            Call DecompString(chain, " ", 0, s, nb, True)
                            ' Val gives 0 for a missing or non-numeric field, so coef and widths
                            ' fall to 0 rather than failing.
                            If UCase$(s(1)) = Liste_DefOfPays(i) Then

                                w.Label = s(1)
                                w.Forma = s(2)
                                w.coef = CSng(Val(s(3)))
                                w.RTFwidth = CSng(Val(s(4)))
                                w.titre = s(5)
                                w.TXTwidth = CSng(Val(s(6)))
                                ' Keys not listed here are read but stored nowhere.
                                Select Case Liste_Pays(i)
                                    Case "DEN" : RTFdef_cvDEN = w
                                    Case "DIS" : RTFdef_cvDIS = w
                                    Case "DIM" : RTFdef_cvDIM = w
                                    Case "DIMBA" : RTFdef_cvDIMBA = w
                                    Case "DEP" : RTFdef_cvDEP = w
                                    Case "EFS" : RTFdef_cvEFS = w
                                    Case "EFL" : RTFdef_cvEFL = w
                                    Case "PRS" : RTFdef_cvPRS = w
                                    Case "PRSBA" : RTFdef_cvPRSba = w
                                    Case "EFP" : RTFdef_cvEFP = w
                                    Case "MOM" : RTFdef_cvMOM = w
                                    Case "SRF" : RTFdef_cvSRF = w
                                    Case "PRX" : RTFdef_cvPRX = w
                                    Case "PRU" : RTFdef_cvPRU = w
                                    Case "PDS" : RTFdef_cvPDS = w
                                    Case "SEC" : RTFdef_cvSEC = w
                                    Case "VOL" : RTFdef_cvVOL = w
                                    Case "PNT" : RTFdef_cvPNT = w
                                    Case "ROT" : RTFdef_cvROT = w
                                    Case "VIT" : RTFdef_cvVIT = w
                                    Case "VLV" : RTFdef_cvVLV = w
                                    Case "DIM3" : RTFdef_cvDIM3 = w
                                    Case "DIM4" : RTFdef_cvDIM4 = w
                                    Case "DIM6" : RTFdef_cvDIM6 = w
                                End Select
                                ' The first matching unit ends the section search; its remaining
                                ' lines are then read by the outer loop and tested as headers.
                                Exit Do
                            End If
                        Loop
                    End If
                Next i
            Loop
            FileClose(NumDefOfPays)
        End If
    End Sub
    ''' <summary>
    ''' The configuration entry name is "ED_UNIT_" plus key, e.g. "ED_UNIT_DIS". Numeric fields are
    ''' then read from xas and text fields from xac at positions 1 to 5. titre is not assigned, so
    ''' rtf_cv keeps its previous titre.
    ''' </summary>
    Private Sub RTF_LoadCfgUnit(ByRef rtf_cv As t_tabunit, ByRef key As String)
        Call DecompCfgStr("ED_UNIT_" & key, "0", False, "MELODY")
        rtf_cv.coef = xas(1)
        rtf_cv.Label = xac(2)
        rtf_cv.Forma = xac(3)
        rtf_cv.RTFwidth = xas(4)
        rtf_cv.TXTwidth = xas(5)

    End Sub
    '3 procédures d'organisation generale d'un document rtf
    ' =================================================================================================
    '                                 RTF IMPRIMANTE
    ' =================================================================================================
    ''' <summary>
    ''' The first call with automatic breaks enabled only arms ini_STP_auto. Each later call writes
    ''' a page break, so the second and following items start on a new page. Nothing here sets the
    ''' flag back to False. Call it before writing the title.
    ''' </summary>
    Public Sub STP_auto(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, Optional ByVal test As Boolean = False, Optional ByRef NoLineBefore As Boolean = False)
        ' ======== sert à mettre automatiquement un saut de page à
        '        l'impression rtf du deuxieme item(ex.section, vq ...) et des suivants
        ' appeles avant écriture titre
        If Ed_STP_auto Or test Then
            If ini_STP_auto Then
                ' The break is written only for RTF output with Nued <= 0. NoLineBefore is set so
                ' rtfPtitre skips its blank paragraph, because the page already starts fresh.
                If uRTF And Nued <= 0 Then
                    Call rtf.WritePageJump()
                    NoLineBefore = True
                End If
            End If
            ' The flag is armed even when no break was written, so the next call can break.
            ini_STP_auto = True
        End If
    End Sub
    ''' <summary>
    ''' Titre2 is joined directly to titre with no separator on both output paths.
    ''' </summary>
    Public Sub rtfPtitre(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine,
                         ByVal titre As String,
                         Optional ByVal Titre2 As String = "",
        Optional ByRef NoImag1 As Boolean = False,
        Optional ByRef NoImag2 As Boolean = False, Optional ByRef NoLineAfter As Boolean = False, Optional ByRef NoLineBefore As Boolean = False, Optional ByVal PageJump As Boolean = False, Optional ByVal callbyRubricStyle As Boolean = False)

        ' Titre2 permet d'avoir un titre sur 2 lignes
        ' > le skip puis saut de page automatique doit etre réalise avant
        '   la mise a jour du compteurs (ex in edition)
        Dim d As Double
        Dim f As Integer
        Dim fo As String
        Dim e As Boolean
        Dim u As Boolean
        Dim NumRubric As Short
        Dim Bold2 As Boolean

        ' With callbyRubricStyle the break is unconditional for RTF. Otherwise STP_auto is called
        ' with test=True, so it acts even when Ed_STP_auto is False and still skips the first
        ' title. Without PageJump only the flag is armed.
        If PageJump Then
            If callbyRubricStyle Then
                'METTRE à TRUE la multiclick sauf si la premiere
                'rubrique de la section est validee par une ligne vide
                'qd inchangee on retrouve la ligne vide => 4 est ok => /6 !

                If uRTF Then rtf.WritePageJump()
                ini_STP_auto = True
            Else
                Call STP_auto(rtf, True, NoLineBefore)
            End If
        Else
            ini_STP_auto = True
        End If

        'recherche de  titre= un nombre pour extraire le titre de rubric
        '-------------------------------------------------------------
        If IsNumeric(titre) And Not NoImag1 Then
            NumRubric = Val(titre)
            titre = imag(NumRubric, False, False)
        End If

        titre = MsgNum(titre, False)

        If IsNumeric(Titre2) And Not NoImag2 Then
            ' v4.32 les titres2 ne sont plus numerotés
            NumRubric = Val(Titre2)
            Titre2 = imag(NumRubric, False, False)
        End If


        '--- on ne peut pas vérifier avec UPVERSION aussi simplement

        If LicenseType = e_LicenseType.EDUC Then
            ' Educational licenses get the LicenseType_Title prefix on every title.
            titre = LicenseType_Title() & " " & titre
        End If

        ' Screen output, or a document inside a graphic generation (Nued > 0), goes to ptitre
        ' instead of the RTF engine.
        If uRTF = False Or Nued > 0 Then
            'ecran ou document dans une generation graphique

            ptitre(titre & Titre2, False, True)

        Else

            With rtf
                'save du contexte police
                fo = .GetFont()
                Bold2 = .GetBold()
                u = .GetUnderline()
                e = .GetItalic()
                f = System.Convert.ToInt32(.GetFontColor())
                .GetParagraphIndentation(d, 0, 0)
                'traitement du titre
                'Font, Bold, Underline, Italic, Color, FontSize, Align, Borders
                .SetFont(TitleFontName)
                .SetBold(TitleBold)
                .SetUnderline(TitleUnderline)
                .SetItalic(TitleItalic)
                .SetFontColor(System.Convert.ToUInt32(TitleColor))
                .SetFontSize(CShort(TitleFontSize))


                Select Case TitleAlign
                    ' Alignment 0 is left-aligned with indentation TitleRetraitG / 10, e.g. 50
                    ' gives 5. Values 1 and 2 map to engine codes 3 and 2. Any other value leaves
                    ' the alignment unchanged.
                    Case 0 : .SetParagraphAlignment(1) : .SetParagraphIndentation(TitleRetraitG / 10, -1, -1)
                    Case 1 : .SetParagraphAlignment(3) 'center hor.
                    Case 2 : .SetParagraphAlignment(2) 'droite
                End Select
                If Not NoLineBefore Then .WriteParagraph(vbNullString, "0", False)
                ' castit applies the titlecasse case style to the joined title.
                .WriteParagraph(castit(titlecasse, titre & Titre2), "0", False)
                .SetFont(fo)
                .SetBold(Bold2)
                .SetUnderline(u)
                .SetItalic(e)
                .SetFontColor(System.Convert.ToUInt32(f))
                ' Alignment is reset to 1 rather than to the saved value, which was never read.
                .SetParagraphAlignment(1)
                .SetParagraphIndentation(d, -1, -1)

                ' This runs after the restore, so the text size and color from RTF_InitTextFont
                ' replace the saved color.
                Call RTF_InitTextFont(rtf)
                If Not NoLineAfter Then .WriteParagraph(vbNullString, "0", False)
            End With
        End If

    End Sub
    Public Sub RTF_InitTextFont(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)
        With rtf
            .SetFontSize(CShort(TexteFontSize))
            .SetFontColor(System.Convert.ToUInt32(TexteColor))
            'le reste inutile _car fixé par style...
        End With
    End Sub
    Public Sub RTFoptions_IniUnit(ByRef frm As RTF_Options, ByRef nu As Short, ByRef key As String, ByVal TitreUnité As String, ByRef cvU As t_tabunit, ByRef cvUdef As t_tabunit, ByRef lstU(,) As t_tabunit)
        Dim s(6) As String
        Dim g, n As Short
        Dim i As Integer
        Dim h As Short
        Dim m As Short
        Dim fichier As String
        Dim chain As String
        Dim nb As Short
        n = UBound(lstU, 2)

        With frm
            .lblUnitType(nu).Text = MsgNum(TitreUnité, False)
            lstU(nu, 0) = cvUdef
            With .cmbLstUnit(nu).Items
                .Clear()
                .Add("défaut=" & cvUdef.Label)
            End With
            m = 0
            fichier = dprg & "ED_UNIT.MLX"

            If FichierExiste(fichier, False) Then
                i = FreeFile()
                FileOpen(i, fichier, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

                Do While Not EOF(i)
                    chain = LineInput(i)
                    ' Unlike LoadDefaultUnit, both sides are upper-cased here, but the header line
                    ' is still compared whole and without comment stripping.
                    If UCase$(chain) = UCase$(key) Then
                        Do While Not EOF(i)
                            chain = LineInput(i)
                            chain = EnlevRem(chain)
                            If chain = "" Then Exit Do
                            Call DecompString(chain, " ", 0, s, nb, True)
                            g += 1
                            ' A non-empty fifth field is shown in parentheses after the label.
                            .cmbLstUnit(nu).Items.Add(s(1) & IIf(s(5) > "", " (" & Trim(s(5)) & ")", ""))
                            Dim jj As Short = nu, kk As Short = g
                            lstU(jj, kk).Label = s(1)
                            lstU(jj, kk).Forma = s(2)
                            lstU(jj, kk).coef = CSng(Val(s(3)))
                            lstU(jj, kk).RTFwidth = CSng(Val(s(4)))

                            ' A zero coef in cvU never matches, so such a unit selects the default
                            ' entry.
                            If Not cvU.coef = 0 And cvU.coef = lstU(jj, kk).coef Then
                                h = g
                                If cvU.Forma = lstU(jj, kk).Forma And
                                    cvU.Label = lstU(jj, kk).Label And
                                    cvU.RTFwidth = lstU(jj, kk).RTFwidth Then
                                    m = g
                                End If
                            End If

                            lstU(jj, kk).titre = s(5)
                            lstU(jj, kk).TXTwidth = CSng(Val(s(6)))
                            If g = n Then Exit Do
                        Loop
                        Exit Do
                    End If
                Loop
                FileClose(i)
            End If
            If m = 0 And h > 0 Then m = h

            .cmbLstUnit(nu).SelectedIndex = m
        End With
    End Sub
    ''' <summary>
    ''' These three helpers each make one call to RTFtab_set_text or RTFtab_set_bold with bounds 1
    ''' and 999.
    ''' </summary>
    Public Sub rtftab_reset_text()
        RTFtab_set_text("", 1, 999)
    End Sub
    Public Sub rtftab_reset_bold()
        RTFtab_set_bold(False, 1, 999)
    End Sub
    Public Sub rtftab_all_bold()
        RTFtab_set_bold(True, 1, 999)
    End Sub
    ''' <summary>
    ''' STP_auto must come before rtfPtitre so the page break, if any, precedes the title. The table
    ''' has two left-aligned columns of widths 10 and 3. Each row fills RTFtab_text(1) and (2)
    ''' before RTFtab_WriteLine, and RTFtab_end closes the table.
    ''' </summary>
    Public Sub EdRTF_Lst_Unit(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)
        Call STP_auto(rtf)
        Call rtfPtitre(rtf, "Liste des unités utilisées")

        Call RTFtab_Raz()

        Call RTFtab_inicol(1, "", 10, "", "", 1, "G", 5)
        Call RTFtab_inicol(2, "", 3, "", "", 1, "G", 5)
        Call RTFtab_Start(rtf, "", False, False, False, 0)
        RTFtab_text(1) = "Distances, Longueurs, Coordonnées"
        RTFtab_text(2) = Unit_DIS()
        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
        RTFtab_text(1) = "Dimensions (de sections)"
        RTFtab_text(2) = Unit_DIM()
        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
        RTFtab_text(1) = "Aires (de sections)"
        RTFtab_text(2) = Unit_SEC()
        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
        RTFtab_text(1) = "Volumes"
        RTFtab_text(2) = Unit_VOL()
        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
        RTFtab_text(1) = "Charges surfaciques"
        RTFtab_text(2) = Unit_EFS()
        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
        RTFtab_text(1) = "Charges linéaires"
        RTFtab_text(2) = Unit_EFL()
        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
        RTFtab_text(1) = "Charges ponctuels, réactions"
        RTFtab_text(2) = Unit_EFP()
        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
        RTFtab_text(1) = "Moments"
        RTFtab_text(2) = Unit_MOM()
        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
        RTFtab_text(1) = "Contraintes"
        RTFtab_text(2) = Unit_PRS()
        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
        ' The concrete stress row is omitted when rac is "RL".
        If rac <> "RL" Then
            RTFtab_text(1) = "Contraintes Béton"
            RTFtab_text(2) = Unit_PRSba()
            Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
        End If
        RTFtab_text(1) = "Surfaces"
        RTFtab_text(2) = Unit_SRF()
        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
        RTFtab_text(1) = "Poids"
        RTFtab_text(2) = Unit_PDS()
        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
        RTFtab_text(1) = "Prix"
        RTFtab_text(2) = Unit_PRX()
        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
        RTFtab_text(1) = "Prix unitaires"
        RTFtab_text(2) = Unit_PRU()
        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
        RTFtab_text(1) = "Déplacements"
        RTFtab_text(2) = Unit_DEP()
        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
        RTFtab_text(1) = "Pentes"
        RTFtab_text(2) = Unit_PNT()
        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
        RTFtab_text(1) = "Rotations"
        RTFtab_text(2) = Unit_ROT()
        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
        ' The angle row takes its label from msgout(-266) and shows the same unit as the slope
        ' row, Unit_PNT.
        RTFtab_text(1) = msgout(-266, "", "", "") 'angle
        RTFtab_text(2) = Unit_PNT()
        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
        RTFtab_text(1) = "Vitesse (vent)"
        RTFtab_text(2) = Unit_VIT()
        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
        RTFtab_text(1) = "Vitesse de levage"
        RTFtab_text(2) = Unit_VLV()
        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
        RTFtab_text(1) = "Débits"
        RTFtab_text(2) = Unit_DBI()
        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)
        RTFtab_text(1) = "Taux de travail"
        RTFtab_text(2) = Unit_TX()
        Call RTFtab_WriteLine(rtf, False, False, False, 0, False)

        Call RTFtab_end(rtf, False)
    End Sub

    ''' <summary>
    ''' The heading imagex(nu, 1) is printed once. Then for i from 1 to Nb, mat(i) is put into
    ''' COMMUN.s(1) just before usin is called on the template imagex(nu, 2), and each result is
    ''' printed. With Nb = 0 only the heading and the closing rtfSTL call are written.
    ''' </summary>
    Public Sub rtfPusinMatS(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine,
        ByRef nu As Short,
        ByRef Nb As Short,
        ByRef mat() As String)

        Dim chft As String
        Dim i As Short
        Call rtfPRINT(rtf, imagex(nu, 1), False, False, False)
        chft = imagex(nu, 2)
        For i = 1 To Nb
            COMMUN.s(1) = mat(i)
            Call rtfPRINT(rtf, usin(chft), False, False, False)
        Next i
        Call rtfSTL(rtf, 1)
    End Sub
End Module
