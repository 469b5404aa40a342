''' <summary>
''' Tracks one timed task against its due time and shows it as two rows of controls: a large one for
''' flpParent and a compact one for flpParentMain. Both rows' buttons open the same click handler.
''' The constructors build the rows, then updatePanelVisualAppearance derives status, button
''' visibility and color from the clock. updateRemainingTimeDisplay then pushes the time text and
''' color into labels it finds by names ending in the three-digit listIndex. Confirming the dialog
''' for a logged-in agent records the outcome with a done time; once a finished task has stayed
''' finished for settings.taskDoneRemainingSeconds, its status turns archived and one line is
''' appended to an archive file.
''' </summary>
Public Class clsTaskReminder

    ''' <summary>
    ''' The three larger fonts serve the row in flpParent, and taskTitleFont also fixes that row's
    ''' height; the two fonts below serve the compact row in flpParentMain.
    ''' </summary>
    Public taskTitleFont As New Font("Tahoma", 24, FontStyle.Bold)
    Public taskSubTitleFont As New Font("Tahoma", 18, FontStyle.Bold)
    Public timeLeftFont As New Font("Tahoma", 15, FontStyle.Bold)

    Public taskTitleMainFont As New Font("Tahoma", 12, FontStyle.Bold)
    Public timeLeftFontMain As New Font("Tahoma", 12)

    Public Enum task_Position
        task_Position_Briefer = 1
        task_Position_Forecaster = 2
    End Enum

    Private _tasktag As String
    Property taskTag() As String
        Get
            Return _tasktag
        End Get
        Set(ByVal value As String)
            _tasktag = value
        End Set
    End Property

    Private _type As Integer
    Property type() As Integer
        Get
            Return _type
        End Get
        Set(ByVal value As Integer)
            _type = value
        End Set
    End Property

    Private _title As String
    Property title() As String
        Get
            Return _title
        End Get
        Set(ByVal value As String)
            _title = value
        End Set
    End Property

    Private _subtitle As String
    Property subtitle() As String
        Get
            Return _subtitle
        End Get
        Set(ByVal value As String)
            _subtitle = value
        End Set
    End Property

    Private _status As Integer
    Property status() As Integer
        Get
            Return _status
        End Get

        Set(ByVal newvalue As Integer)
            _status = newvalue
        End Set
    End Property

    Private _backColor As Color
    ReadOnly Property backcolor() As Color
        Get
            Return _backColor
        End Get
    End Property

    ''' <summary>
    ''' flpParent and flpParentMain are the containers the two rows go into; their widths size the
    ''' rows, so both must be set before createTaskPanelControls runs.
    ''' </summary>
    Private _flpParent As FlowLayoutPanel
    Property flpParent() As FlowLayoutPanel
        Get
            Return _flpParent
        End Get
        Set(ByVal value As FlowLayoutPanel)
            _flpParent = value
        End Set
    End Property

    ''' <summary>
    ''' flpPanel and flpPanelMain are the rows themselves, created by createTaskPanelControls and
    ''' disposed by kill.
    ''' </summary>
    Private _flpPanel As FlowLayoutPanel
    Property flpPanel() As FlowLayoutPanel
        Get
            Return _flpPanel
        End Get
        Set(ByVal value As FlowLayoutPanel)
            _flpPanel = value
        End Set
    End Property

    Private _flpParentMain As FlowLayoutPanel
    Property flpParentMain() As FlowLayoutPanel
        Get
            Return _flpParentMain
        End Get
        Set(ByVal value As FlowLayoutPanel)
            _flpParentMain = value
        End Set
    End Property

    Private _flpPanelMain As FlowLayoutPanel
    Property flpPanelMain() As FlowLayoutPanel
        Get
            Return _flpPanelMain
        End Get
        Set(ByVal value As FlowLayoutPanel)
            _flpPanelMain = value
        End Set
    End Property

    ''' <summary>
    ''' Position of the large row inside flpParent, set by addTaskToList; -1 before that and after
    ''' kill.
    ''' </summary>
    Private _flplistIndex As Integer = -1
    Property flplistIndex() As Integer
        Get
            Return _flplistIndex
        End Get
        Set(ByVal value As Integer)
            _flplistIndex = value
        End Set
    End Property

    ''' <summary>
    ''' Caller-supplied number formatted into every control name of both rows; at -1
    ''' updateRemainingTimeDisplay does nothing and the list's refresh skips this task.
    ''' </summary>
    Private _listIndex As Integer = -1
    Property listIndex() As Integer
        Get
            Return _listIndex
        End Get
        Set(ByVal value As Integer)
            _listIndex = value
        End Set
    End Property

    Private _dueDateTime As Date
    Property dueDateTime() As Date
        Get
            Return _dueDateTime
        End Get

        Set(ByVal newvalue As Date)
            _dueDateTime = newvalue
        End Set
    End Property

    ''' <summary>
    ''' Stamped with the clock time when the dialog is confirmed; both the archive countdown and the
    ''' archive line use it.
    ''' </summary>
    Private _doneDateTime As Date
    Property doneDateTime() As Date
        Get
            Return _doneDateTime
        End Get

        Set(ByVal newvalue As Date)
            _doneDateTime = newvalue
        End Set
    End Property

    ''' <summary>
    ''' Text for the time-left labels, computed by updateTimeDisplay but copied onto the labels only
    ''' by updateRemainingTimeDisplay.
    ''' </summary>
    Private _timeLeftDisplay As String
    ReadOnly Property timeleftDisplay() As String
        Get
            Return _timeLeftDisplay
        End Get
    End Property

    ''' <summary>
    ''' Window, in minutes before the due time, during which shouldBeShown is true.
    ''' </summary>
    Private _minutesshown As Integer
    Property minutesShown() As Integer
        Get
            Return _minutesshown
        End Get

        Set(ByVal newvalue As Integer)
            _minutesshown = newvalue
        End Set
    End Property

    ''' <summary>
    ''' Set by killOverdue once a task is too late, and carried over by the copy constructor.
    ''' </summary>
    Private _isClosed As Boolean = False
    Property isClosed() As Boolean
        Get
            Return _isClosed
        End Get
        Set(ByVal value As Boolean)
            _isClosed = value
        End Set
    End Property

    ''' <summary>
    ''' True while fewer than minutesShown minutes remain, which includes every overdue task because
    ''' the difference is then negative. With minutesShown 60, a task due in 45 minutes gives 45
    ''' &lt; 60 and is shown; one due in 90 is not.
    ''' </summary>
    ReadOnly Property shouldBeShown()
        Get
            Return (DateDiff(DateInterval.Minute, getTime(), dueDateTime) < minutesShown)
        End Get
    End Property

    Private _agent As String = ""
    Property agent() As String
        Get
            Return _agent
        End Get
        Set(ByVal value As String)
            _agent = value
        End Set
    End Property

    Private _dataString As String = ""
    Property dataString() As String
        Get
            Return _dataString
        End Get
        Set(ByVal value As String)
            _dataString = value
        End Set
    End Property


    Private _comment As String = ""
    Property comment() As String
        Get
            Return _comment
        End Get
        Set(ByVal value As String)
            _comment = value
        End Set
    End Property

    ''' <summary>
    ''' add_btnDone is kept at class level so setbuttons can hide it after the row has been built.
    ''' </summary>
    Dim add_lblTimeLeft As Label
    Dim add_btnDone As Button
    Dim add_btnDoneMain As Button
    Dim add_btnNotDone As Button
    Dim add_btnComment As Button
    Dim add_btnReset As Button

    ''' <summary>
    ''' Set by setTaskStatus when the task is more than 30 minutes past due; the list combines these
    ''' flags with Or.
    ''' </summary>
    Private _needsReminder As Boolean
    Property needsReminder() As Boolean
        Get
            Return _needsReminder
        End Get
        Set(ByVal value As Boolean)
            _needsReminder = value
        End Set
    End Property


    Public Sub New()
        Me.needsReminder = False
    End Sub
    ''' <summary>
    ''' Order matters: the controls must exist before updatePanelVisualAppearance, because
    ''' setbuttons touches add_btnDone. updateRemainingTimeDisplay then writes the freshly computed
    ''' time text and color into them. The status starts undefined so that setTaskStatus derives it
    ''' from the clock.
    ''' </summary>
    Public Sub New(ByRef inFlpParent As FlowLayoutPanel, ByVal inflpParentMain As FlowLayoutPanel, _
                   ByVal inListIndex As Integer, ByVal intaskTag As String, ByVal inType As Integer, ByVal inTitle As String, _
                   ByVal inSubtitle As String, ByVal inDueDateTime As DateTime, ByVal inMinutesShown As Integer)

        Me.New()

        type = inType
        flpParent = inFlpParent
        flpParentMain = inflpParentMain
        listIndex = inListIndex
        taskTag = intaskTag
        dueDateTime = inDueDateTime
        minutesShown = inMinutesShown
        title = inTitle
        subtitle = inSubtitle
        status = task_status.task_Status_undefined
        Call createTaskPanelControls()
        Call updatePanelVisualAppearance()
        Call updateRemainingTimeDisplay()

    End Sub
    ''' <summary>
    ''' Copies the task's data, then builds new rows, so the copied flpPanel and flpPanelMain values
    ''' are replaced and the copy ends up owning its own controls.
    ''' </summary>
    Public Sub New(ByVal anotherclass As clsTaskReminder)

        Me.New()

        taskTag = anotherclass.taskTag
        type = anotherclass.type
        title = anotherclass.title
        subtitle = anotherclass.subtitle
        status = anotherclass.status

        flpParent = anotherclass.flpParent
        flpParentMain = anotherclass.flpParentMain
        flpPanel = anotherclass.flpPanel
        flpPanelMain = anotherclass.flpParentMain
        flplistIndex = anotherclass.flplistIndex
        listIndex = anotherclass.listIndex
        dueDateTime = anotherclass.dueDateTime
        doneDateTime = anotherclass.doneDateTime
        minutesShown = anotherclass.minutesShown
        isClosed = anotherclass.isClosed
        agent = anotherclass.agent
        dataString = anotherclass.dataString
        comment = anotherclass.comment

        Call createTaskPanelControls()
        Call updatePanelVisualAppearance()
        Call updateRemainingTimeDisplay()

    End Sub

    ''' <summary>
    ''' Recomputes the status from the seconds until due; finished and archived statuses are
    ''' returned from unchanged. Thresholds: below -3600 is too late, -3600 to -1 is overdue, 0 to
    ''' 599 is warning, and 600 or more is OK. For example, a task due 45 minutes ago gives -2700:
    ''' overdue, and because -2700 &lt; -1800, needsReminder turns true.
    ''' </summary>
    Public Sub setTaskStatus()

        Dim oldvalue As Integer = status

        If status = TaskStatus_Done Or status = TaskStatus_NotNeeded Or status = TaskStatus_ProblemOccured Or _
            status = TaskStatus_ArchivedDone Or status = TaskStatus_ArchivedProblemOccured Or status = TaskStatus_ArchivedNotNeeded Then Exit Sub

        Dim secondsleft As Integer = DateDiff(DateInterval.Second, getTime(), dueDateTime)

        needsReminder = (secondsleft < -30 * 60)

        Select Case secondsleft
            Case Is < 0 - 3600
                status = TaskStatus_TooLate
            Case 0 - 3600 To -1
                status = TaskStatus_Overdue
            Case 0 To 599
                status = TaskStatus_WarningTime
            Case Is >= 600
                status = TaskStatus_OK
        End Select

        ' Only real changes are logged, so repeated refreshes do not fill the log.
        If status <> oldvalue Then
            MyLog.NewEvent("Sub setTaskStatus(): Task (" + title + ") status was set from " + taskStatusStr(oldvalue) + " to " + taskStatusStr(status))
        End If

    End Sub

    ''' <summary>
    ''' For done, not-needed and problem tasks, checks whether settings.taskDoneRemainingSeconds
    ''' have passed since doneDateTime. If so, the status moves to its archived form and one archive
    ''' line is written; this happens once, because later calls no longer see the finished status.
    ''' Other statuses get a time-left text.
    ''' </summary>
    Private Sub updateTimeDisplay()

        Dim oldvalue As Integer = status

        If status = TaskStatus_Done Then

            If DateDiff(DateInterval.Second, doneDateTime, getTime()) >= settings.taskDoneRemainingSeconds Then
                status = TaskStatus_ArchivedDone
                Call addArchiveTask(dueDateTime, getTaskArchiveString)
            End If
            _timeLeftDisplay = taskStatusStr(status)

        ElseIf status = TaskStatus_NotNeeded Then

            If DateDiff(DateInterval.Second, doneDateTime, getTime()) >= settings.taskDoneRemainingSeconds Then
                status = TaskStatus_ArchivedNotNeeded
                Call addArchiveTask(dueDateTime, getTaskArchiveString())
            End If
            _timeLeftDisplay = taskStatusStr(status)

        ElseIf status = TaskStatus_ProblemOccured Then

            If DateDiff(DateInterval.Second, doneDateTime, getTime()) >= settings.taskDoneRemainingSeconds Then
                status = TaskStatus_ArchivedProblemOccured
                Call addArchiveTask(dueDateTime, getTaskArchiveString())
            End If
            _timeLeftDisplay = taskStatusStr(status)

        Else         '(Complete Display)

            ' Overdue time is shown as a positive amount with a suffix: 90 seconds past due gives
            ' -90, then 90, then "1m 30s overdue".
            Dim secondsleft As Integer = DateDiff(DateInterval.Second, getTime(), dueDateTime)
            Dim isOvertime As Boolean = (secondsleft < 0)

            If isOvertime Then secondsleft = 0 - secondsleft
            _timeLeftDisplay = getSecondsDisplay(secondsleft)

            If isOvertime Then _timeLeftDisplay = _timeLeftDisplay + " overdue"

        End If

        If status <> oldvalue Then
            MyLog.NewEvent("Sub updateTimeDisplay(): Task (" + title + ") status was set from " + taskStatusStr(oldvalue) + " to " + taskStatusStr(status))
        End If

    End Sub

    ''' <summary>
    ''' Above one hour, seconds are dropped. For example, 3725 gives "1h 2m", 3660 gives "1h 1m" and
    ''' 7200 gives "2h ". Exactly 3600 falls to the second branch and gives "60m ", and 60 gives
    ''' "1m ". A value of 0 gives "".
    ''' </summary>
    Private Function getSecondsDisplay(ByVal secondsLeft As Integer) As String
        Dim str As String = ""
        Select Case secondsLeft
            Case Is > 3600
                If secondsLeft > 3600 Then
                    str = (secondsLeft \ 3600).ToString + "h "
                    secondsLeft = (secondsLeft Mod 3600)
                End If
                If secondsLeft >= 60 Then
                    str = str + (secondsLeft \ 60).ToString + "m"
                    secondsLeft = (secondsLeft Mod 60)
                End If
            Case Else
                If secondsLeft >= 60 Then
                    str = str + (secondsLeft \ 60).ToString + "m "
                    secondsLeft = (secondsLeft Mod 60)
                End If
                ' Below the hour boundary the seconds are kept: 125 gives "2m " and then "2m 5s".
                If secondsLeft > 0 Then
                    str = str + (secondsLeft).ToString + "s"
                End If
        End Select
        Return str
    End Function

    ''' <summary>
    ''' Statuses without a case here (not needed, problem, archived or undefined) keep whatever
    ''' color was set before.
    ''' </summary>
    Public Sub changeFormColor()

        Select Case status
            Case TaskStatus_OK
                _backColor = Color.FromArgb(238, 238, 238)
            Case TaskStatus_WarningTime
                _backColor = Color.FromArgb(255, 255, 192)

            Case TaskStatus_Overdue
                _backColor = Color.FromArgb(255, 128, 128)

            Case TaskStatus_TooLate
                _backColor = Color.FromArgb(255, 0, 0)

            Case TaskStatus_Done
                _backColor = Color.FromArgb(192, 255, 192)

        End Select

    End Sub

    ''' <summary>
    ''' updateTimeDisplay runs first so a finished task can be archived before setTaskStatus, which
    ''' passes over finished and archived tasks. The button and color then follow the final status.
    ''' </summary>
    Public Sub updatePanelVisualAppearance()

        Call updateTimeDisplay()
        Call setTaskStatus()
        Call setbuttons()
        Call changeFormColor()

    End Sub

    ''' <summary>
    ''' Only the large row's button is hidden; the compact row's button is left as it is.
    ''' </summary>
    Private Sub setbuttons()
        Dim isDone As Boolean
        isDone = (status = TaskStatus_Done Or _
                    status = TaskStatus_ArchivedDone Or _
                    status = TaskStatus_ArchivedNotNeeded Or _
                    status = TaskStatus_ArchivedProblemOccured)

        add_btnDone.Visible = Not isDone
    End Sub

    ''' <summary>
    ''' Builds both rows but does not add them to the parents; addTaskToList does that. Row heights
    ''' come from measuring sample text in the title fonts, with 8 pixels added for the compact row,
    ''' and title widths come from measuring the title itself. Names end in listIndex as three
    ''' digits, e.g. 7 gives "lblTimeLeft_007", which is how updateRemainingTimeDisplay finds the
    ''' labels.
    ''' </summary>
    Private Sub createTaskPanelControls()

        Dim add_lblTimeLeft, add_lblTimeLeftMain, add_lblTitle, add_lblTitleMain As Label

        Dim measureSizeBig As Size = TextRenderer.MeasureText("test", taskTitleFont)
        Dim labelHeight As Single = measureSizeBig.Height

        Dim measureSizeSmall As Size = TextRenderer.MeasureText("test", taskTitleMainFont)
        Dim labelHeightMain As Single = measureSizeSmall.Height + 8

        Dim measureTitlesizeBig As Size = TextRenderer.MeasureText(title, taskTitleFont)
        Dim labelTitleWidth As Single = measureTitlesizeBig.Width

        Dim measureTitlesizeSmall As Size = TextRenderer.MeasureText(title, taskTitleMainFont)
        Dim labelTitleWidthMain As Single = measureTitlesizeSmall.Width

        add_lblTimeLeft = New Label
        With add_lblTimeLeft
            ' timeleftDisplay has not been computed yet when a constructor gets here;
            ' updateRemainingTimeDisplay fills the label in afterwards.
            .Text = timeleftDisplay
            .Font = timeLeftFont
            .Size = New Size(200, labelHeight)
            .TextAlign = ContentAlignment.MiddleLeft
            .Name = "lblTimeLeft_" + Format(listIndex, "000")
        End With

        add_btnDone = New Button
        With add_btnDone
            .Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
            .Text = "..."
            .Font = New Font("Tahoma", 12, FontStyle.Bold)
            .Size = New Size(labelHeight - 4, labelHeight - 4)
            .BackColor = Color.FromArgb(204, 204, 204)
            .Name = "add_btnDone_" + Format(listIndex, "000")
        End With
        AddHandler add_btnDone.Click, AddressOf handler_Task_Click

        add_lblTitle = New Label
        With add_lblTitle
            .Text = title
            .Font = taskTitleFont
            .Size = New Size(labelTitleWidth, labelHeight)
            .TextAlign = ContentAlignment.BottomLeft
            .Name = "add_lblTitle_" + Format(listIndex, "000")
        End With

        flpPanel = New FlowLayoutPanel
        With flpPanel
            .Size = New Size(flpParent.Width - 20, labelHeight)
            .Controls.Add(add_lblTimeLeft)
            .Controls.Add(add_btnDone)
            .Controls.Add(add_lblTitle)
            ' backcolor still holds its earlier value at this point; the constructors reapply it
            ' through updateRemainingTimeDisplay.
            .BackColor = backcolor
            .Name = "add_flpTask_" + Format(listIndex, "000")
        End With

        add_lblTimeLeftMain = New Label
        With add_lblTimeLeftMain
            .Text = timeleftDisplay
            .Font = timeLeftFontMain
            .Size = New Size(140, labelHeightMain)
            .TextAlign = ContentAlignment.MiddleLeft
            .Name = "lblTimeLeftMain_" + Format(listIndex, "000")
        End With

        add_btnDoneMain = New Button
        With add_btnDoneMain
            .Margin = New System.Windows.Forms.Padding(1, 1, 1, 1)
            .Text = "..."
            .Font = New Font("Tahoma", 10, FontStyle.Regular)
            .Size = New Size(40, labelHeightMain - 2)
            .BackColor = Color.FromArgb(204, 204, 204)
            .Name = "add_btnDoneMain_" + Format(listIndex, "000")
        End With
        AddHandler add_btnDoneMain.Click, AddressOf handler_Task_Click

        add_lblTitleMain = New Label
        With add_lblTitleMain
            .Text = title
            .Font = taskTitleMainFont
            .Size = New Size(labelTitleWidthMain, labelHeightMain)
            .TextAlign = ContentAlignment.MiddleLeft
            .Name = "add_lblTitleMain_" + Format(listIndex, "000")
        End With


        flpPanelMain = New FlowLayoutPanel
        With flpPanelMain
            .Size = New Size(flpParentMain.Width - 24, labelHeightMain)
            .Controls.Add(add_lblTimeLeftMain)
            .Controls.Add(add_btnDoneMain)
            .Controls.Add(add_lblTitleMain)
            .BackColor = backcolor
            .Name = "add_flpTaskMain_" + Format(listIndex, "000")
        End With

    End Sub

    ''' <summary>
    ''' Places both rows in their parents. flplistIndex is read right after the add, so it is the
    ''' last index, where the large row now sits.
    ''' </summary>
    Public Sub addTaskToList()
        flpParent.Controls.Add(flpPanel)
        flpParentMain.Controls.Add(flpPanelMain)
        flplistIndex = flpParent.Controls.Count - 1
    End Sub

    ''' <summary>
    ''' Disposes both rows and resets flplistIndex; the list calls this before removing an archived
    ''' task.
    ''' </summary>
    Public Sub kill()
        flpPanel.Dispose()
        flpPanelMain.Dispose()
        flplistIndex = -1
    End Sub

    ''' <summary>
    ''' Copies the current time text and background color into both rows, finding the labels by name
    ''' in this task's own rows. It changes no status, so updatePanelVisualAppearance should run
    ''' first to refresh those values.
    ''' </summary>
    Public Sub updateRemainingTimeDisplay()

        If listIndex = -1 Then Exit Sub

        Dim indexString = Format(listIndex, "000")

        Dim lbl As Label = flpPanel.Controls.Item("lblTimeLeft_" + indexString)
        lbl.Text = timeleftDisplay

        Dim lblMain As Label = flpPanelMain.Controls.Item("lblTimeLeftMain_" + indexString)
        lblMain.Text = timeleftDisplay

        flpPanel.BackColor = backcolor
        flpPanelMain.BackColor = backcolor

    End Sub

    ''' <summary>
    ''' Shared by both rows' buttons. The agent is taken from the current login before the check; an
    ''' empty login ends with a message and no change.
    ''' </summary>
    Private Sub handler_Task_Click(sender As Object, e As EventArgs)
        Dim oldvalue As Integer = status

        agent = loggedAgentStr


        If Trim(agent) = "" Then
            MsgBox("You have to log in to do this.")
            Exit Sub
        End If

        ' The dialog is modal; only a confirmed result changes the task, and the dialog is
        ' disposed either way.
        Dim taskDetail As New frmTaskDetail(type, title, subtitle)
        taskDetail.ShowDialog()

        If taskDetail.cancelled = False Then
            Select Case taskDetail.taskStatus
                Case frmTaskDetail.taskStatus_enum.taskStatus_Done
                    status = TaskStatus_Done
                Case frmTaskDetail.taskStatus_enum.taskStatus_NoNeeded
                    status = TaskStatus_NotNeeded
                Case frmTaskDetail.taskStatus_enum.taskStatus_Problem
                    status = TaskStatus_ProblemOccured
                ' Undefined lets setTaskStatus work out a time-based status again during the
                ' update below.
                Case frmTaskDetail.taskStatus_enum.taskStatus_Unknown
                    status = task_status.task_Status_undefined
            End Select

            If status <> oldvalue Then
                MyLog.NewEvent("Sub handler_Task_Click(,): Task (" + title + ") status was set from " + taskStatusStr(oldvalue) + " to " + taskStatusStr(status))
            End If

            comment = taskDetail.comment
            dataString = taskDetail.dataString
            ' doneDateTime is stamped for every confirmed choice; for done, not needed and problem
            ' it starts the countdown to archiving.
            doneDateTime = getTime()

            Call updatePanelVisualAppearance()
            Call updateRemainingTimeDisplay()
        End If
        taskDetail.Dispose()

    End Sub

    ''' <summary>
    ''' Only marks the task closed; its rows stay in place until kill is called.
    ''' </summary>
    Public Sub killOverdue()
        If status = TaskStatus_TooLate Then
            isClosed = True
        End If
    End Sub

    ''' <summary>
    ''' Builds one archive line of fields joined by "; ": "T", the tag, the done time as
    ''' day.month.year hours:minutes:seconds, the agent, the status text, the comment and the data
    ''' string.
    ''' </summary>
    Public Function getTaskArchiveString() As String

        Dim str As String = "T; "
        str = str + taskTag + "; "
        str = str + doneDateTime.ToString("dd.MM.yyyy HH:mm:ss") + "; "
        str = str + agent + "; "
        str = str + taskStatusStr(status) + "; "
        str = str + comment + "; "
        str = str + dataString

        Return str

    End Function

    ''' <summary>
    ''' Folder and file name are both derived from indate, which updateTimeDisplay passes as the due
    ''' date. CreateDirectory does nothing when the folder already exists, and WriteAllText with
    ''' append set adds the line, creating the file if needed.
    ''' </summary>
    Public Sub addArchiveTask(ByVal indate As Date, ByVal taskArchiveString As String)

        Dim taskArchivePath As String
        Dim taskArchiveFileName As String

        taskArchivePath = getTaskArchiveFolder(indate)
        IO.Directory.CreateDirectory(taskArchivePath)

        taskArchiveFileName = getTaskArchiveFileName(indate)
        My.Computer.FileSystem.WriteAllText(taskArchiveFileName, taskArchiveString + vbNewLine, True)

    End Sub

End Class
