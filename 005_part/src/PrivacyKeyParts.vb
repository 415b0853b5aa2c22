''' <summary>
''' Registry path parts of the privacy tweaks
''' </summary>
Public Class PrivacyKeyParts
    ''' <summary>
    ''' Policies alone spans two key levels. Every other constant is a single key name, and
    ''' Backslash is the separator between levels.
    ''' </summary>
    Public Const Policies As String = "SOFTWARE\Policies"
    Public Const Backslash As String = "\"
    Public Const Microsoft As String = "Microsoft"
    Public Const Windows As String = "Windows"
    Public Const WindowsSearch As String = "Windows Search"
    Public Const DataCollection As String = "DataCollection"
    Public Const LocationAndSensors As String = "LocationAndSensors"
    Public Const EmfFile As String = "emffile"
    Public Const OpenWithProgids As String = "OpenWithProgids"
    Public Const lnkfile As String = "lnkfile"
    Public Const shellex As String = "shellex"
    Public Const shell As String = "shell"
End Class
