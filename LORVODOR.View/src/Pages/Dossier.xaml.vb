' Code-behind for a page listing folders in a grid and letting the user open one or start creating
' a new one. The page's view model is created lazily from the hosting window's
' MainWindowDataContext and set as DataContext on Loaded. Contexte returns that same cached
' instance. Opening reads the selected row's DossiersID and hands an OuvrirDossier routine to the
' main window. Both the Ouvrir button and a double-click on a grid cell trigger this. Creation
' navigates the main frame to the SousDossier page.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Media
Imports System.ComponentModel
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml
Imports System.Windows.Threading
Imports LORVODOR.ViewModel
Imports LORVODOR.Data.Entites
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.Routine

Partial Public Class Dossier

    Implements ILorvodorPage

#Region "Variables"
    Private _dossierVM As DossierViewModel
#End Region

#Region "Constructeur"

    Public Sub New()

        InitializeComponent()
    End Sub
#End Region

#Region "Propriétés"

    ''' <summary>
    ''' Casts the hosting window; yields Nothing while the page is not attached to a window.
    ''' </summary>
    Private ReadOnly Property MainWindow() As MainWindow
        Get
            Return DirectCast(System.Windows.Window.GetWindow(Me), MainWindow)
        End Get
    End Property

    ''' <summary>
    ''' Same lazy rule as above: the first read must happen once the page is in a window whose
    ''' DataContext is a MainWindowDataContext.
    ''' </summary>
    Public ReadOnly Property DossierVM() As ViewModel.DossierViewModel
        Get
            If _dossierVM Is Nothing Then
                _dossierVM = New DossierViewModel(DirectCast(System.Windows.Window.GetWindow(Me).DataContext, DataContext.MainWindowDataContext))
            End If
            Return _dossierVM
        End Get
    End Property
#End Region

#Region "Initialisation"
    Private Sub Dossier_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Me.DataContext = DossierVM
    End Sub
#End Region

#Region "Commandes"

    Private Sub btnOuvrir_Click(sender As Object, e As RoutedEventArgs) Handles btnOuvrir.Click
        OuvrirDossier()
    End Sub

    Private Sub OuvrirDossier()
        ' Without a host window or a selected row the call does nothing, so a click with an empty
        ' selection is harmless.
        If Not Me.MainWindow Is Nothing AndAlso Not Me.dtgDossier.SelectedItem Is Nothing Then
            ' Grid items are DataRowView objects wrapping typed DossiersRow rows; the row's
            ' DossiersID identifies the folder the routine opens.
            Dim DossiersID As Integer = DirectCast(DirectCast(Me.dtgDossier.SelectedItem, DataRowView).Row, DossiersDataSet.DossiersRow).DossiersID
            Me.MainWindow.ExecuterRoutine(New OuvrirDossier(Me.MainWindow.MainWindowDataContext, DossiersID))
        End If
    End Sub

    Private Sub btnCreerDossier_Click(sender As Object, e As RoutedEventArgs) Handles btnCreerDossier.Click
        MainWindow.frmPrincipal.Navigate(New Uri("Pages/SousDossier.xaml", UriKind.Relative))
    End Sub

    Private Sub dtgDossier_MouseDoubleClick(sender As Object, e As System.Windows.Input.MouseButtonEventArgs) Handles dtgDossier.MouseDoubleClick
        ' Walks up the visual tree from the clicked element until it reaches a DataGridCell or the
        ' root. Double-clicks on headers, scrollbars or empty grid space find no cell and open
        ' nothing.
        Dim element As DependencyObject = e.OriginalSource

        While (Not element Is Nothing) AndAlso (Not TypeOf element Is DataGridCell)
            element = System.Windows.Media.VisualTreeHelper.GetParent(element)
        End While

        If TypeOf element Is DataGridCell Then
            OuvrirDossier()
        End If

    End Sub
#End Region

#Region "Interface"
    ''' <summary>
    ''' Returns a new view model each call, separate from the one cached for Contexte.
    ''' </summary>
    Public Function CreerContexte(mainContexte As ViewModel.DataContext.MainWindowDataContext, etape As Etape) As ViewModel.Base.ViewModelBase Implements ILorvodorPage.CreerContexte
        Return New DossierViewModel(mainContexte)
    End Function

    Public ReadOnly Property Contexte As ViewModel.Base.ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return DossierVM
        End Get
    End Property

    Public Function OverrideUriCibleAidePage() As Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function

#End Region

End Class
