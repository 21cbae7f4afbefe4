' Loads the indemnity events for one holder when the popup is built, and exposes them sorted by
' event number as a bindable list. The constructor passes the holder and the sub-file's payment
' mode to ObtenirEvenementsIndemnites. That method queries the indemnity calculation service for
' the current dossiers and sub-file. The base-class hooks do no work here: updating, deleting and
' validation return False or Nothing.
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model

Public Class ListeEvenementsPopupViewModel
    Inherits ViewModelBase

    Sub New(ByVal mainContext As LORVODOR.ViewModel.DataContext.MainWindowDataContext, ByVal _titulaire As Titulaire)

        MyBase.New(mainContext)
        Me.TitulaireCourant = _titulaire

        ' The setter of ListeEvenements raises a change notification and then clears the changed
        ' state, so this initial load does not mark the view model as modified.
        ListeEvenements = ObtenirEvenementsIndemnites(TitulaireCourant, Me.MainContext.SousDossier.sdoss_mode_versement)


    End Sub

    Private Property TitulaireCourant As Titulaire

#Region " METHODES DE BASE "

    Protected Overrides Sub AmorcerProprietes()

    End Sub

    Protected Function ObtenirEvenementsIndemnites(ByVal titulaire As Titulaire, ByVal modeVersement As String) As List(Of EvenementIndemnite)

        Dim serviceIndemnite As New ServiceCalculIndemnite(MainContext.DossiersID)

        Dim intrant As New IntrantObtenirEvenementIndemnite
        intrant.Titulaire = titulaire
        intrant.SousDossierMaintienID = MainContext.SousDossierID

        intrant.ModeVersement = modeVersement

        ' Copies the service's events into a new list ordered ascending by NumeroEvenement; for
        ' example, events numbered 3, 1, 2 come back as 1, 2, 3.
        Return New List(Of EvenementIndemnite)(serviceIndemnite.ObtenirEvenementIndemnite(intrant).ListeEvenementsIndemnite.OrderBy(Function(e) e.NumeroEvenement))

    End Function
    Protected Overrides Sub AssignerProprietesSpecifique()

    End Sub

    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return "ListeEvenementsPopup"
        End Get
    End Property

    Protected Overrides Sub EtapeIDChanged()
    End Sub

    Protected Overrides Sub InitierClasse()
    End Sub

    Protected Overrides Function MettreAjour() As Boolean
        Return False
    End Function

    Protected Overrides ReadOnly Property ProprietesListe As System.Collections.Generic.List(Of String)
        Get
            Return Nothing
        End Get
    End Property

    Protected Overrides Function SupprimerElement() As Boolean
        Return Nothing
    End Function

    Default Protected Overrides ReadOnly Property Validation(columnName As String) As String
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs
        Return Nothing
    End Function

#End Region

#Region " PROPRIETES DE CLASSES "

    Private _listeEvenements As List(Of EvenementIndemnite)
    ''' <summary>
    ''' Obtient ou définit la liste des evenements indemnité associée au titulaire courant.
    ''' </summary>
    Public Property ListeEvenements As List(Of EvenementIndemnite)
        Get
            Return _listeEvenements
        End Get
        Set(value As List(Of EvenementIndemnite))
            ' This compares references, so assigning the same list instance does nothing, while a
            ' different list with equal contents still notifies.
            If Not _listeEvenements Is value Then
                _listeEvenements = value
                OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ListeEvenements"))
                SetEstEtatChange(False)
            End If
        End Set
    End Property

#End Region

End Class
