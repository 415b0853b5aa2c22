''' <summary>
''' Shows one row from a RowInfo: a caption, a description, an optional state (toggle) button and an
''' action button, with the caption colored by the row's severity. The constructor sets localized
''' default texts first, and assigning Row then replaces them with the row's own values. A click on
''' the state button raises PrimaryAction. A click on the action button raises SecondaryAction when
''' a reboot is required, then runs the row's delegate.
''' </summary>
Public Class ActionRowControl
    Inherits UserControl

    Public Event PrimaryAction As EventHandler
    Public Event SecondaryAction As EventHandler

    Private _row As RowInfo

    Public Sub New(header As RowInfo)
        InitializeComponent()
        SetText()

        ' Assigning Row after SetText overwrites the caption and action-button texts. OnResize is
        ' then called once so layout matches the initial size.
        Me.Row = header
        OnResize(EventArgs.Empty)
    End Sub

    Private Sub SetText()
        btnState.ToolTip = Localizator.SG.Tr("Click here to start a certain component", 1011, New Object() {})
        btnActionButton.Text = Localizator.SG.Tr("Reboot", 1851, New Object() {})
        grCaption.Text = Localizator.SG.Tr("A firewall component", 1852, New Object() {})
    End Sub

    Public Property Row As RowInfo
        Get
            Return _row
        End Get
        Set(value As RowInfo)
            _row = value
            Me.grCaption.Text = _row.Caption
            Me.lbl_Description.Text = _row.Description
            Me.btnState.Visible = _row.IsTogglable
            ' Without a toggle, the action button takes the toggle's spot, right-aligned to its
            ' edge: a toggle with Right 300 and a button with Width 80 put the button at X 220.
            If Not _row.IsTogglable Then
                Me.btnActionButton.Location = New Point(Me.btnState.Right - Me.btnActionButton.Width, Me.btnState.Top)
            End If
            Me.btnActionButton.Text = _row.ActionButtonCaption
            ' With neither delegate set, the action button is hidden and the state button is
            ' shown, even when IsTogglable is false.
            If _row.PerformActionButtonAction Is Nothing AndAlso _row.PerformActionButtonActionWithArgs Is Nothing Then
                Me.btnActionButton.Visible = False
                Me.btnState.Visible = True
            End If
            Me.grCaption.AppearanceCaption.ForeColor = GetPropertyColor()
        End Set
    End Property

    Private Function GetPropertyColor() As Color
        ' Inactive and ProtectOnly share Navy, and any unlisted state falls back to the control's
        ' BackColor.
        Select Case _row.RowState
            Case RowSeverity.Neutral
                Return Color.LightBlue
            Case RowSeverity.Inactive
                Return Color.Navy
            Case RowSeverity.ProtectOnly
                Return Color.Navy
            Case RowSeverity.ProtectWithHIPS
                Return Color.Maroon
            Case RowSeverity.Active
                Return Color.Red
            Case Else
                Return BackColor
        End Select
    End Function


    Private Sub CurrentState_Click(sender As Object, e As EventArgs)
        RaiseEvent PrimaryAction(Me, EventArgs.Empty)
    End Sub


    Private Sub btnActionButton_Click(sender As Object, e As EventArgs)
        If _row Is Nothing Then
            Return
        End If

        ' SecondaryAction is raised before the delegate runs. The parameterless delegate takes
        ' priority over the one that takes arguments.
        If _row.IsRebootRequired Then
            RaiseEvent SecondaryAction(Me, EventArgs.Empty)
        End If

        If _row.PerformActionButtonAction IsNot Nothing Then
            _row.PerformActionButtonAction.Invoke()
        Else
            _row.PerformActionButtonActionWithArgs.Invoke(_row.PerformActionButtonActionArgs)
        End If
    End Sub

    Private Sub ActionRowControl_Click(sender As Object, e As EventArgs)
        IsClickSuppressed = False
    End Sub

    Private Sub grCaption_MouseMove(sender As Object, e As MouseEventArgs)
        IsClickSuppressed = False
    End Sub

    ''' <summary>
    ''' Shared by every instance: it starts True, and a click on a row or a mouse move over a
    ''' caption clears it for all rows.
    ''' </summary>
    Public Shared IsClickSuppressed As Boolean = True

End Class
