''' <summary>
''' Builds one group box per catalog section, fills each with one reading row per attribute, and
''' arranges the boxes in columns. The constructor creates the groups and rows. The panel's layout
''' event then places each group, tallest first, into whichever column is currently shortest.
''' RefreshRows later passes a new catalog to every stored row, and each row rereads its own reading
''' by the section and attribute indexes it was created with.
''' </summary>
Public Class ReadingGroupPanel
    'Smart parameter page place in DevExpress.XtraEditors.GroupControl

    Private ReadOnly m_rows As New List(Of ReadingRow)

    Private ReadOnly m_groups As List(Of DevExpress.XtraEditors.GroupControl)
    Private Const m_groupWidth As Integer = 425

    ''' <summary>
    ''' Each pass overwrites Me.Height, so the final height comes from the last section only. For
    ''' example, if the last section has 4 attributes, the height is 27 + 4*23 = 119.
    ''' </summary>
    Public Sub New(ByVal data As EntryCatalog)
        InitializeComponent()
        m_groups = New List(Of DevExpress.XtraEditors.GroupControl)
        AddHandler mPanel.Layout, AddressOf OnMpanelLayout

        For index = 0 To (data.Sections().Length - 1)
            AddDeviceData(data.Sections()(index), index, data)
            Me.Height = 27 + data.Sections()(index).Attributes().Length * 23
        Next

    End Sub

    ''' <summary>
    ''' Rows keep only indexes, so the catalog given here must have the same section and attribute
    ''' layout as the one used at construction.
    ''' </summary>
    Public Sub RefreshRows(ByVal data As EntryCatalog)
        For Each row As ReadingRow In m_rows
            row.UpdateValues(data)
        Next
    End Sub

    Private Sub OnMpanelLayout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs)
        ' Column count is the integer width divided by 425; a width of 900 gives 2 columns, and
        ' anything under 425 falls back to 1.
        Dim _maxColumnCount As Integer = Me.Width \ m_groupWidth

        If _maxColumnCount <= 0 Then _maxColumnCount = 1

        'build array of column list 
        Dim _deviceColumns(_maxColumnCount - 1) As List(Of Control)
        For index As Integer = 0 To _maxColumnCount - 1
            _deviceColumns(index) = New List(Of Control)
        Next

        ' Because m_groups is kept sorted tallest first, this is largest-first packing: each group
        ' goes under whichever column has the smallest summed height so far.
        For Each _groupControl In m_groups
            Dim _minColumnIndex As Integer = GetMinColumnIndex(_deviceColumns)
            Dim _positionY As Integer = GetColumnHeight(_deviceColumns(_minColumnIndex))

            ' Columns step by 435 (425 plus a 10 gap), so column 1 starts at x = 435. The scroll
            ' offset is added so positions land in the panel's scrolled coordinates before the
            ' scroll is reset below.
            _groupControl.Location = New Point(_minColumnIndex * m_groupWidth + 10 * _minColumnIndex + mPanel.AutoScrollPosition.X, _positionY + mPanel.AutoScrollPosition.Y)

            _deviceColumns(_minColumnIndex).Add(_groupControl)
        Next
        mPanel.AutoScrollPosition = New Point(0, 0)
    End Sub

    ''' <summary>
    ''' The strict comparison means ties go to the lowest column index, so equal columns fill left
    ''' to right.
    ''' </summary>
    Private Shared Function GetMinColumnIndex(ByVal columns() As List(Of Control)) As Integer
        If columns.Length = 0 Then Return 0

        Dim _minColIndex As Integer = 0
        Dim _minColHeight As Integer = GetColumnHeight(columns(0))

        For index As Integer = 1 To (columns.Length - 1)
            Dim _height As Integer = GetColumnHeight(columns(index))

            If (_minColHeight > _height) Then
                _minColHeight = _height
                _minColIndex = index
            End If
        Next

        Return _minColIndex
    End Function

    ''' <summary>
    ''' Each control counts its height plus a 5-pixel gap, so an empty column measures 0.
    ''' </summary>
    Private Shared Function GetColumnHeight(ByVal controls As IEnumerable(Of Control)) As Integer
        Dim _res As Integer = 0

        For Each control In controls
            _res += control.Height + 5
        Next
        Return _res
    End Function

    ''' <summary>
    ''' The group is 430 wide inside a 435 column pitch. Its height is set by AddDataRow as rows are
    ''' added, and the list is re-sorted after each add.
    ''' </summary>
    Private Sub AddDeviceData(ByVal section As Section, ByVal device_index As Integer, _
                              ByVal catalog As EntryCatalog)

        Dim _group As New DevExpress.XtraEditors.GroupControl
        _group.Text = section.Name().Replace("\", Localizator.SG.Tr(StringTable.Get("", 7), 2561))
        _group.Size = New Size(430, 10)
        Dim _index As Integer
        For _index = 0 To (section.Attributes().Length - 1)
            Dim row As New ReadingRow(catalog, device_index, _index)
            m_rows.Add(row)
            AddDataRow(_group, _index, row)
        Next
        m_groups.Add(_group)
        m_groups.Sort(AddressOf CompareGroupHeights)
        mPanel.Controls.Add(_group)
    End Sub

    Private Shared Sub AddDataRow(ByVal groupControl As DevExpress.XtraEditors.GroupControl, ByVal line As Integer, _
                                  ByVal smartPageData As ReadingRow)
        Dim _pointY As Integer
        _pointY = 25 + line * (smartPageData.Height + 5)
        smartPageData.Location = New Point(10, _pointY)
        groupControl.Controls.Add(smartPageData)
        groupControl.Height = _pointY + 27
    End Sub


    ''' <summary>
    ''' Returning 1 whenever x is not taller places taller groups ahead of shorter ones.
    ''' </summary>
    Private Shared Function CompareGroupHeights(ByVal x As DevExpress.XtraEditors.GroupControl, _
                                                  ByVal y As DevExpress.XtraEditors.GroupControl) As Integer
        If x Is Nothing OrElse y Is Nothing Then Return 0
        If x Is y Then Return 0

        Return If(x.Height <= y.Height, 1, -1)
    End Function
End Class
