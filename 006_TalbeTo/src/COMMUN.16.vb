' Shared helpers for the program's forms: opening web pages through a configured browser
' executable, showing print and file dialogs, filling and reading three-state combo boxes where
' index 0 means "unchanged", and reading or writing space-separated configuration entries through
' DecompCfgStr, xai, xac and WCfgStr. Several routines work in pairs. Cv_FileName_NoBlanc swaps
' the spaces in a path for a substitution character so the path survives space-split storage, and
' GCfgTab or lire_str_blanc put the spaces back after DecompCfgStr has filled xac. The module
' reads and writes state shared with the rest of the program, such as FullPathNavigator, RepPage
' and the TableOption flags, so initCMN_Tables must run before Tab_Ini_Opt reads those options.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility.VB6.Support
Imports System.Drawing.Color
Imports System.Management
Imports System.IO
Imports System.ComponentModel
'---------------------------------------------------------------------------------------
' Module : COMMUN
' Date   : 31/10/2005
' Purpose: Ensemble des fonctions/Sub "COMMUN" pour tous programmes + Déclaration de variables
'---------------------------------------------------------------------------------------
'
Partial Module COMMUN

#Region "Déclaration de variables"

    ''' <summary>
    ''' Main_ShowOpen sets this after it first assigns the open dialog's initial directory. While it
    ''' is True, the dialog keeps its last folder unless the caller passes ReInitdir.
    ''' </summary>
    Dim disc_Ini_ok As Boolean

#End Region
    '---------------------------------------------------------------------------------------
    ' Procedure : Ouvrir_Site_Avantages
    ' Date      : 22/11/2005
    ' Purpose   : Ouverture du site Web
    '---------------------------------------------------------------------------------------
    '
    Public Sub Ouvrir_Site_Avantages()
        Dim NomSite As String = "http://www.editeur.example/avantages/faq.asp?nomprogramme=Melody"
        Ouvrir_Site_Web(NomSite)
    End Sub
    '
    '---------------------------------------------------------------------------------------
    ' Procedure : Ouvrir_Site_Web_ZonageSismiqueFrance
    ' Date      : 22/11/2005
    ' Purpose   : Ouverture du site Web
    '---------------------------------------------------------------------------------------
    '
    Public Sub Ouvrir_Site_Web_ZonageSismiqueFrance(ByVal code As e_SeismCode)
        ' Any code other than the three listed opens nothing. PS92_2011 and EC share the same
        ' page.
        Select Case code
            Case e_SeismCode.PS92
                Const NSITE = "http://www.prim.net/citoyen/definition_risque_majeur/zonage_sismique_france/home.htm"
                Ouvrir_Site_Web(NSITE)
            Case e_SeismCode.PS92_2011, e_SeismCode.EC
                Const NSITE = "http://www.risquesmajeurs.fr/construction-parasismique-la-france-se-dote-dune-nouvelle-carte-dal%C3%A9-sismique"
                Ouvrir_Site_Web(NSITE)
        End Select
    End Sub
    '
    '---------------------------------------------------------------------------------------
    ' Procedure : Ouvrir_Site_Web
    ' Date      : 22/11/2005
    ' Purpose   : Ouverture du site Web
    '---------------------------------------------------------------------------------------
    '
    Public Sub Ouvrir_Site_Web(Optional ByRef NomSite As String = "http://www.editeur.example")
        ' When the browser path is empty or the file no longer exists, Cfg_PathNavigator gets one
        ' chance to set it. The second test then leaves silently if the path is still unusable, so
        ' no page opens and no message is shown.
        If FullPathNavigator = "" _
        Or My.Computer.FileSystem.FileExists(FullPathNavigator) = False Then Cfg_PathNavigator()
        If FullPathNavigator = "" _
        Or My.Computer.FileSystem.FileExists(FullPathNavigator) = False Then Exit Sub
        ' Both the executable path and the target are wrapped in double quotes (Chr(34)), so a
        ' path or address containing spaces reaches the browser as one argument.
        Shell(Chr(34) & FullPathNavigator & Chr(34) & " " & Chr(34) & NomSite & Chr(34), AppWinStyle.MaximizedFocus)
    End Sub

    '---------------------------------------------------------------------------------------
    ' Procedure : cfg_impr
    ' Date      : 06/07/2005
    ' Purpose   : Edition PrintSetupDlg
    '---------------------------------------------------------------------------------------
    '
    Public Sub cfg_impr()
        ' Any error raised while showing the print dialog is swallowed. The handler resumes at fin
        ' and returns with no message.
        On Error GoTo erreur
        MainForm.diaHELPPrint.ShowDialog()
fin:
        On Error GoTo 0
        Exit Sub
erreur:
        Resume fin
    End Sub
    '
    '---------------------------------------------------------------------------------------
    ' Procedure : RemplaceComma
    ' Date      : 18/07/2005
    ' Purpose   : CHANGE '.' par ',' dans les chaines (LANGAGE)
    '---------------------------------------------------------------------------------------
    '
    Public Sub RemplaceComma(ByRef l As String)
        ' l is passed by reference, so the caller's string is changed directly. Every comma
        ' becomes a period, with the same search-then-replacement argument order that
        ' Cv_FileName_NoBlanc uses with remplace.
        Call remplace(l, ",", ".", -1)
    End Sub
    '
    '---------------------------------------------------------------------------------------
    ' Procedure : ChgComma
    ' Date      : 18/07/2005
    ' Purpose   : Chaine construite puis CHANGE le '.' par ',' (LANGAGE)
    '---------------------------------------------------------------------------------------
    '
    Public Function ChgComma(ByVal l As String, _
                             Optional ByVal L2 As String = "", _
                             Optional ByVal L3 As String = "", _
                             Optional ByVal l4 As String = "", _
                             Optional ByVal l5 As String = "", _
                             Optional ByVal l6 As String = "", _
                             Optional ByVal l7 As String = "") As String
        ' Up to seven parts are joined with single spaces. Trim removes the spaces left by empty
        ' trailing parts, but an empty middle part still leaves a double space: ("a", "", "b")
        ' gives "a  b". Commas are then turned into periods, so "1,5 m" becomes "1.5 m".
        ChgComma = Trim(l & " " & L2 & " " & L3 & " " & l4 & " " & l5 & " " & l6 & " " & l7)
        RemplaceComma(ChgComma)
    End Function

    ''' <summary>
    ''' Applies the shared table display flags loaded by initCMN_Tables to a ListView, so calling it
    ''' before those flags are read uses their default values.
    ''' </summary>
    Sub Tab_Ini_Opt(ByRef lvw As Windows.Forms.ListView)
        With lvw
            .GridLines = TableOption_GridLines
            .HotTracking = TableOption_HotTracking
            .HoverSelection = TableOption_HoverSelection
        End With
    End Sub
    '
    '---------------------------------------------------------------------------------------
    ' Procedure : cmb_NULNONOUI_ini, _get, _val
    ' Date      : 09/02/2014
    ' Purpose   : Initialisation d'une ComboBox NonOui + Nul en premier
    '---------------------------------------------------------------------------------------
    '
    Sub cmb_NULNONOUI_ini(ByRef cmb As Windows.Forms.ComboBox)
        ' Index 0 is the blank "unchanged" entry, 1 is "Non" and 2 is "Oui". cmb_NULNONOUI_val and
        ' cmb_NULNONOUI_get rely on exactly this order.
        With cmb.Items
            .Clear()
            .Add("")
            .Add("Non")
            .Add("Oui")
        End With
    End Sub
    '
    '---------------------------------------------------------------------------------------
    ' Procedure : cmb_NulLstInt_val
    ' Date      : 09/02/2014
    ' Purpose   : Sélection d'une valeur dans une ComboBox liste + Nul en premier
    '---------------------------------------------------------------------------------------
    '
    Sub cmb_NulLstInt_val(ByRef cmb As Windows.Forms.ComboBox, _
                          ByRef v As Short)
        Dim i As Short
        With cmb
            ' Value v sits at index v + 1 because index 0 is the blank entry. The first call, with
            ' nothing selected, selects v. Later calls keep the selection only if it agrees;
            ' otherwise they drop to blank index 0, so the box shows a value only when every
            ' merged item shares it. Example: v=2 selects index 3, then v=3 finds 3 <> 4 and
            ' selects 0. Once at 0 it stays there, because the ElseIf needs an index above 0.
            i = 1 + v
            If .SelectedIndex = -1 Then
                .SelectedIndex = i
            ElseIf .SelectedIndex > 0 Then
                If .SelectedIndex <> i Then .SelectedIndex = 0
            End If
        End With
    End Sub
    '
    '---------------------------------------------------------------------------------------
    ' Procedure : cmb_NULNONOUI_ini, _get, _val
    ' Date      : 09/02/2014
    ' Purpose   : Sélection d'une valeur dans une ComboBox NonOui + Nul en premier
    '---------------------------------------------------------------------------------------
    '
    Sub cmb_NULNONOUI_val(ByRef cmb As Windows.Forms.ComboBox, _
                          ByRef v As Boolean)
        Dim i As Short
        With cmb
            ' CInt(True) is -1 and CInt(False) is 0, so Abs gives 1 or 0 and i is 2 for Oui or 1
            ' for Non. This matches the item order of cmb_NULNONOUI_ini, and the merging works as
            ' in cmb_NulLstInt_val.
            i = 1 + Math.Abs(CInt(v))
            If .SelectedIndex = -1 Then
                .SelectedIndex = i
            ElseIf .SelectedIndex > 0 Then
                If .SelectedIndex <> i Then .SelectedIndex = 0
            End If
        End With
    End Sub
    '
    '---------------------------------------------------------------------------------------
    ' Procedure : cmb_NulLstInt_get
    ' Date      : 08/04/2014
    ' Purpose   : Lecture d'une ComboBox liste + Nul en premier
    '---------------------------------------------------------------------------------------
    '
    Sub cmb_NulLstInt_get(ByRef cmb As Windows.Forms.ComboBox, _
                     ByRef chg As Boolean, _
                     ByRef Ed As Short)
        Dim i As Short
        ' Reverses cmb_NulLstInt_val. Index -1 or 0 sets chg to False and leaves Ed as the caller
        ' passed it. Any other index sets chg and returns index minus 1, so index 3 gives Ed = 2.
        i = cmb.SelectedIndex
        Select Case i
            Case -1, 0
                chg = False
            Case Else
                chg = True
                Ed = i - 1
        End Select
    End Sub
    '
    '---------------------------------------------------------------------------------------
    ' Procedure : cmb_NULNONOUI_ini, _get, _val
    ' Date      : 09/02/2014
    ' Purpose   : Lecture d'une ComboBox NonOui + Nul en premier
    '---------------------------------------------------------------------------------------
    '
    Sub cmb_NULNONOUI_get(ByRef cmb As Windows.Forms.ComboBox, _
                     ByRef chg As Boolean, _
                     ByRef Ed As Boolean)
        ' Index 1 means Non and index 2 means Oui. An index above 2 matches no case, so chg and Ed
        ' keep their incoming values.
        Select Case cmb.SelectedIndex
            Case -1, 0
                chg = False
            Case 1
                chg = True
                Ed = False
            Case 2
                chg = True
                Ed = True
        End Select
    End Sub


    Sub cmb_ini_NONOUI(ByRef cmb As Windows.Forms.ComboBox, _
                       Optional ByVal valeur As Short = -999)
        ' Items are appended without clearing the list first, unlike cmb_NULNONOUI_ini, and there
        ' is no blank entry: index 0 is Non and index 1 is Oui.
        With cmb
            With .Items
                .Add(Cmb_Item_SubItem("Non", "N", False))
                .Add(Cmb_Item_SubItem("Oui", "O", False))
            End With
            ' Item data 0 and 1 are tied to Non and Oui by position, so they depend on the two Add
            ' calls above running first.
            SetItemData(cmb, 0, 0)
            SetItemData(cmb, 1, 1)
            ' -999 means "leave the selection alone". Zero selects Non, and any other value
            ' selects Oui: valeur=5 gives (5 <> 0) = True, CInt gives -1, Abs gives 1.
            If valeur <> -999 Then .SelectedIndex = Math.Abs(CInt(valeur <> 0))
        End With
    End Sub


    '
    '---------------------------------------------------------------------------------------
    ' Procedure : Dim_x_Dim
    ' Date      : 01/10/2015
    ' Purpose   : 
    '---------------------------------------------------------------------------------------
    '
    Public Function Dim_x_Dim(ByVal dim_ini As Single, ByVal b As Single, _
                              Optional ByVal dim_defaut As Single = 0) As Single
        Dim res As Single
        ' A positive dim_ini is used as is. A negative one is a multiple of b, and zero falls back
        ' to dim_defaut. Example: dim_ini=-0.5 and b=2.4 give 1.2. The result is always rounded to
        ' three decimals.
        Select Case dim_ini
            Case Is > 0
                res = dim_ini
            Case Is < 0
                res = -dim_ini * b
            Case 0
                res = dim_defaut
        End Select
        Dim_x_Dim = Math.Round(res, 3)
    End Function
    '
    '---------------------------------------------------------------------------------------
    ' Procedure : MsgFileNoExist
    ' Date      : 18/07/2005
    ' Purpose   : Message fichier non trouvé
    '---------------------------------------------------------------------------------------
    '
    Public Sub MsgFileNoExist(ByRef f As String, _
                              Optional ByVal titre As String = "")
        ' Passes the file name to affmsg with a fixed message code, and an optional window title.
        Call affmsg(-19, f, "", "", titre)
    End Sub
    '
    '---------------------------------------------------------------------------------------
    ' Procedure : MsgFileExist
    ' Date      : 18/07/2005
    ' Purpose   : Message fichier déjà existant
    '---------------------------------------------------------------------------------------
    '
    Public Sub MsgFileExist(ByRef f As String)
        Call affmsg(-15, f, "", "", "")
    End Sub
    '
    '---------------------------------------------------------------------------------------
    ' Procedure : WcfgMnuDerTab
    ' Date      : 05/10/2005
    ' Purpose   : 
    '---------------------------------------------------------------------------------------
    '
    Public Sub WcfgMnuDerTab()
        ' Stores the four menu flags as one space-separated entry. CShort turns True into -1, so
        ' the entry looks like "-1 0 0 -1". initCMN_Tables reads it back by position in the same
        ' order, so the two lists must stay aligned.
        Call WCfgStr(Prog, "OPT.ENV_MNU.DER.TAB", _
                        CShort(MnuDer_FicTab) & " " & _
                        CShort(MnuDer_FicDoc) & " " & _
                        CShort(MnuDer_FicFtr) & " " & _
                        CShort(MnuDer_FicAFF), False)
    End Sub
    '
    '---------------------------------------------------------------------------------------
    ' Procedure : initCMN_Tables
    ' Date      : 29/03/2006
    ' Purpose   : Initialisation des variables partagées
    '---------------------------------------------------------------------------------------
    '
    Public Sub initCMN_Tables()
        ' DecompCfgStr splits the TAB_ICO entry into xai, which is read here by position from 1.
        ' The second argument gives the same layout filled with -1, which is True once stored in a
        ' Boolean flag.
        Call DecompCfgStr("TAB_ICO", "-1 -1 -1 -1 -1 -1 -1 -1 -1 -1 -1 -1 -1 -1 -1 -1 -1 -1", False, "")
        TAB_icoMODIFIER = xai(1)
        TAB_icoSUPPRIMER = xai(2)
        TAB_icoMINI = xai(3)
        TAB_icoMAXI = xai(4)
        TAB_icoINVERSER = xai(5)
        TAB_icoMODIF_TABLE = xai(6)
        TAB_icoEDIT = xai(7)
        TAB_icoNOTE_AJ = xai(8)
        TAB_icoIMPR = xai(9)
        TAB_icoEXCEL = xai(10)
        TAB_icoFTR_MODIF = xai(11)
        TAB_icoFTR_ACTIF = xai(12)


        ' These positions must match the layout used wherever OPT_TAB_AFF is written. Position 7
        ' is narrowed with CByte, so it must hold a value from 0 to 255.
        Call DecompCfgStr("OPT_TAB_AFF", "-1 0 0  0 0 0 0 0", False, "")
        TableOption_GridLines = xai(1)
        TableOption_HotTracking = xai(2)
        DocOption_GridLines = xai(3)
        Ftr_GridLines = xai(4)
        Ftr_OnMnuOpen_Edit = xai(5)
        GDoc_DetailFiltre = xai(6)
        TableOption_AffUnités = CByte(xai(7))
        TableOption_HoverSelection = xai(8)

        ' Same four-field layout that WcfgMnuDerTab writes.
        Call DecompCfgStr("OPT.ENV_MNU.DER.TAB", "0 0 0 0", False, "")
        MnuDer_FicTab = xai(1)
        MnuDer_FicDoc = xai(2)
        MnuDer_FicFtr = xai(3)
        MnuDer_FicAFF = xai(4)

        Call DecompCfgStr("TAB_AFFVAL_GRAPH", "0 0", False, "")
        Graph_AffValTab_Nom = xai(1)
        Graph_AffValTab_unit = xai(2)

    End Sub

    '
    '---------------------------------------------------------------------------------------
    ' Procedure : ExportGrille_xst
    ' Date      : 25/02/2004
    ' Purpose   : Exporte le fichier GRD.XST avec les fichiers de coordonnées et de textes
    '---------------------------------------------------------------------------------------
    '
    Public Sub ExportGrille_xst(ByRef NomFicOutput As String, _
                                ByRef FilesX As String, ByRef RepFilesX As String, _
                                ByRef FilesY As String, ByRef RepFilesY As String, _
                                ByRef FilesZ As String, ByRef RepFilesZ As String)
        Dim fx_InpGrd_xst As Short
        Dim fx_OutGrd_xst As Short
        Dim l As String
        Dim lx As String
        Dim i As Short
        Dim IntroDeb As String
        Dim GRD_INPUTS As String
        Dim guillemets As String
        l = ""
        Try
        fx_InpGrd_xst = FreeFile()
        ' The template GRD.XST in the program folder dprg is copied line by line to NomFicOutput,
        ' and only the values of known keys are replaced.
        FileOpen(fx_InpGrd_xst, dprg & "GRD.XST", OpenMode.Input)
        fx_OutGrd_xst = FreeFile()
        FileOpen(fx_OutGrd_xst, NomFicOutput, OpenMode.Output)

        GRD_INPUTS = CStr(-2147484)
        guillemets = Chr(34)
        While Not EOF(fx_InpGrd_xst)
            ' Each line is split at its first space: l keeps the key and lx keeps the rest of the
            ' line.
            Input(fx_InpGrd_xst, l) : l = Trim(l)
            i = InStr(l, " ")
            ' A line with no space is all key, so lx becomes empty.
            If i = 0 Then i = Len(l) + 1
            lx = Trim(Mid(l, i))
            l = Trim(Left(l, i))
            ' The text after the first period of the key picks the replacement. With no period, i
            ' is 0 and Mid(l, 1) compares the whole key. Example: "GRD.XCOORD 1 2" gives the
            ' suffix XCOORD, and lx becomes the quoted FilesX when FilesX is not empty.
            i = InStr(l, ".")
            Select Case UCase(Mid(l, i + 1))
                ' An empty suffix, OUT_FILE and IN_FILE keep their template value. Any unknown
                ' suffix also keeps it.
                Case ""
                Case "XCOORD"
                    If FilesX > "" Then lx = guillemets & FilesX & guillemets
                Case "YCOORD"
                    If FilesY > "" Then lx = guillemets & FilesY & guillemets
                Case "ZCOORD"
                    If FilesZ > "" Then lx = guillemets & FilesZ & guillemets
                Case "XTEXT"
                    If RepFilesX > "" Then lx = guillemets & RepFilesX & guillemets
                Case "YTEXT"
                    If RepFilesY > "" Then lx = guillemets & RepFilesY & guillemets
                Case "ZTEXT"
                    If RepFilesZ > "" Then lx = guillemets & RepFilesZ & guillemets
                Case "OUT_FILE"
                Case "IN_FILE"
            End Select
            ' Commas become periods in every value, inserted file paths included, before the line
            ' is written back as key, space, value.
            RemplaceComma(lx)
            PrintLine(fx_OutGrd_xst, l & " " & lx)
        End While
        Finally
            ' A handle still at 0 was never obtained and is skipped. Files are closed on both the
            ' normal and the exception path, and exceptions still reach the caller.
            If fx_OutGrd_xst <> 0 Then FileClose(fx_OutGrd_xst)
            If fx_InpGrd_xst <> 0 Then FileClose(fx_InpGrd_xst)
        End Try
    End Sub

    '
    '---------------------------------------------------------------------------------------
    ' Procedure : Cv_FileName_NoBlanc
    ' Date      : 06/02/2009
    ' Purpose   : Renvoie la chaine de caractère sans blancs!
    '   C:\Mes Documents\Mon Fichier.mdb => C:\Mes_Documents\Mon_Fichier.mdb
    '---------------------------------------------------------------------------------------
    '
    Public Sub Cv_FileName_NoBlanc(ByVal FicNom As String, ByRef FicNom_NoBlanc As String, ByRef CaracSubstitution As String)
        Dim i As Short
        FicNom_NoBlanc = FicNom
        ' With no space in the name, the name is returned unchanged along with "*".
        CaracSubstitution = "*"
        If InStr(FicNom_NoBlanc, " ") = 0 Then Exit Sub
        ' Candidates are tried in order, and the first character absent from the name is chosen,
        ' so changing it back to spaces cannot touch real characters. "C:\Mes Documents\a.mdb" has
        ' no '_' and becomes "C:\Mes_Documents\a.mdb". A name already containing '_' gets '-'
        ' instead. If every candidate occurs, the spaces stay and CaracSubstitution ends as the
        ' last candidate.
        For i = 1 To Len("_-^*!""&~#'{([\|@)]°+=}$¤£")
            CaracSubstitution = Mid("_-^*!""&~#'{([\|@)]°+=}$¤£", i, 1)
            If InStr(FicNom, CaracSubstitution) = 0 Then
                Call remplace(FicNom_NoBlanc, " ", CaracSubstitution, -1)
                Exit Sub
            End If
        Next
    End Sub


    '---------------------------------------------------------------------------------------
    ' Procedure : AffCmdNomFic
    ' Description   : Routine permettant d'afficher un nom affiché dans un commande bouton
    ' Date      : 12/02/2009
    '---------------------------------------------------------------------------------------
    Public Sub AffCmdNomFic(ByRef cmd As Windows.Forms.Button, ByRef nomfic As String)
        With cmd
            ' Shows only the file name on the button, with the full path as its tooltip. A missing
            ' file clears both.
            If My.Computer.FileSystem.FileExists(nomfic) = True Then
                .Text = ExtractNameFile(nomfic)
                addTooltipToControl(cmd, nomfic)
            Else
                .Text = ""
                addTooltipToControl(cmd, "")
            End If
        End With
    End Sub
    '
    '---------------------------------------------------------------------------------------
    ' Procedure : GCfgTab
    ' Date      : 21/02/2009
    ' Purpose   : 
    '---------------------------------------------------------------------------------------
    '
    Public Sub GCfgTab(ByRef prg As String, ByRef table_key As String, ByRef aff As Boolean, ByRef TableNom As String)
        ' Expects the layout written by WCfgTab: a display flag, then the substitution character,
        ' then the path. Every occurrence of that character in the path is turned back into a
        ' space.
        Call DecompCfgStr(table_key, "", False, "")
        aff = xai(1)
        Dim _SepNomFic As String = xac(2)
        TableNom = xac(3)
        If 0 < InStr(TableNom, _SepNomFic) Then Call remplace(TableNom, _SepNomFic, " ", -1)
    End Sub


    '
    '---------------------------------------------------------------------------------------
    ' Procedure : WCfgTab
    ' Date      : 21/02/2009
    ' Purpose   : [GENERAL] TABLES_OUVERTES=-1 *C:\Donnees\table1.dd
    '---------------------------------------------------------------------------------------
    '
    Public Sub WCfgTab(ByRef prg As String, ByRef table_key As String, ByVal aff As Boolean, ByRef TableNom As String)
        Dim key_NameFic_ss_blanc As String = ""
        Dim SeanBlanc As String = ""
        ' Example: aff True with "C:\My Data\t.dd" is stored as "-1 _ C:\My_Data\t.dd", which
        ' GCfgTab restores.
        Cv_FileName_NoBlanc(TableNom, key_NameFic_ss_blanc, SeanBlanc)
        Call WCfgStr(Prog, table_key, CShort(aff) & " " & SeanBlanc & " " & key_NameFic_ss_blanc, False)
    End Sub


    '
    '---------------------------------------------------------------------------------------
    ' Procedure : FormeCmdIs
    ' Date      : 13/02/2009
    ' Purpose   : 
    '---------------------------------------------------------------------------------------
    '
    Public Function FormeCmdIs(ByVal cmd As String, _
                               Optional ByVal clé1 As String = "", _
                               Optional ByVal clé2 As String = "", _
                               Optional ByVal clé3 As String = "", _
                               Optional ByVal clé4 As String = "", _
                               Optional ByVal clé5 As String = "") As Boolean
        Dim j As Short
        Dim p As Short
        Dim nusep As Short
        Dim l As String
        Dim l_clé As String
        Dim l_key() As String
        Dim tb(5) As String
        ReDim l_key(5)
        ' cmd is split on "_" into tb(1..nusep), up to five parts.
        Call DecompString(cmd, "_", 5, tb, nusep, False)
        ' Each key is wrapped in pipes so it can list alternatives such as "OUV|FERM", each
        ' matched whole against a token.
        If clé1 > "" Then l_key(1) = "|" & clé1 & "|"
        If clé2 > "" Then l_key(2) = "|" & clé2 & "|"
        If clé3 > "" Then l_key(3) = "|" & clé3 & "|"
        If clé4 > "" Then l_key(4) = "|" & clé4 & "|"
        If clé5 > "" Then l_key(5) = "|" & clé5 & "|"

        FormeCmdIs = True
recup_sep_num_:
        For j = 1 To nusep
            l = tb(j)
            p = InStr(l, "=")
            ' A token containing "=" is cut after the "=", so the key must include it: key "W="
            ' matches token "W=12".
            If p Then l = Left(l, p)
            ' An empty key accepts any token in that position.
            If l_key(j) > "" Then
                If InStr(l_key(j), "|" & l & "|") = 0 Then
                    FormeCmdIs = False
                    Exit For
                End If
            End If
        Next
        ' A key given for a position beyond the last token makes the result False. Example: cmd
        ' "TAB_OUV" with keys "TAB" and "OUV|FERM" gives True, and adding a third key "X" gives
        ' False.
        For j = nusep + 1 To 5
            If l_key(j) > "" Then
                FormeCmdIs = False
                Exit For
            End If
        Next
    End Function

    '
    '---------------------------------------------------------------------------------------
    ' Procedure : ExtracSousClé
    ' Date      : 04/03/2009
    ' Purpose   : 
    '---------------------------------------------------------------------------------------
    '
    Public Function ExtracSousClé(ByRef cmd As String, ByRef nuclé As Short) As String
        Dim nusep As Short
        Dim tb(10) As String
        ' Returns the part at position nuclé (counting from 1) of the "_"-separated command, or ""
        ' when out of range: "A_B_C" with 2 gives "B".
        Call DecompString(cmd, "_", 10, tb, nusep, False)
        If 0 < nuclé And nuclé <= nusep Then
            ExtracSousClé = tb(nuclé)
        Else
            ExtracSousClé = ""
        End If
    End Function

    '
    '---------------------------------------------------------------------------------------
    ' Procedure : Recup_RepPage
    ' Date      : 06/07/2005
    ' Purpose   : Recup Répertoires page
    '---------------------------------------------------------------------------------------
    '
    Public Sub Recup_RepPage(ByRef f As Object)
        Dim Modif As Short

        Dim _RepPage As String
        With f
            ' f is late-bound under Option Strict Off and must expose txtRepChapitre and
            ' txtRepChapitr2. A missing member throws, since this routine has no error handler.
            _RepPage = .txtRepChapitre.Text
        End With
        ' Only a change calls DonModif with -1. The value is written to the EDITION settings
        ' either way.
        If RepPage <> _RepPage Then
            Modif = -1
            Call DonModif(Modif)
        End If
        RepPage = _RepPage
        Call WCfgStr("EDITION", "REP_CHAPITRE", RepPage, False)

        With f
            _RepPage = .txtRepChapitr2.Text
        End With
        If RepPag2 <> _RepPage Then
            Modif = -1
            Call DonModif(Modif)
        End If
        RepPag2 = _RepPage
        Call WCfgStr("EDITION", "REP_CHAPITR2", RepPag2, False)

    End Sub
    '
    '---------------------------------------------------------------------------------------
    ' Procedure : Ini_lblOptEd
    ' Date      : 06/07/2005
    ' Purpose   : Initialisation du libellé de pagination
    '---------------------------------------------------------------------------------------
    '
    Public Sub Ini_lblOptEd(ByRef f As Object, _
                            Optional ByRef txtREP As Boolean = False)
        Dim P As Short
        Dim ps As String
        Dim prefix As String
        Dim r As Object
        ' Any error, for example f lacking lblOptEd, ends the routine silently and leaves the
        ' label as it was.
        On Error GoTo erreur
        ' The page number is the current printer page plus NbPagImp minus 1. Only exactly 0 is
        ' forced to 1.
        P = Printer.Page + NbPagImp - 1
        If P = 0 Then P = 1
        ' With a RepPage prefix, RepPage "A-", P=4 and RepPag2 ".1" give "Page A-4.1". Without
        ' one, P is formatted by frmtBUF with "###" and width 3.
        If RepPage > "" Then
            prefix = RepPage & P
        Else : prefix = frmtBUF(P, "###", 3)
        End If
        ps = prefix & RepPag2
        If txtREP Then
            With f
                .txtRepChapitre.Text = RepPage
                .txtRepChapitr2.Text = RepPag2
            End With
        End If
        With f.lblOptEd
            .Text = "Page " & ps
            .AutoSize = True
            .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Call addTooltipToControl(f.lblOptEd, "Clic=Modifier pagination")
        End With
fin:
        On Error GoTo 0
        Exit Sub
erreur:
        Resume fin
    End Sub
    '
    '---------------------------------------------------------------------------------------
    ' Procedure : sauv_str_blanc
    ' Date      : 06/02/2009
    ' Purpose   : C:\Mon Dossier\toto.doc => *C:\Mon_Dossier\toto.doc , lecture dans LIRE($)
    '---------------------------------------------------------------------------------------
    '
    Public Sub sauv_str_blanc(ByVal nusav As Short, ByVal key As String, _
                              ByVal word As String)
        Dim key_NameFic_ss_blanc As String = ""
        Dim SeanBlanc As String = ""
        ' Values containing spaces are saved under the key with "_*" added, then the substitution
        ' character, then the converted path. Key FIC with "C:\My Dir\a.doc" gives "  FIC_* _
        ' C:\My_Dir\a.doc". lire_str_blanc reverses this.
        If InStr(word, " ") Then
            Cv_FileName_NoBlanc(word, key_NameFic_ss_blanc, SeanBlanc)
            PrintLine(nusav, "  " & key & "_* " & SeanBlanc & " " & key_NameFic_ss_blanc)
        Else
            PrintLine(nusav, "  " & key & " " & word)
        End If
    End Sub
    '
    '---------------------------------------------------------------------------------------
    ' Procedure : lire_str_blanc
    ' Date      : 06/02/2009
    ' Purpose   : Lecture du fichier *C:\Mon_Dossier\toto.doc => C:\Mon Dossier\toto.doc
    '---------------------------------------------------------------------------------------
    '
    Public Sub lire_str_blanc(ByRef word As String)
        Dim SeanBlanc As String
        ' Relies on DecompCfgStr or a similar split having already filled xac from the line. A key
        ' token carrying the "*" marker means three fields, and a plain key means the value is
        ' xac(2).
        If StrRight(xac(1), "*", False) Then
            SeanBlanc = xac(2)
            word = xac(3)
            If InStr(word, SeanBlanc) Then Call remplace(word, SeanBlanc, " ", -1)
        Else
            word = xac(2)
        End If
    End Sub
    '
    '---------------------------------------------------------------------------------------
    ' Procedure : Main_ShowOpen
    ' Date      : 13/07/2005
    ' Purpose   : Fenêtre ouverture de fichier
    '              Renvoie le nom complet du fichier choisi
    '---------------------------------------------------------------------------------------
    '
    Public Function Main_ShowOpen(ByRef Filter_Renamed As String, ByRef defaultext As String, _
                                  Optional ByVal DialogTitle As String = "", _
                                  Optional ByRef HelpKey As String = "", _
                                  Optional ByRef InitDir As String = "", _
                                  Optional ByRef DefaultFileName As String = "", _
                                  Optional ByRef NewFile As Boolean = False, _
                                  Optional ByRef ReInitdir As Boolean = False) As String

        Dim result As System.Windows.Forms.DialogResult
        Dim l As String
        Dim ext As String = ""
        Const UNFIC = " *."
        Const UNAUTREFIC = "|*."
        Dim i As Short

        With MainForm.dia1Open
            .FileName = DefaultFileName
            ' The default file name is dropped when its extension differs from defaultext,
            ' compared without regard to case.
            Call DecompNomFic(.FileName, "", "", "", ext)
            If UCase(ext) <> UCase(defaultext) Then .FileName = ""

            If DialogTitle = "" Then
                ' With no title given, the text before the first "|" of the filter goes through
                ' MsgNum and becomes "Ouvrir ...". A filter with no "|" leaves the previous title
                ' in place.
                i = InStr(Filter_Renamed, "|")
                If i Then
                    l = Left(Filter_Renamed, i - 1)
                    l = MsgNum(l, False)
                    .Title = "Ouvrir " & l
                Else
                    'ok, erreur sur le nom du filtre !
                End If
            Else
                DialogTitle = MsgNum(DialogTitle, False)
                .Title = DialogTitle
            End If
            .DefaultExt = defaultext
            .Filter = MsgNum(Filter_Renamed, False)
            '
            If NewFile Then
                .CheckPathExists = True
                .CheckFileExists = False
            Else
                .CheckFileExists = True
                .ShowHelp = True
            End If
            '
            If Not disc_Ini_ok Or ReInitdir Then
                .InitialDirectory = IIf(InitDir = "", disc, InitDir)
                disc_Ini_ok = True
            End If
            '
            result = .ShowDialog()
            ' Cancel returns "". Any other result returns the chosen full path.
            If System.Windows.Forms.DialogResult.Cancel = result Then
                Main_ShowOpen = ""
            Else
                Main_ShowOpen = .FileName
            End If
        End With
    End Function

    ''' <summary>
    ''' Handler taking CancelEventArgs. sender is read late-bound for its FileName, DefaultExt and
    ''' Title, so it must be a file dialog.
    ''' </summary>
    Sub HandleSaveDialogSaveClicked(ByVal sender As Object, ByVal e As CancelEventArgs)
        Dim NewFileName As String = sender.FileName
        Dim DefaultExtension As String = sender.DefaultExt
        Dim m As MsgBoxResult

        'Check if the user mistakenly typed an invalid extension and correct it
        If DefaultExtension.Trim <> "" AndAlso Not NewFileName.ToUpper.EndsWith("." & DefaultExtension.ToUpper) Then
            NewFileName = NewFileName & "." & DefaultExtension.ToUpper
            sender.FileName = NewFileName
        End If

        'Check if we have an existing file
        If My.Computer.FileSystem.FileExists(NewFileName) Then
            m = MsgBoxResult.No
            Dim S As String = msgout(-15, NewFileName, "", "") & vbCrLf & msgout(-1016, "", "", "")
            m = MsgBox(S, MsgBoxStyle.YesNo, sender.Title)
            If MsgBoxResult.No = m Then
                e.Cancel = True
            End If
        End If
    End Sub

End Module
'
