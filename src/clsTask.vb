''' <summary>
''' Holds one scheduled task that is read from, and written back to, a single semicolon-separated
''' line of eleven fields: code, type, position, days, times, UTC flag, minutes, start date, end
''' date, name and explications. The string constructor passes the line to readFromString, which
''' fills the properties and reports success, so hasError is True when the line could not be read.
''' getOutputString, exposed through outString, turns the current properties back into a line in the
''' same field order, and listString gives a short label. The copy constructor and isSameAs let a
''' caller duplicate a task and later check, field by field, whether the copy still matches.
''' </summary>
Public Class clsTask
    Public Enum TaskTypeEnum
        taskType_Unknown = -1
        taskType_Normal = 0
        taskType_vigilance = 1
        taskType_VerifProduit = 2
        taskType_GrandeChaleur = 3
        taskType_Environnement = 4
        tasktype_Bulletin = 5
    End Enum

    Public Property hasError As Boolean
    Public Property code As String
    Public Property name As String
    Public Property position As String
    Public Property weekdays As List(Of DayOfWeek)
    Public Property noDates As Boolean
    Public Property dateStart As Date
    Public Property dateEnd As Date
    Public Property times As List(Of String)
    Public Property utc As Boolean
    Public Property minutes As Integer
    Public Property explications As String

    ''' <summary>
    ''' Declared without a type, so it returns the line as Object; it is rebuilt from the current
    ''' properties on every read and never cached.
    ''' </summary>
    Public ReadOnly Property outString
        Get
            outString = getOutputString()
        End Get
    End Property
    Public ReadOnly Property listString
        Get
            listString = getListName()
        End Get
    End Property
    ''' <summary>
    ''' Holds the integer value of a TaskTypeEnum member; it starts as taskType_Unknown (-1) until a
    ''' line or a copy sets it.
    ''' </summary>
    Public Property type As Integer = TaskTypeEnum.taskType_Unknown

    ''' <summary>
    ''' Both lists start empty here, and the other constructors chain to this one so the lists exist
    ''' before they are filled.
    ''' </summary>
    Public Sub New()
        weekdays = New List(Of DayOfWeek)
        times = New List(Of String)
    End Sub
    Public Sub New(inString As String)
        Me.New()
        ' readFromString returns False rather than throwing, so a bad line still yields an object,
        ' marked only by hasError; properties set before the failing field keep their values.
        hasError = Not readFromString(inString)
    End Sub
    Public Sub New(anotherclass As clsTask)
        Me.New()
        hasError = anotherclass.hasError
        name = anotherclass.name
        position = anotherclass.position
        code = anotherclass.code
        ' The copy gets its own lists of days and times, so adding or removing one on it leaves the
        ' source task unchanged.
        weekdays = New List(Of DayOfWeek)(anotherclass.weekdays)
        noDates = anotherclass.noDates
        dateStart = anotherclass.dateStart
        dateEnd = anotherclass.dateEnd
        times = New List(Of String)(anotherclass.times)
        utc = anotherclass.utc
        minutes = anotherclass.minutes
        explications = anotherclass.explications
        type = anotherclass.type
    End Sub

    ''' <summary>
    ''' Expects exactly eleven fields: an upper bound of 10 means eleven elements, so a line with
    ''' ten or twelve fields is rejected. Every exception is caught and turned into False, such as a
    ''' non-numeric type or minutes field failing its implicit conversion to Integer.
    ''' </summary>
    Private Function readFromString(inString As String)
        Dim outArray() As String 'ATTENTION LES COULEURS CHANGENT LA STRING
        Try
            outArray = Split(inString, ";")
            If outArray.GetUpperBound(0) <> 10 Then
                readFromString = False : Exit Function
            End If

            code = Trim(outArray(0))
            type = Trim(outArray(1))
            position = Trim(outArray(2))

            ' The day field is either "E" for all seven days or exactly seven characters of X or _
            ' starting with Monday, so "X_X_X__" gives Monday, Wednesday and Friday. Any other
            ' length or character fails the read.
            outArray(3) = Trim(outArray(3))
            If Trim(outArray(3)) = "E" Then
                weekdays.Add(DayOfWeek.Monday)
                weekdays.Add(DayOfWeek.Tuesday)
                weekdays.Add(DayOfWeek.Wednesday)
                weekdays.Add(DayOfWeek.Thursday)
                weekdays.Add(DayOfWeek.Friday)
                weekdays.Add(DayOfWeek.Saturday)
                weekdays.Add(DayOfWeek.Sunday)
            ElseIf Trim(outArray(3)) Like "[X_][X_][X_][X_][X_][X_][X_]" Then
                If Mid(outArray(3), 1, 1) = "X" Then weekdays.Add(DayOfWeek.Monday)
                If Mid(outArray(3), 2, 1) = "X" Then weekdays.Add(DayOfWeek.Tuesday)
                If Mid(outArray(3), 3, 1) = "X" Then weekdays.Add(DayOfWeek.Wednesday)
                If Mid(outArray(3), 4, 1) = "X" Then weekdays.Add(DayOfWeek.Thursday)
                If Mid(outArray(3), 5, 1) = "X" Then weekdays.Add(DayOfWeek.Friday)
                If Mid(outArray(3), 6, 1) = "X" Then weekdays.Add(DayOfWeek.Saturday)
                If Mid(outArray(3), 7, 1) = "X" Then weekdays.Add(DayOfWeek.Sunday)
            Else : readFromString = False : Exit Function
            End If
            ' An empty time field fails the read before getTimeArray is called.
            If Trim(outArray(4)) = "" Then readFromString = False : Exit Function
            times = getTimeArray(Trim(outArray(4)))
            ' Only "U" means UTC; any other text, including an empty field, reads as local time.
            utc = Trim(outArray(5)) = "U"
            minutes = Trim(outArray(6))
            ' A "-" in the start date field skips both date fields, so the end date field is not
            ' checked and dateStart and dateEnd keep their default values.
            noDates = Trim(outArray(7)) = "-"
            If noDates = False Then
                ' IsDate is checked first so the string-to-Date assignment cannot throw; a bad
                ' date fails the read through the Else branch instead.
                If (IsDate(Trim(outArray(7)))) Then
                    dateStart = Trim(outArray(7))
                Else : readFromString = False : Exit Function
                End If
                If (IsDate(Trim(outArray(8)))) Then
                    dateEnd = Trim(outArray(8))
                Else : readFromString = False : Exit Function
                End If
            End If

            name = Trim(outArray(9))
            explications = Trim(outArray(10))
            readFromString = True

        Catch ex As Exception
            readFromString = False
        End Try
    End Function

    ''' <summary>
    ''' The line has the 11 fields that readFromString reads, separated by "; ", and the dates are
    ''' written as dd.MM.yyyy.
    ''' </summary>
    Private Function getOutputString() As String
        Dim outString As String, weekdayString As String
        outString = ""

        outString = outString & code & "; "
        outString = outString & type & "; "
        outString = outString & position & "; "

        weekdayString = ""
        ' Seven entries are written as "E", matching what readFromString produces for "E". Other
        ' counts are spelled out day by day from Monday, so an empty list becomes "_______", which
        ' readFromString accepts as a task with no days.
        If weekdays.Count = 7 Then
            weekdayString = "E"

        Else
            If weekdays.Contains(DayOfWeek.Monday) Then
                weekdayString = weekdayString & "X"
            Else : weekdayString = weekdayString & "_"
            End If

            If weekdays.Contains(DayOfWeek.Tuesday) Then
                weekdayString = weekdayString & "X"
            Else : weekdayString = weekdayString & "_"
            End If

            If weekdays.Contains(DayOfWeek.Wednesday) Then
                weekdayString = weekdayString & "X"
            Else : weekdayString = weekdayString & "_"
            End If

            If weekdays.Contains(DayOfWeek.Thursday) Then
                weekdayString = weekdayString & "X"
            Else : weekdayString = weekdayString & "_"
            End If

            If weekdays.Contains(DayOfWeek.Friday) Then
                weekdayString = weekdayString & "X"
            Else : weekdayString = weekdayString & "_"
            End If

            If weekdays.Contains(DayOfWeek.Saturday) Then
                weekdayString = weekdayString & "X"
            Else : weekdayString = weekdayString & "_"
            End If

            If weekdays.Contains(DayOfWeek.Sunday) Then
                weekdayString = weekdayString & "X"
            Else : weekdayString = weekdayString & "_"
            End If
        End If
        outString = outString & weekdayString & "; "

        Dim timeString As String
        timeString = ""
        ' Times are joined with ", ". With no times, the field becomes "00:00" rather than empty,
        ' which readFromString would reject.
        If times.Count > 0 Then
            timeString = times(0)
            For i = 1 To times.Count - 1
                timeString = timeString & ", " & times(i)
            Next
        Else : timeString = "00:00"
        End If

        outString = outString & timeString & "; "
        ' Any false utc is written as "L"; readFromString only tests for "U", so both letters
        ' survive a round trip.
        If utc Then outString = outString & "U; " Else outString = outString & "L; "
        outString = outString & CStr(minutes) & "; "
        If noDates = True Then outString = outString & "-; -; "
        ' Dates are written without a time of day, so any hours stored in dateStart or dateEnd are
        ' lost when the line is read back.
        If noDates = False Then outString = outString & dateStart.ToString("dd.MM.yyyy") & "; " & dateEnd.ToString("dd.MM.yyyy") & "; "

        outString = outString & name & "; "
        outString = outString & explications

        getOutputString = outString
    End Function
    ''' <summary>
    ''' Compares every stored field except type and hasError. Lists are compared position by
    ''' position, so the same days held in a different order count as different. Dates are compared
    ''' even when noDates is True.
    ''' </summary>
    Public Function isSameAs(anotherclass As clsTask) As Boolean
        If name <> anotherclass.name Then Return False
        If code <> anotherclass.code Then Return False
        If position <> anotherclass.position Then Return False
        If weekdays.Count <> anotherclass.weekdays.Count Then Return False
        For i = 0 To weekdays.Count - 1
            If weekdays(i) <> anotherclass.weekdays(i) Then Return False
        Next
        If noDates <> anotherclass.noDates Then Return False
        If dateStart <> anotherclass.dateStart Then Return False
        If dateEnd <> anotherclass.dateEnd Then Return False
        If times.Count <> anotherclass.times.Count Then Return False
        For i = 0 To times.Count - 1
            If times(i) <> anotherclass.times(i) Then Return False
        Next
        If utc <> anotherclass.utc Then Return False
        If minutes <> anotherclass.minutes Then Return False
        If explications <> anotherclass.explications Then Return False

        Return True
    End Function
    ''' <summary>
    ''' For example, code "T1" and name "Check" give "T1 - Check".
    ''' </summary>
    Private Function getListName() As String
        getListName = code & " - " & name
    End Function
    ''' <summary>
    ''' Gives a diagnostic summary, not the storage line: lists appear only as their counts, dates
    ''' include hours and minutes, and type, noDates and hasError are left out.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim outString As String
        outString = ""

        outString = outString & "name = " & name & "; "
        outString = outString & "code = " & code & "; "
        outString = outString & "position = " & position & "; "
        outString = outString & "weekdays.count = " & CStr(weekdays.Count) & "; "
        outString = outString & "dateStart = " & dateStart.ToString("dd.MM.yyyy HH:mm") & "; "
        outString = outString & "dateEnd = " & dateEnd.ToString("dd.MM.yyyy HH:mm") & "; "
        outString = outString & "times.count = " & CStr(times.Count) & "; "
        outString = outString & "utc = " & CStr(utc) & "; "
        outString = outString & "minutes = " & CStr(minutes) & "; "
        outString = outString & "explications = " & explications & "; "
        Return outString
    End Function
End Class
