''' <summary>
''' The caption and description of a tweak, each a text with its string-table id
''' </summary>
Public MustInherit Class LocalizedTweak
    Implements Interfaces.ITweak
    ''' <summary>
    ''' Each text is kept beside its string-table id. Both are passed to Localizator.SG.Tr on every
    ''' read, and no result is stored here.
    ''' </summary>
    Private ReadOnly _title As String
    Private ReadOnly _titleId As Integer
    Private ReadOnly _description As String
    Private ReadOnly _descriptionId As Integer

    ''' <summary>
    ''' Protected, so only derived tweaks supply these parts. RegistryChoiceOption passes Nothing
    ''' and 0 for the description.
    ''' </summary>
    Protected Sub New(ByVal title As String, ByVal titleId As Integer, ByVal description As String, ByVal descriptionId As Integer)
        _title = title
        _titleId = titleId
        _description = description
        _descriptionId = descriptionId
    End Sub

    Public ReadOnly Property Title() As String Implements Interfaces.ITweak.Name
        Get
            Return Localizator.SG.Tr(_title, _titleId)
        End Get
    End Property
    Public ReadOnly Property Description() As String Implements Interfaces.ITweak.Description
        Get
            Return Localizator.SG.Tr(_description, _descriptionId)
        End Get
    End Property
End Class

''' <summary>
''' Base of the on-off tweaks that keep one registry value: on writes the on value, off writes the off value,
''' and the tweak reads as on while the value holds the on value
''' </summary>
Public MustInherit Class RegistryValueTweak
    Inherits LocalizedTweak
    Implements Interfaces.IBooleanTweaker
    ''' <summary>
    ''' The hive, key path and value name locate the single value. The on and off values are written
    ''' as given, and SetValue turns them into text first when _kind is String.
    ''' </summary>
    Private ReadOnly _hive As Microsoft.Win32.RegistryKey
    Private ReadOnly _key As String
    Private ReadOnly _valueName As String
    Private ReadOnly _onValue As Object
    Private ReadOnly _offValue As Object
    Private ReadOnly _kind As Microsoft.Win32.RegistryValueKind

    ''' <summary>
    ''' kind defaults to DWord, so a tweak that passes Integer on and off values and no kind writes
    ''' DWORDs. Text values need an explicit String kind.
    ''' </summary>
    Protected Sub New(ByVal title As String, ByVal titleId As Integer, ByVal description As String, ByVal descriptionId As Integer, _
                      ByVal hive As Microsoft.Win32.RegistryKey, ByVal key As String, ByVal valueName As String, _
                      ByVal onValue As Object, ByVal offValue As Object, _
                      Optional ByVal kind As Microsoft.Win32.RegistryValueKind = Microsoft.Win32.RegistryValueKind.DWord)
        MyBase.New(title, titleId, description, descriptionId)
        _hive = hive
        _key = key
        _valueName = valueName
        _onValue = onValue
        _offValue = offValue
        _kind = kind
    End Sub

    Public Property Enabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            ' Compares text forms, so a DWORD 1 matches an on value of 1 or "1". An absent key or
            ' value reads as off for any on value that has text. Any stored value other than the
            ' on value reads as off, not only the off value.
            Return Convert.ToString(RegistryHelper.GetValue(_hive, _key, _valueName, Nothing)) = Convert.ToString(_onValue)
        End Get
        Set(ByVal value As Boolean)
            ' Off writes the off value rather than deleting the value, so the value exists after
            ' any set. SetValue creates the key when it is missing.
            RegistryHelper.SetValue(_hive, _key, _valueName, If(value, _onValue, _offValue), _kind)
        End Set
    End Property
End Class

''' <summary>
''' Base of the interval tweaks that keep one registry value as a number
''' </summary>
Public MustInherit Class RegistryIntervalTweak
    Inherits LocalizedTweak
    Implements Interfaces.IIntervalSelecter
    ''' <summary>
    ''' The default is returned when the key or value is absent. Minimum, maximum and step are only
    ''' reported to callers.
    ''' </summary>
    Private ReadOnly _hive As Microsoft.Win32.RegistryKey
    Private ReadOnly _key As String
    Private ReadOnly _valueName As String
    Private ReadOnly _defaultValue As Integer
    Private ReadOnly _minimum As Integer
    Private ReadOnly _maximum As Integer
    Private ReadOnly _smallStep As Integer
    Private ReadOnly _kind As Microsoft.Win32.RegistryValueKind

    ''' <summary>
    ''' As in RegistryValueTweak, kind defaults to DWord when a derived tweak passes none.
    ''' </summary>
    Protected Sub New(ByVal title As String, ByVal titleId As Integer, ByVal description As String, ByVal descriptionId As Integer, _
                      ByVal hive As Microsoft.Win32.RegistryKey, ByVal key As String, ByVal valueName As String, _
                      ByVal defaultValue As Integer, ByVal minimum As Integer, ByVal maximum As Integer, ByVal smallStep As Integer, _
                      Optional ByVal kind As Microsoft.Win32.RegistryValueKind = Microsoft.Win32.RegistryValueKind.DWord)
        MyBase.New(title, titleId, description, descriptionId)
        _hive = hive
        _key = key
        _valueName = valueName
        _defaultValue = defaultValue
        _minimum = minimum
        _maximum = maximum
        _smallStep = smallStep
        _kind = kind
    End Sub

    Public Property Value() As Integer Implements Interfaces.IIntervalSelecter.Value
        Get
            ' Convert.ToInt32 accepts a DWORD or a string of digits, so a stored "5000" reads as
            ' 5000. Text that is not a number throws FormatException.
            Return Convert.ToInt32(RegistryHelper.GetValue(_hive, _key, _valueName, _defaultValue))
        End Get
        Set(ByVal value As Integer)
            ' Any Integer is written as given, with no check against the minimum or maximum.
            RegistryHelper.SetValue(_hive, _key, _valueName, value, _kind)
        End Set
    End Property
    Public ReadOnly Property MinimumValue() As Integer Implements Interfaces.IIntervalSelecter.Minimum
        Get
            Return _minimum
        End Get
    End Property
    Public ReadOnly Property MaximumValue() As Integer Implements Interfaces.IIntervalSelecter.Maximum
        Get
            Return _maximum
        End Get
    End Property
    Public ReadOnly Property StepSize() As Integer Implements Interfaces.IIntervalSelecter.SmallStep
        Get
            Return _smallStep
        End Get
    End Property
End Class

''' <summary>
''' One option of a choice kept in one registry value: selecting it writes its value; it reads as selected
''' while the value (or, when absent, the default) holds it
''' </summary>
Public Class RegistryChoiceOption
    Inherits LocalizedTweak
    Implements Interfaces.IBooleanTweaker
    ''' <summary>
    ''' _defaultValue stands in for the value when it is absent, so the option that matches it reads
    ''' as selected before anything is written.
    ''' </summary>
    Private ReadOnly _hive As Microsoft.Win32.RegistryKey
    Private ReadOnly _key As String
    Private ReadOnly _valueName As String
    Private ReadOnly _optionValue As Object
    Private ReadOnly _defaultValue As Object
    Private ReadOnly _kind As Microsoft.Win32.RegistryValueKind

    Public Sub New(ByVal title As String, ByVal titleId As Integer, ByVal hive As Microsoft.Win32.RegistryKey, ByVal key As String, _
                   ByVal valueName As String, ByVal optionValue As Object, ByVal defaultValue As Object, _
                   ByVal kind As Microsoft.Win32.RegistryValueKind)
        ' Options have no description of their own, so Nothing and id 0 go to the base.
        MyBase.New(title, titleId, Nothing, 0)
        _hive = hive
        _key = key
        _valueName = valueName
        _optionValue = optionValue
        _defaultValue = defaultValue
        _kind = kind
    End Sub

    Public Property Enabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            ' Uses the same text comparison as RegistryValueTweak, but an absent value is replaced
            ' by _defaultValue first. For example, with default "0", option "0" reads True and
            ' option "1" reads False until "1" is written.
            Return Convert.ToString(RegistryHelper.GetValue(_hive, _key, _valueName, _defaultValue)) = Convert.ToString(_optionValue)
        End Get
        Set(ByVal value As Boolean)
            ' Setting False writes nothing. An option is cleared only when a sibling option is
            ' selected and overwrites the shared value.
            If value Then
                RegistryHelper.SetValue(_hive, _key, _valueName, _optionValue, _kind)
            End If
        End Set
    End Property
End Class

''' <summary>
''' Base of the choices kept in one registry value, one option per value
''' </summary>
Public MustInherit Class RegistryChoiceTweak
    Inherits LocalizedTweak
    Implements Interfaces.ISelectTweaker
    ''' <summary>
    ''' The options share one registry value. A caller selects one by setting its Value to True.
    ''' </summary>
    Private ReadOnly _options As Interfaces.IBooleanTweaker()

    Protected Sub New(ByVal title As String, ByVal titleId As Integer, ByVal description As String, ByVal descriptionId As Integer, _
                      ByVal options As Interfaces.IBooleanTweaker())
        MyBase.New(title, titleId, description, descriptionId)
        _options = options
    End Sub

    ''' <summary>
    ''' Returns the stored array itself, so a caller that replaces its elements changes this tweak's
    ''' options.
    ''' </summary>
    Public ReadOnly Property Options() As Interfaces.IBooleanTweaker() Implements Interfaces.ISelectTweaker.Options
        Get
            Return _options
        End Get
    End Property
End Class
