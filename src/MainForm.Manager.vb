Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Public Sub BottoneManageClick(sender As Object, e As EventArgs)
    End Sub
    Public Sub BottoneIndietroClick(sender As Object, e As EventArgs)
    End Sub
    Public Sub AnimResizeTick(sender As Object, e As EventArgs)
    End Sub
    Public Sub AnimResize2Tick(sender As Object, e As EventArgs)
    End Sub
    Public Sub PelleraMMenuTextChanged(sender As Object, e As EventArgs)
    End Sub
    Public Sub BEditTileClick(sender As Object, e As EventArgs)
    End Sub
    Public Sub BConvShortClick(sender As Object, e As EventArgs)
    End Sub
    Public Sub QuickListManagerClick(sender As Object, e As EventArgs)
    End Sub
    Public Sub TileListSelectedValueChanged(sender As Object, e As EventArgs)
    End Sub
    Public Sub BtnEliminaClick(sender As Object, e As EventArgs)
    End Sub
    Public Sub BottoneRefreshClick(sender As Object, e As EventArgs)
    End Sub
    Public Sub ShortcutListSelectedValueChanged(sender As Object, e As EventArgs)
    End Sub
    Public Sub SpecialItemsListSelectedValueChanged(sender As Object, e As EventArgs)
    End Sub
    Public Sub BottoneDebugClick(sender As Object, e As EventArgs)
    End Sub
    Public Sub DonateButtonClick(sender As Object, e As EventArgs)
    End Sub
    Public Function ManageTileList()
    End Function
End Class
