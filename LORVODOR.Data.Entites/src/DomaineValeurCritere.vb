' Holds optional search values for domain entries; the ID is a String, and the creation date is
' nullable.
Imports LORVODOR.Data.Entites.Base

Public Class DomaineValeurCritere
    Inherits CritereRechercheBase

    Public Property ID As String

    Public Property Domaine As String

    Public Property Message As String

    Public Property CommentaireInterne As String

    Public Property DateCreation As Date?

End Class
