' Turns per-mouse-button icon settings into tooltip text and command strings. Each icon has one
' setting per mouse button: S1 is read for the left button, S2 for the middle and S3 for the
' right. ico_Gcfg fills these settings from configuration keys with built-in defaults and sets the
' MainForm tooltips. ini_icoPROP then picks the save/quit set for the calling context and sets a
' form's tooltips, so ico_Gcfg must run first. On a click, the cmd_ functions read DerButtonMouse
' and return a command word; xcmd_PROPDISP and xcmd_NOTE carry out the display and note commands.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module BL_module_interface

    ' Type d'icône :
    ' -------------
    Enum e_icoOPEN
        ''' <summary>
        ''' Icon actions for the open icon. Att01 to Att16 take the values 2 to 17 in order.
        ''' ico_Gcfg builds its defaults from these integer values and casts config numbers back to
        ''' them, so renumbering a member changes what an existing setting selects.
        ''' </summary>
        Nul = 0
        AttTOUT = 1
        Att01 = 2
        Att02 = 3
        Att03 = 4
        Att04 = 5
        Att05 = 6
        Att06 = 7
        Att07 = 8
        Att08 = 9
        Att09 = 10
        Att10 = 11
        Att11 = 12
        Att12 = 13
        Att13 = 14
        Att14 = 15
        Att15 = 16
        Att16 = 17
        UTI = 18
        OptICO = 19
        Folder = 20
        MostRecentJoint = 21
        XML = 22
        Aff = 23
        Tpl = 24
        TabFic = 25
    End Enum
    ''' <summary>
    ''' The same integer-stability rule applies here. Each member except Nul has a tooltip text in
    ''' icoPROPSAVE_ToolTipText_sub and a command word in cmd_icoPROPSAVE.
    ''' </summary>
    Enum e_icoPROPSAVE       ' Type d'icône PropSave
        Nul = 0            ' - NUL
        sauver = 1         ' - Sauver
        Sous = 2           ' - Sous
        Démarrage = 3      ' - Cfg Alim Environ Attache
        Standard = 4       ' - Cfg Alim Environ Standard
        Fermer = 5         ' - Fermer
        Quitter = 6        ' - Quiter
        UTIretour = 7
        XST = 8            ' modif ajout export icone de feuille XST (export config feuille section)
        UTIquitter = 9
        SendTo = 10        ' 20090903
    End Enum
    ''' <summary>
    ''' Used by the quit icon; the ICO_PROPQUIT_* defaults in ico_Gcfg refer to these values.
    ''' </summary>
    Enum e_icoPROPQUIT       ' Type d'icône PropQuit
        Nul = 0            ' - NUL
        Fermer = 1         ' - Fermer
        Quitter = 2        ' - Quiter
        UTI = 3
    End Enum
    ''' <summary>
    ''' Shared by the form display icon (S*_icoPROPDISP) and the MainForm display icon (S*_icoDISP).
    ''' Both map through icoPROPDISP_ToolTipText_sub.
    ''' </summary>
    Enum e_icoPROPDISP       ' Type d'icône PropDisp
        Nul = 0            ' - NUL
        OptionsP = 1         ' - Options 1 + 999
        OptionsP_Tout = 2        ' - Options 999
        OptionsS = 3        ' - Options 2
        Pers = 4            ' - Perso
        Couleurs = 5
        Recadrer = 6       ' modif ajout Recadrer
        Charger = 7        ' Charger 1er Opt Analyse
        Sauver = 8
        Cotations = 9
        TPL_edit = 10
        TPL_chg = 11
        TPL_open = 12
    End Enum
    ''' <summary>
    ''' Used by both note button sets. cmd_icoNOTE maps each member except Nul to an EDITER_
    ''' command, except OptICO, which maps to ENVIRON/2.
    ''' </summary>
    Enum e_icoNOTE
        Nul = 0            ' - NUL
        OptionsP = 1         ' - Options 1 + 999
        OptionsP_Tout = 2        ' - Options 999
        OptionsS = 3        ' - Options 2
        editTXT = 4            ' - EditTXT
        editRTF = 5          ' - EditRTF
        prinTXT = 6       ' - ImprimerTXT
        prinRTF = 7        ' - Imprimer
        OptICO = 8        ' - Options Icônes
        OptionsTXT = 9       ' - Options TXT
        OptionsRTF = 10       ' - Options RTF
        EXCEL = 11
    End Enum

    '------------------------------------------------------------------------------------------------------------------------
    ' INTERFACE GRAPHIQUES
    '------------------------------------------------------------------------------------------------------------------------
    Public S1_icoPROPSAVE As e_icoPROPSAVE
    Public S2_icoPROPSAVE As e_icoPROPSAVE
    Public S3_icoPROPSAVE As e_icoPROPSAVE

    ''' <summary>
    ''' The _AD, _MP and _AS variants hold separate save settings per calling context. ini_icoPROP
    ''' copies one set into S*_icoPSAVE according to HASP_Module.Called.
    ''' </summary>
    Public S1_icoPROPSAVE_AD As e_icoPROPSAVE
    Public S2_icoPROPSAVE_AD As e_icoPROPSAVE
    Public S3_icoPROPSAVE_AD As e_icoPROPSAVE

    Public S1_icoPROPSAVE_MP As e_icoPROPSAVE
    Public S2_icoPROPSAVE_MP As e_icoPROPSAVE
    Public S3_icoPROPSAVE_MP As e_icoPROPSAVE

    Public S1_icoPROPSAVE_AS As e_icoPROPSAVE
    Public S2_icoPROPSAVE_AS As e_icoPROPSAVE
    Public S3_icoPROPSAVE_AS As e_icoPROPSAVE

    ''' <summary>
    ''' The active save set. cmd_icoPROPSAVE reads only these, so they hold meaningful values only
    ''' after ini_icoPROP has copied a set into them.
    ''' </summary>
    Public S1_icoPSAVE As e_icoPROPSAVE
    Public S2_icoPSAVE As e_icoPROPSAVE
    Public S3_icoPSAVE As e_icoPROPSAVE

    ''' <summary>
    ''' Default quit settings. ini_icoPROP copies them into S*_icoPQUIT when no caller-specific set
    ''' is chosen.
    ''' </summary>
    Public S1_icoPROPQUIT As e_icoPROPQUIT
    Public S2_icoPROPQUIT As e_icoPROPQUIT
    Public S3_icoPROPQUIT As e_icoPROPQUIT

    Public S1_icoPROPQUIT_AD As e_icoPROPQUIT
    Public S2_icoPROPQUIT_AD As e_icoPROPQUIT
    Public S3_icoPROPQUIT_AD As e_icoPROPQUIT

    Public S1_icoPROPQUIT_MP As e_icoPROPQUIT
    Public S2_icoPROPQUIT_MP As e_icoPROPQUIT
    Public S3_icoPROPQUIT_MP As e_icoPROPQUIT

    Public S1_icoPROPQUIT_AS As e_icoPROPQUIT
    Public S2_icoPROPQUIT_AS As e_icoPROPQUIT
    Public S3_icoPROPQUIT_AS As e_icoPROPQUIT

    ''' <summary>
    ''' The active quit set that cmd_icoPROPQUIT reads, filled by ini_icoPROP like the active save
    ''' set.
    ''' </summary>
    Public S1_icoPQUIT As e_icoPROPQUIT
    Public S2_icoPQUIT As e_icoPROPQUIT
    Public S3_icoPQUIT As e_icoPROPQUIT

    ''' <summary>
    ''' Display-icon settings for the forms set up by ini_icoPROP. They have no per-caller variants
    ''' and are read directly by cmd_icoPROPDISP.
    ''' </summary>
    Public S1_icoPROPDISP As e_icoPROPDISP
    Public S2_icoPROPDISP As e_icoPROPDISP
    Public S3_icoPROPDISP As e_icoPROPDISP


    ''' <summary>
    ''' Note-icon settings read by cmd_icoPROPNOTE and shown on a form's imgNOTE tooltip. They have
    ''' no per-caller variants.
    ''' </summary>
    Public S1_icoPROPNOTE As e_icoNOTE
    Public S2_icoPROPNOTE As e_icoNOTE
    Public S3_icoPROPNOTE As e_icoNOTE

    ''' <summary>
    ''' Note-icon settings for MainForm.imgNOTE. They are loaded from key ICO_NOTE with the same
    ''' defaults as ICO_PROPNOTE.
    ''' </summary>
    Public S1_icoNOTE As e_icoNOTE
    Public S2_icoNOTE As e_icoNOTE
    Public S3_icoNOTE As e_icoNOTE

    ' 20100217 : ajout  buton
    Public S1_icoOPEN As e_icoOPEN
    ''' <summary>
    ''' Open-icon settings for MainForm.imgOUVR, loaded from key ICO_OPEN.
    ''' </summary>
    Public S2_icoOPEN As e_icoOPEN
    Public S3_icoOPEN As e_icoOPEN

    ''' <summary>
    ''' Display-icon settings for MainForm.imgOptAff, loaded from key ICO_DISP.
    ''' </summary>
    Public S1_icoDISP As e_icoPROPDISP
    Public S2_icoDISP As e_icoPROPDISP
    Public S3_icoDISP As e_icoPROPDISP

    ''' <summary>
    ''' Builds the open icon's tooltip as a prefix from MsgNum1(-497), a colon, then the left,
    ''' middle and right texts joined by single spaces. Each part has its own spaces removed, so
    ''' these separators and any in the prefix are the only spaces left. It must be called again
    ''' whenever S*_icoOPEN change; ico_Gcfg does this after loading them.
    ''' </summary>
    Public Sub IcoOPEN_ToolTipText()
        With MainForm
            .ToolTip1.SetToolTip(.imgOUVR, _
                MsgNum1(-497) & ":" & IcoOPEN_ToolTipText_sub(S1_icoOPEN, CONSTANT.e_MouseButton.LEFT) & " " & _
                            IcoOPEN_ToolTipText_sub(S2_icoOPEN, CONSTANT.e_MouseButton.MIDDLE) & " " & _
                            IcoOPEN_ToolTipText_sub(S3_icoOPEN, CONSTANT.e_MouseButton.RIGHT))
        End With
    End Sub

    ''' <summary>
    ''' Same pattern as the open tooltip, applied to MainForm.imgOptAff using the S*_icoDISP
    ''' settings.
    ''' </summary>
    Public Sub IcoDISP_ToolTipText()
        With MainForm
            .ToolTip1.SetToolTip(.imgOptAff, _
                MsgNum1(-497) & ":" & icoPROPDISP_ToolTipText_sub(S1_icoDISP, CONSTANT.e_MouseButton.LEFT) & " " & _
                                icoPROPDISP_ToolTipText_sub(S2_icoDISP, CONSTANT.e_MouseButton.MIDDLE) & " " & _
                                icoPROPDISP_ToolTipText_sub(S3_icoDISP, CONSTANT.e_MouseButton.RIGHT))
        End With
    End Sub
    ''' <summary>
    ''' Same pattern for MainForm.imgNOTE, but with the literal prefix "Note:" instead of a MsgNum1
    ''' text.
    ''' </summary>
    Public Sub IcoNOTE_ToolTipText()
        With MainForm
            .ToolTip1.SetToolTip(.imgNOTE, _
                "Note:" & icoNOTE_ToolTipText_sub(S1_icoNOTE, CONSTANT.e_MouseButton.LEFT) & " " & _
                          icoNOTE_ToolTipText_sub(S2_icoNOTE, CONSTANT.e_MouseButton.MIDDLE) & " " & _
                          icoNOTE_ToolTipText_sub(S3_icoNOTE, CONSTANT.e_MouseButton.RIGHT))
        End With
    End Sub
    ''' <summary>
    ''' Returns the tooltip fragment for one button setting. It picks a text for ICO, which may hold
    ''' #-n# tokens. When the text is non-blank and a button is given, it prefixes wButon(buton) and
    ''' "=". It then passes the result through MsgNum and Ucase1mot and removes every space.
    ''' </summary>
    Public Function IcoOPEN_ToolTipText_sub(ByVal ICO As BL_module_interface.e_icoOPEN _
                                , Optional ByRef buton As CONSTANT.e_MouseButton = CONSTANT.e_MouseButton.NONE) As String
        ' Stays empty for a value not listed below, so the function returns "" and the caller's
        ' separators still appear.
        Dim s As String = ""
        '--------------------------------------------------------------------------------------
        Select Case ICO
            ' Nul yields a single space. Trim makes it count as blank, so both steps below are
            ' skipped and " " is returned unchanged.
            Case BL_module_interface.e_icoOPEN.Nul
                s = " "
            Case BL_module_interface.e_icoOPEN.AttTOUT
                s = "#-389#"
            Case BL_module_interface.e_icoOPEN.OptICO
                s = "#-344#"
            Case BL_module_interface.e_icoOPEN.Folder
                s = "#-693#"
            Case BL_module_interface.e_icoOPEN.UTI
                s = "#-519# #-552#"
            Case BL_module_interface.e_icoOPEN.Att01
                ' Plain words such as these are joined together in the result, because every space
                ' is removed after the MsgNum step.
                s = "Ancien Encastrement"
            Case BL_module_interface.e_icoOPEN.Att02
                s = "#-534# I"
            Case BL_module_interface.e_icoOPEN.Att03
                s = "Art Pou / Corn"
            Case BL_module_interface.e_icoOPEN.Att04
                s = "att corn / gousset    'att corn par gous"
            Case BL_module_interface.e_icoOPEN.Att05
                s = "att tubes / platine"
            Case BL_module_interface.e_icoOPEN.Att06
                s = "#-520#"
            Case BL_module_interface.e_icoOPEN.Att07
                s = "Enc Pou Pou"
            Case BL_module_interface.e_icoOPEN.Att08
                s = "Enc Pot pou"
            Case BL_module_interface.e_icoOPEN.Att09
                s = "Att tubes / Bride"
            Case BL_module_interface.e_icoOPEN.Att10
                s = "Att tubes / gousset"
            Case BL_module_interface.e_icoOPEN.Att11
                s = "Att tubes / soudures"
            Case BL_module_interface.e_icoOPEN.Att12
                s = "#-534# Tube R"
            Case BL_module_interface.e_icoOPEN.Att13
                s = "#-534# Tube O Plat R"
            Case BL_module_interface.e_icoOPEN.Att14
                s = "#-534# Tube O Plat O"
            Case BL_module_interface.e_icoOPEN.Att15
                s = "#42# "
            Case BL_module_interface.e_icoOPEN.Att16
                s = "groupe boulons cisaillés"
            Case BL_module_interface.e_icoOPEN.MostRecentJoint
                s = "Dernière attache"
            Case BL_module_interface.e_icoOPEN.XML
                s = "Liaison Advance Métal"
                '20101216 ajout Affaire
            Case BL_module_interface.e_icoOPEN.Aff
                s = "#-501#"
            Case BL_module_interface.e_icoOPEN.Tpl
                s = "#-636#"
                '20101216 ajout tableur des fichiers
            Case BL_module_interface.e_icoOPEN.TabFic
                ' Two tokens separated by a space; MsgNum handles the whole string before spaces
                ' are stripped.
                s = "#-710# #-696#"
        End Select
        '--------------------------------------------------------------------------------------
        If Trim(s) > "" And buton <> CONSTANT.e_MouseButton.NONE Then s = wButon(buton) & "=" & s
        '--------------------------------------------------------------------------------------
        If Trim(s) > "" Then s = Replace(Ucase1mot(MsgNum(s, False)), " ", "", 1, -1, CompareMethod.Binary)
        '--------------------------------------------------------------------------------------
        Return s
        '--------------------------------------------------------------------------------------
    End Function

    ''' <summary>
    ''' Prepares a form's save, quit, display and note icons. Unless outil is True, it chooses the
    ''' save/quit set from HASP_Module.Called; otherwise, or for any other caller, it uses the
    ''' default set. It then writes the four tooltips through the late-bound f. That means f must
    ''' expose imgSAVE, imgQUIT, imgDISP and imgNOTE, plus cmbFicBLS when BLS is True and the three
    ''' txtTitre boxes when outil is False.
    ''' </summary>
    Public Sub ini_icoPROP(ByRef f As Object, ByVal attTYP As e_JType _
                            , Optional ByRef BLS As Boolean = False, Optional ByRef outil As Boolean = False)
        Dim loadform As Boolean

        '------------------------------------------------------------------------------------------------------------------------
        If outil = True Then GoTo suite
        ' Each matched caller jumps past the default copy to suite2. A caller value not listed
        ' here falls through to suite, which copies the defaults.
        Select Case HASP_Module.Called
            Case HASP_Module.e_Called.CalledBy_MP
                S1_icoPSAVE = S1_icoPROPSAVE_MP
                S2_icoPSAVE = S2_icoPROPSAVE_MP
                S3_icoPSAVE = S3_icoPROPSAVE_MP

                S1_icoPQUIT = S1_icoPROPQUIT_MP
                S2_icoPQUIT = S2_icoPROPQUIT_MP
                S3_icoPQUIT = S3_icoPROPQUIT_MP
                GoTo suite2
            Case HASP_Module.e_Called.CalledBy_AD
                S1_icoPSAVE = S1_icoPROPSAVE_AD
                S2_icoPSAVE = S2_icoPROPSAVE_AD
                S3_icoPSAVE = S3_icoPROPSAVE_AD

                S1_icoPQUIT = S1_icoPROPQUIT_AD
                S2_icoPQUIT = S2_icoPROPQUIT_AD
                S3_icoPQUIT = S3_icoPROPQUIT_AD
                GoTo suite2
            Case HASP_Module.e_Called.CalledBy_AS
                S1_icoPSAVE = S1_icoPROPSAVE_AS
                S2_icoPSAVE = S2_icoPROPSAVE_AS
                S3_icoPSAVE = S3_icoPROPSAVE_AS

                S1_icoPQUIT = S1_icoPROPQUIT_AS
                S2_icoPQUIT = S2_icoPROPQUIT_AS
                S3_icoPQUIT = S3_icoPROPQUIT_AS
                GoTo suite2
        End Select
' Also reached directly when outil is True, so tool forms always use the default save/quit
' settings.
suite:
        S1_icoPSAVE = S1_icoPROPSAVE
        S2_icoPSAVE = S2_icoPROPSAVE
        S3_icoPSAVE = S3_icoPROPSAVE

        S1_icoPQUIT = S1_icoPROPQUIT
        S2_icoPQUIT = S2_icoPROPQUIT
        S3_icoPQUIT = S3_icoPROPQUIT
suite2:
        '------------------------------------------------------------------------------------------------------------------------
        addTooltipToControl(f.imgSAVE, _
                                icoPROPSAVE_ToolTipText_sub(S1_icoPSAVE, CONSTANT.e_MouseButton.LEFT) & " " & _
                                icoPROPSAVE_ToolTipText_sub(S2_icoPSAVE, CONSTANT.e_MouseButton.MIDDLE) & " " & _
                                icoPROPSAVE_ToolTipText_sub(S3_icoPSAVE, CONSTANT.e_MouseButton.RIGHT), False)
        addTooltipToControl(f.imgQUIT, _
                                icoPROPQUIT_ToolTipText_sub(S1_icoPQUIT, CONSTANT.e_MouseButton.LEFT) & " " & _
                                icoPROPQUIT_ToolTipText_sub(S2_icoPQUIT, CONSTANT.e_MouseButton.MIDDLE) & " " & _
                                icoPROPQUIT_ToolTipText_sub(S3_icoPQUIT, CONSTANT.e_MouseButton.RIGHT), False)

        ' The display tooltip reads S*_icoPROPDISP directly, because no per-caller copy exists for
        ' it.
        addTooltipToControl(f.imgDISP, _
                                MsgOut(-501, "", "", "") & ":" & icoPROPDISP_ToolTipText_sub(S1_icoPROPDISP, CONSTANT.e_MouseButton.LEFT) & " " & _
                                                     icoPROPDISP_ToolTipText_sub(S2_icoPROPDISP, CONSTANT.e_MouseButton.MIDDLE) & " " & _
                                                     icoPROPDISP_ToolTipText_sub(S3_icoPROPDISP, CONSTANT.e_MouseButton.RIGHT), False)
        addTooltipToControl(f.imgNOTE, _
                                "Notes:" & icoNOTE_ToolTipText_sub(S1_icoPROPNOTE, CONSTANT.e_MouseButton.LEFT) & " " & _
                                           icoNOTE_ToolTipText_sub(S2_icoPROPNOTE, CONSTANT.e_MouseButton.MIDDLE) & " " & _
                                           icoNOTE_ToolTipText_sub(S3_icoPROPNOTE, CONSTANT.e_MouseButton.RIGHT), False)

        '-----------------------------------------------------------------------------------------------
        If BLS = True Then
            ' Fills the standard-file list only when the caller asks for it.
            ini_cmbFicBLS(f.cmbFicBLS, attTYP)
        End If
        '-----------------------------------------------------------------------------------------------
        If outil = True Then GoTo fin2
        ' The previous value is saved so it can be restored afterwards. iniLoadForm stays True
        ' during the text writes and Ini_lblOptEd, so code that checks the flag at that point sees
        ' it set.
        loadform = iniLoadForm
        iniLoadForm = True
        ' For the enc type, the title boxes and Ini_lblOptEd are skipped, so the form need not
        ' have those controls.
        If attTYP <> e_JType.enc Then
            f.txtTitre_Etude.Text = Etude
            f.txtTitre_Structure.Text = TitreStructure
            f.txtTitre_Attache.Text = TitreAttache
            '-----------------------------------------------------------------------------------------------
            Ini_lblOptEd(f, True)
        End If
        ' Restores the value from before the call rather than False, so a call made while another
        ' form is loading leaves the flag as it was.
        iniLoadForm = loadform
fin2:
    End Sub

    ''' <summary>
    ''' Fills cmb with a leading MsgOut(-836) entry followed by the sorted base names of the files
    ''' in dSTANDARD that match the attachment type.
    ''' </summary>
    Public Sub ini_cmbFicBLS(ByRef cmb As ComboBox, ByRef attTYP As e_JType)
        Dim dp As Short
        Dim ltab(1000) As String
        Dim lg As Short = 0, FIC As String
        '-----------------------------------------------------
        With cmb
            ' Clearing first keeps repeated calls from adding duplicates.
            .Items.Clear()
            ' This first entry is always present, so index 0 is valid even when no file matches.
            .Items.Add(MsgOut(-836, "", "", ""))
            ' The extension ends with attTYP as two digits. For example, a type value of 3 gives
            ' the pattern *.BLS03.
            FIC = Dir(dSTANDARD & "*.BLS" & VB6.Format(attTYP, "00"))
            ' Dir returns "" when no more files match, which ends the loop. The next name comes
            ' from the argument-less Dir call.
            Do While FIC > ""
                lg += 1
                ' StrDelRight is given 6, the length of a .BLSnn extension, so the list shows
                ' names without it. Entries start at index 1, leaving ltab(0) unused.
                ltab(lg) = StrDelRight(FIC, 6)
                ' Collection stops at 1000 names, the upper bound of ltab, so any further matching
                ' files are left out.
                If lg = 1000 Then
                    GoTo suite
                Else
                    FIC = Dir()
                End If
            Loop
suite:
            ' StrTri is applied only to the first lg entries, so the list order is whatever it
            ' leaves there.
            StrTri(lg, ltab, False)
            For dp = 1 To lg
                .Items.Add(ltab(dp))
            Next
            ' Selects the leading MsgOut entry, not a file.
            .SelectedIndex = 0
        End With

    End Sub

    ''' <summary>
    ''' Tooltip fragment for a save setting. It follows the same pipeline as
    ''' IcoOPEN_ToolTipText_sub: pick text, add a button prefix if non-blank, then apply MsgNum and
    ''' Ucase1mot and remove every space.
    ''' </summary>
    Public Function icoPROPSAVE_ToolTipText_sub(ByVal ICO As BL_module_interface.e_icoPROPSAVE _
                                , Optional ByRef buton As CONSTANT.e_MouseButton = CONSTANT.e_MouseButton.NONE) As String
        ' Remains "" for values outside the Select, which makes the fragment empty.
        Dim s As String = ""
        '--------------------------------------------------------------------------------------
        Select Case ICO
            ' A single space counts as blank, so an unassigned button adds only the caller's
            ' separators.
            Case BL_module_interface.e_icoPROPSAVE.Nul
                s = " "
            Case BL_module_interface.e_icoPROPSAVE.sauver
                s = "#-609#"
            Case BL_module_interface.e_icoPROPSAVE.Sous
                s = "#-609# Sous"
            Case BL_module_interface.e_icoPROPSAVE.Démarrage
                s = "#-609# #-891#"
            Case BL_module_interface.e_icoPROPSAVE.Standard
                s = "#-609# #-890#"
            Case BL_module_interface.e_icoPROPSAVE.Fermer
                s = "#-609# #-691#"
            Case BL_module_interface.e_icoPROPSAVE.Quitter
                s = "#-609# #-591#"
                '21232 retour UTI ajout icone
            Case BL_module_interface.e_icoPROPSAVE.UTIretour
                s = "#-609# UTI"
            Case BL_module_interface.e_icoPROPSAVE.UTIquitter
                s = "#-609# UTI #-591#"
                'modif ajout export icone de feuille XST (export config feuille section)
            Case BL_module_interface.e_icoPROPSAVE.XST
                s = "#-623# XST"
            Case BL_module_interface.e_icoPROPSAVE.SendTo
                s = "#-1006# #-1007#"
        End Select
        '--------------------------------------------------------------------------------------
        If Trim(s) > "" And buton <> CONSTANT.e_MouseButton.NONE Then s = wButon(buton) & "=" & s
        '--------------------------------------------------------------------------------------
        If Trim(s) > "" Then s = Replace(Ucase1mot(MsgNum(s, False)), " ", "", 1, -1, CompareMethod.Binary)
        '--------------------------------------------------------------------------------------
        Return s
        '--------------------------------------------------------------------------------------
    End Function

    ''' <summary>
    ''' Tooltip fragment for a note setting. It uses the same pick, prefix and MsgNum/Ucase1mot
    ''' pipeline and the same space removal.
    ''' </summary>
    Public Function icoNOTE_ToolTipText_sub(ByVal ICO As BL_module_interface.e_icoNOTE _
                                , Optional ByRef buton As CONSTANT.e_MouseButton = CONSTANT.e_MouseButton.NONE) As String
        ' Remains "" for values outside the Select.
        Dim s As String = ""
        '--------------------------------------------------------------------------------------
        Select Case ICO
            Case BL_module_interface.e_icoNOTE.Nul
                s = " "
            Case BL_module_interface.e_icoNOTE.OptionsP
                s = "#-906#"
            Case BL_module_interface.e_icoNOTE.OptionsP_Tout
                s = "#-906# #-472#"
            Case BL_module_interface.e_icoNOTE.OptionsS
                s = "#-907#"
            Case BL_module_interface.e_icoNOTE.editTXT
                s = "Editer Note Txt"
            Case BL_module_interface.e_icoNOTE.editRTF
                s = "Editer Note RTF"
            Case BL_module_interface.e_icoNOTE.prinTXT
                s = "Imprimer Note Txt"
            Case BL_module_interface.e_icoNOTE.prinRTF
                s = "Imprimer Note Rtf"
            Case BL_module_interface.e_icoNOTE.OptICO
                s = "#-344#"
            Case BL_module_interface.e_icoNOTE.OptionsTXT
                s = "Options format TXT"
            Case BL_module_interface.e_icoNOTE.OptionsRTF
                s = "Options format RTF"
            Case BL_module_interface.e_icoNOTE.EXCEL
                s = "Excel"
        End Select
        '--------------------------------------------------------------------------------------
        If Trim(s) > "" And buton <> CONSTANT.e_MouseButton.NONE Then s = wButon(buton) & "=" & s
        '--------------------------------------------------------------------------------------
        If Trim(s) > "" Then s = Replace(Ucase1mot(MsgNum(s, False)), " ", "", 1, -1, CompareMethod.Binary)
        '--------------------------------------------------------------------------------------
        Return s
        '--------------------------------------------------------------------------------------
    End Function

    ''' <summary>
    ''' Tooltip fragment for a display setting. It serves both the form icon and MainForm.imgOptAff
    ''' through the same pipeline.
    ''' </summary>
    Public Function icoPROPDISP_ToolTipText_sub(ByVal ICO As BL_module_interface.e_icoPROPDISP _
                                , Optional ByRef buton As CONSTANT.e_MouseButton = CONSTANT.e_MouseButton.NONE) As String
        ' Remains "" for values outside the Select.
        Dim s As String = ""
        '--------------------------------------------------------------------------------------
        Select Case ICO
            Case BL_module_interface.e_icoPROPDISP.Nul
                s = " "
            Case BL_module_interface.e_icoPROPDISP.OptionsP
                s = "#-906#"
            Case BL_module_interface.e_icoPROPDISP.OptionsP_Tout
                s = "#-906# #-472#"
            Case BL_module_interface.e_icoPROPDISP.OptionsS
                s = "#-907#"
            Case BL_module_interface.e_icoPROPDISP.Pers
                s = "#-724#"
            Case BL_module_interface.e_icoPROPDISP.Couleurs
                s = "#-489#"
            Case BL_module_interface.e_icoPROPDISP.Recadrer
                s = "#-600#"
            Case BL_module_interface.e_icoPROPDISP.Charger
                s = "#-546#"
            Case BL_module_interface.e_icoPROPDISP.Sauver
                s = "#-609#"
            Case BL_module_interface.e_icoPROPDISP.Cotations
                s = "#-447#"
            Case BL_module_interface.e_icoPROPDISP.TPL_edit
                s = "TPL.editer"
            Case BL_module_interface.e_icoPROPDISP.TPL_chg
                s = "TPL.changer"
            Case BL_module_interface.e_icoPROPDISP.TPL_open
                s = "TPL.charger"
        End Select
        '--------------------------------------------------------------------------------------
        If Trim(s) > "" And buton <> CONSTANT.e_MouseButton.NONE Then s = wButon(buton) & "=" & s
        '--------------------------------------------------------------------------------------
        If Trim(s) > "" Then s = Replace(Ucase1mot(MsgNum(s, False)), " ", "", 1, -1, CompareMethod.Binary)
        '--------------------------------------------------------------------------------------
        Return s
        '--------------------------------------------------------------------------------------
    End Function

    ''' <summary>
    ''' Tooltip fragment for a quit setting, using the same pipeline as the other fragment
    ''' functions.
    ''' </summary>
    Public Function icoPROPQUIT_ToolTipText_sub(ByVal ICO As BL_module_interface.e_icoPROPQUIT _
                                , Optional ByRef buton As CONSTANT.e_MouseButton = CONSTANT.e_MouseButton.NONE) As String
        ' Remains "" for values outside the Select.
        Dim s As String = ""
        '--------------------------------------------------------------------------------------
        Select Case ICO
            Case BL_module_interface.e_icoPROPQUIT.Nul
                s = " "
            Case BL_module_interface.e_icoPROPQUIT.Fermer
                s = "#-691#"
            Case BL_module_interface.e_icoPROPQUIT.Quitter
                s = "#-591#"
                '21232 retour UTI ajout icone
            Case BL_module_interface.e_icoPROPQUIT.UTI
                ' After the spaces are removed, this part reads "->UTI".
                s = "-> UTI"
        End Select
        '--------------------------------------------------------------------------------------
        If Trim(s) > "" And buton <> CONSTANT.e_MouseButton.NONE Then s = wButon(buton) & "=" & s
        '--------------------------------------------------------------------------------------
        If Trim(s) > "" Then s = Replace(Ucase1mot(MsgNum(s, False)), " ", "", 1, -1, CompareMethod.Binary)
        '--------------------------------------------------------------------------------------
        Return s
        '--------------------------------------------------------------------------------------
    End Function

    ''' <summary>
    ''' Returns the save command for the last mouse button. DerButtonMouse selects S1, S2 or S3 from
    ''' the active set filled by ini_icoPROP, and the chosen value is mapped to an ENREG_ word.
    ''' </summary>
    Public Function cmd_icoPROPSAVE() As String
        Dim I As e_icoPROPSAVE
        Dim CMD As String = ""
        '--------------------------------------------------------------------------------------
        Select Case DerButtonMouse
            Case CONSTANT.e_MouseButton.LEFT
                I = S1_icoPSAVE
            Case CONSTANT.e_MouseButton.MIDDLE
                I = S2_icoPSAVE
            Case CONSTANT.e_MouseButton.RIGHT
                I = S3_icoPSAVE
        End Select
        '--------------------------------------------------------------------------------------
        Select Case I
            ' All the command words are already upper case, so the final UCase leaves them
            ' unchanged.
            Case BL_module_interface.e_icoPROPSAVE.sauver
                CMD = "ENREG"
            Case BL_module_interface.e_icoPROPSAVE.Sous
                CMD = "ENREG_SOUS"
            Case BL_module_interface.e_icoPROPSAVE.Démarrage
                CMD = "ENREG_STD_BLF"
            Case BL_module_interface.e_icoPROPSAVE.Standard
                CMD = "ENREG_STD_BLS"
            Case BL_module_interface.e_icoPROPSAVE.Fermer
                CMD = "ENREG_QUITTER"
            Case BL_module_interface.e_icoPROPSAVE.Quitter
                CMD = "ENREG_FIN"
                '21232 retour UTI ajout icone
            Case BL_module_interface.e_icoPROPSAVE.UTIretour
                CMD = "ENREG_UTI"
            Case BL_module_interface.e_icoPROPSAVE.UTIquitter
                CMD = "ENREG_UTI_QUITTER"
                'modif ajout export icone de feuille XST (export config feuille section)
            Case BL_module_interface.e_icoPROPSAVE.XST
                CMD = "ENREG_XST"
                'ajout SendTo
            Case BL_module_interface.e_icoPROPSAVE.SendTo
                CMD = "ENREG_SENDTO"
        End Select
        '--------------------------------------------------------------------------------------
        Return UCase(CMD)
    End Function

    ''' <summary>
    ''' Returns the quit command for the last mouse button from the active quit set. Nul, or a
    ''' button other than left, middle or right, yields "".
    ''' </summary>
    Public Function cmd_icoPROPQUIT() As String
        Dim I As e_icoPROPQUIT
        Dim CMD As String = ""
        '--------------------------------------------------------------------------------------
        Select Case DerButtonMouse
            Case CONSTANT.e_MouseButton.LEFT
                I = S1_icoPQUIT
            Case CONSTANT.e_MouseButton.MIDDLE
                I = S2_icoPQUIT
            Case CONSTANT.e_MouseButton.RIGHT
                I = S3_icoPQUIT
        End Select
        '--------------------------------------------------------------------------------------
        Select Case I
            ' Fermer maps to QUITTER and Quitter to QUITTER_FIN; the enum names and command words
            ' are crossed this way by design.
            Case BL_module_interface.e_icoPROPQUIT.Fermer
                CMD = "QUITTER"
            Case BL_module_interface.e_icoPROPQUIT.Quitter
                CMD = "QUITTER_FIN"
                '21232 retour UTI ajout icone
            Case BL_module_interface.e_icoPROPQUIT.UTI
                CMD = "QUITTER_UTI"
        End Select
        '--------------------------------------------------------------------------------------
        Return UCase(CMD)
    End Function

    ''' <summary>
    ''' Returns the display command for the last mouse button, read from S*_icoPROPDISP. The part
    ''' after AFFICHER_ matches the case labels that xcmd_PROPDISP handles; for example,
    ''' OptionsP_Tout gives AFFICHER_OPT1.999.
    ''' </summary>
    Public Function cmd_icoPROPDISP() As String
        Dim I As e_icoPROPDISP
        Dim CMD As String = ""
        '--------------------------------------------------------------------------------------
        Select Case DerButtonMouse
            Case CONSTANT.e_MouseButton.LEFT
                I = S1_icoPROPDISP
            Case CONSTANT.e_MouseButton.MIDDLE
                I = S2_icoPROPDISP
            Case CONSTANT.e_MouseButton.RIGHT
                I = S3_icoPROPDISP
        End Select
        '--------------------------------------------------------------------------------------
        Select Case I
            ' Nul and unmatched buttons fall through every case and return "".
            Case BL_module_interface.e_icoPROPDISP.OptionsP
                CMD = "AFFICHER_OPT1"
            Case BL_module_interface.e_icoPROPDISP.OptionsP_Tout
                CMD = "AFFICHER_OPT1.999"
            Case BL_module_interface.e_icoPROPDISP.OptionsS
                CMD = "AFFICHER_OPT2"
            Case BL_module_interface.e_icoPROPDISP.Pers
                CMD = "AFFICHER_PERS"
            Case BL_module_interface.e_icoPROPDISP.Couleurs
                CMD = "AFFICHER_PEN"
            Case BL_module_interface.e_icoPROPDISP.Recadrer
                CMD = "AFFICHER_ZOOM"
            Case BL_module_interface.e_icoPROPDISP.Charger
                CMD = "AFFICHER_LOAD"
            Case BL_module_interface.e_icoPROPDISP.Sauver
                CMD = "AFFICHER_SAVE"
            Case BL_module_interface.e_icoPROPDISP.Cotations
                CMD = "AFFICHER_COT"
            Case BL_module_interface.e_icoPROPDISP.TPL_edit
                CMD = "AFFICHER_TPL.EDIT"
            Case BL_module_interface.e_icoPROPDISP.TPL_chg
                CMD = "AFFICHER_TPL.CHG"
            Case BL_module_interface.e_icoPROPDISP.TPL_open
                CMD = "AFFICHER_TPL.OPEN"
        End Select
        '--------------------------------------------------------------------------------------
        Return UCase(CMD)
    End Function

    Public Function cmd_icoPROPNOTE() As String
        Dim I As e_icoNOTE

        '--------------------------------------------------------------------------------------
        Select Case DerButtonMouse
            ' Reads the form note set, not the MainForm S*_icoNOTE set.
            Case CONSTANT.e_MouseButton.LEFT
                I = S1_icoPROPNOTE
            Case CONSTANT.e_MouseButton.MIDDLE
                I = S2_icoPROPNOTE
            Case CONSTANT.e_MouseButton.RIGHT
                I = S3_icoPROPNOTE
        End Select
        '--------------------------------------------------------------------------------------
        Return cmd_icoNOTE(I)
    End Function

    ''' <summary>
    ''' Maps a note setting to its command word. The part after EDITER_ matches the case labels in
    ''' xcmd_NOTE; for example, editRTF gives EDITER_EDIT.RTF.
    ''' </summary>
    Public Function cmd_icoNOTE(ByRef ICO As e_icoNOTE) As String
        Dim CMD As String = ""
        '--------------------------------------------------------------------------------------
        Select Case ICO
            Case BL_module_interface.e_icoNOTE.OptionsP
                CMD = "EDITER_OPT1"
            Case BL_module_interface.e_icoNOTE.OptionsP_Tout
                CMD = "EDITER_OPT1.999"
            Case BL_module_interface.e_icoNOTE.OptionsS
                CMD = "EDITER_OPT2"
            Case BL_module_interface.e_icoNOTE.editTXT
                CMD = "EDITER_EDIT.TXT"
            Case BL_module_interface.e_icoNOTE.editRTF
                CMD = "EDITER_EDIT.RTF"
            Case BL_module_interface.e_icoNOTE.prinTXT
                CMD = "EDITER_PRIN.TXT"
            Case BL_module_interface.e_icoNOTE.prinRTF
                CMD = "EDITER_PRIN.RTF"
            Case BL_module_interface.e_icoNOTE.OptICO
                ' The only result here without the EDITER_ prefix.
                CMD = "ENVIRON/2"
            Case BL_module_interface.e_icoNOTE.OptionsTXT
                CMD = "EDITER_OPT.TXT"
            Case BL_module_interface.e_icoNOTE.OptionsRTF
                CMD = "EDITER_OPT.RTF"
            Case BL_module_interface.e_icoNOTE.EXCEL
                CMD = "EDITER_EXCEL"
        End Select
        '--------------------------------------------------------------------------------------
        Return UCase(CMD)
    End Function


    ''' <summary>
    ''' Loads every icon setting. For each key, nomstr holds the default values as space-separated
    ''' integers, DecompCfgStr is called with the key and default, and xai(1..3) are read into the
    ''' left, middle and right fields. xai is shared, so each group is read immediately after its
    ''' own call before the next call overwrites it. The MainForm tooltips are refreshed right after
    ''' their settings load.
    ''' </summary>
    Public Sub ico_Gcfg()
        Dim motcle As String, nomstr As String

        '-------------------------------------------------------------------------------------------------
        motcle = "ICO_PROPSAVE"
        ' The default is "1 4 2": left saves, middle saves as standard, right saves as.
        nomstr = CStr(e_icoPROPSAVE.sauver) & " " & _
                 CStr(e_icoPROPSAVE.Standard) & " " & _
                 CStr(e_icoPROPSAVE.Sous)
        ' The results are read from xai(1) to xai(3), so DecompCfgStr must leave at least three
        ' entries there.
        DecompCfgStr(motcle, nomstr, False, "")
        S1_icoPROPSAVE = xai(1)
        S2_icoPROPSAVE = xai(2)
        S3_icoPROPSAVE = xai(3)

        motcle = "ICO_PROPSAVE_AD"  '20101222
        ' The AD default is "6 4 3", so the left button saves and quits.
        nomstr = CStr(e_icoPROPSAVE.Quitter) & " " & _
                       CStr(e_icoPROPSAVE.Standard) & " " & _
                       CStr(e_icoPROPSAVE.Démarrage)
        DecompCfgStr(motcle, nomstr, False, "")
        S1_icoPROPSAVE_AD = xai(1)
        S2_icoPROPSAVE_AD = xai(2)
        S3_icoPROPSAVE_AD = xai(3)

        motcle = "ICO_PROPSAVE_MP"
        ' The MP default is "7 4 1", so the left button saves and returns to UTI.
        nomstr = CStr(e_icoPROPSAVE.UTIretour) & " " & _
                       CStr(e_icoPROPSAVE.Standard) & " " & _
                       CStr(e_icoPROPSAVE.sauver)
        DecompCfgStr(motcle, nomstr, False, "")
        S1_icoPROPSAVE_MP = xai(1)
        S2_icoPROPSAVE_MP = xai(2)
        S3_icoPROPSAVE_MP = xai(3)

        motcle = "ICO_PROPSAVE_AS"
        nomstr = CStr(e_icoPROPSAVE.Quitter) & " " & _
                       CStr(e_icoPROPSAVE.Standard) & " " & _
                       CStr(e_icoPROPSAVE.sauver)
        DecompCfgStr(motcle, nomstr, False, "")
        S1_icoPROPSAVE_AS = xai(1)
        S2_icoPROPSAVE_AS = xai(2)
        S3_icoPROPSAVE_AS = xai(3)


        motcle = "ICO_PROPQUIT"
        ' This default lists only two values, "1 2", so the right-button value is whatever
        ' DecompCfgStr leaves in xai(3).
        nomstr = CStr(e_icoPROPQUIT.Fermer) & " " & CStr(e_icoPROPQUIT.Quitter)
        DecompCfgStr(motcle, nomstr, False, "")
        S1_icoPROPQUIT = xai(1)
        S2_icoPROPQUIT = xai(2)
        S3_icoPROPQUIT = xai(3)

        motcle = "ICO_PROPQUIT_AD"
        ' The "1 0 2" default puts Nul (0) in the middle slot, so the middle button gets a blank
        ' tooltip and an empty command, and the right button quits.
        nomstr = CStr(e_icoPROPQUIT.Fermer) & " 0 " & CStr(e_icoPROPQUIT.Quitter)
        DecompCfgStr(motcle, nomstr, False, "")
        S1_icoPROPQUIT_AD = xai(1)
        S2_icoPROPQUIT_AD = xai(2)
        S3_icoPROPQUIT_AD = xai(3)

        motcle = "ICO_PROPQUIT_MP"
        nomstr = CStr(e_icoPROPQUIT.Fermer) & " 0 " & CStr(e_icoPROPQUIT.Quitter)
        DecompCfgStr(motcle, nomstr, False, "")
        S1_icoPROPQUIT_MP = xai(1)
        S2_icoPROPQUIT_MP = xai(2)
        S3_icoPROPQUIT_MP = xai(3)

        motcle = "ICO_PROPQUIT_AS"
        nomstr = CStr(e_icoPROPQUIT.Fermer) & " 0 " & CStr(e_icoPROPQUIT.Quitter)
        DecompCfgStr(motcle, nomstr, False, "")
        S1_icoPROPQUIT_AS = xai(1)
        S2_icoPROPQUIT_AS = xai(2)
        S3_icoPROPQUIT_AS = xai(3)

        '----------------------------------------------------------------------------------------------
        motcle = "ICO_PROPDISP"
        ' The default is "1 6 4": options, reframe, personal drawing mode.
        nomstr = CStr(e_icoPROPDISP.OptionsP) & " " & _
                 CStr(e_icoPROPDISP.Recadrer) & " " & _
                 CStr(e_icoPROPDISP.Pers)
        DecompCfgStr(motcle, nomstr, False, "")
        S1_icoPROPDISP = xai(1)
        S2_icoPROPDISP = xai(2)
        S3_icoPROPDISP = xai(3)

        ' A single default, "1 4 5", is shared by the two note keys below.
        nomstr = CStr(e_icoNOTE.OptionsP) & " " & _
                 CStr(e_icoNOTE.editTXT) & " " & _
                 CStr(e_icoNOTE.editRTF)

        motcle = "ICO_PROPNOTE"
        DecompCfgStr(motcle, nomstr, False, "")
        S1_icoPROPNOTE = xai(1)
        S2_icoPROPNOTE = xai(2)
        S3_icoPROPNOTE = xai(3)

        ' Reuses nomstr, which still holds the note default because no assignment happens between
        ' the two note keys.
        motcle = "ICO_NOTE"
        DecompCfgStr(motcle, nomstr, False, "")
        S1_icoNOTE = xai(1)
        S2_icoNOTE = xai(2)
        S3_icoNOTE = xai(3)
        ' Must follow the assignments above, because the tooltip reads the S*_icoNOTE values just
        ' loaded.
        IcoNOTE_ToolTipText()

        motcle = "ICO_OPEN"
        ' The default is "1 19 18": all attachments, icon options, UTI.
        nomstr = CStr(e_icoOPEN.AttTOUT) & " " & _
                     CStr(e_icoOPEN.OptICO) & " " & _
                     CStr(e_icoOPEN.UTI)
        DecompCfgStr(motcle, nomstr, False, "")
        S1_icoOPEN = xai(1)
        S2_icoOPEN = xai(2)
        S3_icoOPEN = xai(3)
        IcoOPEN_ToolTipText()

        motcle = "ICO_DISP"
        ' The default is "1 3 4". It differs from ICO_PROPDISP in the middle slot (OptionsS
        ' instead of Recadrer).
        nomstr = CStr(e_icoPROPDISP.OptionsP) & " " & _
                  CStr(e_icoPROPDISP.OptionsS) & " " & _
                  CStr(e_icoPROPDISP.Pers)
        DecompCfgStr(motcle, nomstr, False, "")
        S1_icoDISP = xai(1)
        S2_icoDISP = xai(2)
        S3_icoDISP = xai(3)
        IcoDISP_ToolTipText()
    End Sub

    ''' <summary>
    ''' Carries out the display command c, which is the part of a cmd_icoPROPDISP result after
    ''' AFFICHER_. With no attachment type, only the OPT1 forms are handled; every other value of c
    ''' is ignored.
    ''' </summary>
    Public Sub xcmd_PROPDISP(ByRef c As String, ByRef attTYP As e_JType)
        ' Here "OPT1" also goes to Disp_Opt1_999, so without a type no single-option view is
        ' reachable.
        If attTYP = e_JType.Aucun Then
            Select Case c
                ' Both the underscore and dotted spellings are accepted, and cmd_icoPROPDISP
                ' produces the dotted one.
                Case "OPT1", "OPT1_999", "OPT1.999"
                    Disp_Opt1_999()
            End Select
        Else
            Select Case c
                Case "TPL.EDIT" : ATT_TPL_Edit(attTYP)
                Case "TPL.CHG" : ATT_TPL_Chg0(attTYP)
                Case "TPL.OPEN" : BL_fenTPL(attTYP)
                ' Toggles dimension display for this type and redraws at once so the change shows.
                Case "COT" : OptAffAtt(attTYP).AffCota = Not OptAffAtt(attTYP).AffCota : redess()
                ' ATT_typ is set before opening options, so the dialog works on this type.
                Case "OPT2" : ATT_typ = attTYP : OptAff_Show(-2147484)
                Case "OPT1" : ATT_typ = attTYP : Disp_Opt1(9999)
                Case "OPT1_999", "OPT1.999" : Disp_Opt1_999()
                ' 1 - x swaps 0 and 1; for example, a value of 1 becomes 0 and 0 becomes 1.
                Case "PERS" : OptAffAtt(attTYP).ModeDessin = 1 - OptAffAtt(attTYP).ModeDessin : redess()
                Case "PEN" : Cfg_Couleurs.ShowDialog()
                ' NoZoomAuto is cleared before the zoom so automatic fitting is allowed again.
                Case "ZOOM" : NoZoomAuto = False : cmdZoom(0, False)
                Case "LOAD" : ATT_OPTGRA_Load(attTYP)
                Case "SAVE" : ATT_OPTGRA_Save(attTYP)
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Opens the type's first template file in Notepad, then reloads it and redraws. Nothing
    ''' happens when the file is absent.
    ''' </summary>
    Public Sub ATT_TPL_Edit(ByRef attTYP As e_JType)

        ' - Ajout Edition Encastrement
        Dim TypName As String
        Dim dbl As Date
        '-----------------------------------------------------------------------
        TypName = BL_TPL_FileName(attTYP, 0)
        ' The existence check guards both the editor launch and the reload.
        If FichierExiste(TypName, False) = True Then
            Aff_Tpl(0) = BL_Tpl(attTYP, 0)
            TPL_FileName(0) = TypName
            dbl = FileDateTime(TypName)
            ' The path is wrapped in quotes so a name with spaces stays one argument.
            ExecCmd("NOTEPAD.EXE """ & TypName & """")
            BL_TPL_FileName(attTYP, 0) = TypName
            TPL_FileName(0) = TypName
            ' Reloads from TPL_FileName(0), set just above, so edits saved in the editor are
            ' picked up before redrawing.
            TPL_Load(0)
            redess()
        End If

    End Sub


    ''' <summary>
    ''' Lets the template picker on f.imgTPL work on a type's two templates. Slots 0 and 1 are
    ''' copied into the shared Aff_Tpl and TPL_FileName arrays, imgTPL_S3 runs, and the arrays are
    ''' copied back to the per-type store before redrawing.
    ''' </summary>
    Public Sub ATT_TPL_Chg(ByRef f As Object, ByRef typ As e_JType)
        Dim i As Short
        '----------------------------------------------------------------------------
        For i = 0 To 1
            Aff_Tpl(i) = BL_Tpl(typ, i)
            TPL_FileName(i) = BL_TPL_FileName(typ, i)
        Next i
        ' Whatever imgTPL_S3 leaves in the shared arrays becomes the type's template selection in
        ' the loop below.
        imgTPL_S3(f.imgTPL, True)
        '----------------------------------------------------------------------------
        For i = 0 To 1
            BL_Tpl(typ, i) = Aff_Tpl(i)
            BL_TPL_FileName(typ, i) = TPL_FileName(i)
        Next i
        redess()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Runs the template window for the type. The tooltip and drawing are refreshed only when
    ''' ML_retour is nonzero afterwards.
    ''' </summary>
    Public Sub ATT_TPL_Open(ByRef f As Object, ByRef typ As e_JType)
        ' 20090924
        BL_fenTPL(typ)
        ' ML_retour is read after BL_fenTPL returns, so it reflects that call.
        If ML_retour <> 0 Then
            imgTPL_ToolTipText(f.imgTPL)
            redess()
        End If
    End Sub

    ''' <summary>
    ''' The template-change path taken by xcmd_PROPDISP for TPL.CHG. Unlike ATT_TPL_Chg, it takes no
    ''' form and calls no picker.
    ''' </summary>
    Public Sub ATT_TPL_Chg0(ByRef typ As e_JType)

        Dim i As Short
        '----------------------------------------------------------------------------
        For i = 0 To 1
            Aff_Tpl(i) = BL_Tpl(typ, i)
            TPL_FileName(i) = BL_TPL_FileName(typ, i)
        Next i



        '----------------------------------------------------------------------------
        For i = 0 To 1
            BL_Tpl(typ, i) = Aff_Tpl(i)
            BL_TPL_FileName(typ, i) = TPL_FileName(i)
        Next i

        redess()

    End Sub

    ''' <summary>
    ''' Carries out note command c, which is the part of a cmd_icoNOTE result after EDITER_. It
    ''' first runs the calculation for the attachment type, then performs the edit, print, export or
    ''' options action. uRTF is saved and restored around the work.
    ''' </summary>
    Public Sub xcmd_NOTE(ByRef c As String, ByVal attTYP As e_JType)
        Dim uRTF0 As Short
        '---------------------------------------------------------------------------------
        uRTF0 = uRTF
        ' With no type given, the current ATT_typ is used, so the calculation below matches the
        ' attachment on screen.
        If attTYP = e_JType.Aucun Then attTYP = ATT_typ

        ' The calculation runs before any note action, so the note reflects current results. enc
        ' and any type not listed run no calculation.
        Select Case attTYP
            Case e_JType.enc
            Case e_JType.Base_Isection
                BLcalcul(False)
            Case e_JType.Clip_AngleSimple
                BL03_module_ArtPou_corn.BL03_calcul()
            Case e_JType.AngleGusset
                BL04_module_AttCORN_Gousset.BL04_calcul()
            Case e_JType.Splice1, e_JType.Splice2
                BL06_module_Eclissage.BL06_calcul()
            Case e_JType.Enc_PouPou
                BL07_Module_EncPouPou.BL07_calcul()
            Case e_JType.TubeBride
                BL09_Module_AttTUBE_Brides.BL09_calcul()
            Case e_JType.TubeGusset
                BL10_Module_AttTUBE_Gousset.BL10_calcul(Nothing)
            Case e_JType.TubeSoudure
                BL11_Module_AttTUBE_Soudés.BL11_calcul()
        End Select

        ' OPT1 and OPT2 set ATT_typ before opening their dialogs; OPT1.999 does not.
        Select Case c
            Case "OPT1"
                BLimpr_Direct = True
                ATT_typ = attTYP
                Note_Opt1()
            Case "OPT1.999"
                BLimpr_Direct = True
                Note_Opt1_999()
            Case "OPT2"
                ATT_typ = attTYP
                BLimpr_Direct = True
                OptEd_Show(-2147484)
            Case "EDIT.TXT"
                ' uRTF decides the note format for generNdcAss, and the e_periphRTF argument
                ' chooses between editor, printer and Excel output.
                uRTF = False
                generNdcAss(e_periphRTF.editor)
            Case "EDIT.RTF"
                uRTF = True
                generNdcAss(e_periphRTF.editor)
            Case "PRIN.TXT"
                uRTF = False
                generNdcAss(e_periphRTF.print)
            Case "PRIN.RTF"
                uRTF = True
                generNdcAss(e_periphRTF.print)
            Case "OPT.TXT"
                Cfg_Ed.ShowDialog()
            Case "OPT.RTF"
                RTF_Options.ShowDialog()
            Case "EXCEL"
                uRTF = False
                generNdcAss(e_periphRTF.EXCEL)
        End Select
        ' Runs after every branch, including unmatched commands, so uRTF always ends as it began.
        uRTF = uRTF0

    End Sub

End Module
