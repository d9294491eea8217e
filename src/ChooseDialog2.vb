' Popup shown at the mouse pointer that starts a backup import or export through BackUpDialog. On
' load it scales control fonts against the screen DPI and moves to the cursor, while the Fade
' timer raises opacity until it reaches 0.99. Button handlers set Scelta first so the Deactivate
' handler stays idle. When they proceed, they store the direction in MainForm.BackupFunc, make
' MainForm and PelleraPreview transparent, then show BackUpDialog owned by MainForm and close.
Partial Public Class ChooseDialog2
	Private Scelta As String = "Nessuna"
	Public Pellera_DpiX As Object
	Public Pellera_DpiY As Object
	
	Public Sub New()

		' The Me.InitializeComponent call is required for Windows Forms designer support.
		Me.InitializeComponent()
	End Sub
	Sub ChooseDialog2Deactivate(sender As Object, e As EventArgs)
		IF Scelta = "Nessuna" Then
		Me.Close
		End If
	End Sub
	
	Sub FadeTick(sender As Object, e As EventArgs)
	if Opacity < 0.99 Then
Opacity = Opacity + 0.055
Else
Fade.Enabled = False
End If
	End Sub
	
	Sub ChooseDialog2Load(sender As Object, e As EventArgs)
		Call SetControls()
		Me.StartPosition = FormStartPosition.Manual
		Me.Location = Cursor.Position
	End Sub
	Private Sub SetControls()
		
		Dim graphicsObject As System.Drawing.Graphics
		graphicsObject = CreateGraphics
		Pellera_DpiX = graphicsObject.DpiX
		Pellera_DpiY = graphicsObject.DpiY

		
		graphicsObject.Dispose
		
		IF Pellera_DpiX = 96 Then
			Exit Sub
		Else
		Dim Objt As Control

		
		For Each Objt  in Controls
		Try
			' Sizes whose text contains a comma go through the Split, Join and CSng path; all
			' other sizes are scaled directly.
			If Objt.Font.Size.ToString.Contains(",") Then
				  
                          Dim Font_Size As Object = Objt.Font.Size
                          Font_Size = Split(Font_Size, ",")
                          Font_Size = CSng(Join(Font_Size, ","))
                          
                            Objt.Font = New System.Drawing.Font(Objt.Font.Name, ((Font_Size / Pellera_DpiX) * 96), Objt.Font.Style)
                          
			Else
                              Objt.Font = New System.Drawing.Font(Objt.Font.Name, ((Objt.Font.Size / Pellera_DpiX) * 96), Objt.Font.Style)
                          
			End If
		Catch
		End Try 
		Next
		End If
		
	End Sub
    Sub Button1Click(sender As Object, e As EventArgs)

		Scelta = "Importa"
        MainForm.BackupFunc = "Import"
        MainForm.Opacity = 0
        ' Any error while changing PelleraPreview is ignored, so BackUpDialog still opens.
        Try
        PelleraPreview.Opacity = 0
        Catch
        End Try
        Me.Hide
        BackUpDialog.Show(MainForm)
        Me.Close
        Scelta = "Nessuna"
	End Sub
	
    Sub Button2Click(sender As Object, e As EventArgs)

		Scelta = "Esporta"
		' Export needs at least one item in TileListTemp. With none, the user is warned and the
		' popup stays open, and Scelta goes back to "Nessuna" so a later loss of focus closes it.
		IF MainForm.TileListTemp.Items.Count = 0 Then
		MsgBox("You need to create at least 1 tile in order to use this function",MsgBoxStyle.Critical + MsgBoxStyle.OkOnly,"ValleDor")
		Else
		MainForm.BackupFunc = "Export"
		MainForm.Opacity = 0
		Try
		PelleraPreview.Opacity = 0
		Catch
		End Try
        Me.Hide
		BackUpDialog.Show(MainForm)
		Me.Close
		Scelta = "Nessuna"
		End If
		Scelta = "Nessuna"
    End Sub
End Class
