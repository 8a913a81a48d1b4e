' Dialog for editing page-layout settings: title and body-text font styles, left indents, title
' numbering, letter case and alignment, header options, margins and printer choices. Load copies
' values from the shared COMMUN settings into two-slot style arrays (slot 0 for titles, slot 1 for
' body text) and into the controls. Edits then redraw a preview in ImgApercu through Apercu, and
' testimpr prints a sample page on COMMUN.Printer. valide writes everything back into COMMUN,
' persists it through WCfgStr/wcfgInt/WcfgSng, then closes; annule closes without copying edits
' back. IsInitializing and COMMUN.iniLoadForm keep change events from redrawing while controls are
' being filled.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class Cfg_Ed
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Style arrays shared by affiche, Apercu, cgh_style_textes, testimpr and valide: index 0 holds
    ''' the title style, index 1 the body-text style.
    ''' </summary>
    Private Fname(1) As String
    Private Fsize(1) As Single
    ''' <summary>
    ''' Set on the first Activated so SSTab_LastTab restores the tab only once per opening;
    ''' FormClosed clears it again.
    ''' </summary>
    Private iniSS As Boolean
    ''' <summary>
    ''' Style flags are kept as Short and only tested for nonzero, so both 1 from settings and -1
    ''' from a Boolean True count as on.
    ''' </summary>
    Private FBold(1) As Short
    Private FUnderline(1) As Short
    Private FStrikethru(1) As Short
    Private FItalic(1) As Short
    ''' <summary>
    ''' Colours are held as OLE integers and converted with ColorTranslator whenever a control or
    ''' dialog needs a Color.
    ''' </summary>
    Private Fcolor(1) As Integer
    ''' <summary>
    ''' Stays True while InitializeComponent runs, so change events raised by the designer setup
    ''' return before touching the preview.
    ''' </summary>
    Private IsInitializing As Boolean = True
    '
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        IsInitializing = False
        '
        COMMUN.initializeImage(ImgApercu)
    End Sub
    ''' <summary>
    ''' Builds the style summary shown in lblDETAIL(j), e.g. Arial, 12, bold and italic gives "Arial
    ''' 12 Gras Italique ", and paints the text and the lblCOLOR(j) swatch in that style's colour.
    ''' </summary>
    Private Sub affiche(ByRef j As Short)
        Dim a As String
        a = ""
        If FBold(j) Then a = "Gras "
        If FUnderline(j) Then a = a & "Souligné "
        If FItalic(j) Then a = a & "Italique "
        If FStrikethru(j) Then a = a & "Barré "
        ' No flag set means the attribute list is still empty, so "Normal" is shown instead.
        If a = "" Then a = "Normal"
        a = Fname(j) & " " & Fsize(j) & " " & a
        lblDETAIL(j).ForeColor = ColorTranslator.FromOle(Fcolor(j))
        lblCOLOR(j).BackColor = ColorTranslator.FromOle(Fcolor(j))
        lblDETAIL(j).Text = a
    End Sub
    Private Sub annule()
        Close()
    End Sub
    ''' <summary>
    ''' Redraws the whole preview: an optional header line, then two sample titles, each followed by
    ''' one body-text line, using the current control values and style arrays. Returns at once while
    ''' Load is filling the controls.
    ''' </summary>
    Private Sub Apercu()
        If COMMUN.iniLoadForm Then Exit Sub

        ' une déclaration pour chaque mot clé : C'EST OBLIGATOIRE !!!
        Dim tmpRP, tmpRP2, tmpNF, tmpRT, tmpST As String
        ' ne pas initialiser ici : les '=""' sont implicites
        Dim tmpNS, tmpJST1 As Single
        Dim tmpEnc As String 'pour la gestion des encadrés
        Dim TmpNe, TmpNeTMP, TmpNpTit, TmpCasse, TmpJST As Short
        tmpRP = txtRepChapitre.Text
        tmpRP2 = txtRepChapitr2.Text
        '
        TmpNe = cmbNum.SelectedIndex
        ' Both numbers come from the text boxes with a floor of 1 through Math2d.maxi, so an entry
        ' of 0 still previews page and title 1.
        TmpNpTit = Math2d.maxi(COMMUN.valtxt(txtNxtNumPag.Text), 1)
        TmpNeTMP = Math2d.maxi(COMMUN.valtxt(txtNxtNumTit.Text), 1)
        '
        On Error Resume Next
        COMMUN.clearGraphics_PictureBox(ImgApercu)
        'ajouté le 29/11/2005 18:12:16 (opérationnel 29/11/2005 22h21)
        'entête (rien que les 3 IDE, en haut à gauche)
        ImgApercu.Image.Tag.ScaleMode = 6
        TmpJST = cmbJust.SelectedIndex
        TmpCasse = cmbCASSE.SelectedIndex
        '
        If chkENTETE.CheckState = 1 Then
            tmpEnc = COMMUN.Prog
            If chkEntDATE.CheckState = 1 Then tmpEnc = tmpEnc & " " & VB6.Format(Today, "dd/mm/yyyy")
            If chkEntTIME.CheckState = 1 Then tmpEnc = tmpEnc & " " & VB6.Format(TimeOfDay, "hh:mm")
            COMMUN.DrawTextEx(ImgApercu.Image, ImgApercu.Font, ImgApercu.ForeColor, tmpEnc, False, 0)
            If chkEntFIC.CheckState = 1 Then
                tmpEnc = "NomFic"
                ' Centres the file-name placeholder: surface width converted from pixels, minus
                ' text width, halved; a 150 mm width and 20 mm text give CurrentX 65.
                ImgApercu.Image.Tag.CurrentX = (COMMUN.transformFromPixelsX(ImgApercu.Image, ImgApercu.ClientRectangle.Width, False) - COMMUN.getTextWidth(ImgApercu.Image, tmpEnc, ImgApercu.Font)) / 2
                COMMUN.DrawTextEx(ImgApercu.Image, ImgApercu.Font, ImgApercu.ForeColor, tmpEnc, False, 0)
            End If
            If chkEntNuPag.CheckState = 1 Then
                ' With a page prefix the number is appended as is, e.g. prefix "Ch" and page 4
                ' give "page Ch4"; without one it goes through frmtBUF with "###". The suffix from
                ' txtRepChapitr2 is added in both cases.
                If tmpRP > "" Then
                    tmpEnc = "page " & tmpRP & TmpNpTit
                Else
                    tmpEnc = "page " & tmpRP & COMMUN.frmtBUF(TmpNpTit, "###", 3)
                End If
                tmpEnc = tmpEnc & tmpRP2
                ' Right-aligns the page label by starting it one text width before the right edge.
                ImgApercu.Image.Tag.CurrentX = COMMUN.transformFromPixelsX(ImgApercu.Image, ImgApercu.ClientRectangle.Width, False) - COMMUN.getTextWidth(ImgApercu.Image, tmpEnc, ImgApercu.Font)
                COMMUN.DrawTextEx(ImgApercu.Image, ImgApercu.Font, ImgApercu.ForeColor, tmpEnc, False, 0)
            End If
            ' Two empty lines with the line-feed flag set close the header and leave a gap before
            ' the sample titles.
            COMMUN.DrawTextEx(ImgApercu.Image, ImgApercu.Font, ImgApercu.ForeColor, "", True, 0)
            COMMUN.DrawTextEx(ImgApercu.Image, ImgApercu.Font, ImgApercu.ForeColor, "", True, 0)
        End If
        Dim i As Short
        ' Previews two consecutive title numbers starting at the next title number, e.g. 5 gives
        ' titles 5 and 6.
        For i = TmpNeTMP To TmpNeTMP + 1
            tmpST = "Titres"
            ' Title text is the numbering prefix for the chosen style and number, the sample
            ' wording in the chosen case, then Str(i), which adds a leading space (Str(5) is "
            ' 5").
            tmpRT = COMMUN.NumTIT(TmpNe, i) & COMMUN.castit(TmpCasse, "CECI EST LE TITRE") & Str(i)
            Dim j As Short
            ' Pass 0 draws the title with the title style; pass 1 draws the body line, because the
            ' end of pass 0 swaps tmpRT for the body sample.
            For j = 0 To 1
                tmpNF = Fname(j)
                tmpNS = Fsize(j)
                ImgApercu.Font = VB6.FontChangeName(ImgApercu.Font, tmpNF)
                ImgApercu.Font = VB6.FontChangeSize(ImgApercu.Font, tmpNS)
                ImgApercu.Font = VB6.FontChangeBold(ImgApercu.Font, FBold(j))
                ImgApercu.Font = VB6.FontChangeItalic(ImgApercu.Font, FItalic(j))
                ImgApercu.Font = VB6.FontChangeStrikeout(ImgApercu.Font, FStrikethru(j))
                tmpJST1 = Val(txtRETRAIT(j).Text)
                ImgApercu.ForeColor = ColorTranslator.FromOle(Fcolor(j))
                ' Underline and alignment apply only to titles; body lines are never underlined
                ' and always start at their own indent.
                If j = 0 Then
                    ImgApercu.Font = VB6.FontChangeUnderline(ImgApercu.Font, FUnderline(j))
                    ' 0 places the title at its indent, 1 centres it and 2 right-aligns it; other
                    ' values keep the current X. The indent is used only in case 0, which is why
                    ' cmbJust enables txtRETRAIT(0) only for index 0.
                    Select Case TmpJST
                        Case 0 : ImgApercu.Image.Tag.CurrentX = tmpJST1
                        Case 1 : ImgApercu.Image.Tag.CurrentX = (COMMUN.transformFromPixelsX(ImgApercu.Image, ImgApercu.ClientRectangle.Width, False) - COMMUN.getTextWidth(ImgApercu.Image, tmpRT, ImgApercu.Font)) / 2
                        Case 2 : ImgApercu.Image.Tag.CurrentX = COMMUN.transformFromPixelsX(ImgApercu.Image, ImgApercu.ClientRectangle.Width, False) - COMMUN.getTextWidth(ImgApercu.Image, tmpRT, ImgApercu.Font)
                        Case Else
                    End Select
                Else
                    ImgApercu.Image.Tag.CurrentX = tmpJST1
                End If
                COMMUN.DrawTextEx(ImgApercu.Image, ImgApercu.Font, ImgApercu.ForeColor, tmpRT, True, 0)
                ' Clears the style flags after each line so the next pass, and the header on the
                ' next redraw, start from a plain font.
                ImgApercu.Font = VB6.FontChangeBold(ImgApercu.Font, False)
                ImgApercu.Font = VB6.FontChangeUnderline(ImgApercu.Font, False)
                ImgApercu.Font = VB6.FontChangeItalic(ImgApercu.Font, False)
                ImgApercu.Font = VB6.FontChangeStrikeout(ImgApercu.Font, False)
                tmpST = "Textes"
                tmpRT = "ceci est une ligne de texte"
            Next j
        Next i
        On Error GoTo 0
    End Sub
    Private Sub chkEntDATE_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkEntDATE.CheckStateChanged
        If IsInitializing Then Exit Sub
        Apercu()
    End Sub
    Private Sub chkENTETE_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkENTETE.CheckStateChanged
        If IsInitializing Then Exit Sub

        ' The four header sub-options are shown only while the header box is checked.
        Select Case chkENTETE.CheckState = 1
            Case True
                chkEntDATE.Visible = True
                chkEntTIME.Visible = True
                chkEntNuPag.Visible = True
                chkEntFIC.Visible = True
            Case False
                chkEntDATE.Visible = False
                chkEntTIME.Visible = False
                chkEntNuPag.Visible = False
                chkEntFIC.Visible = False
            Case Else
        End Select
        '
        Apercu()
    End Sub
    Private Sub chkEntFIC_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkEntFIC.CheckStateChanged
        If IsInitializing Then Exit Sub
        Apercu()
    End Sub
    Private Sub chkEntNuPag_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkEntNuPag.CheckStateChanged
        If IsInitializing Then Exit Sub
        Apercu()
    End Sub
    Private Sub chkEntTIME_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkEntTIME.CheckStateChanged
        If IsInitializing Then Exit Sub
        Apercu()
    End Sub
    ''' <summary>
    ''' Individual printer lists are enabled only when the default printer is not used; this does
    ''' not redraw the preview.
    ''' </summary>
    Private Sub chkUSEDEFAULTPRINTER_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkUseDefaultPrinter.CheckStateChanged
        If IsInitializing Then Exit Sub
        Dim tmpE As Boolean
        tmpE = chkUseDefaultPrinter.CheckState = 0
        lblIMPR_TXT.Enabled = tmpE
        cmbIMPR_TXT.Enabled = tmpE
        lblIMPR_GRAPH.Enabled = tmpE
        cmbIMPR_GRAPH.Enabled = tmpE
    End Sub
    Private Sub chkUSEDEFAULTPRINTER_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkUseDefaultPrinter.Leave
        COMMUN.hisCHK(chkUseDefaultPrinter)
    End Sub
    Private Sub cmbCASSE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbCASSE.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Apercu()
    End Sub 'mis à apercu 29/11/2005 17:50:15
    Private Sub cmbIMPR_GRAPH_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbIMPR_GRAPH.Leave
        COMMUN.hisCMB(cmbIMPR_GRAPH)
    End Sub
    Private Sub cmbIMPR_txt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbIMPR_TXT.Leave
        COMMUN.hisCMB(cmbIMPR_TXT)
    End Sub
    Private Sub cmbJust_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbJust.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Dim tmpE As Boolean
        ' Title indent is editable only for left alignment, the only case in which Apercu and
        ' testimpr read it.
        tmpE = cmbJust.SelectedIndex = 0
        txtRETRAIT(0).Enabled = tmpE
        lblRETRAIT(0).Enabled = tmpE
        Apercu()
    End Sub 'mis à apercu 28/11/2005 12:52:02
    Private Sub cmbNum_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNum.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Apercu()
    End Sub 'mis à apercu 28/11/2005 17:42:08
    Private Sub Cfg_Ed_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Restores the last open tab once per opening; without iniSS every reactivation would
        ' switch tabs again.
        If iniSS = False Then
            System_Renamed.SSTab_LastTab(Me, SSTab1, False, COMMUN.OuvreOnglet)
            iniSS = True
        End If
    End Sub ' fié 02/11/2005 11:03:27 sur SSTab_LastTab
    Private Sub Cfg_Ed_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Enter confirms through valide, Escape cancels through annule, from anywhere on the form.
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Return
                valide()
            Case System.Windows.Forms.Keys.Escape
                annule()
            Case Else
        End Select

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub 'mis à annule  11/12/2005 11:03:27
    ''' <summary>
    ''' Fills every control from COMMUN. iniLoadForm is raised first so each change event that
    ''' triggers Apercu during filling returns at once, then one Apercu at the end draws the
    ''' preview.
    ''' </summary>
    Private Sub Cfg_Ed_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short

        COMMUN.SetupFormRead(Me, "")
        '
        With ICO
            COMMUN.barOutilsInit(imgQUIT, .ImgQUITTER, "", 1, 0)
            COMMUN.barOutilsAjout(imgOK, .imgVALIDER, True, "")
            COMMUN.barOutilsAjout(imgIMPR, .imgIMPR, True, "")
            COMMUN.barOutilsAjout(imgAIDE, .imgAIDE, True, "")
        End With
        ' Must stay set until all combos and check boxes below are filled; clearing it earlier
        ' would redraw the preview for each control.
        COMMUN.iniLoadForm = True
        txtRepChapitre.Text = COMMUN.RepPage
        txtRepChapitr2.Text = COMMUN.RepPag2
        Fname(0) = COMMUN.TitleFontName
        Fsize(0) = COMMUN.TitleFontSize
        FBold(0) = COMMUN.TitleBold
        FUnderline(0) = COMMUN.TitleUnderline
        ' 1 si font souligne
        FStrikethru(0) = COMMUN.TitleStrikeThru
        FItalic(0) = COMMUN.TitleItalic
        txtRETRAIT(0).Text = COMMUN.TitleRetraitG
        Fcolor(0) = COMMUN.TitleColor
        Fname(1) = COMMUN.TexteFontName
        Fsize(1) = COMMUN.TexteFontSize
        FBold(1) = COMMUN.TexteBold
        FItalic(1) = COMMUN.TexteItalic
        ' Body text is never underlined or struck through: these slots are forced to 0, the font
        ' dialog hides them for index 1, and valide saves neither.
        FUnderline(1) = 0 'pas de textes souligné
        FStrikethru(1) = 0
        txtRETRAIT(1).Text = COMMUN.TexteRetraitG
        '
        txtNxtNumPag.Text = COMMUN.NbPagImp + 1
        txtNxtNumTit.Text = COMMUN.NbTitImp + 1
        '

        Fcolor(1) = COMMUN.TexteColor
        For i = 0 To 1
            affiche(i)
            lblCOLOR(i).BackColor = ColorTranslator.FromOle(Fcolor(i))
        Next i
        ' paramêtres 20/11/2005 17:33:16
        With cmbNum
            With .Items
                .Clear()
                ' The first entry is a message text; the others show the numbering formats. The
                ' selected index is stored in TitleNum and passed to NumTIT.
                .Add(COMMUN.msgout(-829, "", "", ""))
                .Add("1. 2.  3.   ...")
                .Add("1) 2)  3)   ...")
                .Add("A. B.  C.   ...")
                .Add("A) B)  C)   ...")
            End With
            .SelectedIndex = COMMUN.TitleNum
        End With
        '
        txtMARG.Text = COMMUN.PageMargeG
        txtMARD.Text = COMMUN.PageMargeD
        txtMARS.Text = COMMUN.PageMargeSup
        txtMARI.Text = COMMUN.pageMargeInf
        '
        Call COMMUN.Cmb_AddLstItem(cmbJust, -675, -504, -676, "", "")
        cmbJust.SelectedIndex = COMMUN.TitleAlign   ' 20/11/2005 17:27:56 mis justifié par défaut

        ' Three case modes whose index is passed to castit for the sample title.
        With cmbCASSE
            With .Items
                .Clear()
                .Add("Tout le titre")
                .Add("1iere lettre du titre")
                .Add("1iere de chaque mot")
            End With
            .SelectedIndex = COMMUN.titlecasse
        End With

        COMMUN.iniCHK(chkENTETE, COMMUN.entete)
        COMMUN.iniCHK(chkEntDATE, COMMUN.EntDATe)
        COMMUN.iniCHK(chkEntTIME, COMMUN.EntTIMe)
        COMMUN.iniCHK(chkEntFIC, COMMUN.EntNFic)
        COMMUN.iniCHK(chkEntNuPag, COMMUN.EntNuPag)
        txtCLIENT.Text = COMMUN.client
        COMMUN.iniCHK(chkUseDefaultPrinter, COMMUN.UseDefaultPrinter)
        ' d'aprés COMMUN_ini_car 1(m) 7(dst,rde,dxf) 21/09/2004 15:26:41
        Dim ITmpi As Short = 0
        'd'aprés COMMUN_initialise_cmbCALC_DXF 
        Call COMMUN.CmbPRINTERS_init(cmbRTF_PDFPrinter, 0)
        ' Selects the stored PDF printer by its name in the freshly filled list.
        Call COMMUN.iniIndexCmbStr(cmbRTF_PDFPrinter, COMMUN.PrinterPDF, -1, False)
        Call COMMUN.CmbPRINTERS_init(cmbIMPR_TXT, 0)
        ' et COMMUN_initialise_imprimante 18/08/2004 10:32:10
        Call COMMUN.CmbPRINTERS_init(cmbIMPR_GRAPH, ITmpi)
        If ITmpi = 0 Then
            COMMUN.iniCHK(chkUseDefaultPrinter, True)
        End If
        If COMMUN.GraphPrinterId < ITmpi Then
            Me.cmbIMPR_GRAPH.SelectedIndex = COMMUN.GraphPrinterId
        End If
        If COMMUN.NotesPrinterId < ITmpi Then
            Me.cmbIMPR_TXT.SelectedIndex = COMMUN.NotesPrinterId
        End If
        ' Shows the name of the current default printer next to the option.
        Me.lblDefaultPrinter_Name.Text = COMMUN.DefaultPrinter_Name()
        '
        COMMUN.iniCHK(chk_AutoDetection_PrinterPDF, COMMUN.AutoDetection_PrinterPDF)
        '
        COMMUN.iniLoadForm = False
        '
        Apercu()
    End Sub
    ''' <summary>
    ''' Runs after both valide and annule, since both call Close: saves the form layout and the
    ''' current tab, clears iniSS for the next opening, then disposes the form.
    ''' </summary>
    Private Sub Cfg_Ed_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        COMMUN.SetupFormSave(Me, "")
        '
        System_Renamed.SSTab_SaveDer(Me, SSTab1, False)
        iniSS = False
        '^ que la fiche d'options soit ouverte ou déchargée, on libère le choix d'options

        Dispose()
    End Sub
    Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
        COMMUN.AppelAide("NOTE_STYLE", "")
    End Sub
    Private Sub imgIMPR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgIMPR.Click
        testimpr()
    End Sub
    Private Sub imgOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgOK.Click
        valide()
    End Sub
    Private Sub imgQUIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgQUIT.Click
        annule()
    End Sub
    Private Sub lblStyleLabel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblStyleLabel.Click
        ' The two labels form a control array; the index (0 titles, 1 body text) selects which
        ' style the font dialog edits.
        Dim Index As Short = lblStyleLabel.GetIndex(eventSender)
        cgh_style_textes(Index)
    End Sub
    ''' <summary>
    ''' Uses MainForm's shared colour dialog preset with the current colour. Its result is not
    ''' checked; on Cancel the dialog keeps the preset colour, so Fcolor gets the same value back.
    ''' The summary and the preview are then refreshed.
    ''' </summary>
    Private Sub lblCOLOR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblCOLOR.Click
        Dim Index As Short = lblCOLOR.GetIndex(eventSender)
        With MainForm.diaHELPColor
            .Color = ColorTranslator.FromOle(Fcolor(Index))
            .ShowDialog()
            Fcolor(Index) = ColorTranslator.ToOle(.Color)
        End With
        affiche(Index)
        Apercu()
    End Sub
    Private Sub lblDETAIL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblDETAIL.Click
        Dim Index As Short = lblDETAIL.GetIndex(eventSender)
        cgh_style_textes(Index)
    End Sub
    ''' <summary>
    ''' Opens dFont preloaded with style j and copies the chosen font back into the arrays. Body
    ''' text (j = 1) is limited to fixed-pitch fonts, and underline and strikeout are read and
    ''' written only for titles.
    ''' </summary>
    Private Sub cgh_style_textes(ByRef j As Short)
        ' édite le dialogue des options de police
        With dFont
            .ScriptsOnly = False
            .FontMustExist = True
            .ShowEffects = True
            .FixedPitchOnly = (j = 1)
            .Font = VB6.FontChangeName(.Font, Fname(j))
            .Font = VB6.FontChangeSize(.Font, Fsize(j))
            .Font = VB6.FontChangeBold(.Font, FBold(j))
            If j = 0 Then
                .Font = VB6.FontChangeUnderline(.Font, FUnderline(j))
                .Font = VB6.FontChangeStrikeout(.Font, FStrikethru(j))
            End If
            .Color = ColorTranslator.FromOle(Fcolor(j))
            .Font = VB6.FontChangeItalic(.Font, FItalic(j))
            '
            If .ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
            Fname(j) = .Font.Name
            Fsize(j) = .Font.Size

            ' Boolean font properties become Short here, so True is stored as -1; all readers only
            ' test for nonzero.
            FBold(j) = .Font.Bold
            FItalic(j) = .Font.Italic
            Fcolor(j) = ColorTranslator.ToOle(.Color)
            If j = 0 Then
                FUnderline(j) = .Font.Underline
                FStrikethru(j) = .Font.Strikeout
            End If
            affiche(j)
            Apercu()
        End With
    End Sub
    ''' <summary>
    ''' Prints a sample page on COMMUN.Printer in millimetres, honouring the margins: an optional
    ''' header, the name and size of both fonts, then two sample titles, each followed by a body
    ''' line.
    ''' </summary>
    Private Sub testimpr()
        Dim k As Short

        Dim TmpNpTit, TmpNeTMP As Short
        Dim TmpNe, TmpCasse As Short
        Dim tmpRT, tmpST As String
        Dim TmpJST As Short
        Dim tmpJST1 As Single

        'contient la procédure d'impression de [imgIMPR]
        TmpNpTit = Math2d.maxi(COMMUN.valtxt(txtNxtNumPag.Text), 1)
        TmpNeTMP = Math2d.maxi(COMMUN.valtxt(txtNxtNumTit.Text), 1)
        ' Any error jumps to Err_BOUT, which prints the error on the page and resumes at the next
        ' statement, so the sample carries on.
        On Error GoTo Err_BOUT

        TmpNe = cmbNum.SelectedIndex
        With COMMUN.Printer
            .ScaleMode = 6    ' millimètres
            TmpJST = cmbJust.SelectedIndex
            TmpCasse = cmbCASSE.SelectedIndex

            Dim TmpMG, TmpMD, TmpMS, TmpMI As Short
            ' Margins are read as whole numbers; Val gives 0 for an empty or non-numeric box.
            TmpMG = Val(txtMARG.Text)
            TmpMD = Val(txtMARD.Text)
            TmpMS = Val(txtMARS.Text)
            TmpMI = Val(txtMARI.Text)

            ' The header and font summary use the body font with every effect off.
            .FontName = Fname(1)
            .FontSize = Fsize(1)
            .FontBold = False
            .FontItalic = False
            .FontStrikethru = False
            .FontUnderline = False

            ' Printing starts at the top margin.
            .CurrentY = TmpMS
            Dim tmpEnc As String 'pour la gestion des encadrés
            If chkENTETE.CheckState = 1 Then
                tmpEnc = COMMUN.Prog
                If chkEntDATE.CheckState = 1 Then tmpEnc = tmpEnc & " " & VB6.Format(Today, "dd/mm/yyyy")
                If chkEntTIME.CheckState = 1 Then tmpEnc = tmpEnc & " " & VB6.Format(TimeOfDay, "hh:mm")
                COMMUN.Printer.Write(tmpEnc)
                If chkEntFIC.CheckState = 1 Then
                    tmpEnc = "NomFic"
                    ' Header positions use the full page width, ignoring the side margins that the
                    ' title lines apply.
                    .CurrentX = (.ScaleWidth - .TextWidth(tmpEnc)) / 2
                    COMMUN.Printer.Write(tmpEnc)
                End If
                If chkEntNuPag.CheckState = 1 Then
                    ' Unlike the preview, the printed page label leaves out the prefix and suffix
                    ' boxes.
                    tmpEnc = "page " & COMMUN.frmtBUF(TmpNpTit, "###", 3)
                    .CurrentX = .ScaleWidth - .TextWidth(tmpEnc)
                    COMMUN.Printer.Write(tmpEnc)
                End If
                COMMUN.Printer.Print()
                COMMUN.Printer.Print()
            End If
            Dim i As Short = 0
            tmpST = "Titres"
            ' Prints one line per style, e.g. "Fonte pour les Titres:Arial Taille=14", switching
            ' the label after the first pass.
            Do
                COMMUN.Printer.Print("Fonte pour les " & tmpST & ":" & Fname(i) & " Taille=" & Fsize(i))
                tmpST = "Textes"
                i = i + 1
                If i >= 2 Then Exit Do
            Loop

            COMMUN.Printer.Print()
            For k = TmpNeTMP To TmpNeTMP + 1
                tmpRT = COMMUN.NumTIT(TmpNe, k) & COMMUN.castit(TmpCasse, "CECI EST LE TITRE") & Str(k)
                i = 0
                Do
                    tmpJST1 = Val(txtRETRAIT(i).Text)
                    .FontName = Fname(i)
                    .FontSize = Fsize(i)
                    .FontBold = FBold(i)
                    .FontItalic = FItalic(i)
                    .FontStrikethru = FStrikethru(i)
                    ' The OLE colour integer is handed to the printer directly, without
                    ' conversion.
                    .ForeColor = Fcolor(i)
                    If i = 0 Then
                        ' 05/05/2014 09:17:31 remis le souligné pour les titres
                        .FontUnderline = FUnderline(i)
                        Select Case TmpJST
                            ' Positions are offset by the margins. With ScaleWidth 210, left 20,
                            ' right 15 and a 60 mm title: left gives 20 plus indent, centre gives
                            ' 20 + (210 - 20 - 15 - 60) / 2 = 77.5, right gives 210 - 60 - 15 =
                            ' 135.
                            Case 0 : .CurrentX = TmpMG + tmpJST1
                            Case 1 : .CurrentX = TmpMG + (.ScaleWidth - TmpMG - TmpMD - .TextWidth(tmpRT)) / 2
                            Case 2 : .CurrentX = .ScaleWidth - .TextWidth(tmpRT) - TmpMD
                            Case Else
                        End Select
                    Else
                        .CurrentX = TmpMG + tmpJST1
                    End If
                    COMMUN.Printer.Print(tmpRT)
                    .FontBold = False
                    .FontUnderline = False
                    .FontItalic = False
                    .FontStrikethru = False
                    tmpRT = "ceci est une ligne de texte"
                    i = i + 1
                    If i >= 2 Then Exit Do
                Loop
            Next k
            ' EndDoc finishes the page and sends the job.
            .EndDoc()
        End With
        On Error GoTo 0

        Exit Sub
Err_BOUT:
        ' Error text is printed on the sample itself rather than shown in a message box.
        COMMUN.Printer.Print("Erreur n°" & Err.Number & ":" & ErrorToString())
        Resume Next
    End Sub
    Private Sub txtNxtNumPag_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNxtNumPag.TextChanged
        If IsInitializing Then Exit Sub
        Apercu()
    End Sub
    Private Sub txtNxtNumTit_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNxtNumTit.TextChanged
        If IsInitializing Then Exit Sub
        Apercu()
    End Sub
    Private Sub txtRETRAIT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRETRAIT.TextChanged
        If IsInitializing Then Exit Sub
        Dim Index As Short = txtRETRAIT.GetIndex(eventSender)
        Apercu()
    End Sub 'mis à apercu 28/11/2005 10:50:35
    Private Sub txtRETRAIT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRETRAIT.Enter
        Dim Index As Short = txtRETRAIT.GetIndex(eventSender)
        ' On focus, the indent text is replaced by its numeric value, e.g. "12abc" becomes "12"
        ' and an empty box "0"; the change event then redraws the preview.
        txtRETRAIT(Index).Text = Val(txtRETRAIT(Index).Text)
    End Sub
    ''' <summary>
    ''' Copies every edited value into COMMUN, writes each to the configuration under the CLIENT,
    ''' TITLE, TEXTE and EDITION sections, then closes the form.
    ''' </summary>
    Private Sub valide()
        COMMUN.client = txtCLIENT.Text
        Dim tmpHlightBack As String
        COMMUN.WCfgStr("CLIENT", "NOM", COMMUN.client, False)
        '18/02/2013 08:20:40  remis ...
        COMMUN.Recup_RepPage(Me)
        COMMUN.TitleFontName = Fname(0)
        COMMUN.TitleFontSize = Fsize(0)
        COMMUN.TitleBold = FBold(0)
        COMMUN.TitleUnderline = FUnderline(0)
        COMMUN.TitleStrikeThru = FStrikethru(0)
        COMMUN.TitleItalic = FItalic(0)
        COMMUN.TitleRetraitG = Val(txtRETRAIT(0).Text)
        COMMUN.TitleColor = Fcolor(0)
        COMMUN.TitleNum = cmbNum.SelectedIndex
        COMMUN.TexteFontName = Fname(1)
        COMMUN.TexteFontSize = Fsize(1)
        COMMUN.TexteBold = FBold(1)
        COMMUN.TexteItalic = FItalic(1)
        COMMUN.TexteRetraitG = Val(txtRETRAIT(1).Text)
        COMMUN.TexteColor = Fcolor(1)
        COMMUN.TitleAlign = cmbJust.SelectedIndex
        COMMUN.titlecasse = cmbCASSE.SelectedIndex    '04 03 2010 15:13:30
        '
        COMMUN.PageMargeG = Val(txtMARG.Text)
        COMMUN.PageMargeD = Val(txtMARD.Text)
        COMMUN.PageMargeSup = Val(txtMARS.Text)
        COMMUN.pageMargeInf = Val(txtMARI.Text)
        ' Margins are stored as one space-separated string in the order left, right, top, bottom,
        ' e.g. "20 15 10 10".
        COMMUN.WCfgStr("EDITION", "MARGES", COMMUN.PageMargeG & " " & COMMUN.PageMargeD & " " & COMMUN.PageMargeSup & " " & COMMUN.pageMargeInf, False)

        COMMUN.WCfgStr("TITLE", "FONT_NAME", COMMUN.TitleFontName, False)
        COMMUN.WcfgSng("TITLE", "FONT_SIZE", COMMUN.TitleFontSize)
        COMMUN.wcfgInt("TITLE", "BOLD", COMMUN.TitleBold)
        COMMUN.wcfgInt("TITLE", "UNDERLINE", COMMUN.TitleUnderline)
        COMMUN.wcfgInt("TITLE", "STRIKETHRU", COMMUN.TitleStrikeThru)
        COMMUN.wcfgInt("TITLE", "ITALIC", COMMUN.TitleItalic)
        COMMUN.wcfgInt("TITLE", "ALIGN", COMMUN.TitleAlign)
        COMMUN.wcfgInt("TITLE", "RETRAIT_G", COMMUN.TitleRetraitG)
        ' Both colours share one TITLE COLOR entry, title first, then body text.
        tmpHlightBack = (COMMUN.TitleColor) & " " & (COMMUN.TexteColor)
        COMMUN.WCfgStr("TITLE", "COLOR", tmpHlightBack, False)
        COMMUN.wcfgInt("TITLE", "NUM", COMMUN.TitleNum)
        COMMUN.wcfgInt("TITLE", "CASSE", COMMUN.titlecasse)
        COMMUN.WCfgStr("TEXTE", "FONT_NAME", COMMUN.TexteFontName, False)
        COMMUN.WcfgSng("TEXTE", "FONT_SIZE", COMMUN.TexteFontSize)
        COMMUN.wcfgInt("TEXTE", "BOLD", COMMUN.TexteBold)
        COMMUN.wcfgInt("TEXTE", "ITALIC", COMMUN.TexteItalic)
        COMMUN.wcfgInt("TEXTE", "RETRAIT_G", COMMUN.TexteRetraitG)
        '
        COMMUN.entete = chkENTETE.CheckState  ' modifie entete de page
        COMMUN.EntDATe = chkEntDATE.CheckState
        COMMUN.EntTIMe = chkEntTIME.CheckState
        COMMUN.EntNFic = chkEntFIC.CheckState
        COMMUN.EntNuPag = chkEntNuPag.CheckState

        ' The five header check states (0 or 1) are saved as one space-separated string in this
        ' order.
        COMMUN.WCfgStr("EDITION", "ENTETE", COMMUN.entete & " " & COMMUN.EntDATe & " " & COMMUN.EntTIMe & " " & COMMUN.EntNFic & " " & COMMUN.EntNuPag, False)
        ' Converts the next-number boxes back into counts already printed: 13 becomes 12, and 0 or
        ' an empty box gives 0.
        COMMUN.NbPagImp = Math2d.maxi(Val(txtNxtNumPag.Text) - 1, 0)
        COMMUN.NbTitImp = Math2d.maxi(Val(txtNxtNumTit.Text) - 1, 0)
        '
        COMMUN.UseDefaultPrinter = chkUseDefaultPrinter.CheckState = 1
        COMMUN.GraphPrinterId = CShort(cmbIMPR_GRAPH.SelectedIndex)
        COMMUN.NotesPrinterId = CShort(Me.cmbIMPR_TXT.SelectedIndex)
        ' Int of the Boolean gives -1 for True and 0 for False; the two ids follow, separated from
        ' each other by two spaces.
        tmpHlightBack = Int(COMMUN.UseDefaultPrinter) & " " & COMMUN.GraphPrinterId & "  " & COMMUN.NotesPrinterId
        COMMUN.WCfgStr("EDITION", "PRINTERS", tmpHlightBack, False)

        ' The PDF printer is saved by its name from the combo, which is how Load selects it again.
        COMMUN.PrinterPDF = COMMUN.cmb_list(Me.cmbRTF_PDFPrinter)
        COMMUN.WCfgStr("EDITION", "PDF_PRINTER", COMMUN.PrinterPDF, False)

        COMMUN.AutoDetection_PrinterPDF = Me.chk_AutoDetection_PrinterPDF.CheckState = 1
        COMMUN.wcfgInt("EDITION", "AUTODETECTION.PRINTERPDF", COMMUN.AutoDetection_PrinterPDF)
        '
        Me.Close()
    End Sub
End Class
