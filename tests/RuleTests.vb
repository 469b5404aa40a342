''' <summary>
''' The rules, branches and error paths that the jobs rest on, related cases grouped.
''' </summary>
Public Class RuleTests

    ''' <summary>
    ''' A well-formed task line with eleven semicolon-separated fields. In order, the tests read
    ''' them as code, type, position, a seven-character weekday mask, comma-separated times, a UTC
    ''' flag, a number, start date, end date, name and explications.
    ''' </summary>
    Private Const Good As String = "TAF; 2; F; XX_____; 08:00, 14:00; U; 90; 01.12.2026; 31.12.2026; TAF check; Verify"

    <Fact>
    Public Sub TaskLineIsReadAndWrittenBackTheSame()
        ' As the asserts below show, the constructor trims each field, turns the mask "XX_____"
        ' into Monday and Tuesday, splits the times at the comma and reads "U" as UTC.
        Dim t As New clsTask(Good)
        Assert.False(t.hasError)
        Assert.Equal({"TAF", "F", "TAF check", "Verify"}, {t.code, t.position, t.name, t.explications})
        Assert.Equal(2, t.type)
        Assert.Equal("Monday,Tuesday", String.Join(",", t.weekdays))
        Assert.Equal({"08:00", "14:00"}, t.times)
        Assert.True(t.utc)
        Assert.Equal(CDate("31.12.2026"), t.dateEnd)

        ' Parsing outString again must give an equal task, so reading and writing a line are each
        ' other's inverse.
        Dim back As New clsTask(CStr(t.outString))
        Assert.False(back.hasError)
        Assert.True(back.isSameAs(t))
        Assert.Equal(t.type, back.type)
    End Sub

    ''' <summary>
    ''' Each case breaks one part of the format. The cases are ten fields, twelve fields, a
    ''' non-numeric type, a two-character weekday mask, empty times, a non-numeric number field, an
    ''' impossible start date (day 32) and an end date that is not a date.
    ''' </summary>
    <Theory>
    <InlineData("TAF; 2; F; E; 08:00; U; 90; -; -; TAF check")>
    <InlineData("TAF; 2; F; E; 08:00; U; 90; -; -; TAF check; Verify; more")>
    <InlineData("TAF; two; F; E; 08:00; U; 90; -; -; TAF check; Verify")>
    <InlineData("TAF; 2; F; XX; 08:00; U; 90; -; -; TAF check; Verify")>
    <InlineData("TAF; 2; F; E; ; U; 90; -; -; TAF check; Verify")>
    <InlineData("TAF; 2; F; E; 08:00; U; ninety; -; -; TAF check; Verify")>
    <InlineData("TAF; 2; F; E; 08:00; U; 90; 32.12.2026; 31.12.2026; TAF check; Verify")>
    <InlineData("TAF; 2; F; E; 08:00; U; 90; 01.12.2026; never; TAF check; Verify")>
    Public Sub TaskLinesThatBreakTheFormatAreRejectedAndSkipped(line As String)
        Assert.True(New clsTask(line).hasError)
        ' Reading the file still returns True while the bad line is dropped, so one broken line
        ' does not stop the good one before it from loading.
        OnUi(Sub()
                 UseFreshData()
                 IO.File.WriteAllLines(taskFile, {Good, line})
                 Assert.True(readTasks(taskFile))
                 Assert.Equal({"TAF"}, myTasks.Select(Function(t) t.code))
             End Sub)
    End Sub

    <Fact>
    Public Sub CityAndExtraTaskLinesThatBreakTheFormatAreLeftOut()
        ' Spaces around fields are trimmed. The CStr comparison with "49,12" depends on the
        ' current culture writing a decimal comma.
        Dim city As New clsCity(" Metz ; 49,12 ; 6,18 ")
        Assert.False(city.hasError)
        Assert.Equal({"Metz", "49,12", "6,18"}, {city.name, CStr(city.latitude), CStr(city.longitude)})
        ' A city line needs exactly three fields and numeric coordinates.
        Assert.True(New clsCity("Metz;49,12").hasError)
        Assert.True(New clsCity("Metz;north;6,18").hasError)

        OnUi(Sub()
                 UseFreshData()
                 Dim logged = UseFreshLog()
                 ' The second city line fails on its latitude, so only the first one ends up in
                 ' myCities.
                 IO.File.WriteAllLines(citiesFileName, {"Metz;49,12;6,18", "Metz;north;6,18"})
                 readCities(citiesFileName)
                 Assert.Equal(1, myCities.Count)
                 ' The extra-tasks reader returns False when any line lacks the separator, and it
                 ' logs the function name.
                 IO.File.WriteAllLines(extraTasksFile, {"SIG;SIGMET", "no separator"})
                 Assert.False(readExtraTasks(extraTasksFile))
                 Assert.Contains("Function: readExtraTasks", logged())
             End Sub)
    End Sub

    ''' <summary>
    ''' secondsLeft is the due time minus the frozen now. The cases probe each boundary. At -3601
    ''' the task is too late. From -3600 through -1801 it is overdue with a reminder. At -1800 it is
    ''' overdue with no reminder. From 0 to 599 it is a warning, and at 600 it is OK. Each status
    ''' has its own background colour.
    ''' </summary>
    <Theory>
    <InlineData(-3601, TaskStatus_TooLate, True, 255, 0, 0)>
    <InlineData(-3600, TaskStatus_Overdue, True, 255, 128, 128)>
    <InlineData(-1801, TaskStatus_Overdue, True, 255, 128, 128)>
    <InlineData(-1800, TaskStatus_Overdue, False, 255, 128, 128)>
    <InlineData(0, TaskStatus_WarningTime, False, 255, 255, 192)>
    <InlineData(599, TaskStatus_WarningTime, False, 255, 255, 192)>
    <InlineData(600, TaskStatus_OK, False, 238, 238, 238)>
    Public Sub TaskStatusFollowsTheTimeLeft(secondsLeft As Integer, status As Integer, needsReminder As Boolean, r As Integer, g As Integer, b As Integer)
        OnUi(Sub()
                 UseFreshLog()
                 ' Freezes the program clock at timeSet. The new Stopwatch is created but not
                 ' started.
                 timeOverride = True
                 timeSet = CDate("16.12.2026 10:00:00")
                 timeOverrideStopwatch = New Stopwatch
                 ' The due time is built from timeSet, so the seconds between it and the frozen
                 ' clock are exactly secondsLeft.
                 Dim task As New clsTaskReminder(New FlowLayoutPanel, New FlowLayoutPanel, 0, "tag", 0, "Task", "", timeSet.AddSeconds(secondsLeft), 30)
                 Assert.Equal(status, task.status)
                 Assert.Equal(needsReminder, task.needsReminder)
                 Assert.Equal(Color.FromArgb(r, g, b), task.backcolor)

                 ' A result that an agent chose is kept whatever the time.
                 task.status = TaskStatus_ProblemOccured
                 ' Recomputing the status must leave a problem status set by the agent untouched,
                 ' even though the time rule would give another value.
                 task.setTaskStatus()
                 Assert.Equal(TaskStatus_ProblemOccured, task.status)
                 ' Switches the override off again so that later tests run on the real clock.
                 timeOverride = False
             End Sub)
    End Sub

    <Fact>
    Public Sub OnlyCompleteTaskLinesOfTodayAndTomorrowCountAsArchived()
        OnUi(Sub()
                 UseFreshData()
                 UseFreshLog()
                 Dim today As Date = getTime()
                 IO.Directory.CreateDirectory(getTaskArchiveFolder(today))
                 ' Today's archive holds three lines. The first starts with "E" rather than "T".
                 ' The second is a "T" line with only six fields. Only the third, with seven
                 ' fields, is complete.
                 IO.File.WriteAllLines(getTaskArchiveFileName(today), {"E; special; 16.12.2026 10:00:00; ALM; ", "T; short; a; b; c; d", "T; complete; a; b; c; d; e"})
                 IO.Directory.CreateDirectory(getTaskArchiveFolder(today.AddDays(1)))
                 ' Tomorrow's archive file is searched as well, so a task archived there also
                 ' counts.
                 IO.File.WriteAllLines(getTaskArchiveFileName(today.AddDays(1)), {"T; tomorrow; a; b; c; d; e"})
                 ' -1 is the index returned when no matching complete task line is found.
                 Assert.Equal(-1, getArchivedTaskIndex("special"))
                 Assert.Equal(-1, getArchivedTaskIndex("short"))
                 Assert.True(isTaskArchived("complete"))
                 Assert.True(isTaskArchived("tomorrow"))
             End Sub)
    End Sub

    <Fact>
    Public Sub PoiFileEntriesThatFailAreLoggedAndLeftOut()
        OnUi(Sub()
                 UseFreshData()
                 Dim logged = UseFreshLog()
                 ' The file mixes entries that must be kept, entries that must be skipped and
                 ' entries that must be logged. version and color are unknown attributes, and note
                 ' and email are unknown child nodes. It also holds an empty telephone entry, a
                 ' contact event with an unreadable date, and a second POI whose start date cannot
                 ' be read.
                 IO.File.WriteAllText(poiFileName,
                     "<poilist version=""2""><note/>" &
                     "<poi name=""Kept"" latitude=""49.6"" longitude=""6.1"" provider=""M"" startdate=""01.12.2026 00:00"" enddate=""31.12.2026 00:00"" color=""red"">" &
                     "<poicontact name=""Office"" fonction=""first""><telephone><telephone_data>1</telephone_data><telephone_data></telephone_data></telephone><email/>" &
                     "<contacteventlist><contactevent contactdate=""someday"" comment=""bad""/><contactevent contactdate=""02.12.2026 10:00"" comment=""ok""/></contacteventlist></poicontact></poi>" &
                     "<poi name=""Dropped"" startdate=""someday""/></poilist>")
                 Dim list As New clsPoiList(poiFileName)
                 ' Unknown attributes and nodes are only logged; the list as a whole still loads
                 ' without an error.
                 Assert.False(list.hasError)
                 Assert.Equal({"Kept"}, list.poi.Select(Function(p) p.name))
                 Dim contact = list.poi(0).contacts.Single()
                 ' The empty telephone_data element is left out of the contact data.
                 Assert.Equal({"1"}, contact.contactdata)
                 ' The contact event with date "someday" is dropped, while the one with a valid
                 ' date is kept.
                 Assert.Equal({"ok"}, contact.contactEvent.Select(Function(e) e.comment))
                 Dim log As String = logged()
                 ' Each failing part logs its own class and function. A bad child entry is logged
                 ' by its own loader and then left out.
                 For Each expected In {"clspoilist.loadfromXMLnode: Invalid attribute name found:version", "clspoilist.loadfromXMLnode: Invalid child node name found:note",
                                       "clspoi.loadfromXMLnode: Invalid attribute name found:color", "clspoicontact.loadfromXMLnode(3): Invalid child node name found:email",
                                       "Function: clsPoiContactEvent.loadfromXMLnode", "Function: clspoi.loadfromXMLnode"}
                     Assert.Contains(expected, log)
                 Next
                 ' A file that does not exist sets hasError on the list instead of throwing.
                 Assert.True(New clsPoiList(Root & "/data/missing.xml").hasError)
             End Sub)
    End Sub

    <Fact>
    Public Sub MapAndSettingsEntriesThatFailAreLoggedAndLeftOut()
        OnUi(Sub()
                 UseFreshData()
                 Dim logged = UseFreshLog()
                 ' Only the first map is valid. The second writes its picture size without the
                 ' space between width and height, and the third has a non-numeric border.
                 IO.File.WriteAllText(mapsFile,
                     "<mercatormaplimitslist><note/>" &
                     "<mercatormaplimits productname=""Good"" picturesize=""800 600"" maptoplatitude=""50.5""/>" &
                     "<mercatormaplimits productname=""No space"" picturesize=""800x600""/>" &
                     "<mercatormaplimits productname=""Not a number"" bordertoppixels=""ten""/></mercatormaplimitslist>")
                 Dim maps As New clsMercatorMapLimitsList(mapsFile)
                 Assert.Equal({"Good"}, maps.maps.Select(Function(m) m.productName))
                 Assert.Equal(50.5F, maps.maps(0).mapTopLatitude)
                 ' mapRatio is height over width of the picture size: 600 / 800 = 0.75.
                 Assert.Equal(0.75F, maps.maps(0).mapRatio)
                 Assert.Contains("clsmercatormaplimitslist.loadfromXMLnode: Invalid child node name found:note", logged())

                 ' An unknown attribute in settings is logged and skipped, and the known value is
                 ' still read.
                 IO.File.WriteAllText(settingsFileName, "<settings tasklatedisplayminutes=""45"" theme=""dark""/>")
                 Dim kept As New clsSettings(settingsFileName)
                 Assert.False(kept.hasError)
                 Assert.Equal(45, kept.taskLateDisplayMinutes)
                 Assert.Contains("clssettings.loadfromXMLnode: Invalid attribute name found:theme", logged())
                 IO.File.WriteAllText(settingsFileName, "<settings tasklatedisplayminutes=""abc""/>")
                 ' A non-numeric value for a known setting makes the whole settings object fail.
                 Assert.True(New clsSettings(settingsFileName).hasError)
             End Sub)
    End Sub

    <Fact>
    Public Sub PoiAndMapFilesReadTheSameUnderACultureWithADecimalPoint()
        OnUi(Sub()
                 UseFreshData()
                 UseFreshLog()
                 Dim culture = Threading.Thread.CurrentThread.CurrentCulture
                 ' Switches to a culture that uses a decimal point, to show that the files are
                 ' parsed without regard to the current culture. The expected values come from the
                 ' files that UseFreshData writes.
                 Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
                 Try
                     Dim map = New clsMercatorMapLimitsList(mapsFile).maps(0)
                     Assert.Equal({50.5F, 49.0F, 5.0F, 7.0F}, {map.mapTopLatitude, map.mapBottomLatitude, map.mapLeftLongitude, map.mapRightLongitude})
                     Dim poi = New clsPoiList(poiFileName).poi(0)
                     Assert.Equal({49.61F, 6.13F}, {poi.latitude, poi.longitude})
                     Assert.Equal(New Date(2026, 12, 1), poi.startDate)
                     Assert.Equal(New Date(2026, 12, 14, 9, 30, 0), poi.contacts(0).contactEvent.Single().contactDate)
                 Finally
                     ' Restored in Finally so that a failed assert cannot leave the thread culture
                     ' changed for later tests.
                     Threading.Thread.CurrentThread.CurrentCulture = culture
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub MapPixelsAndCoordinatesInvertEachOtherAndTheEdgesLandOnThePicture()
        OnUi(Sub()
                 ' 800 x 600 zoomed into 400 x 400: half size, 50 px free above and below.
                 Dim map As New clsMercatorMapLimitsList.clsMercatorMapLimits("Test", "test.png", New Size(800, 600), 20, 10, 30, 40, 50.5F, 49, 5, 7)
                 Dim box As New PictureBox With {.Size = New Size(400, 400), .SizeMode = PictureBoxSizeMode.Zoom}
                 Dim chart As New clsMapChartAssignment("Test", box, map)
                 Assert.Equal(0.5F, chart.zoomRatio)
                 Assert.Equal(New Point(15, 60), chart.getPixelCoordinates(New PointF(50.5F, 5)))
                 Assert.Equal(New Point(380, 345), chart.getPixelCoordinates(New PointF(49, 7)))
                 ' 730 is the picture width between the side borders (800 − 30 − 40), spread over
                 ' the 2 degrees of longitude from 5 to 7 and scaled by the zoom of 0.5.
                 Assert.Equal(730 / (2 * 71.56) * 0.5, CDbl(chart.getPixelPerkm()), 3)

                 For Each pixel In {New Point(15, 60), New Point(200, 200), New Point(379, 344)}
                     Dim gps As PointF = chart.getGPSCoordinates(pixel)
                     ' getGPSCoordinates returns longitude in X and latitude in Y.
                     ' getPixelCoordinates takes latitude first, so the two are swapped on the way
                     ' back.
                     Dim back As Point = chart.getPixelCoordinates(New PointF(gps.Y, gps.X))
                     ' One pixel of slack absorbs the rounding to whole pixels in each direction.
                     Assert.InRange(back.X, pixel.X - 1, pixel.X + 1)
                     Assert.InRange(back.Y, pixel.Y - 1, pixel.Y + 1)
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub TaskManagerRefusesATaskWithoutNameCodeUniqueCodeTimesOrPosition()
        OnUi(Sub()
                 StartProgram()
                 Dim messages As New List(Of String)
                 Answer(Of frmTaskManager)(Sub() My.Forms.frmMain.TaskManagerToolStripMenuItem.PerformClick(),
                     Sub(d)
                         d.lbTasks.SelectedIndex = 0
                         ' Each change breaks one required field on a copy of the first task.
                         ' Setting the code back to "TAF" reuses a code that already exists.
                         For Each change In New Action() {Sub() d.tbTaskDescription.Text = "",
                                                          Sub() d.tbCode.Text = "",
                                                          Sub() d.tbCode.Text = "TAF",
                                                          Sub() d.tbTimes.Text = "",
                                                          Sub() d.radPrevi.Checked = False}
                             ' Deselecting and reselecting reloads the form fields from the stored
                             ' task, so each case starts from a clean copy with the fresh code
                             ' "NEW".
                             d.lbTasks.SelectedIndex = -1
                             d.lbTasks.SelectedIndex = 0
                             d.tbCode.Text = "NEW"
                             change()
                             messages.Add(AnswerMessageBox(Sub() d.btnSaveAsNew.PerformClick()))
                         Next
                         ' Change needs a selected task; a changed task may keep its own code.
                         d.lbTasks.SelectedIndex = -1
                         d.tbTaskDescription.Text = "Unselected"
                         d.tbCode.Text = "NEW"
                         d.tbTimes.Text = "07:00"
                         d.radBrief.Checked = True
                         messages.Add(AnswerMessageBox(Sub() d.btnChangeTaskSettings.PerformClick()))
                         ' A selected task being changed may keep its own code, so this change
                         ' passes the uniqueness check and is stored.
                         d.lbTasks.SelectedIndex = 0
                         d.tbExplications.Text = "changed"
                         messages.Add(AnswerMessageBox(Sub() d.btnChangeTaskSettings.PerformClick()))
                         d.Close()
                     End Sub)
                 Assert.Equal({"Missing name", "Missing code", "Code must be unique", "Times missing", "No position selected", "No task selected", ""}, messages)
                 ' None of the refused saves added a task, and the accepted change reached the
                 ' first task.
                 Assert.Equal(5, myTasks.Count)
                 Assert.Equal("changed", myTasks(0).explications)
             End Sub)
    End Sub

    <Fact>
    Public Sub TaskDetailShowsTheTabOfItsTypeAndReturnsItsData()
        OnUi(Sub()
                 UseFreshData()
                 Dim verif As New frmTaskDetail(2, "TAF verification", "")
                 verif.Show()
                 ' Only the tab that matches the task type is left in the tab control; type 2
                 ' keeps tabVerif.
                 Assert.Equal({"tabVerif"}, verif.tabTaskSettings.TabPages.Cast(Of TabPage).Select(Function(p) p.Name))
                 verif.cbTAF.Checked = True
                 verif.cbTrend.Checked = True
                 ' Ticking items does not enable the done button; a result radio button has to be
                 ' chosen first.
                 Assert.False(verif.btnTaskDone.Enabled)
                 verif.radTaskProblem.Checked = True
                 verif.btnTaskDone.PerformClick()
                 ' Six flags, one for each checkbox of the tab. The TAF and trend boxes ticked
                 ' above give 1 in the first and third places.
                 Assert.Equal("1,0,1,0,0,0", verif.dataString)
                 Assert.Equal(frmTaskDetail.taskStatus_enum.taskStatus_Problem, verif.taskStatus)
                 verif.Close()

                 Dim vigilance As New frmTaskDetail(1, "Vigilance", "")
                 vigilance.Show()
                 vigilance.radOrange.Checked = True
                 vigilance.radTaskNotNeeded.Checked = True
                 vigilance.btnTaskDone.PerformClick()
                 ' For vigilance the data string holds one number for the chosen level; orange
                 ' gives "2".
                 Assert.Equal("2", vigilance.dataString)
                 Assert.Equal(frmTaskDetail.taskStatus_enum.taskStatus_NoNeeded, vigilance.taskStatus)
                 vigilance.Close()

                 Dim cancelled As New frmTaskDetail(5, "Bulletin", "")
                 cancelled.Show()
                 cancelled.btnTaskCancel.PerformClick()
                 ' Cancel only sets the cancelled flag, and the status stays unknown.
                 Assert.True(cancelled.cancelled)
                 Assert.Equal(frmTaskDetail.taskStatus_enum.taskStatus_Unknown, cancelled.taskStatus)
                 cancelled.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub TasksAndSpecialTasksNeedALogin()
        OnUi(Sub()
                 ' Starts the program with its clock set, but nobody logs in.
                 StartProgram("15.12.2026 09:58:50")
                 Dim main = My.Forms.frmMain
                 ' Clicks the inner control of the first task panel and then the first special
                 ' task. Both only show the login message.
                 Dim taskMessage As String = AnswerMessageBox(Sub() RaiseClick(main.flpTasksMain.Controls(0).Controls(1)))
                 Dim specialMessage As String = AnswerMessageBox(Sub() RaiseClick(main.flpSpecialMain.Controls(0)))
                 Assert.Equal("You have to log in to do this.", taskMessage)
                 Assert.Equal("You have to log in to do this.", specialMessage)
                 ' Without a login no detail form opens and nothing is written to today's archive.
                 Assert.Empty(Application.OpenForms.OfType(Of frmTaskDetail)())
                 Assert.Empty(ArchiveLines(getTime()))
             End Sub)
    End Sub

    <Fact>
    Public Sub PoiManagerAddsAContactOnlyWithContactData()
        OnUi(Sub()
                 StartProgram()
                 Dim refused As String = Nothing
                 Answer(Of frmPOI)(Sub() My.Forms.frmMain.POIManagerToolStripMenuItem.PerformClick(),
                                   Sub(d)
                                       d.lbPOI.SelectedIndex = 0
                                       ' Clears the data list of the contact being edited, so the
                                       ' first save attempt has no contact data.
                                       d.btnPoiContactsClearList.PerformClick()
                                       refused = AnswerMessageBox(Sub() d.btnPoiContactSaveAsNew.PerformClick())
                                       d.tbPoiContactName.Text = "Deputy"
                                       d.tbContactDataAdd.Text = "+352 000 009"
                                       d.btnPoiContactAddData.PerformClick()
                                       d.btnPoiContactSaveAsNew.PerformClick()
                                       ' Data typed for a next contact does not reach the saved one.
                                       d.btnPoiContactsClearList.PerformClick()
                                       d.tbContactDataAdd.Text = "+352 000 010"
                                       d.btnPoiContactAddData.PerformClick()
                                       d.btnChangePoiData.PerformClick()
                                       d.btnSaveList.PerformClick()
                                       d.Close()
                                   End Sub)
                 Assert.Equal("You need at least one contact information to enter a contact", refused)
                 ' Reloading from the file checks what was actually written, not just the
                 ' in-memory list.
                 Dim contacts = New clsPoiList(poiFileName).poi(0).contacts
                 Assert.Equal({"Site manager", "Deputy"}, contacts.Select(Function(c) c.name))
                 Assert.Equal({"+352 000 009"}, contacts(1).contactdata)
             End Sub)
    End Sub

    <Fact>
    Public Sub MeteoAlarmLevelsFallBackToNoneWithoutAFileOrForAnUnknownLevel()
        OnUi(Sub()
                 StartProgram("15.12.2026 09:58:50")
                 ' Non-zero levels are set first so the test can see that they are reset.
                 currentAvis = {3, 3, 3, 3}
                 ' With no alert file present, every level falls back to 0.
                 checkAvisTrigger()
                 Assert.Equal({0, 0, 0, 0}, currentAvis)
                 IO.File.WriteAllText(Root & "/data/maps/fr_data_alerts.csv",
                                      "sep=;" & vbLf & "update;15-12-2026 08:00:00" & vbLf & "header" & vbLf &
                                      "true;true;1;08:00;N;purple;wind;;2026-12-15 06:00;2026-12-16 18:00;N" & vbLf)
                 checkAvisTrigger()
                 Assert.Equal({0, 0, 0, 0}, currentAvis)
             End Sub)
    End Sub

    <Fact>
    Public Sub WithoutValidAerodromeWarningsTheRowIsHidden()
        OnUi(Sub()
                 StartProgram()
                 ' The data written by StartProgram holds no valid aerodrome warning.
                 checkForAerodromeWarnings()
                 Assert.Empty(aerodromeWarning)
                 ' The warning row is collapsed to zero height, and the label shows "-".
                 Assert.Equal(0, My.Forms.frmSurface.tlpPoiAndMessage.RowStyles(2).Height)
                 Assert.Equal("-", My.Forms.frmSurface.lblAerodromeWarning.Text)
             End Sub)
    End Sub

    <Theory>
    <InlineData("5", "0")>
    <InlineData("-3", "0")>
    <InlineData("x", "x")>
    Public Sub SurfaceScreenNumberStaysWithinTheScreens(typed As String, kept As String)
        ' The expected values assume exactly one screen, numbered 0.
        Assert.Equal(1, Screen.AllScreens.Count)
        OnUi(Sub()
                 UseFreshData()
                 Dim box = My.Forms.frmMain.tsmtbScreenNumber
                 ' A number outside the range of screens is replaced by "0", while text that is
                 ' not a number stays as typed.
                 box.Text = typed
                 Assert.Equal(kept, box.Text)
             End Sub)
    End Sub
End Class
