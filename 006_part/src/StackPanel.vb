''' <summary>
''' Stacks BaseUserControl rows vertically under a caption label, PaddingY pixels apart, and paints
''' a shared watermark in the bottom-right corner. A constructor or SetItems supplies the rows, then
''' positions them, adds them to Controls and subscribes to their resize, toggle and collapse
''' events. When a row resizes or toggles, IsBusy is set and only the rows below it move. IsBusy is
''' cleared when a collapse completes. ActivateItems initializes each IIconEditor row once, and
''' RefreshItems walks every row's control tree, calling RefreshValue on each IRefreshable control.
''' </summary>
Public Class StackPanel
    Inherits UserControl
    Implements IIconEditor

    Private Const PaddingY As Integer = 2
    ''' <summary>
    ''' Loaded once for all instances. It stays Nothing if the resource is missing or loading
    ''' throws, and then PaintWatermark draws nothing.
    ''' </summary>
    Private Shared ReadOnly Watermark As Image
    Private _rows As List(Of BaseUserControl)

    Private Shared ReadOnly WatermarkHeight As Integer
    Private Shared ReadOnly WatermarkWidth As Integer

    Public Property IsInitialized As Boolean Implements IIconEditor.IsInitialized

    Shared Sub New()
        Try
            Watermark = ResourceImages.GetImage("watermarkingpanel.png")
            If Watermark IsNot Nothing Then
                WatermarkHeight = Watermark.Height
                WatermarkWidth = Watermark.Width
            End If
        Catch ex As Exception
            ' Logged and swallowed, so the shared initializer does not throw and the type stays
            ' usable without a watermark.
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    Public Sub New()
        Try
            InitializeComponent()
            lblCaption.BackColor = ProductInfo.BackgroundColor
            lblCaption.ForeColor = ProductInfo.ForeColor
            AddHandler Paint, AddressOf PaintWatermark
            AutoScroll = True
            SetLanguage()
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
            ' Logged and then rethrown, so the caller gets the failure instead of a half-built
            ' panel.
            Throw
        End Try
    End Sub

    Private Sub SetLanguage() Implements IIconEditor.ApplyLocalization
        lblFails.Text = Localizator.SG.Tr("Panel is read only", 1190, New Object() {})
    End Sub


    Private Sub PaintWatermark(sender As Object, e As PaintEventArgs)
        If Watermark Is Nothing Then
            Return
        End If
        ' Placed from the current size: a 400x300 panel with a 100x50 watermark draws it at (300,
        ' 250).
        e.Graphics.DrawImage(Watermark, Width - WatermarkWidth, Height - WatermarkHeight)
    End Sub


    ''' <summary>
    ''' Runs the parameterless constructor first, then sets the caption and hands the rows to
    ''' SetItems.
    ''' </summary>
    Private Sub New(caption As String, ParamArray rows As BaseUserControl())
        Me.New()
        Try
            HeaderText = caption
            ErrorLogger.LogMessage(Localizator.SG.Tr("Creating implementation control: ", 1189, New Object() {}) & caption)
            SetItems(rows)
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
            Throw
        End Try
    End Sub

    Public Sub New(ParamArray rows As BaseUserControl())
        Me.New()
        Try
            _rows = New List(Of BaseUserControl)
            ' A null ParamArray leaves the list empty, so InitializeControls still runs, with no
            ' rows.
            If rows IsNot Nothing Then
                For Each row As BaseUserControl In rows
                    _rows.Add(row)
                Next
            End If
            Me.InitializeControls()
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
            Throw
        End Try
    End Sub

    Public Property HeaderText As String
        Get
            Return lblCaption.Text
        End Get
        Set(value As String)
            lblCaption.Text = value
        End Set
    End Property

    Public ReadOnly Property Items As BaseUserControl()
        Get
            ' Returns an array copy of the list, or Nothing before any rows have been set.
            If _rows IsNot Nothing Then
                Return _rows.ToArray()
            End If
            Return Nothing
        End Get
    End Property

    Public Sub SetItems(ParamArray rows As BaseUserControl())
        ' Each call builds a new list and runs InitializeControls for these rows.
        _rows = New List(Of BaseUserControl)
        For Each row As BaseUserControl In rows
            _rows.Add(row)
        Next
        Me.InitializeControls()
    End Sub

    Private Sub ArrangeControlGroups()
        ' Rows start 4 pixels below the caption, and each next Y is the previous Y plus the row
        ' height plus PaddingY. A caption 20 high with rows 50 and 30 high gives Y 24, 76 and 108.
        Dim location As New Point(0, lblCaption.Height + 4)
        lblCaption.Location = New Point(1, 0)
        lblCaption.Width = Width - 1

        If _rows IsNot Nothing Then
            For Each row As BaseUserControl In _rows
                row.Location = location
                location = New Point(location.X, location.Y + row.Size.Height + StackPanel.PaddingY)
                row.Size = New Size(Width, row.Size.Height)
                row.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
            Next

            ' A single row that reports FillsPanel is docked to fill the panel instead of keeping
            ' its computed size.
            If _rows.Count = 1 AndAlso _rows(0).FillsPanel Then
                _rows(0).Dock = DockStyle.Fill
            End If
        End If
    End Sub

    Private Sub InitializeControls()
        ' Layout runs before the rows are added to Controls and before their events are
        ' subscribed.
        ArrangeControlGroups()

        For Each row As BaseUserControl In _rows
            Controls.Add(row)
        Next

        For Each row As BaseUserControl In _rows
            AddHandler row.Resized, AddressOf GroupSizeChanged
            AddHandler row.ToggleStateChanged, AddressOf GroupToggleStateChanged
        Next

        For Each row As BaseUserControl In _rows
            AddHandler row.CollapsedByStateChange, AddressOf OnControlGroupCollapsedByChangingCollapsedState
            AddHandler row.CollapseCompleted, AddressOf OnControlGroupCollapsed
        Next

    End Sub


    Private Sub GroupSizeChanged(sender As Object, e As EventArgs)
        IsBusy = True
        ArrangeControlGroups(DirectCast(sender, BaseUserControl))
    End Sub

    ''' <summary>
    ''' Moves only the rows after item, each to its predecessor's bottom plus PaddingY, while item
    ''' and the rows above keep their places. The loop runs in list order, so each moved row uses
    ''' its predecessor's already updated position.
    ''' </summary>
    Private Sub ArrangeControlGroups(item As BaseUserControl)
        For Each row As BaseUserControl In _rows
            If _rows.IndexOf(row) > _rows.IndexOf(item) Then
                Dim rowLocation As Point = row.Location
                Dim x As Integer = rowLocation.X
                Dim prevRow = _rows(_rows.IndexOf(row) - 1)
                Dim y As Integer = prevRow.Location.Y + prevRow.Size.Height
                row.Location = New Point(x, y + PaddingY)
            End If
        Next
    End Sub

    Private Sub GroupToggleStateChanged(sender As Object, e As EventArgs)
        IsBusy = True
        ' When the flag is set, every expanded row is collapsed before the rows below the sender
        ' are moved.
        If ScrollControlGroupsBackByCollapse Then
            CollapseExpandControlGroups()
        End If
        ArrangeControlGroups(DirectCast(sender, BaseUserControl))
    End Sub

    Public Event ContentChanged As EventHandler(Of ItemEventArgs)

    Private Sub OnControlGroupCollapsedByChangingCollapsedState(sender As Object, e As EventArgs)
        ' Raised with the collapsing row as sender. IsBusy is then cleared and every row, the
        ' sender included, is notified.
        RaiseEvent ContentChanged(sender, New ItemEventArgs())

        IsBusy = False

        For Each group As BaseUserControl In _rows
            group.PerformOnControlCollapsedByChangingCollapsedState()
        Next

    End Sub

    Private Sub OnControlGroupCollapsed(sender As Object, e As EventArgs)
        ' Clears the busy flag that GroupSizeChanged or GroupToggleStateChanged set.
        IsBusy = False
    End Sub

    Private Property ScrollControlGroupsBackByCollapse As Boolean

    Private Sub CollapseExpandControlGroups()
        For Each row As BaseUserControl In _rows
            If Not row.IsCollapsed Then
                row.Collapse()
            End If
        Next
    End Sub

    Public Property IsBusy As Boolean

    Private Sub StackPanel_SizeChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub StackPanel_Resize(sender As Object, e As EventArgs)
        ' Keeps the caption as wide as the panel on each resize.
        lblCaption.Size = New Size(Width, lblCaption.Height)
    End Sub

    Public Property IsActivated As Boolean

    Public Overridable Sub ActivateItems() Implements IIconEditor.Init
        ' Runs once per panel, because IsActivated is set only after the loop. Rows already marked
        ' IsInitialized are skipped, and rows that are not IIconEditor are left alone.
        If Me.IsActivated Then Return
        For Each row As BaseUserControl In _rows
            Dim initObject = TryCast(row, IIconEditor)
            If initObject IsNot Nothing Then
                If initObject.IsInitialized = True Then
                    Continue For
                End If
                initObject.Init()
                ' The panel marks the row itself once Init returns. If Init throws, the row stays
                ' unmarked and IsActivated stays False, so a later call retries.
                initObject.IsInitialized = True
            End If
        Next
        Me.IsActivated = True
    End Sub


    Public Sub RefreshItems()
        For Each row As BaseUserControl In _rows
            RefreshValueRecursively(row)
        Next
    End Sub

    Private Shared Sub RefreshValueRecursively(c As Control)
        ' Depth-first: a control refreshes before its children, so a nested IRefreshable is
        ' reached even when its parent is not one.
        Dim refreshable As Interfaces.IRefreshable = TryCast(c, Interfaces.IRefreshable)

        If refreshable IsNot Nothing Then
            refreshable.RefreshValue()
        End If

        For Each childControl As Control In c.Controls
            RefreshValueRecursively(childControl)
        Next
    End Sub
End Class
