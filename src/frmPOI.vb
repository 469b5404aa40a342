Imports System.Windows.Forms.ListBox

''' <summary>
''' Keeps several parallel pairs in step by index: lbPOI with temp_Poi.poi, lbPoiContacts with
''' temp_selectedPoiContacts, and lbPoiContactData with the current contact's data. Every add,
''' change or delete has to touch both sides at the same index.
''' </summary>
Public Class frmPOI

    Private selectedCityIndex As Integer = -1
    Private selectedPoiIndex As Integer = -1
    Private selectedPoiContactIndex As Integer = -1

    Private temp_Poi As New clsPoiList
    Private temp_selectedPoi As New clsPoi
    ''' <summary>
    ''' Declared without New, so it stays Nothing until a POI is shown or clearPoiData runs on Load.
    ''' </summary>
    Private temp_selectedPoiContacts As List(Of clsPoiContact)
    Private temp_selectedPoiContact As New clsPoiContact

    Public Property outPoi As clsPoiList
    Public Property dataWasChanged As Boolean = False

    Public Sub displayCities(ByRef lst As List(Of clsCity))
        With lbCities
            .Items.Clear()
            For i = 0 To lst.Count - 1
                .Items.Add(lst(i).getListString)
            Next
        End With
    End Sub

    Private Sub lbCities_MouseClick(sender As Object, e As MouseEventArgs) Handles lbCities.MouseClick
        selectedCityIndex = lbCities.SelectedIndex
    End Sub

    Private Sub tbStartHour_TextChanged(sender As Object, e As EventArgs) Handles tbStartHour.TextChanged
        checkTextBox(tbStartHour)
    End Sub

    Private Sub tbEndHour_TextChanged(sender As Object, e As EventArgs) Handles tbEndHour.TextChanged
        checkTextBox(tbEndHour)
    End Sub

    Private Sub checkTextBox(ByRef tb As TextBox)
        If isTimeValid(tb.Text) Then
            tb.BackColor = Color.White
        Else
            tb.BackColor = Color.Red
        End If
    End Sub

    Private Function isTimeValid(ByVal timeString As String) As Boolean
        ' Only the time text is being checked, so a fixed date is put in front of it. 10.10 reads
        ' the same whether day or month comes first. For example, "07:30" parses but "25:00" does
        ' not.
        Return IsDate("10.10.2000 " & timeString)
    End Function

    Public Function displayPoiList(ByRef poiL As clsPoiList) As Boolean
        outPoi = New clsPoiList(poiL) ' return to calling form even if no changes are made
        ' temp_Poi is a separate object from outPoi. All edits go to temp_Poi, and outPoi is
        ' replaced only by btnSaveList.
        temp_Poi = New clsPoiList(poiL)

        Try
            With lbPOI
                .Items.Clear()
                For i = 0 To temp_Poi.poi.Count - 1
                    .Items.Add(temp_Poi.poi(i).name)
                Next
            End With
            Return True
        Catch ex As Exception
            MyLog.NewError("Function: displayPoiList" & vbNewLine & _
                        "Parameter poiL.count = " & poiL.poi.Count & vbNewLine & _
                        ex.Message & vbNewLine & ex.StackTrace)
            Return False
        End Try
    End Function

    Private Sub displayPoiDetails(ByRef poi As clsPoi)
        With poi
            tbName.Text = .name
            tbLongitude.Text = .longitude
            tbLatitude.Text = .latitude

            ' The codes "C" and "M" must match the ones written in getPoiDataFromForm. Any other
            ' code leaves the radio buttons as they were.
            Select Case .provider
                Case "C"
                    radElroTix.Checked = True
                Case "M"
                    radGarriTec.Checked = True
            End Select

            ' The pickers use Short format and show only the date. The hour lives in the text
            ' boxes and is joined back as "dd.MM.yyyy HH:mm" when saving.
            datStart.Value = .startDate
            datEnd.Value = .endDate
            tbStartHour.Text = .startDate.ToString("HH:mm")
            tbEndHour.Text = .endDate.ToString("HH:mm")

            lbPoiContacts.Items.Clear()
            For i = 0 To .contacts.Count - 1
                lbPoiContacts.Items.Add(.contacts(i).name)
            Next

            tbComment.Text = .comment

            ' read POI Contacts in order to work with them later
            ' once data is changed on the form. Otherwise we would always change
            ' the data on the POI Contact level.
            temp_selectedPoiContacts = New List(Of clsPoiContact)(.contacts)
            ' The contact list now belongs to another POI. An old index would point into the wrong
            ' contacts.
            lbPoiContacts.SelectedIndex = -1
            selectedPoiContactIndex = -1
        End With
    End Sub

    Private Sub displayPoiContactDetails(ByRef poiContact As clsPoiContact)
        With poiContact
            tbPoiContactName.Text = .name
            tbFunction.Text = .fonction

            lbPoiContactData.Items.Clear()
            For i = 0 To .contactdata.Count - 1
                lbPoiContactData.Items.Add(.contactdata(i))
            Next
        End With
    End Sub

    Private Sub btnUseCorrdinates_Click(sender As Object, e As EventArgs) Handles btnUseCorrdinates.Click
        ' The list index is used directly on myCities. This assumes lbCities was filled from
        ' myCities in the same order.
        If selectedCityIndex > -1 Then
            tbLongitude.Text = myCities(selectedCityIndex).longitude
            tbLatitude.Text = myCities(selectedCityIndex).latitude
        End If
    End Sub

    Private Sub lbPOI_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbPOI.SelectedIndexChanged
        selectedPoiIndex = lbPOI.SelectedIndex
        ' Change stays disabled without a selection, so selectedPoiIndex is valid when the change
        ' handler runs.
        btnChangePoiData.Enabled = (selectedPoiIndex <> -1)

        If selectedPoiIndex > -1 Then
            ' Form edits go to this new clsPoi. The entry in temp_Poi is replaced only by
            ' btnChangePoiData.
            temp_selectedPoi = New clsPoi(temp_Poi.poi(selectedPoiIndex))
            displayPoiDetails(temp_selectedPoi)

        End If
    End Sub

    Private Sub lbPoiContacts_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbPoiContacts.SelectedIndexChanged
        selectedPoiContactIndex = lbPoiContacts.SelectedIndex
        btnSavePoiContactData.Enabled = (selectedPoiContactIndex <> -1)

        If selectedPoiContactIndex > -1 Then
            temp_selectedPoiContact = New clsPoiContact(temp_selectedPoiContacts(selectedPoiContactIndex))
            displayPoiContactDetails(temp_selectedPoiContact)
        End If
    End Sub

    Private Sub lbPoiContacts_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lbPoiContacts.MouseDoubleClick
        With lbPoiContacts
            Dim index As Integer = .SelectedIndex
            If index <> -1 Then
                ' List order is contact priority, highest first. Both lists must lose the same
                ' index.
                temp_selectedPoiContacts.RemoveAt(index)
                .Items.RemoveAt(index)
            End If
        End With
    End Sub

    Private Sub btnSavePoiContactData_Click(sender As Object, e As EventArgs) Handles btnSavePoiContactData.Click
        ' here we actually change/modify existing data from outer poi level
        temp_selectedPoiContact = getContactDataFromForm()
        ' The button is enabled only while a contact is selected, so the index is not -1 here.
        temp_selectedPoiContacts(selectedPoiContactIndex) = New clsPoiContact(temp_selectedPoiContact)
        lbPoiContacts.Items(selectedPoiContactIndex) = temp_selectedPoiContact.name
    End Sub

    ''' <summary>
    ''' A coordinate or hour that does not convert gives a message and Nothing.
    ''' </summary>
    Private Function getPoiDataFromForm() As clsPoi
        Dim m_ret As New clsPoi
        Try
            With m_ret
                .name = tbName.Text
                .latitude = tbLatitude.Text
                .longitude = tbLongitude.Text
                If radElroTix.Checked Then
                    .provider = "C"
                Else
                    .provider = "M"
                End If
                .startDate = Strings.Format(datStart.Value, "dd.MM.yyyy") & " " & tbStartHour.Text
                .endDate = Strings.Format(datEnd.Value, "dd.MM.yyyy") & " " & tbEndHour.Text
                .comment = tbComment.Text
                .contacts = temp_selectedPoiContacts
            End With
        Catch ex As Exception
            MsgBox("There are one or more error in the data")
            Return Nothing
        End Try
        ' since references clsPoiContact are stored in poi, there are 
        ' no further parameters to transfer

        Return m_ret
    End Function

    Private Function getContactDataFromForm() As clsPoiContact
        Dim m_ret As New clsPoiContact
        With m_ret
            .name = tbPoiContactName.Text
            .fonction = tbFunction.Text
            .contactdata = New List(Of String)
            For i = 0 To lbPoiContactData.Items.Count - 1
                .contactdata.Add(lbPoiContactData.Items(i))
            Next

        End With

        Return m_ret
    End Function

    Private Sub btnChangePoiData_Click(sender As Object, e As EventArgs) Handles btnChangePoiData.Click
        ' This function stores the data from the form as temporary values and changes the original data. 
        ' All further changes are then made to the referenced PoiContacts.
        temp_selectedPoi = getPoiDataFromForm()
        If IsNothing(temp_selectedPoi) Then Exit Sub
        temp_Poi.poi(selectedPoiIndex) = New clsPoi(temp_selectedPoi)
        ' Refresh the shown name at the same index so the list box stays aligned with
        ' temp_Poi.poi.
        lbPOI.Items(selectedPoiIndex) = temp_selectedPoi.name
    End Sub

    Private Sub btnPoiSaveAsNew_Click(sender As Object, e As EventArgs) Handles btnPoiSaveAsNew.Click
        ' This function in fact does not create anything but reuses the temp function. And does the exact opposit than the one
        ' before. Storing shoudl be consequent and everything accoriding to plan. The user should know that
        ' otherwise they are in trouble
        'the only thing created here is this new list temp_POI. With entries. Conacts only entries, nothing new 
        temp_selectedPoi = getPoiDataFromForm()
        If IsNothing(temp_selectedPoi) Then Exit Sub
        temp_Poi.poi.Add(temp_selectedPoi)
        lbPOI.Items.Add(temp_selectedPoi.name)
        ' The added instance now sits in temp_Poi. A new object keeps further form edits away from
        ' it.
        temp_selectedPoi = New clsPoi
        clearPoiData()
    End Sub

    Private Sub btnSaveList_Click(sender As Object, e As EventArgs) Handles btnSaveList.Click
        ' this should be the only function that modifies the underlying lists in other modules.
        ' This should only happen if the user requests it. 
        ' This routine makes a real copy of temp_POI to outPoi. This will only change once
        ' we return to the calling form.
        dataWasChanged = True ' make sure you can check for changes later
        ' dataWasChanged tells the caller to take outPoi. Edits made after this reach outPoi only
        ' if the list is saved again.
        outPoi = New clsPoiList(temp_Poi)
    End Sub

    Private Sub btnPoiContactAddData_Click(sender As Object, e As EventArgs) Handles btnPoiContactAddData.Click
        lbPoiContactData.Items.Add(tbContactDataAdd.Text)
        temp_selectedPoiContact.contactdata.Add(tbContactDataAdd.Text)
    End Sub

    Private Sub btnPoiContactSaveAsNew_Click(sender As Object, e As EventArgs) Handles btnPoiContactSaveAsNew.Click
        ' at least one contact information has to be present in order to save a contact
        If lbPoiContactData.Items.Count = 0 Then
            MsgBox("You need at least one contact information to enter a contact")
            Exit Sub
        End If

        temp_selectedPoiContact = getContactDataFromForm()
        ' This is still Nothing if no POI has been shown or cleared yet.
        If IsNothing(temp_selectedPoiContacts) Then
            temp_selectedPoiContacts = New List(Of clsPoiContact)
        End If

        ' A copy is stored, so data added for the next contact does not reach this one.
        temp_selectedPoiContacts.Add(New clsPoiContact(temp_selectedPoiContact))
        lbPoiContacts.Items.Add(temp_selectedPoiContact.name)
    End Sub

    Private Sub lbPoiContactData_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lbPoiContactData.MouseDoubleClick
        With lbPoiContactData
            Dim index As Integer = .SelectedIndex
            If index > -1 Then
                ' Remove at the same index in both places so the shown data matches the contact's
                ' list.
                .Items.RemoveAt(index)
                temp_selectedPoiContact.contactdata.RemoveAt(index)
            End If
        End With

    End Sub

    Private Sub btnPoiContactsClearList_Click(sender As Object, e As EventArgs) Handles btnPoiContactsClearList.Click
        clearPoiContactData()
    End Sub

    Private Sub btnPoiClear_Click(sender As Object, e As EventArgs) Handles btnPoiClear.Click
        clearPoiData()
    End Sub

    Private Sub clearPoiContactData()
        tbPoiContactName.Text = "<unknown>"
        tbFunction.Text = "first contact"
        lbPoiContactData.Items.Clear()
        tbContactDataAdd.Text = ""

    End Sub

    Private Sub clearPoiData()
        tbName.Text = ""
        tbLongitude.Text = ""
        tbLatitude.Text = ""
        radGarriTec.Checked = True
        radElroTix.Checked = False
        ' The end date defaults to five days after the start. For example, a start of day 1 gives
        ' an end of day 6. The hours reset to 00:00 because the time comes from the text boxes.
        datStart.Value = getTime() ' current time
        datEnd.Value = DateAdd(DateInterval.Day, 5, getTime()) ' + 5 days
        tbStartHour.Text = "00:00"
        tbEndHour.Text = "00:00"
        lbPoiContacts.Items.Clear()
        lbPoiContacts.SelectedIndex = -1
        tbComment.Text = ""

        lbCities.SelectedIndex = -1
        ' Clearing the POI selection also disables Change, which needs a selected POI.
        lbPOI.SelectedIndex = -1
        selectedPoiIndex = -1
        selectedCityIndex = -1
        selectedPoiContactIndex = -1

        ' A new list, so a POI saved earlier does not share its contacts list with the next one.
        temp_selectedPoiContacts = New List(Of clsPoiContact)
        temp_selectedPoiContact = New clsPoiContact
        clearPoiContactData()

    End Sub

    Private Sub datStart_ValueChanged(sender As Object, e As EventArgs) Handles datStart.ValueChanged
        ' automatic increase end date when start date i increased
        If (datEnd.Value < datStart.Value) Then
            datEnd.Value = datStart.Value
        End If
    End Sub

    Private Sub frmPOI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        clearPoiData()

    End Sub

    Private Sub btnDeletePOI_Click(sender As Object, e As EventArgs) Handles btnDeletePOI.Click

        If selectedPoiIndex <> -1 Then
            temp_Poi.poi.RemoveAt(selectedPoiIndex)
            lbPOI.Items.RemoveAt(selectedPoiIndex)
            ' Clearing the selection raises lbPOI_SelectedIndexChanged, which resets
            ' selectedPoiIndex. A second click then deletes nothing.
            lbPOI.SelectedIndex = -1

        End If

    End Sub
End Class
