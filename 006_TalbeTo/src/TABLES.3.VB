Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility.VB6
Partial Module tables

    '**********************************************************************************************************
    '   EDITION d'une table
    '**********************************************************************************************************
    Sub Table_EditerRTF(ByRef lvw As System.Windows.Forms.ListView, Optional ByRef peri As RTF_module.e_periphRTF = RTF_module.e_periphRTF.editor, Optional ByRef LANDSCAPE As Boolean = False)
        'EDITER UNE TABLE
        Dim NomFiltre As String

        'INIT STRINGE_X
        Const CCOL = 30
        Dim al() As Short
        Dim C As Short
        Dim cel() As Short
        Dim nc As Short
        Dim nl As Short
        Dim nulig As Boolean
        Dim str As String
        Dim MK As RTFENGINECOMLib.GrRtfDocumentEngine

        Dim t() As Single
        Dim q As Boolean

        Dim texte() As String
        Dim unite() As String

        ReDim al(CCOL)
        ReDim t(CCOL)
        ReDim texte(CCOL)
        ReDim cel(CCOL)
        ReDim unite(CCOL)

        'SAVE&MODIFIER LANDSCAPE A PRIORI
        NomFiltre = ""
        MK = New RTFENGINECOMLib.GrRtfDocumentEngine
        str = ""
        q = RTF_Landscape
        RTF_Landscape = LANDSCAPE

        'OUVERTURE FICHIER
        Init_EdRTF(MK)

        'TITRE
        If Table_Titre > "" Then
            'TITRE
            rtfPtitre(MK, Table_Titre)
        Else
            If (FTR_NomFic > "" And Ftr_Actif) Then
                DecompNomFic(FTR_NomFic, , , NomFiltre)
                NomFiltre = " Filtre:" & NomFiltre
            End If
            rtfPtitre(MK, "#-710#:" & MsgNum(Table_Objet) & NomFiltre)
        End If

        With lvw
            'ENTETE DES COLONNES
            nc = .Columns.Count
            For C = 1 To nc
                With .Columns.Item(C - 1)
                    al(C) = .TextAlign
                    t(C) = PixelsToTwipsX(.Width)
                    texte(C) = .Text
                End With
            Next C

            If .Items.Count > 0 Then

                With .Items.Item(0)
                    If StrLeft(.Text, "UNIT") Then
                        'LIGNE 1 = UNITE
                        nulig = True
                        unite(1) = .Text
                        For C = 1 To nc - 1
                            If .SubItems.Count > C Then
                                unite(C + 1) = .SubItems.Item(C).Text
                            End If
                        Next C
                    End If
                End With


                '    'INIT ENTETE SUR NC COLONNES
                RTFtab_Raz()
                For C = 1 To nc
                    Select Case al(C)
                        Case 1
                            str = "D"
                        Case 0
                            str = "G"
                        Case 2
                            str = "C"
                    End Select
                    If t(C) > 0 Then RTFtab_inicol(cel(C), texte(C), CSng(t(C) / 650), unite(C), "", 1, str)
                Next C

                'EDITE LES LIGNES
                RTFtab_Start(MK, "", False, True, nulig)
                'DESCRIPTEUR
                For nl = (IIf(nulig, 2, 1)) To .Items.Count
                    RTFtab_init_Text()
                    With .Items.Item(nl - 1)
                        If cel(1) > 0 Then RTFtab_text(cel(1)) = .Text
                        'chp si laCOLONNES>2
                        For C = 2 To nc
                            If cel(C) > 0 And C - 1 < .SubItems.Count Then RTFtab_text(cel(C)) = .SubItems.Item(C - 1).Text
                        Next C
                        RTFtab_WriteLine(MK)
                    End With
                Next nl
                RTFtab_end(MK)
            End If
        End With

        'FERMETURE FICHIER
        Close_EdRTF(MK, peri)
        'RESTAURE LES ATTRIBUTS EDIT
        RTF_Landscape = q


    End Sub


    'EDITION D'UNE TABLE
    Sub Table_Editer(ByRef lvw As System.Windows.Forms.ListView, Optional ByRef ajndc As Boolean = False)
        ' OBSOLETE_PrintTab  INUTILISABLE EN RTF

        Dim Printformt$
        Dim PrintDebut$
        Dim max() As Short

        Dim t() As Single
        Dim TfA() As System.Windows.Forms.HorizontalAlignment
        Dim entete() As String


        Dim nl As Short
        Dim NB As Short
        Dim nc As Short
        ReDim t(30)
        ReDim TfA(30)
        ReDim entete(30)
        ReDim max(30)
        Dim NomFiltre As String = ""

        Printformt = ""

        Dim printstr As String 'chaine_X

        Dim Lst() As Integer

        NomFicEdit = NomFicPrinter

        ReDim Lst(0)
        Lst(0) = Nued
        FileClose(Lst)

        Nued = FreeFile()

        If ajndc Then
            FileOpen(Nued, NomFicEdit, OpenMode.Append)
        Else
            FileOpen(Nued, NomFicEdit, OpenMode.Output)
        End If

        'TITRE
        If Table_Titre > "" Then
            'TITRE
            ptitre(Table_Titre, False)
        Else
            If (FTR_NomFic > "" And Ftr_Actif) Then
                DecompNomFic(FTR_NomFic, , , NomFiltre)
                NomFiltre = " Filtre:" & NomFiltre
            End If
            ptitre(MsgNum("#-710#:" & Table_Objet) & NomFiltre)
        End If


        With lvw
            'DIMENSIONNE
            NB = .Columns.Count
            For nc = 1 To NB
                With .Columns(nc - 1)
                    TfA(nc) = .TextAlign
                    t(nc) = PixelsToTwipsX(.Width)
                    entete(nc) = .Text
                    max(nc) = maxi(Len(entete(nc)), TabTab(nc).length)
                End With
            Next nc

            'UNITES
            If .Items.Count > 0 Then
                nl = 1
                With .Items.Item(0)
                    max(1) = maxi(max(1), Len(.Text))
                    For nc = 1 To NB - 1
                        printstr = ""
                        If nc < .SubItems.Count Then printstr = .SubItems.Item(nc).Text
                        max(nc + 1) = maxi(max(nc + 1), Len(printstr))
                    Next nc
                End With
                'mis e jour nb au MAX
                For nc = 1 To NB
                    PrintDebut = entete(nc)
                    EdCol_Table_Editer_gosub(t, nc, TfA, max, Printformt, PrintDebut)
                Next nc

                PrintLine(Nued)
                For nl = 1 To .Items.Count
                    With .Items.Item(nl - 1)
                        'IMPRESSION ITEM EN COL0
                        nc = 1
                        PrintDebut = .Text

                        EdCol_Table_Editer_gosub(t, nc, TfA, max, Printformt, PrintDebut)
                        'IMPRESSION SUBITEMS EN COL1->FIN-2
                        For nc = 2 To NB
                            If nc - 1 < .SubItems.Count Then PrintDebut = .SubItems.Item(nc - 1).Text Else PrintDebut = ""
                            EdCol_Table_Editer_gosub(t, nc, TfA, max, Printformt, PrintDebut)
                        Next nc
                        PrintLine(Nued, "")
                    End With
                Next nl
            End If
        End With
        ReDim Lst(0)
        Lst(0) = Nued
        FileClose(Lst)
        ' AFFICH
        EDITION.ShowDialog()

        NomFicEdit = NomFicPrinter

    End Sub


    Private Sub EdCol_Table_Editer_gosub(ByRef widt() As Single, ByRef nuColumn As Short, ByRef alignment() As System.Windows.Forms.HorizontalAlignment, ByRef NbCar() As Short, ByRef Buffer As String, ByRef Text As String)
        '' OBSOLETE_PrintTab  INUTILISABLE EN RTF
        'epelle automatique du texte dans une colonne de TABLE
        If widt(nuColumn) > 0 Then
            NbCar(nuColumn) = maxi(NbCar(nuColumn), Len(Text))
            Buffer = Space(NbCar(nuColumn))
            If alignment(nuColumn) = System.Windows.Forms.HorizontalAlignment.Left Then
                Buffer = LSet(Text, Len(Buffer))
            Else
                Buffer = RSet(Text, Len(Buffer))
            End If
            Print(Nued, Buffer & ";")
        End If

    End Sub

    Private Sub TABLE_Aj_MnuFILTRE(ByRef f As Object, ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Short = 0)
        Dim itm As System.Windows.Forms.ToolStripMenuItem
        Dim clic As System.EventHandler

        IndeX = i

        If i > 0 Then
            f.mnuFiltres.DropDownItems.Insert(i, New System.Windows.Forms.ToolStripMenuItem)
        End If

        With f.mnuFiltres.DropDownItems(i)
            .Text = MsgNum1(caption)
            .Tag = COMMANDE
            .Visible = True
            itm = CType(f.mnuFiltres.DropDownItems(i), System.Windows.Forms.ToolStripMenuItem)
            clic = AddressOf f.mnuFilter_menuclick
            RemoveHandler itm.Click, clic
            AddHandler itm.Click, clic
        End With

        i = i + 1

    End Sub
    Private Sub TABLE_Aj_MnuTABLE(ByRef f As Object, ByRef i As Short, ByRef caption As String, Optional ByRef COMMANDE As String = "", Optional ByRef IndeX As Short = 0)

        Dim neSeratPaSep As Boolean = False
        Dim itm As System.Windows.Forms.ToolStripMenuItem
        Dim clic As System.EventHandler

        IndeX = i

        If caption = "-" Then
            'SEPARATEUR
            If i > 0 Then
                Dim Sep As New System.Windows.Forms.ToolStripSeparator
                f.mnuFichier.DropDownItems.Insert(i, Sep)
                neSeratPaSep = True
            End If
        Else
            'MENU
            If i > 0 Then
                f.mnuFichier.DropDownItems.Insert(i, New System.Windows.Forms.ToolStripMenuItem)
            End If
        End If

        With f.mnuFichier.DropDownItems(i)
            .Text = MsgNum1(caption)
            .Tag = COMMANDE
            .Visible = True
            If Not neSeratPaSep Then
                itm = CType(f.mnuFichier.DropDownItems(i), System.Windows.Forms.ToolStripMenuItem)
                clic = AddressOf f.mnu_menuclick
                RemoveHandler itm.Click, clic
                AddHandler itm.Click, clic
            End If
        End With

        i = i + 1

    End Sub
    Private Sub TABLE_Ini_MnuTABLE(ByRef f As System.Windows.Forms.Form)
        Dim ts As Short

        TABLE_Aj_MnuTABLE(f, ts, -898, "TABLE_NOUVEAU")
        TABLE_Aj_MnuTABLE(f, ts, -497, "OUVRIR")
        TABLE_Aj_MnuTABLE(f, ts, -899, "VAL_DEFAUT")
        TABLE_Aj_MnuTABLE(f, ts, -823, "REFRESH")
        TABLE_Aj_MnuTABLE(f, ts, -499, "ENREG_SOUS")
        TABLE_Aj_MnuTABLE(f, ts, -495, "PROP_TAB")
        TABLE_Aj_MnuTABLE(f, ts, -517, "OPT_TAB")
        'sep
        TABLE_Aj_MnuTABLE(f, ts, "-")
        TABLE_Aj_MnuTABLE(f, ts, "#-434# #-446#", "TAB_SELEC.COPIER")
        TABLE_Aj_MnuTABLE(f, ts, "#-434# #-472#", "TAB_TOUT.COPIER")
        'sep
        TABLE_Aj_MnuTABLE(f, ts, "-")
        TABLE_Aj_MnuTABLE(f, ts, -544, "EDITER")
        TABLE_Aj_MnuTABLE(f, ts, "#-442# à note", "AJ_NDC")
        TABLE_Aj_MnuTABLE(f, ts, -545, "IMPRIMER")
        'sep
        TABLE_Aj_MnuTABLE(f, ts, "-")
        TABLE_Aj_MnuTABLE(f, ts, -591, "QUITTER")
    End Sub


    Private Sub TABLE_Ini_MnuFILTRE(ByRef f As System.Windows.Forms.Form)
        Dim ts As Short

        TABLE_Aj_MnuFILTRE(f, ts, -898, "FILTRE_NOUVEAU")
        TABLE_Aj_MnuFILTRE(f, ts, -497, "FILTRE_OUVRIR")
        TABLE_Aj_MnuFILTRE(f, ts, -495, "FILTRE_MODIFIER", index_FiltreModifier)
        TABLE_Aj_MnuFILTRE(f, ts, -544, "FILTRE_EDITER")
        TABLE_Aj_MnuFILTRE(f, ts, -480, "FILTRE_DECHARGER", index_FiltreDécharger)
        TABLE_Aj_MnuFILTRE(f, ts, -824, "FILTRE_ACTIVER", index_FiltreActiver)
        TABLE_Aj_MnuFILTRE(f, ts, -825, "FILTRE_DESACTIVER")
        TABLE_Aj_MnuFILTRE(f, ts, -499, "FILTRE_SAUVER_SOUS", index_FiltreSauver)
        TABLE_Aj_MnuFILTRE(f, ts, -438, "FILTRE_SELECTION")
    End Sub


End Module
