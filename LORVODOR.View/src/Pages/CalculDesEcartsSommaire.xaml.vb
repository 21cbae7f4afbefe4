' Shows a summary grid of rate gaps in a page that builds its view model lazily from the hosting
' window's DataContext. On Loaded the view model becomes the page's DataContext, and the grid's
' fourth column header is chosen by EstEvenementEcartPresent. On Unloaded the cached view model is
' dropped, so the next load builds a fresh one from the window's current context. The view model
' is also exposed through ILorvodorPage.Contexte, which goes through the same lazy property.
Imports System.ComponentModel
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.Base
Imports System.Windows
Imports LORVODOR.ViewModel.Base.ViewModelBase
Imports System.Windows.Controls
Imports LORVODOR.View.ActionsAidePage.MoteurAidePage
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml
Partial Public Class CalculDesEcartsSommaire
    Inherits Page
    Implements ILorvodorPage

#Region "Propriétés et variables"
    Public ReadOnly Property Contexte As ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return Me.CalculDesEcartsSommaireVM
        End Get
    End Property
#End Region

#Region "Private"

    Private WithEvents _calculDesEcartsSommaireVM As CalculDesEcartsSommaireViewModel

    ''' <summary>
    ''' Va chercher ou créer un objet ViewModel
    ''' Pourrait probablement être déplacer dans la fabrique de ViewModel
    ''' </summary> 
    ''' <returns>Objet ViewModel</returns>
    Private ReadOnly Property CalculDesEcartsSommaireVM As CalculDesEcartsSommaireViewModel
        Get
            If _calculDesEcartsSommaireVM Is Nothing Then
                ' The window's DataContext is the source, so this must only run once the page is
                ' attached to a window; before that, Window.GetWindow returns Nothing.
                _calculDesEcartsSommaireVM = New CalculDesEcartsSommaireViewModel(Window.GetWindow(Me).DataContext)
            End If
            Return _calculDesEcartsSommaireVM
        End Get
    End Property

#End Region

#Region "PageLoaded/UnLoaded"
    Private Sub CalculDesEcartsSommaire_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Me.DataContext = CalculDesEcartsSommaireVM

        ' Columns.Item(3) is the fourth column counted from zero, so this relies on the column
        ' order declared in the XAML.
        If CalculDesEcartsSommaireVM.EstEvenementEcartPresent Then
            dtgCalculDesEcartsSommaire.Columns.Item(3).Header = "Taux de comparaison ($/h)"
        Else
            dtgCalculDesEcartsSommaire.Columns.Item(3).Header = "Rémunération globale ($/h)"
        End If


    End Sub

    Private Sub CalculDesEcartsSommaire_Unloaded(sender As Object, e As RoutedEventArgs) Handles Me.Unloaded
        ' Clearing the field makes the next read of CalculDesEcartsSommaireVM build a new view
        ' model instead of reusing the previous one.
        _calculDesEcartsSommaireVM = Nothing
    End Sub
#End Region

#Region "Implémentation ILorvodorPage"

    ''' <summary>
    ''' Returns a new view model built from the given main context, separate from the instance
    ''' cached in _calculDesEcartsSommaireVM.
    ''' </summary>
    Public Function CreerContexte(mainContexte As DataContext.MainWindowDataContext, etape As Data.Entites.LORVODOR3.x.xml.Etape) As ViewModelBase Implements ILorvodorPage.CreerContexte
        Return New CalculDesEcartsSommaireViewModel(mainContexte)
    End Function

    Public Function OverrideUriCibleAidePage() As Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function

#End Region

    Private Sub Button1_Click(sender As Object, e As RoutedEventArgs)
        Try
            ' Opens the gap popup modally, so the call blocks until the user closes it.
            Dim popup As New LORVODOR.View.EcartRemuneration()

            popup.ShowDialog()

        Catch ex As Exception

        End Try
    End Sub

End Class
