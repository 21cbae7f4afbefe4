''' <summary>
''' Méthode d'évaluation des emplois, valeur de Sous_dossier.sdoss_mode_evaluation.
''' </summary>
Public Enum EnumModeEval
    nonDefini = 0
    methodeLORVODOR = 1
    methodeAutre = 2
End Enum
