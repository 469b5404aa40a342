''' <summary>
''' Holds the collection of points of interest and the path of the file it came from, and reads or
''' writes the whole tree as one XML file whose root "poilist" element holds "poi" children.
''' loadFromXmlFile parses the file and hands the root to loadfromXMLnode, which builds each clsPoi;
''' each clsPoi in turn builds its contacts and events. saveToXmlFile first sorts the list by start
''' date, then writes down the same levels through saveAsXMLnode. When no file name is given, it
''' falls back to the remembered path.
''' </summary>
Public Class clsPoiList
    Public Property hasError As Boolean
    'Attributes
    Public Property currentFileName As String
    'Member
    Public Property poi As New List(Of clsPoi)

#Region "initializer"
    Public Sub New()

    End Sub
    Public Sub New(node As Xml.XmlNode)
        Me.New()
        If Not loadfromXMLnode(node) Then
            MyLog.NewError("Error reading from xml node.")
            hasError = True
        End If
    End Sub
    ''' <summary>
    ''' Loads the given file; on failure hasError is set, and poi keeps whatever was read before the
    ''' error.
    ''' </summary>
    Public Sub New(fileName As String)
        Me.New()
        If Not loadFromXmlFile(fileName) Then
            MyLog.NewError("Error reading from settings file: " & fileName)
            hasError = True
        End If
    End Sub
    Public Sub New(anotherclass As clsPoiList)
        Me.New()
        hasError = anotherclass.hasError
        For i = 0 To anotherclass.poi.Count - 1
            poi.Add(New clsPoi(anotherclass.poi(i)))
        Next
        currentFileName = anotherclass.currentFileName
    End Sub
#End Region

#Region "I/O"
    '''LoadfromXmlNode
    Public Function loadfromXMLnode(node As Xml.XmlNode) As Boolean
        Try
            Dim item As Xml.XmlNode
            Dim A As Integer
            For A = 0 To node.Attributes.Count - 1
                Select Case node.Attributes(A).Name
                    ' The poilist element has no expected attributes, so any attribute found is
                    ' logged.
                    Case Else : MyLog.NewError("clspoilist.loadfromXMLnode: Invalid attribute name found:" & node.Attributes(A).Name)
                End Select
            Next

            For Each item In node.ChildNodes
                Select Case item.Name
                    Case "poi"
                        Dim newPoi As New clsPoi(item)
                        ' Points that fail to load are skipped, so the loaded list can be shorter
                        ' than the file.
                        If Not newPoi.hasError Then
                            poi.Add(newPoi)
                        End If
                    Case Else : MyLog.NewError("clspoilist.loadfromXMLnode: Invalid child node name found:" & item.Name)
                End Select
            Next

            Return True
        Catch ex As Exception
            MyLog.NewError("Function: clspoilist.loadfromXMLnode" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace)
            Return False
        End Try
    End Function

    'SavetoXmlNode
    Public Function saveAsXMLnode(xmlWriter As Xml.XmlTextWriter) As Boolean
        Try
            xmlWriter.WriteStartElement("poilist")
            Dim i As Integer
            For i = 0 To poi.Count - 1
                poi(i).saveAsXMLnode(xmlWriter)
            Next
            xmlWriter.WriteEndElement()   'poilist
            Return True
        Catch ex As Exception
            MyLog.NewError("Function: clspoilist.savetoXMLnode" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace)
            Return False
        End Try
    End Function

    'Load/Save to File
    Public Function loadFromXmlFile(Optional fileName As String = "") As Boolean
        Try
            Dim xmlDoc As Xml.XmlDocument = New Xml.XmlDocument()
            ' With no resolver, external resources referenced by the document are not fetched
            ' while parsing.
            xmlDoc.XmlResolver = Nothing
            Dim retourstr As String = System.IO.File.ReadAllText(fileName)
            xmlDoc.LoadXml(retourstr)

            ' SelectNodes("*") on the document returns only the root element. If that element is
            ' not named poilist, nothing is loaded, yet the call still returns True and records
            ' the file name. Loaded points are appended to any already in poi.
            For Each node As System.Xml.XmlNode In xmlDoc.SelectNodes("*")
                If node.Name = "poilist" Then
                    hasError = Not loadfromXMLnode(node)
                End If
            Next
            currentFileName = fileName
            Return True
        Catch ex As Exception
            MyLog.NewError("Function: clspoilist.loadFromXmlFile" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace)
            Return False
        End Try
    End Function

    Public Function saveToXmlFile(Optional fileName As String = "") As Boolean
        Try
            ' Sorting happens before the file-name check, so poi is reordered even when no file is
            ' written.
            orderPOIChorono()

            If fileName = "" Then
                If currentFileName = "" Then
                    MyLog.NewError("clspoilist.saveToXmlFile: No file name given")
                    Return False
                Else
                    ' A name passed in is used for this save only; saving never changes
                    ' currentFileName.
                    fileName = currentFileName
                End If
            End If
            ' The writer creates or overwrites the file, and WriteStartDocument(True) marks the
            ' XML declaration as standalone.
            Dim xmlWriter As New Xml.XmlTextWriter(fileName, System.Text.Encoding.UTF8)
            xmlWriter.WriteStartDocument(True)
            xmlWriter.Formatting = Xml.Formatting.Indented
            xmlWriter.Indentation = 4
            Dim saved As Boolean = saveAsXMLnode(xmlWriter)
            xmlWriter.Close()
            Return saved
        Catch ex As Exception
            MyLog.NewError("Function: clspoilist.saveToXmlFile" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Selection sort by ascending startDate: for each position i, the earliest entry from i onward
    ''' is found and swapped in. Start dates [3, 1, 2] become [1, 3, 2] at i = 0 and [1, 2, 3] at i
    ''' = 1. Swapped entries are replaced by fresh copies, so references held elsewhere no longer
    ''' point into the list. Entries with equal dates may change their relative order.
    ''' </summary>
    Private Function orderPOIChorono() As Boolean
        Try
            Dim i, j, k As Integer
            Dim dummy As clsPoi

            For i = 0 To poi.Count - 1
                j = i
                For k = i + 1 To poi.Count - 1
                    If poi(k).startDate < poi(j).startDate Then j = k
                Next
                If j <> i Then
                    dummy = New clsPoi(poi(j))
                    poi(j) = New clsPoi(poi(i))
                    poi(i) = New clsPoi(dummy)
                End If
            Next
            Return True
        Catch ex As Exception
            MyLog.NewError("Function: clspoilist.orderPOIChorono" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace)
            Return False
        End Try
    End Function
#End Region

#Region "functions"

#End Region

#Region "compare functions"
    ''' <summary>
    ''' Compares the points pairwise in list order; currentFileName and hasError are not compared.
    ''' </summary>
    Public Function isSameAs(anotherclass As clsPoiList) As Boolean
        'Compare List poi:
        If poi.Count <> anotherclass.poi.Count Then Return False
        For i = 0 To poi.Count - 1
            If Not poi(i).isSameAs(anotherclass.poi(i)) Then Return False
        Next

        Return True
    End Function

    Public Overrides Function ToString() As String
        Dim retour As String = ""
        retour = retour & "List poi: " & poi.Count & "; "
        Return retour
    End Function
#End Region
End Class
