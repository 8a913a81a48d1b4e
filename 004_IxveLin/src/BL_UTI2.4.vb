' Builds the joint-note report into an RTF document and draws the structure with its joint symbols
' onto the form's Pic image. It also provides a routine that loads section, node and combination
' data for one bar end. SEQNOTE_Exec walks a stacked list of entries, recomputing and printing
' each one. It calls redess for portal drawings and EdRecapitulatifs for summary sections, placed
' before or after the loop. redess relies on iniScale_gosub to fit the drawing scale to the nodes
' of the shown bars, and re-runs it after each polygon fill because the fill changes the image's
' scale mode.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class BL_UTI2
	Inherits System.Windows.Forms.Form
	'==========================================================================================================
	' Programmes provenant des modules BL06_module_Eclissage.bas
	'                                               BL02_module_propriétés.bas
	'                                               BL04_module_SECTION.bas
	' correspond aux transferts des utilitaires UTI et AFF
	'==========================================================================================================
	Public Sub SEQNOTE_Exec()
        Const ModeRTF As COMMUN.e_SeqDraw_device = COMMUN.e_SeqDraw_device.RTF
        ' The current landscape setting is kept here and put back at the end, including after an
        ' early exit from the loop, so this report's orientation does not carry into later RTF
        ' output.
        Dim RTF_paysage As Boolean = RTF_module.RTF_Landscape
        RTF_module.RTF_Landscape = (COMMUN.SeqDraw_Orientation = COMMUN.e_SeqDraw_Orientation.Landscape)
        Dim rtf As RTFENGINECOMLib.GrRtfDocumentEngine = New RTFENGINECOMLib.GrRtfDocumentEngine
        Dim mytitle As String = ""
        Dim SeqDraw_device As COMMUN.e_SeqDraw_device = ModeRTF
        Dim PageMilieu, skipFirst As Boolean, GOONperiph As Integer
        uRTF = True : Dim rtffich As String = COMMUN.disc + "NOTES_JOINTS.RTF"
        RTF_OpenDoc(rtffich, rtf)
        ' UTI_SeqATTnote_Recap decides where the summaries go: 1 puts them before the first entry,
        ' 2 after the last, and any other value leaves them out.
        If BOLERO1.UTI_SeqATTnote_Recap = 1 Then EdRecapitulatifs(rtf)

        Dim printdone(999) As Boolean
        Dim keepMSK(200) As Boolean : Dim nu_seqcal_rev As Short = 0 : Dim seqcal_rev(200) As Short
        ' The mask state is saved before the entry list is built and restored after the loop.
        ' NomSeqTrac_Stack fills seqcal_rev(1..nu_seqcal_rev) with the entries to print.
        MSKsave(keepMSK) : NomSeqTrac_Stack(nu_seqcal_rev, seqcal_rev, printdone, "CAL")
        COMMUN.SetCurrentCursor(Cursors.WaitCursor)
        Dim v As Short = 0
        For i3 As Short = 1 To nu_seqcal_rev
            v = seqcal_rev(i3)
            Dim imp As Short
            SEQ_ini_nuJ(v, mytitle, imp)
            _StatusBar_Panel1.Text = mytitle : MainMESSAGE(mytitle, False)
            rtfPtitre(rtf, mytitle, "", False, False, False, False, False, False)
            skipFirst = False
            Dim nbCOLN As Short = 0
            If (BOLERO1.UTI_SeqATTnote_PortalMode) Then
                redess()
                If (SeqDraw_device = COMMUN.e_SeqDraw_device.RTF Or SeqDraw_device = COMMUN.e_SeqDraw_device.PDF) _
                AndAlso (COMMUN.SeqDraw_Orientation = COMMUN.e_SeqDraw_Orientation.Portrait And COMMUN.SeqDraw_Page = COMMUN.e_SeqDraw_Page.Half) Then
                    ' Half-page portrait output puts two drawings on a page. The first half-page
                    ' drawing of the run only sets PageMilieu, and every later one starts with a
                    ' page jump. nbCOLN counts the drawings of this entry placed on the page.
                    If (Not PageMilieu) Then PageMilieu = True Else rtf.WritePageJump()
                    skipFirst = True : nbCOLN += 1
                End If
                GOONperiph = PTQ_TestSimul(SeqDraw_device, mytitle, rtf)
                ' Any non-zero test result ends the whole sequence. Its value stays in GOONperiph,
                ' and a value of 2 or more also skips the final recap and the closing of the
                ' document.
                If GOONperiph <> 0 Then Exit For
            End If
            S1_OBJnum = imp : OBJATT_Afficher()
            ' Each entry is recalculated in batch mode with verification on and optimisation off.
            ' ModeBatch is True only for the duration of ATT_Calcul.
            ModeBatch = True : BatchOptim = False : BatchVerif = Not BatchOptim : BOLERO1.ATT_Calcul() : ModeBatch = False
            If (BOLERO1.UTI_SeqATTnote_JointMode) Then
                If (SeqDraw_device = COMMUN.e_SeqDraw_device.RTF Or SeqDraw_device = COMMUN.e_SeqDraw_device.PDF) _
                AndAlso (COMMUN.SeqDraw_Page = COMMUN.e_SeqDraw_Page.Half And COMMUN.SeqDraw_Orientation = COMMUN.e_SeqDraw_Orientation.Portrait) Then
                    nbCOLN += 1
                End If
                GOONperiph = COMMUN.TestSimul(SeqDraw_device, mytitle, rtf, False)
                If GOONperiph <> 0 Then Exit For
            End If
            ' nbCOLN reaches 2 only when both portal and joint modes are on with half-page
            ' portrait output, meaning this entry's two drawings share one page.
            If nbCOLN = 2 Then rtf.WritePageJump() 'si 2 éditions en 1 --> saut de page final

            Dim k As Integer = CMN_PTQ_ATT.ATT_typ : Dim old As Short = BOLERO1.AttOptED(k).PrnScr
            ' In joint mode the screen-capture format for this joint type is set to None just for
            ' PrnAss, and the value saved in old is put back right after printing.
            If BOLERO1.UTI_SeqATTnote_JointMode Then BOLERO1.AttOptED(k).PrnScr = COMMUN.PrnScrFormat.None
            BOLERO1.PrnAss(rtf) 'edition de tous les éléments attelage
            ' A page jump separates consecutive entries. After the last entry it is written only
            ' when the summaries follow at the end (Recap = 2).
            If (i3 < nu_seqcal_rev) Or BOLERO1.UTI_SeqATTnote_Recap = 2 Then rtf.WritePageJump()
            BOLERO1.AttOptED(k).PrnScr = old
        Next i3
        MSKrestaure(keepMSK)

        ' The trailing summaries and the hand-off to the editor happen only when GOONperiph is 0
        ' or 1.
        If GOONperiph < 2 Then 'pour affichage seulement
            If (BOLERO1.UTI_SeqATTnote_Recap = 2) Then EdRecapitulatifs(rtf)
            Close_EdRTF(rtf, RTF_module.e_periphRTF.editor)
        End If
        COMMUN.SetCurrentCursor(Cursors.Default)
        RTF_module.RTF_Landscape = RTF_paysage
    End Sub
	''' <summary>
	''' Writes the summary block into rtf in a fixed order. The portal picture comes first when
	''' UTI_Note_DrawPortal is non-zero, with the last argument True for value 2. Then comes a
	''' titled summary, sorted by type or not, followed by the optional sections, each behind its
	''' own flag.
	''' </summary>
	Sub EdRecapitulatifs(Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
		If (BOLERO1.UTI_Note_DrawPortal <> 0) Then RTF_addPRNSCR(rtf, Pic.BackgroundImage, BOLERO1.UTI_Note_DrawPortal = 2)
		If (BOLERO1.edUTI_Recap) Then
			rtfPtitre(rtf, CStr(139), "", False, False, False, False, False, False)
			If (BOLERO1.edUTI_Recap_triTYP) Then
				Ed_Recap_TriType(rtf)
			Else
				Ed_Recap(rtf)
			End If
		End If
		If (BOLERO1.edUTI_lieux) Then Ed_Lieux(rtf)
		If (BOLERO1.EdUTImtrBOU) Then Ed_Boulons(rtf)
		If (BOLERO1.EdUTImtrPLA) Then Ed_Pièces(rtf)
		If (BOLERO1.edUTI_DecCAS) Then Ed_Chargements(rtf)
		If (BOLERO1.edUTI_LstCmbRdm) Then editRDMcmb(rtf, 0)
    End Sub
	
	''' <summary>
	''' Copies a slice of input into the module arrays: for i from i0 to i1, entry i takes the k-th
	''' character of COMMUN.xac(2) and the k-th xad value, with k starting at 1. Example: i0 = 5 and
	''' i1 = 7 send positions 1, 2 and 3 to entries 5, 6 and 7. When i1 &lt; i0, nothing changes.
	''' </summary>
	Private Sub decodeQval(ByRef i0 As Short, ByRef i1 As Short)
		Dim k, i As Short
		Dim s As String
		k = 0
		For i = i0 To i1
			k = k + 1
			s = Mid(COMMUN.xac(2), k, 1)
			'UPGRADE_WARNING: Couldn't resolve default property of object Vimpose(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			BL02_module_PIEDS.Vimpose(i) = CShort(s <> "?")
			BL02_module_PIEDS.qval(2, i) = xad(k)
		Next i
	End Sub
    Public Sub Eclissage_LireBar(ByRef nubar As Short, ByRef nuext As Short, ByRef nunoe As Short)
        UTI_BL5_SEC(nubar, False, 1000)
        Eclisse.POU_sec = section_tmp
        If (Eclisse.POU_sec.pro.typ <> e_SectionForm.I And Eclisse.POU_sec.pro.typ <> e_SectionForm.R) Then
            MsgBox(titre_prog + " ne peut faire les éclisses que sur les profilés en I ou en plat", vbOKOnly) : Exit Sub
        End If
        BOLERO1.ATT_info(1).bar(2).num = nubar : BOLERO1.ATT_info(1).bar(2).GRP = ngr(nubar) : BOLERO1.ATT_info(1).bar(2).ext = nuext
        Call NOE_2_info(1, nunoe)
        Eclisse.POU_numat = bar(nubar).numat : Eclisse.POU_nurev = bar(nubar).nurev
        readblockCHA()
        UTI_LireCMB(ficlia)
        If (rslt And 4) Then LectEff(ficlia, nubar, nuext, BOLERO1.effd)
    End Sub
    ''' <summary>
    ''' Deletes every block matching these name patterns from ficlia, then reloads the joint list
    ''' and redraws so the picture matches the file.
    ''' </summary>
    Private Sub DelAllBlk_RES()
        delBlocUTI(ficlia, "???_ASS*", 0)
        delBlocUTI(ficlia, "SEC_ATT*", 0) : delBlocUTI(ficlia, "BOU_ATT*", 0) : delBlocUTI(ficlia, "RES_ATT*", 0)
        LireAssUTI() : redess()
    End Sub
    ''' <summary>
    ''' Repaints Pic in three layers: joint symbols when AttAff is set, then bars, then node labels.
    ''' Each layer is drawn over the previous ones, and the image is refreshed once at the end.
    ''' </summary>
    Sub redess()
        Dim FillTri, otri As Boolean
        Dim dxu, dxz, decal As Single : Dim ip, imbi As Short
        Dim itrc, ii, PtrPoiMax, rufen As Short : Dim arg As Single
        Dim ztr, zdi As Math2d.point2D
        Dim ptrpoi() As Math2d.point2D
        Dim ch As String
        Dim FillBrush As SolidBrush : Dim gFill As Graphics : Dim FillPts() As Point
        Pic.BackColor = ColorTranslator.FromOle(GRAPH.GraphBackColor)
        clearGraphics_Panel(Pic) : iniScale_gosub()
        ReDim ptrpoi(10)
        If AttAff Then
            For itrc = 1 To NbPtqAtt
                With PtqAtt(itrc)
                    If Not .msk Then
                        ' otri marks a joint in error or with txtrv above 1. Such joints are
                        ' outlined and labelled in red.
                        otri = .err Or .txtrv > 1
                        If Att_Symbol(itrc, PtrPoiMax, ptrpoi, ztr, zdi, rufen, arg) Then
                            With OptAffAtt(.JType)
                                Pic.ForeColor = ColorTranslator.FromOle(.Pen.DrawColor)
                                If otri Then
                                    Pic.ForeColor = Color.Red
                                Else
                                    Pic.ForeColor = ColorTranslator.FromOle(.Pen.DrawColor)
                                End If
                                Pic.BackgroundImage.Tag.DrawWidth = .Pen.DrawWidth
                            End With
                            ' Att_Symbol returns PtrPoiMax+1 points, and each segment joins point
                            ' ii to point ii+1. The outline therefore uses points 1 through
                            ' PtrPoiMax+1.
                            For ii = 1 To PtrPoiMax
                                DrawLineEx(Pic.BackgroundImage, ptrpoi(ii).x, ptrpoi(ii).y, ptrpoi(ii + 1).x, ptrpoi(ii + 1).y, ColorTranslator.ToOle(Pic.ForeColor), -1, 0)
                            Next ii
                            ' Att_Fill 0 never fills, 1 always fills, and 2 fills only joints
                            ' flagged by otri. A fill also requires BLK_don. Any other value
                            ' leaves FillTri as it was for the previous joint.
                            Select Case Att_Fill
                                Case 0 : FillTri = False
                                Case 1 : FillTri = True
                                Case 2 : FillTri = .err Or .txtrv > 1
                            End Select
                            If FillTri And .BLK_don Then
                                ' Lime marks a joint that is OK with no error and txtrv at most 1,
                                ' red one with BLK_res, and cyan any other.
                                If .AttOK And Not .err And .txtrv <= 1 Then
                                    Pic.BackgroundImage.Tag.FillColor = ColorTranslator.ToOle(Color.Lime)
                                ElseIf .BLK_res Then
                                    Pic.BackgroundImage.Tag.FillColor = ColorTranslator.ToOle(Color.Red)
                                Else
                                    Pic.BackgroundImage.Tag.FillColor = ColorTranslator.ToOle(Color.Cyan)
                                End If
                                Pic.BackgroundImage.Tag.FillStyle = 0
                                Pic.BackgroundImage.Tag.CurrentX = zdi.x
                                Pic.BackgroundImage.Tag.CurrentY = zdi.y
                                With Pic
                                    .BackgroundImage.Tag.ScaleMode = 3
                                    ' ScaleMode 3 is set before the points are converted to
                                    ' pixels, and FillPts(0..PtrPoiMax) receives
                                    ' ptrpoi(1..PtrPoiMax+1). iniScale_gosub afterwards restores
                                    ' the drawing scale for the next symbol.
                                    ReDim FillPts(PtrPoiMax)
                                    For ii = 1 To PtrPoiMax + 1
                                        FillPts(ii - 1).X = CInt(transformToPixelsX(Pic.BackgroundImage, ptrpoi(ii).x))
                                        FillPts(ii - 1).Y = CInt(transformToPixelsY(Pic.BackgroundImage, ptrpoi(ii).y))
                                    Next ii
                                    FillBrush = New SolidBrush(ColorTranslator.FromOle(CInt(Pic.BackgroundImage.Tag.FillColor)))
                                    gFill = Graphics.FromImage(Pic.BackgroundImage)
                                    gFill.FillPolygon(FillBrush, FillPts)
                                    gFill.Dispose() : FillBrush.Dispose()
                                    iniScale_gosub()
                                End With
                            End If
                            ch = UTI2_LabelATT(itrc)
                            If ch > "" Then
                                dxz = getTextHeight(Pic.BackgroundImage, ch, Pic.Font) : dxu = getTextWidth(Pic.BackgroundImage, ch, Pic.Font)
                                ' rufen places the label relative to ztr. Horizontally, 1-3 keep
                                ' the left edge at ztr.x, 4-6 centre the text there and 7-9 put
                                ' the right edge there. Vertically, 1, 4 and 7 subtract a full
                                ' text height from y, 2, 5 and 8 half of it, and 3, 6 and 9
                                ' nothing. Example: rufen 5 with text 40 wide and 10 high starts
                                ' at ztr.x - 20, ztr.y - 5. Values outside 1-9 keep decal's
                                ' previous value.
                                Select Case rufen
                                    Case 1, 2, 3 : decal = 0
                                    Case 4, 5, 6 : decal = -0.5F
                                    Case 7, 8, 9 : decal = -1
                                End Select
                                Pic.BackgroundImage.Tag.CurrentX = ztr.x + dxu * decal
                                Select Case rufen
                                    Case 1, 4, 7 : decal = -1
                                    Case 2, 5, 8 : decal = -0.5F
                                    Case 3, 6, 9 : decal = 0
                                End Select
                                Pic.BackgroundImage.Tag.CurrentY = ztr.y + dxz * decal
                                With FNT_tab(fntATT)
                                    If otri Then
                                        Pic.ForeColor = Color.Red
                                    Else
                                        Pic.ForeColor = ColorTranslator.FromOle(.Color)
                                    End If
                                    Pic.BackgroundImage.Tag.DrawWidth = .Width
                                End With
                                DrawTextEx(Pic.BackgroundImage, Pic.Font, Pic.ForeColor, ch, True, 0)
                            End If
                        End If
                    End If
                End With
            Next itrc
        End If
        For itrc = 1 To Nb
            ' jzz holds the two node numbers of each bar, and a bar with a node number of 0 or
            ' less is skipped.
            imbi = jzz(itrc, 1) : ip = jzz(itrc, 2)
            If imbi > 0 And ip > 0 Then
                ' Bars with NB_métré > 0 use the penCM1 width and style, and others use a width-1
                ' dashed line. The style is reset to solid after the line so labels and later
                ' drawing are not dashed.
                otri = (bar(itrc).NB_métré > 0)
                With Pic.BackgroundImage.Tag
                    If otri Then
                        .DrawWidth = PEN_tab(penCM1).Width : .DrawStyle = PEN_tab(penCM1).Style
                    Else
                        .DrawWidth = 1 : .DrawStyle = e_drawstyle.Tiret
                    End If
                End With
                Pic.ForeColor = ColorTranslator.FromOle(PEN_tab(penCM1).Color)
                DrawLineEx(Pic.BackgroundImage, xzz(imbi), yzz(imbi), xzz(ip), yzz(ip), ColorTranslator.ToOle(Pic.ForeColor), -1, 0)
                Pic.BackgroundImage.Tag.DrawStyle = e_drawstyle.plein
                If UTI_AffNumBar Or UTI_AffNumGro Or UTI_AffNomPrf Then
                    ch = UTI2_LabelBAR(itrc)
                    If ch > "" Then
                        dxz = getTextHeight(Pic.BackgroundImage, ch, Pic.Font) : dxu = getTextWidth(Pic.BackgroundImage, ch, Pic.Font)
                        With Pic.BackgroundImage.Tag
                            ' The bar label is centred horizontally on the bar's midpoint.
                            .CurrentX = (xzz(imbi) + xzz(ip)) / 2 - dxu / 2 : .CurrentY = (yzz(imbi) + yzz(ip)) / 2
                            .DrawWidth = FNT_tab(fntBAR).Width
                        End With
                        Pic.ForeColor = ColorTranslator.FromOle(FNT_tab(fntBAR).Color)
                        DrawTextEx(Pic.BackgroundImage, Pic.Font, Pic.ForeColor, ch, True, 0)
                    End If
                End If
            End If
        Next itrc
        If (UTI_AffNumNoe Or UTI_AffNumApp) Then
            For itrc = 1 To UTI2_nn
                With Pic.BackgroundImage.Tag
                    .CurrentX = xzz(itrc) : .CurrentY = yzz(itrc)
                    .DrawWidth = FNT_tab(fntNOE).Width
                End With
                ch = UTI2_LabelNOE(itrc)
                If ch > "" Then
                    ' Nodes with nuapp > 0 are labelled in red, and the others in the node font
                    ' colour.
                    Pic.ForeColor = ColorTranslator.FromOle(IIf(nuapp(itrc) > 0, ColorTranslator.ToOle(Color.Red), FNT_tab(fntNOE).Color))
                    DrawTextEx(Pic.BackgroundImage, Pic.Font, Pic.ForeColor, ch, True, 0)
                End If
            Next itrc
        End If
        Pic.Refresh()
    End Sub
    ''' <summary>
    ''' Fits the picture scale to the nodes of bars with NB_métré &gt; 0, or to all bars when
    ''' UTI_Disp_FictiveBeams is set. The ±1000000 starting values are replaced by real coordinates
    ''' only if at least one bar qualifies.
    ''' </summary>
    Private Sub iniScale_gosub()
        Dim J As Single : UTI2_Xmin = +1000000 : UTI2_Ymin = +1000000 : UTI2_Xmax = -1000000 : UTI2_Ymax = -1000000
        Dim k As Short
        For i As Short = 1 To Nb
            If (bar(i).NB_métré > 0 Or UTI_Disp_FictiveBeams) Then
                For n1 As Short = 1 To 2
                    k = jzz(i, n1)
                    UTI2_Xmin = mini(UTI2_Xmin, xzz(k)) : UTI2_Ymin = mini(UTI2_Ymin, yzz(k)) : UTI2_Xmax = maxi(UTI2_Xmax, xzz(k)) : UTI2_Ymax = maxi(UTI2_Ymax, yzz(k))
                Next n1
            End If
        Next i
        ' With every node on one vertical line, the width becomes the height, centred on the
        ' nodes.
        If UTI2_Xmin = UTI2_Xmax Then J = (UTI2_Ymax - UTI2_Ymin) : UTI2_Xmin = UTI2_Xmin - J / 2 : UTI2_Xmax = UTI2_Xmax + J / 2 'cette condition ne devrait pas être utile.
        With Pic.BackgroundImage.Tag
            ' The frame adds 1 unit on the left, right and top and 2 at the bottom: xmin = Xmin-1,
            ' xmax = Xmax+1, Scale_ymin = Ymax+1 and Scale_ymax = Ymin-2. Example: nodes spanning
            ' x 0..10 and y 0..5 give x from -1 to 11 and y from 6 to -2.
            .Scale_xmin = UTI2_Xmin - 1 : .Scale_xmax = UTI2_Xmin - 1 + (UTI2_Xmax - UTI2_Xmin + 2)
            .Scale_ymin = UTI2_Ymax + 1 : .Scale_ymax = UTI2_Ymax + 1 - (UTI2_Ymax - UTI2_Ymin + 3)
        End With
    End Sub
End Class
