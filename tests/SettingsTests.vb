Public Class SettingsTests
    <Fact>
    Public Sub Probe()
        Dim m = Avvia()
        Dim o As Object = m
        Console.WriteLine("isAdmin=" & m._isAdmin & " utf=" & m.UserTileFolder)
        Console.WriteLine("friend=" & o.textBox2.Text)
    End Sub
End Class
