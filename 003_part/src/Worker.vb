''' <summary>
''' A worker thread that WorkerRegistry can cancel and wait for
''' </summary>
Public Interface Worker
    Sub Cancel()
    Function WorkerThread() As System.Threading.Thread
End Interface
