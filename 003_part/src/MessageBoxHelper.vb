' Wraps MessageBox.Show so that each dialog gets the caption stored by SetTitle and a fixed icon
' for its kind: question, asterisk, exclamation or hand. Call SetTitle first, because until then
' the caption passed is Nothing. ShowInfoWithTitle is the only method that takes its own caption.
Imports System.Windows.Forms

''' <summary>
''' Shows message boxes with the application title
''' </summary>
Public Module MessageBoxHelper
    Private _title As String

    Public Sub SetTitle(ByVal title As String)
        _title = title
    End Sub

    Public Function ShowQuestion(ByVal text As String) As DialogResult
        Return MessageBox.Show(text, _title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
    End Function

    ''' <summary>
    ''' Passing the owner makes that form the dialog's parent window.
    ''' </summary>
    Public Function ShowQuestionOn(ByVal text As String, ByVal owner As Form) As DialogResult
        Return MessageBox.Show(owner, text, _title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
    End Function

    ''' <summary>
    ''' Any set of buttons may be passed, but the icon is always the question mark, and the result
    ''' tells which button was pressed.
    ''' </summary>
    Public Function ShowWithButtons(ByVal text As String, ByVal buttons As MessageBoxButtons) As DialogResult
        Return MessageBox.Show(text, _title, buttons, MessageBoxIcon.Question)
    End Function

    Public Function ShowInfo(ByVal text As String) As DialogResult
        Return MessageBox.Show(text, _title, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
    End Function

    Public Function ShowInfoWithTitle(ByVal text As String, ByVal title As String) As DialogResult
        Return MessageBox.Show(text, title, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
    End Function

    Public Function ShowWarning(ByVal text As String) As DialogResult
        Return MessageBox.Show(text, _title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Function

    Public Function ShowError(ByVal text As String) As DialogResult
        Return MessageBox.Show(text, _title, MessageBoxButtons.OK, MessageBoxIcon.Hand)
    End Function
End Module
