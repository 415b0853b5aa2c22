''' <summary>
''' Receives what NoticeDispatcher passes on: a notice, a text message, a general notification and a dismissal
''' </summary>
Public Interface INoticeListener
    Sub OnNotice(ByVal notice As Notice)
    Sub OnMessage(ByVal text As String)
    Sub OnRefresh()
    Sub OnDismiss(ByVal text As String)
End Interface

''' <summary>
''' Priority of a notice; higher values come first
''' </summary>
Public Enum Severity As Integer
    Information = 0
End Enum

''' <summary>
''' Command a notice runs with its arguments
''' </summary>
Public Delegate Sub NoticeCommand(ByVal arguments() As Object)
