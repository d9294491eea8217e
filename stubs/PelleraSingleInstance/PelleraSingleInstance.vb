' Stand-in for "PelleraSingleInstance.exe", the helper a single-instance tile's Launcher.vbs runs
' when the program is already open: "PelleraSingleInstance.exe <process name>" brings that
' process's window to the front.
Module PelleraSingleInstance
    Sub Main(ByVal Argomenti As String())
        If Argomenti.Length = 0 Then Return
        For Each Processo As Process In Process.GetProcessesByName(Argomenti(0))
            Try
                AppActivate(Processo.Id)
                Return
            Catch
            End Try
        Next
    End Sub
End Module
