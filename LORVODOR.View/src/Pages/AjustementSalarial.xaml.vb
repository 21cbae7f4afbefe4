' Code-behind for a WPF page that binds its content to an AjustementSalarialViewModel built from
' the hosting window's MainWindowDataContext. It then shows one of two amount columns in
' dtgCalculDesVersements according to the sub-file's payment mode. The view model is created
' lazily and kept in the field, so Contexte and the Loaded handler share one instance.
Imports System.Windows.Controls.Primitives
Imports System.Windows.Controls
Imports System.Windows
Imports System.ComponentModel
Imports LORVODOR.Utilitaires
Imports LORVODOR.Utilitaires.Extensions
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.Data.Entites
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml


Partial Public Class AjustementSalarial
    Inherits Page
    Implements ILorvodorPage

#Region "Propriétés"

    Private WithEvents _ajustementSalarialVM As AjustementSalarialViewModel

#End Region

#Region "Accesseurs"

    Public ReadOnly Property Contexte As ViewModel.Base.ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return Me.AjustementSalarialVM
        End Get
    End Property

    ''' <summary>
    ''' Each call builds a new view model from mainContexte and does not store it, so it is a
    ''' different instance from the one returned by Contexte.
    ''' </summary>
    Public Function CreerContexte(mainContexte As LORVODOR.ViewModel.DataContext.MainWindowDataContext, etape As Etape) As LORVODOR.ViewModel.Base.ViewModelBase Implements ILorvodorPage.CreerContexte
        Return New AjustementSalarialViewModel(mainContexte)
    End Function

    ''' <summary>
    ''' The view model is created on first read from the DataContext of the window holding this
    ''' page. The page must already sit in a window whose DataContext is a MainWindowDataContext, or
    ''' the lookup or cast fails.
    ''' </summary>
    Private ReadOnly Property AjustementSalarialVM As AjustementSalarialViewModel
        Get
            If Me._ajustementSalarialVM Is Nothing Then
                Me._ajustementSalarialVM = New AjustementSalarialViewModel(CType(Window.GetWindow(Me).DataContext, MainWindowDataContext))
            End If

            Return Me._ajustementSalarialVM
        End Get
    End Property

#End Region

#Region "Événements"

    Private Sub AjustementSalarial_Loaded(sender As Object, e As RoutedEventArgs) Handles MyBase.Loaded
        'affecter la source de données au viewmodel reel et modifie l'affichage au besoin
        Me.DataContext = Me.AjustementSalarialVM
        ' This runs after load because Window.GetWindow only finds the window once the page is in
        ' the visual tree.
        GererAffichageSelonModeVersement()
    End Sub

#End Region

#Region "Méthodes privées"

    Private Sub GererAffichageSelonModeVersement()
        Dim mainWindowContexte As MainWindowDataContext = CType(Window.GetWindow(Me).DataContext, MainWindowDataContext)
        Dim mode As String = mainWindowContexte.SousDossier.sdoss_mode_versement

        'récupérer le type de versement pour savoir quelles colonnes afficher

        Select Case mode
            Case "$"
                Me.dtgCalculDesVersements.Columns(2).Visibility = Visibility.Visible
                Me.dtgCalculDesVersements.Columns(3).Visibility = Visibility.Collapsed
            Case "%"
                Me.dtgCalculDesVersements.Columns(2).Visibility = Visibility.Collapsed
                Me.dtgCalculDesVersements.Columns(3).Visibility = Visibility.Visible

        End Select

    End Sub

#End Region

#Region "Méthodes publiques"
    Public Function OverrideUriCibleAidePage() As System.Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function

#End Region

End Class
