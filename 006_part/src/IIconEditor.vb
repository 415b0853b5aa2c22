''' <summary>
''' A panel that loads its content once, when it is first shown, and sets its captions in the current language
''' </summary>
Public Interface IIconEditor
    Property IsInitialized As Boolean
    Sub Init()
    Sub ApplyLocalization()
End Interface

''' <summary>
''' Arguments of StackPanel.ContentChanged
''' </summary>
Public Class ItemEventArgs
    Inherits EventArgs
End Class
