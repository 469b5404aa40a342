''' <summary>
''' Holds one point of interest with its position, provider, time window, comment and contacts, and
''' maps it to and from a "poi" XML element. The element's attributes carry the single values, and
''' each "poicontact" child becomes a clsPoiContact. Loading and saving recurse into the contact
''' classes, so a clsPoiList file passes through every level. A failed load is signalled only
''' through hasError, which the list loader checks before keeping an entry. Copying, comparing and
''' the text helpers all read the same properties.
''' </summary>
Public Class clsPoi
    ''' <summary>
    ''' Set by the XML constructor when loadfromXMLnode returns False; the copy constructor carries
    ''' it over, while isSameAs and saveAsXMLnode ignore it.
    ''' </summary>
    Public Property hasError As Boolean
    'Attributes
    Public Property name As String
    Public Property latitude As Single
    Public Property longitude As Single
    Public Property provider As String
    Public Property startDate As Date
    Public Property endDate As Date
    'ChildNodes
    Public Property contacts As New List(Of clsPoiContact)
    ''' <summary>
    ''' Memo of the contact
    ''' </summary>
    Public Property comment As String

#Region "initializer"
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Parsing does not stop on unknown attributes or children, which are only logged. hasError
    ''' becomes True only when an exception such as a bad number or date ends the load, and
    ''' properties read before that point keep their values.
    ''' </summary>
    Public Sub New(node As Xml.XmlNode)
        Me.New()
        If Not loadfromXMLnode(node) Then
            MyLog.NewError("Error reading from xml node.")
            hasError = True
        End If
    End Sub
    ''' <summary>
    ''' Deep copy: each contact is rebuilt through the clsPoiContact copy constructor, so changing a
    ''' copied contact or the copied list leaves the source untouched.
    ''' </summary>
    Public Sub New(anotherclass As clsPoi)
        Me.New()
        hasError = anotherclass.hasError
        name = anotherclass.name
        latitude = anotherclass.latitude
        longitude = anotherclass.longitude
        provider = anotherclass.provider
        startDate = anotherclass.startDate
        endDate = anotherclass.endDate
        For i = 0 To anotherclass.contacts.Count - 1
            contacts.Add(New clsPoiContact(anotherclass.contacts(i)))
        Next
        comment = anotherclass.comment
    End Sub
#End Region

#Region "I/O"
    '''LoadfromXmlNode
    Public Function loadfromXMLnode(node As Xml.XmlNode) As Boolean
        Try
            Dim childnode As Xml.XmlNode
            Dim A As Integer
            For A = 0 To node.Attributes.Count - 1
                Select Case node.Attributes(A).Name
                    Case "name" : name = node.Attributes(A).InnerText
                    ' Dots become commas, and the text is read with the French rules whatever the
                    ' machine's culture; "48.5" is read as "48,5".
                    Case "latitude" : latitude = Single.Parse(Replace(node.Attributes(A).InnerText, ".", ","), New Globalization.CultureInfo("fr-FR"))
                    Case "longitude" : longitude = Single.Parse(Replace(node.Attributes(A).InnerText, ".", ","), New Globalization.CultureInfo("fr-FR"))
                    Case "provider" : provider = node.Attributes(A).InnerText
                    ' Read day first with the French rules whatever the machine's culture; files
                    ' written by saveAsXMLnode hold "dd.MM.yyyy HH:mm".
                    Case "startdate" : startDate = Date.Parse(node.Attributes(A).InnerText, New Globalization.CultureInfo("fr-FR"))
                    Case "enddate" : endDate = Date.Parse(node.Attributes(A).InnerText, New Globalization.CultureInfo("fr-FR"))
                    Case "comment" : comment = node.Attributes(A).InnerText

                    ' Unknown attributes are logged and skipped rather than failing the load.
                    Case Else : MyLog.NewError("clspoi.loadfromXMLnode: Invalid attribute name found:" & node.Attributes(A).Name)
                End Select
            Next

            For Each childnode In node.ChildNodes
                Select Case childnode.Name
                    Case "poicontact"
                        Dim item As New clsPoiContact(childnode)
                        ' A contact whose own load failed is dropped, so contacts may hold fewer
                        ' entries than the element had poicontact children.
                        If Not item.hasError Then
                            contacts.Add(item)
                        End If

                    Case Else : MyLog.NewError("clspoi.loadfromXMLnode: Invalid child node name found:" & childnode.Name)
                End Select
            Next

            Return True
        Catch ex As Exception
            MyLog.NewError("Function: clspoi.loadfromXMLnode" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace)
            Return False
        End Try
    End Function

    'SavetoXmlNode
    Public Function saveAsXMLnode(xmlWriter As Xml.XmlTextWriter) As Boolean
        Try
            xmlWriter.WriteStartElement("poi")
            xmlWriter.WriteAttributeString("name", name)
            ' The Single values are turned into text by an implicit VB conversion before they are
            ' written.
            xmlWriter.WriteAttributeString("latitude", latitude)
            xmlWriter.WriteAttributeString("longitude", longitude)
            xmlWriter.WriteAttributeString("provider", provider)
            ' Only minutes are written, so a reloaded date has its seconds at zero: 14:30:45 comes
            ' back as 14:30:00, and isSameAs against the unsaved object then returns False.
            xmlWriter.WriteAttributeString("startdate", startDate.ToString("dd.MM.yyyy HH:mm"))
            xmlWriter.WriteAttributeString("enddate", endDate.ToString("dd.MM.yyyy HH:mm"))
            xmlWriter.WriteAttributeString("comment", comment)

            Dim i As Integer
            ' Contacts are written in list order as nested poicontact elements inside the poi
            ' element opened above; their return values are not checked.
            For i = 0 To contacts.Count - 1
                contacts(i).saveAsXMLnode(xmlWriter)
            Next

            xmlWriter.WriteEndElement()

            Return True
        Catch ex As Exception
            MyLog.NewError("Function: clspoi.savetoXMLnode" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace)
            Return False
        End Try
    End Function

#End Region

#Region "functions"
    Public Function getMinutesLeft() As Integer
        ' Minutes from the value of getTime() to endDate, negative once endDate lies before that
        ' value; the Long from DateDiff is narrowed to Integer.
        Return DateDiff(DateInterval.Minute, getTime(), endDate)
    End Function

    Public Function getContactString() As String
        ' Joins the summaries of at most the first three contacts with line breaks, so a fourth or
        ' later contact is left out. With no contacts the result is an empty string; two contacts
        ' give "A (1)", a newline, then "B".
        Dim retour As String = ""
        If contacts.Count > 0 Then retour = contacts(0).getContactString()
        If contacts.Count > 1 Then retour = retour & vbNewLine & contacts(1).getContactString()
        If contacts.Count > 2 Then retour = retour & vbNewLine & contacts(2).getContactString()
        Return retour
    End Function
#End Region

#Region "compare functions"
    ''' <summary>
    ''' Field-by-field equality in which contacts must match in the same order; hasError is not
    ''' compared, and contact equality comes from clsPoiContact.isSameAs.
    ''' </summary>
    Public Function isSameAs(anotherclass As clsPoi) As Boolean
        'Compare Attribute
        If name <> anotherclass.name Then Return False
        If latitude <> anotherclass.latitude Then Return False
        If longitude <> anotherclass.longitude Then Return False
        If provider <> anotherclass.provider Then Return False
        If startDate <> anotherclass.startDate Then Return False
        If endDate <> anotherclass.endDate Then Return False
        'Compare List contact:
        If contacts.Count <> anotherclass.contacts.Count Then Return False
        For i = 0 To contacts.Count - 1
            If Not contacts(i).isSameAs(anotherclass.contacts(i)) Then Return False
        Next
        If comment <> anotherclass.comment Then Return False

        Return True
    End Function

    ''' <summary>
    ''' One-line summary for logging; contacts appear only as a count, and the dates use the same
    ''' format as the file.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim retour As String = ""
        retour = retour & "name = " & name & "; "
        retour = retour & "latitude = " & latitude & "; "
        retour = retour & "longitude = " & longitude & "; "
        retour = retour & "provider = " & provider & "; "
        retour = retour & "startDate = " & startDate.ToString("dd.MM.yyyy HH:mm") & "; "
        retour = retour & "endDate = " & endDate.ToString("dd.MM.yyyy HH:mm") & "; "
        retour = retour & "List contacts: " & contacts.Count & "; "
        retour = retour & "comment = " & comment
        Return retour
    End Function

#End Region
End Class
