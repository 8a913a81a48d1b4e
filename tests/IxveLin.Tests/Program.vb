
' The tests share the program's global state and its windows: one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts IxveLin behind its licence check: the main window is created (constructor,
''' InitializeComponent, initializeImage) but not loaded, since its Load runs the check. What Load
''' runs before the check is run here in Load's order (MainForm.7.vb): identity, the suite's
''' settings, init, Init_Cmn_Cm, LecCfgColor and init_données_prog. The check itself and the licence
''' state (serie, LastTime_testHASP, LicenseType ...) are left alone.
''' </summary>
Friend Module Program
    Private started As Boolean
    Private failure As Exception

    Public Function MainWindow() As Global.IxveLin.MainForm
        If Not started Then
            started = True
            ' an exception in a window's event reaches the test instead of the runtime's dialog
            Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
            AddHandler Application.ThreadException, Sub(s, e) failure = e.Exception
            Dim f As Global.IxveLin.MainForm = Global.IxveLin.My.MyProject.Forms.MainForm
            rac = "BL"
            Prog = "ML_ATT"
            rac3 = "ATT"
            ProgID = e_ProgID.Joints
            iniGammeMELODY()
            GRAPH.initGlobalVariables()
            prog_name = "IxveLin"
            HASP_Module.Called = HASP_Module.e_Called.CalledBy_None
            ' the CAD export conversions a user chose (export options): the shipped display file
            For Each k As String In {"FIC_CVPRF_EXPORT", "FIC_CVPRF_EXPORT_ADV", "FIC_CVPRF_EXPORT_PLN"}
                WCfgStr(titre_gamme_prog, k, "Affichage")
            Next
            init()
            CMN_CM.Init_Cmn_Cm()
            GRAPH.LecCfgColor()
            BOLERO1.init_données_prog(True, False)
        End If
        If failure IsNot Nothing Then
            Dim e As Exception = failure
            failure = Nothing
            Throw New Exception("The program failed: " & e.Message, e)
        End If
        Return Global.IxveLin.My.MyProject.Forms.MainForm
    End Function

    ''' <summary>A new empty folder under the temporary folder.</summary>
    Public Function NewFolder(ByVal name As String) As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), name & "_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Return dir
    End Function
End Module
