''' <summary>
''' Holds an ordered list of map records and reads and writes them as XML. Each record gives a
''' picture's pixel size, its border widths in pixels and the latitudes and longitudes of its edges.
''' A file is read whole and its "mercatormaplimitslist" root goes to loadfromXMLnode. That method
''' builds a nested record from each "mercatormaplimits" child and keeps it only if the record
''' loaded without error. Saving writes the same element shape back, and saveToXmlFile falls back to
''' currentFileName, which a file load remembers. Failures are reported through MyLog.NewError and
''' end in a False result or in hasError rather than an exception.
''' </summary>
Public Class clsMercatorMapLimitsList
    ''' <summary>
    ''' Set by the node and file constructors when loading fails, and overwritten by loadFromXmlFile
    ''' with the result of loadfromXMLnode, so a later successful load clears it.
    ''' </summary>
    Public Property hasError As Boolean
    ''' <summary>
    ''' Default target of saveToXmlFile when it is called without a name.
    ''' </summary>
    Public Property currentFileName As String

    ''' <summary>
    ''' Order matters: isSameAs compares entries by position, and saveAsXMLnode writes them in this
    ''' order.
    ''' </summary>
    Public Property maps As New List(Of clsMercatorMapLimits)


    Public Sub New()

    End Sub

    Public Sub New(ByVal node As Xml.XmlNode)
        Me.New()
        If Not Me.loadfromXMLnode(node) Then
            MyLog.NewError("Error reading from xml node.")
            hasError = True
        End If

    End Sub

    Public Sub New(ByVal fileName As String)
        Me.New()
        If Not loadFromXmlFile(fileName) Then
            MyLog.NewError("Error reading from settings file: " & fileName)
            hasError = True
        End If
        ' Set even when loading failed, so a later saveToXmlFile() with no name writes to this
        ' path anyway.
        currentFileName = fileName
    End Sub

    ''' <summary>
    ''' Deep copy: each entry is rebuilt through the record's copy constructor, so the two lists
    ''' share no record objects.
    ''' </summary>
    Public Sub New(ByVal anotherclass As clsMercatorMapLimitsList)
        Me.New()
        hasError = anotherclass.hasError

        Dim i As Integer

        For i = 0 To anotherclass.maps.Count - 1
            maps.Add(New clsMercatorMapLimits(anotherclass.maps(i)))
        Next

        currentFileName = anotherclass.currentFileName

    End Sub

   

    ''' <summary>
    ''' Appends to maps without clearing it, so loading into a list that already has entries adds
    ''' after them. Returns False only when an exception escapes, for example when node is Nothing.
    ''' Unknown children and dropped entries are logged, but True is still returned.
    ''' </summary>
    Public Function loadfromXMLnode(ByVal node As Xml.XmlNode) As Boolean

        Try
            Dim child As Xml.XmlNode
            Dim i As Integer
            Dim tempMap As clsMercatorMapLimits

            ' No attribute name is accepted on the list element, so every attribute found is
            ' logged as invalid and otherwise ignored.
            For i = 0 To node.Attributes.Count - 1
                Select Case node.Attributes(i).Name
                    Case Else
                        MyLog.NewError("clsmercatormaplimitslist.loadfromXMLnode: Invalid attribute name found:" & node.Attributes(i).Name)
                End Select
            Next

            For Each child In node.ChildNodes
                Select Case child.Name
                    Case "mercatormaplimits"
                        tempMap = New clsMercatorMapLimits(child)
                        ' A record whose own load failed has already logged its error and is left
                        ' out of the list.
                        If Not tempMap.hasError Then
                            maps.Add(tempMap)
                        End If

                    Case Else
                        MyLog.NewError("clsmercatormaplimitslist.loadfromXMLnode: Invalid child node name found:" & child.Name)
                End Select
            Next

            Return True
        Catch ex As Exception
            MyLog.NewError("Function: clsmercatormaplimitslist.loadfromXMLnode" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace)
            Return False
        End Try


    End Function

    Public Function saveAsXMLnode(ByVal xmlWriter As Xml.XmlTextWriter) As Boolean
        Try
            Dim i As Integer

            ' The element name must match the root name loadFromXmlFile looks for, or a saved file
            ' will not load back.
            xmlWriter.WriteStartElement("mercatormaplimitslist")

            For i = 0 To maps.Count - 1
                maps(i).saveAsXMLnode(xmlWriter)
            Next

            xmlWriter.WriteEndElement()

            Return True
        Catch ex As Exception
            MyLog.NewError("Function: clsmercatormaplimitslist.savetoXMLnode" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' With the default empty name, File.ReadAllText throws. The exception is caught and logged,
    ''' and the result is False. If the root element has another name, nothing is loaded, but True
    ''' is still returned.
    ''' </summary>
    Public Function loadFromXmlFile(Optional ByVal fileName As String = "") As Boolean
        Try
            Dim xmlDoc As New Xml.XmlDocument
            Dim xmlNode As Xml.XmlNode
            Dim xmlText As String

            xmlText = System.IO.File.ReadAllText(fileName)
            xmlDoc.LoadXml(xmlText)

            ' On a document, "*" selects the single root element.
            For Each xmlNode In xmlDoc.SelectNodes("*")
                Select Case xmlNode.Name
                    Case "mercatormaplimitslist"
                        hasError = Not loadfromXMLnode(xmlNode)
                End Select
            Next
            ' Reached only when reading and parsing succeeded, so a failed load leaves the old
            ' currentFileName in place.
            currentFileName = fileName
            Return True
        Catch ex As Exception
            MyLog.NewError("Function: clsmercatormaplimitslist.loadFromXmlFile" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Opens the file through XmlTextWriter, writes a standalone UTF-8 declaration and indents
    ''' nested elements by four spaces. The list is then written through saveAsXMLnode.
    ''' </summary>
    Public Function saveToXmlFile(Optional ByVal fileName As String = "") As Boolean
        Dim xmlOut As Xml.XmlTextWriter
        Try

            ' An unset currentFileName (Nothing) also compares equal to "" in VB. In that case no
            ' file is touched and False is returned.
            If (fileName = "") Then
                If (currentFileName = "") Then
                    MyLog.NewError("clsmercatormaplimitslist.saveToXmlFile: No file name given")
                    Return False
                End If
                fileName = currentFileName
            End If

            xmlOut = New Xml.XmlTextWriter(fileName, Text.Encoding.UTF8)
            xmlOut.WriteStartDocument(True)
            xmlOut.Formatting = Xml.Formatting.Indented
            xmlOut.Indentation = 4

            ' The result of saveAsXMLnode is returned, so a failed write of the entries is reported.
            Dim saved As Boolean = saveAsXMLnode(xmlOut)

            ' Closing flushes the writer and releases the file. It must come after the whole
            ' element has been written.
            xmlOut.Close()

            Return saved
        Catch ex As Exception
            MyLog.NewError("Function: clsmercatormaplimitslist.saveToXmlFile" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The same two entries in swapped order give False. currentFileName and hasError are not
    ''' compared.
    ''' </summary>
    Public Function isSameAs(ByVal anotherclass As clsMercatorMapLimitsList) As Boolean

        ' Maps must match in the same order.
        If Not maps.Count = anotherclass.maps.Count Then Return False
        For i = 0 To maps.Count - 1
            If Not maps(i).isSameAs(anotherclass.maps(i)) Then Return False
        Next

        Return True

    End Function

    ''' <summary>
    ''' For example, a list of three entries gives "List maps: 3; ".
    ''' </summary>
    Public Overrides Function toString() As String
        Dim tempstring As String

        tempstring = ""
        tempstring = tempstring & "List maps: " & maps.Count & "; "

        Return tempstring
    End Function

    ''' <summary>
    ''' One map picture: its pixel size, its pixel borders with no geographic content, and the
    ''' latitude and longitude of its inner edges. It is stored as a single XML element whose values
    ''' are all attributes.
    ''' </summary>
    Public Class clsMercatorMapLimits
        Public Property hasError As Boolean

        ''' <summary>
        ''' Stored in XML as "width height", for example "1800 900".
        ''' </summary>
        Public Property pictureSize As Size 'Voor vierkant: 900x900; Horizontaal: 1800x900; Verticaal: 900x1800
        Public Property productName As String
        Public Property productCode As String
        Public Property remoteFileName As String
        Public Property borderTopPixels As Integer   'De pixels aan 1 zijde van de kaart die geen geografische info bevatten.
        Public Property borderBottomPixels As Integer   'De pixels aan 1 zijde van de kaart die geen geografische info bevatten.
        Public Property borderLeftPixels As Integer   'De pixels aan 1 zijde van de kaart die geen geografische info bevatten.
        Public Property borderRightPixels As Integer   'De pixels aan 1 zijde van de kaart die geen geografische info bevatten.
        ''' <summary>
        ''' Parsed from text that may use either a point or a comma as the decimal mark.
        ''' </summary>
        Public Property mapTopLatitude As Single
        Public Property mapBottomLatitude As Single
        Public Property mapLeftLongitude As Single
        Public Property mapRightLongitude As Single
        ''' <summary>
        ''' Set only through setSurface. It is not saved, loaded, compared or copied, so a copied
        ''' record starts with Nothing.
        ''' </summary>
        Public Property surface As PictureBox = Nothing
        Public Property fileName As String
        ''' <summary>
        ''' Copied by the copy constructor but neither saved, loaded nor compared.
        ''' </summary>
        Public Property pixelPerKm As Single
        ''' <summary>
        ''' Height divided by width, computed by calculate. It stays 0 until calculate has run.
        ''' </summary>
        Public Property mapRatio As Single = 0


        Public Sub New()

        End Sub

        ''' <summary>
        ''' productCode and remoteFileName are not set here and stay Nothing. mapRatio is derived at
        ''' the end.
        ''' </summary>
        Public Sub New(ByVal newProductName As String, ByVal newFileName As String, ByVal newPictureSize As Size, ByVal newBorderTopPixels As Integer, ByVal newBorderBottomPixels As Integer, ByVal newBorderLeftPixels As Integer, ByVal newBorderRightPixels As Integer, ByVal newMapTopLatitude As Single, ByVal newMapBottomLatitude As Single, ByVal newMapLeftLongitude As Single, ByVal newMapRightLongitude As Single)
            Me.New()

            productName = newProductName
            fileName = newFileName
            pictureSize = newPictureSize
            borderTopPixels = newBorderTopPixels
            borderBottomPixels = newBorderBottomPixels
            borderLeftPixels = newBorderLeftPixels
            borderRightPixels = newBorderRightPixels
            mapTopLatitude = newMapTopLatitude
            mapBottomLatitude = newMapBottomLatitude
            mapLeftLongitude = newMapLeftLongitude
            mapRightLongitude = newMapRightLongitude

            calculate()

        End Sub

        ''' <summary>
        ''' mapRatio is computed only after a successful load. On failure it stays 0 and hasError is
        ''' set.
        ''' </summary>
        Public Sub New(ByVal node As Xml.XmlNode)
            Me.New()

            If Not Me.loadfromXMLnode(node) Then
                MyLog.NewError("Error reading from xml node.")
                hasError = True
            Else
                calculate()
            End If

        End Sub

        ''' <summary>
        ''' mapRatio is copied through its backing field rather than recomputed. surface is not
        ''' copied.
        ''' </summary>
        Public Sub New(ByVal anotherclass As clsMercatorMapLimits)
            Me.New()
            hasError = anotherclass.hasError
            productName = anotherclass.productName
            productCode = anotherclass.productCode
            remoteFileName = anotherclass.remoteFileName
            fileName = anotherclass.fileName
            pictureSize = anotherclass.pictureSize
            borderTopPixels = anotherclass.borderTopPixels
            borderBottomPixels = anotherclass.borderBottomPixels
            borderLeftPixels = anotherclass.borderLeftPixels
            borderRightPixels = anotherclass.borderRightPixels
            mapTopLatitude = anotherclass.mapTopLatitude
            mapBottomLatitude = anotherclass.mapBottomLatitude
            mapLeftLongitude = anotherclass.mapLeftLongitude
            mapRightLongitude = anotherclass.mapRightLongitude
            pixelPerKm = anotherclass.pixelPerKm
            _mapRatio = anotherclass._mapRatio
        End Sub

        ''' <summary>
        ''' Attributes are matched by exact lowercase name, and any attribute that is absent keeps
        ''' its earlier value. A parse failure throws and ends in False. Attributes read before the
        ''' failing one stay set.
        ''' </summary>
        Public Function loadfromXMLnode(ByVal node As Xml.XmlNode) As Boolean
            Try
                Dim child As Xml.XmlNode
                Dim i As Integer

                For i = 0 To node.Attributes.Count - 1
                    Select Case node.Attributes(i).Name
                        Case "productname"
                            productName = node.Attributes(i).InnerText
                        Case "productcode"
                            productCode = node.Attributes(i).InnerText
                        ' Spelled the same way as in saveAsXMLnode. Changing only one of the two
                        ' would stop saved files from reading this value back.
                        Case "remotefilefame"
                            remoteFileName = node.Attributes(i).InnerText
                        Case "filename"
                            fileName = node.Attributes(i).InnerText
                        Case "picturesize"
                            ' Text before the first space becomes the width, and the rest becomes
                            ' the height. For "1800 900", InStr gives 5, Mid(…,1,4) is "1800" and
                            ' Mid(…,6) is "900", so the size is Size(1800, 900). Without a space,
                            ' InStr gives 0, the Mid length is -1, and the call throws.
                            pictureSize = New Size(CInt(Mid(node.Attributes(i).InnerText, 1, InStr(node.Attributes(i).InnerText, " ") - 1)), CInt(Mid(node.Attributes(i).InnerText, InStr(node.Attributes(i).InnerText, " ") + 1)))
                        Case "bordertoppixels"
                            ' Non-numeric text makes CInt throw, which ends the load with False.
                            borderTopPixels = CInt(node.Attributes(i).InnerText)
                        Case "borderbottompixels"
                            borderBottomPixels = CInt(node.Attributes(i).InnerText)
                        Case "borderleftpixels"
                            borderLeftPixels = CInt(node.Attributes(i).InnerText)
                        Case "borderrightpixels"
                            borderRightPixels = CInt(node.Attributes(i).InnerText)
                        Case "maptoplatitude"
                            ' Any decimal point is replaced by a comma, and the text is read
                            ' with the French rules whatever the machine's culture, so "50.5" and
                            ' "50,5" both give 50.5. The latitude and longitude values below are
                            ' read the same way.
                            mapTopLatitude = Single.Parse(Replace(node.Attributes(i).InnerText, ".", ","), New Globalization.CultureInfo("fr-FR"))
                        Case "mapbottomlatitude"
                            mapBottomLatitude = Single.Parse(Replace(node.Attributes(i).InnerText, ".", ","), New Globalization.CultureInfo("fr-FR"))
                        Case "mapleftlongitude"
                            mapLeftLongitude = Single.Parse(Replace(node.Attributes(i).InnerText, ".", ","), New Globalization.CultureInfo("fr-FR"))
                        Case "maprightlongitude"
                            mapRightLongitude = Single.Parse(Replace(node.Attributes(i).InnerText, ".", ","), New Globalization.CultureInfo("fr-FR"))
                        Case Else
                            MyLog.NewError("clsmercatormaplimits.loadfromXMLnode: Invalid attribute name found:" & node.Attributes(i).Name)
                    End Select
                Next

                ' Records carry all their data in attributes, so every child node is logged as
                ' invalid and ignored.
                For Each child In node.ChildNodes
                    Select Case child.Name
                        Case Else
                            MyLog.NewError("clsmercatormaplimits.loadfromXMLnode: Invalid child node name found:" & child.Name)
                    End Select
                Next

                Return True
            Catch ex As Exception
                MyLog.NewError("Function: clsmercatormaplimits.loadfromXMLnode" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace)
                Return False
            End Try


        End Function

        ''' <summary>
        ''' Writes every field except surface, pixelPerKm and mapRatio. A string that is Nothing is
        ''' written as an empty attribute, and it reads back as "", which VB's string comparison
        ''' treats as equal to Nothing.
        ''' </summary>
        Public Function saveAsXMLnode(ByVal xmlWriter As Xml.XmlTextWriter) As Boolean
            Try
                xmlWriter.WriteStartElement("mercatormaplimits")

                xmlWriter.WriteAttributeString("productname", productName)
                xmlWriter.WriteAttributeString("productcode", productCode)
                xmlWriter.WriteAttributeString("filename", fileName)
                xmlWriter.WriteAttributeString("remotefilefame", remoteFileName)
                ' Width and height are separated by one space, the format loadfromXMLnode splits
                ' on.
                xmlWriter.WriteAttributeString("picturesize", pictureSize.Width & " " & pictureSize.Height)
                xmlWriter.WriteAttributeString("bordertoppixels", CStr(borderTopPixels))
                xmlWriter.WriteAttributeString("borderbottompixels", CStr(borderBottomPixels))
                xmlWriter.WriteAttributeString("borderleftpixels", CStr(borderLeftPixels))
                xmlWriter.WriteAttributeString("borderrightpixels", CStr(borderRightPixels))
                ' CStr uses the current culture, so the decimal mark may be a comma or a point.
                ' The loader accepts both.
                xmlWriter.WriteAttributeString("maptoplatitude", CStr(mapTopLatitude))
                xmlWriter.WriteAttributeString("mapbottomlatitude", CStr(mapBottomLatitude))
                xmlWriter.WriteAttributeString("mapleftlongitude", CStr(mapLeftLongitude))
                xmlWriter.WriteAttributeString("maprightlongitude", CStr(mapRightLongitude))


                xmlWriter.WriteEndElement()

                Return True
            Catch ex As Exception
                MyLog.NewError("Function: clsmercatormaplimits.savetoXMLnode" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Compares the data stored in the file; surface, pixelPerKm and hasError are left out.
        ''' </summary>
        Public Function isSameAs(ByVal anotherclass As clsMercatorMapLimits) As Boolean
            If productName <> anotherclass.productName Then Return False
            If productCode <> anotherclass.productCode Then Return False
            If fileName <> anotherclass.fileName Then Return False
            If remoteFileName <> anotherclass.remoteFileName Then Return False
            If pictureSize <> anotherclass.pictureSize Then Return False
            If borderTopPixels <> anotherclass.borderTopPixels Then Return False
            If borderBottomPixels <> anotherclass.borderBottomPixels Then Return False
            If borderLeftPixels <> anotherclass.borderLeftPixels Then Return False
            If borderRightPixels <> anotherclass.borderRightPixels Then Return False
            If mapTopLatitude <> anotherclass.mapTopLatitude Then Return False
            If mapBottomLatitude <> anotherclass.mapBottomLatitude Then Return False
            If mapLeftLongitude <> anotherclass.mapLeftLongitude Then Return False
            If mapRightLongitude <> anotherclass.mapRightLongitude Then Return False

            Return True
        End Function

        ''' <summary>
        ''' The control is only stored. Nothing in this class draws on it.
        ''' </summary>
        Public Sub setSurface(ByRef pb As PictureBox)
            surface = pb
        End Sub

        ''' <summary>
        ''' mapRatio is not updated automatically, so call this again after changing pictureSize.
        ''' Size 1800x900 gives 900/1800 = 0.5, and 900x1800 gives 2. Width 0 gives Infinity, or NaN
        ''' when the height is also 0, because "/" divides as Double and does not throw.
        ''' </summary>
        Public Sub calculate()
            mapRatio = CSng(pictureSize.Height / pictureSize.Width)
        End Sub

        ''' <summary>
        ''' Shows the product name, size, borders and four edge values. The codes and file names are
        ''' not included.
        ''' </summary>
        Public Overrides Function toString() As String
            Dim tempstring As String

            tempstring = ""
            tempstring = tempstring & "productName = " & productName & "; "
            tempstring = tempstring & "pictureSize = " & pictureSize.Width & " " & pictureSize.Height & "; "
            tempstring = tempstring & "borderTopPixels = " & borderTopPixels & "; "
            tempstring = tempstring & "borderBottomPixels = " & borderBottomPixels & "; "
            tempstring = tempstring & "borderLeftPixels = " & borderLeftPixels & "; "
            tempstring = tempstring & "borderRightPixels = " & borderRightPixels & "; "
            tempstring = tempstring & "mapTopLongitude = " & mapTopLatitude & "; "
            tempstring = tempstring & "mapBottomLongitude = " & mapBottomLatitude & "; "
            tempstring = tempstring & "mapLeftLongitude = " & mapLeftLongitude & "; "
            tempstring = tempstring & "mapRightLongitude = " & mapRightLongitude & "; "

            Return tempstring
        End Function

    End Class

End Class
