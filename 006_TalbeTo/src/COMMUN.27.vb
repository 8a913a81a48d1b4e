' These are shared helpers for the whole program. They fill combo boxes from files, enum lists and
' installed printers, read one record from an open file channel into the module's xac/xad/xas/xai
' arrays, turn counts and enum values into labels, check names, and append lines to the QR_lin
' buffer. Singular-or-plural labels are picked by count, mostly through msgout. The debug log
' shares the channel number nulog, so Debuglog_init must run before DebugLog or Debuglog_close.
' Batch_Redess briefly changes the shared EntNuPag and Batch_NoRedess values around a call to
' redess. ObvaLin wraps a compatibility Printer and calls initializePrinter before every access.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Drawing.Color
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports Microsoft.Win32
Imports System.Drawing.Printing

Partial Module COMMUN

    ''' <summary>
    ''' Only indexes 1 to 9 of v are read and index 0 is ignored, so v must have an upper bound of
    ''' at least 9. Any nonzero value gives True: 0.5 and -1 both give True, and only exactly 0
    ''' gives False.
    ''' </summary>
    Sub v2lstBLN(ByVal v() As Single, Optional ByRef v1 As Boolean = False, Optional ByRef v2 As Boolean = False, Optional ByRef v3 As Boolean = False, Optional ByRef v4 As Boolean = False, Optional ByRef v5 As Boolean = False, Optional ByRef v6 As Boolean = False, Optional ByRef v7 As Boolean = False, Optional ByRef v8 As Boolean = False, Optional ByRef v9 As Boolean = False)
        v1 = (v(1) <> 0)
        v2 = (v(2) <> 0)
        v3 = (v(3) <> 0)
        v4 = (v(4) <> 0)
        v5 = (v(5) <> 0)
        v6 = (v(6) <> 0)
        v7 = (v(7) <> 0)
        v8 = (v(8) <> 0)
        v9 = (v(9) <> 0)
    End Sub


#Region "Combo Box"
    ''' <summary>
    ''' The list is rebuilt from scratch. A blank entry comes first, then one entry per file in
    ''' dSTANDARD matching "*" plus extension, with each file name passed through StrDelRight$ along
    ''' with the extension's length.
    ''' </summary>
    Sub ini_cmbSTANDARD(ByVal cmbStandard As ComboBox, ByVal extension As String)
        With cmbStandard
            With .Items()
                Dim w As String
                .Clear()
                .Add(msgout(-836, "", "", "")) ' vide
                ' The directory value is joined directly to the pattern, so it must carry its own
                ' trailing separator. The first Dir$ call sets the search, and each call with no
                ' arguments returns the next match until it returns an empty string, which ends
                ' the loop.
                w = Dir$(dSTANDARD & "*" & extension, FileAttribute.Normal)
                While w > ""
                    .Add(StrDelRight$(w, Len(extension)))
                    w = Dir$()
                End While
            End With
            ' Index 0 is the blank entry added before the loop, so this selection exists even when
            ' no file matches.
            .SelectedIndex = 0
        End With
    End Sub
#End Region

#Region "Loads"
    ''' <summary>
    ''' Reads one record from an already open file channel in a fixed order: first the value for
    ''' nulin, then ncola text fields into xac(1..), then ncoln numeric fields into xad(1..). Each
    ''' numeric field is also copied to xas, and to xai when it fits the 16-bit range.
    ''' </summary>
    Sub UULectLig(ByVal nufile As Short, ByVal ncola As Short, ByVal ncoln As Short, ByRef nulin As Short)
        Dim i As Short
        Input(nufile, nulin)
        ' All 1000 slots of the four shared arrays are reset for each record, so fields left over
        ' from an earlier, longer record read as empty or zero.
        For i = 1 To 1000
            xac(i) = "" : xad(i) = 0 : xas(i) = 0 : xai(i) = 0
        Next
        For i = 1 To ncola
            Input(nufile, xac(i))
        Next
        For i = 1 To ncoln
            Input(nufile, xad(i))
            xas(i) = xad(i)
            ' Int rounds toward negative infinity, so 3.7 gives 3 and -3.7 gives -4. A value
            ' beyond ±32767 leaves xai(i) at the 0 set by the reset above.
            If Math.Abs(xad(i)) <= 32767 Then xai(i) = Int(xad(i))
        Next
    End Sub

#End Region


#Region "Messages generique"
    ''' <summary>
    ''' Like the other wn_ helpers, a count of 0 or 1 takes the first message. Any other count,
    ''' negatives included, takes the second; for example n = 2 returns message -1072.
    ''' </summary>
    Function wn_selec(ByVal n As Short) As String
        Select Case n
            Case 0, 1 : Return msgout(-1071, "", "", "") ' sélectionné
            Case Else : Return msgout(-1072, "", "", "") ' sélectionnés
        End Select
    End Function

    Function wn_modif(ByVal n As Short) As String
        Select Case n
            Case 0, 1 : Return msgout(-1069, "", "", "") ' modifié
            Case Else : Return msgout(-1070, "", "", "") ' modifiés
        End Select
    End Function

    Function wn_Case(ByVal n As Short) As String
        Select Case n
            Case 0, 1 : Return msgout(-575, "", "", "") ' case
            Case Else : Return msgout(-484, "", "", "") ' cases
        End Select
    End Function

    Function wn_Err(ByVal n As Short) As String
        Select Case n
            Case 0, 1 : Return msgout(-984, "", "", "") ' erreur
            Case Else : Return msgout(-536, "", "", "") ' erreurs
        End Select
    End Function

    Function wn_Fic(ByVal n As Short) As String
        Select Case n
            Case 0, 1 : Return msgout(-695, "", "", "") ' fichier
            Case Else : Return msgout(-696, "", "", "") ' fichiers
        End Select
    End Function

    ''' <summary>
    ''' Compares elements 1 to n only, so index 0 is ignored, and any n of 0 or less returns True.
    ''' The test is exact, so 0.1 against 0.1000001 counts as a difference.
    ''' </summary>
    Function Compare_LstSng(ByVal n As Short, ByVal a() As Single, ByVal b() As Single) As Boolean
        Dim i As Short
        For i = 1 To n
            If a(i) <> b(i) Then Return False
        Next
        Return True
    End Function

    Function wn_ATT(ByVal n As Short) As String
        Select Case n
            Case 0, 1 : Return msgout(-388, "", "", "") ' attente
            Case Else : Return msgout(-389, "", "", "") ' attentes
        End Select
    End Function

    Public Function wn_APP(ByVal n As Short) As String
        Select Case n
            Case 0, 1 : Return msgout(-911, "", "", "") ' appuis
            Case Else : Return msgout(-595, "", "", "") ' appuis
        End Select
    End Function
#End Region

#Region "Printer selection"
    ''' <summary>
    ''' The 101-slot buffer (0 to 100) holds at most 100 names, because Get_PrintersList stops when
    ''' its count reaches the upper bound. NbPrinter returns that count to the caller.
    ''' </summary>
    Sub CmbPRINTERS_init(ByRef cmb As ComboBox, Optional ByRef NbPrinter As Short = 0)
        Dim i As Short
        Dim lst(100) As String
        Call Get_PrintersList(NbPrinter, lst)
        With cmb.Items
            .Clear()
            For i = 0 To NbPrinter - 1
                .Add(lst(i))
            Next
        End With
    End Sub

    ''' <summary>
    ''' Names is filled from index 0, and filling stops once the count equals UBound(Names), so the
    ''' top slot is never written. On an exception, a message is shown unless NoAffMsg is set. With
    ''' ExitIfException set, the routine stops there; otherwise the failing printer is skipped
    ''' without leaving a gap, since the count is not advanced.
    ''' </summary>
    Sub Get_PrintersList(ByRef NbPrinter As Short, ByRef Names() As String, Optional ByVal NoAffMsg As Boolean = False, Optional ByVal ExitIfException As Boolean = False)
        Dim i As Short, nb As Short
        NbPrinter = 0
        nb = 0
        ' If the count query fails and the routine does not exit, nb stays 0, the loop below never
        ' runs and NbPrinter is returned as 0.
        Try : nb = PrinterSettings.InstalledPrinters.Count
        Catch ex As Exception
            If Not NoAffMsg Then MsgBox(ex.Message)
            If ExitIfException Then Exit Sub
        End Try
        For i = 0 To nb - 1
            Try
                Names(NbPrinter) = PrinterSettings.InstalledPrinters(i)
                NbPrinter += 1
                If NbPrinter = UBound(Names) Then Exit For
            Catch ex As Exception
                If Not NoAffMsg Then MsgBox(ex.Message)
                If ExitIfException Then Exit For
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Follows the same contract as Get_PrintersList, but reads DeviceName from the VB6
    ''' compatibility Printers collection.
    ''' </summary>
    Sub Get_PrintersList_TooSlow(ByRef NbPrinter As Short, ByRef Names() As String, Optional ByVal NoAffMsg As Boolean = False, Optional ByVal ExitIfException As Boolean = False)
        Dim i As Short, nb As Short
        NbPrinter = 0
        nb = 0
        Try : nb = Printers.Count
        Catch ex As Exception
            If Not NoAffMsg Then MsgBox(ex.Message)
            If ExitIfException Then Exit Sub
        End Try
        For i = 0 To nb - 1
            Try
                Dim Printer As Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer = Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printers(i)
                Names(NbPrinter) = Printer.DeviceName
                NbPrinter += 1
                If NbPrinter = UBound(Names) Then Exit For
                Printer = Nothing
            Catch ex As Exception
                If Not NoAffMsg Then MsgBox(ex.Message)
                If ExitIfException Then Exit For
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Runs two passes over the list with messages suppressed. Any name containing ADOBE wins over
    ''' any containing PDF, even one listed earlier; for example ["X PDF", "ADOBE Y"] returns "ADOBE
    ''' Y". Both tests are case-insensitive through UCase, and the result is an empty string when
    ''' nothing matches.
    ''' </summary>
    Public Function Get_DefaultPrinter_PDF() As String
        Dim i As Short, NbPrinter As Short = 0
        Dim lst(100) As String
        Call Get_PrintersList(NbPrinter, lst, True, False)
        For i = 0 To NbPrinter - 1
            If InStr(UCase(lst(i)), "ADOBE") <> 0 Then Return lst(i)
        Next
        For i = 0 To NbPrinter - 1
            If InStr(UCase(lst(i)), "PDF") <> 0 Then Return lst(i)
        Next
        Return ""
    End Function

#End Region


#Region "wn strings"
    ''' <summary>
    ''' The list is 1-based: lst(1) to lst(11) are written in this order, index 0 is untouched, and
    ''' n ends at 11, so lst needs an upper bound of at least 11.
    ''' </summary>
    Public Sub CaseType_Lst(ByRef n As Short, ByRef lst() As e_CaseType)
        n = 0
        n = n + 1 : lst(n) = e_CaseType.PERM
        n = n + 1 : lst(n) = e_CaseType.SNOW
        n = n + 1 : lst(n) = e_CaseType.NA
        n = n + 1 : lst(n) = e_CaseType.WIND
        n = n + 1 : lst(n) = e_CaseType.EX1
        n = n + 1 : lst(n) = e_CaseType.EX2
        n = n + 1 : lst(n) = e_CaseType.PR
        n = n + 1 : lst(n) = e_CaseType.TEMP
        n = n + 1 : lst(n) = e_CaseType.EQ
        n = n + 1 : lst(n) = e_CaseType.ELU
        n = n + 1 : lst(n) = e_CaseType.RDM
    End Sub

#Region "climatic EC1 cases"
    ''' <summary>
    ''' Unlike CaseType_Lst, this reads the 0-based entries 0 to n-1 returned by EC1_NA_LstNames.
    ''' Items are appended to whatever the combo already holds, each carrying its enum value as item
    ''' data, and Cmb_ListIndex_ItemData then picks the entry matching SelectedItemData.
    ''' </summary>
    Public Sub EC1_NA_ini_cmb(ByRef cmb As ComboBox, ByVal SelectedItemData As Short)
        Dim lst(20) As String
        Dim a(20) As e_EC1_NA
        Dim n As Short
        Call EC1_NA_LstNames(n, lst, a)
        For i As Int16 = 0 To n - 1
            Call CMB_AddItemData(cmb, lst(i), a(i))
        Next
        Call Cmb_ListIndex_ItemData(cmb, SelectedItemData, -2)
    End Sub

    ''' <summary>
    ''' Builds the combo the same way as EC1_NA_ini_cmb, taking each display text from
    ''' GARBEROClimaticCode_Name and using the code itself as item data.
    ''' </summary>
    Public Sub ini_cmb_ClimaticCode(ByRef cmb As ComboBox, ByVal SelectedItemData As Short)
        Dim lst(20) As e_GARBEROClimaticCode
        Dim n As Short
        Call GARBEROClimaticCodes_Lst(n, lst)
        For i As Short = 0 To n - 1
            Call CMB_AddItemData(cmb, GARBEROClimaticCode_Name(lst(i)), lst(i))
        Next
        Call Cmb_ListIndex_ItemData(cmb, SelectedItemData, -2)
    End Sub
#End Region

    Function wn_COT(ByVal n As Short) As String
        Select Case n
            Case 0, 1 : Return msgout(-908, "", "", "") ' cotations
            Case Else : Return msgout(-447, "", "", "") ' cotation
        End Select
    End Function

    Function wn_NOE(ByVal n As Short) As String
        Select Case n
            Case 0, 1 : Return msgout(-637, "", "", "") ' noeud
            Case Else : Return msgout(-478, "", "", "") ' noeuds
        End Select
    End Function

    Function wn_BAR(ByVal n As Short) As String
        Select Case n
            Case 0, 1 : Return msgout(-601, "", "", "") ' barre
            Case Else : Return msgout(-481, "", "", "") ' barres
        End Select
    End Function

    Function wn_VOL(ByVal n As Short) As String
        Select Case n
            Case 0, 1 : Return msgout(-998, "", "", "") ' volume
            Case Else : Return msgout(-999, "", "", "") ' volumes
        End Select
    End Function

    ''' <summary>
    ''' Returns fixed French text instead of a msgout entry, as wn_SEC, wn_OBJ, wn_PAR and wn_POT
    ''' also do.
    ''' </summary>
    Function wn_MAT(ByVal n As Short) As String
        Select Case n
            Case 0, 1 : Return "matériau"
            Case Else : Return "matériaux"
        End Select
    End Function

    Function wn_SEC(ByVal n As Short) As String
        Select Case n
            Case 0, 1 : Return "section"
            Case Else : Return "sections"
        End Select
    End Function

    Function wn_OBJ(ByVal n As Short) As String
        Select Case n
            Case 0, 1 : Return "Objet"
            Case Else : Return "Objets"
        End Select
    End Function

    Function wn_PTQ(ByVal n As Short) As String
        Select Case n
            Case 0, 1 : Return msgout(-552, "", "", "") ' point quelconque
            Case Else : Return msgout(-553, "", "", "") ' points quelconques
        End Select
    End Function

    Function wn_FCD(ByVal n As Short) As String
        Select Case n
            Case 0, 1 : Return msgout(-953, "", "", "") ' données
            Case Else : Return msgout(-954, "", "", "") ' données
        End Select
    End Function

    Function wn_PAR(ByVal n As Short) As String
        Select Case n
            Case 0, 1 : Return "paroi"
            Case Else : Return "parois"
        End Select
    End Function

    Function wn_PLN(ByVal n As Short) As String
        Select Case n
            Case 0, 1 : Return msgout(-634, "", "", "") ' plan
            Case Else : Return msgout(-635, "", "", "") ' plans
        End Select
    End Function

    Function wn_CVT(ByVal n As Short) As String
        Select Case n
            Case 0, 1 : Return msgout(-866, "", "", "") ' convention
            Case Else : Return msgout(-867, "", "", "") ' conventions
        End Select
    End Function

    Function wn_POT(ByVal n As Short) As String
        Select Case n
            Case 0, 1 : Return "poteau"
            Case Else : Return "poteaux"
        End Select
    End Function

    Function wn_POU(ByVal n As Short) As String
        Select Case n
            Case 0, 1 : Return msgout(-596, "", "", "") ' pourcent
            Case Else : Return msgout(-597, "", "", "") ' pourcents
        End Select
    End Function
#End Region


    ''' <summary>
    ''' An enum value not handled here returns the "?????" placeholder instead of failing;
    ''' PermType2Name and POScalcul2Name behave the same way.
    ''' </summary>
    Function TempType2Name(ByVal TempType As e_TempType) As String
        Select Case TempType
            Case e_TempType.Normal : Return msgout(-1085, "", "", "") ' normales
            Case e_TempType.Ecart : Return msgout(-1086, "", "", "") ' écarts
            Case Else : Return "?????"
        End Select
    End Function

    Function PermType2Name(ByVal PermType As e_PermType) As String
        Select Case PermType
            Case e_PermType.main : Return msgout(-1087, "", "", "") ' principale
            Case e_PermType.second : Return msgout(-1088, "", "", "") ' secondaires
            Case Else : Return "?????"
        End Select
    End Function

    ''' <summary>
    ''' Like CaseType_Lst this is 1-based, and n ends at 4.
    ''' </summary>
    Sub Get_MaterialTypes_List(ByRef n As Short, ByRef lst() As e_MaterialType)
        n = 0
        n = n + 1 : lst(n) = e_MaterialType.steel
        n = n + 1 : lst(n) = e_MaterialType.concrete
        n = n + 1 : lst(n) = e_MaterialType.timber
        n = n + 1 : lst(n) = e_MaterialType.unknown
    End Sub

    Function POScalcul2Name(ByVal pos As e_POScalcul) As String
        Select Case pos
            Case e_POScalcul.BAR_end : Return "fin de chaque barre"
            Case e_POScalcul.BAR_2points : Return "début et fin de chaque barre"
            Case e_POScalcul.BAR_5points : Return "5 points par barre"
            Case e_POScalcul.BAR_3points : Return "3 points par barre"
            Case e_POScalcul.BAR_start : Return "début de chaque barre"
            ' Uses the same msgout entry that wn_ATT returns for plural counts.
            Case e_POScalcul.NOE_att : Return msgout(-389, "", "", "")
            Case e_POScalcul.NOE_sel : Return "noeuds sélectionnés"
            Case e_POScalcul.GRP_2points : Return "début et fin de chaque groupe"
            Case e_POScalcul.GRP_start : Return "début de chaque groupe"
            Case e_POScalcul.GRP_end : Return "fin de chaque groupe"
            Case e_POScalcul.GRP_nodes : Return "tous les noeuds des groupes"
            Case Else : Return "?????"
        End Select
    End Function


    ''' <summary>
    ''' Reverses lst(1..n) in place through the temporary Nvolst(0..n), moving element i to n+1-i.
    ''' For example, n = 3 with [a, b, c] becomes [c, b, a]. Index 0 is untouched, and n = 0 changes
    ''' nothing.
    ''' </summary>
    Sub Lst_Inverse(ByRef n As Short, ByRef lst() As Short)
        Dim i As Short, Nvolst(n) As Short
        For i = 1 To n : Nvolst(n + 1 - i) = lst(i) : Next
        For i = 1 To n : lst(i) = Nvolst(i) : Next
    End Sub


    ''' <summary>
    ''' Saves EntNuPag and Batch_NoRedess, clears both so redess runs unhindered, and restores them
    ''' afterwards. nemo is a Short, so True is held as -1 and converts back to True. There is no
    ''' Finally, so if redess throws, both values stay cleared.
    ''' </summary>
    Sub Batch_Redess()
        Dim ent As Short, nemo As Short
        ent = EntNuPag : EntNuPag = 0
        nemo = Batch_NoRedess : Batch_NoRedess = False
        redess()
        EntNuPag = ent
        Batch_NoRedess = nemo
    End Sub


#Region "Gestion EUROCODE8"

    ''' <summary>
    ''' Writes the 0-based entries 0 and 1 and sets Nb to 2. Lst is passed ByVal, but an array is a
    ''' reference, so the caller sees the writes.
    ''' </summary>
    Public Sub EC8_ListLocalization(ByRef Nb As Short, ByVal Lst() As e_EC8_NA)
        Nb = 0
        Lst(Nb) = e_EC8_NA.GENERAL : Nb += 1
        Lst(Nb) = e_EC8_NA.FRANCE : Nb += 1
    End Sub

    Public Function EC8_coefPHI_ModeName(ByVal mode As e_EC8_coefPHI_mode) As String
        Select Case mode
            Case e_EC8_coefPHI_mode.auto : Return "Auto"
            Case e_EC8_coefPHI_mode.corrélés : Return "Corrélés"
            Case e_EC8_coefPHI_mode.indépendants : Return "Indépendants"
            Case e_EC8_coefPHI_mode.toit : Return "Toit"
            Case e_EC8_coefPHI_mode.imposed : Return "Imposé"
            Case Else : Return "?????"
        End Select
    End Function

#End Region

#Region "DebugLog"
    ''' <summary>
    ''' Requires Debuglog_init to have opened nulog. Each line is stamped with the time of day only,
    ''' with no date.
    ''' </summary>
    Sub DebugLog(ByVal text As String)
        PrintLine(nulog, Now.ToLongTimeString & " " & text)
    End Sub

    ''' <summary>
    ''' FreeFile supplies an unused channel number. OpenMode.Output truncates any existing log, so
    ''' each call starts a fresh file.
    ''' </summary>
    Sub Debuglog_init()
        nulog = FreeFile()
        FileOpen(nulog, "c:\MELODY.LOG", OpenMode.Output, OpenAccess.Write, OpenShare.Default)
        DebugLog("ouverture du journal")
    End Sub

    ''' <summary>
    ''' The closing line is written before FileClose, while nulog is still valid.
    ''' </summary>
    Sub Debuglog_close()
        DebugLog("fermeture du journal")
        FileClose(nulog)
    End Sub
#End Region

    ''' <summary>Ajouter un sous-item dans un ListViewItem (même s'il n'existe pas encore)</summary>
    Sub ListView_AddSubItem(ByRef itm As ListViewItem, ByVal nucol As Short, ByVal w As String)
        ' SubItems(0) is the item's own text, so nucol counts from there. An existing column is
        ' overwritten; otherwise empty subitems pad the gap first. For example, with Count 1 and
        ' nucol 3, blanks go to 1 and 2 and w goes to 3.
        Dim i As Short, n As Short
        With itm.SubItems
            If .Count > nucol Then
                itm.SubItems(nucol).Text = w
            Else
                n = .Count
                For i = n To nucol - 1
                    .Insert(i, New ListViewItem.ListViewSubItem(Nothing, ""))
                Next
                .Insert(nucol, New ListViewItem.ListViewSubItem(Nothing, w))
            End If
        End With
    End Sub


    ''' <summary>
    ''' QR_lin is filled from index 1. Once QR_nlin reaches the upper bound, the last real line is
    ''' replaced by the overflow marker and the count stops growing, so each later call rewrites the
    ''' same marker.
    ''' </summary>
    Sub QR_Add(ByVal w As String)
        If QR_nlin = UBound(QR_lin) Then
            QR_lin(UBound(QR_lin)) = "NOMBRE MAX LIGNES ATTEINT"
        Else
            QR_nlin += 1
            QR_lin(QR_nlin) = w
        End If
    End Sub

    ''' <summary>
    ''' An empty name is rejected with a message. The first character must be an ASCII letter or
    ''' appear in AllowedChars; the rest may also be digits or "_". For example, "1abc" fails at the
    ''' first character, while "a-b" passes when AllowedChars is "-". An underscore cannot start a
    ''' name unless listed in AllowedChars.
    ''' </summary>
    Public Function TestName(ByVal name As String, ByVal titre As String, Optional ByVal AllowedChars As String = "") As Boolean
        Dim c As String, i As Short
        If name = "" Then MsgBox(titre & ": aucun nom est défini") : Return False
        c = Left(name, 1)
        Select Case c
            Case "A" To "Z"
            Case "a" To "z"
            Case Else : If InStr(AllowedChars, c) <= 0 Then MsgBox(titre & ": Les noms doivent commencer par une lettre") : Return False
        End Select
        For i = 2 To Len(name)
            c = Mid(name, i, 1)
            Select Case c
                Case "A" To "Z"
                Case "a" To "z"
                Case "0" To "9"
                Case "_"
                Case Else
                    If InStr(AllowedChars, c) <= 0 Then MsgBox(titre & ": Les noms doivent contenir que des lettres ou des chiffres") : Return False
            End Select
        Next
        Return True
    End Function

    ''' <summary>
    ''' The short form gives an empty string for BOTH and "?" for unknown values, while the long
    ''' form falls back to "?????".
    ''' </summary>
    Public Function WType_Name(ByVal Type As e_WType, Optional ByVal bSHORTNAME As Boolean = False) As String
        If bSHORTNAME Then
            Select Case Type
                Case e_WType.BOTH : Return ""
                Case e_WType.PORTAL : Return "str"
                Case e_WType.ROOF : Return "pan"
                Case Else : Return "?"
            End Select
        End If
        Select Case Type
            Case e_WType.BOTH : Return "Tout"
            Case e_WType.PORTAL : Return "Structures"
            Case e_WType.ROOF : Return "Pannes"
            Case Else : Return "?????"
        End Select
    End Function

    ''' <summary>
    ''' Joins the non-empty parts in order, each inner part marked with its #n# token, which is
    ''' passed through unchanged. Trim drops the leading space left when title is empty; for example
    ''' Left "x" alone gives "#-603#=x".
    ''' </summary>
    Public Function MultiTip(Optional ByVal title As String = "", Optional ByVal Left As String = "", Optional ByVal Middle As String = "", Optional ByVal Right As String = "") As String
        Dim w As String = ""
        If title > "" Then w = title & ":"
        If Left > "" Then w = w & " #-603#=" & Left
        If Middle > "" Then w = w & " #-605#=" & Middle
        If Right > "" Then w = w & " #-607#=" & Right
        Return Trim(w)
    End Function

    ''' <summary>
    ''' The default argument is a sentinel meaning "use the module's WindRegion", so a caller who
    ''' passes that same value gets the same treatment. Only the four listed regions return True.
    ''' </summary>
    Public Function Wind_Overseas(Optional ByVal WRegion As e_WindRegion = CType(-2147484, e_WindRegion)) As Boolean
        If WRegion = CType(-2147484, e_WindRegion) Then WRegion = WindRegion
        Select Case WRegion
            Case e_WindRegion.Guadeloupe, e_WindRegion.Martinique, e_WindRegion.Réunion, e_WindRegion.Mayotte
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Describes one text block: up to 16 lines in texte (0 to 15), an alignment code (0 left, 1
    ''' center, 2 right), position, angle and drawing style. VBFixedArray gives texte a fixed size
    ''' for VB file I/O.
    ''' </summary>
    Public Structure t_TPL_text
        Public alignment As Byte ' 0->left  1->center  2->right
        Public ntext As Byte ' Nombre de lignes de texte exposées
        <VBFixedArray(15)> Public texte() As String ' Lignes de texte exposées dans ce bloc
        Public angle As Single
        Public X As Byte
        Public Y As Byte
        Public aff_don As Boolean ' Bloc de données -> True
        Public aff_res As Boolean ' Bloc de résultats -> False
        Public aff_si As String ' Conditions d'affichage
        Public Csize As Single
        Public SysPen As String
        Public trait As t_trait
        Public font As t_Font
        Public interl As Single

        ''' <summary>
        ''' A Visual Basic structure cannot declare a parameterless constructor, so this ignored
        ''' argument exists only to allow a constructor that allocates texte. A default instance
        ''' leaves texte as Nothing.
        ''' </summary>
        Public Sub New(ByVal dummy As Integer)
            ReDim texte(15)
        End Sub

        ''' <summary>
        ''' Copies every field from val. texte gets a new array, with each element copied one by
        ''' one, so the two instances never share the same array. val.texte must already be
        ''' allocated and hold at most 16 entries.
        ''' </summary>
        Public Sub setFrom(ByVal val As t_TPL_text)
            alignment = val.alignment
            ntext = val.ntext
            angle = val.angle
            X = val.X
            Y = val.Y
            aff_don = val.aff_don
            aff_res = val.aff_res
            aff_si = val.aff_si
            Csize = val.Csize
            SysPen = val.SysPen
            trait = val.trait
            font = val.font
            interl = val.interl

            ReDim texte(15)
            Dim i As Integer
            For i = 0 To UBound(val.texte)
                texte(i) = val.texte(i)
            Next
        End Sub
    End Structure


    Partial Class ObvaLin
        Private m_Printer As Printer

        ''' <summary>
        ''' Both accessors run initializePrinter first. The setter then replaces m_Printer with the
        ''' given value whatever initialization set.
        ''' </summary>
        Public Property RealPrinter() As Printer
            Get
                initializePrinter()
                Return m_Printer
            End Get
            Set(ByVal value As Printer)
                initializePrinter()
                m_Printer = value
            End Set
        End Property

        ''' <summary>
        ''' Any exception, whether from initializePrinter or from the printer itself, makes a read
        ''' return 0 and a write do nothing. A caller therefore cannot tell a real position of 0
        ''' from a failure.
        ''' </summary>
        Public Property CurrentX() As Single
            Get
                Try
                    initializePrinter()
                    Return m_Printer.CurrentX
                Catch ex As Exception
                    Return 0
                End Try
            End Get
            Set(ByVal value As Single)
                Try
                    initializePrinter()
                    m_Printer.CurrentX = value
                Catch ex As Exception
                    Return
                End Try
            End Set
        End Property

        ''' <summary>
        ''' Handles the vertical position exactly as CurrentX handles the horizontal one, returning
        ''' 0 on failure and ignoring failed writes.
        ''' </summary>
        Public Property CurrentY() As Single
            Get
                Try
                    initializePrinter()
                    Return m_Printer.CurrentY
                Catch ex As Exception
                    Return 0
                End Try
            End Get
            Set(ByVal value As Single)
                Try
                    initializePrinter()
                    m_Printer.CurrentY = value
                Catch ex As Exception
                    Return
                End Try
            End Set
        End Property

    End Class

End Module
