''' <summary>
''' Drives the main form's event handlers directly and checks the controls they change, reaching
''' each control by name through Parte. Every test starts from Avvia, so the form and profile
''' folders are fresh. Colours are read from label9 and label14, and the chosen palette boxes from
''' the sunken borders of pictureBox1 to pictureBox18. Image and colour-picker results are read from
''' other forms' default instances through Campo.
''' </summary>
Public Class ControlsTests
    ' The form's controls are Friend, so the tests reach them by name.
    Private Shared Function Parte(m As Form, Nome As String) As Object
        ' Find with True also searches nested containers, and item 0 throws when no control has
        ' that name. The Object result leaves Text, Checked and BorderStyle to late binding.
        Return m.Controls.Find(Nome, True)(0)
    End Function

    <Fact>
    Public Sub PaletteBoxSetsColourAndSunkenBorder()
        Dim m = Avvia()
        m.PictureBox3Click(Nothing, EventArgs.Empty)
        m.PictureBox12Click(Nothing, EventArgs.Empty)
        Assert.Equal("#00A300", Parte(m, "label9").Text)
        Assert.Equal("#424242", Parte(m, "label14").Text)
        ' Only the two clicked boxes may be sunken; Range is ascending, so the query compares in
        ' order with {3, 12}.
        Dim Sunken = From i In Enumerable.Range(1, 18) Where Parte(m, "pictureBox" & i).BorderStyle = BorderStyle.Fixed3D Select i
        Assert.Equal({3, 12}, Sunken)
    End Sub

    <Fact>
    Public Sub TileNameDropsFileNameCharactersAndKeepsCaret()
        Dim m = Avvia()
        Dim Nome As TextBox = Parte(m, "textBox2")
        Nome.Text = "abcd"
        ' With the caret between "ab" and "cd", pasting the nine characters Windows forbids in
        ' file names must change nothing and leave the caret at 2.
        Nome.Select(2, 0)
        Nome.SelectedText = "\/:*?""<>|"
        Assert.Equal("abcd", Nome.Text)
        Assert.Equal(2, Nome.SelectionStart)
    End Sub

    <Fact>
    Public Sub NewTileEmptiesTheForm()
        Dim m = Avvia()
        For Each Casella In {"textBox2", "textBox3", "textBox4", "textBox5", "textBox6"}
            Parte(m, Casella).Text = "x"
        Next
        For i = 1 To 5
            Parte(m, "checkBox" & i).Checked = True
        Next
        m.PictureBox5Click(Nothing, EventArgs.Empty)
        m.PictureBox14Click(Nothing, EventArgs.Empty)
        m.pictureBox19.BackgroundImage = New Drawing.Bitmap(4, 4)
        ' Set away from "Nuova Tile" so that the reset to it can be seen.
        m.TaskAttuale = "Modifica Tile"
        m.BottoneNuovoClick(Nothing, EventArgs.Empty)
        Assert.All({"textBox2", "textBox3", "textBox4", "textBox5", "textBox6"}, Sub(Casella) Assert.Equal("", Parte(m, Casella).Text))
        Assert.DoesNotContain(Enumerable.Range(1, 5), Function(i) Parte(m, "checkBox" & i).Checked)
        Assert.Equal("#2D8AEF", Parte(m, "label9").Text)
        Assert.Equal("#FFFFFF", Parte(m, "label14").Text)
        Dim Sunken = From i In Enumerable.Range(1, 18) Where Parte(m, "pictureBox" & i).BorderStyle = BorderStyle.Fixed3D Select i
        Assert.Equal({1, 18}, Sunken)
        Assert.Null(m.pictureBox19.BackgroundImage)
        Assert.Equal("Nuova Tile", m.TaskAttuale)
    End Sub

    <Fact>
    Public Sub PaletteTileImageShowsInPreviewAndToast()
        Dim m = Avvia()
        ' A GIF loads back as an 8-bit palette image.
        Dim Gif = Path.Combine(Path.GetTempPath, "ValleDorTest.gif")
        Using b As New Bitmap(40, 30)
            Using g = Graphics.FromImage(b)
                g.Clear(Color.Red)
            End Using
            b.Save(Gif, Imaging.ImageFormat.Gif)
        End Using
        ' The preview is shown before the path is typed, so the path change has a preview to
        ' update; pixel (5,5) must match the GIF as Bitmap reads it.
        m.PreviewButtonClick(Nothing, EventArgs.Empty)
        m.textBox2.Text = "Gif"
        m.textBox3.Text = "C:\gif.exe"
        m.textBox4.Text = Gif
        Dim Anteprima As Bitmap = Campo(Predefinito("PelleraPreview"), "pictureBox1").Image
        Using Originale As New Bitmap(Gif)
            Assert.Equal(Originale.GetPixel(5, 5), Anteprima.GetPixel(5, 5))
        End Using
        Rispondi(DialogResult.OK, Sub() m.Button1Click(Nothing, EventArgs.Empty))
        Assert.NotNull(Campo(Predefinito("PelleraToastNotification"), "pictureBox1").Image)
    End Sub

    <Fact>
    Public Sub ColourPickerDragsPickTheShownShadeAndFreeTheImagesTheyReplace()
        Dim m = Avvia()
        m.Button3Click(Nothing, EventArgs.Empty)
        Dim p As Global.ValleDor.PelleraThemedColorPicker = Predefinito("PelleraThemedColorPicker")
        Dim Tinta As PictureBox = Campo(p, "pictureBox1")
        Dim Sfumatura As PictureBox = Campo(p, "pictureBox2")
        ' The hue image is art, left out of the resx: the test gives it a plain red one.
        Tinta.Image = New Bitmap(20, 20)
        Using g = Graphics.FromImage(Tinta.Image)
            g.Clear(Color.Red)
        End Using
        Dim Trascina As New MouseEventArgs(MouseButtons.Left, 0, 5, 5, 0)
        ' The second identical drag must replace the shade image left by the first and dispose it;
        ' a disposed System.Drawing image throws ArgumentException on Width.
        p.PictureBox1MouseMove(Tinta, Trascina)
        Dim Prima As Image = Sfumatura.Image
        p.PictureBox1MouseMove(Tinta, Trascina)
        Assert.Equal(Color.Red.ToArgb, Sfumatura.BackColor.ToArgb)
        Assert.Throws(Of ArgumentException)(Function() Prima.Width)
        Prima = Sfumatura.Image
        p.PictureBox2MouseMove(Sfumatura, Trascina)
        Assert.Throws(Of ArgumentException)(Function() Prima.Width)
        Assert.Equal(CType(Sfumatura.Image, Bitmap).GetPixel(5, 5).ToArgb, Campo(p, "pictureBox4").BackColor.ToArgb)
        ' Closing disposes the default instance, so the next Predefinito call makes a new picker.
        p.Close()
    End Sub
End Class
