''' <summary>
''' Stand-in for the licence check of the author's shared library, which is not part of this
''' source. There is no licence server here, so it always refuses.
''' </summary>
Public Class cls_License
    Public ReadOnly Property isvalid As Boolean = False
    Public ReadOnly Property message As String = "No licence: the licence check is not available in this build."
End Class
