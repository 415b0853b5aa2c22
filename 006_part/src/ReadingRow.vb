''' <summary>
''' Shows one reading, chosen by a section index and an attribute index into a catalog, as a label
''' plus value, worst and threshold text fields. The constructor sets colours and captions, stores
''' the indexes and fills the fields once. UpdateValues can then be called again with a fresh
''' catalog to redisplay the same position. The reading's flag drives two lookups: one gives a
''' status text that is merged into the label, and the other gives a unit suffix appended to the
''' numbers. Any failure while reading or formatting is logged, and the fields keep their previous
''' text.
''' </summary>
Public Class ReadingRow

    Private ReadOnly m_deviceIndex As Integer
    Private ReadOnly m_paramIndex As Integer
    Public Sub New(ByVal catalog As EntryCatalog, ByVal device_index As Integer, ByVal param_index As Integer)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.m_deviceIndex = device_index
        Me.m_paramIndex = param_index
        ' Add any initialization after the InitializeComponent() call.
        edThresh.ForeColor = ProductInfo.ForeColor
        edWorst.ForeColor = ProductInfo.ForeColor
        edValue.ForeColor = ProductInfo.ForeColor
        lblID.Text = Localizator.SG.Tr(StringTable.Get("", 3), 1397)
        lblValue.Text = Localizator.SG.Tr(StringTable.Get("", 8), 1398)
        lblWorst.Text = Localizator.SG.Tr(StringTable.Get("", 1), 1399)

        UpdateValues(catalog)
    End Sub

    ''' <summary>
    ''' Several flags map to an empty status, which later makes the label show only the reading
    ''' name. Any flag not listed here gets the fallback text from the Case Else branch.
    ''' </summary>
    Private Shared Function GetStatus(ByVal data As Reading) As String
        Dim status As String
        Select Case data.Flags
            Case ReadingFlags.Good
                status = ""
            Case ReadingFlags.Warning
                status = Localizator.SG.Tr(StringTable.Get("", 8), 1389)
            Case ReadingFlags.Good3
                status = ""
            Case ReadingFlags.Critical2
                status = Localizator.SG.Tr(StringTable.Get("", 1), 1390)
            Case ReadingFlags.Warning2
                status = Localizator.SG.Tr(StringTable.Get("", 2), 1391)
            Case ReadingFlags.Unknown3
                status = ""
            Case ReadingFlags.Unknown2
                status = ""
            Case ReadingFlags.good2
                status = Localizator.SG.Tr(StringTable.Get("", 3), 1392)
            Case ReadingFlags.Unknown
                status = Localizator.SG.Tr(StringTable.Get("", 8), 1393)
            Case ReadingFlags.Temperature
                status = Localizator.SG.Tr(StringTable.Get("", 3), 1322)
            Case ReadingFlags.Good4
                status = ""
            Case ReadingFlags.OverHeatCritive
                status = Localizator.SG.Tr(StringTable.Get("", 7), 1394)
            Case Else
                status = Localizator.SG.Tr(StringTable.Get("", 5), 1395)
        End Select

        Return status
    End Function

    ''' <summary>
    ''' The unit text is appended to value, worst and threshold for every flag except Temperature,
    ''' which UpdateValues formats separately.
    ''' </summary>
    Private Shared Function GetUnits(ByVal data As Reading) As String
        Dim units As String
        Select Case data.Flags
            Case ReadingFlags.Good
                units = StringTable.Get("", 0)
            Case ReadingFlags.Warning
                units = ""
            Case ReadingFlags.Good3
                units = StringTable.Get("", 0)
            Case ReadingFlags.Critical2
                units = Localizator.SG.Tr(StringTable.Get("", 1), 1396)
            Case ReadingFlags.Warning2
                units = ""
            Case ReadingFlags.Unknown3
                units = StringTable.Get("", 6)
            Case ReadingFlags.Unknown2
                units = ""
            Case ReadingFlags.good2
                units = StringTable.Get("", 2)
            Case ReadingFlags.Unknown
                units = ""
            Case ReadingFlags.Temperature
                units = StringTable.Get("", 4)
            Case ReadingFlags.Good4
                units = StringTable.Get("", 0)
            Case ReadingFlags.OverHeatCritive
                units = "%"
            Case Else
                units = ""
        End Select
        Return units
    End Function


    Public Sub UpdateValues(ByVal catalog As EntryCatalog)
        Try
            ' The indexes are fixed at construction. If the catalog has fewer sections or
            ' attributes, the lookup throws and the catch below only logs it.
            Dim reading As Reading = catalog.Sections()(m_deviceIndex).Attributes()(m_paramIndex)
            Dim _status As String = GetStatus(reading)
            Dim _statusTemp As String
            ' When a status is present, it is combined with the name. With friendly names enabled,
            ' the status is the first format argument and the edited name the second; otherwise
            ' the raw name comes first and the status second.
            If _status.Length > 0 Then
                If ProductInfo.UseFriendlyNames Then
                    ' These replacements edit only the copy of the name used in the label, not the
                    ' reading itself.
                    Dim _name As String = reading.Name
                    _name = _name.Replace(StringTable.Get("88CFD77AA0156B9535BE18DDC98A9A3142C289835C47010B63DB9D2758B4E95F2D30F0C5A7D74A2BBA24866F34EB52AD", 3), StringTable.Get("88CF2076A7", 6))
                    _name = _name.Replace(StringTable.Get("88CFFA6BA1", 1), StringTable.Get("88C9F07BBB030    e4c9871c7f2ba766f99b069a999b5fd457406b58b8c34386e7128490df1466$87628FC3CD", 4))
                    _name = _name.Replace(StringTable.Get("88CFA3248B03", 4), StringTable.Get("88CE4A7CA74A1e            385db4318651d566be18b49881948389391234310090f946a4c752f539704b8861c661    8ca325c0622c17137460555288303833LevelTransId0861a169350920655811148400d84459284106534209cd090197241227061994c637f00ISLanguageCodeIds2866ca53741943a588146913b369c56618acadb6f36ba7b84bf52ff7c1f21", 5))
                    _name = _name.Replace(StringTable.Get("88CFA3248B03", 4), StringTable.Get("88CE4A7CA74A1e919dc5843ffa921375765edef11383c1a75289dc7fbe997709790126331466f919437183b45b8cfc3296aa8002ee9915A867059782805bc3b1eae057756e", 8))
                    _name = _name.Replace(StringTable.Get("88CFA3248B03", 4), StringTable.Get("37FF", 2))
                    _statusTemp = String.Format(StringTable.Get("88CD2b24b255values81938f16b5698cfa1b297629c8cd39836374666349fb91d93917e62510e54a844b33", 3), _status, _name)
                Else : _statusTemp = String.Format(StringTable.Get("88CF040CAF0E4292a2820a7c1faa388a1e44e22f028253b3bcd2b80ebb6e716e5e264f2eb36c1995   d70cb98f50a029739f1e3e78c566ac9d6411a8728cd6ea31a99bf90c65c5615776a1c3ea11a8efc13b47bc3de8916abff5fb8b166a208d610882b340e1cac09af329826Smart  ID  name:", 7), reading.Name, _status)
                End If
            Else
                ' With an empty status, the label is just the reading name, unchanged.
                _statusTemp = reading.Name
            End If
            lblID.Text = _statusTemp
            ' These checks compare the whole composed label for an exact match, not a substring.
            ' They run in sequence, so a replaced label is tested again by the checks after it.
            If ProductInfo.UseFriendlyNames Then
                If lblID.Text = StringTable.Get("88C9AC7CB2", 6) Then
                    lblID.Text = StringTable.Get("88CEBE79B45B115018FF4C94A679B4CC0a1fd9a156eae3223d50266e3560c9fc", 8)
                End If
                If lblID.Text = StringTable.Get("88CDE971B169", 4) Then
                    lblID.Text = StringTable.Get("88CFA67AAE6D", 3)
                End If
                If lblID.Text = StringTable.Get("88C9D579BA", 6) Then
                    lblID.Text = Localizator.SG.Tr(StringTable.Get("", 2), 2562)
                End If
                If lblID.Text = StringTable.Get("88C9C87CBB6C", 5) Then
                    lblID.Text = Localizator.SG.Tr(StringTable.Get("", 2), 2563)
                End If
                If lblID.Text = StringTable.Get("88C9D177B0", 8) Then
                    lblID.Text = Localizator.SG.Tr(StringTable.Get("", 3), 2564)
                End If
                If lblID.Text = StringTable.Get("88C98079BC65", 0) Then
                    lblID.Text = Localizator.SG.Tr(StringTable.Get("", 5), 2565)
                End If
                If lblID.Text = StringTable.Get("88CD9D21A8", 4) Then
                    lblID.Text = Localizator.SG.Tr(StringTable.Get("", 2), 2566)
                End If
                If lblID.Text = StringTable.Get("88C9D177B0", 8) Then
                    lblID.Text = Localizator.SG.Tr(StringTable.Get("", 0), 2567)
                End If
            End If
            Dim _valueFormating As String
            Dim _worstFormating As String
            Dim _threshFormating As String

            Dim _units As String = GetUnits(reading)

            ' Temperature readings show both Celsius and a Fahrenheit value computed as C*1.8+32,
            ' so a value of 40 is shown alongside 104.
            If reading.Flags = ReadingFlags.Temperature Then
                _valueFormating = String.Format(StringTable.Get("AF6C021A", 2), reading.Value, (reading.Value * 1.8 + 32))
                _worstFormating = String.Format(StringTable.Get("2D910B1ACB3B", 8), reading.Worst, (reading.Worst * 1.8 + 32))
                _threshFormating = String.Format(StringTable.Get("2D910B1ACB3B", 8), reading.Threshold, (reading.Threshold * 1.8 + 32))
            Else
                _valueFormating = String.Format(StringTable.Get("AF6C021A", 1), reading.Value, _units)
                _worstFormating = String.Format(StringTable.Get("2D910B1ACB", 5), reading.Worst, _units)
                _threshFormating = String.Format(StringTable.Get("2D910B1ACB3B", 7), reading.Threshold, _units)
            End If
            ' The text boxes are updated only after all three strings are built, so a formatting
            ' failure leaves all three boxes unchanged.
            edValue.Text = _valueFormating
            edWorst.Text = _worstFormating
            edThresh.Text = _threshFormating
        Catch ex As Exception
            ' The exception is logged, not rethrown, so one bad reading does not stop RefreshRows
            ' from updating the remaining rows.
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

End Class
