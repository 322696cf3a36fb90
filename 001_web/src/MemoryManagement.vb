''' <summary>
''' Gives back memory that the forms no longer use.
''' </summary>
Public Class MemoryManagement

    ''' <summary>
    ''' Collects what is no longer referenced and waits until its finalizers have run.
    ''' </summary>
    Public Shared Sub FlushMemory()
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub
End Class
