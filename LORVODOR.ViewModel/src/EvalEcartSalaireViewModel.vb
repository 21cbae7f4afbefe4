' Backs the salary-gap evaluation screen. It only reads data: it fetches the maintenance
' sub-folders and the salary-gap events for the current sub-folder through model services, and it
' computes the total width of the event column headers. Editing, deletion and field validation are
' inert here, since the save and delete overrides return False and no property is validated.
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model
Imports LORVODOR.Utilitaires
Imports LORVODOR.ViewModel.Base

Public Class EvalEcartSalaireViewModel
    Inherits ViewModelBase


#Region "Variables"

    ''' <summary>
    ''' Number of event columns, set from outside the class and used in the total width.
    ''' </summary>
    Private _nombreColonnesEvenement As Integer

#End Region
#Region "Constructeurs"

    Public Sub New(ByVal mainContext As DataContext.MainWindowDataContext)
        MyBase.New(mainContext)
        ' Default width of a single event column.
        LargeurUneColonneEvenement = 85
    End Sub

#End Region
#Region "Propriétés"


    ''' <summary>
    ''' Setting this raises no change notification, so anything bound to LargeurColonnesEvenement is
    ''' not told to refresh.
    ''' </summary>
    Public Property NombreColonnesEvenement() As Integer
        Get
            Return _nombreColonnesEvenement
        End Get
        Set(ByVal Value As Integer)
            _nombreColonnesEvenement = Value
        End Set
    End Property


    ''' <summary>
    ''' obtenir ou définir la largeur des entêtes de colonnes
    ''' </summary>
    Public ReadOnly Property LargeurColonnesEvenement() As Integer
        Get
            ' The width of one column times the column count. For example, 85 × 4 columns gives
            ' 340.
            Return LargeurUneColonneEvenement * NombreColonnesEvenement
        End Get
    End Property
    ''' <summary>
    ''' Largeur d'une colonne de détails associés à un code événement
    ''' </summary>
    Public Property LargeurUneColonneEvenement() As Integer


#End Region
#Region "Methodes"
    Protected Overrides Sub AmorcerProprietes()

    End Sub

    ''' <summary>
    ''' Obtenir la liste des sous-dossiers de maintien de les données d'un sous-dossier relevé
    ''' </summary>
    Public Function ObtenirSousDossiersMaintient() As List(Of SousDossierPartiel)
        ' Builds the request with the current sub-folder id and returns only the list from the
        ' service's response.
        Dim IntrantObtenirSous As IntrantObtenirSousDossiersMaintient
        Dim ExtrantObtenirSous As ExtrantObtenirSousDossiersMaintient
        Dim ServiceSousDossier As Model.Sous_dossier

        ServiceSousDossier = New Model.Sous_dossier(Me.MainContext.DossiersID)

        IntrantObtenirSous = New IntrantObtenirSousDossiersMaintient
        IntrantObtenirSous.IdSousDossierMaintien = MainContext.SousDossierID
        ExtrantObtenirSous = ServiceSousDossier.ObtenirSousDossiersMaintient(IntrantObtenirSous)

        Return ExtrantObtenirSous.ListeSousDossiersMaintient
    End Function

    ''' <summary>
    ''' Obtenir la liste des évènements
    ''' </summary>
    Public Function ObtenirEcartSalaireEvenement() As List(Of EvenementCategorie)
        Dim IntrantObtenirEcartSalaire As IntrantObtenirEcartSalaireEvenement
        Dim ExtrantObtenirEcartSalaire As ExtrantObtenirEcartSalaireEvenement
        ' Typed as the interface, with the concrete ServiceEcartSalaire created for the current
        ' folder.
        Dim ServiceEcartSalaire As IServiceEcartSalaire

        ServiceEcartSalaire = New Model.ServiceEcartSalaire(MainContext.DossiersID)
        IntrantObtenirEcartSalaire = New IntrantObtenirEcartSalaireEvenement

        IntrantObtenirEcartSalaire.IdSousDossier = MainContext.SousDossierID
        ExtrantObtenirEcartSalaire = ServiceEcartSalaire.ObtenirEcartSalaireEvenement(IntrantObtenirEcartSalaire)

        ' Only the event-category list of the response is returned to the caller.
        Return ExtrantObtenirEcartSalaire.ListeEvenementCategorie
    End Function


    Protected Overrides Sub AssignerProprietesSpecifique()

    End Sub

    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return "ajustementSalarial"
        End Get
    End Property

    Protected Overrides Sub EtapeIDChanged()

    End Sub

    Protected Overrides Sub InitierClasse()

    End Sub

    ''' <summary>
    ''' Nothing is saved from this screen, so it always reports False.
    ''' </summary>
    Protected Overrides Function MettreAjour() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' The list is empty, so no property is validated.
    ''' </summary>
    Protected Overrides ReadOnly Property ProprietesListe As List(Of String)
        Get
            Dim liste As New List(Of String)
            Return liste
        End Get
    End Property

    ''' <summary>
    ''' Nothing can be deleted from this screen, so it always reports False.
    ''' </summary>
    Protected Overrides Function SupprimerElement() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' The Select has no cases, so every column is reported valid with Nothing.
    ''' </summary>
    Default Protected Overrides ReadOnly Property Validation(columnName As String) As String
        Get
            Dim msg As String = Nothing
            Select Case columnName
            End Select
            Return msg
        End Get
    End Property

    ''' <summary>
    ''' Only page access is checked, and there is no company-folder rule, unlike the jobs screen.
    ''' </summary>
    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs
        Return RMU_00_ValiderAccesPage()
    End Function

#End Region

End Class
