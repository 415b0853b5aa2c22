Imports System.Windows.Forms

Partial Public Class FileListLoader

    ''' <summary>
    ''' Fills two ListViews from the items returned by a call made by name on _host. Three
    ''' recognised keys add rows to firstList and the other listed keys add rows to secondList. Four
    ''' further keys add no row and can only clear the two flags. After the loop, one summary row
    ''' chosen from those flags is appended to secondList, so it is always the last row this call
    ''' adds there.
    ''' </summary>
    Public Sub PopulateLists(ByVal firstList As ListView, ByVal secondList As ListView)
        ' Lets pending window messages run before the late-bound calls start, so the form keeps
        ' repainting during a long enumeration.
        Application.DoEvents()

        ' Both flags start True and are only ever set to False inside the loop, so one matching
        ' item is enough to flip each one for the rest of the call.
        Dim vulnerable As Boolean = True
        Dim noRisk As Boolean = True

        ' CallByName with CallType.Method resolves the member at run time. The result lands in the
        ' shared _sourceItems field, which PopulateListView also overwrites, so the two fills must
        ' not run at the same time on one instance.
        _sourceItems = CallByName(_host, "", CallType.Method, "")

        ' The loop writes each element into the field _currentItem rather than a local, so after
        ' the loop that field still holds the last element, and PopulateListView reuses the same
        ' field.
        For Each _currentItem In _sourceItems

            Application.DoEvents()

            ' The key is read by name with CallType.Get, then converted with ToString and
            ' lowercased, so an item whose key differs from a label only in letter case still
            ' matches. If the property returns Nothing, ToString throws NullReferenceException.
            ' Nothing in this method catches it, so it ends the whole fill, including the summary
            ' row.
            Select Case CallByName(_currentItem, "", CallType.Get).ToString().ToLower()
                Case "internet settings"
                    Application.DoEvents()
                    ' Every row call has the same shape: a target list, a label from
                    ' Localizator.SG.Tr with an id, then three values read from the current item.
                    ' The first two values use ToString, which throws on Nothing, and the last
                    ' uses CStr, which turns Nothing into an empty string.
                    AddServiceRow(firstList, Localizator.SG.Tr("", 1793), CallByName(_currentItem, "", CallType.Get).ToString(), CallByName(_currentItem, "", CallType.Get).ToString(), CStr(CallByName(_currentItem, "", CallType.Get)))

                Case "fqdn"
                    ' The ids run upward with the cases, 1793 through 1812, one per key. Rows
                    ' still appear in the order the items are enumerated, not in the order of
                    ' these cases.
                    AddServiceRow(firstList, Localizator.SG.Tr("", 1794), CallByName(_currentItem, "", CallType.Get).ToString(), CallByName(_currentItem, "", CallType.Get).ToString(), CStr(CallByName(_currentItem, "", CallType.Get)))

                ' The third and last key routed to firstList. Every key from here on sends its row
                ' to secondList.
                Case "high_mandatory_level"
                    Application.DoEvents()
                    AddServiceRow(firstList, Localizator.SG.Tr("", 1795), CallByName(_currentItem, "", CallType.Get).ToString(), CallByName(_currentItem, "", CallType.Get).ToString(), CStr(CallByName(_currentItem, "", CallType.Get)))

                Case "savedlegacysettings"
                    ' First of the keys whose rows go to secondList. That list also receives the
                    ' summary row after the loop.
                    AddServiceRow(secondList, Localizator.SG.Tr("", 1796), CallByName(_currentItem, "", CallType.Get).ToString(), CallByName(_currentItem, "", CallType.Get).ToString(), CStr(CallByName(_currentItem, "", CallType.Get)))

                Case "url history"
                    AddServiceRow(secondList, Localizator.SG.Tr("", 1797), CallByName(_currentItem, "", CallType.Get).ToString(), CallByName(_currentItem, "", CallType.Get).ToString(), CStr(CallByName(_currentItem, "", CallType.Get)))

                Case "5.0"
                    AddServiceRow(secondList, Localizator.SG.Tr("", 1798), CallByName(_currentItem, "", CallType.Get).ToString(), CallByName(_currentItem, "", CallType.Get).ToString(), CStr(CallByName(_currentItem, "", CallType.Get)))

                Case "accepted documents"
                    AddServiceRow(secondList, Localizator.SG.Tr("", 1799), CallByName(_currentItem, "", CallType.Get).ToString(), CallByName(_currentItem, "", CallType.Get).ToString(), CStr(CallByName(_currentItem, "", CallType.Get)))

                ' Each of the nested keys is matched as one whole string, so a key with an extra
                ' trailing segment falls through the Select and adds nothing.
                Case "5.0\cache"
                    Application.DoEvents()
                    AddServiceRow(secondList, Localizator.SG.Tr("", 1800), CallByName(_currentItem, "", CallType.Get).ToString(), CallByName(_currentItem, "", CallType.Get).ToString(), CStr(CallByName(_currentItem, "", CallType.Get)))

                Case "5.0\cache\content"
                    AddServiceRow(secondList, Localizator.SG.Tr("", 1801), CallByName(_currentItem, "", CallType.Get).ToString(), CallByName(_currentItem, "", CallType.Get).ToString(), CStr(CallByName(_currentItem, "", CallType.Get)))

                Case "5.0\cache\cookies"
                    AddServiceRow(secondList, Localizator.SG.Tr("", 1802), CallByName(_currentItem, "", CallType.Get).ToString(), CallByName(_currentItem, "", CallType.Get).ToString(), CStr(CallByName(_currentItem, "", CallType.Get)))

                Case "5.0\cache\extensible cache"
                    AddServiceRow(secondList, Localizator.SG.Tr("", 1803), CallByName(_currentItem, "", CallType.Get).ToString(), CallByName(_currentItem, "", CallType.Get).ToString(), CStr(CallByName(_currentItem, "", CallType.Get)))

                Case "5.0\cache\extensible cache\domstore"
                    AddServiceRow(secondList, Localizator.SG.Tr("", 1804), CallByName(_currentItem, "", CallType.Get).ToString(), CallByName(_currentItem, "", CallType.Get).ToString(), CStr(CallByName(_currentItem, "", CallType.Get)))

                Case "5.0\cache\extensible cache\energy"
                    Application.DoEvents()
                    AddServiceRow(secondList, Localizator.SG.Tr("", 1805), CallByName(_currentItem, "", CallType.Get).ToString(), CallByName(_currentItem, "", CallType.Get).ToString(), CStr(CallByName(_currentItem, "", CallType.Get)))

                Case "5.0\cache\extensible cache\feedplat"
                    AddServiceRow(secondList, Localizator.SG.Tr("", 1806), CallByName(_currentItem, "", CallType.Get).ToString(), CallByName(_currentItem, "", CallType.Get).ToString(), CStr(CallByName(_currentItem, "", CallType.Get)))

                Case "5.0\cache\extensible cache\ietld"
                    AddServiceRow(secondList, Localizator.SG.Tr("", 1807), CallByName(_currentItem, "", CallType.Get).ToString(), CallByName(_currentItem, "", CallType.Get).ToString(), CStr(CallByName(_currentItem, "", CallType.Get)))

                Case "5.0\cache\extensible cache\keyvaluestore"
                    AddServiceRow(secondList, Localizator.SG.Tr("", 1808), CallByName(_currentItem, "", CallType.Get).ToString(), CallByName(_currentItem, "", CallType.Get).ToString(), CStr(CallByName(_currentItem, "", CallType.Get)))

                ' Case labels compare exactly, including the trailing colon, against the
                ' lowercased key.
                Case "5.0\cache\extensible cache\privacie:"
                    AddServiceRow(secondList, Localizator.SG.Tr("", 1809), CallByName(_currentItem, "", CallType.Get).ToString(), CallByName(_currentItem, "", CallType.Get).ToString(), CStr(CallByName(_currentItem, "", CallType.Get)))

                Case "5.0\cache\extensible cache\rss feed"
                    AddServiceRow(secondList, Localizator.SG.Tr("", 1810), CallByName(_currentItem, "", CallType.Get).ToString(), CallByName(_currentItem, "", CallType.Get).ToString(), CStr(CallByName(_currentItem, "", CallType.Get)))

                Case "5.0\cache\history"
                    AddServiceRow(secondList, Localizator.SG.Tr("", 1811), CallByName(_currentItem, "", CallType.Get).ToString(), CallByName(_currentItem, "", CallType.Get).ToString(), CStr(CallByName(_currentItem, "", CallType.Get)))

                Case "5.0\cache\extensible cache\mshist012011110120111102:"
                    Application.DoEvents()
                    AddServiceRow(secondList, Localizator.SG.Tr("", 1812), CallByName(_currentItem, "", CallType.Get).ToString(), CallByName(_currentItem, "", CallType.Get).ToString(), CStr(CallByName(_currentItem, "", CallType.Get)))

                Case "5.0\cache\extensible cache\mshist012011100420111011:"
                    ' The four keys from here to the end of the Select add no row. Each one runs
                    ' two independent checks against values read from the item, so a single item
                    ' can clear vulnerable, noRisk, both, or neither.
                    If CallByName(_currentItem, "", CallType.Get).ToString().ToLower() = "" Then
                        vulnerable = False
                    End If
                    If CallByName(_currentItem, "", CallType.Get).ToString().ToLower() = "" Then
                        noRisk = False
                    End If

                Case "5.0\cache\extensible cache\mshist012011101320111014:"
                    If CallByName(_currentItem, "", CallType.Get).ToString().ToLower() = "" Then
                        vulnerable = False
                    End If
                    If CallByName(_currentItem, "", CallType.Get).ToString().ToLower() = "" Then
                        noRisk = False
                    End If

                ' This label is matched like the other three flag keys, only on its own exact
                ' text.
                Case "5.0\extensible cache\mshist012011103020111031:"
                    If CallByName(_currentItem, "", CallType.Get).ToString().ToLower() = "" Then
                        vulnerable = False
                    End If
                    If CallByName(_currentItem, "", CallType.Get).ToString().ToLower() = "" Then
                        noRisk = False
                    End If

                Case "5.0\cache\extensible cache\mshist012011101120111012:"
                    If CallByName(_currentItem, "", CallType.Get).ToString().ToLower() = "" Then
                        vulnerable = False
                    End If
                    If CallByName(_currentItem, "", CallType.Get).ToString().ToLower() = "" Then
                        noRisk = False
                    End If
            End Select

        Next
        ' The two flags pick one of four summary rows. For example, if one flag key clears
        ' vulnerable but nothing clears noRisk, then vulnerable is False and noRisk is True, and
        ' the row added is the one with "risk" texts.
        If vulnerable Then
            If noRisk Then
                ' Both flags still True: no flag check matched.
                AddServiceRow(secondList, Localizator.SG.Tr("History", 1784), Localizator.SG.Tr("Uncertain", 1779), "uncertain", "risk")
            Else
                ' Only noRisk was cleared.
                AddServiceRow(secondList, Localizator.SG.Tr("Uncertain", 1784), Localizator.SG.Tr("medium", 1779), "medium", "uncertain")
            End If
        Else
            If noRisk Then
                ' Only vulnerable was cleared. Here, and in the next branch, some values are
                ' passed as plain literals rather than through Localizator.SG.Tr.
                AddServiceRow(secondList, Localizator.SG.Tr("risk", 1784), "risk", "risk", "Uncertain")
            Else
                ' Both flags were cleared.
                AddServiceRow(secondList, Localizator.SG.Tr("History", 1784), "safe", "not found", "safe")
            End If
        End If
    End Sub
End Class
