Public Class TileTests
    Private Shared Function Lnk(m As Global.ValleDor.MainForm, Nome As String, ID As String) As String
        Return MenuStart(m) & Nome & "- ValleDor" & ID & ".lnk"
    End Function

    <Fact>
    Public Sub CreateTileWritesFolderLauncherImagesAndShortcut()
        Dim m = Avvia()
        m.pictureBox5Click(Nothing, EventArgs.Empty)
        CreaTile(m, "Paint", "C:\Apps\paint.exe", "/a ""b""")
        Dim Cartella = m.ValleDorPath & "00000000\"
        Assert.StartsWith("mrm_pri2", File.ReadAllText(Cartella & "resources.pri"))
        Dim Launcher = File.ReadAllText(Cartella & "Launcher.vbs")
        Assert.Contains("strApp = ""C:\Apps\paint.exe""", Launcher)
        Assert.Contains("strArgs = ""/a """"b""""""", Launcher)
        Assert.DoesNotContain("#@#", Launcher)
        Assert.Equal(File.ReadAllBytes(ImmagineDiProva()), File.ReadAllBytes(Cartella & "images\00000000000000000000000000000000000.png"))
        Dim Hex = LeggiHex(Lnk(m, "Paint", "00000000"))
        Assert.Contains(m.StringToHex("Paint" & Space(15)).Replace("-", "-00-"), Hex)
        Assert.Contains(m.StringToHex("\Launcher.vbs").Replace("-", "-00-"), Hex)
        Assert.Contains(m.StringToHex("00000000"), Hex)
        Assert.Contains(m.StringToHex(m.ValleDorPath), Hex)
        Assert.Contains("04-00-00-00-00-13-00-00-00-E8-11-23", Hex)
        Assert.Contains("05-00-00-00-00-13-00-00-00-FF-FF-FF", Hex)
        Assert.Equal("Nuova Tile", m.TaskAttuale)
        Assert.Equal("", m.textBox2.Text)
    End Sub
End Class
