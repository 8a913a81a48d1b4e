' Builds the list-view tables for several kinds of project objects and answers single-cell
' property queries for them. The object kinds are load cases, combinations, attachment points,
' attachment types, attachments, nodes, bars and result files. A short object code, held in
' table_obj or taken from a file extension, picks three things: the Aff_Tab routine that fills a
' form's ListView1, the ValProp function that gives one cell, and the row count used for printed
' documents. Every Aff_Tab routine calls Table_Ini_bas, loops over object numbers kept by
' FTR_AffObj, takes column 1 as item text and columns 2..NbTab as subitems, and ends with
' Table_Aff_bas. The ValProp functions share one contract: a column number fetches the key from
' TabTab, a missing value is valdef, an unknown key gives "?????", and with a column the result
' goes through FormatProp, TabAffFtr and ValBasCol.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Module BL_Table
    '----------------------------------------------------------------------------------
    '   BL_Tab.bas
    '----------------------------------------------------------------------------------

    Public nuMnuTabCha As Short
    Public nuMnuTabCmbUSER As Short
    Public nuMnuTabCmbAUTO As Short
    Public nuMnuTabAtt As Short
    Public nuMnuTabTYJ As Short

    ''' <summary>
    ''' Number of valid entries in LstJFiles, from 1 to NbJFile. Ini_LstJFiles resets it to 0 and
    ''' Ini_LstJFiles2 increases it until the array's upper bound is reached.
    ''' </summary>
    Public NbJFile As Short
    ''' <summary>
    ''' Full paths (disc followed by the file name) of the result files found by Ini_LstJFiles2,
    ''' kept in elements 1..NbJFile; the fill never writes element 0.
    ''' </summary>
    Public LstJFiles(1000) As String

    ''' <summary>
    ''' A cell with no value: the ValProp functions give it for a property that does not apply or
    ''' is zero, and NoUse_XstDef turns it into 0 (the same -2147484 as ValPropCmbAuto).
    ''' </summary>
    Public Const valdef As Single = -2147484
    ''' <summary>
    ''' Alias of valdef, so a test against either name checks the same marker value.
    ''' </summary>
    Public Const NOVAL As Single = valdef

    ''' <summary>
    ''' Chooses the fill routine from the current table_obj, with no UCase applied, so the code must
    ''' already be in upper case. A code that matches no case does nothing and leaves the list as it
    ''' was.
    ''' </summary>
    Public Sub Aff_TabXXX()
        Select Case table_obj
            Case "TYJ"
                Aff_TabTYJ()
            Case "TJP"
                Aff_TabTJP()
            Case "ATP"
                Aff_TabAtP()
            Case "NOE"
                Aff_TabNoe()

            ' This is a string range, so any code that sorts between "A01" and "A99" lands here,
            ' not only A followed by two digits; for example "A5" falls inside it.
            Case "A01" To "A99"
                Aff_TabAtt()

            Case "CHA"
                Aff_TabCas()
            Case "CBA"
                Aff_TabCmbAuto()
            Case "CMB"
                Aff_TabCmb()
            Case "FIC"
                Aff_TabJFiles()
        End Select
    End Sub

    ''' <summary>
    ''' Fills ML_Tab_cmb with one row for each combination from 1 to nbcmb that FTR_AffObj keeps,
    ''' asking ValPropCMB for every cell by column number.
    ''' </summary>
    Public Sub Aff_TabCmb()

        ' Runs before any row is built. Table_Aff_bas closes the same sequence after the loop, and
        ' each ValPropCMB call in between hands its value to ValBasCol.
        Table_Ini_bas()

        Dim ini As Boolean
        Dim itm As ListViewItem
        Dim nu As Short, i As Short

        With ML_Tab_cmb
            Dim ListView1 As ListView = .ListView1
            ListView1.Items.Clear()
            For nu = 1 To nbcmb
                If FTR_AffObj(nu) Then
                    ' The unit header is written only once, just before the first row that passes
                    ' the filter; if the filter keeps nothing, no unit row is added.
                    If Not ini Then
                        ini = True
                        Table_Aff_unit(ML_Tab_cmb.ListView1)
                    End If
                    itm = ListView1.Items.Add("")
                    itm.Text = ValPropCMB(nu, 1)
                    ' Column 1 is already the item text, so column i goes into subitem i-1.
                    For i = 2 To NbTab
                        ListView_AddSubItem(itm, i - 1, ValPropCMB(nu, i))
                    Next
                End If
            Next
            Table_Aff_bas(.ListView1)
        End With

    End Sub

    Public Sub table_ini_selec()
    End Sub

    ''' <summary>
    ''' Records the file name in Table_NomFicDef, then opens the form that matches the file's
    ''' extension as a modal dialog after setting table_open. If the extension is not recognised,
    ''' only Table_NomFicDef changes and no form opens.
    ''' </summary>
    Public Sub OuvreTable(ByRef fictab As String)
        Dim ext As String = ""
        DecompNomFic(fictab, , , , ext)
        Table_NomFicDef = fictab
        ' Only the last three characters are compared, upper-cased, so a longer extension that
        ' ends in "TJP" opens the same form. Both "CHA" and "CAS" open the load-case form.
        Select Case UCase(Right(ext, 3))
            Case "TJP"
                table_open = True
                BL_Tab_TJP.ShowDialog()
            Case "TYJ"
                table_open = True
                BL_Tab_tyJ.ShowDialog()
            Case "ATP"
                table_open = True
                BL_Tab_AtP.ShowDialog()
            Case "ATT"
                table_open = True
                BL_Tab_Att.ShowDialog()
            Case "NOE"
                table_open = True
                BL_Tab_Noe.ShowDialog()
            Case "CHA", "CAS"
                table_open = True
                BL_Tab_cas.ShowDialog()
            Case "CMB"
                table_open = True
                ML_Tab_cmb.ShowDialog()
            Case "FIC"
                table_open = True
                MJ_tab_fic.ShowDialog()
        End Select
    End Sub

    ''' <summary>
    ''' Passes the object count for the current table_obj, made negative, to GDoc_Edit_TableXXX
    ''' together with an empty two-element table. TJP and TYJ always pass -30, which is the full
    ''' number of OptAffAtt slots, rather than only the slots that exist.
    ''' </summary>
    Public Sub GDoc_Edit_Table(ByRef Ncol As Short, ByRef col() As t_Column_table, ByVal periph As e_Periph_graph, Optional ByRef rtf As RTFENGINECOMLib.GrRtfDocumentEngine = Nothing)
        Dim table(1) As t_cmn

        Select Case table_obj
            Case "CHA", "CAS"
                GDoc_Edit_TableXXX(Ncol, col, -nbcas, table, periph, rtf)
            Case "CMB"
                GDoc_Edit_TableXXX(Ncol, col, -nbcmb, table, periph, rtf)
            Case "TJP"
                GDoc_Edit_TableXXX(Ncol, col, -30, table, periph, rtf)
            Case "TYJ"
                GDoc_Edit_TableXXX(Ncol, col, -30, table, periph, rtf)
            Case "ATP"
                GDoc_Edit_TableXXX(Ncol, col, -NbPtqAtt, table, periph, rtf)
            Case "A01" To "A99"
                GDoc_Edit_TableXXX(Ncol, col, -nbAtt, table, periph, rtf)
            Case "NOE"
                GDoc_Edit_TableXXX(Ncol, col, -nbnoe, table, periph, rtf)

            Case "FIC"
                ' Rescans the result files before NbJFile is read, so the count passed on matches
                ' the files present at this moment and not an earlier scan.
                Ini_LstJFiles()
                GDoc_Edit_TableXXX(Ncol, col, -NbJFile, table, periph, rtf)
        End Select
    End Sub

    '************************************************************************************************************************************************
    '*       Fonctions directement lançables par l'utilisateur
    '*
    '*
    '************************************************************************************************************************************************
    Public Function ValPropXXX(ByVal nu As Integer, _
        Optional ByRef nucol As Short = 0, _
        Optional ByRef v As Single = 0, _
        Optional ByRef k As String = "", _
        Optional ByRef obj_nom As String = "", _
        Optional ByRef NoUse_XstDef As Boolean = False) _
      As String

        ' Holds "" for an object code that matches no case, so a caller gets an empty string for
        ' an unknown object kind and "?????" for an unknown key within a known kind.
        Dim ret As String = ""

        ' An explicit obj_nom takes priority over table_obj, and UCase lets lower-case codes
        ' through here. The chosen ValProp function may overwrite the caller's v and k through
        ' ByRef; when nucol is given, k becomes the column name.
        Select Case UCase(IIf(obj_nom = "", table_obj, obj_nom))
            Case "CHA", "CAS"
                '----------
                'Chargement
                ret = ValPropCas(nu, nucol, v, k, NoUse_XstDef)
            Case "TYJ"
                '----------
                'ligne type de jarret
                ret = ValPropTYJ(nu, nucol, v, k, NoUse_XstDef)
            ' A personal attachment type is read by the same function as a type row, so TJP and
            ' TYJ give identical cells.
            Case "TJP"
                '---------------------
                'type de jarret perso
                ret = ValPropTYJ(nu, nucol, v, k, NoUse_XstDef)
            Case "CMB"
                '----------------------
                'Combinaison de charge
                ret = ValPropCMB(nu, nucol, v, k, NoUse_XstDef)
            Case "ATP"
                '-------------
                'Ptq attachée
                ret = ValPropATP(nu, nucol, v, k, NoUse_XstDef)
            Case "A01" To "A99"
                '-------
                'barres
                ret = ValPropATT(nu, nucol, v, k, NoUse_XstDef)
            Case "NOE"
                '------
                'Noeuds
                ret = ValPropNoe(nu, nucol, v, k, NoUse_XstDef)

            Case "FIC"
                '-------
                'FICHIER
                ret = ValPropFIC(nu, nucol, v, k, NoUse_XstDef)

        End Select

        Return ret

    End Function

    ''' <summary>
    ''' Returns how many objects of the given kind exist, or 0 for an unknown code. For TYJ and TJP
    ''' it counts the OptAffAtt slots 1..30 whose exist flag is set. For example, if only slots 3
    ''' and 7 exist, it returns 2, even though Aff_TabTYJ also needs nbbar &gt; 0 before it shows a
    ''' slot.
    ''' </summary>
    Public Function nbXXX(Optional ByRef obj_nom As String = "") As Short
        Dim n As Short
        Dim nu, j As Short

        Select Case UCase(IIf(obj_nom = "", table_obj, obj_nom))
            Case "CHA", "CAS"
                n = nbcas
            Case "CMB"
                n = nbcmb
            Case "ATP"
                n = NbPtqAtt
            Case "A01" To "A99"
                n = nbAtt
            Case "NOE"
                n = nbnoe
            Case "FIC"
                n = NbJFile
            Case "TYJ", "TJP"
                j = 0
                For nu = 1 To 30
                    If OptAffAtt(nu).exist Then j += 1
                Next
                n = j
        End Select

        Return n
    End Function
    ''' <summary>
    ''' Maps an object code to a message number and returns the text from MsgNum. num is a String,
    ''' so each negative number is passed as its text. "*" passes "Tous" and an unknown code passes
    ''' "????". The comparison is case-sensitive, and the A01..A99 range also covers ATP.
    ''' </summary>
    Public Function LibelléObjet(ByRef nomobj As String) As String
        Dim num As String
        Select Case nomobj
            Case "TYJ", "TJP"
                num = -888
            Case "CHA", "CAS"
                num = -484
            Case "A01" To "A99", "ATP"
                num = -389
            Case "NOE"
                num = -478
            Case "CMB"
                num = -599
            Case "FIC"
                num = -696
            Case "*"
                num = "Tous"
            Case Else
                num = "????"
        End Select
        Return MsgNum(num)
    End Function
    '****************************************************************
    '   Ini des tables
    '****************************************************************
    '  Tables de données générales du projet:
    ' Noeuds
    Public Sub Ini_TabNoe()
    End Sub

    ''' <summary>
    ''' Rewrites range placeholders inside NomItem in place, because it is passed ByRef. MAX
    ''' placeholders get fixed limits and NBR placeholders get current counts; for example, with
    ''' nbcas = 12, "[1:NBRCAS]" becomes "[1:12]". TYJ and FIC counts come from nbXXX, so the FIC
    ''' count is whatever the last file scan left in NbJFile.
    ''' </summary>
    Public Sub XX_Const_Table(ByRef NomItem As String)
        remplace(NomItem, "[1:MAXCAS]", "[1:" & 80 & "]")
        remplace(NomItem, "[1:NBRCAS]", "[1:" & nbcas & "]")

        remplace(NomItem, "[1:MAXCMB]", "[1:" & 998 & "]")
        remplace(NomItem, "[1:NBRCMB]", "[1:" & nbcmb & "]")

        remplace(NomItem, "[1:MAXCBA]", "[1:" & 255 & "]")
        remplace(NomItem, "[1:NBRCBA]", "[1:" & nbCmbAuto & "]")

        remplace(NomItem, "[1:NBRATP]", "[1:" & NbPtqAtt & "]")
        remplace(NomItem, "[1:NBRATT]", "[1:" & nbAtt & "]")

        remplace(NomItem, "[1:MAXTYJ]", "[1:" & 30 & "]")
        remplace(NomItem, "[1:NBRTYJ]", "[1:" & nbXXX("TYJ") & "]")

        remplace(NomItem, "[1:NBRFIC]", "[1:" & nbXXX("FIC") & "]")
    End Sub

    '****************************************************************
    '***************     Table Display     **************************
    '****************************************************************

    Public Function Table_AideNUM(ByRef nom_v As String) As String
        ' Builds help text for the number and name fields of combinations and load cases. The
        ' combination texts add the current count only when nbcmb > 0. Every other field name goes
        ' to Table_AideNUM_cmn.
        Dim t As String
        Select Case nom_v
            Case "NUM.CMB"
                t = cr & cr & "Numéro de combinaisons perso"
                If nbcmb > 0 Then t = t & cr & "  " & nbcmb & " combinaisons en cours"
                t = t & cr & " ou un nom de combinaison perso"
                t = t & cr & "par défaut la combinaison précédente"

            Case "NOM.CMB"
                t = cr & cr & "Nom de combinaisons perso"
                If nbcmb > 0 Then t = t & cr & "  " & nbcmb & " combinaisons en cours"
                t = t & cr & " ou un numéro de combinaison perso"
                t = t & cr & "par défaut la combinaison précédente"

            Case "NUM.CAS"
                t = cr & cr & "Numéro de chargement:"
                t = t & cr & " ou un nom de chargement"
                t = t & cr & "par défaut le chargement précédent"

            Case "NOM.CAS"
                t = cr & cr & "Nom de chargement:"
                t = t & cr & " ou un numéro de chargement"
                t = t & cr & "par défaut le chargement précédent"

            Case Else
                t = Table_AideNUM_cmn(nom_v)
        End Select
        Return t
    End Function

    '********************************************************************************************************
    '       Menu Hypertexte
    '********************************************************************************************************
    Public Sub GDoc_Ini_mnuTable()
        ' nuMnu starts at 0 and is passed by reference to every GDoc_Aj_mnuTable call, so any
        ' change one call makes is what the next call receives. Each entry pairs a message number
        ' with a TAB_ command key.
        Dim nuMnu As Short
        GDoc_Aj_mnuTable(nuMnu, -484, "TAB_CHA")
        GDoc_Aj_mnuTable(nuMnu, -599, "TAB_CMB")
        GDoc_Aj_mnuTable(nuMnu, -611, "TAB_CBA")
        GDoc_Aj_mnuTable(nuMnu, -389, "TAB_ATT")
        GDoc_Aj_mnuTable(nuMnu, -888, "TAB_TYJ")
        GDoc_Aj_mnuTable(nuMnu, -696, "TAB_FIC")
    End Sub

    Public Sub GDoc_Ini_mnuSeqImp()
    End Sub

    Public Sub GDoc_Ini_mnuNote()
    End Sub

    '************************************************************************************************************************************************
    '*       Filtre - Sélection
    '*
    '*
    '************************************************************************************************************************************************

    Public Sub Filtre_Sélection(Optional ByRef masquer As Boolean = True, _
                            Optional ByRef Selec As Boolean = False, Optional ByRef selec_tmp As Boolean = False, Optional ByRef selec_ed As Boolean = False)

        ' Takes the object code from the extension of FTR_NomFic. The Select below has only a Case
        ' Else, so every code reaches the message box, which names the object kind through
        ' LibelléObjet.
        Dim ext As String = ""
        Dim lst_selec(300) As Short, selec_fic(200) As Short
        'MAJ de la table de toujours - Définition des colonnes
        DecompNomFic(FTR_NomFic, , , , ext)

        ' table_obj is module-wide, so this assignment also changes what later Aff_TabXXX,
        ' ValPropXXX and nbXXX calls dispatch to.
        table_obj = UCase(Right(ext, 3))

        Select Case table_obj

            Case Else
                MsgBox("L'affichage par filtre n'est pas prévu pour les " & LibelléObjet(table_obj) & " (" & table_obj & ")")
        End Select

    End Sub

    '************************************************************************************************************************************************
    '*       Fonctions d'accès aux propriétés:
    '*
    '*
    '************************************************************************************************************************************************

    Public Function ValPropFIC(ByVal nufic As Integer, _
      Optional ByRef nucol As Short = 0, _
      Optional ByRef v As Single = 0, _
      Optional ByRef k As String = "", _
      Optional ByRef NoUse_XstDef As Boolean = False) _
     As String

        'Renvoie de la fonction par defaut
        'FIC.FICHIER_VERIF_ERR

        Dim nberr As Short
        Dim WorkRatio As Single
        Dim rev As Single

        Dim res As String = ""
        Dim col As t_Column_table
        Dim jfile As String
        Dim KeyJeu As String
        Dim jtyp As e_JType
        Dim ret As String

        ' An out-of-range file number returns at once, before the column key is read, so ValBasCol
        ' never sees that row.
        If nufic < 1 Or nufic > NbJFile Then
            Return "?????"
        End If

        ' When a column number is given, its upper-cased name replaces whatever key the caller
        ' passed in k, and the caller's k changes too.
        If nucol > 0 Then col = TabTab(nucol) : k = UCase(col.Name)

        jfile = LstJFiles(nufic)

        ' If the file is missing from disk, only the number and the name can still be answered.
        ' These early returns skip formatting and ValBasCol. "FICHIER_NOM" is answered only on
        ' this path; when the file exists, it goes through the FICHIER_ prefix branch further
        ' down.
        If Not FichierExiste(jfile) Then
            Select Case k
                Case "NUM"
                    Return CStr(nufic)
                Case "NOM", "FICHIER_NOM"
                    Return jfile
                Case Else
                    Return "?????"
            End Select

        End If

        Select Case k
            Case "NUM"
                v = nufic

            Case "NOM"
                res = jfile

            ' All three keys give the 'TXMAX value from the GEN section. If that section or line
            ' is missing, WorkRatio keeps its starting value of 0.
            Case "TAUX", "TXTRV", "TXMAX"
                JFile_ReadResult(jfile, WorkRatio)
                v = WorkRatio

            Case "NBERR"
                JFile_ReadResult(jfile, , nberr)
                v = nberr

            ' Opens the file by itself and hands the first record to InputLine1. The free text
            ' InputLine1 returns becomes the label, and DBLval of that same text becomes the
            ' numeric value.
            Case "FICHIER_VERSION"
                Dim KeyJeu_Libre As String
                Dim nu As Short

                KeyJeu = ""
                KeyJeu_Libre = ""

                nu = FreeFile()
                FileOpen(nu, jfile, OpenMode.Input)

                InputLine1(nu, KeyJeu, KeyJeu_Libre, rev)
                FileClose(nu)

                res = KeyJeu_Libre

                v = DBLval(res)

            ' The extension selects the label. "BLF01" To "BLF99" is a string range. For those
            ' files, StrRight_Int turns the full path into the e_JType, and JType2Name names it;
            ' Ini_LstJFiles collects exactly files ending in BLF plus two digits.
            Case "FICHIER_TYP_NOM"
                ret = UCase(ExtractExtFile(jfile))

                Select Case ret
                    Case "UTI" : res = "Résultats MelodyPortique"
                    Case "BLF01" To "BLF99"
                        jtyp = StrRight_Int(jfile)
                        res = JType2Name(jtyp)
                    Case Else
                        res = "?????"

                End Select

            ' Ratio keys starting with DIV_ go to ValTab_Div. Other FICHIER_ keys go to ValTab_Fic
            ' with the file path. Anything else returns "?????" with no formatting.
            Case Else
                If StrLeft(k, "DIV_") Then
                    ValTab_Div(k, res, v)
                ElseIf StrLeft(k, "FICHIER_") Then
                    ValTab_Fic(k, res, v, jfile, 0, "", True)
                Else
                    Return "?????"
                End If

        End Select

        ' For numeric exports, the no-value marker becomes 0. Display callers leave NoUse_XstDef
        ' False, so FormatProp still receives valdef for the cell.
        If NoUse_XstDef And v = valdef Then v = 0

        ' The column's value and label pass through FormatProp, TabAffFtr and ValBasCol in that
        ' order. The same chain ends every ValProp function in this module.
        If nucol > 0 Then FormatProp(col, v, res) : TabAffFtr(col, res) : ValBasCol(nucol, v, nufic, res)

        Return res
    End Function

    ''' <summary>
    ''' Scans one result file for the GEN section and reads the 'TXMAX and 'NBERR lines inside it
    ''' into the optional ByRef outputs. A later matching line overwrites an earlier one, and an
    ''' output with no matching line keeps the value the caller passed.
    ''' </summary>
    Private Sub JFile_ReadResult(ByVal f As String, _
        Optional ByRef WorkRatio As Single = 0, _
        Optional ByRef Nberr As Short = 0)

        Dim gen As Boolean
        Dim ln As String
        Dim txt As String

        Dim nu As Short = FreeFile()
        FileOpen(nu, f, OpenMode.Input)

        ' The first two lines are skipped without checking them. LineInput raises an end-of-stream
        ' error if the file has fewer lines than that.
        LineInput(nu)
        LineInput(nu)

        Do Until EOF(nu)
            ln = LineInput(nu) : txt = btrim(ln)
            Select Case txt
                Case "GEN" : gen = True
                ' "FIN" ends the scan only after GEN has been seen, so a FIN in an earlier section
                ' is ignored.
                Case "FIN" : If gen Then Exit Do
                Case Else
                    If gen Then
                        If wStrLeft(txt, "'TXMAX") Then
                            WorkRatio = Val(txt)
                        ElseIf wStrLeft(txt, "'NBERR") Then
                            Nberr = Val(txt)
                        End If

                    End If
            End Select
        Loop

        FileClose(nu)
    End Sub

    Public Function ValPropCMB(ByVal nucmb As Integer, _
      Optional ByRef nucol As Short = 0, _
      Optional ByRef v As Single = 0, _
      Optional ByRef k As String = "", _
      Optional ByRef NoUse_XstDef As Boolean = False) _
     As String
        Dim lbl As String = ""
        Dim col As t_Column_table
        Dim cmb_coef(80) As Single
        Dim dimx(6) As Double

        Dim js As Boolean = (sys(20) = 1)

        Dim i As Short, nucas As Short, j As Short

        Dim ret As String
        Dim nucmb_prec As Short


        ' Outside 1..nbcmb, the function returns "?????" before the key is resolved.
        If nucmb < 1 Or nucmb > nbcmb Then Return "?????"

        If nucol > 0 Then col = TabTab(nucol) : k = UCase(col.Name)
        Select Case k
            ' Each of these fields is converted with CInt and then made non-negative with
            ' Math.Abs, so a stored -1 shows as 1. The long and short key spellings give the same
            ' value.
            Case "CMBU_BAR_CM", "BARCM"
                v = Math.Abs(CInt(CBU_Module.cmb_tab(nucmb).BARcm))
            Case "CMBU_BAR_CB", "BARCB"
                v = Math.Abs(CInt(CBU_Module.cmb_tab(nucmb).BARcb))
            Case "CMBU_BAR_BA", "BARBA"
                v = Math.Abs(CInt(CBU_Module.cmb_tab(nucmb).BARba))
            Case "CMBU_DEP_V", "DEPV"
                v = Math.Abs(CInt(CBU_Module.cmb_tab(nucmb).DEPv))
            Case "CMBU_DEP_T", "DEPT"
                v = Math.Abs(CInt(CBU_Module.cmb_tab(nucmb).DEPt))
            ' Takes the number starting at the first digit in the combination name. For example,
            ' "ELU12b" finds its first digit at position 4, and Val("12b") gives 12. A name with
            ' no digit keeps the no-value marker.
            Case "INDICE_NOM"
                v = -2147484
                lbl = ""
                For i = 1 To Len(ncmb(nucmb))
                    ret = Mid(ncmb(nucmb), i, 1)
                    If "0" <= ret And ret <= "9" Then v = Val(Mid(ncmb(nucmb), i)) : Exit For
                Next
            ' Combination selections are stored after the 80 load-case slots of Selec. ValPropCas
            ' reads Selec(nucas) directly, and 80 is also the MAXCAS limit in XX_Const_Table.
            Case "SELEC"
                v = Selec(80 + nucmb)

            Case "NUM"
                v = nucmb
            Case "TITRE"
                lbl = CBU_libellé(nucmb)
            Case "NOM"
                lbl = ncmb(nucmb)

            ' Lists coefficients up to the last non-zero one. For example, with nbcas = 4 and
            ' coefficients 1.35, 0, 1.5, 0, the backward loop stops at i = 3 and the label is
            ' "1.35 0     1.50". If every coefficient is 0, the loop ends with i = 0 and the label
            ' stays empty.
            Case "LISTE_COEF"
                CBU_Get_CoefsMat(nucmb, cmb_coef)

                lbl = ""
                For i = nbcas To 1 Step -1
                    If cmb_coef(i) Then Exit For
                Next
                For j = 1 To i
                    If cmb_coef(j) = 0 Then
                        lbl = lbl & " 0    "
                    Else
                        lbl = lbl & " " & VB6.Format(cmb_coef(j), "0.00")
                    End If
                Next
                lbl = Trim(lbl)

            ' The COEF forms that carry a parameter (a case number, a case name, or a named case
            ' family) are tested before the plain COEF CAS form. nucmb_prec is a local that starts
            ' at 0, so coef_nucas reloads the coefficient matrix on every call of this function.
            Case Else
                'préparation pour le traitement particulier d'une commande
                If FormeCmdIs(k, "COEF", "CAS", "?NUM.CAS=") Then
                    ' A case number extracted from the key wins. If it is 0, the extracted text is
                    ' looked up as a case name through Qnucas.
                    nucas = TabName_Extrac_nucas(k) : If nucas = 0 Then nucas = Qnucas(TabName_Extrac_String(k), True)
                    coef_nucas(v, nucas, nucmb_prec, nucmb, cmb_coef)

                ElseIf FormeCmdIs(k, "COEF", "CP|NN|NA|VGS|VGD|VDS|VDD|VPS|VPD") Then
                    nucas = Qnucas(Mid(k, 6))
                    coef_nucas(v, nucas, nucmb_prec, nucmb, cmb_coef)

                ElseIf FormeCmdIs(k, "COEF", "CAS", "?NOM.CAS=") Then
                    nucas = Qnucas(TabName_Extrac_String(k), True)
                    coef_nucas(v, nucas, nucmb_prec, nucmb, cmb_coef)

                ElseIf FormeCmdIs(k, "COEF", "CAS") Then
                    ' The case number is read with Val from the key's eleventh character onward.
                    nucas = Val(Mid(k, 11))
                    coef_nucas(v, nucas, nucmb_prec, nucmb, cmb_coef)

                Else
                    If StrLeft(k, "DIV_") Then
                        ValTab_Div(k, lbl, v)
                    Else
                        Return "?????"
                    End If
                End If
        End Select

        If NoUse_XstDef And v = valdef Then v = 0

        If nucol > 0 Then FormatProp(col, v, lbl) : TabAffFtr(col, lbl) : ValBasCol(nucol, v, nucmb, lbl)

        Return lbl
    End Function

    ''' <summary>
    ''' Sets v to the coefficient of load case nucas in combination nucmb, or to valdef when the
    ''' case is out of range or the coefficient is 0. The matrix is fetched again only when nucmb
    ''' differs from nucmb_prec, so a caller that keeps nucmb_prec alive between calls reuses the
    ''' loaded cmb_coef.
    ''' </summary>
    Public Sub coef_nucas(ByRef v As Single, ByRef nucas As Short, ByRef nucmb_prec As Short, ByRef nucmb As Integer, ByRef cmb_coef() As Single)
        v = valdef
        If nucas < 1 Or nucas > nbcas Then
            Exit Sub
        End If

        ' Only a valid case number is recorded in Table_NuCasConco; an out-of-range case leaves
        ' the previous value there.
        Table_NuCasConco = nucas

        If nucmb_prec <> nucmb Then
            CBU_Get_CoefsMat(nucmb, cmb_coef)
            nucmb_prec = nucmb
        End If
        v = cmb_coef(nucas)
        If v = 0 Then v = valdef
    End Sub

    Public Function ValPropCas(ByVal nucas As Integer, _
      Optional ByRef nucol As Short = 0, _
      Optional ByRef v As Single = 0, _
      Optional ByRef k As String = "", _
      Optional ByRef NoUse_XstDef As Boolean = False) _
     As String

        Dim lbl As String = ""
        Dim col As t_Column_table
        Dim js As Boolean = (sys(20) = 1)

        Dim i As Short
        Dim natCas As e_CaseType
        Dim nucmb As Short

        ' Outside 1..nbcas, the function returns "?????" before the column key is read.
        If nucas < 1 Or nucas > nbcas Then Return "?????"

        If nucol > 0 Then col = TabTab(nucol) : k = UCase(col.Name)

        Select Case k
            Case "SELEC"
                v = Selec(nucas)
            Case "NUM_CHA", "NUM"
                v = nucas
            Case "TITRE"
                lbl = tcas(nucas)
            Case "NOM"
                lbl = ncas(nucas)

            Case Else
                ' For a PR or EX2 case, v alternates between 1 and 2 along the cases of that
                ' nature. It starts at 2 and flips with 3 - v at each matching case up to nucas.
                ' For example, if cases 1, 3 and 4 are PR, case 3 gives 2 and case 4 gives 1. A
                ' case of a different nature keeps the incoming v, and 0 becomes valdef.
                If FormeCmdIs(k, "NUM", "POS") Then
                    'num pos 1 pos 2 .... pos nbpos
                    'num pos i | pos fl

                    natCas = str2nature(ExtracSousClé(k, 3))
                    Select Case natCas
                        Case e_CaseType.PR
                            If nat(nucas) = e_CaseType.PR Then
                                v = 2
                                For i = 1 To nucas
                                    If nat(i) = e_CaseType.PR Then v = 3 - v
                                Next
                            End If
                            If v = 0 Then v = valdef

                        Case e_CaseType.EX2
                            If nat(nucas) = e_CaseType.EX2 Then
                                v = 2
                                For i = 1 To nucas
                                    If nat(i) = e_CaseType.EX2 Then v = 3 - v
                                Next
                            End If
                            If v = 0 Then v = valdef
                        Case Else
                    End Select

                ElseIf FormeCmdIs(k, "NUM") Then
                    'NUM i num nbr_pos  = nombre des positions de chargement différentes du chargmt de type num
                    natCas = str2nature(ExtracSousClé(k, 2))
                    v = 0
                    If nat(nucas) = natCas Then
                        For i = 1 To nucas
                            If nat(i) = natCas Then v += 1
                        Next
                    End If
                    If v = 0 Then v = valdef

                ElseIf FormeCmdIs(k, "NAT") Or FormeCmdIs(k, "NATURE") Then
                    Select Case ExtracSousClé(k, 2)
                        Case "NUM"
                            v = nat(nucas)
                            lbl = ""
                        Case "", "NOM"
                            v = nat(nucas)
                            If LBound(cnat) <= v And v <= UBound(cnat) Then
                                lbl = cnat(v)
                            Else
                                lbl = CStr(v)
                            End If
                        Case "TITRE"
                            lbl = Nature2titre(nat(nucas))
                    End Select

                ElseIf FormeCmdIs(k, "COEF", "CMB", "?NUM.CMB=") Then
                    nucmb = TabName_Extrac_nucmb(k)
                    If 0 < nucmb And nucmb <= nbcmb Then
                        CBU_Get_Coefs(nucmb)
                        v = CombCoefs(nucas)
                        If v = 0 Then v = valdef
                    Else
                        v = valdef
                    End If
                Else
                    If StrLeft(k, "DIV_") Then
                        ValTab_Div(k, lbl, v)
                    Else
                        Return "?????"
                    End If
                End If

        End Select

        If NoUse_XstDef And v = valdef Then v = 0

        If nucol > 0 Then FormatProp(col, v, lbl) : TabAffFtr(col, lbl) : ValBasCol(nucol, v, nucas, lbl)

        Return lbl
    End Function

    ''' <summary>
    ''' Fills BL_Tab_cas with one row for each load case from 1 to nbcas that FTR_AffObj keeps,
    ''' asking ValPropCas for each column.
    ''' </summary>
    Public Sub Aff_TabCas()

        Table_Ini_bas()

        Dim ini As Boolean
        Dim itm As ListViewItem
        Dim nu As Short, i As Short

        With BL_Tab_cas
            Dim ListView1 As ListView = .ListView1
            ListView1.Items.Clear()
            For nu = 1 To nbcas
                If FTR_AffObj(nu) Then
                    If Not ini Then
                        ini = True
                        Table_Aff_unit(BL_Tab_cas.ListView1)
                    End If
                    itm = ListView1.Items.Add("")
                    itm.Text = ValPropCas(nu, 1)
                    For i = 2 To NbTab
                        ListView_AddSubItem(itm, i - 1, ValPropCas(nu, i))
                    Next
                End If
            Next
            Table_Aff_bas(.ListView1)
        End With

    End Sub

    ''' <summary>
    ''' Fills BL_Tab_AtP with attachment points. It first scans the column names for BOU!, SEC! and
    ''' TRI!TYPE. prefixes. BOU! and SEC! columns produce extra rows per list entry in aff_nu. A
    ''' TRI!TYPE. column switches to a layout grouped by attachment type, with a header row showing
    ''' only TRI! columns before the first attachment of each type.
    ''' </summary>
    Public Sub Aff_TabAtP()

        Dim XstBou As Boolean
        Dim XstSec As Boolean
        Dim XstTyp As Boolean

        Dim itm As New ListViewItem
        Dim n As String = ""
        Dim JTyp As e_JType
        Dim ANU As Short
        Dim nu As Short, i As Short
        Dim ini As Boolean, XstOth As Boolean

        For i = 1 To NbTab
            n = TabTab(i).Name
            If StrLeft(n, "BOU!") Then XstBou = True
            If StrLeft(n, "SEC!") Then XstSec = True
            If StrLeft(n, "TRI!TYPE.") Then XstTyp = True
        Next


        Table_Ini_bas()


        With BL_Tab_AtP
            Dim ListView1 As ListView = .ListView1
            ListView1.Items.Clear()
            If XstTyp Then
                ' Walks the attachment types from e_JType.enc up to 30 in numeric order, so rows
                ' come out grouped by type rather than by attachment number. A type that no
                ' attachment uses adds no header.
                For JTyp = e_JType.enc To 30
                    XstOth = False
                    For nu = 1 To NbPtqAtt
                        If PtqAtt(nu).JType = JTyp Then
                            If Not XstOth Then
                                itm = ListView1.Items.Add("")
                                itm.Text = ""
                                For i = 2 To NbTab
                                    n = TabTab(i).Name
                                    ' Each column name is saved in n and written back after the
                                    ' call, so any change wStrLeft makes to TabTab(i).Name lasts
                                    ' only for this header cell.
                                    If wStrLeft(TabTab(i).Name, "TRI!") Then
                                        ListView_AddSubItem(itm, i - 1, ValPropATP(nu, i))
                                    End If
                                    TabTab(i).Name = n
                                Next
                                XstOth = True
                            End If
                            aff_nu(nu, XstBou, XstSec, itm, n, ini, i, ANU)
                        End If
                    Next
                Next
            Else
                ' With no type grouping, attachments are listed in number order and aff_nu applies
                ' the filter to each one.
                For nu = 1 To NbPtqAtt
                    aff_nu(nu, XstBou, XstSec, itm, n, ini, i, ANU)
                Next
            End If
            Table_Aff_bas(.ListView1)
        End With

    End Sub

    ''' <summary>
    ''' Adds the main row for attachment nu, leaving out BOU!, SEC! and TRI! columns, and then one
    ''' extra row for each bolt list entry and each section list entry. For example, with nbLstBou =
    ''' 2 and a BOU! column present, the attachment takes three rows. ini, itm, i and n are the
    ''' caller's variables, so the unit header is still written only once across calls.
    ''' </summary>
    Public Sub aff_nu(ByRef nu As Short, ByRef bou As Boolean, ByRef sec As Boolean, ByRef itm As ListViewItem, ByRef n As String, ByRef ini As Boolean, ByRef i As Short, ByRef nulst As Short)
        With BL_Tab_AtP.ListView1
            If FTR_AffObj(nu) Then
                If Not ini Then
                    ini = True
                    Table_Aff_unit(BL_Tab_AtP.ListView1)
                End If

                itm = .Items.Add("")
                itm.Text = ValPropATP(nu, 1)
                i = 2
                Do Until i > NbTab
                    If Not StrLeft(TabTab(i).Name, "BOU!") _
                        And Not StrLeft(TabTab(i).Name, "SEC!") _
                        And Not StrLeft(TabTab(i).Name, "TRI!") _
                    Then ListView_AddSubItem(itm, i - 1, ValPropATP(nu, i))
                    i += 1
                Loop

                If bou Then
                    nulst = 1
                    Do Until nulst > PtqAtt(nu).nbLstBou
                        itm = .Items.Add("")
                        itm.Text = ValPropATP(nu, 1)
                        i = 2
                        Do Until i > NbTab
                            n = TabTab(i).Name
                            If wStrLeft(TabTab(i).Name, "BOU!") Then
                                ' The list index is put into the column name for the duration of
                                ' this call, so ValPropATP sees a BOU1_, BOU2_ ... key and sends
                                ' it to bou with that index. The original name is restored right
                                ' after.
                                TabTab(i).Name = "BOU" & nulst & TabTab(i).Name
                                ListView_AddSubItem(itm, i - 1, ValPropATP(nu, i))
                            End If
                            TabTab(i).Name = n
                            i += 1
                        Loop
                        nulst += 1
                    Loop
                End If
                If sec Then
                    nulst = 1
                    Do Until nulst > PtqAtt(nu).nbLstSec
                        itm = .Items.Add("")
                        itm.Text = ValPropATP(nu, 1)
                        i = 2
                        Do Until i > NbTab
                            n = TabTab(i).Name
                            If wStrLeft(TabTab(i).Name, "SEC!") Then
                                ' The section index is inserted the same way, so ValPropATP sees
                                ' SEC1_, SEC2_ ... keys and sends them to sec_gosub.
                                TabTab(i).Name = "SEC" & nulst & TabTab(i).Name
                                ListView_AddSubItem(itm, i - 1, ValPropATP(nu, i))
                            End If
                            TabTab(i).Name = n
                            i += 1
                        Loop
                        nulst += 1
                    Loop
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Fills BL_Tab_Att with one row per attachment kept by the filter. If any column carries an
    ''' effort prefix, it also adds one row per load case below each attachment with only those
    ''' columns filled. The case and the attachment are packed into one number that ValPropATT
    ''' splits again.
    ''' </summary>
    Public Sub Aff_TabAtt()
        Table_Ini_bas()

        Dim xstTAB_EFF As Boolean
        Dim ini As Boolean
        Dim iCas As Short, i As Short
        Dim nu As Short
        Dim itm As ListViewItem
        Dim n As String

        'Vérification de l'existance de données d'effort pour les cmd
        'et de lignes en double: table settée à double lignes
        For i = 1 To NbTab
            If StrLeft(TabTab(i).Name, "F_") Then
                xstTAB_EFF = True
                Exit For
            End If
            If StrLeft(TabTab(i).Name, "F1_") Then
                xstTAB_EFF = True
                Exit For
            End If
            If StrLeft(TabTab(i).Name, "F2_") Then
                xstTAB_EFF = True
                Exit For
            End If
            If StrLeft(TabTab(i).Name, "F3_") Then
                xstTAB_EFF = True
                Exit For
            End If
            If StrLeft(TabTab(i).Name, "F4_") Then
                xstTAB_EFF = True
                Exit For
            End If
            If StrLeft(TabTab(i).Name, "F5_") Then
                xstTAB_EFF = True
                Exit For
            End If
        Next
        With BL_Tab_Att
            Dim ListView1 As ListView = .ListView1
            ListView1.Items.Clear()

            For nu = 1 To nbAtt
                If FTR_AffObj(nu) Then
                    If Not ini Then
                        ini = True
                        Table_Aff_unit(BL_Tab_Att.ListView1)
                    End If
                    itm = ListView1.Items.Add("")
                    itm.Text = ValPropATT(nu, 1)
                    For i = 2 To NbTab
                        ListView_AddSubItem(itm, i - 1, ValPropATT(nu, i))
                    Next

                    If xstTAB_EFF Then
                        For iCas = 1 To nbcas
                            itm = ListView1.Items.Add("")
                            ' The case and the attachment travel together as iCas * 100 + nu. For
                            ' example, attachment 7 under case 3 is requested as 307.
                            itm.Text = ValPropATT(iCas * 100 + nu, 1)
                            For i = 2 To NbTab
                                n = TabTab(i).Name
                                If StrLeft(n, "F_") Or StrLeft(n, "F1_") Or StrLeft(n, "F2_") _
                                    Or StrLeft(n, "F3_") Or StrLeft(n, "F4_") Or StrLeft(n, "F5_") Then
                                    ListView_AddSubItem(itm, i - 1, ValPropATT(iCas * 100 + nu, i))
                                End If
                            Next
                        Next
                    End If
                End If
            Next

            Table_Aff_bas(.ListView1)
        End With
    End Sub

    ''' <summary>
    ''' Fills BL_Tab_Noe with one row per node from 1 to nbnoe that FTR_AffObj keeps, asking
    ''' ValPropNoe for each column.
    ''' </summary>
    Public Sub Aff_TabNoe()

        Table_Ini_bas()

        Dim ini As Boolean
        Dim itm As ListViewItem
        Dim nu As Short, i As Short

        With BL_Tab_Noe
            Dim ListView1 As ListView = .ListView1
            ListView1.Items.Clear()
            For nu = 1 To nbnoe
                If FTR_AffObj(nu) Then
                    If Not ini Then
                        ini = True
                        Table_Aff_unit(BL_Tab_Noe.ListView1)
                    End If
                    itm = ListView1.Items.Add("")
                    itm.Text = ValPropNoe(nu, 1)
                    For i = 2 To NbTab
                        ListView_AddSubItem(itm, i - 1, ValPropNoe(nu, i))
                    Next
                End If
            Next
            Table_Aff_bas(.ListView1)
        End With

    End Sub

    ''' <summary>
    ''' Fills BL_Tab_Bar with one row per bar from 1 to nbbar that FTR_AffObj keeps, asking
    ''' ValPropBar for each column. Aff_TabXXX has no case that calls it.
    ''' </summary>
    Public Sub Aff_TabBar()

        Table_Ini_bas()

        Dim ini As Boolean
        Dim itm As ListViewItem
        Dim nu As Short, i As Short

        With BL_Tab_Bar
            Dim ListView1 As ListView = .ListView1
            ListView1.Items.Clear()
            For nu = 1 To nbbar
                If FTR_AffObj(nu) Then
                    If Not ini Then
                        ini = True
                        Table_Aff_unit(BL_Tab_Bar.ListView1)
                    End If
                    itm = ListView1.Items.Add("")
                    itm.Text = ValPropBar(nu, 1)
                    For i = 2 To NbTab
                        ListView_AddSubItem(itm, i - 1, ValPropBar(nu, i))
                    Next
                End If
            Next
            Table_Aff_bas(.ListView1)
        End With

    End Sub

    ''' <summary>
    ''' Gives one property of attachment point nu. Direct fields are read from PtqAtt(nu). Keys with
    ''' prefixes are routed to the attachment's node, to its bolt or section lists, to its bars, to
    ''' fValPropCmnPtqAtt, or to ValTab_Div, in that order. A zero count or ratio usually becomes
    ''' valdef, so the cell shows empty rather than 0.
    ''' </summary>
    Public Function ValPropATP(ByVal nu As Integer, _
        Optional ByRef nucol As Short = 0, _
        Optional ByRef v As Single = 0, _
        Optional ByRef k As String = "", _
        Optional ByRef NoUse_XstDef As Boolean = False) _
      As String

        Dim lbl As String = ""
        Dim lst() As Short
        Dim nblst As Short
        Dim col As t_Column_table

        ' Unlike most ValProp functions here, an out-of-range number returns an empty label with v
        ' = valdef, not "?????", and this happens before the column key is read.
        If nu < 1 Or nu > NbPtqAtt Then
            v = valdef : lbl = ""
            Return lbl

        End If

        If nucol > 0 Then col = TabTab(nucol) : k = UCase(col.Name)

        ' Starting size of the diameter list filled by Aj_LstInt for the NBDIA and LSTDIA keys.
        ReDim lst(10)

        With PtqAtt(nu)
            Select Case k
                Case "NB.ERR"
                    v = .nberr
                    If v = 0 Then v = valdef

                Case "BLOC.DON"
                    v = .BLK_don
                Case "BLOC.RES"
                    v = .BLK_res

                Case "ATT.OK"
                    v = .AttOK

                Case "TXTRV"
                    ' Stored as a ratio and shown as a percentage; for example, 0.85 becomes 85.
                    v = .txtrv * 100
                    If v = 0 Then v = valdef

                Case "MSG_ERR"
                    PtqAtt_Verif(nu, lbl)

                Case Else
                    With PtqAtt(nu)
                        ' Node keys read the node linked to this attachment through fValPropNoe. A
                        ' missing node (0) or a key the node function does not know returns
                        ' "?????" with no formatting.
                        If wStrLeft(k, "NOE_") Then
                            Dim nunoe As Short = Att_nunoe(nu)
                            If nunoe = 0 Then
                                Return "?????"
                            End If
                            If fValPropNoe(nunoe, lbl, k, v) Then
                            Else
                                Return "?????"
                            End If

                        ElseIf wStrLeft(k, "BOU1_") Then
                            bou(lbl, v, nu, 1, k)
                        ElseIf wStrLeft(k, "BOU2_") Then
                            bou(lbl, v, nu, 2, k)
                        ElseIf wStrLeft(k, "BOU3_") Then
                            bou(lbl, v, nu, 3, k)
                        ElseIf wStrLeft(k, "BOU4_") Then
                            bou(lbl, v, nu, 4, k)
                        ElseIf wStrLeft(k, "BOU5_") Then
                            bou(lbl, v, nu, 5, k)
                        ElseIf wStrLeft(k, "BOU6_") Then
                            bou(lbl, v, nu, 6, k)
                        ElseIf wStrLeft(k, "BOU7_") Then
                            bou(lbl, v, nu, 7, k)
                        ElseIf wStrLeft(k, "BOU8_") Then
                            bou(lbl, v, nu, 8, k)
                        ElseIf wStrLeft(k, "BOU9_") Then
                            bou(lbl, v, nu, 9, k)
                        ElseIf wStrLeft(k, "SEC1_") Then
                            sec_gosub(v, nu, 1, k)
                        ElseIf wStrLeft(k, "SEC2_") Then
                            sec_gosub(v, nu, 2, k)
                        ElseIf wStrLeft(k, "SEC3_") Then
                            sec_gosub(v, nu, 3, k)
                        ElseIf wStrLeft(k, "SEC4_") Then
                            sec_gosub(v, nu, 4, k)
                        ElseIf wStrLeft(k, "SEC5_") Then
                            sec_gosub(v, nu, 5, k)
                        ElseIf wStrLeft(k, "SEC6_") Then
                            sec_gosub(v, nu, 6, k)
                        ElseIf wStrLeft(k, "SEC7_") Then
                            sec_gosub(v, nu, 7, k)
                        ElseIf wStrLeft(k, "SEC8_") Then
                            sec_gosub(v, nu, 8, k)
                        ElseIf wStrLeft(k, "SEC9_") Then
                            sec_gosub(v, nu, 9, k)
                        ElseIf wStrLeft(k, "SEC.") Then
                            ' Aggregate keys over the whole section list: NBLST is the entry
                            ' count, LST joins entries as an optional count, the name, and x plus
                            ' the length when the length is positive, and NB sums the counts with
                            ' 0 becoming valdef.
                            Select Case k
                                Case "NBLST"
                                    v = PtqAtt(nu).nbLstSec
                                Case "LST"
                                    lbl = ""
                                    For i As Short = 1 To PtqAtt(nu).nbLstSec
                                        With PtqAtt(nu).LstSec(i)
                                            lbl &= " "
                                            If .Nb > 1 Then lbl &= .Nb
                                            lbl &= .nomSEC
                                            If .lng > 0 Then lbl &= "x" & valDIM(.lng)
                                        End With
                                    Next
                                    lbl = Trim(lbl)
                                Case "NB"
                                    v = 0
                                    For i As Short = 1 To PtqAtt(nu).nbLstSec
                                        v += PtqAtt(nu).LstSec(i).Nb
                                    Next
                                    If v = 0 Then v = valdef
                            End Select

                        ElseIf wStrLeft(k, "BOU.") Then
                            Select Case k
                                Case "NBLST"
                                    v = PtqAtt(nu).nbLstBou
                                Case "LST"
                                    lbl = ""
                                    For i As Short = 1 To PtqAtt(nu).nbLstBou
                                        lbl &= " " & PtqAtt_LibBouLst(nu, i, Att_AffBOU_Lng)
                                    Next
                                    lbl = Trim(lbl)
                                Case "NB"
                                    v = 0
                                    For i As Short = 1 To PtqAtt(nu).nbLstBou
                                        v += PtqAtt(nu).LstBou(i).Nbr
                                    Next
                                    If v = 0 Then v = valdef
                                Case "DIA_MINI"
                                    v = valdef
                                    For i As Short = 1 To PtqAtt(nu).nbLstBou
                                        With PtqAtt(nu).LstBou(i)
                                            ' Keeps the smallest positive diameter; valdef acts as
                                            ' "none yet". For example, diameters 12, 0 and 16 give
                                            ' 12, and a list with no positive diameter stays
                                            ' valdef.
                                            If .dia > 0 And (v = valdef Or v > .dia) Then v = .dia
                                        End With
                                    Next
                                Case "DIA_MAXI"
                                    v = valdef
                                    For i As Short = 1 To PtqAtt(nu).nbLstBou
                                        With PtqAtt(nu).LstBou(i)
                                            If .dia > 0 And (v = valdef Or v < .dia) Then v = .dia
                                        End With
                                    Next
                                ' Each positive diameter is passed to Aj_LstInt to fill lst and
                                ' nblst. NBDIA returns nblst, and LSTDIA sorts the list with
                                ' tribulINT and joins it with spaces.
                                Case "NBDIA", "LSTDIA"
                                    For i As Short = 1 To PtqAtt(nu).nbLstBou
                                        With PtqAtt(nu).LstBou(i)
                                            If .dia > 0 Then Aj_LstInt(.dia, nblst, lst)
                                        End With
                                    Next
                                    Select Case k
                                        Case "NBDIA"
                                            v = nblst
                                        Case "LSTDIA"
                                            tribulINT(nblst, lst)
                                            lbl = strLstInt(nblst, lst, " ")
                                    End Select

                            End Select

                        ElseIf wStrLeft(k, "BAR1_") Then
                            ' BAR1_ and BAR2_ keys are answered by ValPropBar for the bar numbers
                            ' stored in lstbar. A bar key it does not know returns "?????".
                            If fValPropBar(.lstbar(1), lbl, k, v) Then
                            Else
                                Return "?????"
                            End If

                        ElseIf wStrLeft(k, "BAR2_") Then
                            If fValPropBar(.lstbar(2), lbl, k, v) Then
                            Else
                                Return "?????"
                            End If

                        ElseIf fValPropCmnPtqAtt(nu, k, lbl, v) Then
                        ElseIf StrLeft(k, "DIV_") Then
                            ValTab_Div(k, lbl, v)
                        Else
                            Return "?????"
                        End If
                    End With

            End Select


            ' Reached only by keys that did not return early; any "?????" return above skips the
            ' conversion to 0 and the formatting chain.
            If NoUse_XstDef And v = valdef Then v = 0

            If nucol > 0 Then FormatProp(col, v, lbl) : TabAffFtr(col, lbl) : ValBasCol(nucol, v, nu, lbl)

            Return lbl

        End With

    End Function

    ''' <summary>
    ''' Reads one property of section list entry i of attachment nu into v. Only an entry within
    ''' 1..10, within nbLstSec and with Nb &gt; 0 is read; otherwise v stays valdef. A result of 0,
    ''' such as a zero length, also becomes valdef. NOM2 builds text such as count, name, "x" and
    ''' length.
    ''' </summary>
    Private Sub sec_gosub(ByRef v As Single, ByRef nu As Integer, ByRef i As Short, ByRef k As String)

        t = "" : v = valdef
        With PtqAtt(nu)
            If 0 < i And i <= 10 And i <= .nbLstSec Then
                With .LstSec(i)
                    If .Nb > 0 Then
                        Select Case k
                            Case "NOM2"
                                If .Nb > 1 Then t = .Nb
                                t &= .nomSEC
                                t = t & "x" & valDIM(.lng)
                            Case "POIDS_U"
                                poids(v, nu, i)
                            Case "POIDS_T"
                                ' Total weight is the unit weight from poids multiplied by the
                                ' entry's count.
                                poids(v, nu, i) : v *= .Nb
                            Case "LNG"
                                v = .lng
                            Case "MAT"
                                If .numat > 0 Then t = NomMateriau(.numat)
                            Case "REV"
                                If .nurev > 0 Then t = rev(.nurev).nom

                            Case "NOM"
                                t = .nomSEC
                            Case "NB"
                                v = .Nb
                        End Select
                    End If
                End With
            End If
        End With
        If v = 0 Then v = valdef
    End Sub

    ''' <summary>
    ''' Unit weight as Sx times length times the material density. With no material, the density
    ''' stays 0, the weight is 0, and sec_gosub turns that into valdef. For example, Sx = 10, lng =
    ''' 2 and d = 7.85 give 157.
    ''' </summary>
    Sub poids(ByRef v As Single, ByRef nu As Integer, ByRef i As Short)
        Dim dens As Single = 0

        With PtqAtt(nu).LstSec(i)
            If .numat > 0 Then dens = Materiau(.numat).d

            v = .Sx * .lng * dens
        End With
    End Sub

    ''' <summary>
    ''' Reads one property of bolt list entry i into v, or its text into t for LST. Only an entry
    ''' within 1..4, within nbLstBou and with Nbr &gt; 0 is read; any other index leaves t empty and
    ''' v valdef, and a 0 result also becomes valdef.
    ''' </summary>
    Private Sub bou(ByRef t As String, ByRef v As Single, ByRef nu As Integer, ByRef i As Short, ByRef k As String)
        t = "" : v = valdef
        With PtqAtt(nu)
            If 0 < i And i <= 4 And i <= .nbLstBou Then
                With .LstBou(i)
                    If .Nbr > 0 Then
                        Select Case k
                            Case "LST" : t = PtqAtt_LibBouLst(nu, i, Att_AffBOU_Lng)
                            Case "DIA" : v = .dia
                            Case "NB" : v = .Nbr
                            Case "LNG" : v = .lng
                        End Select
                    End If
                End With
            End If
        End With
        If v = 0 Then v = valdef
    End Sub

    ''' <summary>
    ''' Gives one property of attachment nu, or of one load case's effort on it when nu carries a
    ''' case number in its hundreds. Key prefixes route to nodes, to the bars through bar_gosub, or
    ''' to the effort arrays through the gosub helpers, which read module-level ATT_typ, effd and
    ''' effg alongside ATT_info.
    ''' </summary>
    Public Function ValPropATT(ByVal nu As Integer, _
      Optional ByRef nucol As Short = 0, _
      Optional ByRef v As Single = 0, _
      Optional ByRef k As String = "", _
      Optional ByRef NoUse_XstDef As Boolean = False) _
     As String

        Dim lbl As String = ""
        Dim col As t_Column_table
        Dim i As Short, iCas As Short, nbl As Short
        Dim NuEff As Short

        '--------------------------------------
        'Extraction du numéro de cas pour nuATT>100
        NuEff = nu
        ' A number above 100 is split into a case and an attachment; for example, 307 becomes iCas
        ' = 3 and nu = 7. Exactly 100 is not split, so it stays 100 and goes through the range
        ' check as it is.
        If nu > 100 Then iCas = nu \ 100 : nu = nu Mod 100
        '--------------------------------------


        If nu < 1 Or nu > nbAtt Then
            v = valdef : lbl = ""
            Return lbl

        End If

        If nucol > 0 Then col = TabTab(nucol) : k = UCase(col.Name)

        With ATT_info(nu)
            Select Case k
                Case "NUM", "NUM_ELT"
                    'Att.NUM       affichage du numéro de la barre précisé
                    If iCas > 0 Then
                        ' Per-case rows show the packed number made negative (for example -307),
                        ' while the attachment's own row shows 7.
                        v = -NuEff
                    Else
                        v = nu
                    End If
                Case "INDEX"
                    v = .att_num

                Case "AUTO"
                    v = .auto
                Case "PERSO"
                    v = Not .auto
                Case "ORIGINE"
                    lbl = IIf(.auto, "AUTO", "PERSO")

                Case "LSTBAR"
                    '---------------------
                    'Liste des N°s de barres
                    lbl = ""
                    ' Both lists run to the module-level ATT_nbbar, not to a count stored in
                    ' ATT_info(nu), and each number is preceded by a space.
                    For i = 1 To ATT_nbbar
                        lbl &= " " & .bar(i).num
                    Next

                Case "LSTGRP"
                    '---------------------
                    'Liste des N°s de Groupes de barres
                    lbl = ""
                    For i = 1 To ATT_nbbar
                        lbl &= " " & .bar(i).GRP
                    Next

                ' An empty case: EFF leaves v and the label as they came in.
                Case "EFF"

                Case Else
                    'préparation pour le traitement particulier d'une commande
                    If StrLeft(k, "DIV_") Then
                        '-----------------------------------------------------------------
                        'division des 2 valeurs définies par le paramètre de la key
                        'exemple: BAR_DIV_CARX_ECF1 => CARX/.ddx
                        ValTab_Div(k, lbl, v)

                    ElseIf wStrLeft(k, "NOE_") Then
                        '--------------------------
                        'propriétés des noeuds
                        Select Case k
                            Case "NUM"
                                v = .noe_num
                            Case "X"
                                v = .noe_X
                            Case "Y"
                                v = .noe_Y
                            Case "NOM"
                                lbl = .noe_nom
                            Case "TITRE"
                                lbl = .noe_titre
                            Case "APPUI"
                                ' Only the last digit of the support code picks the support text;
                                ' 0 gives an empty label.
                                nbl = CShort(.noe_sup) Mod 10
                                lbl = IIf(nbl = 0, "", support(nbl, ""))
                        End Select

                    ElseIf wStrLeft(k, "BAR1_") Or wStrLeft(k, "BAR_") Then
                        '--------------------------
                        'propriétés des barres
                        bar_gosub(nu, 1, v, k)

                    ElseIf wStrLeft(k, "BAR2_") Then
                        bar_gosub(nu, 2, v, k)
                    ElseIf wStrLeft(k, "BAR3_") Then
                        bar_gosub(nu, 3, v, k)
                    ElseIf wStrLeft(k, "BAR4_") Then
                        bar_gosub(nu, 4, v, k)

                    Else
                        '------------------------------------------------------------------
                        'Efforts des barres chargées
                        'on traite ici que les F_ qui correspondent aux efforts de section

                        If wStrLeft(k, "F_") Then
                            nbl = 1
                        ElseIf wStrLeft(k, "F2_") Then
                            nbl = 2
                        ElseIf wStrLeft(k, "F3_") Then
                            nbl = 3
                        ElseIf wStrLeft(k, "F4_") Then
                            nbl = 4
                        ElseIf wStrLeft(k, "F5_") Then
                            nbl = 5
                        Else
                            Return "?????"
                        End If
                        ' Effort cells need a case number from 1 to nbcas. On the attachment's own
                        ' row iCas is 0, so these cells come out as valdef and show blank.
                        If 0 < iCas And iCas <= nbcas Then
                            Select Case k
                                Case "CAS.NUM" : v = iCas
                                Case "CAS.NOM" : lbl = ncas(iCas)
                                Case "CAS.TITRE" : lbl = tcas(iCas)

                                Case "RX", "NX", "FX" : V1_gosub(v, iCas, nbl, nu)
                                Case "RY", "TY", "FY" : V2_gosub(v, iCas, nbl, nu)
                                Case "RZ", "TZ", "FZ" : V3_gosub(v, iCas, nbl, nu)

                                Case "MX" : v_gosub(v, iCas, nbl, 4, nu) 'v(iCas, nbl, 4) 'My
                                Case "MY" : v_gosub(v, iCas, nbl, 5, nu) 'v(iCas, nbl, 5) 'Mz
                                Case "MZ" : Mz_gosub(v, iCas, nbl, nu) 'v(iCas, nbl, 6) 'Mx

                                ' Keys ending in a digit use that bar index and ignore the one
                                ' taken from the prefix.
                                Case "NX1", "FX1" : V1_gosub(v, iCas, 1, nu) 'Nx1
                                Case "TY1", "FY1" : V2_gosub(v, iCas, 1, nu) 'Fy1
                                Case "MZ1" : V3_gosub(v, iCas, 1, nu) 'Mz1
                                Case "NX2", "FX2" : V1_gosub(v, iCas, 2, nu) 'Nx2
                                Case "TY2", "FY2" : V2_gosub(v, iCas, 2, nu) 'Fy2
                                Case "MZ2" : V3_gosub(v, iCas, 2, nu) 'Mz2
                                Case "NX3", "FX3" : V1_gosub(v, iCas, 3, nu) 'Nx3
                                Case "TY3", "FY3" : V2_gosub(v, iCas, 3, nu) 'Fy3
                                Case "MZ3" : V3_gosub(v, iCas, 3, nu) 'Mz3
                                ' An AngleGusset type reads effg for the case instead of the bar
                                ' efforts; a result of 0 becomes valdef.
                                Case "NX4", "FX4"
                                    If ATT_typ = e_JType.AngleGusset Then
                                        v = effg(iCas, 1) 'effg(Short, Short)
                                    Else
                                        V1_gosub(v, iCas, 4, nu) 'Nx4
                                    End If
                                    If v <> 0 Then
                                    Else
                                        v = valdef
                                    End If
                                Case "TY4", "FY4"
                                    V2_gosub(v, iCas, 4, nu) 'Fy4
                                Case "MZ4"
                                    V3_gosub(v, iCas, 4, nu) 'Mz4
                                Case "NX5", "FX5"
                                    If ATT_typ = e_JType.AngleGusset Then
                                        v = effg(iCas, 1) 'effg(Short, Short)
                                    Else
                                        v = 0
                                    End If
                                    If v <> 0 Then
                                    Else
                                        v = valdef
                                    End If

                                ' eff0 is read by end (1 or 2), by case, and by component (1 or
                                ' 3), with 0 shown as valdef.
                                Case "FX01"
                                    v = ATT_info(nu).eff0(1, iCas, 1)
                                    If v <> 0 Then
                                    Else
                                        v = valdef
                                    End If
                                Case "FX02"
                                    v = ATT_info(nu).eff0(2, iCas, 1)
                                    If v <> 0 Then
                                    Else
                                        v = valdef
                                    End If
                                Case "MZ01"
                                    v = ATT_info(nu).eff0(1, iCas, 3)
                                    If v <> 0 Then
                                    Else
                                        v = valdef
                                    End If
                                Case "MZ02"
                                    v = ATT_info(nu).eff0(2, iCas, 3)
                                    If v = 0 Then v = valdef
                            End Select
                        Else
                            v = valdef : lbl = ""
                        End If

                    End If

            End Select
        End With


        If NoUse_XstDef And v = valdef Then v = 0

        If nucol > 0 Then FormatProp(col, v, lbl) : TabAffFtr(col, lbl) : ValBasCol(nucol, v, nu, lbl)

        Return lbl

    End Function
    ''' <summary>
    ''' Reads effort component nudir for one case. An enc attachment uses effd and ignores the bar
    ''' index; every other type reads ATT_info(nu).eff by bar, case and component. The type comes
    ''' from module-level ATT_typ, not from nu, and 0 becomes valdef.
    ''' </summary>
    Private Sub v_gosub(ByRef v As Single, ByRef nucas As Short, ByRef nubar As Short, ByRef nudir As Short, ByRef nu As Integer)
        Select Case ATT_typ
            Case e_JType.enc : v = effd(nucas, nudir)
            Case Else : v = ATT_info(nu).eff(nubar, nucas, nudir)
        End Select
        If v = 0 Then v = valdef
    End Sub
    ''' <summary>
    ''' Three base and foot types read component 6 for this key, while every other type reads
    ''' component 3.
    ''' </summary>
    Private Sub Mz_gosub(ByRef v As Single, ByRef nucas As Short, ByRef nubar As Short, ByRef nu As Integer)
        Select Case ATT_typ
            Case e_JType.Base_RectTube, e_JType.Pied_TubeCirc_PLA, e_JType.Pied_TubeCirc_BRD
                v_gosub(v, nucas, nubar, 6, nu)
            Case Else
                v_gosub(v, nucas, nubar, 3, nu) 'Mz
        End Select
    End Sub
    Private Sub V2_gosub(ByRef v As Single, ByRef nucas As Short, ByRef nubar As Short, ByRef nu As Integer)
        v_gosub(v, nucas, nubar, 2, nu) 'Fy
    End Sub
    Private Sub V3_gosub(ByRef v As Single, ByRef nucas As Short, ByRef nubar As Short, ByRef nu As Integer)
        v_gosub(v, nucas, nubar, 3, nu) 'Mz
    End Sub
    ''' <summary>
    ''' The axial component: enc reads effd component 1, AngleGusset uses the bar index as the effd
    ''' component, and all other types read eff component 1 of the bar.
    ''' </summary>
    Private Sub V1_gosub(ByRef v As Single, ByRef nucas As Short, ByRef nubar As Short, ByRef nu As Integer)
        Select Case ATT_typ
            Case e_JType.enc : v = effd(nucas, 1)
            Case e_JType.AngleGusset : v = effd(nucas, nubar)
            Case e_JType.Base_Isection, e_JType.Clip_AngleSimple
                v = ATT_info(nu).eff(nubar, nucas, 1)
            Case Else : v = ATT_info(nu).eff(nubar, nucas, 1)
        End Select
        If v = 0 Then v = valdef
    End Sub
    ''' <summary>
    ''' Gives the number or group of bar nubar of attachment nu. A bar index above ATT_nbbar gives
    ''' valdef, and any other key leaves v unchanged.
    ''' </summary>
    Private Sub bar_gosub(ByRef nu As Integer, ByRef nubar As Short, ByRef v As Single, ByRef k As String)
        With ATT_info(nu)
            If nubar <= ATT_nbbar Then
                With .bar(nubar)
                    Select Case k
                        Case "NUM" : v = .num
                        Case "NUM_GRP", "GRP" : v = .GRP
                    End Select
                End With
            Else
                v = valdef : t = ""
            End If
        End With
    End Sub
    ''' <summary>
    ''' Returns False when the node label starts with "?", which is the "?????" for an unknown key.
    ''' ValPropNoe returns "" for an out-of-range node number, and that counts as success here.
    ''' </summary>
    Public Function fValPropNoe(ByVal nu As Integer, ByRef t As String, ByRef k As String, ByRef v As Single) As Boolean
        t = ValPropNoe(nu, , v, k)
        Return Not StrLeft(t, "?")
    End Function

    ''' <summary>
    ''' Gives one property of node nu from xzz, yzz, Nodes, Sup and StrLstAtt. The column key is
    ''' resolved before the range check, and an out-of-range node returns "" with no formatting.
    ''' </summary>
    Public Function ValPropNoe(ByVal nu As Integer, _
        Optional ByRef nucol As Short = 0, _
        Optional ByRef v As Single = 0, _
        Optional ByRef k As String = "", _
        Optional ByRef NoUse_XstDef As Boolean = False) As String

        Dim lbl As String = ""
        Dim col As t_Column_table

        Dim dyn(3) As Single, ValdefList(3) As String

        Dim nbappuis As Short

        If nucol > 0 Then col = TabTab(nucol) : k = UCase(col.Name)

        If nu < 1 Or nu > nbnoe Then Return ""

        If wStrLeft(k, "NOE_") Then
        End If

        Select Case k
            Case "NBATT", "LSTATT"
                ' StrLstAtt fills both the count and the label, so either key works; a count of 0
                ' becomes valdef.
                StrLstAtt(nu, v, lbl)
                If v = 0 Then v = valdef

            Case "NUM_NOE", "NUM_ELT", "NUM"
                v = nu

            Case "X"
                v = xzz(nu)
            Case "Y"
                v = yzz(nu)
            Case "NOM"
                lbl = Nodes(nu).nom
            Case "TITRE"
                lbl = Noe_PosPortiq(nu)
            Case "APPUI"
                ' Only the last digit of the support code selects the support text; 0 leaves the
                ' label empty.
                nbappuis = CShort(Sup(nu)) Mod 10
                If nbappuis <> 0 Then
                    lbl = support(nbappuis, "")
                End If

            Case Else
                If StrLeft(k, "DIV_") Then
                    ValTab_Div(k, lbl, v)
                Else
                    Return "?????"
                End If

        End Select
        If NoUse_XstDef And v = valdef Then v = 0

        If nucol > 0 Then FormatProp(col, v, lbl) : TabAffFtr(col, lbl) : ValBasCol(nucol, v, nu, lbl)

        Return lbl
    End Function


    ''' <summary>
    ''' Same success test as fValPropNoe, applied to ValPropBar.
    ''' </summary>
    Public Function fValPropBar(ByVal nu As Integer, ByRef t As String, ByRef k As String, ByRef v As Single) As Boolean
        t = ValPropBar(nu, , v, k)
        Return Not StrLeft(t, "?")
    End Function

    ''' <summary>
    ''' Gives one property of bar nu, mostly derived from the coordinates of its two end nodes
    ''' jzz(nu, 1) and jzz(nu, 2). An out-of-range bar returns "" with no formatting.
    ''' </summary>
    Public Function ValPropBar(ByVal nu As Integer, _
        Optional ByRef nucol As Short = 0, _
        Optional ByRef v As Single = 0, _
        Optional ByRef k As String = "", _
        Optional ByRef NoUse_XstDef As Boolean = False) As String

        Dim lbl As String = ""
        Dim col As t_Column_table
        Dim l As Single
        Dim dyn(10) As Single, dim_x(6) As Double

        Dim js As Boolean = (sys(20) = 1)
        Dim nno1 As Short, nno2 As Short

        If nucol > 0 Then col = TabTab(nucol) : k = UCase(col.Name)

        If nu < 1 Or nu > nbbar Then Return ""

        nno1 = jzz(nu, 1)
        nno2 = jzz(nu, 2)

        If wStrLeft(k, "BAR_") Then
        End If

        Select Case k
            Case "ROTATION"
                '---------
                'Rotations
                v = beta(nu)

            Case "DX"
                '---------
                'Longueur
                v = valdef
                ' The projection needs both end nodes; if either is 0, the value stays valdef.
                If nno1 > 0 And nno2 > 0 Then v = xzz(nno2) - xzz(nno1)
            Case "DY"
                '---------
                'Longueur
                v = valdef
                If nno1 > 0 And nno2 > 0 Then v = yzz(nno2) - yzz(nno1)

            Case "LNG"
                '---------
                'Longueur
                If nno1 > 0 And nno2 > 0 Then
                    ' A length comes from the two coordinate differences through car. With a
                    ' missing end node, the length is 0 rather than valdef, so the cell shows 0.
                    l = Math.Sqrt(car(xzz(nno2) - xzz(nno1)) + car(yzz(nno2) - yzz(nno1)))
                Else
                    l = 0
                End If
                v = l

            Case "ANGLE"
                v = valdef
                If nno1 > 0 And nno2 > 0 Then v = angle_degré(xzz(nno2) - xzz(nno1), yzz(nno2) - yzz(nno1))
            ' The slope is the tangent of the bar angle; for example, 45 degrees gives 1. A
            ' vertical bar at ±90 degrees, or a missing end node, gives valdef.
            Case "PENTE"
                v = valdef
                If nno1 > 0 And nno2 > 0 Then v = angle_degré(xzz(nno2) - xzz(nno1), yzz(nno2) - yzz(nno1))
                If v = valdef Then
                ElseIf Math.Abs(v) = 90 Then
                    v = valdef
                Else
                    v = Math.Tan(D2R(v))
                End If

            Case "NUM", "NUM_ELT"
                '----------------------------------------------
                'affichage direct du point du numéro de la barre
                v = nu

            Case "NUM_GRP", "GRP"
                '----------------------------------------------
                'affichage direct du point du numéro de groupe
                v = ngr(nu)

            Case "NOM_ELT"
                '----------------------------------------------
                'affichage direct du nom de gr de la barre
                lbl = BOLERO1.LABELT(ngr(nu))

            Case Else
                ' Node keys are answered for the first or the second end node; any "?????" from
                ' the node function ends up as this cell's label.
                If wStrLeft(k, "NOE1_") Then
                    fValPropNoe(nno1, lbl, k, v)
                ElseIf wStrLeft(k, "NOE2_") Then
                    fValPropNoe(nno2, lbl, k, v)
                ElseIf StrLeft(k, "DIV_") Then
                    '-----------------------------------------------------------------
                    'division des 2 valeurs définies par le paramètre de la key
                    'exemple: BAR_DIV_CARX_ECF1 => CARX/.ddx
                    ValTab_Div(k, lbl, v)
                Else
                    Return "?????"
                End If

        End Select

        If NoUse_XstDef And v = valdef Then v = 0

        If nucol > 0 Then FormatProp(col, v, lbl) : TabAffFtr(col, lbl) : ValBasCol(nucol, v, nu, lbl)

        Return lbl

    End Function
    ''' <summary>
    ''' Fills BL_Tab_TJP with one row per attachment type slot from 1 to 30 that exists, has nbbar
    ''' &gt; 0 and passes FTR_AffObj. The rows match Aff_TabTYJ, but go to a different form.
    ''' </summary>
    Public Sub Aff_TabTJP()
        Table_Ini_bas()

        Dim ini As Boolean
        Dim itm As ListViewItem

        With BL_Tab_TJP
            Dim ListView1 As ListView = .ListView1
            Dim nu As Short, i As Short
            ListView1.Items.Clear()
            For nu = 1 To 30
                If OptAffAtt(nu).exist Then
                    If OptAffAtt(nu).nbbar > 0 Then
                        If FTR_AffObj(nu) Then
                            If Not ini Then
                                ini = True
                                Table_Aff_unit(BL_Tab_TJP.ListView1)
                            End If
                            itm = ListView1.Items.Add("")
                            itm.Text = ValPropTYJ(nu, 1)
                            For i = 2 To NbTab
                                ListView_AddSubItem(itm, i - 1, ValPropTYJ(nu, i))
                            Next
                        End If
                    End If
                End If
            Next
            Table_Aff_bas(.ListView1)
        End With
    End Sub
    ''' <summary>
    ''' Fills BL_Tab_tyJ with one row per attachment type slot from 1 to 30 that exists, has nbbar
    ''' &gt; 0 and passes FTR_AffObj, asking ValPropTYJ for each column.
    ''' </summary>
    Public Sub Aff_TabTYJ()
        Table_Ini_bas()

        Dim ini As Boolean
        Dim itm As ListViewItem

        With BL_Tab_tyJ
            Dim nu As Short, i As Short
            Dim ListView1 As ListView = .ListView1
            ListView1.Items.Clear()
            For nu = 1 To 30
                If OptAffAtt(nu).exist Then
                    If OptAffAtt(nu).nbbar > 0 Then
                        If FTR_AffObj(nu) Then
                            If Not ini Then
                                ini = True
                                Table_Aff_unit(BL_Tab_tyJ.ListView1)
                            End If
                            itm = ListView1.Items.Add("")
                            itm.Text = ValPropTYJ(nu, 1)
                            For i = 2 To NbTab
                                ListView_AddSubItem(itm, i - 1, ValPropTYJ(nu, i))
                            Next
                        End If
                    End If
                End If
            Next
            Table_Aff_bas(.ListView1)
        End With
    End Sub

    ''' <summary>
    ''' Gives one summary property of attachment type nu (1..30) by counting over every PtqAtt entry
    ''' of that JType. A missing slot returns an empty label with v = valdef before the column key
    ''' is read.
    ''' </summary>
    Public Function ValPropTYJ(ByVal nu As Integer, _
      Optional ByRef nucol As Short = 0, _
      Optional ByRef v As Single = 0, _
      Optional ByRef k As String = "", _
      Optional ByRef NoUse_XstDef As Boolean = False) _
     As String

        Dim lbl As String = ""
        Dim col As t_Column_table
        Dim i As Short

        Dim nbattache As Short

        If nu < 1 Or nu > 30 Then
            v = valdef : lbl = ""
            Return lbl
        End If

        With OptAffAtt(nu)
            If Not .exist Then
                v = valdef : lbl = ""
                Return lbl
            End If

            If nucol > 0 Then col = TabTab(nucol) : k = UCase(col.Name)
            ' Counts the attachments of this type once. The count decides whether a zero total
            ' below is a real 0 or a no-value cell.
            nbattache = 0
            For i = 1 To NbPtqAtt
                With PtqAtt(i)
                    If .JType = nu Then nbattache += 1
                End With
            Next
            Select Case k
                Case "NUM", "NUM_ELT"
                    v = nu
                Case "NB"
                    v = nbattache
                Case "NB_AUTO"
                    v = 0
                    For i = 1 To NbPtqAtt
                        With PtqAtt(i)
                            If .JType = nu And .auto Then v += 1
                        End With
                    Next
                    ' A zero count becomes valdef only when the type has no attachments at all.
                    ' For example, a type with 3 attachments and none automatic shows 0 here, not
                    ' an empty cell.
                    If v = 0 And nbattache = 0 Then v = valdef
                Case "NB_PERSO"
                    v = 0
                    For i = 1 To NbPtqAtt
                        With PtqAtt(i)
                            If .JType = nu And Not .auto Then v += 1
                        End With
                    Next
                    If v = 0 And nbattache = 0 Then v = valdef
                Case "NB_CALCUL"
                    v = 0
                    For i = 1 To NbPtqAtt
                        With PtqAtt(i)
                            If .JType = nu And .BLK_res Then v += 1
                        End With
                    Next
                    If v = 0 And nbattache = 0 Then v = valdef
                Case "NB_CALCUL.FAUX"
                    v = 0
                    For i = 1 To NbPtqAtt
                        With PtqAtt(i)
                            If .JType = nu And Not .AttOK Then v += 1
                        End With
                    Next
                    If v = 0 And nbattache = 0 Then v = valdef
                Case "NB_CALCUL.OK"
                    v = 0
                    For i = 1 To NbPtqAtt
                        With PtqAtt(i)
                            If .JType = nu And .AttOK Then v += 1
                        End With
                    Next
                    If v = 0 And nbattache = 0 Then v = valdef
                Case "TXTRV"
                    v = 0
                    For i = 1 To NbPtqAtt
                        With PtqAtt(i)
                            ' Keeps the largest work ratio among this type's attachments, as a
                            ' percentage, starting from 0.
                            If .JType = nu Then v = maxi(v, .txtrv * 100)
                        End With
                    Next
                    If v = 0 And nbattache = 0 Then v = valdef
                Case "NB_ERR"
                    v = 0
                    For i = 1 To NbPtqAtt
                        With PtqAtt(i)
                            If .JType = nu Then v += .nberr
                        End With
                    Next
                    If v = 0 And nbattache = 0 Then v = valdef

                Case "NOM"
                    lbl = JType2Name(nu)
                Case Else
                    If StrLeft(k, "DIV_") Then
                        '-----------------------------------------------------------------
                        'division des 2 valeurs définies par le paramètre de la key
                        'exemple: BAR_DIV_CARX_ECF1 => CARX/.ddx
                        ValTab_Div(k, lbl, v)
                    Else
                        Return "?????"
                    End If
            End Select

            If NoUse_XstDef And v = valdef Then v = 0

            If nucol > 0 Then FormatProp(col, v, lbl) : TabAffFtr(col, lbl) : ValBasCol(nucol, v, nu, lbl)

            Return lbl

        End With
    End Function

    '----------------------------------------------------------------------
    Public Sub Aff_TabJFiles()

        Table_Ini_bas()

        Dim ini As Boolean
        Dim itm As ListViewItem
        Dim nu As Short, i As Short

        With MJ_tab_fic
            Dim ListView1 As ListView = .ListView1
            ListView1.Items.Clear()
            For nu = 1 To NbJFile
                If FTR_AffObj(nu) Then
                    If Not ini Then
                        ini = True
                        Table_Aff_unit(MJ_tab_fic.ListView1)
                    End If
                    itm = ListView1.Items.Add("")
                    itm.Text = ValPropFIC(nu, 1)
                    For i = 2 To NbTab
                        ListView_AddSubItem(itm, i - 1, ValPropFIC(nu, i))
                    Next
                End If
            Next
            Table_Aff_bas(.ListView1)
        End With

    End Sub


    ''' <summary>
    ''' Rebuilds LstJFiles from scratch. For each existing attachment type slot t, it adds the files
    ''' with extension BLF plus t as two digits; for example, t = 7 scans "*.BLF07". Files end up
    ''' grouped by type, in slot order.
    ''' </summary>
    Public Sub Ini_LstJFiles()
        'Veut: cherche et initialise le tableau   Lst_JFiles(nu_jfic) de NbJFic fichiers "*.blf*"
        NbJFile = 0
        For t As Short = 1 To 30
            If OptAffAtt(t).exist Then Ini_LstJFiles2("BLF" & Format(t, "00"))
        Next
    End Sub

    ''' <summary>
    ''' Appends to LstJFiles every file in disc that matches "*." &amp; ext, storing disc plus the
    ''' file name. Dir() with no argument continues the pattern set by the first call. The scan
    ''' stops quietly once NbJFile reaches the array's upper bound, so later files and later
    ''' extensions are dropped.
    ''' </summary>
    Private Sub Ini_LstJFiles2(ByVal ext As String)
        'Veut: cherche et initialise le tableau   Lst_JFiles(nu_fic) de NbFic fichiers nom_fic
        'Return la liste des fichiers d'extension "ext" du répertoire en cours
        Dim Fi As String

        Fi = Dir(disc & "*." & ext)
        While Fi > ""
            If NbJFile = UBound(LstJFiles) Then
                Exit Sub
            End If
            NbJFile += 1 : LstJFiles(NbJFile) = disc & Fi
            Fi = Dir()
        End While

    End Sub



End Module
