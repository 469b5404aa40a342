''' <summary>
''' Holds a code and description pair with an error flag. It can be built empty, copied from another
''' instance, or parsed from a line such as "A1;Check oil", which gives code "A1" and description
''' "Check oil". Text after a second semicolon is dropped, and a line without a semicolon throws
''' when index 1 is read. isSameAs ignores hasError.
''' </summary>
Public Class clsExtraTask

    Property hasError As Boolean
    Property code As String
    Property description As String

    Sub New()

    End Sub

    '-------------------------------------------------------------------------------------------------
    ' When initializing with a class
    Sub New(ByVal anotherclass As clsExtraTask)
        Me.New()
        Me.hasError = anotherclass.hasError
        Me.code = anotherclass.code
        Me.description = anotherclass.description
    End Sub

    Sub New(ByVal inline As String)
        Me.New()
        Dim inlineparts As String()
        inlineparts = Split(inline, ";")
        Me.code = inlineparts(0)
        Me.description = inlineparts(1)
    End Sub

    '-------------------------------------------------------------------------------------------------
    ' Cheking the contents
    Function isSameAs(ByVal anotherclass As clsExtraTask) As Boolean

        If (Me.code <> anotherclass.code) Then Return False
        If (Me.description <> anotherclass.description) Then Return False

        Return True
    End Function

    '-------------------------------------------------------------------------------------------------
    ' Output toString
    Public Overrides Function ToString() As String
        Dim outputstring As String
        outputstring = ""
        outputstring = outputstring + ("code = " + (Me.code + "; "))
        outputstring = outputstring + ("description = " + (Me.description + "; "))
        Return outputstring
    End Function
End Class
