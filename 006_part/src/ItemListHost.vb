''' <summary>
''' Holds the list of environment-variable folders that TransferForm works on (wm: description, path, value name, hive)
''' </summary>
Public Class ItemListHost

    ''' <summary>
    ''' The variables list, filled by TransferForm.PopulateList
    ''' </summary>
    Public ReadOnly wm As New ListView()

    Public Sub New()
        wm.View = View.Details
        wm.FullRowSelect = True
        wm.MultiSelect = False
        wm.Columns.Add("", 200)
        wm.Columns.Add("", 250)
        wm.Columns.Add("", 120)
        wm.Columns.Add("", 120)
    End Sub

End Class
