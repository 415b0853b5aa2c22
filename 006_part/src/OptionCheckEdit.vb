''' <summary>
''' The on-off control of a tweak: checked when the tweak's Value is True; ticking it sets the Value through the tweak's setter
''' </summary>
Public Class OptionCheckEdit
    Inherits DevExpress.XtraEditors.CheckEdit
    Implements Interfaces.IRefreshable, Interfaces.IRestorable

    ''' <summary>Writes the tweak when the box changes</summary>
    Public AppliesChanges As Boolean = True
    ''' <summary>Shows the tweak inverted: checked when its Value is False</summary>
    Public Inverted As Boolean

    Private _tweak As Interfaces.IBooleanTweaker
    Private _original As Boolean
    Private _loading As Boolean

    Public Property Tweaker As Interfaces.IBooleanTweaker
        Get
            Return _tweak
        End Get
        Set(ByVal value As Interfaces.IBooleanTweaker)
            _tweak = value
            If value Is Nothing Then Return
            RefreshValue()
            _original = value.Value
        End Set
    End Property

    Public Sub RefreshValue() Implements Interfaces.IRefreshable.RefreshValue
        If _tweak Is Nothing Then Return
        _loading = True
        Try
            Checked = _tweak.Value Xor Inverted
        Finally
            _loading = False
        End Try
    End Sub

    Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
        If Not _loading AndAlso AppliesChanges AndAlso _tweak IsNot Nothing Then
            _tweak.Value = Checked Xor Inverted
            RefreshValue()
        End If
        MyBase.OnCheckedChanged(e)
    End Sub

    Public Function IsModified() As Boolean Implements Interfaces.IRestorable.IsModified
        Return _tweak IsNot Nothing AndAlso _tweak.Value <> _original
    End Function

    Public Sub Restore() Implements Interfaces.IRestorable.Restore
        _tweak.Value = _original
    End Sub
End Class
