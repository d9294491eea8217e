' Shows a preview of tile settings read from MainForm: a background colour, a caption and its
' colour, and a large and a small tile image. On load it installs the button images from embedded
' resources, places itself below MainForm and calls UpdatePreview, which first rescales fonts
' through SetControls and then fills the three picture boxes. Two timers fade the form in and out,
' and the fade-out resets MainForm.PreviewAttivo to "no" before closing. Most steps sit inside
' empty Catch blocks, so a failing step is skipped and whatever earlier steps already set stays in
' place.
Imports System.Drawing.Drawing2D

Public Class PelleraPreview
''' <summary>
''' Untyped, so these hold Object values; SetControls fills them from the form's Graphics DPI.
''' </summary>
Public Pellera_DpiX
Public Pellera_DpiY

Public Sub New()
InitializeComponent()
End Sub

''' <summary>
''' Adds 0.055 per tick while below 0.9, so from 0 it needs 17 ticks (0.88 becomes 0.935), and the
''' next tick stops the timer.
''' </summary>
Public Sub FadeTick(sender As Object, e As EventArgs) Handles Fade.Tick
If Me.Opacity < 0.9 Then
Me.Opacity = Me.Opacity + 0.055
Else
Fade.Enabled = False
End If
End Sub
''' <summary>
''' Lowers opacity by 0.055 per tick until it is at most 0.1, then clears the preview flag on
''' MainForm and closes the form.
''' </summary>
Public Sub FadeOutTick(sender As Object, e As EventArgs) Handles FadeOut.Tick
If Me.Opacity > 0.1 Then
Me.Opacity = Me.Opacity - 0.055
Else
MainForm.PreviewAttivo = "no"
Me.Close()
FadeOut.Enabled = False
End If
End Sub

''' <summary>
''' Scales so the shorter side equals adapt and the longer side keeps the ratio. A 400x200 image
''' with adapt 120 gives aspect 0.5, so width = 120/0.5 = 240 and height 120; a 200x400 image gives
''' 120x240. The result is only shown in pictureBox1, not written anywhere.
''' </summary>
Private Sub ResizeImageWithAspect(ByVal fileName As String, ByVal outputFileName As String, ByVal adapt as integer)

    Dim aspect as single
    Dim height As Integer = adapt
    Dim width As Integer = adapt
    ' The image is copied into a new bitmap so the loaded one can be disposed, which releases the
    ' source file.
    Dim img As Image = Image.FromFile(fileName)
    aspect = CSng(img.Height) / CSng(img.Width)
    If img.Height > img.Width Then
  height = CInt(Math.Truncate(width*aspect))
    Else
    width=CInt(Math.Truncate (height/ aspect))
    End If
    Dim bmp As New Bitmap(width, height)
    Dim g As Graphics = Graphics.FromImage(bmp)
    g.DrawImage(img, 0, 0, width, height)
    g.Dispose()
    img.Dispose()
    Me.pictureBox1.Image = bmp

End Sub

Sub PelleraPreviewLoad(sender as Object, e As EventArgs) Handles Me.Load

try

' An owned form stays in front of MainForm and is minimised with it.
Me.Owner = MainForm
    'Questo permette di utilizzare proprie caratteristiche per il pannello che disegna l'immagine
    Me.SetStyle(ControlStyles.UserPaint, True)
    Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
    Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
    '    WINDOWS ELEMENTS EFFECTS
   Dim bStream As System.IO.Stream = Me.GetType().Assembly.GetManifestResourceStream("ValleDor.IndietroNormale.png")
      
      Dim bm As New Bitmap(bStream)
      ' The back-button bitmap is rotated and flipped here and in every hover and leave handler,
      ' so it looks the same in each state.
      bm.RotateFlip(RotateFlipType.Rotate90FlipX )
      Me.BottoneIndietro.BackgroundImage = bm
     Dim bStream1 As System.IO.Stream = Me.GetType().Assembly.GetManifestResourceStream("ValleDor.OpacitaNormale.png")
      
      Dim bm1 As New Bitmap (bStream1)
      Me.BottoneOpacita.BackgroundImage = bm1   
' Manual start position must be set before Location for the given position to be used; the form
' lines up with MainForm's left edge, 529 pixels lower.
Me.StartPosition=FormStartPosition.Manual
Me.Location= new Point (MainForm.Location.X,MainForm.location.Y+529)
' If a resource stream above is missing, the exception skips the rest, including this call.
UpdatePreview
Catch
End Try
   
End Sub
''' <summary>
''' Returns at 96 DPI; otherwise divides each top-level control's font size by the DPI and
''' multiplies by 96, e.g. 12 pt at 144 DPI becomes 8 pt. It runs at the start of each UpdatePreview
''' and starts from the current font each time.
''' </summary>
Private Sub SetControls()
        Dim g As Drawing.Graphics = Me.CreateGraphics
        Pellera_DpiX = g.DpiX
        Pellera_DpiY = g.DpiY
        g.Dispose()
        If Pellera_DpiX = 96 Then
            Exit Sub
        End If
        Dim ctrl As Windows.Forms.Control
        Dim fontSize As Object
        For Each ctrl In Me.Controls
            Try
                ' With a comma decimal separator the parts are joined back before scaling, so 9,75
                ' is treated as 9.75.
                If ctrl.Font.Size.ToString.Contains(",") Then
                    fontSize = ctrl.Font.Size
                    fontSize = Split(fontSize, ",")
                    fontSize = CSng(Join(fontSize, ","))
                    ctrl.Font = New Font(ctrl.Font.Name, (fontSize / Pellera_DpiX) * 96, ctrl.Font.Style)
                Else
                    ctrl.Font = New Font(ctrl.Font.Name, (ctrl.Font.Size / Pellera_DpiX) * 96, ctrl.Font.Style)
                End If
            Catch
            End Try
        Next
    End Sub
''' <summary>
''' Reads MainForm's label9 (background colour), checkBox1 (hide caption), textBox2 (caption),
''' label14 (caption colour), textBox4 (large image) and textBox5 (small image). It returns no
''' value.
''' </summary>
Public Function UpdatePreview()
SetControls()
Try
pictureBox1.Image = Nothing
pictureBox2.Image = Nothing
pictureBox3.Image = Nothing
' FromHtml throws on text it cannot parse, which jumps to the outer Catch and leaves the images
' empty.
pictureBox1.BackColor = ColorTranslator.FromHtml(MainForm.label9.Text)
pictureBox2.BackColor = ColorTranslator.FromHtml(MainForm.label9.Text)
pictureBox3.BackColor = ColorTranslator.FromHtml(MainForm.label9.Text)
If MainForm.checkBox1.Checked=True Then
    label1.Visible=False
Else
    label1.Visible=True
End If
'if the tile text contains a space, the text is laid out on two lines
If MainForm.textBox2.Text.Contains(" ") Then
label1.Location=new Point (13,77)
label1.Size=new Size (100,37)
    label1.ForeColor=ColorTranslator.FromHtml(MainForm.label14.Text)
    ' Parenting the caption to pictureBox1 makes its location relative to that box and draws it
    ' over the image.
    label1.Parent=pictureBox1
    label1.Text=MainForm.textBox2.Text
Else
    label1.Location=new Point (12,97)
    'if the tile text is a single word:
label1.Size=new Size (100,15)
    label1.ForeColor=ColorTranslator.FromHtml(MainForm.label14.Text)
    label1.Parent=pictureBox1
    label1.Text=MainForm.textBox2.Text
End If

Try
'if the Tile Image is an integrated images:
        If MainForm.textBox4.Text.Contains("ValleDor: ") Then
            Dim str As String
            str = MainForm.textBox4.Text
            str = str.Replace("ValleDor: ", "")
            Dim bStream As System.IO.Stream = Me.GetType().Assembly.GetManifestResourceStream("ValleDor." & str)
            Dim bm As New Bitmap(bStream)
     ' Resource images are stretched to the box, while files are first resized to at least 120
     ' pixels on their shorter side.
     pictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
     pictureBox1.Image = bm
        Else
 If MainForm.textBox4.Text.ToLower.Contains ("associated icon") Then
 Try
 'obtain the Project Icon by simply doing an exchange with a taskIconButton
    pictureBox1.Image=MainForm.pictureBox19.BackgroundImage
Catch
End Try
 Else
 ResizeImageWithAspect(MainForm.textBox4.Text,"",120)
 End If
End If
Catch
End Try

'Checked if the Tile Image Exist and prepare it
        Try
        'if the textBox5 (smallTile Image) is an Icon:
        If MainForm.textBox5.Text.Contains("ValleDor: ") Then
            Dim str As String = MainForm.textBox5.Text
            str = str.Replace("ValleDor: ", "")
            Dim bStream As System.IO.Stream = Me.GetType().Assembly.GetManifestResourceStream("ValleDor." & str)
            'using an Orig Image
            Dim bm As New Bitmap(bStream)
            'ok. Better creating a Resized copy:
            Dim largh As Integer = 30
            Dim alt As Integer = 30
            ' Both small-image branches redraw the source into a fixed 30x30 bitmap with bicubic
            ' interpolation, ignoring the aspect ratio, and then dispose the source.
            Dim Final As New Bitmap(largh, alt)
            Dim g As Graphics
            g = Graphics.FromImage(Final)
            g.InterpolationMode = InterpolationMode.HighQualityBicubic
            g.DrawImage(bm, New Rectangle(0, 0, largh, alt), New Rectangle(0, 0, bm.Width, bm.Height), GraphicsUnit.Pixel)
            g.Dispose()
bm.Dispose
pictureBox2.Image=final
        'but if the project icon is a smallTile Image :
        Else
            If MainForm.textBox5.Text.ToLower.Contains ("associated icon") Then
 Try
 'obtain the Project Icon by simply doing an exchange with a taskIconButton
    pictureBox2.Image=MainForm.pictureBox20.BackgroundImage
Catch
End Try
            Else
            ' Throws if the path is empty or the file is missing, leaving pictureBox2 empty until
            ' the fallback below.
            Dim bm As New Bitmap(MainForm.textBox5.Text)
            Dim largh As Integer = 30
            Dim alt As Integer = 30
            Dim Final As New Bitmap(largh, alt)
            Dim g As Graphics
            g = Graphics.FromImage(Final)
            g.InterpolationMode = InterpolationMode.HighQualityBicubic
            g.DrawImage(bm, New Rectangle(0, 0, largh, alt), New Rectangle(0, 0, bm.Width, bm.Height), GraphicsUnit.Pixel)
            g.Dispose()
            bm.Dispose()
 pictureBox2.Image=final
            End If
      End If
        Catch
        End Try
        'if the smallTileImage is not inserted:
Try
' Runs after the small-image block, so an empty textBox5 shows the same Image object already in
' pictureBox1.
If MainForm.textBox5.Text="" Then
 pictureBox2.Image=pictureBox1.Image
   End If
Catch
End Try

Catch

End Try
End Function
Public Sub BottoneIndietroMouseEnter(sender As Object, e As EventArgs) Handles BottoneIndietro.MouseEnter
      Dim bStream As System.IO.Stream = Me.GetType().Assembly.GetManifestResourceStream("ValleDor.IndietroHover.png")
      
      Dim bm As New Bitmap(bStream)
       bm.RotateFlip(RotateFlipType.Rotate90FlipX)
      ' The old bitmap is disposed before being replaced, since nothing else refers to it.
      If Me.BottoneIndietro.BackgroundImage IsNot Nothing Then Me.BottoneIndietro.BackgroundImage.Dispose()
      Me.BottoneIndietro.BackgroundImage = bm
End Sub
''' <summary>
''' Loads the same hover image as MouseEnter.
''' </summary>
Public Sub BottoneIndietroMouseHover(sender As Object, e As EventArgs) Handles BottoneIndietro.MouseHover
      Dim bStream As System.IO.Stream = Me.GetType().Assembly.GetManifestResourceStream("ValleDor.IndietroHover.png")
      
      Dim bm As New Bitmap(bStream)
   bm.RotateFlip(RotateFlipType.Rotate90FlipX)
      If Me.BottoneIndietro.BackgroundImage IsNot Nothing Then Me.BottoneIndietro.BackgroundImage.Dispose()
      Me.BottoneIndietro.BackgroundImage = bm
End Sub
Public Sub BottoneIndietroMouseLeave(sender As Object, e As EventArgs) Handles BottoneIndietro.MouseLeave
          Dim bStream As System.IO.Stream = Me.GetType().Assembly.GetManifestResourceStream("ValleDor.IndietroNormale.png")
      
      Dim bm As New Bitmap(bStream)
        bm.RotateFlip(RotateFlipType.Rotate90FlipX)
      If Me.BottoneIndietro.BackgroundImage IsNot Nothing Then Me.BottoneIndietro.BackgroundImage.Dispose()
      Me.BottoneIndietro.BackgroundImage = bm
End Sub
Public Sub BottoneIndietroClick(sender As Object, e As EventArgs) Handles BottoneIndietro.Click
' Only starts the fade; FadeOutTick closes the form once opacity is low enough.
FadeOut.Enabled=True
End Sub

Public Sub BottoneOpacitaMouseEnter(sender As Object, e As EventArgs) Handles BottoneOpacita.MouseEnter
      Dim bStream As System.IO.Stream = Me.GetType().Assembly.GetManifestResourceStream("ValleDor.OpacitaHover.png")
      
      Dim bm As New Bitmap(bStream)
      If Me.BottoneOpacita.BackgroundImage IsNot Nothing Then Me.BottoneOpacita.BackgroundImage.Dispose()
      Me.BottoneOpacita.BackgroundImage = bm
      ' MainForm's help label stays visible while the pointer is over this button and is hidden on
      ' leave.
      MainForm.HelpLabel.Text= "Toggle opacity"
        MainForm.HelpLabel.Visible=true

End Sub
Public Sub BottoneOpacitaMouseHover(sender As Object, e As EventArgs) Handles BottoneOpacita.MouseHover
      Dim bStream As System.IO.Stream = Me.GetType().Assembly.GetManifestResourceStream("ValleDor.OpacitaHover.png")
      
      Dim bm As New Bitmap(bStream)
      If Me.BottoneOpacita.BackgroundImage IsNot Nothing Then Me.BottoneOpacita.BackgroundImage.Dispose()
      Me.BottoneOpacita.BackgroundImage = bm
      MainForm.HelpLabel.Text= "Toggle opacity"
End Sub
Public Sub BottoneOpacitaMouseLeave(sender As Object, e As EventArgs) Handles BottoneOpacita.MouseLeave
          Dim bStream As System.IO.Stream = Me.GetType().Assembly.GetManifestResourceStream("ValleDor.OpacitaNormale.png")
      
      Dim bm As New Bitmap(bStream)
      If Me.BottoneOpacita.BackgroundImage IsNot Nothing Then Me.BottoneOpacita.BackgroundImage.Dispose()
      Me.BottoneOpacita.BackgroundImage = bm
        MainForm.HelpLabel.Visible=false
End Sub
Public Sub BottoneOpacitaClick(sender As Object, e As EventArgs) Handles BottoneOpacita.Click
' Toggles between fully opaque and MainForm's opacity: with MainForm at 0.8, clicks go 1 → 0.8 →
' 1. After the fade-in leaves about 0.935, the first click sets 1.
If Me.Opacity=1 Then
Me.Opacity=MainForm.Opacity
else
Me.Opacity=1
End If
End Sub
End Class
