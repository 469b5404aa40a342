''' <summary>
''' Holds one contact of a point of interest: a name, a function text, a list of contact strings and
''' a list of dated contact events, read from and written to a "poicontact" element. The strings sit
''' as "telephone_data" children inside a "telephone" wrapper. The events sit as "contactevent"
''' children inside a "contacteventlist" wrapper, and clsPoiContactEvent handles each one. A contact
''' whose load throws is flagged by hasError and dropped by clsPoi, and getContactString supplies
''' the short line that clsPoi joins for display.
''' </summary>
Public Class clsPoiContact
    Public Property hasError As Boolean
    'Attributes
    Public Property name As String
    'List telephone:
    Public Property contactdata As New List(Of String)
    Public Property fonction As String
    'List contacteventlist:
    Public Property contactEvent As New List(Of clsPoiContactEvent)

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
    ''' The contact strings are copied into a new list and every event is copied through its own
    ''' copy constructor, so the copy shares no list with the source.
    ''' </summary>
    Public Sub New(anotherclass As clsPoiContact)
        Me.New()
        hasError = anotherclass.hasError
        name = anotherclass.name
        contactdata = New List(Of String)(anotherclass.contactdata)
        fonction = anotherclass.fonction
        For i = 0 To anotherclass.contactEvent.Count - 1
            contactEvent.Add(New clsPoiContactEvent(anotherclass.contactEvent(i)))
        Next
    End Sub
#End Region

#Region "I/O"
    '''LoadfromXmlNode
    Public Function loadfromXMLnode(node As Xml.XmlNode) As Boolean
        Try
            Dim item, item2 As Xml.XmlNode
            Dim A As Integer
            For A = 0 To node.Attributes.Count - 1
                Select Case node.Attributes(A).Name
                    Case "name" : name = node.Attributes(A).InnerText
                    Case "fonction" : fonction = node.Attributes(A).InnerText

                    Case Else : MyLog.NewError("clspoicontact.loadfromXMLnode: Invalid attribute name found:" & node.Attributes(A).Name)
                End Select
            Next

            For Each item In node.ChildNodes
                Select Case item.Name
                    Case "telephone"
                        ' Each non-empty telephone_data text is appended in document order; empty
                        ' entries are skipped and never reach the list.
                        For Each item2 In item.ChildNodes
                            Select Case item2.Name
                                Case "telephone_data"
                                    If item2.InnerText <> "" Then contactdata.Add(item2.InnerText)
                                Case Else : MyLog.NewError("clspoicontact.loadfromXMLnode(1): Invalid child node name found:" & item2.Name)
                            End Select
                        Next
                    Case "contacteventlist"
                        For Each item2 In item.ChildNodes
                            Select Case item2.Name
                                Case "contactevent"
                                    Dim newEvent As New clsPoiContactEvent(item2)
                                    ' Events whose load failed are left out; unknown elements at
                                    ' either nesting level are only logged and do not fail the
                                    ' load.
                                    If Not newEvent.hasError Then contactEvent.Add(newEvent)
                                Case Else : MyLog.NewError("clspoicontact.loadfromXMLnode(2): Invalid child node name found:" & item2.Name)
                            End Select
                        Next
                    Case Else : MyLog.NewError("clspoicontact.loadfromXMLnode(3): Invalid child node name found:" & item.Name)
                End Select
            Next
            Return True
        Catch ex As Exception
            MyLog.NewError("Function: clspoicontact.loadfromXMLnode" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace)
            Return False
        End Try
    End Function

    'SavetoXmlNode
    Public Function saveAsXMLnode(xmlWriter As Xml.XmlTextWriter) As Boolean
        Try
            xmlWriter.WriteStartElement("poicontact")
            xmlWriter.WriteAttributeString("name", name)
            xmlWriter.WriteAttributeString("fonction", fonction)

            ' The telephone and contacteventlist wrappers are written even when their lists are
            ' empty, and the loader reads them back as empty lists.
            xmlWriter.WriteStartElement("telephone")
            Dim i As Integer
            For i = 0 To contactdata.Count - 1
                xmlWriter.WriteStartElement("telephone_data")
                xmlWriter.WriteString(contactdata(i))
                xmlWriter.WriteEndElement()
            Next
            xmlWriter.WriteEndElement()   'telephone

            xmlWriter.WriteStartElement("contacteventlist")
            For i = 0 To contactEvent.Count - 1
                contactEvent(i).saveAsXMLnode(xmlWriter)
            Next
            xmlWriter.WriteEndElement()   'contacteventlist

            xmlWriter.WriteEndElement()   'poicontact

            Return True
        Catch ex As Exception
            MyLog.NewError("Function: clspoicontact.savetoXMLnode" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace)
            Return False
        End Try
    End Function

#End Region

#Region "functions"
    Public Function getContactString() As String
        ' Builds the name followed by the first contact string in parentheses, with "; ..."
        ' marking that more exist. Name "Anne" with ["0123"] gives "Anne (0123)", with ["0123",
        ' "0456"] gives "Anne (0123; ...)", and with no strings just "Anne".
        Dim retour As String = name
        If contactdata.Count > 0 Then retour = retour & " (" & contactdata(0)
        If contactdata.Count > 1 Then
            retour = retour & "; ...)"
        ElseIf contactdata.Count > 0 Then
            retour = retour & ")"
        End If
        Return retour
    End Function
#End Region

#Region "compare functions"
    ''' <summary>
    ''' Compares name, the contact strings in order and fonction. The contact events and hasError
    ''' play no part, so two contacts with different event histories count as the same.
    ''' </summary>
    Public Function isSameAs(anotherclass As clsPoiContact) As Boolean
        'Compare Attribute
        If name <> anotherclass.name Then Return False
        'Compare List telephone:
        If contactdata.Count <> anotherclass.contactdata.Count Then Return False
        For i = 0 To contactdata.Count - 1
            If contactdata(i) <> anotherclass.contactdata(i) Then Return False
        Next
        If fonction <> anotherclass.fonction Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Short text for logs that gives only the number of contact strings, not their values, and
    ''' leaves out the events.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim retour As String = ""
        retour = retour & "name = " & name & "; "
        retour = retour & "List telephone count: " & contactdata.Count & "; "
        retour = retour & "fonction = " & fonction & "; "
        Return retour
    End Function

#End Region
End Class
