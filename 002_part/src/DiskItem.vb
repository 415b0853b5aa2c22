''' <summary>
''' The SMART attribute table of one disk, as the SMART reader last read it
''' </summary>
Public Class DiskItem
    Inherits ReadingGroupPanel

    Public Sub New(ByVal reader As HDDObserver.Implementation.SmartReader, ByVal index As Integer)
        MyBase.New(New EntryCatalog(New ReadingSource() {reader.Disk(index)}))
    End Sub
End Class
