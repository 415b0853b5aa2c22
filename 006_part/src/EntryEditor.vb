' A user control that displays one entry from an EntryCatalog, chosen by an index fixed at
' construction. The constructor sets localized label text, fills the fields that come straight
' from the entry, and disables fields whose data is missing. It then calls ShowEntry and adds one
' SummaryPanel for each of the entry's items. ShowEntry reads the entry again at the stored index
' from whatever array it is given, so callers can call it again with a newer array to refresh the
' display.
Imports Localizator

Imports System.Globalization

Partial Public Class EntryEditor
    Inherits BaseUserControl

    ''' <summary>
    ''' The position in the catalog's entry array; ShowEntry uses it on any array it receives, so
    ''' that array must keep the same order.
    ''' </summary>
    Private ReadOnly entryIndex As Integer

#Region " Constructors "

    Sub New(ByVal catalog As EntryCatalog, ByVal index As Integer)
        Me.InitializeComponent()
        Me.Localize()
        Me.IsInitialized = True
        ' This must be set before the ShowEntry call below, which reads it.
        entryIndex = index

        Dim entry As Entry = catalog.GetEntries()(index)

        Me.pageTitle = entry.GetName()
        Me.nameTextEdit.Text = entry.GetName()
        Me.descriptionTextEdit.Text = entry.GetDescription()
        ' A Nothing version disables the field instead of leaving it blank.
        If entry.GetVersion() Is Nothing Then
            Me.versionTextEdit.Enabled = False
        Else
            Me.versionTextEdit.Text = entry.GetVersion()
        End If
        Me.kindTextEdit.Text = entry.GetKind()
        Me.sizeTextEdit.Text = entry.GetSize()

        ' A count of zero or less disables the group and all three of its fields; a count of 120
        ' shows "120 lines".
        If entry.GetCount() > 0 Then
            Me.countTextEdit.Text = CStr(entry.GetCount()) + " lines"
            Me.peakTextEdit.Text = entry.GetPeak()
            Me.totalTextEdit.Text = entry.GetTotal() & SG.Tr(" symbols", 1400)
        Else
            Me.countGroup.Enabled = False
            Me.countTextEdit.Enabled = False
            Me.peakTextEdit.Enabled = False
            Me.totalTextEdit.Enabled = False
        End If

        Me.ShowEntry(catalog.GetEntries())

        For Each item As EntryItem In entry.GetItems()
            Me.itemsPanel.Controls.Add(New SummaryPanel(item))
        Next item
    End Sub

    Private Sub Localize()
        Me.nameLabel.Text = SG.Tr("Description", 1251)
        Me.descriptionLabel.Text = SG.Tr("File system", 1402)
        Me.selectedItemLabel.Text = SG.Tr("Cluster size", 1403)
        Me.versionLabel.Text = SG.Tr("Total space", 1404)
        Me.kindLabel.Text = SG.Tr("Free space", 1405)
        Me.sizeLabel.Text = SG.Tr("Network name", 1406)
        Me.temperatureLabel.Text = SG.Tr("Total space", 1384)
        Me.minTemperatureLabel.Text = SG.Tr("Free space", 1383)
        Me.maxTemperatureLabel.Text = SG.Tr("Status", 1382)
        Me.temperatureGroup.Text = SG.Tr("Partition", 1407)
        Me.countGroup.Text = SG.Tr("Free space", 1382)
        Me.totalLabel.Text = SG.Tr("Lines", 1408)
        Me.peakLabel.Text = SG.Tr("Max length", 2554)
        Me.countLabel.Text = SG.Tr("Total length", 1303)
        Me.usageGroup.Text = SG.Tr("Statistics", 1390)
        Me.usageDetailLabel.Text = SG.Tr("Network adapter", 1409)
        Me.usageLabel.Text = SG.Tr("Protocol", 1410)
    End Sub

    Public Sub ShowEntry(ByVal entries() As Entry)
        ' Without both a parent and a grandparent this returns at once and leaves every field
        ' unchanged.
        If Me.Parent Is Nothing OrElse Me.Parent.Parent Is Nothing Then
            Return
        End If

        Dim entry As Entry = entries(entryIndex)

        ' A selected index below zero or past the end of the items disables the field, so -1 means
        ' nothing is selected.
        If entry.GetSelectedIndex() >= 0 AndAlso entry.GetSelectedIndex() < entry.GetItems().Length Then
            Me.selectedItemTextEdit.Text = entry.GetItems()(entry.GetSelectedIndex()).GetName()
        Else
            Me.selectedItemTextEdit.Enabled = False
        End If

        ' A value of zero or less is treated as absent. Min and max are only checked when the main
        ' value is positive; a value of 20 shows "20.00 GB (68.00°F)".
        If entry.GetTemperature() > 0.0F Then
            Me.temperatureTextEdit.Text = String.Format("{0:0.00} GB ({1:0.00}°F)", entry.GetTemperature(), Me.ToFahrenheit(entry.GetTemperature()))
            If entry.GetMinTemperature() > 0.0F Then
                Me.minTemperatureTextEdit.Text = String.Format("{0:0.00} GB ({1:0.00}°F)", entry.GetMinTemperature(), Me.ToFahrenheit(entry.GetMinTemperature()))
            End If
            If entry.GetMaxTemperature() > 0.0F Then
                Me.maxTemperatureTextEdit.Text = String.Format("{0:0.00} GB ({1:0.00}°F)", entry.GetMaxTemperature(), Me.ToFahrenheit(entry.GetMaxTemperature()))
            End If
        Else
            Me.temperatureGroup.Enabled = False
        End If

        If entry.GetUsage() > 0 Then
            Me.usageTextEdit.Text = entry.GetUsage() & SG.Tr("lines", 1401)
            ' A value of -1 means there is no detail, and the field is left as it was.
            If entry.GetUsageDetail() <> -1 Then
                Me.usageDetailTextEdit.Text = entry.GetUsageDetail().ToString(CultureInfo.InvariantCulture)
            End If
        Else
            Me.usageGroup.Enabled = False
        End If
    End Sub

#End Region

#Region " Utils "

    ''' <summary>
    ''' The arithmetic runs in Double and is then narrowed back to Single; 100 gives 212.
    ''' </summary>
    Private Function ToFahrenheit(ByVal celsius As Single) As Single
        Return CSng(celsius * 9.0R / 5.0R + 32.0R)
    End Function

#End Region

End Class
