''' <summary>
''' A dialog shows seven localized legend labels, and the panel's Paint handler draws a colored box
''' to the left of each one. DrawLegendBox positions each box from its label's Location, so moving a
''' label in the designer moves its box with it.
''' </summary>
Public Class LegendDialog
    Inherits DialogBase

    Public Sub New()
        Me.InitializeComponent()

        Me.closeButton.LookAndFeel.SkinName = ""
        Me.ApplyTranslations()
    End Sub

    Private Sub ApplyTranslations()
        Me.legendLabel1.Text = Localizator.SG.Tr("", 1253)
        Me.legendLabel2.Text = Localizator.SG.Tr("", 1254)
        Me.legendLabel3.Text = Localizator.SG.Tr("", 1255)
        Me.legendLabel4.Text = Localizator.SG.Tr("", 1256)
        Me.legendLabel5.Text = Localizator.SG.Tr("", 1257)
        Me.legendLabel6.Text = Localizator.SG.Tr("", 1258)
        Me.legendLabel7.Text = Localizator.SG.Tr("", 1259)
        Me.closeButton.Text = Localizator.SG.Tr("", 1011)
        Me.Text = Localizator.SG.Tr("", 1260)
    End Sub


    Private Sub closeButton_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub ContentPanel_Paint(sender As Object, e As PaintEventArgs)
        Dim g = e.Graphics
        ' The pairings are not in numeric order; for example legendLabel6 gets LegendColor.g.
        LegendDialog.DrawLegendBox(g, Me.legendLabel1, LegendColor.a)
        LegendDialog.DrawLegendBox(g, Me.legendLabel6, LegendColor.g)
        LegendDialog.DrawLegendBox(g, Me.legendLabel2, LegendColor.b)
        LegendDialog.DrawLegendBox(g, Me.legendLabel3, LegendColor.c)
        LegendDialog.DrawLegendBox(g, Me.legendLabel4, LegendColor.d)
        LegendDialog.DrawLegendBox(g, Me.legendLabel5, LegendColor.e)
        LegendDialog.DrawLegendBox(g, Me.legendLabel7, LegendColor.f)
    End Sub

    ''' <summary>
    ''' The box is 20×10 px, starting 30 px left of the label and 3 px below its top. For example, a
    ''' label at (100, 40) gets a box from (70, 43) to (90, 53), with a 10 px gap before the label.
    ''' This lines up only if the label's parent is the painted panel.
    ''' </summary>
    Private Shared Sub DrawLegendBox(g As Graphics, label As Label, partitionType As LegendColor)
        Dim m_pen As New Pen(Color.Black)
        ' The Brush of a solid-color pen is a solid brush of that color, and it is used here for
        ' the fill.
        Dim brush = (New Pen(LegendColors.ColorOf(partitionType))).Brush
        g.FillRectangle(brush, label.Location.X - 30, label.Location.Y + 3, 20, 10)
        ' The outline is drawn after the fill so the black border stays on top.
        g.DrawRectangle(m_pen, label.Location.X - 30, label.Location.Y + 3, 20, 10)
    End Sub

End Class
