''' <summary>
''' The kinds of partition the legend dialog gives a colour to
''' </summary>
Public Enum LegendColor
    a
    b
    c
    d
    e
    f
    g
End Enum

''' <summary>
''' The colour of each partition kind in the legend
''' </summary>
Public Class LegendColors
    Private Shared ReadOnly Colors As Color() = {Color.SteelBlue, Color.SeaGreen, Color.Goldenrod, Color.IndianRed,
                                                 Color.MediumPurple, Color.Gray, Color.White}

    Public Shared Function ColorOf(ByVal kind As LegendColor) As Color
        Return Colors(kind)
    End Function
End Class
