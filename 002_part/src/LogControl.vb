''' <summary>
''' The log panel: lists the notices NoticeDispatcher passes on and keeps them in the log folder between starts
''' </summary>
Public Class LogControl
    Inherits UserControl
    Implements INoticeListener

    Private Const LogFileName As String = "notices.log"
    Private ReadOnly _list As New ListView()
    Private ReadOnly _notices As New List(Of Notice)()
    Private _overviewUpdated As EventHandler

    Public Sub New()
        _list.Dock = DockStyle.Fill
        _list.View = View.Details
        _list.FullRowSelect = True
        _list.Columns.Add("", 200)
        _list.Columns.Add("", 600)
        AddHandler _list.DoubleClick, AddressOf OnItemDoubleClick
        Controls.Add(_list)
    End Sub

    Public Sub AddOverviewUpdatedHandler(ByVal handler As EventHandler)
        _overviewUpdated = CType([Delegate].Combine(_overviewUpdated, handler), EventHandler)
    End Sub

    ''' <summary>
    ''' The number of notices that are active and not expired
    ''' </summary>
    Public Function GetStatus() As Integer
        Return _notices.FindAll(Function(n) n.IsActive AndAlso n.ExpiresAt > DateTime.Now).Count
    End Function

    Public Sub EnsureHandle()
        If Not IsHandleCreated Then CreateHandle()
    End Sub

    Public Overloads Sub Load(ByVal folder As String)
        Dim file As String = IO.Path.Combine(folder, LogFileName)
        If Not IO.File.Exists(file) Then Return
        For Each line As String In IO.File.ReadAllLines(file)
            Dim fields() As String = Array.ConvertAll(line.Split(ControlChars.Tab), AddressOf Uri.UnescapeDataString)
            If fields.Length < 5 Then Continue For
            Dim notice As New Notice(fields(0), CType(Integer.Parse(fields(1)), Severity), fields(2), fields(3))
            notice.Footer = fields(4)
            Add(notice)
        Next
    End Sub

    Public Sub Save(ByVal folder As String)
        If folder.Length > 0 Then IO.Directory.CreateDirectory(folder)
        Dim lines As New List(Of String)()
        For Each notice As Notice In _notices
            Dim fields() As String = {notice.Title, CInt(notice.Priority).ToString(), notice.Message, notice.Details, notice.Footer}
            lines.Add(String.Join(ControlChars.Tab, Array.ConvertAll(fields, Function(f) Uri.EscapeDataString(If(f, "")))))
        Next
        IO.File.WriteAllLines(IO.Path.Combine(folder, LogFileName), lines)
    End Sub

    Private Sub Add(ByVal notice As Notice)
        If InvokeRequired Then
            Invoke(New MethodInvoker(Sub() Add(notice)))
            Return
        End If
        _notices.Add(notice)
        _notices.Sort(New NoticePriorityComparer())
        ShowNotices()
    End Sub

    Private Sub ShowNotices()
        _list.Items.Clear()
        For Each notice As Notice In _notices
            Dim item As ListViewItem = _list.Items.Add(notice.Title)
            item.SubItems.Add(notice.Message)
            item.Tag = notice
        Next
        If _overviewUpdated IsNot Nothing Then _overviewUpdated(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Runs the notice's action; a notice whose first argument is a tool's type asks for that tool's view
    ''' </summary>
    Private Sub OnItemDoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        If _list.SelectedItems.Count = 0 Then Return
        Dim notice As Notice = CType(_list.SelectedItems(0).Tag, Notice)
        If notice.Action IsNot Nothing Then notice.Action.Invoke()
        If notice.Command IsNot Nothing Then notice.Command.Invoke(notice.Arguments)
        If notice.Arguments IsNot Nothing AndAlso notice.Arguments.Length > 0 AndAlso TypeOf notice.Arguments(0) Is Type Then
            LogService.RequestView(CType(notice.Arguments(0), Type))
        End If
    End Sub

    Private Sub OnNotice(ByVal notice As Notice) Implements INoticeListener.OnNotice
        Add(notice)
    End Sub

    Private Sub OnMessage(ByVal text As String) Implements INoticeListener.OnMessage
        Add(New Notice(text, Severity.Information, text, ""))
    End Sub

    Private Sub OnRefresh() Implements INoticeListener.OnRefresh
        If InvokeRequired Then
            Invoke(New MethodInvoker(AddressOf ShowNotices))
        Else
            ShowNotices()
        End If
    End Sub

    Private Sub OnDismiss(ByVal text As String) Implements INoticeListener.OnDismiss
        _notices.RemoveAll(Function(n) n.Message = text OrElse n.Title = text)
        OnRefresh()
    End Sub
End Class
