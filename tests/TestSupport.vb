Imports System.Reflection

''' <summary>
''' Joins the tests to the program as it runs: the default MainForm instance, shown so that
''' MainFormLoad runs, the message pump, and a helper that answers message boxes.
''' </summary>
Public Module TestSupport
    Public ReadOnly Programma As Assembly = GetType(Global.ValleDor.MainForm).Assembly
    Public Risposte As New List(Of String)

    Private Function Forms() As Object
        Return Programma.GetType("ValleDor.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Nothing)
    End Function

    ''' <summary>The default instance of a form, as the program's own "MainForm." reaches it.</summary>
    Public Function Predefinito(Nome As String) As Form
        Dim f = Forms()
        Return f.GetType().GetProperty(Nome).GetValue(f)
    End Function

    ''' <summary>Wipes the profile's ValleDor folders, then starts a new main window.</summary>
    Public Function Avvia(Optional Argomenti As String() = Nothing) As Global.ValleDor.MainForm
        Dim f = Forms()
        f.GetType().GetProperty("MainForm").SetValue(f, Nothing)
        For Each Cartella In {Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)}
            If Directory.Exists(Cartella & "/Microsoft") Then Directory.Delete(Cartella & "/Microsoft", True)
        Next
        Risposte.Clear()
        ' The toast plays WINDIR\Media\Windows Notify System Generic.wav; Mono loads it on a thread of
        ' its own, where a missing file would end the test run, so the tests give it a silent one.
        If Environment.GetEnvironmentVariable("WINDIR") Is Nothing Then
            Dim Windows = Path.Combine(Path.GetTempPath, "ValleDorWindows")
            Directory.CreateDirectory(Windows & "/Media")
            Using w As New BinaryWriter(File.Create(Windows & "/Media/Windows Notify System Generic.wav"))
                w.Write(Text.Encoding.ASCII.GetBytes("RIFF")) : w.Write(36 + 800) : w.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
                w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(8000) : w.Write(CShort(1)) : w.Write(CShort(8))
                w.Write(Text.Encoding.ASCII.GetBytes("data")) : w.Write(800) : w.Write(Enumerable.Repeat(CByte(128), 800).ToArray())
            End Using
            Environment.SetEnvironmentVariable("WINDIR", Windows)
        End If
        Dim m As Global.ValleDor.MainForm = Predefinito("MainForm")
        m.Show()
        Attendi(300)
        Return m
    End Function

    Public Sub Attendi(Millisecondi As Integer)
        Dim Fine = DateTime.Now.AddMilliseconds(Millisecondi)
        Do While DateTime.Now < Fine
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
    End Sub

    ''' <summary>
    ''' Runs an action that may open message boxes; each is answered with Risposta and its text is
    ''' kept in Risposte.
    ''' </summary>
    Public Sub Rispondi(Risposta As DialogResult, Azione As Action)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each Aperta As Form In Application.OpenForms
                                   If Aperta.GetType().Name.Contains("MessageBox") AndAlso Aperta.Visible Then
                                       Risposte.Add(Campo(Aperta, "msgbox_text"))
                                       Aperta.DialogResult = Risposta
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            Azione()
        Finally
            t.Stop()
            t.Dispose()
        End Try
    End Sub

    ''' <summary>A private field or control of a form, as the program's own code reaches it.</summary>
    Public Function Campo(Modulo As Object, Nome As String) As Object
        Return Modulo.GetType().GetField(Nome, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Modulo)
    End Function

    ''' <summary>A small PNG in the temp folder, as a user would pick for a tile.</summary>
    Public Function ImmagineDiProva() As String
        Dim Percorso = Path.Combine(Path.GetTempPath, "ValleDorTest.png")
        If Not File.Exists(Percorso) Then
            Using b As New Bitmap(40, 40)
                b.Save(Percorso, Imaging.ImageFormat.Png)
            End Using
        End If
        Return Percorso
    End Function

    ''' <summary>Fills the form as a user would and presses Create Tile.</summary>
    Public Sub CreaTile(m As Global.ValleDor.MainForm, Nome As String, Programma As String, Optional Argomenti As String = "")
        m.textBox2.Text = Nome
        m.textBox3.Text = Programma
        m.textBox6.Text = Argomenti
        m.textBox4.Text = ImmagineDiProva()
        Rispondi(DialogResult.OK, Sub() m.Button1Click(Nothing, EventArgs.Empty))
    End Sub

    ''' <summary>The Start-menu folder of the tiles, as MainFormLoad sets it.</summary>
    Public Function MenuStart(m As Global.ValleDor.MainForm) As String
        Return Campo(m, "PelleraStartMenu")
    End Function

    Public Function LeggiHex(Percorso As String) As String
        Return BitConverter.ToString(File.ReadAllBytes(Percorso))
    End Function
End Module
