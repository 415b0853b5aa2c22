''' <summary>
''' On-off tweaks, each kept in one registry value through RegistryValueTweak: the large system
''' cache and SystemResponsiveness machine-wide, Game Mode and mouse acceleration per user, and six
''' settings of the multimedia scheduler's Games task. Each reads as on only while its value equals
''' the first of its two values, and switching off writes the second. Integer pairs are stored as
''' DWORDs by default, while text pairs pass String explicitly.
''' </summary>
Public Class LargeSystemCacheTweak
    Inherits RegistryValueTweak
    Public Sub New()
        ' On writes 0 and off writes 1, so this tweak is on while LargeSystemCache is 0. A missing
        ' value reads as off, because nothing equals 0 then.
        MyBase.New("Turn off the large system cache", 2686, "Windows keeps memory for programs instead of the file cache", 2687, _
                   Microsoft.Win32.Registry.LocalMachine, "SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management", "LargeSystemCache", 0, 1)
    End Sub
End Class

Public Class GameModeTweak
    Inherits RegistryValueTweak
    Public Sub New()
        ' Per-user value. On writes 1 and off writes 0, and a missing value reads as off.
        MyBase.New("Game Mode", 2688, "Windows gives games priority while they run", 2689, _
                   Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\GameBar", "AutoGameModeEnabled", 1, 0)
    End Sub
End Class

Public Class MouseAccelerationTweak
    Inherits RegistryValueTweak
    Public Sub New()
        ' MouseSpeed is written as text with the String kind: on is "0" and off is "1".
        MyBase.New("Turn off mouse acceleration", 2690, "The pointer moves by the same distance as the mouse at any speed", 2691, _
                   Microsoft.Win32.Registry.CurrentUser, "Control Panel\Mouse", "MouseSpeed", "0", "1", Microsoft.Win32.RegistryValueKind.String)
    End Sub
End Class

Public Class SystemResponsivenessTweak
    Inherits RegistryValueTweak
    Public Sub New()
        ' On writes 0 and off writes 20. Any other stored number, such as 10, reads as off and
        ' becomes 20 when switched off.
        MyBase.New("Give multimedia all processor time", 2692, "The multimedia scheduler keeps no processor time back for background tasks", 2693, _
                   Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Multimedia\SystemProfile", "SystemResponsiveness", 0, 20)
    End Sub
End Class

Public Class GamesSchedulingCategoryTweak
    Inherits RegistryValueTweak
    Public Sub New()
        ' The Games task holds text values here, so String is passed. Only a stored "High" reads
        ' as on.
        MyBase.New("High scheduling category for games", 2694, "The multimedia scheduler runs game threads in the high category", 2695, _
                   Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Multimedia\SystemProfile\Tasks\Games", "Scheduling Category", "High", "Medium", Microsoft.Win32.RegistryValueKind.String)
    End Sub
End Class

Public Class GamesLatencySensitiveTweak
    Inherits RegistryValueTweak
    Public Sub New()
        ' The texts "True" and "False" are stored as strings, not as numbers, and the match is by
        ' text.
        MyBase.New("Games are latency sensitive", 2696, "The multimedia scheduler treats game threads as latency sensitive", 2697, _
                   Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Multimedia\SystemProfile\Tasks\Games", "Latency Sensitive", "True", "False", Microsoft.Win32.RegistryValueKind.String)
    End Sub
End Class

Public Class GamesClockRateTweak
    Inherits RegistryValueTweak
    Public Sub New()
        ' On writes DWORD 5000 and off writes 10000. Any other stored number reads as off and is
        ' replaced by 10000 when switched off.
        MyBase.New("Faster clock rate for games", 2698, "The multimedia scheduler ticks every 0.5 ms for games instead of 1 ms", 2699, _
                   Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Multimedia\SystemProfile\Tasks\Games", "Clock Rate", 5000, 10000)
    End Sub
End Class

Public Class GamesGpuPriorityTweak
    Inherits RegistryValueTweak
    Public Sub New()
        ' Only an exact 8 reads as on. Switching off writes 2, not the value that was there
        ' before.
        MyBase.New("High graphics priority for games", 2700, "Games get the highest graphics processor priority", 2701, _
                   Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Multimedia\SystemProfile\Tasks\Games", "GPU Priority", 8, 2)
    End Sub
End Class

Public Class GamesSfioPriorityTweak
    Inherits RegistryValueTweak
    Public Sub New()
        MyBase.New("High file input and output priority for games", 2702, "Games read and write files at high priority", 2703, _
                   Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Multimedia\SystemProfile\Tasks\Games", "SFIO Priority", "High", "Normal", Microsoft.Win32.RegistryValueKind.String)
    End Sub
End Class

Public Class GamesPriorityTweak
    Inherits RegistryValueTweak
    Public Sub New()
        ' On writes DWORD 6 and off writes 2. A missing Priority reads as off.
        MyBase.New("High processor priority for games", 2704, "Game threads run at a higher priority", 2705, _
                   Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Multimedia\SystemProfile\Tasks\Games", "Priority", 6, 2)
    End Sub
End Class
