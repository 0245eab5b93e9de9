''' <summary>
''' Stand-in for the monitored SAT, e-mail and printing programs, which can't be had here: it only
''' stays running until it is ended. Copy the native ProgramaMonitorado that its build bundles
''' into a folder under the monitored name.
''' </summary>
Module ProgramaMonitorado
    Sub Main()
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
