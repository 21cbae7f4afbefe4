''' <summary>
''' Groups the current calculation preferences with the current EvenementIndemnite list; both stay
''' Nothing until assigned.
''' </summary>
Public Class ParametresCalculCourant

    Property PreferenceCalculCourant As PreferencesCalcul

    Property ListeEvenementsCourant As List(Of EvenementIndemnite)

End Class
