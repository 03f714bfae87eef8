''' <summary>
''' Called as forms close and after long reports, to give back the memory they no longer hold.
''' </summary>
Public Module MemoryManagement
    Public Sub FlushMemory()
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub
End Module
