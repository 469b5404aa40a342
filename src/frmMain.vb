''' <summary>
''' Main window that starts the application when loaded and handles command-line arguments once it
''' is first shown. Menu items open the map, task, POI and settings dialogs modally and then refresh
''' what those dialogs may have changed. The POI path rebuilds, saves and rechecks the shared POI
''' list. The screen-number box is clamped on every edit, so the surface window can be placed on the
''' chosen screen. Closing the window runs shutdown preparation unless the program has flagged the
''' close as its own.
''' </summary>
Public Class frmMain

    Private Sub frmMain_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Shutdown preparation runs here only when ProgramCloseFromInside is False, so this
        ' handler skips it for a close the program has flagged as its own.
        If ProgramCloseFromInside = False Then
            PrepareProgramForShutdown()
        End If
    End Sub

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        ttCursor.SetToolTip(btnExit, "This terminates the program.")
        ttCursor.SetToolTip(btnMinimize, "This minimizes the program to an icon displayed in the taskbar at the bottom of the screen.")
        ttCursor.SetToolTip(btnToTray, "This reduces the programm to a small icon displayed at the lower right corner of the screen.")
        ' Start the application
        StartApplication()
    End Sub
    Private Sub frmMain_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

    End Sub
    Private Sub notIcon_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles notIcon.MouseDoubleClick
        ' Restores the window hidden by the tray button; the tray icon stays the way back to it.
        MyLog.NewEvent("User maximized the program.")
        Me.Show()
    End Sub
    Private Sub btnToTray_Click(sender As System.Object, e As System.EventArgs) Handles btnToTray.Click
        MyLog.NewEvent("User minimized the program.")
        Me.Hide()
    End Sub
    Private Sub picLogo_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles picLogo.Paint
        UpdateLogoPicture(e)
    End Sub
    Private Sub timTimer_Tick(sender As System.Object, e As System.EventArgs) Handles timTimer.Tick
        UpdateDateAndTime()
    End Sub
    Private Sub btnMinimize_Click(sender As System.Object, e As System.EventArgs) Handles btnMinimize.Click
        Me.WindowState = FormWindowState.Minimized
        ' After minimizing, focus moves to the surface window so it takes keyboard input.
        frmSurface.Focus()
    End Sub
    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        MyLog.NewEvent("User clicked on exit button.")
        ExitApplication()
    End Sub
    ''' <summary>
    ''' Arguments are handled in Shown rather than Load, so StartApplication has already run and the
    ''' window is visible.
    ''' </summary>
    Private Sub frmMain_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        ' Treat commandline arguments (if any)
        TreatCommandLineArguments()
    End Sub
    Private Sub btnTaskManager_Click(sender As System.Object, e As System.EventArgs)
        displayTaskManager()
    End Sub
    Private Sub btnPoiManager_Click(sender As System.Object, e As System.EventArgs)
        displayPOIManager()
    End Sub
    Private Sub btnMapManager_Click(sender As System.Object, e As System.EventArgs)
        displayMapManager()
    End Sub
    Private Sub btnSettings_Click(sender As System.Object, e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        displaySettings()
    End Sub
    Private Sub btnSurface_Click(sender As System.Object, e As System.EventArgs)
        displaySurface()
    End Sub
    Private Sub MapManagerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MapManagerToolStripMenuItem.Click
        displayMapManager()
    End Sub
    Private Sub TaskManagerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TaskManagerToolStripMenuItem.Click
        displayTaskManager()
    End Sub
    Private Sub POIManagerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles POIManagerToolStripMenuItem.Click
        displayPOIManager()
    End Sub
    Private Sub ShowMainSurfaceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowMainSurfaceToolStripMenuItem.Click
        displaySurface()
    End Sub
    ''' <summary>
    ''' Clamps a typed screen number into 0 to AllScreens.Count - 1; text that is not an integer is
    ''' left unchanged. With two screens, "5" becomes "1" and "-3" becomes "0".
    ''' </summary>
    Private Sub checkDisplayNumber(ByRef tb As System.Windows.Forms.TextBox)
        Dim toCheck As Integer
        If Not Integer.TryParse(tb.Text, toCheck) Then Exit Sub
        If toCheck < 0 Then tb.Text = "0"
        If toCheck > System.Windows.Forms.Screen.AllScreens.Count - 1 Then tb.Text = (System.Windows.Forms.Screen.AllScreens.Count - 1).ToString
    End Sub
    ''' <summary>
    ''' Same clamp for the menu text box. Writing Text raises TextChanged again, but the new value
    ''' is already in range, so the second pass changes nothing.
    ''' </summary>
    Private Sub checkDisplayNumber(ByRef tb As System.Windows.Forms.ToolStripTextBox)
        Dim toCheck As Integer
        If Not Integer.TryParse(tb.Text, toCheck) Then Exit Sub
        If toCheck < 0 Then tb.Text = "0"
        If toCheck > System.Windows.Forms.Screen.AllScreens.Count - 1 Then tb.Text = (System.Windows.Forms.Screen.AllScreens.Count - 1).ToString
    End Sub

    Private Sub displayMapManager()
        frmMapManager.ShowDialog()
        ' The map dialog is modal, so the underlay list is rebuilt only after it closes and picks
        ' up any changes made there.
        displayUnderlayList()
    End Sub
    Private Sub displayTaskManager()
        frmTaskManager.ShowDialog()
    End Sub
    Private Sub displayPOIManager()
        ' The dialog is filled from the current list before it opens, and its result is read only
        ' after ShowDialog returns.
        frmPOI.displayPoiList(myPoiList)
        frmPOI.ShowDialog()
        If frmPOI.dataWasChanged Then
            ' The new list is built from the dialog output and saved before the active list is
            ' dropped and rechecked; if nothing changed, all of this is skipped.
            myPoiList = New clsPoiList(frmPOI.outPoi)
            myPoiList.saveToXmlFile("")
            killActivePoiList()
            recheckPoiList(myPoiList, False, False)
        End If
    End Sub
    Private Sub displaySettings()
        frmSettings.ShowDialog()
    End Sub
    Private Sub displaySurface()
        ' checkDisplayNumber keeps a number within the AllScreens range; empty or other text
        ' gives screen 0.
        Integer.TryParse(Me.tsmtbScreenNumber.Text, surfaceScreenIndex)
        ' The surface takes the full bounds of the chosen screen, and the Manual start position
        ' keeps Show from moving it elsewhere.
        frmSurface.Bounds = System.Windows.Forms.Screen.AllScreens(surfaceScreenIndex).Bounds
        frmSurface.StartPosition = FormStartPosition.Manual
        frmSurface.Show()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        MyLog.NewEvent("User clicked on exit menu item.")
        ExitApplication()
    End Sub
    Private Sub tsmtbScreenNumber_TextChanged(sender As Object, e As EventArgs) Handles tsmtbScreenNumber.TextChanged
        ' Clamping on every edit keeps the index used by displaySurface within the AllScreens
        ' range.
        checkDisplayNumber(Me.tsmtbScreenNumber)
    End Sub

    Private Sub LoginToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmiLogin.Click
        doLogin()
    End Sub

    Private Sub IMETWFMToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IMETWFMToolStripMenuItem.Click
        ' The manual is resolved relative to the program folder and opened with the viewer
        ' associated with its file type; on Unix (Mono) xdg-open finds that viewer.
        Dim manual As String = IO.Path.Combine(Application.StartupPath, "docu", "EVNOVEL-WFM.pdf")
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            ' The path is wrapped in quotes so that a folder name containing spaces is passed as
            ' one argument.
            System.Diagnostics.Process.Start("xdg-open", """" & manual & """")
        Else
            System.Diagnostics.Process.Start(manual)
        End If
    End Sub
End Class
