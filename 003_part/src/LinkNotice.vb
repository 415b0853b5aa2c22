''' <summary>
''' Notice whose action opens a link
''' </summary>
Public Class LinkNotice
    Inherits Notice

    ''' <summary>
    ''' Runs as the notice's Action, and any text that is not an absolute http or https URI is
    ''' ignored without a message.
    ''' </summary>
    Private Sub ShowLink()
        Dim target As Uri = Nothing
        If Not Uri.TryCreate(_link, UriKind.Absolute, target) Then
            Return
        End If

        If target.Scheme <> Uri.UriSchemeHttp AndAlso target.Scheme <> Uri.UriSchemeHttps Then
            Return
        End If

        ' Starts the process named iexplore, passing the normalized absolute URI as its argument.
        Diagnostics.Process.Start("iexplore", target.AbsoluteUri)
    End Sub

    Sub New(ByVal title As String, ByVal priority As Severity, ByVal message As String, ByVal details As String, _
        ByVal link As String, ByVal footer As String, ByVal isActive As Boolean, ByVal expiresAt As DateTime)
        Me.ExpiresAt = expiresAt
        Me.Title = title
        Me.Priority = priority
        Me.Message = message
        Me.Details = details
        Me.Footer = footer
        Me.IsActive = isActive
        ' The delegate reads _link only when it is invoked, so assigning _link after this line
        ' still takes effect.
        Me.Action = New System.Windows.Forms.MethodInvoker(AddressOf ShowLink)
        _link = link
    End Sub

    Private ReadOnly _link As String
End Class
