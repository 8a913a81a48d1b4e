' Sizes a rectangular plate under uniform pressure. From the support case chosen in imgcmb, the
' dimensions, the material's fy and the mode chosen in cmbCALCUL, calcul interpolates a
' coefficient q and derives one of three results: the maximum pressure with its equivalent force,
' the stress in the plate, or the minimum thickness. Every input handler leads to calcul, which
' rereads all controls, stores them in form fields, fills the output boxes and, when given a
' device, writes an RTF note. onCALCUL only switches field visibility for the mode. Load restores
' inputs from configuration with iniLoadForm set, and FormClosed saves the fields calcul last
' filled.
Option Strict Off
Option Explicit On

Partial Friend Class BL94_PLAQ_PRS
'Attache: plaque déformable sous pression
'Rappel des notations de la page 765: "Mémento RDM"
'axe X suivant longueur L
'axe Y suivant largeur B
'axe Z suivant épaisseur T : t

Const nprg As String = "ML_ATT94"

''' <summary>
''' Index of the support case (1 to 5) selected in imgcmb; it picks the interpolation table in
''' calcul and is saved under "ABAQ".
''' </summary>
Dim nuabaq As Short
''' <summary>
''' Last dimensions read by calcul. c is the overhang; it is forced to 0 unless support case 1 is
''' selected, so it only widens Fmax in that case.
''' </summary>
Dim b As Single, a As Single, c As Single

''' <summary>
''' Mode last read by calcul from cmbCALCUL; the combo index maps directly onto the enum values.
''' </summary>
Dim mode As e_PressureOnPlate_ModeCalcul
''' <summary>
''' Applied pressure and thickness as last parsed by calcul; these, not the text boxes, are what
''' FormClosed writes to configuration.
''' </summary>
Dim Papp As Single
Dim tp As Single
Dim matP As String
''' <summary>
''' fy comes from the material table for the selected material. ksi is 1.185 when chk_ksi is
''' checked, otherwise 1, and multiplies the allowable stress.
''' </summary>
Dim fy, ksi As Single

''' <summary>
''' Values must match the order of the three items added to cmbCALCUL in Load, because calcul casts
''' SelectedIndex straight to this enum.
''' </summary>
Public Enum e_PressureOnPlate_ModeCalcul
    calcul_Pmax = 0
    calcul_sigma = 1
    calcul_Tmin = 2
End Enum

Private IsInitializing As Boolean = True

''' <summary>
''' Guarded by IsInitializing so that events raised while it is True do not trigger a recompute.
''' </summary>
Private Sub chk_ksi_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_ksi.CheckStateChanged

    If IsInitializing Then Exit Sub

    ' Appeler la procedure de calcul
    Call calcul()

End Sub

''' <summary>
''' In Pmax mode the applied-pressure input is hidden, since Pmax replaces it; thickness and
''' Pmax/Fmax are shown. Sigma mode adds the pressure input and the stress output. Tmin mode shows
''' only the pressure input and the Tmin output, and hides thickness.
''' </summary>
Public Sub onCALCUL(ByRef mode As e_PressureOnPlate_ModeCalcul)
    Dim vis_pmax, vis_Tmin, vis_sigma, unite_prs, unite_dim As Boolean

    Select Case mode
        Case e_PressureOnPlate_ModeCalcul.calcul_Pmax
            vis_pmax = True
            unite_dim = True
        Case e_PressureOnPlate_ModeCalcul.calcul_sigma
            vis_pmax = True
            unite_dim = True
            vis_sigma = True
            unite_prs = True
        Case e_PressureOnPlate_ModeCalcul.calcul_Tmin
            vis_Tmin = True
            vis_sigma = True
    End Select

    lblPMAX.Visible = vis_pmax
    txtPMAX.Visible = vis_pmax
    urtf_prs(2).Visible = vis_pmax
    lblFmax.Visible = vis_pmax
    txtFmax.Visible = vis_pmax
    urtf_efp(1).Visible = vis_pmax
    lblT.Visible = unite_dim
    txtT.Visible = unite_dim
    urtf_dim(3).Visible = unite_dim
    lblPRS.Visible = vis_sigma
    txtPRS.Visible = vis_sigma
    urtf_prs(0).Visible = vis_sigma
    lblTmin.Visible = vis_Tmin
    txtTmin.Visible = vis_Tmin
    urtf_dim(4).Visible = vis_Tmin
    lblSIG.Visible = unite_prs
    txtSIG.Visible = unite_prs
    urtf_prs(1).Visible = unite_prs

End Sub

''' <summary>
''' The mode visibility must be updated before calcul, so the outputs calcul writes land in boxes
''' that are visible for that mode.
''' </summary>
Private Sub cmbCALCUL_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbCALCUL.SelectedIndexChanged

    If IsInitializing Then Exit Sub

    ' Déterminer le mode de calcul
    Call onCALCUL(CType(cmbCALCUL.SelectedIndex, e_PressureOnPlate_ModeCalcul))

    ' Appeler la procedure de calcul
    Call calcul()

End Sub

''' <summary>
''' The overhang field C only applies to support case 1, so it is shown for that item and hidden for
''' the others. Load also calls this directly to set the initial visibility.
''' </summary>
Private Sub imgcmb_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgcmb.Leave
    Dim vis_dim As Boolean

    If imgcmb.SelectedItem.Index = 1 Then
        vis_dim = True
    End If
    lblC.Visible = vis_dim
    txtC.Visible = vis_dim
    urtf_dim(2).Visible = vis_dim

    ' Appeler la procedure de calcul
    Call calcul()

End Sub

Private Sub cmbMAT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMAT.SelectedIndexChanged

    If IsInitializing Then Exit Sub

    ' Appeler la procedure de calcul
    Call calcul()

End Sub

''' <summary>
''' While iniLoadForm is True, calcul returns immediately. Filling controls here therefore cannot
''' trigger a computation on half-loaded data; a single calcul runs at the end.
''' </summary>
Private Sub BL94_PLAQ_PRS_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    Dim i As Short
    Dim ii As Short
    Dim id As MSComctlLib.ComboItem
    Call SetupFormRead(Me, nprg)

    With ICO
        Call barOutilsInit(imgQUITTER, .ImgQUITTER)
        Call barOutilsAjout(imgNOTE, .imgNOTE, True)
        Call barOutilsAjout(imgAIDE, .imgAIDE, True)
    End With

    iniLoadForm = True    'Indicateur de chargement du formulaire

    imgcmb.ImageList = imglst.GetOcx()

    ' Adds five items with indexes 1 to 5 and keys "PLQ0" to "PLQ4"; each key is also used as the
    ' image key in imglst. calcul uses the item index as nuabaq.
    For i = 1 To 5
        ii = i - 1
        id = imgcmb.ComboItems.Add(i, "PLQ" & ii, "", "PLQ" & ii)
    Next i

    With Me    'initialisation et lecture du fichier de config
        ' The stored case number is used directly as the ComboItems index, so it must lie in 1..5.
        nuabaq = GCfgInt(nprg, "ABAQ", 3)                  'numero de l'abaque (3 par defaut)
        imgcmb.SelectedItem = imgcmb.ComboItems(nuabaq)
        Call imgcmb_ClickEvent(imgcmb, New System.EventArgs())

        ' Read before the combo is filled, but applied only after the three items exist, because
        ' setting SelectedIndex on an empty list would fail.
        mode = GCfgInt(nprg, "MODE", e_PressureOnPlate_ModeCalcul.calcul_Pmax)    'recup du mode de calcul

        With .cmbCALCUL
            With .Items
                .Add("Pression maximum sous plaque (Pmax)")
                .Add("Contrainte dans plaque")
                .Add("Epaisseur minimum (Emin)")
            End With

            .SelectedIndex = mode
        End With
        Call onCALCUL(mode)

        txtPRS.Text = valPRS(GcfgSng(nprg, "PRS"))                    'pression
        txtA.Text = valDIM(GcfgSng(nprg, "A"), False, False)            'dim1 (longueur)
        txtB.Text = valDIM(GcfgSng(nprg, "B"), False, False)            'largeur
        txtC.Text = valDIM(GcfgSng(nprg, "C"), False, False)            'dim débord
        txtT.Text = valDIM(GcfgSng(nprg, "T"), False, False)            'dim2 (epaisseur)

        'lecture du materiau
        Call CmbMat_Init(cmbMAT)
        Call Cmb_ListIndex_ItemData(cmbMAT, NuMaterio(GCfgStr(nprg, "MAT", "")))

        'lecture de la valeur de ksi
        .chk_ksi.CheckState = Math.Abs(CInt(GcfgSng(nprg, "KSI", 1.185!) = 1.185!))
        ToolTip1.SetToolTip(Me.chk_ksi, "ksi=" & 1.185#)
    End With

    iniLoadForm = False

    Call calcul()

End Sub

''' <summary>
''' Escape closes the form through xcmd. The key is written back unchanged, and nothing here sets
''' KeyAscii to 0, so Handled stays False.
''' </summary>
Private Sub BL94_PLAQ_PRS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
    Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
    Select Case KeyAscii
        Case System.Windows.Forms.Keys.Escape    ' touche Echappement --> Annulation
            Call Me.xcmd("QUITTER")
    End Select
    eventArgs.KeyChar = Chr(KeyAscii)
    If KeyAscii = 0 Then eventArgs.Handled = True
End Sub

Private Sub imgNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE.Click

    Select Case DerButtonMouse
        Case e_MouseButton.RIGHT
            Call Me.xcmd("IMPRIMER")
        Case e_MouseButton.MIDDLE
        Case e_MouseButton.LEFT
            Call Me.xcmd("EDITER")
    End Select

End Sub

Private Sub imgNOTE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOTE.MouseDown
    ' Dividing by &H100000 scales the Windows Forms MouseButtons flag down to a small integer. It
    ' is kept in DerButtonMouse so imgNOTE_Click, which fires after MouseDown, knows which button
    ' was used.
    DerButtonMouse = eventArgs.Button \ &H100000
End Sub

Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUITTER.Click
    Call Me.xcmd("QUITTER")
End Sub

''' <summary>
''' IMPRIMER and EDITER rerun the whole calculation with a device code: 2 prints the RTF note, and 1
''' opens it on screen. QUITTER and VALIDER both just close.
''' </summary>
Public Sub xcmd(ByRef c As String)
    Select Case c
        Case "IMPRIMER"
            Call Me.calcul(2)
        Case "EDITER"
            Call Me.calcul(1)
        Case "QUITTER"
            Me.Close()
        Case "VALIDER"
            Me.Close()
    End Select
End Sub

''' <summary>
''' Saves the values calcul last parsed rather than the raw text boxes. A field that could not be
''' read is therefore stored as whatever calcul derived from it, and c is stored as 0 unless support
''' case 1 was selected.
''' </summary>
Private Sub BL94_PLAQ_PRS_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    Call SetupFormSave(Me, nprg)
    Call wcfgInt(nprg, "ABAQ", nuabaq)
    Call wcfgInt(nprg, "MODE", mode)
    Call WcfgSng(nprg, "PRS", Papp)
    Call WcfgSng(nprg, "A", a)
    Call WcfgSng(nprg, "B", b)
    Call WcfgSng(nprg, "C", c)
    Call WcfgSng(nprg, "T", tp)
    Call WCfgStr(nprg, "MAT", matP)
    Call WcfgSng(nprg, "KSI", ksi)

    Me.Dispose()

End Sub

''' <summary>
''' Recomputes everything from the current controls. periph 0 only refreshes the form; 1 or 2 also
''' builds an RTF note and shows or prints it. Jumps through the labels calcul_sign, calcul_pmax and
''' idmencul share the final message and report code among the support cases.
''' </summary>
Public Sub calcul(Optional ByRef periph As Short = 0)
    Dim eter_END As Boolean
    Dim emin, f, M1, prs, Fmax, Pmax, cote_min As Single

    Dim mdul As String, strPRS, forprs, formprs, strMater As String
    Dim nu_soud As Short
    Dim rtf As RTFENGINECOMLib.GrRtfDocumentEngine

    formprs = ""
    strMater = ""
    forprs = ""
    strPRS = ""

    If iniLoadForm Then Exit Sub

    ' Shared fields are refreshed first, because FormClosed and the report both read them rather
    ' than the controls.
    mode = cmbCALCUL.SelectedIndex
    nuabaq = imgcmb.SelectedItem.Index

    a = Get_DIM(txtA.Text)
    b = Get_DIM(txtB.Text)

    If nuabaq = 1 Then
        c = Get_DIM(txtC.Text)
        If c < 0 Then c = 0
    Else
        c = 0
    End If
    tp = Get_DIM(txtT.Text)

    Papp = Get_PRS(txtPRS.Text)

    ' Recherche du materiau
    nu_soud = CMB_ItemData(cmbMAT)
    matP = NomMateriau(nu_soud)
    fy = Materiau(nu_soud).fy
    Me.ToolTip1.SetToolTip(Me.cmbMAT, "fy=" & Format_PRS(fy))

    ' Example: fy=235 checked gives an allowable stress of 1.185*235 = 278.475; unchecked it stays
    ' 235, and strPRS stays empty so the labels read plain fy.
    ksi = IIf(chk_ksi.CheckState = CheckState.Checked, 1.185, 1)    'coefficient multiplicateur de la contrainte admissible
    If ksi <> 1 Then strPRS = "ksi*"

    ' Elastic moment per unit length, ksi*fy*t²/6. Example: ksi=1, fy=235, t=10 gives 235*100/6 ≈
    ' 3916.7.
    M1 = ksi * fy * tp ^ 2 / 6               'rappel : wel

    txtMmax.Text = valEFP(M1)
    msg.Text = ""

    mdul = ""
    txtQ.Text = ""
    txtPMAX.Text = ""
    txtFmax.Text = ""
    ' dimension utiles
    Dim ui As Single = a
    Dim vi As Single = b
    ' If either dimension is not positive, no table is read: f stays 0, the outputs stay blank,
    ' and the report prints the out-of-range line.
    If a > 0 And b > 0 Then

        Select Case nuabaq
            Case 1                      'plaque appuyée sur les quatres bords
                mdul = "tableau V de la page 41 du livre 'pieds articulés' de LESCOUARCH"
                f = Interpol_RcTab5(ui, vi, c)
            Case 2                      'plaque appuyée sur les deux petits côtés
                ' After the swap, ui holds the shorter side, so the table and the a² formulas
                ' below use the short span.
                If vi < ui Then
                    Call swap(ui, vi)
                End If
                mdul = "tableau I de la page 39 du livre 'pieds articulés' de LESCOUARCH"
                f = Interpol_RcTab1(ui, vi)
            Case 3                      'plaque appuyée sur les deux grands côtés
                mdul = "tableau II de la page 39 du livre 'pieds articulés' de LESCOUARCH"
                f = Interpol_RcTab2(ui, vi)
                f = Math.Round(f, 3)
                txtQ.Text = f

                cote_min = mini(ui, vi)

                ' Case 3 runs its own mode switch on min(a,b) and always leaves through idmencul.
                ' In sigma mode it goes on to also fill Pmax and Fmax; in Pmax mode the empty case
                ' goes straight there.
                Select Case mode
                    Case e_PressureOnPlate_ModeCalcul.calcul_Tmin
                        ' Example: f=0.1, min side 100, p=3.917, fy=235 gives
                        ' sqrt(6*0.1*10000*3.917/235) = sqrt(100) = 10.
                        emin = Math.Sqrt(6 * f * cote_min ^ 2 * Papp / fy)
                        strMater = "=rac(6*q*min(a,b)²/fy)"
                        txtTmin.Text = valDIM(emin, False, False)
                        GoTo idmencul

                    Case e_PressureOnPlate_ModeCalcul.calcul_sigma
                        prs = Papp * 6 * f * (cote_min / tp) ^ 2    'rappel: Me/wel=M1/tp²*6
                        forprs = "p*6*min(a,b)²/t²"
                        eter_END = prs > fy * ksi    'test de contrainte max
                        txtSIG.Text = valPRS(prs)

                    Case e_PressureOnPlate_ModeCalcul.calcul_Pmax

                    Case Else
                        GoTo idmencul
                End Select

                'calcul de pmax
                Pmax = M1 / (f * cote_min ^ 2)
                formprs = "=Me/q/min(a,b)²"
                Fmax = Pmax * ui * vi
                strMater = "=Pmax*a*b"
                txtPMAX.Text = valPRS(Pmax)
                txtFmax.Text = valEFP(Fmax)
                GoTo idmencul

            Case 4                      'plaque encastrée sur les quatres bords
                mdul = "tableau III de la page 39 du livre 'pieds articulés' de LESCOUARCH"
                f = Interpol_RcTab3(ui, vi)

            Case 5                      'plaque encastrée sur les deux petits côtés
                mdul = "figure125 de la page 218 du livre 'pieds encastrés' de LESCOUARCH"
                f = Interpol_RcTab125(ui, vi)

            Case Else
                GoTo idmencul
        End Select
        ' Rounding to three decimals happens before use, so the formulas and the report use the
        ' value displayed in txtQ (0.12345 becomes 0.123).
        f = Math.Round(f, 3)
        txtQ.Text = f

        ' Sigma mode runs calcul_sign and then falls through into calcul_pmax, so it fills stress,
        ' Pmax and Fmax. Pmax mode skips only the stress step. Tmin mode leaves straight after
        ' setting emin.
        Select Case mode
            Case e_PressureOnPlate_ModeCalcul.calcul_Tmin
                ' Example: f=0.1, a=100, p=3.917, fy=235 gives sqrt(6*0.1*10000*3.917/235) ≈ 10.
                ' With ksi=1 this reverses the Pmax formula below for t=10.
                emin = Math.Sqrt(6 * f * ui ^ 2 * Papp / fy)
                strMater = "=rac(6*q*a²/fy)"
                txtTmin.Text = valDIM(emin, False, False)
                GoTo idmencul

            Case e_PressureOnPlate_ModeCalcul.calcul_sigma
                GoTo calcul_sign

            Case e_PressureOnPlate_ModeCalcul.calcul_Pmax
                GoTo calcul_pmax
            Case Else
                GoTo idmencul
        End Select

calcul_sign:
        ' Exits before the message and report code, so a print or edit request with no thickness
        ' produces no note.
        If tp <= 0 Then
            msg.Text = "épaisseur non définie"
            msg.Visible = True
            Exit Sub
        End If

        ' Example: p=3.917, f=0.1, a=100, t=10 gives 3.917*6*0.1*100 ≈ 235. With fy=235 and ksi=1,
        ' 235 > 235 is False and no warning is shown.
        prs = Papp * 6 * f * (ui / tp) ^ 2    'rappel: Me/wel=M1/tp²*6
        forprs = "p*6*a²/t²"
        eter_END = prs > fy * ksi    'test de contrainte max
        txtSIG.Text = valPRS(prs)

calcul_pmax:
        ' Guards the division below; f is 0 when the table returns nothing usable.
        If f * ui = 0 Then
            msg.Text = "largeur ou longueur hors norme"
            msg.Visible = True
            Exit Sub
        End If
        ' Example: M1=3916.7, f=0.1, a=100 gives Pmax = 3916.7/(0.1*10000) ≈ 3.917. With b=200 and
        ' c=0, Fmax = 3.917*100*200 ≈ 78 333.
        Pmax = M1 / (f * ui ^ 2)    'Rappel: M1 = f1 * papp * a² => papp=M1/(f1 * a²)
        formprs = "=Me/q/a²"
        ' The overhang c widens the loaded area. It is non-zero only for nuabaq 1.
        Fmax = Pmax * ui * (vi + c)
        strMater = "=Pmax*a*" & IIf(c > 0, "(b+c)", "b")
        txtPMAX.Text = valPRS(Pmax)
        txtFmax.Text = valEFP(Fmax)

    End If

idmencul:
    ' The text is rebuilt on every pass but only shown when eter_END is True, which only the
    ' stress check in sigma mode sets.
    msg.Text = "contrainte>" & strPRS & "fy=" & Format_PRS(fy * ksi)
    msg.Visible = eter_END


    'Sortie RTF suivant le paramétrage de la sortie selectionnée
    rtf = New RTFENGINECOMLib.GrRtfDocumentEngine
    ' Shared globals uRTF and Nued are set, and Init_EdRTF is called, before any RTF call writes
    ' to the document.
    If periph > 0 Then

        uRTF = True
        Nued = 0
        Call Init_EdRTF(rtf)
        Call rtfPtitre(rtf, "#115#", "")
        If mdul > "" Then
            Call rtfPRINT(rtf, mdul, True)
            Call rtfSTL(rtf, 1)
        End If

        ' These flags mirror the visibility rules in onCALCUL, so the note lists the same inputs
        ' and results the form shows for the mode.
        Dim calc_pmax As Boolean = False, calc_prs As Boolean = False, calc_d As Boolean = False, calc_sig As Boolean = False, dim_tmin As Boolean = False

        Select Case mode
            Case e_PressureOnPlate_ModeCalcul.calcul_Pmax
                calc_pmax = True
                calc_d = True
            Case e_PressureOnPlate_ModeCalcul.calcul_sigma
                calc_pmax = True
                calc_d = True
                calc_prs = True
                calc_sig = True
            Case e_PressureOnPlate_ModeCalcul.calcul_Tmin
                dim_tmin = True
                calc_prs = True
        End Select


        Call RTFTab_LineStart(rtf, "#-518#", True, False, 7, 2, "-320", 7)

        Call RTFTab_LineDIM(rtf, "#-654# (a)", a)
        Call RTFTab_LineDIM(rtf, "#-715# (b)", b)
        ' The overhang line is written only when it actually contributes, that is for support case
        ' 1 with c > 0.
        If nuabaq = 1 And c > 0 Then Call RTFTab_LineDIM(rtf, "#-928# (c)", c)

        If calc_d Then Call RTFTab_LineDIM(rtf, "#-669# (t)", tp)
        If calc_prs Then Call RTFTab_LinePRS(rtf, "pression appliquée sous la plaque (p)", Papp, "=" & Format_EFS(Papp, False, e_ZeroMode.formated))
        If dim_tmin Then Call RTFTab_LineDIM(rtf, "#-669# minimum (tmin)", emin)
        Call RTFTab_Line(rtf, "#-513#", matP, "", "fy=" & valPRS(fy) & Unit_PRS())
        If ksi <> 1 Then Call RTFTab_Line(rtf, "#68# (ksi)", ksi)
        Call RTFtab_end(rtf, True)

        ' For out-of-range input only the data table and a notice are written; control jumps to
        ' closing and output, so the user still gets a note.
        If a <= 0 Or b <= 0 Or f <= 0 Then
            Call rtfPRINT(rtf, "hors limites prévues", True)
            GoTo fin_du_calcul
        End If

        Call RTFTab_LineStart(rtf, "#-519#", True, False, 7, 2, "-320", 7)

        Call RTFTab_Line(rtf, "coefficient q", f)

        ' The label shows "ksi*" only when ksi differs from 1, matching how M1 was computed.
        Call RTFTab_LineEFP(rtf, "moment maximum dans la plaque par unité de longueur (Me)", M1, "=" & strPRS & "fy*t²/6")
        If calc_pmax Then
            Call RTFTab_LinePRS(rtf, "pression maximum sous la plaque (Pmax)", Pmax, formprs)
            Call RTFTab_LineEFP(rtf, "effort maximum équivalent (Fmax)", Fmax, strMater)
        End If
        If calc_sig Then Call RTFTab_LinePRS(rtf, "contrainte dans la plaque", prs, forprs)

        Call RTFtab_end(rtf, True)

fin_du_calcul:
        ' The document must be closed before it is opened on screen or printed. Both branches use
        ' the shared RTFoutputFILE path.
        rtf.CloseDocument(False)
        Select Case periph
            Case 1    'ecran
                strMater = ("ouverture du fichier " & RTFoutputFILE)
                Call MainMESSAGE(strMater)

                Call SetCurrentCursor(System.Windows.Forms.Cursors.Default)
                Call OpenNoteRTF(RTFoutputFILE)
            Case 2    'imprimante
                Call SetCurrentCursor(System.Windows.Forms.Cursors.WaitCursor)
                strMater = "Début de l'impression de " & RTFoutputFILE
                Call MainMESSAGE(strMater)
                rtf.PrintDocument(RTFoutputFILE)
                strMater = ("Impression finie de " & RTFoutputFILE)
                Call MainMESSAGE(strMater)
                Call SetCurrentCursor(System.Windows.Forms.Cursors.Default)
        End Select
        ' When RTF_SavDerMnu is set, the file path is passed to saveder for both screen and
        ' printer output.
        If RTF_SavDerMnu Then Call saveder(RTFoutputFILE)
    End If
End Sub


Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
    Call CHM("att94_plaq_prs", "FRA_MEL_ATT_tools")
End Sub

Private Sub txtA_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtA.TextChanged

    If IsInitializing Then Exit Sub

    ' Appeler la procedure de calcul
    Call calcul()

End Sub

Private Sub txtC_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtC.TextChanged

    If IsInitializing Then Exit Sub

    ' Appeler la procedure de calcul
    Call calcul()

End Sub

''' <summary>
''' Enter moves focus through the fields in the order A, B, then C or T, and from T back to A, so
''' the fields can be filled without the mouse.
''' </summary>
Private Sub txtA_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtA.KeyPress
    Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
    If KeyAscii = System.Windows.Forms.Keys.Return Then
        txtB.Focus()
    End If
    eventArgs.KeyChar = Chr(KeyAscii)
    If KeyAscii = 0 Then eventArgs.Handled = True
End Sub

Private Sub txtB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtB.KeyPress
    Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
    ' Enter moves focus from B to C when the selected item index is 1, otherwise to T. From T it
    ' goes back to A.
    If KeyAscii = System.Windows.Forms.Keys.Return Then
        If imgcmb.SelectedItem.Index = 1 Then
            txtC.Focus()
        Else
            txtT.Focus()
        End If
    End If
    eventArgs.KeyChar = Chr(KeyAscii)
    If KeyAscii = 0 Then eventArgs.Handled = True
End Sub

Private Sub txtPRS_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPRS.TextChanged

    If IsInitializing Then Exit Sub

    ' Appeler la procedure de calcul
    Call calcul()

End Sub

Private Sub txtT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtT.KeyPress
    Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
    If KeyAscii = System.Windows.Forms.Keys.Return Then
        txtA.Focus()
    End If
    eventArgs.KeyChar = Chr(KeyAscii)
    If KeyAscii = 0 Then eventArgs.Handled = True
End Sub

''' <summary>
''' From the overhang field, Enter continues to the thickness, which closes the same cycle that
''' txtB_KeyPress enters when support case 1 is selected.
''' </summary>
Private Sub txtC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtC.KeyPress
    Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
    If KeyAscii = System.Windows.Forms.Keys.Return Then
        txtT.Focus()
    End If
    eventArgs.KeyChar = Chr(KeyAscii)
    If KeyAscii = 0 Then eventArgs.Handled = True
End Sub

Private Sub txtB_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtB.TextChanged

    If IsInitializing Then Exit Sub

    ' Appeler la procedure de calcul
    Call calcul()

End Sub

Private Sub txtT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtT.TextChanged

    If IsInitializing Then Exit Sub

    ' Appeler la procedure de calcul
    Call calcul()

End Sub
End Class
