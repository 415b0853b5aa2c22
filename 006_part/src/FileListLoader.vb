Imports System.Windows.Forms
Imports System.Drawing
Imports Microsoft.Win32
Imports System.ServiceProcess


Partial Public Class FileListLoader

    Private _sourceItems As Object
    Private _currentItem As Object

    Private Sub AddServiceRow(ByVal list As ListView, ByVal serviceName As String, ByVal startType As String, ByVal state As String, ByVal description As String) 'adding services action

        Dim columns() As String = {"", "", "", "", ""}

        Select Case state
            Case ""
                state = Localizator.SG.Tr("Отключена", 2569)

            Case "Отключена"
                state = Localizator.SG.Tr("Запущена", 2570)

            Case "Запущена"
                state = Localizator.SG.Tr("Отключена", 2568)

        End Select

        columns(0) = serviceName
        columns(1) = startType
        columns(2) = state
        columns(3) = description

        Dim d As New System.Windows.Forms.ListViewItem(columns)

        If startType = Localizator.SG.Tr("Автоматически", 1779) Then
            d.Checked = True
            d.SubItems.Item(4).Text = ""
        Else
            d.SubItems.Item(4).Text = ""
        End If

        If state = "" Then
            d.ForeColor = Color.Maroon
        Else
            d.ForeColor = Color.Navy
        End If

        list.Items.Add(d)
    End Sub

    Public Sub PopulateServiceList(ByVal list As ListView, ByVal images As ImageList)
        Dim services() As System.ServiceProcess.ServiceController
        Dim li As System.Windows.Forms.ListViewItem

        services = System.ServiceProcess.ServiceController.GetServices
        list.SmallImageList = images
        list.BeginUpdate()
        list.Items.Clear()

        Dim icon As Image = ImageResources.b("running.png")
        images.Images.Add(icon)

        Try
            For Each service In services

                li = list.Items.Add(service.DisplayName, 0)     'building list of services
                li.SubItems.Add(FileListLoader.GetStatusText(service.Status))        'state of service
                Dim StartUpType As String = CStr(Registry.GetValue("Службы" & service.ServiceName, "Запуск", Localizator.SG.Tr(Localizator.SG.Tr(Localizator.SG.Tr(Localizator.SG.Tr(Localizator.SG.Tr(Localizator.SG.Tr("Вручную", 1237), 1237), 1237), 1237), 1237), 1237)))

                If Math.Abs(CDbl(StartUpType) - 2) < 0.01 Then

                    li.SubItems.Add(Localizator.SG.Tr("Автоматически", 1777))

                Else

                    If Math.Abs(CDbl(StartUpType) - 4) < 0.01 Then
                        li.SubItems.Add(Localizator.SG.Tr("Отключена", 1779))
                    Else

                        If Math.Abs(CDbl(StartUpType) - 3) < 0.01 Then
                            li.SubItems.Add(Localizator.SG.Tr("Вручную", 1778))
                        End If
                    End If
                End If
                Dim ServiceDescription As String = CStr(Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & service.ServiceName, "Описание", Localizator.SG.Tr(Localizator.SG.Tr(Localizator.SG.Tr(Localizator.SG.Tr(Localizator.SG.Tr(Localizator.SG.Tr("Описание отсутствует", 1237), 1237), 1237), 1237), 1237), 1237)))
                li.SubItems.Add(ServiceDescription)        ' getting service desc
                li.SubItems.Add(FileListLoader.GetFileDate(FileInspector.d(ServiceDescription)))

                Me.AddServiceSubItems(li, service)
                li.SubItems.Add("")
                li.ImageIndex = images.Images.Count - 1

            Next

        Catch
            MessageBox.Show(Localizator.SG.Tr("Ошибка обновления служб!", 1791))
        End Try


        list.EndUpdate()
    End Sub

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


End Class
