''' <summary>
''' Catégories d'emplois retenues pour vérifier la présence d'écarts salariaux.
''' </summary>
Public Enum EnumCategorieEcartCalcul
    Tous
    EcartExistant
End Enum
