' Round-trips objects through BinaryFormatter bytes encoded as Base64 text, so Deserialize accepts
' only strings that Serialize produced. BinaryFormatter throws from Serialize if any object in the
' graph is not serializable.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

''' <summary>
''' Converts objects to and from Base64 strings
''' </summary>
Public Module ObjectSerializer
    Public Function Serialize(ByVal value As Object) As String
        Using buffer As New MemoryStream()
            Dim formatter As New BinaryFormatter()
            formatter.Serialize(buffer, value)
            Return Convert.ToBase64String(buffer.ToArray())
        End Using
    End Function

    Public Function Deserialize(ByVal text As String) As Object
        Dim formatter As New BinaryFormatter()
        ' Text that is not valid Base64 throws FormatException here.
        Using buffer As New MemoryStream(Convert.FromBase64String(text))
            buffer.Position = 0
            Return formatter.Deserialize(buffer)
        End Using
    End Function
End Module
