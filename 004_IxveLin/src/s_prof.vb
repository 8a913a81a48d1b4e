''' <summary>
''' Dialog that lets the user pick a steel section profile for each parameter listed in the shared
''' COMMUN.xi/xai/xac arrays, plus an optional bolt diameter and gusset thickness. Load copies those
''' arrays, builds one row of label, type, range and reference combos and a rotate checkbox for each
''' positive entry, then restores each row's stored range and reference. Choosing a type fills that
''' row's range combo, and choosing a range fills its reference combo, so selections depend on that
''' order. valide walks the same copy in the same order, so its row counter lines up with the rows
''' Load created; it writes two parameters per row, then the bolt and gusset values. valide sets
''' COMMUN.ML_retour to -1, while quit and previous set ML_retour to 0 and 1.
''' </summary>
Friend Class s_prof
    Inherits System.Windows.Forms.Form
    Private ini As Boolean
    ''' <summary>
    ''' Parameter numbers for the bolt diameter and gusset thickness; 0 means no DIA_EPG block was
    ''' taken, and valide then writes neither.
    ''' </summary>
    Private nupara_dia, nupara_epg As Short
    Private sXI As Short
    ''' <summary>
    ''' Copies of COMMUN.xai and COMMUN.xac, used from index 1 to sXI, so Load and valide read the
    ''' same layout.
    ''' </summary>
    Private sXAI(1000) As Short
    Private sXAC(1000) As String
    Private IsInitializing As Boolean
    Private Sub annule()
        ' A running macro is stopped before the dialog closes, so cancelling also aborts the
        ' macro.
        If Assistants.NbNivmac > 0 Then cmn_ml_jv.stopmacro()
        Me.Close()
    End Sub
    Private Sub cmbGAM_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbGAM.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = cmbGAM.GetIndex(eventSender)
        With Me
            ' Rebuilds the reference combo of the same row from the newly selected range.
            METAL.iniCmbProfref((.cmbGAM.Item(Index)), (.cmbREF.Item(Index)), 0, False, True, False)
        End With
    End Sub
    Private Sub cmbTYP_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTyp.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = cmbTyp.GetIndex(eventSender)
        With Me
            Dim ip, typ As Short
            Dim ign As Short
            ' The range list is cleared before the type is checked, so deselecting the type leaves
            ' the row with no ranges.
            .cmbGAM.Item(Index).Items.Clear()
            ' Recupere Typ Selectionne Dans Combo Typ
            With .cmbTyp.Item(Index)
                ip = .SelectedIndex : If ip = -1 Then Exit Sub
                ' The item data holds the section type number that Load attached, not the display
                ' position.
                typ = CShort(Microsoft.VisualBasic.Compatibility.VB6.GetItemData(cmbTyp.Item(Index), ip))
            End With
            If typ = -1 Then Exit Sub
            For ign = 1 To METAL.ngam
                If METAL.gam(ign).typ = typ Then METAL.AddItemGam(.cmbGAM.Item(Index), ign)
            Next ign
            ' Once a row gets the same type as the row above and has no range yet, it inherits
            ' that row's range, reference and rotation. Setting the range index first lets the
            ' range handler fill the reference list before its index is copied.
            If Index > 1 And Index <= .cmbTyp.Count Then
                If .cmbTyp.Item(Index).SelectedIndex = .cmbTyp.Item(Index - 1).SelectedIndex _
                And .cmbGAM.Item(Index).SelectedIndex = -1 Then
                    .cmbGAM.Item(Index).SelectedIndex = .cmbGAM.Item(Index - 1).SelectedIndex
                    .cmbREF.Item(Index).SelectedIndex = .cmbREF.Item(Index - 1).SelectedIndex
                    .chkTOURNE.Item(Index).CheckState = .chkTOURNE.Item(Index - 1).CheckState
                End If
            End If
        End With
    End Sub
    Private Sub s_prof_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter validates and Escape cancels, the same as the OK and quit buttons, except Escape
        ' leaves ML_retour unchanged.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Return : valide()
            Case System.Windows.Forms.Keys.Escape : annule()
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub s_prof_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim mat(9) As Boolean
        Dim cmd(10) As String
        Dim mode As Short
        Dim nc, ni, ii, ic, icd, irow, ino As Short
        Dim row As Short
        Dim libcmd, ll, typcod As String
        Dim nli As Short
        Dim typ, nugam, nuref, ib As Short
        Dim ep As Double
        Dim si, itype As Short
        Dim toutyp(9) As Short
        Dim automod, x As Short
        Dim x_trouve As Boolean
        Dim yiDIA, yiEPG As Boolean
        Dim in1, icd_maxi, icd_haut As Short
        sXI = COMMUN.xi
        Dim lgam As String = ""
        Dim lref As String = ""
        ' Works on a copy of the shared arrays, which valide walks again later.
        For in1 = 1 To sXI : sXAI(in1) = COMMUN.xai(in1) : sXAC(in1) = COMMUN.xac(in1) : Next
        SetupFormRead(Me, "")

        Assistant_Form_Ini(Me)
        ' "mise en bote preliminaire"
        x_trouve = False
        ll = ""
        ' While a macro runs, the title shows message -624 followed by the macro file name;
        ' otherwise it is empty.
        If macrorun() Then ll = msgout(-624, "", "", "") & " " & ExtractNameFile(NomMac(1))
        Me.Text = ll
        Me.DialogResult = Windows.Forms.DialogResult.None
        ' récupère valeur CMBtyp de saisie
        ini_NuTypSec(toutyp)

        ' Layout is computed in twips: the first label's height is the row pitch, and its Top is
        ' where the first row sits.
        icd_haut = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(lblLIB.Item(1).Height)
        icd_maxi = Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(lblLIB.Item(1).Top)
        ini = True

        ' Lecture buffer et mise en place des combos et lbl...
        row = 0 : nupara_dia = 0 : nupara_epg = 0
        irow = 0
        For ni = 1 To sXI
            ' A DIA_EPG entry uses three slots: its own integer is the diameter parameter, the
            ' next is the gusset parameter, and the third is skipped. It counts only if a profile
            ' row comes straight before it and no earlier block was taken.
            If sXAC(ni) = "DIA_EPG" Then
                If irow > 0 And Not x_trouve Then
                    nupara_dia = sXAI(ni + 0)
                    nupara_epg = sXAI(ni + 1)
                    ' icd_maxi has already moved past the last row, so subtracting one pitch puts
                    ' these controls on that row's line.
                    cmbDIABOU.Item(1).Top = Microsoft.VisualBasic.Compatibility.VB6.TwipsToPixelsY(icd_maxi - icd_haut)
                    ini_cmbdia_para((cmbDIABOU.Item(1)), nupara_dia) ' (dia : nupara_dia)
                    Cmb_Add_EpPlat(txtEP_GOUSSET.Item(1), True)
                    With txtEP_GOUSSET.Item(1)
                        .Top = Microsoft.VisualBasic.Compatibility.VB6.TwipsToPixelsY(icd_maxi - icd_haut)
                        .Text = LectParaStr(nupara_epg)
                        If Ass_Aff_NuPara And nupara_epg > 0 Then Me.ToolTip1.SetToolTip(txtEP_GOUSSET.Item(1), nupara_epg)
                    End With
                    x_trouve = True
                End If
                ni = ni + 2
                irow = 0
            Else
                ii = sXAI(ni)
                If ii > 0 Then
                    irow = ii
                    row = row + 1
                    ' Row 1 reuses the design-time controls at their own position; later rows are
                    ' loaded into the control arrays and placed at the running offset.
                    If row > 1 Then
                        lblLIB.Load(row)
                        With lblLIB.Item(row)
                            .Top = Microsoft.VisualBasic.Compatibility.VB6.TwipsToPixelsY(icd_maxi)
                            .Visible = True
                        End With
                        cmbTyp.Load(row)
                        With cmbTyp.Item(row) : .Top = Microsoft.VisualBasic.Compatibility.VB6.TwipsToPixelsY(icd_maxi) : .Visible = True : End With
                        cmbGAM.Load(row)
                        With cmbGAM.Item(row) : .Top = Microsoft.VisualBasic.Compatibility.VB6.TwipsToPixelsY(icd_maxi) : .Visible = True : End With
                        cmbREF.Load(row)
                        With cmbREF.Item(row) : .Top = Microsoft.VisualBasic.Compatibility.VB6.TwipsToPixelsY(icd_maxi) : .Visible = True : End With
                        chkTOURNE.Load(row)
                        With chkTOURNE.Item(row) : .Top = Microsoft.VisualBasic.Compatibility.VB6.TwipsToPixelsY(icd_maxi) : .Visible = True : End With
                    End If
                    ll = COMMUN.cvDosWin(ML_CMD.LectParaLib(ii))
                    ' The label text is split at the first "[": the text before it is shown, and
                    ' the bracketed part is scanned for a "[SEC=" code.
                    x = InStr(ll, Chr(91)) : libcmd = "" : typcod = ""
                    If Ass_Aff_NuPara <> 0 Then Me.ToolTip1.SetToolTip(lblLIB.Item(row), ii)
                    If x > 0 Then
                        If Ass_Aff_NuPara <> 0 Then Me.ToolTip1.SetToolTip(lblLIB.Item(row), ii & " " & Mid(ll, x))
                        libcmd = Mid(ll, x)
                        ll = Strings.Left(ll, x - 1)
                        COMMUN.DecompString(libcmd, " ", 10, cmd, nc, False)
                        For ic = 1 To nc
                            If COMMUN.StrLeft(cmd(ic), "[SEC=", False) Then typcod = Mid(cmd(ic), 6)
                        Next
                    End If
                    If typcod > "" Then
                        COMMUN.Mat_raz(mat, False, -1, -1)
                        For icd = 1 To Len(typcod)
                            libcmd = Mid(typcod, icd, 1)
                            ' Each code letter selects a section type by its zero-based position
                            ' in CMN_CM.libcod. For example, the third character gives ib = 2 and
                            ' allows type 2; letters not found, or past position 9, are ignored.
                            ib = InStr(CMN_CM.libcod, libcmd) - 1
                            If 0 <= ib And ib <= 9 Then mat(ib) = True
                        Next
                    Else : COMMUN.Mat_raz(mat, True, -1, -1)
                    End If
                    lblLIB.Item(row).Text = COMMUN.RTrimX(ll)
                    ' The stored range name comes back in lgam from parameter ii, and the
                    ' reference from ii + 1 in lref; the returned number is not used.
                    ep = LectPara(ii, lgam)
                    ep = LectPara(ii + 1, lref)
                    ' constitution COMBOB TYP
                    For ik As Short = 0 To 9
                        ' A type is offered only if ini_NuTypSec lists it (not -1) and the row's
                        ' code allows it; the item data keeps the type number.
                        If toutyp(ik) > -1 And mat(ik) Then
                            With Me.cmbTyp.Item(row)
                                .Items.Add(METAL.titretypsec(ik))
                                Microsoft.VisualBasic.Compatibility.VB6.SetItemData(Me.cmbTyp.Item(row), (cmbTyp.Item(row).Items.Count - 1), (ik))
                            End With
                        End If
                    Next
                    profnu(lgam, CSng(Val(lref)), nugam, nuref, si)
                    ' Stored choices are restored only when profnu resolves the range and
                    ' reference (si = 0); otherwise the row starts empty. Each search relies on
                    ' the list having been filled by the handler fired by the previous selection.
                    If si = 0 Then
                        For j As Short = 0 To cmbTyp.Item(row).Items.Count - 1
                            If (Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Me.cmbTyp.Item(row), j)) = gam(nugam).typ Then
                                Me.cmbTyp.Item(row).SelectedIndex = (j) : Exit For
                            End If
                        Next
                        For j As Short = 0 To cmbGAM.Item(row).Items.Count - 1
                            If Str1ierMot(Microsoft.VisualBasic.Compatibility.VB6.GetItemString(Me.cmbGAM.Item(row), j), " ") = lgam Then
                                Me.cmbGAM.Item(row).SelectedIndex = (j) : Exit For
                            End If
                        Next
                        For j As Short = 0 To cmbREF.Item(row).Items.Count - 1
                            ' Absolute values are compared because a rotated profile is stored as
                            ' a negative reference, so "-120" matches item data 120.
                            If Math.Abs(Microsoft.VisualBasic.Compatibility.VB6.GetItemData(Me.cmbREF.Item(row), j)) = Math.Abs(Val(lref)) Then
                                Me.cmbREF.Item(row).SelectedIndex = (j) : Exit For
                            End If
                        Next
                        ' CInt(True) is -1, so a negative reference gives 1 (Checked) and a
                        ' positive one gives 0.
                        chkTOURNE.Item(row).CheckState = Math.Abs(CInt(Val(lref) < 0))
                    End If
                Else : irow = 0
                End If
                ' Every non-marker entry moves the next row down one pitch, including zero
                ' entries, which leave a blank line.
                icd_maxi = icd_maxi + icd_haut
            End If
        Next
        ' The form is widened only when the diameter and gusset controls were placed; its height
        ' is the last row offset plus two pitches.
        Me.Width = Microsoft.VisualBasic.Compatibility.VB6.TwipsToPixelsX(IIf(x_trouve, 13200, 9770))
        Me.Height = Microsoft.VisualBasic.Compatibility.VB6.TwipsToPixelsY(icd_maxi + (2 * icd_haut))
        ini = False
    End Sub
    Private Sub s_prof_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SetupFormSave(Me, "")
        Saisie_Hlp_Rubriq = ""
        Saisie_Hlp_Fichier = "" ' specifique gestion fichier aide
        ' Clearing Saisie_Goto_Prev here is why imgprev saves it to Saisie_Goto_Prev_sav before
        ' closing.
        Saisie_Goto_Prev = "" ' on part au niveau 1
        Dispose()
    End Sub
    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        Appel_Saisie_Hlp_Rubriq()
    End Sub
    Private Sub imgOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOK.Click
        valide()
    End Sub
    Private Sub imgprev_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgprev.Click
        ML_retour = 1
        Saisie_Goto_Prev_sav = Saisie_Goto_Prev
        Me.Close()
    End Sub
    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        ML_retour = 0
        annule()
    End Sub
    Private Sub valide()
        Dim libcmd, val1 As String
        Dim icd, z As Short
        Dim ep As Single
        Dim si, index As Short
        Dim nbz As Short : nbz = 0
        Dim ign As Short
        Dim libcmd2 As String
        ' nbz counts positive entries exactly as Load's row counter did, and DIA_EPG skips three
        ' slots as in Load, so nbz indexes the matching control row.
        For icd = 1 To sXI
            If sXAC(icd) = "DIA_EPG" Then
                icd = icd + 2
            Else
                z = sXAI(icd)
                If z > 0 Then
                    nbz = nbz + 1
                    libcmd = cmbGAM.Item(nbz).Text
                    ' Only the first word of the range text is the range name written to the
                    ' parameter.
                    libcmd = Str1ierMot(libcmd, " ")
                    If libcmd = "" Then
                        GoTo label1
                    ElseIf cmbREF.Item(nbz).SelectedIndex = -1 Then
                        GoTo label2
                    Else
                        val1 = CMB_ItemData(cmbREF.Item(nbz))
                        ep = Val(val1)
                        ' profenr checks the range and reference: si 1 reports a range error and
                        ' si 2 a reference error.
                        profenr(libcmd, ep, ign, si)
                        Select Case si
                            Case 1 : GoTo label1
                            Case 2 : GoTo label2
                        End Select
                        ' A checked rotate box stores the reference negated, for example 120
                        ' becomes -120, which Load turns back into a checked box.
                        If chkTOURNE.Item(nbz).CheckState = System.Windows.Forms.CheckState.Checked Then val1 = Microsoft.VisualBasic.Compatibility.VB6.Format(-ep)
                        ' Rows are written one at a time, so when a later row fails, earlier rows
                        ' have already been written.
                        EcritParaVal(z, libcmd)
                        EcritParaVal(z + 1, val1)
                        ' When expression tracing is on, each written pair is logged to the
                        ' history file as a comment line.
                        If Ass_Trace_ExprNum <> 0 Then COMMUN.PrintLine(COMMUN.nuHIS, "' @" & z & " = " & libcmd & " " & val1)
                    End If
                End If
            End If
        Next
        If nupara_dia > 0 Then
            val1 = cmbDIABOU.Item(1).Text
            EcritParaVal(nupara_dia, val1)
            If Ass_Trace_ExprNum <> 0 Then COMMUN.PrintLine(COMMUN.nuHIS, "' @" & nupara_dia & " diam_boulon=" & val1)
        End If
        If nupara_epg > 0 Then
            val1 = txtEP_GOUSSET.Item(1).Text
            EcritParaVal(nupara_epg, val1)
            If Ass_Trace_ExprNum <> 0 Then COMMUN.PrintLine(COMMUN.nuHIS, "' @" & nupara_epg & " ep_gousset=" & val1)
        End If
        COMMUN.ML_retour = -1
        Me.Close()
        Exit Sub
' Message -21 reports a missing or invalid range, and focus returns to that row's range combo.
label1:
        affmsg(-21, "", "", "", "")
        cmbGAM.Item(nbz).Focus()
        Exit Sub
' Message -22 reports a missing or invalid reference, and focus returns to that row's reference
' combo.
label2:
        affmsg(-22, "", "", "", "")
        cmbREF.Item(nbz).Focus()
    End Sub
    Private Sub imgVALBAR_DEF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALBAR_DEF.Click
        BOLERO1.Assistant_ValDef_Bar()
    End Sub
    Private Sub imgOptAffDon_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOptAffDon.Click
        Assistant_OptAffDon()
    End Sub
    Private Sub lblEnteteTourn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblEnteteTourn.Click
        Dim ni, i As Short
        i = 1
        ' The product of the check states is 1 only when every box is checked. Then all boxes get
        ' unchecked; otherwise all get checked. For example, states 1, 1, 0 give a product of 0,
        ' so i becomes 1.
        For ni = 1 To chkTOURNE.Count : i = i * chkTOURNE.Item(ni).CheckState : Next
        i = 1 - i
        For ni = 1 To chkTOURNE.Count : chkTOURNE.Item(ni).CheckState = CShort(i) : Next
    End Sub
End Class
