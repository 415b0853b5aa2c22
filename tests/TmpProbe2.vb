Public Class TmpProbe2
    <Fact>
    Public Sub IL()
        Dim l As New ImageList()
        l.ImageStream = Nothing
        Console.WriteLine("count0=" & l.Images.Count)
        l.Images.AddStrip(New Bitmap(9 * l.ImageSize.Width, l.ImageSize.Height))
        Console.WriteLine("count1=" & l.Images.Count)
        l.TransparentColor = Color.Transparent
        l.Images.SetKeyName(0, "")
        Console.WriteLine("ok")
    End Sub
End Class
