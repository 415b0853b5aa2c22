Namespace Interfaces
    ''' <summary>
    ''' An object whose settings can be saved
    ''' </summary>
    Public Interface ISaveable
        Sub Save()
    End Interface

    ''' <summary>
    ''' An object whose changes can be undone
    ''' </summary>
    Public Interface IRestorable
        Function IsModified() As Boolean
        Sub Restore()
    End Interface

    ''' <summary>
    ''' An object that shows a value and can read it again
    ''' </summary>
    Public Interface IRefreshable
        Sub RefreshValue()
    End Interface
End Namespace

Namespace Interfaces
    ''' <summary>
    ''' A tweak with the text it is shown under
    ''' </summary>
    Public Interface ITweak
        ReadOnly Property Name As String
        ReadOnly Property Description As String
    End Interface

    ''' <summary>
    ''' An on-off tweak
    ''' </summary>
    Public Interface IBooleanTweaker
        Inherits ITweak
        Property Value As Boolean
    End Interface

    ''' <summary>
    ''' A tweak that takes a number between Minimum and Maximum, in steps of SmallStep
    ''' </summary>
    Public Interface IIntervalSelecter
        Inherits ITweak
        Property Value As Integer
        ReadOnly Property Minimum As Integer
        ReadOnly Property Maximum As Integer
        ReadOnly Property SmallStep As Integer
    End Interface

    ''' <summary>
    ''' A tweak that takes one of its options
    ''' </summary>
    Public Interface ISelectTweaker
        Inherits ITweak
        ReadOnly Property Options As IBooleanTweaker()
    End Interface

    ''' <summary>
    ''' A tweak that runs a program or an action
    ''' </summary>
    Public Interface IProgramsLauncher
        Inherits ITweak
        Sub Launch()
    End Interface

    ''' <summary>
    ''' Marks a tweak that applies to Windows Vista and later only
    ''' </summary>
    <AttributeUsage(AttributeTargets.Class)> _
    Public NotInheritable Class VistaOnlyAttribute
        Inherits Attribute
    End Class
End Namespace

Namespace Interfaces
    ''' <summary>
    ''' A tool that runs a task in the background and tells when it starts and stops
    ''' </summary>
    Public Interface IRunable
        Event Started As EventHandler
        Event Stopped As EventHandler
        ReadOnly Property RunableName As String
        Sub StartRun()
    End Interface
End Namespace
