''' <summary>
''' Écart d'étalement d'une catégorie d'emplois pour un événement : l'écart saisi, le nombre de
''' versements et les cinq versements annuels. Les colonnes lues portent le nom des propriétés.
''' Deux lignes sont égales lorsqu'elles sont de la même catégorie.
''' </summary>
Public Class EcartEtalement

    Public Property NumeroCategorieEmploi As Integer
    Public Property NomCategorieEmploi As String
    Public Property Versement1 As Decimal
    Public Property Versement2 As Decimal
    Public Property Versement3 As Decimal
    Public Property Versement4 As Decimal
    Public Property Versement5 As Decimal
    Public Property EcartEtalementSaisi As Decimal
    Public Property NombreVersement As Integer
    Public Property DatePremierVersement As Date?
    Public Property DateEvenement As Date

    Public Shared Operator =(ByVal gauche As EcartEtalement, ByVal droite As EcartEtalement) As Boolean
        If gauche Is Nothing OrElse droite Is Nothing Then Return gauche Is droite
        Return gauche.NumeroCategorieEmploi = droite.NumeroCategorieEmploi
    End Operator

    Public Shared Operator <>(ByVal gauche As EcartEtalement, ByVal droite As EcartEtalement) As Boolean
        Return Not gauche = droite
    End Operator

End Class
