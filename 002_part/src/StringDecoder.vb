' Turns each stored character back into text by XORing its two bytes with a running mask and
' swapping them, then interns the result. The functions a, GetString and Get only forward their
' arguments to Decode.
Imports System.Runtime.CompilerServices

Friend Class StringDecoder
    ''' <summary>
    ''' Keeps the JIT compiler from inlining this method into its callers.
    ''' </summary>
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
            ' Only the low eight bits of mask survive the shift and the And &HFFFF, so keys 256
            ' apart decode the same way. Mask grows by two for each character.
            chars(index) = ChrW(((high << 8) Or low) And &HFFFF)
        Next
        ' The stored values here are damaged: what does not form valid text (a lone surrogate) becomes U+FFFD, which every window system takes
        Return String.Intern(System.Text.Encoding.UTF8.GetString(System.Text.Encoding.UTF8.GetBytes(New String(chars))))
    End Function

    Friend Shared Function a(ByVal value As String, ByVal key As Integer) As String
        Return Decode(value, key)
    End Function

    Friend Shared Function GetString(ByVal value As String, ByVal key As Integer) As String
        Return Decode(value, key)
    End Function

    Friend Shared Function [Get](ByVal value As String, ByVal key As Integer) As String
        Return Decode(value, key)
    End Function
End Class
