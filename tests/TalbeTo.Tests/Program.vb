' The tests share the program's global state and its windows: one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts TalbeTo as its own start does: its main window is created and shown, so that
''' MainForm's Load runs (identity, INI, message files, tables, menus), once for all the tests.
''' </summary>
Friend Module Program
    Private started As Boolean
    Private failure As Exception

    Public Function MainWindow() As Global.TalbeTo.MainForm
        If Not started Then
            started = True
            ' an exception in a window's event reaches the test instead of the runtime's dialog
            Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
            AddHandler Application.ThreadException, Sub(s, e) failure = e.Exception
            Global.TalbeTo.My.MyProject.Forms.MainForm.Show()
            Application.DoEvents()
        End If
        If failure IsNot Nothing Then
            Dim f As Exception = failure
            failure = Nothing
            Throw New Exception("The program failed: " & f.Message, f)
        End If
        Return Global.TalbeTo.My.MyProject.Forms.MainForm
    End Function

    ''' <summary>The product name the program's title starts with (its file names carry it).</summary>
    Public Function Product() As String
        Return Split(Global.TalbeTo.COMMUN.titre_prog, " ")(0)
    End Function

    ''' <summary>A new empty folder under the temporary folder.</summary>
    Public Function NewFolder(ByVal name As String) As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), name & "_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Return dir
    End Function
End Module
