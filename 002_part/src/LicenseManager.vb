''' <summary>
''' The licence: activated through the activation server, or else the trial that the first run starts
''' </summary>
Public Class LicenseManager
    Private Const TrialDays As Integer = 30
    Friend Const TrialStartName As String = "TrialStart"
    Private Shared _statusChanged As EventHandler
    Private Shared _daysLeft As Integer

    Public Shared Sub AddStatusChangedHandler(ByVal handler As EventHandler)
        _statusChanged = CType([Delegate].Combine(_statusChanged, handler), EventHandler)
    End Sub

    Public Shared Function IsActivated() As Boolean
        Return LoginValidator.b
    End Function

    Public Shared Function TrialDaysLeft() As Integer
        Return _daysLeft
    End Function

    Public Shared Function IsExpired() As Boolean
        Return Not IsActivated() AndAlso TrialDaysLeft() <= 0
    End Function

    ''' <summary>
    ''' Reads the trial's start again (a trial not started yet has all its days left); raises the status-changed event when notify is set
    ''' </summary>
    Public Shared Sub Validate(ByVal notify As Boolean)
        Dim start As Integer = RegistrySettings.ReadClassValue(TrialStartName, 0)
        _daysLeft = If(start = 0, TrialDays, TrialDays - (CInt(DateTime.Today.ToOADate()) - start))
        If notify AndAlso _statusChanged IsNot Nothing Then _statusChanged(Nothing, EventArgs.Empty)
    End Sub

    Public Shared Sub Refresh(ByVal notify As Boolean)
        Validate(notify)
    End Sub
End Class

''' <summary>
''' Marks that the program has run: the first run starts the trial
''' </summary>
Public Class O_o
    Public Shared Sub Happend()
        If RegistrySettings.ReadClassValue(LicenseManager.TrialStartName, 0) = 0 Then
            RegistrySettings.WriteClassValue(LicenseManager.TrialStartName, CInt(DateTime.Today.ToOADate()))
        End If
    End Sub
End Class
