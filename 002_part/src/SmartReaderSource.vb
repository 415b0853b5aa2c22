''' <summary>
''' Gives the first page's data: each call reads every disk anew through the SMART reader and the machine's volumes
''' </summary>
Public Class SmartReaderSource
    Public Function GetSnapshot() As EntryCatalog
        Dim reader As New HDDObserver.Implementation.SmartReader()
        reader.Init()
        Dim disks(reader.HddCount - 1) As ReadingSource
        For i As Integer = 0 To reader.HddCount - 1
            reader.Refresh(i)
            disks(i) = reader.Disk(i)
        Next
        Return New EntryCatalog(disks)
    End Function
End Class
