''' <summary>
''' An on-off value kept in the program's own settings under a name
''' </summary>
Public Class NamedBooleanTweaker
    Implements Interfaces.IBooleanTweaker

    ''' <summary>
    ''' The settings name that both the getter and the setter of Value use; Name returns it
    ''' unchanged.
    ''' </summary>
    Private ReadOnly _name As String
    ''' <summary>
    ''' Passed with the name to RegistrySettings.Read on every get of Value; it stays False unless
    ''' the two-argument constructor sets it.
    ''' </summary>
    Private ReadOnly _default As Boolean

    Public Sub New(ByVal name As String)
        Me.New(name, False)
    End Sub

    Public Sub New(ByVal name As String, ByVal defaultValue As Boolean)
        _name = name
        _default = defaultValue
    End Sub

    Public ReadOnly Property Name As String Implements Interfaces.ITweak.Name
        Get
            Return _name
        End Get
    End Property

    Public ReadOnly Property Description As String Implements Interfaces.ITweak.Description
        Get
            Return ""
        End Get
    End Property

    Public Property Value As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            Return RegistrySettings.Read(_name, _default)
        End Get
        Set(ByVal value As Boolean)
            ' Nothing is cached here, so every later get of Value reads the setting again.
            RegistrySettings.Write(_name, value)
        End Set
    End Property
End Class
