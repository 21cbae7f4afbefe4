Imports LORVODOR.Data.Entites
Imports LORVODOR.Utilitaires
Imports LORVODOR.ViewModel.DataContext
Imports System.ComponentModel
Imports LORVODOR.ViewModel.Base
Imports System.Windows
Imports LORVODOR.Model


''' <summary>
''' Dialog logic for adding a job category, either picked from the missing ones or typed, with its
''' result handed back through Resultat.
''' </summary>
Public Class CategorieEmploisAjoutViewModel
    Inherits ViewModelBase

#Region "Construction et amorçage"


    ''' <summary>
    ''' Le constructeur par défaut. Initialise le ViewModel
    ''' </summary>
    ''' <param name="contexte"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal contexte As MainWindowDataContext)
        MyBase.New(contexte)
        ' Only the categories still missing from the current sub-file are offered for selection.
        ListeCategorieEmploi = New Model.Categorie_Emploi(MainContext.DossiersID).ObtenirCategorieEmploiManquante(New IntrantObtenirCategorieEmploiManquante With {.IdSousDossier = MainContext.SousDossierID}).ListeCategorieEmploi
    End Sub


    Protected Overrides Sub AmorcerProprietes()
        ' Starts in typed-entry mode with every field blank.
        CategorieSelectionne = Nothing
        MajChamps(Nothing)
    End Sub

#End Region


#Region "Gestion de classe de base"

    Protected Overrides Sub AssignerProprietesSpecifique()

    End Sub

    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return "Categorie_Emploi"
        End Get
    End Property

    Private _resultat As ResultatAjoutCategorie
    ''' <summary>
    ''' Propriété à binder pour obtenir le résultat lorsqu'on returne de la fenêtre
    ''' </summary>
    ''' <value>Contient la catégorie d'emploi à ajouter</value>
    ''' <returns>Contient la catégorie d'emploi ajoutée</returns>
    ''' <remarks></remarks>
    Public Property Resultat As ResultatAjoutCategorie
        Get
            Return _resultat
        End Get
        Set(value As ResultatAjoutCategorie)
            _resultat = value
        End Set
    End Property

    Protected Overrides Sub EtapeIDChanged()

    End Sub

    Protected Overrides Sub InitierClasse()


    End Sub

    Protected Overrides Function MettreAjour() As Boolean


        If CategorieSelectionne Is Nothing Then
            Dim reponseDoublon As MessageBoxResult

            ' The user can still confirm a duplicate name; answering No returns False before
            ' anything is written to Resultat.
            If EstDoublon() Then
                reponseDoublon = AfficherMessageView(GetDomaineValeurMessage("OUV-000016"), MessageBoxButton.YesNo)
                If reponseDoublon = MessageBoxResult.No Then
                    Return False
                End If
            End If

        Else
            ' Resultat must already be assigned by the caller; nothing in this class creates it. A
            ' category's number is copied only when it was picked from the list, so a typed
            ' category leaves NumeroCategorie as the caller set it.
            Resultat.NumeroCategorie = CategorieSelectionne.NumeroCategorieEmploi
        End If

        Resultat.JustificationCategorie = Justification
        Resultat.NomCategorie = NomCategorie
        Resultat.SalaireCategorie = SalaireMaximum
        ' A category picked from the list is the maintenance's own, associated to the event; a typed one is new.
        Resultat.EstAssociationCategorie = CategorieSelectionne IsNot Nothing

        Return True
    End Function

    Protected Overrides ReadOnly Property ProprietesListe As List(Of String)
        Get
            Dim maListe As New List(Of String)
            ' These names must match the Case labels in Validation, or the property will not be
            ' checked.
            maListe.Add("NomCategorie")
            maListe.Add("SalaireMaximum")
            Return maListe
        End Get
    End Property

    Protected Overrides Function SupprimerElement() As Boolean
        ' This screen only adds, so it always reports that nothing was deleted.
        Return False
    End Function


    'Le binder avec la validation
    ''' <summary>
    ''' L'indexeur de la classe. Répond aussi au binding de la validation automatique du binding.
    ''' </summary>
    ''' <param name="columnName">Nom de la propriété qui demande validation (son nom au moment du binding).</param>
    ''' <value></value>
    ''' <returns>Message de la ValidationRule si on est en erreur, nothing si la propriété a été validée avec succès.</returns>
    ''' <remarks>La property est en protected, pour la rendre accessible il faut faire un override public dans les classes enfants.</remarks>
    Protected Overrides Default ReadOnly Property Validation(columnName As String) As String
        Get
            Dim result As String = Nothing
            'Selon la propriété, on effectue les validations afin de valider la valeur de la propriété
            Select Case columnName
                Case "NomCategorie"
                    If String.IsNullOrEmpty(NomCategorie) Then
                        result = GetDomaineValeurMessage("OUV-000007")
                    End If
                Case "SalaireMaximum"
                    ' Zero and negative salaries are both rejected.
                    If SalaireMaximum <= 0 Then
                        result = GetDomaineValeurMessage("OUV-000008")
                    End If
            End Select

            Return result
        End Get
    End Property

#End Region

    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs
        ' No step-level error is ever reported from here; field checks go through Validation.
        Return Nothing
    End Function

#Region "Propriétés publiques"


    ''' <summary>
    ''' Utiliser pour vérifier si on a des doublons avant d'ajouter la catégorie 
    ''' </summary>
    ''' <remarks></remarks>
    Public Function EstDoublon() As Boolean
        Dim SrvEmploi = New Model.Categorie_Emploi(MainContext.DossiersID)
        Dim categorie = SrvEmploi.GetData(New Categorie_EmploiCritere With {.Sous_dossierID = MainContext.SousDossierID})

        For Each categ In categorie
            ' This is an exact match on the typed name, with no trimming. The list is fetched
            ' again on every call, so it reflects the categories saved for the current sub-file at
            ' that moment.
            If categ.categ_nom = NomCategorie Then
                Return True
            End If
        Next
        Return False
    End Function


    Private Property _categorieSelectionne As CategorieEmploiComplet

    Public Property CategorieSelectionne As CategorieEmploiComplet
        Get
            Return _categorieSelectionne
        End Get
        Set(value As CategorieEmploiComplet)
            _categorieSelectionne = value


            OnPropertyChanged(New PropertyChangedEventArgs("CategorieSelectionne"))

            ' MajChamps reads CategorieSelectionne rather than its argument, so the backing field
            ' must be assigned above before this call.
            MajChamps(value)

            ' True means no list item is chosen and the user is typing a new category.
            EstCatPasSelect = IsNothing(_categorieSelectionne)
        End Set
    End Property

    Private _estCatPasSelect As Boolean
    Public Property EstCatPasSelect As Boolean
        Get
            Return _estCatPasSelect
        End Get
        Set(value As Boolean)
            If _estCatPasSelect = value Then Exit Property
            _estCatPasSelect = value
            OnPropertyChanged(New PropertyChangedEventArgs("EstCatPasSelect"))
        End Set
    End Property

    Private Sub MajChamps(value As CategorieEmploiComplet)
        ' Clearing sets the salary to 0, which fails the SalaireMaximum rule. An empty name fails
        ' the NomCategorie rule. A new entry stays invalid until both are filled.
        If IsNothing(value) Then
            NomCategorie = String.Empty
            SalaireMaximum = 0D
            Justification = String.Empty
            NumCategorie = 0


        Else

            NomCategorie = CategorieSelectionne.NomCategorieEmploi
            NumCategorie = CategorieSelectionne.NumeroCategorieEmploi
            ' The category's hourly rate becomes the maximum salary shown for editing.
            SalaireMaximum = CategorieSelectionne.TauxHoraire
            Justification = CategorieSelectionne.Justification

        End If

    End Sub


    Private Property _listeCategorieEmploi As List(Of CategorieEmploiComplet)
    ''' <summary>
    ''' Liste des catégories d'emplois
    ''' </summary>
    ''' <value>Propriété en lecture/écriture</value>
    ''' <returns>Liste des catégories d'emplois</returns>
    ''' <remarks>Le ViewModel est maître quant aux valeurs transmises et reçues</remarks>
    Public Property ListeCategorieEmploi As List(Of CategorieEmploiComplet)
        Get
            Return _listeCategorieEmploi
        End Get
        Set(value As List(Of CategorieEmploiComplet))
            _listeCategorieEmploi = value
            OnPropertyChanged(New PropertyChangedEventArgs("ListeCategorieEmploi"))
        End Set
    End Property

    Private _numCategorie As Integer
    ''' <summary>
    ''' Numero de la categorie
    ''' </summary>
    ''' <value>Propriété en lecture/écriture</value>
    ''' <returns>Numero de la catégorie des emplois</returns>
    ''' <remarks>Le numéro de la catégorie (utilisé comme identifiant) sera envoyé à la BD</remarks>
    Public Property NumCategorie As Integer
        Get
            Return _numCategorie
        End Get
        Set(value As Integer)
            If _numCategorie = value Then Exit Property
            _numCategorie = value
            OnPropertyChanged(New PropertyChangedEventArgs("NumCategorie"))
        End Set
    End Property

    Private _nomCategorie As String
    ''' <summary>
    ''' Le nom de la catégorie
    ''' </summary>
    ''' <value>Propriété en lecture/écriture</value>
    ''' <returns>Nom de la catégorie</returns>
    ''' <remarks>Lecture/écriture possible</remarks>
    Public Property NomCategorie As String
        Get
            Return _nomCategorie
        End Get
        Set(value As String)
            ' VB string equality treats Nothing and String.Empty as equal. Clearing an unset name
            ' to String.Empty therefore raises no notification.
            If _nomCategorie = value Then Exit Property
            _nomCategorie = value
            OnPropertyChanged(New PropertyChangedEventArgs("NomCategorie"))
            ' EnregistrementActif is re-raised so its bindings refresh whenever an input field
            ' changes. It currently always returns True.
            OnPropertyChanged(New PropertyChangedEventArgs("EnregistrementActif"))
        End Set
    End Property

    Private _salaireMaximum As Decimal
    ''' <summary>
    ''' Salaire maximum accordé aux employés de cette catégorie
    ''' </summary>
    ''' <value>Propriété en lecture/écriture</value>
    ''' <returns>Salaire maximum accordé aux employés de cette catégorie</returns>
    ''' <remarks>Lecture/écriture possible</remarks>
    Public Property SalaireMaximum As Decimal
        Get
            Return _salaireMaximum
        End Get
        Set(value As Decimal)
            If _salaireMaximum = value Then Exit Property
            _salaireMaximum = value
            OnPropertyChanged(New PropertyChangedEventArgs("SalaireMaximum"))
            OnPropertyChanged(New PropertyChangedEventArgs("EnregistrementActif"))
        End Set
    End Property

    Private _justification As String
    ''' <summary>
    ''' Justification concernant cette catégorie d'emplois
    ''' </summary>
    ''' <value>Propriété en lecture/écriture</value>
    ''' <returns>Justification sur la catégorie d'emplois</returns>
    ''' <remarks>Lecture/écriture possible</remarks>
    Public Property Justification As String
        Get
            Return _justification
        End Get
        Set(value As String)
            If _justification = value Then Exit Property
            _justification = value
            OnPropertyChanged(New PropertyChangedEventArgs("Justification"))
            OnPropertyChanged(New PropertyChangedEventArgs("EnregistrementActif"))
        End Set
    End Property


    Public ReadOnly Property EnregistrementActif As Boolean
        Get
            Return True
        End Get
    End Property

#End Region

End Class
