''' <summary>
''' Opens embedded resource streams
''' </summary>
Public Class ResourceStreamReader
    ''' <summary>
    ''' An unknown name returns Nothing rather than throwing, and only exceptions raised by the call
    ''' itself, such as one from a Nothing assembly, are wrapped.
    ''' </summary>
    Public Shared Function OpenResourceStream(ByVal resourceAssembly As System.Reflection.Assembly, ByVal resourceName As String) As System.IO.Stream
        Try
            Return resourceAssembly.GetManifestResourceStream(resourceName)
        Catch ex As Exception
            Throw New Exception(String.Format(StringLookup.a("", 0), resourceName), ex)
        End Try
    End Function
End Class
