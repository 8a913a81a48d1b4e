' Runs a row of user-configurable toolbar buttons. Each slot i, from 1 to NbrButtonPerso, is
' described by four parallel arrays: a type code, a target name, an optional icon path and a
' direct-print flag. BoutonPerso_Init creates and lays out the image controls, and
' BoutonPerso_Chargement then fills the slots from the "BOUTON_PERSO_<i>.*" configuration keys and
' draws them. Right-clicking a button sets NumButtonPerso and opens a menu that
' Init_PopupMnu_UserButtons built. Click_UserButtons maps the chosen menu item to a
' BoutonPerso_init_* picker, which fills slot NumButtonPerso, saves it with BoutonPerso_Sav and
' redraws it with BoutonPerso_Aff. A left click on a configured slot calls BoutonPerso_Exe, which
' dispatches on the type code.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Module BoutonPerso
    ''' <summary>
    ''' Numbered button categories; the slot arrays below store string type codes such as "PRO",
    ''' "NUL" or rac &amp; "M" rather than these values.
    ''' </summary>
    Public Enum e_TypButtonPerso
        UBTN_Nul
        UBTN_Assistant
        UBTN_Application
        UBTN_Aide
        UBTN_Affichage
        UBTN_Table
        UBTN_Document
        UBTN_Filtre
        UBTN_Programme
        UBTN_Web
        UBTN_FicCmb
        UBTN_Note
        UBTN_Cartouche
        UBTN_Prop
    End Enum

    Public Const MaxButtonPerso As Short = 20   ' Nbre maximum d'icone perso (index des tableaux)
    Public NbrButtonPerso As Short  ' nbre d'icone perso actives
    Public NumButtonPerso As Short  ' index de l'icone perso en cours
    ''' <summary>
    ''' Each array is declared with upper bound MaxButtonPerso, so indices 0..20 exist; the code
    ''' uses slots 1..NbrButtonPerso and leaves index 0 aside.
    ''' </summary>
    Public TypButtonPerso(MaxButtonPerso) As String
    Public NomButtonPerso(MaxButtonPerso) As String
    Public IcoButtonPerso(MaxButtonPerso) As String
    ''' <summary>
    ''' Holds a Boolean-like Short: the toggle in Click_UserButtons applies Not, so values alternate
    ''' between 0 and -1, and any nonzero value reads as True where it is assigned to a Boolean.
    ''' </summary>
    Public IcoPerso_DirectPrint(MaxButtonPerso) As Short     ' indique si une icone perso imprime direct

    ''' <summary>
    ''' Returns without writing or showing a message when Nb equals the current count. Nb is clamped
    ''' to 1..MaxButtonPerso before it is written, and BoutonPerso_Init clamps the stored value to
    ''' 1..MaxButtonPerso when it reads it back.
    ''' </summary>
    Sub Save_NbrButtonPerso(ByRef Nb As Short, Optional ByRef NoAffMsg As Boolean = False)
        If Nb = NbrButtonPerso Then Exit Sub
        ' Nb is ByRef, so the caller gets back the clamped value as well as the written one;
        ' NoAffMsg only suppresses the confirmation message after the write.
        Select Case Nb
            Case Is < 1
                MsgBox("Le nombre minimum d'icones personnalisables est 1")
                Nb = 1
            Case Is > MaxButtonPerso
                MsgBox("Le nombre maximum d'icones personnalisables est " & MaxButtonPerso)
                Nb = MaxButtonPerso
        End Select
        WCfgStr(Prog, "USER_BUTTON_NBR", CStr(Nb))
        If Not NoAffMsg Then affmsg(-171)
    End Sub

    Sub BoutonPerso_Init()
        Dim i As Short
        ' Falls back to 8 buttons when the key is absent, then clamps to 1..MaxButtonPerso so the
        ' control loops below never go past the arrays.
        NbrButtonPerso = GCfgInt(Prog, "USER_BUTTON_NBR", 8)
        Select Case NbrButtonPerso
            Case Is < 1
                NbrButtonPerso = 1
            Case Is > MaxButtonPerso
                NbrButtonPerso = MaxButtonPerso
        End Select

        With MainForm

            ' Starts at 2 because element 1 of the imgMACRO control array must already exist; each
            ' new image copies the previous one's Top and sits at its right edge. For example, if
            ' item 1 is at Left 0 and Width 24, item 2 goes to Left 24 and item 3 to Left 48.
            For i = 2 To NbrButtonPerso
                .imgMACRO.Load(i) ' met à jour l'icone i
                With .imgMACRO.Item(i - 1)
                    MainForm.imgMACRO(i).Top = .Top()
                    MainForm.imgMACRO(i).Left = .Left + .Width
                End With
                .imgMACRO.Item(i).Visible = True
            Next i

            ' Registers every button with a blank image, passing True only for the first one; the
            ' real images are set later by BoutonPerso_Aff.
            For i = 1 To NbrButtonPerso
                barOutilsAjout(.imgMACRO(i), ICO.imgVIERGE, i = 1, "")
            Next i
        End With ' mainform

    End Sub

    '----------------------- init aide des icones persos -------------------------------
    Sub BoutonPerso_init_TPL()
        ' Description : charge et sauvegarde bouton perso/Template

        Dim Msg As String, DTPL As String

        ' The extension is built from rac and serves as both the file filter pattern and the
        ' default extension of the dialog.
        DTPL = rac & "_TPL"

        Msg = Main_ShowOpen("#-636#|*." & DTPL, DTPL, "Charger un cartouche dans icone n°" & NomButtonPerso(NumButtonPerso), "", dSTANDARD)

        ' Only a non-empty dialog result changes the slot. Clearing the icon path lets
        ' BoutonPerso_Aff fall back to the template image. Unlike most pickers, this one also runs
        ' the button immediately, so the chosen template is loaded right away.
        If Msg > "" Then
            IcoButtonPerso(NumButtonPerso) = ""
            TypButtonPerso(NumButtonPerso) = "TPL"
            NomButtonPerso(NumButtonPerso) = Msg
            BoutonPerso_Sav(NumButtonPerso)
            BoutonPerso_Aff(NumButtonPerso)
            BoutonPerso_Exe(NumButtonPerso)
        End If
    End Sub

    Sub BoutonPerso_init_MLU()
        ' Description : charge et sauvegarde bouton perso/UnitsLibrary
        Dim Msg As String

        ' The library picker runs the new button immediately after saving and drawing it, just as
        ' the template picker does.
        Msg = Main_ShowOpen_MLU() ' load de la librairie/MLU 
        If Msg > "" Then
            IcoButtonPerso(NumButtonPerso) = ""
            TypButtonPerso(NumButtonPerso) = "MLU"
            NomButtonPerso(NumButtonPerso) = Msg
            BoutonPerso_Sav(NumButtonPerso)
            BoutonPerso_Aff(NumButtonPerso)
            BoutonPerso_Exe(NumButtonPerso)
        End If
    End Sub

    Sub BoutonPerso_init_PRO()
        ' Description : charge et sauvegarde bouton perso/Propriétés

        Dim msg As String
        msg = Main_ShowOpen_PRO()
        ' Property buttons are saved and drawn but not run on selection; they run only on a later
        ' left click.
        If msg > "" Then
            IcoButtonPerso(NumButtonPerso) = ""
            TypButtonPerso(NumButtonPerso) = "PRO"
            NomButtonPerso(NumButtonPerso) = msg
            BoutonPerso_Sav(NumButtonPerso)
            BoutonPerso_Aff(NumButtonPerso)
        End If
    End Sub

    Sub BoutonPerso_init_Prg()
        ' Description : charge et sauvegarde bouton perso/Autre programme
        Dim Msg As String

        ' Accepts .EXE and .BAT files; BoutonPerso_Exe later hands the stored path straight to
        ' Shell.
        Msg = Main_ShowOpen("Programmes (*.EXE)|*.EXE|Batchs (*.BAT)|*.BAT", "EXE", "#-343# " & NumButtonPerso & " : #-442# logiciel", "", dprg)
        ' bat acceptés
        If Msg > "" Then
            IcoButtonPerso(NumButtonPerso) = ""
            TypButtonPerso(NumButtonPerso) = "PRG"
            NomButtonPerso(NumButtonPerso) = Msg
            BoutonPerso_Sav(NumButtonPerso)
            BoutonPerso_Aff(NumButtonPerso)
        End If
    End Sub

    Sub BoutonPerso_init_WWW()
        ' Description : charge et sauvegarde bouton perso/Ouvrir Site Web
        Dim Msg As String

        ' The box is prefilled with the slot's current name. A cancelled box or an emptied text
        ' both return "", which leaves the slot unchanged.
        Msg = InputBox("Nom de site Web", "Bouton Perso " & NumButtonPerso, NomButtonPerso(NumButtonPerso))

        If Msg > "" Then
            TypButtonPerso(NumButtonPerso) = "WWW"
            NomButtonPerso(NumButtonPerso) = Msg
            IcoButtonPerso(NumButtonPerso) = ""
            BoutonPerso_Sav(NumButtonPerso)
            BoutonPerso_Aff(NumButtonPerso)
        End If
    End Sub

    Sub BoutonPerso_init_Aide()
        ' Description : charge et sauvegarde bouton perso/rubrique d'aide
        Dim Msg As String

        ' The prompt is two lines joined with cr; the answer is stored verbatim as the help topic
        ' that BoutonPerso_Exe passes to AppelAide.
        Msg = "Donner le libellé de la rubrique de l'aide à installer dans le bouton " & VB6.Format(NumButtonPerso)
        Msg = Msg & cr & "(vous pouvez en consulter la liste par le menu '?'/'Recherche aide sur')"

        Msg = InputBox(Msg, "Barre d'Outils perso", NomButtonPerso(NumButtonPerso))

        If Msg > "" Then
            TypButtonPerso(NumButtonPerso) = "HLP"
            NomButtonPerso(NumButtonPerso) = Msg
            IcoButtonPerso(NumButtonPerso) = ""
            BoutonPerso_Sav(NumButtonPerso)
            BoutonPerso_Aff(NumButtonPerso)
        End If
    End Sub


    Sub BoutonPerso_modif_ico()
        ' Description : définit une icone perso

        Dim Msg As String

        ' Changes only the icon path and keeps the type and target. BoutonPerso_Aff then loads the
        ' image file over the default one, if the file can be found.
        Msg = Main_ShowOpen("Dessins (*.BMP)|*.BMP|Icones (*.ICO)|*.ICO", "ICO", "#-495# icône " & NomButtonPerso(NumButtonPerso), "", dSTANDARD)
        If Msg > "" Then
            IcoButtonPerso(NumButtonPerso) = Msg
            BoutonPerso_Sav(NumButtonPerso)
            BoutonPerso_Aff(NumButtonPerso)
        End If
    End Sub

    Sub BoutonPerso_init_Application_GTC()
        ' v_ML_OPEN is primed with the extension before the modal dialog opens and is read back
        ' afterwards as the selection; a non-empty value is stored as the target name.
        v_ML_OPEN = rac & "A"
        ML_OPEN.ShowDialog()
        If v_ML_OPEN > "" Then
            TypButtonPerso(NumButtonPerso) = rac & "A"
            NomButtonPerso(NumButtonPerso) = v_ML_OPEN
            IcoButtonPerso(NumButtonPerso) = ""
            BoutonPerso_Sav(NumButtonPerso)
            BoutonPerso_Aff(NumButtonPerso)
        End If
    End Sub

    Sub BoutonPerso_init_Application_STD()
        ' Description : charge et sauvegarde bouton perso/choix d'une application

        Dim Msg As String, DMAC As String
        ' The stored type code is the extension itself, rac & "A", which is the value that
        ' BoutonPerso_Exe and BoutonPerso_Aff match on.
        DMAC = rac & "A"
        Msg = Main_ShowOpen("#-627#|*." & DMAC, DMAC, "#-343# " & NumButtonPerso & " : #-442# #-627#", "", dSTANDARD)

        If Msg > "" Then
            TypButtonPerso(NumButtonPerso) = DMAC
            NomButtonPerso(NumButtonPerso) = Msg
            IcoButtonPerso(NumButtonPerso) = ""
            BoutonPerso_Sav(NumButtonPerso)
            BoutonPerso_Aff(NumButtonPerso)
        End If
    End Sub

    Sub BoutonPerso_init_OptAff()
        ' Description : charge et sauvegarde bouton perso/Options d'Affichage

        Dim Msg As String, DOPT As String
        ' Display-option buttons use rac & "G" as both the extension and the type code.
        DOPT = rac & "G"

        Msg = Main_ShowOpen("Affichage|*." & DOPT, DOPT, "#-343# " & NumButtonPerso & " : #-442# #-365#", "", dSTANDARD)
        If Msg > "" Then
            TypButtonPerso(NumButtonPerso) = DOPT
            NomButtonPerso(NumButtonPerso) = Msg
            IcoButtonPerso(NumButtonPerso) = ""
            BoutonPerso_Sav(NumButtonPerso)
            BoutonPerso_Aff(NumButtonPerso)
        End If
    End Sub

    Sub BoutonPerso_init_Not()
        ' Description : charge et sauvegarde bouton perso/Note

        Dim Msg As String, DNOT As String
        ' The pattern ends with a wildcard so any extension starting with rac & "N" is listed. The
        ' stored type is the fixed code "NOT", not the extension.
        DNOT = rac & "N*"

        Msg = Main_ShowOpen("#-650#|*." & DNOT, "MLN_CM", "#-343# " & NumButtonPerso & " : #-442# #-650#", "", dSTANDARD)

        If Msg > "" Then
            TypButtonPerso(NumButtonPerso) = "NOT"
            NomButtonPerso(NumButtonPerso) = Msg
            IcoButtonPerso(NumButtonPerso) = ""
            BoutonPerso_Sav(NumButtonPerso)
            BoutonPerso_Aff(NumButtonPerso)
        End If
    End Sub

    Sub BoutonPerso_init_AssCmb()
        ' Description : charge et sauvegarde bouton perso/Association de combinaisons

        Dim Msg As String
        ' This filter lists .MLC first and .ML_CMB second; BoutonPerso_init_FicCmb lists them in
        ' the reverse order. Both store the same "CMB" type.
        Msg = Main_ShowOpen("#-625#|*.MLC|Fichiers|*.ML_CMB", "MLC", "#-343# " & NumButtonPerso & " : #-442# combinaisons", "", dSTANDARD)

        If Msg > "" Then
            TypButtonPerso(NumButtonPerso) = "CMB"
            NomButtonPerso(NumButtonPerso) = Msg
            IcoButtonPerso(NumButtonPerso) = ""
            BoutonPerso_Sav(NumButtonPerso)
            BoutonPerso_Aff(NumButtonPerso)
        End If
    End Sub

    ' Associe un fichier de combinaison
    Sub BoutonPerso_init_FicCmb()
        ' Description : charge et sauvegarde bouton perso/Fichier de combinaisons

        Dim Msg As String, NomFic As String

        NomFic = "ML_CMB"
        Msg = Main_ShowOpen("Fichiers|*.ML_CMB|#-625#|*.MLC", NomFic, "#-343# " & NumButtonPerso & " : #-442# combinaisons" & NumButtonPerso, "", dSTANDARD)

        If Msg > "" Then
            TypButtonPerso(NumButtonPerso) = "CMB" ' dans tous les cas les combinaisons sont traitées par le même programme
            NomButtonPerso(NumButtonPerso) = Msg
            IcoButtonPerso(NumButtonPerso) = ""
            BoutonPerso_Sav(NumButtonPerso)
            BoutonPerso_Aff(NumButtonPerso)
        End If
    End Sub

    Sub BoutonPerso_init_Ftr()
        ' Description : charge et sauvegarde bouton perso/Filtres

        Dim DFTR As String, Msg As String

        ' The three "?" wildcards match any three characters after rac & "_FTR" in the extension;
        ' the stored type is the fixed code "FTR".
        DFTR = rac & "_FTR???"
        Msg = Main_ShowOpen("#-698#|*." & DFTR, DFTR, "#-343# " & NumButtonPerso & " : #-442# #-697#", "", dSTANDARD)

        If Msg > "" Then
            TypButtonPerso(NumButtonPerso) = "FTR"
            NomButtonPerso(NumButtonPerso) = Msg
            IcoButtonPerso(NumButtonPerso) = ""
            BoutonPerso_Sav(NumButtonPerso)
            BoutonPerso_Aff(NumButtonPerso)
        End If
    End Sub

    Sub BoutonPerso_init_Tab()
        ' Description : charge et sauvegarde bouton perso/Table

        Dim DTAB As String, Msg As String

        ' Same wildcard scheme as the filter picker, with rac & "TAB_" as prefix and "TAB" as the
        ' stored type.
        DTAB = rac & "TAB_???"
        Msg = Main_ShowOpen("#-711#|*." & DTAB, DTAB, "#-343# " & NumButtonPerso & " : #-442# #-710#", "", dSTANDARD)

        If Msg > "" Then
            TypButtonPerso(NumButtonPerso) = "TAB"
            NomButtonPerso(NumButtonPerso) = Msg
            IcoButtonPerso(NumButtonPerso) = ""
            BoutonPerso_Sav(NumButtonPerso)
            BoutonPerso_Aff(NumButtonPerso)
        End If
    End Sub

    Sub BoutonPerso_init_Doc()
        ' Description : charge et sauvegarde bouton perso/Document/Note

        Dim Msg As String, DFIC As String
        ' Document buttons store rac & "D" as their type code, which the dispatchers match
        ' directly.
        DFIC = rac & "D"
        Msg = Main_ShowOpen("#-773#|*." & DFIC, DFIC, "#-343# " & NumButtonPerso & " : #-442# #-772#", "", dSTANDARD)

        If Msg > "" Then
            TypButtonPerso(NumButtonPerso) = DFIC
            NomButtonPerso(NumButtonPerso) = Msg
            IcoButtonPerso(NumButtonPerso) = ""
            BoutonPerso_Sav(NumButtonPerso)
            BoutonPerso_Aff(NumButtonPerso)
        End If
    End Sub

    Sub BoutonPerso_init_Assistant_GTC()
        ' Description : charge et sauvegarde bouton perso/choix d'un assistant

        v_ML_OPEN = rac & "M"
        ' Same primed-variable dialog exchange as BoutonPerso_init_Application_GTC, with rac & "M"
        ' as extension and type.
        ML_OPEN.ShowDialog()
        If v_ML_OPEN > "" Then
            TypButtonPerso(NumButtonPerso) = rac & "M"
            NomButtonPerso(NumButtonPerso) = v_ML_OPEN
            IcoButtonPerso(NumButtonPerso) = ""
            BoutonPerso_Sav(NumButtonPerso)
            BoutonPerso_Aff(NumButtonPerso)
        End If
    End Sub

    Sub BoutonPerso_init_Données_STD()
        ' Description : charge et sauvegarde bouton perso/choix d'une donnée standard

        Dim Msg As String, ext As String, DAP As String
        ' The default extension passed to the dialog is empty. When rac is "BL", a "*" is
        ' appended, so the filter becomes "*.BLF*", and that widened pattern is also stored as the
        ' type code.
        ext = ""
        DAP = rac & "F"
        If rac = "BL" Then DAP = DAP & "*"

        Msg = Main_ShowOpen("Standard|*." & DAP, ext, "#-343# " & NumButtonPerso & " : #-442# #-775#", "", dSTANDARD)

        If Msg > "" Then
            TypButtonPerso(NumButtonPerso) = DAP
            NomButtonPerso(NumButtonPerso) = Msg
            IcoButtonPerso(NumButtonPerso) = ""
            BoutonPerso_Sav(NumButtonPerso)
            BoutonPerso_Aff(NumButtonPerso)
        End If
    End Sub

    Sub BoutonPerso_init_Assistant_STD()
        ' Description : charge et sauvegarde bouton perso/Applications macros

        Dim DMAC As String, Msg As String
        ' Standard assistants share the rac & "M" type code with the GTC assistant picker, so both
        ' run through the same branch of BoutonPerso_Exe.
        DMAC = rac & "M"
        Msg = Main_ShowOpen("#-625#|*." & DMAC, DMAC, "#-343# " & NumButtonPerso & " : #-442# #-687#", "", dSTANDARD)

        If Msg > "" Then
            TypButtonPerso(NumButtonPerso) = DMAC
            NomButtonPerso(NumButtonPerso) = Msg
            IcoButtonPerso(NumButtonPerso) = ""
            BoutonPerso_Sav(NumButtonPerso)
            BoutonPerso_Aff(NumButtonPerso)
        End If
    End Sub


    '----------------------- Question Utilisateur ---------------------------------
    Sub BoutonPerso_MouseDown(ByRef nuIcoPerso As Short, ByRef Button As Short)

        Dim visibMnuPrtDirect As Boolean
        Dim visibMnuEdit As Boolean

        Dim ctxtTBMenu As ContextMenuStrip ' sous menu utilisateur
        Dim itmTBMenu As ToolStripMenuItem


        ' The slot's type decides which optional menu entry shows. "Print directly" appears for
        ' display options, notes, tables and documents; "Edit" appears for assistants, libraries,
        ' combinations and templates. Every other type shows neither, because both flags start
        ' False.
        Select Case TypButtonPerso(nuIcoPerso)
            Case rac & "G", "NOT", "TAB", rac & "D" ' ajout btns perso
                visibMnuPrtDirect = True
            Case rac & "M", "MLU", "CMB", "MLC", "TPL" ' ajout assistants
                visibMnuEdit = True
        End Select

        ' The context menu is rebuilt from mnuBarreOutils on every click, so the visibility and
        ' check states set below apply only to this copy.
        ctxtTBMenu = transformMenuToCtxMenu(MainForm.mnuBarreOutils)

        ' Menu positions are stored as offsets from _mnuBarOUTIL_0. Adding the anchor's index
        ' gives the absolute item, whose Name is then used to find its copy in the context menu.
        ' For example, with the anchor at position 3, the direct-print offset of 24 selects item
        ' 27.
        itmTBMenu = CType(MainForm.mnuBarreOutils.DropDownItems(UserButton_DirecPrint + MainForm.mnuBarreOutils.DropDownItems.IndexOf(MainForm._mnuBarOUTIL_0)), ToolStripMenuItem)


        With CType(getContextMenuItemWithName(ctxtTBMenu, itmTBMenu.Name), ToolStripMenuItem)
            .Visible = visibMnuPrtDirect
            ' The Short flag converts to Boolean, so any nonzero value shows the item as checked.
            .Checked = IcoPerso_DirectPrint(nuIcoPerso)
        End With

        itmTBMenu = CType(MainForm.mnuBarreOutils.DropDownItems(UserButton_Editer + MainForm.mnuBarreOutils.DropDownItems.IndexOf(MainForm._mnuBarOUTIL_0)), ToolStripMenuItem)

        With getContextMenuItemWithName(ctxtTBMenu, itmTBMenu.Name)
            .Visible = visibMnuEdit
        End With


        ' Button 1 runs a configured slot, or opens the menu when the slot has no target name;
        ' buttons 2 and 4 always open the menu.
        Select Case Button
            Case 1 'Clic gauche Exécute le fichier
                If NomButtonPerso(nuIcoPerso) > "" Then
                    BoutonPerso_Exe(nuIcoPerso)
                Else
                    ' NumButtonPerso is set only before the menu appears, so the menu actions that
                    ' follow all work on this slot.
                    NumButtonPerso = nuIcoPerso
                    ctxtTBMenu.Show(Control.MousePosition)
                End If

            Case 2, 4 ' menu utilisateur

                NumButtonPerso = nuIcoPerso
                ctxtTBMenu.Show(Control.MousePosition)

        End Select
    End Sub

    ' Prepare pour le filtrage
    Sub BoutonPerso_Exe(ByRef nuIcoPerso As Short)
        Dim msg As String, DirPrint As Boolean, NomFic As String

        ' The target name and the direct-print flag are read once here and then used by the branch
        ' selected by the type code.
        NomFic = NomButtonPerso(nuIcoPerso)
        ' 3Dec2007
        DirPrint = IcoPerso_DirectPrint(nuIcoPerso)
        Select Case TypButtonPerso(nuIcoPerso)
            Case "PRO"
                load_FicPRO(NomFic) ' lecture des propriétés depuis un fichier

            Case "MLU"
                load_MLU(NomFic) ' Chargement d'une librairie d'unités

            Case "TPL"
                TPL_Charger(NomFic)

            Case "NOT" ' Liste de notes
                ' uRTF selects the RTF engine path or the plain-text editor. In the RTF path, the
                ' engine is initialised, filled with the note and then closed toward either the
                ' printer or the editor, depending on the direct-print flag.
                If uRTF Then
                    Dim vRTF As RTFENGINECOMLib.GrRtfDocumentEngine
                    Dim pRTF As e_periphRTF
                    vRTF = New RTFENGINECOMLib.GrRtfDocumentEngine
                    pRTF = CInt(IIf(DirPrint, _
                                             e_periphRTF.print, _
                                             e_periphRTF.editor))

                    Init_EdRTF(vRTF, "", "")

                    NoteRTF_Editer(NomFic, vRTF)
                    Close_EdRTF(vRTF, pRTF)
                Else
                    NoteTXT_Editer(NomFic, IIf(DirPrint, 1, 0), False)
                End If

            Case "CMB"
                LoadCmb(NomFic, True)  ' appliquer direct ??

            Case "FTR"  ' load ou save d'un filtre
                ' Loads the filter, applies the selection with it, and then clears Ftr_Actif.
                Filtre_Charger(NomFic) ' flag 0, appliquer
                Filtre_Sélection(True, False, False, False)
                Ftr_Actif = False

            Case "WWW" ' ouvrir un site Web
                Ouvrir_Site_Web(NomFic)

            Case "PRG"
                ' The stored path runs as a command line in a normal focused window, which is how
                ' the .EXE and .BAT files accepted by BoutonPerso_init_Prg are started.
                Shell(NomFic, AppWinStyle.NormalFocus)

            Case "TAB"
                OuvreTable(NomFic)

            Case rac & "M"
                ouvreExecMac(NomFic)

            Case rac & "A"
                ' The application name is handed over through the shared NomApplic before the
                ' modal dialog opens.
                NomApplic = NomFic
                G_APPLICATIONS.ShowDialog()


            Case rac & "F"
                loadDATA(NomFic, True)
                ZoomInit(False)

            Case "HLP"
                AppelAide(NomFic)

            Case rac & "D"
                ' GDoc_FullName must be set before GDoc_Load; the direct-print flag then chooses
                ' printer or screen output for the edit.
                GDoc_FullName = NomFic
                GDoc_Load()
                GDoc_Edit(IIf(DirPrint, e_Periph_graph.impr, e_Periph_graph.ecran), False)

            Case "MNU"


            Case rac & "G"
                ' For direct printing, the current display options are saved to a temporary file
                ' and the button's options are loaded and printed. The temporary file is then
                ' reloaded, so the screen keeps its settings. Without direct printing, the
                ' button's options are simply loaded. Both paths end with redess.
                If DirPrint Then
                    SetCurrentCursor(Cursors.WaitCursor)
                    msg = dtrv & "TMP." & rac & "G"
                    OPTGRA_save(msg, False, True)
                    MainMESSAGE("Impression en cours avec affichage " & NomFic, False)
                    OPTGRA_Load(NomFic, 999)
                    MLgraph(e_Periph_graph.impr, "")
                    MainMESSAGE("Impression finie avec affichage " & NomFic, False)
                    OPTGRA_Load(msg, 999)
                    SetCurrentCursor(Cursors.Default)
                Else
                    OPTGRA_Load(NomFic, 0)
                End If
                redess()
        End Select

    End Sub

    Public Sub BoutonPerso_MouseMove(ByRef nuIcoPerso As Short)
        ' Description : Initialise le texte dans la barre de status lors du survol d'une icone
        ' Utilise dans commun dans barOutil_DragDrop()
        ' Généré par l'iteration BarreOutil_Aide

        Dim Tmp As String
        Dim visibPrinter As Boolean
        visibPrinter = IcoPerso_DirectPrint(nuIcoPerso)

        ' This default text is used for slots with no target name. The "G=" and "D=" parts and the
        ' "#-nnn#" tokens are left for MsgNum to turn into the status-bar message.
        Tmp = "G=ClicDroit=ModifierBouton"
        If NomButtonPerso(nuIcoPerso) > "" Then
            Select Case TypButtonPerso(nuIcoPerso)
                Case "PRO" : Tmp = "G=#-546# propriété et appliquer à sélection"
                Case "MLU" : Tmp = "G=#-546# Unités"
                Case "TPL" : Tmp = "G=#-546# cartouche"
                Case "CMB" : Tmp = "G=Générer des combinaisons"
                Case "NOT" : Tmp = "G=" & IIf(visibPrinter, "#-545#", "#-497#") & " note"
                Case "FTR" : Tmp = "G=Afficher par filtre"
                Case "WWW" : Tmp = "G=Ouvrir Site Web"
                Case "TAB" : Tmp = "G=" & IIf(visibPrinter, "#-545#", "#-497#") & " #-710#"
                Case "DOC", rac & "D" : Tmp = "G=" & IIf(visibPrinter, "#-545#", "#-497#") & " #-772#"
                Case "PRG" : Tmp = "G=Lancer logiciel"
                Case rac & "G" : Tmp = "G=" & IIf(visibPrinter, "#-545#", "#-546#") & " #-501#"
                Case rac & "M" : Tmp = "G=Lancer #-624#"
                Case rac & "A" : Tmp = "G=#-497# #-626#"
                Case "HLP" : Tmp = "G=Aide sur ..."
            End Select

            ' For configured slots, the target name and the right-click hint are appended to the
            ' type-specific text.
            Tmp = Tmp & " " & NomButtonPerso(nuIcoPerso) & ", D=ModifierBouton"
        End If

        Dim status As String
        status = MsgNum(Tmp)
        MainMESSAGE(status, False)

    End Sub

    '----------------------- INIT/SAUVE -------------------------------
    '------- initialisation du bouton perso
    Sub BoutonPerso_Chargement()
        ' Description : charge les initialisation des boutons persos
        Dim Ncf As String
        Dim i As Short
        ' A nonzero BOUTON_PERSO_INIT means slots were saved before. BoutonPerso_Sav writes it as
        ' -1, so after any save the next start takes this read path instead of the defaults.
        If GCfgInt(Prog, "BOUTON_PERSO_INIT") Then
            For i = 1 To NbrButtonPerso
                Ncf = "BOUTON_PERSO_" & i
                ' DecompCfgStr reads the type key, with "NUL" as its default, and splits it into
                ' xac. The first part is the type. An empty slot takes its name and icon from the
                ' next two parts instead of from the separate keys.
                DecompCfgStr(Ncf & ".TYP", "NUL")
                TypButtonPerso(i) = xac(1)
                If TypButtonPerso(i) <> "NUL" Then
                    NomButtonPerso(i) = GCfgStr(Prog, Ncf & ".NOM")
                    IcoButtonPerso(i) = GCfgStr(Prog, Ncf & ".ICO")
                    IcoPerso_DirectPrint(i) = GCfgInt(Prog, Ncf & ".DIRECT_PRINT")
                Else
                    NomButtonPerso(i) = xac(2)
                    IcoButtonPerso(i) = xac(3)
                    IcoPerso_DirectPrint(i) = 0
                End If
            Next i
        Else
            ' On a first run, the direct-print flags are cleared and the defaults are applied. The
            ' flag is marked, and every slot is written so the next start reads the configuration
            ' back.
            Mat_raz(IcoPerso_DirectPrint)
            BoutonPerso_InitDefaut()

            WCfgInt(Prog, "BOUTON_PERSO_INIT", -1)
            For i = 1 To NbrButtonPerso
                BoutonPerso_Sav(i)
            Next i
        End If
        ' Every slot is redrawn after loading, whichever branch ran.
        For i = 1 To NbrButtonPerso
            BoutonPerso_Aff(i)
        Next i
    End Sub

    Sub BoutonPerso_Sav(ByRef i As Short)
        ' Description : Ecrit les initialisation des boutons persos
        Dim Ncf As String
        Ncf = "BOUTON_PERSO_" & i
        ' The init flag is rewritten on every save, so saving one slot is enough to make the next
        ' start read the stored configuration.
        WCfgInt(Prog, "BOUTON_PERSO_INIT", -1)
        WCfgStr(Prog, Ncf & ".TYP", TypButtonPerso(i))
        WCfgStr(Prog, Ncf & ".NOM", NomButtonPerso(i))
        WCfgStr(Prog, Ncf & ".ICO", IcoButtonPerso(i))
        ' 3 Dec 2007
        WCfgInt(Prog, Ncf & ".DIRECT_PRINT", IcoPerso_DirectPrint(i))

    End Sub

    '----------------------- ---- -------------------------------
    Sub BoutonPerso_init_nul()
        ' Resets the slot to the empty "NUL" state; BoutonPerso_Aff then shows the blank image and
        ' the install tooltip.
        TypButtonPerso(NumButtonPerso) = "NUL"
        NomButtonPerso(NumButtonPerso) = ""
        IcoButtonPerso(NumButtonPerso) = ""
        IcoPerso_DirectPrint(NumButtonPerso) = 0

        BoutonPerso_Sav(NumButtonPerso)
        BoutonPerso_Aff(NumButtonPerso)
    End Sub

    Sub BoutonPerso_Aff(ByRef i As Short)
        ' Description : Affiche les boutons perso

        Dim message As String
        Dim titre As String
        Dim Drv As String = ""
        Dim Pth As String = ""
        Dim Ext As String = ""
        Dim dfn As Boolean
        Dim visibMnuPrtDirect As Boolean


        titre = "" ' init du titre
        ' DecompNomFic splits the target name so that the tooltips can show just the title part;
        ' titre starts empty in case nothing is extracted.
        DecompNomFic(NomButtonPerso(i), Drv, Pth, titre, Ext)

        ' dfn stays True for configured types. It is cleared for NUL, MNU and unknown types, so
        ' their custom icons are ignored.
        dfn = True
        visibMnuPrtDirect = IcoPerso_DirectPrint(i)
        With MainForm.imgMACRO.Item(i)
            ' Each type sets its default image only when no custom icon is stored. The rac & "G"
            ' case always sets it and leaves dfn True, so a custom icon still replaces it further
            ' down.
            Select Case TypButtonPerso(i)
                Case "PRO"
                    If IcoButtonPerso(i) = "" Then .Image = ICO.imgBTN_prop.Image
                    ' Right(...,3) adds the last three characters of the target name to the
                    ' tooltip.
                    MainForm.ToolTip1.SetToolTip(MainForm.imgMACRO.Item(i), "Appliquer " & titre & " à défaut et sélection " & Right(NomButtonPerso(i), 3))

                Case "MLU"
                    If IcoButtonPerso(i) = "" Then .Image = ICO.imgBTN_MLU.Image
                    MainForm.ToolTip1.SetToolTip(MainForm.imgMACRO.Item(i), "Charger unités: " & titre)

                Case "TPL"
                    If IcoButtonPerso(i) = "" Then .Image = ICO.imgBTN_tpl.Image
                    MainForm.ToolTip1.SetToolTip(MainForm.imgMACRO.Item(i), "Charger cartouche: " & titre)

                Case "NOT"
                    If IcoButtonPerso(i) = "" Then .Image = ICO.imgBTN_NOTE1.Image
                    MainForm.ToolTip1.SetToolTip(MainForm.imgMACRO.Item(i), msgout(IIf(visibMnuPrtDirect, -545, -544)) & " notes " & titre)

                Case "CMB"
                    If IcoButtonPerso(i) = "" Then .Image = ICO.imgBTN_comb.Image
                    MainForm.ToolTip1.SetToolTip(MainForm.imgMACRO.Item(i), "Générer combinaisons:" & titre)

                Case "FTR"
                    If IcoButtonPerso(i) = "" Then .Image = ICO.imgBTN_Filtre.Image
                    MainForm.ToolTip1.SetToolTip(MainForm.imgMACRO.Item(i), "Sélection/Filtre:" & titre)

                Case "WWW"
                    If IcoButtonPerso(i) = "" Then .Image = ICO.imgWWW.Image
                    MainForm.ToolTip1.SetToolTip(MainForm.imgMACRO.Item(i), "Ouvrir " & NomButtonPerso(i))

                Case "PRG"
                    If IcoButtonPerso(i) = "" Then .Image = ICO.imgPRG.Image
                    MainForm.ToolTip1.SetToolTip(MainForm.imgMACRO.Item(i), "Lancer programme " & titre)
                ' document
                Case "DOC", rac & "D"
                    If IcoButtonPerso(i) = "" Then .Image = ICO.imgBTN_NOTE.Image
                    MainForm.ToolTip1.SetToolTip(MainForm.imgMACRO.Item(i), msgout(IIf(visibMnuPrtDirect, -545, -497)) & " document " & titre)

                ' table
                Case "TAB"
                    If IcoButtonPerso(i) = "" Then .Image = ICO.imgBTN_TABLE.Image
                    MainForm.ToolTip1.SetToolTip(MainForm.imgMACRO.Item(i), msgout(IIf(visibMnuPrtDirect, -545, -497)) & " table " & titre)

                Case "NUL"
                    dfn = False
                    .Image = ICO.imgVIERGE.Image
                    MainForm.ToolTip1.SetToolTip(MainForm.imgMACRO.Item(i), "Installer Assistants/Applications/..")

                Case rac & "G" ' option graph
                    .Image = ICO.imgBTN_COLOR.Image
                    MainForm.ToolTip1.SetToolTip(MainForm.imgMACRO.Item(i), msgout(IIf(visibMnuPrtDirect, -545, -546)) & " " & msgout(-501) & " " & titre)
                ' assistant GTC

                Case rac & "M"
                    If IcoButtonPerso(i) = "" Then .Image = ICO.imgRUNMACRO.Image
                    MainForm.ToolTip1.SetToolTip(MainForm.imgMACRO.Item(i), "Lancer assistant " & titre)
                    '-------------------------------------------------------------
                ' application

                Case rac & "A"
                    If IcoButtonPerso(i) = "" Then .Image = ICO.imgFeuilles.Image
                    MainForm.ToolTip1.SetToolTip(MainForm.imgMACRO.Item(i), "Ouvrir application " & titre)
                    '-------------------------------------------------------------
                ' document STD

                Case rac & "F"
                    If IcoButtonPerso(i) = "" Then .Image = ICO.imgTREE_ON.Image
                    MainForm.ToolTip1.SetToolTip(MainForm.imgMACRO.Item(i), "Ouvrir standard " & titre)
                    '-------------------------------------------------------------
                ' aide HTML

                Case "HLP"
                    If IcoButtonPerso(i) = "" Then .Image = ICO.imgBTN_AIDE.Image
                    MainForm.ToolTip1.SetToolTip(MainForm.imgMACRO.Item(i), "Ouvrir aide " & titre)

                Case "MNU"
                    dfn = False

                ' rien de choisi
                Case Else
                    dfn = False

            End Select
        End With
        ' A custom icon is resolved in two steps. If it is not found as given and contains no ":"
        ' or "\", dprg is prefixed; for example, "star.ico" becomes dprg & "star.ico". The image
        ' is loaded only if the resolved file exists; otherwise the default image stays.
        If IcoButtonPerso(i) > "" And dfn Then
            message = IcoButtonPerso(i)
            ' si ce n'est pas une image ayant un chemin d'accès
            If Not FichierExiste(message) And InStr(message, ":") = 0 And InStr(message, "\") = 0 Then
                ' rajout du chemin du fichier par défaut
                message = dprg & message
            End If
            If FichierExiste(message) Then MainForm.imgMACRO.Item(i).Image = System.Drawing.Image.FromFile(message)
        End If
    End Sub
    '----------------------------------------------------------------------------------
    ' GESTION DES USER BUTTONS
    '----------------------------------------------------------------------------------

#Region "Menu btonperso"
    ' Item du menu boutonperso
    Public UserButton_DirecPrint As Byte ' pas de private
    ''' <summary>
    ''' Each field holds a menu offset from _mnuBarOUTIL_0, assigned in call order by
    ''' Init_PopupMnu_UserButtons. Données_STD gets 0, Prop 17, Icone 19, Vider 20, Executer 22,
    ''' Editer 23 and DirecPrint 24; the separators take 18 and 21.
    ''' </summary>
    Private UserButton_Données_STD As Byte
    Private UserButton_Assistant_GTC As Byte
    Private UserButton_Assistant_STD As Byte
    Private UserButton_Application_GTC As Byte
    Private UserButton_Application_STD As Byte
    Private UserButton_Aide As Byte
    Private UserButton_Affichage As Byte
    Private UserButton_Table As Byte

    Private UserButton_Note As Byte
    Private UserButton_Document As Byte
    Private UserButton_Filtre As Byte
    Private UserButton_Programme As Byte
    Private UserButton_Internet As Byte
    Private UserButton_AssCmb As Byte
    Private UserButton_FicMLU As Byte
    Private UserButton_FicCmb As Byte
    Private UserButton_Cartouche As Byte
    Private UserButton_Icone As Byte
    Private UserButton_Vider As Byte
    Private UserButton_Executer As Byte
    Private UserButton_Editer As Byte
    Private UserButton_Prop As Byte
#End Region
    Sub Init_PopupMnu_UserButtons()
        ' i starts at 0, so the first entry reuses the existing anchor item; each later call
        ' inserts a new item and advances i.
        Dim i As Short
        ' FICHIER
        Aj_PopupMnu_UserButtons(i, -775, UserButton_Données_STD)    ' "Données standard"
        Aj_PopupMnu_UserButtons(i, -686, UserButton_Assistant_GTC)    ' "Assistant de création GTC"
        Aj_PopupMnu_UserButtons(i, -687, UserButton_Assistant_STD)    ' "Assistant de création standard"
        Aj_PopupMnu_UserButtons(i, -721, UserButton_Application_GTC)    ' "Application GTC"
        Aj_PopupMnu_UserButtons(i, -722, UserButton_Application_STD)    ' "Application standard"

        ' ?
        Aj_PopupMnu_UserButtons(i, -677, UserButton_Aide)    ' "Rubrique d'aide à installer
        Aj_PopupMnu_UserButtons(i, -501, UserButton_Affichage)    ' "Options d'affichage"
        Aj_PopupMnu_UserButtons(i, -710, UserButton_Table)    ' "Table"
        Aj_PopupMnu_UserButtons(i, -772, UserButton_Document)    ' "Document"
        Aj_PopupMnu_UserButtons(i, -650, UserButton_Note)    ' "Note"
        Aj_PopupMnu_UserButtons(i, -697, UserButton_Filtre)    ' "Filtre de Selection"
        Aj_PopupMnu_UserButtons(i, -636, UserButton_Cartouche)    ' "Cartouche"
        ' Numeric captions in the calls above are converted to strings under Option Strict Off
        ' before MsgNum1 receives them; text captions like this one pass through as written.
        Aj_PopupMnu_UserButtons(i, "logiciel", UserButton_Programme)    ' "Programme"
        Aj_PopupMnu_UserButtons(i, "Internet", UserButton_Internet)    ' "Internet"
        Aj_PopupMnu_UserButtons(i, "Fichier de Combinaisons", UserButton_FicCmb)    ' Association fichier
        Aj_PopupMnu_UserButtons(i, "#-625# de Combinaisons", UserButton_AssCmb)    ' "Association de règles"
        Aj_PopupMnu_UserButtons(i, -538, UserButton_FicMLU)    ' "Unités"
        Aj_PopupMnu_UserButtons(i, -461, UserButton_Prop)    ' "Propriétés"

        ' Separator calls omit IndeX, so they still use up a position but store it in no field.
        Aj_PopupMnu_UserButtons(i, "-")
        Aj_PopupMnu_UserButtons(i, -343, UserButton_Icone)
        Aj_PopupMnu_UserButtons(i, -602, UserButton_Vider)

        Aj_PopupMnu_UserButtons(i, "-")
        Aj_PopupMnu_UserButtons(i, -690, UserButton_Executer)
        Aj_PopupMnu_UserButtons(i, -544, UserButton_Editer)

        Aj_PopupMnu_UserButtons(i, "#-545# directement", UserButton_DirecPrint)

    End Sub

    Sub Aj_PopupMnu_UserButtons(ByRef i As Short _
                                , ByRef caption As String _
                                , Optional ByRef IndeX As Byte = 0)
        Dim itm As ToolStripItem
        With MainForm
            ' When i is 0, nothing is inserted: the anchor item itself is renamed and captioned.
            ' When i is greater than 0, a separator or menu item is inserted right after the
            ' previous entry.
            If i > 0 Then
                If caption = "-" Then
                    itm = New ToolStripSeparator

                Else
                    itm = New ToolStripMenuItem()
                End If
                .mnuBarreOutils.DropDownItems.Insert(i + .mnuBarreOutils.DropDownItems.IndexOf(._mnuBarOUTIL_0), itm)
            End If
            With .mnuBarreOutils.DropDownItems(i + .mnuBarreOutils.DropDownItems.IndexOf(._mnuBarOUTIL_0))
                ' The name ends with the position offset, and BoutonPerso_MouseDown uses that name
                ' to find the same entry in its context-menu copy.
                .Name = "PopupMnu_UserButtons" & i.ToString()
                .Text = MsgNum1(caption)
                .Visible = True
            End With
            ' The handler is removed before it is added, so running the initialisation again does
            ' not attach it twice.
            RemoveHandler .mnuBarreOutils.DropDownItems(i + .mnuBarreOutils.DropDownItems.IndexOf(._mnuBarOUTIL_0)).Click, AddressOf .mnuBarOUTIL_Click
            AddHandler .mnuBarreOutils.DropDownItems(i + .mnuBarreOutils.DropDownItems.IndexOf(._mnuBarOUTIL_0)).Click, AddressOf .mnuBarOUTIL_Click

            ' IndeX receives the position before i is advanced for the next call.
            IndeX = CByte(i)
            i = CShort(i + 1)
        End With
    End Sub


    Sub Click_UserButtons(ByRef IndeX As Short)
        Dim Typ As String
        Dim Nom As String
        ' IndeX is compared with the offsets recorded by Init_PopupMnu_UserButtons, so an entry
        ' moved in that sequence changes the value matched here.
        Select Case IndeX ' Index contenu dans le menu boutonpersos <-> click userbutton

            Case UserButton_Données_STD : BoutonPerso_init_Données_STD()

            Case UserButton_Prop : BoutonPerso_init_PRO() ' Propriétés à importer dans un bouton perso
            Case UserButton_FicMLU : BoutonPerso_init_MLU()

            Case UserButton_Cartouche : BoutonPerso_init_TPL()

            Case UserButton_Assistant_GTC : BoutonPerso_init_Assistant_GTC()
            Case UserButton_Application_GTC : BoutonPerso_init_Application_GTC()

            Case UserButton_Assistant_STD : BoutonPerso_init_Assistant_STD()
            Case UserButton_Application_STD : BoutonPerso_init_Application_STD()

            Case UserButton_Aide : BoutonPerso_init_Aide()

            Case UserButton_Affichage : BoutonPerso_init_OptAff()
            Case UserButton_Table : BoutonPerso_init_Tab()
            Case UserButton_Filtre : BoutonPerso_init_Ftr()
            Case UserButton_Note : BoutonPerso_init_Not()
            Case UserButton_AssCmb : BoutonPerso_init_AssCmb()
            Case UserButton_FicCmb : BoutonPerso_init_FicCmb() ' Associer un fichier de combinaison à une icoPerso
            Case UserButton_Document : BoutonPerso_init_Doc()
            Case UserButton_Programme : BoutonPerso_init_Prg()
            Case UserButton_Internet : BoutonPerso_init_WWW()
            Case UserButton_Icone : BoutonPerso_modif_ico()
            Case UserButton_Vider : BoutonPerso_init_nul()

            Case UserButton_Executer

            Case UserButton_Editer
                ' Edit opens the target in Notepad for assistants and combination files. Template
                ' names with no ":" or "\" are looked up first in dSTANDARD, then in dprg; if
                ' neither holds the file, the bare name is used.
                Typ = TypButtonPerso(NumButtonPerso)
                Select Case Typ
                    Case rac & "M", "CMB", "MLC"
                        Shell("NotePad.exe " & NomButtonPerso(NumButtonPerso), AppWinStyle.MaximizedFocus)

                    Case "TPL"

                        Nom = NomButtonPerso(NumButtonPerso)
                        If InStr(Nom, "\") = 0 And InStr(Nom, ":") = 0 Then
                            If FichierExiste(dSTANDARD & Nom) Then
                                Nom = dSTANDARD & Nom
                            ElseIf FichierExiste(dprg & Nom) Then
                                Nom = dprg & Nom
                            End If
                        End If
                        Shell("NotePad.exe " & Nom, AppWinStyle.MaximizedFocus)
                End Select


            Case UserButton_DirecPrint
                ' Not on the Short switches the flag between 0 and -1. Saving and redrawing keep
                ' the configuration and the tooltip text in line with the new state.
                IcoPerso_DirectPrint(NumButtonPerso) = Not IcoPerso_DirectPrint(NumButtonPerso)
                BoutonPerso_Sav(NumButtonPerso)
                BoutonPerso_Aff(NumButtonPerso)


        End Select
    End Sub

    ' choix d'un fichier de propriétés
    Function Main_ShowOpen_PRO() As String
        ' The pattern rac & "_PRO*" serves as both filter and default extension, with dSTANDARD as
        ' the starting folder; BoutonPerso_init_PRO ignores an empty result.
        Return Main_ShowOpen("Fichier de propriétés|*." & rac & "_PRO*" _
                                , rac & "_PRO*" _
                                , "Charger des propriétés" _
                                , "" _
                                , dSTANDARD)
    End Function
End Module
