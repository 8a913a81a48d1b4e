Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Module cmn_ml_jv


    '############################################
    Public Sub OPTGRA_save_trame(ByRef nufic As Short) ' save config op Grille
        '############################################
        'MOY_2_13	Gestion de la Trame
        'nufic--------Numéro de fichier
        PrintLine(nufic, "GRILLE VISIBLE " & CStr(Aff_Trame) & " " & CStr(AffGrd_Res))
        ' The four overflow margins are written in the order ymax, ymin, xmin, xmax;
        ' OPTGRA_load_grille reads them back in the same order, so both must change together.
        PrintLstSng(nufic, "GRILLE DEBORDS ", Trame_debord_ymax, Trame_debord_ymin, Trame_debord_xmin, Trame_debord_xmax)
        PrintLstInt(nufic, "GRILLE REPERES ", Trame_Pos_Rep_X, Trame_Pos_Rep_Y)
        PrintLstInt(nufic, "GRILLE ONZOOM  ", GRID_onZOOM_V, GRID_onZOOM_H)

    End Sub

    '############################################
    Public Sub OPTGRA_save_plntrv(ByRef nufic As Short) ' save config op caracteres speciaux
        '############################################
        'MOY_1_4	Visualisation Plan et Travaux Pour le Menu Général
        'nufic--------Numéro de fichier
        PrintLine(nufic, "PLN_TRV VISIBLE " & CStr(PlnTrv_Aff))
        PrintLine(nufic, "PLN_TRV TAILLE  " & CStr(PlnTrv_Taille))
        PrintLine(nufic, "PLN_TRV NO_IMPR " & CStr(PlnTrv_No_Impr))
    End Sub

    '#########################
    Public Sub OPTGRA_load_plntrv()
        '#########################
        '*************************************
        'MOY_1_4	Visualisation Plan et Travaux Pour le Menu Général
        Dim penindex As Integer
        ' xac(2) is the keyword after the section word; values start at field 3, and unknown
        ' keywords are ignored.
        Select Case xac(2)
            '***
            '1)   Visibilité du Caractere Special
            '***
            Case "VISIBLE"
                PlnTrv_Aff = XAi(3)
            Case "TAILLE"
                PlnTrv_Taille = XAs(3)
            Case "NO_IMPR"
                PlnTrv_No_Impr = XAi(3)
                '***
                '4)   Définition des Crayons:
                'Trait caractere special
                '***
            Case "TRAIT"
                penindex = penWORKPLANE
                PEN_tab(penindex).Color = CInt(xad(3))
                PEN_tab(penindex).Width = XAi(4)
                ' The style is always reset to plein; the line carries no style field.
                PEN_tab(penindex).Style = e_drawstyle.plein
        End Select
    End Sub

    '############################################
    Public Sub OPTGRA_save_cadre(ByRef nufic As Short) ' save config op Cadre Planche
        '############################################

        PrintLine(nufic, "CADRE LINE TRAIT " & CStr(TPLlin.DrawColor) & " " & CStr(TPLlin.DrawWidth))
        PrintLine(nufic, "CADRE TEXT TRAIT " & CStr(TPLtxt.DrawColor) & " " & CStr(TPLtxt.DrawWidth))
        PrintLine(nufic, "CADRE TITRE TRAIT " & CStr(TPLtit.DrawColor) & " " & CStr(TPLtit.DrawWidth))

    End Sub
    '#######################
    Public Sub OPTGRA_load_cadre()
        '*****************************************
        '*************************************
        Select Case xac(2)
            '***
            'Trait LINE texte  du Cadre de Tpl
            '***
            Case "LINE"
                ' Only a TRAIT line changes the frame settings; any other third word leaves them
                ' as they were.
                If xac(3) = "TRAIT" Then
                    TPLlin.DrawColor = CInt(xad(4))
                    TPLlin.DrawWidth = xai(5)
                End If
                '***
                'Trait TEXT  texte  du Cadre de Tpl
                '***
            Case "TEXT"
                If xac(3) = "TRAIT" Then
                    TPLtxt.DrawColor = CInt(xad(4))
                    TPLtxt.DrawWidth = xai(5)
                End If
                '***
                'Trait TITRE  texte  du Cadre de Tpl
                '***
            Case "TITRE"
                If xac(3) = "TRAIT" Then
                    TPLtit.DrawColor = CInt(xad(4))
                    TPLtit.DrawWidth = xai(5)
                End If
        End Select
    End Sub

    '*******************************************
    Public Sub OPTGRA_load_grille()
        '*******************************************
        'MOY_2_13	Gestion de la Trame
        Select Case xac(2)
            '***
            '1) VISIBLE--> Affichage de la Grille
            '***
            Case "VISIBLE"
                ' Any nonzero value makes the grid visible.
                Aff_Trame = Not (xai(3) = 0)
                AffGrd_Res = xai(4)
                '***
                ' 2) tailles et  3) traits de trame: inchangés par options Map en GE
                '***
            Case "TAILLE"
                FNT_tab(fntGRD).CSize = xas(3)
            Case "TRAIT"
                Select Case xac(3)
                    '****
                    ' First byte is the PEN Number
                    '****
                    Case "LINE"
                        With PEN_tab(penGRD)
                            .Color = CInt(xad(4))
                            .Width = xai(5)
                        End With
                        '****
                        ' First byte is the FNT Number
                        '****
                    Case "TEXT"
                        With FNT_tab(fntGRD)
                            .Color = CInt(xad(4))
                            .Width = xai(5)
                        End With
                    ' A TRAIT line whose third word is neither LINE nor TEXT sets the same color
                    ' and width on both the grid pen and the grid font.
                    Case Else
                        With PEN_tab(penGRD)
                            .Color = CInt(xad(4))
                            .Width = xai(5)
                        End With
                        With FNT_tab(fntGRD)
                            .Color = CInt(xad(4))
                            .Width = xai(5)
                        End With
                End Select
                '***
                '4)  4 ebefficards peripheriques pour debordement pour trame
                '***
            Case "DEBORDS"
                Trame_debord_ymax = xas(3)
                Trame_debord_ymin = xas(4)
                Trame_debord_xmin = xas(5)
                Trame_debord_xmax = xas(6)

            Case "REPERES"
                Trame_Pos_Rep_X = xai(3)
                Trame_Pos_Rep_Y = xai(4)

            Case "ONZOOM"
                ' Any nonzero value turns zoom tracking on for that direction.
                GRID_onZOOM_V = xai(3) <> 0
                GRID_onZOOM_H = xai(4) <> 0

        End Select
    End Sub


    '***************************
    Public Sub Trame_SaveCfg()
        '***************************
        'MOY_2_13 definition de la gestion de la Trame
        '**************************************************************************************
        Call WCfgStr(Prog, "GRILLE.AFF", CStr(Aff_Trame) & " " & CStr(FNT_tab(fntGRD).CSize) & " " & CStr(Trame_No_Impr) & " " & CStr(AffGrd_Res))
        ' Same margin order as the options file.
        Call WCfgLstSng(Prog, "GRILLE.DEBORD", Trame_debord_ymax, Trame_debord_ymin, Trame_debord_xmin, Trame_debord_xmax)
        Call WCfgLstInt(Prog, "GRILLE.POS_REP", Trame_Pos_Rep_X, Trame_Pos_Rep_Y)
        Call WCfgLstBln(Prog, "GRILLE.ONZOOM", GRID_onZOOM_V, GRID_onZOOM_H)
    End Sub

    '***************************
    Public Sub ini_cmn_ml_jv()
        '***************************
        '*************************************
        'L) Modes de Gestion des FIC
        'NOTA:BIT 5 a 0 du Mode/Fic: 0 a 31 disponibles
        '     BIT 6     de Mode/Fic: 32: VISIBILITE Globale Fic Ass/Der
        '     BIT 7     de Mode/Fic: 64: VISIBILITE Globale Fic App/Der
        '*************************************
        MnuDer_FicAss = 1                  '        --- FIC  Qô    ASS/FIC Ù NUM / ASS
        ' Both menu modes start at 1, inside the 0 to 31 range left free by bits 5 to 0.
        MnuDer_FicApp = 1                  '        --- PLN/TRV  Qô    APP/FIC Ù NUM / APP


        'AFFICHAGE DES RESULTATS  IN FONCTION DES VALEURS des NE ou des PARAMETRES
        'CONFIG dans  Smxx    Start1.ini
        Dim valdef As String
        Dim typ As Boolean
        Dim aff As String = ""
        ' Three zero fields as default, matching the three values read back into xai(1) to xai(3).
        valdef = "0 0 0"
        Call DecompCfgStr("ENVIRON_ASS", valdef, typ, aff)
        Ass_Trace_ExprNum = xai(1)
        Ass_Trace_Sub = xai(2)
        Ass_Aff_NuPara = xai(3)

        Call grid_LoadCfg()
        ' Only the first character of rac is kept, e.g. rac "Dxyz" gives "DSM".
        SmRac = Left(rac, 1) & "SM"
        GDoc_loadDer()
    End Sub

    Public Function caltxt(ByVal txt As TextBox, Optional ByRef CalculExpressionParEgal As Boolean = True, Optional ByRef NoHis As Boolean = False) As Single ' compatibilite FCC façon Hp
        ' The TextBox overload only forwards its text, so both forms behave the same.
        Return caltxt(txt.Text, CalculExpressionParEgal, NoHis)
    End Function 'caltxt

    Public Function caltxt(ByVal l As String, Optional ByRef CalculExpressionParEgal As Boolean = True, Optional ByRef NoHis As Boolean = False) As Single ' compatibilite FCC façon Hp
        Dim nu As Short
        ' A lone "&" is treated as an empty entry, which Val turns into 0.
        If l = "&" Then l = ""
        RemplaceComma(l)
        ' With a leading "=" the rest is wrapped in parentheses so it goes through the formula
        ' evaluator, e.g. "=2*3" becomes "(2*3)".
        If StrLeft(l, "=") And CalculExpressionParEgal Then 'vérifie =
            l = "(" & Mid(l, 2) & ")" '  '                        si avec =   forcer à Passer par la formule
            Call calcul(l, NoHis)
        End If
        If InStr(l, "(") > 0 Then 'vérifie si c'est une formule   si avec () pur la formule
            Call calcul(l, NoHis)
        End If
        If StrLeft(l, "@") Then ' on lit la valeur de la cellule de la planche (tableur) dans (@n)
            ' nu is Short, so a cell number above 32767 raises an overflow error; "@", "@0" or a
            ' negative number give 0 without reading a cell.
            nu = Val(Mid(l, 2))
            If nu > 0 Then
                caltxt = LectPara(nu, l)
            Else
                caltxt = 0
            End If
        Else
            ' Val stops at the first character it cannot read and takes only a period as decimal
            ' point, e.g. "12.5mm" gives 12.5.
            caltxt = Val(ChgComma(l))
        End If
    End Function 'caltxt

    '##############################################################################################
    Public Sub cmdMSGBOX()
        '##############################################################################################
        Dim ligne, txtout As String
        txtout = ""
        If Not macrorun() Then Exit Sub
        Macro_DoEvents()
        ' The message body is the following lines of the running macro file, read up to the first
        ' blank line or end of file; those lines are consumed here, so the macro resumes after the
        ' blank line.
        Do Until EOF(NuFicMac(NbNivmac))
            ligne = LineInput(NuFicMac(NbNivmac)) 'affichage l'exemplaire si different de TITRE (cad DEBUT)
            If Trim(ligne) = "" Then Exit Do
            ' Lines are joined with cr, with no separator before the first one.
            If txtout > "" Then txtout = txtout & cr
            txtout = txtout & cvDosWin(ligne) 'conv ND =13+10  en CR en texte windows (interpretsation du ligne input)
        Loop

        xMsgBox.Label1.Text = txtout
        xMsgBox.ShowDialog()

    End Sub

    Public Sub cmdNUMSGBOX() ':TEXTE_APPRECIATION=numsgbox(key_title,num_message_a_output,[text1],[text2],[title])
        'remplace les refs no_champs par textes  et met dans text1 et text2 (par défaut "Suite","STOP")
        'puis affichage un messagebox
        'boite de dialogue: clé d'appel, message, text 2 boutons, titre fenetre
        Dim nu As Short
        Dim txt1, txt2, txt3 As String

        nucmd = 0 : inisaisie()
        xaX = 4
        Call saisieDon(False)
        ' Only the message number is required; the three texts are optional and pass through
        ' TPL_ReplaceCode before display.
        If xi < 1 Then ' retour si moins d'un valeurs
            Exit Sub
        End If
        nu = xai(1)
        ' remplacement XREF par valeurs cellules Tpl
        txt1 = TPL_ReplaceCode(e_Periph_graph.ecran, xac(2))
        txt2 = TPL_ReplaceCode(e_Periph_graph.ecran, xac(3))
        txt3 = TPL_ReplaceCode(e_Periph_graph.ecran, xac(4))

        xMsgBox.Label1.Text = msgout(nu, txt1, txt2, txt3) ' affcihe en caratere les donnnée de sortie ecran
        xMsgBox.ShowDialog()


    End Sub


    '##############################################################################################
    Public Sub cmdGOTO()
        '################################################################################################
        'goi(saisie) à   l'exemplaire :TITRE
        '                              §TITRE:ligne
        ' p fichier supplementaire MACRO niveau 0
        'support des Macro   appel des  Fichiers macro ☺Nom_Fichier_Macro et #nom_label
        ' debut des  Macro   ☺nom_fics§nom_label:ligne _pour lancer GO TO#nom_label;ligne
        '                                      §nom_label:ligne   " @nom_label;ligne
        Dim labelGoto As String
        If Not macrorun() Then
            Call affmsg(-135, cmd)
            Exit Sub
        End If
        ' Début du programme Macro dans le fichier Macro principale:****************************************
        Macro_DoEvents()
        xaX = 3 ' pas de label ctrl----51
        Call saisieDon(False)
        ' Exactly one field is required; a line with more fields is ignored.
        If xi <> 1 Then Exit Sub ' retour si ncessité  pas d'un valeur => label
        labelGoto = xac(1)
        If labelGoto <= "" Then Exit Sub ' resetur si pas de champ >0
        Call RechLabel(labelGoto)
    End Sub

    '##############################################################################################
    Public Sub cmdON_GOTO()
        '    execution derivative conditionnelle
        'goi(saisie) à   l'exemplaire :TITRE
        '                              §TITRE:ligne
        ' p fichier supplementaire MACRO niveau 0
        'support des Macro   appel des  Fichiers macro ☺Nom_Fichier_Macro et #nom_label
        ' debut des  Macro   ☺nom_fics§nom_label:ligne _pour lancer GO TO#nom_label;ligne
        '                                      §nom_label:ligne   " @nom_label;ligne
        'but: faire des IF monolithique type Basic : un test dans suite de On expr GOTO l1,l2,l3,l4...
        'une equation
        Dim labelGoto As String
        If Not macrorun() Then
            Call affmsg(-135, cmd)
            Exit Sub
        End If
        nucmd = 0
        Call inisaisie()
        xaX = 1000 'pas de label ctrl----51
        Call saisieDon(False)
        ' At least a selector and one label are needed.
        If xi < 2 Then Exit Sub ' retour failure du saisidon si moins d'un valeurs
        Select Case xai(1)  'saisieDonval j'espere que cela evite des erreurs syntaxes
            Case 1 To xi + 1 'pas besoin au delà (clack et 2eme clack de fin)
                ' A selector k picks field k+1, e.g. "2 A B C" jumps to B; a selector outside the
                ' case range jumps nowhere and the macro goes on at the next line.
                labelGoto = xac(1 + xai(1))
                If labelGoto <= "" Then Exit Sub 'retour si pas de champs valables >0
                Call RechLabel(labelGoto)
        End Select
        'sortie si place apres label  non found (osé pas le signe ☺)
    End Sub

    '##############################################################################################
    Public Sub cmdON_CALL()
        'execute le Fichiers macro  appel des  Fichiers macro §Nom_Fichier_Macro
        '##############################################################################################
        'goi(saisie)   à   l'exemplaire :...
        'fonctionne comme un bateau: conditionne ads cmdON_NEXT , cmdON_GO_STEP,cmdON_PLAY_NEXT,cmdON_ENABLE
        ' p fichier supplementaire MACRO niveau  quelconque  (c'est le meme niveau niveau corrent *****************
        'support des Macro    §Nom_Fichier_Macro
        Select Case NbNivmac
            ' Level 4 is the deepest nesting allowed, so no further macro may be opened from it.
            Case 4
                affmsg(-88)
                Exit Sub
            ' At level 0 the command is refused with the same message the jump commands give when
            ' no macro runs.
            Case 0
                Call affmsg(-135, cmd)
                Exit Sub
            Case Else
                Dim labelGoto As String
                'cas de prog ou cam n'est pas au niveau 3 (0 pour PE0 ; 1 PE1; 2 GO_STEP--; 3 GO_NEXT; 4 une macro dans un go next=msgbox) == 4 cad 5 niveaus d'imbrications)
                ' Début du programme Macro dans le fichier Macro principale:****************************************
                nucmd = 0
                Call inisaisie()
                xaX = 1000 'pas de label ctrl----51
                Call saisieDon(False)
                If xi < 2 Then Exit Sub ' retour au cas failure du saisidon si moins d'un valeurs
                Select Case xai(1)  'saisieDonval j'espere que cela evite des erreurs syntaxes
                    Case 1 To xi + 1 'pas besoin au delà (clack et 2eme clack de fin)
                        ' Same selection rule as cmdON_GOTO, but the label names a macro file
                        ' opened one level deeper instead of a label in the current file.
                        labelGoto = xac(1 + xai(1))
                        If labelGoto <= "" Then Exit Sub ' retour se pas de champs valable >0
                        ouvreExecMac(labelGoto)
                End Select
                'retour propre si pasde MACRO cherchée du coup (osé pas le signe ☺)
        End Select


    End Sub

    '##############################################################################################
    Public Sub cmdON_CHAIN()
        'execute le Fichiers macro  appel des  Fichiers macro :Nom_Fichier_Macro
        '##############################################################################################
        'goi(saisie) à   l'exemplaire :...
        'conditionnelle de la fin d'execution des   fins de MACRO des niveaus 0 à 4
        ' p fichier supplementaire MACRO niveau 0
        'support des Macro   appel des  Fichiers macro :Nom_Fichier_Macro
        '####################################

        Dim labelGoto As String

        nucmd = 0
        Call inisaisie()
        xaX = 1000 'pas de label ctrl----51
        Call saisieDon(False)
        If xi < 2 Then Exit Sub ' retour failure du saisidon si moins d'un valeurs
        'cas de prog ou cam n'est pas au niveau 3 0 (0 pour PE0 ; 1 PE1; 2 GO_STEP--; 3 GO_NEXT; 4 une macro dans un go next=msgbox) == 4 cad 5 niveaus d'imbrications)
        ' Début du programme Macro dans le fichier Macro principale:****************************************
        If NbNivmac <> 0 Then 'pour le niveau 0  ne rien faire si pas d'indicateurs syntaxe directe

            ' The current level is logged and its macro file closed before the selector is
            ' checked, so a chain whose selector matches no label still ends the running level;
            ' the log uses NomMac before the level is decremented.
            Call PrintLine(nuHIS, "' fin exécution niveau:" & CStr(NbNivmac) & ":" & NomMac(NbNivmac))
            Call FileClose(NuFicMac(NbNivmac))
            NbNivmac = NbNivmac - 1
        End If
        ' Because the level was popped first, the chained macro opens in place of the one that
        ' called it instead of nesting below it.
        Select Case xai(1)  'saisieDonval j'espere que cela evite des erreurs syntaxes
            Case 1 To xi + 1 'pas besoin au delà (clack et 2eme clack de fin)
                labelGoto = xac(1 + xai(1))
                If labelGoto <= "" Then Exit Sub ' retour se pas de champs valable >0
                ouvreExecMac(labelGoto)
        End Select


        'retour propre si pasde MACRO cherchée du coup (osé pas le signe ☺)

    End Sub

    '##############################################################################################
    Public Sub cmdMsgBoxWin()
        'affichage biolone de style WIN  MSGBOX  dans ESPACE fichier
        '##############################################################################################
        Dim reponse As Short
        Dim style As Short
        Dim Champ1 As String

        Dim nommac As String = ""
        nucmd = -132
        Call inisaisie()
        xaX = 2 ' pas de label ctrl----41
        Call saisieDon(False)
        If xi < 2 Then Exit Sub ' retour si pas assez de args
        reponse = xai(1)  ' numero du champ de la variable de retour
        '2ème argument= titre nom du btoues
        Select Case xac(2)
            Case "OK"
                ' ApplicationModal has the value 0, the same as OkOnly, so "OK" shows a single OK
                ' button.
                style = MsgBoxStyle.ApplicationModal
            Case "OKCANCEL"
                style = MsgBoxStyle.OkCancel
            Case "ABORTRETRYIGNORE"
                style = MsgBoxStyle.AbortRetryIgnore
            Case "YESNOCANCEL"
                style = MsgBoxStyle.YesNoCancel
            Case "YESNO"
                style = MsgBoxStyle.YesNo
            Case "RETRYCANCEL"
                style = MsgBoxStyle.RetryCancel
            Case "ICONSTOP"
                style = MsgBoxStyle.Critical
            ' The variant with a trailing space is accepted as well.
            Case "ICONQUESTION", "ICONQUESTION "
                style = MsgBoxStyle.Question
            Case "ICONEXCLAMATION"
                style = MsgBoxStyle.Exclamation
            Case "ICONINFORMATION"
                style = MsgBoxStyle.Information
            Case Else
                ' Any other word is read as a numeric MsgBox style, so codes can be combined, e.g.
                ' 36 = YesNo (4) + Question (32).
                style = xai(2) 'code entier pour comptabilité..
        End Select

        'numero du champ ou ecrire   -----------------------------

        Champ1 = LectParaLib(reponse)
        ' The box title is the running macro's name, or empty when no macro runs.
        If macrorun() Then nommac = NomMac(NbNivmac)
        Champ1 = VB6.Format(MsgBox(Champ1, style, nommac))
        Call EcritParaVal(reponse, Champ1)
        'ecrit la reponse dans input text

    End Sub

    '##############################################################################################
    Public Sub cmdIF_GOTO()
        '################################################################################################
        'goi(saisie) à   l'exemplaire :TITRE
        '                              §TITRE:ligne
        ' p fichier supplementaire MACRO niveau 0
        'support des Macro   appel des  Fichiers macro ☺Nom_Fichier_Macro et #nom_label
        ' debut des  Macro   ☺nom_fics§nom_label:ligne _pour lancer GO TO#nom_label;ligne
        '                                      §nom_label:ligne   " @nom_label;ligne

        'but: faire des IF monolithique type Basic : fomre en tableau de if then else en case
        'label = if condition label_true label_false;
        Dim labelGoto As String
        If Not macrorun() Then
            Call affmsg(-135, cmd)
            Exit Sub
        End If
        nucmd = 0
        Call inisaisie()
        xaX = 3 ' pas de label ctrl----51
        Call saisieDon(False)
        If xi < 2 Then Exit Sub
        ' Only a value of exactly 1 takes the first label; every other value, 0 included, takes
        ' the second.
        If xai(1) = 1 Then
            labelGoto = xac(2)
        Else
            labelGoto = xac(3)
        End If
        ' The comparison with "" is true only for an empty or Nothing label, so a blank selected
        ' label means no jump.
        If labelGoto <= "" Then Exit Sub ' resetur si pas de champ >0
        Call RechLabel(labelGoto)
        'sortie si place apres label  non found (osé pas le signe ☺)
    End Sub

    '############################################
    Public Sub cmdPROTECTION()
        'mise en protection ou non , despote son niveau
        '############################################
        nucmd = 0 : inisaisie()
        xaX = 3
        Call saisieDon(False)
        If xi < 1 Then Exit Sub  ' retour si pas asstez de valeurs en arguments --
        'traite dans archi
    End Sub

    '############################################
    Public Function MacroSaisieNomFic(Optional ByRef typefile As String = "") As String 'saisit un nom de fichier
        'saisit dans ligne et corrige le extension par type du fichier
        '############################################
        Dim NomFic As String
        nucmd = 0
        Call inisaisie()
        xaX = 1 ' pas de label ctrl----51
        Call saisieDon(False)
        If xi < 1 Then Return "" ' retour si  pas un argument
        ' The whole input line held in ligne is taken, not a parsed field.
        NomFic = ligne 'prend la chaine saisie en ligne
        ' The extension is added only when the name has none, does not end with ".", and a type is
        ' given, e.g. "plan" with "FIC" gives "plan.FIC" while "plan." stays as it is.
        If ExtractExtFile(NomFic) = "" And Not StrRight(NomFic, ".") And typefile > "" Then
            'force l'extension prise automatique reelle si pas present
            'si pas de .FIC est un fichier textfile
            NomFic = NomFic & "." & typefile
            'charge l'extention automa
        End If
        Return NomFic 'ok
    End Function

End Module
