Imports System.IO
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ' <BottoneWinAppClick>
    Public Sub BottoneWinAppClick(sender As System.Object, e As System.EventArgs)
        PelleraMMenu.Text = "4"
        WindowsAppList.Items.Clear()
        WindowsAppListTemp.Items.Clear()
        Try
            Dim Pacchetti = My.Computer.Registry.CurrentUser.OpenSubKey("Software\Classes\Local Settings\Software\Microsoft\Windows\CurrentVersion\AppModel\Repository\Packages")
            For Each NomePacchetto As String In Pacchetti.GetSubKeyNames
                ' A package without a readable AppxManifest.xml, or without applications (a
                ' framework or resource package), is left out.
                Try
                    Dim Pacchetto = Pacchetti.OpenSubKey(NomePacchetto)
                    Dim NomeApp As String = Pacchetto.GetValue("DisplayName", "")
                    Dim Cartella As String = Pacchetto.GetValue("PackageRootFolder", "")
                    Dim Manifest As New Xml.XmlDocument
                    Manifest.LoadXml(File.ReadAllText(Cartella & "\AppxManifest.xml"))
                    ' The key's name is <Name>_<Version>_<Arch>_<ResourceId>_<PublisherId>, and the
                    ' family name is <Name>_<PublisherId>.
                    Dim FamilyName As String = Manifest.GetElementsByTagName("Identity")(0).Attributes("Name").Value & "_" & NomePacchetto.Substring(NomePacchetto.LastIndexOf("_") + 1)
                    ' A full path, which Mono's libgdiplus can open too, as in TileListSelectedValueChanged.
                    Dim Logo As String = IO.Path.GetFullPath(Cartella & "\" & Manifest.GetElementsByTagName("Logo")(0).InnerText)
                    For Each App As Xml.XmlElement In Manifest.GetElementsByTagName("Application")
                        WindowsAppList.Items.Add(NomeApp)
                        WindowsAppListTemp.Items.Add(NomeApp & ".._ValleDor.._" & Logo & ".._ValleDor.._" & FamilyName & "!" & App.GetAttribute("Id"))
                    Next
                Catch
                End Try
            Next
        Catch
        End Try
    End Sub
    ' </BottoneWinAppClick>

    ' <WindowsAppListSelectedIndexChanged>
    Public Sub WindowsAppListSelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        If WindowsAppList.SelectedIndex <> -1 Then
            Dim ArrayComponents As Object = Split(WindowsAppListTemp.Items.Item(WindowsAppList.SelectedIndex).ToString, ".._ValleDor.._")
            textBox2.Text = Microsoft.VisualBasic.Left(ArrayComponents(0), textBox2.MaxLength)
            textBox3.Text = ValleDorPath & "ValleDor App Launcher.exe"
            textBox6.Text = ArrayComponents(2)
            textBox4.Text = ArrayComponents(1)
            TaskAttuale = "Nuova Tile"
        End If
    End Sub
    ' </WindowsAppListSelectedIndexChanged>

    ' <CreateShortcutWinAppClick>
    Public Sub CreateShortcutWinAppClick(sender As System.Object, e As System.EventArgs)
        Dim DeskFol
        If WindowsAppList.SelectedItem <> "" Then
            Try
                CreaRisorse()
                Dim ArrayComponents As Object = Split(WindowsAppListTemp.Items.Item(WindowsAppList.SelectedIndex).ToString, ".._ValleDor.._")
                Dim objShell = CreateObject("WScript.Shell")
                DeskFol = objShell.SpecialFolders("Desktop")
                Dim link = objShell.CreateShortcut(DeskFol & "\" & ArrayComponents(0).replace(Chr(13) & Chr(10), "") & " (ValleDor).lnk")
                link.TargetPath = objShell.ExpandEnvironmentStrings(ValleDorPath & "ValleDor App Launcher.exe")
                link.Arguments = ArrayComponents(2)
                link.WorkingDirectory = objShell.ExpandEnvironmentStrings(ValleDorPath)
                link.WindowStyle = 7
                System.Windows.Forms.Application.DoEvents()
                link.IconLocation = CreateWinAppIcon(ArrayComponents(0), ArrayComponents(1), 32)
                System.Windows.Forms.Application.DoEvents()
                link.Save()
                MessageBox.Show("The shortcut " & ArrayComponents(0) & " has been created on your desktop", "ValleDor", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch
                MessageBox.Show("Error during the creation of the shortcut", "ValleDor", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
    End Sub
    ' </CreateShortcutWinAppClick>
End Class
