''' <summary>
''' Notice passed to listeners
''' </summary>
Public Class Notice

#Region "Public Fields"
    Public Title As String
    Public Priority As Severity
    Public Message As String
    Public Details As String
    Public Footer As String
    ''' <summary>
    ''' Set by the MethodInvoker constructors and by LinkNotice, while the command constructor
    ''' leaves it Nothing.
    ''' </summary>
    Public Action As System.Windows.Forms.MethodInvoker
    ''' <summary>
    ''' Set only by the first constructor, together with Arguments, and when no extra arguments are
    ''' given the ParamArray yields an empty array rather than Nothing.
    ''' </summary>
    Public Command As NoticeCommand
    Public Arguments() As Object
    ''' <summary>
    ''' No constructor changes this, so only a direct assignment does.
    ''' </summary>
    Public IsDismissible As Boolean = True
    ''' <summary>
    ''' Only the seven-argument MethodInvoker constructor and LinkNotice set this, and the other
    ''' constructors keep it True.
    ''' </summary>
    Public IsActive As Boolean = True
    ''' <summary>
    ''' Stays at DateTime.MaxValue unless assigned, as LinkNotice does from its expiresAt argument.
    ''' </summary>
    Public ExpiresAt As DateTime = DateTime.MaxValue
#End Region

#Region "Constructors"
    Sub New(ByVal title As String, ByVal priority As Severity, ByVal message As String, ByVal details As String, ByVal footer As String, ByVal command As NoticeCommand, ByVal ParamArray arguments() As Object)
        Me.Title = title
        Me.Priority = priority
        Me.Message = message
        Me.Details = details
        Me.Footer = footer
        Me.Command = command
        Me.Arguments = arguments
    End Sub

    Sub New(ByVal title As String, ByVal priority As Severity, ByVal message As String, ByVal details As String, ByVal footer As String, ByVal showAction As System.Windows.Forms.MethodInvoker)
        Me.Title = title
        Me.Priority = priority
        Me.Message = message
        Me.Details = details
        Me.Footer = footer
        Me.Action = showAction
    End Sub

    Sub New(ByVal title As String, ByVal priority As Severity, ByVal message As String, ByVal details As String, ByVal footer As String, ByVal showAction As System.Windows.Forms.MethodInvoker, ByVal isActive As Boolean)
        Me.Title = title
        Me.Priority = priority
        Me.Message = message
        Me.Details = details
        Me.Footer = footer
        Me.Action = showAction
        Me.IsActive = isActive
    End Sub

    ''' <summary>
    ''' Lets subclasses such as LinkNotice assign the public fields themselves, with every field
    ''' keeping its declared default.
    ''' </summary>
    Protected Sub New()
    End Sub

    ''' <summary>
    ''' Sets neither Action nor Command, so both remain Nothing.
    ''' </summary>
    Sub New(ByVal title As String, ByVal priority As Severity, ByVal message As String, ByVal details As String)
        Me.Title = title
        Me.Priority = priority
        Me.Message = message
        Me.Details = details
    End Sub
#End Region

End Class
