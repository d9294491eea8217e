' Stand-in for "ValleDor App Launcher.exe", the helper the Windows-app tiles and shortcuts run:
' "ValleDor App Launcher.exe <AppUserModelID>" starts that app through the shell's AppsFolder.
Module AppLauncher
    Sub Main(ByVal Argomenti As String())
        If Argomenti.Length > 0 Then Process.Start("explorer.exe", "shell:AppsFolder\" & Argomenti(0))
    End Sub
End Module
