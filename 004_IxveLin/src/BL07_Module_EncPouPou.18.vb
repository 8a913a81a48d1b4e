' Copies the assembly-parameter flags of one t07_AffPA record into the matching checkboxes at
' index i on a form that is bound at run time.
Imports System.Data.OleDb
Imports IxveLin.Module_Utilitaire
Imports IxveLin.ModuleADO
Imports Microsoft.VisualBasic.Compatibility
Partial Module BL07_Module_EncPouPou

    ''' <summary>
    ''' Because f is typed Object, each chk_PA_ control array is looked up by name at run time, so a
    ''' form without one of these controls fails only when this runs.
    ''' </summary>
    Sub BL07_Affi_PA(ByRef f As Object, ByRef i As Short, ByRef affPA As t07_AffPA)
        'PARAMETRE ASSEMBLAGE
        f.chk_PA_PlanJ(i).Checked = Math.Abs(CInt(affPA.PlanJ))
        f.chk_PA_PlanD(i).Checked = Math.Abs(CInt(affPA.PlanD))
        f.chk_PA_PlanG(i).Checked = Math.Abs(CInt(affPA.PlanG))
        f.chk_PA_Aile(i).Checked = Math.Abs(CInt(affPA.Aile))
        f.chk_PA_AxeAile(i).Checked = Math.Abs(CInt(affPA.AxeAile))
        f.chk_PA_Pou(i).Checked = Math.Abs(CInt(affPA.pou))
        f.chk_PA_AxePou(i).Checked = Math.Abs(CInt(affPA.AxePou))
        f.chk_PA_Pla(i).Checked = Math.Abs(CInt(affPA.pla))
        f.chk_PA_Bou(i).Checked = Math.Abs(CInt(affPA.bou))
        f.chk_PA_Epure(i).Checked = Math.Abs(CInt(affPA.Epure))
        f.chk_PA_nu(i).Checked = Math.Abs(CInt(affPA.nu))
        f.chk_PA_xg(i).Checked = Math.Abs(CInt(affPA.xg))
        f.chk_PA_yg(i).Checked = Math.Abs(CInt(affPA.yg))
        f.chk_PA_xl(i).Checked = Math.Abs(CInt(affPA.xl))
        f.chk_PA_nuAILE(i).Checked = Math.Abs(CInt(affPA.nuAILE))
        f.chk_PA_dimAILE(i).Checked = Math.Abs(CInt(affPA.dimAILE))
        f.chk_PA_Used(i).Checked = Math.Abs(CInt(affPA.Used))
    End Sub

End Module
