' Builds a dialog with one label and one editable combo per parameter number in Pxai, which is
' copied from xai at load, and takes each row's layout and choices from bracketed tags in the
' parameter's text returned by LectParaLib. On load, the tags fill combos with ranges, lists,
' yes/no pairs, materials, slopes, spacings, climate choices or a file picker, and flag arrays
' such as IsPente mark rows that need extra handling later. On OK, or Return in the last row,
' valide rereads the same tags, checks each value, writes it with EcritParaVal, and stops at the
' first bad row with focus on it. Rows, nupara and the flag arrays share a 1-based row index, so
' row n matches the nth positive entry of Pxai. ML_retour carries the result to the caller: -1
' after a successful valide, 1 for Previous, 0 for Quit.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class s_para
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Must be set before the form loads: when True the code selector is filled with two entries
    ''' and valide stores the chosen code set, and when False the selector is hidden and WizardCodes
    ''' is not touched.
    ''' </summary>
    Friend WizardCodes_Enabled As Boolean = False
	
	''' <summary>
	''' Count of rows built at load, which is also the index of the last combo, so Return on row
	''' Nload validates instead of moving focus.
	''' </summary>
	Dim Nload As Short
	''' <summary>
	''' Row that receives the value picked on the snow map; it is set only when a row carries [MAPN
	''' and the country is not Madagascar.
	''' </summary>
	Dim MapN As Short
	''' <summary>
	''' Row that receives the value picked on the wind map; it is set only when a row carries [MAPV.
	''' </summary>
	Dim MapV As Short
	''' <summary>
	''' Row whose combo receives the file name chosen with the browse button; it is set by the [*.
	''' tag.
	''' </summary>
	Dim Parcourir As Short
	''' <summary>
	''' Holds exactly three characters, so the extension taken from the [*. tag is cut or
	''' space-padded to that length before it is used in the filter and tooltip.
	''' </summary>
	Dim ExtensionParcourir As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(3)
	
	''' <summary>
	''' Parameter number of each row, indexed from 1 like the combos; the bound of 100 caps the
	''' number of rows.
	''' </summary>
	Dim nupara(100) As Short
	''' <summary>
	''' Private copy of the xi/xai list taken at load; valide walks it again in the same order so
	''' its row counter lines up with the combos.
	''' </summary>
	Dim Pxi As Short
	Dim Pxai(100) As Short
	
	''' <summary>
	''' Per-row flags set at load from the [LST kind; valide saves slope and spacing values when
	''' their flags are set, and Refresh_cmbVAL_WSite rebuilds only the rows flagged IsWindSite.
	''' </summary>
	Dim IsPente(100) As Boolean
	Dim IsEntraxPTQ(100) As Boolean
	Dim IsEntraxPOU(100) As Boolean
	Dim IsQType(100) As Boolean
	Dim IsWindSite(100) As Boolean
	Dim IsSnowZone(100) As Boolean
	Dim IsWindZone(100) As Boolean
	
	''' <summary>
	''' Stops the running macro level, if any, before closing, so Quit does not return into a macro
	''' that is still running.
	''' </summary>
	Private Sub annule()
		
		If NbNivmac > 0 Then
			stopmacro()
		End If
		
		Close()
		
	End Sub
	'UPGRADE_WARNING: Gestionnaire d'événements cmbVAL.KeyPress peut être déclenché par inadvertance  Cliquez ici pour plus d'informations.
	Private Sub cmbVAL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cmbVAL.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Dim i As Short
		Dim ww As String
		Dim l As Short
		
		' cmbVAL is a control array, so the sender is mapped back to its row index.
		i = cmbVAL.GetIndex(eventSender)
		ww = cmbVAL(i).Text
		l = Len(ww)
		
		' Lower-case letters (97 to 122) are shifted by 32 to capitals, for example 'b' (98)
		' becomes 'B' (66), so typed letters reach the combo in upper case.
		If 97 <= KeyAscii And KeyAscii <= 122 Then 'a->z to A->Z
			KeyAscii = KeyAscii - 32
		End If
		
		' Return moves to the next row, or validates on the last row; Escape stops the macro and
		' closes without setting ML_retour.
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Return 'Return
				If i < Nload Then
					cmbVAL(i + 1).Focus()
				Else
					valide()
				End If
			Case System.Windows.Forms.Keys.Escape 'ECHAP
				stopmacro()
				Close()
		End Select
		' The possibly upper-cased character is written back; a zero code marks the key as handled
		' so nothing is typed.
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' When the row just left has [F2:GAM and the next row has [F2:REF, the next combo is rebuilt
	''' from the family just typed, with the next row's current number passed as lFrom; Index &lt;
	''' Nload guarantees that the next row exists.
	''' </summary>
	Private Sub cmbVAL_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbVAL.Leave
        Dim Index As Short = cmbVAL.GetIndex(eventSender)
        Dim ch As String
        Dim w1 As String
        Dim w2 As String
        Dim valn(101) As Single
        If Index < Nload Then
            w1 = UCase(LectParaLib(nupara(Index)))
            w2 = UCase(LectParaLib(nupara(Index + 1)))
            If InStr(w1, "[F2:GAM") > 0 And InStr(w2, "[F2:REF") > 0 Then
                Dim lFrom As Single = Val(cmbVAL(Index + 1).Text)
                ch = cmbVAL(Index).Text
                iniCmbProfref(cmbVAL(Index), cmbVAL(Index + 1), lFrom, True, False, False)
            End If
        End If
	End Sub
	
	Private Sub s_para_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
        Dim i, j As Short
        Dim nulst As Short
        Dim Alst As Short
        Dim lst As Short
        Dim ilst As Short
        Dim l As Short
        Dim messbas As String
        Dim MaxFt As Short
        Dim MaxPos As Short
        Dim MinPos As Short
        Dim MatTyp As e_MaterialType = Nothing
        Dim w1 As String
        Dim VALtt As Double
        Dim lgw As Short
        Dim w2 As String
        Dim TITLE2 As String
        Dim LST0 As String
        Dim LST1 As String
		
		' The list is copied so that valide sees the same entries even if xai changes while the
		' dialog is open.
		Pxi = xi
		For i = 1 To Pxi 
			Pxai(i) = xai(i)
		Next i
		
		' Clears the per-row flags before the rows are rebuilt, so only tags found in this load
		' set them.
		Mat_raz(IsPente, False, -1, -1)
		Mat_raz(IsEntraxPTQ, False, -1, -1)
		Mat_raz(IsEntraxPOU, False, -1, -1)
		Mat_raz(IsQType, False, -1, -1)
		Mat_raz(IsWindSite, False, -1, -1)
		Mat_raz(IsSnowZone, False, -1, -1)
		Mat_raz(IsWindZone, False, -1, -1)
		
		' Restores the saved layout first, so the positions computed below override it.
		SetupFormRead(Me, "")
		Call Assistant_Form_Ini(Me) 
		
		ToolTip1.SetToolTip(imgOptAffDon, "Affichage\Données")
		
		' The selector shows its current choice from WizardCodes only when enabled.
		barOutilsAjout_Cmb(cmbWizardCodes, True, "")
		With cmbWizardCodes
			If WizardCodes_Enabled Then
				.Items.Clear()
				.Items.Add("Codes FR")
				.Items.Add("Codes EC")
				cmb_ListIndex(cmbWizardCodes, WizardCodes)
			End If
			.Visible = WizardCodes_Enabled
		End With
		
		TITLE2 = ""
		' In a macro, the title carries the macro name, and a picture whose path is the macro path
		' with its last four characters replaced by ".BMP" is shown if present, for example
		' "job.mac" gives "job.BMP".
		If macrorun() Then
			TITLE2 = msgout(-624, "", "", "") & " " & ExtractNameFile(NomMac(NbNivmac))
            messbas = NomMac(NbNivmac)
            messbas = VB.Left(messbas, Len(messbas) - 4) & ".BMP"
            If FichierExiste(messbas, False) Then
                With Image1
                    .Image = System.Drawing.Image.FromFile(messbas)
                    .Top = imgQUIT.Top
                    .Left = cmbVAL(1).Left + cmbVAL(1).Width - .Width
                End With
                ' The header is moved 50 twips below the lower bottom edge of the picture and the
                ' quit button, and the first row is placed under the header.
                Dim haut0 As Integer = Math2d.maxi(VB6.PixelsToTwipsY(Image1.Top) + VB6.PixelsToTwipsY(Image1.Height), VB6.PixelsToTwipsY(imgQUIT.Top) + VB6.PixelsToTwipsY(imgQUIT.Height)) + 50
                lblEnteteLIB.Top = VB6.TwipsToPixelsY(haut0)
                lblEnteteVAL.Top = VB6.TwipsToPixelsY(haut0)
                lblLIB(1).Top = lblEnteteLIB.Top + lblEnteteLIB.Height
                cmbVAL(1).Top = lblLIB(1).Top
                With imgSEC.Item(1)
                    .Top = lblLIB(1).Top
                    .Image = ICO.imgPETIT_SEC.Image
                End With
            End If
        End If
		' The title stays empty outside a macro.
		Text = TITLE2
		DialogResult = System.Windows.Forms.DialogResult.None 
		
        ' MaxFt is the row pitch in twips, taken from the first label's height; haut2 is the top
        ' of the next row, starting at the first combo.
        MaxFt = VB6.PixelsToTwipsY(lblLIB.Item(1).Height)
        Dim haut2 As Short = VB6.PixelsToTwipsY(cmbVAL.Item(1).Top)
        Nload = 0
        ' Each positive entry gives a row; row 1 reuses the design-time controls and later rows
        ' are loaded into the control arrays at haut2.
        For i = 1 To Pxi
            nulst = Pxai(i)
            If nulst > 0 Then
                Nload = Nload + 1
                If Nload <> 1 Then
                    lblLIB.Load(Nload)
                    lblLIB(Nload).Top = VB6.TwipsToPixelsY(haut2)
                    lblLIB(Nload).Visible = True
                    cmbVAL.Load(Nload)
                    cmbVAL(Nload).Top = VB6.TwipsToPixelsY(haut2)
                    cmbVAL(Nload).Visible = True
                    imgSEC.Load(Nload)
                    imgSEC(Nload).Top = VB6.TwipsToPixelsY(haut2)
                    imgSEC(Nload).Visible = False
                End If
                nupara(Nload) = nulst
                ' The text is converted, environment variables are substituted and screen codes
                ' are replaced; w2 is an upper-case copy used for tag searches, while TITLE2 keeps
                ' its case for extracting values.
                messbas = LectParaLib(nulst)
                TITLE2 = cvDosWin(messbas)
                remplace_var_environ(TITLE2)
                TITLE2 = TPL_ReplaceCode(e_Periph_graph.ecran, TITLE2, "") '->Affichage
                w2 = UCase(TITLE2)
                ' The section button is shown only beside [F2:GAM rows; the search is on TITLE2,
                ' so it is case-sensitive.
                imgSEC.Item(Nload).Visible = InStr(TITLE2, "[F2:GAM") > 0
                If InStr(TITLE2, "[F2:REF") <> 0 Then
                    cmbVAL(Nload).Width = VB6.TwipsToPixelsX(2175)
                End If
                ' Everything from the first '[' on is tags; the label is cut before it at the end
                ' of this block.
                lgw = InStr(TITLE2, "[")
                If Ass_Aff_NuPara Then ToolTip1.SetToolTip(lblLIB(Nload), CStr(nulst))
                If lgw > 0 Then
                    If Ass_Aff_NuPara Then ToolTip1.SetToolTip(lblLIB(Nload), CStr(nulst) & " " & Mid(TITLE2, lgw))
                    ' A range list is built only when both [MIN= and [MAX= are present, for
                    ' example "[MIN=1][MAX=4]" gives 1, 2, 3 and 4; Val reads the leading number
                    ' after '='.
                    ilst = InStr(w2, "[MAX=")
                    lst = InStr(w2, "[MIN=")
                    If ilst > 0 And lst > 0 Then
                        MaxPos = Val(Mid(TITLE2, ilst + 5))
                        MinPos = Val(Mid(TITLE2, lst + 5))
                        cmbVAL(Nload).Items.Clear()
                        For j = MinPos To MaxPos
                            cmbVAL(Nload).Items.Add(VB6.Format(j))
                        Next j
                    End If
                    ' The number after [F2:LST names another parameter whose text supplies the
                    ' choices.
                    ilst = InStr(w2, "[F2:LST")
                    If ilst > 0 Then
                        Alst = Val(Mid(TITLE2, ilst + 7))
                        IniCmbLst(Nload, Alst)
                    End If
                    ' "Non" and "Oui" sit at indexes 0 and 1; the display step below relies on
                    ' that order.
                    ilst = InStr(w2, "[BLN")
                    If ilst > 0 Then
                        With cmbVAL.Item(Nload).Items
                            .Clear()
                            .Add("Non")
                            .Add("Oui")
                        End With
                    End If
                    ' The word after [MAT picks the material type; any other word gives 999, which
                    ' is passed on unchanged.
                    ilst = InStr(w2, "[MAT")
                    If ilst > 0 Then
                        w1 = Str1ierMot(Mid(w2, ilst + 4), " ")
                        Select Case w1
                            Case "CB" : MatTyp = e_MaterialType.timber
                            Case "CM" : MatTyp = e_MaterialType.steel
                            Case "BA" : MatTyp = e_MaterialType.concrete
                            Case Else : MatTyp = 999
                        End Select
                        CmbMat_InitTyp(cmbVAL.Item(Nload), 0, MatTyp, "", -1, "", 0)
                    End If
                    ' The kind name is the text after [LST, cut at the first space or '[' by
                    ' w1_gosub, for example "[LSTREGN [NUM" gives "REGN"; unknown names are read
                    ' as a parameter number for IniCmbLst.
                    ilst = InStr(w2, "[LST")
                    If ilst > 0 Then
                        w1 = Mid(TITLE2, ilst + 4)
                        w1_gosub(ilst, w1)
                        Select Case w1
                            Case "SIT"
                                ini_cmbVAL_Wsite(Nload)
                                IsWindSite(Nload) = True
                            Case "REGN"
                                cmb_ini_SnowRegions(cmbVAL.Item(Nload), 0, True, False)
                                IsSnowZone(Nload) = True
                            Case "REGV"
                                cmb_ini_WindRegions(cmbVAL.Item(Nload), 0, True, False, 2)
                                IsWindZone(Nload) = True
                            Case "EPTQ"
                                LstEntraxPTQ_InitCmb(cmbVAL.Item(Nload), False, False)
                                IsEntraxPTQ(Nload) = True
                            Case "EPOU"
                                LstEntraxPOU_InitCmb(cmbVAL.Item(Nload), False, False)
                                IsEntraxPOU(Nload) = True
                            Case "PNT"
                                LstPente_InitCmb(cmbVAL.Item(Nload), True, True)
                                IsPente(Nload) = True
                            Case "PNT+"
                                LstPente_InitCmb(cmbVAL.Item(Nload), False, False)
                                IsPente(Nload) = True
                            Case "QTYP"
                                Qtype_ini_cmb(cmbVAL.Item(Nload), True, False)
                                IsQType(Nload) = True
                            Case "TOL"
                                With cmbVAL.Item(Nload).Items
                                    .Clear()
                                    For l = 1 To nepl
                                        .Add(EPLAQ(l))
                                    Next l
                                End With
                            Case "DIA" : ini_cmbdia_para(cmbVAL.Item(Nload), nulst)
                            Case Else
                                Alst = Val(w1)
                                IniCmbLst(Nload, Alst)
                        End Select
                    End If
                    ' The snow map button sits 10 twips right of the combo; for Madagascar it is
                    ' hidden and MapN is left unset.
                    ilst = InStr(w2, "[MAPN")
                    If ilst > 0 Then
                        If GARBERO_Country = e_Country.Madagascar Then
                            imgCarteNeige.Visible = False
                        Else
                            MapN = Nload
                            With imgCarteNeige
                                .Image = ICO.imgFRANCE.Image
                                .Top = lblLIB(Nload).Top
                                .Left = cmbVAL.Item(Nload).Left + cmbVAL.Item(Nload).Width + VB6.TwipsToPixelsX(10)
                            End With
                        End If
                    End If
                    ' The wind map picture depends on the country, and the button sits 10 twips
                    ' right of the combo.
                    ilst = InStr(w2, "[MAPV")
                    If ilst > 0 Then
                        MapV = Nload
                        With imgCarteVent
                            Select Case GARBERO_Country
                                Case e_Country.Madagascar : .Image = ICO.imgMadagascar.Image
                                Case Else : .Image = ICO.imgFRANCE.Image
                            End Select
                            .Top = lblLIB(Nload).Top
                            .Left = cmbVAL.Item(Nload).Left + cmbVAL.Item(Nload).Width + VB6.TwipsToPixelsX(10)
                        End With
                    End If
                    ' The extension follows "[*.", for example "[*.TXT [NUM" gives "TXT", which
                    ' then drives the browse button's filter and tooltip.
                    ilst = InStr(w2, "[*.")
                    If ilst > 0 Then
                        w1 = Mid(TITLE2, ilst + 3)
                        w1_gosub(ilst, w1)
                        ExtensionParcourir.Value = w1
                        Parcourir = Nload
                        With imgOUVRIR
                            .Image = ICO.imgOUVRIR.Image
                            ToolTip1.SetToolTip(imgOUVRIR, "Rechercher les fichiers *." & ExtensionParcourir.Value)
                            .Top = lblLIB(Nload).Top
                            .Left = cmbVAL.Item(Nload).Left + cmbVAL.Item(Nload).Width + VB6.TwipsToPixelsX(10)
                        End With
                    End If
                    ' Keeps only the part before the tags as the label.
                    TITLE2 = VB.Left(TITLE2, lgw - 1)
                End If
                ' Outside a macro, the label is prefixed with the parameter number in three
                ' digits, for example 7 gives "007 ".
                If Not macrorun() Then
                    TITLE2 = VB6.Format(nulst, "000") & " " & TITLE2
                End If
                lblLIB.Item(Nload).Text = NoBlanc(TITLE2)
                ' After this call TITLE2 is used as the row's current value text rather than as
                ' its label.
                VALtt = LectPara(nulst, TITLE2)
                ' For yes/no rows, a nonzero leading digit selects "Oui": "1" gives True, CInt
                ' gives -1 and Abs gives index 1, while "0" gives index 0, "Non".
                ilst = InStr(UCase(w2), "[BLN")
                If ilst > 0 Then
                    TITLE2 = cmbVAL.Item(Nload).Items(System.Math.Abs(CInt(Val(VB.Left(TITLE2, 1)) <> 0))).ToString
                End If
                ' If a list item starts with the value followed by '=', the whole item is shown,
                ' for example value "2" shows item "2=..."; valide later drops the part after '='.
                With cmbVAL.Item(Nload).Items
                    For j = 0 To .Count - 1
                        LST0 = .Item(j).ToString
                        LST1 = TITLE2 & "="
                        If StrLeft(LST0, LST1, False) Then
                            TITLE2 = LST0
                            Exit For
                        End If
                    Next j
                End With
                cmbVAL.Item(Nload).Text = TITLE2
            End If
            ' This step runs for every entry, so a skipped non-positive entry still leaves an
            ' empty row-height gap.
            haut2 = haut2 + MaxFt
        Next i
		
		' The form height leaves two extra rows below the last row.
		Me.Height = VB6.TwipsToPixelsY(haut2 + MaxFt * 2)
		
	End Sub
	
	''' <summary>
	''' Cuts w1 at the first space and then at the first '['; ilst is passed ByRef and is
	''' overwritten, so callers must not reuse it afterwards.
	''' </summary>
	Private Sub w1_gosub(ByRef ilst As Short, ByRef w1 As String)
		
		ilst = InStr(w1, " ")
		If ilst > 0 Then
			w1 = VB.Left(w1, ilst - 1)
		End If
		ilst = InStr(w1, "[")
		If ilst > 0 Then
			w1 = VB.Left(w1, ilst - 1)
		End If
		
	End Sub
	
	''' <summary>
	''' Saves the layout and clears the shared help topic, help file and previous-goto strings, so
	''' the next dialog starts without them.
	''' </summary>
	Private Sub s_para_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		
		SetupFormSave(Me, "")
		Saisie_Hlp_Rubriq = ""
		Saisie_Hlp_Fichier = ""
		Saisie_Goto_Prev = ""
		
		Call Me.Dispose() 
		
	End Sub
	
	Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
		
		Call Appel_Saisie_Hlp_Rubriq() 
		
	End Sub

	''' <summary>
	''' The map dialog is seeded through ML_str(1); ML_retour = -1 means a value was picked, and it
	''' goes into the snow row. ML_retour is set again by valide or by the close buttons before this
	''' form returns.
	''' </summary>
	Private Sub imgCarteNeige_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgCarteNeige.Click
		ML_str(1) = "FRA_EC1N"
		CARTE.ShowDialog()
		If ML_retour = -1 Then
			Me.cmbVAL(MapN).Text = ML_str(1)
		End If
	End Sub

	''' <summary>
	''' A result starting "V:" has its number multiplied by 1000/3600 and reformatted, for example
	''' "V:90" gives 25 before Format_VIT; other results are copied to the wind row as they are.
	''' </summary>
	Private Sub imgCarteVent_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgCarteVent.Click
		Dim VentBase As Single
		
		Select Case GARBERO_Country
			Case e_Country.Madagascar
				ML_str(1) = "MADA_V"
			Case Else
				ML_str(1) = "FRA_EC1V"
		End Select
		CARTE.ShowDialog()
		If ML_retour = -1 Then
			If StrLeft(ML_str(1), "V:", False) Then
				VentBase = Val(Mid(ML_str(1), 3)) / 3600 * 1000
				ML_str(1) = "V:" & Format_VIT(VentBase, True)
			End If
			Me.cmbVAL(MapV).Text = ML_str(1)
		End If
	End Sub

	Private Sub imgOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOK.Click
		
		valide() 
		
	End Sub

	Private Sub imgOptAffDon_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOptAffDon.Click
		
		Assistant_OptAffDon() 
		
	End Sub

	''' <summary>
	''' Only the bare file name is stored, without folder or extension; valide adds disc and the
	''' extension back when it checks that the file exists.
	''' </summary>
	Private Sub imgOUVRIR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOUVRIR.Click
		Dim mlib As String = ""
		Dim ext_lu As String
		
		ext_lu = Main_ShowOpen("fichiers de *." & ExtensionParcourir.Value & "|*." & ExtensionParcourir.Value, ExtensionParcourir.Value, lblLIB(Parcourir).Text, "", disc, "", False, False)
		If ext_lu > "" Then
			Call DecompNomFic(ext_lu, "", "", mlib, "")
			cmbVAL.Item(Parcourir).Text = mlib
		End If
	End Sub
	
	''' <summary>
	''' Saisie_Goto_Prev is copied before Close because FormClosed clears it.
	''' </summary>
	Private Sub imgprev_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgPREV.Click
		
		ML_retour = 1
		Saisie_Goto_Prev_sav = Saisie_Goto_Prev
		Close()
		
	End Sub
	
	''' <summary>
	''' ML_retour is set to 0 before annule closes the form, so the caller sees a cancel.
	''' </summary>
	Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
		
		ML_retour = 0
		Call annule() 
		
	End Sub
	
	''' <summary>
	''' Splits the text of parameter nulst on spaces and commas into at most 20 choices, for example
	''' "A B,C" gives "A|B|C" and three items; double spaces are collapsed first.
	''' </summary>
	Private Sub IniCmbLst(ByRef i As Short, ByRef nulst As Short)
		
		Dim j, MaxA As Short
		Dim pas As String
		Dim ww As String
        Const LST0Len As Short = 20
        Dim LST0(LST0Len) As String
		
		pas = LectParaLib(nulst)
		ww = cvDosWin(pas)
		remplace(ww, "  ", " ", -1)
		remplace(ww, " ", "|", -1)
		remplace(ww, ",", "|", -1)
		pas = "|"
		DecompString(ww, pas, LST0Len, LST0, MaxA, False)
		With cmbVAL.Item(i).Items
			.Clear()
			For j = 1 To MaxA
				.Add(LST0(j))
			Next j
		End With
		
	End Sub
	
	''' <summary>
	''' Walks Pxai in the load order with its own row counter ncmb; each row's text is normalised
	''' and checked against its tags, and the first failure puts focus on that row and leaves the
	''' form open.
	''' </summary>
	Private Sub valide()
		Dim Mot As String
		Dim pas As String
		Dim i, jj As Short
		Dim nox As Short
		Dim nulst As Short
		Dim ncmb As Short
		Dim Alst As Short
		Dim valn0 As Single
		Dim valn1 As Single
		Dim lgw As Short
		Dim lst As Short
		Dim MatTyp As e_MaterialType
		Dim gamanam As String
		Dim gamalib As String
		Dim gamali20(101) As String
		Dim valn2 As Single
		Dim fr As String
		Dim TITLE2 As String
		Dim w1 As String
		Dim Libref As Short
		Dim nuref As Short
		Dim CasOk As Boolean
		
		' The code set is read here so that rows validated below see the current choice.
		If WizardCodes_Enabled Then
			'UPGRADE_WARNING: La propriété .ItemData de la valeur renvoyée algébriquement ne peut pas inférer une valeur par défaut. Cliquez ici pour plus d'informations.
			WizardCodes = cmbWizardCodes.SelectedIndex
		End If
		
		' nox stays -1 on success and is set to 0 by any failed check, and this decides whether
		' the form closes.
		nox = -1
		ncmb = 0
		For i = 1 To Pxi
			nulst = Pxai(i)
			If nulst > 0 Then
				ncmb = ncmb + 1
				Mot = UCase(LectParaLib(nulst))
				Mot = TPL_ReplaceCode(e_Periph_graph.ecran, Mot, "") '->Saisie
				
				' Anything from '=' on is dropped, so list items of the form "value=text" give
				' their value; a trailing '%' divides by 100, for example "15%" gives 0.15 and is
				' stored as "0.15".
				pas = ChgComma(cmbVAL.Item(ncmb).Text, "", "", "", "", "", "")
				
				jj = InStr(pas, "=")
				If jj Then
					pas = VB.Left(pas, jj - 1)
				End If
				If VB.Right(pas, 1) = "%" Then
					valn0 = DBLval(StrDelRight(pas, 1))
					valn0 = valn0 / 100
					pas = VB6.Format(valn0, "0.00###")
				Else
					valn0 = DBLval(pas)
				End If
				' Slope and spacing values are also saved to their lists before they are checked.
				If IsPente(ncmb) Then LstPente_Save(valn0)
				If IsEntraxPTQ(ncmb) Then LstEntraxPTQ_Save(valn0)
				If IsEntraxPOU(ncmb) Then LstEntraxPOU_Save(valn0)
				
				' A non-empty file name must exist as disc & name & extension, where the extension
				' is ".UTI" only when "UTI" ends the text after [F2:FIC, and "." & rac & "F"
				' otherwise; names with '*' or '?' are rejected.
				If InStr(Mot, "[F2:FIC") > 0 Then
					'*** FICHIER ***
					TITLE2 = pas
					If TITLE2 > "" Then
						If Mid(Mot, InStr(Mot, "[F2:FIC") + 7) = "UTI" Then
							TITLE2 = disc & TITLE2 & ".UTI"
						Else
                            TITLE2 = disc & TITLE2 & "." & rac & "F"
                        End If
                        If Dir(TITLE2) = "" Or InStr(TITLE2, "*") > 0 Or InStr(TITLE2, "?") > 0 Then
                            afmsg(-19, TITLE2)
                            nox = 0
                            cmbVAL.Item(ncmb).Focus()
                            Exit For
                        End If
                    End If
				Else
					' The reference is read from the next row. When Libref is 2, that text is
					' compared case-insensitively with the family's aliases, and a match resolves
					' through index family*101+reference, updates the next row and clears the
					' error.
					If InStr(Mot, "[F2:GAM") > 0 Then
						'*** Gamme ***
						valn2 = Val(Str1ierMot(cmbVAL.Item(ncmb + 1).Text, " "))
						gamanam = pas
						Call profenr(gamanam, valn2, nuref, Libref)
						If Libref = 2 Then
							nulst = QnuGam(gamanam)
							Call Prof_ListAlias(nulst, gamali20)
							gamalib = UCase(cmbVAL.Item(ncmb + 1).Text)
							For jj = 1 To gam(nulst).nref
								If gamalib = UCase(gamali20(jj)) Then
                                    PROFlab(jj + nulst * 101, "", valn2)
                                    cmbVAL.Item(ncmb + 1).Text = CStr(valn2)
									Libref = 0
									Exit For
								End If
							Next jj
						End If
						Select Case Libref
							Case 0
							Case 1 : afmsg(-21, gamanam)
							Case 2 : afmsg(-22, CStr(valn2), gamanam)
						End Select
						If Libref <> 0 Then
							nox = 0
							cmbVAL.Item(ncmb).Focus()
							Exit For
						End If
					Else
						' Only the leading number of the first word is kept, for example "120 abc"
						' gives "120".
						If InStr(Mot, "[F2:REF") > 0 Then
							'*** Profilés ***
							pas = CStr(Val(Str1ierMot(cmbVAL.Item(ncmb).Text, " ")))
						End If
					End If
				End If
				
				' The case name must be non-empty and known to NomCas2TitreNat; a failure leaves
				' the sub at once.
				lgw = InStr(Mot, "[NOMCAS")
				If lgw > 0 Then
					pas = Trim(pas)
					If pas = "" Then
						MsgBox("'" & lblLIB.Item(ncmb).Text & "' est vide")
						nox = 0
						cmbVAL.Item(ncmb).Focus()
						Exit Sub
					End If
					NomCas2TitreNat(pas, e_CaseType.RDM, "", CasOk, True)
					If Not CasOk Then
						MsgBox("'" & lblLIB.Item(ncmb).Text & "' n'est pas prédéfini")
						nox = 0
						cmbVAL.Item(ncmb).Focus()
						Exit Sub
					End If
				End If
				
				' The value must match a list item, ignoring case.
				lgw = InStr(Mot, "[INLSTONLY")
				If lgw > 0 Then
					pas = Trim(pas)
					If pas = "" Then
						MsgBox("'" & lblLIB.Item(ncmb).Text & "' est vide")
						nox = 0
						cmbVAL.Item(ncmb).Focus()
						Exit Sub
					End If
					Alst = -1
					With cmbVAL.Item(ncmb)
						For lst = 0 To .Items.Count - 1
							If UCase(pas) = UCase(.Items(lst).ToString) Then
								Alst = 0
								Exit For
							End If
						Next lst
					End With
					If Alst <> 0 Then
						MsgBox("'" & lblLIB.Item(ncmb).Text & "' n'est pas dans la liste déroulante")
						nox = 0
						cmbVAL.Item(ncmb).Focus()
						Exit Sub
					End If
				End If
				
				' Only the first letter counts: 0/N/F give 0 and 1/Y/O/T give 1, for example "Oui"
				' gives "1"; any other text is kept as typed.
				lgw = InStr(Mot, "[BLN")
				If lgw > 0 Then
					Select Case UCase(VB.Left(pas, 1))
						Case "0", "N", "F"
							pas = "0"
							valn0 = 0
						Case "1", "Y", "O", "T"
							pas = "1"
							valn0 = 1
					End Select
				End If
				
				' The material must exist, and when the tag names a known type the material's type
				' must match it.
				lgw = InStr(Mot, "[MAT")
				If lgw > 0 Then
					w1 = Mid(Mot, lgw + 4)
					w1 = Str1ierMot(w1, " ")
					Select Case w1
						Case "CB" : MatTyp = e_MaterialType.timber
						Case "CM" : MatTyp = e_MaterialType.steel
						Case "BA" : MatTyp = e_MaterialType.concrete
						Case Else : MatTyp = 999
					End Select
					
					pas = UCase(pas)
					lgw = NuMaterio(pas, False, 0)
					If lgw = 0 Then
						nox = 0
						cmbVAL.Item(ncmb).Focus()
						Exit For
					End If
					If MatTyp <> 999 And lgw > 0 Then
						If Materiau(lgw).typ <> MatTyp Then
							affmsg(-486, pas, w1, "", "")
							nox = 0
							cmbVAL.Item(ncmb).Focus()
							Exit For
						End If
					End If
				End If
				
				' The limit is the number after [MAX=, for example with [MAX=10] the value 12 is
				' refused; non-numeric text is refused by testNum_gosub.
				lgw = InStr(Mot, "[MAX=")
				If lgw > 0 Then
					valn1 = Val(Mid(Mot, lgw + 5))
					If valn0 > valn1 Then
						afmsg(-95, CStr(valn0), CStr(valn1))
						GoTo gosub_reload
					End If
					If testNum_gosub(pas, nox, ncmb) Then Exit Sub
				End If
				
				lgw = InStr(Mot, "[MIN=")
				If lgw > 0 Then
					valn1 = Val(Mid(Mot, lgw + 5))
					If valn0 < valn1 Then
                        afmsg(-96, CStr(valn0), CStr(valn1))
                        GoTo gosub_reload
                    End If
                    If testNum_gosub(pas, nox, ncmb) Then Exit Sub
                End If
                lgw = InStr(Mot, "[PAIR")
                If lgw > 0 Then
                    If NombrePair(valn0) = False Then
                        afmsg(-148)
                        GoTo gosub_reload
                    End If
                    If testNum_gosub(pas, nox, ncmb) Then Exit Sub
                End If
                lgw = InStr(Mot, "[IMPAIR")
                If lgw > 0 Then
                    If NombrePair(valn0) = True Then
                        afmsg(-149)
                        GoTo gosub_reload
                    End If
                    If testNum_gosub(pas, nox, ncmb) Then Exit Sub
                End If
                ' Refuses a value that evaluates to zero.
                If InStr(Mot, "[NONUL") > 0 And valn0 = 0 Then
                    affmsg(-280, "", "", "", "")
                    GoTo gosub_reload
                End If
                lgw = InStr(Mot, "[NUM")
                If lgw > 0 Then
                    If testNum_gosub(pas, nox, ncmb) Then Exit Sub
                End If
                ' CLng rounds, so 2.5 gives 2, which differs from 2.5 and is refused, while 3
                ' passes.
                lgw = InStr(Mot, "[INT")
                If lgw > 0 Then
                    If testNum_gosub(pas, nox, ncmb) Then Exit Sub
                    If CLng(valn0) \ 1 <> valn0 Then
                        afmsg(-154)
                        GoTo gosub_reload
                    End If
                End If
                ' Stores the normalised text, and when tracing is on, writes a line such as "'
                ' @12=3.5" to channel nuHIS.
                EcritParaVal(nulst, pas)
                If Ass_Trace_ExprNum Then
                    PrintLine(nuHIS, "' @" & CStr(nulst) & "=" & pas)
                End If
            End If
        Next i

        ' This block also runs after an Exit For failure, so the code choice is saved even when
        ' the form stays open. Index 0 selects the FR codes and 1 the EC codes, then the auto
        ' lists are reloaded.
        If WizardCodes_Enabled Then
            'UPGRADE_WARNING: La propriété .ItemData de la valeur renvoyée algébriquement ne peut pas inférer une valeur par défaut. Cliquez ici pour plus d'informations.
            WizardCodes = cmbWizardCodes.SelectedIndex
            WCfgInt(Prog, "WizardCodes ", WizardCodes)

            fr = ""
            Select Case WizardCodes
                Case 0
                    ClimaticCode = e_GARBEROClimaticCode.FR
                    SnowCode = "N2009"
                    WindCode = "V2009"
                    SteelCode = e_GARBEROSteelCode.FR
                    fr = "FR"
                Case 1
                    ClimaticCode = e_GARBEROClimaticCode.EC
                    SnowCode = "EC1"
                    WindCode = "EC1"
                    SteelCode = e_GARBEROSteelCode.EC
                    fr = "EC"
            End Select
            WCfgStr("MELODY", "SNOW.CODE", SnowCode, False)
            WCfgStr("MELODY", "WIND.CODE", WindCode, False)

            If fr > "" Then
                CmbAuto_DefaultFilesList(fr)
                CmbAuto_Charger()
                CmbAuto_Wcfg_LstFic()
            End If
        End If

        ' Closes only when no check failed, which leaves ML_retour at -1.
        If nox <> 0 Then
            ML_retour = nox
            Close()
        End If
        Exit Sub

' Shared failure exit: it marks failure and focuses the row, and it skips the code-set block.
gosub_reload:
        nox = 0
        cmbVAL.Item(ncmb).Focus()
    End Sub

    ''' <summary>
    ''' Empty text passes; non-numeric text shows a message, focuses the row and returns True so the
    ''' caller leaves valide.
    ''' </summary>
    Private Function testNum_gosub(ByRef tt As String, ByRef ok As Boolean, ByRef Nload As Short) As Boolean
        If Not EstNumerique(tt) And tt <> "" Then
            afmsg(-150)
            ok = False
            cmbVAL.Item(Nload).Focus()
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' NbNivmac is zeroed only for the affmsg call and then restored, so the message is shown as
    ''' outside a macro.
    ''' </summary>
    Public Sub afmsg(ByRef nomess As Short, Optional ByVal par1 As String = "", Optional ByVal par2 As String = "", Optional ByVal par3 As String = "")
        Dim n As Short = NbNivmac
        NbNivmac = 0
        affmsg(nomess, par1, par2, par3, "")
        NbNivmac = n
    End Sub

    ''' <summary>
    ''' tt is ByVal, so swapping '.' and ',' to the current separator, for example "1.5" to "1,5",
    ''' does not change the caller's text.
    ''' </summary>
    Public Function EstNumerique(ByVal tt As String) As Boolean
        If DecimalSeparatorIsComma Then
            remplace(tt, ".", ",", -1)
        Else
            remplace(tt, ",", ".", -1)
        End If
        Return IsNumeric(tt)
    End Function

    ''' <summary>
    ''' Opens the section dialog with the profile in this row and the reference in the next row,
    ''' with NbNivmac zeroed meanwhile. On accept, nuprf holds family*101+reference, for example
    ''' 1213 gives family 12 and reference 1.
    ''' </summary>
    Private Sub imgSEC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgSEC.Click
        Dim Car As Tcar
        Dim pnt As Short
        Dim caracL As String
        Dim Index As Short = imgSEC.GetIndex(eventSender)
        Dim valn(101) As String
        Dim nugam, nul, nuref As Short
        Dim Pro As Tprof
        Dim prese As Single
        caracL = cmbVAL.Item(Index).Text
        prese = Val(cmbVAL(Index + 1).Text)
        ML_str(1) = ""
        ML_val(1) = 999
        ML_val(2) = 2
        ML_val(3) = 0
        profcar(caracL, prese, nul, Car, Pro, pnt)
        section_tmp.nuprf = nul
        section_tmp.car = Car
        section_tmp.pro = Pro
        Dim n As Short = NbNivmac
        NbNivmac = 0
        SECTION.ShowDialog()
        If ML_retour = -1 Then
            Call PROFlab(section_tmp.nuprf, caracL, prese)
            cmbVAL.Item(Index).Text = caracL
            If prese <> 0 Then
                nugam = System.Math.Abs(section_tmp.nuprf) \ 101
                nuref = System.Math.Abs(section_tmp.nuprf) Mod 101
                Call PROFlab(section_tmp.nuprf, "", prese)
                cmbVAL(Index + 1).Text = CStr(prese)
            End If
        End If
        NbNivmac = n
    End Sub

    Private Sub imgVALBAR_DEF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgVALBAR_DEF.Click

        Call Assistant_ValDef_Bar()

    End Sub

    ''' <summary>
    ''' Copies and sorts the stored slopes, then lists them as percentages. Non-positive entries are
    ''' skipped; negatives are added walking the list backwards and positives forwards, so a stored
    ''' 0.05 appears as "-5%" and "5%", with "0%" between the two halves when PenteNulle is set.
    ''' </summary>
    Public Sub LstPente_InitCmb(ByRef cmb As System.Windows.Forms.ComboBox, Optional ByRef PenteNulle As Boolean = True, Optional ByRef PentesNegatives As Boolean = False)
        Dim i, nblst As Short
        Dim lstpn(100) As Single
        For i = 1 To NbLstPente
            lstpn(i) = LstPente(i)
        Next i
        nblst = NbLstPente
        TriSng(nblst, lstpn, True, 0.001)
        With cmb.Items
            .Clear()
            If PentesNegatives Then
                For i = nblst To 1 Step -1
                    If lstpn(i) > 0 Then .Add(CStr(DBLval(CStr(-lstpn(i) * 100))) & "%")
                Next i
            End If
            If PenteNulle Then .Add(CStr(DBLval(CStr(0))) & "%")
            For i = 1 To nblst
                If lstpn(i) > 0 Then .Add(CStr(DBLval(CStr(lstpn(i) * 100))) & "%")
            Next i
        End With
    End Sub

    Private Sub cmbWizardCodes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbWizardCodes.SelectedIndexChanged
        Call Refresh_cmbVAL_WSite()
    End Sub

    ''' <summary>
    ''' Changing the code set rebuilds every wind-site row so its choices and value follow the new
    ''' code.
    ''' </summary>
    Public Sub Refresh_cmbVAL_WSite()
        Dim i As Short
        WizardCodes = cmbWizardCodes.SelectedIndex
        For i = 1 To Nload
            If IsWindSite(i) Then ini_cmbVAL_Wsite(i)
        Next i
    End Sub

    ''' <summary>
    ''' Keeps the current text while refilling the list. For code set 1, text not in the new list is
    ''' mapped by its first letter (N to IIIa, P to IV, E to II, else IIIa). Otherwise Roman-numeral
    ''' text is mapped back, for example "IV" gives "Protégé" and "IIIb" gives "Normal".
    ''' </summary>
    Public Sub ini_cmbVAL_Wsite(ByVal nuVAL As Short)
        Dim v() As e_WindPlacementType
        Dim val As String
        Dim i, NbWsitLst As Short
        Dim letyp As String
        Dim trvack As Boolean
        With cmbVAL.Item(nuVAL)
            val = .Text
            With .Items
                .Clear()

                Select Case WizardCodes
                    Case 1
                        ReDim v(10)
                        Placement_TypesList(NbWsitLst, v, e_EC1_NA.FRANCE)
                        trvack = False
                        For i = 0 To NbWsitLst - 1
                            letyp = Placement_Type2name(v(i), e_EC1_NA.FRANCE, False)
                            .Add(letyp)
                            If letyp = val Then trvack = True
                        Next i
                        If Not trvack Then
                            Select Case UCase(left1(val))
                                Case "N" : val = "IIIa"
                                Case "P" : val = "IV"
                                Case "E" : val = "II"
                                Case Else : val = "IIIa"
                            End Select
                        End If

                    Case Else
                        .Add("Protégé")
                        .Add("Normal")
                        .Add("Exposé")
                        Select Case UCase(left1(val))
                            Case "N"
                            Case "P"
                            Case "E"
                            Case Else
                                Select Case UCase(val)
                                    Case "0", "I" : val = "Exposé"
                                    Case "II" : val = "Exposé"
                                    Case "III", "IIIA", "IIIB" : val = "Normal"
                                    Case "IV" : val = "Protégé"
                                    Case Else : val = "Normal"
                                End Select
                        End Select
                End Select

            End With
            .Text = val
        End With
    End Sub

End Class
