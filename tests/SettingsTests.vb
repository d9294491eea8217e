Public Class SettingsTests
    <Fact>
    Public Sub TileFolderChoiceSurvivesRestart()
        Dim m = Avvia()
        Dim s As Global.ValleDor.PelleraSettings = Predefinito("PelleraSettings")
        m.BottoneSettingsClick(Nothing, EventArgs.Empty)
        ' Mono counts root as an administrator, so All users is open here.
        Assert.Equal(m._isAdmin = True, s.radioButton2.Enabled)
        Try
            s.radioButton2.PerformClick()
            s.button3.PerformClick()
            m = Avvia()
            Assert.Equal("allusers", m.UserTileFolder)
            m.BottoneSettingsClick(Nothing, EventArgs.Empty)
            s = Predefinito("PelleraSettings")
            Assert.True(s.radioButton2.Checked)
            s.radioButton1.PerformClick()
            s.button3.PerformClick()
            Assert.Equal("currentuser", Avvia().UserTileFolder)
        Finally
            Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\ValleDor", "UserTileFolder", "currentuser")
        End Try
    End Sub

    <Fact>
    Public Sub ExportedTilesImportIntoEmptyProfile()
        Dim m = Avvia()
        CreaTile(m, "Uno", "C:\Apps\uno.exe", "/a ""b c""")
        m.label9.Text = "#E81123"
        m.label14.Text = "#000000"
        m.checkBox1.Checked = True
        m.checkBox2.Checked = True
        m.checkBox4.Checked = True
        CreaTile(m, "Due", "C:\Apps\due.exe")
        m.ManageTileList()
        Dim Prima = Tiles(m)
        Dim Cartella = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "/ValleDor exported tiles/"
        Dim b = NuovoDialogo()
        b.label7.Text = "Export tiles to: " & Cartella
        b.ExportTiles()
        Assert.Equal(2, Directory.GetFiles(Cartella, "*.xml").Length)
        Assert.True(File.Exists(Cartella & "Tile Images/Uno-ValleDor-00000000.png"))
        Assert.True(File.Exists(Cartella & "Tile Images/Due-ValleDor-00000001.png"))

        m = Avvia()
        Assert.Equal(0, m.TileListTemp.Items.Count)
        b = NuovoDialogo()
        b.label7.Text = "Import tiles from: " & Cartella.TrimEnd("/"c)
        Rispondi(DialogResult.OK, Sub() b.ImportTiles())
        Assert.Equal(Prima, Tiles(m))
        Assert.Equal("Done", b.button1.Text)
        Assert.Empty(Risposte)
    End Sub

    ' A new backup dialog, as the program gets one each time it shows it.
    Private Shared Function NuovoDialogo() As Global.ValleDor.BackUpDialog
        Predefinito("BackUpDialog").Dispose()
        Return Predefinito("BackUpDialog")
    End Function

    ' TileListTemp's entries without the IDs (fields 3 and 8), in name order.
    Private Shared Function Tiles(m As Global.ValleDor.MainForm) As List(Of String)
        Return (From t As String In m.TileListTemp.Items Select x = t.Replace(Split(t, ".._ValleDor.._")(3), "") Order By x).ToList()
    End Function

    <Fact>
    Public Sub RemoveTilesRunsToDone()
        Dim m = Avvia()
        m.BottoneSettingsClick(Nothing, EventArgs.Empty)
        Dim s As Global.ValleDor.PelleraSettings = Predefinito("PelleraSettings")
        ' Yes to "Are you sure", then OK to "files removed"; RemoveTiles runs on the fade.
        Rispondi(DialogResult.Yes, Sub()
                                       s.button1.PerformClick()
                                       Attendi(2000)
                                   End Sub)
        ' The worker stops at the Program Files drive letter here (README, "What this machine can't run"), before deleting, and
        ' the dialog still ends as on Windows.
        Assert.Equal("removecomplete", m.BackupFunc)
        Assert.StartsWith("Are you sure", Risposte(0))
        Assert.StartsWith("ValleDor files removed", Risposte(1))
        Assert.Equal("Done", CType(Predefinito("BackUpDialog"), Global.ValleDor.BackUpDialog).button1.Text)
    End Sub
End Class
