' Holds the per-rubric layout settings of the RTF report and turns a rubric's title template into
' its printed heading. ReportStyle.LoadNote turns keyed note lines into style switches and column
' widths. Rubric.GCfg and GCfgON read a rubric's flags from COMMUN.Prog under keys built from its
' Name, and Rubric_END reads and writes one group of five flags the same way. When a rubric is
' printed, Start expands the title placeholders from the current file path, study data and case
' number, then prints the heading unless the style suppresses rubric names. It also adds an
' opening note and a screen print when they are enabled, and close adds the closing note. Name
' must be set before the configuration methods run, and for GCfg also UseTableHeader and LINtype,
' because keys, defaults and reads depend on them.
Option Strict Off
Option Explicit On
Imports TalbeTo.COMMUN

Partial Module RTF_module

    Partial Structure ReportStyle

        'RUBRICs
        'COLs width
        Public colGRP_NameWidth As Single

        ''' <summary>
        ''' Applies one note line: X1 is its key, v holds its numeric values and s its string
        ''' values. Unknown keys, and "NAME", change nothing.
        ''' </summary>
        Sub LoadNote(ByVal X1 As String, ByVal v() As Single, ByVal s() As String)
            Select Case X1
                Case "NAME"
                Case "NEVER_RUBRICNAMES"
                    ' Any nonzero value at index 2 suppresses the printing of rubric names, which
                    ' Start checks before printing the heading.
                    NeverRubricsNames = (v(2) <> 0) 'ne pas éditer les noms de Rubrics
                Case "RUBRICNAME", "RUBRICNAMES"
                    ' Asterisks stand for spaces in the stored text, so "<DIR>*-*<RUBRICTITLE>"
                    ' becomes "<DIR> - <RUBRICTITLE>"; the result is the template that Start
                    ' expands.
                    RubricName = Replace(s(2), "*", " ")

                ' Each widths key passes the whole value list to v2lst together with that table's
                ' width fields, name width first.
                Case "COLGRP_WIDTHS"
                    v2lst(v, 0, colGRP_NameWidth, colGRP_LstbarWidth)
                Case "COLCAS_WIDTHS"
                    v2lst(v, 0, colCAS_NameWidth, colCAS_TitleWidth)
                Case "COLSTR_WIDTHS"
                    v2lst(v, 0, colSTR_NameWidth, colSTR_TitleWidth)
                Case "COLSEC_WIDTHS"
                    v2lst(v, 0, colSEC_NameWidth)
                Case "COLMAT_WIDTHS"
                    v2lst(v, 0, colMAT_NameWidth)

                ' The Boolean linSTR_once goes through the Single l so it can be passed where
                ' v2lst takes numeric targets. Its current value (True becomes -1 under Option
                ' Strict Off) is what l holds if v2lst leaves it unchanged, and any nonzero result
                ' turns it back into True.
                Case "LINSTR"
                    Dim l As Single
                    l = linSTR_once
                    v2lst(v, 0, l)
                    linSTR_once = (l <> 0)

            End Select
        End Sub

    End Structure

    ''' <summary>
    ''' Five flags for one group of end columns, handled in all four methods in the same order: noe,
    ''' rel, att, noe_xg, noe_yg. Keeping that order identical keeps read, written, printed and
    ''' loaded lists aligned.
    ''' </summary>
    Structure Rubric_END

        ''' <summary>
        ''' Reads the five flags from Prog under the given key, with sDefault as fallback;
        ''' Rubric.GCfg calls it with keys such as RUBRICSTYLE.&lt;Name&gt;.COLGRP3.
        ''' </summary>
        Public Sub GCfg(ByVal key As String, ByVal sDefault As String)
            GCfgLstBln(Prog, key, sDefault, noe, rel, att, noe_xg, noe_yg)
        End Sub

        Public Sub WCfg(ByVal Key As String)
            WCfgLstBln(Prog, Key, noe, rel, att, noe_xg, noe_yg)
        End Sub
        ''' <summary>
        ''' Prints the flags as a list under key to output number nu through PrintLstInt.
        ''' </summary>
        Public Sub SaveLine(ByVal nu As Short, ByVal key As String)
            PrintLstInt(nu, key, noe, rel, att, noe_xg, noe_yg)
        End Sub
        ''' <summary>
        ''' Loads the flags from a value list, leaving v2lst's second argument at its default.
        ''' </summary>
        Public Sub LoadLine(ByVal v() As Single)
            v2lst(v, , noe, rel, att, noe_xg, noe_yg)
        End Sub


#Region "boolean variables"

        'main (internal) name column

        Public noe As Boolean
        Public rel As Boolean
        Public att As Boolean

        'definie sous un coude xg

        Public noe_xg As Boolean 'num elt
        Public noe_yg As Boolean 'ord elt

#End Region

    End Structure

    Partial Structure Rubric

        Public ok As Boolean 'true : Rubric accessible by user chosen menu
        Public Name As String 'name

        'titrage
        Public Title_NoLineBefore As Boolean
        Public TitleMode As Short ' <long> mode padav
        Public TitleDefault As String
        Public TitleUser As String 'user enterded title
        Public Title_NoLineAfter As Boolean
        Public UseLstCmb As Boolean 'false ==> LstCmbInt not authorised for this Rubric

        'tablehead
        Public UseTableHeader As Short
        Public PageJump As Boolean 'new page is mandatory before rubric rprinting
        Public TopNote As Boolean 'true ==> an optional text will be inserted at rubric bbeginning
        Public TableHeader As Short 'used & updated during rtf report edition
        Public PageJump2 As Boolean 'new page is mandatory after tablehead printing in rubric
        Public colhead1 As Boolean

        Public unit As e_EDunit 'TG,TL,Repere
        Public LstCmb As Boolean
        Public EndNote As Boolean
        Public NullValues As e_ZeroMode

        'cols locales
        Public useCOLgrp As Boolean
        Public colGRP_nu As Boolean
        Public colGRP_Name As Boolean
        Public colGRP_NameSecMat As Boolean
        Public colGRP_Lstbar As Boolean
        Public colGRP_Len As Boolean
        Public colGRP_NBtotal As Boolean
        Public colGRP_NBselec As Boolean
        Public colGRP_sec As Boolean
        Public colGRP_mat As Boolean
        Public colGRP_taux As Boolean
        Public colGRP_bold_ifWRbad As Boolean
        Public colGRP_bold_ifWRmax As Boolean
        Public colGRP_tauxCMBname As Boolean
        Public colGRP_tauxCMBdetail As Boolean
        Public colGRP_end0 As Rubric_END 'remark : end0="full width column", end1="current CmbMode"
        Public colGRP_end1 As Rubric_END

        Public useCOLbar As Boolean
        Public colBAR_nu As Boolean
        Public colBAR_Len As Boolean
        Public colBAR_sec As Boolean
        Public colBAR_mat As Boolean
        Public colBAR_taux As Boolean
        Public colBAR_tauxCMBname As Boolean
        Public colBAR_tauxCMBdetail As Boolean
        Public colBAR_end0 As Rubric_END 'remark : end0="full width column", end1="current CmbMode"
        Public colBAR_end1 As Rubric_END

        Public useCOLcas0 As Boolean
        Public colCAS0_nu As Boolean
        Public colCAS0_Name As Boolean
        Public colCAS0_Detail As Boolean
        Public colCAS0_NameDetail As Boolean
        Public useCOLcas1 As Boolean
        Public colCAS1_nu As Boolean
        Public colCAS1_Name As Boolean
        Public colCAS1_Detail As Boolean
        Public colCAS1_NameDetail As Boolean

        Public useCOLnoe As Boolean
        Public colNOE_nu As Boolean
        Public colNOE_xg As Boolean 'coord. x
        Public colNOE_yg As Boolean 'coord. y
        Public colNOE_APPname As Boolean
        Public colNOE_APPnu As Boolean
        Public colNOE_name As Boolean
        Public colNOE_PHAnu As Boolean
        Public colNOE_fileX As Boolean
        Public colNOE_fileY As Boolean
        Public colNOE_TYPname As Boolean

        Public useCOLstr As Boolean
        Public colSTR_label As Boolean
        Public colSTR_name As Boolean
        Public colSTR_title As Boolean
        Public colSTR_nb As Boolean
        Public colSTR_dir0 As Boolean
        Public colSTR_dir1 As Boolean
        Public colSTR_dir2 As Boolean

        Public useCOLniv As Boolean
        Public colNIV_nu As Boolean

        Public colNIV_yg As Boolean
        Public colNIV_yl As Boolean
        Public colNIV_ymin As Boolean
        Public colNIV_h As Boolean

        Public colNIV_lstNOE As Boolean
        Public colNIV_POUgrp As Boolean
        Public colNIV_POUbar As Boolean
        Public colNIV_POUsec As Boolean
        Public colNIV_POUgrpname As Boolean
        Public colNIV_POTgrp As Boolean
        Public colNIV_POTbar As Boolean

        'option impression ecran
        Public PRNSCR As COMMUN.PrnScrFormat
        Public PRNSCR_File As String

        'LIN (linear)
        Public UseECCombType As Boolean
        Public LINtype As Short
        Public LINsorting As COMMUN.e_sorting
        Public LINSortingInversed As Boolean
        Public ELU_main As Boolean 'els/elu combination type
        Public ELU_acc As Boolean
        Public ELU_sism As Boolean
        Public ELS_main As Boolean
        Public ELS_freq As Boolean
        Public ELS_qperm As Boolean

        ''' <summary>
        ''' Builds the rubric heading from the report style's title template, prints it, and emits
        ''' the optional opening note and screen print. rtf is the target document and suffix is
        ''' added to the title. nucas selects a case; the default -2147484, or any value below 1,
        ''' leaves the case placeholders untouched.
        ''' </summary>
        Public Sub Start(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing, Optional ByVal suffix As String = "", Optional ByVal nucas As Integer = -2147484)
            Dim n As Short
            Dim rub As String, tcas As String, fic As String, Lrub() As String, dir0 As String, dir1 As String
            Dim u As Short, i As Short


            ' An empty template falls back to the rubric title alone.
            rub = CurrentReportStyle.RubricName
            If rub = "" Then rub = "<RUBRICTITLE>"

            ' The current file path is split on backslashes. For C:\a\b\c.dat, Lrub is C:, a, b,
            ' c.dat and n is 3, so dir1 is b (the file's folder) and dir0 is a (its parent); with
            ' n of 1 or less, both stay empty.
            Lrub = Split(COMMUN.fic, "\")

            dir0 = ""
            dir1 = ""
            fic = COMMUN.ExtractNameFile(COMMUN.fic)
            n = UBound(Lrub)
            If n > 1 Then
                dir1 = Lrub(n - 1)
                dir0 = Lrub(n - 2)
            End If

            rub = Replace(rub, "<PDIR>", dir0)
            ' <PDIRk> counts folders upward from dir0: u = n-2-i maps i=1..n-2 to k=n-3..0, so in
            ' the example <PDIR0> becomes a. The next loop blanks <PDIRk> from k=n-2 up to 10,
            ' which in the example covers <PDIR1> to <PDIR10>.
            For i = CShort(1) To CShort(n - 2)
                u = n - 2 - i
                rub = Replace(rub, "<PDIR" & CStr(u) & ">", Lrub(i))
            Next i
            For i = CShort(n - 2) To CShort(10)
                u = i
                rub = Replace(rub, "<PDIR" & CStr(u) & ">", "")
            Next i
            rub = Replace(rub, "<DIR>", dir1)

            rub = Replace(rub, "<SHORTNAME>", COMMUN.RepPage)
            rub = Replace(rub, "<FILENAME>", fic)
            rub = Replace(rub, "<FILETITLE>", COMMUN.Etude)

            ' TitleMode 0 takes the default title and 1 the user title; any other value keeps the
            ' default set just above.
            tcas = TitleDefault
            Select Case TitleMode
                Case 0
                    tcas = TitleDefault
                Case 1
                    tcas = TitleUser
            End Select

            ' Any non-empty suffix compares greater than "", so it is appended after one space.
            ' This happens after the numeric check below, so a suffix such as "A" does not stop a
            ' numeric title from being looked up.

            rub = Replace(rub, "<RUBRICNAME>", Name)
            If IsNumeric(tcas) Then tcas = COMMUN.imag(CShort(Val(tcas)))
            If suffix > "" Then tcas = tcas & " " & Trim$(suffix)
            rub = Replace(rub, "<RUBRICTITLE>", tcas)

            ' Case placeholders are filled only for a positive case number, with name, number and
            ' title taken from COMMUN's case arrays at index nucas.
            If nucas > 0 Then
                rub = Replace(rub, "<CASE.NAME>", COMMUN.ncas(nucas))
                rub = Replace(rub, "<CASE.NUM>", CStr(nucas))
                rub = Replace(rub, "<CASE.TITLE>", COMMUN.tcas(nucas))
            End If

022:

            ' Trims the expanded heading and repeats the trim while wStrLeft(rub, "-") returns
            ' True. An empty heading leaves the loop at once, so wStrLeft is never called on it.
            rub = Trim$(rub)
            If rub = "" Then GoTo 2342
            If wStrLeft(rub, "-") Then GoTo 022
2342:

            'Rem ---  page title
            If Not (CurrentReportStyle.NeverRubricsNames) Then rtfPtitre(rtf, rub, "", False, False, (Title_NoLineAfter), (Title_NoLineBefore), PageJump, True)

            'renvoie le code de la rubrique
            If IsNumeric(rub) Then rub = COMMUN.imag(CShort(Val(rub)))

            ' The status bar shows the heading after a numeric heading has been replaced by its
            ' COMMUN.imag value, passed through COMMUN.MsgNum.
            MainForm._StatusBar_Panel1.Text = "rubrique en cours :" & COMMUN.MsgNum(rub)

            ' The opening note is read from the rubric's name with .Debut.txt appended, so a
            ' rubric named GRP uses GRP.Debut.txt; close uses .Fin.txt in the same way.
            If TopNote Then Ed_FicNota(Name & ".Debut.txt", rtf)

            ' The screen print runs only when a format other than None was configured, and it
            ' receives the same case number.
            If Me.PRNSCR <> PrnScrFormat.None Then
                Batch_PRNSCR(rtf, Me.PRNSCR, Me.PRNSCR_File, nucas)
            End If

        End Sub

        Public Sub close(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
            If EndNote = True Then Ed_FicNota(Name & ".Fin.txt", rtf)
        End Sub

        '--- lecture config dans le Prog
        Public Sub GCfgON(Optional ByVal bDefault As Boolean = False)
            ' Reads ok from RUBRICSTYLE.<Name>.ON with bDefault as fallback; Name must be set
            ' first because it is part of the key.
            Dim rootkey As String
            rootkey = "RUBRICSTYLE." & Name & "."
            Me.ok = GCfgInt(COMMUN.Prog, rootkey & "ON", bDefault)
        End Sub

        '--- sauvegarde config dans le Prog
        Public Sub WCfgON()
            ' Writes ok back under the same key that GCfgON reads.
            Dim rootkey As String
            rootkey = "RUBRICSTYLE." & Name & "."
            wcfgInt(COMMUN.Prog, rootkey & "ON", ok)
        End Sub

        ''' <summary>
        ''' Loads every setting of the rubric from Prog under RUBRICSTYLE.&lt;Name&gt;.; each
        ''' Optional parameter is the fallback string for one list key. A list key fills its flags
        ''' in the order they are passed, not the order the fields are declared: COLGRP1 gives Len
        ''' last, and COLNIV1 gives h second.
        ''' </summary>
        Public Sub GCfg(Optional ByVal ECCombType As String = "", _
                        Optional ByVal COLGRP1_default As String = "-1", _
                        Optional ByVal COLCAS0_default As String = "-1 -1", _
                        Optional ByVal COLNOE1_default As String = "-1", _
                        Optional ByVal COLGRP2_default As String = "", _
                        Optional ByVal COLGRP3_default As String = "", _
                        Optional ByVal COLGRP4_default As String = "", _
                        Optional ByVal COLGRP5_default As String = "", _
                        Optional ByVal COLSTR1_default As String = "", _
                        Optional ByVal COLSTR2_default As String = "", _
                        Optional ByVal COLNOE2_default As String = "", _
                        Optional ByVal COLBAR1_default As String = "-1", _
                        Optional ByVal COLBAR2_default As String = "", _
                        Optional ByVal COLBAR3_default As String = "", _
                        Optional ByVal COLBAR4_default As String = "", _
                        Optional ByVal COLBAR5_default As String = "", _
                        Optional ByVal COLCAS1_default As String = "", _
                        Optional ByVal COLNIV1_default As String = "-1 -1", _
                        Optional ByVal COLNIV2_default As String = "", _
                        Optional ByVal COLNIV3_default As String = "", _
                        Optional ByVal PRNSCR_default As COMMUN.PrnScrFormat = COMMUN.PrnScrFormat.None, _
                        Optional ByVal EndNote_Default As Boolean = False)


            Dim akey As String, bkey As String

            akey = "RUBRICSTYLE." & Name & "."
            bkey = akey & "TITLEMODE"
            ' TITLEMODE holds a list: the mode first, then the flags for no line before and no
            ' line after the title.
            GCfgLstInt(COMMUN.Prog, bkey, "", Me.TitleMode, Me.Title_NoLineBefore, Me.Title_NoLineAfter)
            Me.TitleUser = GCfgStr(COMMUN.Prog, akey & "TITLEUSER", "")

            Me.PageJump = GCfgInt(COMMUN.Prog, akey & "PAGEJUMP")
            Me.PageJump2 = GCfgInt(COMMUN.Prog, akey & "PAGEJUMP2")
            Me.TopNote = GCfgInt(COMMUN.Prog, akey & "TOPNOTE")
            ' COLHEAD and LSTCMB fall back to True; the other single flags use GCfgInt's own
            ' fallback when no default is passed.
            colhead1 = GCfgInt(COMMUN.Prog, akey & "COLHEAD", True)

            ' The table header setting falls back to UseTableHeader, which must therefore be set
            ' before GCfg is called.
            Me.TableHeader = GCfgInt(COMMUN.Prog, akey & "TABHEAD", UseTableHeader)

            ' UNIT falls back to 1 and NULLVAL to 2, and both are cast to their enums with CType,
            ' which keeps the stored number unchanged.
            unit = CType(GCfgInt(COMMUN.Prog, akey & "UNIT", 1), e_EDunit)

            Me.EndNote = GCfgInt(COMMUN.Prog, akey & "ENDNOTE", EndNote_Default)
            LstCmb = GCfgInt(COMMUN.Prog, akey & "LSTCMB", True)

            Me.PRNSCR = CType(GCfgInt(COMMUN.Prog, akey & "PRNSCR", PRNSCR_default), COMMUN.PrnScrFormat)
            Me.PRNSCR_File = GCfgStr(COMMUN.Prog, akey & "PRNSCR.FILE", "")
            Me.NullValues = CType(GCfgInt(COMMUN.Prog, akey & "NULLVAL", 2), e_ZeroMode)

            'LIN
            GCfgLstBln(COMMUN.Prog, akey & "EC_COMBTYPE", ECCombType, ELU_main, ELU_acc, ELU_sism, ELS_main, ELS_freq, ELS_qperm)

            'base
            GCfgLstBln(COMMUN.Prog, akey & "COLGRP1", COLGRP1_default, colGRP_nu, colGRP_Name, colGRP_Lstbar, colGRP_NBtotal, colGRP_NBselec, colGRP_Len)
            GCfgLstBln(COMMUN.Prog, akey & "COLGRP2", COLGRP2_default, colGRP_sec, colGRP_mat, colGRP_NameSecMat)

            ' End column groups are loaded by Rubric_END itself, which reads its five flags under
            ' COLGRP3/COLGRP4 and COLBAR3/COLBAR4.
            colGRP_end0.GCfg(akey & "COLGRP3", COLGRP3_default)
            colGRP_end1.GCfg(akey & "COLGRP4", COLGRP4_default)

            GCfgLstBln(COMMUN.Prog, akey & "COLGRP5", COLGRP5_default, colGRP_taux, colGRP_tauxCMBname, colGRP_tauxCMBdetail)

            GCfgLstBln(COMMUN.Prog, akey & "COLBAR1", COLBAR1_default, colBAR_nu, colBAR_Len)
            GCfgLstBln(COMMUN.Prog, akey & "COLBAR2", COLBAR2_default, colBAR_sec, colBAR_mat)

            colBAR_end0.GCfg(akey & "COLBAR3", COLBAR3_default)
            colBAR_end1.GCfg(akey & "COLBAR4", COLBAR4_default)

            GCfgLstBln(COMMUN.Prog, akey & "COLBAR5", COLBAR5_default, colBAR_taux, colBAR_tauxCMBname, colBAR_tauxCMBdetail)

            GCfgLstBln(COMMUN.Prog, akey & "COLCAS0", COLCAS0_default, colCAS0_nu, colCAS0_Name, colCAS0_Detail, colCAS0_NameDetail)
            GCfgLstBln(COMMUN.Prog, akey & "COLCAS1", COLCAS1_default, colCAS1_nu, colCAS1_Name, colCAS1_Detail, colCAS1_NameDetail)

            GCfgLstBln(COMMUN.Prog, akey & "COLNOE1", COLNOE1_default, colNOE_nu, colNOE_xg, colNOE_yg, colNOE_name, colNOE_PHAnu, colNOE_TYPname)
            GCfgLstBln(COMMUN.Prog, akey & "COLNOE2", COLNOE2_default, colNOE_APPname, colNOE_APPnu, colNOE_fileX, colNOE_fileY)

            GCfgLstBln(COMMUN.Prog, akey & "COLSTR1", COLSTR1_default, colSTR_label, colSTR_name, colSTR_title, colSTR_nb)
            GCfgLstBln(COMMUN.Prog, akey & "COLSTR2", COLSTR2_default, colSTR_dir0, colSTR_dir1, colSTR_dir2)

            GCfgLstBln(COMMUN.Prog, akey & "COLNIV1", COLNIV1_default, colNIV_nu, colNIV_h, colNIV_yg, colNIV_yl, colNIV_ymin)
            GCfgLstBln(COMMUN.Prog, akey & "COLNIV2", COLNIV2_default, colNIV_lstNOE, colNIV_POUgrp, colNIV_POUbar, colNIV_POUsec, colNIV_POUgrpname)
            GCfgLstBln(COMMUN.Prog, akey & "COLNIV3", COLNIV3_default, colNIV_POTgrp, colNIV_POTbar)

            ' Sorting is read only when LINtype is positive. GCfg does not set LINtype, so it must
            ' be assigned beforehand, or LINsorting and LINSortingInversed keep their current
            ' values.
            If Me.LINtype > 0 Then
                GCfgLstInt(COMMUN.Prog, akey & "LIN_SORTING", "", Me.LINsorting)
                GCfgLstBln(COMMUN.Prog, akey & "SORTING_INV", CStr(False), Me.LINSortingInversed)
            End If

        End Sub

    End Structure
End Module
