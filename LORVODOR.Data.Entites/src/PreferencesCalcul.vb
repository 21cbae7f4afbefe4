''' <summary>
''' Préférences d'un calcul d'indemnité forfaitaire.
''' </summary>
Public Class PreferencesCalcul

    Public Property DatePremierVersement As Date
    ''' <summary>Date de début de la période d'ajustement : première date de paie.</summary>
    Public Property DateDebutAjustement As Date
    ''' <summary>30 : fin de chaque mois ; 15 : le 15 et la fin du mois ; sinon un nombre de jours.</summary>
    Public Property FrequenceVersement As Integer
    Public Property ModeCalculAjustement As EnumModeCalculAjustement
    Public Property NombreHeureSuggere As Decimal
    Public Property NombreVersement As Integer

    ''' <summary>
    ''' Compare ces préférences à celles du calcul enregistré. Un changement de mode de calcul ou de
    ''' fréquence change le sens du multiplicateur de chaque ligne (heures ou salaire d'une période) :
    ''' DifferenceEvenement, les lignes repartent à neuf. Tout autre changement donne Different, les
    ''' multiplicateurs étant reportés par date de paie. Sans changement : CalculEnregistre.
    ''' </summary>
    Public Function ComparerEtatCalcul(preferencesEnregistrees As PreferencesCalcul) As EnumResultatCalcul
        If ModeCalculAjustement <> preferencesEnregistrees.ModeCalculAjustement OrElse
           FrequenceVersement <> preferencesEnregistrees.FrequenceVersement Then
            Return EnumResultatCalcul.DifferenceEvenement
        End If
        If DatePremierVersement <> preferencesEnregistrees.DatePremierVersement OrElse
           DateDebutAjustement <> preferencesEnregistrees.DateDebutAjustement OrElse
           NombreHeureSuggere <> preferencesEnregistrees.NombreHeureSuggere OrElse
           NombreVersement <> preferencesEnregistrees.NombreVersement Then
            Return EnumResultatCalcul.Different
        End If
        Return EnumResultatCalcul.CalculEnregistre
    End Function

    ''' <summary>
    ''' Vrai si le calcul a été fait pour la date de premier versement et le mode du sous-dossier.
    ''' </summary>
    Public Function ValiderParametresDuCalcul(datePremierVersement As Date, modeCalculAjustement As EnumModeCalculAjustement) As Boolean
        Return Me.DatePremierVersement = datePremierVersement AndAlso Me.ModeCalculAjustement = modeCalculAjustement
    End Function

End Class
