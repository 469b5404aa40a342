' Shows a map picture with numbered point markers, a per-point flow track, range circles and a
' flow compass, next to a date and time pane and a task panel. Mouse movement over the picture
' finds the marker under the cursor and passes its number to changeMouseOverPoi. The paint handler
' reads the shared activePoi list, myPoiPic's pixel conversion, mapWind and mouseOverPoi to draw
' everything. The flow button sets mapWind and forces a repaint. Timers refresh each point's
' timers, raise screen blocking for reminders and recheck aerodrome warnings.
Imports System.Runtime.InteropServices

Public Class frmSurface

    Public Sub New()
        InitializeComponent()
        ' MouseLeave and MouseMove are wired here because those handlers carry no Handles clause;
        ' Paint is wired through Handles instead.
        AddHandler picMapPoi.MouseLeave, AddressOf picMapPoi_MouseLeave
        AddHandler picMapPoi.MouseMove, AddressOf picMapPoi_MouseMove
    End Sub

    ''' <summary>
    ''' Shows the time as the first five characters of the time of day, e.g. "14:05". monthStr is
    ''' indexed from zero, hence Month - 1.
    ''' </summary>
    Sub updateDateAndTime()
        'updates the date and time pane


        lblDate.Text = getTime.Day & " " & monthStr(getTime.Month - 1)

        lblTime.Text = Mid(getTime.TimeOfDay.ToString, 1, 5)


        If timeOverride = True Then
            'we are using artificial time, so we need to know that at all times. 
            tlpDateTime.BackColor = Color.Pink
            lblDate.BackColor = Color.Pink
            lblYear.BackColor = Color.Pink
            lblTime.BackColor = Color.Pink
            ' Seconds whose remainder mod 4 is 2 or 3 show the warning words, and 0 or 1 show the
            ' date. For example, second 14 gives 2 and shows "time override mode", while second 16
            ' gives 0 and shows the date.
            If getTime.Second Mod 4 > 1 Then
                lblDate.Text = "time"
                lblYear.Text = "override"
                lblTime.Text = "mode"
            Else
                lblDate.Text = getTime.Day & " " & monthStr(getTime.Month - 1)
                lblTime.Text = Mid(getTime.TimeOfDay.ToString, 1, 5)
                lblYear.Text = getTime.Year
            End If
        Else
            tlpDateTime.BackColor = flpTasks.BackColor
            lblDate.BackColor = flpTasks.BackColor
            lblYear.BackColor = flpTasks.BackColor
            lblTime.BackColor = flpTasks.BackColor
            lblDate.Text = getTime.Day & " " & monthStr(getTime.Month - 1)
            lblTime.Text = Mid(getTime.TimeOfDay.ToString, 1, 5)
            lblYear.Text = getTime.Year
        End If


    End Sub
   
    ''' <summary>
    ''' Holds the general flow rather than a size: Width is the direction in degrees and Height is
    ''' the speed in knots. A Width of 0 turns off all flow drawing.
    ''' </summary>
    Public mapWind As Size
    Public dayFont As Font
    Public updateFont As Font
    Private Sub flpTasks_Resize(sender As Object, e As EventArgs) Handles flpTasks.Resize



        ' Every child is treated as a FlowLayoutPanel and narrowed to 24 px less than the
        ' container. A child of another type throws on the cast and is skipped. lblPoiTitle is
        ' resized only when at least one child exists.
        For i = 0 To flpTasks.Controls.Count - 1
            Try

                Dim pnl As FlowLayoutPanel

                pnl = flpTasks.Controls.Item(i)

                pnl.Width = flpTasks.Width - 24
                lblPoiTitle.Width = flpTasks.Width - 24

            Catch ex As Exception

            End Try


        Next

    End Sub

    Private Sub btnRecheckForTasks_Click(sender As Object, e As EventArgs)
        createTaskListforDay(myTaskList, getTime, 6, -1, position)
    End Sub

#Region "PicMapPoi"

    Private picPoiLoaded As Boolean


    Private myMapPic As clsMapChartAssignment

    Private _debug_paintCounter As Integer
    Private refreshingUnderLay As Boolean
    Private currentCursorPosition As Point

    ''' <summary>
    ''' The hovered POI is the shown marker whose centre lies within draw_poiRadius of the cursor,
    ''' numbered from 1 as in the paint handler; -1 when there is none.
    ''' </summary>
    Private Sub picMapPoi_MouseMove(sender As Object, e As MouseEventArgs)
        ' The last cursor position over the picture is kept for the hit test below.
        currentCursorPosition = e.Location
        Dim overPoi As Integer = -1
        If Not IsNothing(activePoi) And Not IsNothing(myPoiPic) Then
            For i = 0 To activePoi.Count - 1
                Dim pt As Point = myPoiPic.getPixelCoordinates(New PointF(activePoi(i).ref_Poi.latitude, activePoi(i).ref_Poi.longitude))
                ' The test compares squared distances, so no square root is taken. With a radius
                ' of 15, a marker at (100,100) and the cursor at (109,112), the sum is 81 + 144 =
                ' 225, which is a hit. When markers overlap, the later index wins.
                If activePoi(i).shown And (pt.X - currentCursorPosition.X) ^ 2 + (pt.Y - currentCursorPosition.Y) ^ 2 <= draw_poiRadius ^ 2 Then overPoi = i + 1
            Next
        End If
        changeMouseOverPoi(overPoi)
    End Sub

    Private Sub picMapPoi_MouseLeave(sender As Object, e As EventArgs)
        changeMouseOverPoi(-1)
    End Sub

    Private Sub picMapPoi_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles picMapPoi.Paint

        ' activePoi is Nothing until the first POI list is displayed.
        If redrawingUnderLay Or IsNothing(activePoi) Then Exit Sub
        Dim numberfont As New Font("Tahoma", 16, FontStyle.Bold)
        Dim radiusFont As New Font("Tahoma", 12)

        ' Draw order per point is flow track, then marker, then range circle, so the marker sits
        ' above its track.
        For i = 0 To activePoi.Count - 1
            If activePoi(i).shown = False Then
                GoTo proceed
            End If
            Dim numstring As String = i + 1

            Dim numberSize As SizeF = e.Graphics.MeasureString(numstring, numberfont)
            Dim myBrush As Brush = New SolidBrush(activePoi(i).draw_mainColor)
            Dim myPen As Pen
            Dim ptCoordsPOI As Point
            Dim img As Image = Nothing
            ' A provider other than "C" or "M" leaves img as Nothing.
            Select Case activePoi(i).ref_Poi.provider 'Select proper image for POI
                Case "C"
                    img = imaPoi.Images(0)
                Case "M"
                    img = imaPoi.Images(1)

            End Select


            'Find the central location of the POI
            ptCoordsPOI = myPoiPic.getPixelCoordinates(New PointF(activePoi(i).ref_Poi.latitude, activePoi(i).ref_Poi.longitude))


            ' The track length is the distance drifted at the flow speed over draw_TimeMin
            ' minutes. For example, 10 KT for 45 min gives 10 × 1.852 × 0.75 ≈ 13.9 km, which is
            ' then scaled by pixels per km. The track runs from the point in the flow direction.
            If (Not mapWind.Width = 0) And activePoi(i).draw_TimeMin > 0 Then

                'PATHWAY
                Dim pathMiddle As Point
                Dim myPen2 As New Pen(Color.Blue, 4)
                Dim lenghkm As Double = mapWind.Height * 1.852 * (activePoi(i).draw_TimeMin / 60)
                Dim lenghkmPix As Double = lenghkm * myPoiPic.getPixelPerkm
                pathMiddle = getPoint(ptCoordsPOI, mapWind.Width / 180 * Math.PI, lenghkmPix)
                e.Graphics.DrawLine(myPen2, ptCoordsPOI, pathMiddle)

                'TICK MARKS
                Dim tickMinutes As Double = 15
                Dim drawOfset As Integer = 0
                ' Ticks are placed every 15 minutes up to draw_TimeMin, and only multiples of 30
                ' get a label. For example, 50 minutes gives ticks at 15, 30 and 45, with a label
                ' at 30 only.
                For myMin As Double = tickMinutes To activePoi(i).draw_TimeMin Step tickMinutes
                    ' For directions strictly between 90 and 180 degrees, the label is lifted 18
                    ' px off its tick.
                    If mapWind.Width > 90 And mapWind.Width < 180 Then
                        drawOfset = 18
                    Else
                        drawOfset = 0
                    End If
                    Dim actlengthKm As Double = mapWind.Height * 1.852 * (myMin / 60)
                    Dim actLengthPixel As Double = actlengthKm * myPoiPic.getPixelPerkm
                    Dim drawingCoord As Drawing.Point = getPoint(ptCoordsPOI, mapWind.Width / 180 * Math.PI, actLengthPixel)

                    e.Graphics.DrawEllipse(myPen2, New Rectangle(drawingCoord.X - 3, drawingCoord.Y - 3, 6, 6))
                    If myMin Mod 30 = 0 Then
                        ' The light blue copy is offset by one pixel beneath the dark blue one to
                        ' give a shadow.
                        e.Graphics.DrawString(myMin & "m", New Font("Tahoma", 12, FontStyle.Bold), Brushes.LightBlue, New Point(drawingCoord.X - 1, drawingCoord.Y - drawOfset + 1))
                        e.Graphics.DrawString(myMin & "m", New Font("Tahoma", 12, FontStyle.Bold), Brushes.DarkBlue, New Point(drawingCoord.X, drawingCoord.Y - drawOfset))
                    End If
                Next
            End If

            'Draw the point itself
            myPen = New Pen(activePoi(i).draw_mainColor, 2)


            ' The hovered marker shows an outline circle and the arrow image. The arrow is offset
            ' left by the resource's own width and up by half its height, then drawn at 127 by 69.
            If mouseOverPoi = i + 1 Then
                Dim img2 = My.Resources.arrow
                e.Graphics.DrawEllipse(myPen, New Rectangle(ptCoordsPOI.X - draw_poiRadius, ptCoordsPOI.Y - draw_poiRadius, draw_poiRadius * 2, draw_poiRadius * 2))
                e.Graphics.DrawImage(img2, ptCoordsPOI.X - img2.Width, ptCoordsPOI.Y - img2.Height \ 2, 127, 69)
            Else

                e.Graphics.DrawImage(img, New Rectangle(ptCoordsPOI.X - draw_poiRadius, ptCoordsPOI.Y - draw_poiRadius, draw_poiRadius * 2, draw_poiRadius * 2))
                ' The white number is centred on the icon, nudged one pixel down.
                e.Graphics.DrawString(numstring, numberfont, Brushes.White, New PointF(ptCoordsPOI.X - numberSize.Width / 2, 1 + ptCoordsPOI.Y - numberSize.Height / 2))
            End If


            'Put the distance arround from POI, if any
            If activePoi(i).draw_radiusKm > 0 Then
                Dim dist As String = activePoi(i).draw_radiusKm
                Dim distSize As SizeF = e.Graphics.MeasureString(dist, radiusFont)


                Dim myPen2 As New Pen(activePoi(i).draw_mainColor, 4)

                ' The range circle has a radius of draw_radiusKm converted to pixels. Its km value
                ' is printed in a box of the marker colour at the top of the circle.
                Dim circlerad As Single = activePoi(i).draw_radiusKm * myPoiPic.getPixelPerkm
                e.Graphics.DrawEllipse(myPen2, New Rectangle(ptCoordsPOI.X - circlerad, ptCoordsPOI.Y - circlerad, circlerad * 2, circlerad * 2))
                e.Graphics.FillRectangle(myBrush, New Rectangle(ptCoordsPOI.X - distSize.Width / 2, ptCoordsPOI.Y - circlerad, distSize.Width, distSize.Height))
                e.Graphics.DrawString(dist, radiusFont, Brushes.White, New PointF(ptCoordsPOI.X - distSize.Width / 2, ptCoordsPOI.Y - circlerad))

            End If

proceed:
        Next
 

        ' The compass centre is 70 px from the top and right edges: r = 20 for the margin plus
        ' diam = 50 for the radius.
        If Not mapWind.Width = 0 Then
            Dim r As Integer = 20
            Dim diam As Integer = 50
            Dim ofset As Double = 0.5

            Dim radOfset = r + diam
            Dim ptCenter As New Point(picMapPoi.Width - radOfset, radOfset)
            Dim windDir As Double = mapWind.Width / 180 * Math.PI
            ' The kite runs from a tip 30 px ahead, through side points 50 px out at ±0.5 rad, to
            ' a tail 50 px behind, so it points along the flow direction.
            Dim pt1 As Point = getPoint(ptCenter, windDir, diam * 0.6)
            Dim pt1b As Point = getPoint(ptCenter, windDir, diam * 0.2)
            Dim pt2 As Point = getPoint(ptCenter, windDir + Math.PI, diam)
            Dim pt3 As Point = getPoint(ptCenter, windDir + ofset, diam)
            Dim pt4 As Point = getPoint(ptCenter, windDir - ofset, diam)

            Dim myPen As New Pen(Color.Red, 2)

            e.Graphics.DrawEllipse(myPen, New Rectangle(ptCenter.X - diam, ptCenter.Y - diam, diam * 2, diam * 2))

            Dim MyBrushDark As Brush = New SolidBrush(System.Drawing.Color.FromArgb(224, 0, 0))
            Dim myPath As New System.Drawing.Drawing2D.GraphicsPath
            Dim myPath2 As New System.Drawing.Drawing2D.GraphicsPath
            Dim myPath3 As New System.Drawing.Drawing2D.GraphicsPath

            myPath.AddLine(pt1, pt3)
            myPath.AddLine(pt3, pt2)
            myPath.AddLine(pt2, pt4)
            myPath.AddLine(pt4, pt1)

            myPath2.AddLine(pt1, pt1b)
            myPath2.AddLine(pt1b, pt4)
            myPath2.AddLine(pt4, pt1)

            myPath3.AddLine(pt1b, pt2)
            myPath3.AddLine(pt2, pt3)
            myPath3.AddLine(pt3, pt1b)


            ' The whole kite is filled bright red first. The two darker triangles then cover parts
            ' of it to shade the arrow.
            e.Graphics.FillPath(Brushes.Red, myPath)
            e.Graphics.FillPath(MyBrushDark, myPath2)
            e.Graphics.FillPath(MyBrushDark, myPath3)

            e.Graphics.DrawString("General Flow", New Font("Tahoma", 11, FontStyle.Bold), Brushes.Red, New Point(ptCenter.X - diam, ptCenter.Y - diam - 18))
        End If

    End Sub

    ''' <summary>
    ''' The angle is in radians, clockwise from screen up, and Y is subtracted because screen Y
    ''' grows downward. For example, (100,100) at π/2 with radius 10 gives (110,100). Results are
    ''' rounded to whole pixels.
    ''' </summary>
    Private Function getPoint(centerPoint As Point, angle As Double, radius As Double) As Point
        Return New Point(centerPoint.X + Math.Sin(angle) * radius, centerPoint.Y - Math.Cos(angle) * radius)
    End Function

 
#Region "Wind"

    Private Sub cbUnderLay_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbUnderLay.SelectedIndexChanged
        Dim ind As Integer = cbUnderLay.SelectedIndex
        ' SelectedIndex is -1 when nothing is selected, so only real entries reach
        ' displayUnderImage.
        If ind <> -1 Then
            displayUnderImage(ind)
        End If
    End Sub


    Private Sub btnMapWind_Click(sender As Object, e As EventArgs) Handles btnMapWind.Click
        Dim strValue As String = InputBox("Please insert the general flow for the entire map." & vbNewLine &
                                          "Format: 27005, speed in knots." & vbNewLine &
                                          "Insert 0 to desactivate wind.", "")
        Dim isInvalid As Boolean = False

        Try
            ' Expects "DDDSS", the direction in degrees then the speed in knots, so "27005" gives
            ' 270° and 5 KT. Input "0", a bad value or Cancel clears the flow below, and the paint
            ' handler skips wind drawing whenever the direction is 0.
            mapWind.Width = Int(Mid(strValue, 1, 3))
            mapWind.Height = Int(Mid(strValue, 4, 2))

            If mapWind.Width < 0 Or mapWind.Width > 360 Then
                isInvalid = True
            End If
            If mapWind.Height < 0 Or mapWind.Height > 99 Then
                isInvalid = True
            End If
        Catch ex As Exception
            isInvalid = True
        End Try

        If isInvalid Then
            ' No flow is drawn either, as the button says.
            mapWind = New Size(0, 0)
            btnMapWind.Text = "General flow"
        Else
            ' A valid entry such as "27005" labels the button "270°5KT".
            btnMapWind.Text = mapWind.Width & "°" & mapWind.Height & "KT"
        End If

        ' Invalidate forces a repaint so the new flow appears at once.
        picMapPoi.Invalidate()
    End Sub

#End Region

    Private Sub timDisplayRefresh_Tick(sender As Object, e As EventArgs) Handles timDisplayRefresh.Tick
        If Not IsNothing(activePoi) Then
            For i = 0 To activePoi.Count - 1
                activePoi(i).updateTimers()
            Next
        End If

        If myTaskList.needsReminder Then
            ' Reset leaves the stopwatch stopped at zero, so this branch cannot fire again until
            ' the stopwatch is started again.
            If sw_Reminderwindow.ElapsedMilliseconds > intervalBetweenScreenBlocksSeconds * 1000 Then
                sw_Reminderwindow.Reset()
                sw_Reminderwindow.Stop()
                blockOtherScreens()
            End If
        End If
    End Sub

#End Region


#Region "Button press"

    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        doLogin()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' The main form is restored and brought back before this form hides. Hiding rather than
        ' closing keeps this form's state for the next time it is shown.
        frmMain.WindowState = FormWindowState.Normal 'windos state back to normal
        frmMain.Visible = True
        frmMain.TopLevel = True
        Me.Hide()
    End Sub
#End Region

  
  
    Private Sub frmSurface_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The first underlay is shown at load. Aerodrome warnings are checked once here and again
        ' on every timAerodromeWarnings tick.
        displayUnderImage(0)


        checkForAerodromeWarnings()
    End Sub

    Private Sub timAerodromeWarnings_Tick(sender As Object, e As EventArgs) Handles timAerodromeWarnings.Tick
        checkForAerodromeWarnings()
    End Sub
 

    Private Sub lblDate_Click(sender As Object, e As EventArgs) Handles lblDate.Click

    End Sub
End Class
