''' <summary>
''' A task button of SettingsPanel: a button that can show a pressed state (Checked)
''' </summary>
Public Class ActionButton
    Inherits DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' The button's picture (none is set)
    ''' </summary>
    Public a As Image

    ''' <summary>
    ''' Pressed state
    ''' </summary>
    Public Property Checked As Boolean
End Class
