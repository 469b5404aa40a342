''' <summary>
''' Holds program-wide settings: the watermark drawing parameters, a task status enumeration with
''' Integer aliases, and a matching array of status labels. The watermark fields stay at their
''' default values until SetEMSConstants fills them, so it must run before anything reads them.
''' taskStatusStr is indexed by status value. Its eleven entries line up with enum values 0 to 10,
''' so taskStatusStr(TaskStatus_Done) gives "done". SetConstantsAndData has an empty body.
''' </summary>
Module modConstants

    Public Const ProgramName = "Workflow Manager"

    Public EMSWaterMarkText As String
    Public EMSWaterMarkFont As Font
    Public EMSWaterMarkColor As Color
    Public EMSWaterMarkColorOffset As Integer
    Public EMSWatermarkSize As SizeF
    Public EMSWatermarkSpace_X, EMSWatermarkSpace_Y As Integer
    Public EMSWatermarkOffset_X As Integer
    Public EMSWatermarkIsRaised As Boolean

    Public Enum task_status
        task_Status_undefined = 0
        task_Status_early = 1
        task_Status_short = 2
        task_Status_overdue = 3
        task_Status_forgotten = 4
        task_Status_done = 5
        task_Status_notNeeded = 6
        task_Status_Problem = 7
        task_Status_doneRemoved = 8
        task_Status_notNeededRemoved = 9
        task_Status_ProblemRemoved = 10
    End Enum

    ''' <summary>
    ''' Each alias takes its value from the enum, so renumbering a member moves its alias with it.
    ''' Code that keeps statuses as plain Integers can compare against these without casting.
    ''' </summary>
    Public Const TaskStatus_OK As Integer = task_status.task_Status_early
    Public Const TaskStatus_WarningTime As Integer = task_status.task_Status_short
    Public Const TaskStatus_Overdue As Integer = task_status.task_Status_overdue
    Public Const TaskStatus_TooLate As Integer = task_status.task_Status_forgotten
    Public Const TaskStatus_Done As Integer = task_status.task_Status_done
    Public Const TaskStatus_NotNeeded As Integer = task_status.task_Status_notNeeded
    Public Const TaskStatus_ProblemOccured As Integer = task_status.task_Status_Problem
    Public Const TaskStatus_ArchivedDone As Integer = task_status.task_Status_doneRemoved
    Public Const TaskStatus_ArchivedNotNeeded As Integer = task_status.task_Status_notNeededRemoved
    Public Const TaskStatus_ArchivedProblemOccured As Integer = task_status.task_Status_ProblemRemoved


    Public Sub SetEMSConstants()
        EMSWaterMarkText = "© Jordan Sample"
        EMSWaterMarkFont = New Font("Tahoma", 24, FontStyle.Bold)
        EMSWaterMarkColor = Color.FromArgb(10, 10, 10)
        EMSWaterMarkColorOffset = -1
        EMSWatermarkSpace_X = 20
        EMSWatermarkSpace_Y = 55
        EMSWatermarkOffset_X = 45
        EMSWatermarkIsRaised = True
    End Sub

    ''' <summary>
    ''' The order must track task_status, because lookups use the status number as the index.
    ''' Inserting an enum member without a matching label here shifts every later label by one.
    ''' </summary>
    Public taskStatusStr() As String = {"undefined", "early", "short", "overdue", "forgotten", "done", "not needed", "problem", "done removed", "not needed removed", "problem removed"}
    Public Sub SetConstantsAndData()


    End Sub

End Module
