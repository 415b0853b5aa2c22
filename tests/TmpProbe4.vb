Public Class TmpProbe4
    <Fact>
    Public Sub Smart()
        RegistrySettings.Initialize("TestCompany", "TestProduct", Guid.Empty)
        ResourceImages.Initialize(GetType(Startup).Assembly, String.Empty, String.Empty)
        Dim t = GetType(Startup).Assembly.GetType("TweakPageFactory")
        Dim pages = CType(t.GetMethod("BuildPages").Invoke(Nothing, New Object() {TmpProbe.MakeSplash()}), ToolRibbonPage())
        Dim mft = GetType(Startup).Assembly.GetType("MainForm")
        Dim mf = CType(Activator.CreateInstance(mft, New Object() {pages}), Form)
        Dim h = mf.Handle
        Application.DoEvents()
        Console.WriteLine("before " & pages(0).Items.Count)
        mft.GetMethod("LoadSmartInfo", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(mf, Nothing)
        Application.DoEvents()
        Console.WriteLine("after " & pages(0).Items.Count)
        Dim rc = CType(mft.GetField("RibbonControl1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(mf), Control)
        For Each c As Control In rc.Controls
            Dim ts = CType(c, ToolStrip)
            Console.WriteLine("strip " & ts.Items.Count & " visible=" & ts.Visible)
            For Each it As ToolStripItem In ts.Items
                Console.WriteLine("   " & it.GetType().Name & " '" & it.Text & "' " & it.Size.ToString() & " vis=" & it.Visible & " avail=" & it.Available)
            Next
        Next
    End Sub
End Class
