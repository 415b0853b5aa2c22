' Defines independent on/off privacy tweaks, each implementing IBooleanTweaker with a title, a
' description and a Boolean IsEnabled property that reads and writes the registry through
' RegistryHelper. The first three classes map True and False to DWORD 4 and 2 under policy keys in
' HKEY_LOCAL_MACHINE, built from PrivacyKeyParts segments joined by PrivacyKeyParts.Backslash. EP
' deletes subkeys under HKEY_CLASSES_ROOT. The remaining classes work under HKEY_CURRENT_USER with
' key and value names taken from StringLookup.GetString. No class holds fields, so every read goes
' back to the registry.
Imports Interfaces
Imports Microsoft.Win32
Imports Localizator

''' <summary>
''' Toggles the AllowCortana DWORD under the WindowsSearch policy key in HKEY_LOCAL_MACHINE, where
''' writes generally need an elevated process.
''' </summary>
Public Class CortanaPolicyTweak
    Implements IBooleanTweaker

    ''' <summary>
    ''' Title fulfils IBooleanTweaker.Name, so the interface member and the class property have
    ''' different names; the text is whatever SG.Tr returns for these arguments.
    ''' </summary>
    Public ReadOnly Property Title As String Implements IBooleanTweaker.Name
        Get
            Return SG.Tr(1, 2340)
        End Get
    End Property

    Public ReadOnly Property Description As String Implements IBooleanTweaker.Description
        Get
            Return SG.Tr(0, 2341)
        End Get
    End Property

    Public Property IsEnabled() As Boolean Implements IBooleanTweaker.Value
        Get
            ' Convert.ToInt32 turns Nothing into 0, and 0 is also the last argument given to
            ' GetValue, so both a Nothing result and a stored 0 arrive here as 0.
            Dim cortanaState As Integer = Convert.ToInt32(RegistryHelper.GetValue(Registry.LocalMachine, $"{PrivacyKeyParts.Policies}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.Microsoft}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.Windows}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.WindowsSearch}", "AllowCortana", 0))
            ' Only 4 maps to True and 2 to False; any other number, 0 included, reaches End Get
            ' without a Return, and the property yields Boolean's default, False.
            If cortanaState = 4 Then Return True
            If cortanaState = 2 Then Return False
        End Get
        Set(value As Boolean)
            ' The setter rebuilds the same path as the getter, so any change to the
            ' PrivacyKeyParts segments must be made in all three places. For example, assigning
            ' True stores DWORD 4, and the getter then reads that back as True.
            If value Then
                RegistryHelper.SetValue(Registry.LocalMachine, $"{PrivacyKeyParts.Policies}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.Microsoft}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.Windows}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.WindowsSearch}", "AllowCortana", 4, RegistryValueKind.DWord)
            Else
                RegistryHelper.SetValue(Registry.LocalMachine, $"{PrivacyKeyParts.Policies}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.Microsoft}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.Windows}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.WindowsSearch}", "AllowCortana", 2, RegistryValueKind.DWord)
            End If
        End Set
    End Property
End Class

''' <summary>
''' Same 4/2 mapping as CortanaPolicyTweak, applied to AllowTelemetry under the DataCollection
''' policy key.
''' </summary>
Public Class TelemetryPolicyTweak
    Implements IBooleanTweaker

    Public ReadOnly Property Title As String Implements IBooleanTweaker.Name
        Get
            Return SG.Tr(5, 2342)
        End Get
    End Property

    Public ReadOnly Property Description As String Implements IBooleanTweaker.Description
        Get
            Return SG.Tr(2, 2343)
        End Get
    End Property

    Public Property IsEnabled() As Boolean Implements IBooleanTweaker.Value
        Get
            Dim allowTelemetry As Integer = Convert.ToInt32(RegistryHelper.GetValue(Registry.LocalMachine, $"{PrivacyKeyParts.Policies}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.Microsoft}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.Windows}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.DataCollection}", "AllowTelemetry", 0))
            ' A stored 2 returns False, and a stored 1 or 3 also ends as False by falling through,
            ' so a False reading does not show which number is present.
            If allowTelemetry = 4 Then Return True
            If allowTelemetry = 2 Then Return False
        End Get
        Set(value As Boolean)
            ' False writes 2 rather than deleting the value, so AllowTelemetry stays present after
            ' either assignment.
            If value Then
                RegistryHelper.SetValue(Registry.LocalMachine, $"{PrivacyKeyParts.Policies}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.Microsoft}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.Windows}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.DataCollection}", "AllowTelemetry", 4, RegistryValueKind.DWord)
            Else
                RegistryHelper.SetValue(Registry.LocalMachine, $"{PrivacyKeyParts.Policies}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.Microsoft}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.Windows}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.DataCollection}", "AllowTelemetry", 2, RegistryValueKind.DWord)
            End If
        End Set
    End Property
End Class

''' <summary>
''' Uses DisableLocation under the LocationAndSensors policy key, with 4 read as True and 2 read as
''' False like the two classes above.
''' </summary>
Public Class LocationPolicyTweak
    Implements IBooleanTweaker

    Public ReadOnly Property Title As String Implements IBooleanTweaker.Name
        Get
            Return SG.Tr(3, 2344)
        End Get
    End Property

    Public ReadOnly Property Description As String Implements IBooleanTweaker.Description
        Get
            Return SG.Tr(1, 2345)
        End Get
    End Property

    Public Property IsEnabled() As Boolean Implements IBooleanTweaker.Value
        Get
            ' A result of 0 falls through both tests below and reads as False, the same answer as
            ' an explicit 2.
            Dim disableLocation As Integer = Convert.ToInt32(RegistryHelper.GetValue(Registry.LocalMachine, $"{PrivacyKeyParts.Policies}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.Microsoft}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.Windows}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.LocationAndSensors}", "DisableLocation", 0))
            If disableLocation = 4 Then Return True
            If disableLocation = 2 Then Return False
        End Get
        Set(value As Boolean)
            If value Then
                RegistryHelper.SetValue(Registry.LocalMachine, $"{PrivacyKeyParts.Policies}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.Microsoft}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.Windows}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.LocationAndSensors}", "DisableLocation", 4, RegistryValueKind.DWord)
            Else
                RegistryHelper.SetValue(Registry.LocalMachine, $"{PrivacyKeyParts.Policies}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.Microsoft}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.Windows}{PrivacyKeyParts.Backslash}{PrivacyKeyParts.LocationAndSensors}", "DisableLocation", 2, RegistryValueKind.DWord)
            End If
        End Set
    End Property
End Class

''' <summary>
''' Unlike the other tweaks, this one removes registry subkeys under HKEY_CLASSES_ROOT instead of
''' writing values.
''' </summary>
Public Class EP
    Implements IBooleanTweaker

    Public ReadOnly Property Title As String Implements IBooleanTweaker.Name
        Get
            Return SG.Tr(6, 2346)
        End Get
    End Property

    Public ReadOnly Property Description As String Implements IBooleanTweaker.Description
        Get
            Return SG.Tr(6, 2347)
        End Get
    End Property

    Public Property IsEnabled() As Boolean Implements IBooleanTweaker.Value
        Get
            ' Always False: the class keeps no state and reads nothing, so an earlier assignment
            ' is never reflected here.
            Return False
        End Get
        Set(value As Boolean)
            ' Both branches delete lnkfile's shellex subkey. True first removes OpenWithProgids
            ' under EmfFile, while False first removes lnkfile's shell subkey.
            If value Then
                RegistryHelper.DeleteSubKey(Registry.ClassesRoot, PrivacyKeyParts.EmfFile, PrivacyKeyParts.OpenWithProgids)
                RegistryHelper.DeleteSubKey(Registry.ClassesRoot, PrivacyKeyParts.lnkfile, PrivacyKeyParts.shellex)
            Else
                RegistryHelper.DeleteSubKey(Registry.ClassesRoot, PrivacyKeyParts.lnkfile, PrivacyKeyParts.shell)
                RegistryHelper.DeleteSubKey(Registry.ClassesRoot, PrivacyKeyParts.lnkfile, PrivacyKeyParts.shellex)
            End If
        End Set
    End Property
End Class

''' <summary>
''' Works under HKEY_CURRENT_USER with key and value names from StringLookup.GetString; True writes
''' DWORD 4 and False writes DWORD 0.
''' </summary>
Public Class OPMS
    Implements IBooleanTweaker

    Public ReadOnly Property Title As String Implements IBooleanTweaker.Name
        Get
            ' SG.Tr receives a StringLookup result as its first argument here instead of the
            ' numeric literal the policy classes pass.
            Return SG.Tr(StringLookup.GetString("", 0), 2348)
        End Get
    End Property

    Public ReadOnly Property Description As String Implements IBooleanTweaker.Description
        Get
            ' Description is Nothing for this class and for the five classes after it, so code
            ' reading IBooleanTweaker.Description gets a null reference from them.
            Return Nothing
        End Get
    End Property

    Public Property IsEnabled() As Boolean Implements IBooleanTweaker.Value
        Get
            Dim currentValue As Integer = Convert.ToInt32(RegistryHelper.GetValue(Registry.CurrentUser, StringLookup.GetString("", 8), StringLookup.GetString("", 8), 0))
            ' Here 0, not 2, marks False, so a 0 result returns False explicitly; any value other
            ' than 4 or 0 falls through and also yields False.
            If currentValue = 4 Then Return True
            If currentValue = 0 Then Return False
        End Get
        Set(value As Boolean)
            ' Each branch chooses its key and value names through its own StringLookup.GetString
            ' indices before writing the DWORD.
            If value Then
                RegistryHelper.SetValue(Registry.CurrentUser, StringLookup.GetString("", 0), StringLookup.GetString("", 0), 4, RegistryValueKind.DWord)
            Else
                RegistryHelper.SetValue(Registry.CurrentUser, StringLookup.GetString("", 5), StringLookup.GetString("", 8), 0, RegistryValueKind.DWord)
            End If
        End Set
    End Property
End Class

''' <summary>
''' Reads through RegistryHelper.GetBoolean rather than comparing numbers itself, and writes 1 for
''' True and 0 for False.
''' </summary>
Public Class FC
    Implements IBooleanTweaker

    Public ReadOnly Property Title As String Implements IBooleanTweaker.Name
        Get
            Return SG.Tr(StringLookup.GetString("", 8), 2349)
        End Get
    End Property

    Public ReadOnly Property Description As String Implements IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property IsEnabled() As Boolean Implements IBooleanTweaker.Value
        Get
            ' No mapping happens in this class; the Boolean comes straight from GetBoolean, called
            ' with 0 and True as its final arguments.
            Return RegistryHelper.GetBoolean(Registry.CurrentUser, StringLookup.GetString("", 2), StringLookup.GetString("", 5), 0, True)
        End Get
        Set(value As Boolean)
            ' True writes DWORD 1 and False writes DWORD 0, each under names picked by separate
            ' StringLookup indices.
            If value Then
                RegistryHelper.SetValue(Registry.CurrentUser, StringLookup.GetString("", 2), StringLookup.GetString("", 4), 1, RegistryValueKind.DWord)
            Else
                RegistryHelper.SetValue(Registry.CurrentUser, StringLookup.GetString("", 8), StringLookup.GetString("", 1), 0, RegistryValueKind.DWord)
            End If
        End Set
    End Property
End Class

''' <summary>
''' Same shape as FC: GetBoolean reads the state, and the setter writes DWORD 1 or 0 under
''' StringLookup-derived names.
''' </summary>
Public Class STA
    Implements IBooleanTweaker

    Public ReadOnly Property Title As String Implements IBooleanTweaker.Name
        Get
            Return SG.Tr(StringLookup.GetString("", 1), 2350)
        End Get
    End Property

    Public ReadOnly Property Description As String Implements IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property IsEnabled() As Boolean Implements IBooleanTweaker.Value
        Get
            Return RegistryHelper.GetBoolean(Registry.CurrentUser, StringLookup.GetString("", 0), StringLookup.GetString("", 5), 0, True)
        End Get
        Set(value As Boolean)
            If value Then
                RegistryHelper.SetValue(Registry.CurrentUser, StringLookup.GetString("", 6), StringLookup.GetString("", 0), 1, RegistryValueKind.DWord)
            Else
                RegistryHelper.SetValue(Registry.CurrentUser, StringLookup.GetString("", 4), StringLookup.GetString("", 7), 0, RegistryValueKind.DWord)
            End If
        End Set
    End Property
End Class

''' <summary>
''' Follows the FC pattern under HKEY_CURRENT_USER, writing 1 for True and 0 for False.
''' </summary>
Public Class PF
    Implements IBooleanTweaker

    Public ReadOnly Property Title As String Implements IBooleanTweaker.Name
        Get
            Return SG.Tr(StringLookup.GetString("", 4), 2351)
        End Get
    End Property

    Public ReadOnly Property Description As String Implements IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property IsEnabled() As Boolean Implements IBooleanTweaker.Value
        Get
            Return RegistryHelper.GetBoolean(Registry.CurrentUser, StringLookup.GetString("", 7), StringLookup.GetString("", 4), 0, True)
        End Get
        Set(value As Boolean)
            If value Then
                RegistryHelper.SetValue(Registry.CurrentUser, StringLookup.GetString("", 3), StringLookup.GetString("", 4), 1, RegistryValueKind.DWord)
            Else
                RegistryHelper.SetValue(Registry.CurrentUser, StringLookup.GetString("", 6), StringLookup.GetString("", 5), 0, RegistryValueKind.DWord)
            End If
        End Set
    End Property
End Class

''' <summary>
''' Follows the FC pattern; the False branch uses StringLookup index 0 for both the key and the
''' value name.
''' </summary>
Public Class WD
    Implements IBooleanTweaker

    Public ReadOnly Property Title As String Implements IBooleanTweaker.Name
        Get
            Return SG.Tr(StringLookup.GetString("", 1), 2352)
        End Get
    End Property

    Public ReadOnly Property Description As String Implements IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property IsEnabled() As Boolean Implements IBooleanTweaker.Value
        Get
            Return RegistryHelper.GetBoolean(Registry.CurrentUser, StringLookup.GetString("", 3), StringLookup.GetString("", 7), 0, True)
        End Get
        Set(value As Boolean)
            If value Then
                RegistryHelper.SetValue(Registry.CurrentUser, StringLookup.GetString("", 4), StringLookup.GetString("", 6), 1, RegistryValueKind.DWord)
            Else
                RegistryHelper.SetValue(Registry.CurrentUser, StringLookup.GetString("", 0), StringLookup.GetString("", 0), 0, RegistryValueKind.DWord)
            End If
        End Set
    End Property
End Class

''' <summary>
''' Follows the FC pattern: GetBoolean reads the state, and the setter writes DWORD 1 or 0.
''' </summary>
Public Class SWQds
    Implements IBooleanTweaker

    Public ReadOnly Property Title As String Implements IBooleanTweaker.Name
        Get
            Return SG.Tr(StringLookup.GetString("", 2), 2353)
        End Get
    End Property

    Public ReadOnly Property Description As String Implements IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property IsEnabled() As Boolean Implements IBooleanTweaker.Value
        Get
            Return RegistryHelper.GetBoolean(Registry.CurrentUser, StringLookup.GetString("", 0), StringLookup.GetString("", 2), 0, True)
        End Get
        Set(value As Boolean)
            If value Then
                RegistryHelper.SetValue(Registry.CurrentUser, StringLookup.GetString("", 1), StringLookup.GetString("", 8), 1, RegistryValueKind.DWord)
            Else
                RegistryHelper.SetValue(Registry.CurrentUser, StringLookup.GetString("", 7), StringLookup.GetString("", 4), 0, RegistryValueKind.DWord)
            End If
        End Set
    End Property
End Class
