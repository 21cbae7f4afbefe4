' Shows the weighting of sub-factors for the current sub-folder as a grid grouped by factor title.
' The data is loaded lazily on first read and dropped when the step changes. Saving and deleting
' do nothing and return False. Step validation checks the sub-folder weighting before page access.
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.ViewModel.Enums
Imports System.ComponentModel
Imports System.Data
Imports System.Windows.Data
Imports LORVODOR.Model
Imports LORVODOR.Data.Entites

Public Class DistributionDesPointsViewModel

    Inherits ViewModelBase

#Region "Propriétés et champs"

#Region "EstPostPrecedent"

    ''' <summary>
    ''' Cached view. VB names ignore case, so _sousFacteursSousDossier below is this same field.
    ''' </summary>
    Dim _SousFacteursSousDossier As ListCollectionView
#End Region

#End Region


#Region "Méthodes"

#End Region

#Region "Méthodes Base"

    Public Sub New(mainContext As MainWindowDataContext)
        MyBase.New(mainContext)

    End Sub

#Region "Bindings"
    Public ReadOnly Property SousFacteursSousDossier As ListCollectionView
        Get
            ' The query runs only on the first read after construction, or after EtapeIDChanged
            ' has cleared the cache.
            If _sousFacteursSousDossier Is Nothing Then

                Dim myService As New VueGetPonderationSousDossier(MainContext.DossiersID)
                Dim Criteres As New vueGetPonderationSousDossierCritere
                Criteres.Sous_DossierID = MainContext.SousDossierID
                Dim data As VueGetPonderationSousDossierDataSet.vueGetPonderationSousDossierDataTable = myService.GetData(Criteres)

                ' The view wraps a DataView over the table, and grouping on criter_titre_facteur
                ' makes the grid show one group per factor title.
                _sousFacteursSousDossier = New ListCollectionView(data.AsDataView)
                _sousFacteursSousDossier.GroupDescriptions.Add(New PropertyGroupDescription("criter_titre_facteur"))

            End If
            Return _sousFacteursSousDossier
        End Get
    End Property

#End Region 'Bindings

    Protected Overrides Sub AmorcerProprietes()

    End Sub

    Protected Overrides Sub AssignerProprietesSpecifique()

    End Sub

    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return Nothing
        End Get
    End Property

    Protected Overrides Sub EtapeIDChanged()
        ' Clearing the cache and then notifying makes the binding call the getter again, which
        ' queries the data for the new step.
        _SousFacteursSousDossier = Nothing
        OnPropertyChanged(New PropertyChangedEventArgs("SousFacteursSousDossier"))
    End Sub

    Protected Overrides Sub InitierClasse()

    End Sub

    Protected Overrides Function MettreAjour() As Boolean
        Return False
    End Function

    Protected Overrides ReadOnly Property ProprietesListe As List(Of String)
        Get
            Return Nothing
        End Get
    End Property

    Protected Overrides Function SupprimerElement() As Boolean
        Return False
    End Function

    Default Protected Overrides ReadOnly Property Validation(columnName As String) As String
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs

        ' A weighting error is returned first; otherwise the access check result, possibly
        ' Nothing, is returned.
        Dim ValidationPonderation As PropertyExceptionArgs = RMU_13_ValiderPonderationSousDossier(args)
        If ValidationPonderation IsNot Nothing Then
            Return ValidationPonderation
        End If
        Return RMU_00_ValiderAccesPage()

    End Function

#End Region 'Méthodes Base

End Class
