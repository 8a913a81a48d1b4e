' Builds the tooltip table for the toolbar images and wraps the Microsoft.VisualBasic file
' functions. Every opened file number is recorded in hashOpenedFiles with its file name. When
' UseStreamWriterForFileSaves is set and a file is opened for Output, text goes through a
' StreamWriter kept per file name in hashWriteOpenedFiles, and boolNextWriteIsOnNewLine records
' whether the current line is still open. Any other file is handed to the VB runtime. Calls are
' expected in the order FreeFile, FileOpen, Write/WriteLine/Print/PrintLine/FilePut, then
' FileClose. When a write fails on a read-only file, the user is asked whether to clear the
' attribute, and the answer is kept in hashReadOnlyOpenedFiles.
Option Strict Off
Option Explicit On

Imports System
Imports VB = Microsoft.VisualBasic

Partial Module COMMUN


    ''' <summary>
    ''' Keys are the names of image controls and values are their tooltip texts, looked up by key
    ''' elsewhere.
    ''' </summary>
    Public Sub initializeStandardIconsTooltips()

        ' A new table is created on each call, so calling this again does not raise the
        ' duplicate-key ArgumentException that Hashtable.Add would throw for keys already present.
        StandardIconsTooltips = New Hashtable

        With StandardIconsTooltips
            .Add("imgPREDIM_off", "#-439# optimisation")
            .Add("imgWord", "Créer un fichier RTF + quitter (clicG) , rester (clicD)")
            .Add("imgCopieTRA", "Copie translation: clicG=... clicD=1fois")
            .Add("imgCopieSym", "Copier miroir: clicG=... clicD=dernier")
            .Add("imgTPL", "Choix du cartouche")
            .Add("imgVISION", "Export vers VISION")
            .Add("imgEFFEL", "Export vers EFFEL Structures")
            .Add("imgSemelle", "Export vers ARCHE Semelle")
            .Add("imgTRACER", "Imprimer Dessin")
            .Add("imgARC", "Générateur Arc Lamellé-collé")
            .Add("imgADD_LIN", "ajouter lignes")
            .Add("imgINS_LIN", "insérer lignes")
            .Add("imgPROP_TABLE", "#-495# Table")
            .Add("imgNOTE_AJ", "Ajouter à la note de calcul")
            .Add("imgUNDO_APPLY", "#-439#+Appliquer")
            .Add("imgNewTubeJoint", "Nouvelles Attaches Tubes")
            .Add("imgEFFORTS", "Efforts")
            .Add("imgACCROCH", "Accrocher une position")
            .Add("imgS3_CAPTURE_OBJ", "Capture poteaux")
            .Add("ImgQUITTER", "#-591#''Quit")
            .Add("imgCOLORS", "Config couleurs")
            .Add("imgFRANCE", "Carte de France")
            .Add("imgNOTEPAD", "Editer")
            .Add("imgOK_PREVIOUS", "Précédent")
            .Add("imgOK_NEXT", "Suivant")
            .Add("imgAJ_TRAV", "Ajouter Travée")
            .Add("imgDEBORD_D", "Débord Droit")
            .Add("imgTRAV", "#-495# Travée ..")
            .Add("imgDEBORD_G", "Débord gauche")
            .Add("imgSELCAS", "Chargement")
            .Add("imgINVERSE", "Inverser")
            .Add("imgSort_ZA", "Tri Z-A")
            .Add("imgSort_AZ", "Tri A-Z")
            .Add("imgTO_CUT", "Couper")
            .Add("imgXSTEEL", "Export XSTEEL")
            .Add("imgREPETER", "Répéter la dernière fonction [CTRL+Y]")
            .Add("imgEXCEL", "Export Excel")
            .Add("imgSAUVE", "Sauver")
            .Add("imgNEWCM", "Nouveau Portique")
            .Add("imgNOTE", "Note de calcul")
            .Add("imgOUVRIR", "Ouvrir")
            .Add("imgRECADRE", "#-600# [CTRL+W]")
            .Add("imgCONSEIL", "Conseils")
            .Add("imgASSEMBL", "MELODY Attaches")
            .Add("imgAIDE", "Aide")
            .Add("imgUNDO", "#-439#")
            .Add("imgACROTERE", "Acrotères")
            .Add("imgPOTELET", "Potelets")
            .Add("imgPLANCHER", "Planchers")
            .Add("imgAUVD", "#-495# Auvent Droit")
            .Add("imgAPPENTIS", "#-495# Appentis ..")
            .Add("imgNEF", "#-495# Nef ..")
            .Add("imgAUVG", "#-495# Auvent Gauche")
            .Add("imgS3_CAPTURE_BAR", "Capture Barres")
            .Add("imgS3_CAPTURE_NOE", "Capture Noeud")
            .Add("imgS3_ZOOM", "Zoom")
            .Add("imgZOOM_ON", "Activer Aperçu")
            .Add("imgRUNMACRO", "Exécuter assistant")
            .Add("imgVIERGE", "Installer Assistant/Application")
            .Add("imgFeuilles", "Ouvrir Application")
            .Add("imgPROP", "Propriétés")
            .Add("imgIMPR", "Impression")
            .Add("imgEDIT", "Aperçu de note")
            .Add("imgSUPR", "Supprimer")
            .Add("imgMAXI", "Tout cocher")
            .Add("imgMINI", "Tout décocher")
            .Add("imgVALIDER", "#-856#")
            .Add("imgAPPLIQUER", "#-855#")
            .Add("imgPREDIM", "Optimiser")
            .Add("imgVALNV", "Charges Climatiques")
            .Add("imgAJAUVD", "Ajouter Auvent à droite")
            .Add("imgAJAPPEN", "Ajouter un appentis")
            .Add("imgAJNEF", "Ajouter une nef")
            .Add("imgAJAUVG", "Ajout Auvent à gauche")
            .Add("imgMARQ", "Marquer")
            .Add("imgDMRQ", "Enlever marque")
            .Add("imgTREE_OFF", "Tout replier")
            .Add("imgTREE_ON", "Tout déplier")
            .Add("imgLARG_OPTAFF", "Arrêter l'assistant en cours")

        End With


    End Sub


#Region "global functions"


    '#####################################################################################

    '                   GLOBAL VARIABLES USED BY THE "GLOBAL" FUNCTIONS BELOW

    '#####################################################################################


    '#####################################################################################

    '                   "Global" METHODS: 
    '                   file IO & string related functions

    '#####################################################################################

    Public Function Replace(ByVal Expression As String, ByVal Find As String, ByVal Replacement As String, Optional ByVal Start As Integer = 1, Optional ByVal Count As Integer = -1, Optional ByVal Compare As VB.CompareMethod = CompareMethod.Binary) As String

        Dim rslt As String
        ' Same arguments and meaning as VB.Replace; Start and Count keep their 1-based and -1
        ' (replace all) conventions.
        rslt = VB.Replace(Expression, Find, Replacement, Start, Count, Compare)
        ' Whenever VB.Replace gives Nothing, it becomes an empty string, so callers can use string
        ' members on the result without a null check.
        If IsNothing(rslt) Then rslt = ""
        Return rslt

    End Function

    ''' <summary>
    ''' Wrapper of VB 6 function FileOpen
    ''' Simulates the primitive type used
    ''' when opening a file with "Output" option 
    ''' (Uses the System.IO.StreamWriter class)
    ''' </summary>
    Public Sub FileOpen(ByVal FileNumber As Integer, ByVal FileName As String, ByVal Mode As OpenMode, Optional ByVal Access As OpenAccess = OpenAccess.Default, Optional ByVal Share As OpenShare = OpenShare.Default, Optional ByVal RecordLength As Integer = -1)

        ' A number that is already tracked is reported, and the name it maps to is replaced, so
        ' later calls with this number act on the new file.
        If hashOpenedFiles.ContainsKey(FileNumber) Then
            MessageBox.Show("FileNumber :" & FileNumber & " already in use!", "Error opening file " & FileName)
            hashOpenedFiles.Item(FileNumber) = FileName
        Else
            hashOpenedFiles.Add(FileNumber, FileName)
        End If

        ' Default sharing becomes Shared, so other readers can open the same file while it is open
        ' here.
        If Share = OpenShare.Default Then
            Share = OpenShare.Shared
        End If
        ' The two per-file-name tables are created lazily, on the first open.
        If IsNothing(hashWriteOpenedFiles) Then
            hashWriteOpenedFiles = New Hashtable
        End If
        If IsNothing(boolNextWriteIsOnNewLine) Then
            boolNextWriteIsOnNewLine = New Hashtable
        End If
        Try
            ' The StreamWriter path is taken only when both the switch is set and Mode is Output;
            ' Input, Append, Binary and Random always go to the VB runtime.
            If UseStreamWriterForFileSaves And OpenMode.Output = Mode Then
                ' A file name that already has a writer gets no second one; the new number maps to
                ' the same name, so both numbers share one writer and one line state.
                If Not hashWriteOpenedFiles.Contains(FileName) Then
                    Dim SW As System.IO.StreamWriter
                    ' Append is False, so an existing file is truncated. Encoding.Default is the
                    ' system ANSI code page; where that is UTF-8 (Mono), it is written without the
                    ' byte-order mark, which LineInput would read as the first line's text.
                    SW = My.Computer.FileSystem.OpenTextFileWriter(FileName, False, If(System.Text.Encoding.Default.CodePage = 65001, New System.Text.UTF8Encoding(False), System.Text.Encoding.Default))
                    hashWriteOpenedFiles.Add(FileName, SW)
                    ' True means nothing is pending on the current line, so the next Write starts
                    ' without a separator.
                    boolNextWriteIsOnNewLine.Add(FileName, True)
                End If
            Else
                ' Here the number is owned by the VB runtime, and FileClose must hand it back
                ' through VB.FileClose.
                VB.FileOpen(FileNumber, FileName, Mode, Access, Share, RecordLength)
            End If
        Catch ex As UnauthorizedAccessException
            ' Only a read-only file is handled here. The number is released; on Yes the attribute
            ' is cleared and the open is retried, otherwise the exception goes back to the
            ' caller. The answer is stored per file name.
            hashOpenedFiles.Remove(FileNumber)
            ' On a UnauthorizedAccessException for a file that is not read-only, the exception is
            ' rethrown unchanged.
            If My.Computer.FileSystem.GetFileInfo(FileName).IsReadOnly Then
                If IsNothing(hashReadOnlyOpenedFiles) Then
                    hashReadOnlyOpenedFiles = New Hashtable
                End If
                If hashReadOnlyOpenedFiles.Contains(FileName) Then
                    hashReadOnlyOpenedFiles.Item(FileName) = True
                Else
                    hashReadOnlyOpenedFiles.Add(FileName, True)
                End If

                Dim display As String
                display = msgout(-1010, FileName) + msgout(-1011) + vbNewLine + msgout(-1012)
                If MsgBoxResult.Yes = MsgBox(display, MsgBoxStyle.YesNo) Then
                    hashReadOnlyOpenedFiles.Item(FileName) = False
                    My.Computer.FileSystem.GetFileInfo(FileName).IsReadOnly = False
                    ' The retry is a recursive call, so the number is registered again; a second
                    ' access failure goes through this same handler.
                    FileOpen(FileNumber, FileName, Mode, Access, Share, RecordLength)
                Else
                    Throw
                End If
            Else
                ' Rethrowing with Throw ex starts the stack trace at this line.
                Throw ex
            End If
        Catch ex As Exception
            ' Any other failure frees the number before rethrowing, so FreeFile can hand it out
            ' again.
            hashOpenedFiles.Remove(FileNumber)
            Throw
        End Try
    End Sub



    ''' <summary>
    ''' Wrapper of VB6 function FileClose
    ''' Simulates the primitive type used 
    ''' when closing a file that was opened 
    ''' with "Output" option
    ''' The .net class StreamWriter is used to replace the
    ''' VB6 primitive type used for such files.
    ''' </summary>

    Public Sub FileClose(ByVal ParamArray FileNumbers() As Integer)


        Dim fn As Integer
        Dim sw As IO.StreamWriter
        ' Numbers not in hashOpenedFiles are skipped and are not passed to the VB runtime. With no
        ' numbers given, the loop does nothing.
        For Each fn In FileNumbers
            If hashOpenedFiles.ContainsKey(fn) Then
                ' The writer is looked up by the file name the number maps to; closing it also
                ' drops the line state for that name.
                If hashWriteOpenedFiles.Contains(hashOpenedFiles.Item(fn)) Then
                    sw = hashWriteOpenedFiles.Item(hashOpenedFiles.Item(fn))
                    sw.Close()
                    hashWriteOpenedFiles.Remove(hashOpenedFiles.Item(fn))
                    boolNextWriteIsOnNewLine.Remove(hashOpenedFiles.Item(fn))
                Else
                    ' Without a writer, the number belongs to the VB runtime and is closed there.
                    VB.FileClose(New Integer() {fn})
                End If
                ' The number is freed in both cases, so FreeFile can return it again.
                hashOpenedFiles.Remove(fn)
            End If

        Next fn

    End Sub

    ''' <summary>
    ''' Wrapper for the VB6 FreeFile function
    ''' </summary>
    Public Function FreeFile() As Integer

        Dim i As Integer

        ' VB.FreeFile only knows numbers the VB runtime opened, and numbers backed by a
        ' StreamWriter are invisible to it. The loop skips past them: if VB.FreeFile returns 1 and
        ' 1 and 2 are tracked, the result is 3.
        i = VB.FreeFile()
        While hashOpenedFiles.Contains(i)
            i = i + 1
        End While
        Return i

    End Function

    ''' <summary>
    ''' Wrapper for the VB6 Function LOF
    ''' </summary>
    Public Function LOF(ByVal FileNumber As Integer) As Long

        Dim flg As Boolean = True
        Dim st As System.IO.StreamWriter

        ' flg stays True, and the VB runtime answers, unless the switch is set and the number maps
        ' to a file with a writer.
        If UseStreamWriterForFileSaves And hashOpenedFiles.Contains(FileNumber) Then
            If hashWriteOpenedFiles.Contains(hashOpenedFiles.Item(FileNumber)) Then
                flg = False
            End If
        End If

        If flg Then
            Return VB.FileSystem.LOF(FileNumber)
        Else
            st = hashWriteOpenedFiles.Item(hashOpenedFiles.Item(FileNumber))
            ' The writer is flushed first so that BaseStream.Length includes text still in its
            ' buffer.
            st.Flush()
            Return st.BaseStream.Length
        End If
        
    End Function

    ''' <summary>
    ''' Prompts the user if (s)he wants to replace 
    ''' the Read only attribute of the currently opened file (then (s)he can save the file)
    ''' File Number must be valid
    ''' </summary>
    Public Sub handleReadOnlyFileWriteAttempt(ByVal FileNumber As Integer, ByVal ex As Exception)
        Dim FileName As String
        ' The number must be tracked; its file name is needed to check the attribute.
        FileName = hashOpenedFiles.Item(FileNumber)
        If My.Computer.FileSystem.GetFileInfo(FileName).IsReadOnly Then
            If IsNothing(hashReadOnlyOpenedFiles) Then
                hashReadOnlyOpenedFiles = New Hashtable
            End If
            ' flg is True when the user has not yet agreed to clear the attribute for this name.
            ' After a Yes it is stored as False, so the question is asked only once per file name.
            Dim flg As Boolean = True
            If hashReadOnlyOpenedFiles.Contains(FileName) Then
                flg = hashReadOnlyOpenedFiles.Item(FileName)
            Else
                hashReadOnlyOpenedFiles.Add(FileName, True)
            End If
            If flg Then
                Dim display As String
                display = msgout(-1010, FileName) + vbNewLine + msgout(-1011) + vbNewLine + vbNewLine + msgout(-1012)
                If MsgBoxResult.Yes = MsgBox(display, MsgBoxStyle.YesNo) Then
                    hashReadOnlyOpenedFiles.Item(FileName) = False
                    ' Only the attribute is changed here; the write that raised the exception is
                    ' not repeated.
                    My.Computer.FileSystem.GetFileInfo(FileName).IsReadOnly = False
                End If
            End If
        Else
            ' An IOException on a file that is not read-only is rethrown to the caller of the
            ' write method.
            Throw ex
        End If

    End Sub

    ''' <summary>
    ''' Formats values as the VB Write (bPrintLike False) or Print (True) statements do. For
    ''' example, ("ab", 1.5, True, Nothing) gives "ab",1.5,#TRUE#,#NULL# in Write style and ab 1.5
    ''' True Null in Print style.
    ''' </summary>
    Public Function transformToStringForFileWrite(ByVal bPrintLike As Boolean, ByVal ParamArray Output() As Object) As String
        Dim rslt As String
        rslt = ""
        Dim i As Integer
        Dim type As String
        Dim strType, shortType, intType, longType, singleType, doubleType, dateTimeType, boolType, TabInfoType As String
        Dim cDS As String
        Dim addSeparator As String
        Dim bOut As Boolean
        Dim ti As TabInfo

        For i = 0 To Output.Length - 1

            strType = GetType(String).ToString
            shortType = GetType(Short).ToString
            intType = GetType(Integer).ToString
            longType = GetType(Long).ToString
            singleType = GetType(Single).ToString
            doubleType = GetType(Double).ToString
            dateTimeType = GetType(Date).ToString
            boolType = GetType(Boolean).ToString
            TabInfoType = GetType(TabInfo).ToString

            addSeparator = ""

            ' A Nothing item becomes #NULL# in Write style and Null in Print style.
            If IsNothing(Output(i)) Then
                If Not bPrintLike Then
                    addSeparator = "#NULL#"
                Else
                    addSeparator = "Null"
                End If
            Else
                type = Output(i).GetType().ToString
                Select Case type
                    ' In Write style the culture's decimal separator becomes a point, so 1.5 is
                    ' written 1.5 even where ToString gives 1,5. Print style keeps the culture's
                    ' text.
                    Case "System.Single", "System.Double", "System.Decimal"
                        addSeparator = Output(i).ToString
                        If Not bPrintLike Then
                            cDS = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
                            addSeparator = addSeparator.Replace(cDS, ".")
                        End If
                    ' Strings, integers and dates use their default ToString; a date therefore
                    ' follows the current culture in both styles.
                    Case "System.String", "System.Int16", "System.Int32", "System.Int64", "System.DateTime"
                        addSeparator = Output(i).ToString
                    Case "System.Boolean"
                        bOut = Output(i)
                        If bOut Then
                            addSeparator = "#TRUE#"
                            If bPrintLike Then addSeparator = "True"
                        Else
                            addSeparator = "#FALSE#"
                            If bPrintLike Then addSeparator = "False"
                        End If
                    ' A TAB(n) argument becomes n spaces, for example five spaces for a column of
                    ' 5, not a jump to an absolute column.
                    Case "Microsoft.VisualBasic.TabInfo"
                        ti = Output(i)
                        addSeparator = Space(ti.Column)
                    Case Else
                        ' Any other type is converted to Long. A type with no numeric conversion
                        ' throws InvalidCastException.
                        Dim l As Long
                        l = Output(i)
                        addSeparator = l.ToString
                End Select
                ' In Write style only strings are quoted; quotes inside the string are not
                ' doubled.
                If Not bPrintLike And "System.String" = type Then
                    addSeparator = """" & addSeparator & """"
                End If
            End If

            ' Items after the first are joined with a comma in Write style and a single space in
            ' Print style.
            If i > 0 Then
                If bPrintLike Then
                    addSeparator = " " & addSeparator
                Else
                    addSeparator = "," & addSeparator
                End If

            End If
            rslt = rslt & addSeparator
        Next
        Return rslt
    End Function
    Public Sub WriteLine(ByVal FileNumber As Integer, ByVal ParamArray Output() As Object)

        Try
            ' The number must be tracked, since its file name chooses between the writer and the
            ' VB runtime.
            If hashWriteOpenedFiles.Contains(hashOpenedFiles.Item(FileNumber)) Then
                Dim sw As System.IO.StreamWriter
                sw = hashWriteOpenedFiles.Item(hashOpenedFiles.Item(FileNumber))
                ' A preceding Write leaves the line open, so its fields are continued with a
                ' comma: Write(n, "a") then WriteLine(n, 1) gives the line "a",1.
                If Not boolNextWriteIsOnNewLine.Item(hashOpenedFiles.Item(FileNumber)) Then
                    ' logically, this case should never occur. Safer this way tho....
                    sw.WriteLine("," + transformToStringForFileWrite(False, Output))
                Else
                    sw.WriteLine(transformToStringForFileWrite(False, Output))
                End If
                ' The line is ended, so the next write starts a new record without a separator.
                boolNextWriteIsOnNewLine.Item(hashOpenedFiles.Item(FileNumber)) = True
            Else
                ' Files owned by the VB runtime get the runtime's own Write formatting, not
                ' transformToStringForFileWrite.
                VB.FileSystem.WriteLine(FileNumber, Output)
            End If
        Catch ex As System.IO.IOException
            ' An IOException on a read-only file may clear the attribute; the data of this call is
            ' not written again.
            handleReadOnlyFileWriteAttempt(FileNumber, ex)
        End Try

    End Sub

    Public Sub Write(ByVal FileNumber As Integer, ByVal ParamArray Output() As Object)
        Try
            If hashWriteOpenedFiles.Contains(hashOpenedFiles.Item(FileNumber)) Then
                Dim sw As System.IO.StreamWriter
                sw = hashWriteOpenedFiles.Item(hashOpenedFiles.Item(FileNumber))
                ' While the line is open, each further Write adds a comma first: Write(n, "a")
                ' then Write(n, 2) gives "a",2 with the line still open.
                If Not boolNextWriteIsOnNewLine.Item(hashOpenedFiles.Item(FileNumber)) Then
                    ' logically, this case should never occur. Safer this way tho....
                    sw.Write("," + transformToStringForFileWrite(False, Output))
                Else
                    sw.Write(transformToStringForFileWrite(False, Output))
                    ' Only the first Write on a line closes the new-line state; later Writes leave
                    ' it False.
                    boolNextWriteIsOnNewLine.Item(hashOpenedFiles.Item(FileNumber)) = False
                End If
            Else
                ' No new-line state is kept for runtime-owned files; the runtime separates its own
                ' fields.
                VB.FileSystem.Write(FileNumber, Output)
            End If
        Catch ex As System.IO.IOException
            handleReadOnlyFileWriteAttempt(FileNumber, ex)
        End Try

    End Sub


    Public Sub PrintLine(ByVal FileNumber As Integer, ByVal ParamArray Output() As Object)

        Try
            If hashWriteOpenedFiles.Contains(hashOpenedFiles.Item(FileNumber)) Then
                Dim sw As System.IO.StreamWriter
                sw = hashWriteOpenedFiles.Item(hashOpenedFiles.Item(FileNumber))
                If Not boolNextWriteIsOnNewLine.Item(hashOpenedFiles.Item(FileNumber)) Then
                    ' logically, this case should never occur. Safer this way tho....
                    sw.WriteLine(" " + transformToStringForFileWrite(True, Output))
                Else
                    ' Same flow as WriteLine, but in Print style: space separators, unquoted
                    ' strings and culture decimal separators.
                    sw.WriteLine(transformToStringForFileWrite(True, Output))
                End If
                ' The line is ended whether or not an open Print line was continued before it.
                boolNextWriteIsOnNewLine.Item(hashOpenedFiles.Item(FileNumber)) = True
            Else
                VB.FileSystem.PrintLine(FileNumber, Output)
            End If
        Catch ex As System.IO.IOException
            handleReadOnlyFileWriteAttempt(FileNumber, ex)
        End Try

    End Sub


    Public Sub Print(ByVal FileNumber As Integer, ByVal ParamArray Output() As Object)
        Try
            If hashWriteOpenedFiles.Contains(hashOpenedFiles.Item(FileNumber)) Then
                Dim sw As System.IO.StreamWriter
                sw = hashWriteOpenedFiles.Item(hashOpenedFiles.Item(FileNumber))
                If Not boolNextWriteIsOnNewLine.Item(hashOpenedFiles.Item(FileNumber)) Then
                    ' logically, this case should never occur. Safer this way tho....
                    sw.Write(" " + transformToStringForFileWrite(True, Output))
                Else
                    sw.Write(transformToStringForFileWrite(True, Output))
                    ' Only the first Print on a line marks it open; later Prints add a space.
                    boolNextWriteIsOnNewLine.Item(hashOpenedFiles.Item(FileNumber)) = False
                End If
            Else
                ' Files owned by the VB runtime get the runtime's own Print formatting, tab zones
                ' included.
                VB.FileSystem.Print(FileNumber, Output)
            End If
        Catch ex As System.IO.IOException
            handleReadOnlyFileWriteAttempt(FileNumber, ex)
        End Try
        
    End Sub


    Public Sub FilePut(ByVal FileNumber As Integer, ByVal Value As Boolean, Optional ByVal RecordNumber As Long = -1)
        Try
            ' FilePut never touches the StreamWriter tables, so it works only on numbers opened
            ' through the VB runtime. A RecordNumber of -1 writes at the current position.
            VB.FileSystem.FilePut(FileNumber, Value, RecordNumber)
        Catch ex As System.IO.IOException
            handleReadOnlyFileWriteAttempt(FileNumber, ex)
        End Try
    End Sub
    Public Sub FilePut(ByVal FileNumber As Integer, ByVal Value As Byte, Optional ByVal RecordNumber As Long = -1)
        Try
            VB.FileSystem.FilePut(FileNumber, Value, RecordNumber)
        Catch ex As System.IO.IOException
            handleReadOnlyFileWriteAttempt(FileNumber, ex)
        End Try
    End Sub
    Public Sub FilePut(ByVal FileNumber As Integer, ByVal Value As Char, Optional ByVal RecordNumber As Long = -1)
        Try
            VB.FileSystem.FilePut(FileNumber, Value, RecordNumber)
        Catch ex As System.IO.IOException
            handleReadOnlyFileWriteAttempt(FileNumber, ex)
        End Try
    End Sub
    Public Sub FilePut(ByVal FileNumber As Integer, ByVal Value As Date, Optional ByVal RecordNumber As Long = -1)
        Try
            VB.FileSystem.FilePut(FileNumber, Value, RecordNumber)
        Catch ex As System.IO.IOException
            handleReadOnlyFileWriteAttempt(FileNumber, ex)
        End Try
    End Sub
    Public Sub FilePut(ByVal FileNumber As Integer, ByVal Value As Decimal, Optional ByVal RecordNumber As Long = -1)
        Try
            VB.FileSystem.FilePut(FileNumber, Value, RecordNumber)
        Catch ex As System.IO.IOException
            handleReadOnlyFileWriteAttempt(FileNumber, ex)
        End Try
    End Sub
    Public Sub FilePut(ByVal FileNumber As Integer, ByVal Value As Double, Optional ByVal RecordNumber As Long = -1)
        Try
            VB.FileSystem.FilePut(FileNumber, Value, RecordNumber)
        Catch ex As System.IO.IOException
            handleReadOnlyFileWriteAttempt(FileNumber, ex)
        End Try
    End Sub
    Public Sub FilePut(ByVal FileNumber As Integer, ByVal Value As Integer, Optional ByVal RecordNumber As Long = -1)
        Try
            VB.FileSystem.FilePut(FileNumber, Value, RecordNumber)
        Catch ex As System.IO.IOException
            handleReadOnlyFileWriteAttempt(FileNumber, ex)
        End Try
    End Sub
    Public Sub FilePut(ByVal FileNumber As Integer, ByVal Value As Long, Optional ByVal RecordNumber As Long = -1)
        Try
            VB.FileSystem.FilePut(FileNumber, Value, RecordNumber)
        Catch ex As System.IO.IOException
            handleReadOnlyFileWriteAttempt(FileNumber, ex)
        End Try
    End Sub
    Public Sub FilePut(ByVal FileNumber As Integer, ByVal Value As Short, Optional ByVal RecordNumber As Long = -1)
        Try
            VB.FileSystem.FilePut(FileNumber, Value, RecordNumber)
        Catch ex As System.IO.IOException
            handleReadOnlyFileWriteAttempt(FileNumber, ex)
        End Try
    End Sub
    Public Sub FilePut(ByVal FileNumber As Integer, ByVal Value As Single, Optional ByVal RecordNumber As Long = -1)
        Try
            VB.FileSystem.FilePut(FileNumber, Value, RecordNumber)
        Catch ex As System.IO.IOException
            handleReadOnlyFileWriteAttempt(FileNumber, ex)
        End Try
    End Sub
    ''' <summary>
    ''' StringIsFixedLength is passed through; when it is False the runtime writes a length prefix
    ''' before the text.
    ''' </summary>
    Public Sub FilePut(ByVal FileNumber As Integer, ByVal Value As String, Optional ByVal RecordNumber As Long = -1, Optional ByVal StringIsFixedLength As Boolean = False)
        Try
            VB.FileSystem.FilePut(FileNumber, Value, RecordNumber, StringIsFixedLength)
        Catch ex As System.IO.IOException
            handleReadOnlyFileWriteAttempt(FileNumber, ex)
        End Try
    End Sub
    Public Sub FilePut(ByVal FileNumber As Integer, ByVal Value As System.Array, Optional ByVal RecordNumber As Long = -1, Optional ByVal ArrayIsDynamic As Boolean = False, Optional ByVal StringIsFixedLength As Boolean = False)
        Try
            ' ArrayIsDynamic and StringIsFixedLength are passed through unchanged, so they decide
            ' how the runtime lays the array out in the file.
            VB.FileSystem.FilePut(FileNumber, Value, RecordNumber, ArrayIsDynamic, StringIsFixedLength)
        Catch ex As System.IO.IOException
            handleReadOnlyFileWriteAttempt(FileNumber, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Structures that match no other overload come here, and their fields are written by the
    ''' runtime's FilePut.
    ''' </summary>
    Public Sub FilePut(ByVal FileNumber As Integer, ByVal Value As System.ValueType, Optional ByVal RecordNumber As Long = -1)
        Try
            ' As in the other overloads, an IOException goes to handleReadOnlyFileWriteAttempt,
            ' which rethrows it unless the file is read-only.
            VB.FileSystem.FilePut(FileNumber, Value, RecordNumber)
        Catch ex As System.IO.IOException
            handleReadOnlyFileWriteAttempt(FileNumber, ex)
        End Try
    End Sub


#End Region


End Module
