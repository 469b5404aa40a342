''' <summary>
''' Stand-in for the log class of the author's shared library, which is not part of this source.
''' It appends every event and error, with its time, to "&lt;program name&gt;.log" in logFolder
''' (the program folder when Nothing).
''' </summary>
Public Class cls_LogAndError
    Private ReadOnly logFileName As String
    Private ReadOnly lockObject As New Object

    Public Sub New(ByVal programName As String, ByVal logFolder As String, ByVal showErrors As Boolean)
        If IsNothing(logFolder) Then logFolder = Application.StartupPath
        logFileName = IO.Path.Combine(logFolder, programName & ".log")
    End Sub

    Public Sub NewEvent(ByVal text As String)
        writeLine("EVENT", text)
    End Sub

    Public Sub NewError(ByVal text As String)
        writeLine("ERROR", text)
    End Sub

    Private Sub writeLine(ByVal kind As String, ByVal text As String)
        SyncLock lockObject
            IO.File.AppendAllText(logFileName, Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & kind & ": " & text & Environment.NewLine)
        End SyncLock
    End Sub
End Class
