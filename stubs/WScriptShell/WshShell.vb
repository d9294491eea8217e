' Stand-in for Mono of Windows Script Host's WScript.Shell COM object (WshShell), which
' CreateObject("WScript.Shell") gives on Windows. Mono's CreateObject makes the class whose ProgId
' fits, looking in the assemblies beside the program. Only the members the program calls.
Imports System.Runtime.InteropServices

<ProgId("WScript.Shell")>
Public Class WshShell

    ' The path of a special folder by its WSH name; an unknown name gives "", as in WSH.
    Public ReadOnly Property SpecialFolders(ByVal Name As String) As String
        Get
            Select Case Name.ToLower
                Case "desktop"
                    Return Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                Case "startmenu"
                    Return Environment.GetFolderPath(Environment.SpecialFolder.StartMenu)
                Case "programs"
                    Return Environment.GetFolderPath(Environment.SpecialFolder.Programs)
                Case "allusersstartmenu"
                    Return Environment.GetFolderPath(Environment.SpecialFolder.CommonStartMenu)
                Case Else
                    Return ""
            End Select
        End Get
    End Property

    ' Expands each %VAR% that is set; the others stay as written.
    Public Function ExpandEnvironmentStrings(ByVal Testo As String) As String
        Return Environment.ExpandEnvironmentVariables(Testo)
    End Function

    ' The shortcut at that path, read from the file when it exists; Save writes it.
    Public Function CreateShortcut(ByVal Percorso As String) As WshShortcut
        Return New WshShortcut(Percorso)
    End Function
End Class
