''' <summary>
''' A captioned group of tweak controls, laid out in columns
''' </summary>
Public Class ConfigEntry
    Inherits BaseUserControl

    Private Const DefaultColumnWidth As Integer = 300
    Private Const RowSpacing As Integer = 4
    Private ReadOnly _columnWidth As Integer
    Private ReadOnly _columns As Integer

    Public Sub New(ByVal caption As String, ByVal ParamArray items As Control())
        Me.New(DefaultColumnWidth, 0, caption, items)
    End Sub

    Public Sub New(ByVal columnWidth As Integer, ByVal caption As String, ByVal items As Control())
        Me.New(columnWidth, 0, caption, items)
    End Sub

    Public Sub New(ByVal caption As String, ByVal columns As Integer, ByVal items As Control())
        Me.New(DefaultColumnWidth, columns, caption, items)
    End Sub

    Private Sub New(ByVal columnWidth As Integer, ByVal columns As Integer, ByVal caption As String, ByVal items As Control())
        _columnWidth = columnWidth
        _columns = If(columns > 0, columns, Math.Max(1, (2 * DefaultColumnWidth) \ columnWidth))
        HeaderLabel.Text = caption
        For Each item As Control In items
            Controls.Add(item)
        Next
        Width = _columnWidth * _columns
        ArrangeControls()
    End Sub

    ''' <summary>
    ''' Places the controls row by row under the header, one per column
    ''' </summary>
    Private Sub ArrangeControls()
        Dim top As Integer = HeaderLabel.Height + RowSpacing
        Dim rowHeight As Integer = 0
        Dim column As Integer = 0
        For Each item As Control In Controls
            If item Is HeaderLabel Then Continue For
            item.Location = New Point(column * _columnWidth + RowSpacing, top)
            item.Width = _columnWidth - 2 * RowSpacing
            rowHeight = Math.Max(rowHeight, item.Height)
            column += 1
            If column = _columns Then
                top += rowHeight + RowSpacing
                rowHeight = 0
                column = 0
            End If
        Next
        Height = top + rowHeight + RowSpacing
    End Sub
End Class
