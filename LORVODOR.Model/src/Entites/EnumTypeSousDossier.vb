''' <summary>
''' Types de sous-dossier. Evenement, EvaluationMaintien et VerificationAdmissibilité classent un
''' code sdoss_type par sa première lettre (E, M, V); FICHE et MESURES_IMMEDIATES classent les
''' sous-dossiers d'un maintien (sa fiche et le sous-dossier de chaque événement).
''' </summary>
Public Enum EnumTypeSousDossier
    Evenement = 1
    EvaluationMaintien
    VerificationAdmissibilité
    FICHE
    MESURES_IMMEDIATES
    ''' <summary>Le même type qu'EvaluationMaintien, sous le nom que lui donne ContexteDynamique.</summary>
    Maintien = EvaluationMaintien
End Enum
