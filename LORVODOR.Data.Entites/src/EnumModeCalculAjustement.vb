''' <summary>
''' Mode de calcul de l'ajustement : Prorata pour un versement en dollars ("$"), Taux_Horaire sinon.
''' </summary>
Public Enum EnumModeCalculAjustement
    Prorata
    Taux_Horaire
End Enum
