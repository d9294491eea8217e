' Creates or saves a Start-menu tile from the form's fields. It first checks the name, program and
' image fields. It then writes a new numbered folder under ValleDorPath holding resources.pri, a
' Launcher.vbs built from a template and PNG images. Last, it writes a .lnk file whose bytes come
' from a hex template with its placeholder byte runs replaced. Ricorda is the go/no-go flag:
' checks set it to "no", and the final Else sets it back to "ok". BackupFunc "Import" silences the
' checks, skips Explorer refreshes and the list update, and hands back "continua"; _isCommandLine
' "si" closes the form when a field is empty.
Imports System.IO

Partial Public Class MainForm
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' The checks only set Ricorda to "no", and the writing block runs only if Ricorda is still
	''' "ok", so the handler relies on it being "ok" on entry.
	''' </summary>
	Sub Button1Click(sender As Object, e As EventArgs)
Label2.BackColor = Color.FromArgb(255, 66, 66, 70)
Label4.BackColor = Color.FromArgb(255, 66, 66, 70)
Label11.BackColor = Color.FromArgb(255, 66, 66, 70)

' Outside command-line mode a missing field does not return, so the later checks still run and
' each missing field gets its own warning.
If textBox2.Text = "" Then
If _isCommandLine = "si" Then
	MessageBox.Show("Please insert the tile name.", "ValleDor", MessageBoxButtons.OK, MessageBoxIcon.Warning)
	' Close does not leave this handler; Return does, so the warning is shown once and no tile is
	' written.
	Close()
	Return
End If
' During an import a missing field raises no message box; Ricorda alone marks the entry as not to
' be written.
If BackupFunc = "Import" Then
Ricorda = "no"
Else
	MessageBox.Show("Please insert the tile name.", "ValleDor", MessageBoxButtons.OK, MessageBoxIcon.Warning)
	Ricorda = "no"
End If
End If
If textBox3.Text = "" Then
If _isCommandLine = "si" Then
	MessageBox.Show("Please select the program.", "ValleDor", MessageBoxButtons.OK, MessageBoxIcon.Warning)
	Close()
	Return
End If
If BackupFunc = "Import" Then
Ricorda = "no"
Else
	MessageBox.Show("Please select the program.", "ValleDor", MessageBoxButtons.OK, MessageBoxIcon.Warning)
	Ricorda = "no"
End If
End If
If textBox4.Text = "" Then
If _isCommandLine = "si" Then
	MessageBox.Show("Please select the tile image.", "ValleDor", MessageBoxButtons.OK, MessageBoxIcon.Warning)
	Close()
	Return
End If
If BackupFunc = "Import" Then
Ricorda = "no"
Else
	MessageBox.Show("Please select the tile image.", "ValleDor", MessageBoxButtons.OK, MessageBoxIcon.Warning)
	Ricorda = "no"
End If
End If


If textBox4.Text.Length > 0 Then
' The text "associated icon", in any case, means the image in pictureBox19 is used. It is saved as
' a PNG in Temp, and textBox4 is replaced by that file path, so later steps treat it like a chosen
' file.
If textBox4.Text.ToLower = "associated icon" Then
If Not IO.Directory.Exists(ValleDorPath & "\Temp") Then
IO.Directory.CreateDirectory(ValleDorPath & "\Temp")
End If
' Every file in Temp is deleted first; a file that cannot be deleted is left and skipped.
Dim di As New IO.DirectoryInfo(ValleDorPath & "\Temp")
Dim aryFi As IO.FileInfo() = di.GetFiles("*.*")
Dim fi As IO.FileInfo
For Each fi In aryFi
Try
IO.File.Delete(fi.FullName)
Catch
End Try
Next
Dim cc As Integer
cc = 0
Dim Iconatemp As String
Iconatemp = "Associated Icon_Temp" & cc & ".png"
' Probes for the first free index: if Associated Icon_Temp0.png survived the cleanup, cc becomes 1
' and the image goes to Associated Icon_Temp1.png.
Do While IO.File.Exists(ValleDorPath & "Temp\" & Iconatemp)
cc = cc + 1
Iconatemp = "Associated Icon_Temp" & cc & ".png"
Loop
pictureBox19.BackgroundImage.Save(ValleDorPath & "Temp\" & Iconatemp, System.Drawing.Imaging.ImageFormat.Png)
textBox4.Text = ValleDorPath & "Temp\" & Iconatemp
End If
' A value starting with "ValleDor: " names an embedded resource, not a file, so no file check
' applies.
If textBox4.Text.Contains("ValleDor: ") Then
Else
	' Whatever the mode, a missing file leaves Ricorda at "no", so nothing is written; an import
	' shows no message.
	If Not IO.File.Exists(textBox4.Text) Then
		If _isCommandLine = "si" Then
		MsgBox("Image " & textBox4.Text & " not found.", MsgBoxStyle.Critical + vbOKOnly + vbOKOnly + vbOKOnly, "ValleDor")
		Close
		End If
		If BackupFunc = "Import" Then
		Ricorda = "no"
		Else
			MsgBox("Image " & textBox4.Text & " not found.", MsgBoxStyle.Critical + vbOKOnly + vbOKOnly + vbOKOnly, "ValleDor")
			Ricorda = "no"
		End If
	End If
End If
End If

' The small image is optional: an empty textBox5 skips these checks, and the small PNGs are then
' made from textBox4 further down.
If textBox5.Text.Length > 0 Then
' Same conversion for pictureBox20, but Temp is not emptied here, so the index loop is what keeps
' an older small temp file from being overwritten.
If textBox5.Text.ToLower = "associated icon" Then
If Not IO.Directory.Exists(ValleDorPath & "\Temp") Then
IO.Directory.CreateDirectory(ValleDorPath & "\Temp")
End If
Dim cc As Integer
cc = 0
Dim Iconatemp As String
Iconatemp = "Associated Icon Small_Temp" & cc & ".png"
Do While IO.File.Exists(ValleDorPath & "Temp\" & Iconatemp)
cc = cc + 1
Iconatemp = "Associated Icon Small_Temp" & cc & ".png"
Loop
pictureBox20.BackgroundImage.Save(ValleDorPath & "Temp\" & Iconatemp, System.Drawing.Imaging.ImageFormat.Png)
textBox5.Text = ValleDorPath & "Temp\" & Iconatemp
End If
If textBox5.Text.Contains("ValleDor: ") Then
Else
	If Not IO.File.Exists(textBox5.Text) Then
		If _isCommandLine = "si" Then
		MsgBox("Image " & textBox5.Text & " not found.", MsgBoxStyle.Critical + vbOKOnly + vbOKOnly + vbOKOnly, "ValleDor")
		Close
		End If
		If BackupFunc = "Import" Then
		Ricorda = "no"
		Else
			MsgBox("Image " & textBox5.Text & " not found.", MsgBoxStyle.Critical + vbOKOnly + vbOKOnly + vbOKOnly, "ValleDor")
			Ricorda = "no"
		End If
	End If
End If
End If

If TaskAttuale = "Modifica Tile" Then
' List entries are fields joined by ".._ValleDor.._". A first field containing " (All Users)"
' marks a tile that only an administrator may change.
Dim PiecesProtList As Object = Split(TileList.Items.Item(TileList.SelectedIndex).ToString, ".._ValleDor.._")
If (PiecesProtList(0).ToString.Contains(" (All Users)") And _isAdmin = False) Then
MsgBox("This task requires administrator privileges", MsgBoxStyle.Critical + vbOKOnly + vbOKOnly + vbOKOnly, "ValleDor")
Ricorda = "no"
End If
End If
' An import entry that failed a check gets BackupFunc "continua", the same value a finished import
' sets before it returns. An all-users import without admin rights is dropped the same way.
If BackupFunc = "Import" And Ricorda = "no" Then
BackupFunc = "continua"
End If
If BackupFunc = "Import" And UserTileFolder = "allusers" And _isAdmin = False Then
Ricorda = "no"
BackupFunc = "continua"
End If


' Everything below writes to disk. The three folder watchers are switched off first so these
' writes raise no events there; errors while switching are ignored.
If Ricorda = "ok" Then
panel1.Visible = True
Try
watchfolder.EnableRaisingEvents = False
watchfolder2.EnableRaisingEvents = False
watchfolder3.EnableRaisingEvents = False
Catch
End Try
BrowserFixFunct
If BackupFunc = "Import" Then

Else
RefreshExplorer
RefreshExplorer
End If
If Not IO.Directory.Exists(ValleDorPath) Then
IO.Directory.CreateDirectory(ValleDorPath)
End If
If Not IO.Directory.Exists(PelleraStartMenu) Then
IO.Directory.CreateDirectory(PelleraStartMenu)
End If
CheckProtocol
CheckProtocol
Dim contatore As Integer
contatore = 0
Dim booleana As String
booleana = "no"
' Picks the lowest unused eight-digit folder name: with 00000000 and 00000001 present, contatore
' stops at 2 and the ID is 00000002.
Do Until booleana = "ok"
If IO.Directory.Exists(ValleDorPath & contatore.ToString("D8")) Then
contatore = contatore + 1
Else
booleana = "ok"
End If
Loop
EvnoZaID = contatore.ToString("D8")
Dim EvnoZaCode As String
EvnoZaCode = ""
Dim InvertedID As String
Dim Posizione As String
' HardCodedTile is a dash-separated hex byte string. The Replace calls below put the tile's name,
' colours, ID and path in place of its placeholder runs before it becomes bytes at the end.
EvnoZaCode = HardCodedTile
Dim Nome As String
Nome = textBox2.Text
' Names shorter than 20 characters are padded with spaces to 20, so "Paint" gets 15 spaces; names
' of 20 or more characters are left unchanged.
If textBox2.Text.Length < 26 Then
Do Until Nome.Length >= 20
Nome = Nome & " "
Application.DoEvents
Loop
End If

' NomeStandard gets the name either way; when checkBox1 is checked, the NomePrincipaleStandard run
' gets NomeVuoto instead of the name.
If checkBox1.Checked = True Then
' EvnoZaCode is a dash-separated list of hex bytes, so this puts a 00 byte after every byte but
' the last: "41-42" becomes "41-00-42".
Nome = StringToHex(Nome).Replace("-", "-00-")
EvnoZaCode = EvnoZaCode.Replace(NomeStandard, Nome)
EvnoZaCode = EvnoZaCode.Replace(NomePrincipaleStandard, NomeVuoto)
Else
Nome = StringToHex(Nome).Replace("-", "-00-")
EvnoZaCode = EvnoZaCode.Replace(NomeStandard, Nome)
EvnoZaCode = EvnoZaCode.Replace(NomePrincipaleStandard, Nome)
End If
Dim TileColor As String
' After "#" is removed, the first six characters become three byte pairs, e.g. "#1E90FF" gives
' 1E-90-FF, placed after fixed header bytes. Fewer than six characters makes Substring throw.
TileColor = label9.Text.Replace("#", "")
Dim TileColorBytes As String
TileColorBytes = ""
TileColorBytes = TileColor.Substring(0, 2) & "-" & TileColor.Substring(2, 2) & "-" & TileColor.Substring(4, 2)
TileColorBytes = "00-00-00-00-00-11-00-00-00-04-00-00-00-00-13-00-00-00-" & TileColorBytes
EvnoZaCode = EvnoZaCode.Replace(ColoreTileHex, TileColorBytes)
Dim TextColor As String
' Text colour works the same way from label14, but its header starts with three 00 bytes instead
' of five, and 05 replaces 04.
TextColor = label14.Text.Replace("#", "")
Dim TextColorBytes As String
TextColorBytes = ""
TextColorBytes = TextColor.Substring(0, 2) & "-" & TextColor.Substring(2, 2) & "-" & TextColor.Substring(4, 2)
TextColorBytes = "00-00-00-11-00-00-00-05-00-00-00-00-13-00-00-00-" & TextColorBytes
EvnoZaCode = EvnoZaCode.Replace(ColoreTileTextHex, TextColorBytes)
' The ID is in the template twice: IDStandard takes its plain hex bytes and IDStandardHex the form
' with 00 after each byte, as for the name.
InvertedID = StringToHex(EvnoZaID).Replace("-", "-00-")
EvnoZaCode = EvnoZaCode.Replace(IDStandard, StringToHex(EvnoZaID))
EvnoZaCode = EvnoZaCode.Replace(IDStandardHex, InvertedID)
' Same for the path, except the interleaved copy uses forward slashes while the plain copy keeps
' backslashes.
Posizione = StringToHex(ValleDorPath.Replace("\", "/")).Replace("-", "-00-")
EvnoZaCode = EvnoZaCode.Replace(PosizioneStandard, StringToHex(ValleDorPath))
EvnoZaCode = EvnoZaCode.Replace(PosizioneStandardHex, Posizione)
IO.Directory.CreateDirectory(ValleDorPath & EvnoZaID)
IO.Directory.CreateDirectory(ValleDorPath & EvnoZaID & "\images")
Dim elements() As String
' textBox1 holds dash-separated hex byte pairs, written unchanged as resources.pri; an element
' that is not valid hex makes Convert.ToByte throw.
elements = textBox1.Text.Split("-"c)
Dim InvertedBinaryCode() As Byte

ReDim InvertedBinaryCode((elements.Length) - 1)
For i As Integer = 0 To elements.Length - 1
InvertedBinaryCode(i) = Convert.ToByte(elements(i), 16)
Next

WriteBytesToFile(InvertedBinaryCode, ValleDorPath & EvnoZaID & "\resources.pri")
Dim LauncherInside As String
LauncherInside = LauncherResources.Text
LauncherInside = LauncherInside.Replace("@PELLERA@", textBox3.Text)
' Quotes are doubled, the VBScript way to write a quote inside a string literal; the doubled text
' is also written back into textBox6.
textBox6.Text = textBox6.Text.Replace("""", """""")
LauncherInside = LauncherInside.Replace("@ARGS@", textBox6.Text)
' Each option fills its #@#...#@# markers with the text of the matching control, or removes them
' together with the CRLF before them so no blank line is left. Run as admin also removes the
' objShell.CurrentDirectory line.
If checkBox2.Checked = True Then
LauncherInside = LauncherInside.Replace(vbCrLf & "objShell.CurrentDirectory = strAppPath", "")
LauncherInside = LauncherInside.Replace("#@#Run as Admin1#@#", RunAsAdmin1.Text)
LauncherInside = LauncherInside.Replace("#@#Run as Admin2#@#", RunAsAdmin2.Text)
LauncherInside = LauncherInside.Replace("#@#Run as Admin3#@#", RunAsAdmin3.Text)
Else
LauncherInside = LauncherInside.Replace(vbCrLf & "#@#Run as Admin1#@#", "")
LauncherInside = LauncherInside.Replace(vbCrLf & "#@#Run as Admin2#@#", "")
LauncherInside = LauncherInside.Replace(vbCrLf & "#@#Run as Admin3#@#", "")
End If

If checkBox3.Checked = True Then
LauncherInside = LauncherInside.Replace("#@#Single Instance1#@#", SingleInstance1.Text)
LauncherInside = LauncherInside.Replace("#@#Single Instance2#@#", SingleInstance2.Text)
LauncherInside = LauncherInside.Replace("#@#Single Instance3#@#", SingleInstance3.Text)
Dim FileNameStart As Integer
' Takes the text after the last backslash: for C:\Apps\foo.exe, LastIndexOfAny gives 7, so the
' name starts at 8 and is foo.exe. With no backslash, -1 + 1 = 0 keeps the whole text.
FileNameStart = textBox3.Text.LastIndexOfAny("\")
FileNameStart = FileNameStart + 1
Dim ProgramFileName As String
ProgramFileName = textBox3.Text.Substring(FileNameStart, Len(textBox3.Text) - FileNameStart)
LauncherInside = LauncherInside.Replace("@OBLYEXE@", ProgramFileName)
LauncherInside = LauncherInside.Replace("@OBLYSINGLEINSTANCE@", ValleDorPath & "PelleraSingleInstance.exe")
' For the example above this gives foo, the program name without its extension.
LauncherInside = LauncherInside.Replace("@ARGSSINGLEINSTANCE@", System.IO.Path.GetFileNameWithoutExtension(textBox3.Text))
Else
LauncherInside = LauncherInside.Replace(vbCrLf & "#@#Single Instance1#@#", "")
LauncherInside = LauncherInside.Replace(vbCrLf & "#@#Single Instance2#@#", "")
LauncherInside = LauncherInside.Replace(vbCrLf & "#@#Single Instance3#@#", "")
End If
' These two markers are removed without the CRLF before them, unlike those above, so an empty line
' stays in the script when the option is off.
If checkBox4.Checked = True Then
LauncherInside = LauncherInside.Replace("#@#Back To Start1#@#", BackToStart1.Text)
Else
LauncherInside = LauncherInside.Replace("#@#Back To Start1#@#", "")
End If

If checkBox5.Checked = True Then
LauncherInside = LauncherInside.Replace("#@#Hide Program1#@#", HideProgram1.Text)
Else
LauncherInside = LauncherInside.Replace("#@#Hide Program1#@#", "")
End If
Dim file As System.IO.StreamWriter
' Written as UTF-16 (Encoding.Unicode); False overwrites any existing Launcher.vbs.
file = New System.IO.StreamWriter(ValleDorPath & EvnoZaID & "\Launcher.vbs", False, System.Text.Encoding.Unicode)
file.Write(LauncherInside)
file.Close()

' A resource image is saved at its own size as the large tile image.
If textBox4.Text.Contains("ValleDor: ") Then
Dim referenceName As String
referenceName = textBox4.Text
referenceName = referenceName.Replace("ValleDor: ", "")

' Resource names are "ValleDor." plus the text after the prefix.
Dim st As Stream = Me.GetType().Assembly.GetManifestResourceStream("ValleDor." & referenceName)
Dim bmp As New Bitmap(st)
bmp.Save(ValleDorPath & EvnoZaID & "\images\00000000000000000000000000000000000.png", System.Drawing.Imaging.ImageFormat.Png)
bmp.Dispose()
Else
Try
Dim BigIcon As FileInfo = New FileInfo(textBox4.Text)
Dim FileSize As Long = BigIcon.Length
' Files under 204800 bytes are first opened as a Bitmap, which throws for a file that is not a
' readable image, and then copied byte for byte.
If FileSize < 204800 Then
Dim bmp As New Bitmap(textBox4.Text)
bmp.Dispose()
IO.File.Copy(textBox4.Text, ValleDorPath & EvnoZaID & "\images\00000000000000000000000000000000000.png")
End If
Catch
	' Any failure shows an error, closes the form and returns before the shortcut is written.
	MessageBox.Show("Unable to copy the image file: " & textBox4.Text, "ValleDor", MessageBoxButtons.OK, MessageBoxIcon.Error)
Close
Return
End Try

Try
Dim BigIcon As FileInfo = New FileInfo(textBox4.Text)
Dim FileSize As Long = BigIcon.Length
' Files of 204800 bytes and more are stretched to 120 by 120 pixels without keeping the
' aspect ratio.
If FileSize >= 204800 Then
Dim bmp As New Bitmap(textBox4.Text)
Dim newW As Integer = 120
Dim newH As Integer = 120
Dim resizedBmp As New Bitmap(newW, newH)
Dim g As Graphics = Graphics.FromImage(resizedBmp)
g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
g.DrawImage(bmp, New Rectangle(0, 0, newW, newH), New Rectangle(0, 0, bmp.Width, bmp.Height), GraphicsUnit.Pixel)
g.Dispose()
bmp.Dispose()
resizedBmp.Save(ValleDorPath & EvnoZaID & "\images\00000000000000000000000000000000000.png", System.Drawing.Imaging.ImageFormat.Png)
resizedBmp.Dispose()
End If
Catch
	MessageBox.Show("Unable to copy the image file: " & textBox4.Text, "ValleDor", MessageBoxButtons.OK, MessageBoxIcon.Error)
Close
Return
End Try
End If


' The small image is saved under two names that differ by one zero. A resource image keeps its
' size; a file image is stretched to 30 by 30.
If textBox5.Text.Length > 0 Then
If textBox5.Text.Contains("ValleDor: ") Then
Dim referenceName As String
referenceName = textBox5.Text
referenceName = referenceName.Replace("ValleDor: ", "")

Dim st As Stream = Me.GetType().Assembly.GetManifestResourceStream("ValleDor." & referenceName)
Dim bmp As New Bitmap(st)

bmp.Save(ValleDorPath & EvnoZaID & "\images\EvnoZa00000000000000000.png", System.Drawing.Imaging.ImageFormat.Png)
bmp.Save(ValleDorPath & EvnoZaID & "\images\EvnoZa0000000000000000.png", System.Drawing.Imaging.ImageFormat.Png)
bmp.Dispose()
Else
	
Try
  Dim bmp As New Bitmap(textBox5.Text)
    Dim newW As Integer = 30
    Dim newH As Integer = 30
    Dim resizedBmp As New Bitmap(newW, newH)
    Dim g As Graphics = Graphics.FromImage(resizedBmp)
    g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
    g.DrawImage(bmp, New Rectangle(0, 0, newW, newH), New Rectangle(0, 0, bmp.Width, bmp.Height), GraphicsUnit.Pixel)
    g.Dispose()
    bmp.Dispose()

resizedBmp.Save(ValleDorPath & EvnoZaID & "\images\EvnoZa00000000000000000.png", System.Drawing.Imaging.ImageFormat.Png)
resizedBmp.Save(ValleDorPath & EvnoZaID & "\images\EvnoZa0000000000000000.png", System.Drawing.Imaging.ImageFormat.Png)
resizedBmp.Dispose()
Catch
	MessageBox.Show("Unable to copy the image file: " & textBox5.Text, "ValleDor", MessageBoxButtons.OK, MessageBoxIcon.Error)
Close
Return
End Try

End If
End If


' With no small image, both small files are made from the large image, stretched to 30 by 30
' whether it is a resource or a file.
If textBox5.Text = "" Then
Try
If textBox4.Text.Contains("ValleDor: ") Then
Dim referenceName As String
referenceName = textBox4.Text
referenceName = referenceName.Replace("ValleDor: ", "")

Dim st As Stream = Me.GetType().Assembly.GetManifestResourceStream("ValleDor." & referenceName)
Dim bmp As New Bitmap(st)

Dim newW As Integer = 30
Dim newH As Integer = 30
Dim resizedBmp As New Bitmap(newW, newH)
Dim g As Graphics = Graphics.FromImage(resizedBmp)
g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
g.DrawImage(bmp, New Rectangle(0, 0, newW, newH), New Rectangle(0, 0, bmp.Width, bmp.Height), GraphicsUnit.Pixel)
g.Dispose()
bmp.Dispose()
resizedBmp.Save(ValleDorPath & EvnoZaID & "\images\EvnoZa00000000000000000.png", System.Drawing.Imaging.ImageFormat.Png)
resizedBmp.Save(ValleDorPath & EvnoZaID & "\images\EvnoZa0000000000000000.png", System.Drawing.Imaging.ImageFormat.Png)
resizedBmp.Dispose()
Else
Dim bmp As New Bitmap(textBox4.Text)

Dim newW As Integer = 30
Dim newH As Integer = 30
Dim resizedBmp As New Bitmap(newW, newH)
Dim g As Graphics = Graphics.FromImage(resizedBmp)
g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
g.DrawImage(bmp, New Rectangle(0, 0, newW, newH), New Rectangle(0, 0, bmp.Width, bmp.Height), GraphicsUnit.Pixel)
g.Dispose()
bmp.Dispose()
resizedBmp.Save(ValleDorPath & EvnoZaID & "\images\EvnoZa00000000000000000.png", System.Drawing.Imaging.ImageFormat.Png)
resizedBmp.Save(ValleDorPath & EvnoZaID & "\images\EvnoZa0000000000000000.png", System.Drawing.Imaging.ImageFormat.Png)
resizedBmp.Dispose()
End If
Catch
	MessageBox.Show("Unable to copy the image file: " & textBox4.Text, "ValleDor", MessageBoxButtons.OK, MessageBoxIcon.Error)
Close
Return
End Try
End If
Dim FinalCodeSplittedProt() As String
' The finished template becomes the bytes of the .lnk file. UserTileFolder picks its folder, and a
' value other than "allusers" or "currentuser" writes no shortcut.
FinalCodeSplittedProt = EvnoZaCode.Split("-"c)
Dim InvertedBinaryCodeProt() As Byte

ReDim InvertedBinaryCodeProt((FinalCodeSplittedProt.Length) - 1)
For i As Integer = 0 To FinalCodeSplittedProt.Length - 1
    InvertedBinaryCodeProt(i) = Convert.ToByte(FinalCodeSplittedProt(i), 16)
Next
If UserTileFolder = "allusers" Then
Dim StartMenuString As String
StartMenuString = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
' Only the drive letter of Program Files is kept, e.g. "C" from C:\Program Files, to build the
' all-users Start Menu path under ProgramData.
StartMenuString = StartMenuString.Substring(0, 1)
' The shortcut is named from the tile name, "- ValleDor" and the ID, for example "Paint-
' ValleDor00000001.lnk".
WriteBytesToFile(InvertedBinaryCodeProt, StartMenuString & ":\ProgramData\Microsoft\Windows\Start Menu\" & textBox2.Text & "- ValleDor" & EvnoZaID & ".lnk")
End If
If UserTileFolder = "currentuser" Then
WriteBytesToFile(InvertedBinaryCodeProt, PelleraStartMenu & textBox2.Text & "- ValleDor" & EvnoZaID & ".lnk")
End If
If BackupFunc = "Import" Then

Else
RefreshExplorer
RefreshExplorer
End If

' Close does not leave the handler here, so the steps below still run in command-line mode.
If _isCommandLine = "si" Then
Close
End If


' CreaRisorse runs when the program path contains the ValleDor App Launcher or when Single
' Instance is checked; if both hold, it runs twice.
If textBox3.Text.Contains("ValleDor\ValleDor App Launcher.exe") Then
CreaRisorse
End If
If checkBox3.Checked = True Then
CreaRisorse
End If

' An import stops here with BackupFunc "continua", skipping the list rebuild and the toast.
If BackupFunc = "Import" Then
BackupFunc = "continua"
Return
End If
' ResizeAnim picks the follow-up for a new tile. "UnFold" only shows the toast and clears the
' fields; "Fold" also rebuilds the list with ManageTileList and turns the watchers back on.
If TaskAttuale = "Nuova Tile" And ResizeAnim = "UnFold" Then
PelleraToast("The Tile has been created")
NuovaTileClean
End If
If TaskAttuale = "Nuova Tile" And ResizeAnim = "Fold" Then
Try
watchfolder.EnableRaisingEvents = False
watchfolder2.EnableRaisingEvents = False
watchfolder3.EnableRaisingEvents = False
Catch
End Try
panel1.Visible = True
ManageTileList
PelleraToast("The Tile has been created")
NuovaTileClean
' DoEvents processes pending messages before the watchers are turned back on.
Application.DoEvents
Try
watchfolder.EnableRaisingEvents = True
watchfolder2.EnableRaisingEvents = True
watchfolder3.EnableRaisingEvents = True
Catch
End Try
End If

If TaskAttuale = "Modifica Tile" Then
Try
watchfolder.EnableRaisingEvents = False
watchfolder2.EnableRaisingEvents = False
watchfolder3.EnableRaisingEvents = False
Catch
End Try
Try
' TileListTemp is read at TileList's selected index, so the two lists must keep the same order.
' Its field at index 8 is the old shortcut path, deleted so only the new shortcut remains; a
' failed delete is ignored.
Dim PiecesTileOld As Object = Split(TileListTemp.Items.Item(TileList.SelectedIndex).ToString, ".._ValleDor.._")
IO.File.Delete(PiecesTileOld(8))
Catch
End Try
panel1.Visible = True
ManageTileList
PelleraToast("The Tile has been saved")
NuovaTileClean
Application.DoEvents
Try
watchfolder.EnableRaisingEvents = True
watchfolder2.EnableRaisingEvents = True
watchfolder3.EnableRaisingEvents = True
Catch
End Try
End If
If TaskAttuale = "Convert to Tile" And DeleteCheckbox.Checked = False Then
Try
watchfolder.EnableRaisingEvents = False
watchfolder2.EnableRaisingEvents = False
watchfolder3.EnableRaisingEvents = False
Catch
End Try
panel1.Visible = True
ManageTileList
PelleraToast("The Shortcut has been converted")
NuovaTileClean
Application.DoEvents
Try
watchfolder.EnableRaisingEvents = True
watchfolder2.EnableRaisingEvents = True
watchfolder3.EnableRaisingEvents = True
Catch
End Try
End If
If TaskAttuale = "Convert to Tile" And DeleteCheckbox.Checked = True Then
Try
watchfolder.EnableRaisingEvents = False
watchfolder2.EnableRaisingEvents = False
watchfolder3.EnableRaisingEvents = False
Catch
End Try
Try
' Same parallel-list lookup for shortcuts: the field at index 3 of ShortcutListTemp is the source
' shortcut, deleted because DeleteCheckbox is checked.
Dim PiecesTileOld As Object = Split(ShortcutListTemp.Items.Item(ShortcutList.SelectedIndex).ToString, ".._ValleDor.._")
IO.File.Delete(PiecesTileOld(3))
Catch
End Try
panel1.Visible = True
ManageTileList
PelleraToast("The Shortcut has been converted")
NuovaTileClean
Application.DoEvents
Try
watchfolder.EnableRaisingEvents = True
watchfolder2.EnableRaisingEvents = True
watchfolder3.EnableRaisingEvents = True
Catch
End Try
End If
Else
' Nothing was written; Ricorda goes back to "ok" so the next click starts its checks afresh.
Ricorda = "ok"

End If
End Sub

End Class
