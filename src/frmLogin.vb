Public Class frmLogin
    Public Property newLogin() As String
    Public Property newPosition() As String


    'set position ("B", "F", "*") 
    Private Sub checkPositionRadioButtons()
        If radBriefer.Checked Then newPosition = "B"
        If radPrevi.Checked Then newPosition = "F"
        If radBoth.Checked Then newPosition = "*"
    End Sub


    'constructors
    Public Sub New()
        InitializeComponent()
        displayUsers()
    End Sub


    Public Sub New(oldLogin As String, oldPosition As String)
        ' Runs first so the agent list is filled before displayCurrentSettings selects the old
        ' login.
        Call Me.New()
        Me.newLogin = oldLogin
        Me.newPosition = oldPosition

        displayCurrentSettings()
        ' Blocks until OK or log out sets DialogResult, which ends the modal loop without
        ' disposing, so the caller reads newLogin and newPosition after New returns.
        ShowDialog()

    End Sub


    'diplay values from parent form
    Private Sub displayCurrentSettings()
        cbAgents.Text = newLogin
        ' Any other code leaves radBoth checked from the designer.
        Select Case newPosition
            Case "B" : radBriefer.Checked = True
            Case "F" : radPrevi.Checked = True
            Case "*" : radBoth.Checked = True
        End Select
    End Sub


    ' click OK - values are returned to parent, and dialog is ended
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        newLogin = cbAgents.Text
        checkPositionRadioButtons()
        Me.DialogResult = DialogResult.OK
    End Sub

    'logout
    Private Sub btnLogout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogout.Click
        newLogin = ""
        ' "*" shows every task.
        newPosition = "*"
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    Public Sub displayUsers()
        With cbAgents.Items
            .Clear()
            For j As Integer = 0 To users.Count - 1
                .Add(users(j))
            Next
        End With


    End Sub

End Class
