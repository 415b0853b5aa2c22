''' <summary>
''' Keeps objects whose settings can be saved or restored
''' </summary>
Public Module SettingsPersistence
    Private ReadOnly _restorables As New List(Of Interfaces.IRestorable)()
    Private ReadOnly _saveables As New List(Of Interfaces.ISaveable)()

    Public Sub RegisterRestorable(ByVal item As Interfaces.IRestorable)
        _restorables.Add(item)
    End Sub

    Public Sub RegisterSaveable(ByVal item As Interfaces.ISaveable)
        _saveables.Add(item)
    End Sub

    ''' <summary>
    ''' Saves all registered objects
    ''' </summary>
    Public Sub SaveAll()
        For Each item As Interfaces.ISaveable In _saveables
            Try
                item.Save()
            Catch ex As Exception
                ErrorLogger.IgnoreError(ex)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Restores and refreshes all modified objects
    ''' </summary>
    Public Sub RestoreAll()
        For Each item As Interfaces.IRestorable In _restorables
            Try
                If item.IsModified() Then
                    item.Restore()
                    CType(item, Interfaces.IRefreshable).RefreshValue()
                End If
            Catch ex As Exception
                ErrorLogger.LogToEventLog(ex)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Forgets the registered objects whose changes could be undone
    ''' </summary>
    Public Sub Clear()
        _restorables.Clear()
    End Sub

    ''' <summary>
    ''' Returns True if any registered object is modified
    ''' </summary>
    Public Function HasModifications() As Boolean
        For Each item As Interfaces.IRestorable In _restorables
            Try
                If item.IsModified() Then
                    Return True
                End If
            Catch ex As Exception
                ErrorLogger.LogToEventLog(ex)
            End Try
        Next
        Return False
    End Function
End Module
