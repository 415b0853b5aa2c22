' Fills a ListView with the machine's Windows services and keeps their rows up to date.
' PopulateServiceList gets every service from ServiceController, then reads each service's Start
' and ImagePath values from its key under HKLM\SYSTEM\CurrentControlSet\Services. It turns the
' numeric start type and the status enum into localized captions through Localizator.SG.Tr.
' FillOneServiceState later refreshes the status column of a single row. SetRun maps a start-type
' caption back to an AppConstants.ServiceScope and requests the change; its disabled and manual
' keys are the same ones PopulateServiceList writes.
Imports System.Windows.Forms
Imports System.Drawing
Imports Microsoft.Win32
Imports System.ServiceProcess


Partial Public Class FileListLoader

    Private _sourceItems As Object
    Private _currentItem As Object

    ''' <summary>
    ''' Builds a five-column row from text that is already formatted; an empty state or one of the
    ''' two known Russian states is replaced by its localized caption, and any other state is kept
    ''' as given.
    ''' </summary>
    Private Sub AddServiceRow(ByVal list As ListView, ByVal serviceName As String, ByVal startType As String, ByVal state As String, ByVal description As String) 'adding services action

        Dim columns() As String = {"", "", "", "", ""}

        Select Case state
            Case ""
                state = Localizator.SG.Tr("Отключена", 2569)

            Case "Отключена"
                state = Localizator.SG.Tr("Отключена", 2568)

            Case "Запущена"
                state = Localizator.SG.Tr("Запущена", 2570)

        End Select

        columns(0) = serviceName
        columns(1) = startType
        columns(2) = state
        columns(3) = description

        Dim item As New System.Windows.Forms.ListViewItem(columns)

        ' A row whose start type equals the localized automatic caption is shown checked; column 4
        ' is cleared either way.
        If startType = Localizator.SG.Tr("Автоматически", 1779) Then
            item.Checked = True
            item.SubItems.Item(4).Text = ""
        Else
            item.SubItems.Item(4).Text = ""
        End If

        If state = "" Then
            item.ForeColor = Color.Maroon
        Else
            item.ForeColor = Color.Navy
        End If

        list.Items.Add(item)
    End Sub

    Public Sub PopulateServiceList(ByVal list As ListView, ByVal images As ImageList)
        Dim services() As System.ServiceProcess.ServiceController
        Dim item As System.Windows.Forms.ListViewItem

        ' The rows are rebuilt from scratch on each call, and BeginUpdate and EndUpdate bracket
        ' the loop so the list redraws only once.
        services = System.ServiceProcess.ServiceController.GetServices
        list.SmallImageList = images
        list.BeginUpdate()
        list.Items.Clear()

        Dim icon As Image = ResourceImages.GetImage("running.png")
        ' The icon is appended to the caller's ImageList on every call, so the image list grows by
        ' one each time the list is filled.
        If icon IsNot Nothing Then images.Images.Add(icon)

        For Each service In services
            Try

                item = New ListViewItem(service.DisplayName, 0)     'building list of services
                item.SubItems.Add(FileListLoader.GetStatusText(service.Status))        'state of service
                ' A missing Start value falls back to 3. If the key itself is missing, GetValue
                ' returns Nothing and CDbl fails. The comparisons below map 2 to automatic, 4 to
                ' disabled and 3 to manual; for example, Start = 4 gives |4 − 2| = 2, then |4 − 4|
                ' = 0, so the disabled caption. Any other number is shown as is.
                Dim StartUpType As String = CStr(Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & service.ServiceName, "Start", 3))

                If Math.Abs(CDbl(StartUpType) - 2) < 0.01 Then

                    item.SubItems.Add(Localizator.SG.Tr("Автоматически", 1777))

                Else

                    If Math.Abs(CDbl(StartUpType) - 4) < 0.01 Then
                        item.SubItems.Add(Localizator.SG.Tr("Отключена", 1779))
                    Else

                        If Math.Abs(CDbl(StartUpType) - 3) < 0.01 Then
                            item.SubItems.Add(Localizator.SG.Tr("Вручную", 1778))
                        Else
                            item.SubItems.Add(StartUpType)
                        End If
                    End If
                End If
                ' A missing ImagePath falls back to the localized no-description text, which is
                ' then passed to the path resolver and the file-date lookup as if it were a real
                ' path.
                Dim imagePath As String = CStr(Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & service.ServiceName, "ImagePath", Localizator.SG.Tr("Описание отсутствует", 1237)))
                item.SubItems.Add(imagePath)        ' getting the service's binary path
                item.SubItems.Add(FileListLoader.GetFileDate(ExecutablePathResolver.ResolveExecutablePath(imagePath)))

                Me.AddServiceSubItems(item, service)
                item.SubItems.Add("")
                ' Points the row at the last image in the list, which is the icon just added when
                ' it was found; this overrides the index 0 set in the constructor.
                item.ImageIndex = images.Images.Count - 1
                list.Items.Add(item)

            Catch ex As Exception
                ErrorLogger.LogToEventLog(ex)
            End Try
        Next


        list.EndUpdate()
    End Sub

    ''' <summary>
    ''' Status values not listed here give an empty string.
    ''' </summary>
    Public Shared Function GetStatusText(ByVal status As System.ServiceProcess.ServiceControllerStatus) As String

        Select Case status
            Case ServiceControllerStatus.Paused
                Return Localizator.SG.Tr("Отключена", 2568)
            Case ServiceControllerStatus.Running
                Return Localizator.SG.Tr("Запущена", 2569)
            Case ServiceControllerStatus.Stopped
                Return Localizator.SG.Tr("Остановлена", 2570)
            Case ServiceControllerStatus.ContinuePending
                Return Localizator.SG.Tr("ожидает перезапуска", 2571)
            Case ServiceControllerStatus.PausePending
                Return Localizator.SG.Tr("ожидает приостановки", 2572)
            Case ServiceControllerStatus.StartPending
                Return Localizator.SG.Tr("ожидает запуска", 2573)
            Case ServiceControllerStatus.StopPending
                Return Localizator.SG.Tr("ожидает остановки", 2574)
            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Shows the service's current status in its row (column 1)
    ''' </summary>
    ''' <param name="item">The service's row (its text is the display name)</param>
    ''' <param name="machineName">The computer, "" for this one</param>
    Public Shared Sub FillOneServiceState(ByVal item As ListViewItem, ByVal machineName As String)
        ' An empty machine name selects the local-computer constructor, and the controller is
        ' disposed once the status has been read.
        Using service As ServiceController = If(machineName = "", New ServiceController(item.Text), New ServiceController(item.Text, machineName))
            item.SubItems(1).Text = FileListLoader.GetStatusText(service.Status)
        End Using
    End Sub

    ''' <summary>
    ''' Sets a service's start type from its caption (automatic, manual or disabled)
    ''' </summary>
    Public Sub SetRun(ByVal serviceName As String, ByVal startType As String)
        ' Automatic is the fallback, so any caption other than the localized disabled or manual
        ' text requests automatic start.
        Dim scope As AppConstants.ServiceScope = AppConstants.ServiceScope.Automatic
        If startType = Localizator.SG.Tr("Отключена", 1779) Then
            scope = AppConstants.ServiceScope.Disabled
        ElseIf startType = Localizator.SG.Tr("Вручную", 1778) Then
            scope = AppConstants.ServiceScope.Manual
        End If
        AppConstants.RunServiceAction(AppConstants.ProcessWorkClass, serviceName, AppConstants.ServiceAction.ChangeStartType, scope)
    End Sub


End Class
