Public Class TaskTests
    <Fact>
    Public Sub ReadsALineOfTasks2()
        Dim t As New clsTask("TAF; 2; F; XX_____; 08:00, 14:00; U; 90; -; -; TAF check; Verify")
        Assert.False(t.hasError)
        Assert.Equal("TAF", t.code)
        Assert.Equal(2, t.type)
        Assert.Equal(New List(Of String) From {"08:00", "14:00"}, t.times)
        Assert.Equal(New List(Of DayOfWeek) From {DayOfWeek.Monday, DayOfWeek.Tuesday}, t.weekdays)
    End Sub
End Class
