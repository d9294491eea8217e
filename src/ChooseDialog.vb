' Small popup shown at the mouse pointer that lets the user pick between MainForm's file and
' folder actions, or reset its address box. On load it scales control fonts against the screen DPI
' and moves to the cursor, while the Fade timer raises opacity until it reaches 0.99. Buttons set
' Scelta before acting, so the Deactivate handler, which closes only while Scelta is "Nessuna",
' leaves closing to them.
Partial Public Class ChooseDialog 
	
	Private Scelta As String = "Nessuna"
	Public Pellera_DpiX As Object
	Public Pellera_DpiY As Object
	
	Public Sub New()

		' The Me.InitializeComponent call is required for Windows Forms designer support.
		Me.InitializeComponent()
	End Sub
	
    Sub ChooseDialogDeactivate(sender As Object, e As EventArgs)
		' If focus moves elsewhere before any button is pressed, the popup is dismissed; once a
		' button has set Scelta, closing is left to that button.
		IF Scelta = "Nessuna" Then
		Me.Close
        End If
	End Sub
	
	Private Sub SetControls()
		
		Dim graphicsObject As System.Drawing.Graphics
		graphicsObject = CreateGraphics
		Pellera_DpiX = graphicsObject.DpiX
		Pellera_DpiY = graphicsObject.DpiY

		
		graphicsObject.Dispose
		
		' At 96 DPI the scale factor 96 / DpiX is 1, so nothing changes; at 144 DPI a 12 point
		' font becomes 12 / 144 * 96 = 8 points.
		IF Pellera_DpiX = 96 Then
			Exit Sub
		Else
		Dim Objt As Control

		
		For Each Objt  in Controls
                      ' A control whose font cannot be rebuilt keeps its old font, and the loop
                      ' moves on to the next control.
                      Try
			' Where the decimal separator is a comma, the parts are joined back into the whole
			' size: 13,25 at 120 DPI gives 13.25 / 120 * 96 = 10.6 points.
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

    Sub FadeTick(sender As Object, e As EventArgs)
if Opacity < 0.99 Then
Opacity = Opacity + 0.055
Else
Fade.Enabled = False
End If
	End Sub
	
	Sub ChooseDialogLoad(sender As Object, e As EventArgs)
        	
        
        Call SetControls()
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = Cursor.Position
	End Sub

    Sub CloseChooseClick(sender As Object, e As EventArgs)
        Scelta = "Chiudi"
        MainForm.textBox3.Text = "http://www."
        MainForm.textBox6.Text = ""
        MainForm.textBox3.Select
        Me.Close
	End Sub
	
    Sub Button1Click(sender As Object, e As EventArgs)

        Scelta = "File"
        
        MainForm.button7.PerformClick
        
        Me.Close
        
		
	End Sub
	
    Sub Button2Click(sender As Object, e As EventArgs)

        Scelta = "Cartella"
        MainForm.button8.PerformClick
        Me.Close
	End Sub
End Class
