' Windows form that checks an internal steel wall (height c, thickness t) under Eurocode 3. It
' reads the geometry, steel grade, stress status and stresses from its controls, passes them to
' EC3_ParoiIntérieure, and writes the resulting class and effective heights as an RTF note shown
' in ED_rtf. Every input change leads to calcul, which returns early while the shared iniLoadForm
' flag is set during Load. The status combo's Leave handler presets the stresses and enables only
' the fields the chosen status uses. Geometry and status values are read from configuration on
' load and written back in the same order on close.
Option Strict Off
Option Explicit On

Imports stdole
Imports VB = Microsoft.VisualBasic

Friend Class BL_EC3_Paroi_Intérieure
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes the saved SSTab page restore run only on the first activation; FormClosed resets it.
    ''' </summary>
    Private iniSS As Boolean
    Const key As String = "EC3TOOLS_ParoiIntérieure"
    Dim ExitSub As Boolean
    ''' <summary>
    ''' Yield strength from the last calcul, possibly reduced by EN10025 for the thickness; it stays
    ''' zero until calcul has run once, which is why the status handler falls back to 24000.
    ''' </summary>
    Dim fy As Single
    Dim c As Single 'hauteur de la paroi
    Dim t As Single 'épaisseur
    Dim statut_ini As e_ParoiStatut

    ''' <summary>
    ''' Kept as fields so FormClosed can persist them. SigSup and SigInf are refreshed from the text
    ''' boxes only for the DiagEL statuses and otherwise keep their previous values, initially zero.
    ''' </summary>
    Dim LongComp As Single
    Dim SigSup As Single
    Dim SigInf As Single

    Private IsInitializing As Boolean
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        ' True only around InitializeComponent, so values set by the designer do not fire calcul
        ' through the change handlers.
        IsInitializing = True
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        IsInitializing = False
    End Sub
    Private Sub chkEN10025_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkEN10025.CheckStateChanged
        If IsInitializing Then Exit Sub
        calcul()
    End Sub
    Private Sub cmbACIER_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbACIER.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        calcul()
    End Sub
    ''' <summary>
    ''' Despite its name, this runs when the combo loses focus (Leave), and Load also calls it
    ''' directly to apply the stored status.
    ''' </summary>
    Private Sub imgcmb_Statut_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgcmb_Statut.Leave
        Dim S_ERR As Boolean
        Dim sig0 As Single

        ' fy is the previous result. Before the first calcul it is zero, so the presets use 24000.
        sig0 = fy
        If sig0 = 0 Then sig0 = 24000

        statut_ini = imgcmb_Statut.SelectedItem.Index
        ToolTip1.SetToolTip(imgcmb_Statut, EC3_ParoiConsole_LibelléStatut(statut_ini))

        ' Presets opposite-sign stresses for the linear statuses. For example, with sig0=24000 a
        ' Bord2_Comp status gives sup -24000 and inf +24000, while Bord1_Comp and Flexion swap the
        ' signs and Comprimée gives both +24000. Other statuses leave the text unchanged.
        Select Case statut_ini
            Case e_ParoiStatut.DiagPL_Bord2_Comp, e_ParoiStatut.DiagEL_Bord2_Comp
                txtSigSup.Text = valPRS(-sig0)
                txtSigINF.Text = valPRS(sig0)
            Case e_ParoiStatut.DiagPL_Bord1_Comp, e_ParoiStatut.DiagEL_Bord1_Comp, e_ParoiStatut.Flexion
                txtSigSup.Text = valPRS(sig0)
                txtSigINF.Text = valPRS(-sig0)
            Case e_ParoiStatut.Comprimée
                txtSigSup.Text = valPRS(sig0)
                txtSigINF.Text = valPRS(sig0)
        End Select

        ' The stress fields are editable only for the DiagEL statuses, because calcul reads
        ' txtSigSup and txtSigINF only in those cases.
        Select Case statut_ini
            Case e_ParoiStatut.DiagEL_Bord1_Comp, e_ParoiStatut.DiagEL_Bord2_Comp
                S_ERR = True
            Case Else
                S_ERR = False
        End Select
        lblSIG.Enabled() = S_ERR
        lblSUP.Enabled() = S_ERR
        txtSigSup.Enabled() = S_ERR
        urtf_prs.Item(0).Enabled() = S_ERR
        lblINF.Enabled() = S_ERR
        txtSigINF.Enabled() = S_ERR
        urtf_prs.Item(1).Enabled() = S_ERR

        ' Flexion forces a compressed length of -0.5 (negative means a fraction of the length) and
        ' locks the field. The DiagPL statuses keep a parsable entry, or else -1. All other
        ' statuses disable the field.
        Select Case statut_ini
            Case e_ParoiStatut.Flexion
                txtLongComp.Text = "-0.5"
                S_ERR = False
            Case e_ParoiStatut.DiagPL_Bord1_Comp, e_ParoiStatut.DiagPL_Bord2_Comp
                If Get_DIM(txtLongComp.Text, True, False) = False Then txtLongComp.Text = "-1"
                S_ERR = True
            Case Else
                S_ERR = False
        End Select

        txtLongComp.Enabled() = S_ERR
        lblLongComp.Enabled() = S_ERR
        urtf_dim.Item(2).Enabled() = S_ERR

        ' During Load this skips calcul, and Load itself runs the single calculation afterwards.
        If iniLoadForm Then Exit Sub
        calcul()
    End Sub
    Private Sub BL_EC3_Paroi_Intérieure_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If iniSS = False Then
            SSTab_LastTab(Me, SSTab1, False, -1)
            iniSS = True
        End If
    End Sub
    Private Sub BL_EC3_Paroi_Intérieure_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim ind As Short
        Dim item1 As MSComctlLib.ComboItem

        SetupFormRead(Me, "")

        With ICO
            barOutilsInit(imgQUITTER, .ImgQUITTER, "", 1, 0)
            imgIMPR.Image = .imgIMPR.Image
            barOutilsAjout(imgAIDE, .imgAIDE, True, "")
        End With

        ' Set before the controls are filled so the TextChanged handlers fired by these
        ' assignments reach calcul and return immediately.
        iniLoadForm = True

        ' The values are taken back from xas by position, so the order must match the "c t" string
        ' written in FormClosed.
        DecompCfgStr("EC3TOOLS_ParoiIntérieure_DIM", "0.24 0.016", False, "")
        txtC.Text = valDIM(xas(1), False, False)
        txtT.Text = valDIM(xas(2), False, False)
        ' Layout is status index, SigSup, SigInf, LongComp, the same order FormClosed writes. The
        ' default selects STATUT_6.
        DecompCfgStr("EC3TOOLS_ParoiIntérieure_SIGMA", "6 0 0 -0.5", False, "")

        With imgcmb_Statut
            .ImageList = ImageList1.GetOcx
            ' The item index is later assigned directly to statut_ini as an e_ParoiStatut value,
            ' so the order of the six items sets the enum mapping.
            For ind = 1 To 6
                item1 = .ComboItems.Add(ind, "STATUT_" & ind, "", "STATUT_" & ind)
            Next ind
            .SelectedItem = .ComboItems("STATUT_" & xai(1))
        End With

        txtSigSup.Text = valPRS(xas(2))
        txtSigINF.Text = valPRS(xas(3))
        txtLongComp.Text = valDIM(xas(4), True, False)

        CmbMat_InitTyp(cmbACIER, EC3outils_numat, e_MaterialType.steel, "", 0, "", 0)

        iniCHK(chkEN10025, EC3outils_EN10025)

        ' Applies the stored status' presets and enabling while iniLoadForm still blocks calcul.
        ' Presets can overwrite the stress text loaded just above.
        Call imgcmb_Statut_ClickEvent(imgcmb_Statut, New System.EventArgs())

        iniLoadForm = False
        calcul()
    End Sub
    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        AppelAide("EC3ParoiConsole", Langue_Interface.Value & "_MEL_ATT_EC3")
    End Sub
    Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
        Dim GrRtfDocumentEngine1 As New RTFENGINECOMLib.GrRtfDocumentEngine

        With GrRtfDocumentEngine1
            ' Prints the RTF file that the last calcul wrote.
            .PrintDocument(RTFoutputFILE)
        End With
    End Sub
    Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
        xcmd("QUITTER")
    End Sub
    ''' <summary>
    ''' The parameter c hides the wall-height field c inside this method.
    ''' </summary>
    Public Sub xcmd(ByRef c As String)
        Select Case c
            Case "SEC"
                ML_str(1) = "Paroi intérieure"
                ML_val(1) = 1
                ML_val(2) = 2
                ML_val(3) = 0
                SECTION.ShowDialog()
                If ML_retour = -1 Then
                    ' Clear web height taken from the chosen profile: h minus both flanges and
                    ' root radii. For example, h=0.3, tf=0.0107, r=0.015 gives
                    ' 0.3-2*0.0257=0.2486. The fields are filled only when ML_retour is -1.
                    txtC.Text = valDIM(section_tmp.pro.h - 2 * (section_tmp.pro.tf + section_tmp.pro.r), False, False)
                    txtT.Text = valDIM(section_tmp.pro.tw, False, False)
                End If
            Case "QUITTER"
                Me.Close()
                ExitSub = True
        End Select
    End Sub
    Private Sub BL_EC3_Paroi_Intérieure_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Escape 'Esc
                xcmd("QUITTER")
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub BL_EC3_Paroi_Intérieure_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        SetupFormSave(Me, "")
        SSTab_SaveDer(Me, SSTab1, False)
        iniSS = False

        ' Persists the values of the last calcul, not the raw text, in the order Load reads them
        ' back.
        WCfgStr(Prog, "EC3TOOLS_ParoiIntérieure_DIM", c & " " & t, False)
        WCfgStr(Prog, "EC3TOOLS_ParoiIntérieure_SIGMA", statut_ini & " " & SigSup & " " & SigInf & " " & LongComp, False)
        EC3outils_Wcfg()

        Me.Dispose()
    End Sub
    Sub calcul()
        Dim NumClasseBord2_Sup As Short
        Dim alpha As Single
        Dim b As Single
        Dim b1 As Single
        Dim d As Single
        Dim e As Single
        Dim f As Single
        Dim fytemp As Single
        Dim psi As Single
        Dim k As Single
        Dim l As Single
        Dim nom1, nom2, NomK_Fy, nom3, nom4, nom5 As String
        Dim r As Single
        Dim statut_fin As e_ParoiStatut

        Dim RTF As New RTFENGINECOMLib.GrRtfDocumentEngine
        Dim Format_Interface As Boolean
        Dim RTFOutMode2 As Integer

        ' No calculation or note is produced while the form is loading.
        If iniLoadForm Then Exit Sub

        NomK_Fy = ""
        nom2 = ""
        nom3 = ""
        nom4 = ""
        nom5 = ""

        'Conserve le mode de sortie RTF et le met à 0 pour éviter le double affichage du document
        Format_Interface = uRTF
        uRTF = True
        RTFOutMode2 = RTF_AutoNumFile
        RTF_AutoNumFile = False
        ' A failure in Init_EdRTF jumps to Err_RTF, which restores RTF_AutoNumFile and uRTF. The
        ' handler is switched off right after, so later errors are not routed there.
        On Error GoTo Err_RTF
        Init_EdRTF(RTF, disc & "EC3TOOLS_ParoiIntérieure.RTF", "")
        On Error GoTo 0
        'Restitue le mode de sortie RTF
        RTF_AutoNumFile = RTFOutMode2


        EC3outils_EN10025 = (chkEN10025.CheckState = System.Windows.Forms.CheckState.Checked)
        EC3outils_numat = CMB_ItemData(cmbACIER)
        ' A combo with no item data falls back to the default steel nuMatAcier.
        If EC3outils_numat = 0 Then EC3outils_numat = nuMatAcier

        c = Get_DIM(txtC.Text, False, False)
        ' Non-positive or unparsable entries fall back to the same defaults as the configuration
        ' string, 0.24 and 0.016.
        If c <= 0 Then c = 0.24

        t = Get_DIM(txtT.Text, False, False)
        If t <= 0 Then t = 0.016
        fy = Materiau(EC3outils_numat).fy
        fytemp = fy

        ' The EN10025 strength depends on the thickness, so t must already be resolved. fytemp
        ' keeps the material value for display.
        If EC3outils_EN10025 Then
            'Norme EN10025
            fy = EC3_FyT(EC3outils_numat, t)
        End If

        ' Re-read from the combo, so calcul does not depend on the Leave handler having run.
        statut_ini = imgcmb_Statut.SelectedItem.Index
        LongComp = Get_DIM(txtLongComp.Text, True, False)


        Call rtfPtitre(RTF, _
                        "Caractéristiques d'une paroi intérieure\par selon l'Eurocode 3", "", False, False, False, True, False, False)
        Call rtfPRINT(RTF, _
                        "dimensions=" & Format_DIM(c, True, e_ZeroMode.formated) & "x" & Format_DIM(t, False, e_ZeroMode.formated), True, False, False)

        ' Epsilon is derived from the possibly reduced fy.
        b1 = EC3_Epsilon(fy)
        ' When the reduction changed fy, both the initial and the EN10025 strengths are printed,
        ' and lblFYen10025 shows them below.
        If fytemp <> fy And EC3outils_EN10025 Then
            nom1 = " fy" & rtfIndice("ini") & "=" & Format_PRS(fytemp, False) & " fy" & rtfIndice("EN10025") & "="
        Else
            nom1 = " fy="
        End If
        Call rtfPRINT(RTF, _
                        "acier=" & NomMateriau(EC3outils_numat) & nom1 & Format_PRS(fy, False) & "   \symbol e=" & b1, True, False, False)

        If fytemp <> fy And EC3outils_EN10025 Then
            nom1 = "fy_ini=" & Format_PRS(fytemp, False) & "  fy_EN10025="
            lblFYen10025.Visible() = True
        Else
            nom1 = "fy="
            lblFYen10025.Visible() = False
        End If
        nom1 = nom1 & Format_PRS(fy, False)
        lblFYen10025.Text() = nom1
        ToolTip1.SetToolTip(cmbACIER, nom1)


        ' Only the DiagEL statuses take user stresses. Both stresses are passed negated to
        ' EC3_ParoiIntérieure, which also returns the final status, the class code and the
        ' intermediate values.
        Select Case statut_ini
            Case e_ParoiStatut.DiagEL_Bord1_Comp, e_ParoiStatut.DiagEL_Bord2_Comp
                SigSup = Get_PRS(txtSigSup.Text)
                SigInf = Get_PRS(txtSigINF.Text)
            Case Else
        End Select

        'Calcul des paramètres de la paroi
        Call EC3_ParoiIntérieure(c, _
                                 t, _
                                 fy, _
                                 statut_ini, _
                                 LongComp, _
                                 -SigSup, _
                                 -SigInf, _
                                 NumClasseBord2_Sup, _
                                 statut_fin, _
                                 e, _
                                 d, _
                                 alpha, _
                                 psi, _
                                 k, _
                                 l, _
                                 r, _
                                 b, _
                                 f, _
                                 nom3, _
                                 nom2, _
                                 NomK_Fy, _
                                 nom4, _
                                 nom5)

        'Affiche les résultats
        Call rtfSTL(RTF, 1)
        nom1 = ""
        ' Psi is printed for the DiagEL statuses, for Flexion only when the class is 4, and for
        ' Comprimée only above class 2. The GoTo jumps into the shared DiagEL branch.
        Select Case statut_fin
            Case e_ParoiStatut.Flexion
                If NumClasseBord2_Sup = 4 Then GoTo affiche
            Case e_ParoiStatut.Comprimée
                If NumClasseBord2_Sup > 2 Then GoTo affiche
            Case e_ParoiStatut.DiagEL_Bord1_Comp, e_ParoiStatut.DiagEL_Bord2_Comp
affiche:
                If psi = 1 Or nom2 = "" Then
                    nom1 = "\symbol Y= " & Math.Round(psi, 2)
                Else
                    nom1 = "\symbol Y=" & nom2 & "= " & Math.Round(psi, 2)
                End If
                nom1 = "   " & nom1
        End Select

        'Exploite les résultats
        Call rtfPRINT(RTF, _
                        "Etat de compression:" & EC3_ParoiIntérieure_LibelléStatut(statut_fin) & nom1, True, False, False)

        Select Case statut_fin
            Case e_ParoiStatut.DiagEL_Bord1_Comp, e_ParoiStatut.DiagEL_Bord2_Comp
                Call rtfPRINT(RTF, _
                                "\symbol s" & rtfIndice("sup") & "= " & Format_PRS(SigSup, False), True, False, False)
                Call rtfPRINT(RTF, _
                                "\symbol s" & rtfIndice("inf") & "= " & Format_PRS(SigInf, False), True, False, False)

            Case e_ParoiStatut.DiagPL_Bord1_Comp, e_ParoiStatut.DiagPL_Bord2_Comp
                ' Zero is shown as the whole length. A negative value is a fraction (for example,
                ' -0.5 prints "0.5 x longueur console"), and a non-negative one is a dimension.
                If LongComp = 0 Then LongComp = -1
                Select Case LongComp
                    Case Is < 0
                        Call rtfPRINT(RTF, _
                                        "hauteur comprimée= " & Math.Round(-LongComp, 3) & " x longueur console", True, False, False)
                    Case Is >= 0
                        Call rtfPRINT(RTF, _
                                        "hauteur comprimée= " & Format_DIM(LongComp, False, e_ZeroMode.formated), True, False, False)
                End Select
            ' A tensioned wall skips all class and effective-height output and goes straight to
            ' closing the document.
            Case e_ParoiStatut.Tendue
                GoTo affiche_suite
        End Select

        ' The compressed and tensioned heights bc and bt are printed for every final status except
        ' Comprimée and Flexion.
        Select Case statut_fin
            Case e_ParoiStatut.Comprimée, e_ParoiStatut.Flexion
            Case Else
                Call rtfPRINT(RTF, _
                                "hauteurs comprimée (bc)=" & Format_DIM(b, False, e_ZeroMode.formated) & _
                                ", tendue (bt)=" & Format_DIM(f, False, e_ZeroMode.formated), True, False, False)
        End Select

        Call rtfSTL(RTF, 1)
        Call rtfPRINT(RTF, _
                        nom3 & " ---> ", False, False, False)

        RTF.SetBold(True)
        ' Class code 34 stands for "class 3 or 4" and adds the remark that plastic design is
        ' impossible.
        Select Case NumClasseBord2_Sup
            Case 34
                Call rtfPRINT(RTF, _
                                "classe= 3 ou 4", True, False, False)
                RTF.SetBold(False)
                Call rtfPRINT(RTF, _
                                "cette paroi ne peut pas travailler en plasticité", True, False, False)
            Case Else
                Call rtfPRINT(RTF, _
                                "classe=" & NumClasseBord2_Sup, True, False, False)
        End Select
        RTF.SetBold(False)

        If statut_fin <> e_ParoiStatut.Comprimée Then
            Call rtfPRINT(RTF, _
                            "\symbol a=" & Math.Round(alpha, 3), True, False, False)
        End If

        ' The buckling factor, slenderness, reduction factor and effective heights are reported
        ' only for class 4.
        If NumClasseBord2_Sup = 4 Then
            Call rtfPRINT(RTF, _
                            "k\sub \symbol s\nosupersub =" & NomK_Fy & "=" & Math.Round(k, 2), True, False, False)
        End If

        If NumClasseBord2_Sup = 4 Then
            Call rtfPRINT(RTF, _
                            "\symbol l" & rtfIndice("p") & "=" & nom4 & "=" & Math.Round(l, 2), True, False, False)
            Call rtfPRINT(RTF, _
                            "\symbol r=" & nom5 & "=" & Math.Round(r, 2), True, False, False)

            Call rtfPRINT(RTF, _
                            "hauteurs efficaces:   supérieure=", False, False, False)
            ' The upper effective height is printed only when it differs from the lower one d.
            If e <> d Then
                RTF.SetBold(True)
                Call rtfPRINT(RTF, _
                                Format_DIM(e, False, e_ZeroMode.formated), False, False, False)
                RTF.SetBold(False)
                Call rtfPRINT(RTF, _
                                "   ", False, False, False)
            End If
            Call rtfPRINT(RTF, _
                            "inférieure=", False, False, False)
            RTF.SetBold(True)
            Call rtfPRINT(RTF, _
                            Format_DIM(d, False, e_ZeroMode.formated), False, False, False)
            RTF.SetBold(False)
            ' The ineffective part is the remainder of the height. For example, c=0.24, e=0.08 and
            ' d=0.1 give 0.06.
            Call rtfPRINT(RTF, _
                            "   (inefficace=" & Format_DIM(c - e - d, False, e_ZeroMode.formated) & ")", True, False, False)

            ' Forces are shown only when the user chose Comprimée. For example, e+d=0.18, t=0.016
            ' and fy=24000 give an effective force of 0.18*0.016*24000=69.12.
            If statut_ini = e_ParoiStatut.Comprimée Then
                Call rtfSTL(RTF, 1)
                Call rtfPRINT(RTF, _
                                "Effort efficace=" & Format_EFP((e + d) * t * fy, False, e_ZeroMode.formated) & _
                                "   Effort perdu=" & Format_EFP((c - e - d) * t * fy, False, e_ZeroMode.formated), True, False, False)
            End If
        End If

affiche_suite:

        ' The engine writes RTFoutputFILE, which is reloaded into the viewer and reused by the
        ' print button.
        RTF.CloseDocument(False)
        ED_rtf.LoadFile(RTFoutputFILE)
        If RTF_SavDerMnu Then saveder(RTFoutputFILE)

Exit_RTF:
        ' Reached on both the normal and the error path, so the caller's uRTF mode is always
        ' restored.
        uRTF = Format_Interface

        'Pointeur de souris en mode normal
        SetCurrentCursor(System.Windows.Forms.Cursors.Default)
        On Error GoTo 0
        Exit Sub

' Shows the error, restores the auto-numbering flag it changed, and resumes at the common exit.
Err_RTF:
        MsgBox("erreur " & Err.Number & " : " & Err.Description & vbCr & vbCr & _
                "Note au format RTF impossible", _
                MsgBoxStyle.OkOnly, _
                "Edition au format RTF")
        RTF_AutoNumFile = RTFOutMode2
        Resume Exit_RTF
    End Sub
    ''' <summary>
    ''' Every keystroke in these boxes triggers a full recalculation and rewrites the RTF note.
    ''' </summary>
    Private Sub txtC_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtC.TextChanged
        If IsInitializing Then Exit Sub
        calcul()
    End Sub
    Private Sub txtLongComp_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLongComp.TextChanged
        If IsInitializing Then Exit Sub
        calcul()
    End Sub
    Private Sub txtSigSUP_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSigSup.TextChanged
        If IsInitializing Then Exit Sub
        calcul()
    End Sub
    Private Sub txtSigINF_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSigINF.TextChanged
        If IsInitializing Then Exit Sub
        calcul()
    End Sub
    Private Sub txtT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtT.TextChanged
        If IsInitializing Then Exit Sub
        calcul()
    End Sub
#Region "Controles généré pour charger les commandes de la barre d'outil"
    Private Sub cmd_SEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_SEC.Click
        xcmd("SEC")
    End Sub
#End Region 'Controles généré pour charger les commandes de la barre d'outil
End Class
