''' <summary>
''' The program's layout entries, kept in a file of the data folder between starts
''' </summary>
Public Class LayoutStore
    Private Const FileName As String = "layout.txt"
    Private Shared ReadOnly _entries As New List(Of String)()

    Public Shared Sub Load(ByVal folder As String)
        _entries.Clear()
        Dim file As String = IO.Path.Combine(folder, FileName)
        If IO.File.Exists(file) Then _entries.AddRange(IO.File.ReadAllLines(file))
    End Sub

    Public Shared Sub Save(ByVal folder As String)
        If folder.Length > 0 Then IO.Directory.CreateDirectory(folder)
        IO.File.WriteAllLines(IO.Path.Combine(folder, FileName), _entries)
    End Sub
End Class
