Imports System.IO
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "BOTTONI e LABELS"

    ' <BottoneSettings>
    ' </BottoneSettings> 

    ' <PreviewButton>
    ' </PreviewButton>

    ' <WindowsAppListTemp>
    ' </WindowsAppListTemp>

    ' <WindowsAppList>
    ' </WindowsAppList>

    ' <HelpLabel>
    ' </HelpLabel>
#End Region

#Region "PATHS/VARS"

    ' <ValleDorPath>
    ' </ValleDorPath> 

    ' <PreviewAttivo>
    ' </PreviewAttivo> 

    ' <ToastText>
    ' </ToastText> 

    ' <Permission>
    ' </Permission> 
#End Region

#Region "HTE"

    ' <CreateTaskBarAppClick >
    Public Sub CreateTaskBarAppClick(sender As System.Object, e As System.EventArgs)
        Dim Contents
        ' When nothing is selected, SelectedItem is Nothing, which VB compares equal to "", so the
        ' handler does nothing.
        If WindowsAppList.SelectedItem <> "" Then
            Try
                CreaRisorse()
                ' WindowsAppListTemp holds one record for each row of WindowsAppList, at the same
                ' index, split on the same delimiter ManageTileList uses. Piece 0 is the display
                ' name, piece 1 goes to CreateWinAppIcon, and piece 2 becomes the shortcut
                ' arguments. A record with fewer than three pieces fails on the index and ends in
                ' the Catch.
                Dim ArrayComponents As Object = Split(WindowsAppListTemp.Items.Item(WindowsAppList.SelectedIndex).ToString, ".._ValleDor.._")
                Dim objShell = CreateObject("WScript.Shell")
                ' The first shortcut goes into the temp folder, named from piece 0 with CR LF
                ' removed plus the " (ValleDor).lnk" suffix. The same name is rebuilt for
                ' ParseName and for the final Delete, so all three must stay identical.
                Dim link = objShell.CreateShortcut(System.IO.Path.GetTempPath & "\" & ArrayComponents(0).replace(Chr(13) & Chr(10), "") & " (ValleDor).lnk")
                If ArrayComponents(2).contains(":") Then
                    link.TargetPath = objShell.ExpandEnvironmentStrings(ValleDorPath & "\ValleDor App Launcher.exe")
                Else
                    link.TargetPath = objShell.ExpandEnvironmentStrings(ValleDorPath & "\ValleDor App Launcher.exe")
                End If
                link.Arguments = ArrayComponents(2)
                link.WorkingDirectory = objShell.ExpandEnvironmentStrings(ValleDorPath)
                ' 7 is the WScript.Shell window style for a minimised window that is not
                ' activated.
                link.WindowStyle = 7
                System.Windows.Forms.Application.DoEvents()
                ' CreateWinAppIcon builds the icon from pieces 0 and 1 at size 32, and its return
                ' value is used directly as the icon location.
                link.IconLocation = CreateWinAppIcon(ArrayComponents(0), ArrayComponents(1), 32)
                System.Windows.Forms.Application.DoEvents()
                link.Save()

                OTLoadLibrary()
                ' VerbePin is the text searched for in the shell verbs of the temp shortcut. It
                ' comes from LoadString after OTLoadLibrary.
                Dim VerbePin As String = LoadString(5386)
                Dim Pinapp = CreateObject("Shell.Application")
                ' Shell.Application exposes a file's context verbs only through Namespace and
                ' ParseName, so the temp shortcut must already be saved before this point.
                Dim namespaceCar = Pinapp.Namespace(Path.GetTempPath)
                Dim fileitem = namespaceCar.ParseName(ArrayComponents(0).replace(Chr(13) & Chr(10), "") & " (ValleDor).lnk")
                Contents = fileitem.Verbs
                ' Matching is by substring, so every verb whose name contains VerbePin is run. If
                ' none matches, nothing is pinned and no error is raised.
                For Each verb As Object In Contents
                    If verb.name.ToString.Contains(VerbePin) Then
                        verb.Doit()
                    End If
                Next

                ' A second shortcut with the same name is written straight into the user's pinned
                ' taskbar folder under Roaming AppData. Save overwrites any file already there,
                ' such as one left by the pin verb.
                link = objShell.CreateShortcut(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\Microsoft\Internet Explorer\Quick Launch\User Pinned\TaskBar" & "\" & ArrayComponents(0).replace(Chr(13) & Chr(10), "") & " (ValleDor).lnk")
                If ArrayComponents(2).contains(":") Then
                    ' Unlike the temp shortcut, this copy opens arguments containing ':' through
                    ' WinAppsDefault.vbs rather than the launcher executable.
                    link.TargetPath = objShell.ExpandEnvironmentStrings(ValleDorPath & "\WinAppsDefault.vbs")
                Else
                    link.TargetPath = objShell.ExpandEnvironmentStrings(ValleDorPath & "\ValleDor App Launcher.exe")
                End If
                link.Arguments = ArrayComponents(2)
                link.WorkingDirectory = objShell.ExpandEnvironmentStrings(ValleDorPath)
                link.WindowStyle = 7
                System.Windows.Forms.Application.DoEvents()
                link.IconLocation = CreateWinAppIcon(ArrayComponents(0), ArrayComponents(1), 32)
                System.Windows.Forms.Application.DoEvents()
                link.Save()

                ' The temp shortcut only serves as the object for the pin verb, so it is removed
                ' once the pinned copy is saved.
                IO.File.Delete(System.IO.Path.GetTempPath & "\" & ArrayComponents(0).replace(Chr(13) & Chr(10), "") & " (ValleDor).lnk")
                MessageBox.Show("The shortcut " & ArrayComponents(0) & " has been created on your taskbar", "ValleDor", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch
                ' A failure at any step shows this single warning, and steps already done, such as
                ' a saved temp shortcut, are not undone.
                MessageBox.Show("Error during the creation of the shortcut", "ValleDor", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
    End Sub
    ' </CreateTaskBarAppClick> 

#End Region

#Region "PANNELLI DI CONTROLLO"

    ' <PreviewButtonMouseEnter>
    Public Sub PreviewButtonMouseEnter(sender As System.Object, e As System.EventArgs)
        Dim myStream As System.IO.Stream = Me.GetType.Assembly.GetManifestResourceStream("ValleDor.PreviewHover.png")
        Dim bmp As New Bitmap(myStream)
        ' The old bitmap is disposed before it is replaced, so repeated enter and leave events do
        ' not leave undisposed images behind.
        If PreviewButton.BackgroundImage IsNot Nothing Then PreviewButton.BackgroundImage.Dispose()
        PreviewButton.BackgroundImage = bmp
        ' HelpLabel is shared with the settings button, and each button's MouseLeave hides it
        ' again.
        HelpLabel.Text = "Toggle preview"
        HelpLabel.Visible = True
    End Sub
    ' </PreviewButtonMouseEnter> 

    ' <PreviewButtonMouseHover>
    Public Sub PreviewButtonMouseHover(sender As System.Object, e As System.EventArgs)
        ' This runs the same steps as PreviewButtonMouseEnter, so a change to one should be copied
        ' to the other.
        Dim myStream As System.IO.Stream = Me.GetType.Assembly.GetManifestResourceStream("ValleDor.PreviewHover.png")
        Dim bmp As New Bitmap(myStream)
        If PreviewButton.BackgroundImage IsNot Nothing Then PreviewButton.BackgroundImage.Dispose()
        PreviewButton.BackgroundImage = bmp
        HelpLabel.Text = "Toggle preview"
        HelpLabel.Visible = True
    End Sub
    ' </PreviewButtonMouseHover> 

    ' <PreviewButtonMouseLeave>
    Public Sub PreviewButtonMouseLeave(sender As System.Object, e As System.EventArgs)
        ' Restoring the normal image from the embedded resource undoes either hover handler.
        Dim myStream As System.IO.Stream = Me.GetType.Assembly.GetManifestResourceStream("ValleDor.PreviewNormale.png")
        Dim bmp As New Bitmap(myStream)
        If PreviewButton.BackgroundImage IsNot Nothing Then PreviewButton.BackgroundImage.Dispose()
        PreviewButton.BackgroundImage = bmp
        HelpLabel.Visible = False
    End Sub
    ' </PreviewButtonMouseLeave> 

    ' <PreviewButtonClick>
    Public Sub PreviewButtonClick(sender As System.Object, e As System.EventArgs)
        Fix_Flickering()
        Application.DoEvents()
        Try
            ' Show(Me) makes the preview owned by this form. PreviewAttivo becomes "si" only if
            ' Show succeeds; a failure is swallowed and leaves the flag unchanged.
            PelleraPreview.Show(Me)
            PreviewAttivo = "si"
        Catch
        End Try
    End Sub
    ' </PreviewButtonClick> 

    ' <CheckBox1CheckedChanged> 
    Public Sub CheckBox1CheckedChanged(sender As System.Object, e As System.EventArgs)
        ' The preview is refreshed only after PreviewButtonClick has opened it at least once.
        ' Nothing shown here sets PreviewAttivo back.
        If PreviewAttivo = "si" Then
            PelleraPreview.UpdatePreview()
        End If
    End Sub
    ' </CheckBox1CheckedChanged> 

    ' <TextBox4TextChanged>
    Public Sub TextBox4TextChanged(sender As System.Object, e As System.EventArgs)
        ' This uses the same gate as CheckBox1CheckedChanged, so editing the text before the
        ' preview is opened has no effect on it.
        If PreviewAttivo = "si" Then
            PelleraPreview.UpdatePreview()
        End If
    End Sub
    ' </TextBox4TextChanged> 

    ' <TextBox3TextChanged>
    Public Sub TextBox3TextChanged(sender As System.Object, e As System.EventArgs)
        If PreviewAttivo = "si" Then
            PelleraPreview.UpdatePreview()
        End If
    End Sub
    ' </TextBox3TextChanged> 

    ' <TextBox5TextChanged> 
    Public Sub TextBox5TextChanged(sender As System.Object, e As System.EventArgs)
        If PreviewAttivo = "si" Then
            PelleraPreview.UpdatePreview()
        End If
    End Sub
    ' </TextBox5TextChanged> 

#End Region

#Region "SETTINGS"

    ' <BottoneSettingsMouseEnter>
    Public Sub BottoneSettingsMouseEnter(sender As System.Object, e As System.EventArgs)
        Dim myStream As System.IO.Stream = Me.GetType.Assembly.GetManifestResourceStream("ValleDor.SettingsHover.png")
        Dim bmp As New Bitmap(myStream)
        If BottoneSettings.BackgroundImage IsNot Nothing Then BottoneSettings.BackgroundImage.Dispose()
        BottoneSettings.BackgroundImage = bmp
        HelpLabel.Text = "Settings"
        HelpLabel.Visible = True
    End Sub
    ' </BottoneSettingsMouseEnter>

    ' <BottoneSettingsMouseHover>
    Public Sub BottoneSettingsMouseHover(sender As System.Object, e As System.EventArgs)
        ' Unlike BottoneSettingsMouseEnter, this handler does not set HelpLabel.Visible; it relies
        ' on MouseEnter having already shown the label.
        Dim myStream As System.IO.Stream = Me.GetType.Assembly.GetManifestResourceStream("ValleDor.SettingsHover.png")
        Dim bmp As New Bitmap(myStream)
        If BottoneSettings.BackgroundImage IsNot Nothing Then BottoneSettings.BackgroundImage.Dispose()
        BottoneSettings.BackgroundImage = bmp
        HelpLabel.Text = "Settings"
    End Sub
    ' </BottoneSettingsMouseHover>

    ' <BottoneSettingsMouseLeave>
    Public Sub BottoneSettingsMouseLeave(sender As System.Object, e As System.EventArgs)
        Dim myStream As System.IO.Stream = Me.GetType.Assembly.GetManifestResourceStream("ValleDor.SettingsNormale.png")
        Dim bmp As New Bitmap(myStream)
        If BottoneSettings.BackgroundImage IsNot Nothing Then BottoneSettings.BackgroundImage.Dispose()
        BottoneSettings.BackgroundImage = bmp
        HelpLabel.Visible = False
    End Sub
    ' </BottoneSettingsMouseLeave>

    ' <BottoneSettingsClick
    Public Sub BottoneSettingsClick(sender As System.Object, e As System.EventArgs)
        Fix_Flickering()
        Application.DoEvents()
        ' Unlike the preview, the settings form is shown without an owner.
        PelleraSettings.Show()
    End Sub
    ' </BottoneSettingsClick>

#End Region

#Region "PERMESSI CARTELLA"

    ' <GrantFullControlToCurrentUser>
    Private Sub GrantFullControlToCurrentUser(ByVal Folder As String)
        Try
            ' The method reads the folder's ACL, adds an Allow FullControl rule for the current
            ' user that subfolders and files inherit, and writes the ACL back. Any failure, such
            ' as a missing folder or no right to change the ACL, is swallowed and leaves
            ' permissions unchanged.
            Dim ds As Security.AccessControl.DirectorySecurity = IO.Directory.GetAccessControl(Folder)
            Dim sid As System.Security.Principal.SecurityIdentifier = System.Security.Principal.WindowsIdentity.GetCurrent().User
            Dim nta As System.Security.Principal.NTAccount = TryCast(sid.Translate(GetType(System.Security.Principal.NTAccount)), System.Security.Principal.NTAccount)
            Dim fsar As System.Security.AccessControl.FileSystemAccessRule = New System.Security.AccessControl.FileSystemAccessRule(nta, System.Security.AccessControl.FileSystemRights.FullControl, Security.AccessControl.InheritanceFlags.ContainerInherit Or Security.AccessControl.InheritanceFlags.ObjectInherit, Security.AccessControl.PropagationFlags.None, Security.AccessControl.AccessControlType.Allow)
            ds.AddAccessRule(fsar)
            IO.Directory.SetAccessControl(Folder, ds)
        Catch
        End Try
    End Sub
    ' </GrantFullControlToCurrentUser>

    ' <CheckPermission>
    Public Function CheckPermission(ByVal Folder As String)
        Try
            ' Folder is joined without a separator, so it must end with one; for example
            ' "C:\Data\" probes "C:\Data\Permission". Any leftover probe file is removed first.
            IO.File.Delete(Folder + "Permission")
        Catch
        End Try
        Try
            ' Creating the file and disposing it at once tests write access. The result goes only
            ' into the Permission field, "si" or "no", and the function itself returns Nothing.
            IO.File.Create(Folder + "Permission").Dispose()
            Permission = "si"
        Catch
            Permission = "no"
        End Try
        Try
            ' The probe file is removed again, so the folder is left as it was found.
            IO.File.Delete(Folder + "Permission")
        Catch
        End Try
    End Function
    ' </CheckPermission>

    ' <RichiediPermessi>
    Public Function RichiediPermessi()
        ' This is the path of the running module, so the program relaunches itself.
        Dim MeStringa As String = Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName
        Try
            Dim PermissionRun As New Process
            PermissionRun.StartInfo.FileName = MeStringa
            PermissionRun.StartInfo.Arguments = "/Permission"
            ' The "runas" verb asks for elevation, and the elevated copy receives "/Permission".
            ' WaitForExit blocks the UI thread until that copy ends. Declining the prompt throws,
            ' and the error is ignored.
            PermissionRun.StartInfo.Verb = "runas"
            PermissionRun.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            PermissionRun.Start()
            PermissionRun.WaitForExit()
            PermissionRun.Close()
        Catch
        End Try
    End Function
    ' </RichiediPermessi>

#End Region

#Region "GET PATHS"

    ' <Get_Protocol_Program_Path>
    Public Function Get_Protocol_Program_Path(ByVal Protocol As String)
        Try
            Dim PathOriginale As String
            ' The default value of the protocol's open command is read and split on double quotes.
            ' For example, a value beginning with "C:\App\app.exe" in quotes yields C:\App\app.exe
            ' at index 1. A value with no quotes, or a missing key, leaves fewer than two pieces,
            ' and the function returns Nothing.
            PathOriginale = My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\" + Protocol + "\shell\open\command", "", "Not Found")
            Dim ProgramPath As Object = Split(PathOriginale, Chr(34))
            ProgramPath = ProgramPath(1)
            Return ProgramPath
        Catch
        End Try
    End Function
    ' </Get_Protocol_Program_Path>

    ' <In>
    Public Shared Function [In](input As String, ByVal ParamArray words() As String) As Boolean
        Try
            ' The words are joined into a regex alternation, so they act as patterns, not
            ' literals. For example, In("notepad", "note", "word") tests "note|word" and returns
            ' True. An invalid pattern is caught, and the function returns False.
            Dim joinedInput = String.Join("|", words)
            Return System.Text.RegularExpressions.Regex.IsMatch(input, joinedInput)
        Catch
        End Try
    End Function
    ' </In> 

    ' <getApplicationForExtension>
    Public Shared Function getApplicationForExtension(ByVal ext As String) As String
        Try
            Dim regKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.ClassesRoot
            Dim returnString As String = ""
            ' For example, "txt" becomes ".txt".
            If Not ext.StartsWith(".") Then
                ext = "." & ext 'Adds the . to the ext name if not supplied'
            End If
            regKey = regKey.OpenSubKey(ext)
            If Not regKey Is Nothing Then
                ' The extension key's default value names the file type, whose Shell\Open\Command
                ' is read next. If that default value is missing, ToString throws and the function
                ' returns Nothing.
                Dim extName As String = regKey.GetValue("").ToString()
                If extName <> "" Then
                    regKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(extName & "\Shell\Open\Command")
                    returnString = regKey.GetValue("").ToString()
                    ' Only the first quoted part is kept, without its quotes; for example, a
                    ' command beginning with "C:\Tools\ed.exe" in quotes gives C:\Tools\ed.exe. A
                    ' command with no quotes gives "".
                    returnString = System.Text.RegularExpressions.Regex.Match(returnString, "\""(.*?)\""").Groups(0).Value
                    returnString = returnString.Replace("""", "")
                End If
            End If
            ' The result is "" when the extension key is missing or names no type, and Nothing
            ' when any step throws.
            Return returnString
        Catch
        End Try
    End Function
    ' </getApplicationForExtension>  

    ' <GetOfficePath>
    Public Function GetOfficePath(ByVal officeproduct As String)
        Try
            ' This reads the Path value under App Paths for the given name. The result is "Not
            ' Found" when the key exists without that value, and Nothing when the key is missing,
            ' because Replace then throws.
            officeproduct = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\" + officeproduct, "Path", "Not Found")
            officeproduct = officeproduct.Replace("""", "")
            Return officeproduct
        Catch
        End Try
    End Function
    ' </GetOfficePath>

#End Region

#Region "OBLYTOAST"

    ' <PelleraToast>
    Public Function PelleraToast(_Text As String)
        Try
            ' ToastText is set before the toast is closed and shown again, and each of the three
            ' steps ignores its own failure.
            ToastText = _Text
        Catch
        End Try
        Try
            ' Any toast already open is closed first, and then the toast is shown again with this
            ' form as its owner.
            PelleraToastNotification.Close()
        Catch
        End Try
        Try
            PelleraToastNotification.Show(Me)
        Catch
        End Try
    End Function
    ' </PelleraToast>

#End Region

End Class
