''' <summary>
''' Draws one thermometer gauge per sensor from a ReadingSource. SetData stores the source and
''' forces a repaint, and the Paint handler lays out each gauge 100 pixels to the right of the
''' previous one. Each gauge shows the reading as a black bar against a left scale whose top,
''' scaleTop, is kept between paints and only rises. Beside it is a right scale fixed at 0 to 120,
''' on which the limit lines and the clamped peak bar are drawn. The "configF" setting, which
''' InfoDialog binds to its check box and which a click on the control opens, chooses whether
''' readings and the right scale show Fahrenheit.
''' </summary>
Public Class ChartControl

    Private Const ScaleMax As Integer = 120
    Private Const SensorSpacing As Integer = 100
    Private Const EdgeMargin As Integer = 10
    Private thermometerImage As Image
    Private imageWidth As Integer
    Private imageHeight As Integer
    Private source As ReadingSource
    ''' <summary>
    ''' Top of the left scale, shared by all sensors and kept between paints, so a high reading on
    ''' one sensor rescales every later gauge and all gauges on the next paint.
    ''' </summary>
    Private scaleTop As Single

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Invalidate schedules a repaint so the new source is drawn; passing Nothing makes Paint stop
    ''' before drawing any gauge.
    ''' </summary>
    Public Sub SetData(ByVal data As ReadingSource)
        source = data
        Invalidate()
    End Sub

    Private Sub ChartControl_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)
        If DesignMode Then Return
        ' The icon is loaded once, on the first paint outside design mode; its size sets the
        ' height of both scales and the horizontal positions of the bars.
        If thermometerImage Is Nothing Then
            thermometerImage = ResourceImages.GetImage("AlarmInform.ico")
            imageWidth = thermometerImage.Width
            imageHeight = thermometerImage.Height
        End If

        If source Is Nothing Then Return

        Dim smallFont As Font = New Font(FontFamily.GenericSansSerif, 7)
        Dim gr As Graphics = e.Graphics
        ' Read on every paint, so a change made through InfoDialog appears at the next repaint.
        Dim useFahrenheit As Boolean = RegistrySettings.Read(Of Boolean)("configF", False)
        Dim index As Integer = 0
        While index < source.Sensors().Length
            Dim origin As Point = New Point(30 + SensorSpacing * index, 40)
            Dim threshold As Integer = source.GetThreshold()
            Dim reading As Single = source.Sensors()(index).Value()
            ' Rounds up to the next multiple of 500 above the reading: 730 gives 730 - 230 + 500 =
            ' 1000, and 1000 gives 1500. The "<= 0" test also makes a first reading of 0 give 500,
            ' so the divisions by scaleTop below never divide by zero.
            If scaleTop < reading OrElse scaleTop <= 0 Then
                scaleTop = reading - reading Mod 500 + 500
            End If
            gr.DrawImage(thermometerImage, origin)
            Dim textBrush As Brush = New Global.System.Drawing.SolidBrush(Color.Black)
            Dim scaleBrush As Brush = New Global.System.Drawing.SolidBrush(Color.Gray)
            Dim rightScaleBrush As Brush = New Global.System.Drawing.SolidBrush(Color.Gray)
            Dim boldFont As Font = New Global.System.Drawing.Font(Font, FontStyle.Bold)
            gr.DrawString(Localizator.SG.Tr("Sensor", 1385) & "" & (index + 1), boldFont, textBrush, origin.X, origin.Y - 35)
            ' Reading text, followed by "(" and the peak when limits exist; the peak is truncated
            ' to an integer in both units.
            Dim label As String = If(useFahrenheit, ToFahrenheit(reading), reading) & ""
            Dim alarmText As String
            If Not (source.Sensors()(index).Limits() Is Nothing) Then
                alarmText = If(useFahrenheit, ToFahrenheit(source.Sensors()(index).Limits().Peak()) & "", CInt(Fix(source.Sensors()(index).Limits().Peak())) & "")
                label &= "(" & alarmText
            End If
            Dim labelWidth As Integer = TextMeasure.MeasureTextWidth(smallFont, label)
            ' Centers the label on origin.X + 20.
            gr.DrawString(label, smallFont, textBrush, origin.X + 20 - labelWidth \ 2, origin.Y - 23)
            ' Six labels at fifths of the image height run from 0 to scaleTop, e.g. 0, 200 … 1000
            ' for a scaleTop of 1000; only the bottom label carries a unit, always the localized
            ' °C.
            Dim stepHeight As Integer = imageHeight \ 5
            For tick As Integer = 0 To 5
                Dim tickValue As Single = tick * scaleTop / 5
                Dim tickText As String = tickValue.ToString()
                If tick = 0 Then
                    tickText &= Localizator.SG.Tr("°C", 1386)
                End If
                Dim tickWidth As Integer = TextMeasure.MeasureTextWidth(smallFont, tickText)
                gr.DrawString(tickText, smallFont, scaleBrush, origin.X - tickWidth, imageHeight + origin.Y - stepHeight * tick - 5)
            Next

            Dim lineY As Single
            ' A threshold above scaleTop would land above the image, so no line is drawn for it.
            If threshold <= scaleTop Then
                lineY = origin.Y + imageHeight - threshold * imageHeight / scaleTop
                gr.DrawLine(New Global.System.Drawing.Pen(Color.Black, 1), origin.X + 7, lineY, origin.X + imageWidth \ 2, lineY)
            End If

            ' Seven labels at sixths of the height: 0, 20 … 120 in Celsius, or 32, 68 … 248 once
            ' converted.
            stepHeight = imageHeight \ 6
            For rightTick As Integer = 0 To 6
                Dim rightValue As Integer = rightTick * ScaleMax \ 6
                Dim rightText As String = If(useFahrenheit, ToFahrenheit(rightValue).ToString(), rightValue.ToString())
                If rightTick = 0 Then
                    rightText &= If(useFahrenheit, "°F", "°C")
                End If
                gr.DrawString(rightText, smallFont, rightScaleBrush, origin.X + imageWidth + 7, imageHeight + origin.Y - stepHeight * rightTick - 5)
            Next

            ' The bar height uses scaleTop, matching the left labels.
            lineY = CInt(Fix(origin.Y + imageHeight - reading * imageHeight / scaleTop))
            Dim barX As Integer = origin.X + imageWidth \ 2 + 2
            gr.DrawLine(New Global.System.Drawing.Pen(Color.Black, 6), barX, origin.Y + imageHeight, barX, lineY)
            If Not (source.Sensors()(index).Limits() Is Nothing) Then
                Dim alarmValue As Single = source.Sensors()(index).Limits().Peak()
                ' Limit lines use the fixed 0 to 120 right scale rather than scaleTop, so a
                ' Highest of 60 sits at half the image height.
                lineY = origin.Y + imageHeight - source.Sensors()(index).Limits().Highest() * imageHeight / ScaleMax
                gr.DrawLine(New Global.System.Drawing.Pen(Color.Red, 1), origin.X + imageWidth \ 2 + 5, lineY, origin.X + imageWidth - 4, lineY)
                Dim upperValue As Single = If(useFahrenheit, ToFahrenheit(source.Sensors()(index).Limits().Highest()), source.Sensors()(index).Limits().Highest())
                gr.DrawString(upperValue.ToString(), smallFont, New SolidBrush(Color.Red), origin.X + imageWidth - 4, lineY - 12)
                lineY = origin.Y + imageHeight - source.Sensors()(index).Limits().Lowest() * imageHeight / ScaleMax
                gr.DrawLine(New Global.System.Drawing.Pen(Color.Green, 1), origin.X + imageWidth \ 2 + 5, lineY, origin.X + imageWidth - 4, lineY)
                Dim lowerValue As Single = If(useFahrenheit, ToFahrenheit(source.Sensors()(index).Limits().Lowest()), source.Sensors()(index).Limits().Lowest())
                gr.DrawString(lowerValue.ToString(), smallFont, New SolidBrush(Color.Green), origin.X + imageWidth - 4, lineY)
                ' Clamping to 120 stops the peak bar at the top of the image.
                Dim clampedValue As Single = If(alarmValue <= ScaleMax, alarmValue, ScaleMax)
                lineY = CInt(Fix(origin.Y + imageHeight - clampedValue * imageHeight / ScaleMax))
                barX = origin.X + imageWidth \ 2 + 4
                gr.DrawLine(New Global.System.Drawing.Pen(Color.Red, 2), barX, origin.Y + imageHeight, barX, lineY)
            End If
            textBrush.Dispose()
            scaleBrush.Dispose()
            rightScaleBrush.Dispose()
            boldFont.Dispose()
            index += 1
        End While
    End Sub

    ''' <summary>
    ''' Truncates toward zero, so 37.5 gives 99.5 and returns 99.
    ''' </summary>
    Private Shared Function ToFahrenheit(ByVal celsius As Single) As Integer
        Return CInt(Fix(celsius * 9.0 / 5.0 + 32.0))
    End Function

    ''' <summary>
    ''' Using disposes the dialog once the modal ShowDialog call returns.
    ''' </summary>
    Private Sub ChartControl_Click(ByVal sender As Object, ByVal e As EventArgs)
        Using dialog As InfoDialog = New InfoDialog()
            dialog.ShowDialog()
        End Using
    End Sub
End Class
