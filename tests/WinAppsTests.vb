Imports Microsoft.Win32

Public Class WinAppsTests
    ''' <summary>
    ''' The identifier the tests expect for the packaged app. It is formed from the package key's
    ''' name part, the part after its double underscore, and "!" followed by the manifest's
    ''' Application Id.
    ''' </summary>
    Private Const Aumid = "Contoso.Notes_8wekyb3d8bbwe!App"

    ' One package in Mono's registry, its folder holding AppxManifest.xml and the logo; then the
    ' Windows apps button, as a user presses it.
    Private Shared Function ConPacchetto() As Global.ValleDor.MainForm
        Dim m = Avvia()
        ' The package folder is placed under HOME, so the logo path in the list depends on it.
        Dim Cartella = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "Contoso.Notes")
        Directory.CreateDirectory(Cartella & "/Assets")
        File.WriteAllText(Cartella & "/AppxManifest.xml", "<?xml version=""1.0"" encoding=""utf-8""?><Package xmlns=""http://schemas.microsoft.com/appx/manifest/foundation/windows10"">" &
            "<Identity Name=""Contoso.Notes"" Publisher=""CN=Contoso"" Version=""1.0.0.0"" /><Properties><DisplayName>Notes</DisplayName><Logo>Assets\StoreLogo.png</Logo></Properties>" &
            "<Applications><Application Id=""App"" Executable=""Notes.exe"" /></Applications></Package>")
        File.Copy(ImmagineDiProva(), Cartella & "/Assets/StoreLogo.png", True)
        Dim Pacchetti = "Software\Classes\Local Settings\Software\Microsoft\Windows\CurrentVersion\AppModel\Repository\Packages"
        ' Clears any packages left from an earlier test, so exactly one is listed. False avoids an
        ' error when the key is missing.
        Registry.CurrentUser.DeleteSubKeyTree(Pacchetti, False)
        Using k = Registry.CurrentUser.CreateSubKey(Pacchetti & "\Contoso.Notes_1.0.0.0_x64__8wekyb3d8bbwe")
            ' The registry DisplayName differs from the manifest's "Notes", and the list is
            ' expected to show this one.
            k.SetValue("DisplayName", "Contoso Notes and Journal")
            k.SetValue("PackageRootFolder", Cartella)
        End Using
        ' Pressed only after the registry and folder exist, so the list is filled from them.
        m.BottoneWinAppClick(Nothing, EventArgs.Empty)
        Return m
    End Function

    Private Shared Function Lista(m As Global.ValleDor.MainForm, Nome As String) As ListBox
        Return Campo(m, Nome)
    End Function

    <Fact>
    Public Sub AppsListShowsInstalledPackage()
        Dim m = ConPacchetto()
        Assert.Equal("4", m.PelleraMMenu.Text)
        Assert.Equal({"Contoso Notes and Journal"}, Lista(m, "WindowsAppList").Items.Cast(Of String))
        ' Each hidden entry joins display name, logo path and identifier with ".._ValleDor.._".
        ' The logo path is the package folder plus the manifest's Logo, written with forward
        ' slashes.
        Assert.Equal({"Contoso Notes and Journal.._ValleDor.._" & Environment.GetEnvironmentVariable("HOME") & "/Contoso.Notes/Assets/StoreLogo.png.._ValleDor.._" & Aumid}, Lista(m, "WindowsAppListTemp").Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub SelectingAppFillsTheFormAndMakesANewTile()
        Dim m = ConPacchetto()
        ' A tile selected in the manager first: the app must not take its place.
        CreaTile(m, "Orig", "C:\Apps\orig.exe")
        ' A saved tile is selected before the apps button is pressed again, so the form holds a
        ' tile when the app is chosen.
        m.ManageTileList()
        m.TileList.SelectedIndex = 0
        m.BottoneWinAppClick(Nothing, EventArgs.Empty)
        Lista(m, "WindowsAppList").SelectedIndex = 0
        ' The display name is cut to its first 20 characters: "Contoso Notes and Journal" becomes
        ' "Contoso Notes and Jo".
        Assert.Equal("Contoso Notes and Jo", m.textBox2.Text)
        Assert.Equal(m.ValleDorPath & "ValleDor App Launcher.exe", m.textBox3.Text)
        Assert.Equal(Aumid, m.textBox6.Text)
        ' Creation is confirmed with OK, and no message may be recorded.
        Rispondi(DialogResult.OK, Sub() m.Button1Click(Nothing, EventArgs.Empty))
        Assert.Empty(Risposte)
        ' The earlier tile keeps 00000000 and the app becomes a new tile 00000001, not a
        ' replacement.
        Assert.True(File.Exists(MenuStart(m) & "Orig- ValleDor00000000.lnk"))
        Assert.True(File.Exists(MenuStart(m) & "Contoso Notes and Jo- ValleDor00000001.lnk"))
        Assert.Equal(LeggiHex(ImmagineDiProva()), LeggiHex(m.ValleDorPath & "00000001\images\00000000000000000000000000000000000.png"))
        Dim Launcher = File.ReadAllText(m.ValleDorPath & "00000001\Launcher.vbs")
        ' The launcher starts the app launcher executable with the identifier as its argument.
        Assert.Contains("strApp = """ & m.ValleDorPath & "ValleDor App Launcher.exe""", Launcher)
        Assert.Contains("strArgs = """ & Aumid & """", Launcher)
        Assert.True(File.Exists(m.ValleDorPath & "ValleDor App Launcher.exe"))
        Assert.False(m.IsDisposed)
    End Sub

    <Fact>
    Public Sub CreateShortcutOnDesktopWritesLink()
        Dim m = ConPacchetto()
        Lista(m, "WindowsAppList").SelectedIndex = 0
        Dim Desktop = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        ' The desktop folder may not exist in a fresh HOME, and the shortcut is written there.
        Directory.CreateDirectory(Desktop)
        ' CreateWinAppIcon opens the logo it finds by a backslash path, which libgdiplus can't
        ' (README, "What this machine can't run"): without the logo it takes the system icon.
        File.Delete(Environment.GetEnvironmentVariable("HOME") & "/Contoso.Notes/Assets/StoreLogo.png")
        Rispondi(DialogResult.OK, Sub() m.CreateShortcutWinAppClick(Nothing, EventArgs.Empty))
        Assert.Equal({"The shortcut Contoso Notes and Journal has been created on your desktop"}, Risposte)
        ' Reads the shortcut back through the WScript.Shell object to check its fields.
        Dim Link = CreateObject("WScript.Shell").CreateShortcut(Desktop & "/Contoso Notes and Journal (ValleDor).lnk")
        Assert.Equal(m.ValleDorPath & "ValleDor App Launcher.exe", Link.TargetPath)
        Assert.Equal(Aumid, Link.Arguments)
        Assert.Equal(m.ValleDorPath, Link.WorkingDirectory)
        Assert.Equal(7, Link.WindowStyle)
        ' The logo was deleted, so this system icon is expected in its place.
        Assert.Equal("%SystemRoot%\system32\imageres.dll,240", Link.IconLocation)
    End Sub

    ' ValleDor.exe carries a placeholder icon, one 48x48 frame of #2D8AEF.
    <Fact>
    Public Sub ProgramExeShowsItsOwnIcon()
        Dim m = Avvia()
        m.textBox3.Text = Programma.Location
        m.GetFileIcon(Programma.Location)
        Assert.Equal("Associated Icon", m.textBox4.Text)
        Dim Immagine As Bitmap = m.pictureBox19.BackgroundImage
        ' The icon is drawn scaled to 120x120. The pixel at (60, 48) lies inside the single-colour
        ' frame.
        Assert.Equal(New Size(120, 120), Immagine.Size)
        Assert.Equal(Color.FromArgb(&H2D, &H8A, &HEF).ToArgb, Immagine.GetPixel(60, 48).ToArgb)
    End Sub

    <Fact>
    Public Sub FileThatIsNoProgramGivesNoIconAndNoError()
        Dim m = Avvia()
        Dim Falso = Path.Combine(Path.GetTempPath, "NoProgram.exe")
        ' Starts with "MZ" but is not a real program.
        File.WriteAllText(Falso, "MZ no program")
        m.textBox3.Text = Falso
        ' The call must not throw, and the text box keeps its earlier value.
        m.GetFileIcon(Falso)
        ' The associated icon stays.
        Assert.Equal("Associated Icon", m.textBox4.Text)
    End Sub
End Class
