Imports System.ComponentModel
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.ViewModel.Enums

''' <summary>
''' Last step of an event: the user chooses to record a new event (back to the events step) or to
''' end the process (on to the posting step, where the sub-file is closed).
''' </summary>
Public Class FinEvenementViewModel
    Inherits ViewModelBase

    Private _choixFinEvenement As FinEvenementEnum.FinEvenement = FinEvenementEnum.FinEvenement.nonDefini

    Public Sub New(ByVal mainContext As MainWindowDataContext)
        MyBase.New(mainContext)
    End Sub

    Public Property ChoixFinEvenement As FinEvenementEnum.FinEvenement
        Get
            Return _choixFinEvenement
        End Get
        Set(value As FinEvenementEnum.FinEvenement)
            If _choixFinEvenement <> value Then
                _choixFinEvenement = value
                OnPropertyChanged(New PropertyChangedEventArgs("ChoixFinEvenement"))
                OnPropertyChanged(New PropertyChangedEventArgs("EstNouvelEvenement"))
                OnPropertyChanged(New PropertyChangedEventArgs("EstTerminerProcessus"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Radio-button form of ChoixFinEvenement.
    ''' </summary>
    Public Property EstNouvelEvenement As Boolean
        Get
            Return ChoixFinEvenement = FinEvenementEnum.FinEvenement.NouvelEvenement
        End Get
        Set(value As Boolean)
            If value Then ChoixFinEvenement = FinEvenementEnum.FinEvenement.NouvelEvenement
        End Set
    End Property

    Public Property EstTerminerProcessus As Boolean
        Get
            Return ChoixFinEvenement = FinEvenementEnum.FinEvenement.TerminerProcessus
        End Get
        Set(value As Boolean)
            If value Then ChoixFinEvenement = FinEvenementEnum.FinEvenement.TerminerProcessus
        End Set
    End Property

    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return "finEvenement"
        End Get
    End Property

    Protected Overrides ReadOnly Property ProprietesListe As List(Of String)
        Get
            Return New List(Of String) From {"ChoixFinEvenement"}
        End Get
    End Property

    Default Protected Overrides ReadOnly Property Validation(columnName As String) As String
        Get
            If columnName = "ChoixFinEvenement" AndAlso ChoixFinEvenement = FinEvenementEnum.FinEvenement.nonDefini Then
                Return GetDomaineValeurMessage("FEV-000001")
            End If
            Return Nothing
        End Get
    End Property

    Protected Overrides Sub AmorcerProprietes()
        _choixFinEvenement = FinEvenementEnum.FinEvenement.nonDefini
    End Sub

    Protected Overrides Sub AssignerProprietesSpecifique()
        OnPropertyChanged(New PropertyChangedEventArgs(Nothing))
    End Sub

    Protected Overrides Sub EtapeIDChanged()
    End Sub

    Protected Overrides Sub InitierClasse()
    End Sub

    ''' <summary>
    ''' Goes to the events step (a new event) or to the posting step (end of the process). The
    ''' choice is marked saved first, so leaving the page asks nothing.
    ''' </summary>
    Protected Overrides Function MettreAjour() As Boolean
        Dim choix As FinEvenementEnum.FinEvenement = ChoixFinEvenement
        SetEstEtatChange(False)
        If choix = FinEvenementEnum.FinEvenement.NouvelEvenement Then
            MainContext.NaviguerAEtapeEvenement()
        Else
            MainContext.NaviguerAEtapeAffichage()
        End If
        Return True
    End Function

    Protected Overrides Function SupprimerElement() As Boolean
        Return False
    End Function

    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs
        Return RMU_00_ValiderAccesPage()
    End Function

End Class
