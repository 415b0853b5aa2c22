Namespace Smart
    ''' <summary>
    ''' Names used to list the disk drives through WMI
    ''' </summary>
    Public Class Consts
        ''' <summary> Prefix of the WMI classes </summary>
        Public Const WmiClassPrefix As String = "Win32_"
        ''' <summary> Bus part of an IDE device's PNP id </summary>
        Public Const IdeBus As String = "ide"
        ''' <summary> A PNP id's separator as a WMI query writes it </summary>
        Public Const EscapedSeparator As String = "\\"
        ''' <summary> Shown when the drive holds the system </summary>
        Public Const YesText As String = "Yes"
    End Class
End Namespace
