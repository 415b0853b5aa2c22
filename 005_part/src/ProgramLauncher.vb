''' <summary>
''' A launcher entry whose title and description are the same fixed text and whose Launch method
''' starts an external executable.
''' </summary>
Public Class ProgramLauncher
    Implements Interfaces.IProgramsLauncher
    Public ReadOnly Property Title() As String Implements Interfaces.ITweak.Name
        Get
            Return "Ad-Aware"
        End Get
    End Property
    Public ReadOnly Property Description() As String Implements Interfaces.ITweak.Description
        Get
            Return "Ad-Aware"
        End Get
    End Property
    Public Sub Launch() Implements Interfaces.IProgramsLauncher.Launch
        ' Only a bare file name is given, so the process start lookup has to find the executable.
        ' If it cannot be found, Process.Start throws.
        Process.Start("aawMGM.exe")
    End Sub
End Class
