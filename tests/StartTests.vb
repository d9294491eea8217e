Imports System.Reflection

''' <summary>
''' Checks the main window's starting state, and the command-line path that builds a tile and ends
''' without user input.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainWindowStartsWithItsState()
        Dim m = Avvia()
        Assert.EndsWith("/.local/share/Microsoft/Windows/Application Shortcuts/ValleDor/", m.ValleDorPath.Replace("\", "/"))
        Assert.Equal("Nuova Tile", m.TaskAttuale)
        Assert.Equal("currentuser", m.UserTileFolder)
        Assert.Equal(Color.FromArgb(&H2D, &H8A, &HEF).ToArgb, m.pictureBox1.BackColor.ToArgb)
        Assert.NotNull(m.BottoneNuovo.BackgroundImage)
        Attendi(1500)
        ' After 1.5 s of pumped messages, the fade-in has settled between 0.9 and 0.95 opacity.
        Assert.InRange(m.Opacity, 0.9, 0.95)
    End Sub

    <Fact>
    Public Sub CommandLineWritesTheTileAndEnds()
        Dim m = Avvia()
        Dim Percorso = m.ValleDorPath
        Dim Menu = MenuStart(m)
        m.Close()
        ' Runs the program in its own mono process with command-line switches and allows 60 s for
        ' it to write the tile and exit. The tile folder and Start-menu path are read from the
        ' window before it closes.
        Dim Avvio As New ProcessStartInfo("mono", """" & Programma.Location & """ ""/Name:Riga di comando"" ""/Program:C:\Apps\tool.exe"" ""/Image:" & ImmagineDiProva() & """ /TileColor:#00A300 /HideProgram") With {.UseShellExecute = False}
        Using Processo = Process.Start(Avvio)
            Assert.True(Processo.WaitForExit(60000))
        End Using
        Dim Launcher = File.ReadAllText(Percorso & "00000000\Launcher.vbs")
        Assert.Contains("strApp = ""C:\Apps\tool.exe""", Launcher)
        Assert.Contains("strArgs, 0, False", Launcher)
        Assert.Contains("00-13-00-00-00-00-A3-00", LeggiHex(Menu & "Riga di comando- ValleDor00000000.lnk"))
    End Sub

    <Fact>
    Public Sub CommandLineWithoutNameIsRefused()
        Dim m = Avvia()
        ' Setting the private _isCommandLine to "si" makes AfterLoadTick take the command-line
        ' path with no name. It must warn, write no folder and close the form.
        GetType(Global.ValleDor.MainForm).GetField("_isCommandLine", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(m, "si")
        m.textBox3.Text = "C:\Apps\tool.exe"
        m.textBox4.Text = ImmagineDiProva()
        Rispondi(DialogResult.OK, Sub() m.AfterLoadTick(Nothing, EventArgs.Empty))
        Assert.Contains("Please insert the tile name.", Risposte)
        Assert.False(Directory.Exists(m.ValleDorPath & "00000000"))
        Assert.True(m.IsDisposed)
    End Sub
End Class
