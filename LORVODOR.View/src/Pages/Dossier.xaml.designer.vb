Partial Public Class Dossier
End Class
