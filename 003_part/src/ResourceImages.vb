''' <summary>
''' Loads and caches icons and images embedded in an assembly
''' </summary>
Public Module ResourceImages
    ''' <summary>
    ''' Set by Initialize and read by GetIcon and GetImage, while GetImageFromAssembly searches the
    ''' assembly passed to it.
    ''' </summary>
    Private _assembly As System.Reflection.Assembly
    Private _iconPrefix As String
    Private _imagePrefix As String

    ''' <summary>
    ''' Must run before GetIcon or GetImage. A Nothing assembly throws at GetManifestResourceNames,
    ''' and the two prefixes then stay unset.
    ''' </summary>
    Public Sub Initialize(ByVal resourceAssembly As System.Reflection.Assembly, ByVal iconPrefix As String, ByVal imagePrefix As String)
        _assembly = resourceAssembly
        _assembly.GetManifestResourceNames()
        _iconPrefix = iconPrefix
        _imagePrefix = imagePrefix
    End Sub

    Public Function GetIcon(ByVal name As String) As System.Drawing.Icon
        Try
            ' The key is the bare name when the looked-up format is empty, and otherwise that
            ' format filled with the icon prefix and the name. The same key is used both for the
            ' cache and for the manifest lookup.
            Dim key As String = If(StringLookup.a("", 5) = "", name, String.Format(StringLookup.a("", 5), _iconPrefix, name))
            Dim result As System.Drawing.Icon = Nothing
            ' A cached icon is returned as the same shared instance on every call.
            If _icons.TryGetValue(key, result) Then
                Return result
            End If

            ' GetManifestResourceStream returns Nothing for an unknown name, which falls through
            ' to the throw below.
            Dim resourceStream As System.IO.Stream = _assembly.GetManifestResourceStream(key)
            If resourceStream IsNot Nothing Then
                result = New System.Drawing.Icon(resourceStream)
                resourceStream.Close()
                _icons(key) = result
                Return result
            End If

            Throw New Exception(Localizator.SG.Tr(StringLookup.a("", 5), 2545) & name & Localizator.SG.Tr(StringLookup.a("", 3), 2546))
        Catch ex As Exception
            ' Every failure, including the not-found exception just above, leaves this method as a
            ' new Exception with the original as its InnerException.
            Throw New Exception(Localizator.SG.Tr(StringLookup.a("", 8), 2545) & name & Localizator.SG.Tr(StringLookup.a("", 7), 2546), ex)
        End Try
    End Function

    Public Function GetImage(ByVal name As String) As System.Drawing.Image
        Try
            ' VB's = treats Nothing as an empty string, so a Nothing name and an empty name both
            ' return Nothing, as does any call made while no image prefix is set.
            If _imagePrefix Is Nothing OrElse name = "" Then
                Return Nothing
            End If

            Dim key As String = If(StringLookup.a("", 3) = "", name, String.Format(StringLookup.a("", 3), _imagePrefix, name))
            Dim result As System.Drawing.Image = Nothing
            If _images IsNot Nothing AndAlso _images.TryGetValue(key, result) Then
                Return result
            End If

            Dim resourceStream As System.IO.Stream = _assembly.GetManifestResourceStream(key)
            If resourceStream IsNot Nothing Then
                ' The stream-backed bitmap is copied and then disposed, so the result no longer
                ' depends on a stream that GDI+ would otherwise keep reading.
                Using source As New System.Drawing.Bitmap(resourceStream)
                    result = New System.Drawing.Bitmap(source)
                End Using
                resourceStream.Close()
                ' Cached under the formatted key. GetImageFromAssembly shares this dictionary but
                ' keys its entries by the raw resource name.
                _images(key) = result
                Return result
            End If

            Throw New Exception(String.Format(StringLookup.a("", 5), Localizator.SG.Tr(StringLookup.a("", 1), 2547), name, Localizator.SG.Tr(StringLookup.a("", 6), 2546)))
        Catch ex As Exception
            Throw New Exception(Localizator.SG.Tr(StringLookup.a("", 3), 2547) & name & Localizator.SG.Tr(StringLookup.a("", 0), 2546), ex)
        End Try
    End Function

    Public Function GetImageFromAssembly(ByVal resourceAssembly As System.Reflection.Assembly, ByVal resourceName As String) As System.Drawing.Image
        Try
            Dim result As System.Drawing.Image = Nothing
            ' The lookup is by resource name alone, so a name already cached, whether from any
            ' assembly or by GetImage under the same key, is returned without reading
            ' resourceAssembly.
            If _images.TryGetValue(resourceName, result) Then
                Return result
            End If

            Dim resourceStream As System.IO.Stream = resourceAssembly.GetManifestResourceStream(resourceName)
            If resourceStream IsNot Nothing Then
                Using source As New System.Drawing.Bitmap(resourceStream)
                    result = New System.Drawing.Bitmap(source)
                End Using
                resourceStream.Close()
                _images(resourceName) = result
                Return result
            End If

            Throw New Exception(String.Format(StringLookup.a("", 4), resourceName, _assembly))
        Catch ex As Exception
            Throw New Exception(String.Format(StringLookup.a("", 6), resourceName, _assembly), ex)
        End Try
    End Function

    ''' <summary>
    ''' Creates a square thumbnail keeping the image proportions
    ''' </summary>
    Public Function CreateThumbnail(ByVal source As System.Drawing.Image, ByVal size As Integer) As System.Drawing.Image
        Dim width As Integer
        Dim height As Integer
        ' The longer side becomes size and the shorter side is scaled by the aspect ratio, then
        ' truncated. A 200x100 source at size 64 gives 64x32, and square sources take the Else
        ' branch and fill the whole thumbnail.
        If source.Width > source.Height Then
            width = size
            height = CInt(Math.Truncate(CSng(source.Height) / CSng(source.Width) * size))
        Else
            height = size
            width = CInt(Math.Truncate(CSng(source.Width) / CSng(source.Height) * size))
        End If

        ' The caller owns the returned bitmap, and the source image is only drawn from, never
        ' disposed.
        Dim thumbnail As New System.Drawing.Bitmap(size, size)
        Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(thumbnail)
            g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.High
            ' Integer division centers the picture: a 64x32 image inside 64 is drawn at (0, 16).
            g.DrawImage(source, (size - width) \ 2, (size - height) \ 2, width, height)
        End Using
        Return thumbnail
    End Function

    ''' <summary>
    ''' Converts hue, saturation and value into a color
    ''' </summary>
    Public Function HsvToColor(ByVal hue As Double, ByVal saturation As Double, ByVal brightness As Double) As System.Drawing.Color
        ' Brightness is used directly as a channel value, so it must be on a 0 to 255 scale, while
        ' saturation runs from 0 to 1 and hue is in degrees. Any channel outside 0 to 255 makes
        ' FromArgb throw.
        Dim red As Double = 0
        Dim green As Double = 0
        Dim blue As Double = 0

        ' Zero saturation gives a gray whose three channels all equal brightness, whatever the
        ' hue.
        If saturation = 0 Then
            blue = brightness
            green = brightness
            red = brightness
        Else
            ' Folding 360 to 0 sends it to sector 0, since no Case handles a sector of 6.
            If hue = 360 Then
                hue = 0
            End If
            hue /= 60
            ' With hue 90, saturation 1 and brightness 255, hue becomes 1.5, sector 1 and fraction
            ' 0.5, so low is 0 and falling and rising are both 127.5. Case 1 then yields red 127,
            ' green 255 and blue 0 after truncation.
            Dim sector As Integer = CInt(Math.Truncate(hue))
            Dim fraction As Double = hue - sector
            Dim low As Double = brightness * (1 - saturation)
            Dim falling As Double = brightness * (1 - saturation * fraction)
            Dim rising As Double = brightness * (1 - saturation * (1 - fraction))

            ' A hue above 360, or of -60 or less, gives a sector outside 0 to 5, matches no Case
            ' and returns black.
            Select Case sector
                Case 0
                    red = brightness
                    green = rising
                    blue = low
                Case 1
                    red = falling
                    green = brightness
                    blue = low
                Case 2
                    red = low
                    green = brightness
                    blue = rising
                Case 3
                    red = low
                    green = falling
                    blue = brightness
                Case 4
                    red = rising
                    green = low
                    blue = brightness
                Case 5
                    red = brightness
                    green = low
                    blue = falling
            End Select
        End If

        Return System.Drawing.Color.FromArgb(CInt(Math.Truncate(red)), CInt(Math.Truncate(green)), CInt(Math.Truncate(blue)))
    End Function

    ''' <summary>
    ''' Images handed out from here are shared instances that live for the process, so disposing one
    ''' breaks later calls that return it.
    ''' </summary>
    Private ReadOnly _images As New Dictionary(Of String, System.Drawing.Image)()
    ''' <summary>
    ''' Filled only by GetIcon and follows the same sharing rule as the image cache.
    ''' </summary>
    Private ReadOnly _icons As New Dictionary(Of String, System.Drawing.Icon)()
End Module
