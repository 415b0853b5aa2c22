' Ten on/off settings, each a class implementing Interfaces.IBooleanTweaker, so a caller can list
' them by Name and read or change them through Value. Every class keeps one shape: Name is
' whatever Localizator.SG.Tr returns for a StringLookup.a result and a numeric id, Description is
' Nothing, and Value reads through RegistryHelper.GetBoolean and writes a DWord through
' RegistryHelper.SetValue. None of the classes has fields, so instances share no state and every
' Get calls the registry helper again. Each setter picks one of two SetValue calls based on the
' incoming Boolean.
#Region "Explorer"

''' <summary>
''' Carries the Interfaces.VistaOnly attribute, the only class in this file so marked; it and
''' TcpLargeBuffers are the two classes that read and write under Registry.LocalMachine rather than
''' Registry.CurrentUser.
''' </summary>
<Interfaces.VistaOnly()> _
Public Class TcpNonSackRttResiliency : Implements Interfaces.IBooleanTweaker

    ''' <summary>
    ''' The text comes from Localizator.SG.Tr with id 2367; across this file the ids 2364 to 2373
    ''' are each used by exactly one class, so adding a tweak here means choosing an id not already
    ''' taken.
    ''' </summary>
    Public ReadOnly Property Name() As String Implements Interfaces.IBooleanTweaker.Name
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 8), 2367)
        End Get
    End Property

    ''' <summary>
    ''' Always Nothing, so any caller showing a description receives a null reference, not an empty
    ''' string, and has to handle that case.
    ''' </summary>
    Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Each Get is a fresh call to GetBoolean with the hive, two StringLookup.a results, 0 and a
    ''' final True; TcpLargeBuffers is the one class passing False in that last place.
    ''' </summary>
    Public Property Enabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            Return RegistryHelper.GetBoolean( _
                Microsoft.Win32.Registry.LocalMachine, _
                StringLookup.a("", 1), _
                StringLookup.a("", 1), _
                0, _
                True _
                )
        End Get
        Set(ByVal value As Boolean)
            ' The DWord written depends only on the incoming Boolean: True leads to the first
            ' SetValue call and False to the second, with no read of the current value first.
            If value Then
                ' Writes under LocalMachine normally require an elevated process on Windows; what
                ' happens when access is refused is decided inside RegistryHelper.SetValue, not
                ' here.
                RegistryHelper.SetValue( _
                    Microsoft.Win32.Registry.LocalMachine, _
                    StringLookup.a("", 0), _
                    StringLookup.a("", 1), _
                    1, _
                    Microsoft.Win32.RegistryValueKind.DWord _
                    )
            Else
                ' Stores 0 as a DWord, the 32-bit integer kind fixed by RegistryValueKind.DWord,
                ' when the tweak is turned off.
                RegistryHelper.SetValue( _
                    Microsoft.Win32.Registry.LocalMachine, _
                    StringLookup.a("", 1), _
                    StringLookup.a("", 3), _
                    0, _
                    Microsoft.Win32.RegistryValueKind.DWord _
                    )
            End If
        End Set
    End Property
End Class

''' <summary>
''' The second LocalMachine tweak; its number encoding runs the other way from the rest of the file,
''' as the setter below shows.
''' </summary>
Public Class TcpLargeBuffers : Implements Interfaces.IBooleanTweaker

    Public ReadOnly Property Name() As String Implements Interfaces.IBooleanTweaker.Name
        Get
            ' Name id 2364, the lowest in this file.
            Return Localizator.SG.Tr(StringLookup.a("", 5), 2364)
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property Enabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            ' Passes False as the final argument to GetBoolean where every other class passes
            ' True; a change here should keep that flag in step with the setter's encoding.
            Return RegistryHelper.GetBoolean( _
                Microsoft.Win32.Registry.LocalMachine, _
                StringLookup.a("", 1), _
                StringLookup.a("", 6), _
                0, _
                False _
                )
        End Get
        Set(ByVal value As Boolean)
            ' Enabling stores 0 and disabling stores 1, the reverse of every other class, so code
            ' comparing raw DWord values across tweaks cannot assume 1 means on.
            If value Then
                RegistryHelper.SetValue( _
                    Microsoft.Win32.Registry.LocalMachine, _
                    StringLookup.a("", 8), _
                    StringLookup.a("", 8), _
                    0, _
                    Microsoft.Win32.RegistryValueKind.DWord _
                    )
            Else
                ' The off branch stores the DWord 1, matching the inverted encoding above.
                RegistryHelper.SetValue( _
                    Microsoft.Win32.Registry.LocalMachine, _
                    StringLookup.a("", 3), _
                    StringLookup.a("", 6), _
                    1, _
                    Microsoft.Win32.RegistryValueKind.DWord _
                    )
            End If
        End Set
    End Property
End Class

''' <summary>
''' From this class to the end of the file, every read and write uses Registry.CurrentUser, so the
''' change lands in the current user's hive and ordinary user rights normally suffice on Windows.
''' </summary>
Public Class TcpMedBuffers : Implements Interfaces.IBooleanTweaker

    Public ReadOnly Property Name() As String Implements Interfaces.IBooleanTweaker.Name
        Get
            ' Name id 2365.
            Return Localizator.SG.Tr(StringLookup.a("", 8), 2365)
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property Enabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            ' Same GetBoolean shape as the other CurrentUser classes: hive, two StringLookup.a
            ' results, 0 and True.
            Return RegistryHelper.GetBoolean( _
                Microsoft.Win32.Registry.CurrentUser, _
                StringLookup.a("", 4), _
                StringLookup.a("", 8), _
                0, _
                True _
                )
        End Get
        Set(ByVal value As Boolean)
            ' Enabling writes the DWord 1 and disabling writes 0.
            If value Then
                RegistryHelper.SetValue( _
                    Microsoft.Win32.Registry.CurrentUser, _
                    StringLookup.a("", 5), _
                    StringLookup.a("", 8), _
                    1, _
                    Microsoft.Win32.RegistryValueKind.DWord _
                    )
            Else
                RegistryHelper.SetValue( _
                    Microsoft.Win32.Registry.CurrentUser, _
                    StringLookup.a("", 0), _
                    StringLookup.a("", 6), _
                    0, _
                    Microsoft.Win32.RegistryValueKind.DWord _
                    )
            End If
        End Set
    End Property
End Class

''' <summary>
''' TcpMedBuffers and TcpSmallBuffers are separate tweaks with ids 2365 and 2366; nothing in this
''' file makes enabling one clear the other, so a caller may turn both on at once.
''' </summary>
Public Class TcpSmallBuffers : Implements Interfaces.IBooleanTweaker

    Public ReadOnly Property Name() As String Implements Interfaces.IBooleanTweaker.Name
        Get
            ' Name id 2366.
            Return Localizator.SG.Tr(StringLookup.a("", 8), 2366)
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property Enabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            Return RegistryHelper.GetBoolean( _
                Microsoft.Win32.Registry.CurrentUser, _
                StringLookup.a("", 6), _
                StringLookup.a("", 5), _
                0, _
                True _
                )
        End Get
        Set(ByVal value As Boolean)
            ' Setting Value to True runs SetValue(CurrentUser, StringLookup.a("", 6),
            ' StringLookup.a("", 2), 1, DWord); setting False runs the Else call with 0.
            If value Then
                RegistryHelper.SetValue( _
                    Microsoft.Win32.Registry.CurrentUser, _
                    StringLookup.a("", 6), _
                    StringLookup.a("", 2), _
                    1, _
                    Microsoft.Win32.RegistryValueKind.DWord _
                    )
            Else
                RegistryHelper.SetValue( _
                    Microsoft.Win32.Registry.CurrentUser, _
                    StringLookup.a("", 5), _
                    StringLookup.a("", 6), _
                    0, _
                    Microsoft.Win32.RegistryValueKind.DWord _
                    )
            End If
        End Set
    End Property
End Class

''' <summary>
''' Follows the CurrentUser pattern with name id 2368; all three registry calls in this class pass
''' StringLookup.a("", 0) as their first string.
''' </summary>
Public Class TcpCongU : Implements Interfaces.IBooleanTweaker

    Public ReadOnly Property Name() As String Implements Interfaces.IBooleanTweaker.Name
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 6), 2368)
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property Enabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            ' Get returns whatever GetBoolean yields for these arguments; no value is cached
            ' between calls.
            Return RegistryHelper.GetBoolean( _
                Microsoft.Win32.Registry.CurrentUser, _
                StringLookup.a("", 0), _
                StringLookup.a("", 6), _
                0, _
                True _
                )
        End Get
        Set(ByVal value As Boolean)
            ' True writes 1 and False writes 0, both as DWord.
            If value Then
                RegistryHelper.SetValue( _
                    Microsoft.Win32.Registry.CurrentUser, _
                    StringLookup.a("", 0), _
                    StringLookup.a("", 1), _
                    1, _
                    Microsoft.Win32.RegistryValueKind.DWord _
                    )
            Else
                RegistryHelper.SetValue( _
                    Microsoft.Win32.Registry.CurrentUser, _
                    StringLookup.a("", 0), _
                    StringLookup.a("", 8), _
                    0, _
                    Microsoft.Win32.RegistryValueKind.DWord _
                    )
            End If
        End Set
    End Property
End Class

''' <summary>
''' CurrentUser tweak with name id 2369, written as 1 for on and 0 for off.
''' </summary>
Public Class TcpDelAck : Implements Interfaces.IBooleanTweaker

    Public ReadOnly Property Name() As String Implements Interfaces.IBooleanTweaker.Name
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 3), 2369)
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property Enabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            ' Read each time through GetBoolean with 0 and True as its last two arguments.
            Return RegistryHelper.GetBoolean( _
                Microsoft.Win32.Registry.CurrentUser, _
                StringLookup.a("", 3), _
                StringLookup.a("", 8), _
                0, _
                True _
                )
        End Get
        Set(ByVal value As Boolean)
            ' Only the Boolean passed in chooses the branch; the property never compares against
            ' the stored value before writing.
            If value Then
                RegistryHelper.SetValue( _
                    Microsoft.Win32.Registry.CurrentUser, _
                    StringLookup.a("", 8), _
                    StringLookup.a("", 4), _
                    1, _
                    Microsoft.Win32.RegistryValueKind.DWord _
                    )
            Else
                RegistryHelper.SetValue( _
                    Microsoft.Win32.Registry.CurrentUser, _
                    StringLookup.a("", 7), _
                    StringLookup.a("", 6), _
                    0, _
                    Microsoft.Win32.RegistryValueKind.DWord _
                    )
            End If
        End Set
    End Property
End Class

''' <summary>
''' CurrentUser tweak with name id 2370, on the same 1-for-on, 0-for-off DWord encoding.
''' </summary>
Public Class Nagle : Implements Interfaces.IBooleanTweaker

    Public ReadOnly Property Name() As String Implements Interfaces.IBooleanTweaker.Name
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 7), 2370)
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property Enabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            ' Uses the shared GetBoolean call shape; its result becomes Value with no further
            ' mapping.
            Return RegistryHelper.GetBoolean( _
                Microsoft.Win32.Registry.CurrentUser, _
                StringLookup.a("", 4), _
                StringLookup.a("", 8), _
                0, _
                True _
                )
        End Get
        Set(ByVal value As Boolean)
            ' Enabling calls SetValue with 1 and disabling with 0, both stored as DWord.
            If value Then
                RegistryHelper.SetValue( _
                    Microsoft.Win32.Registry.CurrentUser, _
                    StringLookup.a("", 6), _
                    StringLookup.a("", 8), _
                    1, _
                    Microsoft.Win32.RegistryValueKind.DWord _
                    )
            Else
                RegistryHelper.SetValue( _
                    Microsoft.Win32.Registry.CurrentUser, _
                    StringLookup.a("", 3), _
                    StringLookup.a("", 2), _
                    0, _
                    Microsoft.Win32.RegistryValueKind.DWord _
                    )
            End If
        End Set
    End Property
End Class

''' <summary>
''' CurrentUser tweak with name id 2371; the shape matches the classes above it, so a change to the
''' shared pattern must be made in each class separately.
''' </summary>
Public Class Winsock : Implements Interfaces.IBooleanTweaker

    Public ReadOnly Property Name() As String Implements Interfaces.IBooleanTweaker.Name
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 2), 2371)
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property Enabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            ' Value reads through GetBoolean with 0 and True as its final arguments, like its
            ' neighbours.
            Return RegistryHelper.GetBoolean( _
                Microsoft.Win32.Registry.CurrentUser, _
                StringLookup.a("", 5), _
                StringLookup.a("", 4), _
                0, _
                True _
                )
        End Get
        Set(ByVal value As Boolean)
            ' True writes the DWord 1 and False writes 0.
            If value Then
                RegistryHelper.SetValue( _
                    Microsoft.Win32.Registry.CurrentUser, _
                    StringLookup.a("", 2), _
                    StringLookup.a("", 1), _
                    1, _
                    Microsoft.Win32.RegistryValueKind.DWord _
                    )
            Else
                RegistryHelper.SetValue( _
                    Microsoft.Win32.Registry.CurrentUser, _
                    StringLookup.a("", 8), _
                    StringLookup.a("", 5), _
                    0, _
                    Microsoft.Win32.RegistryValueKind.DWord _
                    )
            End If
        End Set
    End Property
End Class

''' <summary>
''' CurrentUser tweak with name id 2372, stored as 1 when enabled and 0 when disabled.
''' </summary>
Public Class SQN : Implements Interfaces.IBooleanTweaker

    Public ReadOnly Property Name() As String Implements Interfaces.IBooleanTweaker.Name
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 0), 2372)
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property Enabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            ' Each Get queries GetBoolean again, so any outside change to the registry shows up on
            ' the next read.
            Return RegistryHelper.GetBoolean( _
                Microsoft.Win32.Registry.CurrentUser, _
                StringLookup.a("", 5), _
                StringLookup.a("", 8), _
                0, _
                True _
                )
        End Get
        Set(ByVal value As Boolean)
            ' Branches only on the incoming Boolean; SetValue's return value, if any, is not
            ' checked.
            If value Then
                RegistryHelper.SetValue( _
                    Microsoft.Win32.Registry.CurrentUser, _
                    StringLookup.a("", 6), _
                    StringLookup.a("", 1), _
                    1, _
                    Microsoft.Win32.RegistryValueKind.DWord _
                    )
            Else
                RegistryHelper.SetValue( _
                    Microsoft.Win32.Registry.CurrentUser, _
                    StringLookup.a("", 3), _
                    StringLookup.a("", 2), _
                    0, _
                    Microsoft.Win32.RegistryValueKind.DWord _
                    )
            End If
        End Set
    End Property
End Class

''' <summary>
''' The last tweak in the file, a CurrentUser setting with name id 2373, the highest id used here.
''' </summary>
Public Class OpNgNet : Implements Interfaces.IBooleanTweaker

    Public ReadOnly Property Name() As String Implements Interfaces.IBooleanTweaker.Name
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 3), 2373)
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
        Get
            Return Nothing
        End Get
    End Property

    Public Property Enabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            ' Reads with the shared GetBoolean arguments 0 and True after the hive and two
            ' StringLookup.a results.
            Return RegistryHelper.GetBoolean( _
                Microsoft.Win32.Registry.CurrentUser, _
                StringLookup.a("", 2), _
                StringLookup.a("", 4), _
                0, _
                True _
                )
        End Get
        Set(ByVal value As Boolean)
            ' Enabling stores the DWord 1 and disabling stores 0, the same encoding as every class
            ' except TcpLargeBuffers.
            If value Then
                RegistryHelper.SetValue( _
                    Microsoft.Win32.Registry.CurrentUser, _
                    StringLookup.a("", 6), _
                    StringLookup.a("", 8), _
                    1, _
                    Microsoft.Win32.RegistryValueKind.DWord _
                    )
            Else
                RegistryHelper.SetValue( _
                    Microsoft.Win32.Registry.CurrentUser, _
                    StringLookup.a("", 7), _
                    StringLookup.a("", 4), _
                    0, _
                    Microsoft.Win32.RegistryValueKind.DWord _
                    )
            End If
        End Set
    End Property
End Class

#End Region
