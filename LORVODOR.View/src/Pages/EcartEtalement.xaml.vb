' Binds the page to an EcartEtalementViewModel built from the host window's MainWindowDataContext,
' forwards save and cancel clicks to it and shows its Error text in txtbErreur. After each load
' and after a date save, CalculerCouleurColonnes asks a service for five payment dates. It then
' greys each dtgEcarts date column whose date is before the current event's date. Contexte exposes
' the bound view model to navigation, while CreerContexte builds a separate one.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media
Imports System.Windows.Markup
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model.Transaction


Partial Public Class EcartEtalement
    Implements ILorvodorPage

#Region "Propriétés et objets permettant la transition entre la Vue et le Viewmodel"

    ''' <summary>
    ''' Raised only by the Loaded handler; the next read of EcartEtalementVM rebuilds the view model
    ''' and clears it again.
    ''' </summary>
    Private estDeclencheParLoad As Boolean = False

    Private ReadOnly Property MainWindow() As MainWindow
        Get
            Return CType(Window.GetWindow(Me), MainWindow)
        End Get
    End Property

    Private _ecartEtalementVM As EcartEtalementViewModel
    Private ReadOnly Property EcartEtalementVM() As EcartEtalementViewModel
        Get

            ' Rebuilt when nothing is cached or a load just happened, so each load starts from the
            ' window's current MainWindowDataContext; the window's DataContext must be of that
            ' type.
            If _ecartEtalementVM Is Nothing Or estDeclencheParLoad Then
                _ecartEtalementVM = New EcartEtalementViewModel(CType(Window.GetWindow(Me).DataContext, MainWindowDataContext), True)
            End If

            estDeclencheParLoad = False

            Return _ecartEtalementVM
        End Get
    End Property

#End Region

#Region "Gestion des évènements"
    Private Sub gestionEvenements_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        ' The flag is raised before the getter runs so DataContext receives a fresh view model.
        estDeclencheParLoad = True
        Me.DataContext = EcartEtalementVM

        Me.CalculerCouleurColonnes()
    End Sub

    Private Sub btnEnregistrer_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnEnregistrer.Click
        ' ActionMiseAJourCategorie is True here and False for the date button, which otherwise
        ' calls the same Sauvegarder.
        Me.EcartEtalementVM.ActionMiseAJourCategorie = True
        Me.EcartEtalementVM.Sauvegarder()

        txtbErreur.Text = Me.EcartEtalementVM.Error
    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnAnnuler.Click
        Me.EcartEtalementVM.Annuler()

        ' Clearing DataContext and setting back the same instance forces the bindings to re-read
        ' the values restored by Annuler.
        Me.DataContext = Nothing
        Me.DataContext = EcartEtalementVM

        txtbErreur.Text = ""
    End Sub

    Private Sub btnModifier_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnModifierDate.Click
        Me.EcartEtalementVM.ActionMiseAJourCategorie = False
        Me.EcartEtalementVM.Sauvegarder()

        txtbErreur.Text = Me.EcartEtalementVM.Error

        ' Colours are recomputed only after this save, so the greyed columns follow the service's
        ' dates after it.
        Me.CalculerCouleurColonnes()
    End Sub

    ''' <summary>
    ''' The pattern matches any character other than a digit, comma or period, and Handled = True
    ''' drops that input; "7" or "," is accepted, "a" or "-" is rejected.
    ''' </summary>
    Private Sub NumberValidationTextBox(ByVal sender As Object, ByVal e As System.Windows.Input.TextCompositionEventArgs)
        Dim regex As New System.Text.RegularExpressions.Regex("[^0-9,.]+")
        e.Handled = regex.IsMatch(e.Text)
    End Sub

    ''' <summary>
    ''' Grey cells mark dates before the current event; when EcartDatePremierVersement is empty or
    ''' the service finds no first-payment date, the columns keep the style they already had.
    ''' </summary>
    Private Sub CalculerCouleurColonnes()
        Dim styleGris As New Style(GetType(DataGridCell))
        styleGris.Setters.Add(New Setter(Control.BackgroundProperty, Brushes.Gray))
        styleGris.Setters.Add(New Setter(Control.BorderThicknessProperty, New Thickness(1, 1, 1, 1)))
        styleGris.Setters.Add(New Setter(Control.BorderBrushProperty, Brushes.LightGray))

        Dim styleBlanc As New Style(GetType(DataGridCell))
        styleBlanc.Setters.Add(New Setter(Control.BorderThicknessProperty, New Thickness(1, 1, 1, 1)))
        styleBlanc.Setters.Add(New Setter(Control.BorderBrushProperty, Brushes.GhostWhite))

        If Not String.IsNullOrEmpty(Me.EcartEtalementVM.EcartDatePremierVersement) Then
            Dim ServiceEcartEtalement As Model.IServiceEcartEtalement = New Model.ServiceEcartEtalement(Me.MainWindow.MainWindowDataContext.DossiersID)
            Dim monExtrant As Model.ExtrantObtenirEcartEtalementEvenement
            Dim monIntrant As New Model.IntrantObtenirEcartEtalementEvenement

            monIntrant.IdSousDossierEvenement = Me.MainWindow.MainWindowDataContext.SousDossierID
            ' Reading Value requires SousDossierMaintienCourantID to be set at this point.
            monIntrant.IdSousDossierMaintient = Me.MainWindow.MainWindowDataContext.SousDossierMaintienCourantID.Value

            monExtrant = ServiceEcartEtalement.ObtenirEcartEtalementEvenement(monIntrant)

            If monExtrant.EstDatePremierVersementPresent Then

                ' Date1Affichage to Date5Affichage map in order to columns 2 to 6; only a date
                ' strictly before DateEvenement greys its column, and an equal or later one gets
                ' the white style. If Date1 and Date2 precede the event, columns 2 and 3 turn grey
                ' and 4 to 6 white.
                If CDate(monExtrant.ZoneDateVersement.Date1Affichage) < Me.MainWindow.MainWindowDataContext.EvenementEnCours.DateEvenement Then
                    Me.dtgEcarts.Columns.Item(2).CellStyle = styleGris
                Else
                    Me.dtgEcarts.Columns.Item(2).CellStyle = styleBlanc
                End If

                If CDate(monExtrant.ZoneDateVersement.Date2Affichage) < Me.MainWindow.MainWindowDataContext.EvenementEnCours.DateEvenement Then
                    Me.dtgEcarts.Columns.Item(3).CellStyle = styleGris
                Else
                    Me.dtgEcarts.Columns.Item(3).CellStyle = styleBlanc
                End If

                If CDate(monExtrant.ZoneDateVersement.Date3Affichage) < Me.MainWindow.MainWindowDataContext.EvenementEnCours.DateEvenement Then
                    Me.dtgEcarts.Columns.Item(4).CellStyle = styleGris
                Else
                    Me.dtgEcarts.Columns.Item(4).CellStyle = styleBlanc
                End If

                If CDate(monExtrant.ZoneDateVersement.Date4Affichage) < Me.MainWindow.MainWindowDataContext.EvenementEnCours.DateEvenement Then
                    Me.dtgEcarts.Columns.Item(5).CellStyle = styleGris
                Else
                    Me.dtgEcarts.Columns.Item(5).CellStyle = styleBlanc
                End If

                If CDate(monExtrant.ZoneDateVersement.Date5Affichage) < Me.MainWindow.MainWindowDataContext.EvenementEnCours.DateEvenement Then
                    Me.dtgEcarts.Columns.Item(6).CellStyle = styleGris
                Else
                    Me.dtgEcarts.Columns.Item(6).CellStyle = styleBlanc
                End If

            End If

        End If

    End Sub

#End Region

#Region "Navigation - Propriétés et methodes pour l'implantation de l'interface ICESPAGE"

    Public ReadOnly Property Contexte() As LORVODOR.ViewModel.Base.ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return EcartEtalementVM
        End Get
    End Property

    ''' <summary>
    ''' Builds a separate view model with False as second argument, unlike the True used for the
    ''' page's own; etape is not used.
    ''' </summary>
    Public Function CreerContexte(ByVal mainContexte As LORVODOR.ViewModel.DataContext.MainWindowDataContext, ByVal etape As LORVODOR.Data.Entites.LORVODOR3.x.xml.Etape) As LORVODOR.ViewModel.Base.ViewModelBase Implements ILorvodorPage.CreerContexte
        Return New EcartEtalementViewModel(mainContexte, False)
    End Function

    Public Function OverrideUriCibleAidePage() As System.Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function

#End Region

End Class
