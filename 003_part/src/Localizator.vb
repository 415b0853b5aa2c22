Namespace Localizator
    ''' <summary>
    ''' Interface strings by their text and id; no translation table is shipped, so the text stands as it is
    ''' </summary>
    Public Class SG
        Public Shared Function Tr(ByVal text As String, ByVal id As Integer) As String
            Return text
        End Function

        Public Shared Function Tr(ByVal text As String, ByVal id As Integer, ByVal args() As Object) As String
            Return String.Format(text, args)
        End Function
    End Class
End Namespace
