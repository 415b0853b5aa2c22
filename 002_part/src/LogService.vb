''' <summary>
''' Runs the news check that feeds the log panel, and passes on requests to show a tool's view
''' </summary>
Public Class LogService
    Private Shared _worker As Threading.Thread
    Private Shared _viewRequested As EventHandler

    ''' <summary>
    ''' Starts the news check in the background; its server is the NewsUrl setting
    ''' </summary>
    Public Shared Sub Start()
        If _worker IsNot Nothing AndAlso _worker.IsAlive Then Return
        _worker = New Threading.Thread(AddressOf CheckNews)
        _worker.IsBackground = True
        _worker.Start()
    End Sub

    Public Shared Sub [Stop]()
        If _worker IsNot Nothing AndAlso _worker.IsAlive Then _worker.Abort()
        _worker = Nothing
    End Sub

    Public Shared Sub AddViewRequestedHandler(ByVal handler As EventHandler)
        _viewRequested = CType([Delegate].Combine(_viewRequested, handler), EventHandler)
    End Sub

    ''' <summary>
    ''' Asks the main window to show the tool whose view has this type
    ''' </summary>
    Public Shared Sub RequestView(ByVal viewType As Type)
        If _viewRequested IsNot Nothing Then _viewRequested(viewType, EventArgs.Empty)
    End Sub

    Private Shared Sub CheckNews()
        Try
            Dim checker As New UpdateChecker(ProductInfo.CompanyUrl, Not ProductInfo.IsDemoMode, ProductInfo.ProductCode,
                                             Configuration.ConfigurationManager.AppSettings("NewsUrl"), ProductInfo.VersionNumber,
                                             Globalization.CultureInfo.CurrentUICulture.Name)
            checker.CheckForUpdates()
        Catch ex As Threading.ThreadAbortException
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub
End Class
