' Holds the application's shared state and drives its life cycle: data file paths, the time
' override, the stopwatches, the current user and position, and the task reminder list.
' StartApplication runs a fixed startup sequence. After that, the main timer calls
' UpdateDateAndTime, which checks the stopwatches, shows the clock, checks triggers every ten
' seconds and rebuilds the task list on each new minute. createTaskListforDay decides which
' configured tasks appear, using a time window, the position, the weekday and the archive. It then
' redraws both task panels in chronological order.
Imports System.Net.Mail
Imports System.IO

Module modGeneral

    ''' <summary>
    ''' Win32 call that fills lpPoint with the cursor position in screen coordinates.
    ''' </summary>
    Public Declare Auto Function GetCursorPos Lib "User32.dll" (ByRef lpPoint As Point) As Integer

    ''' <summary>
    ''' Index 0 is January, so a month number needs 1 subtracted before indexing.
    ''' </summary>
    Public monthStr() As String = {"Janvier", "Février", "Mars", "Avril", "Mai", "Juin", "Juillet", "Août", "Septembre", "Octobre", "Novembre", "Décembre"}

    Public loggedAgentStr As String = ""
    ''' <summary>
    ''' Used as a Like pattern against each task's position; "*" matches every position.
    ''' </summary>
    Public position As String = "*"
    ''' <summary>
    ''' If this file exists, its content becomes the starting time of the simulated clock.
    ''' </summary>
    Public timeOverrideFileName As String = Application.StartupPath & "\data\time override.txt"
    Public timeOverride As Boolean
    Public timeSet As Date = New Date
    Public timeOverrideStopwatch As Stopwatch

    Public MyLog As cls_LogAndError
    Public myTaskList As clsTaskReminderList

    Public ProgramNameWithVersion As String = ProgramName & " " & Application.ProductVersion
    Public ProgramCloseFromInside As Boolean = False

    ''' <summary>
    ''' All data paths are relative to the executable's folder.
    ''' </summary>
    Public dataFolder As String = Application.StartupPath & "\data"
    Public imageFolder As String = dataFolder & "\images"
    Public triggerFolder As String = dataFolder & "\triggers"
    Public taskArchiveFolder As String = dataFolder & "\taskArchive"

    Public read_aerodromeWarningsFolder As String = dataFolder & "\awFolder.txt"
    Public aerodromeWarningsFolder As String
    Public aerodromeWarning As List(Of String)
    Public triggers As New List(Of String)
    Public triggerAvisFile As String


    Public usersFile As String = dataFolder & "\users.txt"
    Public taskFile As String = dataFolder & "\tasks2.txt"
    Public extraTasksFile As String = dataFolder & "\extraTasks.txt"
    Public settingsFileName As String = dataFolder & "\settings.txt"
    Public citiesFileName As String = dataFolder & "\cities.csv"
    Public calibrationFileName As String = dataFolder & "\calib.csv"
    Public poiFileName As String = dataFolder & "\poi.xml"
    Public mapsFile As String = dataFolder & "\maps.xml"
    Public triggerCargoLuxFile As String = triggerFolder & "\wcharts.txt"

    Public settings As clsSettings
    Public myPoiList As New clsPoiList

    Public surfaceScreenIndex As Integer = -1

    Public screenNoticeDisplayTime As Long = 4
    Public intervalBetweenScreenBlocksSeconds As Integer = 120

    Public sw_LucaAvis As Stopwatch
    Public sw_RefreshDisplay As Stopwatch
    Public sw_Reminderwindow As Stopwatch

    Public blockingForm As List(Of Form)


    ''' <summary>
    ''' The order matters. The override and the stopwatches must exist before anything calls
    ''' getTime. MyLog is created before the loaders run. Settings and tasks are loaded before the
    ''' task list and the triggers are built.
    ''' </summary>
    Public Sub StartApplication()
        checkTimeOverride()
        startStopWatches()
        IsExeRunning = EXERunning()
        StartApplicationEMSStuffWithoutLicense()
        SetConstantsAndData()
        loadData()
        displayData()
        readDoneTasks()
        arrangeForms()
        checkAvisTrigger()
        createTasks()
        displayLogin()

    End Sub

    ''' <summary>
    ''' The file text is converted implicitly to a Date. Text that cannot be converted throws, and
    ''' the catch then turns the override off.
    ''' </summary>
    Private Sub checkTimeOverride()
        Try
            If File.Exists(timeOverrideFileName) Then
                Dim extractState As String = File.ReadAllText(timeOverrideFileName)
                timeSet = extractState
                timeOverride = True
            Else
                timeOverride = False
            End If
        Catch ex As Exception
            timeOverride = False
        End Try
    End Sub

    Private Sub startStopWatches()
        sw_Reminderwindow = New Stopwatch
        sw_Reminderwindow.Start()
        sw_LucaAvis = New Stopwatch
        sw_LucaAvis.Start()
        sw_RefreshDisplay = New Stopwatch
        sw_RefreshDisplay.Start()
        timeOverrideStopwatch = New Stopwatch
        timeOverrideStopwatch.Start()
    End Sub

    ''' <summary>
    ''' Called on every timer tick. The avis trigger check runs about once a minute on a new thread,
    ''' so the file read does not block the UI. The underlay image refreshes every two minutes.
    ''' </summary>
    Private Sub checkStopWatches()
        If sw_LucaAvis.ElapsedMilliseconds > 60000 Then
            sw_LucaAvis.Restart()
            Dim myReadingThread As New Threading.Thread(AddressOf checkAvisTrigger)
            myReadingThread.Start()
        End If

        If sw_RefreshDisplay.ElapsedMilliseconds > 120000 Then
            sw_RefreshDisplay.Restart()
            refreshUnderImage()
        End If
    End Sub

    ''' <summary>
    ''' Settings load first, because triggerAvisFile is built from a settings path.
    ''' </summary>
    Public Sub loadData()
        loadSettings()
        readUsers(usersFile)
        readAeroDromeWarningsFolder(read_aerodromeWarningsFolder)
        readTasks(taskFile)
        readExtraTasks(extraTasksFile)
        readCities(citiesFileName)
        readCalibrationData(calibrationFileName)
        readPOI(poiFileName)
        readMaps()
    End Sub

    Public Sub loadSettings()
        settings = New clsSettings(settingsFileName)
        triggerAvisFile = settings.lucaMapsInput & "\fr_data_alerts.csv"
    End Sub

    Public Sub displayData()
        frmSettings.displaySettings()
        frmTaskManager.displayTasks(myTasks)
        frmPOI.displayCities(myCities)
        frmMapManager.displayMapList()
        displayUnderlayList()
        displayExtraTasks()
        recheckPoiList(myPoiList, False, False)
    End Sub

    ''' <summary>
    ''' The login form is built with the current login and position, and the values it returns
    ''' replace them.
    ''' </summary>
    Public Sub doLogin()
        Dim mLogin As New frmLogin(loggedAgentStr, position)
        position = mLogin.newPosition
        loggedAgentStr = mLogin.newLogin
        ' Emptied so that displayLogin rebuilds it with the new position's tasks only.
        myTaskList.tasks.Clear()
        displayLogin()
    End Sub

    ''' <summary>
    ''' ProgramCloseFromInside is set before exiting, so the exit can be told apart from other ways
    ''' of closing.
    ''' </summary>
    Public Sub ExitApplication()
        If MsgBox("Do you really want to exit ?", MsgBoxStyle.YesNo, ProgramName) = MsgBoxResult.Yes Then
            ProgramCloseFromInside = True
            MyLog.NewEvent("User terminated the program.")
            PrepareProgramForShutdown()
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' The tray icon is disposed explicitly before the application exits.
    ''' </summary>
    Public Sub PrepareProgramForShutdown()
        frmMain.notIcon.Dispose()
    End Sub

    ''' <summary>
    ''' Each tick refreshes the clock and the task display. Triggers are checked only on ticks whose
    ''' second is a multiple of 10, and the task list is rebuilt only on ticks whose second is 0.
    ''' </summary>
    Public Sub UpdateDateAndTime()
        checkStopWatches()
        Dim myTime As Date = getTime()
        frmMain.lblDateTime.Text = Format(myTime, "dd.MM.yyyy HH:mm:ss")
        If myTime.Second Mod 10 = 0 Then checkTriggers()

        frmSurface.updateDateAndTime()

        If Not IsNothing(myTaskList) Then myTaskList.updateTaskDisplay(-1)


        If myTime.Second = 0 Then
            ' Looks six hours ahead and uses each task's own display minutes, shown by the -1.
            createTaskListforDay(myTaskList, getTime, 6, -1, position)
        End If

    End Sub

    ''' <summary>
    ''' Covers the window from one hour before inDate to hoursInterval hours after it, one calendar
    ''' day at a time. For example, inDate 23:30 with 6 hours gives 22:30 to 05:30 the next day,
    ''' NBofDays = 1, so both days are scanned. Tasks already present by tag are skipped, so calling
    ''' this every minute adds only new entries.
    ''' </summary>
    Public Sub createTaskListforDay(ByRef tl As clsTaskReminderList, ByVal inDate As Date, ByVal hoursInterval As Integer, Optional displaytimeOverride As Integer = -1, Optional ByVal position As String = "*")
        If IsNothing(tl) Then Exit Sub

        Dim startDate As Date = DateAdd(DateInterval.Hour, -1, inDate)
        Dim endDate As Date = DateAdd(DateInterval.Hour, hoursInterval, inDate)
        Dim NBofDays As Integer = DateDiff(DateInterval.Day, startDate.Date, endDate.Date)
        For i = 0 To NBofDays
            ' The tag date and taskDate both follow startDate, so they name the same day even when
            ' inDate is before 01:00.
            Dim myDate As Date = startDate.AddDays(i)
            Dim dateStr As String = myDate.ToString("dd_MM_yyyy")
            For a As Integer = 0 To myTasks.Count - 1
                For b As Integer = 0 To myTasks(a).times.Count - 1
                    ' The tag is day_time_code, which makes each task occurrence on each day
                    ' unique.
                    Dim tagStr As String = dateStr & "_" & myTasks(a).times(b) & "_" & myTasks(a).code
                    If tl.getTagIndex(tagStr) = -1 Then
                        If myTasks(a).position Like position Then

                            Dim taskDate As Date = startDate.AddDays(i)
                            Dim taskTime As Date = CDate(taskDate.ToString("dd.MM.yyyy") & " " & myTasks(a).times(b))
                            ' UTC task times are moved to local time with a fixed +2 in daylight
                            ' saving time and +1 otherwise. For example, 10:00 UTC in summer
                            ' becomes 12:00.
                            If myTasks(a).utc Then
                                If taskTime.IsDaylightSavingTime Then
                                    taskTime = taskTime.AddHours(2)
                                Else
                                    taskTime = taskTime.AddHours(1)
                                End If
                            End If

                            Dim timeBeforeEvent As Integer
                            Dim dispMinutes As Integer
                            Dim isEclipsed As Boolean = False

                            ' Occurrences found in the archive are hidden.
                            Dim archiveIndex As Integer = getArchivedTaskIndex(tagStr)
                            If archiveIndex <> -1 Then isEclipsed = True

                            timeBeforeEvent = DateDiff(DateInterval.Minute, getTime, taskTime)
                            If displaytimeOverride = -1 Then
                                dispMinutes = myTasks(a).minutes
                            Else
                                dispMinutes = displaytimeOverride
                            End If

                            ' The weekday is taken from the task's own day, which may be tomorrow.
                            Dim notToday As Boolean = Not myTasks(a).weekdays.Contains(taskDate.DayOfWeek)
                            ' isTooEarly is True when the task is due within dispMinutes. For
                            ' example, with a 14:00 task and 30 minutes, 13:45 gives 15 and shows
                            ' the task, while 13:00 gives 60 and does not. isTooLate hides tasks
                            ' more than taskLateDisplayMinutes overdue.
                            Dim isTooLate As Boolean = timeBeforeEvent < -settings.taskLateDisplayMinutes
                            Dim isTooEarly As Boolean = timeBeforeEvent < dispMinutes

                            Dim willDisplayTask As Boolean = ((Not isTooLate) And isTooEarly And (Not notToday) And (Not isEclipsed))
                            If willDisplayTask Then
                                ' The current count is passed as the index, so the new task is
                                ' appended to the end of the list.
                                tl.addTask(frmSurface.flpTasks, frmMain.flpTasksMain, tl.tasks.Count, tagStr, myTasks(a).type, myTasks(a).name, myTasks(a).explications, taskTime, myTasks(a).minutes)
                            End If
                        End If
                    End If
                Next
            Next
        Next

        ' Both panels are emptied and refilled after sorting, so the on-screen order follows the
        ' task times.
        frmSurface.flpTasks.Controls.Clear()
        frmMain.flpTasksMain.Controls.Clear()
        tl.sortTaskChronologically()
        displayTasks(tl)
    End Sub

    ''' <summary>
    ''' Each task owns two panels, one for the surface form and one for the main form.
    ''' </summary>
    Public Sub displayTasks(ByRef tl As clsTaskReminderList)
        For i As Integer = 0 To tl.tasks.Count - 1
            frmSurface.flpTasks.Controls.Add(tl.tasks(i).flpPanel)
            frmMain.flpTasksMain.Controls.Add(tl.tasks(i).flpPanelMain)
        Next
    End Sub

    ''' <summary>
    ''' Only the first line of the file is read, and it is added once, with no duplicates. On any
    ''' error the failure is logged and False is returned.
    ''' </summary>
    Public Function addTriggerFile(ByVal fileName As String) As Boolean
        Try
            Dim myFile As StreamReader = File.OpenText(fileName)
            Dim tLine As String = myFile.ReadLine

            If Not triggers.Contains(tLine) Then triggers.Add(tLine)
            myFile.Close()
            myFile.Dispose()

            Return True
        Catch ex As Exception
            MyLog.NewError("Function: addTriggerFile" & vbCrLf & ex.Message & vbCrLf & ex.StackTrace)
            Return False
        End Try
    End Function

    Public Sub TreatCommandLineArguments()
        Dim args() As String = Environment.GetCommandLineArgs
        ' Index 0 is the executable path, so options start at 1.
        For i As Integer = 1 To args.GetUpperBound(0)

            Dim argStr As String = args(i)
            Select Case argStr

                ' Accepted without any action.
                Case "-l"

                Case "-t"
                    MyLog.NewEvent("Command line option: -t, starting in tray")
                    'start minimized
                    If Not IsNothing(frmMain.notIcon) Then
                        frmMain.Hide()
                    Else
                        MyLog.NewError("No tray icon found, strting in task bar")
                        frmMain.WindowState = FormWindowState.Minimized
                    End If

                Case "-m"
                    MyLog.NewEvent("Command line option: -m, starting minimized")
                    frmMain.WindowState = FormWindowState.Minimized

                Case Else
                    MyLog.NewEvent("Unknown command line option encountered: " & args(i))

            End Select


        Next
    End Sub

End Module
