' Keeps four application settings, a current file name and an error flag, and stores them as
' attributes of one "settings" XML element. Loading reads the whole file into an XmlDocument,
' passes a root element named "settings" to loadfromXMLnode, and records the file name. Saving
' opens an indented UTF-8 writer, falls back to that recorded name, and lets saveAsXMLnode write
' the element. The node and file constructors run these loaders and set hasError when they return
' False, while the copy constructor duplicates every field.
Imports System.Xml

Public Class clsSettings

#Region "Declarations"
    Property hasError As Boolean

    ' Contents of a Settings class.
    Private _currentFileName As String              ' to remember when overwriting (also has to be reset when creating a new database)
    Property currentFileName() As String
        Get
            Return _currentFileName
        End Get
        Set(value As String)
            _currentFileName = value
        End Set
    End Property

    Private _taskLateDisplayMinutes As Integer
    Property taskLateDisplayMinutes() As Integer
        Get
            Return _taskLateDisplayMinutes
        End Get
        Set(value As Integer)
            _taskLateDisplayMinutes = value
        End Set
    End Property

    Private _taskDoneRemainingSeconds As Integer
    Property taskDoneRemainingSeconds() As Integer
        Get
            Return _taskDoneRemainingSeconds
        End Get
        Set(value As Integer)
            _taskDoneRemainingSeconds = value
        End Set
    End Property

    Private _displayPoiRadiusStepKm As Integer
    Property displayPoiRadiusStepKm() As Integer
        Get
            Return _displayPoiRadiusStepKm
        End Get
        Set(value As Integer)
            _displayPoiRadiusStepKm = value
        End Set
    End Property

    Private _lucaMapsInput As String
    Property lucaMapsInput() As String
        Get
            Return _lucaMapsInput
        End Get
        Set(value As String)
            _lucaMapsInput = value
        End Set
    End Property

#End Region

    Sub New()

    End Sub


    ' Initializing from an XML Node
    Sub New(ByVal node As XmlNode)
        Me.New()
        ' loadfromXMLnode returns False only when an exception is caught; unknown attributes or
        ' child nodes are just logged, so they leave hasError False.
        If Not loadfromXMLnode(node) Then
            MyLog.NewError("Error reading from xml node.")
            Me.hasError = True
        End If
    End Sub

    ' Initializing from a saved XML file
    Sub New(ByVal fileName As String)
        Me.New()
        ' A False result means the file could not be read or parsed; a failed node load inside a
        ' readable file instead sets hasError within loadFromXmlFile, which still returns True.
        If Not Me.loadFromXmlFile(fileName) Then
            MyLog.NewError("Error reading from settings file: " + fileName)
            Me.hasError = True
        End If

    End Sub

    '-------------------------------------------------------------------------------------------------
    ' When initializing with a class
    Sub New(ByVal anotherclass As clsSettings)
        Me.New()

        ' hasError and currentFileName are copied too, so saving the copy without a file name
        ' writes to the same file as the original.
        Me.hasError = anotherclass.hasError
        Me.currentFileName = anotherclass.currentFileName
        Me.taskLateDisplayMinutes = anotherclass.taskLateDisplayMinutes
        Me.taskDoneRemainingSeconds = anotherclass.taskDoneRemainingSeconds
        Me.displayPoiRadiusStepKm = anotherclass.displayPoiRadiusStepKm
        Me.lucaMapsInput = anotherclass.lucaMapsInput
    End Sub

#Region "Read and write XML Files"
    ' -------------------------------------------------------------------------
    ' writeXML: Writing the whole Settings into an xmlTextWriter (or all
    '           versions containing a nested class)
    ' readXML: For initializing the Settings values from a XmlNode
    ' -------------------------------------------------------------------------

    Public Function loadfromXMLnode(ByVal node As XmlNode) As Boolean
        Try
            Dim child As XmlNode
            Dim i As Integer

            ' Attribute names are matched against the lowercase names saveAsXMLnode writes; an
            ' absent attribute leaves its property unchanged, which after a fresh construction is
            ' 0 or Nothing.
            For i = 0 To (node.Attributes.Count - 1)
                Select Case node.Attributes(i).Name
                    Case ("tasklatedisplayminutes")
                        ' A non-numeric value makes CInt throw, which ends the loop in the Catch
                        ' and returns False; attributes already processed keep their new values.
                        Me.taskLateDisplayMinutes = CInt(node.Attributes(i).InnerText)
                    Case ("taskdoneremainingseconds")
                        Me.taskDoneRemainingSeconds = CInt(node.Attributes(i).InnerText)
                    Case ("displaypoiradiusstepkm")
                        Me.displayPoiRadiusStepKm = CInt(node.Attributes(i).InnerText)
                    Case ("lucamapsinput")
                        Me.lucaMapsInput = node.Attributes(i).InnerText
                    Case Else
                        MyLog.NewError("clssettings.loadfromXMLnode: Invalid attribute name found:" + node.Attributes(i).Name)
                End Select
            Next

            ' reading from child nodes
            For Each child In node.ChildNodes
                Select Case child.Name
                    Case Else
                        MyLog.NewError("clssettings.loadfromXMLnode: Invalid child node name found:" + child.Name)
                End Select
            Next

            Return True

        Catch ex As Exception
            MyLog.NewError("Function: clssettings.loadfromXMLnode" + vbCrLf + ex.Message + vbCrLf + ex.StackTrace)
            Return False
        End Try
    End Function

    Public Function saveAsXMLnode(ByVal xmlWriter As xmlTextWriter) As Boolean
        Try
            ' Produces one element such as settings with tasklatedisplayminutes="5" and
            ' taskdoneremainingseconds="30" plus the other two attributes, using the same names
            ' loadfromXMLnode reads back.
            xmlWriter.WriteStartElement("settings")
            xmlWriter.WriteAttributeString("tasklatedisplayminutes", CStr(Me.taskLateDisplayMinutes))
            xmlWriter.WriteAttributeString("taskdoneremainingseconds", CStr(Me.taskDoneRemainingSeconds))
            xmlWriter.WriteAttributeString("displaypoiradiusstepkm", CStr(Me.displayPoiRadiusStepKm))
            xmlWriter.WriteAttributeString("lucamapsinput", Me.lucaMapsInput)
            xmlWriter.WriteEndElement()
            Return True
        Catch ex As Exception
            MyLog.NewError("Function: clssettings.savetoXMLnode" + vbCrLf + ex.Message + vbCrLf + ex.StackTrace)
            Return False
        End Try
    End Function


    ' Loading from a complete or external XML file (with or without header).
    Public Function loadFromXmlFile(Optional ByVal fileName As String = "") As Boolean
        Try
            Dim settingsXmlDoc As New Xml.XmlDocument     ' XmlDocument for loading from Xml file
            ' With no resolver, the document does not fetch external resources such as a
            ' referenced DTD while parsing.
            settingsXmlDoc.XmlResolver = Nothing
            Dim settingsXmlString As String     ' String for directly using XmlNode
            ' With the default empty name, ReadAllText throws an ArgumentException, which the
            ' Catch turns into a False result.
            settingsXmlString = System.IO.File.ReadAllText(fileName)    ' get content from a file
            settingsXmlDoc.LoadXml(settingsXmlString)   ' load from string

            Dim node As XmlNode
            ' On a document, "*" selects only the root element, so a "settings" element nested
            ' under another root is not found; the load then still returns True with nothing
            ' changed.
            For Each node In settingsXmlDoc.SelectNodes("*")
                ' we are only interested in the Settings-element. This allows to load
                ' complete Xml files with a header
                If node.Name = "settings" Then
                    Me.hasError = Not loadfromXMLnode(node)
                End If
            Next

            ' The name is recorded even when no "settings" element was found or its node load
            ' failed.
            currentFileName = fileName
            Return True
        Catch ex As Exception
            MyLog.NewError("Function: clssettings.loadFromXmlFile" + vbCrLf + ex.Message + vbCrLf + ex.StackTrace)
            Return False
        End Try
    End Function

    Public Function saveToXmlFile(Optional ByVal fileName As String = "") As Boolean
        Try
            ' An empty name with no previously loaded file fails here before any file is created.
            If fileName = "" Then
                If currentFileName = "" Then
                    MyLog.NewError("clssettings.saveToXmlFile: No file name given")
                    Return False
                Else
                    fileName = currentFileName ' save to the file name of a loaded file
                                                       ' or a previously saved database
                End If
            End If

            ' Start writing to XmlFile
            Dim xmlWriterN As xmlTextWriter
            ' The writer creates or overwrites the file, and WriteStartDocument(True) emits an XML
            ' declaration marked standalone.
            xmlWriterN = New xmlTextWriter(fileName, System.Text.Encoding.UTF8)
            xmlWriterN.WriteStartDocument(True)
            xmlWriterN.Formatting = Formatting.Indented
            xmlWriterN.Indentation = 4

            ' Write my contents into the xmlTextWriter object
            saveAsXMLnode(xmlWriterN)

            ' Close flushes the buffered XML to disk and releases the file handle.
            xmlWriterN.Close()

            Return True
        Catch ex As Exception
            MyLog.NewError("Function: clssettings.saveToXmlFile" + vbCrLf + ex.Message + vbCrLf + ex.StackTrace)
            Return False
        End Try

    End Function

#End Region


    '-------------------------------------------------------------------------------------------------
    ' Cheking the contents
    Function isSameAs(ByVal anotherclass As clsSettings) As Boolean

        ' hasError and currentFileName are not compared, so equal values loaded from different
        ' files count as the same.
        If (Me.taskLateDisplayMinutes <> anotherclass.taskLateDisplayMinutes) Then Return False
        If (Me.taskDoneRemainingSeconds <> anotherclass.taskDoneRemainingSeconds) Then Return False
        If (Me.displayPoiRadiusStepKm <> anotherclass.displayPoiRadiusStepKm) Then Return False
        If (Me.lucaMapsInput <> anotherclass.lucaMapsInput) Then Return False

        Return True
    End Function

    '-------------------------------------------------------------------------------------------------
    ' Output toString
    Public Overrides Function ToString() As String
        Dim outputstring As String
        outputstring = ""
        ' lucaMapsInput is left out of this text even though isSameAs compares it.
        outputstring = outputstring + ("taskLateDisplayMinutes = " + CStr(Me.taskLateDisplayMinutes) + "; ")
        outputstring = outputstring + ("taskDoneRemainingSeconds = " + CStr(Me.taskDoneRemainingSeconds) + "; ")
        outputstring = outputstring + ("displayPoiRadiusStepKm = " + CStr(Me.displayPoiRadiusStepKm) + "; ")
        Return outputstring
    End Function

End Class
