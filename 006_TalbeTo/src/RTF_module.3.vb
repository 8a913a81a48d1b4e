' Converts numeric values between internal units and the units used for output and input, and
' registers unit-bearing columns in the shared RTF table arrays. Each kind of value has a pair of
' shared t_tabunit records, an RTF_cv one and an RTFdef_cv one. Every lookup here uses the RTF_cv
' record when its coef is nonzero and falls back to the RTFdef_cv record otherwise; the DIM6
' members read only the default record. The Format_ functions pass that pair to Format_Unit, the
' Format wrappers call them with the unit label suppressed, and the val functions reparse that
' text into a bare number string. RTFtab_colCV copies unit data into a column slot at call time,
' so the unit records must be set before columns are declared.
Imports RTFENGINECOMLib
Imports TalbeTo.COMMUN

Partial Module RTF_module

    ''' <summary>
    ''' Declares or redefines one table column. The title is resolved and stored, the column is
    ''' centred, and when a unit record applies, its label, format, coefficient and the two widths
    ''' are copied into the slot. nucol is ByRef, so a caller passing 0 gets back the column number
    ''' that was assigned.
    ''' </summary>
    Private Sub RTFtab_colCV(ByRef nucol As Short, ByVal titre As String, ByRef rtf_cv As t_tabunit, ByRef rtfdef_cv As t_tabunit, ByRef RTFwidth As Single, Optional ByVal TXTwidth As Short = 5)

        Dim u As t_tabunit
        '-------------------------------------------------------------------------------------------
        If rtf_cv.coef = 0 Then
            u = rtfdef_cv
        Else
            u = rtf_cv
        End If
        '-------------------------------------------------------------------------------------------
        If nucol = 0 Then nucol = RTFtab_NbCol + 1
        ' A zero nucol has just been turned into the column after the last one counted. Only
        ' positive numbers then update RTFtab_NbCol, through maxi with the current count, so an
        ' explicit number can also address an earlier slot.
        If nucol > 0 Then RTFtab_NbCol = maxi(nucol, RTFtab_NbCol)
        ' Titles holding a # go through MsgNum first, and the result is still checked by the
        ' numeric test below. MsgNum output that is purely numeric is therefore resolved again
        ' through msgout.
        If InStr(titre, "#") > 0 Then
            titre = MsgNum(titre, False)
        End If
        '-------------------------------------------------------------------------------------------
        If IsNumeric(titre) Then
            ' A numeric title is taken as a message number and replaced by the text msgout returns
            ' for it.
            titre = msgout(Val(titre), "", "", "")
        Else
            ' When StrLeft reports a leading single quote, only that first character is dropped
            ' and no message lookup happens. For example "'12" is not numeric, so it is stored as
            ' the literal text "12" rather than as message 12.
            If StrLeft(titre, "'", False) Then titre = Mid(titre, 2)
        End If
        '-------------------------------------------------------------------------------------------
        RTFtab_titre(nucol) = titre
        RTFtab_AlignStyle(nucol) = grRtfEngineAlefCenter
        '-------------------------------------------------------------------------------------------
        If u.coef <> 0 Then

            ' These are copies taken at call time; later changes to RTF_cv records do not reach a
            ' column already declared.
            RTFtab_Unit(nucol) = u.Label
            RTFtab_format(nucol) = u.Forma
            RTFtab_coef(nucol) = u.coef
            ' Width rule: a negative argument forces its absolute value. Otherwise a negative unit
            ' width forces that unit's absolute value, and otherwise the two are combined with
            ' maxi. Example: RTFwidth -3 gives 3 whatever the unit says; RTFwidth 1.5 with unit
            ' width -2 gives 2.
            If RTFwidth < 0 Then
                RTFtab_RTFwidth(nucol) = -RTFwidth
            Else
                If u.RTFwidth >= 0 Then
                    RTFtab_RTFwidth(nucol) = maxi(RTFwidth, u.RTFwidth)
                Else
                    RTFtab_RTFwidth(nucol) = -u.RTFwidth
                End If
            End If
            ' A resulting width of 0, for instance when both widths are 0, falls back to 2 so the
            ' column never ends up with no width.
            If RTFtab_RTFwidth(nucol) = 0 Then RTFtab_RTFwidth(nucol) = 2
            '-----------------------------------
            If TXTwidth < 0 Then
                ' The text width follows the same sign rules as the RTF width, with 5 as the
                ' caller default. Example: TXTwidth -8 gives 8 whatever the unit record holds.
                RTFtab_TXTwidth(nucol) = -TXTwidth
            Else
                If u.TXTwidth >= 0 Then
                    RTFtab_TXTwidth(nucol) = maxi(TXTwidth, u.TXTwidth)
                Else
                    RTFtab_TXTwidth(nucol) = -u.TXTwidth
                End If
            End If
            ' A zero text width after those rules becomes 5, matching the parameter's default.
            If RTFtab_TXTwidth(nucol) = 0 Then RTFtab_TXTwidth(nucol) = 5
        End If

    End Sub
    ''' <summary>
    ''' Each Unit_ getter returns the label of the RTF_cv record when its coef is nonzero and the
    ''' default label otherwise. IIf evaluates both labels before choosing and returns Object, which
    ''' is converted to String on return.
    ''' </summary>
    Public Function Unit_DIS() As String
        Return IIf(RTF_cvDIS.coef = 0, RTFdef_cvDIS.Label, RTF_cvDIS.Label)
    End Function
    Public Function Unit_DEN() As String
        Return IIf(RTF_cvDEN.coef = 0, RTFdef_cvDEN.Label, RTF_cvDEN.Label)
    End Function
    Public Function Unit_DBI() As String
        Return IIf(RTF_cvDBI.coef = 0, RTFdef_cvDBI.Label, RTF_cvDBI.Label)
    End Function
    Public Function Unit_ROT() As String
        Return IIf(RTF_cvROT.coef = 0, RTFdef_cvROT.Label, RTF_cvROT.Label)
    End Function
    Public Function Unit_PNT() As String
        Return IIf(RTF_cvPNT.coef = 0, RTFdef_cvPNT.Label, RTF_cvPNT.Label)
    End Function
    Public Function Unit_VOL() As String
        Return IIf(RTF_cvVOL.coef = 0, RTFdef_cvVOL.Label, RTF_cvVOL.Label)
    End Function
    Public Function Unit_SEC() As String
        Return IIf(RTF_cvSEC.coef = 0, RTFdef_cvSEC.Label, RTF_cvSEC.Label)
    End Function
    Public Function Unit_DIM() As String
        Return IIf(RTF_cvDIM.coef = 0, RTFdef_cvDIM.Label, RTF_cvDIM.Label)
    End Function
    Public Function Unit_DIMba() As String
        Return IIf(RTF_cvDIMba.coef = 0, RTFdef_cvDIMBA.Label, RTF_cvDIMba.Label)
    End Function
    Public Function Unit_DIM3() As String
        Return IIf(RTF_cvDIM3.coef = 0, RTFdef_cvDIM3.Label, RTF_cvDIM3.Label)
    End Function
    ''' <summary>
    ''' DIM6 has no RTF_cv override here; the label always comes from RTFdef_cvDIM6, consistent with
    ''' Format_DIM6.
    ''' </summary>
    Public Function Unit_DIM6() As String
        Return RTFdef_cvDIM6.Label
    End Function
    Public Function Unit_DIM4() As String
        Return IIf(RTF_cvDIM4.coef = 0, RTFdef_cvDIM4.Label, RTF_cvDIM4.Label)
    End Function
    Public Function Unit_DEP() As String
        Return IIf(RTF_cvDEP.coef = 0, RTFdef_cvDEP.Label, RTF_cvDEP.Label)
    End Function
    Public Function Unit_EFS() As String
        Return IIf(RTF_cvEFS.coef = 0, RTFdef_cvEFS.Label, RTF_cvEFS.Label)
    End Function
    Public Function Unit_EFP() As String
        Return IIf(RTF_cvEFP.coef = 0, RTFdef_cvEFP.Label, RTF_cvEFP.Label)
    End Function


    Public Function Unit_EFL() As String
        Return IIf(RTF_cvEFL.coef = 0, RTFdef_cvEFL.Label, RTF_cvEFL.Label)
    End Function
    Public Function Unit_MOM() As String
        Return IIf(RTF_cvMOM.coef = 0, RTFdef_cvMOM.Label, RTF_cvMOM.Label)
    End Function
    Public Function Unit_PRS() As String
        Return IIf(RTF_cvPRS.coef = 0, RTFdef_cvPRS.Label, RTF_cvPRS.Label)
    End Function
    Public Function Unit_PRSba() As String
        Return IIf(RTF_cvPRSba.coef = 0, RTFdef_cvPRSba.Label, RTF_cvPRSba.Label)
    End Function
    Public Function Unit_SRF() As String
        Return IIf(RTF_cvSRF.coef = 0, RTFdef_cvSRF.Label, RTF_cvSRF.Label)
    End Function
    Public Function Unit_PDS() As String
        Return IIf(RTF_cvPDS.coef = 0, RTFdef_cvPDS.Label, RTF_cvPDS.Label)
    End Function
    Public Function Unit_PRX() As String
        Return IIf(RTF_cvPRX.coef = 0, RTFdef_cvPRX.Label, RTF_cvPRX.Label)
    End Function
    Public Function Unit_TX() As String
        Return IIf(RTF_cvTX.coef = 0, RTFdef_cvTX.Label, RTF_cvTX.Label)
    End Function
    Public Function Unit_PRU() As String
        Return IIf(RTF_cvPRU.coef = 0, RTFdef_cvPRU.Label, RTF_cvPRU.Label)
    End Function
    Public Function Unit_VIT() As String
        Return IIf(RTF_cvVIT.coef = 0, RTFdef_cvVIT.Label, RTF_cvVIT.Label)
    End Function
    Public Function Unit_VLV() As String
        Return IIf(RTF_cvVLV.coef = 0, RTFdef_cvVLV.Label, RTF_cvVLV.Label)
    End Function

    'fonction trop utilisée pour être étendue au choix de l'unité exprimée en fonctions pour chaque unités
    Public Function FormatTX(ByVal v As Single) As String
        ' Returns the Format_TX text unchanged; unlike valTX, it is not reparsed through Val, so
        ' the formatting's digits are kept.
        Return Format_TX(v, True)
    End Function
    ''' <summary>
    ''' The Format wrappers return Format_ text with the unit label suppressed. Of these wrappers,
    ''' only those for DIS, MOM, EFS, PDS, EFP and EFL let the caller choose ZeroMode; FormatDIM
    ''' fixes it to formated even though Format_DIM accepts a choice.
    ''' </summary>
    Public Function FormatDIS(ByVal v As Single, Optional ByVal ZeroMode As e_ZeroMode = e_ZeroMode.formated) As String
        Return Format_DIS(v, NOUnit:=True, ZeroMode:=ZeroMode)
    End Function
    Public Function FormatDEN(ByVal v As Single) As String
        Return Format_DEN(v, NOUnit:=True)
    End Function
    Public Function FormatPNT(ByVal v As Single) As String
        Return Format_PNT(v, NOUnit:=True)
    End Function
    '    ----------------------------------------------------------------------------
    Public Function FormatDIM(ByVal v As Single) As String
        Return Format_DIM(v, NOUnit:=True, ZeroMode:=e_ZeroMode.formated)
    End Function

    ''' <summary>
    ''' Each val function formats without a unit, parses the text with Val and hands the Double to
    ''' ChgComma along with six empty strings. Val reads a period as the decimal point and stops at
    ''' the first character it cannot read, so a formatted "2.50" becomes 2.5 and the trailing zero
    ''' is lost.
    ''' </summary>
    Public Function valSEC(ByVal v As Single) As String
        Return ChgComma(Val(Format_SEC(v, NOUnit:=True)), "", "", "", "", "", "")
    End Function
    Public Function valTX(ByVal v As Single) As String
        Return ChgComma(Val(Format_TX(v, True)), "", "", "", "", "", "")
    End Function


    Public Function valPDS(ByVal v As Single) As String
        Return ChgComma(Val(Format_PDS(v, NOUnit:=True)), "", "", "", "", "", "")
    End Function
    '    ----------------------------------------------------------------------------
    Public Function valDIM(ByVal v As Single, Optional ByRef rapport As Boolean = False, Optional ByRef unit As Boolean = False) As String
        Dim u As String

        valDIM = ""
        u = ""
        ' NoValue yields an empty string instead of a converted number, so callers get a blank
        ' cell rather than a formatted sentinel.
        If v = NoValue Then
            valDIM = ""
        Else
            ' When rapport is True, a negative value is printed with VB Format straight from v,
            ' with no unit conversion and no label. Example: rapport True and v -1 give the text
            ' of -1 whatever the DIM coefficient is.
            If rapport And v < 0 Then
                valDIM = ChgComma(Format(v))
            Else
                If unit Then
                    u = Unit_DIM()
                End If
                ' The unit label is appended directly after the number, with no separating space.
                valDIM = ChgComma(Val(Format_DIM(v, NOUnit:=True))) & u
            End If
        End If
    End Function

    ''' <summary>
    ''' Same rules as valDIM, using the DIMba record pair for both the number and the optional
    ''' label.
    ''' </summary>
    Public Function valDIMba(ByVal v As Single, Optional ByRef rapport As Boolean = False, Optional ByRef unit As Boolean = False) As String
        Dim u As String

        valDIMba = ""
        u = ""
        If v = NoValue Then
            valDIMba = ""
        Else
            If rapport And v < 0 Then
                valDIMba = ChgComma(Format(v))
            Else
                If unit Then
                    u = Unit_DIMba()
                End If
                valDIMba = ChgComma(Val(Format_DIMba(v, NOUnit:=True))) & u
            End If
        End If
    End Function

    '    ----------------------------------------------------------------------------
    Public Function valDIM6(ByVal v As Single) As String
        Return ChgComma(Val(Format_DIM6(v, NOUnit:=True)), "", "", "", "", "", "")
    End Function
    '    ----------------------------------------------------------------------------
    Public Function valDIM4(ByVal v As Single) As String
        Return ChgComma(Val(Format_DIM4(v, NOUnit:=True)), "", "", "", "", "", "")
    End Function
    '    ----------------------------------------------------------------------------
    Public Function valDIS(ByVal v As Single, Optional ByRef rapport As Boolean = False) As String

        ' Follows the valDIM rules for NoValue and a negative value with rapport set, but never
        ' appends a unit label.
        valDIS = ""
        If v = NoValue Then
            valDIS = ""
        Else
            If rapport And v < 0 Then
                valDIS = ChgComma(Format(v))
            Else
                valDIS = ChgComma(Val(Format_DIS(v, NOUnit:=True)))
            End If
        End If
    End Function
    ''' <summary>
    ''' Parses valDIS text back with DBLval, so the number returned has been converted by the DIS
    ''' coefficient and rounded to the displayed format.
    ''' </summary>
    Public Function UvalDIS(ByVal v As Single) As Single
        '----------------------------------------------------------------------------
        Return DBLval(valDIS(v))
    End Function
    '    ----------------------------------------------------------------------------
    Public Function valDEP(ByVal v As Single) As String
        Return ChgComma(Val(Format_DEP(v, NOUnit:=True)), "", "", "", "", "", "")
    End Function
    '    ----------------------------------------------------------------------------
    Public Function valPRS(ByVal v As Single) As String
        Return ChgComma(Val(Format_PRS(v, NOUnit:=True)), "", "", "", "", "", "")
    End Function
    '    -----------------------------------------------------------------------------
    Public Function valPRX(ByVal v As Single) As String
        Return ChgComma(Val(Format_PRX(v, True)), "", "", "", "", "", "")
    End Function
    '----------------------------------------------------------------------------
    Public Function valPRSba(ByVal v As Single) As String
        Return ChgComma(Val(Format_PRSba(v, NOUnit:=True)), "", "", "", "", "", "")
    End Function
    '    ----------------------------------------------------------------------------
    Public Function valEFS(ByVal v As Single) As String
        Return ChgComma(Val(Format_EFS(v, NOUnit:=True)), "", "", "", "", "", "")
    End Function
    '    ----------------------------------------------------------------------------
    Public Function valVIT(ByVal v As Single) As String
        Return ChgComma(Val(Format_VIT(v, True)), "", "", "", "", "", "")
    End Function
    '----------------------------------------------------------------------------
    Public Function MOM_user2internal(ByVal v As Single) As Single
        ' The user2internal functions turn a value expressed in the active unit back into the
        ' internal unit by dividing by that unit's coefficient.
        Return UserUnit2InternalUnit(v, RTF_cvMOM, RTFdef_cvMOM)
    End Function
    '----------------------------------------------------------------------------
    Public Function EFP_user2internal(ByVal v As Single) As Single
        Return UserUnit2InternalUnit(v, RTF_cvEFP, RTFdef_cvEFP)
    End Function
    '----------------------------------------------------------------------------
    Public Function EFL_user2internal(ByVal v As Single) As Single
        Return UserUnit2InternalUnit(v, RTF_cvEFL, RTFdef_cvEFL)
    End Function
    '----------------------------------------------------------------------------
    Public Function EFS_user2internal(ByVal v As Single) As Single
        Return UserUnit2InternalUnit(v, RTF_cvEFS, RTFdef_cvEFS)
    End Function
    '----------------------------------------------------------------------------
    Public Function DIM_user2internal(ByVal v As Single) As Single
        Return UserUnit2InternalUnit(v, RTF_cvDIM, RTFdef_cvDIM)
    End Function
    '----------------------------------------------------------------------------
    Public Function DIMba_user2internal(ByVal v As Single) As Single
        Return UserUnit2InternalUnit(v, RTF_cvDIMba, RTFdef_cvDIMBA)
    End Function
    '----------------------------------------------------------------------------
    Public Function DIs_user2internal(ByVal v As Single) As Single
        Return UserUnit2InternalUnit(v, RTF_cvDIS, RTFdef_cvDIS)
    End Function
    '----------------------------------------------------------------------------
    Private Function UserUnit2InternalUnit(ByVal v As Single, ByRef rtf_cv As t_tabunit, ByRef rtfdef_cv As t_tabunit) As Single

        ' The record is chosen as everywhere else in this module: the RTF_cv record if its coef is
        ' nonzero, otherwise the default record. Example: a coef of 1000 and v 2500 return 2.5.
        ' When both coefs are 0, the factor of 1 returns v unchanged and avoids a division by
        ' zero.
        Dim cv As t_tabunit

        If rtf_cv.coef = 0 Then
            cv = rtfdef_cv
        Else
            cv = rtf_cv
        End If
        '-------------------------------------------------------------------------------------------
        If cv.coef = 0 Then
            cv.coef = 1 ' facteur par défaut
        End If
        '-------------------------------------------------------------------------------------------
        Return (v / cv.coef)
    End Function
    '    ----------------------------------------------------------------------------
    Public Function valEFP(ByVal v As Single, Optional ByRef unit As Boolean = False) As String
        ' ChgComma gets a single argument here, unlike most val functions. When unit is True the
        ' EFP label is appended with no space; IIf calls Unit_EFP even when unit is False.
        Return ChgComma(Val(Format_EFP(v, NOUnit:=True))) & IIf(unit, Unit_EFP(), "")
    End Function
    '    ----------------------------------------------------------------------------
    Public Function valEFL(ByVal v As Single) As String
        Return ChgComma(Val(Format_EFL(v, NOUnit:=True)), "", "", "", "", "", "")
    End Function
    '    ----------------------------------------------------------------------------
    Public Function valDEN(ByVal v As Single) As String
        Return ChgComma(Val(Format_DEN(v, NOUnit:=True)), "", "", "", "", "", "")
    End Function
    '    ----------------------------------------------------------------------------
    Public Function valMOM(ByVal v As Single, Optional ByRef unit As Boolean = False) As String
        ' Same pattern as valEFP, with the MOM record pair and label.
        Return ChgComma(Val(Format_MOM(v, NOUnit:=True))) & IIf(unit, Unit_MOM(), "")
    End Function
    '    ----------------------------------------------------------------------------
    Public Function valDIM3(ByVal v As Single) As String
        Return ChgComma(Val(Format_DIM3(v, NOUnit:=True)), "", "", "", "", "", "")
    End Function
    '    ----------------------------------------------------------------------------
    Public Function valROT(ByVal radians As Single) As String
        Return ChgComma(Val(Format_ROT(radians, NOUnit:=True)), "", "", "", "", "", "")
    End Function
    '    ----------------------------------------------------------------------------
    Public Function valPNT(ByVal v As Single) As String
        Return ChgComma(Val(Format_PNT(v, NOUnit:=True)), "", "", "", "", "", "")
    End Function
    '    ----------------------------------------------------------------------------
    Public Function FormatMOM(ByVal v As Single, Optional ByVal ZeroMode As e_ZeroMode = e_ZeroMode.formated) As String
        Return Format_MOM(v, NOUnit:=True, ZeroMode:=ZeroMode)
    End Function
    '    ----------------------------------------------------------------------------
    Public Function FormatROT(ByVal radians As Single) As String
        Return Format_ROT(radians, NOUnit:=True)
    End Function
    '    ----------------------------------------------------------------------------
    Public Function FormatSEC(ByVal v As Single) As String
        Return Format_SEC(v, NOUnit:=True)
    End Function
    '    ----------------------------------------------------------------------------
    Public Function FormatDIM3(ByVal v As Single) As String
        Return Format_DIM3(v, NOUnit:=True)
    End Function
    '    ----------------------------------------------------------------------------
    Public Function FormatDIM4(ByVal v As Single) As String
        Return Format_DIM4(v, NOUnit:=True)
    End Function
    '    ----------------------------------------------------------------------------
    Public Function Format_DIS(ByVal v As Single, Optional ByRef NoUnit As Boolean = False, Optional ByVal ZeroMode As e_ZeroMode = e_ZeroMode.formated) As String
        ' The Format_ functions differ only in the record pair they pass to Format_Unit, which
        ' makes the selection and does the formatting. Those for DIS, DIM, DIMba, EFS, EFP, EFL,
        ' MOM and PDS forward the caller's ZeroMode; the rest always pass formated.
        Return Format_Unit(v, RTF_cvDIS, RTFdef_cvDIS, NoUnit, ZeroMode)
    End Function
    Public Function Format_DEN(ByVal v As Single, Optional ByRef NoUnit As Boolean = False) As String
        Return Format_Unit(v, RTF_cvDEN, RTFdef_cvDEN, NoUnit, e_ZeroMode.formated)
    End Function
    Public Function Format_DBI(ByVal v As Single, Optional ByRef NoUnit As Boolean = False) As String
        Return Format_Unit(v, RTF_cvDBI, RTFdef_cvDBI, NoUnit, e_ZeroMode.formated)
    End Function
    Public Function Format_SEC(ByVal v As Single, Optional ByRef NoUnit As Boolean = False) As String
        Return Format_Unit(v, RTF_cvSEC, RTFdef_cvSEC, NoUnit, e_ZeroMode.formated)
    End Function
    Public Function Format_VOL(ByVal v As Single, Optional ByRef NoUnit As Boolean = False) As String
        Return Format_Unit(v, RTF_cvVOL, RTFdef_cvVOL, NoUnit, e_ZeroMode.formated)
    End Function
    Public Function Format_PNT(ByVal v As Single, Optional ByRef NoUnit As Boolean = False) As String
        Return Format_Unit(v, RTF_cvPNT, RTFdef_cvPNT, NoUnit, e_ZeroMode.formated)
    End Function
    Public Function Format_ROT(ByVal v As Single, Optional ByRef NoUnit As Boolean = False) As String
        Return Format_Unit(v, RTF_cvROT, RTFdef_cvROT, NoUnit, e_ZeroMode.formated)
    End Function
    Public Function Format_DIM(ByVal v As Single, Optional ByRef NoUnit As Boolean = False, Optional ByVal ZeroMode As e_ZeroMode = e_ZeroMode.formated) As String
        Return Format_Unit(v, RTF_cvDIM, RTFdef_cvDIM, NoUnit, ZeroMode)
    End Function
    Public Function Format_DIMba(ByVal v As Single, Optional ByRef NoUnit As Boolean = False, Optional ByVal ZeroMode As e_ZeroMode = e_ZeroMode.formated) As String
        Return Format_Unit(v, RTF_cvDIMba, RTFdef_cvDIMBA, NoUnit, ZeroMode)
    End Function
    Public Function Format_DIM3(ByVal v As Single, Optional ByRef NoUnit As Boolean = False) As String
        Return Format_Unit(v, RTF_cvDIM3, RTFdef_cvDIM3, NoUnit, e_ZeroMode.formated)
    End Function
    Public Function Format_DIM6(ByVal v As Single, Optional ByRef NoUnit As Boolean = False) As String
        ' The default record is passed as both members of the pair, so DIM6 output always follows
        ' RTFdef_cvDIM6 whatever coef it holds.
        Return Format_Unit(v, RTFdef_cvDIM6, RTFdef_cvDIM6, NoUnit, e_ZeroMode.formated)
    End Function
    Public Function Format_DIM4(ByVal v As Single, Optional ByRef NoUnit As Boolean = False) As String
        Return Format_Unit(v, RTF_cvDIM4, RTFdef_cvDIM4, NoUnit, e_ZeroMode.formated)
    End Function
    Public Function Format_DEP(ByVal v As Single, Optional ByRef NoUnit As Boolean = False) As String
        Return Format_Unit(v, RTF_cvDEP, RTFdef_cvDEP, NoUnit, e_ZeroMode.formated)
    End Function
    Public Function Format_EFS(ByVal v As Single, Optional ByRef NoUnit As Boolean = False, Optional ByVal ZeroMode As e_ZeroMode = e_ZeroMode.formated) As String
        Return Format_Unit(v, RTF_cvEFS, RTFdef_cvEFS, NoUnit, ZeroMode)
    End Function
    Public Function FormatEFS(ByVal v As Single, Optional ByVal ZeroMode As e_ZeroMode = e_ZeroMode.formated) As String
        ' Forwards both the suppressed label and the caller's ZeroMode, so a zero EFS value is
        ' rendered according to that choice rather than always as formated.
        Return Format_EFS(v, NOUnit:=True, ZeroMode:=ZeroMode)
    End Function
    Public Function FormatPDS(ByVal v As Single, Optional ByVal ZeroMode As e_ZeroMode = e_ZeroMode.formated) As String
        Return Format_PDS(v, NOUnit:=True, ZeroMode:=ZeroMode)
    End Function
    Public Function FormatEFP(ByVal v As Single, Optional ByVal ZeroMode As e_ZeroMode = e_ZeroMode.formated) As String
        Return Format_EFP(v, NOUnit:=True, ZeroMode:=ZeroMode)
    End Function
    Public Function FormatEFL(ByVal v As Single, Optional ByVal ZeroMode As e_ZeroMode = e_ZeroMode.formated) As String
        Return Format_EFL(v, NOUnit:=True, ZeroMode:=ZeroMode)
    End Function
    Public Function Format_EFP(ByVal v As Single, Optional ByRef NoUnit As Boolean = False, Optional ByVal ZeroMode As e_ZeroMode = e_ZeroMode.formated) As String
        Return Format_Unit(v, RTF_cvEFP, RTFdef_cvEFP, NoUnit, ZeroMode)
    End Function
    Public Function Format_EFL(ByVal v As Single, Optional ByRef NoUnit As Boolean = False, Optional ByVal ZeroMode As e_ZeroMode = e_ZeroMode.formated) As String
        Return Format_Unit(v, RTF_cvEFL, RTFdef_cvEFL, NoUnit, ZeroMode)
    End Function
    Public Function Format_MOM(ByVal v As Single, Optional ByRef NoUnit As Boolean = False, Optional ByVal ZeroMode As e_ZeroMode = e_ZeroMode.formated) As String
        Return Format_Unit(v, RTF_cvMOM, RTFdef_cvMOM, NoUnit, ZeroMode)
    End Function
    Public Function Format_PRS(ByVal v As Single, Optional ByRef NoUnit As Boolean = False) As String
        Return Format_Unit(v, RTF_cvPRS, RTFdef_cvPRS, NoUnit, e_ZeroMode.formated)
    End Function
    Public Function FormatPRS(ByVal v As Single) As String
        ' Unlike FormatEFS, this wrapper exposes no ZeroMode, because Format_PRS always passes
        ' formated.
        Return Format_PRS(v, NOUnit:=True)
    End Function
    Public Function FormatDEP(ByVal v As Single) As String
        Return Format_DEP(v, NOUnit:=True)
    End Function
    Public Function Format_PRSba(ByVal v As Single, Optional ByRef NoUnit As Boolean = False) As String
        Return Format_Unit(v, RTF_cvPRSba, RTFdef_cvPRSba, NoUnit, e_ZeroMode.formated)
    End Function
    Public Function FormatPRSba(ByVal v As Single) As String
        Return Format_PRSba(v, NOUnit:=True)
    End Function
    Public Function Format_SRF(ByVal v As Single, Optional ByRef NoUnit As Boolean = False) As String
        ' Format_SRF, like Format_DBI and Format_VOL, has no unit-free wrapper or val function in
        ' this module; callers pass NoUnit themselves.
        Return Format_Unit(v, RTF_cvSRF, RTFdef_cvSRF, NoUnit, e_ZeroMode.formated)
    End Function
    Public Function Format_PDS(ByVal v As Single, Optional ByRef NoUnit As Boolean = False, Optional ByVal ZeroMode As e_ZeroMode = e_ZeroMode.formated) As String
        ' PDS forwards the caller's ZeroMode, which lets FormatPDS pass its own choice through
        ' unchanged.
        Return Format_Unit(v, RTF_cvPDS, RTFdef_cvPDS, NoUnit, ZeroMode)
    End Function

End Module
