' Drives the surface and main forms: it loads a map underlay image, chooses which points of
' interest to show, builds extra-task buttons, formats time spans, and sets login text and
' screen-blocking notices. The state is kept in module fields shared across calls.
' setRequiredPoiList rebuilds requiredPoiList and upcomingPoiMins, displayPoiList rebuilds
' displayedPoiList and activePoi, and recheckPoiList compares the two to decide whether to redraw.
' readMaps must run before displayUnderlayList or displayUnderImage, since both read
' myMercatorMaps. displayUnderImage copies the chosen map to a display file in the temp folder and
' reads the image from that copy.
Imports System.IO

Module modDisplay

    Public image_Underlay As Image
    Public image_Underlay_FileName As String = ""
    ''' <summary>
    ''' Stays open after loading because Image.FromStream needs its stream for as long as the image
    ''' is used. It is disposed only when the next underlay is loaded.
    ''' </summary>
    Public underLayStream As FileStream
    Public tempStream As FileStream
    Public backup_Underlay_Folder As String = Application.StartupPath & "\temp"
    Public displayedPoiList As List(Of Integer)
    Public requiredPoiList As List(Of Integer)
    Public upcomingPoiMins As List(Of Integer)
    Public updateTimeToday, updateTimeTomorrow As Date

    Public Const draw_poiRadius As Integer = 16

    Public activePoi As List(Of clsActivePoi)

    Public myMercatorMaps As clsMercatorMapLimitsList
    Public myPoiPic As clsMapChartAssignment
    Public currentDisplayedUnderIndex As Integer = -1
    Public redrawingUnderLay As Boolean = False

    ''' <summary>
    ''' Four entries, 0 to 3. displayMeteoAlarmPictures reads 0 and 2 as today and tomorrow north
    ''' and reads 1 and 3 as south, and each entry picks an image index.
    ''' </summary>
    Public currentAvis(3) As Integer

    Public meteoAlarmDownloadBusy As Boolean

    Public lightningDate As Date

    Public downloadToDo As List(Of String)

    ''' <summary>
    ''' Invalidates only when the hovered index actually changes, so mouse moves over the same point
    ''' cause no repaint. The queued paint runs after mouseOverPoi is updated, so it sees the new
    ''' value.
    ''' </summary>
    Public Sub changeMouseOverPoi(newPoiIndex As Integer)
        If newPoiIndex <> mouseOverPoi Then
            frmSurface.picMapPoi.Invalidate()
            frmSurface.lblDebugPoF.Text = newPoiIndex
            mouseOverPoi = newPoiIndex
        End If
    End Sub

    Public Sub readMaps()

        myMercatorMaps = New clsMercatorMapLimitsList(mapsFile)

    End Sub

    Public Sub displayUnderlayList()

        frmSurface.cbUnderLay.Items.Clear()
        For counter1 As Integer = 0 To myMercatorMaps.maps.Count - 1
                frmSurface.cbUnderLay.Items.Add(myMercatorMaps.maps.Item(counter1).productName)
        Next
        ' Requires at least one map in myMercatorMaps. With an empty list, selecting index 0
        ' raises an exception.
        frmSurface.cbUnderLay.SelectedIndex = 0
    End Sub

    Private Sub btnUnder_Click(sender As Object, e As EventArgs)
        Dim but As Button = sender
        ' The pattern matches only names ending in two digits. "btnUnder_" is nine characters, so
        ' Mid from position 10 takes the digits, e.g. "btnUnder_03" gives 3.
        If but.Name Like "btnUnder_##" Then
            Dim indexNum As Integer = Mid(but.Name, 10)
            displayUnderImage(indexNum)
        End If
    End Sub

    Public Sub drawPoiMap()
        displayUnderImage(0)
    End Sub

    Public mouseOverPoi As Integer = -1

    Private Function makeDisplayFile(index As Integer, ByRef displayFileName As String) As Boolean
        ' Reads currentDisplayedUnderIndex rather than the index argument. displayUnderImage sets
        ' that field first, so both name the same map.
        image_Underlay_FileName = settings.lucaMapsInput & "\" & myMercatorMaps.maps(currentDisplayedUnderIndex).fileName
        ' The name keeps only the source extension, so every map with the same extension
        ' overwrites the same "display" file.
        displayFileName = backup_Underlay_Folder & "\display" & IO.Path.GetExtension(myMercatorMaps.maps(currentDisplayedUnderIndex).fileName)
        Return doSafeFileCopying(image_Underlay_FileName, displayFileName, False)
    End Function

    Public Sub refreshUnderImage()
        displayUnderImage(currentDisplayedUnderIndex)
    End Sub

    Public Sub displayExtraTasks()
        ' Clear also removes lbSpecialTasks, so it is added back first and stays at the head of
        ' the panel.
        frmSurface.flpExtraTasks.Controls.Clear()
        frmSurface.flpExtraTasks.Controls.Add(frmSurface.lbSpecialTasks)
        frmMain.flpSpecialMain.Controls.Clear()

        For icounter As Integer = 0 To modInputOutpt.myextraTasks.Count - 1
            Dim myNewButt As New Button
            With myNewButt
                .Text = modInputOutpt.myextraTasks.Item(icounter).description
                .Size = New Size(120, 56)
                .Font = New Font("Tahoma", 12, FontStyle.Bold)
                .BackColor = Color.FromArgb(192, 192, 192)
                ' The same name is given to the button on each form, so handler_ExtraTaskClick
                ' resolves either to the same task index.
                .Name = "ExtraTask" & icounter
            End With
            frmSurface.flpExtraTasks.Controls.Add(myNewButt)
            AddHandler myNewButt.Click, AddressOf handler_ExtraTaskClick

            Dim mynewButtMain As New Button
            With mynewButtMain
                .Text = modInputOutpt.myextraTasks.Item(icounter).description
                .Size = New Size(100, 48)
                .Font = New Font("Tahoma", 10)

                .BackColor = Color.FromArgb(192, 192, 192)
                .Name = "ExtraTask" & icounter
            End With
            frmMain.flpSpecialMain.Controls.Add(mynewButtMain)
            AddHandler mynewButtMain.Click, AddressOf handler_ExtraTaskClick
        Next

    End Sub

    Public Sub handler_ExtraTaskClick(sender As System.Object, e As System.EventArgs)

        If Trim(loggedAgentStr) = "" Then
            MsgBox("You have to log in to do this.")
            Return
        End If
        Dim taskindexNum As Integer
        Dim clickedButton As Button = sender
        ' "ExtraTask" is nine characters, so Mid from position 10 yields the index, e.g.
        ' "ExtraTask12" gives 12.
        taskindexNum = Mid(clickedButton.Name, 10)

        Dim newFrm As New frmExtraTask(taskindexNum, loggedAgentStr)
        newFrm.ShowDialog()
    End Sub

    ''' <summary>
    ''' An exception is logged, and redrawingUnderLay is cleared so the map is painted again.
    ''' </summary>
    Public Sub displayUnderImage(index As Integer)
        Try
            ' True while the underlay loads. Both the normal path and the exception path clear it.
            redrawingUnderLay = True
            currentDisplayedUnderIndex = index
            ' Releases the previous stream before makeDisplayFile copies over the display file.
            ' The read stream does not share write access, so the file stays locked until it is
            ' disposed.
            If Not IsNothing(underLayStream) Then
                underLayStream.Dispose()
            End If
            Dim displayFileName As String = ""
            ' A failed copy only warns. The File.Exists check then decides whether a display file
            ' already on disk is loaded instead.
            If Not makeDisplayFile(index, displayFileName) Then
                MsgBox("Cannot make backup copy of file")
            End If
            If IO.File.Exists(displayFileName) Then
                underLayStream = New FileStream(displayFileName, FileMode.Open, FileAccess.Read)
                image_Underlay = Image.FromStream(underLayStream)


                myPoiPic = New clsMapChartAssignment("Test", frmSurface.picMapPoi, myMercatorMaps.maps(index))
                myPoiPic.map.setSurface(frmSurface.picMapPoi)
                frmSurface.picMapPoi.Image = image_Underlay
            Else
                MsgBox("File: " & displayFileName & " not found")
            End If

            redrawingUnderLay = False


            Exit Sub

        Catch ex As Exception
            redrawingUnderLay = False
            MyLog.NewError("Function: displayUnderImage" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Stores indexes into poiL.poi, not the items. A point that is neither early nor late is
    ''' always included; an early one is included only with showEarly, and a late one only with
    ''' showLate. Excluded early points add their minutes until start to upcomingPoiMins, and
    ''' excluded late points are dropped. Example: a point starting 90 minutes from now with
    ''' showEarly False adds 90 to upcomingPoiMins.
    ''' </summary>
    Public Sub setRequiredPoiList(poiL As clsPoiList, Optional showEarly As Boolean = False, Optional showLate As Boolean = False)
        requiredPoiList = New List(Of Integer)
        upcomingPoiMins = New List(Of Integer)

        For indexCount As Integer = 0 To poiL.poi.Count - 1

            Dim isEarly As Boolean = poiL.poi.Item(indexCount).startDate > getTime()
            Dim isLate As Boolean = poiL.poi.Item(indexCount).endDate < getTime()

            Dim inEarly As Boolean = (isEarly And showEarly) Or Not isEarly
            Dim inLate As Boolean = (isLate And showLate) Or Not isLate
            Dim isIn As Boolean = inEarly And inLate

            If isIn Then
                requiredPoiList.Add(indexCount)
            ElseIf isEarly Then
                ' Entries follow the order of poiL.poi and are not sorted by time.
                upcomingPoiMins.Add(DateDiff(DateInterval.Minute, getTime(), poiL.poi.Item(indexCount).startDate))
            End If

        Next
    End Sub

    ''' <summary>
    ''' Redraws only when the required set differs from the displayed set, compared by index value,
    ''' or on the first call. The lists of differences are used only for their counts, and any
    ''' redraw rebuilds the whole panel through displayPoiList.
    ''' </summary>
    Public Sub recheckPoiList(poiL As clsPoiList, Optional showUpcoming As Boolean = False, Optional showOld As Boolean = False)
        Dim doRedraw As Boolean = False

        If IsNothing(requiredPoiList) Then
            ' On the first call there is no previous state to compare against, so a redraw is
            ' forced even if nothing is required. That still sets the upcoming-events label.
            doRedraw = True
            setRequiredPoiList(poiL, showUpcoming, showOld)
        End If

        setRequiredPoiList(poiL, showUpcoming, showOld)

        Dim shouldBeShown As New List(Of Integer)
        Dim shouldBeRemoved As New List(Of Integer)

        For count1 As Integer = 0 To requiredPoiList.Count - 1
            If IsNothing(displayedPoiList) Then
                shouldBeShown.Add(count1)
            ElseIf Not displayedPoiList.Contains(requiredPoiList.Item(count1)) Then
                shouldBeShown.Add(count1)
            End If

        Next
        If Not IsNothing(displayedPoiList) Then
            For count2 As Integer = 0 To displayedPoiList.Count - 1
                If Not requiredPoiList.Contains(displayedPoiList.Item(count2)) Then
                    shouldBeRemoved.Add(count2)
                End If
            Next
        End If

        If shouldBeShown.Count > 0 Or shouldBeRemoved.Count > 0 Or doRedraw Then
            displayPoiList(poiL)
            displayUpcomingPoiList(poiL)
        End If


    End Sub

    ''' <summary>
    ''' Needs activePoi and displayedPoiList to exist, so displayPoiList must have run. With
    ''' displayedPoiList empty afterwards, the next recheckPoiList sees every required index as new
    ''' and redraws.
    ''' </summary>
    Public Sub killActivePoiList()
        frmSurface.flpPoiDetails.Controls.Clear()
        frmMain.flpPoiMain.Controls.Clear()
        activePoi.Clear()
        displayedPoiList.Clear()
    End Sub

    Public Sub displayPoiList(poiL As clsPoiList)
        activePoi = New List(Of clsActivePoi)
        Dim poiCounter As Integer = 0
        displayedPoiList = New List(Of Integer)
        For indexCount As Integer = 0 To requiredPoiList.Count - 1
            ' poiCounter is a 1-based position in the displayed list, passed alongside the point's
            ' index in poiL.
            poiCounter += 1
            Dim myPoi As New clsActivePoi(frmSurface.flpPoiDetails, frmMain.flpPoiMain, poiL.poi.Item(requiredPoiList.Item(indexCount)), poiCounter, requiredPoiList.Item(indexCount))
            With myPoi
                displayedPoiList.Add(requiredPoiList.Item(indexCount))
                ' Provider "C" is drawn blue and "M" red. Any other provider keeps whatever colour
                ' clsActivePoi starts with.
                Select Case poiL.poi.Item(requiredPoiList.Item(indexCount)).provider
                    Case "C"
                        .draw_mainColor = Color.Blue
                    Case "M"
                        .draw_mainColor = Color.Red
                End Select
                .draw_radiusKm = 0
                .draw_Object = frmSurface.picMapPoi
                activePoi.Add(myPoi)
            End With
        Next
    End Sub

    Public Sub displayUpcomingPoiList(poiL As clsPoiList)


        If upcomingPoiMins.Count > 0 Then
            Dim displayString As String = "Upcoming events: " & upcomingPoiMins.Count
            ' The first value is added before the loop so that commas fall only between items.
            ' Example: minutes 5, 90 and 1500 give "Upcoming events: 3 (5 m, 1 h, 1 d)".
            displayString &= " (" & getSimpleTimeDisplay(upcomingPoiMins(0))
            For indexCount As Integer = 1 To upcomingPoiMins.Count - 1
                displayString &= ", " & getSimpleTimeDisplay(upcomingPoiMins(indexCount))
            Next
            displayString &= ")"
            frmSurface.lblUpcomingEvents.Text = displayString
            frmSurface.lblUpcomingEvents.Show()
            frmSurface.flpPoiDetails.Controls.Add(frmSurface.lblUpcomingEvents)
        Else
            frmSurface.lblUpcomingEvents.Hide()
        End If

    End Sub

    ''' <summary>
    ''' Integer division truncates to one unit: 119 gives "1 h" and 1439 gives "23 h". Zero and
    ''' negative counts fall into the minutes case.
    ''' </summary>
    Public Function getSimpleTimeDisplay(minuteCount As Integer) As String
        If minuteCount < 60 Then
            Return minuteCount & " m"
        ElseIf minuteCount < 24 * 60 Then
            Dim hourCount = minuteCount \ 60
            Return hourCount & " h"
        Else
            Dim dayCount As Integer = minuteCount \ (60 * 24)
            Return dayCount & " d"
        End If
    End Function

    Public flpControlsCounter As Integer = 0

    ''' <summary>
    ''' Shows two units. 130 gives "2 hours 10 minutes". 1500 gives 25 hours, which shows as "1 days
    ''' 1 hours"; the leftover minutes are dropped.
    ''' </summary>
    Public Function getTimeDisplay(minuteCount As Integer) As String
        If minuteCount < 60 Then
            Return minuteCount & " minutes"
        ElseIf minuteCount < 24 * 60 Then
            Dim hourCount = minuteCount \ 60
            Return hourCount & " hours " & minuteCount Mod 60 & " minutes"
        Else
            Dim hourCount = minuteCount \ 60
            Dim dayCount As Integer = minuteCount \ (60 * 24)
            Return dayCount & " days " & hourCount Mod 24 & " hours"
        End If


    End Function

    Public Sub AddColorText(ByRef rtb As RichTextBox, Text As String, TextFont As Drawing.Font, Optional TextColor As Drawing.Color = Nothing)
        With rtb
            ' A zero-length selection at the end makes the following colour and font apply only to
            ' the appended text.
            .Select(.TextLength, 0)
            .SelectionColor = IIf(IsNothing(TextColor), Drawing.Color.Black, TextColor)
            .SelectionFont = TextFont
            .AppendText(Text)
            .ScrollToCaret()
        End With
    End Sub

    Private Sub createGIFFile()

    End Sub

    Private Function getPositionString(inPos As String) As String
        Select Case inPos
            Case "*"
                Return "Both"
            Case "F"
                Return "Previ"
            Case "B"
                Return "Briefer"
            Case Else
                Return "?"
        End Select
    End Function

    Public Sub displayLogin()
        ' An empty name or "---" counts as logged out. The task list is rebuilt afterwards in
        ' either case, using the current position.
        If loggedAgentStr = "" Or loggedAgentStr = "---" Then
            frmSurface.btnLogin.Text = "Log In..."
            frmMain.tsmiLogin.Text = "Log In..."
        Else
            frmSurface.btnLogin.Text = loggedAgentStr & " (" & getPositionString(position) & ")"
            frmMain.tsmiLogin.Text = loggedAgentStr & " (" & getPositionString(position) & ")"
        End If

        createTaskListforDay(myTaskList, getTime(), 6, -1, position)
    End Sub

    Public Sub arrangeForms()
        frmMain.TopLevel = True
        frmSurface.tlpSurface.Dock = DockStyle.Fill

    End Sub

    Public Sub createTasks()
        Dim startOffsetDays As Integer = -1

        myTaskList = New clsTaskReminderList
        createTaskListforDay(myTaskList, getTime(), 6, startOffsetDays, position)

    End Sub


    Public Sub displayMeteoAlarmPictures()
        Try
            If IsNothing(frmSurface.imaAvis) Then
                Stop
            End If
            ' South images start at index 4 in imaAvis, so a south code of 2 shows image 6. The
            ' north entries use their codes directly.
            frmSurface.picAvisTodayN.Image = frmSurface.imaAvis.Images(currentAvis(0))
            frmSurface.picAvisTodayS.Image = frmSurface.imaAvis.Images(4 + currentAvis(1))
            frmSurface.picAvisTomorrowN.Image = frmSurface.imaAvis.Images(currentAvis(2))
            frmSurface.picAvisTomorrowS.Image = frmSurface.imaAvis.Images(4 + currentAvis(3))
            frmSurface.picAvisTodayN.Invalidate()
            frmSurface.picAvisTomorrowN.Invalidate()

        Catch ex As Exception
            Stop
        End Try
    End Sub

    ''' <summary>
    ''' Splits a two-digit code into a tens digit and a units digit and clamps each to 0 when it is
    ''' outside 1 to 4. Example: 23 gives (2 - 1) * 4 + 3 = 7.
    ''' </summary>
    Private Function getAvisImageIndex(code As Integer) As Integer
        Dim maxCode As Integer = code \ 10
        Dim minCode As Integer = code Mod 10
        If maxCode < 1 Or maxCode > 4 Then
            maxCode = 0
        End If
        If minCode < 1 Or minCode > 4 Then
            minCode = 0
        End If
        Return (maxCode - 1) * 4 + minCode
    End Function

    Public Sub nightMode(setNightMode As Boolean)
        ' Only the False branch sets colours, restoring the day palette on the surface form.
        If setNightMode Then
        Else

                With frmSurface
                    .BackColor = System.Drawing.SystemColors.Control
                    .tlpSurface.BackColor = System.Drawing.SystemColors.Control
                    .tlpTop.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
                    .tlpDateTime.BackColor = System.Drawing.Color.FromArgb(204, 204, 204)
                    .flpTasks.BackColor = System.Drawing.Color.FromArgb(204, 204, 204)
                End With
        End If

    End Sub

    ''' <summary>
    ''' Returns Nothing for a screen index beyond the attached screens. Otherwise it centres the
    ''' notice on that screen's bounds. Example: a screen at X = 1920 and 1920 wide, with a 400-wide
    ''' form, gives w1 = 760 and X = 2680.
    ''' </summary>
    Public Function putBlockOnScreen(screenIndex As Integer) As Form
        If screenIndex >= Screen.AllScreens.Count Then
            Return Nothing
        End If

        Dim newForm As New frmScreenNotice(screenIndex, screenNoticeDisplayTime)

        Dim w1 As Integer = (Screen.AllScreens(screenIndex).Bounds.Width - newForm.Width) / 2
        Dim h1 As Integer = (Screen.AllScreens(screenIndex).Bounds.Height - newForm.Height) / 2
        newForm.Location = New Point(Screen.AllScreens(screenIndex).Bounds.Location.X + w1, _
                                         Screen.AllScreens(screenIndex).Bounds.Location.Y + h1)


        ' Manual start position makes Show keep the Location computed above instead of placing the
        ' form itself.
        newForm.StartPosition = FormStartPosition.Manual
        newForm.Show()
        Return newForm

    End Function

    Public Sub blockOtherScreens()
        Dim newForm As Form
        ' Replaces the list on each call, so unblockOtherScreens should close the current forms
        ' before this runs again. Otherwise the earlier forms are no longer reachable from here.
        blockingForm = New List(Of Form)
        ' The notices of this call wait twice the shared setting, which is restored once they are
        ' made, so later calls do not double it again.
        screenNoticeDisplayTime *= 2
        For screenCounter As Integer = 0 To Screen.AllScreens.Count - 1
            ' The screen holding the surface form is skipped, so only the other screens get a
            ' notice.
            If screenCounter <> surfaceScreenIndex Then
                newForm = putBlockOnScreen(screenCounter)
                If Not IsNothing(newForm) Then
                    blockingForm.Add(newForm)
                End If

            End If
        Next
        screenNoticeDisplayTime \= 2
    End Sub

    Public Sub unblockOtherScreens()

        ' Requires blockOtherScreens to have run, since blockingForm is created there. The list is
        ' not cleared, so the closed forms stay in it until the next block.
        For screenCounter As Integer = 0 To blockingForm.Count - 1
            If Not IsNothing(blockingForm(screenCounter)) Then
                blockingForm(screenCounter).Close()
            End If
        Next
    End Sub

    Public lastDownloadSecond As Integer
    Public lastDownloadMinute As Integer

    Public imageDownloadStatus As Integer


End Module
