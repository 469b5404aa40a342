''' <summary>
''' A notice window tied to one screen whose button stays locked for a set number of seconds. The
''' constructor starts a stopwatch and a timer. Each timer tick compares the elapsed time with the
''' limit and either shows a countdown on the button or unlocks it. Clicks act only once the button
''' is unlocked. Moving the window clamps it inside the bounds of its assigned screen and writes the
''' window and screen rectangles into a label.
''' </summary>
Public Class frmScreenNotice
    ''' <summary>
    ''' Length of the lock in seconds, multiplied by 1000 wherever it is compared with stopwatch
    ''' milliseconds.
    ''' </summary>
    Private displayTimeSeconds As Long
    Private sw As Stopwatch
    ''' <summary>
    ''' Starts True, but the parameterized constructor sets it False at once, and only the timer
    ''' tick can set it back.
    ''' </summary>
    Private buttonReleased As Boolean = True
    ''' <summary>
    ''' Index into Screen.AllScreens used by the Move handler, so it must name an existing screen or
    ''' the indexing throws.
    ''' </summary>
    Private screenIndex As Integer
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
    ''' <summary>
    ''' Chains to the designer constructor first so the controls exist before blockButton writes the
    ''' button text.
    ''' </summary>
    Public Sub New(ByVal newScreenIndex As Integer, ByVal newDisplayTimeSeconds As Long)

        ' Dieser Aufruf ist für den Designer erforderlich.
        Me.New()
        displayTimeSeconds = newDisplayTimeSeconds
        screenIndex = newScreenIndex
        sw = New Stopwatch
        sw.Start()
        timButton.Start()
        blockButton()

    End Sub

    Private Sub frmScreenNotice_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        TopMost = True
    End Sub

    Private Sub btnGotIt_Click(sender As System.Object, e As System.EventArgs) Handles btnGotIt.Click
        ' Clicks during the countdown are ignored.
        If buttonReleased Then
            unblockOtherScreens()
            sw_Reminderwindow.Start()
        End If
    End Sub

    Private Sub blockButton()
        buttonReleased = False
        ' Remaining whole seconds, truncated: with 10 s and 3400 ms elapsed, (10000 - 3400) \ 1000
        ' = 6.
        Dim remainingSeconds As Long = (displayTimeSeconds * 1000 - sw.ElapsedMilliseconds) \ 1000
        Me.btnGotIt.Text = "Please wait." & vbNewLine & getTime(remainingSeconds)
    End Sub

    ''' <summary>
    ''' Shows at most two units, so 3725 gives "1h 2m " and 90 gives "1m 30s ". Values up to 60 stay
    ''' in seconds, so 60 gives "60s".
    ''' </summary>
    Private Function getTime(ByVal seconds As Long) As String
        Dim output As String = ""
        If seconds <= 60 Then
            output = seconds & "s"
        ElseIf seconds <= 3600 Then
            output = seconds \ 60 & "m " & seconds Mod 60 & "s "
        ElseIf seconds <= 86400 Then
            output = seconds \ 3600 & "h " & (seconds Mod 3600) \ 60 & "m "
        Else
            output = seconds \ 86400 & "d " & (seconds Mod 86400) \ 3600 & "h "
        End If
        Return output
    End Function
    Private Sub releaseButton()
        buttonReleased = True
        Me.btnGotIt.Text = "I got it." & vbNewLine & "Please leave me alone."
    End Sub

    Private Sub timButton_Tick(sender As Object, e As System.EventArgs) Handles timButton.Tick
        ' The comparison is strict, so the button unlocks on the first tick after the limit has
        ' passed, and every earlier tick refreshes the countdown.
        If sw.ElapsedMilliseconds > displayTimeSeconds * 1000 Then
            releaseButton()
        Else
            blockButton()

        End If
    End Sub

    Private Sub frmScreenNotice_Move(sender As Object, e As System.EventArgs) Handles Me.Move
        ' Diagnostic text listing the window rectangle and every screen's bounds.
        Dim info As String = "Me.Left, .Top, .Width, .Height:" & Me.Left & "; " & Me.Top & "; " & Me.Width & "; " & Me.Height & vbNewLine & vbNewLine
        For i As Integer = 0 To Screen.AllScreens.Count - 1
            info &= "Screen.AllScreens(" & i & ").Bounds:" & Screen.AllScreens(i).Bounds.Left & "; " & Screen.AllScreens(i).Bounds.Top & "; " & Screen.AllScreens(i).Bounds.Width & "; " & Screen.AllScreens(i).Bounds.Height & "; " & vbNewLine
        Next
        Me.lblWindowPosition.Text = info

        ' The left and top edges are pulled inside the screen first, and the right and bottom
        ' checks run after them.
        If Left < Screen.AllScreens(Me.screenIndex).Bounds.Left Then
            Left = Screen.AllScreens(Me.screenIndex).Bounds.Left
        End If
        If Top < Screen.AllScreens(Me.screenIndex).Bounds.Top Then
            Top = Screen.AllScreens(Me.screenIndex).Bounds.Top
        End If

        ' The right and bottom checks never move the window past the left or top edge, so a
        ' window larger than the screen stays at its top left corner instead of moving back and
        ' forth.
        If Left + Width > Screen.AllScreens(Me.screenIndex).Bounds.Left + Screen.AllScreens(Me.screenIndex).Bounds.Width Then
            ' Example: a screen at Left 1920 with width 1280, and a 400 wide window at Left 3000.
            ' Since 3400 > 3200, Left becomes Max(1920, 2800) = 2800.
            Left = Math.Max(Screen.AllScreens(Me.screenIndex).Bounds.Left, Screen.AllScreens(Me.screenIndex).Bounds.Left + Screen.AllScreens(Me.screenIndex).Bounds.Width - Width)
        End If
        If Top + Height > Screen.AllScreens(Me.screenIndex).Bounds.Top + Screen.AllScreens(Me.screenIndex).Bounds.Height Then
            Top = Math.Max(Screen.AllScreens(Me.screenIndex).Bounds.Top, Screen.AllScreens(Me.screenIndex).Bounds.Top + Screen.AllScreens(Me.screenIndex).Bounds.Height - Height)
        End If

    End Sub

    Private Sub lblWindowPosition_Click(sender As System.Object, e As System.EventArgs) Handles lblWindowPosition.Click

    End Sub

    Private Sub frmScreenNotice_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
