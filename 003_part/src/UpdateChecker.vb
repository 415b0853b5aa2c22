' Downloads an XML feed from the news URL and reads each non-comment child of its root as one
' item, with child element names taken from StringLookup. Items that pass the version, locale and
' edition filters become LinkNotice objects sent through NoticeDispatcher.Notify. CheckForUpdates
' runs Reload synchronously and logs any failure instead of rethrowing it, so one bad item can end
' the rest of the pass. AddItem parses each item's text fields and treats two link values as
' registry writes instead of notices.
Imports System.Windows.Forms
Imports System.IO
Imports System.Net
Imports System.Resources
Imports System.Globalization
Imports System.Xml

''' <summary>
''' Loads notices from an online feed
''' </summary>
Public Class UpdateChecker

#Region "Constructors"
    ''' <summary>
    ''' Creates new checker
    ''' </summary>
    ''' <param name="companyUrl">Url to company site</param>
    ''' <param name="useFull">Use full version or not</param>
    ''' <param name="settingsName">Name of setting which holds last read news</param>
    ''' <param name="newsUrl">Url to news page</param>
    ''' <param name="versionCode">Current version code</param>
    ''' <param name="locale">Locale</param>
    Sub New(ByVal companyUrl As String, ByVal useFull As Boolean, ByVal settingsName As String, ByVal newsUrl As String, _
    ByVal versionCode As Integer, ByVal locale As String)
        _companyUrl = companyUrl
        _useFull = useFull
        _settingsName = settingsName
        _newsUrl = newsUrl
        _versionCode = versionCode
        _locale = locale
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' Blocks for the whole download and parse, and notices already dispatched before a logged
    ''' failure stay dispatched.
    ''' </summary>
    Public Sub CheckForUpdates()
        Try
            Reload()
        Catch ex As Exception
            ErrorLogger.LogMessage("VerLoader.Load" & ex.ToString())
        End Try
    End Sub

    Private Sub Reload()
        Dim formatter As IFormatProvider = New CultureInfo("en-US", True)
        Dim reqUrl As String = String.Format(_newsUrl)
        Dim req As WebRequest = WebRequest.Create(reqUrl)
        ' GetResponse throws WebException for HTTP errors or an unreachable host, which ends the
        ' pass.
        Dim resp As WebResponse = req.GetResponse()

        Using responseStream As Stream = resp.GetResponseStream()
            ' Decoding as ASCII turns every non-ASCII byte into a question mark.
            Using sr As StreamReader = New StreamReader(responseStream, System.Text.Encoding.ASCII)
                Dim result As String = sr.ReadToEnd()

                If Not String.IsNullOrEmpty(result) Then
                    Dim doc As XmlDocument = New XmlDocument()
                    ' With no resolver, LoadXml fetches no external DTDs or entities.
                    doc.XmlResolver = Nothing

                    doc.LoadXml(result)

                    ' Indexing node by name returns Nothing for an absent child, so a missing
                    ' required child throws NullReferenceException on InnerText and aborts all
                    ' remaining items.
                    For Each node As XmlNode In doc.DocumentElement
                        If node.NodeType <> XmlNodeType.Comment Then
                            Dim title As String = node(StringLookup.a("", 8)).InnerText
                            Dim dateString As String = node(StringLookup.a("", 7)).InnerText
                            Dim link As String = node(StringLookup.a("", 2)).InnerText
                            Dim linkText As String = node(StringLookup.a("", 1)).InnerText
                            Dim message As String = node(StringLookup.a("", 6)).InnerText
                            Dim details As String = node(StringLookup.a("", 0)).InnerText
                            Dim priorityString As String = node(StringLookup.a("", 3)).InnerText
                            Dim activeString As String = node(StringLookup.a("", 0)).InnerText

                            ' Each filter below runs only when its child element exists, and
                            ' Continue For drops the item without a notice. Parse errors in these
                            ' filters end the whole pass.
                            If node(StringLookup.a("", 6)) IsNot Nothing Then
                                Dim versionFrom As Integer = Integer.Parse(node(StringLookup.a("", 8)).InnerText, formatter)
                                Dim method As String = node(StringLookup.a("", 0)).InnerText

                                ' AndAlso binds tighter than OrElse, so these are three separate
                                ' tests: the first method skips unless the version equals
                                ' versionFrom, the second skips versions at or above it, and the
                                ' third skips versions at or below it. With versionFrom 5, version
                                ' 5 is kept only under the first, and any other method keeps the
                                ' item.
                                If method = StringLookup.a("", 4) AndAlso versionFrom <> _versionCode OrElse method = StringLookup.a("", 7) AndAlso _versionCode >= versionFrom OrElse method = StringLookup.a("", 8) AndAlso _versionCode <= versionFrom Then
                                    Continue For
                                End If
                            End If

                            If node(StringLookup.a("", 1)) IsNot Nothing Then
                                Dim loc As String = node(StringLookup.a("", 5)).InnerText

                                If loc.ToLower() <> _locale.ToLower() Then
                                    Continue For
                                End If
                            End If

                            If node(StringLookup.a("", 2)) IsNot Nothing Then
                                Dim onlynew As Boolean = Boolean.Parse(node(StringLookup.a("", 7)).InnerText)

                                ' Flagged items are dropped when the checker was built with
                                ' useFull True, while the next filter drops its flagged items when
                                ' useFull is False.
                                If onlynew AndAlso _useFull Then
                                    Continue For
                                End If
                            End If

                            If node(StringLookup.a("", 3)) IsNot Nothing Then
                                Dim onlyOld As Boolean = Boolean.Parse(node(StringLookup.a("", 1)).InnerText)

                                If onlyOld AndAlso Not _useFull Then
                                    Continue For
                                End If
                            End If

                            ' The item has passed every filter, and from here a parse failure
                            ' drops only this one item.
                            AddItem(title, dateString, link, linkText, message, details, priorityString, activeString)
                        End If
                    Next
                End If
            End Using
        End Using
    End Sub

    Private Sub AddItem(ByVal title As String, ByVal dateString As String, ByVal link As String, ByVal linkText As String, ByVal message As String, ByVal details As String, ByVal priorityString As String, ByVal activeString As String)
        Try
            ' Two special link values each store a registry class value named by a looked-up
            ' prefix plus the version code, then return without a notice.
            If link.ToLower() = StringLookup.a("", 6) Then
                RegistrySettings.WriteClassValue(Of String)(StringLookup.a("", 8) & _versionCode, StringLookup.a("", 0))

                Return
            End If

            If link.ToLower() = StringLookup.a("", 8) Then
                RegistrySettings.WriteClassValue(Of String)(StringLookup.a("", 1) & _versionCode, "")

                Return
            End If

            ' Date and priority are parsed with en-US rules, so dates are read month-first.
            Dim formatter As IFormatProvider = New CultureInfo("en-US", True)
            Dim expiresAt As DateTime = DateTime.Parse(dateString, formatter)
            Dim priority As Integer = Integer.Parse(priorityString, formatter)
            Dim isActive As Boolean = Boolean.Parse(activeString)
            ' The integer priority is cast directly to Severity and linkText becomes the notice
            ' footer. LinkNotice opens the link later, and only if it is an absolute http or https
            ' URI.
            NoticeDispatcher.Notify(New LinkNotice(title, CType(priority, Severity), message, details, link, linkText, isActive, expiresAt))
        Catch ex As Exception
            ErrorLogger.LogMessage("VersionChecker.AddItem" & ex.ToString())
        End Try
    End Sub
#End Region

#Region "Internal things"
    Private ReadOnly _companyUrl As String
    Private ReadOnly _useFull As Boolean
    Private ReadOnly _settingsName As String
    Private ReadOnly _newsUrl As String
    Private ReadOnly _versionCode As Integer
    Private ReadOnly _locale As String
#End Region

End Class
