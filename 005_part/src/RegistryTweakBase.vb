Imports Microsoft.Win32

''' <summary>
''' Base of the tweaks that keep a flag in a registry value of one hive
''' </summary>
Public MustInherit Class RegistryTweakBase
    Protected _RegistryRoot As RegistryKey

    Protected Property RegTree As RegistryKey
        Get
            Return _RegistryRoot
        End Get
        Set(ByVal value As RegistryKey)
            _RegistryRoot = value
        End Set
    End Property

    ''' <summary>
    ''' True when the value exists under the key
    ''' </summary>
    Protected Function RegKeyExists(ByVal key As String, ByVal name As String) As Boolean
        Return RegistryHelper.GetValue(_RegistryRoot, key, name, Nothing) IsNot Nothing
    End Function

    ''' <summary>
    ''' Creates the value (DWORD 1) when value is True, deletes it when False
    ''' </summary>
    Protected Sub SetRegKey(ByVal key As String, ByVal name As String, ByVal value As Boolean)
        If value Then
            RegistryHelper.SetValue(_RegistryRoot, key, name, 1, RegistryValueKind.DWord)
        Else
            RegistryHelper.DeleteValue(_RegistryRoot, key, name)
        End If
    End Sub

    Protected ReadOnly Property Flags As FlagValues
        Get
            Return New FlagValues(_RegistryRoot)
        End Get
    End Property

    ''' <summary>
    ''' Flag values at the root of a hive: a flag is on when its value reads as the "on" text
    ''' </summary>
    Public Class FlagValues
        Private ReadOnly _root As RegistryKey

        Public Sub New(ByVal root As RegistryKey)
            _root = root
        End Sub

        Public Function GetValue(ByVal name As String, ByVal onValue As String) As Boolean
            Return Convert.ToString(_root.GetValue(name, onValue)) = onValue
        End Function

        Public Sub SetValue(ByVal name As String, ByVal key As String, ByVal value As Boolean)
            RegistryHelper.SetValue(_root, key, name, If(value, 1, 0), RegistryValueKind.DWord)
        End Sub
    End Class
End Class
