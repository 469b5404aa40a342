Public Class frmExtraTask

    Private _eTIndex As Integer
    Private _agent As String
    Public Property cancelled As Boolean = False
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' extraTaskIndex must be a valid index into myextraTasks; it is read here and again on OK.
    ''' </summary>
    Public Sub New(ByVal extraTaskIndex As Integer, ByVal agentAbbr As String)
        Me.New()
        _eTIndex = extraTaskIndex
        _agent = agentAbbr
        lblEtraTaskName.Text = myextraTasks(extraTaskIndex).description

    End Sub

    Private Sub btnExtraTaskOk_Click(sender As Object, e As EventArgs) Handles btnExtraTaskOk.Click
        ' Only OK archives the task, stamped with the current time; Cancel just ends the dialog.
        addArchiveExtraTask(getTime(), myextraTasks(_eTIndex).code, Nothing, _agent)
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        cancelled = True
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
