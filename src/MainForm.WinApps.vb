Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Public Sub BottoneWinAppClick(sender As Object, e As EventArgs)
    End Sub
    Public Sub WindowsAppListSelectedIndexChanged(sender As Object, e As EventArgs)
    End Sub
    Public Sub CreateShortcutWinAppClick(sender As Object, e As EventArgs)
    End Sub
End Class
