''' <summary>
''' One command row of a panel (shown by ActionRowControl): caption, description, and the action its button runs;
''' a row with a state function is a toggle whose colour follows that state
''' </summary>
Public Class RowInfo
    Public Property Caption As String
    Public Property Description As String
    Public Property ActionButtonCaption As String = ""
    Public Property IsTogglable As Boolean
    Public Property IsRebootRequired As Boolean
    Public Property PerformActionButtonAction As Action
    Public Property PerformActionButtonActionWithArgs As Action(Of Object)
    Public Property PerformActionButtonActionArgs As Object
    Public Property RowState As RowSeverity

    Private ReadOnly _state As Func(Of Boolean)

    Public Sub New(ByVal caption As String, ByVal description As String, ByVal args As Object, ByVal state As Func(Of Boolean))
        Me.Caption = caption
        Me.Description = description
        PerformActionButtonActionArgs = args
        _state = state
        IsTogglable = state IsNot Nothing
        UpdateState()
    End Sub

    ''' <summary>
    ''' Reads the state again: Active when on, Inactive when off
    ''' </summary>
    Public Sub UpdateState()
        If _state Is Nothing Then Return
        RowState = If(_state(), RowSeverity.Active, RowSeverity.Inactive)
    End Sub
End Class

Public Enum RowSeverity
    Neutral
    Inactive
    ProtectOnly
    ProtectWithHIPS
    Active
End Enum
