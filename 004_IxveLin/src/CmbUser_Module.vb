Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports RTFENGINECOMLib
Module CmbUser_Module
    ''' <summary>
    ''' Flags of one combination. In combination files the BAR flags are written as BA, CB, CM and
    ''' the DEP flags as T, V, E, S.
    ''' </summary>
    Public Structure t_cmb_tab 'flags des combinaisons
        Dim BARcm As Boolean
        Dim BARba As Boolean
        Dim BARcb As Boolean
        Dim DEPv As Boolean
        Dim DEPt As Boolean
        Dim DEPe As Boolean
        Dim DEPs As Boolean
    End Structure
    Public Const ListLibCasStd As String = "CP|NN|NA|VGS|VGD|VDS|VDD|VPS|VPD" 'pour CC.VB
    Public cmb_cmn(998) As t_cmn 'n° compatibilités utilisées dans trv
    Public cmb_tab(998) As t_cmb_tab
    Public CombCoefs(100) As Single  'Coef des combinaisons générées a partir des fichiers d'assistance
    Public ncmb(998) As String 'nom des combinaisons
    Public Table_NuCasConco As Integer 'n° du cas sélectionné dans une table TRIED
    Public Table_NuCmbConco As Integer 'n° de la cmb sélectionnée dans une table TRIED
    Public nuficcmb As Short 'n° du fichier de combinaisons ouvert en lecture
    Public nbcmb As Short 'Nombre de combinaisons
    Public NomCmbDef As String 'Nom par défaut des combinaisons générées
    Public MnuDer_FicCmb As Short
    Public CmbCoefs_NuCmb As Short 'indique quels coefs sont dans le Tableau "CombCoefs
    Public Const MAXCMB As Short = 998
    Public Cmb_LiaAuto As Boolean 'interdit les appels récursifs

    ''' <summary>
    ''' Picks the reader from the file extension; other extensions are ignored.
    ''' </summary>
    Public Sub LoadCmb(ByRef f As String, Optional ByRef AffMsgBox As Boolean = False)
        ' f = chemin + nom_fic.ext d'un fichier qui a été SELECTIONNE. Fonction non utilisée pour les fichiers par lots
        If StrRight(f, ".MLC") Then : LoadAssCmb(f, True)
        ElseIf StrRight(f, ".CBA") Then : Call CmbAuto_ChargerFichier(f, 0)
        ElseIf StrRight(f, ".ML_CMB") Then : LoadFicCmb(f, True)
        End If
    End Sub

    Public Sub OuvreFicCMB() 'sélectionne dans une boite de dialogue un fichier combinaison ML_CMB (combinaisons perso), le charge par appel de LoadFicCmb
        Dim Ff As String
        If macrorun() Then
            Ff = MacroSaisieNomFic("")
        Else
            Ff = Main_ShowOpen("Fichiers de combinaisons perso|*.ML_CMB", "ML_CMB", "Fichiers de combinaisons perso", "", dSTANDARD, "", False, True)
        End If
        If Ff > "" Then
            If Not macrorun() Then his(Ff, False)
            LoadFicCmb(Ff, False)
        End If
    End Sub

    Public Sub OuvreFicMLC() 'sélectionne dans une boite de dialogue un fichier assistant MLC, le charge par appel de LoadAssCmb
        Dim Ff As String
        If macrorun() Then
            Ff = MacroSaisieNomFic("")
        Else
            Ff = Main_ShowOpen("Assistants de combinaisons|*.MLC", "MLC", "Assistants de Combinaisons", "", dSTANDARD, "", False, True)
        End If
        If Ff > "" Then
            If Not macrorun() Then his(Ff, False)
            LoadAssCmb(Ff, False)
        End If
    End Sub

    Public Sub LoadAssCmb(ByVal fCmb As String, Optional ByRef AffMsgBox As Boolean = False)
        'cette proc charge les définitions de combinaisons issues d'un fichier-assistant __mlc généré ailleurs que dans ML
        Dim arret As Boolean, tmp() As Boolean, flags As t_cmb_tab, nbcmb0 As Short
        ReDim tmp(40)
        ' A bare file name, without drive or folder, is looked up with FichierDossiers.
        If InStr(fCmb, ":") = 0 And InStr(fCmb, "\") = 0 Then
            fCmb = FichierDossiers(fCmb, False, True, True)
        End If
        Dim nucas() As Short, k As String, nc As Short, i As Short, k2 As Short, nucmb0 As Short, ncmb_cbl As Boolean
        Dim tmptraitligne As Short, OldCursor As Cursor
        ReDim nucas(40)
        If FichierExiste(fCmb, True) Then
            nucmb0 = nbcmb
            OldCursor = Main_Renamed.Cursor
            ' The wait cursor is set only when the default cursor is showing, so a cursor set by
            ' the caller is left alone.
            If OldCursor.Equals(Cursors.Default) Then Call SetCurrentCursor(Cursors.WaitCursor)
            Call autosav("Chargement de l'assistant de combinaison " & fCmb, "", "", "")
            Call his("' Nom générique des combinaisons:" & NomCmbDef, False)
            nbcmb0 = nbcmb
            nc = FreeFile()
            FileOpen(nc, fCmb, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
            While Not EOF(nc)
                k = LineInput(nc)
                ' If no case matches the pattern, reading stops with a message; otherwise the line
                ' is skipped.
                If wStrLeft(k, "/test_NoExistCas:") Then
                    'on teste uniquement l'existance d'un cas dans tous les tabs présents
                    'avertissement et arrêt de la lecture du fichier si aucun cas ne correspond
                    Dim ok As Boolean = True
                    For i = 1 To nbcas
                        If CompJoker(k, ncas(i)) Then ok = False : Exit For
                    Next i
                    If Not ok Then
                        Continue While
                    Else
                        MsgBox("Il n'existe aucun chargement " & k)
                        Exit While
                    End If
                    '------------------------------------------------------
                ElseIf wStrLeft(k, "/DEL:") Then
                    If k > "" Then
                        ' Deleting from the end keeps the remaining indices valid. nbcmb0 is reset
                        ' so the final count includes only combinations created.
                        For i = nbcmb To 1 Step -1
                            If CompJoker(UCase(k), UCase(ncmb(i))) Then Call CmbUSER_Supprimer(i)
                        Next i
                        nbcmb0 = nbcmb
                    End If
                    '------------------------------------------------------------------
                ElseIf wStrLeft(k, "/SUP_DOUBL") Then
                    ' Marks cases matching the listed patterns for duplicate removal once the file
                    ' has been read.
                    ncmb_cbl = True
                    tmptraitligne = 0
                    TRAITLIGNE(k, tmptraitligne)
                    For i = 1 To xi
                        For k2 = 1 To nbcas
                            If CompJoker(xac(i), ncas(k2)) Then tmp(k2) = True
                        Next k2
                    Next i
                ElseIf k > "" Then
                    tmptraitligne = 0
                    TRAITLIGNE(k, tmptraitligne)
                    GenerCombJoker(arret, flags, fCmb)
                    If arret Then Exit While
                End If
            End While
            FileClose(nc)
            If MnuDer_FicCmb Then Call saveder(fCmb)
            If ncmb_cbl Then 'on simplifie le fichier des combinaisons
                'on marque vizu_def les cas non sélectionnés
                For k2 = 1 To nbcas
                    nucas(k2) = wzz(k2)
                    ' Marked cases whose wzz is 0 are set to -1 only for the sort, and wzz is
                    ' restored afterwards. The duplicate search covers only combinations created
                    ' from this file.
                    If wzz(k2) = 0 And tmp(k2) Then wzz(k2) = -1
                Next k2
                'on trie que les combi. créees par le proc
                Call tricmb(nucmb0 + 1)
                'on remet juste les non principaux à sélectionner comme avant
                For k2 = 1 To nbcas
                    wzz(k2) = nucas(k2)
                Next k2
            End If
            k = nbcmb - nbcmb0 & " combinaisons perso créées"
            Call MainMESSAGE(k, False)
            If AffMsgBox And Not macrorun() Then
                MsgBox(k)
            End If
            If OldCursor.Equals(Cursors.Default) Then Call SetCurrentCursor(Cursors.Default)
            Call Main_Renamed.refreshmnu()
        End If
    End Sub


    Public Sub GenerCombJoker(ByRef arret As Boolean, ByRef flags As t_cmb_tab, Optional ByRef nomFicCmb As String = "") 'Génération des combinaisons après la lecture du fichier ASSISTANTS (procédure appelée au dessus)
        'Remarque: cette fonction est appelée par LoadAssCmb (lecture fichier-assistant) et par cmdGCMB (saisie)
        Dim cercle As Boolean, nomcmb As String, kcmb0 As Short, i As Short, k As Short
        Dim k2 As Short, k3 As Single, nom0 As String, kx As Short, AutresCmb As Boolean
        Dim nbCmbAuto As Short, nbJoker As Short, kc As Short, kc_f As Short, kcjoker As Short
        Dim kcas As Short, c_k As Single, car0 As String
        ' A one-word line is a directive or a generic name, never a combination.
        If xi = 1 Then
            'la 1ère ligne doit être soit un nom de combinaison seul, soit un appel de paramètres par clé /xxx sans espace entre
            'le / et la clé
            If StrLeft(xac(1), "/version") Then
            ElseIf VB.Left(xac(1), 1) = "/" Then
                ' DEP.TOUT sets only T and V, while DEP.NO_TOUT clears all four DEP flags. Since
                ' flags is passed by reference, the settings carry over to the following lines of
                ' the same file or input session.
                Select Case UCase(Mid(xac(1), 2))
                    'les clés autorisées en 5.1m sont : (toujours sans espace entre "/" et le mot clé)
                    'BAR.CM * BAR.NO_CM *  BAR.CB * BAR.NO_CB * BAR.BA * BAR.NO_BA * BAR.TOUT * BAR.NO_TOUT
                    'DEP.E * DEP.NO_E * DEP.T * DEP.NO_T * DEP.V * DEP.NO_V * DEP.S * DEP.NO_S * DEP.TOUT * DEP.NO_TOUT
                Case "BAR.CM" : flags.BARcm = True
                Case "BAR.NO_CM" : flags.BARcm = False
                Case "BAR.CB" : flags.BARcb = True
                Case "BAR.NO_CB" : flags.BARcb = False
                Case "BAR.BA" : flags.BARba = True
                Case "BAR.NO_BA" : flags.BARba = False
                Case "BAR.TOUT" : flags.BARcm = True : flags.BARcb = True : flags.BARba = True
                Case "BAR.NO_TOUT" : flags.BARcm = False : flags.BARcb = False : flags.BARba = False
                Case "DEP.E" : flags.DEPe = True
                Case "DEP.NO_E" : flags.DEPe = False
                Case "DEP.T" : flags.DEPt = True
                Case "DEP.NO_T" : flags.DEPt = False
                Case "DEP.V" : flags.DEPv = True
                Case "DEP.NO_V" : flags.DEPv = False
                Case "DEP.S" : flags.DEPs = True
                Case "DEP.NO_S" : flags.DEPs = False
                Case "DEP.TOUT" : flags.DEPt = True : flags.DEPv = True
                Case "DEP.NO_TOUT" : flags.DEPt = False : flags.DEPv = False : flags.DEPe = False : flags.DEPs = False
                End Select
            Else
                car0 = VB.Left(xac(1), 1)
                ' Only a one-word line starting with an uppercase letter A to Z replaces the
                ' generic name. Any other such line is ignored.
                If Not (car0 < "A" Or "Z" < car0) Then NomCmbDef = xac(1)
            End If
        ElseIf xi > 1 Then
            'nous sommes sur la ligne de définition d'une combinaison
            nbCmbAuto = 0
            kx = Len(NomCmbDef)
            If kx > 0 Then
                'recherche du plus grand suffixe numérique des combinaisons portant le nom générique
                For k = 1 To nbcmb
                    If StrLeft(ncmb(k), NomCmbDef) Then
                        i = Val(Mid(ncmb(k), kx + 1))
                        If i > nbCmbAuto Then nbCmbAuto = i
                    End If
                Next k
            End If
            'init des coefs des combinaisons auto
            kcmb0 = nbcmb
            ' CmbUSER_Raz_Coefs writes through CmbUSER_Set_CoefsMat, which appends and raises
            ' nbcmb whenever the row is nbcmb + 1. Each pass therefore adds one, and every row up
            ' to 998 is cleared. The loop bound is evaluated once, and nbcmb has to be put back
            ' from kcmb0 on the next line.
            For k = nbcmb + 1 To 998
                Call CmbUSER_Raz_Coefs(k)
            Next k
            nbcmb = kcmb0
            kcmb0 = nbcmb + 1
            kc_f = kcmb0 : AutresCmb = False
            arret = False
            ' The line holds name/coefficient pairs. xac(i) is a case name or a pattern with *, ?
            ' or #, and xad(i + 1) is its coefficient.
            For i = 1 To xi Step 2
                nom0 = xac(i)
                k3 = xad(i + 1) 'valeur du coef
                ' When the name starts with "<", an unknown exact name is skipped. Any other
                ' unknown exact name sets AutresCmb, which ends the pair loop and leaves nbcmb
                ' unchanged, so the rows written for this line are not kept.
                If wStrLeft(nom0, "<") Then
                    cercle = True
                Else
                    cercle = False
                End If
                k = InStr(nom0, "*") + InStr(nom0, "?") + InStr(nom0, "#")
                If k = 0 Then
                    'prise en compte de la combinaison elementaire
                    k2 = RechNucas(nom0, 1)
                    If k2 > 0 Then
                        'le cas existe on affecte le coef k3 à toutes les combis
                        For kc = kcmb0 To kc_f
                            CmbUSER_Set_1Coef(kc, k2, k3)
                            DonModif(-1)
                        Next kc
                    Else
                        AutresCmb = Not cercle
                    End If
                ElseIf nom0 > "" Then
                    'prise en compte de la combinaison générique
                    'on écrase les combi référencées par le même joker
                    k2 = 0 : nbJoker = 0
                    For k = 1 To nbcas
                        If CompJoker(nom0, ncas(k)) Then
                            If k2 = 0 Then
                                k2 = k
                                For kc = kcmb0 To kc_f
                                    'le cas existe et on est sur la 1ère combinaison (k2 définit plus haut)
                                    CmbUSER_Set_1Coef(kc, k, k3)
                                    DonModif(-1)
                                Next kc
                            Else
                                ' kc_f only grows after the case loop. Each extra match therefore
                                ' copies the block as it stood before this pattern, not the copies
                                ' this pattern has just made.
                                For kc = kcmb0 To kc_f
                                    nbJoker = nbJoker + 1
                                    kcjoker = kc_f + nbJoker
                                    ' Past 998 rows the line is abandoned, and arret makes
                                    ' LoadAssCmb stop reading the file.
                                    If kcjoker > 998 Then
                                        Call MsgBox("Nombre maximum de combinaisons perso atteint", MsgBoxStyle.Critical)
                                        arret = True
                                        Exit For
                                    End If
                                    For kcas = 1 To nbcas
                                        CmbUSER_Get_1Coef(kc, kcas, c_k)
                                        CmbUSER_Set_1Coef(kcjoker, kcas, c_k)
                                    Next kcas
                                    c_k = 0
                                    'on efface ce cas existant dans la combi.gene. part rapp. au cas generant
                                    CmbUSER_Set_1Coef(kcjoker, k2, c_k)
                                    CmbUSER_Set_1Coef(kcjoker, k, k3)
                                    DonModif(-1)
                                Next kc
                                If arret Then Exit For
                            End If
                        End If
                    Next k
                    ' A pattern with no matching case is treated like an unknown exact name:
                    ' nothing from this line is kept.
                    If k2 = 0 Then AutresCmb = True
                    kc_f = kc_f + nbJoker
                End If
                If AutresCmb Then Exit For
            Next i
            kc_f = Math2d.mini(kc_f, 998)
            ' Names continue from the highest existing suffix of NomCmbDef. With ELU3 and ELU7
            ' present and NomCmbDef = "ELU", the new rows are ELU8, ELU9 and so on. Rows beyond
            ' nbcmb get names and flags even when nbcmb is not advanced below.
            For kc = nbcmb + 1 To kc_f
                'on génère le nom de la combinaison
                nbCmbAuto = nbCmbAuto + 1
                ncmb(kc) = NomCmbDef & nbCmbAuto
                cmb_tab(kc) = flags
            Next kc
            nomcmb = kc_f - nbcmb & " combinaisons générées"
            Call MainMESSAGE(nomcmb, False)
            ' utile pour le pilotage pour édition des messages de résultat
            defaut = ""
            ' Only here do the new rows join the list. When AutresCmb is set they stay beyond
            ' nbcmb and are overwritten by the next generation.
            If Not AutresCmb Then nbcmb = kc_f
        End If
    End Sub

    ''' <summary>
    ''' CombCoefs caches the coefficients of combination CmbCoefs_NuCmb, and the file is read only
    ''' when another combination is asked for. Writes through CmbUSER_Set_1Coef or
    ''' CmbUSER_Set_CoefsMat do not refresh this cache. Editing CombCoefs in place without saving
    ''' leaves the cache holding the edited values.
    ''' </summary>
    Public Sub CmbUSER_Get_Coefs(ByVal nucmb As Integer)
        If CmbCoefs_NuCmb <> nucmb Then Call CmbUSER_Get_CoefsMat(nucmb, CombCoefs)
        CmbCoefs_NuCmb = nucmb
    End Sub

    ''' <summary>
    ''' Returns the coefficient and also stores it in coef.
    ''' </summary>
    Public Function CmbUSER_Get_1Coef(ByVal nucmb As Integer, ByRef nucas As Short, Optional ByRef coef As Single = 0) As Single
        'Remarque: cette fonction retourne le coef et charge le retour dans "coef"
        Try
            ' Each combination owns 40 consecutive records, so the record number is (nucmb - 1) *
            ' 40 + nucas. Combination 3, case 5 is record 85. A case number above 40 would reach
            ' the records of the next combination.
            FileGet(nuficcmb, coef, ((nucmb - 1) * 40 + nucas)) 'lecture du bon cas
        Catch ex As System.IO.EndOfStreamException
            'cette erreur survient lorsqu'on tente de lire des données qui n'ont jamais été mises à jour
            'on retourne alors forcément une valeur à zéro
            coef = 0
        End Try
        CmbUSER_Get_1Coef = coef
    End Function

    Public Sub CmbUSER_Set_1Coef(ByRef nucmb As Short, ByRef nucas As Short, ByRef coef As Single)
        FilePut(nuficcmb, coef, ((nucmb - 1) * 40 + nucas)) 'ecriture du bon cas
    End Sub

    Public Sub CmbUSER_Get_CoefsMat(ByVal nucmb As Integer, ByRef coef() As Single)
        'On charge les coefs d'une combinaison d'un tableau fichier dans un tableau en mémoire
        'ce tableau n'est pas forcément une composante de structure
        'si la combinaison n'existe pas, alors les coefs sont mis à 0
        Dim kc As Short
        ' Outside 1..nbcmb the array is filled with zeros instead of being read, so the caller
        ' always gets defined values. coef needs at least 41 elements.
        If 0 < nucmb And nucmb <= nbcmb Then
            For kc = 1 To nbcas : CmbUSER_Get_1Coef(nucmb, kc, coef(kc)) : Next kc
        Else
            For kc = 1 To nbcas : coef(kc) = 0 : Next kc
        End If
        'on remet à 0 aussi pour l'excedent
        For kc = nbcas + 1 To 40 : coef(kc) = 0 : Next kc
    End Sub

    Public Sub CmbUSER_Ini_Coefs()
        For kc As Short = 1 To 40 : CombCoefs(kc) = 0 : Next kc
    End Sub

    Public Sub CmbUSER_Raz_Coefs(ByRef nucmb As Short)
        'remet à zero les coefs en cours, puis écrit le résultat dans le trv
        Call CmbUSER_Ini_Coefs()
        Call CmbUSER_Set_Coefs(nucmb)
    End Sub

    Public Sub CmbUSER_Set_Coefs(ByRef nucmb As Short)
        'appelle "sauvegarde" des 40 coefs dans le trv
        Call CmbUSER_Set_CoefsMat(nucmb, CombCoefs)
        ' After saving, CombCoefs matches the file for nucmb, so it becomes the cached
        ' combination.
        CmbCoefs_NuCmb = nucmb
    End Sub

    Public Sub CmbUSER_Set_CoefsMat(ByRef nucmb As Short, ByRef coef() As Single)
        'cette procedure permet de "sauvegarder" dans le trv les coefs des combinaisons
        'si le trv n'est pas assez grand, nbcmb est incrémente et un enregistrement est créé
        Dim kc As Short
        ' Row 0 or row nbcmb + 1 appends a new combination and raises nbcmb. Row 0 is then
        ' replaced by the new index, which the caller sees because nucmb is ByRef. Any other row
        ' outside 1..nbcmb + 1 is left unwritten, without a message.
        If 0 <= nucmb And nucmb <= nbcmb + 1 Then
            If nucmb = 0 Or nucmb = nbcmb + 1 Then
                nbcmb = nbcmb + 1
                If nucmb = 0 Then
                    nucmb = nbcmb
                End If
            End If
            For kc = 1 To nbcas : Call CmbUSER_Set_1Coef(nucmb, kc, coef(kc)) : Next kc
            ' Slots from nbcas + 1 to 40 are written as 0, so values left from a longer case list
            ' cannot reappear.
            For kc = nbcas + 1 To 40 : Call CmbUSER_Set_1Coef(nucmb, kc, 0) : Next kc
        End If
    End Sub


    ''' <summary>
    ''' Returns 0 once the 998 limit is reached, after an optional message. Otherwise returns the
    ''' new index, with name code and all coefficients at zero.
    ''' </summary>
    Public Function CmbUSER_Nouveau_nu(ByRef code As String, Optional ByRef aff_msg As Boolean = True) As Short
        'cette procedure "réserve" une nouvelle ligne de combinaison dans le tableau 
        'et ouvre donc une place pour les coefs de la combinaison
        If nbcmb >= 998 Then
            If aff_msg Then MsgBox(msgout(-290, "X", "", ""))
        Else
            nbcmb += 1 : CmbUSER_Nouveau_nu = nbcmb
            ncmb(CmbUSER_Nouveau_nu) = code
            Call CmbUSER_Raz_Coefs(CmbUSER_Nouveau_nu)
        End If
    End Function

    ''' <summary>
    ''' Cases sharing a coefficient other than 1 are grouped: CP 1.35, G 1.35 and Q 1.5 give
    ''' "1.35*(CP+G)+1.5*Q". Cases with coefficient 1 are listed one by one. An unnamed case is
    ''' shown as "cas" followed by its number.
    ''' </summary>
    Public Function LstCoef_CmbLibellé(ByVal Ccoef() As Single) As String
        'on transforme une liste de coefs (une combinaison) en libellé
        Dim fic_libCmb As String, nbelts As Short, k As Short, coef_ As Single, k2 As Short, tmp_0 As String
        Dim Ccoef_tmp() As Single
        ' Works on a copy because grouped entries are set to 0 as they are printed. This way each
        ' case appears once and the caller's array is left as it was.
        ReDim Ccoef_tmp(40)
        For k = 1 To nbcas : Ccoef_tmp(k) = Ccoef(k) : Next k
        fic_libCmb = ""
        For k = 1 To nbcas
            If Ccoef_tmp(k) Then
                If fic_libCmb > "" Then fic_libCmb = fic_libCmb & "+"
                If Ccoef_tmp(k) <> 1 Then fic_libCmb = fic_libCmb & Ccoef_tmp(k) & "*"
                tmp_0 = "" : nbelts = 0 : coef_ = Ccoef_tmp(k)
                If coef_ = 1 Then
                    tmp_0 = tmp_0 & IIf(ncas(k) = "", "cas" & k, ncas(k))
                Else
                    For k2 = k To nbcas
                        If Ccoef_tmp(k2) = coef_ And CBool(Ccoef_tmp(k2)) Then
                            nbelts = nbelts + 1
                            If nbelts > 1 Then tmp_0 = tmp_0 & "+"
                            tmp_0 = tmp_0 & IIf(ncas(k2) = "", "cas" & k2, ncas(k2))
                            Ccoef_tmp(k2) = 0
                        End If
                    Next k2
                End If
                If nbelts > 1 And coef_ <> 1 Then tmp_0 = "(" & tmp_0 & ")"
                fic_libCmb = fic_libCmb & tmp_0
            End If
        Next k
        fic_libCmb = ChgComma(fic_libCmb, "", "", "", "", "", "")
        ' Half of NN or NA is written as a division, so "CP+0.5*NN" becomes "CP+NN/2".
        remplace(fic_libCmb, "+0.5*NN", "+NN/2", -1)
        remplace(fic_libCmb, "0.5*NN", "NN/2", -1)
        remplace(fic_libCmb, "+0.5*NA", "+NA/2", -1)
        remplace(fic_libCmb, "0.5*NA", "NA/2", -1)
        ' "+-" must be replaced before "-1*". Coefficients CP 1 and W -1 first give "CP+-1*W",
        ' then "CP-1*W", then "CP-W".
        remplace(fic_libCmb, "+-", "-", -1)
        remplace(fic_libCmb, "+1*", "+", -1)
        remplace(fic_libCmb, "-1*", "-", -1)
        LstCoef_CmbLibellé = fic_libCmb
    End Function

    Public Function cmbUSER_libellé(ByVal nucmb As Integer, Optional ByRef NoCasVide As Boolean = False) As String
        'on rapatrie les coefs pour garder "Si on modifie les coef... on revoit la def" dans ML_CMD
        Dim libMat(40) As Single, kc As Short
        Call CmbUSER_Get_CoefsMat(nucmb, libMat)
        For kc = 1 To nbcas
            ' Rounds to two decimals for display only: 1.3333334 shows as 1.33, and the stored
            ' value does not change.
            If libMat(kc) Then libMat(kc) = CInt(libMat(kc) * 100) / 100
            ' With NoCasVide, cases whose wzz is 0 are left out of the label.
            If wzz(kc) = 0 And NoCasVide Then libMat(kc) = 0
        Next kc
        cmbUSER_libellé = LstCoef_CmbLibellé(libMat)
    End Function

    ''' <summary>
    ''' Names compare exactly, case included. s = 1 searches cases, s = -1 searches combinations,
    ''' and s = 0 searches both with cases first, so a name used by both resolves to the case.
    ''' </summary>
    Public Function RechNucas(ByRef nom As String, ByRef s As Short) As Short
        'cette fonction retourne 
        '   - le n° d'un cas si s >= 0, cherche d'abord dans les cas de base
        '   - le - n° d'une combinaison si s <= 0
        '   - 0 = fausse entrée
        Dim k As Short
        If s >= 0 Then
            For k = 1 To nbcas
                If ncas(k) = nom Then RechNucas = k : Exit Function
            Next k
        End If
        If s <= 0 Then
            For k = 1 To nbcmb
                If ncmb(k) = nom Then RechNucas = -k : Exit Function
            Next k
        End If
        RechNucas = 0
    End Function

    Public Function ExistCas(ByRef nom As String) As Boolean
        'retourne true si le cas existe 
        'sinon on teste si derriere un joker, il existe un cas
        Dim k2 As Short
        ' *, ? and # mark a pattern; anything else is an exact name lookup among cases.
        If InStr(nom, "*") Or InStr(nom, "?") Or InStr(nom, "#") Then
            For k2 = 1 To nbcas
                If CompJoker(nom, ncas(k2)) Then
                    ExistCas = True : Exit For
                End If
            Next k2
        Else
            Return RechNucas(nom, 1) > 0
        End If
    End Function

    ''' <summary>
    ''' Opening in Output mode truncates COMB.MLT. It is then reopened for random access with the
    ''' record length taken from Len(xas(1)). All stored coefficients and the count are lost.
    ''' </summary>
    Public Sub ini_nuficcmb()
        'cette procédure recrée le fichier COMB.MLT, on vide entierement la structure des cmb perso
        nbcmb = 0
        If nuficcmb > 0 Then FileClose(nuficcmb)
        nuficcmb = FreeFile()
        FileOpen(nuficcmb, dtrv & "COMB.MLT", OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1) 'detruit l'ancien fichier
        FileClose(nuficcmb)
        FileOpen(nuficcmb, dtrv & "COMB.MLT", OpenMode.Random, OpenAccess.Default, OpenShare.Default, Len(xas(1)))
    End Sub

    ''' <summary>
    ''' Runs three passes, each from the last combination down. That way CmbUSER_Supprimer, which
    ''' shifts later rows, never moves a row that is still to be visited.
    ''' </summary>
    Public Sub tricmb(Optional ByRef nuCmb0 As Short = 1)
        '(corr 8.11n du 1-10-2004)
        Dim temp(40) As Single, bon As Boolean
        Dim kc As Short, k As Short, k2 As Short
        Dim OldCursor As Cursor = Main_Renamed.Cursor
        If OldCursor.Equals(Cursors.Default) Then Call SetCurrentCursor(Cursors.WaitCursor)
        ' The first pass covers every combination from 1, whatever nuCmb0 is. Any combination with
        ' a non-zero coefficient on a case whose wzz is 0 is removed.
        For kc = nbcmb To 1 Step -1
            bon = False : Call CmbUSER_Get_Coefs(kc)
            For k = 1 To nbcas
                If CombCoefs(k) <> 0 And wzz(k) = 0 Then 'wzz(k)=0 alors cas pris en compte
                    bon = True : Exit For
                End If
            Next k
            If bon Then Call CmbUSER_Supprimer(kc) : Call DonModif(-1)
        Next kc
        'pour toutes les combinaisons restantes 
        '   - on initialise à 0 les cas dont wzz(k)=zéro
        '   - on identifie si elle est identique à une autre (kcmp = kc)
        'si NON:
        '   on traite la combinaison suivante
        'si OUI:
        '   on transfere les coefs dans CombCoefs 
        '   on initialise à 0 les cas dont wzz(k)=0
        '   On reinjecte le coef du cas dont wzz(k) = 0
        '   on supprime cette combinaison
        Dim nom0 As String, nom1 As String, kc1 As Short
        For kc = nbcmb To nuCmb0 Step -1
            Call CmbUSER_Get_Coefs(kc)
            For k = 1 To nbcas
                If wzz(k) = 0 Then CombCoefs(k) = 0
            Next k
            nom0 = NomDebutCmb(kc)
            bon = False
            ' Each combination is compared only with earlier ones from nuCmb0. The first of a
            ' duplicate set is kept, and the later one is removed after passing on its flags.
            For kc1 = nuCmb0 To kc
                If kc1 <> kc Then
                    nom1 = NomDebutCmb(kc1)
                    Call CmbUSER_Get_CoefsMat(kc1, temp)
                    For k = 1 To nbcas
                        If wzz(k) = 0 Then temp(k) = 0
                    Next k
                    k2 = 0
                    For k = 1 To nbcas
                        ' Coefficients are compared after rounding to five decimals, so 1.3333334
                        ' and 1.33333 count as equal.
                        If Math.Round(CombCoefs(k), 5) <> Math.Round(temp(k), 5) Then Exit For
                        k2 = k2 + 1
                    Next k
                    ' Equal coefficients are not duplicates when both names have a prefix and the
                    ' prefixes differ, as with ELU1 and ELS1. An empty prefix on either side does
                    ' not prevent the merge.
                    If nom0 > "" And nom1 > "" And nom0 <> nom1 Then k2 = -1
                    If k2 = nbcas Then
                        bon = True
                        'fusion des flags
                        With cmb_tab(kc)
                            ' Flags are OR-ed into the kept combination, so none is lost with the
                            ' removed one.
                            If .BARba Then cmb_tab(kc1).BARba = True
                            If .BARcb Then cmb_tab(kc1).BARcb = True
                            If .BARcm Then cmb_tab(kc1).BARcm = True
                            If .DEPv Then cmb_tab(kc1).DEPv = True
                            If .DEPt Then cmb_tab(kc1).DEPt = True
                            If .DEPe Then cmb_tab(kc1).DEPe = True
                            If .DEPs Then cmb_tab(kc1).DEPs = True
                        End With
                    End If
                End If
            Next kc1
            If bon Then
                Call CmbUSER_Supprimer(kc)
                Call DonModif(-1)
            End If
        Next kc
        ' The last pass removes combinations whose coefficients are all zero.
        For kc = nbcmb To 1 Step -1
            bon = True
            Call CmbUSER_Get_Coefs(kc)
            For k = 1 To nbcas
                If CombCoefs(k) <> 0 Then bon = False
            Next k
            If bon Then Call CmbUSER_Supprimer(kc) : Call DonModif(-1)
        Next kc
        If OldCursor.Equals(Cursors.Default) Then Call SetCurrentCursor(Cursors.Default)
    End Sub

    ''' <summary>
    ''' Stops at the first digit. "ELU002" gives "ELU", "2ELU" gives "", and a name without digits
    ''' is returned whole.
    ''' </summary>
    Public Function NomDebutCmb(ByRef nucmb As Short) As String
        'retourne la partie préfixe du nom de la combinaison (ex: la partie prefixe de ELU002 = ELU)
        Dim tmp0 As String, tmp As String, k As Short
        tmp0 = ""
        For k = 1 To Len(ncmb(nucmb))
            tmp = Mid(ncmb(nucmb), k, 1)
            If tmp >= "0" And tmp <= "9" Then Exit For
            tmp0 = tmp0 & tmp
        Next k
        NomDebutCmb = tmp0
    End Function

    ''' <summary>
    ''' Removes one row by moving every later combination one place down, with its coefficients,
    ''' name and flags. The cost is about nbcmb times 40 file accesses. Indices outside 1..nbcmb are
    ''' ignored.
    ''' </summary>
    Public Sub CmbUSER_Supprimer(ByRef nucmb As Short)
        'supprime les combinaisons par décalage des coef dans le fichier
        Dim k As Short
        If nucmb < 1 Or nucmb > nbcmb Then Exit Sub
        ' The former last row stays in the file but lies beyond nbcmb.
        For k = nucmb + 1 To nbcmb
            Call CmbUSER_Get_Coefs(k)
            Call CmbUSER_Set_Coefs(k - 1)
            ncmb(k - 1) = ncmb(k)
            cmb_tab(k - 1) = cmb_tab(k)
        Next k
        nbcmb = nbcmb - 1
    End Sub

    Public Sub cmdGCMB()
        nucmd = -291 : Call inisaisie()
        xaX = 24
        Dim rien As Boolean, sup As t_cmb_tab
        If Not macrorun() Then Call MainMESSAGE("Nom générique des combinaisons:" & NomCmbDef, False)
        While True
            okagain = True
            Call saisieDon(False)
            ' An empty input ends the command. Otherwise the loop goes on until GenerCombJoker
            ' sets rien or okagain is cleared.
            If xi < 1 Then Exit Sub
            Call autosav("Générer/#-599#", "", "", "")
            Call GenerCombJoker(rien, sup, "")
            If rien Then Exit Sub '<= suite à une erreur de gestion
            If Not okagain Then Exit Sub '<= retour à la commande précedente
            If ML_Tab_cmb.Visible Then Aff_TabCmb()
        End While
    End Sub

    Public Sub cmdCMB()
        'cette procedure permet à l'utilisateur de saisir et ecrire ligne par ligne sans aide ou verification
        'les données relatives à une compatibilité
        '. saisie de la compatibilité
        '. saisie des cas puis des coefs
        '. création des compatibilités
        'si une erreur dans la saisie, pas de prise en charge de cette erreur
        Dim ls As Short, nucmb As Short, k As Short, nucas As Short
        nucmd = -294 : Call inisaisie()
        xaX = 23
zeronewcmb:
        okagain = True
        Call saisieDon(False)
        If xi < 1 Then Exit Sub
        If xi Mod 2 = 0 Then
            Call affmsg(-44, "", "", "", "")
        Else
            nucmb = Qnucmb(xac(1), False, True)
            If nucmb = 0 Then GoTo zeronewcmb
            Call autosav("Modification/Création combinaison n°" & nucmb, "", "", "")
            ' With only a name or number given, the current definition is placed in defaut for
            ' editing.
            If xi = 1 Then
                Call affcomb(nucmb)
            Else
                ' All case names are resolved before anything is cleared, so a bad name leaves the
                ' combination unchanged and the input is asked for again.
                For k = 2 To xi Step 2
                    nucas = Qnucas(xac(k), False)
                    If nucas = 0 Then GoTo zeronewcmb
                    xai(k) = nucas
                Next k
                CmbUSER_Raz_Coefs(nucmb) 'on met à 0 tous les coefs par default
                For k = 2 To xi Step 2
                    'on actualise sur le trv******
                    nucas = xai(k) : CombCoefs(nucas) = xad(k + 1)
                Next k
                Call CmbUSER_Set_Coefs(nucmb)
                Call DonModif(-1)
                Call affmsg(-297, nucmb, "", "", "")
                defaut = ""
                If Not okagain Then Exit Sub
                If ML_Tab_cmb.Visible Then Aff_TabCmb()
            End If
            GoTo zeronewcmb
        End If
        defaut = ligne
        GoTo zeronewcmb
    End Sub

    Private Sub affcomb(ByRef nucmb As Short)
        defaut = nucmb
        If ncmb(nucmb) > "" Then defaut = ncmb(nucmb)
        ' The name is padded to at least five characters.
        defaut = defaut & Space(Math.Max(0, 5 - Len(defaut)))
        CmbUSER_Get_Coefs(nucmb)
        Dim nom_cas As String, ctmp As Single, k As Short
        For k = 1 To nbcas
            ctmp = CombCoefs(k)
            If ctmp <> 0 Then
                If ncas(k) = "" Then nom_cas = k Else nom_cas = CStr(ncas(k))
                defaut = defaut & " " & nom_cas & " " & ctmp
            End If
        Next k
    End Sub


    Public Function CmbRDM_recup_CmbAuto(Optional ByRef code As String = "RDM", Optional ByRef af_msg As Boolean = True) As Short
        'cette fonction supprime les combinaisons dont le nom commence par code, les recrée à partir de la liaison automatique
        'sauvée
        Dim Ncc As Short, nb0 As Short, nb1 As Short, tmp As String, k As Short, mstmp As String
        tmp = ""
        If nbcas = 0 Then
            Call affmsg(-419, "", "", "", "") 'pas de cas
            Exit Function
        End If
        If sys(20) = 0 Then
            Call affmsg(-364, "", "", "", "") 'pas d'ouvrage charge
            Exit Function
        End If
        ' Cmb_LiaAuto blocks a new rebuild while one is running.
        If Cmb_LiaAuto Then
            Call affmsg(994, "", "", "", "")
            Exit Function
        End If
        mstmp = "Fonction 'CmbRDM_Recup_CmbAuto'"
        Call autosav(mstmp, "", "", "")
        If code > "" Then
            Ncc = CmbRDM_SupprParCode(code)
            If Ncc > 0 Then tmp = msgout(-418, Ncc, code, "")
        End If
        ' Names made of CM followed by a digit are removed as well as those of code.
        Ncc = CmbRDM_SupprParCode("CM")
        If Ncc > 0 Then tmp = tmp & cr & msgout(-418, Ncc, "CM", "")
        ' nb1 is the number of combinations mleffort adds with sys(19) set to 4.
        nb0 = nbcmb : sys(19) = 4 : mleffort() : nb1 = nbcmb - nb0
        If macrorun() = False And af_msg = True Then
            tmp = tmp & cr & msgout(-415, nb1, code, "")
            tmp = tmp & cr & msgout(-413, "", "", "")
            tmp = tmp & cr & msgout(-412, "", "", "")
            MsgBox(tmp, , mstmp)
        End If
        CmbRDM_recup_CmbAuto = nb1
    End Function

    Public Function CmbRDM_genExpl(Optional ByRef code As String = "XX", Optional ByRef af_msg As Boolean = True) As Short
        Dim bon As Boolean, Ncc As Short, mldep As Boolean
        Dim tmp As String, mstmp As String, k As Short, nNac As Short
        Dim nb0 As Short, nb1 As Short, CoefNe As Single
        Dim test As Boolean, masqnn(40) As Single
        Dim SupprExpl As Boolean, SupprPonts As Boolean
        tmp = ""
        If nbcas = 0 Then
            Call affmsg(-419, "", "", "", "") 'pas de cas
            Exit Function
        End If
        '-----Patch vérifier s'il existe un cas de type exploitation
        For k = 1 To nbcas
            Select Case Nat(k)
                Case e_nat_cas.natPR, e_nat_cas.natEX2, e_nat_cas.natEX1
                    test = True : Exit For
            End Select
        Next k
        If Not test Then
            MsgBox("Il n'y a aucun cas d'exploitation ou ponts roulants")
            Exit Function
        End If
        '-----Patch
        mldep = sys(20) = 1
        If mldep Then mllectu()
        mstmp = "Fonction 'CmbRDM_genExpl'"
        Call autosav(mstmp, "", "", "")
        Call IniLabCmb(0, 0)
        If code > "" Then
            Ncc = CmbRDM_SupprParCode(code)
            If Ncc > 0 Then tmp = msgout(-418, Ncc, code, "")
        End If
        nb0 = nbcmb
        cmbExpl_GenAuto(masqnn, 0, 0, 0, 0, 1, code, Nothing)
        If mldep Then calculML()
        If macrorun() = False And af_msg = True Then
            tmp = tmp & cr & msgout(-415, nbcmb - nb0, code, "") & cr
            tmp = tmp & cr & msgout(-413, "", "", "")
            MsgBox(tmp, , mstmp)
        End If
        CmbRDM_genExpl = nbcmb - nb0
    End Function

    Public Function CmbRDM_genNewmark(Optional ByRef code As String = "NW", Optional ByRef af_msg As Boolean = True) As Short
        Dim mldep As Boolean
        Dim tmp As String, mstmp As String, k As Short, Ncc As Short
        Dim nb0 As Short, nb1 As Short, test As Boolean
        Dim masqnn(40) As Single
        tmp = ""
        If nbcas = 0 Then
            Call affmsg(-419, "", "", "", "") 'pas de cas
            Exit Function
        End If
        '-----Patch vérifier s'il existe un cas sismique
        For k = 1 To nbcas
            If Nat(k) = e_nat_cas.natSISMIQ Then test = True
        Next k
        If test = False Then
            MsgBox("Il n'y a aucun cas sismique")
            Exit Function
        End If
        '-----Patch
        mldep = sys(20) = 1
        If mldep Then mllectu()

        mstmp = "Fonction 'CmbRDM_genNewmark'"
        Call autosav(mstmp, "", "", "")
        Call IniLabCmb(0, 0)
        If code > "" Then
            Ncc = CmbRDM_SupprParCode(code)
            If Ncc > 0 Then tmp = msgout(-418, Ncc, code, "")
        End If
        nb0 = nbcmb
        CmbNewmark_GenAuto(masqnn, 0, 0, 0, 0, 1, code, Nothing)
        If mldep Then calculML()
        nb1 = nbcmb - nb0
        If macrorun() = False And af_msg = True Then
            tmp = tmp & cr & msgout(-415, nb1, code, "") & cr
            tmp = tmp & cr & msgout(-413, "", "", "")
            MsgBox(tmp, , mstmp)
        End If
        CmbRDM_genNewmark = nbcmb - nb0
    End Function

    Public Function CmbRDM_genCM66(Optional ByRef code As String = "RDM", Optional ByRef af_msg As Boolean = True) As Short
        'cette fonction supprime les combinaisons dont le nom commence par code, les recrée selon les règles CM66
        'et retourne le nombre de combinaisons créées
        Dim bon As Boolean, Ncc As Short, mldep As Boolean
        Dim tmp As String, mstmp As String, i As Short, k As Short, Nac As Short
        Dim Neige As Short, i0 As Short, InitNaNe As Short
        Dim nb0 As Short, CoefNe As Single, s As Short
        Dim Expl As Short, pont As Short, vent As Short, nNac As Short, numvent As Short
        tmp = ""
        If nbcas = 0 Then
            Call affmsg(-419, "", "", "", "") 'pas de cas
            Exit Function
        End If
        mldep = sys(20) = 1
        If mldep Then mllectu()
        mstmp = "Fonction 'CmbRDM_genCM66'"
        Call autosav(mstmp, "", "", "")
        If code > "" Then
            Ncc = CmbRDM_SupprParCode(code)
            If Ncc > 0 Then tmp = msgout(-418, Ncc, code, "")
        End If
        Ncc = CmbRDM_SupprParCode("CM")
        If Ncc > 0 Then tmp = tmp & cr & msgout(-418, Ncc, "CM", "")
        CoefNe = NeigeCoefExtrem
        ' When NeigeCoefExtrem is 0, the extreme snow coefficient defaults to 1.66666667.
        If CoefNe = 0.0 Then CoefNe = 1.66666667
        Call iniGenerCmbCM(Neige, vent, pont, Expl, nNac)
        ' i0 estimates the number of rows before generating. With 1 snow case and 2 wind cases it
        ' is 2 + 4 + 4 = 10. Accidental snow cases add 2, plus another 4 when there is also wind.
        ' The job is refused when nbcmb plus this estimate exceeds 998.
        i0 = 0
        If Neige > 0 Then i0 += 2 * Neige
        If vent > 0 Then i0 += 2 * vent
        If Neige * vent > 0 Then i0 += 2 * vent
        If nNac > 0 Then
            If Neige > 0 Then i0 += 2
            If Neige * vent > 0 Then i0 += 2 * vent
        End If
        If nbcmb + i0 > 998 Then
            Call affmsg(172, i0, "", "", "")
        Else
            ' i0 is reused as the last index before generation, so the new rows are i0 + 1 to
            ' nbcmb.
            i0 = nbcmb
            Call generCmbCM(Neige, i, k, CoefNe, vent, numvent, nNac)
            Call DonModif(-1)
            nb0 = nbcmb - i0
            If macrorun() = False And af_msg = True Then
                tmp = tmp & cr & msgout(-414, "", "", "")
                tmp = tmp & cr & msgout(-415, nb0, code, "")
                tmp = tmp & cr & msgout(-413, "", "", "")
                If Exist_CasExpl() Then tmp = tmp & cr & msgout(-416, "", "", "") & " " & msgout(-417, "", "", "")
                MsgBox(tmp, , mstmp)
            End If
            For k = i0 + 1 To nbcmb
                ' The new rows are renamed code plus a two-digit index, so with "RDM" they become
                ' RDM01, RDM02 and so on. Past 99 the index takes three digits.
                ncmb(k) = code & VB6.Format(k - i0, "00")
            Next k
            CmbRDM_genCM66 = nb0
            If mldep Then calculML()
        End If
    End Function

    Sub generCmbCM(ByRef Neige As Short, ByRef k As Short, ByRef l As Short, _
                   ByRef coefNe As Single, ByRef vent As Short, ByRef numvent As Short, ByRef nNac As Short)
        If Neige > 0 Then Call GenerCmbCMNeige(k, l, Neige, coefNe)
        If vent > 0 Then Call GenerCmbCMVent(vent, numvent, k, l)
        If Neige * vent > 0 Then Call GenerCmbCMNeigeVent(numvent, vent, coefNe, k, l)
        If nNac > 0 Then Call GenerCmbCMNeigeAcc(Neige, nNac)
    End Sub

    Sub iniGenerCmbCM(ByRef Neige As Short, ByRef vent As Short, ByRef pont As Short, _
                      ByRef expl As Short, ByRef nNac As Short)
        'cette procedure initialise les index de generation et calcul le nombre
        '   - de cas neige a traiter
        '   - de cas vent a traiter
        '   - de cas pont a traiter
        '   - de cas explotation a traiter
        '   - de cas neige accidentelle a traiter
        'elle marque également non définis les cas au-delà de nbcas
        Dim k As Short
        Neige = 0 : vent = 0 : pont = 0 : expl = 0 : nNac = 0
        For k = 1 To nbcas
            Select Case Nat(k)
                Case e_nat_cas.natNN : Neige = Neige + 1
                Case e_nat_cas.natVN : vent = vent + 1
                Case e_nat_cas.natPR : pont = pont + 1
                Case e_nat_cas.natEX2, e_nat_cas.natEX1 : expl = expl + 1
                Case e_nat_cas.natNa : nNac = nNac + 1
            End Select
        Next k
        ' Slots above nbcas up to sys(3) are set to natQQ, so the generators, which loop to
        ' sys(3), leave them at zero.
        For k = nbcas + 1 To sys(3) : Nat(k) = e_nat_cas.natQQ : Next k
    End Sub

    ''' <summary>
    ''' k and l are ByRef loop counters, so the caller's variables end holding the last loop values.
    ''' </summary>
    Sub GenerCmbCMNeige(ByRef k As Short, ByRef l As Short, ByRef Neige As Short, ByRef coefNe As Single)
        'cette procédure génère les combinaisons concernant la neige puis modifie le nombre total de combinaison
        'on ne gere pas les cas accidentels pour le moment 
        For k = 1 To sys(3)
            ' All 2 * Neige rows are cleared first. Values are then set in two rows. Row nbcmb + 1
            ' gets CP at 4/3 and every snow case at 1.5. Row nbcmb + 2 gets CP at 1 and
            ' every snow case at coefNe.
            For l = 1 To 2 * Neige : Call CmbUSER_Set_1Coef(nbcmb + l, k, 0) : Next l
            Select Case Nat(k)
                Case e_nat_cas.natCP : Call CmbUSER_Set_1Coef(nbcmb + 1, k, 1.3333334) : Call CmbUSER_Set_1Coef(2 + nbcmb, k, 1)
                Case e_nat_cas.natNN : Call CmbUSER_Set_1Coef(1 + nbcmb, k, 1.5) : Call CmbUSER_Set_1Coef(2 + nbcmb, k, coefNe)
            End Select
        Next k
        nbcmb = nbcmb + 2
    End Sub

    ''' <summary>
    ''' Produces 2 * vent rows. Row l has CP at 4/3 and the l-th wind case at 1.5. Row vent + l has
    ''' CP at 1 and the same wind case at 1.75. Example: two wind cases added after 10 rows give
    ''' rows 11 and 12 at 1.5, and rows 13 and 14 at 1.75.
    ''' </summary>
    Sub GenerCmbCMVent(ByRef vent As Short, ByRef numvent As Short, ByRef k As Short, ByRef l As Short)
        'cette procédure génère les combinaisons concernant le vent
        ' ...les combinaisons purement neige sont deja faites (par GenerCmbCMNeige)
        numvent = 0
        For k = 1 To sys(3)
            For l = 1 To 2 * vent : Call CmbUSER_Set_1Coef(l + nbcmb, k, 0) : Next l
            If Nat(k) = e_nat_cas.natCP Then
                For l = 1 To vent
                    Call CmbUSER_Set_1Coef(l + nbcmb, k, 1.3333334)
                    Call CmbUSER_Set_1Coef(l + vent + nbcmb, k, 1)
                Next l
            ElseIf Nat(k) = e_nat_cas.natVN Then
                ' numvent counts wind cases in case order, so the n-th wind case gets the n-th row
                ' of each half.
                numvent = numvent + 1
                Call CmbUSER_Set_1Coef(numvent + nbcmb, k, 1.5)
                Call CmbUSER_Set_1Coef(numvent + vent + nbcmb, k, 1.75)
            End If
        Next k
        nbcmb = nbcmb + (2 * vent)
    End Sub

    ''' <summary>
    ''' Same layout as the wind rows, plus every snow case at 0.7083333 in the first half and at
    ''' coefNe / 2 in the second. Wind uses 1.4166666 and 1.75 here.
    ''' </summary>
    Sub GenerCmbCMNeigeVent(ByRef numvent As Short, ByRef vent As Short, ByRef coefNe As Single, ByRef k As Short, ByRef l As Short)
        'cette procedure gère les cas vent+neige...purement neige et vent sont traités par GenerCmbCMNeige et GenerCmbCMVent
        numvent = 0
        For k = 1 To sys(3)
            For l = 1 To 2 * vent : Call CmbUSER_Set_1Coef(l + nbcmb, k, 0) : Next l
            Select Case Nat(k)
                Case e_nat_cas.natCP
                    For l = 1 To vent
                        Call CmbUSER_Set_1Coef(l + nbcmb, k, 1.3333334)
                        Call CmbUSER_Set_1Coef(l + vent + nbcmb, k, 1)
                    Next l
                Case e_nat_cas.natNN
                    For l = 1 To vent
                        Call CmbUSER_Set_1Coef(l + nbcmb, k, 0.7083333)
                        Call CmbUSER_Set_1Coef(l + vent + nbcmb, k, coefNe / 2)
                    Next l
                Case e_nat_cas.natVN
                    numvent = numvent + 1
                    Call CmbUSER_Set_1Coef(numvent + nbcmb, k, 1.4166666)
                    Call CmbUSER_Set_1Coef(numvent + vent + nbcmb, k, 1.75)
            End Select
        Next k
        nbcmb = nbcmb + (2 * vent)
    End Sub
    
    ''' <summary>
    ''' Writes a single row at nbcmb + 1 with CP and every accidental snow case at 1, then advances
    ''' nbcmb by one.
    ''' </summary>
    Sub GenerCmbCMNeigeAcc(ByRef Neige As Short, ByRef nNac As Short)
        For k As Short = 1 To sys(3)
            For i As Short = 1 To nNac
                Call CmbUSER_Set_1Coef(nbcmb + i, k, 0)
            Next i
            Select Case Nat(k)
                Case e_nat_cas.natCP
                    Call CmbUSER_Set_1Coef(nbcmb + 1, k, 1)
                Case e_nat_cas.natNa
                    Call CmbUSER_Set_1Coef(1 + nbcmb, k, 1)
            End Select
        Next k
        nbcmb += 1
    End Sub

    ''' <summary>
    ''' Produces vent rows: CP at 1, every accidental snow case at 0.5, and one wind case per row at
    ''' 1.75.
    ''' </summary>
    Sub GenerCmbCMNeigeAccVent(ByRef vent As Short, ByRef numvent As Short, ByRef k As Short, ByRef l As Short)
        numvent = 0
        For k = 1 To sys(3)
            For l = 1 To vent : Call CmbUSER_Set_1Coef(l + nbcmb, k, 0) : Next l
            Select Case Nat(k)
                Case e_nat_cas.natCP
                    For l = 1 To vent
                        Call CmbUSER_Set_1Coef(l + nbcmb, k, 1)
                    Next l
                Case e_nat_cas.natNa
                    For l = 1 To vent
                        Call CmbUSER_Set_1Coef(l + nbcmb, k, 1 / 2)
                    Next l
                Case e_nat_cas.natVN
                    numvent = numvent + 1
                    Call CmbUSER_Set_1Coef(numvent + nbcmb, k, 1.75)
            End Select
        Next k
        nbcmb = nbcmb + (vent)
    End Sub
    ''' <summary>
    ''' Removes only names made of code followed directly by a digit. With "RDM", RDM01 goes but
    ''' RDMX and RDM stay. Returns the count removed, and walks from the end so indices still to
    ''' visit do not move.
    ''' </summary>
    Public Function CmbRDM_SupprParCode(ByRef code As String) As Short
        Dim CodeMaxCas As Short, f As Short, kk As Short
        CodeMaxCas = 0
        f = Len(code) + 1
        For kk = nbcmb To 1 Step -1
            If StrLeft(ncmb(kk), code) = True Then
                If IsNumeric(Mid(ncmb(kk), f, 1)) Then
                    CodeMaxCas = CodeMaxCas + 1
                    Call CmbUSER_Supprimer(kk)
                End If
            End If
        Next kk
        CmbRDM_SupprParCode = CodeMaxCas
    End Function

    ''' <summary>
    ''' Shares its name with the generator Sub, and the call is chosen by argument list. With
    ''' sys(20) = 1 and rac = "ML", the combinations come from the saved automatic link instead of
    ''' CM66 rules.
    ''' </summary>
    Public Function generCmbCM(Optional ByRef code As String = "RDM", Optional ByRef af_msg As Boolean = True) As Short
        If sys(20) = 1 And rac = "ML" Then
            generCmbCM = CmbRDM_recup_CmbAuto(code, af_msg)
        Else
            generCmbCM = CmbRDM_genCM66(code, af_msg)
        End If
    End Function


    ''' <summary>
    ''' A value whose Val is 0 is taken as a name, and a name starting with "0" asks for a new
    ''' number. An unknown name creates a new named row with no coefficients when AutoNewNumCmb is
    ''' set. A name already in use is refused with a message. A number must lie in 1..nbcmb, or be
    ''' nbcmb + 1 to create a new row. On 0, the input line is put back in defaut for re-entry.
    ''' </summary>
    Public Function Qnucmb(ByRef tmp As String, Optional ByRef NoAffMsg As Boolean = False, Optional ByRef AutoNewNumCmb As Boolean = True) As Short
        'renvoi n° de cmb, dans ML_CMD.defaut, le nom par default le cmb
        Dim kcmb As Short
        If Val(tmp) = 0 Then
            '1er car du nom est un 0?
            If StrLeft(tmp, "0") And AutoNewNumCmb Then GoTo auto_new_num
            ' With s = 0 cases are searched first and come back positive, while a combination
            ' comes back negative, hence the sign change below.
            kcmb = RechNucas(tmp, 0)
            If kcmb = 0 Then
                'si le nom de la combi n'a pas été trouvé, on génère une nouvelle combi
                'dans le fichier TRV
                'Rem: à la différence du mode interactif cas, dans ce mode mixe batch
                'la combinaison est crée dans le fichier TRV avec juste le nom et on ne 
                'définit pas de coefs
                If AutoNewNumCmb Then
                    If nbcmb < 998 Then
                        nbcmb = nbcmb + 1
                        kcmb = nbcmb
                        ncmb(kcmb) = tmp
                    ElseIf Not NoAffMsg Then
                        Call affmsg(-36, "", "", "", "")
                    End If
                End If
            ElseIf kcmb > 0 Then    'cas d'une combinaison recherchee par son nom existante
                If Not NoAffMsg Then Call affmsg(-298, tmp, "", "", "")
                kcmb = 0
            Else
                kcmb = -kcmb
            End If
        Else
            kcmb = Val(tmp)
            If kcmb = nbcmb + 1 And AutoNewNumCmb Then GoTo auto_new_num
            If kcmb < 0 Or kcmb > nbcmb Then
                If Not NoAffMsg Then Call affmsg(-299, kcmb, nbcmb, "", "")
                kcmb = 0
            End If
        End If
        If kcmb = 0 Then defaut = ligne
        Qnucmb = kcmb
        Exit Function

' At 998 no number is reserved and 0 is returned.
auto_new_num:
        'création d'un nouveau n° de combinaison
        If nbcmb < 998 Then nbcmb += 1 : kcmb = nbcmb : ncmb(kcmb) = "" : cmb_tab(kcmb) = Nothing : Qnucmb = kcmb Else If Not NoAffMsg Then Call affmsg(-36, "", "", "", "") : Qnucmb = 0
    End Function

    ''' <summary>
    ''' A name that resolves to a combination instead of a case is refused. Numbers must lie in
    ''' 1..nbcas.
    ''' </summary>
    Public Function Qnucas(ByRef tmp As String, Optional ByRef NoAffMsg As Boolean = False) As Short
        ' retourne uniquement un n° de cas associe au cas selectionne
        Dim benat As Short
        If Val(tmp) = 0 Then
            benat = RechNucas(tmp, 0)
            If benat = 0 Then
                If Not NoAffMsg Then Call affmsg(-321, tmp, "", "", "")
                benat = 0
            ElseIf benat < 0 Then
                If Not NoAffMsg Then Call affmsg(-322, tmp, "", "", "")
                benat = 0
            End If
        Else
            benat = Val(tmp)
            If benat < 0 Or benat > nbcas Then
                If Not NoAffMsg Then Call affmsg(-323, benat, nbcas, "", "")
                benat = 0
            End If
        End If
        If benat = 0 Then defaut = ligne
        Qnucas = benat
    End Function

    ''' <summary>
    ''' Reads the case after "=" only when the text contains "?". Otherwise, or when nothing valid
    ''' follows, the case last chosen in a table is reused. Any positive result becomes the new
    ''' remembered choice.
    ''' </summary>
    Public Function TabName_Extrac_nucas(ByRef k As String) As Short
        ' retourne uniquement un n° de cas associe au cas selectionne
        Dim benat As Short
        Dim i As Short
        ' recherche d'un joker
        i = InStr(k, "?")
        If i Then
            ' recherche du cas
            i = InStr(k, "=")
            If i Then
                TabName_Extrac_nucas = Qnucas(Mid(k, i + 1), True)
            End If
        End If
        If TabName_Extrac_nucas = 0 Then TabName_Extrac_nucas = Table_NuCasConco
        If TabName_Extrac_nucas > 0 Then Table_NuCasConco = TabName_Extrac_nucas
    End Function

    ''' <summary>
    ''' Same scheme for combinations. No combination is created here, since AutoNewNumCmb is False.
    ''' </summary>
    Public Function TabName_Extrac_nucmb(ByRef k As String) As Short
        ' retourne uniquement un n° de combinaison associe a la combinaison selectionnee
        Dim kcmb As Short
        Dim i As Short
        ' recherche d'un joker
        i = InStr(k, "?")
        If i Then
            ' recherche de la combinaison
            i = InStr(k, "=")
            If i Then
                TabName_Extrac_nucmb = Qnucmb(Mid(k, i + 1), True, False)
            End If
        End If
        If TabName_Extrac_nucmb = 0 Then TabName_Extrac_nucmb = Table_NuCmbConco
        If TabName_Extrac_nucmb > 0 Then Table_NuCmbConco = TabName_Extrac_nucmb
    End Function

    ''' <summary>
    ''' Writes each combination as a CMB / NOM / COEF lines / CMB_MAT / CMB_DEP / FIN block, which
    ''' is the format CmbUSER_InputFile reads. Zero coefficients are left out, and an unnamed case
    ''' is written as its number.
    ''' </summary>
    Public Sub CmbUSER_PrintFile(ByRef nufic As Short, Optional ByRef SaveAll As Boolean = True)
        ' edite un fichier des combinaisons
        Dim kc As Short, k As Short, k_1 As String
        PrintLine(nufic, "")        ' un blanc pour la faire reconnaitre
        For kc = 1 To nbcmb
            If Selec(kc) Or SaveAll Then
                PrintLine(nufic, "CMB")
                ' ecriture du nom de la combinaisons
                If ncmb(kc) > "" Then PrintLine(nufic, "  NOM " & ncmb(kc))
                ' ecriture des coefficients
                CmbUSER_Get_Coefs(kc)
                For k = 1 To nbcas
                    If CombCoefs(k) <> 0 Then
                        k_1 = ncas(k) : If k_1 = "" Then k_1 = k
                        PrintLine(nufic, "  COEF " & k_1 & " " & ChgComma(CombCoefs(k), "", "", "", "", "", ""))
                    End If
                Next k
                ' flags de la combinaisons
                With cmb_tab(kc)
                    k_1 = ""
                    If .BARba Then k_1 = " BA"
                    If .BARcb Then k_1 = k_1 & " CB"
                    If .BARcm Then k_1 = k_1 & " CM"
                    If k_1 > "" Then PrintLine(nufic, "  CMB_MAT " & k_1)
                    k_1 = ""
                    If .DEPt Then k_1 = " T"
                    If .DEPv Then k_1 = k_1 & " V"
                    If .DEPe Then k_1 = k_1 & " E"
                    If .DEPs Then k_1 = k_1 & " S"
                    If k_1 > "" Then PrintLine(nufic, "  CMB_DEP " & k_1)
                End With
                PrintLine(nufic, "FIN")
            End If
        Next kc
    End Sub

    ''' <summary>
    ''' Reads one block, up to FIN. A COEF line may give the case name or its number. If any case is
    ''' unknown or outside 1..40, the whole combination is refused with a message listing those
    ''' cases. At 998 the combination is dropped, and only the first drop is reported.
    ''' NbCmb_ignorées counts the drops across calls.
    ''' </summary>
    Public Sub CmbUSER_InputFile(ByRef nufic As Short, ByRef NbCmb_ignorées As Short)
        ' chargement d'un fichier contenant des combinaisons
        ' le fichier doit deja etre ouvert
        Dim titre As String, tmp_coef(40) As Single
        Dim k As Short, k_1 As String, nom_cas As Short, flgC As t_cmb_tab
        Dim tmp As String
        titre = ""
        tmp = ""
        ' When nbcas was 0, it stays at 40 after the load.
        If nbcas = 0 Then nbcas = 40 '<== cette ligne pour pouvoir charger des combi meme si pas d'ouvrage .trv ouvert
        Do Until EOF(nufic)
            Call LectDecode(nufic, True, False)
            Select Case xac(1)
                Case "NOM"
                    titre = xac(2)
                Case "COEF"
                    nom_cas = xai(2)
                    If Not IsNumeric(xac(2)) Then nom_cas = RechNucas(xac(2), 1)
                    If 0 < nom_cas And nom_cas <= 40 Then
                        tmp_coef(nom_cas) = xas(3)
                    Else
                        tmp = tmp & " " & xac(2)
                    End If
                Case "CMB_MAT"
                    For k = 2 To xi
                        Select Case xac(k)
                            ' Flags can only be switched on, and each combination starts with all
                            ' flags off.
                            Case "BA" : flgC.BARba = True
                            Case "CB" : flgC.BARcb = True
                            Case "CM" : flgC.BARcm = True
                        End Select
                    Next k
                Case "CMB_DEP"
                    For k = 2 To xi
                        Select Case xac(k)
                            Case "E" : flgC.DEPe = True
                            Case "T" : flgC.DEPt = True
                            Case "V" : flgC.DEPv = True
                            Case "S" : flgC.DEPs = True
                        End Select
                    Next k
                Case "FIN" : Exit Do
            End Select
        Loop
        If tmp > "" Then
            Call affmsg(-302, titre, tmp, "", "")
        ElseIf nbcmb = 998 Then
            If NbCmb_ignorées = 0 Then Call affmsg(-300, 998, "", "", "")
            NbCmb_ignorées += 1
        Else
            nbcmb = nbcmb + 1
            cmb_tab(nbcmb) = flgC
            ncmb(nbcmb) = titre
            CmbUSER_Set_CoefsMat(nbcmb, tmp_coef)
        End If
    End Sub

    Public Sub LoadFicCmb(ByVal fCmb As String, Optional ByRef AffMsgBox As Boolean = False)
        'on charge ici un fichier de combinaisons perso: fCmb
        Dim k As Short, s As String
        Dim nbcmb0 As Short, nucmb1 As Short, res As Short, OldCursor As Cursor
        If InStr(fCmb, ":") = 0 And InStr(fCmb, "\") = 0 Then
            fCmb = FichierDossiers(fCmb, False, True, True)
        End If
        If FichierExiste(fCmb, True) Then
            OldCursor = Main_Renamed.Cursor
            If OldCursor.Equals(Cursors.Default) Then Call SetCurrentCursor(Cursors.WaitCursor)
            Call autosav("Chargement du fichier de combinaison " & fCmb, "", "", "")
            nbcmb0 = nbcmb
            nucmb1 = FreeFile()
            FileOpen(nucmb1, fCmb, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
            While Not EOF(nucmb1)
                s = LineInput(nucmb1)
                ' Only a line reading CMB, after trimming and in any case, starts a combination.
                ' Other lines between blocks are skipped.
                If Trim(UCase(s)) = "CMB" Then CmbUSER_InputFile(nucmb1, res)
            End While
            If MnuDer_FicCmb Then Call saveder(fCmb)
            s = nbcmb - nbcmb0 & " combinaisons perso chargées"
            If res > 0 Then s = s & " " & msgout(-301, res, "", "")
            Call MainMESSAGE(s, False)
            If AffMsgBox And Not macrorun() Then
                MsgBox(s)
            End If
            FileClose(nucmb1)
            If OldCursor.Equals(Cursors.Default) Then Call SetCurrentCursor(Cursors.Default)
        End If
    End Sub

    Public Sub SauverFicCmb(Optional ByRef SaveAll As Boolean = True)
        'cette procedure enregistre en ascii la définition des combinaisons perso dans un fichier .ML_CMB
        Dim Ff As String, nuficC As Short
        Ff = Main_ShowSave("", "Fichiers de combinaisons|*.ML_CMB", "ML_CMB", "Fichiers de combinaisons", dSTANDARD)
        If Ff > "" Then
            nuficC = FreeFile()
            FileOpen(nuficC, Ff, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
            CmbUSER_PrintFile(nuficC, SaveAll)
            FileClose(nuficC)
            If MnuDer_FicCmb Then saveder(Ff)
        End If
    End Sub

    Public Sub WriteBlocCmbFlags(ByRef nufic As Short)
        Dim nbBLC As Short, kcmb As Short
        For kcmb = 1 To nbcmb
            With cmb_tab(kcmb)
                ' Only combinations with at least one flag get a line, and no block is written
                ' when none has a flag.
                If .BARcm Or .BARba Or .BARcb Or .DEPv Or .DEPt Or .DEPe Or .DEPs Then nbBLC = nbBLC + 1
            End With
        Next kcmb
        If nbBLC = 0 Then Exit Sub
        DecBlocUTI(nufic, "CMB_FLAGS", nbBLC, 7, 0, 0)
        For kcmb = 1 To nbcmb
            With cmb_tab(kcmb)
                If .BARcm Or .BARba Or .BARcb Or .DEPv Or .DEPt Or .DEPe Or .DEPs Then
                    ' Columns follow the order BARcm, DEPv, DEPt, BARba, BARcb, DEPe, DEPs, not
                    ' the structure order, and any reader of CMB_FLAGS must use the same order.
                    ' True is written as -1.
                    WriteLine(nufic, kcmb, CShort(.BARcm), CShort(.DEPv), CShort(.DEPt), CShort(.BARba), CShort(.BARcb), CShort(.DEPe), CShort(.DEPs))
                End If
            End With
        Next kcmb
    End Sub

    Public Sub WriteBlocCmb(ByRef nufic As Short)
        'cette procedure enregistre dans le fichier trv les definitions des combinaisons
        Dim kc As Short, nbcoef As Short, k As Short
        DecBlocUTI(nufic, "COM", nbcmb, 0, 1, 0)
        For kc = 1 To nbcmb
            WriteLine(nufic, kc, ncmb(kc))
        Next kc
        For kc = 1 To nbcmb
            nbcoef = 0 : Call CmbUSER_Get_Coefs(kc)
            For k = 1 To nbcas
                If CombCoefs(k) <> 0 Then nbcoef = nbcoef + 1
            Next k
            DecBlocUTI(nufic, "PON", nbcoef, 2, 0, kc)
            nbcoef = 0
            For k = 1 To nbcas
                If CombCoefs(k) <> 0 Then
                    nbcoef = nbcoef + 1
                    WriteLine(nufic, nbcoef, k, CombCoefs(k))
                End If
            Next k
        Next kc
    End Sub

    Public Sub editRDMcmb(Optional ByRef rtf As GrRtfDocumentEngine = Nothing, Optional ByRef PTQ_edDonCmb As Short = 0)
        'Cette procedure imprime uniquement les combinaisons crées par l'utilisateur.
        'indice PTQ_edDonCmb =
        '0 aucune combinaison 
        '1 toutes les combinaisons,
        '2 les combinaisons dont le numéro a été demande au prealable
        Dim [lib] As String, k As Short, k_es As Short
        Dim flgCmb(1038) As Short, p As String
        Dim NNc As Short, nx As Short, ny As Short, iX As Short
        Dim nBARcm As Short, nBARcb As Short, nBARba As Short
        Dim nDEPv As Short, nDEPt As Short, nDEPe As Short, nDEPs As Short
        Dim flgM(998) As Short, flgB(998) As Short, flgC(998) As Short
        Dim flgD(998) As Short, flgW(998) As Short, flgE(998) As Short
        Dim flgS(998) As Short, LstNomC(998) As String
        Select Case rac
            Case "BL"
                ' Combination k is marked at flgCmb(40 + k).
                For k = 1 To nbcmb : flgCmb(40 + k) = cmb_tab(k).BARcm : Next k
            Case "JV"
                For k = 1 To nbcmb : flgCmb(40 + k) = -1 : Next k
            Case "ML"
                Select Case PTQ_edDonCmb
                    Case 0 ' Rien a imprimer
                        Exit Sub
                    Case 1 ' Toutes les combi
                        For k = 1 To nbcmb : flgCmb(40 + k) = -1 : Next k
                    Case 2
                        DecompLineInput(SelCas, " ")
                        For k = 1 To xi : listokc(k, flgCmb) : Next k
                End Select
        End Select
        NNc = 0
        For k_es = 1 To nbcmb
            If flgCmb(40 + k_es) Then NNc += 1
        Next k_es
        ' When nothing is selected, every combination is printed, except for rac "BL", where
        ' nothing is printed.
        If NNc = 0 Then
            If rac = "BL" Then Exit Sub
            For k_es = 1 To nbcmb : flgCmb(40 + k_es) = -1 : Next k_es
        ElseIf rac = "ML" Then
            tittit = " " & SelCas
        End If
        [lib] = imag(-87, False, False)
        If [lib] = "" Then [lib] = "Description des combinaisons-utilisateur"
        rtfPtitre(rtf, [lib], "", False, False, False, False)
        If uRTF Then
            'Edition sous forme de tableau
            'test pour identifier si au moins une combi flaggée a un nom
            Dim bon As Boolean = False
            Dim bonFlg As Boolean = False
            For k_es = 1 To nbcmb
                ' The name column appears only when at least one printed combination has a name.
                If (flgCmb(40 + k_es) <> 0) And ncmb(k_es) > "" Then bon = True : Exit For
            Next k_es
            RTFtab_Raz()
            RTFtab_inicol_num(1, "Num", 1.2, "C")
            If bon Then RTFtab_inicol(ny, "#-554#", 2, "", "", 1, "G")
            RTFtab_inicol(nx, "Descriptions", 10, "", "", 1, "G")
            RTFtab_Start(rtf, "", False, True, False, 0)
            For k_es = 1 To nbcmb
                If flgCmb(40 + k_es) Then
                    RTFtab_val(1, k_es, 0, False)
                    If ny > 0 Then RTFtab_text(ny) = ncmb(k_es)
                    RTFtab_text(nx) = cmbUSER_libellé(k_es, False)
                    RTFtab_WriteLine(rtf, False, False, False, 0)
                End If
            Next k_es
            RTFtab_end(rtf, False)
            'edition des listes pour les categories
            For k_es = 1 To nbcmb
                If flgCmb(40 + k_es) Then
                    With cmb_tab(k_es)
                        If .BARcm Then nBARcm = -1 : flgW(k_es) = -1 : bonFlg = True
                        If .BARcb Then nBARcb = -1 : flgB(k_es) = -1 : bonFlg = True
                        If .BARba Then nBARba = -1 : flgM(k_es) = -1 : bonFlg = True
                        If .DEPv Then nDEPv = -1 : flgC(k_es) = -1 : bonFlg = True
                        If .DEPt Then nDEPt = -1 : flgD(k_es) = -1 : bonFlg = True
                        If .DEPe Then nDEPe = -1 : flgE(k_es) = -1 : bonFlg = True
                        If .DEPs Then nDEPs = -1 : flgS(k_es) = -1 : bonFlg = True
                    End With
                End If
            Next k_es
            If bonFlg Then
                QLstNomCmb(iX, LstNomC)
                RTFtab_Raz()
                RTFtab_inicol(1, "#-774#", 6, "", "", 1, "G")
                RTFtab_inicol(2, "Combinaisons", 7, "", "", 1, "G")
                RTFtab_Start(rtf, "", True, True, False, 0)
                If nBARcm Then editRDMcmb2(rtf, "barres - métal", flgW, iX, LstNomC)
                If nBARcb Then editRDMcmb2(rtf, "barres - bois ", flgB, iX, LstNomC)
                If nBARba Then editRDMcmb2(rtf, "barres - béton", flgM, iX, LstNomC)
                If nDEPv Then editRDMcmb2(rtf, "#-720# - #-835#", flgC, iX, LstNomC)
                If nDEPt Then editRDMcmb2(rtf, "#-720# - totaux", flgD, iX, LstNomC)
                If nDEPe Then editRDMcmb2(rtf, "#-720# - eau", flgE, iX, LstNomC)
                If nDEPs Then editRDMcmb2(rtf, "#-720# - sismiques", flgS, iX, LstNomC)
                RTFtab_end(rtf, False)
            End If
        Else
            'print RDM sans aucune presentation particularisee
            Pimag(-88, True)
            p = imag(-89, False, False)
            For k_es = 1 To nbcmb
                If flgCmb(40 + k_es) Then
                    v(1) = k_es : s(2) = ncmb(k_es)
                    s(3) = cmbUSER_libellé(k_es, False)
                    PrintLine(Nued, usin(p))
                End If
            Next k_es
        End If
    End Sub

    ''' <summary>
    ''' For each name prefix, combinations named prefix plus a number from 1 to 1000 are listed on
    ''' one line by suffix, then cleared from flg. Whatever remains is listed by index on a last
    ''' line. The title is printed only on the first line of the group. flg comes back modified.
    ''' </summary>
    Private Sub editRDMcmb2(ByRef rtf As GrRtfDocumentEngine, ByVal titre As String, ByRef flg() As Short, ByRef nNomCmb As Short, ByRef LstNomCmb() As String)
        Dim ls As Short, k As Short, k2 As Short, flgcas(1000) As Short
        Dim test As Boolean, nom_cmb As Short, l As Short, p As String, nc As Short
        titre = MsgNum(titre, False)
        For k = 1 To nNomCmb
            razMat1i(flgcas, 0)
            l = Len(LstNomCmb(k)) : test = False : nom_cmb = 0
            For k2 = 1 To nbcmb
                If flg(k2) Then
                    If StrLeft(ncmb(k2), LstNomCmb(k)) Then
                        p = Mid(ncmb(k2), l + 1)
                        If IsNumeric(p) Then
                            nc = Val(p)
                            If 0 < nc And nc <= 1000 Then flgcas(nc) = -1 : flg(k2) = 0 : nom_cmb = Math2d.maxi(nom_cmb, nc) : test = True
                        End If
                    End If
                End If
            Next k2
            If test Then
                RTFtab_text(1) = titre
                RTFtab_text(2) = LstNomCmb(k) & " : " & cvLstElt(nom_cmb, flgcas, ";", "-", "")
                RTFtab_WriteLine(rtf, False, False, False, 0)
                titre = ""
            End If
        Next k
        p = cvLstElt(nbcmb, flg, ";", "-", "")
        If p > "" Then
            RTFtab_text(1) = titre
            RTFtab_text(2) = p
            RTFtab_WriteLine(rtf, False, False, False, 0)
        End If
    End Sub

    ''' <summary>
    ''' Collects distinct name prefixes in order of first appearance. Names starting with a digit
    ''' give no prefix and are skipped.
    ''' </summary>
    Public Sub QLstNomCmb(ByRef n As Short, ByRef LstNomCmb() As String)
        Dim kcmb As Short, nom_cmb As String, km As Short
        n = 0
        For kcmb = 1 To nbcmb
            If ncmb(kcmb) > "" Then
                nom_cmb = NomDebutCmb(kcmb)
                If nom_cmb > "" Then
                    For km = 1 To n
                        If LstNomCmb(km) = nom_cmb Then Exit For
                    Next km
                    ' km equals n + 1 only when the loop ran through without finding the prefix.
                    If km = n + 1 Then n = n + 1 : LstNomCmb(n) = nom_cmb
                End If
            End If
        Next kcmb
    End Sub

    Public Function nbcmb_BarCM() As Short
        Dim k As Short, l As Short
        For k = 1 To nbcmb
            If cmb_tab(k).BARcm Then l = l + 1
        Next k
        nbcmb_BarCM = l
    End Function

    Public Function nbcmb_BarCB() As Short
        Dim k As Short, l As Short
        For k = 1 To nbcmb
            If cmb_tab(k).BARcb Then l = l + 1
        Next k
        nbcmb_BarCB = l
    End Function

    Public Function nbcmb_BarBA() As Short
        Dim k As Short, l As Short
        For k = 1 To nbcmb
            If cmb_tab(k).BARba Then l = l + 1
        Next k
        nbcmb_BarBA = l
    End Function

    Public Function nbcmb_DepT() As Short
        Dim k As Short, l As Short
        For k = 1 To nbcmb
            If cmb_tab(k).DEPt Then l = l + 1
        Next k
        nbcmb_DepT = l
    End Function

    Public Function nbcmb_DepV() As Short
        Dim k As Short, l As Short
        For k = 1 To nbcmb
            If cmb_tab(k).DEPv Then l = l + 1
        Next k
        nbcmb_DepV = l
    End Function

    Public Function nbcmb_DepS() As Short
        Dim k As Short, l As Short
        For k = 1 To nbcmb
            If cmb_tab(k).DEPs Then l = l + 1
        Next k
        nbcmb_DepS = l
    End Function

    Public Function nbcmb_DepE() As Short
        Dim k As Short, l As Short
        For k = 1 To nbcmb
            If cmb_tab(k).DEPe Then l = l + 1
        Next k
        nbcmb_DepE = l
    End Function

    Public Sub CMN_AppelAide_Cmb(ByRef key As String)
        AppelAide(key, dHELP & Langue_Interface.Value & "_MEL_CMB.hlp")
    End Sub

    ''' <summary>
    ''' True as soon as the combination and flags share at least one set flag.
    ''' </summary>
    Public Function CmbUSER_ComparFlags(ByRef nucmb As Short, ByRef flags As t_cmb_tab) As Boolean
        Dim rb As Boolean
        With cmb_tab(nucmb)
            If .DEPt And flags.DEPt Then rb = True
            If .DEPv And flags.DEPv Then rb = True
            If .DEPe And flags.DEPe Then rb = True
            If .DEPs And flags.DEPs Then rb = True
            If .BARcm And flags.BARcm Then rb = True
            If .BARcb And flags.BARcb Then rb = True
            If .BARba And flags.BARba Then rb = True
            CmbUSER_ComparFlags = rb
        End With
    End Function

    ''' <summary>
    ''' Selected combinations are skipped because they are about to be renamed. A name whose
    ''' remaining part does not start with a positive number is not counted. Returns 0 when nothing
    ''' matches.
    ''' </summary>
    Public Function CmbPerso_DernierIndice(ByRef nom As String) As Short
        'Retourne le dernier indice de combi. correspondant au nom passe en param
        'ou zero si pas de combi. de ce type present
        Dim k As Short, tmp As Short, nb As Short
        nb = -9999
        Dim l1 As Short = Len(nom) + 1
        For k = 1 To nbcmb
            If StrLeft(ncmb(k), nom) And Not cmb_cmn(k).selec_tmp Then
                'le nom commence par le prefixe indique.
                'on verifie si les caracteres suivants forment un nombre
                tmp = Val(Mid(ncmb(k), l1))
                'il s'agit bien d'une combi. du type nom&i
                If tmp > 0 Then
                    nb = Math2d.maxi(nb, tmp)
                End If
            End If
        Next k
        If nb = -9999 Then nb = 0
        Return nb
    End Function

    Public Sub CmbPerso_NomsIndicés()
        'ajoute un indice à la suite des combinaisons au nom specifié
        'modifie tous les noms de combinaisons selectionnees en leur donnant le nom saisi suivi d'un indice
        'Par ex: cmb_noms_indices
        '>> Nom des combinaisons à ajouter:ELU2003:01
        '        creera ELU2003:01 et ELU2003:02 si l'on retient ELU2003:00 comme nom de base 
        '(et ce quelque soit les ELU2003:**;nn precedemment crées
        Dim nb As Short, k As Short, car As String, l2 As Short, nom_ref As String
        Dim gentombee As Boolean
        nucmd = -727 : Call inisaisie()
        Do
            xaX = 1
            Call saisieDon(False)
            If xi < 1 Or xac(1) = "" Then Exit Sub
            nom_ref = xac(1)
            car = Left(nom_ref, 1)
            ' The first character must be a letter A to Z. After that, only uppercase letters,
            ' digits, "-" and "_" are accepted.
            If car < "A" Or "Z" < car Then
                affmsg(-77, "nom combinaison", "", "", "")
            Else
                For l2 = 1 To Len(nom_ref)
                    car = Mid(nom_ref, l2, 1)
                    Select Case car
                        Case "A" To "Z"
                        Case "0" To "9"
                        Case "-"
                        Case "_"
                        Case Else
                            affmsg(-725, car, "", "", "")
                            GoTo msg_case_cmb
                    End Select
                Next
                Exit Do
            End If
msg_case_cmb:
        Loop
        nb = CmbPerso_DernierIndice(nom_ref)
        If sys(20) = 1 Then gentombee = True
        If gentombee Then Call mllectu()
        Call autosav("#-599# : #-726#", "", "", "")
        For k = 1 To nbcmb
            If cmb_cmn(k).selec_tmp = True Then
                nb = nb + 1
                ' Numbering continues after the highest index among unselected combinations. With
                ' ELU05 unselected, two selected combinations become ELU06 and ELU07. The index
                ' always has at least two digits.
                ncmb(k) = nom_ref & VB6.Format(nb, "00")
            End If
        Next k
        If gentombee Then Call calculML()
    End Sub

End Module
