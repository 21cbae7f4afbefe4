' Shows the preferences tab of the indemnity calculation and works on the view model inherited
' through DataContext. On load it takes the payment mode ("$" or "%") from the main window's
' sub-file. It adapts the adjustment column's format, the grid headers and the weekly-hours field
' to that mode. It then clears the view model's changed state, so this setup does not count as a
' user edit. The buttons hand cancel, apply and save to the view model and show its Error text.
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.Base
Imports System.Windows
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.Data.Entites

Namespace UserControl
''' <summary>
''' Interaction logic for CalculIndemnitePreference.xaml
''' </summary>
Partial Public Class CalculIndemnitePreference
    Inherits System.Windows.Controls.UserControl

#Region "Propriétés"

    ' Récupère la Vue principale où vit cette page
    Private ReadOnly Property MainWindow() As MainWindow
        Get
            Return Window.GetWindow(Me)
        End Get
    End Property

    Private _contexte As Base.ViewModelBase
    Private ReadOnly Property Contexte() As Base.ViewModelBase
        Get
            If (_contexte Is Nothing) Then
                ' The cast fails unless DataContext is a ViewModelBase. The handler is hooked only
                ' once, when the cache is filled.
                _contexte = CType(DataContext, Base.ViewModelBase)
                AddHandler _contexte.Disposed, AddressOf _contexte_Disposed
            End If

            Return _contexte
        End Get
    End Property

    Private Sub _contexte_Disposed(sender As Object, e As EventArgs)
        If _contexte IsNot Nothing Then
            ' Unhooking and clearing the cache makes the next access read DataContext again
            ' instead of keeping a disposed context.
            RemoveHandler Contexte.Disposed, AddressOf _contexte_Disposed
            _contexte = Nothing
        End If
    End Sub

    Private ReadOnly Property CalculIndemniteVM() As ViewModel.CalculIndemniteViewModel
        Get
            ' The cast fails if DataContext holds another type, and yields Nothing when it is
            ' unset.
            Return CType(DataContext, ViewModel.CalculIndemniteViewModel)
        End Get
    End Property

#End Region

#Region "Comportement du UC"

#Region "Chargement"
    Private Sub calculIndemnitePreference_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' Without a view model the whole setup is skipped.
        If CalculIndemniteVM() IsNot Nothing Then

            ' Dans le cas ou la colonne est en dollars on souhaite afficher les montants avec 2 decimales
            Try

                Dim mode As String = CType(Window.GetWindow(Me).DataContext, MainWindowDataContext).SousDossier.sdoss_mode_versement

                ' P2 shows 0.125 as a percentage with two decimals (12.50 %), and {0:n2} shows
                ' 1234.5 as 1,234.50; separators follow the current culture. Any exception here
                ' leaves the column format unchanged.
                If mode = "%" Then
                    CType(ColonneAjustement.Binding, System.Windows.Data.Binding).StringFormat = "P2"
                Else
                    CType(ColonneAjustement.Binding, System.Windows.Data.Binding).StringFormat = "{0:n2}"
                End If

            Catch ex As Exception

            End Try


            DataContext = CalculIndemniteVM

            GererAffichagePreferencesSelonModeVersement()

            ' A stored first-period date is kept; otherwise the picker is reset.
            If Not (CalculIndemniteVM.DatePremierePeriode.HasValue) Then
                DefinirSelectionDerniereDateAuCalendrier()
            End If

            ' Runs last so the writes made by this setup are not seen as pending changes.
            CalculIndemniteVM.SetEtatChangeFalse()

        End If
    End Sub


    Private Sub DefinirSelectionDerniereDateAuCalendrier()
        ' Assigning a date and then Nothing leaves the picker with no selected date.
        datePickerPremierePeriodePaie.SelectedDate = DateTime.Now
        datePickerPremierePeriodePaie.SelectedDate = Nothing
    End Sub

    Private Sub GererAffichagePreferencesSelonModeVersement()
        Dim mode As String = CType(Window.GetWindow(Me).DataContext, MainWindowDataContext).SousDossier.sdoss_mode_versement

        ' Column indexes 1 and 2 assume the grid's column order. A mode other than "$" or "%"
        ' leaves headers, visibility and ModeVersement as they are.
        If (mode = "$") Then

            gridNombreHeuresSemaine.Visibility = System.Windows.Visibility.Visible
            CalculIndemniteVM.ModeVersement = "$"

            dtgCalculsDetails.Columns(2).Header = "Ajustement ($)"
            dtgCalculsDetails.Columns(1).Header = "Heures rémunérées"
            GererAffichageNombreHeuresSemaine()


        ElseIf (mode = "%") Then

            gridNombreHeuresSemaine.Visibility = System.Windows.Visibility.Collapsed
            CalculIndemniteVM.ModeVersement = "%"

            dtgCalculsDetails.Columns(2).Header = "Ajustement (%)"
            dtgCalculsDetails.Columns(1).Header = "Salaire brut versé"


        End If

    End Sub

#End Region

    Private Sub ValidationTextBoxNombreHeuresSemaine(sender As Object, e As Input.TextCompositionEventArgs)
        Dim regex As New System.Text.RegularExpressions.Regex("[^0-9.,]+")
        ' Blocks any typed text containing a character other than digits, '.' or ','. For example,
        ' "7" passes and "h" is rejected.
        e.Handled = regex.IsMatch(e.Text)
    End Sub


    Private Sub GererAffichageNombreHeuresSemaine()
    End Sub

#End Region

#Region "Gestion des boutons"

    Private Sub btnAnnuler_Click(sender As Object, e As RoutedEventArgs) Handles btnAnnuler.Click

        ' Reverts both the current calculations and the preferences, then clears the displayed
        ' error.
        CalculIndemniteVM.AnnulerModificationsAuxCalculsCourants()
        CalculIndemniteVM.AnnulerModificationsAuxPreferencesDeCalculCourantes()
        txtbErreur.Text = ""

        Dim mode As String = CType(Window.GetWindow(Me).DataContext, MainWindowDataContext).SousDossier.sdoss_mode_versement


    End Sub

    Private Sub btnAppliquerPreferences_Click(sender As Object, e As RoutedEventArgs) Handles btnAppliquerPreferences.Click

        ' Tells the view model this is an apply rather than a save; the save button sets it back
        ' to False.
        CalculIndemniteVM.AppliquerPreferenceSelectionne = True
        CalculIndemniteVM.AppliquerPreferences()
        txtbErreur.Text = CalculIndemniteVM.Error

    End Sub

    Private Sub btnEnregistrer_Click(sender As Object, e As RoutedEventArgs) Handles btnEnregistrer.Click

        CalculIndemniteVM.AppliquerPreferenceSelectionne = False
        CalculIndemniteVM.Sauvegarder()
        txtbErreur.Text = CalculIndemniteVM.Error

        Dim mode As String = CType(Window.GetWindow(Me).DataContext, MainWindowDataContext).SousDossier.sdoss_mode_versement

    End Sub

#End Region

    
    Private Sub btnAjouterCateg_Click(sender As Object, e As RoutedEventArgs) Handles btnEvenements.Click

        ' The popup gets a Titulaire built from the selected employment category and holder name,
        ' so a category must be selected.
        Dim event_Popup As New ListeEvenementsPopup(Me.MainWindow, New Titulaire With {.NomCategorieEmploi = CalculIndemniteVM.SelectionCategorieEmploi.NomCategorieEmploi,
                                                                                       .NomTitulaire = CalculIndemniteVM.NomTitulaire,
                                                                                       .NumeroCategorieEmploi = CalculIndemniteVM.SelectionCategorieEmploi.NumeroCategorieEmploi})
        event_Popup.ShowDialog()

    End Sub
End Class
End Namespace
