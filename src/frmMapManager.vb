' Edits a list of Mercator map limit records in a Windows form, working on a separate list built
' from myMercatorMaps and publishing it only when the list is saved. Selecting an entry fills the
' text boxes from that record and loads its image into the preview. The preview, save and add
' buttons rebuild a record from the text boxes through getDataFromForm. Painting draws a rectangle
' over the preview from the calibration points. displayMapList must run before any selection or
' save, because it creates the working list.
Imports System.IO

Public Class frmMapManager
    ''' <summary>
    ''' Working list that the edits change; myMercatorMaps is only replaced when btnSaveList_Click
    ''' runs.
    ''' </summary>
    Private _temp_MapList As clsMercatorMapLimitsList
    ''' <summary>
    ''' -1 means no entry is selected, and saving refuses to run in that state.
    ''' </summary>
    Private _sel_MapIndex As Integer = -1
    ''' <summary>
    ''' Record the preview chart is built from; selection, preview, save and add all set it.
    ''' </summary>
    Private _tempMap As clsMercatorMapLimitsList.clsMercatorMapLimits
    ''' <summary>
    ''' Kept open while the preview image exists, because Image.FromStream needs its stream for the
    ''' image's lifetime.
    ''' </summary>
    Private previewStream As FileStream
    Private _previewMap As clsMapChartAssignment
    Private _tempUnderMap As Image

    Public Sub displayMapList()
        ' Builds a new working list from myMercatorMaps and refills the list box from it.
        _temp_MapList = New clsMercatorMapLimitsList(myMercatorMaps)

        With lbMaps
            With .Items
                .Clear()
                Dim i As Integer
                ' List box positions match map indexes one to one, which selection and saving
                ' depend on.
                For i = 0 To _temp_MapList.maps.Count - 1
                    .Add(_temp_MapList.maps(i).productName)
                Next
            End With
        End With
    End Sub


    Private Sub displayMapData(ByVal index As Integer)
        ' _tempMap is set here before the boxes are filled, so that previewMap at the end builds
        ' its chart from the selected record.
        _tempMap = New clsMercatorMapLimitsList.clsMercatorMapLimits(_temp_MapList.maps(index))

        With _tempMap
            tbProductName.Text = .productName
            tbFileName.Text = .fileName
            tbRemoteFilename.Text = .remoteFileName
            tbPictureSize.Text = .pictureSize.Width & ", " & .pictureSize.Height
            tbTopBorder.Text = .borderTopPixels
            tbBottomBorder.Text = .borderBottomPixels
            tbLeftBorder.Text = .borderLeftPixels
            tbRightBorder.Text = .borderRightPixels
            tbTopLatitude.Text = .mapTopLatitude
            tbBottomLatitude.Text = .mapBottomLatitude
            tbLeftLongitude.Text = .mapLeftLongitude
            tbRightLongitude.Text = .mapRightLongitude

            previewMap()
        End With
    End Sub

    Private Function getDataFromForm() As clsMercatorMapLimitsList.clsMercatorMapLimits
        Try
            Dim val_tempMap As New clsMercatorMapLimitsList.clsMercatorMapLimits
            Dim tempCoordinates As String()  'für die Aufteilung in breite und höhe.

            'geht die Daten durch und lässt das Objekt verrecnnen
            With val_tempMap
                .productName = tbProductName.Text
                .fileName = tbFileName.Text
                .remoteFileName = tbRemoteFilename.Text
                ' Expects "width, height": "1000, 1000" splits into "1000" and " 1000", which are
                ' converted implicitly to integers. Text without a comma fails the index and is
                ' caught below.
                tempCoordinates = Split(tbPictureSize.Text, ",")
                .pictureSize = New Size(tempCoordinates(0), tempCoordinates(1))
                .borderTopPixels = tbTopBorder.Text
                .borderBottomPixels = tbBottomBorder.Text
                .borderLeftPixels = tbLeftBorder.Text
                .borderRightPixels = tbRightBorder.Text
                .mapTopLatitude = tbTopLatitude.Text
                .mapBottomLatitude = tbBottomLatitude.Text
                .mapLeftLongitude = tbLeftLongitude.Text
                .mapRightLongitude = tbRightLongitude.Text

                ' Runs only after every field is set, so it works on the complete set of edited
                ' values.
                .calculate()
            End With

            Return val_tempMap
        Catch e As Exception
            MsgBox("There are one or more error in the data")
            Return Nothing
        End Try
    End Function


    Private Sub lbMaps_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbMaps.SelectedIndexChanged
        _sel_MapIndex = lbMaps.SelectedIndex
        ' SelectedIndex becomes -1 when the selection is cleared, for example by Items.Clear in
        ' displayMapList.
        If _sel_MapIndex > -1 Then
            displayMapData(_sel_MapIndex)
        End If
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim formMap As clsMercatorMapLimitsList.clsMercatorMapLimits = getDataFromForm()
        If IsNothing(formMap) Then Exit Sub
        _tempMap = formMap
        previewMap()
    End Sub

    Private Sub previewMap()
        ' The path comes from the input folder and the file name box, not from the record's
        ' fileName.
        Dim mapName As String = settings.lucaMapsInput & "\" & tbFileName.Text
        If IO.File.Exists(mapName) Then
            ' The previous map's stream and image are released before the next one is opened.
            If previewStream IsNot Nothing Then previewStream.Dispose()
            If _tempUnderMap IsNot Nothing Then _tempUnderMap.Dispose()
            previewStream = New FileStream(mapName, FileMode.Open, FileAccess.Read)   'Datei auslesen (readonly)
            _tempUnderMap = Image.FromStream(previewStream)   'Datei lesen und zu Kraft erwecken 

            ' Binds the picture box to _tempMap. picPreview_Paint uses this object to turn
            ' coordinates into pixels.
            _previewMap = New clsMapChartAssignment("preview", picPreview, _tempMap)  'Die Karte anlegen 

            ' Assigning the image makes the picture box repaint, which draws the rectangle.
            picPreview.Image = _tempUnderMap
        Else
            MsgBox("Remote file" & vbCrLf & mapName & vbCrLf & "not found.")
        End If
    End Sub

    Private Sub picPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPreview.Click
        previewMap()
    End Sub

    Private Sub picPreview_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picPreview.Paint
        If IsNothing(_previewMap) Then Exit Sub  'Wenn keine Kartenanweisung existiert. 

        Dim pTL As Point
        Dim pTR As Point
        Dim pBL As Point
        Dim pBR As Point
        With _previewMap
            pBL = .getPixelCoordinates(New PointF(myCalibrations.Item(0).latitude, myCalibrations.Item(0).longitude))
            pTL = .getPixelCoordinates(New PointF(myCalibrations.Item(1).latitude, myCalibrations.Item(1).longitude))
            pTR = .getPixelCoordinates(New PointF(myCalibrations.Item(2).latitude, myCalibrations.Item(2).longitude))
            pBR = .getPixelCoordinates(New PointF(myCalibrations.Item(3).latitude, myCalibrations.Item(3).longitude))
        End With

        ' Uses the top-left, top-right and bottom-left points. For example, TL (100,50), TR
        ' (400,50) and BL (100,300) give a 300 by 250 rectangle at (100,50).
        e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(pTL.X, pTL.Y, pTR.X - pTL.X, pBL.Y - pTL.Y)) 'Rechteck: (XMin, Ymin, XMax - XMin, YMax - YMin)

    End Sub

    Private Sub btnSaveMapData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveMapData.Click
        If _sel_MapIndex = -1 Then MsgBox("No map selected") : Exit Sub
        Dim formMap As clsMercatorMapLimitsList.clsMercatorMapLimits = getDataFromForm()
        If IsNothing(formMap) Then Exit Sub
        _tempMap = formMap
        ' Replaces the entry at the same index and renames the list box item, so positions stay
        ' aligned.
        _temp_MapList.maps(_sel_MapIndex) = New clsMercatorMapLimitsList.clsMercatorMapLimits(_tempMap)
        lbMaps.Items(_sel_MapIndex) = _tempMap.productName
    End Sub

    Private Sub btnClearFields_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFields.Click
        tbProductName.Text = ""
        tbFileName.Text = ""
        tbRemoteFilename.Text = ""

        ' A default size that still contains a comma, so getDataFromForm can split it.
        tbPictureSize.Text = "1000, 1000"
        tbTopBorder.Text = ""
        tbBottomBorder.Text = ""
        tbLeftBorder.Text = ""
        tbRightBorder.Text = ""
        tbTopLatitude.Text = ""
        tbBottomLatitude.Text = ""
        tbLeftLongitude.Text = ""
        tbRightLongitude.Text = ""

        If _tempUnderMap IsNot Nothing Then
            _tempUnderMap.Dispose()
        End If
        picPreview.Image = Nothing
    End Sub

    Private Sub btnAddAsNewMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAsNewMap.Click
        Dim formMap As clsMercatorMapLimitsList.clsMercatorMapLimits = getDataFromForm()
        If IsNothing(formMap) Then Exit Sub
        ' The new record goes at the end, and the list box gets a matching item, so indexes stay
        ' aligned.
        _tempMap = New clsMercatorMapLimitsList.clsMercatorMapLimits(formMap)
        _temp_MapList.maps.Add(_tempMap)
        lbMaps.Items.Add(_tempMap.productName)
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim myFile As String
        Dim datei As New OpenFileDialog()
        datei.InitialDirectory = settings.lucaMapsInput
        ' The dialog result is not checked. On cancel, FileName is empty, File.Exists returns
        ' false and the box keeps its text.
        datei.ShowDialog()
        myFile = datei.FileName()

        If IO.File.Exists(myFile) = True Then
            ' Only the bare name is kept, and previewMap looks for it in the input folder.
            tbFileName.Text = Path.GetFileName(myFile)
        End If

    End Sub

    Private Sub btnSaveList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveList.Click
        ' Makes the working list the new global list, then writes it to XML.
        myMercatorMaps = New clsMercatorMapLimitsList(_temp_MapList)
        myMercatorMaps.saveToXmlFile("")
    End Sub
End Class
