''' <summary>
''' Méthode d'estimation des écarts, valeur de Sous_dossier.sdoss_methode_estimation.
''' </summary>
Public Enum EnumMethodeEstimationEcart
    nonDefini = 0
    Globale = 1
    Individuelle = 2
End Enum
