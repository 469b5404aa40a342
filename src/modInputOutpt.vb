' Loads the program's text files into module-level lists, reads aerodrome warning and AVIS
' meteo-alarm files and shows their state on frmSurface, and keeps a daily task archive. Each
' reader builds a new list, so old entries never mix with new ones, and drops lines whose parsed
' object sets hasError. readCities and readCalibrationData replace their list only when the file
' exists, so a missing file keeps the previous list. isTaskArchived and getArchivedTaskIndex
' re-read the archive through readDoneTasks on every call, and addArchiveExtraTask appends to the
' archive file of its date. Shaky file access goes through retry helpers that sleep 500 ms between
' attempts.
Imports System.DateTime
Imports System.IO
Module modInputOutpt
    Public users As List(Of String)
    Public mytasktuple As Tuple(Of String, String, Integer, Integer, String, String, String)
    Public myTasks As List(Of clsTask)
    Public myextraTasks As List(Of clsExtraTask)
    Public myCities As List(Of clsCity)
    Public myCalibrations As List(Of clsCity)
    ''' <summary>
    ''' Holds the trimmed second field of each "T" line from today's and tomorrow's archive files,
    ''' as filled by readDoneTasks.
    ''' </summary>
    Public archivedTasks As List(Of String)

    Public Function readAeroDromeWarningsFolder(ByVal filename As String) As Boolean
        '************************************
        'Read *.ini file
        '************************************
        Try
            ' The whole file text becomes the folder path. A missing file leaves
            ' aerodromeWarningsFolder unchanged and still returns True; only a read exception
            ' gives False.
            If IO.File.Exists(filename) Then
                aerodromeWarningsFolder = IO.File.ReadAllText(filename)
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function readUsers(ByVal filename As String) As Boolean
        ' Reset before the existence check, so a missing file yields an empty list and a True
        ' result.
        users = New List(Of String)

        Try
            If IO.File.Exists(filename) Then 'File exists? 
                Dim t As String() = IO.File.ReadAllLines(filename)
                users.AddRange(t)
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function


    Public Function readTasks(ByVal filename As String) As Boolean
        myTasks = New List(Of clsTask)
        '************************************
        'Read TaskManager tasks from the text file
        '************************************

        Try
            ' A missing file leaves myTasks empty and returns True; an exception part way through
            ' keeps the tasks already added.
            If IO.File.Exists(filename) Then 'File exists? 
                Dim MyStream As StreamReader = New IO.StreamReader(filename) 'Open the tasks file
                'read all lines until the end of the file
                While MyStream.Peek <> -1
                    Dim s As String = MyStream.ReadLine 'Get the next line in file
                    Dim t As New clsTask(s) 'Create new Task object
                    ' Lines whose clsTask constructor sets hasError are dropped silently, so one
                    ' bad line does not stop the rest.
                    If Not t.hasError Then myTasks.Add(t) 'Append task to list
                End While
                MyStream.Close() 'Close tasks file
                MyStream.Dispose() 'Clear memory
            End If
            Return True
        Catch ex As Exception
            MyLog.NewError("Function: readTasks" + vbCrLf + ex.Message + vbCrLf + ex.StackTrace) 'append error info
            Return False
        End Try

    End Function

    Public Function readExtraTasks(ByVal fileName As String) As Boolean
        myextraTasks = New List(Of clsExtraTask)
        Try
            If IO.File.Exists(fileName) Then
                Dim a() As String = IO.File.ReadAllLines(fileName)
                ' An empty file gives an upper bound of -1, so the loop body never runs.
                For i = 0 To a.GetUpperBound(0)
                    Dim b As New clsExtraTask(a(i))
                    If Not b.hasError Then myextraTasks.Add(b)
                Next
            End If
            Return True
        Catch ex As Exception
            MyLog.NewError("Function: readExtraTasks" + vbCrLf + ex.Message + vbCrLf + ex.StackTrace) 'append error info
            Return False
        End Try
    End Function

    Public Sub readCities(ByVal fileName As String)

        ' No Try here, so a read error reaches the caller, and the list is only replaced when the
        ' file exists.
        If IO.File.Exists(fileName) Then 'File exists? 
            myCities = New List(Of clsCity)
            Dim MyStream As StreamReader = New IO.StreamReader(fileName) 'Open the cities file
            'read all lines until the end of the file
            While MyStream.Peek <> -1
                Dim s As String = MyStream.ReadLine
                Dim b As New clsCity(s) 'Create new City object
                If Not b.hasError Then myCities.Add(b) 'Append city to list
            End While
            MyStream.Close() 'Close cities file
            MyStream.Dispose() 'Clear memory

        End If
    End Sub


    Public Sub readCalibrationData(ByVal fileName As String)

        If IO.File.Exists(fileName) Then 'File exists? 
            ' Calibration entries use the same line format and parser as cities.
            myCalibrations = New List(Of clsCity)
            Dim MyStream As StreamReader = New IO.StreamReader(fileName) 'Open the calibration file
            'read all lines until the end of the file
            While MyStream.Peek <> -1
                Dim s As String = MyStream.ReadLine
                Dim b As New clsCity(s) 'Create new City object
                If Not b.hasError Then myCalibrations.Add(b) 'Append entry to list
            End While
            MyStream.Close() 'Close calibration file
            MyStream.Dispose() 'Clear memory

        End If
    End Sub

    Public Sub readPOI(ByVal fileName As String)
        ' Replaces myPoiList with one built by clsPoiList from poiFileName.
        myPoiList = New clsPoiList(poiFileName)
    End Sub

    Public Function readDoneTasks() As Boolean

        Try
            archivedTasks = New List(Of String)
            Dim today As DateTime = getTime()
            ' i = 0 reads today's archive file and i = 1 tomorrow's, both dated from getTime.
            For i = 0 To 1
                Dim fn As String = getTaskArchiveFileName(today.AddDays(i))
                If IO.File.Exists(fn) Then 'File exists? 
                    Dim MyStream As StreamReader = New IO.StreamReader(fn) 'Open the archive file
                    'read all lines until the end of the file
                    While MyStream.Peek <> -1
                        Dim myLine As String() = Split(MyStream.ReadLine, ";")
                        ' Only lines that split into exactly seven ";" fields with "T" as the
                        ' first field count. Lines from addArchiveExtraTask start with "E" and
                        ' have five fields, so they are never collected.
                        If myLine.GetUpperBound(0) = 6 Then
                            If myLine(0) = "T" Then
                                Dim t As String = Trim(myLine(1))
                                archivedTasks.Add(t)
                            End If
                        End If
                    End While
                    MyStream.Close() 'Close archive file
                    MyStream.Dispose() 'Clear memory
                End If
            Next

            Return True
        Catch ex As Exception
            MyLog.NewError("Function: readTasks" + vbCrLf + ex.Message + vbCrLf + ex.StackTrace) 'append error info
            Return False
        End Try

    End Function

    Public Sub checkForAerodromeWarnings()
        aerodromeWarning = New List(Of String)

        'get UTC time
        Dim durchgang As Integer
        ' Gathers the files of the day before yesterday, yesterday and today, each under
        ' folder\yyyy\MM-yyyy\dd.MM.yyyy_AERWAR.txt.
        For durchgang = -2 To 0
            Dim tn As DateTime = getTime()
            Dim sampleTime As DateTime = tn.AddDays(durchgang)
            Dim s As String = sampleTime.ToString("yyyy") & "\" & sampleTime.ToString("MM-yyyy")
            Dim dateFileNameiN As String = sampleTime.ToString("dd.MM.yyyy") & "_AERWAR.txt"
            Dim fN As String = aerodromeWarningsFolder & "\" & s & "\" & dateFileNameiN
            If IO.File.Exists(fN) Then aerodromeWarning.AddRange(IO.File.ReadAllLines(fN))
        Next
        Dim i As Integer = 0
        ' i advances only when a line is kept, because RemoveAt shifts the next line into position
        ' i.
        While i <= aerodromeWarning.Count - 1
            Dim isItValid As Boolean = False
            Dim idx As Integer = InStr(aerodromeWarning(i), "VALID")
            If idx > 0 Then
                ' Takes six characters starting 13 after the "V" of VALID as ddHHmm. With
                ' "151830", tDay is 15 and tTime is 1830, so the hour is 1830 \ 100 = 18 and the
                ' minute is 1830 Mod 100 = 30. CInt throws on non-digits, and nothing here catches
                ' it.
                Dim substr As String = Mid(aerodromeWarning(i), idx + 13, 6)

                Dim tDay As Integer = CInt(Mid(substr, 1, 2))
                Dim tTime As Integer = CInt(Mid(substr, 3, 4))
                ' Validity is checked against UTCNow, not getTime. On the last day of the month, a
                ' day of 1 means the next month and is kept; any other day but today is dropped.
                If isLastDayOfMonth(UTCNow) Then
                    Select Case tDay
                        Case UTCNow.Day
                            ' Example: at 18:20 UTC on day 15, "151830" keeps the line because the
                            ' hours match and 30 > 20.
                            If tTime \ 100 = UTCNow.Hour Then
                                isItValid = (tTime Mod 100) > UTCNow.Minute
                            ElseIf tTime \ 100 > UTCNow.Hour Then
                                isItValid = True
                            End If
                        Case 1
                            'must be next month...
                            isItValid = True
                        Case Else
                    End Select
                Else 'its not the last day of month
                    If tDay = UTCNow.Day Then
                        If tTime \ 100 = UTCNow.Hour Then
                            isItValid = (tTime Mod 100) > UTCNow.Minute
                        ElseIf tTime \ 100 > UTCNow.Hour Then
                            isItValid = True
                        End If
                    ElseIf tDay > UTCNow.Day Then
                        isItValid = True
                    End If
                End If
            End If
            If Not isItValid Then
                aerodromeWarning.RemoveAt(i)
            Else
                i += 1
            End If
        End While
        ' With nothing valid, row 2 collapses to height 0 and the panel takes the extra-tasks
        ' colour.
        If aerodromeWarning.Count = 0 Then
            frmSurface.tlpPoiAndMessage.RowStyles(2).Height = 0
            frmSurface.flpAerodromeWarning.BackColor = frmSurface.flpExtraTasks.BackColor
            frmSurface.lblAerodromeWarning.Text = "-"
        Else
            frmSurface.tlpPoiAndMessage.RowStyles(2).Height = 48
            frmSurface.flpAerodromeWarning.BackColor = Color.HotPink
            Dim lastWarning As String = aerodromeWarning(aerodromeWarning.Count - 1)

            ' Only the last remaining line is shown, cut from "VALID" onward and prefixed with
            ' "...".
            frmSurface.lblAerodromeWarning.Text = "..." + Mid(lastWarning, InStr(lastWarning, "VALID"))
        End If
    End Sub

    Sub checkTriggers()
        checkAvisTrigger() 'read from file "CG00_meteoalarm_status.txt", this file is written by the "filehandler" of AVIS

    End Sub

    Sub checkAvisTrigger()

        ' Zeroing first means a missing or unreadable file never leaves earlier levels in place.
        resetAvis()
        'get lower time
        Dim today As DateTime = getTime().Date
        Dim tomorrow As DateTime = today.AddDays(1)
        If IO.File.Exists(triggerAvisFile) Then
            ' Allows up to 11 reads 500 ms apart. On "<failed>", the sub exits without redrawing
            ' the pictures.
            Dim s As String = doSafeReadAllTextFromFile(triggerAvisFile, 10)
            If s = "<failed>" Then Exit Sub
            Dim lines As String() = Split(s, vbLf)
            If lines.GetUpperBound(0) >= 2 Then
                ' The fifth character of the first line is the field separator used for every
                ' later line.
                Dim firstSplitter As String = Mid(lines(0), 5, 1)
                Dim infoLine As String() = Split(lines(1), firstSplitter)
                Dim inFormat As String = "dd-MM-yyyy HH:mm:ss"
                Dim lastUpdate As DateTime = DateTime.ParseExact(infoLine(1), inFormat, New System.Globalization.CultureInfo("fr-FR"))

                'Header is now in infoLine
                Dim rowHeader As String() = Split(lines(2), firstSplitter)
                ' Data rows start at index 3. Blank lines, such as the empty piece after a
                ' trailing LF, are skipped.
                For i = 3 To lines.GetUpperBound(0)
                    If Trim(lines(i)) <> "" Then
                        Dim item As String() = Split(lines(i), firstSplitter)

                        'north(0),south(1),Id(2),time(3),location(4),level(5),type(6),validDay(7),startDateTime(8),stopDateTime(9),region(10)
                        ' Parse the string from file
                        Dim northEvent As Boolean = item(0) = "true"
                        Dim southEvent As Boolean = item(1) = "true"
                        Dim stringTimeFormat As String = "yyyy-MM-dd HH:mm"
                        Dim startTime As DateTime = DateTime.ParseExact(item(8), stringTimeFormat, New System.Globalization.CultureInfo("fr-FR"))
                        Dim stopTime As DateTime = DateTime.ParseExact(item(9), stringTimeFormat, New System.Globalization.CultureInfo("fr-FR"))
                        'evaluate event and write it into the array

                        ' A day has the event when the event starts on or before it and stops on or
                        ' after it, so one that runs from yesterday to tomorrow covers today too.
                        Dim todayHasEvent As Boolean = (startTime.Date <= today) And (stopTime.Date >= today)
                        ' An event from today 22:00 to tomorrow 06:00 counts for both days.
                        Dim tomorrowHasEvent As Boolean = (startTime.Date <= tomorrow) And (stopTime.Date >= tomorrow)

                        '1=yellow / 2=orange / 3=red
                        Dim level As Integer = getWarningLevel(item(5))

                        ' Slots 0 and 1 are today's north and south levels, and slots 2 and 3 are
                        ' tomorrow's. Each keeps the highest level among matching rows.
                        If todayHasEvent Then
                            If northEvent Then currentAvis(0) = Math.Max(currentAvis(0), level)
                            If southEvent Then currentAvis(1) = Math.Max(currentAvis(1), level)
                        End If
                        If tomorrowHasEvent Then
                            If northEvent Then currentAvis(2) = Math.Max(currentAvis(2), level)
                            If southEvent Then currentAvis(3) = Math.Max(currentAvis(3), level)
                        End If
                    End If
                Next

            End If
            ' Runs whenever the file was read, even with fewer than three lines, when all slots
            ' stay 0.
            displayMeteoAlarmPictures()
        End If
    End Sub

    Private Sub resetAvis()
        'Reset bool values
        currentAvis(0) = 0
        currentAvis(1) = 0
        currentAvis(2) = 0
        currentAvis(3) = 0
    End Sub

    Private Function getWarningLevel(ByVal inText As String) As Integer
        ' Matching is exact, so only these three lowercase words give a level.
        Select Case inText
            Case "yellow" : Return 1
            Case "orange" : Return 2
            Case "red" : Return 3
            Case Else : Return -1
        End Select
    End Function

    Public Function isTaskArchived(ByVal queryTaskTag As String) As Boolean
        ' Re-reads both archive files on each call, so tasks archived since the last call are
        ' found.
        readDoneTasks()
        For i = 0 To archivedTasks.Count - 1
            If archivedTasks.Item(i) = queryTaskTag Then Return True
        Next
        Return False
    End Function

    Public Function getTaskArchiveFolder(ByVal inDate As DateTime) As String
        ' Gives taskArchiveFolder\year\MM.yyyy, the folder that both reading and writing use.
        Return taskArchiveFolder & "\" & inDate.Year & "\" & Format(inDate, "MM.yyyy")
    End Function

    Public Function getTaskArchiveFileName(ByVal inDate As DateTime) As String
        ' The file name adds TaskArchive_dd.MM.yyyy.txt, so each day has its own file.
        Return getTaskArchiveFolder(inDate) & "\" & "TaskArchive_" + inDate.ToString("dd.MM.yyyy") & ".txt"
    End Function

    Public Function getArchivedTaskIndex(ByVal queryTaskTag As String) As Integer
        ' The returned position is only meaningful until the next readDoneTasks call rebuilds
        ' archivedTasks.
        readDoneTasks()
        For i = 0 To archivedTasks.Count - 1
            If archivedTasks.Item(i) = queryTaskTag Then Return i
        Next
        Return -1
    End Function

    Public Sub addArchiveExtraTask(ByVal inDate As DateTime, ByVal code As String, ByVal files As String(), ByVal agent As String)
        ' Builds "E; dd_MM_yyyy_HH:mm_code; dd.MM.yyyy HH:mm:ss; agent; f1, f2". With files
        ' Nothing, the line ends in "; ".
        Dim lineToWrite As String = "E; "
        lineToWrite += inDate.ToString("dd_MM_yyyy_HH:mm") & "_" & code & "; "
        lineToWrite += inDate.ToString("dd.MM.yyyy HH:mm:ss") + "; "
        lineToWrite += agent & "; "
        If Not IsNothing(files) Then
            For i = 0 To files.Count - 1
                lineToWrite += files(i)
                If i < files.Count - 1 Then lineToWrite += ", "
            Next
        End If
        Dim filename As String = getTaskArchiveFileName(inDate)
        ' Creates the folder if needed, then appends the line with CRLF to the file of inDate
        ' rather than of today.
        IO.Directory.CreateDirectory(getTaskArchiveFolder(inDate))
        My.Computer.FileSystem.WriteAllText(filename, lineToWrite + vbCrLf, True)
    End Sub

    ''' <summary>
    ''' Returns the text, or the "&lt;failed&gt;" marker that checkAvisTrigger tests for. Each
    ''' failure sleeps 500 ms and decrements maxTries. The loop stops once maxTries drops below 0,
    ''' so maxTries = 10 allows 11 attempts.
    ''' </summary>
    Function doSafeReadAllTextFromFile(ByVal inFileName As String, ByVal maxTries As Integer) As String
        Dim success As String = "<failed>"
        Do
            Try
                success = System.IO.File.ReadAllText(inFileName)
            Catch ex As Exception
                System.Threading.Thread.Sleep(500)
                maxTries = maxTries - 1
            End Try
        Loop While (success = "<failed>") And (maxTries >= 0)
        Return success
    End Function

    Function doSafeFileCopying(ByVal inFileName As String, ByVal outFileName As String, Optional ByVal deleteOriginal As Boolean = False) As Boolean
        ' Starting at 15 and stopping below 0 allows 16 attempts, about 8 seconds of waiting at
        ' most. The copy overwrites outFileName.
        Dim maxTries As Integer = 15
        Dim success As Boolean = False
        Do
            Try
                System.IO.File.Copy(inFileName, outFileName, True)
                success = True
            Catch ex As Exception
                System.Threading.Thread.Sleep(500)
                maxTries = maxTries - 1
            End Try
        Loop While (success = False) And (maxTries >= 0)
        ' The original is deleted only after a successful copy. A failed delete is ignored and
        ' does not change the result.
        If success And deleteOriginal Then
            Try
                System.IO.File.Delete(inFileName)
            Catch ex As Exception
            End Try
        End If
        Return success
    End Function

    Function doSafeFileDeleting(ByVal inFileName As String) As Boolean
        ' Allows 16 attempts 500 ms apart. File.Delete does not throw for a missing file, so that
        ' case returns True at once.
        Dim maxTries As Integer = 15
        Dim success As Boolean = False
        Do
            Try
                System.IO.File.Delete(inFileName)
                success = True
            Catch ex As Exception
                System.Threading.Thread.Sleep(500)
                maxTries = maxTries - 1
            End Try
        Loop While (success = False) And (maxTries >= 0)
        Return success
    End Function
End Module
