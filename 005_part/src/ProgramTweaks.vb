''' <summary>
''' Three two-option choices, each kept in one string registry value: the crash-debugger Auto flag
''' under AeDebug in the native view, the same flag under the 32-bit Wow6432Node view, and the
''' per-user AutoEndTasks flag for programs that hang at shut down. Each option writes "0" or "1".
''' An absent value reads as "0", so the first option shows as selected until something writes "1".
''' </summary>
Public Class Binary
    Inherits RegistryChoiceTweak
    Public Sub New()
        ' The fourth string of each option is the default read back when Auto is absent. Both
        ' options give "0", so an absent value selects the first option, and a stored text other
        ' than "0" or "1" selects neither.
        MyBase.New("Debugging of crashed programs", 2674, "What Windows does when a program crashes and a debugger is set", 2675, New Interfaces.IBooleanTweaker() { _
                   New RegistryChoiceOption("Ask before the debugger starts", 2676, Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\AeDebug", "Auto", "0", "0", Microsoft.Win32.RegistryValueKind.String), _
                   New RegistryChoiceOption("Start the debugger at once", 2677, Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\AeDebug", "Auto", "1", "0", Microsoft.Win32.RegistryValueKind.String)})
    End Sub
End Class

Public Class Binary64
    Inherits RegistryChoiceTweak
    Public Sub New()
        ' The same pair as Binary, but under Wow6432Node. Setting one of these options leaves the
        ' native AeDebug value unchanged.
        MyBase.New("Debugging of crashed 32-bit programs", 2678, "What Windows does when a 32-bit program crashes on 64-bit Windows and a debugger is set", 2679, New Interfaces.IBooleanTweaker() { _
                   New RegistryChoiceOption("Ask before the debugger starts", 2680, Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Wow6432Node\Microsoft\Windows NT\CurrentVersion\AeDebug", "Auto", "0", "0", Microsoft.Win32.RegistryValueKind.String), _
                   New RegistryChoiceOption("Start the debugger at once", 2681, Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Wow6432Node\Microsoft\Windows NT\CurrentVersion\AeDebug", "Auto", "1", "0", Microsoft.Win32.RegistryValueKind.String)})
    End Sub
End Class

Public Class PrChck
    Inherits RegistryChoiceTweak
    Public Sub New()
        ' Options compare by text, so a DWORD 1 written elsewhere still matches "1": both sides
        ' pass through Convert.ToString before they are compared.
        MyBase.New("Programs that do not respond at shut down", 2682, "What Windows does with programs that do not respond when it shuts down", 2683, New Interfaces.IBooleanTweaker() { _
                   New RegistryChoiceOption("Ask before closing them", 2684, Microsoft.Win32.Registry.CurrentUser, "Control Panel\Desktop", "AutoEndTasks", "0", "0", Microsoft.Win32.RegistryValueKind.String), _
                   New RegistryChoiceOption("Close them at once", 2685, Microsoft.Win32.Registry.CurrentUser, "Control Panel\Desktop", "AutoEndTasks", "1", "0", Microsoft.Win32.RegistryValueKind.String)})
    End Sub
End Class
