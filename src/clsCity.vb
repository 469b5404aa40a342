''' <summary>
''' Holds a named place with latitude and longitude, built from a semicolon-separated line, from
''' plain values or from another instance. It offers an exact comparison and two text forms, and
''' hasError flags a line that did not parse cleanly.
''' </summary>
Public Class clsCity
#Region "Properties"
    Public Property hasError() As Boolean
    Public Property name() As String
    Public Property longitude() As Double
    Public Property latitude() As Double
#End Region

#Region "Consructors"
    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal inString As String)
        Me.New()
        Try
            ' The expected input is "name;latitude;longitude", with latitude before longitude.
            ' Fewer than three fields or a value CDbl cannot parse throws, and the catch sets
            ' hasError; more than three fields set it too.
            Dim theSplit() As String = Split(inString, ";")
            If (theSplit.GetUpperBound(0) <> 2) Then Me.hasError = True

            Me.name = Trim(theSplit(0))
            Me.latitude = CDbl(Trim(theSplit(1)))
            Me.longitude = CDbl(Trim(theSplit(2)))

            ' Reached only when all three conversions succeed, so a three-field line ends with
            ' hasError False.
            Me.hasError = (theSplit.GetUpperBound(0) <> 2)
        Catch ex As Exception
            Me.hasError = True
        End Try
    End Sub
    ''' <summary>
    ''' Takes longitude before latitude, the reverse of the string format, and leaves hasError
    ''' False.
    ''' </summary>
    Public Sub New(ByVal newName As String, newLongitude As Double, newLatitude As Double)
        Me.New()

        Me.name = newName
        Me.longitude = newLongitude
        Me.latitude = newLatitude
    End Sub
    ''' <summary>
    ''' Copies all four properties, hasError included.
    ''' </summary>
    Public Sub New(ByVal anotherclass As clsCity)
        Me.New()
        Me.hasError = anotherclass.hasError
        Me.name = anotherclass.name
        Me.longitude = anotherclass.longitude
        Me.latitude = anotherclass.latitude
    End Sub
#End Region


#Region "Functions"
    ''' <summary>
    ''' All three values must match exactly, doubles included, so coordinates that differ only by
    ''' rounding compare unequal.
    ''' </summary>
    Public Function isSameAs(ByVal anotherclass As clsCity) As Boolean
        If (Me.name <> anotherclass.name) Then Return (False)
        If (Me.longitude <> anotherclass.longitude) Then Return (False)
        If (Me.latitude <> anotherclass.latitude) Then Return (False)

        Return (True)
    End Function

    ''' <summary>
    ''' Numbers are concatenated using the current culture, so the decimal separator can differ
    ''' between machines.
    ''' </summary>
    Function getListString() As String
        Return Me.name & " (lat: " & Me.latitude & ", lon: " & Me.longitude & ")"
    End Function

    ''' <summary>
    ''' Lists longitude before latitude, ends with "; " and leaves out hasError.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim temp As String = ""
        temp = temp & "name = " & Me.name & "; "
        temp = temp & "longitude = " & Me.longitude & "; "
        temp = temp & "latitude = " & Me.latitude & "; "
        Return (temp)
    End Function
#End Region

End Class
