Namespace Routine.Base
''' <summary>
''' Routine qui lit ou écrit un fichier .lorvodor : Chemin est le répertoire, NomFichier le nom du fichier.
''' </summary>
Public MustInherit Class OperationFichier_Base
    Inherits Routine_Base
    Implements IDisposable

    Public Sub New(ByVal mainWindowDataContext As DataContext.MainWindowDataContext)
        MyBase.New(mainWindowDataContext)
    End Sub

    Public Property Chemin As String

    Private _nomFichier As String
    ''' <summary>
    ''' Sans nom donné, le nom proposé est celui de l'entreprise du dossier ouvert (ex. : "Entreprise.lorvodor").
    ''' </summary>
    Public Property NomFichier As String
        Get
            If String.IsNullOrEmpty(_nomFichier) AndAlso MainWindowDataContext IsNot Nothing AndAlso MainWindowDataContext.Dossier IsNot Nothing Then
                Return String.Concat(MainWindowDataContext.Dossier.doss_nom_entreprise, ".lorvodor")
            End If
            Return _nomFichier
        End Get
        Set(value As String)
            _nomFichier = value
        End Set
    End Property

    ''' <summary>
    ''' Aucune ressource n'est gardée entre deux appels; Using ferme seulement la portée de la routine.
    ''' </summary>
    Public Overridable Sub Dispose() Implements IDisposable.Dispose
    End Sub

End Class
End Namespace
