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

        Dim pages As ToolRibbonPage() = Nothing
        Dim splash As New SplashForm()
        splash.ShowWhileRunning(Nothing, Sub() pages = TweakPageFactory.BuildPages(splash))
        If pages Is Nothing Then Return
        Application.Run(New MainForm(pages))
    End Sub
End Module
