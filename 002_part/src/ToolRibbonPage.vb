''' <summary>
''' A ribbon page of tool entries: each entry is a button whose click raises ItemSelected with the entry
''' </summary>
Public Class ToolRibbonPage
    Inherits DevExpress.XtraBars.Ribbon.RibbonPage

    Public ReadOnly Items As New List(Of DevExpress.XtraBars.BarItem)()
    Public ReadOnly Entries As New List(Of ToolEntry)()
    Public Event ItemSelected As EventHandler(Of ItemSelectedEventArgs)

    Public Sub New(ByVal caption As String, ByVal entries As ToolEntry())
        MyBase.New(caption)
        For Each entry As ToolEntry In entries
            AddEntry(entry)
        Next
    End Sub

    ''' <summary>
    ''' Adds the entry's button to the page, in the group its Name gives
    ''' </summary>
    Public Sub AddEntry(ByVal entry As ToolEntry)
        Dim button As New DevExpress.XtraBars.BarButtonItem()
        button.Caption = entry.Caption
        button.Hint = entry.Description
        button.Tag = entry
        AddHandler button.ItemClick, Sub(sender, e) RaiseItemSelected(entry)
        GetGroup(entry.Name).ItemLinks.Add(button)
        Items.Add(button)
        Entries.Add(entry)
    End Sub

    Public Sub RaiseItemSelected(ByVal entry As ToolEntry)
        RaiseEvent ItemSelected(Me, New ItemSelectedEventArgs(entry))
    End Sub

    Private Function GetGroup(ByVal name As String) As DevExpress.XtraBars.Ribbon.RibbonPageGroup
        For i As Integer = 0 To Groups.Count - 1
            If Groups(i).Text = name Then Return Groups(i)
        Next
        Dim group As New DevExpress.XtraBars.Ribbon.RibbonPageGroup(name)
        Groups.Add(group)
        Return group
    End Function
End Class

''' <summary>
''' A tool on a ribbon page: the panel it shows, its caption and description, and whether it is a premium tool
''' </summary>
Public Class ToolEntry
    Public ReadOnly Provider As StackPanel
    Public ReadOnly ViewType As Type
    Public ReadOnly Name As String
    Public ReadOnly Caption As String
    Public ReadOnly Description As String
    Public ReadOnly IsHighlighted As Boolean

    Public Sub New(ByVal provider As StackPanel, ByVal name As String, ByVal caption As String, ByVal description As String, ByVal isHighlighted As Boolean)
        Me.New(provider, Nothing, name, caption, description, isHighlighted)
    End Sub

    Public Sub New(ByVal provider As StackPanel, ByVal viewType As Type, ByVal name As String, ByVal caption As String, ByVal description As String, ByVal isHighlighted As Boolean)
        Me.Provider = provider
        Me.ViewType = viewType
        Me.Name = name
        Me.Caption = caption
        Me.Description = description
        Me.IsHighlighted = isHighlighted
    End Sub
End Class

Public Class ItemSelectedEventArgs
    Inherits EventArgs

    Public ReadOnly Entry As ToolEntry

    Public Sub New(ByVal entry As ToolEntry)
        Me.Entry = entry
    End Sub
End Class
