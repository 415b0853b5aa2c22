''' <summary>
''' What a detail panel tells its host: whether it wants the command panel, with which command rows, and its state
''' </summary>
Partial Public Class BaseUserControl
    ''' <summary>The panel wants the host's command panel showing ActionItems</summary>
    Public Property NeedControlPanel As Boolean
    ''' <summary>The command rows for the host's command panel</summary>
    Public Property ActionItems As RowInfo()
    ''' <summary>The panel only shows values</summary>
    Public Property [ReadOnly] As Boolean
    ''' <summary>The panel has loaded its content</summary>
    Public Property IsInitialized As Boolean
End Class
