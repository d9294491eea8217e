' A popup form for picking one color, which it reads from and writes back to MainForm as "#RRGGBB"
' text in label9 when MainForm.PelleraCPVariable reads "Tile", or in label14 when it reads "Text".
' Clicking or dragging on pictureBox1 sets the back color of the shade strip pictureBox2. Clicking
' or dragging on pictureBox2 samples its rendered pixel into the red, green, blue and hex boxes
' and into the preview pictureBox4. The four text boxes filter their input and rebuild each other
' from pictureBox4's current color, so pictureBox4 holds the working color. button3 copies that
' color back to MainForm and closes the form, which also closes itself when it loses focus.
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms

Public Partial Class PelleraThemedColorPicker
	''' <summary>
	''' Untyped fields that hold the horizontal and vertical DPI read by SetControls; only the
	''' horizontal value is used for scaling.
	''' </summary>
	Public Pellera_DpiX
	Public Pellera_DpiY
	Public Sub New()
		InitializeComponent()
	End Sub
	''' <summary>
	''' The characters kept by the red, green and blue boxes.
	''' </summary>
	Private charactersAllowed As String = "0123456789"
	Dim lastText As String = String.Empty
	''' <summary>
	''' The characters kept by the hex box textBox4; both cases are accepted and later shown in
	''' upper case.
	''' </summary>
	Private charactersAllowed2 As String = "abcdefABCDEF1234567890"
	''' <summary>
	''' Formats each channel as hex and pads it to two digits, so (255, 8, 0) gives "FF", "08" and
	''' "00", joined as "#FF0800". Callers also pass text box strings, which are converted to
	''' Integer at the call.
	''' </summary>
	Function ConvertRGBToHTMLColor(ByVal iRedColor As Integer, ByVal iGreenColor As Integer, ByVal iBlueColor As Integer) As String
 
 
		Try
			Dim sHexBlue As String
			Dim sHexGreen As String
			Dim sHexRed As String = iRedColor.ToString("X")
			If sHexRed.Length < 2 Then
 
				sHexRed = "0" & sHexRed
 
			End If
			sHexGreen = iGreenColor.ToString("X")
			If sHexGreen.Length < 2 Then
 
				sHexGreen = "0" & sHexGreen
 
			End If
			sHexBlue = iBlueColor.ToString("X")
			If sHexBlue.Length < 2 Then
 
				sHexBlue = "0" & sHexBlue
 
			End If
			' Assigning to the function name sets the value that is returned.
			ConvertRGBToHTMLColor = "#" & sHexRed & sHexGreen & sHexBlue
 
		Catch
		End Try
	End Function
	''' <summary>
	''' Timer handler that raises Opacity by 0.055 per tick until it reaches 1, then stops the Fade
	''' timer; starting from 0 this takes 19 ticks.
	''' </summary>
	Sub FadeTick(ByVal sender As Object, ByVal e As EventArgs)
		If Not Me.Opacity >= 1 Then
			Me.Opacity = Me.Opacity + 0.055
		Else
			Fade.Enabled = False
		End If
		
	End Sub
	''' <summary>
	''' Closing on Deactivate makes the form act as a popup: clicking any other window discards the
	''' current pick without writing it back.
	''' </summary>
	Sub PelleraThemedColorPickerDeactivate(ByVal sender As Object, ByVal e As EventArgs)
		Try
			Me.Close()
		Catch
		End Try
	End Sub
	''' <summary>
	''' Reads the screen DPI, then rescales the font of each control in Me.Controls by 96 / DpiX, so
	''' a 9 pt font becomes 7.2 pt at 120 DPI. Controls nested inside containers are not visited.
	''' </summary>
	Private Sub SetControls()
		Dim g As System.Drawing.Graphics = Me.CreateGraphics()
		Pellera_DpiX = g.DpiX
		Pellera_DpiY = g.DpiY
		' The Graphics from CreateGraphics is only needed for the two DPI values, so it is
		' released at once.
		g.Dispose()
		' At 96 DPI the ratio is 1, so the loop is skipped.
		If Pellera_DpiX = 96 Then
			'Do nothing, screen is at 96 DPI (100%)
			Exit Sub
		End If
		Dim cntrl As Control
		Dim fontsize
		For Each cntrl In Me.Controls
			Try
				' Where the size prints with a comma decimal separator, the parts are joined back
				' into the whole size: 8,25 stays 8.25, which is 6.6 at 120 DPI.
				If (cntrl.Font.Size.ToString().Contains(",")) Then
					fontsize = cntrl.Font.Size
					fontsize = Split(fontsize, ",")
					fontsize = CSng(Join(fontsize, ","))
					cntrl.Font = New Font(cntrl.Font.Name, fontsize / Pellera_DpiX * 96, cntrl.Font.Style)
				Else
					cntrl.Font = New Font(cntrl.Font.Name, cntrl.Font.Size / Pellera_DpiX * 96, cntrl.Font.Style)
				End If
			Catch
			End Try
		Next
		
	End Sub
	''' <summary>
	''' Fonts are scaled first, then the form is seeded from whichever MainForm label matches the
	''' mode. The two modes sit in separate Try blocks, so a parse failure in one does not skip the
	''' other, and only the block whose text matches runs.
	''' </summary>
	Sub PelleraThemedColorPickerLoad(ByVal sender As Object, ByVal e As EventArgs)
		SetControls()
		Try
			If MainForm.PelleraCPVariable.Text = "Tile" Then
				pictureBox2.BackColor = ColorTranslator.FromHtml(MainForm.label9.Text)
				' pictureBox4 is set before the text boxes, because each box's TextChanged handler
				' rebuilds the other channels from pictureBox4.
				pictureBox4.BackColor = ColorTranslator.FromHtml(MainForm.label9.Text)
				Dim color As Color = pictureBox4.BackColor
				Dim red As Integer = color.R
				Dim green As Integer = color.G
				Dim blue As Integer = color.B
				textBox1.Text = red
				textBox2.Text = green
				textBox3.Text = blue
				' The "#" is removed because textBox4 holds only the six hex digits.
				textBox4.Text = ConvertRGBToHTMLColor(red, green, blue).Replace("#", "")
				textBox1.BackColor = ColorTranslator.FromHtml("#222222")
				textBox2.BackColor = ColorTranslator.FromHtml("#222222")
				textBox3.BackColor = ColorTranslator.FromHtml("#222222")
				textBox4.BackColor = ColorTranslator.FromHtml("#222222")
			SetStyle(ControlStyles.UserPaint, True)
			SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
			SetStyle(ControlStyles.AllPaintingInWmPaint, True)
				' Manual placement puts the form's top-left corner at the mouse cursor.
				Me.StartPosition = FormStartPosition.Manual
				Me.Location = Cursor.Position
				button3.Select()
			End If
		Catch
		End Try
		Try
			If MainForm.PelleraCPVariable.Text = "Text" Then
				pictureBox2.BackColor = ColorTranslator.FromHtml(MainForm.label14.Text)
				pictureBox4.BackColor = ColorTranslator.FromHtml(MainForm.label14.Text)
				Dim color As Color = pictureBox4.BackColor
				Dim red As Integer = color.R
				Dim green As Integer = color.G
				Dim blue As Integer = color.B
				textBox1.Text = red
				textBox2.Text = green
				textBox3.Text = blue
				textBox4.Text = ConvertRGBToHTMLColor(red, green, blue).Replace("#", "")
				textBox1.BackColor = ColorTranslator.FromHtml("#222222")
				textBox2.BackColor = ColorTranslator.FromHtml("#222222")
				textBox3.BackColor = ColorTranslator.FromHtml("#222222")
				textBox4.BackColor = ColorTranslator.FromHtml("#222222")
			SetStyle(ControlStyles.UserPaint, True)
			SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
			SetStyle(ControlStyles.AllPaintingInWmPaint, True)
				Me.StartPosition = FormStartPosition.Manual
				Me.Location = Cursor.Position
				button3.Select()
			End If
		Catch
		End Try
	End Sub
	''' <summary>
	''' Takes the pixel under the click straight from pictureBox1's bitmap, so the control and
	''' bitmap coordinates must match. A click outside the bitmap throws and is ignored by the
	''' Catch.
	''' </summary>
	Sub PictureBox1Click(ByVal sender As Object, ByVal e As MouseEventArgs)
		Try
			Dim source As Bitmap = Me.pictureBox1.Image
			Dim color As Color = source.GetPixel(e.X, e.Y)
			Dim red, green, blue
			' Color.ToString gives text like "Color [A=255, R=12, G=34, B=56]". Splitting on "R="
			' and then on "," leaves "12"; green is taken the same way, and blue ends at "]"
			' instead of ",".
			red = Split(color.ToString, "R=")
			red = Split(red(1), ",")
			red = red(0)
			green = Split(color.ToString, "G=")
			green = Split(green(1), ",")
			green = green(0)
			blue = Split(color.ToString, "B=")
			blue = Split(blue(1), "]")
			blue = blue(0)
			' A fresh gradient bitmap is loaded from the embedded resource on every call. The
			' previous image is disposed only after the new one is assigned, so the box never
			' shows a disposed image.
			Dim stream As Stream = Me.GetType().Assembly.GetManifestResourceStream("ValleDor.PelleraCpGrad.png")
			Dim Gradient As New Bitmap(stream)
			Dim oldImage As Image = pictureBox2.Image
			pictureBox2.Image = Gradient
			If oldImage IsNot Nothing Then oldImage.Dispose()
			' The picked color becomes pictureBox2's BackColor, which is painted behind the
			' gradient image.
			pictureBox2.BackColor = ColorTranslator.FromHtml(ConvertRGBToHTMLColor(red, green, blue))
		Catch
		End Try
	End Sub
	''' <summary>
	''' The same sampling as the click handler, but it runs only while the left button is held, so
	''' dragging sweeps the color. Moves outside the bitmap throw and are ignored.
	''' </summary>
	Sub PictureBox1MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
		If e.Button = MouseButtons.Left Then
			Try
				Dim source As Bitmap = Me.pictureBox1.Image
				Dim color As Color = source.GetPixel(e.X, e.Y)
				Dim red, green, blue
				red = Split(color.ToString, "R=")
				red = Split(red(1), ",")
				red = red(0)
				green = Split(color.ToString, "G=")
				green = Split(green(1), ",")
				green = green(0)
				blue = Split(color.ToString, "B=")
				blue = Split(blue(1), "]")
				blue = blue(0)
				Dim stream As Stream = Me.GetType().Assembly.GetManifestResourceStream("ValleDor.PelleraCpGrad.png")
				Dim Gradient As New Bitmap(stream)
				Dim oldImage As Image = pictureBox2.Image
				pictureBox2.Image = Gradient
				If oldImage IsNot Nothing Then oldImage.Dispose()
				pictureBox2.BackColor = ColorTranslator.FromHtml(ConvertRGBToHTMLColor(red, green, blue))
			Catch
			End Try
		Else
		
		End If
	End Sub
	''' <summary>
	''' Renders pictureBox2 as it appears on screen, back color and gradient together, into a new
	''' bitmap and makes that its Image. GetPixel then returns the blended color rather than the raw
	''' gradient pixel.
	''' </summary>
	Sub PictureBox2Click(ByVal sender As Object, ByVal e As MouseEventArgs)
		Try
			Dim Snapshot As New Bitmap(pictureBox2.Width, pictureBox2.Height)
			pictureBox2.DrawToBitmap(Snapshot, pictureBox2.ClientRectangle)
			Dim oldImage As Image = pictureBox2.Image
			pictureBox2.Image = Snapshot
			If oldImage IsNot Nothing Then oldImage.Dispose()
			Dim source As Bitmap = pictureBox2.Image
			Dim color As Color = source.GetPixel(e.X, e.Y)
			Dim red, green, blue
			red = Split(color.ToString, "R=")
			red = Split(red(1), ",")
			red = red(0)
			' Each assignment raises that box's TextChanged handler, which rebuilds pictureBox4
			' from its current color with one channel replaced. Setting red, then green, then blue
			' leaves the full picked color in place, and the last line sets it directly once more.
			textBox1.Text = red
			green = Split(color.ToString, "G=")
			green = Split(green(1), ",")
			green = green(0)
			textBox2.Text = green
			blue = Split(color.ToString, "B=")
			blue = Split(blue(1), "]")
			blue = blue(0)
			textBox3.Text = blue
			textBox4.Text = ConvertRGBToHTMLColor(red, green, blue).Replace("#", "")
			pictureBox4.BackColor = ColorTranslator.FromHtml(ConvertRGBToHTMLColor(red, green, blue))
		Catch
		End Try
	End Sub
	''' <summary>
	''' The drag version of the pictureBox2 click: it samples only while the left button is held.
	''' </summary>
	Sub PictureBox2MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		If e.Button = MouseButtons.Left Then
			Try
				Dim Snapshot As New Bitmap(pictureBox2.Width, pictureBox2.Height)
				pictureBox2.DrawToBitmap(Snapshot, pictureBox2.ClientRectangle)
				Dim oldImage As Image = pictureBox2.Image
				pictureBox2.Image = Snapshot
				If oldImage IsNot Nothing Then oldImage.Dispose()
				Dim source As Bitmap = pictureBox2.Image
				Dim color As Color = source.GetPixel(e.X, e.Y)
				Dim red, green, blue
				red = Split(color.ToString, "R=")
				red = Split(red(1), ",")
				red = red(0)
				textBox1.Text = red
				green = Split(color.ToString, "G=")
				green = Split(green(1), ",")
				green = green(0)
				textBox2.Text = green
				blue = Split(color.ToString, "B=")
				blue = Split(blue(1), "]")
				blue = blue(0)
				textBox3.Text = blue
				textBox4.Text = ConvertRGBToHTMLColor(red, green, blue).Replace("#", "")
				pictureBox4.BackColor = ColorTranslator.FromHtml(ConvertRGBToHTMLColor(red, green, blue))
			Catch
			End Try
		Else
		
		End If
	End Sub
	''' <summary>
	''' Removes every character that is not a digit. If any were removed, the caret moves back one
	''' place, on the assumption that one character was typed. It then forces the value into 0 to
	''' 255 and applies it as the red channel.
	''' </summary>
	Sub TextBox1TextChanged(ByVal sender As Object, ByVal e As EventArgs)
		Dim s As String = textBox1.Text
		Dim k As Integer = textBox1.SelectionStart
		Dim changed As Boolean = False
		Dim index As Integer
		For index = 0 To textBox1.Text.Length - 1
			Dim c As String = textBox1.Text.Substring(index, 1)
			If Not charactersAllowed.Contains(c) Then
				s = s.Replace(c, String.Empty)
				changed = True
			End If
		Next
		textBox1.Text = s
		If changed = False Then
			textBox1.Select(k, 0)
		Else
			textBox1.Select(k - 1, 0)
		End If
		If textBox1.Text = "" Then
			textBox1.Text = "0"
		End If
		' The text is compared with 255 as a number, so "300" is replaced by "255". No lower clamp
		' is needed because the filter has already removed "-".
		If textBox1.Text > 255 Then
			textBox1.Text = "255"
		End If
		Try
			
			' Green and blue come from pictureBox4, so red is the only channel this box changes.
			' The other boxes are rewritten to match, and both picture boxes and the hex box take
			' the new color.
			Dim color As Color = pictureBox4.BackColor
			Dim red As Integer = color.R
			Dim green As Integer = color.G
			Dim blue As Integer = color.B
			textBox2.Text = green
			textBox3.Text = blue
			pictureBox4.BackColor = ColorTranslator.FromHtml(ConvertRGBToHTMLColor(textBox1.Text, green, blue))
			pictureBox2.BackColor = ColorTranslator.FromHtml(ConvertRGBToHTMLColor(textBox1.Text, green, blue))
			textBox4.Text = ConvertRGBToHTMLColor(textBox1.Text, green, blue).Replace("#", "")
		Catch
		End Try
	End Sub
	''' <summary>
	''' Same filter, clamp and rebuild as the red box, applied to the green channel; red and blue
	''' are kept from pictureBox4.
	''' </summary>
	Sub TextBox2TextChanged(ByVal sender As Object, ByVal e As EventArgs)
		Dim s As String = textBox2.Text
		Dim k As Integer = textBox2.SelectionStart
		Dim changed As Boolean = False
		Dim index As Integer
		For index = 0 To textBox2.Text.Length - 1
			Dim c As String = textBox2.Text.Substring(index, 1)
			If Not charactersAllowed.Contains(c) Then
				s = s.Replace(c, String.Empty)
				changed = True
			End If
		Next
		textBox2.Text = s
		If changed = False Then
			textBox2.Select(k, 0)
		Else
			textBox2.Select(k - 1, 0)
		End If
		If textBox2.Text = "" Then
			textBox2.Text = "0"
		End If
		If textBox2.Text > 255 Then
			textBox2.Text = "255"
		End If
		Try
			
			Dim color As Color = pictureBox4.BackColor
			Dim red As Integer = color.R
			Dim green As Integer = color.G
			Dim blue As Integer = color.B
			textBox1.Text = red
			textBox3.Text = blue
			pictureBox4.BackColor = ColorTranslator.FromHtml(ConvertRGBToHTMLColor(red, textBox2.Text, blue))
			pictureBox2.BackColor = ColorTranslator.FromHtml(ConvertRGBToHTMLColor(red, textBox2.Text, blue))
			textBox4.Text = ConvertRGBToHTMLColor(red, textBox2.Text, blue).Replace("#", "")
		Catch
		End Try
	End Sub
	''' <summary>
	''' Same filter, clamp and rebuild applied to the blue channel; red and green are kept from
	''' pictureBox4.
	''' </summary>
	Sub TextBox3TextChanged(ByVal sender As Object, ByVal e As EventArgs)
		Dim s As String = textBox3.Text
		Dim k As Integer = textBox3.SelectionStart
		Dim changed As Boolean = False
		Dim index As Integer
		For index = 0 To textBox3.Text.Length - 1
			Dim c As String = textBox3.Text.Substring(index, 1)
			If Not charactersAllowed.Contains(c) Then
				s = s.Replace(c, String.Empty)
				changed = True
			End If
		Next
		textBox3.Text = s
		If changed = False Then
			textBox3.Select(k, 0)
		Else
			textBox3.Select(k - 1, 0)
		End If
		If textBox3.Text = "" Then
			textBox3.Text = "0"
		End If
		If textBox3.Text > 255 Then
			textBox3.Text = "255"
		End If
		Try
			
			Dim color As Color = pictureBox4.BackColor
			Dim red As Integer = color.R
			Dim green As Integer = color.G
			Dim blue As Integer = color.B
			textBox1.Text = red
			textBox2.Text = green
			pictureBox4.BackColor = ColorTranslator.FromHtml(ConvertRGBToHTMLColor(red, green, textBox3.Text))
			pictureBox2.BackColor = ColorTranslator.FromHtml(ConvertRGBToHTMLColor(red, green, textBox3.Text))
			textBox4.Text = ConvertRGBToHTMLColor(red, green, textBox3.Text).Replace("#", "")
		Catch
		End Try
	End Sub
	''' <summary>
	''' Keeps only hex digits and treats an empty box as "FFFFFF". The color is applied only when
	''' exactly six digits are present, so partial input leaves the color unchanged.
	''' </summary>
	Sub TextBox4TextChanged(ByVal sender As Object, ByVal e As EventArgs)
		Dim s As String = textBox4.Text
		Dim k As Integer = textBox4.SelectionStart
		Dim changed As Boolean = False
		Dim index As Integer
		For index = 0 To textBox4.Text.Length - 1
			Dim c As String = textBox4.Text.Substring(index, 1)
			If Not charactersAllowed2.Contains(c) Then
				s = s.Replace(c, String.Empty)
				changed = True
			End If
		Next
		textBox4.Text = s
		If changed = False Then
			textBox4.Select(k, 0)
		Else
			textBox4.Select(k - 1, 0)
		End If
		If textBox4.Text = "" Then
			textBox4.Text = "FFFFFF"
		End If
		If textBox4.Text.Length = 6 Then
			Try
				pictureBox4.BackColor = ColorTranslator.FromHtml("#" & textBox4.Text)
				Dim color As Color = pictureBox4.BackColor
				Dim red As Integer = color.R
				Dim green As Integer = color.G
				Dim blue As Integer = color.B
				textBox1.Text = red
				textBox2.Text = green
				textBox3.Text = blue
				' The color is passed back through R, G and B to normalize the text, so "ff8000"
				' is rewritten as "FF8000".
				pictureBox4.BackColor = ColorTranslator.FromHtml(ConvertRGBToHTMLColor(red, green, blue))
				pictureBox2.BackColor = ColorTranslator.FromHtml(ConvertRGBToHTMLColor(red, green, blue))
				textBox4.Text = ConvertRGBToHTMLColor(red, green, blue).Replace("#", "")
			Catch
			End Try
		End If
	End Sub
	''' <summary>
	''' Writes pictureBox4's color as "#RRGGBB" to the MainForm label for the current mode, sets
	''' that mode's nine MainForm picture boxes to FixedSingle borders, and closes the form.
	''' </summary>
	Sub Button3Click(ByVal sender As Object, ByVal e As EventArgs)
		'Start Tile
		Try
			If MainForm.PelleraCPVariable.Text = "Tile" Then
				Dim color As Color = pictureBox4.BackColor
				Dim red As Integer = color.R
				Dim green As Integer = color.G
				Dim blue As Integer = color.B
				MainForm.label9.Text = ConvertRGBToHTMLColor(red, green, blue)
MainForm.pictureBox1.BorderStyle = BorderStyle.FixedSingle
MainForm.pictureBox2.BorderStyle = BorderStyle.FixedSingle
MainForm.pictureBox3.BorderStyle = BorderStyle.FixedSingle
MainForm.pictureBox4.BorderStyle = BorderStyle.FixedSingle
MainForm.pictureBox5.BorderStyle = BorderStyle.FixedSingle
MainForm.pictureBox6.BorderStyle = BorderStyle.FixedSingle
MainForm.pictureBox7.BorderStyle = BorderStyle.FixedSingle
MainForm.pictureBox8.BorderStyle = BorderStyle.FixedSingle
MainForm.pictureBox9.BorderStyle = BorderStyle.FixedSingle
				Me.Close()
			End If
		Catch
		End Try
		'Start Text
		Try
			' This is checked even after the Tile block has closed the form, but the mode text
			' matches only one of the two values, so at most one label is written.
			If MainForm.PelleraCPVariable.Text = "Text" Then
				Dim color As Color = pictureBox4.BackColor
				Dim red As Integer = color.R
				Dim green As Integer = color.G
				Dim blue As Integer = color.B
				MainForm.label14.Text = ConvertRGBToHTMLColor(red, green, blue)
MainForm.pictureBox18.BorderStyle = BorderStyle.FixedSingle
MainForm.pictureBox17.BorderStyle = BorderStyle.FixedSingle
MainForm.pictureBox16.BorderStyle = BorderStyle.FixedSingle
MainForm.pictureBox15.BorderStyle = BorderStyle.FixedSingle
MainForm.pictureBox14.BorderStyle = BorderStyle.FixedSingle
MainForm.pictureBox13.BorderStyle = BorderStyle.FixedSingle
MainForm.pictureBox12.BorderStyle = BorderStyle.FixedSingle
MainForm.pictureBox11.BorderStyle = BorderStyle.FixedSingle
MainForm.pictureBox10.BorderStyle = BorderStyle.FixedSingle
				Me.Close()
			End If
		Catch
		End Try
		'End Text
	End Sub
End Class
