''' <summary>
''' Makes the control for each kind of tweak. Every change goes through the tweak's setter and the control shows what its getter reads
''' </summary>
Public Class ControlFactory
    Private Shared ReadOnly Tips As New ToolTip()

    ''' <summary>
    ''' A check box for an on-off tweak, with its Name as text and its Description as tool tip
    ''' </summary>
    Public Shared Function GenBool(ByVal tweak As Interfaces.IBooleanTweaker) As Control
        Dim box As New OptionCheckEdit()
        box.Text = tweak.Name
        box.Tweaker = tweak
        Tips.SetToolTip(box, tweak.Description)
        SettingsPersistence.RegisterRestorable(box)
        Return box
    End Function

    ''' <summary>
    ''' A numeric editor for an interval tweak, of the given width
    ''' </summary>
    Public Shared Function GenByCustomWidth(ByVal tweak As Interfaces.IIntervalSelecter, ByVal width As Integer) As Control
        Dim editor As New IntervalEditor(tweak, width)
        Tips.SetToolTip(editor, tweak.Description)
        SettingsPersistence.RegisterRestorable(editor)
        Return editor
    End Function

    ''' <summary>
    ''' A drop-down list of a choice tweak's options
    ''' </summary>
    Public Shared Function GenSelect(ByVal tweak As Interfaces.ISelectTweaker) As Control
        Dim selector As New OptionSelector(tweak)
        Tips.SetToolTip(selector, tweak.Description)
        SettingsPersistence.RegisterRestorable(selector)
        Return selector
    End Function

    ''' <summary>
    ''' The tweak's Name beside a number kept between its Minimum and Maximum, in steps of SmallStep
    ''' </summary>
    Public Class IntervalEditor
        Inherits Panel
        Implements Interfaces.IRefreshable, Interfaces.IRestorable

        Public ReadOnly Number As New NumericUpDown()
        Private ReadOnly _tweak As Interfaces.IIntervalSelecter
        Private ReadOnly _original As Integer
        Private _loading As Boolean
        Private ReadOnly _caption As New Label()

        ''' <summary>
        ''' An editor the given width: the number box as wide as its largest value, the caption beside it
        ''' </summary>
        Public Sub New(ByVal tweak As Interfaces.IIntervalSelecter, ByVal width As Integer)
            _tweak = tweak
            _caption.Text = tweak.Name
            _caption.Dock = DockStyle.Fill
            _caption.TextAlign = ContentAlignment.MiddleLeft
            Number.Minimum = tweak.Minimum
            Number.Maximum = tweak.Maximum
            Number.Increment = tweak.SmallStep
            Number.Width = TextRenderer.MeasureText(CStr(tweak.Maximum), Number.Font).Width + 24
            Number.Dock = DockStyle.Right
            Controls.Add(_caption)
            Controls.Add(Number)
            Height = Number.Height
            Width = width
            RefreshValue()
            _original = tweak.Value
            AddHandler Number.ValueChanged, AddressOf OnNumberChanged
        End Sub

        ''' <summary>
        ''' A caption longer than the room beside the number wraps onto more lines
        ''' </summary>
        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            Dim room As New Size(Math.Max(1, Width - Number.Width), Integer.MaxValue)
            Height = Math.Max(Number.Height, TextRenderer.MeasureText(_caption.Text, _caption.Font, room, TextFormatFlags.WordBreak).Height)
        End Sub

        Private Sub OnNumberChanged(ByVal sender As Object, ByVal e As EventArgs)
            If _loading Then Return
            _tweak.Value = CInt(Number.Value)
            RefreshValue()
        End Sub

        Public Sub RefreshValue() Implements Interfaces.IRefreshable.RefreshValue
            _loading = True
            Try
                Number.Value = Math.Min(Number.Maximum, Math.Max(Number.Minimum, _tweak.Value))
            Finally
                _loading = False
            End Try
        End Sub

        Public Function IsModified() As Boolean Implements Interfaces.IRestorable.IsModified
            Return _tweak.Value <> _original
        End Function

        Public Sub Restore() Implements Interfaces.IRestorable.Restore
            _tweak.Value = _original
        End Sub
    End Class

    ''' <summary>
    ''' The tweak's Name beside a list of its options; the selected one is the first whose Value reads True.
    ''' A choice that showed no option at first has nothing to restore
    ''' </summary>
    Public Class OptionSelector
        Inherits Panel
        Implements Interfaces.IRefreshable, Interfaces.IRestorable

        Public ReadOnly List As New ComboBox()
        Private ReadOnly _tweak As Interfaces.ISelectTweaker
        Private ReadOnly _original As Integer
        Private _loading As Boolean

        Public Sub New(ByVal tweak As Interfaces.ISelectTweaker)
            _tweak = tweak
            Dim caption As New Label()
            caption.Text = tweak.Name
            caption.Dock = DockStyle.Fill
            caption.TextAlign = ContentAlignment.MiddleLeft
            List.DropDownStyle = ComboBoxStyle.DropDownList
            List.Dock = DockStyle.Right
            List.Width = 150
            For Each item As Interfaces.IBooleanTweaker In tweak.Options
                List.Items.Add(item.Name)
            Next
            Controls.Add(caption)
            Controls.Add(List)
            Height = List.Height
            RefreshValue()
            _original = List.SelectedIndex
            AddHandler List.SelectedIndexChanged, AddressOf OnSelected
        End Sub

        Private Sub OnSelected(ByVal sender As Object, ByVal e As EventArgs)
            If _loading OrElse List.SelectedIndex < 0 Then Return
            _tweak.Options(List.SelectedIndex).Value = True
            RefreshValue()
        End Sub

        Public Sub RefreshValue() Implements Interfaces.IRefreshable.RefreshValue
            _loading = True
            Try
                List.SelectedIndex = Array.FindIndex(_tweak.Options, Function(item) item.Value)
            Finally
                _loading = False
            End Try
        End Sub

        Public Function IsModified() As Boolean Implements Interfaces.IRestorable.IsModified
            Return _original >= 0 AndAlso Array.FindIndex(_tweak.Options, Function(item) item.Value) <> _original
        End Function

        Public Sub Restore() Implements Interfaces.IRestorable.Restore
            _tweak.Options(_original).Value = True
        End Sub
    End Class
End Class
