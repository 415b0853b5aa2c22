Public Module WorkerRegistry
	Private WAITERs As New Generic.List(Of Worker)
	Public Sub Register(ByVal Waiter As Worker)
		WAITERs.Add(Waiter)
	End Sub
	Public Sub Unregister(ByVal Waiter As Worker)
		WAITERs.Remove(Waiter)
	End Sub
	Public Sub StopAll()
		'закрываем все потоки.
		For Each W As Worker In WAITERs
			W.Cancel()
		Next
		'ждём их отключения.
		For Each W As Worker In WAITERs
			W.Waiter().Join(500)
		Next
	End Sub
End Module
