'''<summary>
''' Comparer to sort notices by their priority
'''</summary>
Public Class NoticePriorityComparer
    Implements IComparer(Of Notice)

#Region "IComparer"

    ''' <summary>
    ''' A larger Priority value sorts first, because x above y returns -1. Equal priorities return
    ''' 0, and a Nothing argument throws NullReferenceException.
    ''' </summary>
    Public Function Compare(ByVal x As Notice, ByVal y As Notice) As Integer Implements System.Collections.Generic.IComparer(Of Notice).Compare
        If x.Priority > y.Priority Then
            Return -1
        End If

        If x.Priority < y.Priority Then
            Return 1
        End If

        Return 0
    End Function

#End Region

End Class
