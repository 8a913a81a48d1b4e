' Dialog that shows the CTRLA, CTRLB and ENCAS display flags held in BL01_module as checkboxes and
' writes them back only on validation. Load copies each flag into its checkbox and restores the
' form setup. Validate copies every checkbox state back into the same globals before calling
' WcfgENCAS_CTRL_A and WcfgENCAS_CTRL_B. Quit or Escape closes without copying anything back.
' FormClosed saves the form setup and disposes the form.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class BL_AFFC
    Inherits System.Windows.Forms.Form
	
	Private IsInitializing As Boolean

    ''' <summary>
    ''' Converts the master CTRLB checkbox state to Boolean: Unchecked (0) disables the four
    ''' dependent boxes, and Checked (1) or Indeterminate (2) enables them. The formula and
    ''' auto-height boxes are not affected.
    ''' </summary>
    Private Sub chkBvisible()
        Dim x As Short
        x = chkCTRLBvisible.CheckState
        chkDiagnBou.Enabled = x
        chkPV.Enabled = x
        chkTrvBou.Enabled = x
        chkYbou.Enabled = x
    End Sub

    Private Sub chkCTRLBvisible_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCTRLBvisible.CheckStateChanged
        If IsInitializing Then
            Exit Sub
        End If
        chkBvisible()
    End Sub

    ''' <summary>
    ''' Any command other than QUITTER or VALIDE does nothing, and only VALIDE copies the checkbox
    ''' states back.
    ''' </summary>
    Private Sub cmd(ByRef c As String)
        Select Case c
            Case "QUITTER"
                Me.Close()
            Case "VALIDE"
                valide()
                Me.Close()
        End Select
    End Sub

    Private Sub BL_AFFC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Escape goes through the same QUITTER path as the quit button, so nothing is saved.
        If KeyAscii = System.Windows.Forms.Keys.Escape Then cmd("QUITTER")

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub BL_AFFC_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        barOutilsInit(imgQUIT, ICO.ImgQUITTER, "", 1, 0)
        barOutilsAjout(imgVAL, ICO.imgVALIDER, True, "")
        barOutilsAjout(imgAIDE, ICO.imgAIDE, True, "")

        iniCHK(chkPV, BL01_module.CTRLB_PV)
        iniCHK(chkDiagnBou, BL01_module.CTRLB_Diagn)
        iniCHK(chkYbou, BL01_module.CTRLB_Y)
        iniCHK(chkTrvBou, BL01_module.CTRLB_TRV)
        iniCHK(chkFormul1, BL01_module.CTRLB_FORMUL1)
        iniCHK(chkFormul2, BL01_module.CTRLB_FORMUL2)
        iniCHK(chkCTRLB_AutoHeight, BL01_module.CTRLB_AutoHeight)
        iniCHK(chkCTRLBvisible, BL01_module.CTRLB_visible)

        iniCHK(chkCTRLB_SigBouOrdinair, BL01_module.ENCAS_BouOrdi_AffVerif)
        ' The box keeps its loaded value but can be changed only while ENCAS_BouOrdi_Verif is set.
        chkCTRLB_SigBouOrdinair.Enabled = BL01_module.ENCAS_BouOrdi_Verif

        iniCHK(chkCTRLAvisible, BL01_module.CTRLA_visible)
        iniCHK(chkCTRLAconseils, BL01_module.CTRLA_AffConseils)
        iniCHK(chkCTRLAcalcul, BL01_module.CTRLA_AffValCalcul)

        ' Run after all boxes are loaded so the dependent boxes match the master box's loaded
        ' state.
        chkBvisible()

        SetupFormRead(Me, "")
    End Sub

    Private Sub BL_AFFC_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SetupFormSave(Me, "")
        Me.Dispose()
    End Sub

    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        AppelAide("ENCAS_AFF_CTRL", "")
    End Sub

    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        cmd("QUITTER")
    End Sub

    Private Sub imgVAL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVAL.Click
        cmd("VALIDE")
    End Sub

    ''' <summary>
    ''' Disabled boxes are saved too, so their earlier values survive while the master box is
    ''' unchecked.
    ''' </summary>
    Private Sub valide()
        CTRLB_PV = chkPV.CheckState
        CTRLB_Diagn = chkDiagnBou.CheckState
        CTRLB_Y = chkYbou.CheckState
        CTRLB_TRV = chkTrvBou.CheckState

        CTRLB_FORMUL1 = chkFormul1.CheckState
        CTRLB_FORMUL2 = chkFormul2.CheckState

        CTRLB_visible = chkCTRLBvisible.CheckState
        CTRLB_AutoHeight = chkCTRLB_AutoHeight.CheckState

        ENCAS_BouOrdi_AffVerif = chkCTRLB_SigBouOrdinair.CheckState

        CTRLA_visible = chkCTRLAvisible.CheckState
        CTRLA_AffConseils = chkCTRLAconseils.CheckState
        CTRLA_AffValCalcul = chkCTRLAcalcul.CheckState

        ' Called after all the assignments above, so both routines see the new values.
        WcfgENCAS_CTRL_A()
        WcfgENCAS_CTRL_B()
    End Sub
End Class
