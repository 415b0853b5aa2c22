''' <summary>
''' Marks a launcher whose work runs behind a wait message
''' </summary>
<AttributeUsage(AttributeTargets.Class)> _
Public NotInheritable Class WaitFormUserAttribute
    Inherits Attribute

    Public Sub New(ByVal message As String)
    End Sub
End Class
