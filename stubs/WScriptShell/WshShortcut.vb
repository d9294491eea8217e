' Stand-in for Mono of the WshShortcut object that Windows Script Host's WScript.Shell gives from
' CreateShortcut. It reads and writes real shell link (.lnk) files as the open MS-SHLLINK
' specification lays them out: the header, the LinkInfo's local base path, the StringData and
' the terminal block. A link target ID list is skipped when reading and not written.
Imports System.IO
Imports System.Text

Public Class WshShortcut
    ' LinkFlags bits.
    Private Const HasLinkTargetIDList As Integer = &H1
    Private Const HasLinkInfo As Integer = &H2
    Private Const HasName As Integer = &H4
    Private Const HasRelativePath As Integer = &H8
    Private Const HasWorkingDir As Integer = &H10
    Private Const HasArguments As Integer = &H20
    Private Const HasIconLocation As Integer = &H40
    Private Const IsUnicode As Integer = &H80

    Private Shared ReadOnly LinkCLSID As Byte() = New Guid("00021401-0000-0000-C000-000000000046").ToByteArray

    Public ReadOnly Property FullName As String
    Public Property TargetPath As String = ""
    Public Property Arguments As String = ""
    Public Property WorkingDirectory As String = ""
    Public Property Description As String = ""
    Public Property WindowStyle As Integer = 1

    Private IconPath As String = ""
    Private IconIndex As Integer = 0

    ' "path,index" as WSH gives and takes it; a path without index takes index 0.
    Public Property IconLocation As String
        Get
            Return IconPath & "," & IconIndex
        End Get
        Set(ByVal Valore As String)
            Dim Virgola As Integer = Valore.LastIndexOf(",")
            If Virgola >= 0 AndAlso Integer.TryParse(Valore.Substring(Virgola + 1).Trim, IconIndex) Then
                IconPath = Valore.Substring(0, Virgola)
            Else
                IconPath = Valore
                IconIndex = 0
            End If
        End Set
    End Property

    Public Sub New(ByVal Percorso As String)
        FullName = Percorso
        If File.Exists(Percorso) Then Leggi(File.ReadAllBytes(Percorso))
    End Sub

    Private Sub Leggi(ByVal b As Byte())
        Dim Flags As Integer = BitConverter.ToInt32(b, 20)
        IconIndex = BitConverter.ToInt32(b, 56)
        WindowStyle = BitConverter.ToInt32(b, 60)
        Dim p As Integer = BitConverter.ToInt32(b, 0)
        If (Flags And HasLinkTargetIDList) <> 0 Then p += 2 + BitConverter.ToUInt16(b, p)
        If (Flags And HasLinkInfo) <> 0 Then
            Dim HeaderSize As Integer = BitConverter.ToInt32(b, p + 4)
            If (BitConverter.ToInt32(b, p + 8) And 1) <> 0 Then
                If HeaderSize >= &H24 AndAlso BitConverter.ToInt32(b, p + 28) <> 0 Then
                    TargetPath = Stringa(b, p + BitConverter.ToInt32(b, p + 28), True) & Stringa(b, p + BitConverter.ToInt32(b, p + 32), True)
                Else
                    TargetPath = Stringa(b, p + BitConverter.ToInt32(b, p + 16), False) & Stringa(b, p + BitConverter.ToInt32(b, p + 24), False)
                End If
            End If
            p += BitConverter.ToInt32(b, p)
        End If
        Dim Unicode As Boolean = (Flags And IsUnicode) <> 0
        If (Flags And HasName) <> 0 Then Description = Dato(b, p, Unicode)
        If (Flags And HasRelativePath) <> 0 Then Dato(b, p, Unicode)
        If (Flags And HasWorkingDir) <> 0 Then WorkingDirectory = Dato(b, p, Unicode)
        If (Flags And HasArguments) <> 0 Then Arguments = Dato(b, p, Unicode)
        If (Flags And HasIconLocation) <> 0 Then IconPath = Dato(b, p, Unicode)
    End Sub

    ' A NULL-terminated string at that offset, UTF-16 or in the system code page.
    Private Function Stringa(ByVal b As Byte(), ByVal Inizio As Integer, ByVal Unicode As Boolean) As String
        Dim Fine As Integer = Inizio
        If Unicode Then
            Do While BitConverter.ToUInt16(b, Fine) <> 0
                Fine += 2
            Loop
            Return Encoding.Unicode.GetString(b, Inizio, Fine - Inizio)
        End If
        Do While b(Fine) <> 0
            Fine += 1
        Loop
        Return Encoding.Default.GetString(b, Inizio, Fine - Inizio)
    End Function

    ' A StringData structure (CountCharacters, then the characters) at p; p moves past it.
    Private Function Dato(ByVal b As Byte(), ByRef p As Integer, ByVal Unicode As Boolean) As String
        Dim Caratteri As Integer = BitConverter.ToUInt16(b, p)
        p += 2
        If Unicode Then
            p += Caratteri * 2
            Return Encoding.Unicode.GetString(b, p - Caratteri * 2, Caratteri * 2)
        End If
        p += Caratteri
        Return Encoding.Default.GetString(b, p - Caratteri, Caratteri)
    End Function

    Public Sub Save()
        Dim Flags As Integer = IsUnicode
        If TargetPath <> "" Then Flags = Flags Or HasLinkInfo
        If Description <> "" Then Flags = Flags Or HasName
        If WorkingDirectory <> "" Then Flags = Flags Or HasWorkingDir
        If Arguments <> "" Then Flags = Flags Or HasArguments
        If IconPath <> "" Then Flags = Flags Or HasIconLocation

        Dim m As New MemoryStream
        Dim w As New BinaryWriter(m)
        ' ShellLinkHeader: size, CLSID, flags, attributes, three FILETIMEs, file size, icon index,
        ' show command, hot key and the reserved fields.
        w.Write(&H4C)
        w.Write(LinkCLSID)
        w.Write(Flags)
        w.Write(0)
        w.Write(New Byte(23) {})
        w.Write(0)
        w.Write(IconIndex)
        w.Write(WindowStyle)
        w.Write(New Byte(11) {})

        If TargetPath <> "" Then
            ' LinkInfo with VolumeIDAndLocalBasePath: a 0x24-byte header, a VolumeID for a fixed
            ' drive with an empty label, the local base path in the system code page, an empty
            ' common path suffix, then both paths again as UTF-16.
            Dim Ansi As Byte() = Encoding.Default.GetBytes(TargetPath & vbNullChar)
            Dim Wide As Byte() = Encoding.Unicode.GetBytes(TargetPath & vbNullChar)
            Dim Volume As Byte() = {&H11, 0, 0, 0, 3, 0, 0, 0, 0, 0, 0, 0, &H10, 0, 0, 0, 0}
            Dim Base As Integer = &H24 + Volume.Length
            Dim Suffisso As Integer = Base + Ansi.Length
            Dim BaseWide As Integer = Suffisso + 1
            Dim SuffissoWide As Integer = BaseWide + Wide.Length
            w.Write(SuffissoWide + 2)
            w.Write(&H24)
            w.Write(1)
            w.Write(&H24)
            w.Write(Base)
            w.Write(0)
            w.Write(Suffisso)
            w.Write(BaseWide)
            w.Write(SuffissoWide)
            w.Write(Volume)
            w.Write(Ansi)
            w.Write(CByte(0))
            w.Write(Wide)
            w.Write(CShort(0))
        End If

        For Each Testo As String In {Description, WorkingDirectory, Arguments, IconPath}
            If Testo <> "" Then
                w.Write(CShort(Testo.Length))
                w.Write(Encoding.Unicode.GetBytes(Testo))
            End If
        Next
        ' TerminalBlock of the ExtraData.
        w.Write(0)
        w.Flush()
        File.WriteAllBytes(FullName, m.ToArray)
    End Sub
End Class
