Imports System.Windows.Forms
Imports System.IO
Imports System.Diagnostics

Public Module ErrorLogger
    ''' <summary>
    ''' Initializes global error handling
    ''' </summary>
    Public Sub Configure(ByVal source As String, ByVal logpath As String)
        EventSource = source
        LogFilePath = logpath
    End Sub

    ''' <summary>
    ''' Handles exception
    ''' </summary>
    ''' <param name="err">Exception to handle</param>
    Public Sub LogToEventLog(ByVal err As Exception)
        Try
            If TypeOf err Is Security.SecurityException OrElse TypeOf err Is IO.IOException Then
                Return
            End If

            LogMessage(err.ToString())
            EventLog.WriteEntry(EventSource, err.ToString(), EventLogEntryType.Error)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Writes error message to file
    ''' </summary>
    ''' <param name="message">Error message</param>
    Public Sub LogMessage(ByVal message As String)
        WriteToFile(message, True)
    End Sub

    ''' <summary>
    ''' Writes error to file
    ''' </summary>
    ''' <param name="message">Exception message</param>
    Public Sub WriteToFile(ByVal message As String, ByVal writeEventLog As Boolean)
        SyncLock (GetType(ErrorLogger))

            Try
                Using writer As New StreamWriter(LogFilePath, True)
                    writer.WriteLine("date: {0}, message: {1}{2}", DateTime.Now, message, Environment.NewLine)
                End Using
            Catch
            End Try
        End SyncLock
    End Sub

    ''' <summary>
    ''' Reports error without comment
    ''' </summary>
    ''' <param name="err">Error</param>
    Public Sub ReportError(ByVal err As Exception)
        ShowErrorDialog(Nothing, err)
    End Sub

    ''' <summary>
    ''' Handles, saves error to event source
    ''' </summary>
    ''' <param name="errComment">Error comment</param>
    ''' <param name="err">Error</param>
    Public Sub ShowErrorDialog(ByVal errComment As String, ByVal err As Exception)
        Try
            If TypeOf err Is NullReferenceException AndAlso err.ToString().Contains("System.Windows.Forms.WndProc") Then
                Return
            End If

            If TypeOf err Is ApplicationException Then
                MessageBox.Show(err.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

            Dim errDialog As ErrorReportForm = New ErrorReportForm(EventSource, err, err.Message)

            LogMessage(err.ToString())
            Dim question As String = String.Format(Localizator.SG.Tr("There was a serious problem in {0}{1}Would you like to report the problem? (This will cause program to terminate)", 2548), If(errComment, err.Message), Environment.NewLine)

            If MessageBox.Show(question, EventSource, MessageBoxButtons.YesNo, MessageBoxIcon.Error) = DialogResult.Yes Then
                errDialog.ShowDialog()
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Ignores exception
    ''' </summary>
    ''' <param name="err">Exception to ignore</param>
    Public Sub IgnoreError(ByVal err As Exception)
    End Sub

    ''' <summary>
    ''' Ignores exception
    ''' </summary>
    ''' <param name="err">Exception to ignore</param>
    Public Sub IgnoreErrorSilently(ByVal err As Exception, ByVal doDump As Boolean)
    End Sub

    Private EventSource As String
    Private LogFilePath As String
End Module
