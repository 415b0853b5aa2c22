''' <summary>
''' Base of every tool panel and tweak group: a user control with an 18-pixel header label, stacked by StackPanel
''' </summary>
Public Class BaseUserControl
    Inherits UserControl

    Protected HeaderLabel As Label
    Public pageTitle As String
    Public Property FillsPanel As Boolean
    Public ReadOnly Property IsCollapsed As Boolean
        Get
            Return _collapsed
        End Get
    End Property

    Public Event Resized As EventHandler
    Public Event ToggleStateChanged As EventHandler
    Public Event CollapsedByStateChange As EventHandler
    Public Event CollapseCompleted As EventHandler

    Private _collapsed As Boolean

    Public Sub New()
        HeaderLabel = New Label()
        HeaderLabel.Location = New Point(0, 0)
        HeaderLabel.Size = New Size(Width, 18)
        HeaderLabel.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        HeaderLabel.BackColor = ProductInfo.BackgroundColor
        HeaderLabel.ForeColor = ProductInfo.ForeColor
        HeaderLabel.Font = New Font(Font, FontStyle.Bold)
        HeaderLabel.TextAlign = ContentAlignment.MiddleLeft
        Controls.Add(HeaderLabel)
    End Sub

    Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
        MyBase.OnSizeChanged(e)
        RaiseEvent Resized(Me, e)
    End Sub

    ''' <summary>
    ''' Once shown, the stack that holds this row, and the panels in it, lay out again: Mono shows a scroll bar only
    ''' after a layout, so one done before they were shown would leave rows taller than the view out of reach
    ''' </summary>
    Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
        MyBase.OnHandleCreated(e)
        BeginInvoke(New MethodInvoker(AddressOf LayOutAgain))
    End Sub

    Private Sub LayOutAgain()
        If Parent IsNot Nothing Then Parent.PerformLayout()
        For Each child As Control In Controls
            child.PerformLayout()
        Next
    End Sub

    ''' <summary>
    ''' Folds the control to its header
    ''' </summary>
    Public Sub Collapse()
        _collapsed = True
        Height = HeaderLabel.Height
        RaiseEvent ToggleStateChanged(Me, EventArgs.Empty)
        RaiseEvent CollapsedByStateChange(Me, EventArgs.Empty)
        RaiseEvent CollapseCompleted(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Called on every row of a stack once one of them has collapsed
    ''' </summary>
    Public Overridable Sub PerformOnControlCollapsedByChangingCollapsedState()
    End Sub
End Class
