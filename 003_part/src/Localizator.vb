Namespace Localizator
    ''' <summary>
    ''' Interface strings by their text and id; no translation table is shipped, so the text stands as it is
    ''' </summary>
    Public Class SG
        'Section names of the string table, which the pages also pass as default texts and image names
        Public Const cBrowser As String = "cBrowser"
        Public Const cBrowserText As String = "cBrowserText"
        Public Const cBrowserIE As String = "cBrowserIE"
        Public Const cBrowserMF As String = "cBrowserMF"
        Public Const cBrowserGO As String = "cBrowserGO"
        Public Const cBrowserOP As String = "cBrowserOP"
        Public Const cBrowserSF As String = "cBrowserSF"
        Public Const cBrowserCR As String = "cBrowserCR"
        Public Const cEventsViewer As String = "cEventsViewer"
        Public Const cEventsViewerNameApp As String = "cEventsViewerNameApp"
        Public Const cDaysGrid As String = "cDaysGrid"
        Public Const cMenu As String = "cMenu"
        Public Const BTN_PIC_CLEAR_16 As String = "BTN_PIC_CLEAR_16"
        Public Const BTN_PIC_CLEARALL_16 As String = "BTN_PIC_CLEARALL_16"

        Public Shared Function Tr(ByVal text As String, ByVal id As Integer) As String
            Return text
        End Function

        Public Shared Function Tr(ByVal text As String, ByVal id As Integer, ByVal args() As Object) As String
            Return String.Format(text, args)
        End Function
    End Class
End Namespace
