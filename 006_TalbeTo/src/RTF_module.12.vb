' Writes one rubric style's settings in two forms: SaveNote prints a text block to an already open
' file number, and WCfg stores keyed entries in the program configuration. Both follow the same
' order: title options, page and note flags, unit, combination list, end note, print-screen file,
' then optional groups. Each optional group is written only when its use flag is set, or for
' sorting when LINtype is positive. Boolean flags become integers through CShort in the text
' block, where True gives -1 and False gives 0, while WCfg passes column flags to WCfgLstBln as
' Booleans.
Option Strict Off
Option Explicit On

Imports ML_COMMON.COMMUN
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports VB6 = Microsoft.VisualBasic.Compatibility

Partial Module RTF_module
    Partial Structure Rubric
        '---
        'BARRE:
        'CAS0:
        'CAS1:
        'NOE:
        'NOM_STR:
        'NIV:

        'PRINT SCREEN

        'LINES
        'LimitState or PostProc

        '==============================================================================
        Public Sub SaveNote(ByVal nu As Short)
            ' st0 and st receive the title in the form that is printed on the TITLEUSER line.
            Dim st0 As String, st As String
            '-----------------------------------------------------------------------------
            COMMUN.PrintLine(nu)
            '-----------------------------------------------------------------------------
            COMMUN.PrintLine(nu, "WITH RUBRICSTYLE." & Name)
            ' PrintLstInt takes a fixed-length list of values, so every call fills the slots it
            ' does not use with 32767, the largest Short. For example, ok = True is written as -1.
            PrintLstInt(nu, ".ON   ", CShort(ok), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)

            ' The title mode is already a Short, and the two flags that follow it share the same
            ' line.
            PrintLstInt(nu, ".TITLEMODE   ", TitleMode, CShort(Title_NoLineBefore), CShort(Title_NoLineAfter), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)
            ' st0 starts as "*" and st as the raw title, so the printed line is whatever
            ' Cv_FileName_NoBlanc leaves in these two variables, joined by one space.
            st0 = "*"
            st = TitleUser
            Cv_FileName_NoBlanc(TitleUser, st, st0)
            COMMUN.PrintLine(nu, ".TITLEUSER   ", st0 & " " & st)

            ' PageJump and PageJump2 are written on separate lines, each holding one value.
            PrintLstInt(nu, ".PAGEJUMP  ", CShort(PageJump), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)
            PrintLstInt(nu, ".PAGEJUMP2 ", CShort(PageJump2), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)
            PrintLstInt(nu, ".TOPNOTE   ", CShort(TopNote), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)
            PrintLstInt(nu, ".COLHEAD   ", CShort(colhead1), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)

            ' TableHeader is passed without CShort, unlike the Boolean flags around it.
            PrintLstInt(nu, ".TABHEAD   ", TableHeader, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)
            PrintLstInt(nu, ".NULLVAL ", CShort(NullValues), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)

            PrintLstInt(nu, ".UNIT      ", CShort(unit), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)
            PrintLstInt(nu, ".LSTCMB    ", CShort(LstCmb), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)
            PrintLstInt(nu, ".ENDNOTE   ", CShort(EndNote), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)

            PrintLstInt(nu, ".PRNSCR    ", CShort(PRNSCR), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)
            ' Replace starts at position 1 with count -1, so every space in the path becomes "*"
            ' and the path has no blanks on the line. For example, "my file.bmp" becomes
            ' "my*file.bmp".
            COMMUN.PrintLine(nu, ".PRNSCR.FILE  ", COMMUN.Replace(PRNSCR_File, " ", "*", 1, -1, CompareMethod.Binary))

            ' The combination-type line holds six values in a fixed order: three ELU flags, then
            ' three ELS flags. It appears only when UseECCombType is set.
            If UseECCombType Then
                'LimitState or PostProc
                PrintLstInt(nu, ".EC_COMBTYPE  ", CShort(ELU_main), CShort(ELU_acc), CShort(ELU_sism), CShort(ELS_main), CShort(ELS_freq), CShort(ELS_qperm), 32767, 32767, 32767, 32767, 32767)
            End If
            '-----------------------------------------------------------------------------

            If useCOLgrp Then
                ' The group columns take five lines, COLGRP1 to COLGRP5, all controlled by the
                ' same useCOLgrp flag.
                PrintLstInt(nu, ".COLGRP1  ", CShort(colGRP_nu), CShort(colGRP_Name), CShort(colGRP_Lstbar), CShort(colGRP_NBtotal), CShort(colGRP_NBselec), CShort(colGRP_Len), 32767, 32767, 32767, 32767, 32767)
            End If
            If useCOLgrp Then PrintLstInt(nu, ".COLGRP2  ", CShort(colGRP_sec), CShort(colGRP_mat), CShort(colGRP_NameSecMat), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)
            ' The two end settings are objects that write their own line under the label they are
            ' given, between the second and fifth group lines.
            If useCOLgrp Then colGRP_end0.SaveLine(nu, ".COLGRP3  ")
            If useCOLgrp Then colGRP_end1.SaveLine(nu, ".COLGRP4  ")
            If useCOLgrp Then PrintLstInt(nu, ".COLGRP5  ", CShort(colGRP_taux), CShort(colGRP_tauxCMBname), CShort(colGRP_tauxCMBdetail), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)
            If useCOLbar Then PrintLstInt(nu, ".COLBAR1  ", CShort(colBAR_nu), CShort(colBAR_Len), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)
            If useCOLbar Then PrintLstInt(nu, ".COLBAR2  ", CShort(colBAR_sec), CShort(colBAR_mat), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)
            If useCOLbar Then colBAR_end0.SaveLine(nu, ".COLBAR3  ")
            If useCOLbar Then colBAR_end1.SaveLine(nu, ".COLBAR4  ")
            If useCOLbar Then PrintLstInt(nu, ".COLBAR5  ", CShort(colBAR_taux), CShort(colBAR_tauxCMBname), CShort(colBAR_tauxCMBdetail), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)
            ' The two load-case column sets use the same four fields each and differ only in their
            ' label and use flag.
            If useCOLcas0 Then PrintLstInt(nu, ".COLCAS0 ", CShort(colCAS0_nu), CShort(colCAS0_Name), CShort(colCAS0_Detail), CShort(colCAS0_NameDetail), 32767, 32767, 32767, 32767, 32767, 32767, 32767)
            If useCOLcas1 Then PrintLstInt(nu, ".COLCAS1 ", CShort(colCAS1_nu), CShort(colCAS1_Name), CShort(colCAS1_Detail), CShort(colCAS1_NameDetail), 32767, 32767, 32767, 32767, 32767, 32767, 32767)
            If useCOLnoe Then PrintLstInt(nu, ".COLNOE1  ", CShort(colNOE_nu), CShort(colNOE_xg), CShort(colNOE_yg), CShort(colNOE_name), CShort(colNOE_PHAnu), CShort(colNOE_TYPname), 32767, 32767, 32767, 32767, 32767)
            If useCOLnoe Then PrintLstInt(nu, ".COLNOE2  ", CShort(colNOE_APPname), CShort(colNOE_APPnu), CShort(colNOE_fileX), CShort(colNOE_fileY), 32767, 32767, 32767, 32767, 32767, 32767, 32767)
            If useCOLstr Then PrintLstInt(nu, ".COLSTR1  ", CShort(colSTR_label), CShort(colSTR_name), CShort(colSTR_title), CShort(colSTR_nb), 32767, 32767, 32767, 32767, 32767, 32767, 32767)
            If useCOLstr Then PrintLstInt(nu, ".COLSTR2  ", CShort(colSTR_dir0), CShort(colSTR_dir1), CShort(colSTR_dir2), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)
            ' The level columns are split over three lines of five, five and two flags.
            If useCOLniv Then PrintLstInt(nu, ".COLNIV1  ", CShort(colNIV_nu), CShort(colNIV_h), CShort(colNIV_yg), CShort(colNIV_yl), CShort(colNIV_ymin), 32767, 32767, 32767, 32767, 32767, 32767)
            If useCOLniv Then PrintLstInt(nu, ".COLNIV2  ", CShort(colNIV_lstNOE), CShort(colNIV_POUgrp), CShort(colNIV_POUbar), CShort(colNIV_POUsec), CShort(colNIV_POUgrpname), 32767, 32767, 32767, 32767, 32767, 32767)
            If useCOLniv Then PrintLstInt(nu, ".COLNIV3  ", CShort(colNIV_POTgrp), CShort(colNIV_POTbar), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)

            ' Sorting lines are written only when LINtype is positive. A zero or negative type
            ' leaves out both LIN_SORTING and SORTING_INV.
            If LINtype > 0 Then
                PrintLstInt(nu, ".LIN_SORTING ", CShort(LINsorting), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)
                PrintLstInt(nu, ".SORTING_INV ", CShort(LINSortingInversed), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)
            End If
            ' A closing blank line ends the block.
            COMMUN.PrintLine(nu)

        End Sub

        '==============================================================================
        Public Sub WCfg()
            Dim s0 As String

            ' Every key is prefixed with the style name. For example, Name "A" gives
            ' "RUBRICSTYLE.A.TITLEMODE".
            s0 = "RUBRICSTYLE." & Name & "."
            ' Here the unused slots of the list are padded with 0 rather than the 32767 used by
            ' SaveNote. Unlike SaveNote, WCfg writes no ON entry.
            WCfgLstInt(Prog, s0 & "TITLEMODE", TitleMode, CShort(Title_NoLineBefore), CShort(Title_NoLineAfter), 0, 0, 0, 0, 0, 0)
            ' The title is stored as it stands, without the Cv_FileName_NoBlanc step that SaveNote
            ' applies.
            WCfgStr(Prog, s0 & "TITLEUSER", TitleUser, False)
            wcfgInt(Prog, s0 & "PAGEJUMP", CShort(PageJump))
            wcfgInt(Prog, s0 & "PAGEJUMP2", CShort(PageJump2))
            wcfgInt(Prog, s0 & "TOPNOTE", CShort(TopNote))
            wcfgInt(Prog, s0 & "COLHEAD", CShort(colhead1))
            wcfgInt(Prog, s0 & "TABHEAD", TableHeader)
            wcfgInt(Prog, s0 & "UNIT", CShort(unit))
            wcfgInt(Prog, s0 & "LSTCMB", CShort(LstCmb))
            wcfgInt(Prog, s0 & "ENDNOTE", CShort(EndNote))

            wcfgInt(Prog, s0 & "PRNSCR", CShort(PRNSCR))
            ' NULLVAL is written after PRNSCR here, while SaveNote writes it right after TABHEAD.
            ' Keys are named, so the order differs only in the stored sequence.
            wcfgInt(Prog, s0 & "NULLVAL", CShort(NullValues))
            ' The print-screen path is stored with its spaces, unlike the "*"-substituted form in
            ' the text block.
            WCfgStr(Prog, s0 & "PRNSCR.FILE", PRNSCR_File, False)

            If UseECCombType Then
                ' This list carries the same six combination flags as the text block, followed by
                ' three zero slots.
                WCfgLstInt(Prog, s0 & "EC_COMBTYPE", CShort(ELU_main), CShort(ELU_acc), CShort(ELU_sism), CShort(ELS_main), CShort(ELS_freq), CShort(ELS_qperm), 0, 0, 0)
            End If

            ' Column flags are passed as Booleans to WCfgLstBln, with False filling the unused
            ' slots, whereas SaveNote converts them to Short first.
            If useCOLgrp Then WCfgLstBln(Prog, s0 & "COLGRP1", colGRP_nu, colGRP_Name, colGRP_Lstbar, colGRP_NBtotal, colGRP_NBselec, colGRP_Len, False, False, False, False, False)
            If useCOLgrp Then WCfgLstBln(Prog, s0 & "COLGRP2", colGRP_sec, colGRP_mat, colGRP_NameSecMat, False, False, False, False, False, False, False, False)
            ' The end objects build their own entries from the key they are given, for example
            ' "RUBRICSTYLE.A.COLGRP3".
            If useCOLgrp Then colGRP_end0.WCfg(s0 & "COLGRP3")
            If useCOLgrp Then colGRP_end1.WCfg(s0 & "COLGRP4")
            If useCOLgrp Then WCfgLstBln(Prog, s0 & "COLGRP5", colGRP_taux, colGRP_tauxCMBname, colGRP_tauxCMBdetail, False, False, False, False, False, False, False, False)
            If useCOLbar Then WCfgLstBln(Prog, s0 & "COLBAR1", colBAR_nu, colBAR_Len, False, False, False, False, False, False, False, False, False)
            If useCOLbar Then WCfgLstBln(Prog, s0 & "COLBAR2", colBAR_sec, colBAR_mat, False, False, False, False, False, False, False, False, False)
            If useCOLbar Then colBAR_end0.WCfg(s0 & "COLBAR3")
            If useCOLbar Then colBAR_end1.WCfg(s0 & "COLBAR4")
            If useCOLbar Then WCfgLstBln(Prog, s0 & "COLBAR5", colBAR_taux, colBAR_tauxCMBname, colBAR_tauxCMBdetail, False, False, False, False, False, False, False, False)
            If useCOLcas0 Then WCfgLstBln(Prog, s0 & "COLCAS0", colCAS0_nu, colCAS0_Name, colCAS0_Detail, colCAS0_NameDetail, False, False, False, False, False, False, False)
            If useCOLcas1 Then WCfgLstBln(Prog, s0 & "COLCAS1", colCAS1_nu, colCAS1_Name, colCAS1_Detail, colCAS1_NameDetail, False, False, False, False, False, False, False)
            If useCOLnoe Then WCfgLstBln(Prog, s0 & "COLNOE1", colNOE_nu, colNOE_xg, colNOE_yg, colNOE_name, colNOE_PHAnu, colNOE_TYPname, False, False, False, False, False)
            If useCOLnoe Then WCfgLstBln(Prog, s0 & "COLNOE2", colNOE_APPname, colNOE_APPnu, colNOE_fileX, colNOE_fileY, False, False, False, False, False, False, False)
            If useCOLstr Then WCfgLstBln(Prog, s0 & "COLSTR1", colSTR_label, colSTR_name, colSTR_title, colSTR_nb, False, False, False, False, False, False, False)
            If useCOLstr Then WCfgLstBln(Prog, s0 & "COLSTR2", colSTR_dir0, colSTR_dir1, colSTR_dir2, False, False, False, False, False, False, False, False)
            ' The level columns keep the three-key split used in the text block.
            If useCOLniv Then WCfgLstBln(Prog, s0 & "COLNIV1", colNIV_nu, colNIV_h, colNIV_yg, colNIV_yl, colNIV_ymin, False, False, False, False, False, False)
            If useCOLniv Then WCfgLstBln(Prog, s0 & "COLNIV2", colNIV_lstNOE, colNIV_POUgrp, colNIV_POUbar, colNIV_POUsec, colNIV_POUgrpname, False, False, False, False, False, False)
            If useCOLniv Then WCfgLstBln(Prog, s0 & "COLNIV3", colNIV_POTgrp, colNIV_POTbar, False, False, False, False, False, False, False, False, False)

            ' The same LINtype > 0 rule applies here as in SaveNote.
            If LINtype > 0 Then
                WCfgLstInt(Prog, s0 & "LIN_SORTING", CShort(LINsorting), 0, 0, 0, 0, 0, 0, 0, 0)
                ' The inversed-sorting flag is stored as a Boolean list here, while SaveNote
                ' writes it as an integer.
                WCfgLstBln(Prog, s0 & "SORTING_INV", LINSortingInversed, False, False, False, False, False, False, False, False, False, False)
            End If
        End Sub

    End Structure
End Module
