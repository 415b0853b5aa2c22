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
