' Sets up a table-editing form before it is shown, in one pass. It resets the title, filter and
' sort state, and builds the menus and a toolbar whose icons depend on the TAB_ico flags. It
' places the header-click combo, RTF controls and file combos left to right, using imgPrecedLeft
' as a shared twips cursor. It then loads or builds the column definitions into NbTab/TabTab and
' fills ListView1. Finally it sets table_open and, if a filter name has been set, selects it in
' the filter combo.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Module tables
    Public Sub Tables_IniForm(ByRef frmTable As Object)
        ' table_ext serves three uses: the config key checked before loading definitions, the file
        ' prefix for the standards combo, and the base for the definitions file name.
        table_ext = rac & "TAB_" & table_obj

        Table_Titre = ""
        SetupFormRead(frmTable, "")

        FTR_NomFic = ""
        Ftr_Actif = False

        ' -1 means no column has been sorted yet, so the first header click starts a new sort.
        Table_LastSortColumn = -1
        Table_SortOrder = 0


        '------------- INITIALISATION DU NOM DU FICHIER des définitions, lorsque le nom reste en variable
        If Not table_open Then
            ' The definitions file name is rebuilt only on the first opening; once table_open is
            ' True the existing Table_NomFicDef is kept and reloaded as-is.
            Table_NomFicDef = dtrv & "TAB_" & table_obj & "_" & Wmodule() & "." & rac & "T"
        End If

        'LE MENU 'TABLE' ET SES CHOIX
        TABLE_Ini_MnuTABLE(frmTable)


        'LE MENU 'FILTRE' ET SES CHOIX
        TABLE_Ini_MnuFILTRE(frmTable)

        Dim ic As Short
        Dim mnuItem As System.Windows.Forms.ToolStripMenuItem
        Dim mnuHandler As System.EventHandler
        Dim itmHeader As MSComctlLib.ComboItem

        With frmTable
            'SELECTIONNER LE MENU 'FICHIER' SUR LE MENU GENERAL
            For ic = 1 To 9
                ' Each new item is inserted at the index of _ficder_0 plus ic, so the nine items
                ' land in order right after it. For example, if _ficder_0 sits at index 4, they
                ' take indices 5 to 13.
                .mnuFichier.DropDownItems.Insert(ic + .mnuFichier.DropDownItems.IndexOf(._ficder_0), New System.Windows.Forms.ToolStripMenuItem)
                .mnuFichier.DropDownItems(ic + .mnuFichier.DropDownItems.IndexOf(._ficder_0)).Visible = True
                mnuItem = .mnuFichier.DropDownItems(ic + .mnuFichier.DropDownItems.IndexOf(._ficder_0))
                mnuHandler = AddressOf frmTable.handler______Menu
                ' Removing the handler before adding it guarantees that the item has exactly one
                ' Click subscription to handler______Menu.
                RemoveHandler mnuItem.Click, mnuHandler
                AddHandler mnuItem.Click, mnuHandler
            Next


            '****************************************************** 
            barOutilsInit(.ImgQuitter, ICO.ImgQUITTER, "", 1, _
                .MainMenu1.DisplayRectangle.Bottom)

            If TAB_ValSelec Then
                .imgVALIDER.Visible = True
                barOutilsAjout(.imgVALIDER, ICO.imgVALIDER, True, "")
            End If
            ' The flag is consumed here, so the Validate icon appears only for this opening unless
            ' the caller sets TAB_ValSelec again.
            TAB_ValSelec = False


            If TAB_icoMODIFIER Then
                barOutilsAjout(.imgPROP, ICO.imgPROP, True, _
                    "#-495#: #-801#=#-446# #-802#=#-472#")
            Else
                .imgPROP.Visible = False
            End If
            If TAB_icoSUPPRIMER Then
                barOutilsAjout(.imgSUPPRIMER, ICO.imgSUPR, True, "")
            Else
                .imgSUPPRIMER.Visible = False
            End If

            If TAB_icoMINI Then
                barOutilsAjout(.imgMINI, ICO.imgMINI, True, "")
            Else
                .imgMINI.Visible = False
            End If
            If TAB_icoMAXI Then
                barOutilsAjout(.imgMAXI, ICO.imgMAXI, False, "")
            Else
                .imgMAXI.Visible = False
            End If

            If TAB_icoINVERSER Then
                barOutilsAjout(.imgINVERSE, ICO.imgINVERSE, True, "")
            Else
                .imgINVERSE.Visible = False
            End If
            If TAB_icoMODIF_TABLE Then
                barOutilsAjout(.imgPROP_TABLE, _
                ICO.imgPROP_TABLE, True, "#-495#/Table")
            Else
                .imgPROP_TABLE.Visible = False
            End If
            If TAB_icoEDIT Then
                barOutilsAjout(.imgEDIT, _
                    ICO.imgEDIT, False, _
                    "#-544# : #-603#=RTF/TXT #-607#=PDF")
            Else
                .imgEDIT.Visible = False
            End If
            If TAB_icoNOTE_AJ Then
                barOutilsAjout(.imgNOTE_AJ, ICO.imgNOTE_AJ, False, "")
            Else
                .imgNOTE_AJ.Visible = False
            End If
            If TAB_icoIMPR Then
                barOutilsAjout(.imgIMPR, _
                    ICO.imgIMPR, False, _
                    "#-545# : #-603#=#-977# #-607#=#-976#")
            Else
                .imgIMPR.Visible = False
            End If
            If TAB_icoEXCEL Then
                barOutilsAjout(.imgEXCEL, _
                    ICO.imgEXCEL, False, _
                    "Excel : #-603#=Export, #-607#=Emplacement")
            Else
                .imgEXCEL.Visible = False
            End If

            If TAB_icoFTR_MODIF Then
                barOutilsAjout(.imgFTR_Editer, _
                    ICO.imgFTR_Editer, True, _
                    "Filtre: #-603#=Nouveau #-605#=Ouvrir" & _
                    " #-607#=Modifier")
            Else
                .imgFTR_Editer.Visible = False
            End If
            If TAB_icoFTR_ACTIF Then
                barOutilsAjout(.imgFTR_activer, ICO.imgFTR_on, False, "xx")
            Else
                .imgFTR_activer.Visible = False
            End If
            If table_obj = "PRF" Then
                ' For the PRF table, the cursor is pushed 50 twips before and after the two range
                ' arrows, leaving a gap on each side of them.
                imgPrecedLeft = imgPrecedLeft + 50
                barOutilsAjout(.imgGAM_PREV, ICO.imgArrowLeft, True, "gamme précédente")
                barOutilsAjout(.imgGAM_NEXT, ICO.imgArrowRight, False, "gamme suivante")
                imgPrecedLeft = imgPrecedLeft + 50
            End If
            barOutilsAjout(.imgAideGenTable, ICO.imgAIDE, True, "#-710#/#-853#")

            ' The combo sits just below the menu strip at 1.1 times its bottom. For example, a
            ' bottom of 24 pixels gives a top of about 26.
            .ICmbHeader.Top = .MainMenu1.DisplayRectangle.Bottom * 1.1
            'On ajoute 50 pour conserver ce vide dans la barre d'outils
            .ICmbHeader.Left = .imgAideGenTable.Left + .imgAideGenTable.Width + 50
            ' The cursor now holds the combo's right edge in twips, so the controls placed below
            ' start after it.
            imgPrecedLeft = PixelsToTwipsX(.ICmbHeader.Left + .ICmbHeader.Width)

            .ICmbHeader.ImageList = ICO.ImgLst_Header.GetOcx()

            ' The header combo uses 1-based ComboItems, so the order of these Adds fixes the
            ' number that Table_ModeClicHeader stores for each header-click mode.
            With .ICmbHeader.ComboItems
                itmHeader = .Add(, "SORT", "", "SORT")
                itmHeader = .Add(, "PROP", "", "PROP")
                itmHeader = .Add(, "DEL", "", "DEL")
                itmHeader = .Add(, "LEFT", "", "LEFT")
                itmHeader = .Add(, "RIGHT", "", "RIGHT")
                itmHeader = .Add(, "TOP_LEFT", "", "TOP_LEFT")
                itmHeader = .Add(, "TOP_RIGHT", "", "TOP_RIGHT")
                itmHeader = .Add(, "SUMM", "", "SUMM")
                itmHeader = .Add(, "MAX", "", "MAX")
                itmHeader = .Add(, "MIN", "", "MIN")
                itmHeader = .Add(, "MAXABS", "", "MAXABS")
            End With
            Dim prec_imgPrecedLeft As Single, imgPrecedTop As Integer
            ' A 50-twip gap is added before the RTF checkbox and both file combos, but not before
            ' cmdOPT_RTF, which touches the checkbox. If the cursor is at 3000 twips, chk_RTF
            ' starts at 3050.
            prec_imgPrecedLeft = 50
            imgPrecedTop = PixelsToTwipsY(.ImgQuitter.Top)
            '******* AIDER

            With .chk_RTF
                .Top = TwipsToPixelsY(imgPrecedTop)
                .Left = TwipsToPixelsX(imgPrecedLeft + prec_imgPrecedLeft)
                imgPrecedLeft = PixelsToTwipsX(.Left + .Width)
            End With
            iniCHK(.chk_RTF, uRTF)

            With .cmdOPT_RTF
                .Top = TwipsToPixelsY(imgPrecedTop)
                .Left = TwipsToPixelsX(imgPrecedLeft)
                .height = frmTable.imgquitter.height

                imgPrecedLeft = PixelsToTwipsX(.Left + .Width)
            End With
            With .Cmb_FiltersList
                .Top = TwipsToPixelsY(imgPrecedTop)
                .Left = TwipsToPixelsX(imgPrecedLeft + prec_imgPrecedLeft)
                imgPrecedLeft = PixelsToTwipsX(.Left + .Width)
                .items.clear()
            End With


            ' The filter combo is filled from files whose names use the _FTR prefix for this table
            ' object.
            Call Cmb_Ini_StandardFiles(.Cmb_FiltersList, rac & "_FTR" & table_obj, "", "filtres...")
            .Cmb_FiltersList.SelectedIndex = 0

            'charger un fichier def.
            With .Cmb_standardsList
                .Top = TwipsToPixelsY(imgPrecedTop)
                .Left = TwipsToPixelsX(imgPrecedLeft + prec_imgPrecedLeft)
                imgPrecedLeft = PixelsToTwipsX(.Left + .Width)
                .items.clear()
            End With
            Call Cmb_Ini_StandardFiles(.Cmb_standardsList, rac & "TAB_" & table_obj, "", "standards...")
            .Cmb_standardsList.SelectedIndex = 0

            ' 0 counts as unset and falls back to item 1, the SORT mode.
            If Table_ModeClicHeader = 0 Then Table_ModeClicHeader = 1
            .ICmbHeader.SelectedItem = .ICmbHeader.ComboItems(Table_ModeClicHeader)

            '*****************************************************

            If table_open Then
                ' On a later opening the definitions file is reloaded unconditionally. On the
                ' first opening it is loaded only if the file exists and the config entry under
                ' table_ext is nonzero; otherwise Table_IniDef builds default definitions.
                Call tab_load(Table_NomFicDef, NbTab, TabTab)
            Else
                If FichierExiste(Table_NomFicDef, False) And GCfgInt(prog_name, table_ext, 0) Then
                    Call tab_load(Table_NomFicDef, NbTab, TabTab)

                Else
                    Call Table_IniDef()
                End If
            End If

            ' The ListView is built only after NbTab/TabTab are filled, because it is laid out
            ' from those definitions.
            Call Tab_IniAff(.ListView1)

            Call Table_Caption(frmTable)
        End With

        Call Table_loadDer()

        'LE MENU SELON LES DERNIERS ELEMENTS SELECTIONNES
        Call Tables_AffMnuDer(frmTable)
        'LE MENU 'TABLE-XXX' POUR MODULES EXTERNES
        Call Aff_TabXXX()

        ' The menu-init command runs after the recent items and external menus are in place.
        Call Table_Cmd(frmTable, "INIT_MNU")

        TabForm_Resize(frmTable, frmTable.ListView1, frmTable.ImgQuitter)

        ' Marks the form as opened, so a later call reuses Table_NomFicDef instead of rebuilding
        ' it.
        table_open = True 'pour args applic's

        ' FTR_NomFic was cleared at the start, so this runs only if one of the calls in between
        ' set a filter name.
        If FTR_NomFic > "" Then 'pour args appls
            Dim ant As Boolean

            ' iniLoadForm is forced True only while the filter combo is selected, then restored to
            ' its previous value, so the caller's state is left unchanged.
            ant = iniLoadForm
            iniLoadForm = True

            ListIndexCombo(frmTable.Cmb_FiltersList, FTR_NomFic, 0)
            iniLoadForm = ant
        End If
    End Sub

End Module
