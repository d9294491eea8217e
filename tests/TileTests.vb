''' <summary>
''' Drives the main form through tile creation and checks the files it leaves behind: a numbered
''' tile folder with Launcher.vbs, resources.pri and an image, plus a Start menu shortcut. Shortcut
''' bytes are compared as dash-separated hex, and text inside them is matched by inserting "-00-"
''' between the bytes of StringToHex, which is the UTF-16 little-endian form of ASCII text. Each
''' test starts from a fresh Avvia. Within one test, tile IDs are eight-digit numbers counting up
''' from 00000000, one for each tile written.
''' </summary>
Public Class TileTests
    Private Shared Function Lnk(m As Global.ValleDor.MainForm, Nome As String, ID As String) As String
        ' Builds the expected shortcut path as name, "- ValleDor", ID and ".lnk". For example,
        ' "Paint" and "00000000" give MenuStart & "Paint- ValleDor00000000.lnk".
        Return MenuStart(m) & Nome & "- ValleDor" & ID & ".lnk"
    End Function

    <Fact>
    Public Sub CreateTileWritesFolderLauncherImagesAndShortcut()
        Dim m = Avvia()
        ' The click comes before creation. The last two asserts then expect the task to read
        ' "Nuova Tile" and the name box to be empty once the tile is written.
        m.pictureBox5Click(Nothing, EventArgs.Empty)
        CreaTile(m, "Paint", "C:\Apps\paint.exe", "/a ""b""")
        Dim Cartella = m.ValleDorPath & "00000000\"
        Assert.StartsWith("mrm_pri2", File.ReadAllText(Cartella & "resources.pri"))
        Dim Launcher = File.ReadAllText(Cartella & "Launcher.vbs")
        Assert.Contains("strApp = ""C:\Apps\paint.exe""", Launcher)
        ' Quotes in the arguments are doubled inside the VBScript literal, so /a "b" becomes
        ' strArgs = "/a ""b""".
        Assert.Contains("strArgs = ""/a """"b""""""", Launcher)
        ' No "#@#" marker may remain in the finished script.
        Assert.DoesNotContain("#@#", Launcher)
        ' The tile image must be a byte-for-byte copy of the test image.
        Assert.Equal(File.ReadAllBytes(ImmagineDiProva()), File.ReadAllBytes(Cartella & "images\00000000000000000000000000000000000.png"))
        Dim Hex = LeggiHex(Lnk(m, "Paint", "00000000"))
        ' The name is matched padded to 20 characters: "Paint" is 5 characters, plus 15 spaces.
        Assert.Contains(m.StringToHex("Paint" & Space(15)).Replace("-", "-00-"), Hex)
        Assert.Contains(m.StringToHex("\Launcher.vbs").Replace("-", "-00-"), Hex)
        Assert.Contains(m.StringToHex("00000000"), Hex)
        Assert.Contains(m.StringToHex(m.ValleDorPath), Hex)
        ' Two fixed byte runs that this shortcut must contain.
        Assert.Contains("04-00-00-00-00-13-00-00-00-E8-11-23", Hex)
        Assert.Contains("05-00-00-00-00-13-00-00-00-FF-FF-FF", Hex)
        Assert.Equal("Nuova Tile", m.TaskAttuale)
        Assert.Equal("", m.textBox2.Text)
    End Sub

    <Fact>
    Public Sub SecondTileTakesNextFreeID()
        Dim m = Avvia()
        CreaTile(m, "Uno", "C:\uno.exe")
        CreaTile(m, "Due", "C:\due.exe")
        ' The first tile holds 00000000, so the second one gets 00000001 in both the shortcut name
        ' and the folder.
        Assert.True(File.Exists(Lnk(m, "Due", "00000001")))
        Assert.Contains("C:\due.exe", File.ReadAllText(m.ValleDorPath & "00000001\Launcher.vbs"))
    End Sub

    <Fact>
    Public Sub EmptyNameIsRefusedAndNothingIsWritten()
        Dim m = Avvia()
        CreaTile(m, "", "C:\uno.exe")
        Assert.Equal({"Please insert the tile name."}, Risposte.ToArray())
        ' A refused name leaves no tile folder and no file in the Start menu folder.
        Assert.False(Directory.Exists(m.ValleDorPath & "00000000"))
        Assert.Empty(Directory.GetFiles(MenuStart(m)))
        ' The next click checks afresh.
        CreaTile(m, "Uno", "C:\uno.exe")
        ' The refused attempt used up no ID, so the retry still gets 00000000.
        Assert.True(File.Exists(Lnk(m, "Uno", "00000000")))
    End Sub

    <Fact>
    Public Sub OptionsChangeLauncherAndShortcut()
        Dim m = Avvia()
        ' With all four options on, the script uses its own path, asks for "runas", skips setting
        ' the working directory and matches the process name in lower case. It starts the
        ' single-instance helper, waits with 1, True and then calls AppActivate.
        m.checkBox1.Checked = True
        m.checkBox2.Checked = True
        m.checkBox3.Checked = True
        m.checkBox4.Checked = True
        CreaTile(m, "Tutto", "C:\Apps\tool.exe")
        Dim Launcher = File.ReadAllText(m.ValleDorPath & "00000000\Launcher.vbs")
        Assert.Contains("sCurPathLauncher = WScript.ScriptFullName", Launcher)
        Assert.Contains("""runas""", Launcher)
        Assert.DoesNotContain("objShell.CurrentDirectory = strAppPath", Launcher)
        Assert.Contains("LCase(""tool.exe"")", Launcher)
        Assert.Contains("PelleraSingleInstance.exe"" & Chr(34) & "" "" & Chr(34) & ""tool""", Launcher)
        Assert.Contains("strArgs, 1, True" & vbCrLf & "objShell.AppActivate", Launcher)
        ' Split returns one more piece than there are separators, so subtracting 1 counts the "End
        ' If" lines. Exactly two are expected.
        Assert.Equal(2, Launcher.Split({vbCrLf & "End If" & vbCrLf}, StringSplitOptions.None).Length - 1)
        ' The single-instance helper is copied next to the tiles.
        Assert.True(File.Exists(m.ValleDorPath & "PelleraSingleInstance.exe"))
        Dim Hex = LeggiHex(Lnk(m, "Tutto", "00000000"))
        ' With these options, the shortcut contains the NomeVuoto field's value.
        Assert.Contains(Campo(m, "NomeVuoto"), Hex)
        Assert.Contains(m.StringToHex("Tutto" & Space(15)).Replace("-", "-00-"), Hex)

        ' Hiding the program clears single instance and back to start.
        m.checkBox3.Checked = True
        m.checkBox4.Checked = True
        m.checkBox5.Checked = True
        CreaTile(m, "Nascosto", "C:\Apps\tool.exe")
        Launcher = File.ReadAllText(m.ValleDorPath & "00000001\Launcher.vbs")
        ' The program is run hidden (0) without waiting (False), so the process check and SendKeys
        ' are gone and the working directory is set again.
        Assert.Contains("strArgs, 0, False" & vbCrLf, Launcher)
        Assert.DoesNotContain("colProcessList", Launcher)
        Assert.DoesNotContain("SendKeys", Launcher)
        Assert.Contains("objShell.CurrentDirectory = strAppPath", Launcher)
        Assert.DoesNotContain(Campo(m, "NomeVuoto"), LeggiHex(Lnk(m, "Nascosto", "00000001")))
    End Sub

    <Fact>
    Public Sub WebAddressAndSteamLinkGoToTheirPrograms()
        Dim m = Avvia()
        ' These are the default command values that the launcher reads for http and steam
        ' addresses. strApp becomes the quoted executable, and the whole address becomes strArgs.
        My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\http\shell\open\command", "", """C:\Browser\browser.exe"" -- ""%1""")
        My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\steam\shell\open\command", "", """C:\Steam\steam.exe"" -- ""%1""")
        ' Mono keeps HKEY_CLASSES_ROOT in the machine-wide registry: the keys go when the test ends.
        Try
            CreaTile(m, "Sito", "https://www.Example.com/Pagina")
            Dim Launcher = File.ReadAllText(m.ValleDorPath & "00000000\Launcher.vbs")
            Assert.Contains("strApp = ""C:\Browser\browser.exe""", Launcher)
            Assert.Contains("strArgs = ""https://www.Example.com/Pagina""", Launcher)
            CreaTile(m, "Gioco", "steam://rungameid/10")
            Launcher = File.ReadAllText(m.ValleDorPath & "00000001\Launcher.vbs")
            Assert.Contains("strApp = ""C:\Steam\steam.exe""", Launcher)
            Assert.Contains("strArgs = ""steam://rungameid/10""", Launcher)
        Finally
            ' Passing False avoids an error if the key is already gone.
            My.Computer.Registry.ClassesRoot.DeleteSubKeyTree("http", False)
            My.Computer.Registry.ClassesRoot.DeleteSubKeyTree("steam", False)
        End Try
    End Sub

    <Fact>
    Public Sub EveryOptionCombinationGivesAWholeScript()
        Dim m = Avvia()
        ' Bits 1, 2, 4 and 8 of the counter set checkBox2 to checkBox5, so all 16 combinations are
        ' covered. For example, 5 checks checkBox2 and checkBox4. One tile is written per pass, so
        ' the folder ID equals the counter: 5 gives "00000005".
        For Combinazione = 0 To 15
            m.checkBox2.Checked = (Combinazione And 1) <> 0
            m.checkBox3.Checked = (Combinazione And 2) <> 0
            m.checkBox4.Checked = (Combinazione And 4) <> 0
            m.checkBox5.Checked = (Combinazione And 8) <> 0
            CreaTile(m, "Prova" & Combinazione, "C:\Apps\tool.exe")
            Dim Righe = File.ReadAllText(m.ValleDorPath & Combinazione.ToString("D8") & "\Launcher.vbs").Split({vbCrLf}, StringSplitOptions.None)
            ' No template marker may survive any combination.
            Assert.DoesNotContain(Righe, Function(r) r.Contains("#@#") Or r.Contains("@PELLERA@") Or r.Contains("@OBLY") Or r.Contains("@ARGS"))
            ' Every block If ending in " Then" needs its own "End If". A single-line If does not
            ' end in Then and is not counted.
            Assert.Equal(Righe.Count(Function(r) r.StartsWith("If ") And r.EndsWith(" Then")), Righe.Count(Function(r) r = "End If"))
            ' Exactly one line runs the program, whichever options are set.
            Assert.Single(Righe, Function(r) r.StartsWith("objShell.Run Chr(34) & strApp"))
        Next
    End Sub
End Class
