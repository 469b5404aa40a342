''' <summary>
''' Shows the contacts of one clsPoi in a list box and the contact events of all its contacts in a
''' rich text box, and records a new event for the selected contact. The constructor fills both
''' views from refPoi. The confirm button appends an event stamped with getTime(), writes it to the
''' history, saves myPoiList and hides the form. A timer rebuilds the history so the age labels stay
''' current. The last event in each contact's list is drawn in blue and black, and earlier events in
''' gray.
''' </summary>
Public Class frmContactCall
    Public Property refPoi() As clsPoi
    Public Property refPoiIndex() As Integer
    ''' <summary>
    ''' Maps a list box row to a position in refPoi.contacts. It is rebuilt in fillContactList and
    ''' read by the confirm button.
    ''' </summary>
    Private contactIndex As List(Of Integer)
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

    End Sub
    Public Sub New(ByRef newRefPoi As clsPoi, ByVal newRefPoiIndex As Integer)
        Me.New()
        Me.refPoi = newRefPoi
        Me.refPoiIndex = newRefPoiIndex
        fillContactList()
        fillCallEventList()
    End Sub
    Public Sub displayForm()
        Me.Show()
    End Sub
    Private Sub fillContactList()
        contactIndex = New List(Of Integer)
        lbContactCall.Items.Clear()
        For i = 0 To refPoi.contacts.Count - 1 Step 1
            lbContactCall.Items.Add(refPoi.contacts(i).name)
            contactIndex.Add(i)
        Next
        If lbContactCall.Items.Count > 0 Then
            lbContactCall.SelectedIndex = 0
        End If
    End Sub
    Private Sub fillCallEventList()
        rtbContactHistory.Clear()
        For iContact = 0 To refPoi.contacts.Count - 1 Step 1
            For iContactCall = 0 To refPoi.contacts(iContact).contactEvent.Count - 1 Step 1
                ' The second argument is True only for the last event in each contact's list,
                ' which marks it as the active one.
                addContactCallToList(refPoi.contacts(iContact).contactEvent(iContactCall), iContactCall = refPoi.contacts(iContact).contactEvent.Count - 1)
            Next
        Next
    End Sub
    Private Sub addContactCallToList(ByRef ca As clsPoiContactEvent, ByVal active As Boolean)
        With ca
            Dim ageS, cTm, cCmt As String
            ' Age in whole minutes.
            Dim ageM As Long = DateDiff(DateInterval.Minute, .contactDate, getTime())
            cTm = .contactDate.ToString("dd.MM.yyyy HH:mm")
            ageS = ""
            ' Examples: 125 minutes gives "(2h 5m ago): ". 3000 minutes gives "(2d 2h ago): ",
            ' because 3000\1440 = 2 and (3000 Mod 1440)\60 = 2. Past 14400 minutes (10 days), only
            ' days are shown.
            If ageM <= 60 Then
                ageS = ageS & "(" & ageM & " m ago): "
            ElseIf ageM <= 24 * 60 Then
                ageS = ageS & "(" & ageM \ 60 & "h " & ageM Mod 60 & "m ago): "
            ElseIf ageM <= 24 * 60 * 10 Then
                ageS = ageS & "(" & ageM \ (24 * 60) & "d " & (ageM Mod 1440) \ 60 & "h ago): "
            Else
                ageS = ageS & "(" & ageM \ (24 * 60) & "d ago): "
            End If
            cCmt = .comment
            If cCmt = "" Then cCmt = "<no comment entered>"
            If active Then
                AddColorText(Me.rtbContactHistory, cTm & " ", New Font("Tahoma", 12, FontStyle.Bold), Color.Blue)
                AddColorText(Me.rtbContactHistory, ageS, New Font("Tahoma", 12, FontStyle.Regular), Color.Blue)
                AddColorText(Me.rtbContactHistory, cCmt & vbNewLine, New Font("Tahoma", 12, FontStyle.Bold), Color.Black)
            Else
                AddColorText(Me.rtbContactHistory, cTm & " ", New Font("Tahoma", 12, FontStyle.Bold), Color.Gray)
                AddColorText(Me.rtbContactHistory, ageS, New Font("Tahoma", 12, FontStyle.Regular), Color.Gray)
                AddColorText(Me.rtbContactHistory, cCmt & vbNewLine, New Font("Tahoma", 12, FontStyle.Bold), Color.Gray)
            End If
        End With
    End Sub
    Private Sub btnConfirmCall_Click(sender As Object, e As EventArgs) Handles btnConfirmCall.Click
        Dim index As Integer
        Dim contactIx As Integer

        index = lbContactCall.SelectedIndex
        If index <> -1 Then
            contactIx = contactIndex(index)
            Dim newContactCallEvent As New clsPoiContactEvent
            With newContactCallEvent
                .comment = tbContactCallDescription.Text
                .contactDate = getTime()
            End With
            refPoi.contacts(contactIx).contactEvent.Add(newContactCallEvent)
            ' The new event is appended at the end of the box and not beside its contact's other
            ' events until the next timer tick rebuilds the history.
            addContactCallToList(newContactCallEvent, True)

            myPoiList.saveToXmlFile("")

            ' The selection and text are cleared so the next showing starts empty. With no
            ' selection, the form hides without adding or saving anything.
            lbContactCall.SelectedIndex = -1
            tbContactCallDescription.Text = ""
        End If
        Me.Hide()
    End Sub

    Private Sub timRefreshDisplay_Tick(sender As Object, e As EventArgs) Handles timRefreshDisplay.Tick
        fillCallEventList()
    End Sub
End Class
