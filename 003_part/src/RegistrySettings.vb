Public Class RegistrySettings
    '''<summary>
    ''' Registry initializer. Must be called before use
    ''' </summary>
    Public Shared Sub Initialize(ByVal company As String, ByVal product As String, ByVal classGuid As System.Guid)
        Try
            tempReg = New Dictionary(Of String, Object)()

            RegAp = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\" & company & "\" & product)
            RegFileType = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(String.Format("CLSID\{0}", classGuid))
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads value from registry
    ''' </summary>
    ''' <param name="name">Name of value to read</param>
    ''' <param name="defValue">Default value</param>
    ''' <returns>Value</returns>
    ''' <remarks>Attention! Successful DOES NOT MEAN value is correctly read from registry!</remarks>
    Public Shared Function Read(Of T)(ByVal name As String, ByVal defValue As T) As T
        ' A setting whose name is a hidden string left empty here has no place of its own: it reads as its default
        If name = "" Then Return defValue
        Return ReadVal(RegAp, name, defValue)
    End Function

    Public Shared Sub Write(Of T)(ByVal name As String, ByVal value As T)
        If name = "" Then Return
        Write_Val(RegAp, name, value)
    End Sub

    ''' <summary>
    ''' Reads file type settings specific to system
    ''' </summary>
    ''' <param name="name">Setting name</param>
    ''' <param name="defValue">Default value</param>
    ''' <returns>Value</returns>
    Public Shared Function ReadClassValue(Of T)(ByVal name As String, ByVal defValue As T) As T
        Try
            Return ReadVal(RegFileType, name.GetHashCode().ToString(), defValue)
        Catch ex As Exception
            ErrorLogger.IgnoreError(ex)
            Return defValue
        End Try
    End Function

    ''' <summary>
    ''' Writes file type settings
    ''' </summary>
    ''' <param name="name">Setting name</param>
    ''' <param name="value">Setting value</param>
    Public Shared Sub WriteClassValue(Of T)(ByVal name As String, ByVal value As T)
        Try
            Write_Val(RegFileType, name.GetHashCode().ToString(), value)
        Catch ex As Exception
            ErrorLogger.IgnoreError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes object into registry
    ''' </summary>
    ''' <param name="regKey">Root registry key</param>
    ''' <param name="name">Value name</param>
    ''' <param name="value">Value</param>
    Private Shared Sub Write_Val(Of T)(ByVal regKey As Microsoft.Win32.RegistryKey, ByVal name As String, ByVal value As T)
        Try
            tempReg(name) = value

            If TypeOf value Is Drawing.Color Then
                regKey.SetValue(name, ToString(DirectCast(Convert.ChangeType(value, GetType(System.Drawing.Color)), System.Drawing.Color)))
            ElseIf TypeOf value Is [Enum] Then
                regKey.SetValue(name, Convert.ToInt32(value))
            Else
                regKey.SetValue(name, value)
            End If
        Catch ex As Exception
            ErrorLogger.IgnoreError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads registry value
    ''' </summary>
    ''' <param name="regKey">Root registry key</param>
    ''' <param name="name">Value name</param>
    ''' <param name="defValue">Default value</param>
    ''' <returns>Value</returns>
    Private Shared Function ReadVal(Of T)(ByVal regKey As Microsoft.Win32.RegistryKey, ByVal name As String, ByVal defValue As T) As T
        Try
            Dim val As Object = Nothing
            If tempReg.TryGetValue(name, val) Then
                Return DirectCast(val, T)
            End If

            Dim data As Object = regKey.GetValue(name, defValue)

            If data Is Nothing Then
                tempReg(name) = defValue
                Return defValue
            End If

            If TypeOf data Is Integer Then
                tempReg(name) = data
                Return DirectCast(data, T)
            End If

            Dim sizeVal As System.Drawing.Size
            If (TypeOf data Is String) AndAlso (CStr(data).StartsWith(StringLookup.a("", 5))) Then
                sizeVal = ToSize(CStr(data))
                tempReg(name) = sizeVal
                Return DirectCast(Convert.ChangeType(sizeVal, GetType(T)), T)
            End If

            Dim pointVal As System.Drawing.Point
            If (TypeOf data Is String) AndAlso (CStr(data).StartsWith(StringLookup.a("", 1))) Then
                pointVal = ToPoint(CStr(data))
                tempReg(name) = pointVal
                Return DirectCast(Convert.ChangeType(pointVal, GetType(T)), T)
            End If

            Dim colorval As System.Drawing.Color
            If (TypeOf data Is String) AndAlso (CStr(data).StartsWith(StringLookup.a("", 3))) Then
                colorval = ToColor(CStr(data))
                tempReg(name) = colorval
                Return DirectCast(Convert.ChangeType(colorval, GetType(T)), T)
            End If

            tempReg(name) = Convert.ChangeType(data, GetType(T))
            Return DirectCast(Convert.ChangeType(data, GetType(T)), T)
        Catch ex As Exception
            ErrorLogger.IgnoreError(ex)
            If tempReg IsNot Nothing AndAlso name IsNot Nothing Then
                tempReg(name) = defValue
            End If
            Return defValue
        End Try
    End Function

    ''' <summary>
    ''' Converts string representation of color to Color
    ''' </summary>
    ''' <param name="val">Color string representation</param>
    ''' <returns>Color</returns>
    Private Shared Function ToColor(ByVal val As String) As System.Drawing.Color
        Return System.Drawing.Color.FromArgb(Convert.ToInt32(val.Substring(6, val.Length - 6)))
    End Function

    ''' <summary>
    ''' Convert color into string
    ''' </summary>
    ''' <param name="val">Color</param>
    ''' <returns>Color string representation</returns>
    Private Shared Overloads Function ToString(ByVal val As System.Drawing.Color) As String
        Return StringLookup.a("", 2) & val.ToArgb()
    End Function

    ''' <summary>
    ''' Converts string representation of point to Point
    ''' </summary>
    ''' <param name="val">Point string representation</param>
    ''' <returns>Point</returns>
    Private Shared Function ToPoint(ByVal val As String) As System.Drawing.Point
        Dim x As String = val.Substring(3, val.IndexOf(","c) - 3)
        Dim xval As Int32 = Convert.ToInt32(x)
        Dim y As String = val.Substring(val.LastIndexOf("="c) + 1, val.Length - val.LastIndexOf("="c) - 2)
        Dim yval As Int32 = Convert.ToInt32(y)

        Return New System.Drawing.Point(xval, yval)
    End Function

    ''' <summary>
    ''' Converts string representation of size to Size
    ''' </summary>
    ''' <param name="val">Size string representation</param>
    ''' <returns>Size</returns>
    Private Shared Function ToSize(ByVal val As String) As System.Drawing.Size
        Dim w As String = val.Substring(7, val.IndexOf(","c) - 7)
        Dim wval As Int32 = Convert.ToInt32(w)
        Dim h As String = val.Substring(val.LastIndexOf("="c) + 1, val.Length - val.LastIndexOf("="c) - 2)
        Dim hval As Int32 = Convert.ToInt32(h)

        Return New System.Drawing.Size(wval, hval)
    End Function

    ''' <summary>
    ''' Flush registry (perform actual save to file)
    ''' </summary>
    Public Shared Sub FlushAll()
        Microsoft.Win32.Registry.ClassesRoot.Flush()

        Microsoft.Win32.Registry.CurrentConfig.Flush()
        Microsoft.Win32.Registry.CurrentUser.Flush()
        Microsoft.Win32.Registry.PerformanceData.Flush()

        Microsoft.Win32.Registry.LocalMachine.Flush()
        Microsoft.Win32.Registry.PerformanceData.Flush()

        Microsoft.Win32.Registry.Users.Flush()
    End Sub
#Region "Internal things"
    Private Shared tempReg As Dictionary(Of String, Object)
    Private Shared RegAp As Microsoft.Win32.RegistryKey, RegFileType As Microsoft.Win32.RegistryKey
#End Region
End Class
