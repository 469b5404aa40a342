''' <summary>
''' Keeps the tasks in a List and offers lookups by tag, a sort by due time, and a refresh that
''' drops archived tasks and updates the rest. sortTaskChronologically and updateTaskDisplay read
''' the list through the shared myTaskList, so they act on this instance's tasks only when called on
''' that instance. needsReminder sums up the tasks' own flags after a full refresh.
''' </summary>
Public Class clsTaskReminderList

#Region "Definitions"

    Private _tasks As List(Of clsTaskReminder)
    Property tasks() As List(Of clsTaskReminder)
        Get
            Return _tasks
        End Get

        Set(ByVal newvalue As List(Of clsTaskReminder))
            _tasks = newvalue
        End Set
    End Property

    Private _needsReminder As Boolean
    Property needsReminder() As Boolean
        Get
            Return _needsReminder
        End Get
        Set(ByVal value As Boolean)
            _needsReminder = value
        End Set
    End Property

#End Region

    Public Sub New()
        Me.needsReminder = False
        tasks = New List(Of clsTaskReminder)
    End Sub

    ''' <summary>
    ''' Builds the task along with its rows and returns its position in tasks; the rows are not
    ''' placed until that task's addTaskToList is called.
    ''' </summary>
    Public Function addTask(ByRef inFlpParent As FlowLayoutPanel, _
                            ByRef inFlpParentMain As FlowLayoutPanel, _
                            ByVal inListIndex As Integer, _
                            ByVal inTaskTag As String, _
                            ByVal inType As Integer, _
                            ByVal inName As String, ByVal inSubName As String, _
                            ByVal inDuedateTime As Date, _
                            ByVal inMinutesShown As Integer) As Integer


        tasks.Add(New clsTaskReminder(inFlpParent, inFlpParentMain, inListIndex, inTaskTag, inType, inName, inSubName, inDuedateTime, inMinutesShown))
        Return tasks.Count - 1

    End Function

    ''' <summary>
    ''' Adds an existing task as it is, without building or placing controls.
    ''' </summary>
    Public Sub addTask(ByVal taskReminder As clsTaskReminder)
        tasks.Add(taskReminder)
    End Sub

    Public Function getTagIndex(ByVal queryTaskTag As String) As Integer
        'return the index of the Tag, -1 if not found

        Dim i As Integer

        For i = 0 To tasks.Count - 1
            If tasks(i).taskTag = queryTaskTag Then
                Return i
            End If
        Next i
        Return -1

    End Function

    ''' <summary>
    ''' Matches on the part of each tag from "CLX" onward, found case-insensitively in the query but
    ''' case-sensitively in stored tags. For example, "abcCLX12" finds a task tagged "xCLX12", since
    ''' both give "CLX12". A query without CLX returns -1 at once, and the first match wins.
    ''' </summary>
    Public Function getCLXTagIndex(ByVal queryCLXTaskTag As String) As Integer
        Dim ind0 As Integer
        Dim ind1 As Integer
        Dim i As Integer

        ind0 = InStr(queryCLXTaskTag, "CLX", CompareMethod.Text)
        If ind0 = 0 Then Return -1
        For i = 0 To tasks.Count - 1
            ind1 = InStr(tasks(i).taskTag, "CLX", CompareMethod.Binary)
            If ind1 > 0 Then
                If Mid(queryCLXTaskTag, ind0) = Mid(tasks(i).taskTag, ind1) Then
                    Return i
                End If
            End If
        Next i
        Return -1

    End Function

    ''' <summary>
    ''' Selection sort by seconds until due, earliest first, so overdue tasks with negative values
    ''' lead. The strict comparison keeps the earlier of two equal tasks in front. The clock is read
    ''' again for every comparison.
    ''' </summary>
    Public Sub sortTaskChronologically()

        If myTaskList.tasks.Count <= 0 Then Exit Sub

        Dim j As Integer
        Dim secondsleft As Integer
        Dim minIndex As Integer
        Dim secondsLeftOfI As Integer
        Dim theTempObject As clsTaskReminder

        For j = 0 To myTaskList.tasks.Count - 1

            secondsleft = DateDiff(DateInterval.Second, getTime(), myTaskList.tasks(j).dueDateTime)

            minIndex = j

            For i = j + 1 To myTaskList.tasks.Count - 1

                secondsLeftOfI = DateDiff(DateInterval.Second, getTime(), myTaskList.tasks(i).dueDateTime)
                If secondsLeftOfI < secondsleft Then

                    minIndex = i
                    secondsleft = secondsLeftOfI

                End If
            Next i

            If minIndex <> j Then

                ' The entries themselves are swapped, so each keeps its panels and no copies are left
                ' behind.
                theTempObject = tasks(minIndex)
                tasks(minIndex) = tasks(j)
                tasks(j) = theTempObject

            End If

        Next j

    End Sub

    ''' <summary>
    ''' First drops archived tasks and disposes their rows; j advances only when nothing was
    ''' removed, so the entry shifted into position j is checked too. Then an index of -1 refreshes
    ''' every placed task and recomputes needsReminder. Any other index refreshes just that task,
    ''' counted after the removals, and leaves needsReminder unchanged.
    ''' </summary>
    Public Sub updateTaskDisplay(Optional ByVal index As Integer = -1)
        Dim j As Integer
        Dim i As Integer

        If myTaskList.tasks.Count > 0 Then
            j = 0
            Do
                If myTaskList.tasks(j).status = TaskStatus_ArchivedDone Or _
                    myTaskList.tasks(j).status = TaskStatus_ArchivedNotNeeded Or _
                        myTaskList.tasks(j).status = TaskStatus_ArchivedProblemOccured Then
                    myTaskList.tasks(j).kill()
                    myTaskList.tasks.RemoveAt(j)
                Else
                    j = j + 1
                End If
            Loop While j <= myTaskList.tasks.Count - 1
        End If

        If index = -1 Then
            For i = 0 To myTaskList.tasks.Count - 1
                If myTaskList.tasks(i).listIndex <> -1 Then
                    myTaskList.tasks(i).updatePanelVisualAppearance()
                    myTaskList.tasks(i).updateRemainingTimeDisplay()
                End If
            Next i
            needsReminder = False
            For i = 0 To myTaskList.tasks.Count - 1
                ' needsReminder ends true if any task is more than 30 minutes overdue.
                needsReminder = needsReminder Or myTaskList.tasks(i).needsReminder
            Next i
        Else
            If myTaskList.tasks(index).listIndex <> -1 Then
                myTaskList.tasks(index).updatePanelVisualAppearance()
                myTaskList.tasks(index).updateRemainingTimeDisplay()
            End If
        End If

    End Sub

End Class
