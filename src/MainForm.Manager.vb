Imports System.IO

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Public Sub BottoneManageClick(sender As Object, e As EventArgs)
        Fix_Flickering()
        If ResizeAnim = "UnFold" Then
            ' The window widens to show the right half; the list is filled and kept up to date by
            ' AutoRefresh and the watchers while it is open.
            AnimResize2.Enabled = False
            AnimResize.Enabled = True
            ResizeAnim = "Fold"
            ManageTileList()
            AutoRefresh.Enabled = True
            Try
                watchfolder.EnableRaisingEvents = True
                watchfolder2.EnableRaisingEvents = True
                watchfolder3.EnableRaisingEvents = True
            Catch
            End Try
        ElseIf ResizeAnim = "Fold" Then
            ' AutoRefreshTick switches the timer and the watchers off once ResizeAnim is UnFold.
            AnimResize.Enabled = False
            AnimResize2.Enabled = True
            ResizeAnim = "UnFold"
        End If
    End Sub
    Public Sub BottoneIndietroClick(sender As Object, e As EventArgs)
        Fix_Flickering()
        AnimResize.Enabled = False
        AnimResize2.Enabled = True
        ResizeAnim = "UnFold"
    End Sub
    Public Sub AnimResizeTick(sender As Object, e As EventArgs)
        ' The right half's controls end at x 714, so the open window is 726 wide.
        If Width + 15 < 726 Then
            Width = Width + 15
        Else
            Width = 726
            AnimResize.Enabled = False
        End If
    End Sub
    Public Sub AnimResize2Tick(sender As Object, e As EventArgs)
        ' 391 is the designer width, which shows only the left half.
        If Width - 15 > 391 Then
            Width = Width - 15
        Else
            Width = 391
            AnimResize2.Enabled = False
        End If
    End Sub
    Public Sub PelleraMMenuTextChanged(sender As Object, e As EventArgs)
        ' "1" tiles, "2" shortcuts, "3" quick list, "4" Windows apps: only that list and its buttons
        ' are shown.
        TileList.Visible = (PelleraMMenu.Text = "1")
        BtnElimina.Visible = (PelleraMMenu.Text = "1")
        ShortcutList.Visible = (PelleraMMenu.Text = "2")
        DeleteCheckbox.Visible = (PelleraMMenu.Text = "2")
        SpecialItemsList.Visible = (PelleraMMenu.Text = "3")
        WindowsAppList.Visible = (PelleraMMenu.Text = "4")
        CreateShortcutWinApp.Visible = (PelleraMMenu.Text = "4")
        CreateTaskBarApp.Visible = (PelleraMMenu.Text = "4")
    End Sub
    Public Sub BEditTileClick(sender As Object, e As EventArgs)
        Fix_Flickering()
        PelleraMMenu.Text = "1"
        ManageTileList()
    End Sub
    Public Sub BConvShortClick(sender As Object, e As EventArgs)
        Fix_Flickering()
        PelleraMMenu.Text = "2"
        panel1.Visible = True
        Application.DoEvents()
        ShortcutList.Items.Clear()
        ShortcutListTemp.Items.Clear()
        Dim SystemDrive As String
        Dim Cartelle As New List(Of String)
        Cartelle.Add(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\Microsoft\Windows\Start Menu\Programs\")
        Try
            ' Only the drive letter of the Program Files path is kept, as in BackgroundWorker1DoWork.
            SystemDrive = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ProgramFiles)
            SystemDrive = SystemDrive.Substring(0, 1)
            Cartelle.Add(SystemDrive + ":\ProgramData\Microsoft\Windows\Start Menu\Programs\")
        Catch
        End Try
        For Each Cartella As String In Cartelle
            Dim files As System.IO.FileInfo()
            Try
                files = New DirectoryInfo(Cartella).GetFiles("*.lnk", System.IO.SearchOption.AllDirectories)
            Catch
                files = New System.IO.FileInfo() {}
            End Try
            For Each Collegamento As System.IO.FileInfo In files
                ' Tiles are listed by the tile list, not here.
                If Collegamento.Name.Contains("- ValleDor") = False Then
                    Try
                        Dim objShell = CreateObject("WScript.Shell")
                        Dim link = objShell.CreateShortcut(Collegamento.FullName)
                        Dim NomeCollegamento As String = Path.GetFileNameWithoutExtension(Collegamento.Name)
                        ShortcutListTemp.Items.Add(NomeCollegamento & ".._ValleDor.._" & link.TargetPath & ".._ValleDor.._" & link.Arguments & ".._ValleDor.._" & Collegamento.FullName)
                        ShortcutList.Items.Add(NomeCollegamento)
                    Catch
                    End Try
                End If
            Next
        Next
        panel1.Visible = False
    End Sub
    Public Sub QuickListManagerClick(sender As Object, e As EventArgs)
        Fix_Flickering()
        PelleraMMenu.Text = "3"
    End Sub
    Public Sub TileListSelectedValueChanged(sender As Object, e As EventArgs)
        ' Clearing the list while an item is selected also lands here, with index -1.
        If TileList.SelectedIndex > -1 Then
            Dim Pezzi As Object = Split(TileListTemp.Items.Item(TileList.SelectedIndex).ToString, ".._ValleDor.._")
            textBox2.Text = Pezzi(0)
            textBox3.Text = Pezzi(1)
            textBox6.Text = Pezzi(2)
            label9.Text = Pezzi(4)
            label14.Text = Pezzi(10)
            checkBox1.Checked = Not (Pezzi(6) = "True")
            checkBox2.Checked = (Pezzi(5) = "True")
            checkBox3.Checked = (Pezzi(7) = "True")
            checkBox4.Checked = (Pezzi(11) = "True")
            checkBox5.Checked = (Pezzi(12) = "True")
            ' The names Button1Click gives the tile's images, as full paths: Mono's libgdiplus takes
            ' "\" literally, and Windows keeps a full path as it is. A small image that is not there
            ' is left empty, so Button1Click makes it from the tile image.
            textBox4.Text = IO.Path.GetFullPath(ValleDorPath & Pezzi(3) & "\images\00000000000000000000000000000000000.png")
            Dim Piccola As String = ValleDorPath & Pezzi(3) & "\images\EvnoZa00000000000000000.png"
            textBox5.Text = If(IO.File.Exists(Piccola), IO.Path.GetFullPath(Piccola), "")
            TaskAttuale = "Modifica Tile"
        End If
    End Sub
    Public Sub BtnEliminaClick(sender As Object, e As EventArgs)
        If TileList.SelectedIndex > -1 Then
            Dim Pezzi As Object = Split(TileListTemp.Items.Item(TileList.SelectedIndex).ToString, ".._ValleDor.._")
            ' Deleting a tile stored for all users needs administrator rights.
            If (TileList.Items.Item(TileList.SelectedIndex).ToString.Contains(" (All Users)") And _isAdmin = False) Then
                MsgBox("This task requires administrator privileges", MsgBoxStyle.Critical + vbOKOnly, "ValleDor")
                Exit Sub
            End If
            If MsgBox("Do you want to delete the tile " & Pezzi(0) & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ValleDor") = MsgBoxResult.Yes Then
                Try
                    watchfolder.EnableRaisingEvents = False
                    watchfolder2.EnableRaisingEvents = False
                    watchfolder3.EnableRaisingEvents = False
                Catch
                End Try
                Try
                    IO.File.Delete(Pezzi(8))
                Catch
                End Try
                Try
                    IO.Directory.Delete(ValleDorPath & Pezzi(3), True)
                Catch
                End Try
                RefreshExplorer()
                ManageTileList()
                PelleraToast("The Tile has been deleted")
                NuovaTileClean()
                Application.DoEvents()
                Try
                    watchfolder.EnableRaisingEvents = True
                    watchfolder2.EnableRaisingEvents = True
                    watchfolder3.EnableRaisingEvents = True
                Catch
                End Try
            End If
        End If
    End Sub
    Public Sub BottoneRefreshClick(sender As Object, e As EventArgs)
        Fix_Flickering()
        RefreshExplorer()
        ManageTileList()
    End Sub
    Public Sub ShortcutListSelectedValueChanged(sender As Object, e As EventArgs)
        If ShortcutList.SelectedIndex > -1 Then
            Dim Pezzi As Object = Split(ShortcutListTemp.Items.Item(ShortcutList.SelectedIndex).ToString, ".._ValleDor.._")
            ' textBox2's MaxLength does not cut text set from code.
            textBox2.Text = Microsoft.VisualBasic.Left(Pezzi(0), textBox2.MaxLength)
            textBox3.Text = Pezzi(1)
            textBox6.Text = Pezzi(2)
            TaskAttuale = "Convert to Tile"
            GetFileIcon(Pezzi(1))
        End If
    End Sub
    Public Sub SpecialItemsListSelectedValueChanged(sender As Object, e As EventArgs)
        If SpecialItemsList.SelectedIndex > -1 Then
            Dim Pezzi As Object = Split(SpecialItemsListTemp.Items.Item(SpecialItemsList.SelectedIndex).ToString, ".._ValleDor.._")
            Dim Percorso As String = Pezzi(1)
            Percorso = Percorso.Replace("SYS32\", Environment.SystemDirectory & "\")
            Percorso = Percorso.Replace("WIN\", Environment.GetEnvironmentVariable("WINDIR") & "\")
            Percorso = Percorso.Replace("CURRPOSITION", Application.ExecutablePath)
            textBox2.Text = Pezzi(0)
            textBox3.Text = Percorso
            textBox6.Text = Pezzi(2)
            label9.Text = Pezzi(3)
            label14.Text = Pezzi(5)
            ' A "ValleDor: " image names one of the program's own resources.
            textBox4.Text = "ValleDor: " & Pezzi(4) & ".png"
            textBox5.Text = ""
            ' A quick list item always makes a new tile.
            TaskAttuale = "Nuova Tile"
        End If
    End Sub
    Public Sub BottoneBackUpClick(sender As Object, e As EventArgs)
        Fix_Flickering()
        Application.DoEvents()
        ChooseDialog2.Show()
    End Sub
    Public Sub DonateButtonClick(sender As Object, e As EventArgs)
        Dim Indirizzo As Object
        Indirizzo = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ValleDor", "DonateAddress", "")
        ' Nothing compares equal to "", so a missing key or value does nothing either.
        If Indirizzo = "" Then
        Else
            Try
                Process.Start(Indirizzo.ToString)
            Catch
            End Try
        End If
    End Sub
    Public Function ManageTileList()
        panel1.Visible = True
        Application.DoEvents()
        TileList.Items.Clear()
        TileListTemp.Items.Clear()
        Dim D As String = ".._ValleDor.._"
        ' Each folder is paired with the text TileList adds to the names of its tiles.
        Dim Cartelle As New List(Of String())
        Cartelle.Add({PelleraStartMenu, ""})
        Try
            ' Only the drive letter of the Program Files path is kept, as in BackgroundWorker1DoWork.
            Dim SystemDrive As String
            SystemDrive = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ProgramFiles)
            SystemDrive = SystemDrive.Substring(0, 1)
            Cartelle.Add({SystemDrive & ":\ProgramData\Microsoft\Windows\Start Menu\", " (All Users)"})
        Catch
        End Try
        For Each Cartella As String() In Cartelle
            Dim files As System.IO.FileInfo()
            Try
                files = New DirectoryInfo(Cartella(0)).GetFiles("*- ValleDor*.lnk", System.IO.SearchOption.TopDirectoryOnly)
            Catch
                files = New System.IO.FileInfo() {}
            End Try
            For Each Collegamento As System.IO.FileInfo In files
                Try
                    ' "<name>- ValleDor<ID>.lnk", as Button1Click names it.
                    Dim NomeFile As String = Path.GetFileNameWithoutExtension(Collegamento.Name)
                    Dim Segno As Integer = NomeFile.LastIndexOf("- ValleDor")
                    Dim NomeTile As String = NomeFile.Substring(0, Segno)
                    Dim IDTile As String = NomeFile.Substring(Segno + 10)
                    Dim PercorsoLnk As String = Cartella(0) & Collegamento.Name

                    ' The launcher holds the program, the arguments (quotes doubled) and the options.
                    Dim Launcher As String = IO.File.ReadAllText(ValleDorPath & IDTile & "\Launcher.vbs")
                    Dim Programma As String = ""
                    Dim Argomenti As String = ""
                    For Each Riga As String In Launcher.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                        If Riga.StartsWith("strApp = """) Then
                            Programma = Riga.Substring(10, Riga.Length - 11)
                        End If
                        If Riga.StartsWith("strArgs = """) Then
                            Argomenti = Riga.Substring(11, Riga.Length - 12).Replace("""""", """")
                        End If
                    Next
                    ' The option texts stand on their own line, or end the Run line after strArgs.
                    Dim Amministratore As Boolean = Launcher.Contains(vbCrLf & RunAsAdmin1.Text)
                    Dim IstanzaSingola As Boolean = Launcher.Contains(vbCrLf & SingleInstance1.Text)
                    Dim TornaAStart As Boolean = Launcher.Contains("strArgs" & BackToStart1.Text)
                    Dim NascondiProgramma As Boolean = Launcher.Contains("strArgs" & HideProgram1.Text)

                    ' The colours are the three bytes after the property headers Button1Click writes.
                    Dim Esadecimale As String = BitConverter.ToString(IO.File.ReadAllBytes(Collegamento.FullName))
                    Dim Posizione As Integer
                    Posizione = Esadecimale.IndexOf("11-00-00-00-04-00-00-00-00-13-00-00-00-")
                    Dim ColoreTile As String = "#" & Esadecimale.Substring(Posizione + 39, 8).Replace("-", "")
                    Posizione = Esadecimale.IndexOf("11-00-00-00-05-00-00-00-00-13-00-00-00-")
                    Dim ColoreTesto As String = "#" & Esadecimale.Substring(Posizione + 39, 8).Replace("-", "")
                    Dim MostraNome As Boolean = Not Esadecimale.Contains(NomeVuoto)

                    TileListTemp.Items.Add(NomeTile & D & Programma & D & Argomenti & D & IDTile & D & ColoreTile & D & Amministratore.ToString & D & MostraNome.ToString & D & IstanzaSingola.ToString & D & PercorsoLnk & D & "" & D & ColoreTesto & D & TornaAStart.ToString & D & NascondiProgramma.ToString)
                    TileList.Items.Add(NomeTile & Cartella(1))
                Catch
                End Try
            Next
        Next
        panel1.Visible = False
    End Function
End Class
