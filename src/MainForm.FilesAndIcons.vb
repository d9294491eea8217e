' Removes the program's "- ValleDor" Start Menu shortcuts and folders on a background worker,
' builds square icon images, watches the Start Menu folders for shortcut changes and chooses the
' preview icons for a program. Three FileSystemWatchers set the shared WatchfolderResult flag to
' "stop". AutoRefreshTick resets that flag to "ok" and rebuilds the tile list, so
' AutoRefreshManager must run before the tick can use the watchers. BackgroundWorker1DoWork does
' the deletions, and BackgroundWorker1RunWorkerCompleted then sets BackupFunc. CreateWinAppIcon
' writes images under ValleDorPath\Icons. GetFileIcon fills the picture and text boxes that feed
' PelleraPreview when PreviewAttivo is "si".
Imports System.IO, System.Reflection
Imports Microsoft.Win32
Imports System.Runtime.InteropServices

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the processor Identifier from the CentralProcessor key, falling back to
    ''' CentralProcessor\0. The result is an untyped Object. Any exception is swallowed and leaves
    ''' the return value Nothing.
    ''' </summary>
    Public Function GetArchitecture()
        Try
            Dim architecture As Object
            architecture = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Hardware\Description\System\CentralProcessor", "Identifier", Nothing)
            ' A missing value comes back as Nothing, which compares equal to "" in this late-bound
            ' comparison, so the fallback key is read as well.
            If architecture = "" Then
                architecture = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Hardware\Description\System\CentralProcessor\0", "Identifier", Nothing)
            End If
            GetArchitecture = architecture
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Gives the Virgoletta control selection and focus, and ignores any exception.
    ''' </summary>
    Public Function Fix_Flickering()
        Try
            Virgoletta.Select()
            Virgoletta.Focus()
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Collects .lnk files from four places: the user's Programs folder with its subfolders, the
    ''' all-users Start Menu root, the all-users Programs folder with its subfolders, and the top
    ''' level of PelleraStartMenu. It deletes the files whose names contain "- ValleDor", then
    ''' removes PelleraStartMenu, ValleDorPath and each profile's Application Shortcuts\ValleDor
    ''' folder. The file and folder steps each sit in their own Try, so a missing folder or a locked
    ''' file skips only that step.
    ''' </summary>
    Public Sub BackgroundWorker1DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim Shortctfolder As Object
        Dim files As System.IO.FileInfo()
        Dim Shortctfolder2 As Object
        Dim AllUsersStartMenuFiles()

        Dim files2 As System.IO.FileInfo()
        Dim ExtraShortctfolder As Object

        Dim SystemDrive As String 'vari delle sottocartelle che pulirȧ al principio
        ' The drive letter is the first character of the Program Files path. For example,
        ' "C:\Program Files" gives "C", which is rebuilt below into "C:\ProgramData\...".
        SystemDrive = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ProgramFiles)
        SystemDrive = SystemDrive.Substring(0, 1)

        Dim ExtraFIleList As Object

        Dim FileList() As System.IO.FileInfo

        Dim RegKey As RegistryKey

        Dim CurUsrProfile As String

        Try
            ' If a folder is missing, GetFiles throws and the array stays Nothing. The later loop
            ' then throws on Length, and its outer Try skips the whole loop.
            Shortctfolder = New DirectoryInfo(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\Microsoft\Windows\Start Menu\Programs\")
            files = Shortctfolder.GetFiles("*.lnk", System.IO.SearchOption.AllDirectories)
        Catch
        End Try

        Try
            ' Only shortcuts lying directly in the all-users Start Menu root are taken here; its
            ' Programs subtree is collected separately below.
            Shortctfolder2 = New DirectoryInfo(SystemDrive + ":\ProgramData\Microsoft\Windows\Start Menu\")
            AllUsersStartMenuFiles = Shortctfolder2.GetFiles("*.lnk", System.IO.SearchOption.TopDirectoryOnly)
        Catch
        End Try

        Try
            ExtraShortctfolder = New DirectoryInfo(SystemDrive + ":\ProgramData\Microsoft\Windows\Start Menu\Programs\")
            files2 = ExtraShortctfolder.GetFiles("*.lnk", System.IO.SearchOption.AllDirectories)
        Catch
        End Try

        Try
            ExtraFIleList = New DirectoryInfo(PelleraStartMenu)
            FileList = ExtraFIleList.GetFiles("*.lnk", System.IO.SearchOption.TopDirectoryOnly)
        Catch
        End Try


        Dim indexFilesystem As Integer

        Try
            For indexFilesystem = 0 To FileList.Length - 1
                ' Only shortcuts whose name contains "- ValleDor" are deleted; other shortcuts in
                ' the same folders are left alone.
                If FileList(indexFilesystem).ToString.Contains("- ValleDor") Then
                    Try
                        File.Delete(PelleraStartMenu + FileList(indexFilesystem).ToString)
                    Catch
                    End Try
                End If
            Next
        Catch
        End Try

        Dim indexFilesystem2 As Integer


        ' The user's Programs shortcuts, then the all-users ones, both with their subfolders.
        For Each Elenco As FileInfo() In {files, files2}
            Try
                For indexFilesystem2 = 0 To Elenco.Length - 1
                    If Elenco(indexFilesystem2).ToString.Contains("- ValleDor") Then
                        Try
                            ' FullName is used because the search covered subfolders, so each
                            ' file's own location is needed rather than the scanned folder plus a
                            ' name.
                            File.Delete(Elenco(indexFilesystem2).FullName)
                        Catch
                        End Try
                    End If
                Next
            Catch
            End Try
        Next

        Dim indexFilesystem3 As Integer

        Try
            For indexFilesystem3 = 0 To AllUsersStartMenuFiles.Length - 1
                If AllUsersStartMenuFiles(indexFilesystem3).ToString.Contains("- ValleDor") Then
                    Try
                        File.Delete(SystemDrive + ":\ProgramData\Microsoft\Windows\Start Menu\" + AllUsersStartMenuFiles(indexFilesystem3).ToString)
                    Catch
                    End Try
                End If
            Next
        Catch
        End Try

        Try
            ' Directory.Delete with True removes the folder and all of its contents. A missing
            ' folder or a file in use throws, and the error is ignored.
            Directory.Delete(PelleraStartMenu, True)
        Catch
        End Try

        Try
            Directory.Delete(ValleDorPath, True)
        Catch
        End Try
        'fine blocco cancella files
        Try
            ' The two folder deletions are attempted again. Where the first attempt succeeded,
            ' these calls throw and are ignored.
            Directory.Delete(PelleraStartMenu, True)
        Catch
        End Try

        Try
            Directory.Delete(ValleDorPath, True)
        Catch
        End Try
        'fine blocco cancella files
        'inizio blocco cancella sottocartelle utente
        RegKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\ProfileList")

        ' Each subkey of ProfileList describes one local profile. Its ProfileImagePath, such as
        ' C:\Users\name, is the base to which the Application Shortcuts\ValleDor tail is appended.
        For Each SubKeyName As String In RegKey.GetSubKeyNames
            Dim tSubKey As RegistryKey = RegKey.OpenSubKey(SubKeyName)
            Try
                CurUsrProfile = DirectCast(tSubKey.GetValue("ProfileImagePath"), String)

                Try
                    Directory.Delete(CurUsrProfile + "\AppData\Local\Microsoft\Windows\Application Shortcuts\ValleDor", True)
                Catch
                End Try

                Try
                    Directory.Delete(CurUsrProfile + "\AppData\Local\Microsoft\Windows\Application Shortcuts\ValleDor", True)
                Catch
                End Try
            Finally
                ' The Finally closes each opened subkey even when reading or deleting throws.
                ' tSubKey is Nothing when the subkey could not be opened.
                If tSubKey IsNot Nothing Then tSubKey.Dispose()
            End Try
        Next
        ' Closes the ProfileList key once every profile has been visited.
        RegKey.Close()
        'fine blocco cancella 
    End Sub
    ''' <summary>
    ''' Runs after DoWork returns, including when DoWork threw, and marks the removal as finished
    ''' through BackupFunc.
    ''' </summary>
    Public Sub BackgroundWorker1RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        BackupFunc = "removecomplete"
    End Sub
    ''' <summary>
    ''' Loads shell32.dll and keeps its module handle in m_hShell32, the same field that LoadString
    ''' fills and uses.
    ''' </summary>
    Function OTLoadLibrary()
        Dim LibName As String
        LibName = "shell32.dll"
        m_hShell32 = LoadLibrary(LibName)
        If m_hShell32.Equals(IntPtr.Zero) Then
        End If
    End Function
    ''' <summary>
    ''' Shared, so it needs no form instance. A 100-space buffer is passed to the four-argument
    ''' LoadString with its length as the limit, and that call writes the text and returns the
    ''' number of characters copied. Text longer than the buffer comes back shortened.
    ''' </summary>
    Private Shared Function LoadString(Id As Integer) As String
        Dim LibName As String = "shell32.dll"
        ' The handle stored in m_hShell32 is that of shell32.dll, and the Id is looked up there.
        m_hShell32 = LoadLibrary(LibName)

        Dim sRet As String
        Dim lRet As Integer

        sRet = Space$(100)
        lRet = LoadString(m_hShell32, Id, sRet, sRet.Length)
        If lRet = 0 Then
        End If

        ' Trims the buffer to the copied count. A 12-character resource gives lRet = 12 and the
        ' first 12 characters, while lRet = 0 gives an empty string.
        Return Microsoft.VisualBasic.Left(sRet, lRet)
    End Function
    ''' <summary>
    ''' Produces a Size by Size image for NomeApp, saves it as "&lt;NomeApp&gt;-&lt;Size&gt;.ico"
    ''' under ValleDorPath\Icons using ImageFormat.Bmp, and returns a path to it. ImageLocation is
    ''' either a "ValleDor: name" resource reference or a file path whose folder is searched for a
    ''' similarly named file. When no such file is found, a fixed imageres.dll reference is returned
    ''' and nothing is written.
    ''' </summary>
    Public Function CreateWinAppIcon(ByVal NomeApp As String, ByVal ImageLocation As String, ByVal Size As Integer) As String
        ' The Icons folder is created on demand so that both Save calls have a target.
        If System.IO.Directory.Exists(ValleDorPath + "\Icons") = False Then
            System.IO.Directory.CreateDirectory(ValleDorPath + "\Icons")
        End If
        ' A value of the form "ValleDor: name" is loaded from the embedded resource
        ' "ValleDor.name" and not from disk.
        If ImageLocation.Contains("ValleDor: ") Then 'carica immagine built-in
            Dim imagename As String
            Dim bit As Drawing.Bitmap
            Dim strm As System.IO.Stream
            imagename = ImageLocation
            ' For example, "ValleDor: Folder.png" becomes "Folder.png" and is read from the
            ' resource "ValleDor.Folder.png".
            imagename = imagename.Replace("ValleDor: ", "")
            strm = Me.GetType.Assembly.GetManifestResourceStream("ValleDor." & imagename)
            bit = New Drawing.Bitmap(strm)

            ' The source is scaled to Size - 1 on each side with bilinear filtering, for example
            ' 47 by 47 on a 48 by 48 canvas. The aspect ratio is not kept.
            Dim Resized As New Bitmap(Size, Size)
            Dim g As Graphics = Graphics.FromImage(Resized)
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
            g.DrawImage(bit, 0, 0, Size - 1, Size - 1)
            bit = Resized

            bit.Save(ValleDorPath + "\Icons\" + NomeApp + "-" + Size.ToString + ".ico", System.Drawing.Imaging.ImageFormat.Bmp)
            ' DoEvents lets the form process pending messages before the path is returned.
            Application.DoEvents()
            Return ValleDorPath + "Icons\" + NomeApp + "-" + Size.ToString + ".ico"
        Else
            Dim choosenfolder As String
            Dim choosenname As String
            Dim choosenextension As String
            ' Splits the path: C:\Pics\app.png gives folder C:\Pics, name app and extension .png.
            ' Every file in that folder with the same extension is then scanned.
            choosenfolder = System.IO.Path.GetDirectoryName(ImageLocation)
            choosenname = System.IO.Path.GetFileNameWithoutExtension(ImageLocation)
            choosenextension = System.IO.Path.GetExtension(ImageLocation)
            Dim Shortctfolder As Object
            Dim files As System.IO.FileInfo()
            Try
                Shortctfolder = New DirectoryInfo(choosenfolder)
                files = Shortctfolder.GetFiles("*" + choosenextension, System.IO.SearchOption.TopDirectoryOnly)
            Catch
            End Try
            Dim searchresult As String
            searchresult = "no"
            Try
                Dim indexgrandezza As Integer
                For indexgrandezza = 0 To files.Length - 1
                    ' The match is a case-insensitive substring test, so for the name app both
                    ' app.png and myapp2.png qualify. Only the first match returned by GetFiles is
                    ' kept, and "no" marks that none has been found yet.
                    If files(indexgrandezza).ToString.ToLower.Contains(choosenname.ToLower) Then
                        If searchresult = "no" Then
                            searchresult = choosenfolder & "\" & files(indexgrandezza).ToString
                        End If
                    End If
                Next
            Catch
            End Try

            If searchresult = "no" Then
                ' Reached when there is no match, and also when the folder could not be read,
                ' because the Catch around the loop absorbs the Nothing array. A fixed resource
                ' reference is returned instead of a file path.
                Return ("%SystemRoot%\system32\imageres.dll,240")
            Else
                Dim bit As Drawing.Bitmap
                ' The Graphics object and the source bitmap are disposed after drawing. This also
                ' releases the lock that a Bitmap built from a file keeps on that file.
                bit = New Drawing.Bitmap(searchresult)

                Dim Resized As New Bitmap(Size, Size)
                Dim g As Graphics = Graphics.FromImage(Resized)
                g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
                g.DrawImage(bit, 0, 0, Size - 1, Size - 1)
                g.Dispose()
                bit.Dispose()
                bit = Resized

                bit.Save(ValleDorPath + "\Icons\" + NomeApp + "-" + Size.ToString + ".ico", System.Drawing.Imaging.ImageFormat.Bmp)
                Application.DoEvents()
                Return ValleDorPath + "Icons\" + NomeApp + "-" + Size.ToString + ".ico"
            End If
        End If
    End Function
    ''' <summary>
    ''' Reads the default verb of VBSFile under HKEY_CLASSES_ROOT, then that verb's command; for
    ''' example, the verb "Open" leads to Shell\Open\Command. If the command does not mention
    ''' wscript.exe, it runs "cscript //h:wscript //s" hidden, which makes WScript the default host
    ''' and saves that setting.
    ''' </summary>
    Public Function Check_Default_Script_Host()
        Try
            Dim VbsCommand As Object
            VbsCommand = My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\VBSFile\Shell", "", Nothing)
            VbsCommand = My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\VBSFile\Shell\" & VbsCommand & "\Command", "", Nothing)
            ' A missing command value leaves VbsCommand Nothing, so ToString throws, the Catch
            ' absorbs it and Shell is not run.
            If VbsCommand.ToString.ToLower.Contains("wscript.exe") Then
            Else
                Shell("cscript //h:wscript //s", vbHide)
            End If
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Enables the AutoRefresh timer and starts three .lnk watchers, each including subfolders: the
    ''' user Start Menu, the all-users Start Menu and PelleraStartMenu. All of them report to
    ''' logchange and logrename. It returns False if any step throws, such as for a folder that does
    ''' not exist, and watchers started before that failure stay active.
    ''' </summary>
    Public Function AutoRefreshManager() As Boolean
        Try
            Dim SystemDrive As String
            SystemDrive = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ProgramFiles)
            SystemDrive = SystemDrive.Substring(0, 1)

            AutoRefresh.Enabled = True
            watchfolder = New System.IO.FileSystemWatcher
            watchfolder.Path = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\Microsoft\Windows\Start Menu\"
            watchfolder.IncludeSubdirectories = True
            watchfolder.Filter = "*.lnk"
            ' The filter ORs directory-name, file-name and attribute changes. Without LastWrite,
            ' Changed is raised only for attribute changes, not for writes to a shortcut's
            ' content.
            watchfolder.NotifyFilter = IO.NotifyFilters.DirectoryName
            watchfolder.NotifyFilter = watchfolder.NotifyFilter Or IO.NotifyFilters.FileName
            watchfolder.NotifyFilter = watchfolder.NotifyFilter Or IO.NotifyFilters.Attributes
            AddHandler watchfolder.Changed, AddressOf logchange
            AddHandler watchfolder.Created, AddressOf logchange
            AddHandler watchfolder.Deleted, AddressOf logchange
            AddHandler watchfolder.Renamed, AddressOf logrename
            watchfolder.EnableRaisingEvents = True

            watchfolder2 = New System.IO.FileSystemWatcher


            watchfolder2.Path = SystemDrive + ":\ProgramData\Microsoft\Windows\Start Menu\"
            watchfolder2.IncludeSubdirectories = True
            watchfolder2.Filter = "*.lnk"
            watchfolder2.NotifyFilter = IO.NotifyFilters.DirectoryName
            watchfolder2.NotifyFilter = watchfolder.NotifyFilter Or IO.NotifyFilters.FileName
            watchfolder2.NotifyFilter = watchfolder.NotifyFilter Or IO.NotifyFilters.Attributes
            AddHandler watchfolder2.Changed, AddressOf logchange
            AddHandler watchfolder2.Created, AddressOf logchange
            AddHandler watchfolder2.Deleted, AddressOf logchange
            AddHandler watchfolder2.Renamed, AddressOf logrename
            watchfolder2.EnableRaisingEvents = True

            watchfolder3 = New System.IO.FileSystemWatcher

            watchfolder3.Path = PelleraStartMenu
            watchfolder3.IncludeSubdirectories = True
            watchfolder3.Filter = "*.lnk"
            watchfolder3.NotifyFilter = IO.NotifyFilters.DirectoryName
            watchfolder3.NotifyFilter = watchfolder.NotifyFilter Or IO.NotifyFilters.FileName
            watchfolder3.NotifyFilter = watchfolder.NotifyFilter Or IO.NotifyFilters.Attributes
            AddHandler watchfolder3.Changed, AddressOf logchange
            AddHandler watchfolder3.Created, AddressOf logchange
            AddHandler watchfolder3.Deleted, AddressOf logchange
            AddHandler watchfolder3.Renamed, AddressOf logrename
            watchfolder3.EnableRaisingEvents = True
            Return True
        Catch
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Runs on a watcher's thread and only sets the flag, leaving the tile rebuild to
    ''' AutoRefreshTick. Changed, Created and Deleted all give the same value.
    ''' </summary>
    Private Sub logchange(ByVal source As Object, ByVal e As FileSystemEventArgs)
        Try
            If e.ChangeType = IO.WatcherChangeTypes.Changed Then
                WatchfolderResult = "stop"
            End If
            If e.ChangeType = IO.WatcherChangeTypes.Created Then
                WatchfolderResult = "stop"
            End If
            If e.ChangeType = IO.WatcherChangeTypes.Deleted Then
                WatchfolderResult = "stop"
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Any rename, whether of a shortcut or a folder, flags a rebuild in the same way.
    ''' </summary>
    Public Sub logrename(ByVal source As Object, ByVal e As RenamedEventArgs)
        Try
            WatchfolderResult = "stop"
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' The first block turns off the timer and all three watchers when ResizeAnim is "UnFold". The
    ''' second block runs regardless and rebuilds the tiles when a watcher has set "stop". If the
    ''' watchers were never created, the first block throws and its Catch skips the rest of that
    ''' block.
    ''' </summary>
    Public Sub AutoRefreshTick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If ResizeAnim = "UnFold" Then
                AutoRefresh.Enabled = False
                watchfolder.EnableRaisingEvents = False
                watchfolder2.EnableRaisingEvents = False
                watchfolder3.EnableRaisingEvents = False
            End If
        Catch
        End Try
        Try
            If WatchfolderResult = "stop" Then
                ' The flag is reset before NuovaTileClean and ManageTileList run, so a change
                ' arriving during the rebuild sets "stop" again and is handled on a later tick
                ' instead of being lost.
                WatchfolderResult = "ok"
                ' DoEvents lets panel1 paint before the rebuild starts.
                panel1.Visible = True
                Application.DoEvents()
                NuovaTileClean()
                ManageTileList()
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Puts the associated icon of ProgramPath into pictureBox20, and the same icon drawn at 48 by
    ''' 48 on a 120 by 120 canvas into pictureBox19. Both text boxes are set to "Associated Icon".
    ''' For an existing .exe target this is redone from the images found by IconExtractor. For a
    ''' folder target with the preview active, built-in folder image names are set instead.
    ''' </summary>
    Public Function GetFileIcon(ProgramPath As String) As Boolean
        textBox4.Text = ""
        textBox5.Text = ""
        pictureBox19.BackgroundImage = Nothing
        pictureBox20.BackgroundImage = Nothing
        Try
            Dim bm As New Bitmap(System.Drawing.Icon.ExtractAssociatedIcon(ProgramPath).ToBitmap)
            ' The icon is drawn at (36, 24): 36 + 48 + 36 = 120 centres it across, and 24 + 48 =
            ' 72 leaves 48 pixels below it.
            Dim grafica As Bitmap = New Bitmap(120, 120)
            Dim g As Graphics = Graphics.FromImage(grafica)
            g.DrawImage(bm, 36, 24, 48, 48)
            pictureBox20.BackgroundImage = bm
            pictureBox19.BackgroundImage = grafica
            textBox4.Text = "Associated Icon"
            textBox5.Text = "Associated Icon"
            If PreviewAttivo = "si" Then
                PelleraPreview.pictureBox1.Image = pictureBox19.BackgroundImage
                PelleraPreview.pictureBox2.Image = pictureBox20.BackgroundImage
                PelleraPreview.UpdatePreview()
            End If
        Catch
        End Try


        Dim Target As String
        ' Target comes from textBox3 with Virgoletta's text removed, not from ProgramPath. The
        ' .exe and folder checks use Target, while the icons are still read from ProgramPath.
        Target = textBox3.Text.Replace(Virgoletta.Text, "")

        If Path.GetExtension(Target).ToLower.Contains("exe") Then
            If System.IO.File.Exists(Target) Then
                Dim icone As Object
                Try
                    icone = New Global.ValleDor.ValleDor.Icons.IconExtractor(ProgramPath)
                Catch
                End Try
                Dim estrai As System.Drawing.Icon() = {}
                Try
                    ' If creating the extractor or this call throws, estrai stays the empty array
                    ' and the loop below runs zero times.
                    estrai = icone.SplitIcon(icone.GetIcon(0))
                Catch
                End Try

                Dim index As Integer
                For index = 0 To estrai.Length - 1
                    Dim larghezzaicona As Integer
                    larghezzaicona = estrai(index).Width
                    ' Each image 48 or more pixels wide overwrites the boxes again, so the last
                    ' qualifying image in the array is what remains. Narrower images are skipped.
                    If larghezzaicona >= 48 Then

                        Try
                            Dim bm As New Bitmap(estrai(index).ToBitmap)
                            Dim grafica As Bitmap = New Bitmap(120, 120)
                            Dim g As Graphics = Graphics.FromImage(grafica)
                            g.DrawImage(bm, 36, 24, 48, 48)
                            pictureBox19.BackgroundImage = grafica
                            ' pictureBox20 gets the associated icon, not the extracted image.
                            pictureBox20.BackgroundImage = System.Drawing.Icon.ExtractAssociatedIcon(ProgramPath).ToBitmap
                            textBox4.Text = "Associated Icon"
                            textBox5.Text = "Associated Icon"
                            If PreviewAttivo = "si" Then
                                PelleraPreview.pictureBox1.Image = pictureBox19.BackgroundImage
                                PelleraPreview.pictureBox2.Image = pictureBox20.BackgroundImage
                                PelleraPreview.UpdatePreview()
                            End If
                        Catch
                        End Try
                    End If
                Next
            End If
        End If

        ' Folder targets receive names in the "ValleDor: name" form that CreateWinAppIcon reads as
        ' embedded resources. This happens only while the preview is active.
        If System.IO.Directory.Exists(Target) Then
            Try
                If PreviewAttivo = "si" Then
                    textBox4.Text = "ValleDor: Folder.png"
                    textBox5.Text = "ValleDor: Folder_Small.png"
                    PelleraPreview.UpdatePreview()
                End If
            Catch
            End Try
        End If
    End Function
    ''' <summary>
    ''' Stores the form's DPI. When DpiX is not 96, it scales each top-level control's font by 96 /
    ''' DpiX; for example, 12 pt at 120 DPI becomes 12 / 120 * 96 = 9.6 pt. Only the form's direct
    ''' Controls are visited, not nested children.
    ''' </summary>
    Private Sub SetControls()
        Dim g As Graphics = CreateGraphics()
        Pellera_DpiX = g.DpiX
        Pellera_DpiY = g.DpiY
        g.Dispose()

        If Pellera_DpiX = 96 Then Exit Sub

        For Each Ctrl As Control In Controls
            Try
                Dim Pellera_Size As Object
                ' The comma test looks at the size's text form, which contains a comma where that
                ' is the culture's decimal separator. Whole sizes take the Else branch.
                If Ctrl.Font.Size.ToString.Contains(",") Then
                    Pellera_Size = Ctrl.Font.Size
                    Pellera_Size = Split(Pellera_Size, ",", -1)
                    Pellera_Size = CSng(Join(Pellera_Size, ","))
                    ' The parts are joined back into the whole size, so 9,75 stays 9.75, and at 120
                    ' DPI that gives 9.75 / 120 * 96 = 7.8.
                    Ctrl.Font = New Font(Ctrl.Font.Name, ((Pellera_Size / Pellera_DpiX) * 96), Ctrl.Font.Style)
                Else
                    Ctrl.Font = New Font(Ctrl.Font.Name, ((Ctrl.Font.Size / Pellera_DpiX) * 96), Ctrl.Font.Style)
                End If
            Catch
            End Try
        Next
    End Sub
    Public Sub Button5Click(sender As System.Object, e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' The DPI values measured in SetControls are held as late-bound Objects, which the font
    ''' arithmetic divides by.
    ''' </summary>
    Public Pellera_DpiX As Object
    Public Pellera_DpiY As Object

    Private Class SharedFinalizer
    End Class
End Class
