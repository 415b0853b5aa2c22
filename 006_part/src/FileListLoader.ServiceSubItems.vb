Imports System.ServiceProcess
Imports Microsoft.Win32

Partial Public Class FileListLoader

    ''' <summary>
    ''' Appends exactly two sub-items to item, picked by comparing service.DisplayName with
    ''' StringTable entries in order, and the first condition that matches wins. If none match, the
    ''' two values come from the registry key for service.ServiceName. When ProductInfo.Enabled is
    ''' set, sub-item 5 is then overwritten. Any exception is swallowed, so a failure leaves item
    ''' with whatever was added before it.
    ''' </summary>
    Private Sub AddServiceSubItems(ByVal item As ListViewItem, ByVal service As ServiceController)
        Try
            ' String equality here follows the project's Option Compare setting.
            ' StringTable.GetString is called again for every condition tested, so a name that
            ' matches no branch triggers one call per ElseIf before reaching the registry lookup.
            If service.DisplayName = StringTable.GetString("", 2) Then
                ' Each branch adds two sub-items, so the column count after this call is the same
                ' whichever branch runs. The overwrite of SubItems(5) below depends on that.
                item.SubItems.Add(StringTable.GetString("", 7))
                ' In this branch and several others, only the second value goes through
                ' Localizator.SG.Tr with id 1792, and the first is added as the raw table entry.
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 1), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 1) Then
                item.SubItems.Add(StringTable.GetString("", 5))
                ' In this branch, both values are raw table entries with no Tr call.
                item.SubItems.Add(StringTable.GetString("", 2))
            ElseIf service.DisplayName = StringTable.GetString("", 3) Then
                ' The first value comes from table entry 0 in many branches. Only the second value
                ' changes between them.
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 5), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 5) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 4), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                ' In this branch, the same table entry is added to both columns.
                item.SubItems.Add(StringTable.GetString("", 0))
            ElseIf service.DisplayName = StringTable.GetString("", 8) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(StringTable.GetString("", 4))
            ElseIf service.DisplayName = StringTable.GetString("", 1) Then
                item.SubItems.Add(StringTable.GetString("", 2))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 6), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 5))
                item.SubItems.Add(StringTable.GetString("", 0))
            ElseIf service.DisplayName = StringTable.GetString("", 1) Then
                item.SubItems.Add(StringTable.GetString("", 1))
                item.SubItems.Add(StringTable.GetString("", 0))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 5))
                item.SubItems.Add(StringTable.GetString("", 1))
            ElseIf service.DisplayName = StringTable.GetString("", 7) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(StringTable.GetString("", 1))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 7))
                item.SubItems.Add(StringTable.GetString("", 2))
            ElseIf service.DisplayName = StringTable.GetString("", 8) Then
                item.SubItems.Add(StringTable.GetString("", 6))
                item.SubItems.Add(StringTable.GetString("", 6))
            ElseIf service.DisplayName = StringTable.GetString("", 1) Then
                item.SubItems.Add(StringTable.GetString("", 3))
                item.SubItems.Add(StringTable.GetString("", 3))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 1))
                ' A branch whose second value goes through Tr with id 1792.
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 4), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 0) Then
                item.SubItems.Add(StringTable.GetString("", 3))
                ' Another branch whose second value goes through Tr with id 1792.
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 8), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 3))
                item.SubItems.Add(StringTable.GetString("", 2))
            ElseIf service.DisplayName = StringTable.GetString("", 6) Then
                item.SubItems.Add(StringTable.GetString("", 4))
                item.SubItems.Add(StringTable.GetString("", 4))
            ElseIf service.DisplayName = StringTable.GetString("", 0) Then
                item.SubItems.Add(StringTable.GetString("", 6))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 2), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 0) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 4), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 2) Then
                item.SubItems.Add(StringTable.GetString("", 8))
                ' Another branch whose second value goes through Tr with id 1792.
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 3), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 3) Then
                item.SubItems.Add(StringTable.GetString("", 6))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 0), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 3) Then
                item.SubItems.Add(StringTable.GetString("", 8))
                item.SubItems.Add(StringTable.GetString("", 1))
            ElseIf service.DisplayName = StringTable.GetString("", 7) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(StringTable.GetString("", 3))
            ElseIf service.DisplayName = StringTable.GetString("", 7) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 8), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 2) Then
                item.SubItems.Add(StringTable.GetString("", 8))
                item.SubItems.Add(StringTable.GetString("", 4))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(StringTable.GetString("", 6))
            ElseIf service.DisplayName = StringTable.GetString("", 0) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(StringTable.GetString("", 2))
            ElseIf service.DisplayName = StringTable.GetString("", 8) Then
                item.SubItems.Add(StringTable.GetString("", 1))
                item.SubItems.Add(StringTable.GetString("", 5))
            ElseIf service.DisplayName = StringTable.GetString("", 6) Then
                item.SubItems.Add(StringTable.GetString("", 4))
                item.SubItems.Add(StringTable.GetString("", 0))
            ElseIf service.DisplayName = StringTable.GetString("", 0) Then
                item.SubItems.Add(StringTable.GetString("", 7))
                item.SubItems.Add(StringTable.GetString("", 5))
            ElseIf service.DisplayName = StringTable.GetString("", 2) Then
                item.SubItems.Add(StringTable.GetString("", 8))
                ' Another branch whose second value goes through Tr with id 1792.
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 3), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 0) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(StringTable.GetString("", 3))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 5))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 4), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 6) Then
                item.SubItems.Add(StringTable.GetString("", 6))
                item.SubItems.Add(StringTable.GetString("", 3))
            ElseIf service.DisplayName = StringTable.GetString("", 7) Then
                item.SubItems.Add(StringTable.GetString("", 8))
                item.SubItems.Add(StringTable.GetString("", 4))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 6))
                item.SubItems.Add(StringTable.GetString("", 7))
            ElseIf service.DisplayName = StringTable.GetString("", 7) Then
                item.SubItems.Add(StringTable.GetString("", 4))
                item.SubItems.Add(StringTable.GetString("", 8))
            ElseIf service.DisplayName = StringTable.GetString("", 6) Then
                item.SubItems.Add(StringTable.GetString("", 1))
                item.SubItems.Add(StringTable.GetString("", 7))
            ElseIf service.DisplayName = StringTable.GetString("", 1) Then
                item.SubItems.Add(StringTable.GetString("", 4))
                ' Another branch whose second value goes through Tr with id 1792.
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 4), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 3) Then
                item.SubItems.Add(StringTable.GetString("", 6))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 4), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 1) Then
                item.SubItems.Add(StringTable.GetString("", 7))
                item.SubItems.Add(StringTable.GetString("", 1))
            ElseIf service.DisplayName = StringTable.GetString("", 6) Then
                item.SubItems.Add(StringTable.GetString("", 4))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 1), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 2))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 7), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 0) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(StringTable.GetString("", 4))
            ElseIf service.DisplayName = StringTable.GetString("", 2) Then
                item.SubItems.Add(StringTable.GetString("", 3))
                item.SubItems.Add(StringTable.GetString("", 3))
            ElseIf service.DisplayName = StringTable.GetString("", 8) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(StringTable.GetString("", 2))
            ElseIf service.DisplayName = StringTable.GetString("", 0) Then
                item.SubItems.Add(StringTable.GetString("", 1))
                item.SubItems.Add(StringTable.GetString("", 7))
            ElseIf service.DisplayName = StringTable.GetString("", 2) Then
                item.SubItems.Add(StringTable.GetString("", 1))
                item.SubItems.Add(StringTable.GetString("", 2))
            ElseIf service.DisplayName = StringTable.GetString("", 6) Then
                item.SubItems.Add(StringTable.GetString("", 4))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 7), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 5) Then
                item.SubItems.Add(StringTable.GetString("", 8))
                ' Another branch whose second value goes through Tr with id 1792.
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 5), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 8) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(StringTable.GetString("", 8))
            ElseIf service.DisplayName = StringTable.GetString("", 8) Then
                item.SubItems.Add(StringTable.GetString("", 5))
                item.SubItems.Add(StringTable.GetString("", 7))
            ElseIf service.DisplayName = StringTable.GetString("", 1) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(StringTable.GetString("", 3))
            ElseIf service.DisplayName = StringTable.GetString("", 3) Then
                item.SubItems.Add(StringTable.GetString("", 8))
                item.SubItems.Add(StringTable.GetString("", 3))
            ElseIf service.DisplayName = StringTable.GetString("", 8) Then
                item.SubItems.Add(StringTable.GetString("", 7))
                item.SubItems.Add(StringTable.GetString("", 4))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 3))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 6), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 2))
                item.SubItems.Add(StringTable.GetString("", 3))
            ElseIf service.DisplayName = StringTable.GetString("", 1) Then
                item.SubItems.Add(StringTable.GetString("", 3))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 4), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 6) Then
                item.SubItems.Add(StringTable.GetString("", 7))
                item.SubItems.Add(StringTable.GetString("", 5))
            ElseIf service.DisplayName = StringTable.GetString("", 7) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                ' In this branch, entry 0 fills both columns.
                item.SubItems.Add(StringTable.GetString("", 0))
            ElseIf service.DisplayName = StringTable.GetString("", 3) Then
                item.SubItems.Add(StringTable.GetString("", 8))
                item.SubItems.Add(StringTable.GetString("", 3))
            ElseIf service.DisplayName = StringTable.GetString("", 2) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(StringTable.GetString("", 0))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 2))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 6), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 6))
                item.SubItems.Add(StringTable.GetString("", 8))
            ElseIf service.DisplayName = StringTable.GetString("", 8) Then
                item.SubItems.Add(StringTable.GetString("", 6))
                item.SubItems.Add(StringTable.GetString("", 1))
            ElseIf service.DisplayName = StringTable.GetString("", 3) Then
                item.SubItems.Add(StringTable.GetString("", 2))
                item.SubItems.Add(StringTable.GetString("", 2))
            ElseIf service.DisplayName = StringTable.GetString("", 7) Then
                item.SubItems.Add(StringTable.GetString("", 1))
                item.SubItems.Add(StringTable.GetString("", 1))
            ElseIf service.DisplayName = StringTable.GetString("", 0) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(StringTable.GetString("", 6))
            ElseIf service.DisplayName = StringTable.GetString("", 1) Then
                item.SubItems.Add(StringTable.GetString("", 6))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 6), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 3) Then
                item.SubItems.Add(StringTable.GetString("", 2))
                item.SubItems.Add(StringTable.GetString("", 6))
            ElseIf service.DisplayName = StringTable.GetString("", 2) Then
                item.SubItems.Add(StringTable.GetString("", 2))
                ' Another branch whose second value goes through Tr with id 1792.
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 0), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 3) Then
                item.SubItems.Add(StringTable.GetString("", 8))
                item.SubItems.Add(StringTable.GetString("", 0))
            ElseIf service.DisplayName = StringTable.GetString("", 0) Then
                item.SubItems.Add(StringTable.GetString("", 6))
                item.SubItems.Add(StringTable.GetString("", 7))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 8))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 1), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 0) Then
                item.SubItems.Add(StringTable.GetString("", 8))
                item.SubItems.Add(StringTable.GetString("", 4))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 2))
                item.SubItems.Add(StringTable.GetString("", 5))
            ElseIf service.DisplayName = StringTable.GetString("", 3) Then
                item.SubItems.Add(StringTable.GetString("", 2))
                item.SubItems.Add(StringTable.GetString("", 5))
            ElseIf service.DisplayName = StringTable.GetString("", 2) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(StringTable.GetString("", 7))
            ElseIf service.DisplayName = StringTable.GetString("", 7) Then
                item.SubItems.Add(StringTable.GetString("", 2))
                item.SubItems.Add(StringTable.GetString("", 7))
            ElseIf service.DisplayName = StringTable.GetString("", 5) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(StringTable.GetString("", 2))
            ElseIf service.DisplayName = StringTable.GetString("", 2) Then
                item.SubItems.Add(StringTable.GetString("", 1))
                item.SubItems.Add(StringTable.GetString("", 8))
            ElseIf service.DisplayName = StringTable.GetString("", 8) Then
                item.SubItems.Add(StringTable.GetString("", 2))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 4), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 8) Then
                item.SubItems.Add(StringTable.GetString("", 5))
                item.SubItems.Add(StringTable.GetString("", 6))
            ElseIf service.DisplayName = StringTable.GetString("", 1) Then
                item.SubItems.Add(StringTable.GetString("", 2))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 5), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 3))
                item.SubItems.Add(StringTable.GetString("", 2))
            ElseIf service.DisplayName = StringTable.GetString("", 8) Then
                item.SubItems.Add(StringTable.GetString("", 8))
                item.SubItems.Add(StringTable.GetString("", 0))
            ElseIf service.DisplayName = StringTable.GetString("", 1) Then
                item.SubItems.Add(StringTable.GetString("", 6))
                item.SubItems.Add(StringTable.GetString("", 3))
            ElseIf service.DisplayName = StringTable.GetString("", 0) Then
                item.SubItems.Add(StringTable.GetString("", 8))
                item.SubItems.Add(StringTable.GetString("", 0))
            ElseIf service.DisplayName = StringTable.GetString("", 1) Then
                item.SubItems.Add(StringTable.GetString("", 8))
                ' Another branch whose second value goes through Tr with id 1792.
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 1), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 1) Then
                item.SubItems.Add(StringTable.GetString("", 4))
                item.SubItems.Add(StringTable.GetString("", 6))
            ElseIf service.DisplayName = StringTable.GetString("", 1) Then
                item.SubItems.Add(StringTable.GetString("", 3))
                item.SubItems.Add(StringTable.GetString("", 5))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 1))
                item.SubItems.Add(StringTable.GetString("", 7))
            ElseIf service.DisplayName = StringTable.GetString("", 1) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(StringTable.GetString("", 6))
            ElseIf service.DisplayName = StringTable.GetString("", 0) Then
                item.SubItems.Add(StringTable.GetString("", 4))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 6), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 7) Then
                item.SubItems.Add(StringTable.GetString("", 2))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 0), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 8) Then
                item.SubItems.Add(StringTable.GetString("", 6))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 6), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 5) Then
                item.SubItems.Add(StringTable.GetString("", 8))
                ' Another branch whose second value goes through Tr with id 1792.
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 2), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 7) Then
                item.SubItems.Add(StringTable.GetString("", 4))
                item.SubItems.Add(StringTable.GetString("", 3))
            ElseIf service.DisplayName = StringTable.GetString("", 8) Then
                item.SubItems.Add(StringTable.GetString("", 1))
                item.SubItems.Add(StringTable.GetString("", 1))
            ElseIf service.DisplayName = StringTable.GetString("", 8) Then
                item.SubItems.Add(StringTable.GetString("", 7))
                item.SubItems.Add(StringTable.GetString("", 2))
            ElseIf service.DisplayName = StringTable.GetString("", 2) Then
                item.SubItems.Add(StringTable.GetString("", 7))
                item.SubItems.Add(StringTable.GetString("", 0))
            ElseIf service.DisplayName = StringTable.GetString("", 0) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 7), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 8) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(StringTable.GetString("", 1))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 7))
                item.SubItems.Add(StringTable.GetString("", 8))
            ElseIf service.DisplayName = StringTable.GetString("", 3) Then
                item.SubItems.Add(StringTable.GetString("", 1))
                item.SubItems.Add(StringTable.GetString("", 2))
            ElseIf service.DisplayName = StringTable.GetString("", 6) Then
                item.SubItems.Add(StringTable.GetString("", 2))
                item.SubItems.Add(StringTable.GetString("", 6))
            ElseIf service.DisplayName = StringTable.GetString("", 8) Then
                item.SubItems.Add(StringTable.GetString("", 1))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 2), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 4))
                item.SubItems.Add(StringTable.GetString("", 5))
            ElseIf service.DisplayName = StringTable.GetString("", 3) Then
                item.SubItems.Add(StringTable.GetString("", 3))
                item.SubItems.Add(StringTable.GetString("", 8))
            ElseIf service.DisplayName = StringTable.GetString("", 2) Then
                item.SubItems.Add(StringTable.GetString("", 4))
                item.SubItems.Add(StringTable.GetString("", 8))
            ElseIf service.DisplayName = StringTable.GetString("", 5) Then
                item.SubItems.Add(StringTable.GetString("", 1))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 2), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 7))
                ' Another branch whose second value goes through Tr with id 1792.
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 5), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 5) Then
                item.SubItems.Add(StringTable.GetString("", 6))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 2), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 1) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(StringTable.GetString("", 5))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 1))
                item.SubItems.Add(StringTable.GetString("", 0))
            ElseIf service.DisplayName = StringTable.GetString("", 3) Then
                item.SubItems.Add(StringTable.GetString("", 3))
                item.SubItems.Add(StringTable.GetString("", 3))
            ElseIf service.DisplayName = StringTable.GetString("", 0) Then
                item.SubItems.Add(StringTable.GetString("", 2))
                item.SubItems.Add(StringTable.GetString("", 8))
            ElseIf service.DisplayName = StringTable.GetString("", 3) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(StringTable.GetString("", 5))
            ElseIf service.DisplayName = StringTable.GetString("", 0) Then
                item.SubItems.Add(StringTable.GetString("", 6))
                item.SubItems.Add(StringTable.GetString("", 3))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 6))
                item.SubItems.Add(StringTable.GetString("", 5))
            ElseIf service.DisplayName = StringTable.GetString("", 7) Then
                item.SubItems.Add(StringTable.GetString("", 6))
                item.SubItems.Add(StringTable.GetString("", 4))
            ElseIf service.DisplayName = StringTable.GetString("", 1) Then
                item.SubItems.Add(StringTable.GetString("", 7))
                item.SubItems.Add(StringTable.GetString("", 5))
            ElseIf service.DisplayName = StringTable.GetString("", 6) Then
                item.SubItems.Add(StringTable.GetString("", 7))
                item.SubItems.Add(StringTable.GetString("", 2))
            ElseIf service.DisplayName = StringTable.GetString("", 5) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                ' Another branch whose second value goes through Tr with id 1792.
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 4), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 6))
                item.SubItems.Add(StringTable.GetString("", 1))
            ElseIf service.DisplayName = StringTable.GetString("", 5) Then
                item.SubItems.Add(StringTable.GetString("", 0))
                item.SubItems.Add(StringTable.GetString("", 2))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 8))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 8), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 5) Then
                item.SubItems.Add(StringTable.GetString("", 1))
                item.SubItems.Add(StringTable.GetString("", 2))
            ElseIf service.DisplayName = StringTable.GetString("", 0) Then
                item.SubItems.Add(StringTable.GetString("", 1))
                item.SubItems.Add(StringTable.GetString("", 1))
            ElseIf service.DisplayName = StringTable.GetString("", 5) Then
                item.SubItems.Add(StringTable.GetString("", 4))
                item.SubItems.Add(StringTable.GetString("", 0))
            ElseIf service.DisplayName = StringTable.GetString("", 2) Then
                item.SubItems.Add(StringTable.GetString("", 1))
                item.SubItems.Add(StringTable.GetString("", 0))
            ElseIf service.DisplayName = StringTable.GetString("", 5) Then
                item.SubItems.Add(StringTable.GetString("", 2))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 2), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 0) Then
                item.SubItems.Add(StringTable.GetString("", 2))
                item.SubItems.Add(StringTable.GetString("", 3))
            ElseIf service.DisplayName = StringTable.GetString("", 3) Then
                item.SubItems.Add(StringTable.GetString("", 6))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 4), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 0) Then
                item.SubItems.Add(StringTable.GetString("", 3))
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 1), 1792))
            ElseIf service.DisplayName = StringTable.GetString("", 4) Then
                item.SubItems.Add(StringTable.GetString("", 8))
                ' The last named branch. Any display name not matched above falls to the registry
                ' lookup.
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 2), 1792))
            Else
                ' The key name is a table entry followed by service.ServiceName, not the display
                ' name. Registry.GetValue returns the third argument, text from Tr with id 1664,
                ' when the key exists but lacks the value. It returns Nothing when the key itself
                ' is missing, and CStr turns that into an empty string. A key name without a valid
                ' root hive throws, and the empty Catch then means neither sub-item is added.
                Dim path As String = CStr(Registry.GetValue(StringTable.GetString("", 3) & service.ServiceName, StringTable.GetString("", 3), Localizator.SG.Tr(StringTable.GetString("", 6), 1664)))
                ' The registry text, or its fallback, becomes the first added column for unmatched
                ' services.
                item.SubItems.Add(path)
                ' The second column for unmatched services is always the Tr text for entry 0 with
                ' id 1792.
                item.SubItems.Add(Localizator.SG.Tr(StringTable.GetString("", 0), 1792))
            End If
            ' Runs after whichever branch was taken, so this registry value replaces that branch's
            ' text in column 5.
            If ProductInfo.Enabled Then
                Dim extraValue As String = CStr(Registry.GetValue(StringTable.GetString("", 8) & service.ServiceName, StringTable.GetString("", 6), Localizator.SG.Tr(StringTable.GetString("", 6), 1664)))
                ' SubItems(0) is the item's own text. Index 5 therefore exists only if item had at
                ' least the text plus three sub-items before this call; four before plus the two
                ' just added makes six. With fewer, the index throws ArgumentOutOfRangeException,
                ' the empty Catch absorbs it, and the extra value is dropped without notice.
                item.SubItems(5).Text = extraValue
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
