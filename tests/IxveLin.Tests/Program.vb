
' The tests share the program's global state and its windows: one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
' each test ends with its answers stopped, the windows it left open closed and its load cases dropped
<Assembly: Tidy>
' the classes run in the order of their names, the same on every run
<Assembly: TestCollectionOrderer("IxveLin.Tests.ByName", "IxveLin.Tests")>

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
            ' each run starts from the settings of a new installation, as on a fresh clone
            If File.Exists(FicWinIni) Then File.Delete(FicWinIni)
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

    ''' <summary>
    ''' Answers the windows a modal path opens, in order: each step is a window type, or the text a
    ''' message box shows part of, followed by the action run on that window once its own message
    ''' loop is running. A step still waiting after 30 s closes the dialogs left open, so that the
    ''' test fails instead of hanging. Message boxes no step asks for are answered with their
    ''' Cancel (their texts kept in Messages).
    ''' </summary>
    Public Function Answer(ParamArray steps As Object()) As Timer
        Dim queue As New Queue(Of Object)(steps)
        Dim t As New Timer With {.Interval = 100}
        Answering.Add(t)
        Dim ticks As Integer = 0
        AddHandler t.Tick, Sub()
                               ticks += 1
                               If ticks > 300 Then
                                   queue.Clear()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                       If f.Modal Then CloseDialog(f)
                                   Next
                               End If
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If Not f.Visible Then Continue For
                                   If queue.Count > 0 AndAlso Fits(queue.Peek(), f) Then
                                       queue.Dequeue()
                                       Dim act As Action(Of Form) = queue.Dequeue()
                                       f.BeginInvoke(act, f)
                                       Exit For
                                   ElseIf IsMessageBox(f) Then
                                       Messages.Add(MessageText(f))
                                       f.BeginInvoke(New Action(Of Form)(AddressOf CloseDialog), f)
                                       Exit For
                                   End If
                               Next
                               If queue.Count = 0 AndAlso ticks > 20 Then t.Stop()
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>The timers Answer started, stopped when their test ends.</summary>
    Public ReadOnly Answering As New List(Of Timer)

    ''' <summary>The texts of the message boxes Answer closed on its own.</summary>
    Public ReadOnly Messages As New List(Of String)

    Private Function Fits(ByVal wanted As Object, ByVal f As Form) As Boolean
        If TypeOf wanted Is Type Then Return CType(wanted, Type).IsInstanceOfType(f)
        Return IsMessageBox(f) AndAlso MessageText(f).Contains(CStr(wanted))
    End Function

    Public Function IsMessageBox(ByVal f As Form) As Boolean
        Return f.GetType().Name = "MessageBoxForm"
    End Function

    ''' <summary>The text a message box shows (its form keeps it in a private field).</summary>
    Public Function MessageText(ByVal f As Form) As String
        Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(fi Is Nothing, f.Text, CStr(fi.GetValue(f)))
    End Function

    Public Sub CloseDialog(ByVal f As Form)
        f.DialogResult = DialogResult.Cancel
        f.Close()
    End Sub

    ''' <summary>Closes a window: the answer of a step that only needs the window to have opened.</summary>
    Public ReadOnly Shut As New Action(Of Form)(AddressOf CloseDialog)
    ''' <summary>The window of Mono's open and save dialogs.</summary>
    Public ReadOnly DialogForm As Type = GetType(CommonDialog).GetNestedType("DialogForm", Reflection.BindingFlags.NonPublic)
    Public Const Hidden As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    ''' <summary>What a user does in an open or save dialog: types the name, then Open or Save.</summary>
    Public Function Typed(ByVal name As String) As Action(Of Form)
        Return Sub(f As Form)
                   Dim dlg As Object = f.GetType().GetField("owner", Hidden).GetValue(f)
                   CType(GetType(FileDialog).GetField("fileNameComboBox", Hidden).GetValue(dlg), ComboBox).Text = name
                   CType(GetType(FileDialog).GetField("openSaveButton", Hidden).GetValue(dlg), Button).PerformClick()
               End Sub
    End Function

    ''' <summary>Closes the window once shown, and keeps it in shown.</summary>
    Public Function Noted(ByVal shown As List(Of Form)) As Action(Of Form)
        Return Sub(f As Form)
                   shown.Add(f)
                   CloseDialog(f)
               End Sub
    End Function

    ''' <summary>Runs a user's action, answering the windows it opens (see Answer).</summary>
    Public Sub Run(ByVal act As Action, ParamArray steps As Object())
        Dim t As Timer = Answer(steps)
        Try
            act()
        Finally
            t.Stop()
        End Try
    End Sub

    ''' <summary>Runs a main-window command as its menu item does, answering the windows it opens.</summary>
    Public Sub Run(ByVal c As String, ParamArray steps As Object())
        Run(Sub() MainWindow().tag2cmd(c), steps)
    End Sub

    ''' <summary>Runs test with disc set to a new study folder (given without its "\"), then puts disc back.</summary>
    Public Sub InStudy(ByVal test As Action(Of String))
        MainWindow()
        Dim old As String = disc
        Dim dir As String = NewFolder("study")
        disc = dir & "\"
        Try
            test(dir)
        Finally
            disc = old
        End Try
    End Sub

    ''' <summary>Runs a form's own command dispatcher, as its buttons and menus do (or the method named, with no argument when c is Nothing).</summary>
    Public Sub Xcmd(ByVal f As Object, ByVal c As String, Optional ByVal method As String = "xcmd")
        f.GetType().GetMethod(method, Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(f, If(c Is Nothing, Nothing, New Object() {c}))
    End Sub

    Private fault As Exception

    ''' <summary>
    ''' Runs the job in a new study folder with no current file, then puts back the folder and the
    ''' file name it changed (Tidy drops the load cases); a failure caught by Guarded fails the job.
    ''' </summary>
    Public Sub Study(ByVal job As Action(Of Global.IxveLin.MainForm), Optional ByVal restore As Action = Nothing)
        Dim w As Global.IxveLin.MainForm = MainWindow()
        Dim disc0 As String = COMMUN.disc, fic0 As String = COMMUN.fic
        COMMUN.disc = NewFolder("joint") & "\"
        COMMUN.fic = ""
        fault = Nothing
        Try
            job(w)
            If fault IsNot Nothing Then Throw New Exception("The job failed: " & fault.Message, fault)
        Finally
            COMMUN.disc = disc0
            COMMUN.fic = fic0
            If restore IsNot Nothing Then restore()
        End Try
    End Sub

    ''' <summary>
    ''' The joint was saved in the study folder with the given extension: the latest joint
    ''' (DER.ATT) opens it in its form, check runs on it and the form is closed.
    ''' </summary>
    Public Sub Reopen(ByVal w As Global.IxveLin.MainForm, ByVal form As Type, ByVal ext As String, ByVal check As Action(Of Form))
        Dim saved As String = COMMUN.fic
        Assert.True(saved.EndsWith(ext) AndAlso File.Exists(saved), "not saved as " & ext & ": " & saved)
        COMMUN.fic = ""
        Answer(form, Guarded(check))
        w.tag2cmd("DER.ATT")
        Assert.Equal(saved.Replace("\\", "\"), COMMUN.fic.Replace("\\", "\"))
    End Sub

    ''' <summary>
    ''' A step on a window that closes it whatever happens, so that a failing job fails its test
    ''' instead of leaving a modal window open; Study raises the failure.
    ''' </summary>
    Public Function Guarded(ByVal act As Action(Of Form)) As Action(Of Form)
        Return Sub(f)
                   Try
                       act(f)
                   Catch ex As Exception
                       If fault Is Nothing Then fault = If(ex.InnerException, ex)
                   Finally
                       If f.Visible Then f.Close()
                   End Try
               End Sub
    End Function

    ''' <summary>A new empty folder under the temporary folder.</summary>
    Public Function NewFolder(ByVal name As String) As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), name & "_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Return dir
    End Function
End Module

''' <summary>After each test, stops the answers it left waiting, closes the windows it left open (a joint's modeless control windows, a form a failure left), all but the main window, and drops its load cases.</summary>
Public Class TidyAttribute
    Inherits Xunit.Sdk.BeforeAfterTestAttribute

    Public Overrides Sub After(ByVal methodUnderTest As Reflection.MethodInfo)
        ' a step left waiting would answer, or close, the next test's windows
        Answering.ForEach(Sub(t) t.Stop())
        Answering.Clear()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If TypeOf f IsNot Global.IxveLin.MainForm Then f.Close()
        Next
        ' and the hidden windows the program keeps for their next show are made anew, as at a start
        Dim forms As Object = Global.IxveLin.My.MyProject.Forms
        For Each fi As Reflection.FieldInfo In forms.GetType().GetFields(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
            Dim f As Form = TryCast(fi.GetValue(forms), Form)
            If f IsNot Nothing AndAlso TypeOf f IsNot Global.IxveLin.MainForm AndAlso Not f.Visible Then
                f.Dispose()
                fi.SetValue(forms, Nothing)
            End If
        Next
        ' and the load cases a joint entered, which the next new joint would keep
        CMN_CM.nbcas = 0
    End Sub
End Class

''' <summary>Orders the test classes by name.</summary>
Public Class ByName
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(ByVal collections As IEnumerable(Of Xunit.Abstractions.ITestCollection)) As IEnumerable(Of Xunit.Abstractions.ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return collections.OrderBy(Function(c) c.DisplayName, StringComparer.Ordinal)
    End Function
End Class
