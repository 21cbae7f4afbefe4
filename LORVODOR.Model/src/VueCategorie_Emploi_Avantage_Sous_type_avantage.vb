''' <summary>
''' Concrete type over VueCategorie_Emploi_Avantage_Sous_type_avantage_Base, bound to the file given here. It adds no members of its own.
''' </summary>
Public Class VueCategorie_Emploi_Avantage_Sous_type_avantage
    Inherits Base.VueCategorie_Emploi_Avantage_Sous_type_avantage_Base

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

End Class
