Imports System.Drawing
Imports System.Windows.Forms

Public Partial Class CommandLineHelp

	Public Pellera_DpiX As Object
	Public Pellera_DpiY As Object
	Public Sub New()
		' The InitializeComponent() call is required for Windows Forms designer support.
		Me.InitializeComponent()

	End Sub
	Private Sub SetControls()
		Dim G As Graphics
		G = Me.CreateGraphics
		Pellera_DpiX = G.DpiX
		Pellera_DpiY = G.DpiY
		G.Dispose()

		' At 96 DPI fonts keep their designer sizes.
		If Me.Pellera_DpiX = 96 Then
			RETURN
		End If

		Dim FontSize As Object
		For Each ctrl As Control In Me.Controls
			Try
				' A comma decimal part is joined back, so 10,5 scales as 10.5.
				If ctrl.Font.Size.ToString.Contains(",") Then
					FontSize = ctrl.Font.Size
					FontSize = Split(FontSize, ",")
					FontSize = CSng(Join(FontSize, ","))
					' 12 pt at 144 DPI becomes 8, in the same style.
					ctrl.Font = New System.Drawing.Font(ctrl.Font.Name, (FontSize / Me.Pellera_DpiX) * 96, ctrl.Font.Style)
				Else
					ctrl.Font = New System.Drawing.Font(ctrl.Font.Name, (ctrl.Font.Size / Me.Pellera_DpiX) * 96, ctrl.Font.Style)
				End If
			Catch
			End Try
		Next
	End Sub
	Public Sub Button2Click(sender As Object, e As EventArgs)
		Me.Close
	End Sub
	Public Sub FadeTick(sender As Object, e As EventArgs)
		' Starting from 0, seventeen steps of 0.055 reach about 0.935 and stop.
		If Me.Opacity < 0.93 Then
			Me.Opacity += 0.055
		Else
			Fade.Enabled = false
		End If
	End Sub
	Public Sub CommandLineHelpLoad(sender As Object, e As EventArgs)
		Me.SetControls
	End Sub
End Class
