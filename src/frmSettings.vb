''' <summary>
''' For setting the application settings
''' </summary>
''' <remarks></remarks>
Public Class frmSettings

    ''' <summary>
    ''' Display the settings
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub displaySettings()
        ' Copies each shared settings value into its matching text box, so the form shows what
        ' will be saved if nothing is edited.
        With settings
            tbtaskLateDisplayMinutes.Text = .taskLateDisplayMinutes
            tbtaskDoneRemainingSeconds.Text = .taskDoneRemainingSeconds
            tbdisplayPoiRadiusStepKm.Text = .displayPoiRadiusStepKm
            tbLucaMapFolder.Text = .lucaMapsInput
        End With
    End Sub

    ''' <summary>
    ''' Save the displayed settings to the XML file
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub tbnSaveSettings_Click(sender As System.Object, e As System.EventArgs) Handles tbnSaveSettings.Click
        Try
            With settings
                ' If a target field is numeric, text that cannot convert throws here and jumps to
                ' the catch, skipping the save; fields already assigned keep their new values.
                .taskLateDisplayMinutes = tbtaskLateDisplayMinutes.Text
                .taskDoneRemainingSeconds = tbtaskDoneRemainingSeconds.Text
                .displayPoiRadiusStepKm = tbdisplayPoiRadiusStepKm.Text
                .lucaMapsInput = tbLucaMapFolder.Text
                .saveToXmlFile("")
            End With
        Catch ex As Exception
            ' Every exception in the block lands here, including a failed file write, so all
            ' failures show this one message.
            MsgBox("Invalid data. Cannot save.")
        End Try
    End Sub

    Private Sub tbLucaMapFolder_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbLucaMapFolder.TextChanged
        ' Runs on every edit, including the fill from displaySettings, showing the warning
        ' whenever the text is not an existing directory.
        lblFolderNotFound.Visible = Not IO.Directory.Exists(tbLucaMapFolder.Text)
    End Sub
End Class
