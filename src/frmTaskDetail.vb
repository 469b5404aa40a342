''' <summary>
''' Dialog that records the outcome of one shift task. The caller reads taskStatus, data,
''' dataString, comment and cancelled after the dialog has ended.
''' </summary>
Public Class frmTaskDetail
    Private _taskType As Integer
    Private _warning As Integer = -1
    Private _title As String
    Private _subtitle As String
    Private _comment As String
    Public Property comment() As String
        Get
            Return _comment
        End Get
        Set(ByVal value As String)
            _comment = value
        End Set
    End Property

    ''' <summary>
    ''' Filled by the Done button handler with one string per value the task type records, so its
    ''' length depends on the type: six for the product check and one for every other type.
    ''' </summary>
    Private _data() As String
    Public Property data() As String()
        Get
            Return _data
        End Get
        Set(ByVal value As String())
            _data = value
        End Set
    End Property

    Private _dataString As String
    Public Property dataString() As String
        Get
            Return _dataString
        End Get
        Set(ByVal value As String)
            _dataString = value
        End Set
    End Property

    Private _taskDone As Boolean
    Public Property taskDone() As Boolean
        Get
            Return _taskDone
        End Get
        Set(ByVal value As Boolean)
            _taskDone = value
        End Set
    End Property

    ''' <summary>
    ''' The outcome radio buttons map to values 1 to 3; -1 is used only as the starting value.
    ''' </summary>
    Public Enum taskStatus_enum
        taskStatus_Unknown = -1
        taskStatus_Done = 1
        taskStatus_NoNeeded = 2
        taskStatus_Problem = 3
    End Enum
    ''' <summary>
    ''' Stays Unknown until the Done button is clicked with an outcome radio checked.
    ''' </summary>
    Private _taskStatus As taskStatus_enum = taskStatus_enum.taskStatus_Unknown
    Public Property taskStatus() As taskStatus_enum
        Get
            Return _taskStatus
        End Get
        Set(ByVal value As taskStatus_enum)
            _taskStatus = value
        End Set
    End Property

    Private _cancelled As Boolean = False
    Public Property cancelled As Boolean
        Get
            Return _cancelled
        End Get
        Set(value As Boolean)
            _cancelled = value
        End Set
    End Property

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Me.New must run first, because InitializeComponent creates the labels and tab pages that
    ''' setupFormForType then fills and rearranges.
    ''' </summary>
    Public Sub New(ByVal newTaskType As Integer, ByVal newTitle As String, ByVal newSubTitle As String)
        Me.New()
        _taskType = newTaskType
        _title = newTitle
        _subtitle = newSubTitle
        setupFormForType()
    End Sub

    Private Sub setupFormForType()
        lblTask.Text = _title
        lblTaskDescription.Text = _subtitle
        ' All tab pages are removed and only the page for this task type is added back, so the
        ' user sees only that type's settings. A type that matches no Case leaves the tab control
        ' empty.
        tabTaskSettings.Controls.Clear()
        Select Case _taskType
            Case clsTask.TaskTypeEnum.taskType_Normal
                tabTaskSettings.Controls.Add(tabNormal)
            Case clsTask.TaskTypeEnum.taskType_vigilance
                tabTaskSettings.Controls.Add(tabAvis)
            Case clsTask.TaskTypeEnum.taskType_VerifProduit
                tabTaskSettings.Controls.Add(tabVerif)
            Case clsTask.TaskTypeEnum.taskType_GrandeChaleur
                tabTaskSettings.Controls.Add(tabGrandeChaleur)
            Case clsTask.TaskTypeEnum.taskType_Environnement
                tabTaskSettings.Controls.Add(tabEnvir)
            Case clsTask.TaskTypeEnum.tasktype_Bulletin
                tabTaskSettings.Controls.Add(tabBulletin)
        End Select
    End Sub

    Private Sub btnTaskDone_Click(sender As Object, e As EventArgs) Handles btnTaskDone.Click
        ' Each task type writes its own layout into data. Normal always stores "-1". Vigilance
        ' stores "0" to "3" for green to red, or "-1" when no level is picked. Product check
        ' stores six "1"/"0" flags. Heat and environment store "1" for yes and "0" otherwise.
        ' Bulletin stores the review text as typed.
        Select Case _taskType
            Case clsTask.TaskTypeEnum.taskType_Normal
                ReDim data(0)
                data(0) = "-1"
            Case clsTask.TaskTypeEnum.taskType_vigilance
                ReDim data(0)
                data(0) = "-1"
                If radGreen.Checked Then data(0) = "0"
                If radYellow.Checked Then data(0) = "1"
                If radOrange.Checked Then data(0) = "2"
                If radRed.Checked Then data(0) = "3"
            Case clsTask.TaskTypeEnum.taskType_VerifProduit
                ReDim data(5)
                data(0) = IIf(cbTAF.Checked, "1", "0")
                data(1) = IIf(cbLAF.Checked, "1", "0")
                data(2) = IIf(cbTrend.Checked, "1", "0")
                data(3) = IIf(cbAvis.Checked, "1", "0")
                data(4) = IIf(cbMeteoAlarm.Checked, "1", "0")
                data(5) = IIf(cbMeteoLux.Checked, "1", "0")
            Case clsTask.TaskTypeEnum.taskType_GrandeChaleur
                ReDim data(0)
                If radChaleurOui.Checked Then
                    data(0) = "1"
                Else
                    data(0) = "0"
                End If
            Case clsTask.TaskTypeEnum.taskType_Environnement
                ReDim data(0)
                If radEnvirOui.Checked Then
                    data(0) = "1"
                Else
                    data(0) = "0"
                End If
            Case clsTask.TaskTypeEnum.tasktype_Bulletin
                ReDim data(0)
                data(0) = tbBulletinReview.Text
        End Select
        ' If no outcome radio is checked, taskStatus keeps its previous value.
        If radTaskDone.Checked Then
            taskStatus = taskStatus_enum.taskStatus_Done
        ElseIf radTaskNotNeeded.Checked Then
            taskStatus = taskStatus_enum.taskStatus_NoNeeded
        ElseIf radTaskProblem.Checked Then
            taskStatus = taskStatus_enum.taskStatus_Problem
        End If
        ' Must run after the Select above, because it joins whatever that step put in data.
        createDataString()
        ' DialogResult ends the dialog without disposing it, so the caller can still read the
        ' results from this instance.
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Joins data with commas in index order. For a product check with only TAF and Avis ticked,
    ''' data is 1,0,0,1,0,0 and dataString becomes "1,0,0,1,0,0". A single-element array gives just
    ''' that element, with no comma.
    ''' </summary>
    Private Sub createDataString()
        dataString = data(0)
        For index As Integer = 1 To data.GetUpperBound(0)
            dataString = dataString & "," & data(index)
        Next
    End Sub

    ''' <summary>
    ''' Copied on every keystroke, so comment holds the box's text as it was when the dialog closed,
    ''' whichever button closed it.
    ''' </summary>
    Private Sub tbTaskComment_TextChanged(sender As Object, e As EventArgs) Handles tbTaskComment.TextChanged
        comment = tbTaskComment.Text
    End Sub

    ''' <summary>
    ''' Only sets the flag and closes the dialog. data, dataString and taskStatus keep whatever
    ''' values they had before.
    ''' </summary>
    Private Sub btnTaskNotDone_Click(sender As Object, e As EventArgs) Handles btnTaskCancel.Click
        cancelled = True
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub radTasks_CheckedChanged(sender As Object, e As EventArgs) Handles radTaskDone.CheckedChanged, radTaskProblem.CheckedChanged, radTaskNotNeeded.CheckedChanged
        ' Keeps the Done button enabled only while one of the three outcomes is chosen. The
        ' handler fires for each of the three radios, so unchecking one and checking another both
        ' re-evaluate it.
        btnTaskDone.Enabled = radTaskDone.Checked Or radTaskNotNeeded.Checked Or radTaskProblem.Checked
    End Sub

    Private Sub radVigilanceLevel_CheckedChanged(sender As Object, e As EventArgs) Handles radGreen.CheckedChanged, radOrange.CheckedChanged, radRed.CheckedChanged, radYellow.CheckedChanged
        ' The checklist label shows for yellow, orange or red and hides for green or when no level
        ' is chosen.
        lblVigilanceGlobalCheckList.Visible = radYellow.Checked Or radOrange.Checked Or radRed.Checked
    End Sub

    Private Sub frmTaskDetail_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub


End Class
