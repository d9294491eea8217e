' Runs one of three tile actions, import, export or removal, chosen by MainForm.BackupFunc, a
' shared string that also signals when removal has finished. On load the dialog asks for a folder
' or a confirmation, writes the chosen path into label7 and starts the Fade timer. Cancelling
' clears BackupFunc and closes the dialog. When the fade-in ends, FadeTick calls the matching
' worker: ExportTiles writes XML and image files from MainForm's tile lists, ImportTiles feeds
' such files back through MainForm's own tile creation, and RemoveTiles waits on MainForm's
' background worker. label7 carries the folder from load to the worker, and button1 becomes the
' close button, or the exit button after a removal.
Imports System.IO

Public Class BackUpDialog

    ''' <summary>
    ''' SetControls fills these from the form's Graphics object. They are declared without a type,
    ''' so they hold Object values and the comparison with 96 is late-bound.
    ''' </summary>
    Public Pellera_DpiX, Pellera_DpiY

    ''' <summary>
    ''' MainForm sets BackupFunc before this runs. The three If blocks are checked in turn, but a
    ''' cancelled branch clears BackupFunc before closing, so no later block matches. Only a
    ''' confirmed choice enables Fade, which later runs the action.
    ''' </summary>
    Sub BackUpDialogLoad(sender As Object, e As EventArgs)
        SetControls()
        If MainForm.BackupFunc = "Import" Then
            Dim FBD As New FolderBrowserDialog
            FBD.RootFolder = Environment.SpecialFolder.DesktopDirectory
            FBD.ShowNewFolderButton = False
            FBD.Description = "Select the folder that contains the tiles you want to import"
            Select Case FBD.ShowDialog
                Case System.Windows.Forms.DialogResult.OK
                    label1.Text = "Import Tiles"
                    ' ImportTiles strips exactly this prefix to get the folder back, so the two
                    ' strings must stay identical.
                    label7.Text = "Import tiles from: " & FBD.SelectedPath
                    Fade.Enabled = True
                Case Else
                    ' Cancelling sets MainForm back to 0.9 opacity, and PelleraPreview too if that
                    ' succeeds. It then clears BackupFunc and closes without doing any work.
                    MainForm.Opacity = 0.9
                    Try
                        ' Errors from PelleraPreview are ignored so cancelling still finishes.
                        PelleraPreview.Opacity = 0.9
                    Catch
                    End Try
                    MainForm.BackupFunc = ""
                    Me.Close()
            End Select
        End If
        If MainForm.BackupFunc = "Export" Then
            Dim FBD As New FolderBrowserDialog
            FBD.RootFolder = Environment.SpecialFolder.DesktopDirectory
            FBD.ShowNewFolderButton = False
            FBD.Description = "Select the folder where you want to export the tiles"
            Select Case FBD.ShowDialog
                Case System.Windows.Forms.DialogResult.OK
                    label1.Text = "Export Tiles"
                    ' The added subfolder ends with a backslash. ExportTiles needs it because it
                    ' joins names to this path by plain concatenation, so D:\Backup becomes
                    ' D:\Backup\ followed by the subfolder name and a trailing backslash.
                    label7.Text = "Export tiles to: " & FBD.SelectedPath & "\ValleDor exported tiles\"
                    Fade.Enabled = True
                Case Else
                    MainForm.Opacity = 0.9
                    Try
                        PelleraPreview.Opacity = 0.9
                    Catch
                    End Try
                    MainForm.BackupFunc = ""
                    Me.Close()
            End Select
        End If
        If MainForm.BackupFunc = "Remove" Then
            label1.Text = "Remove tiles"
            label7.Text = "Please Wait..."
            ' MsgBox with YesNo returns only Yes or No, so every answer either starts Fade or
            ' closes the dialog.
            Select Case MsgBox("Are you sure you want to delete ValleDor files?" & vbCrLf & vbCrLf & "Note: This function will delete tiles (made with ValleDor) of all accounts on this computer", MsgBoxStyle.YesNo + MsgBoxStyle.Information)
                Case MsgBoxResult.Yes
                    Fade.Enabled = True
                Case MsgBoxResult.No
                    MainForm.Opacity = 0.9
                    Try
                        PelleraPreview.Opacity = 0.9
                    Catch
                    End Try
                    MainForm.BackupFunc = ""
                    Me.Close()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' button1 closes the dialog after every action. After a removal, BackupFunc is
    ''' "removecomplete" and the whole application exits instead of returning to MainForm.
    ''' </summary>
    Sub Button1Click(sender As Object, e As EventArgs)
        If MainForm.BackupFunc = "removecomplete" Then
            Application.Exit()
        Else
            MainForm.Opacity = 0.9
            Try
                PelleraPreview.Opacity = 0.9
            Catch
            End Try
            MainForm.BackupFunc = ""
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Shrinks fonts to make up for a DPI other than 96. Each size is multiplied by 96/DPI, so a
    ''' 9pt font at 144 DPI becomes 6pt. Only controls directly in Me.Controls are changed, and a
    ''' control whose font cannot be rebuilt keeps its old font.
    ''' </summary>
    Private Sub SetControls()
        Dim G As Graphics = Me.CreateGraphics
        Pellera_DpiX = G.DpiX
        Pellera_DpiY = G.DpiY
        G.Dispose()
        ' At 96 DPI the fonts stay as designed.
        If Pellera_DpiX = 96 Then
            Exit Sub
        End If
        Dim C2 As Control
        For Each C2 In Me.Controls
            Dim FontSize
            Try
                ' Where the decimal separator is a comma, the parts are joined back into the whole
                ' size. For example 8,25 stays 8.25, which is 6.6pt at 120 DPI.
                If C2.Font.Size.ToString.Contains(",") Then 'in that case i get the size in  7.8 format ( ex: Arial,7.5 instwad of 7.5)
                    FontSize = C2.Font.Size
                    FontSize = Split(FontSize, ",")
                    FontSize = CSng(Join(FontSize, ","))
                    C2.Font = New Font(C2.Font.Name, ((FontSize / Pellera_DpiX) * 96), C2.Font.Style)
                Else
                    C2.Font = New Font(C2.Font.Name, ((C2.Font.Size / Pellera_DpiX) * 96), C2.Font.Style)
                End If
            Catch
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Opacity rises by 0.055 per tick. Once it reaches 0.99 the timer is stopped first, so the
    ''' long action below starts once. Further ticks cannot re-enter it while it pumps messages with
    ''' DoEvents.
    ''' </summary>
    Sub FadeTick(sender As Object, e As EventArgs)
        If Me.Opacity < 0.99 Then
            Me.Opacity += 0.055
        Else
            Fade.Enabled = False
            If MainForm.BackupFunc = "Import" Then
                ImportTiles()
            End If
            If MainForm.BackupFunc = "Export" Then
                ExportTiles()
            End If
            If MainForm.BackupFunc = "Remove" Then
                RemoveTiles()
            End If
        End If
    End Sub

    ''' <summary>
    ''' For each entry of MainForm.TileListTemp, writes an XML description and copies the tile's
    ''' square and small images into the "Tile Images" subfolder. Errors while creating the folders
    ''' are ignored here. A later failure on an entry shows a message naming the tile, and the loop
    ''' moves on.
    ''' </summary>
    Function ExportTiles()
        ' The export folder is recovered from label7's text, so the prefix here must match the one
        ' set in BackUpDialogLoad. For example "Export tiles to: D:\Backup\ValleDor exported
        ' tiles\" gives "D:\Backup\ValleDor exported tiles\".
        Dim FolderPath As String = label7.Text.Replace("Export tiles to: ", "")
        Try
            If Not Directory.Exists(FolderPath) Then
                Directory.CreateDirectory(FolderPath)
            End If
        Catch
        End Try
        Try
            If Not Directory.Exists(FolderPath & "Tile Images") Then
                Directory.CreateDirectory(FolderPath & "Tile Images")
            End If
        Catch
        End Try
        Try
            ' There is one progress step per entry. Both the success path and the error path add
            ' one, so the bar ends full.
            progressBar1.Maximum = MainForm.TileListTemp.Items.Count
        Catch
        End Try
        For TempNum As Integer = 0 To MainForm.TileListTemp.Items.Count - 1
            Try
                ' Each entry is split on ".._ValleDor.._". Field 0 is the name, 1 the path, 2 the
                ' arguments and 3 the folder id; the XML also reads fields 4 to 12. An entry with
                ' fewer fields throws, and the Catch skips it.
                Dim Pieces As Object = Split(MainForm.TileListTemp.Items(TempNum).ToString, ".._ValleDor.._")
                ' The same index is read from MainForm.TileList, so the code relies on both lists
                ' holding matching entries at each index. The all-users flag depends only on the
                ' name field containing " (All Users)"; for example "Mail (All Users)" gives Yes.
                Dim AllUsersEnabled As Object = Split(MainForm.TileList.Items(TempNum).ToString, ".._ValleDor.._")
                If AllUsersEnabled(0).contains(" (All Users)") = True Then
                    AllUsersEnabled = "Yes"
                Else
                    AllUsersEnabled = "No"
                End If
                Dim CT As String = "<ValleDor>" & vbCrLf
                CT = CT & "     <Tile Name>" & Pieces(0) & "</Tile Name>" & vbCrLf
                CT = CT & "     <Show Tile Name>" & Pieces(6) & "</Show Tile Name>" & vbCrLf
                CT = CT & "     <Program Path>" & Pieces(1) & "</Program Path>" & vbCrLf
                CT = CT & "     <Program Arguments>" & Pieces(2) & "</Program Arguments>" & vbCrLf
                ' The image names are built from the tile name and folder id, the same names the
                ' two File.Copy calls below write. ImportTiles can therefore find the images from
                ' the XML alone.
                CT = CT & "     <Tile Square Image>" & Pieces(0) & "-ValleDor-" & Pieces(3) & ".png</Tile Square Image>" & vbCrLf
                CT = CT & "     <Tile Small Image>" & Pieces(0) & "-ValleDor-Small-" & Pieces(3) & ".png</Tile Small Image>" & vbCrLf
                CT = CT & "     <Tile Color>" & Pieces(4) & "</Tile Color>" & vbCrLf
                CT = CT & "     <Tile Text Color>" & Pieces(10) & "</Tile Text Color>" & vbCrLf
                CT = CT & "     <Run as administrator>" & Pieces(5) & "</Run as administrator>" & vbCrLf
                CT = CT & "     <Single Instance>" & Pieces(7) & "</Single Instance>" & vbCrLf
                CT = CT & "     <Back to Start>" & Pieces(11) & "</Back to Start>" & vbCrLf
                CT = CT & "     <Hide program>" & Pieces(12) & "</Hide program>" & vbCrLf
                CT = CT & "     <All Users>" & AllUsersEnabled & "</All Users>" & vbCrLf
                CT = CT & "</ValleDor>"
                ' A missing source image is ignored, so the XML is still written. File.Copy also
                ' throws if the target already exists, which leaves the earlier image in place.
                Try
                    File.Copy(MainForm.ValleDorPath & Pieces(3) & "\images\00000000000000000000000000000000000.png", FolderPath & "Tile Images\" & Pieces(0) & "-ValleDor-" & Pieces(3) & ".png")
                Catch
                End Try
                Try
                    File.Copy(MainForm.ValleDorPath & Pieces(3) & "\images\EvnoZa00000000000000000.png", FolderPath & "Tile Images\" & Pieces(0) & "-ValleDor-Small-" & Pieces(3) & ".png")
                Catch
                End Try
                ' The XML is written as UTF-16, replacing any file of the same name from an
                ' earlier export.
                Dim writer As New System.IO.StreamWriter(FolderPath & Pieces(0) & "-ValleDor-" & Pieces(3) & ".xml", False, System.Text.Encoding.Unicode)
                writer.Write(CT)
                writer.Close()
                ' DoEvents lets the progress bar repaint during the loop.
                Application.DoEvents()
                progressBar1.Value += 1
            Catch
                MessageBox.Show("Unable to export the tile: " & Split(MainForm.TileListTemp.Items(TempNum).ToString, ".._ValleDor.._")(0), "ValleDor", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Application.DoEvents()
                progressBar1.Value += 1
            End Try
        Next
        button1.Text = "Done"
        button1.Enabled = True
    End Function

    ''' <summary>
    ''' Shows three progress steps around MainForm's background worker. It starts the worker and
    ''' then pumps messages until BackupFunc equals "removecomplete", so the loop ends only once
    ''' that value is set. Afterwards it opens the Windows default programs page in Control Panel
    ''' and ignores any failure to launch it.
    ''' </summary>
    Function RemoveTiles()
        Try
            progressBar1.Maximum = 3
        Catch
        End Try
        progressBar1.Value = 1
        MainForm.backgroundWorker1.RunWorkerAsync()
        Do Until MainForm.BackupFunc = "removecomplete"
            Application.DoEvents()
        Loop
        progressBar1.Value = 2
        MsgBox("ValleDor files removed from your system." & vbCrLf & vbCrLf & "Please pick your favorite web browser from the list that will appear on the next window and set it as predefinite." & vbCrLf & vbCrLf & "This task is required to fix eventual problems with the web browser.", MsgBoxStyle.OkOnly)
        Try
            Shell(Environment.GetEnvironmentVariable("WINDIR") & "\system32\control.exe /name Microsoft.DefaultPrograms /page pageDefaultProgram")
        Catch
        End Try
        progressBar1.Value = 3
        label7.Text = "Done"
        button1.Text = "Done"
        button1.Enabled = True
    End Function


    ''' <summary>
    ''' Reads each XML file into the Contenitore control and fills MainForm's editor fields from its
    ''' tags. It then calls MainForm.Button1Click, so each tile is made by MainForm's normal tile
    ''' creation. A file that cannot be read or lacks a tag is skipped, and progress still advances.
    ''' </summary>
    Function ImportTiles()
        ' The import folder is recovered from label7's text, as in ExportTiles. For example
        ' "Import tiles from: D:\Backup\ValleDor exported tiles" gives "D:\Backup\ValleDor exported
        ' tiles", without the trailing backslash, so paths are joined with Path.Combine.
        Dim FolderPath As String = label7.Text.Replace("Import tiles from: ", "")
        ' Only the top level of the folder is searched. With no XML files the loop does nothing
        ' and the dialog goes straight to Done.
        Dim XmlFiles() As String = Directory.GetFiles(FolderPath, "*.xml")
        Try
            progressBar1.Maximum = XmlFiles.Length
        Catch
        End Try
        ' The value between "<Tag>" and "</Tag>"; a missing tag throws, and the Catch skips the file.
        Dim Valore = Function(Tag As String) Split(Split(Contenitore.Text, "<" & Tag & ">")(1), "</" & Tag & ">")(0)
        For Each XmlFile As String In XmlFiles
            Try
                ' ExportTiles writes the XML as UTF-16.
                Dim reader As New System.IO.StreamReader(XmlFile, System.Text.Encoding.Unicode)
                Contenitore.Text = reader.ReadToEnd
                reader.Close()
                MainForm.textBox2.Text = Valore("Tile Name")
                ' The XML keeps "Show Tile Name", while checkBox1 hides it.
                MainForm.checkBox1.Checked = Not (Valore("Show Tile Name") = "True")
                MainForm.textBox3.Text = Valore("Program Path")
                MainForm.textBox6.Text = Valore("Program Arguments")
                ' Unlike the small image, the square image path is used without checking that the
                ' file exists.
                MainForm.textBox4.Text = Path.Combine(FolderPath, "Tile Images", Valore("Tile Square Image"))
                ' The small image is optional: without its file the tile is made without it.
                If File.Exists(Path.Combine(FolderPath, "Tile Images", Valore("Tile Small Image"))) Then
                    MainForm.textBox5.Text = Path.Combine(FolderPath, "Tile Images", Valore("Tile Small Image"))
                Else
                    MainForm.textBox5.Text = ""
                End If
                ' Valore takes the first match, so "<Tile Color>Blue</Tile Color>" gives "Blue".
                MainForm.label9.Text = Valore("Tile Color")
                MainForm.label14.Text = Valore("Tile Text Color")
                MainForm.checkBox2.Checked = (Valore("Run as administrator") = "True")
                MainForm.checkBox3.Checked = (Valore("Single Instance") = "True")
                MainForm.checkBox4.Checked = (Valore("Back to Start") = "True")
                MainForm.checkBox5.Checked = (Valore("Hide program") = "True")
                ' Each tile goes where it was exported from; Button1Click skips all-users tiles
                ' without administrator rights.
                If Valore("All Users") = "Yes" Then
                    MainForm.UserTileFolder = "allusers"
                Else
                    MainForm.UserTileFolder = "currentuser"
                End If
                ' Button1Click sets BackupFunc to "continua" once the tile is written or skipped.
                MainForm.BackupFunc = "Import"
                MainForm.Button1Click(Nothing, Nothing)
                Application.DoEvents()
                progressBar1.Value += 1
            Catch
                Application.DoEvents()
                progressBar1.Value += 1
            End Try
        Next
        ' The tile folder goes back to the saved setting, as MainFormLoad reads it.
        MainForm.UserTileFolder = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ValleDor", "UserTileFolder", "currentuser")
        ' An empty registry value also falls back to "currentuser".
        If MainForm.UserTileFolder = "" Then
            MainForm.UserTileFolder = "currentuser"
        End If
        ' This runs once after all files, not after each tile.
        MainForm.ManageTileList()
        button1.Text = "Done"
        button1.Enabled = True
    End Function

End Class
