''' <summary>
''' Handles application startup with or without a licence check, then draws the branded logo text
''' and the tiled watermark background. Both startup routes share the same two phases. The first
''' builds the constants and the shared MyLog, which everything later logs to. The second titles the
''' main form, sets up the tray icon, paints the clock once and enables the main timer that drives
''' further updates. The two drawing routines are meant to be called from paint handlers with the
''' PaintEventArgs they receive.
''' </summary>
Module modEMS

    ''' <summary>
    ''' Runs the licence check between the two startup phases, because creating cls_License needs
    ''' MyLog to already exist. If the licence is invalid, the tray icon is disposed, the
    ''' application exits and the second phase never runs.
    ''' </summary>
    Public Sub StartApplicationEMSStuff()
        DoStartupStuffBeforeLicence()
        Dim MyLicencing As New cls_License
        MyLog.NewEvent(MyLicencing.message)
        If Not MyLicencing.isvalid Then
            MyLog.NewError("Program was closed due to licence problems.")
            PrepareProgramForShutdown()
            Application.Exit()
            Exit Sub
        End If
        DoStartupStuffAfterLicence()
    End Sub

    ''' <summary>
    ''' Same startup as the licensed route but with no cls_License check.
    ''' </summary>
    Public Sub StartApplicationEMSStuffWithoutLicense()
        DoStartupStuffBeforeLicence()
        DoStartupStuffAfterLicence()
    End Sub

    ''' <summary>
    ''' Constants are set before the log is created, because the log is constructed with
    ''' ProgramName.
    ''' </summary>
    Public Sub DoStartupStuffBeforeLicence()
        SetEMSConstants()
        MyLog = New cls_LogAndError(ProgramName, Nothing, False)
    End Sub


    Public Sub DoStartupStuffAfterLicence()
        MyLog.NewEvent("Program started.")

        frmMain.Text = ProgramNameWithVersion
        If Not EXERunning() Then frmMain.Text &= " (running in IDE environment)"

        frmMain.notIcon.Icon = frmMain.Icon
        frmMain.notIcon.Text = ProgramName
        MyLog.NewEvent("Tray icon created successfully.")

        ' The clock is drawn immediately rather than waiting for the first timer tick.
        UpdateDateAndTime()

        frmMain.timTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Each string is drawn twice: gray, one pixel down and to the right, then in the main colour
    ''' on top, which gives a drop shadow.
    ''' </summary>
    Public Sub UpdateLogoPicture(ByVal e As PaintEventArgs)
        e.Graphics.DrawString(ProgramName, New Font("Tahoma", 12, FontStyle.Bold), New SolidBrush(Color.Gray), 1, 1)
        e.Graphics.DrawString(ProgramName, New Font("Tahoma", 12, FontStyle.Bold), New SolidBrush(Color.Black), 0, 0)
        e.Graphics.DrawString("Version " & Application.ProductVersion, New Font("Tahoma", 10, FontStyle.Regular), New SolidBrush(Color.Gray), 2, 17)
        e.Graphics.DrawString("Version " & Application.ProductVersion, New Font("Tahoma", 10, FontStyle.Regular), New SolidBrush(Color.Black), 1, 16)

        e.Graphics.DrawString("© Jane Doe", New Font("Tahoma", 8, FontStyle.Bold), New SolidBrush(Color.Gray), 100, 42)
        e.Graphics.DrawString("© Jane Doe", New Font("Tahoma", 8, FontStyle.Bold), New SolidBrush(Color.Blue), 99, 41)
    End Sub

    ''' <summary>
    ''' Tiles EMSWaterMarkText over the whole sender surface, row by row, with each row shifted
    ''' horizontally to get a staggered pattern.
    ''' </summary>
    Public Sub DrawFormBackground(ByVal sender As Object, ByVal e As PaintEventArgs)
        'Draw the background
        Dim xCount As Integer = 0

        EMSWatermarkSize = e.Graphics.MeasureString("StringToMeasure", EMSWaterMarkFont)

        Dim yStart As Integer = 0

        Dim yEnd As Integer = sender.height

        Dim x As Integer
        Dim y As Integer
        ' The row step is the measured text height plus the configured vertical gap.
        Dim ys As Integer = EMSWatermarkSize.Height + EMSWatermarkSpace_Y
        Dim xs As Integer
        For y = yStart To yEnd Step ys

            ' Mod binds tighter than + here, so the start is -Width + ((xCount * Offset) Mod
            ' Width). With Width 100 and Offset 30, rows start at -100, -70, -40, -10, then -80. A
            ' negative start lets a partial tile cover the left edge.
            Dim xStart2 As Integer = -EMSWatermarkSize.Width + xCount * EMSWatermarkOffset_X Mod EMSWatermarkSize.Width
            Dim xEnd2 As Integer = sender.width
            xs = EMSWatermarkSize.Width + EMSWatermarkSpace_X
            For x = xStart2 To xEnd2 Step xs
                ' Each channel is the back colour plus EMSWaterMarkColorOffset times the watermark
                ' colour. Every sum must stay within 0–255, or Color.FromArgb throws.
                e.Graphics.DrawString(EMSWaterMarkText, EMSWaterMarkFont, New SolidBrush(Color.FromArgb(sender.backcolor.R + EMSWaterMarkColorOffset * EMSWaterMarkColor.R, sender.backcolor.G +
                                                                                                        EMSWaterMarkColorOffset * EMSWaterMarkColor.G, sender.backcolor.b + EMSWaterMarkColorOffset * EMSWaterMarkColor.B)), x, y)
                ' For a raised look, the text is drawn again in the back colour two pixels up and
                ' to the left, over the tinted copy.
                If EMSWatermarkIsRaised Then
                    e.Graphics.DrawString(EMSWaterMarkText, EMSWaterMarkFont, New SolidBrush(sender.backcolor), x - 2, y - 2)
                End If
            Next
            xCount += 1
        Next
    End Sub

End Module
