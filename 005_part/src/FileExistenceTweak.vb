''' <summary>
''' Exposes an on/off setting whose state is the absence of a file: Enabled is True when the path
''' built from an expanded environment-variable string plus a looked-up suffix does not exist.
''' Setting it runs one of two commands through RegistryHelper.RunCommand, so the reported state
''' changes only if that command creates or removes the file.
''' </summary>
Public Class WarFeerCrtR
    Implements Interfaces.IBooleanTweaker
    Public ReadOnly Property Title() As String Implements Interfaces.IBooleanTweaker.Name
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 5), 2290)
        End Get
    End Property
    Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 5), 2291)
        End Get
    End Property
    Public Property Enabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            Return Not IO.File.Exists(Environment.ExpandEnvironmentVariables(StringLookup.a("", 4)) & StringLookup.a("", 5))
        End Get
        Set(ByVal value As Boolean)
            If value Then
                RegistryHelper.RunCommand(StringLookup.a("", 3))
            Else
                RegistryHelper.RunCommand(StringLookup.a("", 0))
            End If
        End Set
    End Property
End Class
