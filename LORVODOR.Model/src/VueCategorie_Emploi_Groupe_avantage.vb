''' <summary>
''' Concrete type over VueCategorie_Emploi_Groupe_avantage_Base (categories with their benefit group
''' and global pay), bound to the file given here.
''' </summary>
Public Class VueCategorie_Emploi_Groupe_avantage
    Inherits Base.VueCategorie_Emploi_Groupe_avantage_Base

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

End Class
