' Keeps per-column table attributes for RTF output (width, alignment, borders, background colour,
' font attributes and text) in module arrays indexed by column number, and opens and sets up an
' RTF document through the COM engine. The RTFtab_set_* routines each fill a range of columns,
' with LastColumn defaulting to FirstColumn and passed through mini with 50, while RTFtab_Init and
' RTFtab_set_all treat -999 as "leave this attribute as it is". RTFtab_Raz resets the shared
' column state before a new table is described, and the RTFtab_inicol_* routines then define
' single columns through RTFtab_inicol or RTFtab_colCV. RTF_OpenDoc picks the output file, page
' format, header and footer. EdGenAffCMN prints a short identification block, and OpenNoteRTF
' launches the configured editor on the finished file.
Option Strict Off
Option Explicit On

Imports RTFENGINECOMLib

Partial Module RTF_module

#Region "fonctions de SDK IMAGE10"


#End Region


#Region "variables pour la CMN"


#End Region

    'attribus de la page RTF 

    '''''''''''''''''''''''''''''''''''''''''''''''
    'procedure commune d'initialisation d'un TABLEAU (titre fonte alignement )
    '''''''''''''''''''''''''''''''''''''''''''''''

    'variables liées à la tabulation

    'variables liées aux entête et pied de page 

    'tableaux qui contiennent les attributs des colonnes

    ''''''''''''''''''''''''''''''
    ' initialisation
    '''''''''''''''''''''''''''''''

    Sub RTFtab_Init(ByRef nucol As Short, _
                    Optional ByRef Width As Double = -999, _
                    Optional ByRef AlignStyle As GrRtfEngineAlignTypeConstants = -999, _
                    Optional ByRef borderstyle As GrRtfEngineBorderStyleConstants = -999, _
                    Optional ByRef BorderType As GrRtfEngineBorderTypeConstants = -999, _
                    Optional ByRef BackColor As Integer = -999, _
                    Optional ByRef FontAttrib As RTFENGINECOMLib.GrRtfEngineFontAttributesConstants = -999)
        ' Every optional argument defaults to -999, which acts as "not given", so only the
        ' attributes passed explicitly overwrite column nucol. For example, RTFtab_Init(3,
        ' Width:=2.5) changes the width of column 3 and keeps its alignment, borders, colour and
        ' font.
        If Width <> -999 Then RTFtab_RTFwidth(nucol) = Width
        If AlignStyle <> -999 Then RTFtab_AlignStyle(nucol) = AlignStyle
        If borderstyle <> -999 Then RTFtab_BorderStyle(nucol) = borderstyle
        If BorderType <> -999 Then RTFtab_BorderType(nucol) = BorderType
        If BackColor <> -999 Then RTFtab_Texture(nucol).BackColor = BackColor
        If FontAttrib <> -999 Then RTFtab_FontAttrib(nucol) = FontAttrib
    End Sub

    Sub RTFtab_set_all(Optional ByRef FirstColumn As Short = 1, _
                         Optional ByRef LastColumn As Short = 50, _
                         Optional ByRef Width As Double = -999, _
                         Optional ByRef AlignStyle As GrRtfEngineAlignTypeConstants = -999, _
                         Optional ByRef borderstyle As GrRtfEngineBorderStyleConstants = -999, _
                         Optional ByRef BorderType As GrRtfEngineBorderTypeConstants = -999, _
                         Optional ByRef BackColor As Integer = -999, _
                         Optional ByRef FontAttrib As RTFENGINECOMLib.GrRtfEngineFontAttributesConstants = -999)
        Dim i As Short
        ' The same -999 rule as RTFtab_Init applies to each column from FirstColumn to LastColumn
        ' inclusive, which is columns 1 to 50 with the defaults. Unlike the RTFtab_set_* routines,
        ' LastColumn is not passed through mini here.
        For i = FirstColumn To LastColumn
            If Width <> -999 Then RTFtab_RTFwidth(i) = Width
            If AlignStyle <> -999 Then RTFtab_AlignStyle(i) = AlignStyle
            If borderstyle <> -999 Then RTFtab_BorderStyle(i) = borderstyle
            If BorderType <> -999 Then RTFtab_BorderType(i) = BorderType
            If BackColor <> -999 Then RTFtab_Texture(i).BackColor = BackColor
            If FontAttrib <> -999 Then RTFtab_FontAttrib(i) = FontAttrib
        Next
    End Sub

    Sub RTFtab_Init_BorderStyle(Optional ByRef Ncol As Short = 50)
        ' Column 1 gets border type -1 and columns 2 to Ncol all get the value held in k. Columns
        ' above Ncol keep whatever border type they already had.
        RTFtab_BorderType(1) = -1
        Dim k As Short
        Dim nucol As Short
        k = 14
        For nucol = 2 To Ncol
            RTFtab_BorderType(nucol) = k
        Next
    End Sub

    Sub RTFtab_set_BackColor(ByRef BackColor As Integer, ByVal FirstColumn As Short, Optional ByVal LastColumn As Short = 0)
        Dim i As Short
        ' A LastColumn of 0, the default, means a single column, so RTFtab_set_BackColor(c, 4)
        ' colours only column 4.
        If LastColumn = 0 Then LastColumn = FirstColumn
        ' LastColumn is passed through mini with 50, the top column index used throughout this
        ' module, but FirstColumn is not. A FirstColumn above the result gives an empty loop, and
        ' nothing changes.
        LastColumn = mini(LastColumn, 50)
        For i = FirstColumn To LastColumn
            RTFtab_Texture(i).BackColor = BackColor
        Next
    End Sub

    Sub RTFtab_set_Width(ByRef Width As Single, ByVal FirstColumn As Short, Optional ByVal LastColumn As Short = 0)
        Dim i As Short
        If LastColumn = 0 Then LastColumn = FirstColumn
        LastColumn = mini(LastColumn, 50)
        For i = FirstColumn To LastColumn
            ' The absolute value is stored, so a width of -2.5 is kept as 2.5.
            RTFtab_RTFwidth(i) = Math.Abs(Width)
        Next
    End Sub

    ''' <summary>
    ''' The default text is a single space rather than an empty string, and FirstColumn defaults to
    ''' 1, so a call with no arguments puts " " in column 1 only.
    ''' </summary>
    Sub RTFtab_set_text(Optional ByRef Text As String = " ", Optional ByRef FirstColumn As Short = 1, Optional ByVal LastColumn As Short = 0)
        Dim i As Short
        If LastColumn = 0 Then LastColumn = FirstColumn
        LastColumn = mini(LastColumn, 50)
        For i = FirstColumn To LastColumn
            RTFtab_text(i) = Text
        Next
    End Sub


    Sub RTFtab_set_Align(ByRef AlignStyle As GrRtfEngineAlignTypeConstants, Optional ByRef FirstColumn As Short = 1, Optional ByVal LastColumn As Short = 0)
        Dim i As Short
        If LastColumn = 0 Then LastColumn = FirstColumn
        LastColumn = mini(LastColumn, 50)
        For i = FirstColumn To LastColumn
            RTFtab_AlignStyle(i) = AlignStyle
        Next
    End Sub

    Sub RTFtab_set_BorderStyle(ByRef borderstyle As GrRtfEngineBorderStyleConstants, Optional ByRef FirstColumn As Short = 1, Optional ByVal LastColumn As Short = 0)
        Dim i As Short
        If LastColumn = 0 Then LastColumn = FirstColumn
        LastColumn = mini(LastColumn, 50)
        For i = FirstColumn To LastColumn
            RTFtab_BorderStyle(i) = borderstyle
        Next
    End Sub

    Sub RTFtab_set_BorderType(ByRef BorderType As GrRtfEngineBorderTypeConstants, Optional ByRef FirstColumn As Short = 1, Optional ByVal LastColumn As Short = 0)
        Dim i As Short
        If LastColumn = 0 Then LastColumn = FirstColumn
        LastColumn = mini(LastColumn, 50)
        For i = FirstColumn To LastColumn
            RTFtab_BorderType(i) = BorderType
        Next
    End Sub


    Sub RTFtab_init_FontAttrib()
        ' Resets all 50 columns to plain font attributes in one call.
        RTFtab_set_FontAttrib(GrRtfEngineFontAttributesConstants.GrRtfEnginePlainAttrib, 1, 50)
    End Sub

    Sub RTFtab_set_italic(ByRef italic As Boolean, Optional ByRef FirstColumn As Short = 1, Optional ByVal LastColumn As Short = 0)
        ' Italic and plain are written as a whole attribute value, not combined with what is
        ' there. Switching italic on therefore replaces bold set earlier on the same columns, and
        ' switching it off resets them to plain.
        If italic = True Then 'en italic
            RTFtab_set_FontAttrib(GrRtfEngineFontAttributesConstants.GrRtfEngineItalicAttrib, FirstColumn, LastColumn)
        Else
            RTFtab_set_FontAttrib(GrRtfEngineFontAttributesConstants.GrRtfEnginePlainAttrib, FirstColumn, LastColumn)
        End If
    End Sub

    Sub RTFtab_set_bold(ByRef bold As Boolean, Optional ByRef FirstColumn As Short = 1, Optional ByVal LastColumn As Short = 0)
        ' A FirstColumn of 0 or less leaves every column untouched. Otherwise the same whole-value
        ' replacement as RTFtab_set_italic applies, so bold replaces italic and False resets to
        ' plain.
        If FirstColumn <= 0 Then Exit Sub
        If bold = True Then
            RTFtab_set_FontAttrib(GrRtfEngineFontAttributesConstants.GrRtfEngineBoldAttrib, FirstColumn, LastColumn)
        Else
            RTFtab_set_FontAttrib(GrRtfEngineFontAttributesConstants.GrRtfEnginePlainAttrib, FirstColumn, LastColumn)
        End If
    End Sub

    Sub RTFtab_set_FontAttrib(ByRef FontAttrib As RTFENGINECOMLib.GrRtfEngineFontAttributesConstants, Optional ByRef FirstColumn As Short = 1, Optional ByVal LastColumn As Short = 0)
        Dim i As Short
        If LastColumn = 0 Then LastColumn = FirstColumn
        LastColumn = mini(LastColumn, 50)
        For i = FirstColumn To LastColumn
            RTFtab_FontAttrib(i) = FontAttrib
        Next
    End Sub

    '=====================================================
    Sub RTF_OpenDoc(ByRef FileName As String, ByRef rtf As GrRTFDocumentEngine)
        Dim ligne1 As String
        Dim centre1 As String
        Dim droite1 As String
        Dim pied_centre1 As String
        Dim pied_gauche1 As String
        Dim pied_droit1 As String
        Dim nufiltre As GrRTFEngineBorderInfo
        Dim LogoBas As String
        Dim typepage As GrRtfEnginePaperSizeConstants

        Dim StyleSheet As GrRTFEngineStyleSheet


        ' In portrait RTF_PaperSize is kept as chosen. In landscape Env6 is swapped for Executive
        ' and Env4 for Env5, while Env5 and every other size pass through unchanged.
        Select Case RTF_PaperSize

            Case GrRtfEnginePaperSizeConstants.GrRtfEnginePaperSizeEnv6 '(DL)
                typepage = IIf(RTF_Landscape, GrRtfEnginePaperSizeConstants.GrRtfEnginePaperSizeExecutive, GrRtfEnginePaperSizeConstants.GrRtfEnginePaperSizeEnv6) '(DL)

            Case GrRtfEnginePaperSizeConstants.GrRtfEnginePaperSizeEnv4 '(C4)
                typepage = IIf(RTF_Landscape, GrRtfEnginePaperSizeConstants.GrRtfEnginePaperSizeEnv5, GrRtfEnginePaperSizeConstants.GrRtfEnginePaperSizeEnv4)

            Case GrRtfEnginePaperSizeConstants.GrRtfEnginePaperSizeEnv5 '(C5)
                typepage = RTF_PaperSize  '(C5)

            Case Else
                typepage = RTF_PaperSize
        End Select


        ' The border info passed to SetDocumentFormatDD has only its colour set, to 0.
        With nufiltre
            .BorderColor = 0

        End With

        ' tests des image10  *********************
        Dim nomfich As String

        ' When the target file already exists and cannot be deleted, up to ten alternative names
        ' ending in " (1).RTF" to " (10).RTF" are tried. The first one not on disk replaces
        ' FileName, and because FileName is ByRef the caller sees the new name.
        If FichierExiste(FileName, False) Then
            If FichierSupprimer(FileName, True, 0) = False Then
                Dim i As Short
                Dim troncfic As String
                Dim existeOK As Boolean
                existeOK = False
                troncfic = FileName
                ' The numbered names are tried only when wStrRight succeeds for ".RTF"; otherwise
                ' existeOK stays False.
                If wStrRight(troncfic, ".RTF") Then
                    For i = 1 To 10
                        nomfich = troncfic & " (" & i & ").RTF"
                        If FichierExiste(nomfich, False) = False Then
                            FileName = nomfich
                            existeOK = True
                            Exit For
                        End If
                    Next
                End If
                ' With no usable file name the routine returns before OpenDocumentS. In that case
                ' rtf is not opened and RTFoutputFILE keeps its previous value.
                If existeOK = False Then
                    'si on ne peut pas effacer le fichier et qu'on ne peut pas sauver sous un autre nom -> on annule  
                    Exit Sub
                End If
            End If
        End If


        LogoBas = ""

        'Test d'ouverture avec l'image 10
        rtf.OpenDocumentS(FileName, True)
        ' RTFoutputFILE records the name actually used, which may be one of the numbered
        ' alternatives.
        RTFoutputFILE = FileName

        ' Page size, the RTF_*Margin values, the page count NbPagImp and the orientation come from
        ' module settings, and the border info is nufiltre from above.
        rtf.SetDocumentFormatDD(typepage, 0, 0, RTF_LeftMargin, RTF_RightMargin, RTF_TopMargin, RTF_BottomMargin, 1.25, 1.25, _
                                NbPagImp, False, RTF_Landscape, 1.25, 1024, True, _
                                GrRtfEngineNotePositionConstants.GrRtfEngineFootnoteBottomPage, GrRtfEngineNotePositionConstants.GrRtfEngineFooterBottomPage, 0.75, False, _
                                False, False, nufiltre)

        'entête et pied de page d'après les options caractère
        rtf.SetDocumentInfo("Document édité avec MELODY", "", "Welvidex France", "Welvidex", "Ordinar Sheet", " ", " ")


        ' The left, right and central header texts go through TPL_ReplaceCode for the screen
        ' device before they are used.
        ligne1 = TPL_ReplaceCode(GRAPH.e_Periph_graph.ecran, LeftHeader)
        droite1 = TPL_ReplaceCode(GRAPH.e_Periph_graph.ecran, RightHeader)

        centre1 = TPL_ReplaceCode(GRAPH.e_Periph_graph.ecran, CentralHeader)
        ' Under an EDUC licence the central header becomes "VERSION " followed by the licence
        ' title, whatever CentralHeader held.
        If LicenseType = e_LicenseType.EDUC Then
            centre1 = "VERSION " & LicenseType_Title()
        End If

        ' Header layout 0 writes a three-part header with a logo argument, 1 a predefined header
        ' and 2 a bordered three-part header. Any other value writes no header.
        Select Case RTF_typeHeader
            Case 0
                ' An empty central header is turned into a single space before it reaches
                ' SetSpecialHeader_ProductTypeTable.
                If centre1 = "" Then centre1 = " "

                ' The logo argument is "0" for type 0, an empty string for type 1 and the user's
                ' file for type 2. Any other type leaves LogoBas as the empty string set above.
                Select Case RTF_LeftHeader_LogoTyp

                    Case 0
                        'ici nom de fichier inconnu
                        LogoBas = "0"

                    Case 1
                        'c'est celui par défaut

                        LogoBas = ""

                    Case 2
                        'logo des utilisateur
                        If FichierExiste(RTF_LeftHeader_UserLogoFile, False) Then
                            LogoBas = RTF_LeftHeader_UserLogoFile
                        Else
                            ' A missing user logo is reported, then RTF_LeftHeader_LogoTyp is set
                            ' back to 0 in module state. Later documents therefore also use type 0
                            ' until the setting is changed again.
                            MsgBox("Votre logo " & RTF_LeftHeader_UserLogoFile & " n'existe pas" & Chr(13) & "voir onglet 'page' dans le menu 'Editer/options'")
                            'on remet par défaut
                            RTF_LeftHeader_LogoTyp = 0
                            LogoBas = "0"
                        End If
                End Select

                rtf.SetSpecialHeader_ProductTypeTable(GrRtfEngineHeaderLocationConstants.GrRtfEngineHeaderFixedToFirstPageMargin, ligne1, centre1, droite1, LogoBas)

            Case 1
                rtf.SetSpecialHeader(GrRtfEnginePredefinedHeaderConstants.GrRtfEnginePredefinedHeaderHelp, GrRtfEngineHeaderLocationConstants.GrRtfEngineHeaderFixedToFirstPageMargin, "Page header", "0", "0")

            Case 2
                rtf.SetSpecialHeader_BorderType(GrRtfEngineHeaderLocationConstants.GrRtfEngineHeaderFixedToFirstPageMargin, ligne1, centre1, droite1)
        End Select

        ' Footer type 0 writes left, centre and right footers only when at least one of them is
        ' non-empty. Types 1 and 2 use the engine's predefined and file-info footers, and any
        ' other value writes no footer.
        Select Case RTF_typeFooter
            Case 0


                If LeftFooter > "" Or CentralFooter > "" Or RightFooter > "" Then

                    pied_gauche1 = TPL_ReplaceCode(GRAPH.e_Periph_graph.ecran, LeftFooter)
                    pied_centre1 = TPL_ReplaceCode(GRAPH.e_Periph_graph.ecran, CentralFooter)
                    pied_droit1 = TPL_ReplaceCode(GRAPH.e_Periph_graph.ecran, RightFooter)


                    rtf.SetSpecialFooter_BorderType(GrRtfEngineFooterLocationConstants.GrRtfEngineFooterFixedToFirstPageMargin, pied_gauche1, pied_centre1, pied_droit1)
                End If

            Case 1
                rtf.SetSpecialFooter(GrRtfEnginePredefinedFooterConstants.GrRtfEnginePredefinedFooterHelp, GrRtfEngineFooterLocationConstants.GrRtfEngineFooterFixedToFirstPageMargin, "Page footer", "0", "0")

            Case 2
                rtf.SetSpecialFooter_FileInfo(GrRtfEngineFooterLocationConstants.GrRtfEngineFooterFixedToFirstPageMargin, True)
        End Select


        'on change le type de fonte pour tout le document
        Call RTF_InitTextFont(rtf)

    End Sub

    '----------------------------------------------------------------------------
    Sub RTFEngineError_RTFEngineError(ByVal EventID As Short, ByVal EventDescription As String)
        ' Shows the engine's event number and description on separate lines joined with CR LF.
        MsgBox("RTFEngine ERROR!" & Chr(13) & Chr(10) _
              & "EventID=" & CStr(EventID) & Chr(13) & Chr(10) _
              & "EventDescription=" & EventDescription)

    End Sub

    Sub WordExe_ShowOpen()
        Dim filtre As String 'format des fichiers recherchés ex : "exe|*.exe|
        Dim coderetour As String
        filtre = "Programmes|*.EXE"
        ' The current RTF_Editor is passed in as the starting selection of the open dialog.
        coderetour = Main_ShowOpen(filtre, "EXE", "Emplacement de Word ou de Wordviewer (c) Microsoft", "", "", RTF_Editor, False, False)
        ' The answer is kept only if it is non-empty and does not end with the filter pattern
        ' "*.EXE" itself. An accepted path is then saved under PATH / WORD through WCfgStr.
        If coderetour > "" And Right(coderetour, 5) <> "*.EXE" Then
            RTF_Editor = coderetour
            WCfgStr("PATH", "WORD", RTF_Editor, False)
        End If
    End Sub


    ' ouverture du fichier en cours avec l'editeur défini dans le GrCmFG.ini
    Sub OpenNoteRTF(ByVal FileRTF As String)

        ' Nothing happens for an empty file name.
        If FileRTF = "" Then Exit Sub

        '-- v 7 : erreur de fichier inexistant
        If RTF_Editor > "" Then
            ' A configured editor path whose file no longer exists is cleared, so the user is
            ' asked to choose again below.
            If Not FichierExiste(RTF_Editor, False) Then
                RTF_Editor = ""
            End If
        End If
        ' After the prompt, the routine returns quietly if the user cancels or picks a file that
        ' does not exist.
        If RTF_Editor = "" Then
            MsgBox("aucun éditeur n'est configuré")
            WordExe_ShowOpen()
            If RTF_Editor = "" Then Exit Sub
            If Not FichierExiste(RTF_Editor, False) Then Exit Sub
        End If
        If (FichierExiste(RTF_Editor, True)) Then
            ' The file name is wrapped in double quotes so a path with spaces reaches the editor
            ' as one argument. The editor window opens maximised with focus.
            Shell(RTF_Editor & " """ & FileRTF & """", AppWinStyle.MaximizedFocus)
        End If

    End Sub

    Sub EdGenAffCMN(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
        Dim clt As String

        ' Starts the block with rtfPtitre given -1 and an empty title. It then prints one line
        ' each for the study, the client, the folder and the file name, skipping any that are
        ' empty.
        rtfPtitre(rtf, -1, "", False, False, False, False, False, False)

        If Etude > "" Then
            rtfPRINT(rtf, "#-848# #-850#: " & Etude, True, False, False)
        End If

        ' client takes precedence over Hasp_NomClient, and a name of "." is treated as no name.
        clt = Hasp_NomClient
        If client > "" Then clt = client

        If clt > "" And clt <> "." Then
            rtfPRINT(rtf, "Calculée par    : " & clt, True, False, False)
        End If

        If fic > "" Then

            clt = ExtractFolder(fic)
            If clt > "" Then
                ' Each backslash in the folder path is doubled, because in RTF a single backslash
                ' starts a control word.
                rtfPRINT(rtf, "Nom du dossier :" & vbTab & Replace(clt, "\", "\\", 1, -1, CompareMethod.Binary), True, False, False)
            End If

            rtfPRINT(rtf, "nom du fichier : " & vbTab & ExtractNameFile(fic), True, False, False)
        End If

    End Sub

    Sub RTFtab_Raz()
        ' Clears the column count and the extra-title count and resets titles and text. Columns 1
        ' to 50 then get a unit of " ", a coefficient of 1, an empty format and a width of 2.
        RTFtab_NbCol = 0
        RTFtab_init_Titre()
        RTFtab_init_Text()

        RTFtab_set_Unit(" ", 1, 50)

        RTFtab_set_coef(1, 1, 50)

        RTFtab_set_format("", 1, 50)

        ' LastColumn 999 is passed through mini, so only columns 1 to 50 receive the width.
        RTFtab_set_Width(2, 1, 999)
        RTFtab_Xtitre_Nbr = 0
    End Sub

    Sub RTFtab_inicol_section(ByRef nucol As Short, _
                            Optional ByRef titre As String = "#-468#", _
                            Optional ByRef larg_cm As Single = 3)

        ' The num and nbr variants below call the same RTFtab_inicol but pass "0" as the fifth
        ' argument instead of "", and take the seventh argument from sAlign.
        RTFtab_inicol(nucol, titre, larg_cm, "", "", 1, "G", 5)
    End Sub

    Sub RTFtab_inicol_num(ByRef nucol As Short, _
                            Optional ByRef titre As String = "Num", _
                            Optional ByRef larg_cm As Single = 1.2, _
                            Optional ByRef sAlign As String = "C")

        RTFtab_inicol(nucol, titre, larg_cm, "", "0", 1, sAlign, 5)
    End Sub

    Sub RTFtab_inicol_nbr(ByRef nucol As Short, _
                        Optional ByRef titre As String = "Nbr", _
                        Optional ByRef larg_cm As Single = 1.2, _
                        Optional ByRef sAlign As String = "D")

        RTFtab_inicol(nucol, titre, larg_cm, "", "0", 1, sAlign, 5)
    End Sub

    Sub RTFtab_inicol_tx(ByRef nucol As Short, _
                       Optional ByRef titre As String = "taux", _
                       Optional ByRef RTFwidth As Single = 1.3, _
                       Optional ByRef TXTwidth As Short = 5)

        ' Each wrapper from here on passes RTFtab_colCV a matching pair of module values, RTF_cvXX
        ' and RTFdef_cvXX, plus an RTF width and a text width. Only tx and DIS let the caller
        ' choose the text width; the others always pass 5.
        RTFtab_colCV(nucol, titre, RTF_cvTX, RTFdef_cvTX, RTFwidth, TXTwidth)

    End Sub

    Sub RTFtab_inicol_DIS(ByRef nucol As Short, ByRef titre As String, _
                           Optional ByRef RTFwidth As Single = 0, Optional ByVal TXTwidth As Short = 8)
        RTFtab_colCV(nucol, titre, RTF_cvDIS, RTFdef_cvDIS, RTFwidth, TXTwidth)
    End Sub

    Sub RTFtab_inicol_DEN(ByRef nucol As Short, ByRef titre As String, _
                            Optional ByRef larg_cm As Single = 0)

        RTFtab_colCV(nucol, titre, RTF_cvDEN, RTFdef_cvDEN, larg_cm, 5)
    End Sub

    Sub RTFtab_inicol_DBI(ByRef nucol As Short, ByRef titre As String, _
                            Optional ByRef larg_cm As Single = 0)

        RTFtab_colCV(nucol, titre, RTF_cvDBI, RTFdef_cvDBI, larg_cm, 5)
    End Sub

    Sub RTFtab_inicol_SEC(ByRef nucol As Short, ByRef titre As String, _
                            Optional ByRef larg_cm As Single = 0)

        RTFtab_colCV(nucol, titre, RTF_cvSEC, RTFdef_cvSEC, larg_cm, 5)
    End Sub

    Sub RTFtab_inicol_VOL(ByRef nucol As Short, ByRef titre As String, _
                           Optional ByRef larg_cm As Single = 0)

        RTFtab_colCV(nucol, titre, RTF_cvVOL, RTFdef_cvVOL, larg_cm, 5)
    End Sub

    Sub RTFtab_inicol_PNT(ByRef nucol As Short, _
                          Optional ByRef titre As String = "#-423#", _
                            Optional ByRef larg_cm As Single = 0)

        RTFtab_colCV(nucol, titre, RTF_cvPNT, RTFdef_cvPNT, larg_cm, 5)
    End Sub

    Sub RTFtab_inicol_ROT(ByRef nucol As Short, ByRef titre As String, _
                            Optional ByRef larg_cm As Single = 0)

        RTFtab_colCV(nucol, titre, RTF_cvROT, RTFdef_cvROT, larg_cm, 5)
    End Sub

End Module
