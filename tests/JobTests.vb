''' <summary>
''' One short test a job of the program, through its own code as the program joins it.
''' </summary>
Public Class JobTests

    ' A Tuesday; the shipped tasks due at 09:00 are then late and the 10:00 one is close.
    Private Const Tuesday0958 As String = "15.12.2026 09:58:50"

    ''' <summary>
    ''' Replaces the task definitions and builds the day's list as createTasks does, with the
    ''' clock stopped.
    ''' </summary>
    Private Shared Sub buildTaskList(position As String, ParamArray lines As String())
        ' Resetting the stopwatch stops the override clock, so getTime() returns timeSet exactly
        ' and every tag and remaining-minutes value below comes from one fixed instant rather than
        ' one that drifts while the code runs.
        timeOverrideStopwatch.Reset()
        ' Each line is parsed by clsTask and the result replaces the whole task definition list,
        ' so the shipped tasks play no part in the list built here.
        myTasks = lines.Select(Function(l) New clsTask(l)).ToList()
        ' A new, empty reminder list means no reminder from the program's start or from an earlier
        ' build survives into the result.
        myTaskList = New clsTaskReminderList
        ' The position argument filters the tasks: "*" keeps every position, and a single letter
        ' such as "F" keeps only that position's tasks.
        createTaskListforDay(myTaskList, getTime(), 6, -1, position)
    End Sub

    ''' <summary>
    ''' Returns the reminders' tags in list order. A tag joins the due day, the due time and the
    ''' task code with underscores; for example, task IN due at 10:20 on 16 December gives
    ''' 16_12_2026_10:20_IN.
    ''' </summary>
    Private Shared Function shownTags() As String()
        Return myTaskList.tasks.Select(Function(t) t.taskTag).ToArray()
    End Function

    ''' <summary>
    ''' Starts on the shipped data at a fixed Tuesday morning and checks that every file was read.
    ''' The main window must then hold one panel per task, one button per extra task and one panel
    ''' per shown POI.
    ''' </summary>
    <Fact>
    Public Sub StartLoadsTheShippedDataAndFillsTheMainWindow()
        OnUi(Sub()
                 StartProgram(Tuesday0958)
                 Assert.Equal(3, users.Count)
                 Assert.Equal(5, myTasks.Count)
                 Assert.Equal(5, myCities.Count)
                 Assert.Equal(4, myCalibrations.Count)
                 Assert.Equal(1, myMercatorMaps.maps.Count)
                 ' The folder is the relative path read from awFolder.txt, kept as written. It
                 ' resolves against the current folder, which UseFreshData set to the fresh copy.
                 Assert.Equal(".\data\aerodromeWarnings", aerodromeWarningsFolder)
                 Assert.Equal(10, settings.taskDoneRemainingSeconds)
                 Dim main = My.Forms.frmMain
                 Assert.Equal(5, main.flpTasksMain.Controls.Count)
                 Assert.Equal({"SIGMET", "AIRMET", "Phone call"}, main.flpSpecialMain.Controls.Cast(Of Control).Select(Function(c) c.Text))
                 Assert.Equal(2, main.flpPoiMain.Controls.Count)
                 ' The log lives in the program folder, not in the fresh data folder, and it is
                 ' appended to across runs, so only Contains can be checked.
                 Assert.Contains("Program started.", IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "Workflow Manager.log")))
             End Sub)
    End Sub

    <Fact>
    Public Sub CommandLineOptionsThatAreNotKnownAreLogged()
        OnUi(Sub()
                 ' Without a time the program runs on the real clock; only the command line
                 ' matters here.
                 StartProgram()
                 ' The test runner's own arguments are what this process was started with.
                 TreatCommandLineArguments()
                 Dim log As String = IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "Workflow Manager.log"))
                 ' The runner's last argument is not an option the program knows, so its exact
                 ' text must follow the fixed log prefix.
                 Assert.Contains("Unknown command line option encountered: " & Environment.GetCommandLineArgs().Last(), log)
             End Sub)
    End Sub

    <Fact>
    Public Sub TimeOverrideRunsTheClockFromTheFileAndTheSurfaceSaysSo()
        OnUi(Sub()
                 StartProgram(Tuesday0958)
                 ' Writing a time to the override file before the start switches the clock to
                 ' override mode.
                 Assert.True(timeOverride)
                 ' The clock keeps running from the file's time, so a 30-second window allows for
                 ' the time the start takes.
                 Assert.InRange(getTime(), CDate(Tuesday0958), CDate(Tuesday0958).AddSeconds(30))
                 UpdateDateAndTime()
                 ' Only the text up to the tens of minutes is compared, because by now the running
                 ' clock may read 09:58 or 09:59.
                 Assert.StartsWith("15.12.2026 09:5", My.Forms.frmMain.lblDateTime.Text)

                 Dim surface = My.Forms.frmSurface
                 ' The stopwatch is reset so that the surface sees exactly the timeSet values
                 ' assigned next.
                 timeOverrideStopwatch.Reset()
                 timeSet = CDate("15.12.2026 09:58:02")
                 ' At 09:58:02 the date, year and time labels spell out "time override mode"
                 ' instead of the clock.
                 surface.updateDateAndTime()
                 Assert.Equal({"time", "override", "mode"}, {surface.lblDate.Text, surface.lblYear.Text, surface.lblTime.Text})
                 timeSet = CDate("15.12.2026 09:58:04")
                 ' At 09:58:04 the same labels show the day with a French month name, the year,
                 ' and the hour and minute. Which text appears therefore depends on the seconds of
                 ' the clock.
                 surface.updateDateAndTime()
                 Assert.Equal({"15 Décembre", "2026", "09:58"}, {surface.lblDate.Text, surface.lblYear.Text, surface.lblTime.Text})
             End Sub)
    End Sub

    <Fact>
    Public Sub TaskListShowsTasksDueWithinTheirMinutesForTodayAndThePosition()
        OnUi(Sub()
                 ' 16.12.2026 is a Wednesday.
                 StartProgram("16.12.2026 10:00:00")
                 ' The day's archive folder must exist before the file is written.
                 ' getTaskArchiveFolder and getTaskArchiveFileName give the same paths the program
                 ' reads.
                 IO.Directory.CreateDirectory(getTaskArchiveFolder(CDate("16.12.2026")))
                 ' An archive entry carrying AR's tag marks that task as already handled today,
                 ' which keeps it out of the list.
                 IO.File.WriteAllText(getTaskArchiveFileName(CDate("16.12.2026")), "T; 16_12_2026_10:20_AR; 16.12.2026 10:21:00; ALM; done removed; ; -1" & vbCrLf)
                 ' At 10:00 on a Wednesday at position F, only IN qualifies. OUT is due in 50
                 ' minutes, beyond its 30; WD's day field leaves out Wednesday; BR belongs to
                 ' position B; AR is archived; LATE's 08:50 is already 70 minutes past.
                 buildTaskList("F",
                               "IN; 0; F; E; 10:20; L; 30; -; -; Inside; x",
                               "OUT; 0; F; E; 10:50; L; 30; -; -; Outside; x",
                               "WD; 0; F; XX_XXXX; 10:20; L; 30; -; -; Not on Wednesday; x",
                               "BR; 0; B; E; 10:20; L; 30; -; -; Briefer; x",
                               "AR; 0; F; E; 10:20; L; 30; -; -; Archived; x",
                               "LATE; 0; F; E; 08:50; L; 30; -; -; Too late; x")
                 Assert.Equal({"16_12_2026_10:20_IN"}, shownTags())
                 ' The first control of the task's panel shows the minutes left: 10:20 minus 10:00
                 ' gives "20m ", with a trailing space.
                 Assert.Equal("20m ", My.Forms.frmMain.flpTasksMain.Controls(0).Controls(0).Text)

                 ' Building again for the same time adds nothing, so a reminder already in the
                 ' list is not duplicated.
                 createTaskListforDay(myTaskList, getTime(), 6, -1, "F")
                 Assert.Equal(1, myTaskList.tasks.Count)

                 ' Just after midnight the window starts the day before: each task is tagged
                 ' and checked against its own day.
                 timeSet = CDate("17.12.2026 00:30:00")
                 ' At 00:30 on Thursday, WED at 23:50 is tagged 16 December and passes its
                 ' Wednesday-only day field. MID at 00:45 is tagged 17 December, and the two come
                 ' out in time order.
                 buildTaskList("F",
                               "MID; 0; F; E; 00:45; L; 30; -; -; After midnight; x",
                               "WED; 0; F; __X____; 23:50; L; 30; -; -; Wednesday evening; x")
                 Assert.Equal({"16_12_2026_23:50_WED", "17_12_2026_00:45_MID"}, shownTags())
                 ' Sorting moves the reminders themselves.
                 Dim sorted = myTaskList.tasks.ToList()
                 ' Reversing first gives the sort real work to do. The result is compared with the
                 ' earlier order of the same objects.
                 myTaskList.tasks.Reverse()
                 myTaskList.sortTaskChronologically()
                 Assert.Equal(sorted, myTaskList.tasks)
             End Sub)
    End Sub

    <Fact>
    Public Sub ADoneTaskIsArchivedAfterTheSettingsSecondsAndNotShownAgain()
        OnUi(Sub()
                 StartProgram("16.12.2026 10:00:00")
                 ' A single task due at 10:20, 20 minutes ahead, with every position allowed gives
                 ' exactly one panel to click.
                 buildTaskList("*", "IN; 0; F; E; 10:20; L; 30; -; -; Inside; x")
                 ' The agent set here is the name that the archive line records.
                 loggedAgentStr = "ALM"
                 ' The second control of the task's panel is the button that opens the task's
                 ' detail dialog.
                 Dim dots As Control = My.Forms.frmMain.flpTasksMain.Controls(0).Controls(1)
                 ' While the modal dialog is open, Answer marks the task done with a comment and
                 ' confirms.
                 Answer(Of frmTaskDetail)(Sub() RaiseClick(dots),
                                          Sub(d)
                                              d.radTaskDone.Checked = True
                                              d.tbTaskComment.Text = "fine"
                                              d.btnTaskDone.PerformClick()
                                          End Sub)
                 Assert.Equal(TaskStatus_Done, myTaskList.tasks(0).status)

                 ' Advancing the stopped clock by the settings' delay (10 seconds in the shipped
                 ' settings) makes the done task due for removal.
                 timeSet = timeSet.AddSeconds(settings.taskDoneRemainingSeconds)
                 ' Two display updates are run before the list must be empty and the archive must
                 ' hold the line.
                 myTaskList.updateTaskDisplay(-1)
                 myTaskList.updateTaskDisplay(-1)
                 Assert.Empty(myTaskList.tasks)
                 ' The line records the tag, the time the task was marked done (10:00:00, because
                 ' the clock moved only afterwards), the agent, the status text and the comment.
                 Assert.Equal({"T; 16_12_2026_10:20_IN; 16.12.2026 10:00:00; ALM; done removed; fine; -1"}, ArchiveLines(CDate("16.12.2026")))

                 ' Rebuilding for the same time reads the archive, so the archived task does not
                 ' come back.
                 createTaskListforDay(myTaskList, getTime(), 6, -1, "*")
                 Assert.Empty(myTaskList.tasks)
             End Sub)
    End Sub

    <Fact>
    Public Sub ATaskLongOverduePutsANoticeOnTheOtherScreensUntilItIsAcknowledged()
        OnUi(Sub()
                 StartProgram("16.12.2026 10:00:00")
                 ' Due at 09:20, the task is 40 minutes past due at 10:00 with a 30-minute window.
                 ' After one display update, needsReminder must be set.
                 buildTaskList("*", "OD; 0; F; E; 09:20; L; 30; -; -; Overdue; x")
                 myTaskList.updateTaskDisplay(-1)
                 Assert.True(myTaskList.needsReminder)

                 ' A screen index of -1 leaves no screen out, so a notice is expected on every
                 ' screen. The zero interval and zero display time let the next tick block at
                 ' once.
                 surfaceScreenIndex = -1
                 intervalBetweenScreenBlocksSeconds = 0
                 screenNoticeDisplayTime = 0
                 ' The surface refresh timer's tick is raised directly, so the check runs without
                 ' waiting for the timer.
                 Raise(My.Forms.frmSurface.timDisplayRefresh, "OnTick", EventArgs.Empty)
                 Assert.Equal(Screen.AllScreens.Count, blockingForm.Count)
                 Dim notice As frmScreenNotice = blockingForm(0)
                 Assert.True(notice.Visible)
                 ' The reminder stopwatch stays stopped while a notice is up and runs only once
                 ' the notice is acknowledged.
                 Assert.False(sw_Reminderwindow.IsRunning)

                 Pump(300)
                 Assert.StartsWith("I got it.", notice.btnGotIt.Text)
                 notice.btnGotIt.PerformClick()
                 Assert.True(notice.IsDisposed)
                 Assert.True(sw_Reminderwindow.IsRunning)

                 ' Each block waits as long as the first one.
                 screenNoticeDisplayTime = 4
                 ' A block followed by an unblock must leave screenNoticeDisplayTime at 4, not
                 ' alter it.
                 blockOtherScreens()
                 unblockOtherScreens()
                 Assert.Equal(4L, screenNoticeDisplayTime)

                 ' A notice larger than its screen keeps its top left corner on the screen.
                 Dim big As New frmScreenNotice(0, 0) With {.StartPosition = FormStartPosition.Manual}
                 big.Show()
                 ' The notice is sized 100 pixels beyond the first screen each way, with its
                 ' corner 50 pixels off screen. After pumping, its location must be back at the
                 ' screen's origin.
                 big.Size = Screen.AllScreens(0).Bounds.Size + New Size(100, 100)
                 big.Location = New Point(-50, -50)
                 Pump(200)
                 Assert.Equal(Screen.AllScreens(0).Bounds.Location, big.Location)
                 big.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub LoginShowsAgentAndPositionAndKeepsOnlyThatPositionsTasks()
        OnUi(Sub()
                 StartProgram(Tuesday0958)
                 Dim main = My.Forms.frmMain
                 ' doLogin opens the login dialog modally; Answer picks agent BRT and position
                 ' Previ and confirms.
                 Answer(Of frmLogin)(AddressOf doLogin, Sub(d)
                                                            d.cbAgents.Text = "BRT"
                                                            d.radPrevi.Checked = True
                                                            d.OK.PerformClick()
                                                        End Sub)
                 ' Both the menu item and the surface button show the agent with the chosen
                 ' position in brackets.
                 Assert.Equal("BRT (Previ)", main.tsmiLogin.Text)
                 Assert.Equal("BRT (Previ)", My.Forms.frmSurface.btnLogin.Text)
                 ' Of the five shipped tasks, three remain after the position filter.
                 Assert.Equal(3, main.flpTasksMain.Controls.Count)

                 ' Logging out restores the menu text and the full list of five tasks.
                 Answer(Of frmLogin)(AddressOf doLogin, Sub(d) d.btnLogout.PerformClick())
                 Assert.Equal("Log In...", main.tsmiLogin.Text)
                 Assert.Equal(5, main.flpTasksMain.Controls.Count)
             End Sub)
    End Sub

    <Fact>
    Public Sub SpecialTaskOkAppendsItsLineToTheDaysArchive()
        OnUi(Sub()
                 StartProgram(Tuesday0958)
                 ' With the clock stopped, the time stays at 09:58:50, which is the time written
                 ' into the archive line below.
                 timeOverrideStopwatch.Reset()
                 loggedAgentStr = "ALM"
                 ' The first extra-task button, SIGMET in the shipped order, opens its dialog, and
                 ' OK records the task.
                 Answer(Of frmExtraTask)(Sub() RaiseClick(My.Forms.frmMain.flpSpecialMain.Controls(0)), Sub(d) d.btnExtraTaskOk.PerformClick())
                 Dim cancelled As Boolean
                 ' The second button, AIRMET, is cancelled. The dialog's cancelled flag is read
                 ' inside the answer, while the dialog is still at hand.
                 Answer(Of frmExtraTask)(Sub() RaiseClick(My.Forms.frmMain.flpSpecialMain.Controls(1)),
                                         Sub(d)
                                             d.btnCancel.PerformClick()
                                             cancelled = d.cancelled
                                         End Sub)
                 Assert.True(cancelled)
                 ' Only the confirmed task is archived. Its tag uses the minute of the clock and
                 ' the code SIG, and the line ends after the agent.
                 Assert.Equal({"E; 15_12_2026_09:58_SIG; 15.12.2026 09:58:50; ALM; "}, ArchiveLines(CDate(Tuesday0958)))
             End Sub)
    End Sub

    <Fact>
    Public Sub TaskManagerAddsATaskAndSavesAListThatReadsBack()
        OnUi(Sub()
                 StartProgram(Tuesday0958)
                 Answer(Of frmTaskManager)(Sub() My.Forms.frmMain.TaskManagerToolStripMenuItem.PerformClick(),
                                           Sub(d)
                                               ' Selecting the third task and then pressing Clear
                                               ' empties the fields. The new task is built from
                                               ' what is typed next, saved as a new entry, and then
                                               ' the whole list is saved to taskFile.
                                               d.lbTasks.SelectedIndex = 2
                                               d.btnClear.PerformClick()
                                               d.tbTaskDescription.Text = "Radar check"
                                               d.tbCode.Text = "RAD"
                                               d.radBrief.Checked = True
                                               d.tbTimes.Text = "07:00, 19:00"
                                               d.btnSaveAsNew.PerformClick()
                                               d.btnSaveList.PerformClick()
                                               d.Close()
                                           End Sub)
                 ' The saved file is read back line by line through clsTask, the same way the
                 ' program reads it.
                 Dim saved = IO.File.ReadAllLines(taskFile).Select(Function(l) New clsTask(l)).ToList()
                 ' The five shipped tasks plus the new one make six, and none of them parses with
                 ' an error.
                 Assert.Equal(6, saved.Count)
                 Assert.All(saved, Sub(t) Assert.False(t.hasError))
                 Dim radar = saved.Last()
                 ' Position B comes from the briefer radio button. The 30 minutes and all seven
                 ' weekdays are what the new task gets without being typed.
                 Assert.Equal({"RAD", "B", "30"}, {radar.code, radar.position, CStr(radar.minutes)})
                 Assert.Equal({"07:00", "19:00"}, radar.times)
                 Assert.Equal(7, radar.weekdays.Count)
                 Assert.Equal(clsTask.TaskTypeEnum.taskType_Normal, CType(radar.type, clsTask.TaskTypeEnum))
                 ' The task selected before Clear is still saved with its own vigilance type.
                 Assert.Equal(clsTask.TaskTypeEnum.taskType_vigilance, CType(saved(2).type, clsTask.TaskTypeEnum))
             End Sub)
    End Sub

    <Fact>
    Public Sub PoiManagerSavesAChangedPoiAndTheShownPoisAreRebuilt()
        OnUi(Sub()
                 StartProgram(Tuesday0958)
                 Dim refused As String = Nothing
                 Answer(Of frmPOI)(Sub() My.Forms.frmMain.POIManagerToolStripMenuItem.PerformClick(),
                                   Sub(d)
                                       ' The second POI gets a new comment and is changed; then
                                       ' the third POI is deleted.
                                       d.lbPOI.SelectedIndex = 1
                                       d.tbComment.Text = "Finish moved"
                                       d.btnChangePoiData.PerformClick()
                                       d.lbPOI.SelectedIndex = 2
                                       d.btnDeletePOI.PerformClick()
                                       ' After Clear there is no POI to change, and a bad hour is refused.
                                       d.lbPOI.SelectedIndex = 0
                                       d.btnPoiClear.PerformClick()
                                       d.tbName.Text = "Late show"
                                       d.tbLatitude.Text = "49,5"
                                       d.tbLongitude.Text = "6,1"
                                       d.btnChangePoiData.PerformClick()
                                       d.tbStartHour.Text = "25:00"
                                       ' Saving with hour 25:00 is refused with a message box;
                                       ' AnswerMessageBox presses OK and returns the box's text.
                                       refused = AnswerMessageBox(Sub() d.btnPoiSaveAsNew.PerformClick())
                                       d.btnSaveList.PerformClick()
                                       d.Close()
                                   End Sub)
                 Assert.Equal("There are one or more error in the data", refused)
                 Dim saved As New clsPoiList(poiFileName)
                 ' The saved file holds only the two remaining POIs; neither the deleted POI nor
                 ' the refused "Late show" reached it.
                 Assert.Equal({"Open air concert", "Cycling race"}, saved.poi.Select(Function(p) p.name))
                 Assert.Equal("Finish moved", saved.poi(1).comment)
                 ' The in-memory list carries the change as well, and the shown POIs are rebuilt
                 ' from it: two active and none upcoming.
                 Assert.Equal("Finish moved", myPoiList.poi(1).comment)
                 Assert.Equal(2, activePoi.Count)
                 Assert.Empty(upcomingPoiMins)
             End Sub)
    End Sub

    <Fact>
    Public Sub ActivePoisGetAPanelEachAndUpcomingOnesAreCounted()
        OnUi(Sub()
                 StartProgram(Tuesday0958)
                 timeOverrideStopwatch.Reset()
                 Dim list As New clsPoiList
                 ' Relative to the stopped clock, "Now" started an hour ago and ends in 90
                 ' minutes, "Later" starts in 150 minutes, and "Over" ended an hour ago.
                 list.poi.Add(New clsPoi With {.name = "Now", .provider = "M", .startDate = getTime().AddHours(-1), .endDate = getTime().AddMinutes(90)})
                 list.poi.Add(New clsPoi With {.name = "Later", .provider = "C", .startDate = getTime().AddMinutes(150), .endDate = getTime().AddDays(1)})
                 list.poi.Add(New clsPoi With {.name = "Over", .provider = "C", .startDate = getTime().AddDays(-2), .endDate = getTime().AddHours(-1)})
                 ' The active list is emptied first, so recheckPoiList builds it afresh from this
                 ' list alone.
                 killActivePoiList()
                 recheckPoiList(list)

                 Dim surface = My.Forms.frmSurface
                 ' Only "Now" is active. "Later" counts as upcoming, and its 150 minutes show on
                 ' the surface as 2 h.
                 Assert.Equal(1, activePoi.Count)
                 Assert.Equal(1, My.Forms.frmMain.flpPoiMain.Controls.Count)
                 Assert.Equal("Upcoming events: 1 (2 h)", surface.lblUpcomingEvents.Text)
                 Dim panel As Control = surface.flpPoiDetails.Controls(0)
                 Dim texts = panel.Controls.Cast(Of Control).Select(Function(c) c.Text).ToList()
                 Assert.Contains("Now", texts)
                 ' The end label gives the minutes left, 90, on a second line.
                 Assert.Contains("End:" & vbCrLf & "90 m", texts)

                 ' The button labelled with the POI's number toggles the POI's display: after the
                 ' click the POI is hidden and the button shows X.
                 Dim number = panel.Controls.OfType(Of Button)().First(Function(b) b.Text = "1")
                 RaiseClick(number)
                 Assert.False(activePoi(0).shown)
                 Assert.Equal("X", number.Text)
                 Dim radius = panel.Controls.OfType(Of Button)().First(Function(b) b.Text = "0 km")
                 ' A left mouse-up on the radius button, which starts at 0 km, raises the drawn
                 ' radius by one step from the settings.
                 Raise(radius, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                 Assert.Equal(settings.displayPoiRadiusStepKm, activePoi(0).draw_radiusKm)
             End Sub)
    End Sub

    <Fact>
    Public Sub ConfirmedCallIsAddedToTheContactAndSaved()
        OnUi(Sub()
                 StartProgram(Tuesday0958)
                 ' The call button in the first POI panel opens frmContactCall without blocking,
                 ' so the dialog is found among the open forms.
                 Dim callButton = My.Forms.frmMain.flpPoiMain.Controls(0).Controls.OfType(Of Button)().First(Function(b) b.Name = "btnContactCallMain")
                 RaiseClick(callButton)
                 Dim dialog = Application.OpenForms.OfType(Of frmContactCall)().Single()
                 dialog.tbContactCallDescription.Text = "called back"
                 dialog.btnConfirmCall.PerformClick()
                 ' Confirming empties the description box, ready for the next call.
                 Assert.Equal("", dialog.tbContactCallDescription.Text)
                 dialog.Close()
                 ' The POI file is read again. The first contact of the first POI keeps its
                 ' shipped event and gains the new one.
                 Dim events = New clsPoiList(poiFileName).poi(0).contacts(0).contactEvent
                 Assert.Equal({"Forecast sent", "called back"}, events.Select(Function(e) e.comment))
                 ' The call is dated to the minute of the clock; the seconds are not kept.
                 Assert.Equal(CDate("15.12.2026 09:58"), events(1).contactDate)
             End Sub)
    End Sub

    <Fact>
    Public Sub SurfaceShowsTheMapWithMarkersThatHighlightUnderTheMouse()
        OnUi(Sub()
                 StartProgram(Tuesday0958)
                 ' An empty screen number shows the surface on the first screen.
                 My.Forms.frmMain.tsmtbScreenNumber.Text = ""
                 ' The menu item shows the surface. After pumping, display.png must exist in the
                 ' temp folder that UseFreshData set as backup_Underlay_Folder.
                 My.Forms.frmMain.ShowMainSurfaceToolStripMenuItem.PerformClick()
                 Dim surface = My.Forms.frmSurface
                 Pump(300)
                 Assert.True(surface.Visible)
                 Assert.True(IO.File.Exists(Root & "/temp/display.png"))
                 Assert.NotNull(surface.picMapPoi.Image)

                 Dim poi = activePoi(0).ref_Poi
                 ' The marker's pixel position is derived from the POI's latitude and longitude
                 ' through myPoiPic.
                 Dim marker As Point = myPoiPic.getPixelCoordinates(New PointF(poi.latitude, poi.longitude))
                 ' A point 10 pixels right of and 10 pixels above the marker counts as over the
                 ' POI, and mouseOverPoi reports 1 for activePoi(0). A point 20 pixels to the
                 ' right is outside and gives -1.
                 Raise(surface.picMapPoi, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, marker.X + 10, marker.Y - 10, 0))
                 Assert.Equal(1, mouseOverPoi)
                 Raise(surface.picMapPoi, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, marker.X + 20, marker.Y, 0))
                 Assert.Equal(-1, mouseOverPoi)

                 ' A bad general flow clears the flow that was drawn.
                 Dim typeFlow = Sub(flow As String) Answer(Of Form)(Sub() surface.btnMapWind.PerformClick(),
                                                                    Sub(box)
                                                                        box.Controls.OfType(Of TextBox)().Single().Text = flow
                                                                        box.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                                                                    End Sub, "Form")
                 ' "27005" is read as direction 270 and speed 5: the button shows 270°5KT and
                 ' mapWind holds width 270 and height 5.
                 typeFlow("27005")
                 Assert.Equal({"270°5KT", "{Width=270, Height=5}"}, {surface.btnMapWind.Text, surface.mapWind.ToString()})
                 ' "999xx" is refused, and both the caption and mapWind go back to their empty
                 ' state.
                 typeFlow("999xx")
                 Assert.Equal({"General flow", "{Width=0, Height=0}"}, {surface.btnMapWind.Text, surface.mapWind.ToString()})

                 ' A map that cannot be shown is logged and the map is painted again, also
                 ' before any POI list exists.
                 displayUnderImage(5)
                 ' After the failing call for map 5 (the shipped list has a single map), the
                 ' redraw flag must be clear again.
                 Assert.False(redrawingUnderLay)
                 activePoi = Nothing
                 Using g As Graphics = surface.picMapPoi.CreateGraphics()
                     Raise(surface.picMapPoi, "OnPaint", New PaintEventArgs(g, surface.picMapPoi.ClientRectangle))
                 End Using

                 ' The close button must leave the surface hidden.
                 surface.btnClose.PerformClick()
                 Assert.False(surface.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub MeteoAlarmLevelsAreReadForTodayAndTomorrow()
        OnUi(Sub()
                 StartProgram(Tuesday0958)
                 ' The alerts file starts with a separator line, an update line and a header. Each
                 ' data row flags north or south and gives the level, the type and the validity
                 ' period.
                 IO.File.WriteAllText(Root & "/data/maps/fr_data_alerts.csv",
                                      "sep=;" & vbLf & "update;15-12-2026 08:00:00" & vbLf &
                                      "north;south;id;time;location;level;type;validday;start;stop;region" & vbLf &
                                      "true;false;1;08:00;N;orange;wind;;2026-12-15 06:00;2026-12-15 18:00;N" & vbLf &
                                      "false;true;2;08:00;S;red;rain;;2026-12-16 06:00;2026-12-16 18:00;S" & vbLf &
                                      "true;false;3;08:00;N;yellow;snow;;2026-12-17 06:00;2026-12-17 18:00;N" & vbLf &
                                      "false;true;4;08:00;S;yellow;rain;;2026-12-14 06:00;2026-12-17 18:00;S" & vbLf)
                 ' checkAvisTrigger reads the file for the clock's day, 15 December, and the day
                 ' after.
                 checkAvisTrigger()
                 ' The expected values fit yellow 1, orange 2 and red 3, in the order today north,
                 ' today south, tomorrow north, tomorrow south. North today is orange; south today
                 ' is the yellow row valid from the 14th to the 17th; north tomorrow has no alert;
                 ' south tomorrow takes red over the yellow that is also valid.
                 Assert.Equal({2, 1, 0, 3}, currentAvis)
                 Assert.NotNull(My.Forms.frmSurface.picAvisTomorrowS.Image)
             End Sub)
    End Sub

    <Fact>
    Public Sub AerodromeWarningsStillValidAreShown()
        OnUi(Sub()
                 StartProgram()
                 ' The warnings give their validity as day, hour and minute on the UTC day, so the
                 ' real clock's UTC day is used; the program starts without an override here.
                 Dim utcDay As String = Date.UtcNow.ToString("dd")
                 ' The file goes under a year folder, then a month-year folder, with a file named
                 ' after the day.
                 Dim folder As String = Root & "/data/aerodromeWarnings/" & getTime().ToString("yyyy") & "/" & getTime().ToString("MM-yyyy")
                 IO.Directory.CreateDirectory(folder)
                 ' The first warning is valid until 23:59 today. The second ended at 00:00, so
                 ' only one warning is kept.
                 IO.File.WriteAllLines(folder & "/" & getTime().ToString("dd.MM.yyyy") & "_AERWAR.txt",
                                       {"ELLX AD WRNG 1 VALID " & utcDay & "0000/" & utcDay & "2359 SFC WSPD 30KT",
                                        "ELLX AD WRNG 2 VALID " & utcDay & "0000/" & utcDay & "0000 FG"})
                 checkForAerodromeWarnings()
                 Assert.Equal(1, aerodromeWarning.Count)
                 ' The label shows the kept warning from "VALID" onwards, prefixed by "...".
                 Assert.Equal("...VALID " & utcDay & "0000/" & utcDay & "2359 SFC WSPD 30KT", My.Forms.frmSurface.lblAerodromeWarning.Text)
                 ' A shown warning gives its row of the surface layout a height of 48.
                 Assert.Equal(48, My.Forms.frmSurface.tlpPoiAndMessage.RowStyles(2).Height)
             End Sub)
    End Sub

    <Fact>
    Public Sub MapManagerPreviewsAndSavesANewMapAndTheSurfaceListFollows()
        OnUi(Sub()
                 StartProgram(Tuesday0958)
                 Dim previewed As Boolean
                 Dim messages As New List(Of String)
                 Dim keptAfterBadData As New List(Of String)
                 Answer(Of frmMapManager)(Sub() My.Forms.frmMain.MapManagerToolStripMenuItem.PerformClick(),
                                          Sub(d)
                                              ' Saving with no map selected is refused with "No
                                              ' map selected".
                                              messages.Add(AnswerMessageBox(Sub() d.btnSaveMapData.PerformClick()))
                                              d.lbMaps.SelectedIndex = 0
                                              ' Selecting the shipped map loads its fields and
                                              ' draws a preview.
                                              previewed = d.picPreview.Image IsNot Nothing
                                              ' Bad data is refused, and the list and the fields stay as they were;
                                              ' a click on the picture still previews the last good map.
                                              d.tbTopBorder.Text = "ten"
                                              ' "ten" is not a number, so Preview, Save, and Add
                                              ' as new after Clear each give the data error
                                              ' message.
                                              messages.Add(AnswerMessageBox(Sub() d.btnPreview.PerformClick()))
                                              RaiseClick(d.picPreview)
                                              messages.Add(AnswerMessageBox(Sub() d.btnSaveMapData.PerformClick()))
                                              ' The refused text stays in the field, and the list
                                              ' still holds only the shipped map.
                                              keptAfterBadData.Add(d.tbTopBorder.Text)
                                              d.btnClearFields.PerformClick()
                                              messages.Add(AnswerMessageBox(Sub() d.btnAddAsNewMap.PerformClick()))
                                              keptAfterBadData.AddRange(d.lbMaps.Items.Cast(Of String))
                                              ' Deselecting and then reselecting the map reloads
                                              ' its fields from the list.
                                              d.lbMaps.SelectedIndex = -1
                                              d.lbMaps.SelectedIndex = 0
                                              ' With a valid border of 12, the preview, save,
                                              ' rename and add-as-new steps give two maps with the
                                              ' same border, which Save list writes to mapsFile.
                                              d.tbTopBorder.Text = "12"
                                              d.btnPreview.PerformClick()
                                              RaiseClick(d.picPreview)
                                              d.btnSaveMapData.PerformClick()
                                              d.tbProductName.Text = "Second map"
                                              d.btnAddAsNewMap.PerformClick()
                                              d.btnSaveList.PerformClick()
                                              d.Close()
                                          End Sub)
                 Assert.True(previewed)
                 Assert.Equal({"No map selected"}.Concat(Enumerable.Repeat("There are one or more error in the data", 3)), messages)
                 Assert.Equal({"ten", "Sample map"}, keptAfterBadData)
                 Dim saved = New clsMercatorMapLimitsList(mapsFile).maps
                 Assert.Equal({"Sample map", "Second map"}, saved.Select(Function(m) m.productName))
                 Assert.Equal({12, 12}, saved.Select(Function(m) m.borderTopPixels))
                 ' The surface's map list follows the saved list.
                 Assert.Equal({"Sample map", "Second map"}, My.Forms.frmSurface.cbUnderLay.Items.Cast(Of String))
             End Sub)
    End Sub

    <Fact>
    Public Sub SettingsShowsAndSavesTheFileAndWarnsOfAMissingMapsFolder()
        OnUi(Sub()
                 StartProgram(Tuesday0958)
                 Dim shown As String = Nothing
                 Dim warnings As New List(Of Boolean)
                 Answer(Of frmSettings)(Sub() My.Forms.frmMain.SettingsToolStripMenuItem.PerformClick(),
                                        Sub(d)
                                            ' The box shows the shipped value 10, and with the
                                            ' shipped maps folder the missing-folder label is
                                            ' hidden.
                                            shown = d.tbtaskDoneRemainingSeconds.Text
                                            warnings.Add(d.lblFolderNotFound.Visible)
                                            d.tbtaskDoneRemainingSeconds.Text = "25"
                                            ' 25 is saved. Typing a folder that does not exist
                                            ' then shows the label at once, with no save.
                                            d.tbnSaveSettings.PerformClick()
                                            d.tbLucaMapFolder.Text = Root & "/nowhere"
                                            warnings.Add(d.lblFolderNotFound.Visible)
                                            d.Close()
                                        End Sub)
                 Assert.Equal("10", shown)
                 Assert.Equal({False, True}, warnings)
                 ' Reading the settings file again returns 25.
                 Assert.Equal(25, New clsSettings(settingsFileName).taskDoneRemainingSeconds)
             End Sub)
    End Sub

    <Fact>
    Public Sub WindowMinimizesGoesToTheTrayAndComesBackAndAsksBeforeExit()
        OnUi(Sub()
                 ' Only the data is prepared; the window is shown without starting the program.
                 UseFreshData()
                 Dim main = My.Forms.frmMain
                 main.Show()
                 Pump(200)
                 ' Minimizing, then sending the window to the tray, hides it; a double click on
                 ' the tray icon shows it again.
                 main.btnMinimize.PerformClick()
                 Assert.Equal(FormWindowState.Minimized, main.WindowState)
                 main.WindowState = FormWindowState.Normal
                 main.btnToTray.PerformClick()
                 Assert.False(main.Visible)
                 Raise(main.notIcon, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
                 Assert.True(main.Visible)

                 ' Exit asks first; answering No leaves the program running, so
                 ' ProgramCloseFromInside stays false.
                 Dim question As String = AnswerMessageBox(Sub() main.btnExit.PerformClick(), "No")
                 Assert.Equal("Do you really want to exit ?", question)
                 Assert.False(ProgramCloseFromInside)
                 main.Hide()
             End Sub)
    End Sub

    <Fact>
    Public Sub ManualMenuOpensTheShippedManualInTheViewer()
        OnUi(Sub()
                 UseFreshData()
                 ' The menu item opens the shipped PDF manual. The search below runs on the test
                 ' thread, so the window thread stays free.
                 My.Forms.frmMain.IMETWFMToolStripMenuItem.PerformClick()
             End Sub)
        ' The viewer that xdg-open starts names the manual on its command line.
        Dim manual As String = IO.Path.Combine(Application.StartupPath, "docu", "EVNOVEL-WFM.pdf")
        ' For up to 10 seconds, every 100 ms, each process's command line is read from /proc. The
        ' search looks for a process that names the manual but is not xdg-open itself.
        Dim viewers As New List(Of Process)
        Dim sw As Stopwatch = Stopwatch.StartNew()
        While viewers.Count = 0 AndAlso sw.ElapsedMilliseconds < 10000
            Threading.Thread.Sleep(100)
            For Each p In Process.GetProcesses()
                Dim commandLine As String = ""
                ' A process that ends between the listing and the read has no cmdline file any
                ' more. The IOException is ignored and that process is skipped.
                Try
                    commandLine = IO.File.ReadAllText("/proc/" & p.Id & "/cmdline")
                Catch ex As IO.IOException
                End Try
                If commandLine.Contains(manual) AndAlso Not commandLine.Contains("xdg-open") Then viewers.Add(p)
            Next
        End While
        ' Every viewer found is killed before the assertion, so none outlives a failed check.
        For Each p In viewers
            p.Kill()
        Next
        Assert.NotEmpty(viewers)
    End Sub
End Class
