''' <summary>
''' Sens du déplacement vers un autre titulaire.
''' </summary>
Public Enum SuivantPrecedent
    Suivant
    Precedent
End Enum
