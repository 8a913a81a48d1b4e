' Computes an effective bending quantity over the effective plates of a section, and ties the
' form's toggle labels and dimension text boxes to recalculation. Meff_gosub runs two passes. The
' first uses Meff2_gosub to set the shared field MImin from every plate edge. The second
' integrates a stress profile scaled by MImin over the plates. Each label handler flips a whole
' group of check boxes while COMMUN.iniLoadForm is held True, then calls calcul(0) once. The text
' boxes call calcul(0) on every edit unless the form is still initializing.
Option Strict Off
Option Explicit On
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
Partial Friend Class BL17
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Meff returns the sum over plates 1..nPLAeff, and dSUP and dINF are left holding the last
    ''' plate's edge distances from yCDGeff. MImin must be set by the first loop before the second
    ''' loop reads it.
    ''' </summary>
    Private Sub Meff_gosub(ByRef Meff As Single, ByRef dSUP As Single, ByRef dINF As Single)
        Dim MI As Single
        Dim d As Single
        Dim i As Short
        Dim ini_MI As Boolean = False
        Dim MIsup As Single
        Dim MIinf As Single
        Dim MI_moy As Single

        ' Each plate contributes two candidates, one for its lower edge and one for its upper
        ' edge, each measured from yCDGeff. ini_MI starts False, so the first usable edge seeds
        ' MImin.
        For i = 1 To nPLAeff
            With PLAeff(i)
                d = .Yinf - yCDGeff
                Meff2_gosub(d, MI, i, ini_MI)
                d = .ySUP - yCDGeff
                Meff2_gosub(d, MI, i, ini_MI)
            End With
        Next i
        ' MImin scales edge distances into stresses below, so it is made non-negative here.
        MImin = Math.Abs(MImin)

        Meff = 0
        For i = 1 To nPLAeff
            dSUP = PLAeff(i).ySUP - yCDGeff
            MIsup = MImin * dSUP
            dINF = PLAeff(i).Yinf - yCDGeff
            MIinf = MImin * dINF

            ' MImin times a distance gives a stress that varies linearly with distance. For
            ' example, with MImin = 2, dSUP = -90 and dINF = -100, MI_moy = (-180 + -200) / 2 =
            ' -190.
            MI_moy = (MIsup + MIinf) / 2
            d = PLAeff(i).yCDG - yCDGeff
            ' Each plate adds its centroid distance times its mean stress times its area b*h. When
            ' yCDG lies midway between Yinf and ySUP, the term reduces to MImin*d*d*b*h.
            Meff = Meff + d * MI_moy * PLAeff(i).b * PLAeff(i).h
        Next i
    End Sub

    ''' <summary>
    ''' Computes the ratio fy/|d| for one edge and passes it to Math2d.mini against MImin. The first
    ''' call that reaches this point assigns MImin directly instead.
    ''' </summary>
    Private Sub Meff2_gosub(ByRef d As Single, ByRef MI As Single, ByRef i As Short, ByRef ini_MI As Boolean)
        ' An edge that lies exactly on yCDGeff is skipped, which avoids dividing by zero, and
        ' MImin keeps its current value.
        If d <> 0 Then
            MI = Math.Abs(PLAeff(i).fy / d)
            If ini_MI = True Then
                MImin = Math2d.mini(MImin, MI)
            Else
                MImin = MI
                ini_MI = True
            End If
        End If
    End Sub

    Private Sub imgSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSAVE.Click
        ' Passes the command string to xcmd, the same route other commands take.
        xcmd("ENREG_SOUS")
    End Sub

    Private Sub lbl_IF_cls4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbl_IF_cls4.Click
        Dim b As Short
        Dim iniLoadForm As Boolean

        ' The previous flag is saved so that a nested call restores it rather than forcing it to
        ' False.
        iniLoadForm = COMMUN.iniLoadForm
        COMMUN.iniLoadForm = True
        ' CheckState is 0 when unchecked and 1 when checked. If all four boxes are checked the
        ' product is 1, so b = 0 and every box is cleared. If any box is unchecked the product is
        ' 0, so b = 1 and every box is checked.
        b = 1 - chk_AffSecEFF.CheckState * chk_AffAN4.CheckState * chk_AffSIG4.CheckState * chk_Cot4.CheckState
        chk_AffAN4.CheckState = b
        chk_AffSecEFF.CheckState = b
        chk_AffSIG4.CheckState = b
        chk_Cot4.CheckState = b
        COMMUN.iniLoadForm = iniLoadForm

        calcul(0)
    End Sub


    Private Sub lblTAB_PAROIS_eff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblTAB_PAROIS_eff.Click
        Dim b As Short
        Dim iniLoadForm As Boolean

        iniLoadForm = COMMUN.iniLoadForm
        COMMUN.iniLoadForm = True
        ' Uses the same all-checked test as the other labels, over the seven effective-wall column
        ' boxes.
        b = 1 - chk_EFFcol_A.CheckState * chk_EFFcol_fy.CheckState * chk_EFFcol_yCDG.CheckState _
          * chk_EFFcol_yINF.CheckState * chk_EFFcol_ySUP.CheckState * chk_EFFcol_yMIN.CheckState _
          * chk_EFFcol_yMAX.CheckState
        chk_EFFcol_A.CheckState = b
        chk_EFFcol_fy.CheckState = b
        chk_EFFcol_yCDG.CheckState = b
        chk_EFFcol_yINF.CheckState = b
        chk_EFFcol_ySUP.CheckState = b

        chk_EFFcol_yMIN.CheckState = b
        chk_EFFcol_yMAX.CheckState = b
        COMMUN.iniLoadForm = iniLoadForm

        calcul(0)
    End Sub

    Private Sub lblTAB_PAROIS_ini_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblTAB_PAROIS_ini.Click
        Dim b As Short
        Dim iniLoadForm As Boolean

        iniLoadForm = COMMUN.iniLoadForm
        COMMUN.iniLoadForm = True
        ' Toggles the six initial-wall column boxes together.
        b = 1 - chk_INIcol_A.CheckState * chk_INIcol_fy.CheckState * chk_INIcol_epsi.CheckState * chk_INIcol_c.CheckState * chk_INIcol_elan.CheckState * chk_INIcol_Beff.CheckState
        chk_INIcol_A.CheckState = b
        chk_INIcol_fy.CheckState = b
        chk_INIcol_epsi.CheckState = b
        chk_INIcol_c.CheckState = b
        chk_INIcol_elan.CheckState = b
        chk_INIcol_Beff.CheckState = b
        COMMUN.iniLoadForm = iniLoadForm

        calcul(0)
    End Sub

    Private Sub lblNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblNOTE.Click
        Dim b As Short
        Dim iniLoadForm As Boolean

        iniLoadForm = COMMUN.iniLoadForm
        COMMUN.iniLoadForm = True
        ' Toggles the six note and table boxes as one group.
        b = 1 - chk_ClasseAileINF.CheckState * chk_FacteurForme.CheckState * chk_Tj_CarPL.CheckState * chk_Tj_CarEL.CheckState * chk_TAB_PAROI_INI.CheckState * chk_TAB_PAROI_EFF.CheckState
        chk_ClasseAileINF.CheckState = b
        chk_FacteurForme.CheckState = b
        chk_Tj_CarPL.CheckState = b
        chk_Tj_CarEL.CheckState = b
        chk_TAB_PAROI_INI.CheckState = b
        chk_TAB_PAROI_EFF.CheckState = b
        COMMUN.iniLoadForm = iniLoadForm

        calcul(0)
    End Sub

    Private Sub lblOptG_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblOptG.Click
        Dim b As Short
        Dim iniLoadForm As Boolean

        iniLoadForm = COMMUN.iniLoadForm
        COMMUN.iniLoadForm = True
        ' This group includes the four boxes handled by lbl_IF_cls4, so using either label changes
        ' those four boxes.
        b = 1 - chk_AffANE.CheckState * chk_AffANP.CheckState * chk_AffSecINI.CheckState * chk_AffSecEFF.CheckState * chk_AffAN4.CheckState * chk_AffSIG4.CheckState * chk_Cot4.CheckState * chk_Cot_Axe.CheckState
        chk_AffANE.CheckState = b
        chk_AffANP.CheckState = b
        chk_AffAN4.CheckState = b
        chk_AffSecINI.CheckState = b
        chk_AffSecEFF.CheckState = b
        chk_AffSIG4.CheckState = b
        chk_Cot4.CheckState = b
        chk_Cot_Axe.CheckState = b
        COMMUN.iniLoadForm = iniLoadForm
        'initialisation des options graphiques

        calcul(0)
    End Sub

    Private Sub txtBinf_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBinf.TextChanged
        ' Skips recalculation while the form is filling its controls. After that, each keystroke
        ' triggers a full calcul(0).
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub

    Private Sub txtBsup_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBsup.TextChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub

    Private Sub txtHW_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHW.TextChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub

    Private Sub txtSOUD_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSOUD.TextChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub

    Private Sub txtTFinf_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTFinf.TextChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub

    Private Sub txtTFsup_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTFsup.TextChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub

    Private Sub txtTW_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTW.TextChanged
        If IsInitializing Then Exit Sub
        calcul(0)
    End Sub

    Private Sub txtV_ED_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtV_ED.TextChanged
        If IsInitializing Then Exit Sub
        ' Edits to txtV_ED also recalculate through calcul(0), like the dimension boxes.
        calcul(0)
    End Sub

End Class
