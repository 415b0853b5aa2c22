''' <summary>
''' A program a tweak page is about: its name, its publisher and its version
''' </summary>
Public Class AppInfo
    Private ReadOnly _name As String
    Private ReadOnly _publisher As String
    Private ReadOnly _version As String

    Public Sub New(ByVal name As String, ByVal publisher As String, ByVal version As String)
        _name = name
        _publisher = publisher
        _version = version
    End Sub

    Public Function Name() As String
        Return _name
    End Function

    Public Function Publisher() As String
        Return _publisher
    End Function

    Public Function Version() As String
        Return _version
    End Function
End Class
