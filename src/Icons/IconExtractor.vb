Namespace ValleDor.Icons
    Public Class IconExtractor
        Public Sub New(ByVal FileName As String)
        End Sub
        Public Function GetIcon(ByVal Index As Integer) As Icon
            Return Nothing
        End Function
        Public Shared Function SplitIcon(ByVal Icona As Icon) As Icon()
            Return New Icon() {}
        End Function
    End Class
End Namespace
