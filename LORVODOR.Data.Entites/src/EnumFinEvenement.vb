''' <summary>
''' Suite choisie à la fin d'un événement, valeur entière enregistrée.
''' </summary>
Public Enum EnumFinEvenement
    nonDefini = 0
    NouvelEvenement = 1
    TerminerProcessus = 2
End Enum
