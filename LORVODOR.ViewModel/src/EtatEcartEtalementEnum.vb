''' <summary>
''' Définit les différents états possibles de l'écran des Ecart et étalement
''' par rapport aux maintiens
''' </summary>
Public Enum EtatEcartEtalementEnum
    ' Les sous-valeurs Visible ,Edit et NonVisible, Non Edit
    ' du niveau 1 sont attribués sur chaque vm de l'entremetteur
    ' pour déterminer leur état

    ' le niveau 1 
    ' prend le pas sur le niveau 2 qui prend le 
    ' pas sur le niveau 3

    ' Niveau 1
    ModeExercice = 10
    ''' <summary>
    ''' Level 1 and 2 values are sums of level 3 bits: 10 is GrilleVisible (8) plus
    ''' CategorieVisible (2), and 4 is DateEditable alone.
    ''' </summary>
    ModeDateNull = 4

    ' Niveau 2
    ModePremierEvenementMaintien = 15
    ''' <summary>
    ''' 15 sets all four level 3 bits.
    ''' </summary>
    ModeEvenementSuivantMaintien = 10

    ' Niveau 3
    GrilleVisible = 8
    DateEditable = 4
    CategorieVisible = 2
    CategorieEditable = 1

End Enum
