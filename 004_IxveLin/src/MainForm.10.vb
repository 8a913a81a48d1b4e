' Main-form menu and toolbar code that turns user actions into command strings for the form's
' cmd/tag2cmd dispatch. Menu-building helpers append items at a running index passed by reference,
' so the order of calls fixes the order of items. Icon enums are mapped to command strings by two
' lookup functions. A maintenance routine renames old attachment-file extensions in the disc
' folder and logs each step. Arrow keys, display toggles and template loading update shared form
' state and then redraw.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the table menu by calling tables.Aj_MnuTable in a fixed sequence with n passed by
    ''' reference, so n carries the position from one call to the next and reordering the calls
    ''' reorders the entries. Captions are numeric codes turned into strings, apart from the "-"
    ''' entries, which carry an empty command and index 0.
    ''' </summary>
    Sub Ini_MnuTable()
        Dim n As Short
        Dim COMMANDE As String
        Dim COMMENT As String
        '+++++++++++++++++++++++++++++++
        COMMANDE = "TAB_TYJ"
        COMMENT = CStr(-888)
        Call tables.Aj_MnuTable(n, COMMENT, COMMANDE, nuMnuTabTYJ) 'v1.27"
        COMMENT = CStr(-696)
        COMMANDE = "TAB_FIC"
        Call tables.Aj_MnuTable(n, COMMENT, COMMANDE, 0) 's2.1.520
        COMMENT = "-" 's2.1.520
        COMMANDE = ""
        Call tables.Aj_MnuTable(n, COMMENT, COMMANDE, 0) 's2.1.520
        COMMENT = CStr(-484)
        COMMANDE = "TAB_CHA"
        Call tables.Aj_MnuTable(n, COMMENT, COMMANDE, nuMnuTabCha)
        COMMENT = CStr(-599)
        COMMANDE = "TAB_CMB"
        Call tables.Aj_MnuTable(n, COMMENT, COMMANDE, nuMnuTabCmbUSER)
        COMMENT = CStr(-611)
        COMMANDE = "TAB_CBA"
        Call tables.Aj_MnuTable(n, COMMENT, COMMANDE, nuMnuTabCmbAUTO)
        COMMENT = "-" 's2.1.520
        COMMANDE = ""
        Call tables.Aj_MnuTable(n, COMMENT, COMMANDE, 0) 's2.1.520
        COMMENT = CStr(-389)
        COMMANDE = "TAB_ATT"
        Call tables.Aj_MnuTable(n, COMMENT, COMMANDE, nuMnuTabAtt)
    End Sub

    ''' <summary>
    ''' Records the current position in IndeX, creates the item there under mnuOutilsEC3, then
    ''' advances i. For example, i = 3 gives IndeX = 3 and leaves i = 4, so repeated calls fill
    ''' consecutive positions.
    ''' </summary>
    Private Sub Aj_MnuEC3Tools(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Short = 0)
        'v3.23A
        IndeX = i
        createMenuItems(Me.mnuOutilsEC3, i, caption, COMMANDE, 0)
        i = i + 1
    End Sub

    ''' <summary>
    ''' Works like Aj_MnuEC3Tools but adds the item under mnuFicOLD.
    ''' </summary>
    Private Sub Aj_MnuOuvrir(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Short = 0)
        '+3.55
        IndeX = i
        createMenuItems(Me.mnuFicOLD, i, caption, COMMANDE, 0)
        i = i + 1
    End Sub

    ''' <summary>
    ''' Works like Aj_MnuEC3Tools but adds the item under mnusSAUVER.
    ''' </summary>
    Private Sub Aj_MnuSauver(ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Short = 0)
        '+3.55
        IndeX = i
        createMenuItems(Me.mnusSAUVER, i, caption, COMMANDE, 0)
        i = i + 1
    End Sub

    ''' <summary>
    ''' Shared handler for generated menu items: the command is taken from the item's Tag. A sender
    ''' that is not a ToolStripMenuItem makes the CType fail.
    ''' </summary>
    Public Sub mnuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim menuItem As System.Windows.Forms.ToolStripMenuItem = CType(eventSender, System.Windows.Forms.ToolStripMenuItem)
        tag2cmd(menuItem.Tag)
    End Sub

    Public Sub mnuOptAff_Charger_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptAff_Load.Click
        Dim disp As String
        disp = "AFFICHER_LOAD"
        cmd(disp)
    End Sub


    ''' <summary>
    ''' Renames legacy attachment extensions in the disc folder and writes a log. n is never
    ''' assigned here, so it starts at 0 and gathers the rename count from each replace_EXTENSION
    ''' call. BLF and BL1 both become BLF01, and RCF and BL2 both become BLF02, so the second rule
    ''' of each pair can meet existing targets and skip them. The total line is written only if at
    ''' least one file was renamed.
    ''' </summary>
    Sub CHG_EXTENSIONS() 'v1.23C
        Dim msg As String
        Dim n As Short
        '+++++++++++++++++++++++++++++++
        Call HISTORIC_init()
        msg = "Changement des anciennes extensions des fichiers d'attaches"
        Call his(msg, False, False)
        msg = "dans le dossier " & disc 's1.56B
        Call his(msg, False, False)
        msg = ""
        Call his(msg, False, False)
        Call replace_EXTENSION("BLF", "BLF01", n) 'v1.23F
        Call replace_EXTENSION("BL1", "BLF01", n) 'v1.23F
        Call replace_EXTENSION("RCF", "BLF02", n) 'v1.23F
        Call replace_EXTENSION("BL2", "BLF02", n) 'v1.23F
        Call replace_EXTENSION("BL3", "BLF03", n) 'v1.23F
        Call replace_EXTENSION("BL4", "BLF04", n) 'v1.23F
        Call replace_EXTENSION("BL5", "BLF05", n) 'v1.23F
        Call replace_EXTENSION("BL6", "BLF06", n) 'v1.23F
        If n > 0 Then
            msg = ""
            Call his(msg, False, False)
            msg = CStr(n) & " extensions de fichiers changées"
            Call his(msg, False, False)
        End If
        Call consultHis()
    End Sub
    ''' <summary>
    ''' Walks the Dir$ matches for *.old and keeps only files whose extracted extension equals old
    ''' exactly. L makes sure the header line is logged once, and only when a match exists. i counts
    ''' real renames; files whose target already exists are logged and skipped, not counted. Finally
    ''' i is added to the caller's running n.
    ''' </summary>
    Sub replace_EXTENSION(ByRef old As String, ByRef ext As String, ByRef n As Short)
        Dim f, lf, nf As String
        Dim msg As String
        Dim L As Boolean
        Dim i As Short
        Dim m As Short
        '+++++++++++++++++++++++++++++++
        f = Dir$(disc & "*." & old)
        m = Len(old)
        While f > ""
            If ExtractExtFile(f, False) = old Then
                If L = False Then
                    msg = "   Remplacement des extensions " & old & " par " & ext
                    Call his(msg, False, False) 'v1.23F
                    L = True
                End If
                ' Cuts Len(old) characters off the name so the same stem takes either extension.
                ' For example, f = "A.BLF" with old = "BLF" and ext = "BLF01" gives lf = disc &
                ' "A.BLF" and nf = disc & "A.BLF01".
                f = StrDelRight(f, m)
                lf = disc & f
                nf = lf & ext
                lf = lf & old
                msg = "    Fichier " & lf & " -> " & nf
                Call his(msg, False, False) 'v1.23F
                If FichierExiste(nf, False) Then
                    msg = "    ---> le fichier " & nf & " existe déjà"
                    Call his(msg, False, False) 'v1.23F
                Else
                    Rename(lf, nf)
                    i = i + 1
                End If
            End If
            ' Dir$ with no argument continues the search started above; the loop ends when it
            ' returns an empty string.
            f = Dir$()
        End While
        If i > 0 Then
            msg = "    ---> " & CStr(i) & " extensions de fichiers " & old & " changées"
            Call his(msg, False, False) 'v1.23F
        End If
        n = n + i
    End Sub

    ''' <summary>
    ''' Commande associée à une icône d'ouverture
    ''' </summary>
    Function cmd_IcoOPEN(ByRef ICO As e_icoOPEN) As String
        ' Returns "" for any icon not listed, and also for XML. Nul and OptICO share "ENVIRON/2".
        Dim n As String
        '+++++++++++++++++++++++++++++++
        n = ""
        Select Case ICO
            Case e_icoOPEN.Nul
                n = "ENVIRON/2"
            Case e_icoOPEN.Folder
                n = "CHG.DISC"
            Case e_icoOPEN.AttTOUT
                n = "OUVRE.BLF*"
            Case e_icoOPEN.OptICO
                n = "ENVIRON/2"
            Case e_icoOPEN.UTI
                n = "OUVRE.UTI2"
            Case e_icoOPEN.Att01
                n = "OUVRE.BLF01"
            Case e_icoOPEN.Att02
                n = "OUVRE.BLF02"
            Case e_icoOPEN.Att03
                n = "OUVRE.BLF03"
            Case e_icoOPEN.Att04
                n = "OUVRE.BLF04"
            Case e_icoOPEN.Att05
                n = "OUVRE.BLF05"
            Case e_icoOPEN.Att06
                n = "OUVRE.BLF06"
            Case e_icoOPEN.Att07
                n = "OUVRE.BLF07"
            Case e_icoOPEN.Att09
                n = "OUVRE.BLF09"
            Case e_icoOPEN.Att10
                n = "OUVRE.BLF10"
            Case e_icoOPEN.Att11
                n = "OUVRE.BLF11"
            Case e_icoOPEN.Att12
                n = "OUVRE.BLF12"
            Case e_icoOPEN.Att13
                n = "OUVRE.BLF13"
            Case e_icoOPEN.Att14
                n = "OUVRE.BLF14"
            Case e_icoOPEN.Att15
                n = "OUVRE.BLF15"
            Case e_icoOPEN.Att16
                n = "OUVRE.BLF16"
            Case e_icoOPEN.MostRecentJoint
                n = "DER.ATT"
            Case e_icoOPEN.XML
                n = ""
            Case e_icoOPEN.Aff
                n = "AFFICHER_LOAD"
            Case e_icoOPEN.Tpl
                n = "OUVRE.TPL"
            Case e_icoOPEN.TabFic
                n = "TAB_FIC"

        End Select
        cmd_IcoOPEN = n
    End Function
    ''' <summary>
    ''' On retourne les menus d'un même type (PROPDISP)
    ''' </summary>
    ''' <remarks>Calcule le tag pour acces aux commantdes</remarks>
    Function cmd_icoDISP(ByRef ICO As e_icoPROPDISP) As String
        ' Values not listed fall through with n = "", so the result is an empty string.
        Dim n As String
        '+++++++++++++++++++++++++++++++
        n = ""
        Select Case ICO
            Case e_icoPROPDISP.Nul
                n = "ENVIRON/2"
            Case e_icoPROPDISP.OptionsP
                n = "AFFICHER_OPT1"
            Case e_icoPROPDISP.OptionsP_Tout
                n = "AFFICHER_OPT1.999"
            Case e_icoPROPDISP.OptionsS
                n = "AFFICHER_OPT2"
            Case e_icoPROPDISP.Pers
                n = "AFFICHER_PERS"
            Case e_icoPROPDISP.Couleurs
                n = "AFFICHER_PEN"
            Case e_icoPROPDISP.Recadrer
                n = "AFFICHER_ZOOM"
            Case e_icoPROPDISP.Charger
                n = "AFFICHER_LOAD"
            Case e_icoPROPDISP.Sauver
                n = "AFFICHER_SAVE"
            Case e_icoPROPDISP.Cotations
                n = "AFFICHER_COT"
            Case e_icoPROPDISP.TPL_edit
                n = "AFFICHER_TPL.EDIT"
            Case e_icoPROPDISP.TPL_chg
                n = "AFFICHER_TPL.CHG"
            Case e_icoPROPDISP.TPL_open
                n = "AFFICHER_TPL.OPEN"
        End Select
        cmd_icoDISP = UCase(n) 'v2.2.26
    End Function

    ''' <summary>
    ''' Lets the user pick a template file for the current attachment type and applies it to both
    ''' template slots. It does nothing when ATT_typ is Aucun or when the dialog returns an empty
    ''' name.
    ''' </summary>
    Sub BL_LOAD_TPL() 'v2.3.12
        Dim apath As String
        Dim n As Short
        Dim FIC As String
        Dim pat As String
        '+++++++++++++++++++++++++++++
        Const mask As String = "#-636#"
        If ATT_typ = COMMUN.e_JType.Aucun Then
            Exit Sub
        End If
        ' The type is padded to two digits. For example, ATT_typ = 6 gives apath "BL_TPL06" and
        ' the filter "#-636#|*.BL_TPL06".
        apath = "BL_TPL" & VB6.Format(ATT_typ, "00")
        pat = mask & "|*." & apath
        FIC = Main_ShowOpen(pat, apath, mask, "", dSTANDARD, "", False, False)
        If FIC > "" Then
            ' Both slots 0 and 1 get the same file and state 2, in the per-type arrays and in the
            ' current ones, before slot 0 is loaded.
            For n = 0 To 1
                BL_Tpl(ATT_typ, n) = 2
                Aff_Tpl(n) = 2
                BL_TPL_FileName(ATT_typ, n) = FIC
                TPL_FileName(n) = FIC
            Next
            Call TPL_Load(0)
            ' CStr does not pad the number, so type 6 gives the config prefix "BL6_", while the
            ' file extension above uses "06".
            pat = "BL" & CStr(ATT_typ) & "_"
            Call TPL_STD_SaveCfg(pat)
        End If
    End Sub


    ''' <summary>
    ''' Arrow-key navigation for the graphic, sent on key release. Nothing happens while Ctrl is
    ''' held, and Shift is always passed as 0, so a held Shift has no effect. The view is redrawn
    ''' after each move.
    ''' </summary>
    Private Sub Main_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Dim KeyCode As Short
        Dim Shift As Short
        '+++++++++++++++++++++++++++++++++++
        If e.Control Then Exit Sub
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Right
                KeyCode = e.KeyCode
                Shift = 0
                Call GraphKeyDown(KeyCode, Shift)
                Call redess()
        End Select
    End Sub

    Sub mnuBarOUTIL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Toggles text turbo mode and stores it as a Short (True gives -1, False gives 0). The menu is
    ''' then refreshed so its state matches, and the view is redrawn.
    ''' </summary>
    Private Sub mnuOptAff_TextTurbo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptAff_TextTurbo.Click
        TURBO_MODE = Not TURBO_MODE
        Call wcfgInt(Prog, "TEXT_TURBO", CShort(TURBO_MODE))
        Call refreshmnu()
        Call redess()
    End Sub
    Sub mnuAFF_ModifierTOUT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptAff1_all.Click
        Dim disp As String
        disp = "AFFICHER_OPT1_999"
        cmd(disp)
    End Sub

    Private Sub mnuOptCouleurs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptCouleurs.Click
        Call cmd("AFFICHER_PEN")
    End Sub

    ''' <summary>
    ''' Zooms out by calling cmdZoom with ratio 1; zoom in below uses -1.
    ''' </summary>
    Sub mnuZoomArriere_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuZoomArriere.Click
        Dim nRatio As Short
        nRatio = 1
        Call cmdZoom(nRatio, False)
    End Sub
    Sub mnuZoomAvant_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuZoomAvant.Click
        Dim nRatio As Short
        nRatio = -1
        Call cmdZoom(nRatio, False)
    End Sub
    Sub mnuZoomMaxi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuZoomMaxi.Click
        Dim disp As String
        disp = "AFFICHER_ZOOM"
        cmd(disp)
    End Sub

    Private Sub mnuEdit_LastNoteRTF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_LastNoteRTF.Click
        Call cmd("CONSULT.DERNOTE.RTF")
    End Sub
    Private Sub mnuEdit_LastNoteTXT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_LastNoteTXT.Click
        Call cmd("CONSULT.DERNOTE.TXT")
    End Sub
    Private Sub mnuExport_SendTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExport_SendTo.Click
        Call cmd("SENDTO")
    End Sub
    Private Sub mnuTabPen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTabPen.Click
        Call cmd("TAB_PEN")
    End Sub
    Private Sub mnuTabFnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTabFnt.Click
        Call cmd("TAB_FNT")
    End Sub
    Private Sub mnuDrawingPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDrawingPrint.Click
        Call cmd("GRA.IMPR")
    End Sub
    Private Sub mnuDrawingCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDrawingCopy.Click
        Call cmd("GRA.COPIER")
    End Sub
    ''' <summary>
    ''' Reads sender.Tag through late binding, which Option Strict Off allows, so any sender with a
    ''' Tag property works here.
    ''' </summary>
    Sub _mnuPARA_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call tag2cmd(sender.Tag)
    End Sub
    Private Sub mnuFILE_ClearProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFILE_ClearProject.Click
        Dim commande As String

        commande = "CLEAN_PROJECT"
        Call cmd(commande)
    End Sub
    Private Sub mnuNewSpliceJoint_Default2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewSpliceJoint_Default2.Click
        Dim commande As String
        commande = "BL06.NOUVEAU.DEFAUT2"
        Call cmd(commande)
    End Sub

    Private Sub mnuPreferencesGamme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPreferencesGamme.Click
        Call cmd("OUVRE.XX_PREFER")
    End Sub

End Class
