' Shows the events of one Titulaire in a separate window. The constructor stores the main window
' and the titulaire. On Loaded, the view model is built lazily from both and bound. The adjustment
' column's format and header are then set from the current sub-dossier's payment mode. The close
' button just closes the window.
Imports System.Windows
Imports System.Windows.Controls
Imports LORVODOR.Data.Entites
Imports System.Windows.Controls.Primitives
Imports LORVODOR.ViewModel.Routine
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml

''' <summary>
''' Logique d'interaction pour ListeEvenementsPopup.xaml
''' </summary>
''' <remarks></remarks>
Partial Public Class ListeEvenementsPopup
    Inherits Window
    Implements ILorvodorPage, System.ComponentModel.INotifyPropertyChanged

#Region "Properties/Variables"

    Private Property MainWindow As MainWindow
    Private Property TitulaireCourant As Titulaire
    Private Property CalculIndemniteCourant As CalculIndemnite

    Private _listeEvenementsPopupVM As ViewModel.ListeEvenementsPopupViewModel
    ''' <summary>
    ''' Retourne ou initialise au besoin l'objet DataContext de la page
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private ReadOnly Property ListeEvenementsPopupVM As ViewModel.ListeEvenementsPopupViewModel
        Get
            If _listeEvenementsPopupVM Is Nothing Then
                ' This depends on MainWindow and TitulaireCourant, which only the constructor
                ' sets, so it must not be read before construction ends.
                _listeEvenementsPopupVM = New ViewModel.ListeEvenementsPopupViewModel(MainWindow.DataContext, TitulaireCourant)
            End If

            Return _listeEvenementsPopupVM
        End Get
    End Property

#End Region

    Public Sub New(ByVal _mainWindow As MainWindow, ByVal _titulaire As Titulaire)
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        Me.MainWindow = _mainWindow
        Me.TitulaireCourant = _titulaire
    End Sub

    Public ReadOnly Property Contexte As ViewModel.Base.ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return ListeEvenementsPopupVM
        End Get

    End Property
    Private Sub ListeEvenementsPopup_Loaded(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        Me.DataContext = ListeEvenementsPopupVM

        ' Any exception while reading the payment mode or changing the column is swallowed; the
        ' column then keeps the format and header from the XAML.
        Try
            Dim SousDossierModeVersement = DirectCast(Me.MainWindow.DataContext(), ViewModel.DataContext.MainWindowDataContext).SousDossier.sdoss_mode_versement

            Dim myBinding As System.Windows.Data.Binding = ColonneEcartCalcul.Binding

            ' In "%" mode, P2 scales by 100, so 0.035 shows as 3.50 % in the current culture. Any
            ' other mode uses n2, so 1.5 shows as 1.50. Columns(2) is taken by index as the
            ' adjustment column.
            If SousDossierModeVersement = "%" Then

                myBinding.StringFormat = "P2"
                dtgEvenementsPopup.Columns(2).Header = "Ajustement (%)"
            Else
                myBinding.StringFormat = "{0:n2}"
                dtgEvenementsPopup.Columns(2).Header = "Ajustement ($/h)"
            End If
        Catch ex As Exception

        End Try

    End Sub

    Public Function CreerContexte(ByVal mainContexte As ViewModel.DataContext.MainWindowDataContext, ByVal etape As LORVODOR.Data.Entites.LORVODOR3.x.xml.Etape) As ViewModel.Base.ViewModelBase Implements ILorvodorPage.CreerContexte
        ' Builds its own view model instance from the given main context and the stored titulaire,
        ' apart from the one bound in Loaded.
        Return New ViewModel.ListeEvenementsPopupViewModel(mainContexte, TitulaireCourant)
    End Function
    Private Sub btnFermer_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnFermer.Click
        Me.Close()
    End Sub


    Public Function OverrideUriCibleAidePage() As System.Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing

    End Function

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
End Class
