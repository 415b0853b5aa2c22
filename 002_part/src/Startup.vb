''' <summary>
''' The program's start
''' </summary>
Public Module Startup
    Public StartTime As DateTime

    <STAThread()> _
    Public Sub Main()
        StartTime = DateTime.Now
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        ErrorLogger.Configure(ProductInfo.ProductName, ProductInfo.DataFolder & ProductInfo.ProductCode & ".log")
        RegistrySettings.Initialize(ProductInfo.CompanyName, ProductInfo.ProductName, ProductInfo.ProductId)
        ResourceImages.Initialize(GetType(Startup).Assembly, String.Empty, String.Empty)
        MessageBoxHelper.SetTitle(ProductInfo.FullProductName)

        Dim splash As New SplashForm()
        splash.ShowWhileRunning(Nothing, Sub()
                                         End Sub)
    End Sub
End Module
