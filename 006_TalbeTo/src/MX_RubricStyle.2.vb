' Moves report style options between this dialog's check boxes and the shared Style object, and
' runs the dialog's commands. IO walks fixed pairs of a check box and a Style field and hands each
' pair, with the op code, to IO_chk. A group of pairs is visited only when Style's matching use
' flag is set. xcmd dispatches a command string: MINI and MAXI set the controls in bulk through
' Check_All and IO, QUITTER closes with ok False, and VALIDER runs IO with "L", copies combo and
' text settings into Style, calls Style.WCfg and closes with ok True.
Partial Public Class MX_RubricStyle
    Inherits System.Windows.Forms.Form

#Region "Init"

    ''' <summary>
    ''' Init ou réaffectaion des données du forms
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub IO(ByRef op As String, Optional ByRef NoModifDétails As Boolean = False)

        ' Every call passes op on unchanged, so all pairs are handled under the same op value;
        ' these title and page-break pairs are visited whatever the use flags hold.
        IO_chk(chk_Title_NoLineBefore, Style.Title_NoLineBefore, op)
        IO_chk(chk_Title_NoLineAfter, Style.Title_NoLineAfter, op)

        IO_chk(chk_PageJump, Style.PageJump, op)
        IO_chk(chk_ColHead1, Style.colhead1, op)
        IO_chk(chk_NoteDebut, Style.TopNote, op)
        IO_chk(chk_NoteFin, Style.EndNote, op)
        IO_chk(chk_lstcmb, Style.LstCmb, op)
        IO_chk(chk_PageJumpBetweenTables, Style.PageJump2, op)

        ' Each If block below gates one group: when the Style use flag is False, IO skips that
        ' group, leaving those check boxes and those Style fields as they were.
        If Style.UseECCombType Then
            IO_chk(chk_ELU_main, Style.ELU_main, op)
            IO_chk(chk_ELU_acc, Style.ELU_acc, op)
            IO_chk(chk_ELU_sism, Style.ELU_sism, op)
            IO_chk(chk_ELS_main, Style.ELS_main, op)
            IO_chk(chk_ELS_freq, Style.ELS_freq, op)
            IO_chk(chk_ELS_qperm, Style.ELS_qperm, op)
        End If
        If Style.useCOLgrp Then
            IO_chk(chk_colGRP_nu, Style.colGRP_nu, op)
            IO_chk(chk_colGRP_name, Style.colGRP_Name, op)
            IO_chk(chk_colGRP_NameSecMat, Style.colGRP_NameSecMat, op)
            IO_chk(chk_colGRP_lstbar, Style.colGRP_Lstbar, op)
            IO_chk(chk_colGRP_Len, Style.colGRP_Len, op)
            IO_chk(chk_colGRP_NBtotal, Style.colGRP_NBtotal, op)
            IO_chk(chk_colGRP_NBselec, Style.colGRP_NBselec, op)
            IO_chk(chk_colGRP_sec, Style.colGRP_sec, op)
            IO_chk(chk_colGRP_mat, Style.colGRP_mat, op)
            IO_chk(chk_colGRP_taux, Style.colGRP_taux, op)
            IO_chk(chk_colGRP_tauxCMBname, Style.colGRP_tauxCMBname, op)
            IO_chk(chk_colGRP_tauxCMBdetail, Style.colGRP_tauxCMBdetail, op)
            ' The end columns are nested fields: end0 and end1 each hold noe, rel, att, noe_xg and
            ' noe_yg, so the two ends are handled by two parallel sets of five pairs.
            IO_chk(chk_colGRP_noe0, Style.colGRP_end0.noe, op)
            IO_chk(chk_colGRP_rel0, Style.colGRP_end0.rel, op)
            IO_chk(chk_colGRP_att0, Style.colGRP_end0.att, op)
            IO_chk(chk_colGRP_noe0_xg, Style.colGRP_end0.noe_xg, op)
            IO_chk(chk_colGRP_noe0_yg, Style.colGRP_end0.noe_yg, op)
            IO_chk(chk_colGRP_noe1, Style.colGRP_end1.noe, op)
            IO_chk(chk_colGRP_rel1, Style.colGRP_end1.rel, op)
            IO_chk(chk_colGRP_att1, Style.colGRP_end1.att, op)
            IO_chk(chk_colGRP_noe1_xg, Style.colGRP_end1.noe_xg, op)
            IO_chk(chk_colGRP_noe1_yg, Style.colGRP_end1.noe_yg, op)
        End If
        If Style.useCOLbar Then
            IO_chk(chk_colBAR_nu, Style.colBAR_nu, op)
            IO_chk(chk_colBAR_len, Style.colBAR_Len, op)
            IO_chk(chk_colBAR_sec, Style.colBAR_sec, op)
            IO_chk(chk_colBAR_mat, Style.colBAR_mat, op)
            IO_chk(chk_colBAR_taux, Style.colBAR_taux, op)
            IO_chk(chk_colBAR_tauxCMBname, Style.colBAR_tauxCMBname, op)
            IO_chk(chk_colBAR_tauxCMBdetail, Style.colBAR_tauxCMBdetail, op)
            IO_chk(chk_colBAR_noe0, Style.colBAR_end0.noe, op)
            IO_chk(chk_colBAR_rel0, Style.colBAR_end0.rel, op)
            IO_chk(chk_colBAR_att0, Style.colBAR_end0.att, op)
            IO_chk(chk_colBAR_noe0_xg, Style.colBAR_end0.noe_xg, op)
            IO_chk(chk_colBAR_noe0_yg, Style.colBAR_end0.noe_yg, op)
            IO_chk(chk_colBAR_noe1, Style.colBAR_end1.noe, op)
            IO_chk(chk_colBAR_rel1, Style.colBAR_end1.rel, op)
            IO_chk(chk_colBAR_att1, Style.colBAR_end1.att, op)
            IO_chk(chk_colBAR_noe1_xg, Style.colBAR_end1.noe_xg, op)
            IO_chk(chk_colBAR_noe1_yg, Style.colBAR_end1.noe_yg, op)
        End If
        If Style.useCOLcas0 Then
            IO_chk(chk_colCAS0_nu, Style.colCAS0_nu, op)
            IO_chk(chk_colCAS0_name, Style.colCAS0_Name, op)
            IO_chk(chk_colCAS0_Detail, Style.colCAS0_Detail, op)
            IO_chk(chk_colCAS0_NameDetail, Style.colCAS0_NameDetail, op)
        End If
        If Style.useCOLcas1 Then
            IO_chk(chk_colCAS1_nu, Style.colCAS1_nu, op)
            IO_chk(chk_colCAS1_name, Style.colCAS1_Name, op)
            IO_chk(chk_colCAS1_title, Style.colCAS1_Detail, op)
            IO_chk(chk_colCAS1_NameDetail, Style.colCAS1_NameDetail, op)
        End If
        If Style.useCOLnoe Then
            IO_chk(chk_colNOE_nu, Style.colNOE_nu, op)
            IO_chk(chk_colNOE_TYPname, Style.colNOE_TYPname, op)
            IO_chk(chk_colNOE_name, Style.colNOE_name, op)
            IO_chk(chk_colNOE_XG, Style.colNOE_xg, op)
            IO_chk(chk_colNOE_YG, Style.colNOE_yg, op)
            IO_chk(chk_colNOE_APPdetail, Style.colNOE_APPname, op)
            IO_chk(chk_colNOE_APPnu, Style.colNOE_APPnu, op)
            IO_chk(chk_colNOE_nupha, Style.colNOE_PHAnu, op)
            IO_chk(chk_colNOE_FileX, Style.colNOE_fileX, op)
            IO_chk(chk_colNOE_FileY, Style.colNOE_fileY, op)
        End If
        If Style.useCOLstr Then
            IO_chk(chk_colSTR_label, Style.colSTR_label, op)
            IO_chk(chk_colSTR_name, Style.colSTR_name, op)
            IO_chk(chk_colSTR_title, Style.colSTR_title, op)
            IO_chk(chk_colSTR_nb, Style.colSTR_nb, op)
            IO_chk(chk_colSTR_DIR0, Style.colSTR_dir0, op)
            IO_chk(chk_colSTR_DIR1, Style.colSTR_dir1, op)
            IO_chk(chk_colSTR_DIR2, Style.colSTR_dir2, op)
        End If
        If Style.useCOLniv Then
            IO_chk(chk_colNIV_nu, Style.colNIV_nu, op)
            IO_chk(chk_colNIV_YG, Style.colNIV_yg, op)
            IO_chk(chk_colNIV_yl, Style.colNIV_yl, op)
            IO_chk(chk_colNIV_YMIN, Style.colNIV_ymin, op)
            IO_chk(chk_colNIV_H, Style.colNIV_h, op)

            IO_chk(chk_NIV_lstNOE, Style.colNIV_lstNOE, op)
            IO_chk(chk_NIV_POUbar, Style.colNIV_POUbar, op)
            IO_chk(chk_NIV_POUgrp, Style.colNIV_POUgrp, op)
            IO_chk(chk_NIV_POUsec, Style.colNIV_POUsec, op)
            IO_chk(chk_NIV_POUgrpname, Style.colNIV_POUgrpname, op)
            IO_chk(chk_NIV_POTbar, Style.colNIV_POTbar, op)
            IO_chk(chk_NIV_POTgrp, Style.colNIV_POTgrp, op)
        End If


    End Sub

#End Region

    ''' <summary>
    ''' Runs the dialog command named by c; a value other than MINI, MAXI, QUITTER or VALIDER
    ''' matches no Case, so only the history calls run and ExitSub stays False.
    ''' </summary>
    Private Sub xcmd(ByRef c As String)
        hisActivControl(Me)
        his("CMD " & c, False, False)
        ' Cleared on entry so that only QUITTER and VALIDER leave it True.
        ExitSub = False
        Select Case c
            Case "MINI"
                ' iniLoadForm is held True while controls change in bulk and set back to False
                ' afterwards, so any code reading it during these changes sees it set.
                iniLoadForm = True
                Check_All(Me, 0)
                ' The number 0 is passed as op and converted to the string "0"; Check_All receives
                ' the same 0 just before.
                IO(0)
                cmbPRNSCR.SelectedIndex = 0
                ' MINI picks index 0 for the print/screen combo, index 2 for null values and
                ' clears inverse sorting; MAXI uses the opposite indexes, 2 and 0, and leaves
                ' inverse sorting unchanged.
                cmb_NullValues.SelectedIndex = 2
                chk_SortingInversed.CheckState = 0
                iniLoadForm = False
            Case "MAXI"
                iniLoadForm = True
                Check_All(Me, 1)
                IO(1)
                cmbPRNSCR.SelectedIndex = 2
                cmb_NullValues.SelectedIndex = 0
                iniLoadForm = False
            Case "QUITTER"
                ML_retour = 0
                Me.Close()
                ' ok is set after Close returns, so it holds False once xcmd ends, together with
                ' ML_retour 0.
                ok = False
                ExitSub = True
            Case "VALIDER"
                ' IO with "L" runs before any combo is read, so the check box pairs are handled
                ' before the remaining Style fields are set.
                IO("L")
                ' TableHeader is written only when UseTableHeader is above zero; otherwise Style
                ' keeps its current value.
                If Style.UseTableHeader > 0 Then
                    Style.TableHeader = cmb_TableHeader.SelectedIndex
                End If
                Style.unit = cmb_Unit.SelectedIndex
                Style.PRNSCR = cmbPRNSCR.SelectedIndex
                Style.PRNSCR_File = cmb_list(cmbPRNSCR_file)
                Style.TitleMode = cmb_TitleMode.SelectedIndex
                Style.TitleUser = txt_TitleUser.Text
                Style.NullValues = cmb_NullValues.SelectedIndex
                Style.LINsorting = CMB_ItemData(cmb_LINsorting)
                ' Only a fully checked box (CheckState 1) gives True; unchecked (0) and
                ' indeterminate (2) both give False.
                Style.LINSortingInversed = (chk_SortingInversed.CheckState = 1)
                ' WCfg is called only after every Style field in this branch has been set.
                Style.WCfg()
                ' ok is set before Close here, whereas QUITTER sets it after.
                ok = True
                Me.Close()
                ExitSub = True
        End Select

    End Sub

End Class
