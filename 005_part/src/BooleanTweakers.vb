''' <summary>
''' Seven toggle classes each implement Interfaces.IBooleanTweaker by pairing a localized name and
''' an optional description with a Boolean IsEnabled property backed by Windows registry values.
''' Every string argument, including registry key paths and value names, is fetched at call time
''' from StringLookup.a by index, and display text goes through Localizator.SG.Tr together with a
''' numeric ID. Getters read through RegistryHelper.GetBoolean or RegistryHelper.GetValue, and
''' setters write DWORD values through RegistryHelper.SetValue or remove them with DeleteValue. None
''' of the classes holds fields, so each get or set goes straight to the registry and no call order
''' is required.
''' </summary>
Public Class ForceNoCompl

    Implements Interfaces.IBooleanTweaker

    ''' <summary>
    ''' Computed on every read rather than cached; the lookup string and the ID 2276 are handed to
    ''' Localizator.SG.Tr together, and each class uses its own ID pair.
    ''' </summary>
    Public ReadOnly Property DisplayName As String Implements Interfaces.IBooleanTweaker.Name
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 1), 2276)
        End Get
    End Property

    Public ReadOnly Property Description As String Implements Interfaces.IBooleanTweaker.Description
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 3), 2277)
        End Get
    End Property

    ''' <summary>
    ''' Read straight from the current user's hive on every access, so changes made to the registry
    ''' outside this class show up on the next read.
    ''' </summary>
    Public Property IsEnabled As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            Return RegistryHelper.GetBoolean(Microsoft.Win32.Registry.CurrentUser, StringLookup.a("", 3), StringLookup.a("", 2), 0, True)
        End Get
        Set(value As Boolean)
            ' Enabling writes two DWORDs under the same key, 1 and 2. Disabling removes values
            ' instead of writing zeros, so the off state is the absence of those values.
            If value Then
                RegistryHelper.SetValue(Microsoft.Win32.Registry.CurrentUser, StringLookup.a("", 3), StringLookup.a("", 1), 1, Microsoft.Win32.RegistryValueKind.DWord)
                RegistryHelper.SetValue(Microsoft.Win32.Registry.CurrentUser, StringLookup.a("", 3), StringLookup.a("", 0), 2, Microsoft.Win32.RegistryValueKind.DWord)
            Else
                RegistryHelper.DeleteValue(Microsoft.Win32.Registry.CurrentUser, StringLookup.a("", 0), StringLookup.a("", 2))
                RegistryHelper.DeleteValue(Microsoft.Win32.Registry.CurrentUser, StringLookup.a("", 2), StringLookup.a("", 0))
            End If
        End Set
    End Property

End Class

Public Class FS

    Implements Interfaces.IBooleanTweaker

    Public ReadOnly Property DisplayName As String Implements Interfaces.IBooleanTweaker.Name
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 4), 2278)
        End Get
    End Property

    Public ReadOnly Property Description As String Implements Interfaces.IBooleanTweaker.Description
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 6), 2279)
        End Get
    End Property

    ''' <summary>
    ''' Only the current user's hive is involved; GetBoolean receives 0 and True as its last two
    ''' arguments, as in every GetBoolean call in these classes.
    ''' </summary>
    Public Property IsEnabled As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            Return RegistryHelper.GetBoolean(Microsoft.Win32.Registry.CurrentUser, StringLookup.a("", 1), StringLookup.a("", 4), 0, True)
        End Get
        Set(value As Boolean)
            ' Both branches write the same key and value name and differ only in the DWORD, 1 or
            ' 0. Turning this off therefore leaves the value present with 0, where ForceNoCompl
            ' deletes its values instead.
            If value Then
                RegistryHelper.SetValue(Microsoft.Win32.Registry.CurrentUser, StringLookup.a("", 2), StringLookup.a("", 1), 1, Microsoft.Win32.RegistryValueKind.DWord)
            Else
                RegistryHelper.SetValue(Microsoft.Win32.Registry.CurrentUser, StringLookup.a("", 2), StringLookup.a("", 1), 0, Microsoft.Win32.RegistryValueKind.DWord)
            End If
        End Set
    End Property

End Class

Public Class [DO]

    Implements Interfaces.IBooleanTweaker

    Public ReadOnly Property DisplayName As String Implements Interfaces.IBooleanTweaker.Name
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 8), 2280)
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing, so any caller of Description must handle a missing description; RDE, SBC
    ''' and MinWinTime do the same.
    ''' </summary>
    Public ReadOnly Property Description As String Implements Interfaces.IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property IsEnabled As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get

            ' One flag is read from each hive before they are combined, so both registry reads
            ' always run.
            Dim userFlag As Boolean = RegistryHelper.GetBoolean(Microsoft.Win32.Registry.CurrentUser, StringLookup.a("", 4), StringLookup.a("", 4), 0, True)
            Dim machineFlag As Boolean = RegistryHelper.GetBoolean(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 8), StringLookup.a("", 7), 0, True)
            ' True only when both flags are True; for example, userFlag True with machineFlag
            ' False falls through to return False.
            If userFlag And machineFlag Then
                Return True
            End If
            Return False

        End Get
        Set(value As Boolean)
            ' One toggle spans a per-user value and a machine-wide value: enabling writes 1 to
            ' each, disabling writes 0 to each, current user first. The LocalMachine write usually
            ' needs administrator rights.
            If value Then
                RegistryHelper.SetValue(Microsoft.Win32.Registry.CurrentUser, StringLookup.a("", 8), StringLookup.a("", 4), 1, Microsoft.Win32.RegistryValueKind.DWord)
                RegistryHelper.SetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 6), StringLookup.a("", 5), 1, Microsoft.Win32.RegistryValueKind.DWord)
            Else
                RegistryHelper.SetValue(Microsoft.Win32.Registry.CurrentUser, StringLookup.a("", 3), StringLookup.a("", 0), 0, Microsoft.Win32.RegistryValueKind.DWord)
                RegistryHelper.SetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 1), StringLookup.a("", 8), 0, Microsoft.Win32.RegistryValueKind.DWord)
            End If
        End Set
    End Property

End Class

Public Class DEP

    Implements Interfaces.IBooleanTweaker

    Public ReadOnly Property DisplayName As String Implements Interfaces.IBooleanTweaker.Name
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 4), 2281)
        End Get
    End Property

    Public ReadOnly Property Description As String Implements Interfaces.IBooleanTweaker.Description
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 6), 2282)
        End Get
    End Property

    Public Property IsEnabled As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            ' Unlike the other getters, this one fetches the raw value with GetValue and a Nothing
            ' default, turns it into text with Convert.ToString, and compares it against a lookup
            ' string. A missing value is converted rather than dereferenced, so it yields False
            ' unless it matches that string.
            Return (System.Convert.ToString(RegistryHelper.GetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 4), StringLookup.a("", 2), Nothing)) = StringLookup.a("", 5))
        End Get
        Set(value As Boolean)
            ' The two states write different DWORDs to LocalMachine, 1 when enabling and 3 when
            ' disabling; no branch here writes 0.
            If value Then
                RegistryHelper.SetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 3), StringLookup.a("", 6), 1, Microsoft.Win32.RegistryValueKind.DWord)
            Else
                RegistryHelper.SetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 1), StringLookup.a("", 7), 3, Microsoft.Win32.RegistryValueKind.DWord)
            End If
        End Set
    End Property

End Class

Public Class RDE

    Implements Interfaces.IBooleanTweaker

    Public ReadOnly Property DisplayName As String Implements Interfaces.IBooleanTweaker.Name
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 4), 2283)
        End Get
    End Property

    Public ReadOnly Property Description As String Implements Interfaces.IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property IsEnabled As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            ' AndAlso short-circuits: when the current-user flag is False the LocalMachine value
            ' is never read, and the result is False.
            Return RegistryHelper.GetBoolean(Microsoft.Win32.Registry.CurrentUser, StringLookup.a("", 1), StringLookup.a("", 1), 0, True) AndAlso RegistryHelper.GetBoolean(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 6), StringLookup.a("", 4), 0, True)
        End Get
        Set(value As Boolean)
            ' Same pattern as DO: enabling writes DWORD 1 to one current-user value and one
            ' machine-wide value, and disabling writes 0 to both, with the current user always
            ' written first.
            If value Then
                RegistryHelper.SetValue(Microsoft.Win32.Registry.CurrentUser, StringLookup.a("", 4), StringLookup.a("", 6), 1, Microsoft.Win32.RegistryValueKind.DWord)
                RegistryHelper.SetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 4), StringLookup.a("", 1), 1, Microsoft.Win32.RegistryValueKind.DWord)
            Else
                RegistryHelper.SetValue(Microsoft.Win32.Registry.CurrentUser, StringLookup.a("", 5), StringLookup.a("", 2), 0, Microsoft.Win32.RegistryValueKind.DWord)
                RegistryHelper.SetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 8), StringLookup.a("", 6), 0, Microsoft.Win32.RegistryValueKind.DWord)
            End If
        End Set
    End Property

End Class

Public Class SBC

    Implements Interfaces.IBooleanTweaker

    Public ReadOnly Property DisplayName As String Implements Interfaces.IBooleanTweaker.Name
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 5), 2284)
        End Get
    End Property

    Public ReadOnly Property Description As String Implements Interfaces.IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property IsEnabled As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            ' Only LocalMachine is consulted, so this toggle is machine-wide rather than per user.
            Return RegistryHelper.GetBoolean(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 8), StringLookup.a("", 4), 0, True)
        End Get
        Set(value As Boolean)
            ' Writes DWORD 1 to enable and 0 to disable, both under LocalMachine, which usually
            ' requires administrator rights.
            If value Then
                RegistryHelper.SetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 4), StringLookup.a("", 4), 1, Microsoft.Win32.RegistryValueKind.DWord)
            Else
                RegistryHelper.SetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 5), StringLookup.a("", 6), 0, Microsoft.Win32.RegistryValueKind.DWord)
            End If
        End Set
    End Property

End Class

Public Class MinWinTime

    Implements Interfaces.IBooleanTweaker

    Public ReadOnly Property DisplayName As String Implements Interfaces.IBooleanTweaker.Name
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 3), 2285)
        End Get
    End Property

    Public ReadOnly Property Description As String Implements Interfaces.IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property IsEnabled As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            ' Like SBC, this reads a single LocalMachine value through GetBoolean with the same
            ' trailing 0 and True arguments.
            Return RegistryHelper.GetBoolean(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 5), StringLookup.a("", 2), 0, True)
        End Get
        Set(value As Boolean)
            ' Enabling stores DWORD 1 and disabling stores DWORD 0; the value is written in both
            ' states rather than deleted.
            If value Then
                RegistryHelper.SetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 1), StringLookup.a("", 1), 1, Microsoft.Win32.RegistryValueKind.DWord)
            Else
                RegistryHelper.SetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 8), StringLookup.a("", 0), 0, Microsoft.Win32.RegistryValueKind.DWord)
            End If
        End Set
    End Property

End Class
