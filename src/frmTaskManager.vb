''' <summary>
''' A Windows Forms editor for a task list held in myTasks, whose entries line up row for row with
''' lbTasks. Selecting a row fills the input controls from that task. The save-as-new and change
''' buttons read the controls back through getTaskFromForm, which validates with isFormOK first.
''' They then append or replace the entry in myTasks and in lbTasks at the same index. selTaskIndex,
''' set on selection and read by the change button, is the only link between a list row and its
''' myTasks entry, and the save-list button writes every task's outString to taskFile.
''' </summary>
Public Class frmTaskManager

#Region "Form load and Design"

    ''' <summary>
    ''' Weekday items must stay in Monday-to-Sunday order, because displayTaskDetails and
    ''' getTaskFromForm address them by position 0 to 6. The date controls stay hidden until
    ''' cbDateLimit is checked.
    ''' </summary>
    Private Sub frmTaskManager_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' configures datstart and datEnd
        With clbWeekDays.Items
            .Clear()
            .Add("Monday")
            .Add("Tuesday")
            .Add("Wednesday")
            .Add("Thursday")
            .Add("Friday")
            .Add("Saturday")
            .Add("Sunday")
        End With

        lblStart.Visible = False
        datStart.Visible = False
        lblEnd.Visible = False
        datEnd.Visible = False
    End Sub


    ' this disables/enables the weekdays selection
    Private Sub radTaskEveryDay_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radTaskDoneSelect.CheckedChanged, radTaskEveryDay.CheckedChanged
        ' One handler serves both radio buttons. Hiding the checklist keeps its ticks, but
        ' getTaskFromForm ignores them while every-day is checked.
        clbWeekDays.Visible = radTaskDoneSelect.Checked
    End Sub


    ' shows the date limit options
    Private Sub cbDateLimit_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbDateLimit.CheckedChanged
        ' Only visibility changes, so the picker values survive being hidden and shown again.
        lblStart.Visible = cbDateLimit.Checked
        datStart.Visible = cbDateLimit.Checked
        lblEnd.Visible = cbDateLimit.Checked
        datEnd.Visible = cbDateLimit.Checked
    End Sub

#End Region

#Region "Task Selection and display"

    ''' <summary>
    ''' Row i shows tas(i).listString. The selection handler reads myTasks at the same index, so the
    ''' list passed here must be in myTasks order.
    ''' </summary>
    Public Sub displayTasks(ByRef tas As List(Of clsTask))
        lbTasks.Items.Clear()
        For i = 0 To tas.Count - 1
            lbTasks.Items.Add(tas(i).listString)
        Next
    End Sub


    ' this shows the details of the selected Task
    Dim selTaskIndex As Integer = -1 : Dim selTask As clsTask

    Private Sub lbTasks_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lbTasks.SelectedIndexChanged
        ' SelectedIndex is -1 when no row is selected. In that case the panel is left as it is,
        ' selTask keeps its previous task, and displayTaskDetails clears the fields.
        selTaskIndex = lbTasks.SelectedIndex

        If selTaskIndex <> -1 Then
            pnlTaskDetails.Visible = True
            selTask = myTasks(selTaskIndex)
        End If

        displayTaskDetails(selTaskIndex)
    End Sub


    Private Sub displayTaskDetails(ByVal taskIndex As Integer)

        If taskIndex = -1 Then
            clearFields()
            Exit Sub
        End If

        With myTasks(taskIndex)
            tbTaskDescription.Text = .name
            tbCode.Text = .code

            tbExplications.Text = .explications

            ' The every-day option is chosen only when weekdays holds seven entries. For example,
            ' a Monday-to-Friday task has five entries, so it selects the other option and ticks
            ' items 0 to 4.
            radTaskEveryDay.Checked = (.weekdays.Count = 7)                 ' I think it is bad trick but anyway
            radTaskDoneSelect.Checked = Not radTaskEveryDay.Checked
            clbWeekDays.SetItemChecked(0, .weekdays.Contains(DayOfWeek.Monday))
            clbWeekDays.SetItemChecked(1, .weekdays.Contains(DayOfWeek.Tuesday))
            clbWeekDays.SetItemChecked(2, .weekdays.Contains(DayOfWeek.Wednesday))
            clbWeekDays.SetItemChecked(3, .weekdays.Contains(DayOfWeek.Thursday))
            clbWeekDays.SetItemChecked(4, .weekdays.Contains(DayOfWeek.Friday))
            clbWeekDays.SetItemChecked(5, .weekdays.Contains(DayOfWeek.Saturday))
            clbWeekDays.SetItemChecked(6, .weekdays.Contains(DayOfWeek.Sunday))

            ' Any position other than "F" or "B" leaves both buttons unchecked, and isFormOK then
            ' refuses to save until one is chosen.
            radPrevi.Checked = (.position = "F")
            radBrief.Checked = (.position = "B")

            ' Without a date limit the pickers keep whatever values they showed before.
            cbDateLimit.Checked = Not .noDates
            If .noDates = False Then
                datStart.Value = .dateStart
                datEnd.Value = .dateEnd
            End If

            ' Times are joined with ", ". For example, two entries 08:00 and 14:30 become "08:00,
            ' 14:30", and an empty list gives "".
            Dim tim As String = ""
            If .times.Count > 0 Then
                tim = .times(0)
                For i = 1 To .times.Count - 1
                    tim = tim & ", " & .times(i)
                Next
            End If
            tbTimes.Text = tim

            cbUTCTimes.Checked = .utc

            tbMinutes.Text = .minutes
        End With
    End Sub


    Private Sub btnClear_Click(sender As System.Object, e As System.EventArgs) Handles btnClear.Click
        clearFields()
    End Sub


    ''' <summary>
    ''' Resets the fields for a fresh entry: every day, no position, 30 minutes. Weekday ticks, the
    ''' date limit and the list selection are not touched.
    ''' </summary>
    Private Sub clearFields()
        tbTaskDescription.Text = ""
        tbCode.Text = ""

        radTaskEveryDay.Checked = True
        radPrevi.Checked = False
        radBrief.Checked = False
        tbTimes.Text = ""
        cbUTCTimes.Checked = False

        tbMinutes.Text = "30"

        tbExplications.Text = ""
    End Sub

#End Region

#Region "Data Processing from Form"

    ''' <summary>
    ''' ignoreIndex is the myTasks entry skipped by the duplicate-code check, so an edited task may
    ''' keep its own code. No index equals -1, so -1 checks every task. For example, with codes A
    ''' and B, editing index 1 with B passes and with A fails. Checks stop at the first failure,
    ''' which shows one message.
    ''' </summary>
    Private Function isFormOK(ByVal ignoreIndex As Integer) As Boolean
        ' checks if form has the necessary data or syntax
        If tbTaskDescription.Text = "" Then MsgBox("Missing name") : Return False
        If tbCode.Text = "" Then MsgBox("Missing code") : Return False

        Dim codeDouble As Boolean = False
        For i = 0 To myTasks.Count - 1
            If i <> ignoreIndex AndAlso myTasks(i).code = tbCode.Text Then codeDouble = True
        Next

        If codeDouble Then MsgBox("Code must be unique") : Return False

        If tbTimes.Text = "" Then MsgBox("Times missing") : Return False
        If radPrevi.Checked = False And radBrief.Checked = False Then MsgBox("No position selected") : Return False
        Return True
    End Function

    Private Function getTaskFromForm(ByVal ignoreIndex As Integer) As clsTask
        Dim tas As New clsTask()
        ' The caller only tests hasError, and isFormOK has already shown the message.
        If isFormOK(ignoreIndex) = False Then tas.hasError = True : Return tas
        Try
            With tas

                .name = tbTaskDescription.Text
                .code = tbCode.Text
                ' The form has no type field: a changed task keeps its type, a new one is Normal.
                .type = If(ignoreIndex = -1, clsTask.TaskTypeEnum.taskType_Normal, myTasks(ignoreIndex).type)

                ' With every-day checked, OrElse adds all seven days whatever the checklist holds.
                ' Days are always added Monday to Sunday.
                If radTaskEveryDay.Checked OrElse clbWeekDays.GetItemChecked(0) Then .weekdays.Add(DayOfWeek.Monday)
                If radTaskEveryDay.Checked OrElse clbWeekDays.GetItemChecked(1) Then .weekdays.Add(DayOfWeek.Tuesday)
                If radTaskEveryDay.Checked OrElse clbWeekDays.GetItemChecked(2) Then .weekdays.Add(DayOfWeek.Wednesday)
                If radTaskEveryDay.Checked OrElse clbWeekDays.GetItemChecked(3) Then .weekdays.Add(DayOfWeek.Thursday)
                If radTaskEveryDay.Checked OrElse clbWeekDays.GetItemChecked(4) Then .weekdays.Add(DayOfWeek.Friday)
                If radTaskEveryDay.Checked OrElse clbWeekDays.GetItemChecked(5) Then .weekdays.Add(DayOfWeek.Saturday)
                If radTaskEveryDay.Checked OrElse clbWeekDays.GetItemChecked(6) Then .weekdays.Add(DayOfWeek.Sunday)

                ' isFormOK guarantees one position button is checked, so "B" here means Brief.
                If radPrevi.Checked Then .position = "F" Else .position = "B"

                .noDates = Not (cbDateLimit.Checked)
                If .noDates = False Then
                    .dateStart = datStart.Value
                    .dateEnd = datEnd.Value
                End If

                ' Any exception in this block sets hasError, and the buttons then discard the task
                ' without a message.
                .times = getTimeArray(tbTimes.Text)
                .utc = cbUTCTimes.Checked
                .minutes = tbMinutes.Text
                .explications = tbExplications.Text

                .hasError = False

            End With
        Catch ex As Exception
            tas.hasError = True
        End Try

        Return tas
    End Function

#End Region

#Region "BUTTONS"

    Private Sub btnSaveAsNew_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveAsNew.Click
        ' -1 makes the code check compare against every task. Appending to both lists keeps their
        ' indexes aligned.
        Dim tas As clsTask = getTaskFromForm(-1)
        If tas.hasError = False Then
            myTasks.Add(tas)
            lbTasks.Items.Add(tas.listString)
        End If
    End Sub


    Private Sub btnChangeTaskSettings_Click(sender As System.Object, e As System.EventArgs) Handles btnChangeTaskSettings.Click
        If selTaskIndex = -1 Then MsgBox("No task selected") : Exit Sub
        Dim tas As clsTask = getTaskFromForm(selTaskIndex)
        If tas.hasError = False Then
            ' Replacing the entry at selTaskIndex in both myTasks and lbTasks keeps rows and
            ' entries aligned.
            myTasks(selTaskIndex) = New clsTask(tas)
            lbTasks.Items(selTaskIndex) = tas.listString
        End If
    End Sub


    Private Sub btnSaveList_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveList.Click
        ' Each task becomes one line ending in vbCrLf. An empty list writes an empty file, and
        ' WriteAllText replaces any existing file.
        Dim st As String = ""
        For i = 0 To myTasks.Count - 1
            st = st & myTasks(i).outString & vbCrLf
        Next
        System.IO.File.WriteAllText(taskFile, st, System.Text.Encoding.UTF8)
    End Sub

#End Region

End Class
