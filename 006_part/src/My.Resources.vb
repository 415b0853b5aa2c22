Namespace My.Resources
    ''' <summary>
    ''' The part's string resources; their texts are not shipped (like the hidden strings), so each stands empty
    ''' </summary>
    Friend Module Resources
        Friend ReadOnly Property _243 As String = ""
        Friend ReadOnly Property _791 As String = ""
        Friend ReadOnly Property _1633 As String = ""
    End Module
End Namespace
