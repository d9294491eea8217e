' Declares the state of a Windows Forms window: settings and status values held as strings,
' mouse-tracking fields, three public FileSystemWatcher fields, native imports for the thread
' locale, shell change notices and reading string resources from a loaded module, and the controls
' and timers the window uses. The Dispose override releases only the designer's components
' container before handing off to the base form.
Imports System.IO
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Partial Public Class MainForm
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' With no initializers, drag starts as False and mousex and mousey start as 0 until assigned.
	''' </summary>
	Private drag As Boolean
	Private mousex As Integer
	Private mousey As Integer
	''' <summary>
	''' String fields declared without an initializer hold Nothing, not an empty string, until
	''' assigned, so reading their Length or calling members on them before assignment throws.
	''' </summary>
	Private charactersAllowed As String
	Private lastText As String
	Private HardCodedTile As String
	Private NomeVuoto As String
	Private NomePrincipaleStandard As String
	Private NomeStandard As String
	Private IDStandard As String
	Private IDStandardHex As String
	Private PosizioneStandard As String
	Private PosizioneStandardHex As String
	
	Private ColoreTileHex As String
	Private ColoreTileTextHex As String
	
	Private OblivionTeamID As String
	
	Public ValleDorPath  As String
	Private PelleraStartMenu As String
	Private Nome As String
	Private Percorso As String
	Private ProgrammaScelto As String
	Private TileScelto As String
	Private SmallTileScelto As String
	Private BrowserPredefinito As String
	Private BrowserFix As String
	''' <summary>
	''' Values such as _isCommandLine, _isAdmin and PreviewAttivo are typed String, not Boolean, so
	''' any test on them is a string comparison, and an unassigned one holds Nothing.
	''' </summary>
	Private _isCommandLine As String
	Public TaskAttuale As String
	Public _isAdmin As String
	Public PreviewAttivo As String
	Private ReqAdmin As String
	Public ToastText As String
	Public Architecture As String
	Public BackupFunc As String
	Private Permission As String
	Public AutomaticPreview As String
	Public AutomaticManager As String
	Public RandomColor As String
	Public UserTileFolder As String
	Public UserTileFolderTemp As String
	Private Ricorda As String
	Public ResizeAnim As String
	Private ValoreTrovatoReg As String
	Private _Updatelist As String
	''' <summary>
	''' GetThreadLocale returns the locale identifier of the calling thread; ExactSpelling stops the
	''' runtime from trying A or W suffixed names, and CharSet has no effect because no string is
	''' passed.
	''' </summary>
	<DllImport("kernel32", SetLastError:=True, CharSet:=CharSet.Ansi, ExactSpelling:=True, EntryPoint:="GetThreadLocale")>
	Private Shared Function GetThreadLocale() As Integer
	End Function
	''' <summary>
	''' SHChangeNotify reports an event to the shell; both item arguments are declared as Integer,
	''' so only values that fit in 32 bits can be passed through them.
	''' </summary>
	<DllImport("Shell32.dll", SetLastError:=True, CharSet:=CharSet.AnsI, ExactSpelling:=True, EntryPoint:="SHChangeNotify")>
	Private Shared Function SHChangeNotify(ByVal wEventID As Integer, ByVal uFlags As Integer, ByVal dwItem1 As Integer, ByVal dwItem2 As Integer) As Integer
	End Function

	''' <summary>
	''' These watchers are not added to components, so the Dispose override below does not dispose
	''' them.
	''' </summary>
	Public watchfolder As FileSystemWatcher
	Public watchfolder2 As FileSystemWatcher
	Public watchfolder3 As FileSystemWatcher

	''' <summary>
	''' LoadLibrary returns a module handle, or IntPtr.Zero on failure, with the reason readable
	''' through Marshal.GetLastWin32Error because SetLastError is on; VBByRefStr passes the VB
	''' string by reference.
	''' </summary>
	<DllImport("kernel32.dll", CharSet:=CharSet.Auto, SetLastError:=True)> _
	Private Shared Function LoadLibrary(<MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpLibFileName As String) As IntPtr
	End Function

	''' <summary>
	''' FreeLibrary lowers the reference count that a matching LoadLibrary raised; the module is
	''' unloaded when the count reaches zero.
	''' </summary>
	<DllImport("kernel32.dll", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
	Private Shared Function FreeLibrary(ByVal hLibModule As IntPtr) As Boolean
	End Function

	''' <summary>
	''' LoadString copies resource string uID from module hInstance into lpBuffer and returns the
	''' character count without the terminator, or 0 if the resource is missing. Because the native
	''' side writes into the VB string, it must already be at least nBufferMax characters long; with
	''' a 256-space buffer and a result of 12, only the first 12 characters hold text.
	''' </summary>
	<DllImport("user32.dll", CharSet:=CharSet.Auto, SetLastError:=True)> _
	Private Shared Function LoadString(ByVal hInstance As IntPtr, ByVal uID As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpBuffer As String, _
		ByVal nBufferMax As Integer) As Integer
	End Function


	''' <summary>
	''' Shared, so one handle is held per process and seen by every MainForm instance; it is
	''' IntPtr.Zero until assigned.
	''' </summary>
	Private Shared m_hShell32 As IntPtr
	Public WatchfolderResult As String


	Public ImageBit As Integer

	''' <summary>
	''' Designer variable used to keep track of non-visual components.
	''' </summary>
	Private components As System.ComponentModel.IContainer

	''' <summary>
	''' Disposes resources used by the form.
	''' </summary>
	''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
  Protected Overrides Sub Dispose(disposing As Boolean)
    ' disposing is True only for an explicit Dispose call; on the finalizer path managed objects
    ' may already be finalized, so they are skipped.
    If disposing Then
      ' components stays Nothing when no non-visual component was created, and this check avoids a
      ' NullReferenceException then.
      If components IsNot Nothing Then
        components.Dispose()
      End If
    End If
    ' The base call runs on both paths, so the form's own resources and window handle are released
    ' whether or not disposing is True.
    MyBase.Dispose(disposing)
  End Sub

	Private AutoRefresh As Timer
	Friend CreateTaskBarApp As Button
	''' <summary>
	''' Public, so code outside the form can start the worker or attach handlers to it.
	''' </summary>
	Public backgroundWorker1 As System.ComponentModel.BackgroundWorker
	Public pictureBox20 As PictureBox
	Public pictureBox19 As PictureBox
	Private ARM_LauncherRES As TextBox
	Private AfterLoad As Timer
	Friend BottoneBackUp As PictureBox
	Friend BottoneSettings As PictureBox
	Private HideProgram1 As TextBox
	Friend checkBox5 As CheckBox
	Private SingleInstance3 As TextBox
	Private RunAsAdmin3 As TextBox
	Private BackToStart1 As TextBox
	Private SingleInstance2 As TextBox
	Private SingleInstance1 As TextBox
	Private RunAsAdmin2 As TextBox
	Private RunAsAdmin1 As TextBox
	Private LauncherResources As TextBox
	Private PelleraSingleInstanceResources As TextBox
	''' <summary>
	''' Control fields are not created here; each is Nothing until it is constructed and assigned,
	''' and Friend ones are visible to all code in the same assembly.
	''' </summary>
	Private WinAppDefault As System.Windows.Forms.TextBox
	Public Virgoletta As System.Windows.Forms.TextBox
	Private button5 As System.Windows.Forms.Button
	Friend checkBox4 As System.Windows.Forms.CheckBox
	Friend PreviewButton As System.Windows.Forms.PictureBox
	Private textBox12 As System.Windows.Forms.TextBox
	Private WindowsAppListTemp As System.Windows.Forms.ListBox
	Friend CreateShortcutWinApp As System.Windows.Forms.Button
	Private WindowsAppList As System.Windows.Forms.ListBox
	Friend BottoneWinApp As System.Windows.Forms.PictureBox
	Friend DonateButton As System.Windows.Forms.PictureBox
	Private SpecialItemsListTemp As System.Windows.Forms.ListBox
	Private SpecialItemsList As System.Windows.Forms.ListBox
	Friend HelpLabel2 As System.Windows.Forms.Label
	Friend BtnElimina As System.Windows.Forms.PictureBox
	Friend QuickListManager As System.Windows.Forms.PictureBox
	Friend PelleraMMenu As System.Windows.Forms.Label
	Friend BConvShort As System.Windows.Forms.PictureBox
	Friend BEditTile As System.Windows.Forms.PictureBox
	Friend PelleraCPVariable As System.Windows.Forms.Label
	Friend label16 As System.Windows.Forms.Label
	Friend label15 As System.Windows.Forms.Label
	Friend pictureBox18 As System.Windows.Forms.PictureBox
	Friend pictureBox17 As System.Windows.Forms.PictureBox
	Friend pictureBox16 As System.Windows.Forms.PictureBox
	Friend pictureBox15 As System.Windows.Forms.PictureBox
	Friend button4 As System.Windows.Forms.Button
	Friend pictureBox14 As System.Windows.Forms.PictureBox
	Friend pictureBox13 As System.Windows.Forms.PictureBox
	Friend pictureBox12 As System.Windows.Forms.PictureBox
	Friend pictureBox11 As System.Windows.Forms.PictureBox
	Friend pictureBox10 As System.Windows.Forms.PictureBox
	Friend label14 As System.Windows.Forms.Label
	Friend label13 As System.Windows.Forms.Label
	Friend SmallTileImageBrowse As System.Windows.Forms.PictureBox
	Friend TileImageBrowse As System.Windows.Forms.PictureBox
	Friend BrowsePath As System.Windows.Forms.PictureBox
	Friend HelpLabel As System.Windows.Forms.Label
	Public button8 As System.Windows.Forms.Button
	Public button7 As System.Windows.Forms.Button
	Private label12 As System.Windows.Forms.Label
	Private DeleteCheckbox As System.Windows.Forms.CheckBox
	Private ShortcutListTemp As System.Windows.Forms.ListBox
	Private ShortcutList As System.Windows.Forms.ListBox
	Friend TileListTemp As System.Windows.Forms.ListBox
	Public panel1 As System.Windows.Forms.Panel
	Private Delimitatore As System.Windows.Forms.TextBox
	Public TileList As System.Windows.Forms.ListBox
	Private BottoneIndietro As System.Windows.Forms.PictureBox
	''' <summary>
	''' System.Windows.Forms.Timer raises Tick on the UI thread, so handlers for these resize timers
	''' can change control sizes without Invoke, but a long handler stalls the window.
	''' </summary>
	Private AnimResize2 As System.Windows.Forms.Timer
	Private AnimResize As System.Windows.Forms.Timer
	Friend checkBox3 As System.Windows.Forms.CheckBox
	Friend BottoneManage As System.Windows.Forms.PictureBox
	Friend BottoneRefresh As System.Windows.Forms.PictureBox
	Friend BottoneNuovo As System.Windows.Forms.PictureBox
	Friend checkBox2 As System.Windows.Forms.CheckBox
	Friend label11 As System.Windows.Forms.Label
	Friend label9 As System.Windows.Forms.Label
	Friend pictureBox9 As System.Windows.Forms.PictureBox
	Friend pictureBox8 As System.Windows.Forms.PictureBox
	Friend pictureBox7 As System.Windows.Forms.PictureBox
	Friend pictureBox6 As System.Windows.Forms.PictureBox
	Friend pictureBox3 As System.Windows.Forms.PictureBox
	Friend label6 As System.Windows.Forms.Label
	Friend button3 As System.Windows.Forms.Button
	Friend checkBox1 As System.Windows.Forms.CheckBox
	Friend pictureBox5 As System.Windows.Forms.PictureBox
	Friend pictureBox4 As System.Windows.Forms.PictureBox
	Friend pictureBox2 As System.Windows.Forms.PictureBox
	Friend pictureBox1 As System.Windows.Forms.PictureBox
	Friend label2 As System.Windows.Forms.Label
	''' <summary>
	''' Like the resize timers, Fade and FadeOut tick on the UI thread and only while Enabled is
	''' True.
	''' </summary>
	Private FadeOut As System.Windows.Forms.Timer
	Private Fade As System.Windows.Forms.Timer
	Friend button2 As System.Windows.Forms.Button
	Private textBox1 As System.Windows.Forms.TextBox
	Friend label1 As System.Windows.Forms.Label
	Friend label8 As System.Windows.Forms.Label
	Friend textBox6 As System.Windows.Forms.TextBox
	Friend label7 As System.Windows.Forms.Label
	Friend textBox5 As System.Windows.Forms.TextBox
	Friend label5 As System.Windows.Forms.Label
	Friend textBox4 As System.Windows.Forms.TextBox
	Friend label4 As System.Windows.Forms.Label
	Friend textBox3 As System.Windows.Forms.TextBox
	Friend textBox2 As System.Windows.Forms.TextBox
	Friend label3 As System.Windows.Forms.Label
	Friend button1 As System.Windows.Forms.Button
End Class
