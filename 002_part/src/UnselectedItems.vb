Namespace Scaners.Base
    ''' <summary>
    ''' The items the user has unticked in the scanners, kept in a file of the data folder
    ''' </summary>
    Public Class UnselectedItems
        Private Const FileName As String = "unselected.txt"
        Private ReadOnly _file As String
        Private ReadOnly _items As New List(Of String)()

        Private Sub New(ByVal file As String)
            _file = file
            If IO.File.Exists(file) Then _items.AddRange(IO.File.ReadAllLines(file))
        End Sub

        Public Shared Function GetDefault(ByVal folder As String) As UnselectedItems
            If folder.Length > 0 Then IO.Directory.CreateDirectory(folder)
            Return New UnselectedItems(IO.Path.Combine(folder, FileName))
        End Function

        Public Sub Save()
            IO.File.WriteAllLines(_file, _items)
        End Sub
    End Class
End Namespace
