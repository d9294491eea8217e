Public Class PelleraSettings
End Class
