Imports LORVODOR.Data.Entites.Base
''' <summary>
''' Critères de recherche lus par V_estimationDesEcartsGraphique_Base.vb (LORVODOR.Model) ; une propriété laissée à Nothing
''' n'est pas un critère.
''' </summary>
Public Class V_estimationDesEcartsGraphiqueCritere
    Inherits CritereRechercheBase

    Public Property Categ_decis_predomin As String
    Public Property Categ_empl_ID As Integer?
    Public Property Categ_num As Integer?
    Public Property Categ_taux_horaire As Decimal?
    Public Property Categ_taux_horaireFem As Decimal?
    Public Property Categ_taux_horaireMasc As Decimal?
    Public Property Categ_valeur_pontg As Integer?
    Public Property Categ_valeur_pontgFem As Integer?
    Public Property Categ_valeur_pontgMasc As Integer?
    Public Property CourbeX As Integer?
    Public Property CourbeY As Double?
    Public Property OrdonneOrigine As Double?
    Public Property Sous_dossierID As Integer?
    Public Property TauxPente As Double?

End Class
