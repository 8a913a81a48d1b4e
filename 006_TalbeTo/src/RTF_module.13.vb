' Reads saved rubric style settings back into a Rubric, and declares enums and a column-unit
' structure for the RTF output code. LoadNote gets one saved line split into a key array X and a
' value array v. When X(1) carries this rubric's RUBRICSTYLE prefix, it picks a case by key and
' stores the values into the matching fields, mostly through v2lst or the LoadLine of the end
' records. The enums and t_tabunit only declare types.
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports TalbeTo.COMMUN
Imports TalbeTo.commun_mdb
Imports System.ComponentModel

Partial Module RTF_module

	'-------------  RUBRIQUES  --------------------------------
	Partial Public Structure Rubric

        '.COLHEAD

        '.EDIT NUM

        '.LSTCMB

        '.COLGRP

        '.COLBAR

        '.COLNOE

        '.COLSTR

        '.COLNIV
        'table supp

        '.Tri

        '.LOAD OFF

        Public Function LoadNote(ByVal v() As Single, ByVal X() As String) As Boolean

            ' Only lines whose key starts with RUBRICSTYLE, this rubric's Name and a dot are
            ' handled. For these the function returns True, even when the key matches no case.
            ' Other lines reach End Function without a Return, so the result is the Boolean
            ' default, False.
            If wStrLeft(X(1), "RUBRICSTYLE." & Name & ".") Then
                ' Each case compares X(1) with a bare key such as ON or TITLEMODE, without the
                ' RUBRICSTYLE prefix.
                Select Case X(1)
                    Case "ON"
                        ' ok becomes True for any nonzero v(2) and False only for exactly 0.
                        ok = v(2) <> 0

                    Case "TITLEMODE"
                        ' CShort rounds the Single value, so 2.6 gives 3. v(3) and v(4) are read
                        ' as flags, where nonzero means True.
                        TitleMode = CShort(v(2))

                        Title_NoLineBefore = (v(3) <> 0)
                        Title_NoLineAfter = (v(4) <> 0)
                    Case "TITLEUSER"
                        ' X(2) names a token that stands for a space in the saved title. With X(2)
                        ' as "_" and X(3) as "My_Title", TitleUser becomes "My Title".
                        Dim ancien As String = X(2)
                        Dim neuf As String = X(3)
                        TitleUser = Replace(neuf, ancien, " ")

                    Case "PAGEJUMP" : v2lst(v, 0, PageJump)
                    Case "PAGEJUMP2" : v2lst(v, 0, PageJump2)
                    Case "TOPNOTE" : v2lst(v, 0, TopNote)

                    Case "COLHEAD" : v2lst(v, 0, colhead1)
                    Case "TABHEAD" : v2lst(v, 0, TableHeader)
                    Case "NULLVAL" : v2lst(v, 0, NullValues)

                    Case "UNIT" : v2lst(v, 0, Me.unit)

                        '  ------------------
                    Case "ENDNOTE" : v2lst(v, 0, EndNote)
                        '  ------------------
                    Case "LSTCMB" : v2lst(v, 0, LstCmb)
                    Case "PRNSCR" : v2lst(v, 0, PRNSCR)

                        '  ------------------
                    Case "EC_COMBTYPE" : v2lst(v, 0, ELU_main, ELU_acc, ELU_sism, ELS_main, ELS_freq, ELS_qperm)

                        '  ------------------
                    Case "COLSTR1" : v2lst(v, 0, colSTR_label, colSTR_name, colSTR_title, colSTR_nb)

                    Case "COLSTR2" : v2lst(v, 0, colSTR_dir0, colSTR_dir1, colSTR_dir2)

                        '  ------------------
                    Case "COLNIV1" : v2lst(v, 0, colNIV_nu, colNIV_h, colNIV_yg, colNIV_yl, colNIV_ymin)

                    ' The flags follow the order of the saved line, not the declaration order.
                    ' COLNIV1 takes h before yg, and POTgrp and POTbar come only in COLNIV3.
                    Case "COLNIV2" : v2lst(v, 0, colNIV_lstNOE, colNIV_POUgrp, colNIV_POUbar, colNIV_POUsec, colNIV_POUgrpname)

                    Case "COLNIV3" : v2lst(v, 0, colNIV_POTgrp, colNIV_POTbar)

                        '  ------------------
                    Case "COLGRP1" : v2lst(v, 0, colGRP_nu, colGRP_Name, colGRP_Lstbar, colGRP_NBtotal, colGRP_NBselec, colGRP_Len)

                    Case "COLGRP2" : v2lst(v, 0, colGRP_sec, colGRP_mat, colGRP_NameSecMat)

                    ' COLGRP3 and COLGRP4 pass the whole value array to the LoadLine of end0 and
                    ' end1, so each line fills one end record.
                    Case "COLGRP3" : colGRP_end0.LoadLine(v)
                    Case "COLGRP4" : colGRP_end1.LoadLine(v)

                    Case "COLGRP5" : v2lst(v, 0, colGRP_taux, colGRP_tauxCMBname, colGRP_tauxCMBdetail)

                        '  ------------------
                    Case "COLBAR1" : v2lst(v, 0, colBAR_nu, colBAR_Len)
                    Case "COLBAR2" : v2lst(v, 0, colBAR_sec, colBAR_mat)
                    ' COLBAR3 and COLBAR4 fill the bar end records the same way as the group ones.
                    Case "COLBAR3" : colBAR_end0.LoadLine(v)
                    Case "COLBAR4" : colBAR_end1.LoadLine(v)
                    Case "COLBAR5" : v2lst(v, 0, colBAR_taux, colBAR_tauxCMBname, colBAR_tauxCMBdetail)

                        '  ------------------
                    Case "COLCAS0" : v2lst(v, 0, colCAS0_nu, colCAS0_Name, colCAS0_Detail, colCAS0_NameDetail)

                    Case "COLCAS1" : v2lst(v, 0, colCAS1_nu, colCAS1_Name, colCAS1_Detail, colCAS1_NameDetail)

                        '  ------------------
                    Case "COLNOE1" : v2lst(v, 0, colNOE_nu, colNOE_xg, colNOE_yg, colNOE_name, colNOE_PHAnu, colNOE_TYPname)
                    Case "COLNOE2" : v2lst(v, 0, colNOE_APPname, colNOE_APPnu, colNOE_fileX, colNOE_fileY)

                        '  ------------------
                    Case "LIN_SORTING" : v2lst(v, 0, LINsorting)

                    Case "SORTING_INV" : v2lst(v, 0, LINSortingInversed)

                        '  ------------------
                    Case "PRNSCR.FILE" : PRNSCR_File = Replace(X(2), "*", " ")

                End Select

                Return True
            End If

        End Function

    End Structure

	'---------------- END STRUCTURES ----------------

    Public Enum e_EDunit
        ''' <summary>
        ''' The values are explicit, so the number stored for each member does not depend on
        ''' declaration order.
        ''' </summary>
        never = 0
        always = 1
        once = 2
    End Enum

    ''' <summary>
    ''' No values are given, so the members take 0, 1 and 2 in declaration order, and reordering
    ''' them changes their numbers.
    ''' </summary>
    Public Enum e_ZeroMode
        formated
        ChrZero
        StrNull
    End Enum

    Public Enum e_periphRTF
        file = 0
        editor = 1
        print = 2
        PDF = 3
        ''' <summary>
        ''' EXCEL is 5, and no member has the value 4.
        ''' </summary>
        EXCEL = 5
    End Enum


    '.EDIT NUM
    '------------------------------
    Public Structure t_tabunit
        ''' <summary>
        ''' Each instance describes one numeric column: a label, a scale coefficient, a format
        ''' string, a width for RTF output, a width in characters for text output, and a title.
        ''' </summary>
        Public Label As String  '"Force"
        Public coef As Single      '   1000
        Public Forma As String       '"0.0 "
        Public RTFwidth As Single   '830
        Public TXTwidth As Single   'char
        Public titre As String    'titre
    End Structure

End Module
