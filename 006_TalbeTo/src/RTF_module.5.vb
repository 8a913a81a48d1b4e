' Sends report text either to a plain-text output channel (Nued) or to an RTF document engine, and
' saves page-setup and unit settings as keyword lines. Most routines take the text path when uRTF
' is False or Nued > 0, and the RTF path otherwise. Many routines first fill the module-level s()
' and v() slots and then call Pusin or rtfPusin. RTFtab_val also keeps running absolute, max, min
' and sum values per table column. Routine bodies exist only when EDIT <> 0; otherwise the calls
' do nothing.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Module RTF_module
    ' --- RTF format tool module
    '
    ' Etablit la liaison entre les APP et RTFENGINECOMLib
    ' Interdit l'acces direct à RTFENGINECOMLib pour ne pas rejeter les proprietes dans les APP
    ' ---

    Private Sub Note_Load_cv(ByVal X() As String, ByVal v() As Single, _
    ByRef RTF_cv As t_tabunit)
        ' private to RTF_module
        ' --- Recherche des paramétres associé à une unité de mesure
        RTF_cv.coef = v(1)
        ' Each field reads its own position in the token arrays: numeric fields read v and text
        ' fields read X, so X(1), v(2) and v(3) are not used here.
        RTF_cv.Label = X(2)
        RTF_cv.Forma = X(3)
        RTF_cv.RTFwidth = v(4)
        RTF_cv.TXTwidth = v(5)
    End Sub

    ''' <summary>
    ''' Writes "EDCMN_UNIT_&lt;key&gt;" followed by five space-separated values, in the same order
    ''' that Note_Load_cv reads them from positions 1 to 5.
    ''' </summary>
    Private Sub SaveMisePage_Unit(ByRef nu As Short, ByRef rtf_cv As t_tabunit, ByRef key As String)
        ' private to RTF_module
        PrintLine(nu, "EDCMN_UNIT_" & key & " " & rtf_cv.coef & " " & rtf_cv.Label _
         & " " & rtf_cv.Forma & " " & rtf_cv.RTFwidth & " " & rtf_cv.TXTwidth)
    End Sub
    ''' <summary>
    ''' v and bold are reset before every call, so each column starts from zero and not bold,
    ''' whatever the previous call left in them; columns not given default to 0.
    ''' </summary>
    Public Sub RTFtab_linMOY(ByVal nucol1 As Short, _
        Optional ByVal nucol2 As Short = 0, _
        Optional ByVal nucol3 As Short = 0, _
        Optional ByVal nucol4 As Short = 0, _
        Optional ByVal nucol5 As Short = 0, _
        Optional ByVal nucol6 As Short = 0, _
        Optional ByVal nucol7 As Short = 0)
        ' alimente une ligne avec la valeur moyenne déja calculée
        Dim v As Single, bold As Boolean

        v = 0 : bold = False : RTFtab_valMOY(nucol1, v, bold)
        v = 0 : bold = False : RTFtab_valMOY(nucol2, v, bold)
        v = 0 : bold = False : RTFtab_valMOY(nucol3, v, bold)
        v = 0 : bold = False : RTFtab_valMOY(nucol4, v, bold)
        v = 0 : bold = False : RTFtab_valMOY(nucol5, v, bold)
        v = 0 : bold = False : RTFtab_valMOY(nucol6, v, bold)
        v = 0 : bold = False : RTFtab_valMOY(nucol7, v, bold)

    End Sub
    ''' <summary>
    ''' Records v in the per-column statistics, scales it by the column coefficient and formats it
    ''' into the column text. It then sets bold when asked or when v exceeds the admissible value.
    ''' </summary>
    Public Sub RTFtab_val(ByRef nucol As Short, ByVal v As Single, _
      Optional ByRef ValAdmInternal As Single = 0, _
      Optional ByRef bold As Boolean = False, _
      Optional ByVal NullValues As e_ZeroMode = e_ZeroMode.formated)

        Dim Str As String, stri As String
        Dim ValAdmWrapped As Boolean

        ' Computed from the raw v before scaling. A limit of zero or below disables the check;
        ' e.g. limit 10 and v = -12 gives True, while limit 0 gives False.
        ValAdmWrapped = (ValAdmInternal < Math.Abs(v)) And (ValAdmInternal > 0)
        ' A column number of zero or less is ignored entirely, with no statistics and no text.
        If nucol <= 0 Then Exit Sub
        ' With RTFtab_nLIN > 0 the values accumulate onto earlier lines; otherwise this first line
        ' seeds all four statistics with v. The statistics hold the unscaled value because the
        ' coefficient is applied afterwards.
        If RTFtab_nLIN > 0 Then
            ' version 2005
            RTFtab_vABS(nucol) = MaxiAbs(RTFtab_vABS(nucol), v)
            RTFtab_vMAX(nucol) = maxi(RTFtab_vMAX(nucol), v)
            RTFtab_vMIN(nucol) = mini(RTFtab_vMIN(nucol), v)
            RTFtab_vSOM(nucol) += v
        Else
            RTFtab_vABS(nucol) = v
            RTFtab_vMAX(nucol) = v
            RTFtab_vMIN(nucol) = v
            RTFtab_vSOM(nucol) = v
        End If
        ' A coefficient of 0 means no conversion; e.g. coef 1000 and v 0.25 store the text for
        ' 250.
        If Not (RTFtab_coef(nucol) = 0) Then v = v * RTFtab_coef(nucol)
        ' Format ?
        If RTFtab_format(nucol) > "" Then
            Str = VB6.Format(v, RTFtab_format(nucol))
            ' A value that formats to zero, e.g. 0.0004 with format "0.00" giving "0.00", is
            ' replaced according to NullValues: ChrZero gives "0", StrNull gives an empty cell,
            ' and any other mode keeps the formatted text.
            If DBLval(Str) = 0 Then
                Select Case NullValues
                    Case e_ZeroMode.ChrZero : Str = "0"
                    Case e_ZeroMode.StrNull : Str = ""
                End Select
            End If
            stri = "." : wStrRight(Str, stri)
            RTFtab_text(nucol) = Str
        Else
            ' Without a column format the scaled value is stored as is, with no null-value
            ' handling.
            RTFtab_text(nucol) = v
        End If

        ' The bold range is the single column nucol..nucol.
        RTFtab_set_bold(bold Or ValAdmWrapped, nucol, nucol)
    End Sub


    Public Sub rtfPimag(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, _
       ByRef nu1 As Short, _
       Optional ByRef cr As Boolean = True, _
       Optional ByRef nu2 As Short = 0, _
       Optional ByRef nu3 As Short = 0, _
       Optional ByRef nu4 As Short = 0)
#If EDIT <> 0 Then
        ' In the text path, only the first Pimag call follows cr; the extra numbers always end
        ' their line. In the RTF path, the texts are joined with spaces, trimmed and stripped of
        ' repeated spaces, so an empty text does not leave a double gap. A zero nu2..nu4 is
        ' skipped.
        If uRTF = False Or Nued > 0 Then
            Pimag(nu1, cr)
            If nu2 Then Pimag(nu2, True)
            If nu3 Then Pimag(nu3, True)
            If nu4 Then Pimag(nu4, True)
        Else ' rtf texte
            Dim s As String
            s = imag(nu1)
            If nu2 Then s = s & " " & imag(nu2)
            If nu3 Then s = s & " " & imag(nu3)
            If nu4 Then s = s & " " & imag(nu4)
            s = Trim(s) : DelMultiSpace(s)
            rtf.WriteTextS(s)
            If cr Then rtf.WriteParagraph()
        End If
#End If
    End Sub
    Public Sub rtfSTL(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, Optional ByVal Nb As Short = 1)
#If EDIT <> 0 Then
        ' ==================================
        ' Do a LINE <=> parametrable version
        ' ----------------------------------
        Dim i As Short
        ' Returns only when there is neither an RTF object nor a text channel. With Nb <= 0 the
        ' loop writes nothing.
        If rtf Is Nothing And Nued = 0 Then Exit Sub
        For i = 1 To Nb
            ' Unlike the other routines, this tests uRTF first, so with uRTF True the RTF
            ' paragraph is written even when Nued > 0. With uRTF False and Nued = 0 nothing is
            ' written.
            If uRTF = False Then
                If Nued > 0 Then
                    stl()
                End If
            Else
                rtf.WriteParagraph()
            End If
        Next
#End If
    End Sub

    Public Sub rtfPRINT(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByVal ligne As String, Optional ByRef cr As Boolean = True, Optional ByRef NoImag1 As Boolean = False, Optional ByRef NoMsgNum As Boolean = False)

#If EDIT <> 0 Then
        Dim nu As Short

        ' A numeric line is treated as a message number and replaced by its imag text, e.g. "125"
        ' becomes imag(125), unless NoImag1 is set.
        If IsNumeric(ligne) And Not NoImag1 Then nu = Val(ligne) : ligne = imag(nu)
        If Not NoMsgNum Then ligne = MsgNum(ligne)
        ' As in rtfSTL, the RTF path is chosen whenever uRTF is True, even if Nued > 0.
        If uRTF = False Then
            If Nued > 0 Then
                Print(Nued, ligne)
                If cr Then PrintLine(Nued)
            End If
        Else
            rtf.WriteTextS(ligne)
            If cr Then rtf.WriteParagraph()
        End If
#End If
    End Sub
    ''' <summary>
    ''' The rtfPrn wrappers differ only in the unit formatter applied to v before rtfPrnXXX adds it
    ''' after the label.
    ''' </summary>
    Public Sub rtfPrnSEC(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByVal ligne As String, ByRef v As Single, Optional ByVal Warning As Boolean = False)
#If EDIT <> 0 Then
        rtfPrnXXX(rtf, ligne, Format_SEC(v), Warning)
#End If
    End Sub
    Public Sub rtfPrnEFP(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByVal ligne As String, ByRef v As Single, Optional ByVal Warning As Boolean = False)
#If EDIT <> 0 Then
        rtfPrnXXX(rtf, ligne, Format_EFP(v), Warning)
#End If
    End Sub
    Public Sub rtfPrnDIM(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByVal ligne As String, ByRef v As Single, Optional ByVal Warning As Boolean = False)
#If EDIT <> 0 Then
        rtfPrnXXX(rtf, ligne, Format_DIM(v), Warning)
#End If
    End Sub
    Public Sub rtfPrnPRS(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByVal ligne As String, ByRef v As Single, Optional ByVal Warning As Boolean = False)
#If EDIT <> 0 Then
        rtfPrnXXX(rtf, ligne, Format_PRS(v), Warning)
#End If
    End Sub
    Public Sub rtfPrnPRSba(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByVal ligne As String, ByRef v As Single, Optional ByVal Warning As Boolean = False)
#If EDIT <> 0 Then
        rtfPrnXXX(rtf, ligne, Format_PRSba(v), Warning)
#End If
    End Sub
    Public Sub rtfPrnXXX(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByVal ligne As String, ByRef v As String, Optional ByVal Warning As Boolean = False)
#If EDIT <> 0 Then
        Dim nu As Short
        ' The numeric label is resolved here, so rtfPRINT receives the text plus the value rather
        ' than a bare number.
        If IsNumeric(ligne) Then nu = Val(ligne) : ligne = imag(nu)
        ' A warning writes the line in bold with a "!!!!!" marker, and bold is turned off again
        ' after the line.
        If Warning Then rtf.SetBold(True)
        rtfPRINT(rtf, ligne & v & IIf(Warning, "   !!!!!", ""))
        If Warning Then rtf.SetBold(False)
#End If
    End Sub


    Public Sub rtfPnusoutitre(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef nu As Short, _
    Optional ByVal suffix As String = "", _
    Optional ByRef line_before As Boolean = True, _
    Optional ByRef line_after As Boolean = True)

#If EDIT <> 0 Then
        Dim s As String

        s = imag(nu) & suffix

        ' The suffix is added after the message text, so it appears in both the text and the RTF
        ' subtitle.
        If uRTF = False Or Nued > 0 Then
            PsouTitre(s, line_before, line_after)
        Else
            rtfPsouTitre(rtf, s, line_before, line_after)
        End If
#End If
    End Sub
    Public Sub rtfPusin(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, _
       ByRef nu As Short, _
       Optional ByRef cr As Boolean = True)
#If EDIT <> 0 Then
        Dim s As String
        ' The RTF path replaces ";" with spaces, while the text channel receives the usin result
        ' unchanged.
        s = usin(imag(nu, False, True))
        If uRTF = False Or Nued > 0 Then
            Print(Nued, s)
            If cr Then PrintLine(Nued)
        Else
            s = Replace(s, ";", " ")
            rtf.WriteText(s)
            If cr Then rtf.WriteParagraph()
        End If
#End If
    End Sub
    Public Sub RTFtab_end(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, _
        Optional ByRef line_after As Boolean = False)
#If EDIT <> 0 Then
        ' A table exists only on the RTF path, so the text path has nothing to close. line_after
        ' adds one empty paragraph through rtfSTL.
        If uRTF = False Or Nued > 0 Then Exit Sub
        rtf.EndTable()
        If line_after Then rtfSTL(rtf)
#End If
    End Sub


    Public Sub rtfPusinS(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, _
       ByRef nu As Short, _
       Optional ByVal s1 As String = "", _
       Optional ByVal s2 As String = "", _
       Optional ByVal s3 As String = "", _
       Optional ByVal s4 As String = "")
#If EDIT <> 0 Then
        ' All four s slots are overwritten, so slots not given become empty instead of keeping
        ' text from an earlier call.
        s(1) = s1 : s(2) = s2 : s(3) = s3 : s(4) = s4
        If uRTF = False Or Nued > 0 Then
            Pusin(nu)
        Else
            rtfPusin(rtf, nu)
        End If
#End If
    End Sub
    Public Sub rtfPusinDIM(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, _
       ByRef nu As Short, _
       Optional ByVal V1 As Single = 0, _
       Optional ByVal V2 As Single = 0, _
       Optional ByVal V3 As Single = 0, Optional ByVal v4 As Single = 0)
#If EDIT <> 0 Then
        ' Every slot is formatted with the DIM unit, including defaults, so an omitted value
        ' becomes the formatted zero rather than an empty string.
        s(1) = Format_DIM(V1)
        s(2) = Format_DIM(V2)
        s(3) = Format_DIM(V3)
        s(4) = Format_DIM(v4)
        If uRTF = False Or Nued > 0 Then
            Pusin(nu)
        Else
            rtfPusin(rtf, nu)
        End If
#End If
    End Sub
    Public Sub rtfPsouTitre(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, ByRef l As String, Optional ByRef line_before As Boolean = True, Optional ByRef line_after As Boolean = True)
#If EDIT <> 0 Then
        If uRTF = False Or Nued > 0 Then
            PsouTitre(l, line_before, line_after)
        Else
            With rtf
                If line_before Then .WriteParagraph()
                ' tittit is appended to the subtitle once, then cleared at the end of the RTF
                ' branch. On the text path it is left unchanged here.
                rtf.WriteText(l & tittit) : .WriteParagraph()
                If line_after Then .WriteParagraph()
            End With
            tittit = ""
        End If
#End If
    End Sub


    Public Sub rtfPusinV1S2(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, _
       ByRef nu As Short, _
       ByVal V1 As Single, ByVal s2 As String)
#If EDIT <> 0 Then
        ' Only v(1) and s(2) are set; the other s and v slots keep whatever earlier calls left in
        ' them.
        v(1) = V1 : s(2) = s2
        If uRTF = False Or Nued > 0 Then
            Pusin(nu)
        Else
            rtfPusin(rtf, nu)
        End If
#End If
    End Sub
    Public Sub rtfPusinS1V2(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, _
       ByRef nu As Short, _
       ByVal s1 As String, ByVal V2 As Single)
#If EDIT <> 0 Then
        ' Mirror of rtfPusinV1S2 with the types swapped: only s(1) and v(2) are set.
        s(1) = s1 : v(2) = V2
        If uRTF = False Or Nued > 0 Then
            Pusin(nu)
        Else
            rtfPusin(rtf, nu)
        End If
#End If
    End Sub
    Public Sub rtfPusinV(ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine, _
       ByRef nu As Short, _
       Optional ByVal V1 As Single = 0, _
       Optional ByVal V2 As Single = 0, _
       Optional ByVal V3 As Single = 0, Optional ByVal v4 As Single = 0)
#If EDIT <> 0 Then
        ' All four v slots are overwritten; omitted values become 0.
        v(1) = V1 : v(2) = V2 : v(3) = V3 : v(4) = v4
        If uRTF = False Or Nued > 0 Then
            Pusin(nu)
        Else
            rtfPusin(rtf, nu)
        End If
#End If
    End Sub


    ''' <summary>
    ''' Writes one keyword line per setting to channel nu, in a fixed order. Booleans are written as
    ''' CShort values, so True is written as -1.
    ''' </summary>
    Public Sub SaveMisePage(ByRef nu As Short)
        Dim fich As String = ""
        Dim Dir As String = ""
        PrintLine(nu, "EDCMN_UNIT " & Ed_Unit)
        PrintLine(nu, "EDCMN_STP_AUTO " & CShort(Ed_STP_auto))
        PrintLine(nu, "NOTATIONS " & RTF_Notations)
        PrintLine(nu, "EDCMN_MARGES " & RTF_LeftMargin & " " & RTF_RightMargin & " " & RTF_BottomMargin & " " & RTF_TopMargin)
        PrintLine(nu, "EDCMN_PAPIER " & CShort(RTF_Landscape) & " " & RTF_PaperSize)
        ' Cv_FileName_NoBlanc splits each path into fich and Dir, which are written as "file dir".
        ' The same two variables are reused, so each call overwrites the previous pair.
        Cv_FileName_NoBlanc(CentralHeader, Dir, fich) : PrintLine(nu, "EDCMN_HEADER.CENTRAL " & fich & " " & Dir)
        Cv_FileName_NoBlanc(LeftFooter, Dir, fich) : PrintLine(nu, "EDCMN_FOOTER.LEFT    " & fich & " " & Dir)
        Cv_FileName_NoBlanc(CentralFooter, Dir, fich) : PrintLine(nu, "EDCMN_FOOTER.CENTRAL " & fich & " " & Dir)
        Cv_FileName_NoBlanc(RightFooter, Dir, fich) : PrintLine(nu, "EDCMN_FOOTER.RIGHT   " & fich & " " & Dir)
        PrintLine(nu, "EDCMN_LHEADER.LOGO_TYPE " & RTF_LeftHeader_LogoTyp)
        Cv_FileName_NoBlanc(RTF_LeftHeader_UserLogoFile, Dir, fich) : PrintLine(nu, "EDCMN_LHEADER.LOGO_FILE " & fich & " " & Dir)

        ' Writes one EDCMN_UNIT_ line per unit table, with the key naming the table.
        SaveMisePage_Unit(nu, RTF_cvDBI, "DBI")
        SaveMisePage_Unit(nu, RTF_cvDIS, "DIS")
        SaveMisePage_Unit(nu, RTF_cvDEN, "DEN")
        SaveMisePage_Unit(nu, RTF_cvSEC, "SEC")
        SaveMisePage_Unit(nu, RTF_cvROT, "ROT")
        SaveMisePage_Unit(nu, RTF_cvPNT, "PNT")
        SaveMisePage_Unit(nu, RTF_cvVOL, "VOL")
        SaveMisePage_Unit(nu, RTF_cvDEP, "DEP")
        SaveMisePage_Unit(nu, RTF_cvDIM, "DIM")
        SaveMisePage_Unit(nu, RTF_cvDIMba, "DIMBA")
        SaveMisePage_Unit(nu, RTF_cvDIM3, "DIM3")
        SaveMisePage_Unit(nu, RTF_cvDIM4, "DIM4")
        SaveMisePage_Unit(nu, RTF_cvEFS, "EFS")
        SaveMisePage_Unit(nu, RTF_cvEFL, "EFL")
        SaveMisePage_Unit(nu, RTF_cvEFP, "EFP")
        SaveMisePage_Unit(nu, RTF_cvMOM, "MOM")
        SaveMisePage_Unit(nu, RTF_cvPRS, "PRS")
        SaveMisePage_Unit(nu, RTF_cvPRSba, "PRSBA")
        SaveMisePage_Unit(nu, RTF_cvSRF, "SRF")
        SaveMisePage_Unit(nu, RTF_cvPRX, "PRX")
        SaveMisePage_Unit(nu, RTF_cvPRU, "PRU")
        SaveMisePage_Unit(nu, RTF_cvPDS, "PDS")
        SaveMisePage_Unit(nu, RTF_cvVIT, "VIT")
        SaveMisePage_Unit(nu, RTF_cvVLV, "VLV")
    End Sub


End Module
