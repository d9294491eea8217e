' Shows a toast window whose text, icon and icon back colour are read from MainForm when it loads;
' it fades in, plays the Windows notify sound and fades out before closing. Load scales fonts for
' the screen DPI, fills both picture boxes, places the form at the top right of its screen and
' then starts the Fade timer. FadeTick hands over to the Fade_Out timer once the form is fully
' opaque, and Fade_OutTick closes the form. Both paint handlers draw the embedded border image on
' every repaint.
Imports System.Drawing.Drawing2D
Public Partial Class PelleraToastNotification : Inherits Form
	
	Public Pellera_DpiX ' Dpi Rendering
	Public Pellera_DpiY
	
	
	''' <summary>
	''' Scales the image file so its shorter side becomes adapt while keeping the aspect, then
	''' redraws that result into a 90x90 bitmap for pictureBox1.
	''' </summary>
	Private Sub ResizeImageWithAspect(ByVal fileName As String,ByVal outputFileName As String,ByVal adapt As Integer)
		Dim w As Integer = adapt
		Dim h As Integer = adapt
		
		Dim g As Graphics
		Dim sourceImage As Image = System.Drawing.Image.FromFile(fileName)
		Dim aspect As Single = CSng(sourceImage.Height) / CSng(sourceImage.Width)
		Dim bm As Bitmap
		
		Dim bm2 As Bitmap
		Dim g2 As Graphics
		
		' For a 400x200 file with adapt 120, aspect is 0.5, so h becomes 240; in New Bitmap(h, w)
		' h is the width and w the height, giving 240 by 120.
		If sourceImage.Height > sourceImage.Width Then
			w = System.Math.Truncate(h * aspect)
		Else
			h = System.Math.Truncate(w / aspect)
		End If
		
		Dim resizedSource As Bitmap = New Bitmap(h, w)
		
		g2 = Graphics.FromImage(resizedSource)
		g2.DrawImage(sourceImage, 0, 0, h, w)
		g2.Dispose()
		sourceImage.Dispose()
		
		bm = New Bitmap(resizedSource)
		resizedSource.Dispose()
		
		Dim height As Integer
		Dim width As Integer
		width = 90
		height = 90
		' This final draw stretches the image to a square whatever aspect was kept above.
		bm2 = New Bitmap(width, height)
		g = Graphics.FromImage(bm2)
		g.InterpolationMode = InterpolationMode.HighQualityBicubic
		g.DrawImage(bm, New Rectangle(0, 0, width, height), New Rectangle(0, 0, bm.Width, bm.Height), GraphicsUnit.Pixel)
		g.Dispose()
		bm.Dispose()
		
		pictureBox1.Image = bm2
	End Sub
	
	Public Sub FadeTick(sender As Object, e As EventArgs)
		
		' If Opacity is less than one then fade in
		If Me.Opacity < 1 Then
			' Each tick adds 0.055, so fading out starts as soon as the toast is fully shown.
			Opacity += 0.055
			
		Else
			
			' Disable Enabled so that the tick event returns
			
			Fade.Enabled = False
			
			Try
				' The sound plays in the background so the tick returns at once, and a missing
				' WINDIR or sound file is ignored.
				My.Computer.Audio.Play(System.Environment.GetEnvironmentVariable("WINDIR")+"\Media\Windows Notify System Generic.wav", AudioPlayMode.Background)
			Catch
			End Try
			
			Fade_Out.Enabled = True
			
		End If
	End Sub
	
	
	Public Sub Fade_OutTick( sender As [Object],  e As EventArgs)
		
		' Each tick sets the interval to 1 ms, so the fade out runs as fast as the timer allows.
		Fade_Out.Interval = 1
		' The form closes once Opacity is at or below 0.1, not at zero.
		If Me.Opacity > 0.1 Then
			Opacity -= 0.055
		Else
			
			Me.Close()
			
		End If
		
	End Sub
	
	Private Sub SetControls()
		
		Dim Pellera_g as System.Drawing.Graphics
		Pellera_g = me.CreateGraphics
		Pellera_DpiX = Pellera_g.DpiX
		Pellera_DpiY = Pellera_g.DpiY
		
		Pellera_g.Dispose
		' If our dpi = 96 there is no need to resize, we can use the fonts for which everything was designed.
		If Pellera_DpiX = 96 then
			Exit Sub
		End If
		Dim Pellera_Control As Control
		' Only direct children of the form are scaled, and a failure on one control keeps its font
		' while the loop goes on.
		For Each Pellera_Control In Me.Controls
			
			Dim Pellera_Value
			Try
				' With a comma decimal separator the parts are joined back, so 11,25 stays 11.25.
				' Sizes scale by 96/DpiX, so 11.25 at 120 DPI gives 9.
				If Pellera_Control.Font.Size.ToString.Contains(",") Then
					Pellera_Value = Pellera_Control.Font.Size
					Pellera_Value = split(Pellera_Value, ",")
					Pellera_Value = CSng(Join(Pellera_Value, ","))
					Pellera_Control.Font = new Drawing.Font(Pellera_Control.font.Name,(((Pellera_Value) / (Pellera_DpiX))*96), Pellera_Control.Font.Style)
				Else
					Pellera_Control.Font = new Drawing.Font(Pellera_Control.font.Name,(((Pellera_Control.Font.Size) / (Pellera_DpiX))*96), Pellera_Control.Font.Style)
				End If
				
			Catch
			End Try
			
		Next
	End Sub
	
	Sub PelleraToastNotificationLoad(sender As Object, e As EventArgs)
		
		' Fonts are scaled before any content is filled in.
		SetControls
		
		Dim myStream As System.IO.Stream
		Dim myAssembly As System.Reflection.Assembly
		myAssembly = Me.[GetType]().Assembly
		
		' Get the Stream returned from the embedded resource.
		myStream = myAssembly.GetManifestResourceStream("ValleDor.ValleDor_Small.png")
		Dim b As Bitmap
		b = New Bitmap(myStream)
		pictureBox2.BackgroundImage = b
		
		label2.Text = MainForm.ToastText
		
		Try
			' label9 text is read as an HTML colour such as #RRGGBB, and an unreadable value
			' leaves the back colour unchanged.
			pictureBox1.BackColor = ColorTranslator.FromHtml(MainForm.label9.Text)
		Catch
		End Try
		
		
		Try
			' The "ValleDor: " prefix marks a built-in embedded icon, and any other text is taken
			' as a file path. A failure leaves pictureBox1 showing its back colour.
			If MainForm.textBox4.Text.Contains("ValleDor: ") Then
				Dim Pellera_IconText As String
				Pellera_IconText = MainForm.textBox4.Text
				Pellera_IconText = Pellera_IconText.Replace("ValleDor: ","")
				' The text after the prefix is appended to the ValleDor resource namespace, and an
				' unknown name makes the Bitmap constructor fail into the Catch.
				myStream = myAssembly.GetManifestResourceStream("ValleDor." + Pellera_IconText)
				
				b = New Bitmap(myStream)
				
				pictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
				
				Dim bm As Bitmap
				Dim bm2 As Bitmap
				Dim g As Graphics
				bm = b
				
				Dim height As Integer
				Dim width As Integer
				width = 90
				height = 90
				' As in ResizeImageWithAspect, the embedded icon is redrawn into 90x90 without
				' keeping its aspect.
				bm2 = New Bitmap(width, height)
				g = Graphics.FromImage(bm2)
				g.InterpolationMode = InterpolationMode.HighQualityBicubic
				g.DrawImage(bm, New Rectangle(0, 0, width, height), New Rectangle(0, 0, bm.Width, bm.Height), GraphicsUnit.Pixel)
				g.Dispose()
				bm.Dispose()
				pictureBox1.Image = bm2
				
			Else
				' A file path is scaled with 120 as its shorter side before the 90x90 redraw.
				ResizeImageWithAspect(MainForm.textBox4.Text,"",120)
			End If
		Catch
		End Try
		
		
		Try
			Me.BackColor = ColorTranslator.FromHtml("#222222")
			
			Dim currentScreen As Screen
			
			currentScreen = Screen.FromPoint(Me.Location)
			
			' The right edge sits flush with the working area of the screen that holds the form's
			' current location, 20 px below its top.
			Me.Location = New Point(currentScreen.WorkingArea.Right - Me.Width, currentScreen.WorkingArea.Top + 20)
		Catch
		End Try
		
		
		' Fade starts last, so the fade-in begins only after content and position are set.
		Fade.Enabled = True
		
	End Sub
	
	Sub PelleraToastNotificationPaint(sender As Object, e As PaintEventArgs)
		Dim myStream As System.IO.Stream
		Dim myAssembly As System.Reflection.Assembly
		myAssembly = Me.[GetType]().Assembly
		
		
		' The border is loaded from resources again on every repaint and disposed after drawing.
		myStream = myAssembly.GetManifestResourceStream("ValleDor.ToastBorder.png")
		Dim b As Bitmap
		b = New Bitmap(myStream)
		
		e.Graphics.DrawImage(b, New Point(0,0))
		b.Dispose()
		
	End Sub
	
	
	Public Sub PictureBox1Paint(sender As Object, e As PaintEventArgs)
		Dim myStream As System.IO.Stream
		Dim myAssembly As System.Reflection.Assembly
		myAssembly = Me.[GetType]().Assembly
		
		
		myStream = myAssembly.GetManifestResourceStream("ValleDor.ToastBorder.png")
		Dim b As Bitmap
		b = New Bitmap(myStream)
		
		' Paint coordinates are relative to pictureBox1, so the same border is drawn at the
		' picture box's own top-left corner, on top of its image.
		e.Graphics.DrawImage(b, New Point(0,0))
		b.Dispose()
		
	End Sub
	
End Class
