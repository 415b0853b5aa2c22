' Measures string widths with one lazily created Graphics on a 1×1 bitmap, and converts objects to
' strings while keeping Nothing as Nothing.
Imports System.Drawing

Public Module TextMeasure
	Private measureGraphics As Graphics

	Public Function MeasureTextWidth(ByVal font As Font, ByVal text As String) As Integer
		If measureGraphics Is Nothing Then
			measureGraphics = Graphics.FromImage(New Bitmap(1, 1))
		End If
		' The width is truncated, not rounded, so 37.8 pixels gives 37.
		Return CInt(Math.Truncate(measureGraphics.MeasureString(text, font).Width))
	End Function

	Public Function ToStringOrNull(ByVal value As Object) As String
		If value Is Nothing Then
			Return Nothing
		End If
		Return value.ToString()
	End Function
End Module
