' Shows an information dialog: the constructor builds a two-column table of translated labels
' paired with entries from a list of info lines, binds it to a grid and uses the first entry as
' the title, while an optional logo is kept for OnPaint to draw. The single-string constructor
' chains to the full one, passing no logo and a translated extra text.
Partial Public Class AboutForm
    Inherits DialogBase

    Private extraInfo As String
    Private logoImage As Image

    ''' <summary>
    ''' Tells that a tool is locked in the limited edition
    ''' </summary>
    Public Sub New(ByVal lockedTool As String)
        Me.New(New List(Of String) From {lockedTool}, Nothing, Localizator.SG.Tr("This tool is part of the full edition", 2738))
    End Sub

    ''' <summary>
    ''' infoLines must hold at least 13 entries: index 0 becomes the title and indexes 1 through 12
    ''' fill the grid rows, so a shorter list throws ArgumentOutOfRangeException.
    ''' </summary>
    Public Sub New(ByVal infoLines As List(Of String), ByVal logo As Image, ByVal extraText As String)

        extraInfo = extraText

        ' Этот вызов является обязательным для конструктора.
        Me.InitializeComponent()

        ' Добавьте все инициализирующие действия после вызова InitializeComponent().
        Dim infoTable As DataTable = New DataTable(StringTable.a("بؽؐپ", 7))
        infoTable.Columns.Add(StringTable.a("ؙؐپ", 7), GetType(String))
        ' Localize sets the grid column's FieldName through Tr with the same id 1223, so a change
        ' to this column name needs a matching change there.
        infoTable.Columns.Add(Localizator.SG.Tr(StringTable.a("ًٙؖؔ", 2), 1223), GetType(String))

        ' Each row pairs a translated label with the entry of the same position, so the first row
        ' shows infoLines(1) and the last shows infoLines(12).
        infoTable.Rows.Add(Localizator.SG.Tr(StringTable.a("ؙؖ", 0), 1224), infoLines(1))
        infoTable.Rows.Add(Localizator.SG.Tr(StringTable.a("ًٖ", 1), 1225), infoLines(2))
        infoTable.Rows.Add(Localizator.SG.Tr(StringTable.a("ؚڑ", 7), 1226), infoLines(3))
        infoTable.Rows.Add(Localizator.SG.Tr(StringTable.a("؈ؐ", 4), 1227), infoLines(4))
        infoTable.Rows.Add(Localizator.SG.Tr(StringTable.a("ًپ", 5), 1228), infoLines(5))
        infoTable.Rows.Add(Localizator.SG.Tr(StringTable.a("ًپ", 5), 1229), infoLines(6))
        infoTable.Rows.Add(Localizator.SG.Tr(StringTable.a("؈ؐ", 4), 1230), infoLines(7))
        infoTable.Rows.Add(Localizator.SG.Tr(StringTable.a("؈ؐ", 4), 1231), infoLines(8))
        infoTable.Rows.Add(Localizator.SG.Tr(StringTable.a("ًپ", 5), 1232), infoLines(9))
        infoTable.Rows.Add(Localizator.SG.Tr(StringTable.a("؈ؐ", 4), 1233), infoLines(10))
        infoTable.Rows.Add(Localizator.SG.Tr(StringTable.a("؈ؐ", 4), 1234), infoLines(11))
        infoTable.Rows.Add(Localizator.SG.Tr(StringTable.a("؈ؐ", 4), 1235), infoLines(12))
        Me.infoGrid.DataSource = infoTable

        logoImage = logo
        Me.titleLabel.Text = infoLines(0)
        ' Localize must run after InitializeComponent because it writes to controls created there.
        Me.Localize()

    End Sub

    Private Sub Localize()
        closeButton.Text = Localizator.SG.Tr(StringTable.a("ؙپ", 0), 1011)
        valueColumn.Caption = Localizator.SG.Tr(StringTable.a("ًٙؖؔ", 8), 1223)
        valueColumn.FieldName = Localizator.SG.Tr(StringTable.a("ًٙؖؔ", 8), 1223)
        valueColumn.Name = Localizator.SG.Tr(StringTable.a("ًٙؖؔ", 2), 1223)
        Me.Text = Localizator.SG.Tr(StringTable.a("ؙڑ", 1), 1236)
    End Sub

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal args As EventArgs) Handles closeButton.Click
        MyBase.Close()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ' The base paints first so the logo lands on top; it is drawn at its own size at 10,10,
        ' and not at all when no logo was passed.
        MyBase.OnPaint(e)
        If Me.logoImage IsNot Nothing Then
            e.Graphics.DrawImage(Me.logoImage, 10, 10)
        End If
    End Sub

End Class
