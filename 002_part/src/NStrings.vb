''' <summary>
''' Captions of the power management and optimization pages
''' </summary>
Public Class NStrings
    ''' <summary>
    ''' Captions of tools and tweak groups
    ''' </summary>
    Public Class Tweaker
        Public Const PowerPlans As String = "Power plans"
        Public Const PowerPlansDescription As String = "Choose and tune the power plan"
        Public Const TabOptimization As String = "Optimization"
        Public Const GraphicsAndWindows As String = "Graphics and windows"
        Public Const Processor As String = "Processor"
    End Class
End Class
