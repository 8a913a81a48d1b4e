' Displays the bolt catalogues stored as .BLB files in the program folder. The load handler lists
' those files in the combo box and builds the columns of the class and diameter list views.
' Selecting a file calls Aff_TabBou, which reads the file through LoadFicBou and fills both
' tables. The column index fields set in the load handler are used both for the headers and by
' Aff_TabBou, so the two must stay in step. Column clicks sort each table with its own direction
' and last-column state, and closing saves window position, current tab and column layout before
' disposing the form.
Option Strict Off
Option Explicit On
Partial Friend Class Tab_Bou
Inherits System.Windows.Forms.Form
 
    '---- Tri des colonnes du tableau  ------------------------------------------
    Dim DIA_SortOrder As Short ' sens de tri
    ''' <summary>
    ''' Sort state of each table: the direction is a SortOrder value kept in a Short, and the last
    ''' column decides whether the next click on the same column flips it; both start at Ascending
    ''' and column 1 in the load handler.
    ''' </summary>
    Dim DIA_LastSortColumn As Short
    Dim cls_SortOrder As Short ' sens de tri
    Dim CLS_LastSortColumn As Short
 
    '---- flag d'initialisation -------------------------------------------------
    Dim ini As Boolean
    ''' <summary>
    ''' iniSS makes the tab restore run once per showing; ini is set False on load so the first call
    ''' to Aff_TabBou always reads the file, whatever its static kw holds.
    ''' </summary>
    Dim iniSS As Boolean
    '---- description des classes de boulons ------------------------------------
    Dim coefPVs As Single
    ''' <summary>
    ''' Filled by LoadFicBou: a positive coefPVs moves the class stress into the SIGeb column and
    ''' scales every Nadm capacity, while lib1 goes to the label box.
    ''' </summary>
    Dim coefPVu As Single
    Dim lib1 As String
    Dim lib2 As String
    ''' <summary>
    ''' LstClas and LstBou are read from index 1 up to nb_clas and nb_bou; index 0 is never
    ''' displayed.
    ''' </summary>
    Dim nb_clas As Short
    Dim LstClas(12) As Tclas
    '---- liste des boulons -----------------------------------------------------
    Dim nb_bou As Short
    Dim LstBou(20) As Tbou
 
    '---- num ligne Classes -----------------------------------------------------
    Dim CLS_nucol_SIGred As Byte ' sigma red
    ''' <summary>
    ''' Column indexes in lvwCLS, set to 1 through 5 in the load handler in the order assigned
    ''' there; column 0 holds the class name.
    ''' </summary>
    Dim CLS_nucol_SIGeb As Byte ' sigma eb
    Dim CLS_nucol_FYB As Byte ' fyb
    Dim CLS_nucol_FUB As Byte ' fub
    Dim CLS_nucol_DUCTILITE As Byte ' ductilité
    '---- num colonne boulons ---------------------------------------------------
    Dim DIA_nucolDiaTrou As Byte 'diametre trou
    ''' <summary>
    ''' Column indexes in lvwDIA, set by the load handler to hole 1, threaded section 2, washer
    ''' diameter 3, washer thickness 4, key diameter 5, key height 6, Nadm list 7; column 0 holds
    ''' the bolt diameter.
    ''' </summary>
    Dim DIA_nucolDiaRondelle As Byte 'diametre rondelle
    Dim DIA_nucolEpRondelle As Byte 'épaisseur rondelle
    Dim DIA_nucolDiaCle As Byte 'diametre clé
    Dim DIA_nucolHCle As Byte 'hauteur clé
    Dim DIA_nucolsurf As Byte 'surface section filetée boulon
    Dim DIA_ListNadm As Byte 'charge admissible classes

    '---- flag pendant InitializeComponent --------------------------------------
    Dim IsInitializing As Boolean
 
 ''' <summary>
 ''' Ignored while IsInitializing is set; otherwise each change of selection, including the one made
 ''' at the end of the load handler, redisplays the tables.
 ''' </summary>
 Private Sub cmbListFicBou_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbListFicBou.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        Aff_TabBou()
 End Sub
 
    '
    '########################################################################################################
    '# Tab_Bou_Activated : restaure le dernier onglet à la première activation
    '########################################################################################################
    Private Sub Tab_Bou_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' iniSS is only reset in FormClosed, so later activations of the same open form keep
        ' whatever tab the user chose.
        If Not (iniSS) Then
            SSTab_LastTab(Me, SSTab1)
            iniSS = True
        End If
    End Sub
 
   '
    '########################################################################################################
    '# Tab_Bou_FormClosed : sauvegarde position, onglet et colonnes
    '########################################################################################################
    Private Sub Tab_Bou_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
 
        SetupFormSave(Me) ' sauve les paramètres de positionnement
        SSTab_SaveDer(Me, SSTab1, False)
        ' These keys must match those passed to LoadListView_setup in the load handler, or the
        ' saved column settings will not be found again.
        SaveListView_setup(lvwCLS, "TAB_BOU_CLS") 'sauvegarde colonnes tableau classes
        SaveListView_setup(lvwDIA, "TAB_BOU_DIA") 'sauvegarde colonnes tableau diamétres
        iniSS = False
        Me.Dispose()
    End Sub
 
    '/////////////////////// img_command_Click  ///////////////////////////////////
Private Sub imgAIDE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgAIDE.Click
End Sub
 
    Private Sub imgNOTEPAD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNOTEPAD.Click
        Dim Nom_Fichier_A_Vierge As String
        Nom_Fichier_A_Vierge = cmbListFicBou.Text
        ' An empty combo text means no file is selected, so nothing is opened.
        If Nom_Fichier_A_Vierge = "" Then Exit Sub
        Nom_Fichier_A_Vierge = dprg & Nom_Fichier_A_Vierge
        ' The path is wrapped in double quotes so a folder or file name with spaces reaches
        ' Notepad as one argument.
        Shell("notepad.exe """ & Nom_Fichier_A_Vierge & """", AppWinStyle.NormalFocus)
    End Sub
 
    '------------------------------------------------------------------------------------------------
    '        ACTIONS BOUTONS
 Private Sub imgQUITTER_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgQuitter.Click
     ' Routed through xcmd so the button and the Escape key share one close path.
     xcmd("QUITTER")
 End Sub
 
    '####################################################################################################
    '#   Evènements tableaux
    '####################################################################################################
 Private Sub lvwcls_ColumnClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles lvwCLS.ColumnClick
     '---- Determine the new sort order.
     If CLS_LastSortColumn = eventArgs.Column Then
         ' Reverse the current sort direction for this column.
         If cls_SortOrder = System.Windows.Forms.SortOrder.Ascending Then
             cls_SortOrder = System.Windows.Forms.SortOrder.Descending
         ElseIf cls_SortOrder = System.Windows.Forms.SortOrder.Descending Then
             cls_SortOrder = System.Windows.Forms.SortOrder.Ascending
         End If
     End If
     ' Clicking a new column keeps the current direction; only a repeated click on the same column
     ' flips it.
     CLS_LastSortColumn = eventArgs.Column
     ' Perform the sort with these new sort options
     lvwCLS.Sorting = cls_SortOrder
     ' A new comparer is built on every click so it compares the clicked column; with the load
     ' handler's start state of Ascending and column 1, a first click on column 1 sorts
     ' descending, while a first click on column 2 stays ascending.
     lvwCLS.ListViewItemSorter = New ListViewItemComparer(eventArgs.Column)
     lvwCLS.Sort()
 End Sub
 
    Private Sub lvwdia_ColumnClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles lvwDIA.ColumnClick
        '---- Determine the new sort order.
        If DIA_LastSortColumn = eventArgs.Column Then
            ' Reverse the current sort direction for this column.
            If DIA_SortOrder = System.Windows.Forms.SortOrder.Ascending Then
                DIA_SortOrder = System.Windows.Forms.SortOrder.Descending
            ElseIf DIA_SortOrder = System.Windows.Forms.SortOrder.Descending Then
                DIA_SortOrder = System.Windows.Forms.SortOrder.Ascending
            End If
        End If
        ' Clicking a new column keeps the current direction; only a repeated click on the same
        ' column flips it.
        DIA_LastSortColumn = eventArgs.Column
        ' Perform the sort with these new sort options
        lvwDIA.Sorting = DIA_SortOrder
        ' Same scheme as the class table, with its own sort state, so sorting one table never
        ' changes the other's direction.
        lvwDIA.ListViewItemSorter = New ListViewItemComparer(eventArgs.Column)
        lvwDIA.Sort()
    End Sub
 
    '####################################################################################################
    '#
    '#           evènement
    '#
    '####################################################################################################
    '########################################################################################################
    '# xcmd : commande à traiter
    '# --------------------------------------------------------------------
    '# cmd : commande à traiter
    '#
    '########################################################################################################
 Private Sub xcmd(ByRef cmd As String)

     ' Commands other than QUITTER fall through with no effect.
     Select Case cmd
         Case "QUITTER"
             ' quitte proprement
             Me.Close()
     End Select
 End Sub
 
 Private Sub Tab_Bou_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            ' Escape arrives as character code 27, the same value as Keys.Escape, so the character
            ' code can be compared with the key enum.
            Case System.Windows.Forms.Keys.Escape
                xcmd("QUITTER")
        End Select
        ' The character is written back unchanged; the key is only marked handled when its code is
        ' 0.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
 
    Private Sub Tab_Bou_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim colHeader As System.Windows.Forms.ColumnHeader
        Dim I As Short
        Dim FicSig As String

        SetupFormRead(Me) 'positionnement fenetre
        '---- charge les boutons de la barre d'outils -------------------------------
        With ICO
            ' barOutilsInit is called for the first toolbar button and barOutilsAjout for the ones
            ' added after it.
            barOutilsInit(ImgQuitter, .ImgQUITTER)
            barOutilsAjout(imgNOTEPAD, .imgNOTEPAD)
            barOutilsAjout(imgAIDE, .imgAIDE)
        End With
 
        ' Dir with a pattern returns the first .BLB name in dprg, and Dir with no argument returns
        ' the next, until an empty string ends the loop; names are stored without the folder,
        ' which is prefixed again wherever a file is opened.
        FicSig = Dir(dprg & "*.BLB")
        Do While FicSig > ""
            cmbListFicBou.Items.Add((FicSig))
            FicSig = Dir()
        Loop
        '--------------------------------------
        'Initialisation lvw classes
        I = 0
        I = I + 1 : CLS_nucol_SIGred = I
        I = I + 1 : CLS_nucol_SIGeb = I
        I = I + 1 : CLS_nucol_FYB = I
        I = I + 1 : CLS_nucol_FUB = I
        I = I + 1 : CLS_nucol_DUCTILITE = I
        For I = 1 To I + 1
            colHeader = lvwCLS.Columns.Add("")
            If I > 1 Then colHeader.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Next I
        With lvwCLS
            .View = System.Windows.Forms.View.Details
            With .Columns
                .Item(0).Text = "Classe"
                .Item(CLS_nucol_SIGred).Text = "SIGred"
                .Item(CLS_nucol_SIGeb).Text = "SIGeb"
                .Item(CLS_nucol_FYB).Text = "fyb"
                .Item(CLS_nucol_FUB).Text = "fub"
                ' The ductility header comes from msgout, like the ductility values written in
                ' Aff_TabBou.
                .Item(CLS_nucol_DUCTILITE).Text = msgout(-887)
            End With
            .Alignment = System.Windows.Forms.ListViewAlignment.Default
        End With

        'Initialisation lvw diamètres
        DIA_SortOrder = System.Windows.Forms.SortOrder.Ascending
        DIA_LastSortColumn = 1
        I = 0
        I = I + 1 : DIA_nucolDiaTrou = I
        I = I + 1 : DIA_nucolsurf = I
        I = I + 1 : DIA_nucolDiaRondelle = I
        I = I + 1 : DIA_nucolEpRondelle = I
        I = I + 1 : DIA_nucolDiaCle = I
        I = I + 1 : DIA_nucolHCle = I
        I = I + 1 : DIA_ListNadm = I
        For I = 1 To I + 1
            colHeader = lvwDIA.Columns.Add("")
            If I > 1 Then colHeader.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Next I
        With lvwDIA
            .View = System.Windows.Forms.View.Details
            With .Columns
                .Item(0).Text = "Diam boulon"
                .Item(DIA_nucolDiaTrou).Text = "Diam trou"
                .Item(DIA_nucolDiaRondelle).Text = "Diam rondelle"
                .Item(DIA_nucolEpRondelle).Text = "Ep rondelle"
                .Item(DIA_nucolDiaCle).Text = "Diam clé"
                .Item(DIA_nucolHCle).Text = "H clé"
                .Item(DIA_nucolsurf).Text = "Section Filetée"
                .Item(DIA_ListNadm).Text = "List Nadm/classes"
            End With
            .Alignment = System.Windows.Forms.ListViewAlignment.Default
        End With
 
        '----------------------------------------------------------------------
        '           INTIALISATION tableaux et lecture derniers choix
        '----------------------------------------------------------------------
        'Init tableau classes
        LoadListView_setup(lvwCLS, "TAB_BOU_CLS")
        'Init tableau diamètres
        LoadListView_setup(lvwDIA, "TAB_BOU_DIA")
        '----------------------------------------------------------------------
 
        cls_SortOrder = System.Windows.Forms.SortOrder.Ascending
        CLS_LastSortColumn = 1
 
        ' Clearing ini forces the next Aff_TabBou call to read the file even if kw already holds
        ' the same path.
        ini = False
        'affichage sans lecture fichier
        If cmbListFicBou.Items.Count > 0 Then cmbListFicBou.SelectedIndex = 0
    End Sub
 
 Private Sub Tab_Bou_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
    End Sub
 
    '########################################################################################################
    '# Aff_TabBou : affichage des boulons
    '########################################################################################################
 Public Sub Aff_TabBou()
     ' kw keeps the full path of the last file displayed, so once ini is True reselecting that
     ' file does not reread it.
     Static kw As String
     Dim I As Short
     Dim Ithc As Short
     Dim SIGthc As Single
     Dim Fic, s As String
     Dim lig As System.Windows.Forms.ListViewItem
     Dim B As Tbou
     '########################################################################################################
     '1)  Affichage classes
     Fic = cmbListFicBou.Text
     If Fic = "" Then Exit Sub
     Fic = dprg & Fic
     If ini = True And Fic = kw Then Exit Sub
     ini = True
     '----------------------------------------------------------------------
     '           LECTURE du fichier de boulons
     '----------------------------------------------------------------------
     LoadFicBou(Fic, coefPVs, lib1, lib2, nb_clas, LstClas, nb_bou, LstBou, coefPVu)
     '----------------------------------------------------------------------
     txtLABEL_ML.Text = lib1
     ' The numeric coefficients are written into the text boxes by implicit conversion, which
     ' Option Strict Off allows.
     txtCOEF_PVs.Text = coefPVs
     txtCOEF_PVu.Text = coefPVu
     kw = Fic
 
     'AFFICHAGE tableau classes
     With lvwCLS
         .Items.Clear()
         For I = 1 To nb_clas
             lig = .Items.Add("")
             lig.Text = frmtBUF(LstClas(I).ClasBou, "##0.0", 5)
             ' The stress is shown multiplied by 1000, as are fyb and fub below.
             s = valPRS(CSng(LstClas(I).sig * 1000))
             ' Only one of SIGeb or SIGred receives the stress for a row, chosen by whether
             ' coefPVs is positive.
             If coefPVs > 0 Then  ' précontrainte : contrainte réduite, en eurocode
                 ListView_AddSubItem(lig, CLS_nucol_SIGeb, s) ' SIGma EB
             Else  ' sigma red
                 ListView_AddSubItem(lig, CLS_nucol_SIGred, s) ' SIGma red
             End If
             ListView_AddSubItem(lig, CLS_nucol_FYB, valPRS(LstClas(I).fyb * 1000)) ' fyb
             ListView_AddSubItem(lig, CLS_nucol_FUB, valPRS(LstClas(I).fub * 1000)) ' fub
             ' Any ductility other than Normal or Faible shows question marks rather than failing.
             Select Case LstClas(I).ductilité
                 Case e_ductilité.Normal
                     s = msgout(-883) ' Ductile
                 Case e_ductilité.Faible
                     s = msgout(-889) ' Limité
                 Case Else
                     s = "??????"
             End Select
             ListView_AddSubItem(lig, CLS_nucol_DUCTILITE, s) ' DUCTILITE
         Next I
     End With
     '########################################################################################################
     '2)  Affichage boulons
     With lvwDIA
         ' The Nadm header lists the class names in the same order as the capacities built for
         ' each row below, so values line up with the names.
         s = "Nadm pour "
         For I = 1 To nb_clas
             s = s & LstClas(I).ClasBou & " "
         Next
         .Columns(DIA_ListNadm).Text = s
         .Items.Clear()
         For Ithc = 1 To nb_bou
             B = LstBou(Ithc)
             lig = .Items.Add("")
             lig.Text = frmtBUF(B.diabou, "##0", 3)
             ListView_AddSubItem(lig, DIA_nucolDiaTrou, frmtBUF(B.DiaTrou, "##0", 3))
             ListView_AddSubItem(lig, DIA_nucolDiaRondelle, frmtBUF(B.DiaRond, "##0", 3))
             ' A negative washer thickness, like a negative key height below, is shown as its raw
             ' number instead of through the three-digit format.
             If B.EpRond < 0 Then
                 s = B.EpRond
             Else
                 s = frmtBUF(B.EpRond, "##0", 3)
             End If
             ListView_AddSubItem(lig, DIA_nucolEpRondelle, s)
             ListView_AddSubItem(lig, DIA_nucolDiaCle, frmtBUF(B.DiaCle, "##0", 3))
             If B.Hcle < 0 Then
                 s = B.Hcle
             Else
                 s = frmtBUF(B.Hcle, "##0", 3)
             End If
             ListView_AddSubItem(lig, DIA_nucolHCle, s)
             ListView_AddSubItem(lig, DIA_nucolsurf, frmtBUF(B.surf, "####0.00", 9))
             '---- capacités des boulons
 
             s = ""
             For I = 1 To nb_clas
                 SIGthc = LstClas(I).sig * B.surf
                 If coefPVs > 0 Then
                     SIGthc = coefPVs * SIGthc
                 End If
                 ' Values are joined with a trailing space in class order, matching the header
                 ' built above.
                 s = s & frmtBUF(SIGthc, "0", 5) & " "
             Next I
             ListView_AddSubItem(lig, DIA_ListNadm, s)
         Next Ithc
     End With
 End Sub

End Class
