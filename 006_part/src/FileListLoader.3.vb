Imports System.Management
Imports System.Security.Principal
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class FileListLoader
    Private ReadOnly _host As Object

    ''' <summary>
    ''' Creates the loader over this machine's WMI disk-drive class
    ''' </summary>
    Public Sub New()
        _host = New ManagementClass(Smart.Consts.DRTP + AppConstants.D_DEV)
    End Sub


    Public Sub PopulateListView(ByVal d As ListView, ByVal ImgList As ImageList)

        Try
            Application.DoEvents()

            Dim SC As New List(Of ListViewItem) ' To hold the pre-built ListView Items

            d.SmallImageList = ImgList
            Dim SR(8) As String 'To hold the sub-items


            d.Items.Clear()
            Application.DoEvents()
            _sourceItems = _host.GetInstances(Smart.Consts.DRTP + AppConstants.D_DEV)

            For Each ll In _sourceItems
                Application.DoEvents()
                _currentItem = ll
                Try
                    SR(0) = _currentItem.Status.ToString()
                    SR(1) = _currentItem.Name.ToString()
                    Application.DoEvents()
                    SR(2) = _currentItem.Caption.ToString()
                    SR(3) = _currentItem.PNPDeviceID.ToString()
                    If InStr(SR(3).ToLower, Smart.Consts.IDESCSIDev & "\") > 0 AndAlso InStr(SR(3).ToLower, Smart.Consts.IDEDev) = 0 Then
                        SR(3) = SR(3).Replace("\", Smart.Consts.IDEDev)
                    End If
                    SR(7) = ExecutablePathResolver.GetPNPDeviceDriveLetter(SR(3))

                    Application.DoEvents()

                    If SR(7) <> "" Then
                        If ExecutablePathResolver.IsSystemDriveLetter(SR(7)) Then
                            SR(4) = Localizator.SG.Tr(Localizator.SG.Tr(Smart.Consts.D_YES, 1034), 1034)
                        Else
                            SR(4) = Localizator.SG.Tr(Localizator.SG.Tr(Localizator.SG.Tr(Localizator.SG.Tr(Localizator.SG.Tr(Localizator.SG.Tr(Smart.Consts.IDEDev, 1237), 1237), 1237), 1237), 1237), 1237)
                        End If
                    Else
                        SR(4) = Localizator.SG.Tr(Localizator.SG.Tr(Localizator.SG.Tr(Localizator.SG.Tr(Localizator.SG.Tr(Localizator.SG.Tr(Smart.Consts.D_YES, 1237), 1237), 1237), 1237), 1237), 1237)
                    End If

                    Try
                        SR(5) = GetFileDate(SR(7))
                        Application.DoEvents()
                    Catch ex As Exception
                        ErrorLogger.LogToEventLog(ex)

                    End Try
                    SR(6) = ""
                    Application.DoEvents()
                    SR(8) = _currentItem.PNPDeviceID.ToString()


                    Dim tl As New ListViewItem(SR)


                    If SR(4) = Localizator.SG.Tr(Localizator.SG.Tr(Localizator.SG.Tr(Localizator.SG.Tr(Localizator.SG.Tr(Localizator.SG.Tr(Smart.Consts.D_YES, 1237), 1237), 1237), 1237), 1237), 1237) Then
                        tl.ForeColor = Color.Maroon
                    End If
                    Application.DoEvents()

                    Dim ic As System.Drawing.Icon = IconExtractor.GetFileIcon(SR(7), IconExtractor.IconSize.Small, "")
                    If ic IsNot Nothing Then
                        ImgList.Images.Add(ic)
                        tl.ImageIndex = ImgList.Images.Count - 1
                    End If

                    SC.Add(tl)
                    Application.DoEvents()
                Catch ex As Exception
                    ErrorLogger.LogToEventLog(ex)
                End Try

            Next


            d.BeginUpdate()

            For Each li As ListViewItem In SC
                d.Items.Add(li)
            Next

            d.EndUpdate()

        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    Private Shared Function GetFileDate(ByVal f As String) As String
        Try
            Dim fi As New FileInfo(f)
            Return fi.LastWriteTime.Date.ToShortDateString
        Catch
        End Try
        Return ""
    End Function


End Class
