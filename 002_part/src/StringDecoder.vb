Imports System.Runtime.CompilerServices

Friend Class StringDecoder
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function Decode(ByVal value As String, ByVal key As Integer) As String
        Dim mask As Integer = 872425599 + key
        Dim chars() As Char = value.ToCharArray()
        For index As Integer = 0 To chars.Length - 1
            Dim code As Integer = AscW(chars(index))
            Dim high As Integer = (code And 255) Xor mask
            mask += 1
            Dim low As Integer = ((code >> 8) Xor mask) And &HFF
            mask += 1
            chars(index) = ChrW(((high << 8) Or low) And &HFFFF)
        Next
        Return String.Intern(New String(chars))
    End Function
End Class
