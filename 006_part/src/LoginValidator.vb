''' <summary>
''' The activation check HelpDialog calls: asks the activation server (the ActivationUrlFormat setting, else
''' ProductInfo's address) whether the user name and order id activate this machine
''' </summary>
Public Class LoginValidator

    ''' <summary>
    ''' Set once the activation server has accepted a key
    ''' </summary>
    Public Shared b As Boolean

    ''' <summary>
    ''' True when the activation server answers the request with success; a refusal or no answer is False
    ''' </summary>
    Public Shared Function a(ByVal user As String, ByVal key As String) As Boolean
        Dim format As String = If(Configuration.ConfigurationManager.AppSettings("ActivationUrlFormat"), ProductInfo.ActivationUrlFormat)
        Dim url As String = String.Format(format, ProductInfo.ProductCode, Uri.EscapeDataString(user), Uri.EscapeDataString(key),
                                          Uri.EscapeDataString(MachineIdentity.MachineId), Uri.EscapeDataString(Environment.MachineName))
        Try
            Using response As Net.HttpWebResponse = CType(Net.WebRequest.Create(url).GetResponse(), Net.HttpWebResponse)
                Return response.StatusCode = Net.HttpStatusCode.OK
            End Using
        Catch ex As Net.WebException
            If ex.Response IsNot Nothing Then ex.Response.Close()
            ErrorLogger.LogToEventLog(ex)
            Return False
        End Try
    End Function

End Class
