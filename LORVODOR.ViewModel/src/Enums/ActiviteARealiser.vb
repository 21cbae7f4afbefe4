Namespace Enums
''' <summary>
''' Représente les activités réalisées présentés dans la section 17 dans les feuilles de démarrage EA et M1.
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class ActiviteARealiser

    ''' <summary>
    ''' Members are numbered implicitly, so NonDefini = 0, ExerciceInitial = 1 and
    ''' EvaluationMaintient = 2.
    ''' </summary>
    Public Enum ActiviteARealiserEnum
        ''' <summary>
        ''' L'activité n'est pas définie
        ''' </summary>
        ''' <remarks></remarks>
        NonDefini

        ''' <summary>
        ''' Exercice initial
        ''' </summary>
        ''' <remarks></remarks>
        ExerciceInitial

        ''' <summary>
        ''' Evaluation du maintien ou Maintien
        ''' </summary>
        ''' <remarks></remarks>
        EvaluationMaintient
    End Enum

    ''' <summary>
    ''' Méthode à utilisé afin de convertir un Type de sous dossier (ex: EA1, EA, M1A) en ActiviteARealiser
    ''' </summary>
    ''' <param name="typeSousDossier">Le type de sous dossier à convertir</param>
    ''' <returns>L'activité à réalié sélon le type de sous dossier</returns>
    ''' <remarks></remarks>
    Public Shared Function TypeSousDossierToActiviteARealiser(ByVal typeSousDossier As String) As ActiviteARealiserEnum
        Dim activite As ActiviteARealiserEnum = ActiviteARealiserEnum.NonDefini
        ' Any type that contains an "E" in either case counts as an initial exercise. Everything
        ' else counts as maintenance, including an empty string, so NonDefini is never returned. A
        ' Nothing argument fails on ToUpper.
        If typeSousDossier.ToUpper.Contains("E") Then
            activite = ActiviteARealiserEnum.ExerciceInitial
        Else
            activite = ActiviteARealiserEnum.EvaluationMaintient
        End If
        Return activite
    End Function

    ''' <summary>
    ''' Méthode à utilisé afin de convertir une ActiviteARealiser en type de sous dossier (ex: EA1, EA, M1A)
    ''' </summary>
    ''' <param name="activite">L'activité à réalier</param>
    ''' <param name="tailleEnt">La taille de l'entreprise afin de générer pour un 'EA' le type EA1 ou EA</param>
    ''' <returns>Le type de dossier</returns>
    ''' <remarks></remarks>
    Public Shared Function ActiviteARealiserToTypeSousDossier(ByVal activite As ActiviteARealiserEnum, ByVal tailleEnt As TailleEntreprise.TailleEntrepriseEnum) As String
        Dim typeSousDossier As String = Nothing

        ' NonDefini matches no case, so the method returns Nothing.
        Select Case activite
            Case ActiviteARealiserEnum.ExerciceInitial
                Select Case tailleEnt
                    ' The "M1A" returned for maintenance is recognised by
                    ' TypeSousDossier.EstDossierMaintient, because stripping digits gives "MA".
                    Case TailleEntreprise.TailleEntrepriseEnum.De50A99, TailleEntreprise.TailleEntrepriseEnum.CentEtPlus
                        typeSousDossier = "EA1"
                    Case TailleEntreprise.TailleEntrepriseEnum.De10A49
                        typeSousDossier = "EA"
                    ' A NonDefini size, or any value outside the three sizes, throws instead of
                    ' guessing a type.
                    Case Else
                        Throw New ArgumentException
                End Select
            Case ActiviteARealiserEnum.EvaluationMaintient
                typeSousDossier = "M1A"
        End Select

        Return typeSousDossier
    End Function
End Class
End Namespace
