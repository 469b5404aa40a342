Imports System.Windows.Forms

Partial Public Class clsMapChartAssignment

    Property hasError As Boolean
    Property picDisplay As PictureBox
    Property map As clsMercatorMapLimitsList.clsMercatorMapLimits
    Property displayedProduct As String

    Private _zoomRatio As Single
    Property zoomRatio() As Single
        Get
            Return _zoomRatio
        End Get
        Set(value As Single)
            _zoomRatio = value
        End Set
    End Property

    Sub New()
        Me.map = New clsMercatorMapLimitsList.clsMercatorMapLimits
    End Sub

    '-------------------------------------------------------------------------------------------------
    ' When initializing without a class
    Sub New(ByVal newDisplayedProduct As String, ByRef newPicDisplay As PictureBox, ByRef newMap As clsMercatorMapLimitsList.clsMercatorMapLimits)
        Me.New()
        Me.displayedProduct = newDisplayedProduct
        Me.picDisplay = newPicDisplay
        Me.map = newMap
        displayMapOnPictureBox()
    End Sub

    '-------------------------------------------------------------------------------------------------
    ' When initializing with a class
    Sub New(ByVal anotherclass As clsMapChartAssignment)
        Me.New()
        Me.hasError = anotherclass.hasError
        ' The copy shares the same PictureBox but gets its own map. zoomRatio and the private
        ' pixel fields are not copied and stay at zero.
        Me.picDisplay = anotherclass.picDisplay
        Me.map = New clsMercatorMapLimitsList.clsMercatorMapLimits(anotherclass.map)
        Me.displayedProduct = anotherclass.displayedProduct
    End Sub

    Dim realMapPixelSize As Size
    Dim mapDegreeSize As SizeF
    Dim pixelPerDegreeLongitude As Single
    Dim pixelPerDegreeLatitude As Single
    Dim imageOffset As Size

    ''' <summary>
    ''' Sets the scale of the map area inside the borders and how the Zoom mode of picDisplay fits
    ''' pictureSize into the box: scaled by the smaller of the two ratios and centred.
    ''' </summary>
    Private Sub displayMapOnPictureBox()
        realMapPixelSize = New Size(map.pictureSize.Width - map.borderLeftPixels - map.borderRightPixels, map.pictureSize.Height - map.borderTopPixels - map.borderBottomPixels)
        mapDegreeSize = New SizeF(map.mapRightLongitude - map.mapLeftLongitude, map.mapTopLatitude - map.mapBottomLatitude)
        pixelPerDegreeLongitude = realMapPixelSize.Width / mapDegreeSize.Width
        pixelPerDegreeLatitude = realMapPixelSize.Height / mapDegreeSize.Height
        Dim box As Size = picDisplay.ClientSize
        zoomRatio = Math.Min(box.Width / map.pictureSize.Width, box.Height / map.pictureSize.Height)
        imageOffset = New Size(CInt((box.Width - map.pictureSize.Width * zoomRatio) / 2), CInt((box.Height - map.pictureSize.Height * zoomRatio) / 2))
    End Sub

    ' Calculates the GPS-Coordinates from the relative coordinates as displayed on the relative cursorLocation label
    ' Make sure to account for the zoomratio on the picture
    Function getGPSCoordinates(ByVal cursorPoint As Point) As PointF

        Dim correctedCursorPoint As Point
        ' This removes the panning offset and the zoom. For example, cursor X 250 with offset 50
        ' and zoom 2 gives bitmap X 100. zoomRatio must not be zero, because the Single division
        ' would give Infinity or NaN and CInt would throw OverflowException. CInt rounds halves to
        ' even.
        correctedCursorPoint = New Point(CInt((cursorPoint.X - Me.imageOffset.Width) / Me.zoomRatio), CInt((cursorPoint.Y - Me.imageOffset.Height) / Me.zoomRatio))

        ' Translate to image coordinates (not image+border-coordinates) so the top left point on the image is 0/0
        Dim imageCoordinates As System.Drawing.Point
        ' With a 10 pixel left border, bitmap X 100 becomes image X 90.
        imageCoordinates = New Point(correctedCursorPoint.X - map.borderLeftPixels, correctedCursorPoint.Y - map.borderTopPixels)

        Dim mapGPSCoordinates As PointF
        ' The result holds longitude in X and latitude in Y. Latitude falls as Y grows, hence the
        ' minus. At 30 pixels per degree, image X 90 lies 3 degrees east of mapLeftLongitude.
        mapGPSCoordinates = New PointF(map.mapLeftLongitude + (1 / Me.pixelPerDegreeLongitude * imageCoordinates.X), map.mapTopLatitude - (1 / Me.pixelPerDegreeLatitude * imageCoordinates.Y))

        Return mapGPSCoordinates
    End Function

    ' Calculates the Corresponding pixels in the bitmap from given GIS-coordinates
    ' Make sure to account for the zoomratio on the picture
    Function getPixelCoordinates(ByVal coordinatePointF As PointF) As Point
        ' Move 0/0 GPS coordinate to left/top pixel of the image
        Dim imageCoordinates As PointF
        ' The input convention is the reverse of the getGPSCoordinates result: X holds latitude
        ' and Y holds longitude. A point from getGPSCoordinates must have X and Y swapped before
        ' it is passed back in.
        imageCoordinates = New PointF(coordinatePointF.Y - map.mapLeftLongitude, coordinatePointF.X - map.mapTopLatitude)

        Dim pixelX As Single
        Dim pixelY As Single
        pixelX = map.borderLeftPixels + (imageCoordinates.X * Me.pixelPerDegreeLongitude)
        ' imageCoordinates.Y is negative below mapTopLatitude, so subtracting it moves the pixel
        ' down.
        pixelY = map.borderTopPixels - (imageCoordinates.Y * Me.pixelPerDegreeLatitude)

        ' Account for the zooming
        pixelX *= Me.zoomRatio
        ' Zoom is applied before the offset is added, which is the reverse order of
        ' getGPSCoordinates. This lets the two functions invert each other apart from rounding.
        pixelY *= Me.zoomRatio
        pixelX += Me.imageOffset.Width
        pixelY += Me.imageOffset.Height

        Dim pixelCoordinates As System.Drawing.Point
        pixelCoordinates = New Point(CInt(pixelX), CInt(pixelY))

        Return pixelCoordinates
    End Function

    ' Find out how many pixels are one kilometer.
    ' Make sure to account for the zoomratio on the picture
    Function getPixelPerkm()
        Dim MapWidthKm As Single
        Dim mapDegreeWidthLongitude As Single
        mapDegreeWidthLongitude = map.mapRightLongitude - map.mapLeftLongitude
        ' ATTENTION:
        ' On the equator, one degree of latitude and also of longitute is roughly 111.3 km,
        ' Assuming that a circle has 360 degree, we have 111.3 * 360 = 40,068 km of circumference
        ' roughly at the equator.
        ' So, if the earth is a 40068-km-circle around the equator, it will have a much shorter
        ' circumference along a parallel to the equator, its circumference will vary depending
        ' upon how far north or south from equator you travel. This smaller circumference can
        ' be simply found by multiplying the radius of the circle with 2 * pi.
        ' The radius however varies.

        MapWidthKm = mapDegreeWidthLongitude * 71.56   ' The value varies actually between 111.3 km/degree (south of the equater)
        '                                                 to 0 km at the poles
        Dim mapPixelWidthInPicBox As Single
        mapPixelWidthInPicBox = Me.realMapPixelSize.Width

        Dim pixelPerUnit As Single
        ' For example, a map 10 degrees wide is 715.6 km. A bitmap 1431 pixels wide then gives
        ' about 2 pixels per km, and zoomRatio 1.5 makes that 3. If mapRightLongitude equals
        ' mapLeftLongitude, the Single division yields Infinity instead of throwing.
        pixelPerUnit = mapPixelWidthInPicBox / MapWidthKm

        pixelPerUnit *= Me.zoomRatio
        Return pixelPerUnit
    End Function

    '-------------------------------------------------------------------------------------------------
    ' Cheking the contents
    Function isSameAs(ByVal anotherclass As clsMapChartAssignment) As Boolean
        ' Only displayedProduct is compared, so assignments with different maps or zoom still
        ' count as the same.
        If (Me.displayedProduct <> anotherclass.displayedProduct) Then Return False
        Return True
    End Function

    '-------------------------------------------------------------------------------------------------
    ' Output toString
    Public Overrides Function ToString() As String
        Dim outputstring As String
        outputstring = ""
        ' Left keeps at most 35 characters. A picDisplay or map of Nothing throws
        ' NullReferenceException here.
        outputstring += ("picDisplay = " + Left(Me.picDisplay.ToString(), 35) + "; ")
        outputstring += ("class map: " + Me.map.ToString() + "; ")
        outputstring += ("displayedProduct = " + (Me.displayedProduct + "; "))
        Return outputstring
    End Function

End Class
