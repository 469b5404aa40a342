''' <summary>
''' Holds one dated contact event with a free-text comment and maps it to a "contactevent" element
''' with two attributes and no expected children. clsPoiContact creates it from its contacteventlist
''' and keeps it only when hasError is False. It is copied through the copy constructor and written
''' back through saveAsXMLnode.
''' </summary>
Public Class clsPoiContactEvent
    Public Property hasError As Boolean
    'Attributes
    Public Property contactDate As Date
    Public Property comment As String

#Region "initializer"
    Public Sub New()

    End Sub
    ''' <summary>
    ''' hasError is set only when the load throws, for example when contactdate cannot be parsed as
    ''' a date.
    ''' </summary>
    Public Sub New(node As Xml.XmlNode)
        Me.New()
        If Not loadfromXMLnode(node) Then
            MyLog.NewError("Error reading from xml node.")
            hasError = True
        End If
    End Sub
    Public Sub New(anotherclass As clsPoiContactEvent)
        Me.New()
        hasError = anotherclass.hasError
        contactDate = anotherclass.contactDate
        comment = anotherclass.comment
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
                    ' Read day first with the French rules whatever the machine's culture;
                    ' saveAsXMLnode writes "dd.MM.yyyy HH:mm".
                    Case "contactdate" : contactDate = Date.Parse(node.Attributes(A).InnerText, New Globalization.CultureInfo("fr-FR"))
                    Case "comment" : comment = node.Attributes(A).InnerText

                    Case Else : MyLog.NewError("clsPoiContactEvent.loadfromXMLnode: Invalid attribute name found:" & node.Attributes(A).Name)
                End Select
            Next

            ' No child elements are expected, so any child node is logged as invalid, but the load
            ' still succeeds.
            For Each item In node.ChildNodes
                Select Case item.Name
                    Case Else : MyLog.NewError("clsPoiContactEvent.loadfromXMLnode: Invalid child node name found:" & item.Name)
                End Select
            Next
            Return True
        Catch ex As Exception
            MyLog.NewError("Function: clsPoiContactEvent.loadfromXMLnode" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace)
            Return False
        End Try
    End Function

    'SavetoXmlNode
    Public Function saveAsXMLnode(xmlWriter As Xml.XmlTextWriter) As Boolean
        Try
            xmlWriter.WriteStartElement("contactevent")
            ' Written to the minute, matching the format loadfromXMLnode parses; seconds are not
            ' kept.
            xmlWriter.WriteAttributeString("contactdate", contactDate.ToString("dd.MM.yyyy HH:mm"))
            xmlWriter.WriteAttributeString("comment", comment)
            xmlWriter.WriteEndElement()   'contactevent

            Return True
        Catch ex As Exception
            MyLog.NewError("Function: clsPoiContactEvent.savetoXMLnode" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace)
            Return False
        End Try
    End Function

#End Region

#Region "functions"

#End Region

#Region "compare functions"
    ''' <summary>
    ''' Log text with the date in the same format as the file.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim retour As String = ""
        retour = retour & "contactDate = " & contactDate.ToString("dd.MM.yyyy HH:mm") & "; "
        retour = retour & "comment = " & comment & "; "
        Return retour
    End Function

#End Region
End Class
