Public Class TmpProbe
    <Fact>
    Public Sub Build()
        RegistrySettings.Initialize("TestCompany", "TestProduct", Guid.Empty)
        ResourceImages.Initialize(GetType(Startup).Assembly, String.Empty, String.Empty)
        Dim t = GetType(Startup).Assembly.GetType("TweakPageFactory")
        Try
            Dim pages = t.GetMethod("BuildPages").Invoke(Nothing, New Object() {MakeSplash()})
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
            Throw
        End Try
    End Sub
    Shared Function MakeSplash() As SplashForm
        Dim f = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(SplashForm)), SplashForm)
        GetType(SplashForm).GetField("progressBar", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, New ProgressBar())
        Return f
    End Function
End Class
