''' <summary>
''' Provides small clock, date and text helpers used by the startup and task code. getTime is the
''' shared clock source. It reads the time-override state and stopwatch that modGeneral sets up at
''' startup, so it needs that setup to have run first.
''' </summary>
Module modFunctions
    Public IsExeRunning As Boolean = False

    ''' <summary>
    ''' Returns True unconditionally.
    ''' </summary>
    Public Function EXERunning() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' For example, 29 February 2024 gives True and 28 February 2024 gives False.
    ''' </summary>
    Public Function isLastDayOfMonth(ByVal inDate As Date) As Boolean
        Return inDate.Day = Date.DaysInMonth(inDate.Year, inDate.Month)
    End Function

    ''' <summary>
    ''' With an override active, the clock starts at timeSet and advances at real speed by the time
    ''' elapsed on timeOverrideStopwatch, which is started at startup.
    ''' </summary>
    Public Function getTime() As Date
        If timeOverride Then
            Return timeSet.AddSeconds(timeOverrideStopwatch.ElapsedMilliseconds / 1000)
        Else
            Return Date.Now
        End If
    End Function

    ''' <summary>
    ''' Returns amount timestamps, interval minutes apart, with the last one at inDate and seconds
    ''' set to zero. For example, inDate 10:07:30 with interval 15 and amount 3 gives 09:37, 09:52
    ''' and 10:07. An amount of 0 gives an empty list.
    ''' </summary>
    Public Function createDateList(ByVal inDate As Date, ByVal interval As Integer, ByVal amount As Integer)
        ' interval in minutes

        Dim returnList As New List(Of Date)

        Dim myDate As Date = inDate.AddMinutes(-amount * interval)
        For i = 0 To (amount - 1)

            myDate = myDate.AddMinutes(interval)
            returnList.Add(New Date(myDate.Year, myDate.Month, myDate.Day, myDate.Hour, myDate.Minute, 0))
        Next

        Return returnList
    End Function

    ''' <summary>
    ''' Increases the size one point at a time and returns the first size whose measured text
    ''' reaches within 20 px of the width or 10 px of the height. The search stops at 50 if nothing
    ''' reaches the margins.
    ''' </summary>
    Public Function getMaxFontSize(ByVal inSize As Size, ByVal inFont As Font, inString As String) As Integer
        Dim actFontSize As Integer = 0
        Dim boolFit As Boolean = False
        Do
            actFontSize += 1
            Using actFont As New Font(inFont.Name, actFontSize, inFont.Style)
                Dim actSize As Size = TextRenderer.MeasureText(inString, actFont, inSize)
                boolFit = (actSize.Width >= inSize.Width - 20) Or (actSize.Height >= inSize.Height - 10)
            End Using

        Loop Until (boolFit) Or (actFontSize = 50)

        Return actFontSize

    End Function

    ''' <summary>
    ''' Keeps only the comma-separated entries that parse as a time once a date is put in front,
    ''' trimmed. For example, "08:00, x, 14:30" gives ["08:00", "14:30"].
    ''' </summary>
    Public Function getTimeArray(ByVal inString As String) As List(Of String)
        Dim returnList As New List(Of String)
        Dim tempStr() As String = Split(inString, ",")


        If tempStr.Count > 0 Then
            For i = 0 To tempStr.GetUpperBound(0)
                tempStr(i) = Trim(tempStr(i))
                If IsDate("01.01.2000 " & tempStr(i)) Then
                    returnList.Add(tempStr(i))
                End If
            Next
        End If

        Return returnList
    End Function

    ''' <summary>
    ''' Only the strict two-digit "##:##" form is accepted. "07:45" gives 465, while "7:45" or an
    ''' empty string gives -1.
    ''' </summary>
    Public Function getMinutesFromTime(ByVal inTime As String) As Integer
        Dim returnMinutes As Integer = -1
        If inTime Like "##:##" Then
            returnMinutes = (CInt(Mid(inTime, 1, 2)) * 60) + CInt(Mid(inTime, 4, 2))
        End If
        Return returnMinutes
    End Function

End Module
