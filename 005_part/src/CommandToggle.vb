''' <summary>
''' A yes/no tweak whose getter never consults the registry and whose setter only removes a key
''' through RegistryHelper.DeleteKey. Title and Description pass the ids 2329 and 2330 to
''' Localizator.SG.Tr.
''' </summary>
Public Class StDbg
    Implements Interfaces.IBooleanTweaker
    Public ReadOnly Property Title() As String Implements Interfaces.ITweak.Name
        Get
            Return Localizator.SG.Tr("", 2329, New Object() {})
        End Get
    End Property
    Public ReadOnly Property Description() As String Implements Interfaces.ITweak.Description
        Get
            Return Localizator.SG.Tr("", 2330, New Object() {})
        End Get
    End Property
    Public Property Enabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            ' This is a constant, so after any assignment the toggle still reads as off.
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' True deletes the plain key name and False deletes the same name with a leading
            ' asterisk. Both branches delete and neither creates anything.
            If Value Then
                RegistryHelper.DeleteKey("NoShellSearchButtonShortcut")
            Else
                RegistryHelper.DeleteKey("*NoShellSearchButtonShortcut")
            End If
        End Set
    End Property
End Class
