Public Class PelleraSettings

    Public Pellera_DpiX, Pellera_DpiY

    Sub PelleraSettingsLoad(sender As Object, e As EventArgs)
        SetControls()
        ' All-users tiles go under ProgramData, which only an administrator can write.
        If MainForm._isAdmin = True Then
            radioButton2.Enabled = True
        Else
            radioButton2.Enabled = False
        End If
        If MainForm.UserTileFolder = "allusers" Then
            radioButton2.Checked = True
        Else
            radioButton1.Checked = True
        End If
    End Sub

    Private Sub SetControls()
        Dim G As Graphics = Me.CreateGraphics
        Pellera_DpiX = G.DpiX
        Pellera_DpiY = G.DpiY
        G.Dispose()
        ' At 96 DPI fonts are kept. Otherwise sizes scale by 96/DPI, as in the other dialogs.
        If Pellera_DpiX = 96 Then
            Exit Sub
        End If
        Dim C2 As Control
        For Each C2 In Me.Controls
            Dim FontSize
            Try
                ' Where the decimal separator is a comma, the parts are joined back into the whole size.
                If C2.Font.Size.ToString.Contains(",") Then
                    FontSize = C2.Font.Size
                    FontSize = Split(FontSize, ",")
                    FontSize = CSng(Join(FontSize, ","))
                    C2.Font = New Font(C2.Font.Name, ((FontSize / Pellera_DpiX) * 96), C2.Font.Style)
                Else
                    C2.Font = New Font(C2.Font.Name, ((C2.Font.Size / Pellera_DpiX) * 96), C2.Font.Style)
                End If
            Catch
            End Try
        Next
    End Sub

    Sub FadeTick(sender As Object, e As EventArgs)
        If Me.Opacity < 0.99 Then
            Me.Opacity += 0.055
        Else
            Fade.Enabled = False
        End If
    End Sub

    ' The choice is kept where MainFormLoad reads it at the next start, and applies to the next
    ' tile at once.
    Sub RadioButton1Click(sender As Object, e As EventArgs)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\ValleDor", "UserTileFolder", "currentuser")
        MainForm.UserTileFolder = "currentuser"
    End Sub

    Sub RadioButton2Click(sender As Object, e As EventArgs)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\ValleDor", "UserTileFolder", "allusers")
        MainForm.UserTileFolder = "allusers"
    End Sub

    Sub Button1Click(sender As Object, e As EventArgs)
        ' BackUpDialog asks for confirmation, and puts the main form and preview back on No.
        MainForm.BackupFunc = "Remove"
        MainForm.Opacity = 0
        Try
            PelleraPreview.Opacity = 0
        Catch
        End Try
        Me.Hide()
        BackUpDialog.Show(MainForm)
        Me.Close()
    End Sub

    Sub Button2Click(sender As Object, e As EventArgs)
        CommandLineHelp.Show()
    End Sub

    Sub Button3Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

End Class
