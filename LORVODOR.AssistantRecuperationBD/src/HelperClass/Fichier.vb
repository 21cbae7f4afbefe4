Namespace HelperClass
''' <summary>
''' Fichier .mdf trouvé par la recherche, avec les informations du dossier qu'il contient.
''' </summary>
Public Class Fichier

#Region "Propriétés"

    Public Property Emplacement As String
    Public Property NomFichier As String
    Public Property NomEntreprise As String
    ''' <summary>
    ''' Le nom de l'entreprise tel qu'inscrit dans le progiciel, s'il y est.
    ''' </summary>
    Public Property NomEntrepriseProgiciel As String
    Public Property NomGroupe As String
    Public Property DateDernierEnregistrement As DateTime
    ''' <summary>
    ''' Nothing quand le fichier n'a jamais été récupéré.
    ''' </summary>
    Public Property DateRecuperation As DateTime?

    Public ReadOnly Property EstNomEntrepriseManquant As Boolean
        Get
            Return String.IsNullOrWhiteSpace(Me.NomEntreprise)
        End Get
    End Property

#End Region

End Class
End Namespace
