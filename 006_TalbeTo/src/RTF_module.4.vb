' Converts report quantities between internal values and displayed text, and builds report table
' columns. Each quantity has a current conversion record (coefficient, format, label) and a
' default record; the default is used whenever the current coefficient is zero. Formatting
' multiplies by the coefficient and parsing divides by it, so the two are inverse for the same
' record. Column definitions go into shared RTFtab_ arrays indexed by column number, and
' RTFtab_NbCol tracks the highest column set. Columns must be defined before RTFtab_SomWidth,
' RTFtab_WriteUnit or the min/max/sum/mean row writers read those arrays.
Option Strict Off
Option Explicit On

Imports RTFENGINECOMLib
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module RTF_module

    '===============================================================================
    '  Purpose:
    '           Met en forme un nombre avec l'unité du rapport
    '
    '===============================================================================
    Public Function Format_PRX(ByVal v As Single, Optional ByRef NoUnit As Boolean = False) As String
        ' The public formatters leave ZeroMode at its default (formated), so a zero value is
        ' formatted and labelled like any other value.
        Return Format_Unit(v, RTF_cvPRX, RTFdef_cvPRX, NoUnit)
    End Function

    Public Function Format_PRU(ByVal v As Single, Optional ByRef NoUnit As Boolean = False) As String
        Return Format_Unit(v, RTF_cvPRU, RTFdef_cvPRU, NoUnit)
    End Function

    Public Function Format_VIT(ByVal v As Single, Optional ByRef NoUnit As Boolean = False) As String
        Return Format_Unit(v, RTF_cvVIT, RTFdef_cvVIT, NoUnit)
    End Function

    Public Function Format_VLV(ByVal v As Single, Optional ByRef NoUnit As Boolean = False) As String
        Return Format_Unit(v, RTF_cvVLV, RTFdef_cvVLV, NoUnit)
    End Function

    Public Function Format_TX(ByVal v As Single, Optional ByRef NoUnit As Boolean = False) As String
        Return Format_Unit(v, RTF_cvTX, RTFdef_cvTX, NoUnit)
    End Function

    ''' <summary>
    ''' Picks a conversion record, scales the value, formats it and appends the unit label unless
    ''' NoUnit is set. NoUnit is only read here. Example: v = 2.5 with a record of coef 1000, Forma
    ''' "0" and Label "mm" gives the text "2500" followed by the label.
    ''' </summary>
    Private Function Format_Unit(ByVal v As Single, ByRef rtf_cv As t_tabunit, ByRef rtfdef_cv As t_tabunit, Optional ByRef NoUnit As Boolean = False, Optional ByVal ZeroMode As e_ZeroMode = e_ZeroMode.formated) As String
        ' Zero is the only value with special handling. ChrZero returns "0" and StrNull returns an
        ' empty string, both with no unit. Formated falls through to normal formatting.
        If v = 0 Then
            Select Case ZeroMode
                Case e_ZeroMode.ChrZero
                    Return "0"
                Case e_ZeroMode.StrNull
                    Return ""
            End Select
        End If

        Dim tabunit As t_tabunit
        Dim v_cvt As Single
        Dim s As String

        ' The whole record is chosen, including format and label, not just the coefficient. The
        ' current record wins only when its coefficient is non-zero.
        If rtf_cv.coef = 0 Then
            tabunit = rtfdef_cv
        Else
            tabunit = rtf_cv
        End If
        ' A zero coefficient in the chosen record is treated as 1, so the value is shown unscaled
        ' rather than as zero.
        If tabunit.coef = 0 Then tabunit.coef = 1
        v_cvt = v * tabunit.coef
        s = COMMUN.ChgComma(VB6.Format(v_cvt, tabunit.Forma), "", "", "", "", "", "")
        ' COMMUN.StrRight is tested against "." and, when it matches, one character is dropped
        ' from the right. VB6.Format leaves a trailing dot for whole numbers with formats such as
        ' "0.##".
        If COMMUN.StrRight(s, ".", False) Then s = COMMUN.StrDelRight(s, 1)
        If Not NoUnit Then
            ' Only the part of the label before any "_{" is shown; see RTF_DispUnit.
            s = s & RTF_DispUnit(tabunit.Label)
        End If
        Format_Unit = s

    End Function

    '===============================================================================
    '  Purpose: Décode un nombre exprimé avec l'unité du rapport
    '
    '===============================================================================
    Public Function Get_VIT(ByVal v As String) As Single
        Return Get_Unit(v, RTF_cvVIT, RTFdef_cvVIT)
    End Function

    Public Function Get_VIT(ByVal v As System.Windows.Forms.TextBox) As Single
        Return Get_Unit(v.Text, RTF_cvVIT, RTFdef_cvVIT)
    End Function

    Public Function Get_VLV(ByVal v As String) As Single
        Return Get_Unit(v, RTF_cvVLV, RTFdef_cvVLV)
    End Function

    Public Function Get_DIS(ByVal v As System.Windows.Forms.TextBox) As Single
        Return Get_Unit(v.Text, RTF_cvDIS, RTFdef_cvDIS)
    End Function

    Public Function Get_EFS(ByVal v As System.Windows.Forms.TextBox) As Single
        Return Get_Unit(v.Text, RTF_cvEFS, RTFdef_cvEFS)
    End Function

    Public Function Get_EFS(ByVal v As String) As Single
        Return Get_Unit(v, RTF_cvEFS, RTFdef_cvEFS)
    End Function

    Public Function Get_PRS(ByVal v As String) As Single
        Return Get_Unit(v, RTF_cvPRS, RTFdef_cvPRS)
    End Function

    Public Function Get_TX(ByVal v As String) As Single
        Return Get_Unit(v, RTF_cvTX, RTFdef_cvTX)
    End Function

    Public Function Get_PRSba(ByVal v As String) As Single
        Return Get_Unit(v, RTF_cvPRSba, RTFdef_cvPRSba)
    End Function

    Public Function Get_EFL(ByVal v As String) As Single
        Return Get_Unit(v, RTF_cvEFL, RTFdef_cvEFL)
    End Function

    Public Function Get_EFP(ByVal v As String) As Single
        Return Get_Unit(v, RTF_cvEFP, RTFdef_cvEFP)
    End Function

    Public Function Get_DEP(ByVal v As String) As Single
        Return Get_Unit(v, RTF_cvDEP, RTFdef_cvDEP)
    End Function

    Public Function Get_MOM(ByVal v As String) As Single
        Return Get_Unit(v, RTF_cvMOM, RTFdef_cvMOM)
    End Function

    Public Function Get_DIM(ByVal txt As System.Windows.Forms.TextBox, Optional ByRef rapport As Boolean = False, Optional ByRef vide_defaut As Boolean = False) As Single
        ' Forwards the text box contents to the string overload, passing rapport and vide_defaut
        ' through unchanged.
        Return Get_DIM(txt.Text, rapport, vide_defaut)
    End Function

    Public Function Get_DIMba(ByVal txt As System.Windows.Forms.TextBox, Optional ByRef rapport As Boolean = False, Optional ByRef vide_defaut As Boolean = False) As Single
        Return Get_DIMba(txt.Text, rapport, vide_defaut)
    End Function

    Public Function Get_DIM(ByVal v As String, Optional ByRef rapport As Boolean = False, Optional ByRef vide_defaut As Boolean = False) As Single
        Dim vlu As Single

        ' Blank input returns RTFdef_VALdef only when vide_defaut is set. Otherwise blank text
        ' goes on to be parsed. `And` does not short-circuit, but Trim on the text has no side
        ' effect.
        If vide_defaut And Trim(v) = "" Then Return RTFdef_VALdef
        ' The text is parsed once with caltxt's default options only to test its sign. Get_Unit
        ' parses it again with explicit options.
        vlu = cmn_ml_jv.caltxt(v)
        ' With rapport set, a negative result is returned as parsed, without dividing by the unit
        ' coefficient. Non-negative values and calls without rapport go through conversion.
        If rapport And vlu < 0 Then Return vlu

        Return Get_Unit(v, RTF_cvDIM, RTFdef_cvDIM)
    End Function

    Public Function Get_DIMba(ByVal v As String, Optional ByRef rapport As Boolean = False, Optional ByRef vide_defaut As Boolean = False) As Single
        Dim vlu As Single

        ' Same blank and negative rules as Get_DIM, but converted with the DIMba records.
        If vide_defaut And Trim(v) = "" Then Return RTFdef_VALdef
        vlu = cmn_ml_jv.caltxt(v)
        If rapport And vlu < 0 Then Return vlu

        Return Get_Unit(v, RTF_cvDIMba, RTFdef_cvDIMBA)
    End Function

    Public Function Get_DIS(ByVal v As String, Optional ByRef rapport As Boolean = False) As Single
        Dim vlu As Single
        ' Get_DIS applies the rapport rule for negatives but has no blank-default option.
        vlu = cmn_ml_jv.caltxt(v)
        If rapport And vlu < 0 Then Return vlu

        Return Get_Unit(v, RTF_cvDIS, RTFdef_cvDIS)
    End Function

    Public Function Get_DEN(ByVal v As String) As Single
        Return Get_Unit(v, RTF_cvDEN, RTFdef_cvDEN)
    End Function

    Public Function Get_PNT(ByVal v As String) As Single
        Return Get_Unit(v, RTF_cvPNT, RTFdef_cvPNT)
    End Function

    Public Function Get_ROT(ByVal v As String) As Single
        Return Get_Unit(v, RTF_cvROT, RTFdef_cvROT)
    End Function

    Public Function Get_ROT(ByVal txt As System.Windows.Forms.TextBox) As Single
        Return Get_Unit(txt.Text, RTF_cvROT, RTFdef_cvROT)
    End Function

    ''' <summary>
    ''' Only the coefficient is read here; the format and label play no part in parsing. Example:
    ''' current coef 0 and default coef 1000 select 1000, so "2500" parses to 2.5. If both
    ''' coefficients are 0, the divisor is 1.
    ''' </summary>
    Private Function Get_Unit(ByVal v As String, ByRef rtf_cv As t_tabunit, ByRef rtfdef_cv As t_tabunit) As Single
        Dim coef As Single

        ' IIf evaluates both branches. That is harmless here because both are plain field reads.
        coef = IIf(rtf_cv.coef = 0, rtfdef_cv.coef, rtf_cv.coef)
        If coef = 0 Then coef = 1
        Return cmn_ml_jv.caltxt(v, True, False) / coef

    End Function

    Public Sub RTFtab_inicol_DIM(ByRef nucol As Short, ByRef titre As String, Optional ByRef larg_cm As Single = 2.0!)
        ' Each typed column initialiser passes the quantity's current and default records to
        ' RTFtab_colCV with a text width of 5.
        RTFtab_colCV(nucol, titre, RTF_cvDIM, RTFdef_cvDIM, larg_cm, 5)
    End Sub

    Public Sub RTFtab_inicol_DIMba(ByRef nucol As Short, ByRef titre As String, Optional ByRef larg_cm As Single = 2.0!)
        RTFtab_colCV(nucol, titre, RTF_cvDIMba, RTFdef_cvDIMBA, larg_cm, 5)
    End Sub

    Public Sub RTFtab_inicol_DIM3(ByRef nucol As Short, ByRef titre As String, Optional ByRef larg_cm As Single = 2.0!)
        RTFtab_colCV(nucol, titre, RTF_cvDIM3, RTFdef_cvDIM3, larg_cm, 5)
    End Sub

    Public Sub RTFtab_inicol_DIM4(ByRef nucol As Short, ByRef titre As String, Optional ByRef larg_cm As Single = 2.0!)
        RTFtab_colCV(nucol, titre, RTF_cvDIM4, RTFdef_cvDIM4, larg_cm, 5)
    End Sub

    Public Sub RTFtab_inicol_cmb(ByRef nucol As Short, Optional ByRef titre As String = "#-872#", Optional ByRef larg_cm As Single = 0.0!)
        ' A width of 0 means "use the report style's title width". If that is also non-positive, a
        ' fixed 6 cm is used.
        If larg_cm = 0 Then larg_cm = CurrentReportStyle.colCAS_TitleWidth
        If larg_cm <= 0 Then larg_cm = 6.0!
        ' The default title contains "#", so RTFtab_inicol replaces it through COMMUN.MsgNum. The
        ' column has no unit or format, a coefficient of 1 and left ("G") alignment.
        RTFtab_inicol(nucol, titre, larg_cm, "", "", 1, "G", 5)
    End Sub

    Public Sub RTFtab_inicol_coef(ByRef nucol As Short, Optional ByRef titre As String = "Coef", Optional ByRef larg_cm As Single = 2.0!)
        ' Right-aligned ("D") column with three fixed decimals and no unit.
        RTFtab_inicol(nucol, titre, larg_cm, "", "0.000", 1, "D", 5)
    End Sub

    Public Sub RTFtab_inicol_EFS(ByRef nucol As Short, Optional ByRef titre As String = "Charge", Optional ByRef larg_cm As Single = 0.0!)
        RTFtab_colCV(nucol, titre, RTF_cvEFS, RTFdef_cvEFS, larg_cm, 5)
    End Sub

    Public Sub RTFtab_inicol_PRS(ByRef nucol As Short, Optional ByRef titre As String = "\symbol s", Optional ByRef larg_cm As Single = 0.0!)
        RTFtab_colCV(nucol, titre, RTF_cvPRS, RTFdef_cvPRS, larg_cm, 5)
    End Sub

    Public Sub RTFtab_inicol_PRSba(ByRef nucol As Short, Optional ByRef titre As String = "\symbol s\sub max \nosupersub ", Optional ByRef larg_cm As Single = 0.0!)
        RTFtab_colCV(nucol, titre, RTF_cvPRSba, RTFdef_cvPRSba, larg_cm, 5)
    End Sub

    Public Sub RTFtab_inicol_EFP(ByRef nucol As Short, Optional ByRef titre As String = "-477", Optional ByRef larg_cm As Single = 0.0!)
        RTFtab_colCV(nucol, titre, RTF_cvEFP, RTFdef_cvEFP, larg_cm, 5)
    End Sub

    Public Sub RTFtab_inicol_EFL(ByRef nucol As Short, Optional ByRef titre As String = "-477", Optional ByRef larg_cm As Single = 0.0!)
        RTFtab_colCV(nucol, titre, RTF_cvEFL, RTFdef_cvEFL, larg_cm, 5)
    End Sub

    Public Sub RTFtab_inicol_MOM(ByRef nucol As Short, Optional ByRef titre As String = "Moments", Optional ByRef larg_cm As Single = 0.0!)
        RTFtab_colCV(nucol, titre, RTF_cvMOM, RTFdef_cvMOM, larg_cm, 5)
    End Sub

    Public Sub RTFtab_inicol_PDS(ByRef nucol As Short, Optional ByRef titre As String = "Poids", Optional ByRef larg_cm As Single = 2.0!)
        RTFtab_colCV(nucol, titre, RTF_cvPDS, RTFdef_cvPDS, larg_cm, 5)
    End Sub

    Public Sub RTFtab_inicol_SRF(ByRef nucol As Short, Optional ByRef titre As String = "Surface", Optional ByRef larg_cm As Single = 2.0!)
        RTFtab_colCV(nucol, titre, RTF_cvSRF, RTFdef_cvSRF, larg_cm, 5)
    End Sub

    Public Sub RTFtab_inicol_PRX(ByRef nucol As Short, Optional ByRef titre As String = "Prix", Optional ByRef larg_cm As Single = 2.3!)
        RTFtab_colCV(nucol, titre, RTF_cvPRX, RTFdef_cvPRX, larg_cm, 5)
    End Sub

    Public Sub RTFtab_inicol_PRU(ByRef nucol As Short, Optional ByRef titre As String = "PrixU", Optional ByRef larg_cm As Single = 2.3!)
        RTFtab_colCV(nucol, titre, RTF_cvPRU, RTFdef_cvPRU, larg_cm, 5)
    End Sub

    Public Sub RTFtab_inicol_VIT(ByRef nucol As Short, Optional ByRef titre As String = "Vitesse", Optional ByRef larg_cm As Single = 2.0!)
        RTFtab_colCV(nucol, titre, RTF_cvVIT, RTFdef_cvVIT, larg_cm, 5)
    End Sub

    Public Sub RTFtab_inicol_VLV(ByRef nucol As Short, Optional ByRef titre As String = "Vitesse", Optional ByRef larg_cm As Single = 2.0!)
        RTFtab_colCV(nucol, titre, RTF_cvVLV, RTFdef_cvVLV, larg_cm, 5)
    End Sub

    Public Sub RTFtab_inicol_DEP(ByRef nucol As Short, Optional ByRef titre As String = "Depl", Optional ByRef RTFwidth As Single = 0.0!, Optional ByVal TXTwidth As Short = 5)
        ' Unlike the other typed initialisers, this one lets the caller choose the text width
        ' instead of the fixed 5.
        RTFtab_colCV(nucol, titre, RTF_cvDEP, RTFdef_cvDEP, RTFwidth, TXTwidth)
    End Sub

    ''' <summary>
    ''' Stores one column definition in the shared arrays. nucol is ByRef, so a 0 passed in comes
    ''' back as the number actually assigned.
    ''' </summary>
    Public Sub RTFtab_inicol(ByRef nucol As Short, ByVal titre As String, Optional ByRef RTFwidth As Single = 2.0!, Optional ByRef unit As String = "", Optional ByRef forma As String = "", Optional ByRef coef As Single = 1, Optional ByRef sAlign As String = "G", Optional ByVal TXTwidth As Short = 5)
        ' Example: with RTFtab_NbCol = 3, nucol 0 becomes 4 and the count rises to 4. An explicit
        ' nucol of 7 raises the count to 7. An explicit nucol of 2 overwrites column 2 and leaves
        ' the count unchanged.
        If nucol = 0 Then nucol = RTFtab_NbCol + 1
        If nucol > 0 Then RTFtab_NbCol = Math2d.maxi(nucol, RTFtab_NbCol)
        ' Titles containing "#" are treated as message references and replaced by the text
        ' COMMUN.MsgNum returns.
        If InStr(titre, "#") > 0 Then
            titre = COMMUN.MsgNum(titre, False)
        End If
        RTFtab_titre(nucol) = titre
        ' A stored title is never empty; an empty one becomes a single space.
        If RTFtab_titre(nucol) = "" Then RTFtab_titre(nucol) = " "
        RTFtab_Unit(nucol) = unit
        RTFtab_format(nucol) = forma
        RTFtab_coef(nucol) = coef
        RTFtab_AlignStyle(nucol) = RTF_align_str2typ(sAlign)
        RTFtab_RTFwidth(nucol) = RTFwidth
        RTFtab_TXTwidth(nucol) = TXTwidth
    End Sub

    ''' <summary>
    ''' Matching is case-insensitive: "D" is right, "G" is left, "C" is centered and "J" is decimal
    ''' alignment. Any other text is taken as a numeric code through Val, so "2" gives 2 and
    ''' non-numeric text gives 0.
    ''' </summary>
    Private Function RTF_align_str2typ(ByRef sAlign As String) As GrRtfEngineAlignTypeConstants
        Dim s As String
        s = UCase(sAlign)
        If s = "D" Then
            RTF_align_str2typ = GrRtfEngineAlignTypeConstants.rtfAlignRight
        ElseIf s = "G" Then
            RTF_align_str2typ = GrRtfEngineAlignTypeConstants.rtfAlignLeft
        ElseIf s = "C" Then
            RTF_align_str2typ = GrRtfEngineAlignTypeConstants.rtfAlignCentered
        ElseIf s = "J" Then
            RTF_align_str2typ = GrRtfEngineAlignTypeConstants.rtfAlignDecimal
        Else
            RTF_align_str2typ = Val(sAlign)
        End If
    End Function

    ''' <summary>
    ''' Adds the widths of columns 1 to RTFtab_NbCol, giving 0 when no column is defined. Column 0
    ''' is not counted.
    ''' </summary>
    Public Function RTFtab_SomWidth() As Single
        Dim w As Single
        Dim i As Short
        For i = 1 To RTFtab_NbCol
            w = w + RTFtab_RTFwidth(i)
        Next
        RTFtab_SomWidth = w
    End Function

    ''' <summary>
    ''' Replaces every column title with its displayed unit label, so it must run after the real
    ''' titles have been written. The unit title row is written only if at least one label is
    ''' non-blank. Columns without a unit get a single space, which Trim counts as blank.
    ''' </summary>
    Public Sub RTFtab_WriteUnit(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine)
        Dim WriteTitleLine As Boolean
        Dim i As Short

        WriteTitleLine = False
        For i = 1 To RTFtab_NbCol
            RTFtab_titre(i) = RTF_DispUnit(RTFtab_Unit(i))
            If RTFtab_titre(i) = "" Then RTFtab_titre(i) = " "
            If Trim(RTFtab_titre(i)) <> "" Then WriteTitleLine = True
        Next
        If WriteTitleLine Then RTFtab_WriteTitle(rtf, 0)
    End Sub

    ''' <summary>
    ''' Returns the text before the first "_{", or the whole unit when there is none. For example
    ''' "kN_{x}" gives "kN", and a unit starting with "_{" gives an empty string.
    ''' </summary>
    Private Function RTF_DispUnit(ByRef unit As String) As String
        Dim n As Short

        n = InStr(unit, "_{")
        If n > 0 Then
            RTF_DispUnit = Left(unit, n - 1)
        Else
            RTF_DispUnit = unit
        End If
    End Function

    Public Sub RTFtab_valMAX(ByRef nucol As Short, Optional ByRef ValAdmInternal As Single = 0, Optional ByRef bold As Boolean = False, Optional ByVal NullValues As e_ZeroMode = e_ZeroMode.formated)
        ' Each aggregate writer passes a stored per-column statistic (max, min, abs or sum) to
        ' RTFtab_val with the caller's display options.
        RTFtab_val(nucol, RTFtab_vMAX(nucol), ValAdmInternal, bold, NullValues)
    End Sub

    Public Sub RTFtab_valMIN(ByRef nucol As Short, Optional ByRef ValAdmInternal As Single = 0, Optional ByRef bold As Boolean = False, Optional ByVal NullValues As e_ZeroMode = e_ZeroMode.formated)
        RTFtab_val(nucol, RTFtab_vMIN(nucol), ValAdmInternal, bold, NullValues)
    End Sub

    Public Sub RTFtab_valABS(ByRef nucol As Short, Optional ByRef ValAdmInternal As Single = 0, Optional ByRef bold As Boolean = False, Optional ByVal NullValues As e_ZeroMode = e_ZeroMode.formated)
        RTFtab_val(nucol, RTFtab_vABS(nucol), ValAdmInternal, bold, NullValues)
    End Sub

    Public Sub RTFtab_valSOM(ByRef nucol As Short, Optional ByRef ValAdmInternal As Single = 0, Optional ByRef bold As Boolean = False, Optional ByVal NullValues As e_ZeroMode = e_ZeroMode.formated)
        RTFtab_val(nucol, RTFtab_vSOM(nucol), ValAdmInternal, bold, NullValues)
    End Sub

    Public Sub RTFtab_valMOY(ByRef nucol As Short, Optional ByRef ValAdmInternal As Single = 0, Optional ByRef bold As Boolean = False, Optional ByVal NullValues As e_ZeroMode = e_ZeroMode.formated)
        ' With no counted rows, the cell text is cleared instead of dividing by zero. Otherwise
        ' the mean is the sum divided by the row count; for example, a sum of 12 over 4 rows
        ' writes 3.
        If RTFtab_nLIN <= 0 Then
            RTFtab_text(nucol) = ""
        Else
            RTFtab_val(nucol, RTFtab_vSOM(nucol) / RTFtab_nLIN, ValAdmInternal, bold, NullValues)
        End If
    End Sub

    ''' <summary>
    ''' Writes minima for up to seven columns in one call. Omitted columns arrive as 0 and are still
    ''' forwarded, so RTFtab_val receives column 0 for each of them.
    ''' </summary>
    Public Sub RTFtab_linMIN(ByVal nucol1 As Short, Optional ByVal nucol2 As Short = 0, Optional ByVal nucol3 As Short = 0, Optional ByVal nucol4 As Short = 0, Optional ByVal nucol5 As Short = 0, Optional ByVal nucol6 As Short = 0, Optional ByVal nucol7 As Short = 0)
        RTFtab_valMIN(nucol1)
        RTFtab_valMIN(nucol2)
        RTFtab_valMIN(nucol3)
        RTFtab_valMIN(nucol4)
        RTFtab_valMIN(nucol5)
        RTFtab_valMIN(nucol6)
        RTFtab_valMIN(nucol7)
    End Sub

    ''' <summary>
    ''' Same pattern as RTFtab_linMIN, writing maxima.
    ''' </summary>
    Public Sub RTFtab_linMAX(ByVal nucol1 As Short, Optional ByVal nucol2 As Short = 0, Optional ByVal nucol3 As Short = 0, Optional ByVal nucol4 As Short = 0, Optional ByVal nucol5 As Short = 0, Optional ByVal nucol6 As Short = 0, Optional ByVal nucol7 As Short = 0)
        RTFtab_valMAX(nucol1)
        RTFtab_valMAX(nucol2)
        RTFtab_valMAX(nucol3)
        RTFtab_valMAX(nucol4)
        RTFtab_valMAX(nucol5)
        RTFtab_valMAX(nucol6)
        RTFtab_valMAX(nucol7)
    End Sub

    ''' <summary>
    ''' Same pattern, writing the stored abs statistic for each given column.
    ''' </summary>
    Public Sub RTFtab_linABS(ByVal nucol1 As Short, Optional ByVal nucol2 As Short = 0, Optional ByVal nucol3 As Short = 0, Optional ByVal nucol4 As Short = 0, Optional ByVal nucol5 As Short = 0, Optional ByVal nucol6 As Short = 0, Optional ByVal nucol7 As Short = 0)
        RTFtab_valABS(nucol1)
        RTFtab_valABS(nucol2)
        RTFtab_valABS(nucol3)
        RTFtab_valABS(nucol4)
        RTFtab_valABS(nucol5)
        RTFtab_valABS(nucol6)
        RTFtab_valABS(nucol7)
    End Sub

    ''' <summary>
    ''' Same pattern, writing column sums.
    ''' </summary>
    Public Sub RTFtab_linSOM(ByVal nucol1 As Short, Optional ByVal nucol2 As Short = 0, Optional ByVal nucol3 As Short = 0, Optional ByVal nucol4 As Short = 0, Optional ByVal nucol5 As Short = 0, Optional ByVal nucol6 As Short = 0, Optional ByVal nucol7 As Short = 0)
        RTFtab_valSOM(nucol1)
        RTFtab_valSOM(nucol2)
        RTFtab_valSOM(nucol3)
        RTFtab_valSOM(nucol4)
        RTFtab_valSOM(nucol5)
        RTFtab_valSOM(nucol6)
        RTFtab_valSOM(nucol7)
    End Sub

End Module
