''' <summary>
''' État d'un calcul d'indemnité comparé au calcul enregistré.
''' </summary>
Public Enum EnumResultatCalcul
    ''' <summary>Premier calcul : aucune ligne d'indemnité n'existe encore.</summary>
    Nouveau
    ''' <summary>Préférences et événements identiques : le résultat enregistré reste valide.</summary>
    Identique
    ''' <summary>Une préférence ou un événement a changé : les multiplicateurs sont reportés par date de paie.</summary>
    Different
    ''' <summary>Le mode de calcul ou la fréquence a changé : les lignes repartent sans multiplicateur.</summary>
    DifferenceEvenement
    ''' <summary>Les préférences sont celles du calcul enregistré.</summary>
    CalculEnregistre
End Enum
