''' <summary>
''' Captions of the power management and optimization pages
''' </summary>
Public Class NStrings
    ''' <summary>
    ''' Captions of tools and tweak groups
    ''' </summary>
    Public Class Tweaker
        Public Const Tx0 As String = "Power plans"
        Public Const PowerMGT As String = "Choose and tune the power plan"
        Public Const TabOptimization As String = "Optimization"
        Public Const OfthTyp As String = "Graphics and windows"
        Public Const ProjectP As String = "Processor"
    End Class
End Class
