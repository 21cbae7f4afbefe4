''' <summary>
''' Résultat d'un calcul d'indemnité, enregistré en XML (XmlSerializer) dans le calcul d'indemnité.
''' </summary>
Public Class ResultatCalculerIndemnite

    Public Property Titulaire As Titulaire
    Public Property PreferencesCalcul As PreferencesCalcul
    ''' <summary>Préférences et événements du dernier calcul, auxquels le prochain est comparé.</summary>
    Public Property ParametresCalculCourant As ParametresCalculCourant
    Public Property ListeEvenements As List(Of EvenementIndemnite)
    ''' <summary>Vide (et non Nothing) tant qu'aucun calcul n'a été fait : cela marque un premier calcul.</summary>
    Public Property DonneesIndemnite As DonneesIndemnite = New DonneesIndemnite
    Public Property DonneesVersement As DonneesVersement
    Public Property ModeVersement As String
    Public Property Justification As String

End Class
