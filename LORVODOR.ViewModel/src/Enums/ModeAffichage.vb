''' <summary>
''' Mode de l'affichage courant, déduit du type de sous-dossier, de la taille de l'entreprise et de la réalisation du maintien.
''' </summary>
Partial Public Class AffichageViewModel
    Public Enum ModeAffichage
        NonDefini = 0
        Affichage
        Affichage1_50
        Affichage1_100
        Affichage2_50
        Affichage2_100
        AffichageMaintien
        AffichageMaintienConjoint
        AffichageMaintientComite
        Emploi_maintien
        Nouvel_affichage
    End Enum
End Class
