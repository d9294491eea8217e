''' <summary>
''' Tests the tile manager: the list of saved tiles, editing, deleting, and filling the form from
''' the quick list and from Start-menu shortcuts. Each saved tile shows in TileListTemp as one
''' string of fields joined by D, while TileList shows only the first field, the name. Tiles get
''' eight-digit IDs from 00000000 in creation order, and each ID names both the tile's Start-menu
''' shortcut and its folder under ValleDorPath. Rispondi answers message boxes, and Risposte shows
''' whether any opened.
''' </summary>
Public Class ManagerTests
    ''' <summary>
    ''' The field separator of TileListTemp entries; Split on it gives the fields.
    ''' </summary>
    Private Const D = ".._ValleDor.._"

    Private Shared Function Elenco(m As Global.ValleDor.MainForm, Nome As String) As ListBox
        Return Campo(m, Nome)
    End Function

    ' Uno: tile colour 5, text colour 12, run as administrator, single instance, back to start.
    ' Due: default colours, hidden name, hide program.
    Private Shared Sub DueTile(m As Global.ValleDor.MainForm)
        m.PictureBox5Click(Nothing, EventArgs.Empty)
        m.PictureBox12Click(Nothing, EventArgs.Empty)
        m.checkBox2.Checked = True
        m.checkBox3.Checked = True
        m.checkBox4.Checked = True
        CreaTile(m, "Uno", "C:\Apps\uno.exe", "/a ""b c""")
        ' Create Tile resets the form after Uno, so Due is saved with the default colours and with
        ' check boxes 2 to 4 cleared, although nothing here clears them.
        m.checkBox1.Checked = True
        m.checkBox5.Checked = True
        CreaTile(m, "Due", "C:\due.exe")
    End Sub

    Private Shared Sub Seleziona(Lista As ListBox, Voce As String)
        Lista.SelectedIndex = Lista.Items.IndexOf(Voce)
    End Sub

    <Fact>
    Public Sub ManageUnfoldsAndBackFolds()
        Dim m = Avvia()
        m.BottoneManageClick(Nothing, EventArgs.Empty)
        ' Attendi pumps messages so the resize animation can finish. ResizeAnim then names the
        ' next move: Fold after unfolding to 726, UnFold after folding back to 391.
        Attendi(1000)
        Assert.Equal(726, m.Width)
        Assert.Equal("Fold", m.ResizeAnim)
        m.BottoneIndietroClick(Nothing, EventArgs.Empty)
        Attendi(1000)
        Assert.Equal(391, m.Width)
        Assert.Equal("UnFold", m.ResizeAnim)
    End Sub

    <Fact>
    Public Sub ManageListsBothTilesWithEveryFieldReadBack()
        Dim m = Avvia()
        DueTile(m)
        m.BottoneManageClick(Nothing, EventArgs.Empty)
        ' Both entries are matched whole, which fixes the field order: name, program, arguments,
        ' ID, tile colour, three flags, shortcut path, an empty field, text colour and two more
        ' flags.
        Dim Voci = m.TileListTemp.Items.Cast(Of String).ToList()
        Assert.Equal(2, Voci.Count)
        Assert.Contains("Uno" & D & "C:\Apps\uno.exe" & D & "/a ""b c""" & D & "00000000" & D & "#E81123" & D & "True" & D & "True" & D & "True" & D &
                        MenuStart(m) & "Uno- ValleDor00000000.lnk" & D & D & "#424242" & D & "True" & D & "False", Voci)
        Assert.Contains("Due" & D & "C:\due.exe" & D & D & "00000001" & D & "#2D8AEF" & D & "False" & D & "False" & D & "False" & D &
                        MenuStart(m) & "Due- ValleDor00000001.lnk" & D & D & "#FFFFFF" & D & "False" & D & "True", Voci)
        Assert.Equal(Voci.Select(Function(v) Split(v, D)(0)), m.TileList.Items.Cast(Of String))
        Assert.False(m.panel1.Visible)
    End Sub

    <Fact>
    Public Sub SelectingATileFillsTheFormAndCreateTileSavesTheEdit()
        Dim m = Avvia()
        DueTile(m)
        m.ManageTileList()
        Seleziona(m.TileList, "Uno")
        Assert.Equal({"Uno", "C:\Apps\uno.exe", "/a ""b c""", "#E81123", "#424242"}, {m.textBox2.Text, m.textBox3.Text, m.textBox6.Text, m.label9.Text, m.label14.Text})
        Assert.Equal({False, True, True, True, False}, {m.checkBox1.Checked, m.checkBox2.Checked, m.checkBox3.Checked, m.checkBox4.Checked, m.checkBox5.Checked})
        ' textBox4 now names the tile's stored image, whose bytes equal the picked test image.
        Assert.Equal(LeggiHex(ImmagineDiProva()), LeggiHex(m.textBox4.Text))
        ' libgdiplus saved the small image under a name with "\" in it (README): Create Tile makes it again.
        Assert.Equal("", m.textBox5.Text)
        Assert.Equal("Modifica Tile", m.TaskAttuale)
        Seleziona(m.TileList, "Due")
        Assert.Equal({True, False, False, False, True}, {m.checkBox1.Checked, m.checkBox2.Checked, m.checkBox3.Checked, m.checkBox4.Checked, m.checkBox5.Checked})
        m.textBox2.Text = "Tre"
        ' Saving Due under the name Tre makes it tile 00000002. Its shortcut appears, Due's
        ' shortcut goes, and the image is copied into the new ID's images folder.
        Rispondi(DialogResult.OK, Sub() m.Button1Click(Nothing, EventArgs.Empty))
        Assert.Empty(Risposte)
        Assert.True(File.Exists(MenuStart(m) & "Tre- ValleDor00000002.lnk"))
        Assert.False(File.Exists(MenuStart(m) & "Due- ValleDor00000001.lnk"))
        Assert.Contains("Tre" & D & "C:\due.exe" & D & D & "00000002" & D & "#2D8AEF" & D & "False" & D & "False" & D & "False", m.TileListTemp.Items.Cast(Of String).First(Function(v) v.StartsWith("Tre")))
        Assert.Equal(LeggiHex(ImmagineDiProva()), LeggiHex(m.ValleDorPath & "00000002\images\00000000000000000000000000000000000.png"))
        Assert.False(m.IsDisposed)
    End Sub

    <Fact>
    Public Sub DeletingATileAfterYesRemovesShortcutAndFolder()
        Dim m = Avvia()
        DueTile(m)
        m.ManageTileList()
        Seleziona(m.TileList, "Uno")
        ' No keeps both tiles. Each click opens exactly one box, so after Yes only the
        ' confirmation was shown.
        Rispondi(DialogResult.No, Sub() m.BtnEliminaClick(Nothing, EventArgs.Empty))
        Assert.Equal(2, m.TileList.Items.Count)
        Rispondi(DialogResult.Yes, Sub() m.BtnEliminaClick(Nothing, EventArgs.Empty))
        Assert.Equal(2, Risposte.Count)
        Assert.False(File.Exists(MenuStart(m) & "Uno- ValleDor00000000.lnk"))
        Assert.False(Directory.Exists(m.ValleDorPath & "00000000"))
        Assert.Equal({"Due"}, m.TileList.Items.Cast(Of String))
        Assert.Equal("Nuova Tile", m.TaskAttuale)
    End Sub

    <Fact>
    Public Sub NotepadFromTheQuickListFillsTheFormAndMakesItsTile()
        Dim m = Avvia()
        m.QuickListManagerClick(Nothing, EventArgs.Empty)
        Dim Lista = Elenco(m, "SpecialItemsList")
        Assert.True(Lista.Visible)
        Assert.False(m.TileList.Visible)
        Seleziona(Lista, "Notepad")
        ' Notepad fills the form with its system path and a quick-list colour. The image field
        ' gets the name "ValleDor: Notepad.png" rather than a file path, and arguments and
        ' textBox5 stay empty.
        Assert.Equal({"Notepad", Environment.SystemDirectory & "\notepad.exe", "", "#03AEDA", "#FFFFFF", "ValleDor: Notepad.png", ""},
                     {m.textBox2.Text, m.textBox3.Text, m.textBox6.Text, m.label9.Text, m.label14.Text, m.textBox4.Text, m.textBox5.Text})
        Rispondi(DialogResult.OK, Sub() m.Button1Click(Nothing, EventArgs.Empty))
        Assert.Empty(Risposte)
        Assert.True(File.Exists(MenuStart(m) & "Notepad- ValleDor00000000.lnk"))
        Assert.Contains("strApp = """ & Environment.SystemDirectory & "\notepad.exe""", File.ReadAllText(m.ValleDorPath & "00000000\Launcher.vbs"))
    End Sub

    <Fact>
    Public Sub StartMenuShortcutIsListedAndSelectingItFillsTheForm()
        Dim m = Avvia()
        CreaTile(m, "Uno", "C:\uno.exe")
        Dim Cartella = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "/Microsoft/Windows/Start Menu/Programs/Strumenti/"
        Directory.CreateDirectory(Cartella)
        ' On Mono, CreateObject resolves WScript.Shell to the WshShell class, whose Save writes a
        ' real .lnk for BConvShortClick to find.
        Dim link = CreateObject("WScript.Shell").CreateShortcut(Cartella & "Editor di testo molto lungo.lnk")
        link.TargetPath = "C:\Tools\editor.exe"
        link.Arguments = "/n ""nuovo"""
        link.Save()
        m.BConvShortClick(Nothing, EventArgs.Empty)
        Dim Lista = Elenco(m, "ShortcutList")
        Assert.True(Lista.Visible)
        Assert.False(m.TileList.Visible)
        Assert.Equal({"Editor di testo molto lungo"}, Lista.Items.Cast(Of String))
        Lista.SelectedIndex = 0
        ' The list shows the file name without .lnk. The tile name keeps only its first 20
        ' characters, so "Editor di testo molto lungo" becomes "Editor di testo molt".
        Assert.Equal({"Editor di testo molt", "C:\Tools\editor.exe", "/n ""nuovo"""}, {m.textBox2.Text, m.textBox3.Text, m.textBox6.Text})
        Assert.Equal("Convert to Tile", m.TaskAttuale)
    End Sub

    <Fact>
    Public Sub ClearedSelectionLeavesTheForm()
        Dim m = Avvia()
        Dim Lista = Elenco(m, "SpecialItemsList")
        Seleziona(Lista, "Calculator")
        ' Clearing the selection must not empty the form, so the name filled from Calculator
        ' stays.
        Lista.SelectedIndex = -1
        Assert.Equal("Calculator", m.textBox2.Text)
    End Sub
End Class
