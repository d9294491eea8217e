Public Class ControlsTests
    ' The form's controls are Friend, so the tests reach them by name.
    Private Shared Function Parte(m As Form, Nome As String) As Object
        Return m.Controls.Find(Nome, True)(0)
    End Function

    <Fact>
    Public Sub PaletteBoxSetsColourAndSunkenBorder()
        Dim m = Avvia()
        m.PictureBox3Click(Nothing, EventArgs.Empty)
        m.PictureBox12Click(Nothing, EventArgs.Empty)
        Assert.Equal("#00A300", Parte(m, "label9").Text)
        Assert.Equal("#424242", Parte(m, "label14").Text)
        Dim Sunken = From i In Enumerable.Range(1, 18) Where Parte(m, "pictureBox" & i).BorderStyle = BorderStyle.Fixed3D Select i
        Assert.Equal({3, 12}, Sunken)
    End Sub

    <Fact>
    Public Sub TileNameDropsFileNameCharactersAndKeepsCaret()
        Dim m = Avvia()
        Dim Nome As TextBox = Parte(m, "textBox2")
        Nome.Text = "abcd"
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
End Class
