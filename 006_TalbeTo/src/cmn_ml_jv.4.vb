' Collects input, help, file-dialog, grid-snapping and structure-export helpers that share
' module-wide globals. saisieDon takes the next input line from the running macro level, or opens
' the input form when no macro runs. It substitutes the %…% unit tokens and hands the line to
' TRAITLIGNE, which leaves its verdict in xi, lignex and xai for callers such as SaiTitre.
' PositionGrille builds a grid label from two PositionGrilleFile calls, one per axis.
' ESI_GcfgExport seeds the export settings from configuration, ESI_WriteBlock and ESI_LoadBlock
' persist them as four numbered lines, and ESI_Export_nunoe_end and ESI_Export_End write the tail
' of an export file and a marker file.
Option Strict Off
Option Explicit On

Partial Module cmn_ml_jv



    '------------------------------------------------------------------------------------------------------------------
    '===== menu Infos/Etude    =========================================================================================
    '------------------------------------------------------------------------------------------------------------------


    Public Sub Appel_Saisie_Hlp_Rubriq()
        ' With no help file configured, the CHM topic name is built from the interface language,
        ' "_MEL_", rac3 and "_DEV".
        If Saisie_Hlp_Fichier = "" Then
            CHM("", Langue_Interface.Value & "_MEL_" & rac3 & "_DEV")
        Else
            ' The last four characters are uppercased, so the extension is matched in any case;
            ' only a .CHM ending opens a file, and a .HLP or any other ending has no effect here.
            Select Case UCase(Microsoft.VisualBasic.Right(Saisie_Hlp_Fichier, 4))
                Case ".HLP"
                Case ".CHM"
                    CHM("", Saisie_Hlp_Fichier)
            End Select
        End If
    End Sub


    Public Sub OuvreDocument(ByRef f As String)
        ' Both globals are set before ShowDialog, which is modal, so they hold the requested
        ' document while the dialog is open.
        table_open = True
        GDoc_FullName = f
        G_DOC.ShowDialog()
    End Sub


    '------------------------------------------------------------------------------------------------------------------
    '===== Saisies "Normes, Efforts, Géométrie, Sol, Options"                                                       ====
    '------------------------------------------------------------------------------------------------------------------

    Public Sub saisieDon(Optional ByRef NoRemplaceComma As Boolean = False)
        Dim ok As Short
        If macrorun() Then
            ' Macro levels whose file is already at end are closed one by one; when none remain,
            ' xi = -1 tells the caller there is no input.
            Do While EOF(NuFicMac(NbNivmac)) 'préparation -interdit passer au niveau inférieur si se trouve ouvert mais EOF!!!
                Call FermExecNiv()
                If NbNivmac = 0 Then
                    xi = -1 : Exit Sub
                End If
            Loop
            ' Reads one line from the innermost open macro level.
            ligne = LineInput(NuFicMac(NbNivmac))            'lecture+traitement ligne suivante
            ' Tokens are replaced before comma handling and parsing, so unit labels reach the
            ' parser as plain text.
            remplace_var_environ(ligne) '#EC: cmn ok!!! raccord a toutes les lectures de dcl dans un .rub
            ' An empty line gives xi = -1 and is not parsed.
            If ligne = "" Then xi = -1 : Exit Sub '(cas possible par saisie touche entrée sur dernière barre en jvcmd)
            ' Callers pass NoRemplaceComma = True to keep commas as written; by default
            ' RemplaceComma runs on the line.
            If Not NoRemplaceComma Then Call RemplaceComma(ligne)
            TRAITLIGNE(ligne, ok)
        Else
            OuvreFormPrg("saisie")
        End If
    End Sub

    '#EC: cmn ok!
    Public Sub remplace_var_environ(ByRef ligne As String)
        'si on lance une saisie, interrogation type unite saisie, pas les unlslatités générales
        remplace(ligne, "%LNG%", Langue_Interface.Value, 999)
        ' None of these tokens contains another, so the order of replacement does not change the
        ' result.
        remplace(ligne, "%ULNG%", Lng_Unit(0), 999)
        remplace(ligne, "%UEFF%", Eff_Unit(""), 999)
        remplace(ligne, "%UANG%", ang_unit(), 999)
        ' Replace with count -1 and a binary comparison replaces every occurrence and is
        ' case-sensitive, so "%uvit%" is left as it is.
        ligne = Replace(ligne, "%UVIT%", Unit_VIT(), 1, -1, CompareMethod.Binary)
        ligne = Replace(ligne, "%U_LNG%", Unit_DIS(), 1, -1, CompareMethod.Binary)
        ligne = Replace(ligne, "%U_DIM%", Unit_DIM(), 1, -1, CompareMethod.Binary) '#EC: 181007  (dim dalle souple cm)
        ligne = Replace(ligne, "%U_EFP%", Unit_EFP(), 1, -1, CompareMethod.Binary)
        ligne = Replace(ligne, "%U_EFL%", Unit_EFL(), 1, -1, CompareMethod.Binary)
        ligne = Replace(ligne, "%U_EFS%", Unit_EFS(), 1, -1, CompareMethod.Binary)
        ligne = Replace(ligne, "%U_MOM%", Unit_MOM(), 1, -1, CompareMethod.Binary)
    End Sub

    '-------------------------------------------------------------------------------------------------------------------

    Public Sub TRAITLIGNE(ByRef ligne As String, Optional ByRef ok As Short = 0)

        ' Each line goes to his unless the current cmd is EXEC or CALL.
        If cmd <> "EXEC" And cmd <> "CALL" Then his(Trim(ligne), False, False)  'en cas de saisie continue type tableau

        ' ok = 0 means rejected; each path that accepts the line sets it to -1.
        ok = 0

        ' xaX > 0 means numeric values are expected: xaX is how many values may be placed in
        ' xai().
        If xaX > 0 Then         'cas ou saisie avec expression
            ' A line whose first character sorts after "~" is treated as empty.
            If Microsoft.VisualBasic.Left(ligne, 1) > "~" Then ligne = ""
            lignex = Trim(UCase(EnlevRem(ligne)))
            ' The Select below reads xi as the number of tokens DecompLineInput found in lignex.
            DecompLineInput(lignex, " ")
            'xaX est le nombre de valeurs à calculer et mettre dans xai() (égal ou inférieur à DimXai)
            Select Case xi
                ' A line with no values is accepted and nothing is computed.
                Case 0
                    ok = -1
                ' Too many values is rejected: with xaX = 2, the line "1 2 3" gives xi = 3,
                ' message -39, and ok stays 0.
                Case Is > xaX
                    affmsg(-39, xi, xaX, "", "")
                Case Else
                    ' When xty = 1, the first computed value must lie in [xamin, XAmaX], bounds
                    ' included; with 1 and 10, a value of 12 raises message -40 and ok stays 0.
                    CalculExpression()
                    If xty = 1 Then
                        If xai(1) < xamin Or XAmaX < xai(1) Then : affmsg(-40, xai(1), xamin, XAmaX, "")
                        Else : ok = -1
                        End If
                    Else : ok = -1
                    End If
            End Select
        Else             'cas ou saisie sans expression d'aucun type
            ' Plain-text branch: lignex is the line without its remark, trimmed, and the line is
            ' always accepted.
            lignex = RTrim(LTrim(EnlevRem(ligne)))
            ' xi is 1 for any non-empty text and -1 for empty text.
            If lignex > "" Then xi = 1 Else xi = -1
            ok = -1
        End If
    End Sub
    '-------------------------------------------------------------------------------------------------------------------

    Public Sub SaiTitre()
        ' xaX = 0 sends the line through the plain-text branch of TRAITLIGNE, and defaut takes the
        ' current title.
        nucmd = 51
        inisaisie()
        defaut = Etude
        xaX = 0
        saisieDon()
        ' xi > 0 only for a non-empty line, so an empty answer leaves Etude unchanged.
        If xi > 0 Then Etude = lignex : Call DonModif(-1) 'interprétation de la saisie
    End Sub

    'host: util cmn... mais appelé par l'option ml3tep qui sera exclue... on la laisse mais on attend migration dans ml!
    Public Sub OPTGRA_SaveTab(ByRef nufic As Short, ByRef key As String, ByRef aff As Boolean, ByVal TableNom As String)
        Dim PathTableNom As String = ""
        Dim NameTableNom As String = ""
        ' A table held in the dSTANDARD folder (compared case-insensitively) is stored by name and
        ' extension only.
        If UCase(ExtractPath(TableNom)) = UCase(dSTANDARD) Then TableNom = ExtractNameExtFile(TableNom)
        Cv_FileName_NoBlanc(TableNom, NameTableNom, PathTableNom)
        ' Writes key, the negated flag, path and name, separated by spaces; a True flag is -1 in
        ' VB, so it is written as 1.
        PrintLine(nufic, key & " " & -aff & " " & PathTableNom & " " & NameTableNom) '.dtp, SubKey .tab

    End Sub
    'host: util cmn... mais appelé par l'option ml3tep qui sera exclue... on la laisse mais on attend migration dans ml!
    Public Sub OPTGRA_LoadTab(ByRef aff As Boolean, ByRef TableNom As String, Optional ByRef nu_xai_aff As Short = 1)
        ' Reads the flag from xai(n) and the path root and table name from xac(n+1) and xac(n+2),
        ' where n is nu_xai_aff.
        aff = xai(nu_xai_aff)
        Dim PathRac = xac(nu_xai_aff + 1)
        TableNom = xac(nu_xai_aff + 2)
        ' With no table name the flag is kept as read and nothing is resolved.
        If TableNom = "" Then Exit Sub
        ' Any occurrence of the path root inside the name is replaced by a space.
        If InStr(TableNom, PathRac) > 0 Then remplace(TableNom, PathRac, " ", -1)
        ' A bare name (no ":" and no "\") that is not found as given is looked up through
        ' FichierDossiers; if that returns "", the table is switched off.
        If InStr(TableNom, ":") = 0 And InStr(TableNom, "\") = 0 Then
            If Not My.Computer.FileSystem.FileExists(TableNom) Then
                TableNom = FichierDossiers(TableNom, True, True, True)
                If TableNom = "" Then aff = False
            End If
        End If
    End Sub

    

    '------------------------------------------------------------------------------------------------------------------
    '===== Actions directes arbre "Opération"                                       ==================================
    '------------------------------------------------------------------------------------------------------------------

    '------------------------------------------------------------------------------------------------------------------
    '===== Saisies des filtres                                                     ==================================
    '------------------------------------------------------------------------------------------------------------------

    '------------------------------------------------------------------------------------------------------------------
    '===== Accrochage  de points de grilles                                        ==================================
    '------------------------------------------------------------------------------------------------------------------

    Public Sub OuvrirFiltre_Modifier(ByRef f As String)
        ' The object type is the last three characters of the file name, uppercased.
        table_obj = UCase(Microsoft.VisualBasic.Right(f, 3))
        Table_Objet = LibelléObjet(table_obj)
        FTR_NomFic = f
        ' The filter is loaded before the editor opens, so editing starts from the file's
        ' contents.
        Filtre_Charger(FTR_NomFic)
        Filtre_Modifier()
    End Sub

    Public Function PositionGrille(ByRef k As String, x As Single, y As Single, Optional ByVal PrecisionType As Short = 0, Optional ByVal OtherPrecision As Single = 0.1) As String
        'PrecisionType
        '0 : Fine Precision (0.0001 (m)...
        '1 : Coarse Precision
        '2 : Other Precision (-> OtherPrecision as single)
        Dim res = ""
        ' ck is set when StrLeft(k, "FILES", False) is false; with ck set, only a line matched
        ' within the precision produces a label.
        Dim ck = Not StrLeft(k, "FILES", False)
        Dim txt_X, txt_Y, c1_X, c1_Y, i_XY As String
        Dim NecFileX, NecFileY As Boolean
        txt_X = PositionGrilleFile("X", x, N_File_X, X_File, Rep_File_X, NecFileX, PrecisionType, OtherPrecision)
        txt_Y = PositionGrilleFile("Y", y, N_File_Y, Y_File, Rep_File_Y, NecFileY, PrecisionType, OtherPrecision)
        c1_X = ""
        c1_Y = ""
        ' The last two characters of k pick the result; any suffix other than "_X", "_Y" or "XY"
        ' returns "".
        Select Case Microsoft.VisualBasic.Right(k, 2)
            Case "_X"
                If ck And Not NecFileX Then txt_X = ""
                res = txt_X
            Case "_Y"
                If ck And Not NecFileY Then txt_Y = ""
                res = txt_Y
            Case "XY"
                ' For XY with ck set, both axes must match a line exactly, or the result stays "".
                If ck And (Not NecFileX Or Not NecFileY) Then Exit Select
                ' Each label's last character is classed as a letter (A) or a digit (N).
                Select Case UCase(Microsoft.VisualBasic.Right(txt_X, 1))
                    Case "A" To "Z" : c1_X = "A"
                    Case "0" To "9" : c1_X = "N"
                End Select
                Select Case UCase(Microsoft.VisualBasic.Right(txt_Y, 1))
                    Case "A" To "Z" : c1_Y = "A"
                    Case "0" To "9" : c1_Y = "N"
                End Select
                ' The "/" is dropped when one label ends in a letter and the other in a digit: "B"
                ' and "3" give "B3", while "2" and "3" give "2/3".
                i_XY = "/"
                If c1_X = "A" And c1_Y = "N" Then i_XY = ""
                If c1_X = "N" And c1_Y = "A" Then i_XY = ""
                res = txt_X & i_XY & txt_Y
                ' Two empty labels would give "/", which becomes "".
                If res = "/" Then res = ""
        End Select
        PositionGrille = res
    End Function


    Public Function PositionGrilleFile(ByRef sens As String, ByRef xy As Single, ByRef N_File As Short, ByRef XY_file() As Single, ByRef rep() As String, ByRef exact_file As Boolean, Optional ByVal PrecisionType As Short = 0, Optional ByVal OtherPrecision As Single = 0.1) As String
        '#EC20220310: file entouring 
        '#DEV20230825: Positionner 1 alerte négative 1 alerte positive (ne s'arrete plus à la précision 1mm ou 1/16)
        'PrecisionType
        '0 : Fine Precision (0.0001 (m)...
        '1 : Coarse Precision
        '2 : Other Precision (-> OtherPrecision as single)
        Dim i_e, i1_pos, i2_pos As Short
        Dim res1 As Single
        Dim res2 As String
        Dim Precision As Double
        ' The tolerance is 0.001 for type 1, OtherPrecision for type 2, and 0.0001 for 0 or any
        ' other value.
        Select Case PrecisionType
            Case 1 : Precision = 0.001
            Case 2 : Precision = OtherPrecision
            Case Else : Precision = 0.0001
        End Select
        res2 = ""
        PositionGrilleFile = ""
        exact_file = False
        ' The first line within ±Precision wins: its label is returned and exact_file is set to
        ' True.
        For i_e = 1 To N_File
            res1 = XY_file(i_e)
            If res1 >= xy - Precision AndAlso res1 <= xy + Precision Then
                PositionGrilleFile = IIf(sens = "X", Lib_Rep_FileX(i_e), Lib_Rep_FileY(i_e)) '#EC: was col & lig... interface simplification
                exact_file = True
                Exit Function
            Else
                ' Otherwise the nearest line below (i1_pos) and the nearest line above (i2_pos)
                ' are kept; index 0 means none, and on a tie in distance the earlier line stays.
                If res1 < xy Then
                    If i1_pos = 0 Then i1_pos = i_e Else If Math.Abs(XY_file(i_e) - xy) < Math.Abs(XY_file(i1_pos) - xy) Then i1_pos = i_e
                ElseIf res1 > xy Then
                    If i2_pos = 0 Then i2_pos = i_e Else If Math.Abs(XY_file(i_e) - xy) < Math.Abs(XY_file(i2_pos) - xy) Then i2_pos = i_e
                End If
            End If
        Next i_e
        If i1_pos > 0 Then res2 = IIf(sens = "X", Lib_Rep_FileX(i1_pos), Lib_Rep_FileY(i1_pos)) '#EC: was col & lig... interface simplification
        If i2_pos > 0 Then PositionGrilleFile = IIf(sens = "X", Lib_Rep_FileX(i2_pos), Lib_Rep_FileY(i2_pos))
        PositionGrilleFile = res2 & "-" & PositionGrilleFile
    End Function

    'fin:  Accrochage  de points de grilles

    Public Function Main_ShowOpen_FTR() As String
        Dim res As String = ""
        Dim F, F2 As String
        ' The filter matches extensions starting with rac & "_FTR", and the dialog opens in
        ' dSTANDARD.
        F = "#-698#|*." & rac & "_FTR*"
        F2 = rac & "_FTR*"
        res = Main_ShowOpen(F, F2, "", "", dSTANDARD, "", False, False)
        Return res
    End Function

    Public Function Main_ShowOpen_DOC() As String
        Dim res As String = ""
        Dim F, F2 As String
        ' The filter matches the rac & "D" extension, with no initial folder.
        F = "Documents|*." & rac & "D"
        F2 = rac & "D"
        res = Main_ShowOpen(F, F2, "", "", "", "", False, False)
        Return res
    End Function

    'v 08/06/2008
    Public Sub FindNearlyMember_InterSecGrd2D(ByRef x As Single, ByRef y As Single, ByRef NuFileX As Short, ByRef nuFileY As Short, Optional ByRef Dis_accrochTRM As Single = 0.1)
        Dim i, j2, j_x2, j_x3 As Short

        ' Zero in either result means no grid line was snapped.
        NuFileX = 0
        nuFileY = 0

        For i = 1 To N_File_X
            ' The first X line closer than Dis_accrochTRM (strict) to x is taken; if y then lies
            ' between Trame_ymin and the lowest Y line, that lowest Y line is also chosen.
            If Math.Abs(x - X_File(i)) < Dis_accrochTRM Then
                If N_File_Y > 0 Then
                    j_x2 = 1
                    j_x3 = 1
                    For j2 = 2 To N_File_Y
                        If Y_File(j2) > Y_File(j_x3) Then j_x3 = j2
                        If Y_File(j2) < Y_File(j_x2) Then j_x2 = j2
                    Next j2
                    If Trame_ymin <= y And y < Y_File(j_x2) Then nuFileY = j_x2
                End If
                NuFileX = i
                Exit For
            End If
        Next i
        For i = 1 To N_File_Y
            If Math.Abs(y - Y_File(i)) < Dis_accrochTRM Then
                If N_File_X > 0 Then
                    j_x2 = 1
                    j_x3 = 1
                    For j2 = 2 To N_File_X
                        If X_File(j2) > X_File(j_x3) Then j_x3 = j2
                        If X_File(j2) < X_File(j_x2) Then j_x2 = j2
                    Next j2
                    If Trame_xmin <= x And x < X_File(j_x2) Then NuFileX = j_x2
                End If
                nuFileY = i
                Exit For
            End If
        Next i

    End Sub

    '#EC: 190320 target fenetre aide et accès certaines propriétés dans filtre
    Public Function Main_ShowOpen_Prop(ByRef nomobj As String, ByRef TitreObj As String) As String
        Dim ext As String
        Dim ti = ""
        ' A title suffix is added only when TitreObj is non-empty, and its text comes from MsgNum.
        If TitreObj > "" Then ti = " - " & MsgNum(TitreObj, False)
        ext = rac & "_PRO" & nomobj
        Dim dl As String
        ' While a macro runs, the file name is read through MacroSaisieNomFic instead of a dialog;
        ' the name is passed to his in both cases.
        If macrorun() Then
            dl = ""
            Main_ShowOpen_Prop = MacroSaisieNomFic(dl)
        Else
            Main_ShowOpen_Prop = Main_ShowOpen("propriétés" & ti & "|*." & ext, ext, "Charger les propriétés", "", dSTANDARD, "", False, False)
        End If
        his(Main_ShowOpen_Prop, False, False)
    End Function

    Public Function Main_ShowSave_Prop(ByRef nomobj As String, ByRef TitreObj As String) As String
        Dim ext As String
        Dim ti = ""
        If TitreObj > "" Then ti = " - " & MsgNum(TitreObj, False)
        ' Uses the same rac & "_PRO" & nomobj extension as Main_ShowOpen_Prop, so saved properties
        ' can be opened again.
        ext = rac & "_PRO" & nomobj
        Dim s = ""
        Main_ShowSave_Prop = Main_ShowSave(s, "propriétés " & ti & "|*." & ext, ext, "Sauver des propriétés", dSTANDARD)
    End Function

    Public Function Main_ShowOpen_FicDon() As String
        ' Data files use the rac & "F" extension, labelled with Prog.
        Return Main_ShowOpen(Prog & "|*." & rac & "F", rac & "F", "", "", "", "", False, False)
    End Function

    Public Function Main_ShowSave_FicDon() As String
        Dim res As String
        ' ficref takes the place of the empty name that Main_ShowSave_Prop passes.
        res = Main_ShowSave(ficref, Prog & "|*." & rac & "F", rac & "F", "", "")
        Return res
    End Function

    Public Sub ESI_GcfgExport()
        ' The default "-1 -1 0.2" yields -1, -1 and 0.2 for the three fields read from xai and
        ' xad.
        DecompLineInput(GcfgStr("MEL_SML", "OPT_EXPORT_SML", "-1 -1 0.2", False), " ")
        IcoExportRes_ArcheSML = xai(1)
        Opt_AvExport = xai(2) 'export avec modif nom ---> on importe l'objet avec son nom initial (mis à jour)
        SOL_SigmaAdmELU = xad(3) '#EC: cmn (sml)
        ' The default " 0.3 0.2" gives hFUT = 0.3 and DimFutPot = 0.2, so by default
        ' ESI_Export_nunoe_end adds DimFutPot to the post size.
        DecompLineInput(GcfgStr("MEL_SML", "OPT_EXPORT_SML_FUT", " 0.3 0.2", False), " ")
        hFUT = xad(1)
        DimFutPot = xad(2)
        'pour entrer epaisseur et dim potelet dans ssw via le nuoe
        GcfgLstBln("MEL_SML", "OPT_EXPORT_PTQ_SML", "0 0 -1 -1", PTQSML_EffDallage, PTQSML_NoPoteletPignon, BATSML_DelPrevF3, BATSML_DelPrevESI, False, False, False)

        ' Default sizes are 1.8, 1.8 and 0.5.
        GcfgLstSng("MEL_SML", "DIM_SML", "1.8 1.8 0.5", SML_Length, SML_Width, SML_Height, 0, 0, 0, 0)
        GcfgLstBln("MEL_SML", "WARNINGS_1", "-1 -1 -1", SML_Warning_RDM, SML_Warning_ELU, SML_Warning_WindsNames_NoMatch, False, False, False, False)
        SML_etage = GcfgInt("MEL_SML", "EXPORT_SML.ETAGE", 1)
        SML_variante = GcfgStr("MEL_SML", "EXPORT_SML.VARIANTE", rac3, False)
        ' A stored empty variant also falls back to rac3.
        If SML_variante = "" Then SML_variante = rac3
        SML_StyleFR = GcfgStr("MEL_SML", "EXPORT_SML.STYLE_FR", "", False)
        SML_StyleEC = GcfgStr("MEL_SML", "EXPORT_SML.STYLE_EC", "", False)

    End Sub

    Public Sub ESI_WriteBlock(ByVal nu As Short)
        ' Four numbered lines follow; their field order must match the cases of ESI_LoadBlock.
        DecBlocUTI(nu, "OPT_ESI", 4, 5, 1, 0)
        WriteLine(nu, 1, SML_etage, SML_Length, SML_Width, SML_Height, 0, 0)
        WriteLine(nu, 2, SML_variante, DimFutPot, hFUT, 0, 0, 0)
        ' The two PTQSML values are written negated, as the flag is in OPTGRA_SaveTab.
        WriteLine(nu, 3, SML_StyleFR, SOL_SigmaAdmELU, -PTQSML_EffDallage, -PTQSML_NoPoteletPignon, 0, 0)
        WriteLine(nu, 4, SML_StyleEC, SML_Warning_RDM, SML_Warning_ELU, SML_Warning_WindsNames_NoMatch, 0, 0)
    End Sub

    ''' <summary>
    ''' Each line is assigned by its leading number, so lines may come in any order and an unknown
    ''' number is skipped.
    ''' </summary>
    Public Sub ESI_LoadBlock(ByVal nblin As Short)
        Dim i As Short
        For i = 1 To nblin
            UTILectLig()
            Select Case nulin
                Case 1
                    SML_etage = xac(1)
                    SML_Length = xad(1) 'MELSML per
                    SML_Width = xad(2) 'MELSML Long
                    SML_Height = xad(3) 'MELSML Haut
                Case 2
                    SML_variante = xac(1)
                    DimFutPot = xad(1)
                    hFUT = xad(2)

                Case 3
                    SML_StyleFR = xac(1)
                    SOL_SigmaAdmELU = xad(1)
                    PTQSML_EffDallage = xai(2)
                    PTQSML_NoPoteletPignon = xai(3)
                Case 4
                    SML_StyleEC = xac(1)
                    SML_Warning_RDM = xai(1)
                    SML_Warning_ELU = xai(2)
                    SML_Warning_WindsNames_NoMatch = xai(3)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Reads and discards nblin lines, passing over a block that is not loaded.
    ''' </summary>
    Public Sub PasserBlocUTI_sub(ByRef nblin As Short)
        Dim i As Short
        For i = 1 To nblin
            UTILectLig()
        Next
    End Sub

    Public Sub ESI_Export_nunoe_end(ByRef nufic As Short, ByRef dimpot As Single)
        Dim nupot As Short
        Dim dimension As Single
        Dim texte As String
        PrintLine(nufic, "#FAMILIES")
        PrintLine(nufic, "0")
        PrintLine(nufic, "#SPECIF_SEMELLE_ISOLEE")
        PrintLine(nufic, "0.0") 'hauteur sol
        ' The admissible stress is multiplied by 1e6 and rounded, so 0.2 is written as 200000.
        PrintLine(nufic, System.Math.Round(SOL_SigmaAdmELU * 1000000.0)) 'contrainte admissible (Pa)
        nupot = 1
        ' A positive DimFutPot is added (0.3 + 0.2 = 0.5); zero gives size 0 and two families; a
        ' negative value scales the size (0.2 with -2 gives 0.4).
        Select Case DimFutPot
            Case Is > 0 : dimension = dimpot + DimFutPot 'applique epaisseur panneau par ex
            Case 0 : dimension = 0 : nupot = 2 'application des ecart maxi
            Case Is < 0 : dimension = -dimpot * DimFutPot 'dimPot donnée en multiple du panneau
        End Select
        PrintLine(nufic, nupot) 'nombre de famille de potelets

        ' Single values are concatenated with the current culture's decimal separator, so the text
        ' goes through ChgComma before " 0 0 0" is appended.
        texte = ChgComma("POTEAU C " & dimension & " " & dimension & " " & hFUT, "", "", "", "", "", "") + " 0 0 0"
        PrintLine(nufic, texte)

        PrintLine(nufic, "#PROVENANCE")
        PrintLine(nufic, 2)
        PrintLine(nufic, "*END_SEMELLE_ISOLEE")

    End Sub

    Public Sub ESI_Export_End(ByVal f As String, ByRef nufic As Short, ByVal ExporterName As String)
        SetCurrentCursor(Cursors.Default)
        Dim RaccourciNom As String
        ' The export file is closed first, so the same file number can be reused for the marker
        ' file.
        FileClose(nufic)
        'création d'un fichier vide avec le nom ENCOURS.&EN pour le raccourci
        FileOpen(nufic, ExtractPath(f) & "ENCOURS.&EN", OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        ' Spaces in the file name become Chr(4), keeping the name as a single space-separated
        ' field.
        RaccourciNom = Replace(ExtractNameFile(f), " ", Chr(4), 1, -1, CompareMethod.Binary)
        ' An empty variant is written as "A".
        PrintLine(nufic, ExporterName & " " & RaccourciNom & " " & IIf(SML_variante <> "", SML_variante, "A"))
        FileClose(nufic)
        MainMESSAGE(f & " exporté", False)
    End Sub

End Module
