''' <summary>
''' Keeps a shared list of workers. StopAll cancels every worker before any waiting, so no
''' cancellation sits behind another worker's wait, and then calls Join(500) on each WorkerThread().
''' </summary>
Public Module WorkerRegistry
	Private _workers As New Generic.List(Of Worker)
	Public Sub Register(ByVal worker As Worker)
		_workers.Add(worker)
	End Sub
	Public Sub Unregister(ByVal worker As Worker)
		_workers.Remove(worker)
	End Sub
	Public Sub StopAll()
		'закрываем все потоки.
		For Each worker As Worker In _workers
			worker.Cancel()
		Next
		'ждём их отключения.
		For Each worker As Worker In _workers
			worker.WorkerThread().Join(500)
		Next
	End Sub
End Module
