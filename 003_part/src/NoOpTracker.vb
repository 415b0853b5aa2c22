''' <summary>
''' Accepts a category and a message and discards both.
''' </summary>
Public Module NoOpTracker
    Public Sub Track(ByVal category As String, ByVal message As String)
    End Sub
End Module
