Imports System.Collections.Concurrent
Imports System.Runtime.ExceptionServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's code as it runs itself: on one window thread (the forms' default instances
''' belong to the thread that makes them), on the shipped data copied into a fresh folder that the
''' modules' paths point at.
''' </summary>
Public Module AppUnderTest
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ReadOnly uiThread As Threading.Thread = startUiThread()

    ' The fresh folders of earlier runs are removed once, when the tests start.
    Private ReadOnly scratch As String = clearScratch()

    Public Root As String

    Private Function clearScratch() As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "wfm-tests")
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        Return folder
    End Function

    Private Function startUiThread() As Threading.Thread
        Dim t As New Threading.Thread(Sub()
                                          For Each job In work.GetConsumingEnumerable()
                                              job()
                                          Next
                                      End Sub)
        t.IsBackground = True
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Runs body on the window thread and rethrows what it throws.
    ''' </summary>
    Public Sub OnUi(body As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        Using done As New Threading.ManualResetEventSlim
            work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ExceptionDispatchInfo.Capture(ex)
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>
    ''' Copies the shipped data into a new folder, makes it the current folder (the shipped
    ''' settings name the maps folder relative to it) and points the program's paths at it.
    ''' </summary>
    Public Sub UseFreshData()
        Root = IO.Path.Combine(scratch, Guid.NewGuid().ToString("N"))
        Dim shipped As String = IO.Path.Combine(Application.StartupPath, "data")
        For Each f In IO.Directory.GetFiles(shipped, "*", IO.SearchOption.AllDirectories)
            Dim target As String = IO.Path.Combine(Root, "data", f.Substring(shipped.Length + 1))
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(target))
            IO.File.Copy(f, target)
        Next
        IO.Directory.CreateDirectory(IO.Path.Combine(Root, "temp"))
        Environment.CurrentDirectory = Root

        dataFolder = Root & "\data"
        taskArchiveFolder = dataFolder & "\taskArchive"
        read_aerodromeWarningsFolder = dataFolder & "\awFolder.txt"
        usersFile = dataFolder & "\users.txt"
        taskFile = dataFolder & "\tasks2.txt"
        extraTasksFile = dataFolder & "\extraTasks.txt"
        settingsFileName = dataFolder & "\settings.txt"
        citiesFileName = dataFolder & "\cities.csv"
        calibrationFileName = dataFolder & "\calib.csv"
        poiFileName = dataFolder & "\poi.xml"
        mapsFile = dataFolder & "\maps.xml"
        timeOverrideFileName = dataFolder & "\time override.txt"
        backup_Underlay_Folder = Root & "\temp"

        ' As in a new process: new windows, nobody logged in and no POI displayed yet.
        With My.Forms
            .frmMain = Nothing
            .frmSurface = Nothing
            .frmSettings = Nothing
            .frmTaskManager = Nothing
            .frmPOI = Nothing
            .frmMapManager = Nothing
        End With
        loggedAgentStr = ""
        position = "*"
        myTaskList = Nothing
        activePoi = Nothing
        requiredPoiList = Nothing
        displayedPoiList = Nothing
    End Sub

    ''' <summary>
    ''' Starts the program on fresh data as frmMain_Load does; with a time, the clock runs from it
    ''' through data\time override.txt.
    ''' </summary>
    Public Sub StartProgram(Optional overrideTime As String = Nothing)
        UseFreshData()
        If overrideTime IsNot Nothing Then IO.File.WriteAllText(timeOverrideFileName, overrideTime)
        StartApplication()
    End Sub

    ''' <summary>
    ''' Runs show, which opens a modal dialog of type T, while a timer hands the open dialog to
    ''' answer. What answer throws closes the dialog and is thrown again once show returns.
    ''' </summary>
    Public Sub Answer(Of T As Form)(show As Action, answer As Action(Of T), Optional typeName As String = "")
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible AndAlso f.GetType().Name.Contains(typeName))
                                   If dialog Is Nothing Then Exit Sub
                                   timer.Stop()
                                   Try
                                       answer(dialog)
                                   Catch ex As Exception
                                       failure = ExceptionDispatchInfo.Capture(ex)
                                       dialog.Close()
                                   End Try
                               End Sub
        timer.Start()
        show()
        timer.Dispose()
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>
    ''' Runs show, which opens a message box, presses its button with the given text and returns
    ''' the message ("" when no message box opened).
    ''' </summary>
    Public Function AnswerMessageBox(show As Action, Optional button As String = "OK") As String
        Dim message As String = ""
        Answer(Of Form)(show, Sub(box)
                                  message = CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                                  box.Controls.OfType(Of Button)().First(Function(b) b.Text = button).PerformClick()
                              End Sub, "MessageBoxForm")
        Return message
    End Function

    ''' <summary>
    ''' Raises an event of a control through its protected On... method, as a click or a mouse
    ''' move on a window that is not on screen would.
    ''' </summary>
    Public Sub Raise(target As Object, onMethod As String, e As EventArgs)
        target.GetType().GetMethod(onMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    Public Sub RaiseClick(target As Control)
        Raise(target, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Lets the window thread handle its pending messages and timers for the given time.
    ''' </summary>
    Public Sub Pump(milliseconds As Integer)
        Dim sw As Stopwatch = Stopwatch.StartNew()
        While sw.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Gives the program a new log in a new folder, for code that logs without a start; returns
    ''' a reader of what it logged.
    ''' </summary>
    Public Function UseFreshLog() As Func(Of String)
        Dim folder As String = IO.Path.Combine(scratch, Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        MyLog = New cls_LogAndError("Workflow Manager", folder, False)
        Dim logFile As String = IO.Path.Combine(folder, "Workflow Manager.log")
        Return Function() If(IO.File.Exists(logFile), IO.File.ReadAllText(logFile), "")
    End Function

    Public Function ArchiveLines(day As Date) As String()
        Dim fileName As String = getTaskArchiveFileName(day)
        If Not IO.File.Exists(fileName) Then Return New String() {}
        Return IO.File.ReadAllLines(fileName)
    End Function
End Module
