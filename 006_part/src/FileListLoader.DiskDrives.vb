Imports System.Management
Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class FileListLoader
    ''' <summary>
    ''' Typed as Object, so member calls on it, such as GetInstances here and the named call in
    ''' PopulateLists, are bound at run time. The field is set only in the constructor.
    ''' </summary>
    Private ReadOnly _host As Object

    ''' <summary>
    ''' Creates the loader over this machine's WMI disk-drive class
    ''' </summary>
    Public Sub New()
        ' The WMI class path is the configured prefix joined with AppConstants.D_DEV. The same
        ' path is passed again to GetInstances when the list is filled.
        _host = New ManagementClass(Smart.Consts.WmiClassPrefix + AppConstants.D_DEV)
    End Sub


    ''' <summary>
    ''' Clears the list, then builds one nine-column row per WMI instance into a buffer and adds
    ''' them all at the end. An instance whose properties fail to read is logged and skipped, and
    ''' the loop goes on with the next one.
    ''' </summary>
    Public Sub PopulateListView(ByVal list As ListView, ByVal images As ImageList)

        Try
            Application.DoEvents()

            Dim rows As New List(Of ListViewItem) ' To hold the pre-built ListView Items

            list.SmallImageList = images
            ' Upper bound 8 gives nine slots, 0 to 8. One array is refilled for every instance
            ' before each ListViewItem is built from it.
            Dim columns(8) As String 'To hold the sub-items


            list.Items.Clear()
            Application.DoEvents()
            _sourceItems = _host.GetInstances(Smart.Consts.WmiClassPrefix + AppConstants.D_DEV)

            For Each instance In _sourceItems
                Application.DoEvents()
                _currentItem = instance
                Try
                    columns(0) = _currentItem.Status.ToString()
                    columns(1) = _currentItem.Name.ToString()
                    Application.DoEvents()
                    columns(2) = _currentItem.Caption.ToString()
                    columns(3) = _currentItem.PNPDeviceID.ToString()
                    ' For an IDE-bus id that is not yet escaped, every backslash is replaced with
                    ' the escaped separator. Checking for an existing separator first keeps an
                    ' already converted id from being changed twice.
                    If InStr(columns(3).ToLower, Smart.Consts.IdeBus & "\") > 0 AndAlso InStr(columns(3).ToLower, Smart.Consts.EscapedSeparator) = 0 Then
                        columns(3) = columns(3).Replace("\", Smart.Consts.EscapedSeparator)
                    End If
                    ' The drive letter is derived from the possibly converted id. An empty result
                    ' means no letter was found, and that decides the next branch.
                    columns(7) = ExecutablePathResolver.GetPNPDeviceDriveLetter(columns(3))

                    Application.DoEvents()

                    ' Column 4 gets one of three texts. A system drive letter gives id 1034. A
                    ' non-system letter gives id 1237 with the escaped-separator key. No letter
                    ' gives id 1237 with the yes-text key.
                    If columns(7) <> "" Then
                        If ExecutablePathResolver.IsSystemDriveLetter(columns(7)) Then
                            columns(4) = Localizator.SG.Tr(Smart.Consts.YesText, 1034)
                        Else
                            columns(4) = Localizator.SG.Tr(Smart.Consts.EscapedSeparator, 1237)
                        End If
                    Else
                        columns(4) = Localizator.SG.Tr(Smart.Consts.YesText, 1237)
                    End If

                    Try
                        ' GetFileDate already returns an empty string on its own errors, so this
                        ' Catch only logs failures that escape it.
                        columns(5) = GetFileDate(columns(7))
                        Application.DoEvents()
                    Catch ex As Exception
                        ErrorLogger.LogToEventLog(ex)

                    End Try
                    columns(6) = ""
                    Application.DoEvents()
                    columns(8) = _currentItem.PNPDeviceID.ToString()


                    Dim item As New ListViewItem(columns)


                    ' A row is shown in maroon only when column 4 holds the same text produced in
                    ' the no-letter branch, because both sides call Tr with the same key and id.
                    If columns(4) = Localizator.SG.Tr(Smart.Consts.YesText, 1237) Then
                        item.ForeColor = Color.Maroon
                    End If
                    Application.DoEvents()

                    ' When an icon is found, it is appended to the image list, and Count - 1 is
                    ' the index of that new icon. Rows without an icon get no ImageIndex.
                    Dim icon As System.Drawing.Icon = IconExtractor.GetFileIcon(columns(7), IconExtractor.IconSize.Small, "")
                    If icon IsNot Nothing Then
                        images.Images.Add(icon)
                        item.ImageIndex = images.Images.Count - 1
                    End If

                    rows.Add(item)
                    Application.DoEvents()
                Catch ex As Exception
                    ErrorLogger.LogToEventLog(ex)
                End Try

            Next


            ' Adding the buffered rows between BeginUpdate and EndUpdate redraws the list once
            ' instead of once per row.
            list.BeginUpdate()

            For Each item As ListViewItem In rows
                list.Items.Add(item)
            Next

            list.EndUpdate()

        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the last-write date of path as a short date string in the current culture. Any
    ''' exception, such as from an empty or invalid path, is swallowed and gives an empty string.
    ''' </summary>
    Private Shared Function GetFileDate(ByVal path As String) As String
        Try
            Dim file As New FileInfo(path)
            Return file.LastWriteTime.Date.ToShortDateString
        Catch
        End Try
        Return ""
    End Function


End Class
