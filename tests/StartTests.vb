Public Class StartTests
    <Fact>
    Public Sub MainWindowStartsWithItsState()
        Dim m = Avvia()
        Assert.EndsWith("/.local/share/Microsoft/Windows/Application Shortcuts/ValleDor/", m.ValleDorPath.Replace("\", "/"))
        Assert.Equal("Nuova Tile", m.TaskAttuale)
    End Sub
End Class
