Option Strict Off
Option Explicit On

Imports RTFENGINECOMLib
Imports RTFENGINECOMLib.GrRtfEnginePaperSizeConstants
Imports RTFENGINECOMLib.GrRtfEngineImageFormatConstants
Imports RTFENGINECOMLib.GrRtfEngineImageSizeConstants
Imports RTFENGINECOMLib.GrRtfEngineFontStyleConstants

Partial Module RTF_module

#Region "unités"

    '%%DD les unités sont chargées sur le fichier état.APP par tpl_cfgUnite
    '    mais on doit aussi pouvoir les charger par fichier défini par déplacement dans les sous-tables
    Public Sub load_MLU(ByRef f As String)
        Dim file1 As Short
        Dim aa As String
        Dim tb As t_tabunit
        Dim k, kk As Short
        Dim bb(10) As String
        Dim totab As Short
        Dim bbcp As String
        Dim Tab As String

        ' A missing file leaves all current units unchanged.
        If Not FichierExiste(f, True) Then Exit Sub

        file1 = FreeFile()
        FileOpen(file1, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        Do While Not (EOF(file1))

            'lecture dans le fichier état.APP
            aa = LineInput(file1)
            If aa > "" Then
                'lecture d'une ligne unite
                DecompString(aa, " ", 0, bb, totab, True)
                ' Only fields 3 (label) and 6 (title) are unquoted, since k takes just the values
                ' 3 and 6.
                For k = 3 To 6 Step 3
                    bbcp = bb(k)
                    If StrLeft(bbcp, """", False) Then bbcp = Mid(bbcp, 2)
                    If StrRight(bbcp, """", False) Then bbcp = StrDelRight(bbcp, 1)
                    ' Fields are split on spaces, so a quote inside a label stands for a space.
                    ' For example, "kN"m" becomes kN m.
                    bbcp = Replace(bbcp, """", " ", 1, -1, CompareMethod.Binary)
                    bb(k) = bbcp
                Next

                With tb
                    ' Val yields 0 for a missing or non-numeric field.
                    .coef = Val(bb(2))
                    .Label = bb(3)
                    .Forma = bb(4)
                    .RTFwidth = Val(bb(5))
                    .titre = bb(6)
                    .TXTwidth = Val(bb(7))
                End With
                Tab = bb(1)

                ' Keys not listed below are ignored, so a file may hold other lines. A key that
                ' appears twice keeps its last value.
                Select Case Tab
                    'unité des tableaux

                    Case "DIS" : RTF_cvDIS = tb 'Espace entre deux barres w
                    Case "DEN" : RTF_cvDEN = tb ' masse volumique,
                    Case "DIM" : RTF_cvDIM = tb ' L1 L1,
                    Case "DIMBA" : RTF_cvDIMba = tb ' L1 barre d'appui
                    Case "DEP" : RTF_cvDEP = tb ' déplacement
                    Case "EFS" : RTF_cvEFS = tb ' efforts
                    Case "EFL" : RTF_cvEFL = tb ' efforts linéaires
                    Case "PRS" : RTF_cvPRS = tb ' pression s normale
                    Case "PRSBA" : RTF_cvPRSba = tb ' pression s normale barre d'appui
                    Case "EFP" : RTF_cvEFP = tb ' efforts 2D 
                    Case "MOM" : RTF_cvMOM = tb ' moments 2D
                    Case "SRF" : RTF_cvSRF = tb ' surface
                    Case "PRX" : RTF_cvPRX = tb ' rayon de giration
                    Case "PRU" : RTF_cvPRU = tb ' inertie de flexion
                    Case "PDS" : RTF_cvPDS = tb 'pds banbda
                    Case "SEC" : RTF_cvSEC = tb 'sec banbda
                    Case "VOL" : RTF_cvVOL = tb 'vol banbda
                    Case "PNT"
                        ' A percent unit given with coefficient 1 is forced to 100. PNT_DEF
                        ' applies the same rule, so keep both in step.
                        If (tb.coef = 1) And (tb.Label = "%") Then tb.coef = 100
                        RTF_cvPNT = tb 'pnt banbda
                    Case "ROT" : RTF_cvROT = tb ' rotation
                    Case "VIT" : RTF_cvVIT = tb ' vitesse
                    Case "VLV" : RTF_cvVLV = tb ' v/√(LVs)
                    Case "DIM3" : RTF_cvDIM3 = tb ' L2 L2 Dimensions
                    Case "DIM4" : RTF_cvDIM4 = tb ' L3 L3 Dimensions

                        'unites par défault pour les tableaux
                    Case "DEN_DEF" : RTFdef_cvDEN = tb
                    Case "DIS_DEF" : RTFdef_cvDIS = tb
                    Case "DIM_DEF" : RTFdef_cvDIM = tb
                    Case "DIMBA_DEF" : RTFdef_cvDIMBA = tb
                    Case "DEP_DEF" : RTFdef_cvDEP = tb
                    Case "EFS_DEF" : RTFdef_cvEFS = tb
                    Case "EFL_DEF" : RTFdef_cvEFL = tb
                    Case "PRS_DEF" : RTFdef_cvPRS = tb
                    Case "PRSBA_DEF" : RTFdef_cvPRSba = tb
                    Case "EFP_DEF" : RTFdef_cvEFP = tb
                    Case "MOM_DEF" : RTFdef_cvMOM = tb
                    Case "SRF_DEF" : RTFdef_cvSRF = tb
                    Case "PRX_DEF" : RTFdef_cvPRX = tb
                    Case "PRU_DEF" : RTFdef_cvPRU = tb
                    Case "PDS_DEF" : RTFdef_cvPDS = tb
                    Case "SEC_DEF" : RTFdef_cvSEC = tb
                    Case "VOL_DEF" : RTFdef_cvVOL = tb
                    Case "PNT_DEF"
                        If (tb.coef = 1) And (tb.Label = "%") Then tb.coef = 100
                        RTFdef_cvPNT = tb
                    Case "ROT_DEF" : RTFdef_cvROT = tb
                    Case "VIT_DEF" : RTFdef_cvVIT = tb
                    Case "VLV_DEF" : RTFdef_cvVLV = tb
                    Case "DIM3_DEF" : RTFdef_cvDIM3 = tb 'L2 L2 Dimensions
                    Case "DIM4_DEF" : RTFdef_cvDIM4 = tb 'L3 L3 Dimensions

                End Select
            End If
        Loop
        FileClose(file1)
    End Sub

    Public Function Main_ShowOpen_MLU() As String
        Main_ShowOpen_MLU = Main_ShowOpen("#-538#|*.MLU", "MLU", "Charger des unités", "", dSTANDARD, "", False, False)
    End Function

    Public Function Main_ShowSave_MLU() As String
        Main_ShowSave_MLU = Main_ShowSave("", "#-538#|*.MLU", "MLU", "Sauver les unités", dSTANDARD)
    End Function

#End Region

#Region "managing rtf"

    Public Sub RTFTab_LineDIM3(ByRef rtf As GrRtfDocumentEngine, ByVal LineTitle As String, ByVal v As Single, Optional ByVal Comment As String = "", Optional ByVal nucolbold As Short = 0)
        RTFTab_Line(rtf, LineTitle, FormatDIM3(v), Unit_DIM3(), Comment, nucolbold, "")
    End Sub

    Public Function val_mm(ByVal e_mm As Single) As Single
        ' Millimetres are turned into the base length before the DIM unit is applied. For example,
        ' 250 gives 0.25.
        val_mm = DBLval(valDIM(e_mm / 1000, False, False))
    End Function

#End Region

#Region "les différents éditeurs vignette et constructeur de pages"

    Public Sub Ed_FicNota(ByVal fic0 As String, Optional ByRef rtf As GrRtfDocumentEngine = Nothing)
        Dim f As String
        Dim ch, rub As String
        Dim file1 As Short
        Dim contraint As Boolean
        'rechercher un fichier adapté à la configuration user
        f = FichierDossiers("USER_" & fic0, True, True, True)
        If f = "" Then
            'recherche fichier standard
            f = FichierDossiers(fic0, True, True, True)
            If f = "" Then
                'pas de fichier édition de l'abat son du fichiers standard
                Exit Sub
            End If
        End If
        file1 = FreeFile()
        FileOpen(file1, f, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        Do While Not (EOF(file1))
            ch = LineInput(file1)
            If Not StrLeft(ch, "'", False) Then 'ligne pas une ligne de commentaire
                'dans la notification devant prnif on a besoin de savoir si on edite après recup des contraintes
                contraint = StrLeft(ch, "PRNIF{", False)
                ch = TPL_ReplaceCode(GRAPH.e_Periph_graph.ecran, ch)
                ' A lone "." in the template gives an intentionally empty line.
                If ch = "." Then ch = ""
                ' PRNIF lines that expand to nothing are dropped. Any other line is printed even
                ' when empty, which gives a blank line.
                If (contraint And ch > "") Or Not contraint Then rtfPRINT(rtf, ch, True, False, False)
            End If
        Loop
        FileClose(file1)
    End Sub

#End Region

    Function UvalDIM(ByVal v As Single) As Single
        UvalDIM = DBLval(valDIM(v, False, False))
    End Function

    Public Function RTF_replaceSYM(ByRef w As String) As String
        Dim v As String

        v = w
        ' This makes a plain-text form of an RTF fragment: the sigma symbol becomes the word SIGMA
        ' and the subscript control words are removed. "\sub " includes its delimiting space.
        v = Replace(v, RTFsymbol_sig, "SIGMA", 1, -1, CompareMethod.Binary)
        v = Replace(v, "\sub ", "", 1, -1, CompareMethod.Binary)
        v = Replace(v, "\nosupersub", "", 1, -1, CompareMethod.Binary)

        RTF_replaceSYM = v
    End Function

    'test reussite de l'ouverture dllRTF en memoire
    'on suppose c'est pas que le problème viendra ensuite de la non libération
    'le test se fait en ouvrant un éditeur boudiné que l'on referme aussitot
    Public Function test_dllRTF_inMemory(ByVal NoAffMsg As Boolean) As Boolean
        Dim RTF2 As GrRtfDocumentEngine

        ' Only Init_EdRTF runs under the error handler. A failure returns False and shows the
        ' error number unless NoAffMsg is set.
        RTF2 = New GrRtfDocumentEngine
        On Error GoTo nOK
        Call Init_EdRTF(RTF2, "", "")
        On Error GoTo 0
        RTF2.CloseDocument(False)
        RTF2 = Nothing
        test_dllRTF_inMemory = True
LIBoK:
        Exit Function

nOK:
        test_dllRTF_inMemory = False
        If Not NoAffMsg Then
            MsgBox("erreur " & Err.Number & " sur test d'ouverture de note au format RTF")
        End If
        ' Resume clears the pending error before leaving.
        Resume LIBoK

    End Function

    Public Sub RTF_addPRNSCR(ByRef rtf As GrRtfDocumentEngine, ByVal img As System.Drawing.Image, Optional ByVal Landscape As Boolean = False)
        Dim wp As Double
        Dim hp As Double
        Dim img0 As System.Drawing.Image
        Dim fic As String

        If Not uRTF Then Exit Sub

        img0 = img.Clone
        ' Every call overwrites the same JPEG file in dtrv before it is embedded.
        fic = dtrv & "PrintScreen.jpg"
        ' A landscape shot in a portrait document is turned a quarter turn so it can fill the page
        ' height. The turn is done on the clone, so the main view's background image is left as it
        ' was.
        If Landscape And Not RTF_Landscape Then img0.RotateFlip(System.Drawing.RotateFlipType.Rotate270FlipNone)
        'sauve et récupère le fichier image du printscreen
        ' Through a file stream, whose path the runtime maps as it does the engine's; the image
        ' library alone takes a Windows path as a file name.
        Using st As New IO.FileStream(fic, IO.FileMode.Create)
            img0.Save(st, Imaging.ImageFormat.Jpeg)
        End Using

        'détermine la hauteur du printscreen pour la largeur maxi de l'éditeur RTF
        wp = rtf.GetMaximalAvailableWidth
        ' Height keeps the image aspect ratio at full text width. For example, an 800×600 shot at
        ' width 16 gives 12.
        hp = wp * img0.Height / img0.Width
        If Landscape And Not RTF_Landscape Then
            If RTF_PaperSize = gtf_EOSLANDSCAPE_A4 Then
                ' For a turned shot, the aspect-ratio height is replaced by a fixed multiple of
                ' the width: width times √2 (the A4 side ratio) on A4 landscape paper, and half
                ' that otherwise. For example, a width of 17 gives 24.04 or 12.02.
                hp = rtf.GetMaximalAvailableWidth * Math.Sqrt(2)
            Else
                hp = rtf.GetMaximalAvailableWidth * Math.Sqrt(2) / 2
            End If
        End If
        'ajoute le printscreen dans l'éditeur rtf
        rtf.WriteImageC(fic, gtf_EIF_JPG, gtf_EIS_FIXED, wp, hp, 0, True, 100, 100)
        ' The turned shot takes up the page, so the next output starts on a fresh page.
        If Landscape And Not RTF_Landscape Then rtf.WritePageJump()
        img0.Dispose()
    End Sub

    Public Sub rtf_MAINprnscr(ByRef rtf As GrRtfDocumentEngine, Optional ByVal Landscape As Boolean = False)
        RTF_addPRNSCR(rtf, MainForm.GRAPH.BackgroundImage, Landscape)
    End Sub

    Public Sub rtf_MAINprnscr_Portrait(ByRef rtf As GrRtfDocumentEngine)
        Dim landscape As Boolean

        landscape = False
        RTF_addPRNSCR(rtf, MainForm.GRAPH.BackgroundImage, landscape)
    End Sub
    Public Sub rtf_MAINprnscr_Landscape(ByRef rtf As GrRtfDocumentEngine)
        Dim landscape As Boolean

        landscape = True
        RTF_addPRNSCR(rtf, MainForm.GRAPH.BackgroundImage, landscape)
    End Sub

    Public Sub RTF_msg_DllNoLoaded()
        Dim msg As String

        msg = msgout(-978, Err.Number & " (" & Err.Description & ")" & vbCr, "", "") & vbCr & vbCr & _
              msgout(-983, "", "", "") & vbCr & vbCr & _
              msgout(-979, "", "", "") & vbCr & vbCr & _
              msgout(-980, VersionWelvidex, "", "") & vbCr & _
              msgout(-981, "", "", "") & vbCr & _
              msgout(-982, "", "", "")
        MsgBox(msg, , "Edition au format RTF")
    End Sub

    Public Sub Ini_Notations()
        Dim tt As Short

        tt = RTF_Notations
        ' A setting of 0 means the notation follows the steel code: EC gives 2, and FR or unknown
        ' gives 1. Any other code leaves 0, which falls through to AFNOR notation.
        If tt = 0 Then
            Select Case SteelCode
                Case e_GARBEROSteelCode.EC : tt = 2
                Case e_GARBEROSteelCode.FR : tt = 1
                Case e_GARBEROSteelCode.unknown : tt = 1
            End Select
        End If

        'On tient compte du cas particulier du niveau de notation qui est différent entre
        'les niveaux EC et FR.
        CH_Txy = "Txy"
        'en norme EC
        If tt = 2 Then
            CH_MyEd = "M" + RTFindice("y,Ed")
            CH_MzEd = "M" + RTFindice("z,Ed")
            CH_VEd = "V" + RTFindice("Ed")
            CH_NEd = "N" + RTFindice("Ed")

        Else    'en norme AFNOR
            CH_MyEd = "Mz"
            CH_MzEd = "My"
            CH_VEd = "Ty"
            CH_NEd = "Nx"

        End If

    End Sub


    Public Function RTF_DLLpath() As String
        Dim antiBug As GrRtfDocumentEngine

        ' An engine instance is created first so the COM library is loaded in the process before
        ' DLLPath runs. It is released right after.
        antiBug = New GrRtfDocumentEngine
        RTF_DLLpath = DLLPath("RTFEngineCOM0301.dll")
        antiBug = Nothing
    End Function

#Region "mise en page et style des notes"

    Public Sub RubricStyle_ShowDialog(ByRef style As Rubric)
        Dim d As MX_RubricStyle
        d = MX_RubricStyle
        d.Style = style
        d.ShowDialog()
        ' The style is replaced only when the dialog is confirmed. Cancelling keeps the caller's
        ' style.
        If d.Ok Then style = d.Style
        d = Nothing
    End Sub

    Public Function Main_ShowSaveRTF(Optional ByRef DefaultFileName As String = "") As String

        Main_ShowSaveRTF = Main_ShowSave(DefaultFileName, "Fichier format RTF|*.RTF", "RTF", _
                                        "Edition au format RTF", disc)
    End Function

#End Region

    ' style des notes 
    Partial Structure ReportStyle

        ' name of report style
        Dim Name As String       'report style name

        ' style des vignettes RUBRIC_0 ou RUBRIC_P
        Dim NeverRubricsNames As Boolean 'La première rubrique du CAS 0 s'appelle "0"
        Dim RubricName As String         'Libellé par défaut pour les rubriques 0,x et U

        'Largeur de colonne  par type de tableaux
        Dim colGRP_LstbarWidth As Single
        Dim colCAS_NameWidth As Single  ' Tableau des cas de charges
        Dim colCAS_TitleWidth As Single
        Dim colSTR_NameWidth As Single  'Tableau des strs
        Dim colSTR_TitleWidth As Single

        Dim colSEC_NameWidth As Single  'Tableau des sections IPE, HEB ...
        Dim colMAT_NameWidth As Single  'Tableau des matériaux
        'Sauts de lignes sur les STR
        Dim linSTR_once As Boolean      'retours à la ligne que pour la 1ere colonne de STRs

        Public Sub GCfg()
            Dim ss As String

            ' All keys sit under the style name followed by ".NOTESTYLE.", so styles with
            ' different names do not overwrite each other.
            ss = Name + ".NOTESTYLE."

            NeverRubricsNames = CBool(GCfgInt(Prog, ss + "NEVER_RUBRICNAMES", 0))
            RubricName = GCfgStr(Prog, ss + "RUBRICNAMES", "", False)

            GCfgLstSng(Prog, ss + "COLGRP_WIDTHS", "5 5", colGRP_NameWidth, colGRP_LstbarWidth, 0, 0, 0, 0, 0)
            GCfgLstSng(Prog, ss + "COLCAS_WIDTHS", "2 7", colCAS_NameWidth, colCAS_TitleWidth, 0, 0, 0, 0, 0)
            GCfgLstSng(Prog, ss + "COLSTR_WIDTHS", "3 5", colSTR_NameWidth, colSTR_TitleWidth, 0, 0, 0, 0, 0)
            GCfgLstSng(Prog, ss + "COLSEC_WIDTHS", "5", colSEC_NameWidth, 0, 0, 0, 0, 0, 0)
            GCfgLstSng(Prog, ss + "COLMAT_WIDTHS", "3", colMAT_NameWidth, 0, 0, 0, 0, 0, 0)

            GCfgLstBln(Prog, ss + "LINSTR", CStr(CShort(linSTR_once)), linSTR_once)
        End Sub

        'sauvegarde d'un style de note
        Public Sub SaveNote(ByVal nu As Short)

            'Option de mise en page note
            PrintLine(nu)
            PrintLine(nu, "WITH REPORTSTYLE")
            PrintLine(nu, ".NAME              ", Name)

            PrintLine(nu, ".NEVER_RUBRICNAMES ", CShort(NeverRubricsNames))
            ' Fields in the saved file are space-separated, so spaces in the rubric name are
            ' written as '*'. Whatever reads this back must turn them into spaces again.
            PrintLine(nu, ".RUBRICNAMES       ", Replace(RubricName, " ", "*", 1, -1, CompareMethod.Binary)) 'au cas où <> "0,x et U"

            ' Unused slots in each list are filled with -2147484. In the integer list below they
            ' are filled with 32767.
            PrintLstSng(nu, ".COLGRP_WIDTHS ", colGRP_NameWidth, colGRP_LstbarWidth, -2147484, -2147484, -2147484, -2147484, -2147484, -2147484)
            PrintLstSng(nu, ".COLCAS_WIDTHS ", colCAS_NameWidth, colCAS_TitleWidth, -2147484, -2147484, -2147484, -2147484, -2147484, -2147484)
            PrintLstSng(nu, ".COLSTR_WIDTHS ", colSTR_NameWidth, colSTR_TitleWidth, -2147484, -2147484, -2147484, -2147484, -2147484, -2147484)
            PrintLstSng(nu, ".COLSEC_WIDTHS ", colSEC_NameWidth, -2147484, -2147484, -2147484, -2147484, -2147484, -2147484, -2147484)
            PrintLstSng(nu, ".COLMAT_WIDTHS ", colMAT_NameWidth, -2147484, -2147484, -2147484, -2147484, -2147484, -2147484, -2147484)

            PrintLstInt(nu, ".LINSTR ", CShort(linSTR_once), 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767, 32767)
            PrintLine(nu)
        End Sub

        Public Sub WCfg()
            Dim ss As String 'section dans fichier de config

            ss = Name + ".NOTESTYLE."

            WCfgStr(Prog, ss + "NEVER_RUBRICNAMES", CStr(CShort(NeverRubricsNames)), False)
            WCfgStr(Prog, ss + "RUBRICNAMES", RubricName, False)

            WCfgLstSng(Prog, ss + "COLCAS_WIDTHS", colCAS_NameWidth, colCAS_TitleWidth, 0, 0, 0, 0, 0)
            WCfgLstSng(Prog, ss + "COLGRP_WIDTHS", colGRP_NameWidth, colGRP_LstbarWidth, 0, 0, 0, 0, 0)
            WCfgLstSng(Prog, ss + "COLSTR_WIDTHS", colSTR_NameWidth, colSTR_TitleWidth, 0, 0, 0, 0, 0)
            WCfgLstSng(Prog, ss + "COLSEC_WIDTHS", colSEC_NameWidth, 0, 0, 0, 0, 0, 0)
            WCfgLstSng(Prog, ss + "COLMAT_WIDTHS", colMAT_NameWidth, 0, 0, 0, 0, 0, 0)

            WCfgLstBln(Prog, ss + "LINSTR", linSTR_once, False, False, False, False, False, False, False, False, False, False)
        End Sub

    End Structure

    Public Sub ReportStyle_ShowDialog(ByRef style As ReportStyle)
        Dim d As MX_ReportStyle
        d = MX_ReportStyle
        d.Style = style
        d.ShowDialog()
        If d.Ok Then style = d.Style
        d = Nothing
    End Sub

    Public Sub Batch_PRNSCR(ByRef rtf As GrRtfDocumentEngine, _
                            ByVal prnscr As PrnScrFormat, _
                            ByVal PRNSCR_file As String, _
                    Optional ByVal nucas As Integer = -2147484)
        Dim initCFG As Boolean
        Dim p As String
        Dim ocfg As String
        Dim ext As String
        Dim s As Short
        Dim nu As Short


        initCFG = True
        ext = "." & rac & "G"
        ocfg = dtrv & "Temp" & ext
        'détermine le nom de fichier état pour le graphique affiché
        p = ""
        If PRNSCR_file > "" Then
            p = PRNSCR_file
            ' A bare name is looked up in dSTANDARD and gets the graphic-state extension if it
            ' lacks one. For example, frame becomes dSTANDARD & "frame" & ext.
            If InStr(p, ":") = 0 And InStr(p, "\") = 0 Then p = dSTANDARD & p
            If Not StrRight(p, ext, False) Then p = p + ext
            ' If the named state file does not exist, the screenshot is taken with the current
            ' graphic state, and nothing is saved or reloaded.
            initCFG = Not FichierExiste(p, True)
        End If

        'sauvegarde le fichier par defaut de l'état graphique ou du tableau
        If Not initCFG Then
            ' The current state goes to a temporary file before the requested one is loaded, so it
            ' can be put back at the end.
            OPTGRA_save(ocfg, False, False)
            OPTGRA_load(p, False)
        End If
        'met à jour le tableau affiché s'il y a mofif du fichier état ou du cas de charge
        s = CShort(COMMUN.GOAffCha)
        nu = COMMUN.NuCasActif
        ' -2147484 means no case was given, and the active case is then left as it is.
        If nucas <> -2147484 Then
            COMMUN.GOAffCha = e_AffEff_Cha.casactif
            COMMUN.NuCasActif = nucas
        End If
        ' The view must be redrawn before the capture, or the screenshot would show the previous
        ' state.
        Batch_Redess()
        Select Case prnscr
            Case PrnScrFormat.Portrait
                rtf_MAINprnscr_Portrait(rtf)
                rtfSTL(rtf, 2)
            Case PrnScrFormat.Landscape
                rtf_MAINprnscr_Landscape(rtf)
        End Select
        COMMUN.GOAffCha = s
        COMMUN.NuCasActif = nu
        'remet en place le fichier état par defaut
        If Not initCFG Then
            ' The default state is reloaded only after the case settings are restored, and the
            ' view is then redrawn from it.
            OPTGRA_load(ocfg, False)
            Call redess()
        End If
    End Sub

End Module
