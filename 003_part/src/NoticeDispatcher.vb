''' <summary>
''' Static handler for passing notices to listeners
''' </summary>
Public Class NoticeDispatcher
    ''' <summary>
    ''' Registered listeners
    ''' </summary>
    Private Shared ReadOnly _listeners As List(Of INoticeListener)

    Shared Sub New()
        _listeners = New List(Of INoticeListener)()
    End Sub

    ''' <summary>
    ''' Dispatches notice to listeners
    ''' </summary>
    ''' <param name="notice">Notice</param>
    Public Shared Sub Notify(ByVal notice As Notice)
        Try
            For Each listener As INoticeListener In _listeners.ToArray()
                listener.OnNotice(notice)
            Next
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Dispatches text message to listeners
    ''' </summary>
    ''' <param name="text">Message</param>
    Public Shared Sub NotifyMessage(ByVal text As String)
        Try
            For Each listener As INoticeListener In _listeners.ToArray()
                listener.OnMessage(text)
            Next
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Notifies all listeners
    ''' </summary>
    Public Shared Sub NotifyAll()
        Try
            For Each listener As INoticeListener In _listeners.ToArray()
                listener.OnRefresh()
            Next
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds listener
    ''' </summary>
    ''' <param name="listener">Listener to add</param>
    Public Shared Sub AddListener(ByVal listener As INoticeListener)
        Try
            _listeners.Add(listener)
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Removes listener
    ''' </summary>
    ''' <param name="listener">Listener to remove</param>
    Public Shared Sub RemoveListener(ByVal listener As INoticeListener)
        Try
            _listeners.Remove(listener)
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes message dismissal to listeners
    ''' </summary>
    ''' <param name="text">Message</param>
    Public Shared Sub DismissMessage(ByVal text As String)
        Try
            For Each listener As INoticeListener In _listeners.ToArray()
                listener.OnDismiss(text)
            Next
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub
End Class
