' Edits a plate setup with up to three groups in a WinForms dialog. On load it builds the toolbar
' and the "-", "0", "+" combos, and then affi_val copies the shared tool15 record into the
' controls. Changes to the combos and checkboxes call VerifAuto, and changing the group count
' enables only the rows in use. Toolbar clicks and Escape all pass through xcmd, where validating
' and the save, edit and display commands first run LireValeurs and go on only if it returns True.
' On close, the form layout and the tool15 values are written to configuration under nprg.
Option Strict Off
Option Explicit On
Partial Friend Class BL15
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The six spinner controls are not in the indexed control arrays, so the group-count handler
    ''' enables them one by one by group number.
    ''' </summary>
    Public WithEvents _upd_txtNX_1 As System.Windows.Forms.NumericUpDown
    Public WithEvents _upd_txtNZ_1 As System.Windows.Forms.NumericUpDown
    Public WithEvents _upd_txtNX_2 As System.Windows.Forms.NumericUpDown
    Public WithEvents _upd_txtNZ_2 As System.Windows.Forms.NumericUpDown
    Public WithEvents _upd_txtNZ_3 As System.Windows.Forms.NumericUpDown
    Public WithEvents _upd_txtNX_3 As System.Windows.Forms.NumericUpDown

    ''' <summary>
    ''' Pushes tool15 into the controls. It reads only; nothing goes back to tool15 from here.
    ''' </summary>
    Public Sub affi_val()
        Dim i As Short

        ' Keeps the caller's iniLoadForm value so it can be put back at the end, because
        ' BL15_FormLoad sets the flag to False just before calling this.
        Dim iniLoad As Boolean

        ' Raised for the whole fill and restored on the last line, whatever its value was on
        ' entry.
        iniLoad = iniLoadForm

        iniLoadForm = True

        '----- PLATEAUX
        txtLX.Text = valDIM(tool15.PlatD.Lx, False, False)
        ' Dimensions go through valDIM with the same two False flags as every other dimension
        ' field here, so all of them are formatted alike.
        txtLZ.Text = valDIM(tool15.PlatD.Lz, False, False)
        txtBOU_DIA.Text = valDIM(tool15.PlatD.dia, False, False)
        txtBOU_DTR.Text = valDIM(tool15.PlatD.dtr, False, False)

        '----- NB GROUPES
        cmbBOU_nbgrp.SelectedIndex() = (tool15.NbGrp)

        '----- EFFORTS
        txtEff_Ny.Text = valEFP(tool15.EFF_NY, False)
        txtEFF_Mz.Text = valMOM(tool15.EFF_MZ, False)
        txtEFF_Mx.Text = valMOM(tool15.EFF_MX, False)

        '----- OPTION
        chk_SymX.CheckState = Math.Abs(CInt(tool15.symX))
        chk_symZ.CheckState = Math.Abs(CInt(tool15.symZ))
        ' Index 0 is RDM and index 1 is ACIER_BETON, in the order BL15_FormLoad adds them.
        cmbModeCalcul.SelectedIndex() = (tool15.modeCALCUL)

        '---- AFFICHAGE DES GROUPES
        For i = 1 To tool15.NbGrp
            With tool15.GRP(i)
                ' Positions and directions are stored as -1, 0 or +1, and the combos list "-",
                ' "0", "+". Adding 1 maps them to indexes, so PointX = -1 selects index 0, "-".
                cmbPointX.Item(i).SelectedIndex() = (.PointX + 1)
                cmbPointZ.Item(i).SelectedIndex() = (.PointZ + 1)
                cmbAlignX.Item(i).SelectedIndex() = (.sensx + 1)
                cmbAlignZ.Item(i).SelectedIndex() = (.SensZ + 1)
                txtDX.Item(i).Text = valDIM(.BOUdx, False, False)
                txtEX.Item(i).Text = valDIM(.BOUex, False, False)
                ' Counts go straight into Text through the implicit conversion allowed by Option
                ' Strict Off, not through valDIM.
                txtNX.Item(i).Text = .BOUnx
                txtDZ.Item(i).Text = valDIM(.BOUdz, False, False)
                txtEZ.Item(i).Text = valDIM(.BOUez, False, False)
                txtNZ.Item(i).Text = .BOUnz
            End With
        Next i

        iniLoadForm = iniLoad
    End Sub
    ''' <summary>
    ''' During initialization the event is ignored, so filling the controls does not start the
    ''' automatic check.
    ''' </summary>
    Private Sub chk_SymX_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_SymX.CheckStateChanged
        If IsInitializing Then Exit Sub

        VerifAuto()

    End Sub
    Private Sub chk_symZ_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk_symZ.CheckStateChanged
        If IsInitializing Then Exit Sub

        VerifAuto()

    End Sub
    Private Sub cmbAlignX_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbAlignX.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ' Every group's combo shares this handler, and all of them lead to the same VerifAuto
        ' call.
        Dim Index As Short = cmbAlignX.GetIndex(eventSender)

        VerifAuto()

    End Sub
    Private Sub cmbAlignZ_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbAlignZ.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = cmbAlignZ.GetIndex(eventSender)

        VerifAuto()

    End Sub
    ''' <summary>
    ''' Besides checking, this greys out the rows of groups beyond the chosen count.
    ''' </summary>
    Private Sub cmbBOU_nbgrp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBOU_nbgrp.SelectedIndexChanged
        If IsInitializing Then Exit Sub

        Dim i As Short
        Dim Actif As Short

        VerifAuto()

        For i = 1 To 3
            ' The comparison gives True or False, CInt turns that into -1 or 0, and Abs gives 1 or
            ' 0. With 2 selected, groups 1 and 2 get 1 and group 3 gets 0.
            Actif = Math.Abs(CInt(i <= cmbBOU_nbgrp.SelectedIndex()))
            ' Under Option Strict Off the 1 or 0 is taken as True or False for Enabled.
            lblGrp(i).Enabled = Actif
            cmbPointX.Item(i).Enabled = Actif
            cmbPointZ.Item(i).Enabled = Actif
            cmbAlignX.Item(i).Enabled = Actif
            cmbAlignZ.Item(i).Enabled = Actif
            txtDX.Item(i).Enabled = Actif
            txtEX.Item(i).Enabled = Actif
            txtNX.Item(i).Enabled = Actif
            txtDZ.Item(i).Enabled = Actif
            txtEZ.Item(i).Enabled = Actif
            txtNZ.Item(i).Enabled = Actif
            If i = 1 Then
                _upd_txtNX_1.Enabled = Actif
                _upd_txtNZ_1.Enabled = Actif
            End If
            If i = 2 Then
                _upd_txtNX_2.Enabled = Actif
                _upd_txtNZ_2.Enabled = Actif
            End If
            If i = 3 Then
                _upd_txtNX_3.Enabled = Actif
                _upd_txtNZ_3.Enabled = Actif
            End If

            Actif = Math.Abs(Actif)
            ' For BorderStyle, 1 is FixedSingle and 0 is None, so disabled text boxes also lose
            ' their border.
            txtDX.Item(i).BorderStyle() = Actif
            txtEX.Item(i).BorderStyle() = Actif
            txtNX.Item(i).BorderStyle() = Actif
            txtDZ.Item(i).BorderStyle() = Actif
            txtEZ.Item(i).BorderStyle() = Actif
            txtNZ.Item(i).BorderStyle() = Actif

        Next i

    End Sub
    Private Sub cmbPointX_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPointX.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = cmbPointX.GetIndex(eventSender)

        VerifAuto()

    End Sub
    Private Sub cmbPointZ_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPointZ.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = cmbPointZ.GetIndex(eventSender)

        VerifAuto()

    End Sub
    ''' <summary>
    ''' The order matters: toolbar, then combo contents, then affi_val, so that the SelectedIndex
    ''' values it sets exist in the lists.
    ''' </summary>
    Private Sub BL15_FormLoad(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short

        '=========================================================================

        '----- INITIALISE LA FORME STANDARD -----------------------

        Call SetupFormRead(Me, nprg)

        '----- CREATION BARRE D'OUTILS -----------------------------
        barOutilsInit(imgQUIT, ICO.ImgQUITTER, "", 1, 0)
        ' The Boolean argument alternates through the calls. True seems to mark the start of a new
        ' toolbar block here, but its effect lives in barOutilsAjout.
        barOutilsAjout(imgVALIDER, ICO.imgVALIDER, True, "")
        barOutilsAjout(imgAPPLIQUER, ICO.imgAPPLIQUER, False, "")

        '----- AJOUTE UN AUTO VERIF SUR LES HANDLES DOIVENT SAVOIR -----------
        '----- S'ils sont saisie ou pas (modification)
        Call barOutilsAjout_AutoVerif(Me)

        barOutilsAjout(imgLOAD, ICO.imgOUVRIR, True, "")
        barOutilsAjout(imgSAVE, ICO.imgSAUVE, False, "")
        ' EFFORTS and VISION stay hidden and are not added to the toolbar.
        imgEFFORTS.Visible = False
        barOutilsAjout(imgNOTE, ICO.imgNOTE, True, "#-650#: #-603#=#-517# #-607#=#-544#")
        barOutilsAjout(imgTRACER, ICO.imgTRACER, False, "")
        imgVISION.Visible = False
        barOutilsAjout(imgDISP, ICO.imgoption_aff, True, "")
        barOutilsAjout(imgAIDE, ICO.imgAIDE, True, "")

        '----- INITIALISE LES ICONES DU PROPERTIES DISPLAY----------------
        Call ini_icoPROP(Me, 15, True, True)

        '----- NB GROUPE (ou NB DEGRE)
        Call iniCmbPlageNum(cmbBOU_nbgrp, 0, 3, -999, "", False)

        ' Held True while the combos are filled and their SelectedIndex set to 1, the "0" entry.
        iniLoadForm = True

        '----- POINT, ALIGN 
        For i = 1 To 3
            With cmbPointX.Item(i)
                .Items.Add("-")
                .Items.Add("0")
                .Items.Add("+")
                .SelectedIndex = 1
            End With
            With cmbPointZ.Item(i)
                .Items.Add("-")
                .Items.Add("0")
                .Items.Add("+")
                .SelectedIndex = 1
            End With
            With cmbAlignX.Item(i)
                .Items.Add("-")
                .Items.Add("0")
                .Items.Add("+")
                .SelectedIndex = 1
            End With
            With cmbAlignZ.Item(i)
                .Items.Add("-")
                .Items.Add("0")
                .Items.Add("+")
                .SelectedIndex = 1
            End With
        Next i

        '----- COMBO DU MODE (RDM/BETON)

        With cmbModeCalcul
            .Items.Add("RDM")
            .Items.Add("ACIER_BETON")
        End With

        ' Must be False before affi_val, which restores the value it finds here on exit.
        iniLoadForm = False

        '----- AFFICHE LES VALEURS ------------------------
        Call affi_val()

        ' Run once after the values are shown, so the automatic check starts from the loaded
        ' state.
        chkAutoVerif_Click()

    End Sub
    Private Sub BL15_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyAscii is only read here, so the character passes through unchanged.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        '----- TRAITE LA PRESSION DES TOUCHES --------------------------
        Select Case KeyAscii
            ' Escape closes the form the same way as the Quit button.
            Case System.Windows.Forms.Keys.Escape             'ECHAP (sortie)
                Call xcmd("QUITTER")
        End Select

        eventArgs.KeyChar = Chr(KeyAscii)
        ' Marked handled only when the character code is zero.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub imgAIDE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgAIDE.MouseDown
        ' MouseButtons.Left is &H100000, so integer division gives 1 for left, 2 for right and 4
        ' for middle, which is stored for later use.
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub
    Private Sub imgEFFORTS_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgEFFORTS.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub
    Private Sub imgLOAD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgLOAD.Click
        Call xcmd("LOAD")
    End Sub
    Private Sub imgLOAD_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgLOAD.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub
    Private Sub imgNOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTE.Click
        Call xcmd(cmd_icoPROPNOTE())
    End Sub
    Private Sub imgNOTE_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imgNOTE.MouseDown
        DerButtonMouse = eventArgs.Button \ &H100000
    End Sub
    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        Call xcmd("QUITTER")
    End Sub
    ''' <summary>
    ''' Every toolbar and keyboard command lands here. Exact names are matched first, and Case Else
    ''' handles the command families by prefix.
    ''' </summary>
    Public Sub xcmd(ByRef c As String)
        '----- TRAITE LES COMMANDES

        Dim ss As String

        Select Case c
            Case "TRACER"
                Call MLgraph(e_Periph_graph.impr, "")
            Case "LOAD"
                ' When the dialog returns a non-empty path, the file is loaded into the tool data
                ' and affi_val refreshes the controls from it.
                ss = Main_ShowOpen("#42#|*.BLF15", "BLF15", "", "", disc, "", False, False)
                If ss > "" Then
                    Call BL15_Load(ss)

                    affi_val()
                End If

            Case "SAVE"
                ss = Main_ShowSave(fic, "#42#|*.BLF15", "BLF15", "", "")
                If ss > "" Then
                    Call BL15_Save(ss)
                End If

            Case "QUITTER"
                Me.Close()

                '----- VALIDER  -------------------------------------
            Case "VALIDER"
                ' If LireValeurs returns False, the form stays open so the entries can be
                ' corrected.
                If LireValeurs() = True Then
                    Me.Close()
                End If

                '----- AU CHOIX   -----------------------------------
            Case Else
                ' Any command in the ENREG family reads and checks the controls first. If that
                ' fails, nothing is saved or sent.
                If StrLeft(c, "ENREG", False) Then
                    If LireValeurs() = True Then
                        Select Case c
                            Case "ENREG"            'Enregistrement direct du fichier
                                Call AutoSaveBLF()
                            Case "ENREG_SOUS"       'Enregistrement sous un nom de fichier
                                Call BL_SaveATTas("", False)
                            Case "ENREG_QUITTER"    'Enregistrement direct et Quitter
                                Call AutoSaveBLF()
                                Me.Close()
                            Case "ENREG_FIN"        'Enregistrement (direct) puis arrêt total
                                Call AutoSaveBLF()
                                End
                            Case "ENREG_UTI"        'Enregistrement dans un dossier UTI
                                Call BL_SaveUTI()
                                ' retourUTI is set before Close so that it is already in place
                                ' when the form closes.
                                retourUTI = 3
                                Me.Close()
                            Case "ENREG_UTI_QUITTER"    'Enregistrement dans un dossier UTI puis STOP
                                Call BL_SaveUTI()
                                End
                            Case "ENREG_STD_BLF"        'Enregistrement dans le dossier standard
                                Call BL_SaveATTas(dSTANDARD, False)
                            Case "ENREG_STD_BLS"        'Enregistrement dans le dossier standard (fabrication)
                                Call BL_SaveATTas(dSTANDARD, True)
                                ' The BLS combo is refilled after the save, so the list is rebuilt
                                ' from the folder state that the save left behind.
                                Call ini_cmbFicBLS(cmbFicBLS, e_JType.Tool_PlaqNyMxMy)
                            Case "ENREG_XST"
                                Call ATT_SaveXST()
                            Case "ENREG_SENDTO" 'Envoi du mail
                                Call PRG_SendAnEmail()
                        End Select
                    End If
                    ' Leaves here so that the later prefix tests are not tried for save commands.
                    Exit Sub
                ElseIf wStrLeft(c, "EDITER_") Then
                    If LireValeurs() = True Then
                        xcmd_NOTE(c, e_JType.Tool_PlaqNyMxMy)
                    End If

                ElseIf StrLeft(c, "QUITTER", False) Then   'QUITTER.....
                    ' A plain "QUITTER" is caught by the earlier exact Case, so only the other
                    ' QUITTER variants reach this point and reset ML_retour.
                    ML_retour = 0
                    Select Case c
                        Case "QUITTER"         'RETOUR A LA FORME SUIVANTE
                            Me.Close()
                        Case "QUITTER_FIN"
                            End
                        Case "QUITTER_UTI"
                            retourUTI = 3
                            Me.Close()
                    End Select

                ElseIf wStrLeft(c, "AFFICHER_") Then 'AFFICHER....
                    If LireValeurs() = True Then
                        xcmd_PROPDISP(c, e_JType.Tool_PlaqNyMxMy)
                    End If
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Persists tool15, not the control contents, so edits that LireValeurs never read back are not
    ''' saved.
    ''' </summary>
    Private Sub BL15_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim s As String     'préfixe
        Dim i As Short

        '----- SAUVE LA FORME ITEM COURANT  -----------------------------
        Call SetupFormSave(Me, nprg)

        '----- SAUVE PLAQUE BOUT-DROPER ACTUELLE -----------------
        WcfgSng(nprg, "PLA.LX", tool15.PlatD.Lx)
        WcfgSng(nprg, "PLA.LZ", tool15.PlatD.Lz)

        WcfgSng(nprg, "BOU.DIA", tool15.PlatD.dia)
        WcfgSng(nprg, "BOU.DTR", tool15.PlatD.dtr)

        wcfgInt(nprg, "BOU.NBGRP", tool15.NbGrp)

        wcfgInt(nprg, "CAL.MODE", tool15.modeCALCUL)
        ' A true symmetry flag is stored as -1, since CInt gives -1 for True.
        wcfgInt(nprg, "SYMX", CInt(tool15.symX))
        wcfgInt(nprg, "SYMZ", CInt(tool15.symZ))

        '----- GROUPE DE BOUTURES --------------------------------
        For i = 1 To tool15.NbGrp
            With tool15.GRP(i)
                ' Builds per-group key prefixes, for example i = 2 gives "GRP2." and so "GRP2.DX".
                s = "GRP" & i & "."
                wcfgInt(nprg, s & "POS.X", .PointX)
                wcfgInt(nprg, s & "POS.Z", .PointZ)
                wcfgInt(nprg, s & "SENS.X", .sensx)
                wcfgInt(nprg, s & "SENS.Z", .SensZ)

                WcfgSng(nprg, s & "DX", .BOUdx)
                wcfgInt(nprg, s & "NX", .BOUnx)
                WcfgSng(nprg, s & "EX", .BOUex)

                WcfgSng(nprg, s & "DZ", .BOUdz)
                wcfgInt(nprg, s & "NZ", .BOUnz)
                WcfgSng(nprg, s & "EZ", .BOUez)

            End With
        Next i

        '----- SAUVE L'EFFORT DE REFERENCE -----------------------
        WcfgSng(nprg, "EFF.NY", tool15.EFF_NY)
        WcfgSng(nprg, "EFF.MZ", tool15.EFF_MZ)
        WcfgSng(nprg, "EFF.MX", tool15.EFF_MX)

        ' Dispose runs last, after every value has been written.
        Dispose()
    End Sub

End Class
