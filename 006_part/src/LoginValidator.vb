''' <summary>
''' The licence check HelpDialog calls, as its call shape only (the licence itself belongs to the main window's
''' issue): no activation server is reachable here, so every key is refused and nothing is activated
''' </summary>
Public Class LoginValidator

    ''' <summary>
    ''' Set once a key has been accepted
    ''' </summary>
    Public Shared b As Boolean

    ''' <summary>
    ''' Checks a user name and key; always refuses
    ''' </summary>
    Public Shared Function a(ByVal user As String, ByVal key As String) As Boolean
        Return False
    End Function

End Class
