' A WPF page edits one sub-file through a SousDossierViewModel that is created on first use from
' the hosting window's data context. It works in two modes: in creation mode, Commencer saves and
' then moves to the next step, while in Edition mode Enregistrer saves and stays on the page. The
' view model gets two callbacks into the page. One runs the CreerDossier routine and the other
' asks the user to confirm a change to NomEntreprise. Its message requests and property errors are
' shown through MainWindow.AfficherMessage. Loaded has to run first, because it binds the view
' model, chooses which button is visible and subscribes to message requests.
Imports LORVODOR.ViewModel
Imports LORVODOR.Data.Entites
Imports System.Windows.Controls.Primitives
Imports System.Printing
Public Class SousDossier
    Inherits PageFunction(Of String)
    Implements LORVODOR.View.ILorvodorPage

    ''' <summary>
    ''' Declared WithEvents so that _sousDossierVM_PropertyException is wired up; the field stays
    ''' Nothing until SousDossierVM is first read.
    ''' </summary>
    Private WithEvents _sousDossierVM As ViewModel.SousDossierViewModel
    Private ReadOnly Property SousDossierVM() As ViewModel.SousDossierViewModel
        Get
            ' Window.GetWindow(Me) is only available once the page is hosted in a window, so the
            ' first read has to come after that, as it does in Loaded; the preview handler is
            ' attached just this once.
            If _sousDossierVM Is Nothing Then
                _sousDossierVM = New SousDossierViewModel(CType(Window.GetWindow(Me).DataContext, DataContext.MainWindowDataContext), AddressOf CreerDossierHandler)
                _sousDossierVM.PreviewPropertyChangedHandler = AddressOf PreviewPropertyChangedHandler
            End If
            Return _sousDossierVM
        End Get
    End Property
    ''' <summary>
    ''' The view model waits for the answer: the user's button choice is written back into
    ''' e.resultat for the view model to read.
    ''' </summary>
    Public Sub SousDossier_AfficherMessageRequete(ByVal sender As Object, ByVal e As ViewModel.AfficherMessageEventArgs)
        e.resultat = MainWindow.AfficherMessage(e.message, e.messageBoutons)
    End Sub

    ''' <summary>
    ''' Set to True only by btnCommencer and never reset on this page; its value is passed to the
    ''' CreerDossier routine.
    ''' </summary>
    Private Property EstModeCreation As Boolean
    Private ReadOnly Property MainWindow() As MainWindow
        Get
            Return CType(Window.GetWindow(Me), MainWindow)
        End Get
    End Property
    ''' <summary>
    ''' The two rows are copied into the routine's properties, and the routine is run by MainWindow
    ''' with the current creation flag.
    ''' </summary>
    Private Sub CreerDossierHandler(ByRef dossier As DossiersDataSet.DossiersRow, ByRef sousDossier As Sous_dossierDataSet.Sous_dossierRow)
        MainWindow.ExecuterRoutine(New Routine.CreerDossier(MainWindow.MainWindowDataContext) With {.Dossier = dossier, .SousDossier = sousDossier, .EstModeCreation = EstModeCreation})
    End Sub

#Region "Gestion du cas d'utilisation"
    Public Enum enumModeAffichage
        NonDefini
        Edition
    End Enum
    Private ReadOnly Property ModeAffichage() As enumModeAffichage
        Get
            Dim resultat As SousDossier.enumModeAffichage = enumModeAffichage.NonDefini
            ' IsDefined is checked before Parse, so an empty or unknown step argument gives
            ' NonDefini instead of an exception; for example "Edition" gives Edition, but
            ' "edition" gives NonDefini because name matching is case sensitive.
            If Not String.IsNullOrEmpty(MainWindow.MainWindowDataContext.ArgsEtapeCourante) AndAlso [Enum].IsDefined(GetType(SousDossier.enumModeAffichage), MainWindow.MainWindowDataContext.ArgsEtapeCourante) Then
                resultat = [Enum].Parse(GetType(SousDossier.enumModeAffichage), MainWindow.MainWindowDataContext.ArgsEtapeCourante)
            End If
            Return resultat
        End Get
    End Property

#End Region


    Private Sub btnCommencer_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnCommencer.Click
        EstModeCreation = True
        Enregistrer(True)
    End Sub

    Private Sub SousDossier_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        DataContext = SousDossierVM
        txtNomEntreprise.Focus()
        'Afficher/cacher le bouton commencer et enregistrer selon le moded d'affichage
        Select Case ModeAffichage
            Case enumModeAffichage.Edition
                btnCommencer.Visibility = Windows.Visibility.Collapsed
            Case Else
                btnEnregistrer.Visibility = Windows.Visibility.Collapsed
        End Select

        SousDossierVM.ActiverEvenementOuvert()
        ' Removing before adding leaves exactly one subscription when Loaded fires again, for
        ' example after navigating back to the page.
        RemoveHandler SousDossierVM.AfficherMessageRequete, AddressOf SousDossier_AfficherMessageRequete
        AddHandler SousDossierVM.AfficherMessageRequete, AddressOf SousDossier_AfficherMessageRequete
    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnAnnuler.Click
        SousDossierVM.RemiseAZero()
        rdoEvaluationMaintient.IsChecked = False
        rdoExerciceInitial.IsChecked = False
        ' Clearing and then restoring DataContext makes every binding re-read the reset view
        ' model, even though the instance is the same.
        Me.DataContext = Nothing
        Me.DataContext = SousDossierVM
        txtbErreur.Text = ""
        txtNomEntreprise.Focus()
    End Sub
    Private Sub rdoExerciceInitial_Checked(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles rdoExerciceInitial.Checked
        ' Choosing this option clears the validation error left on the other option's date picker.
        Validation.ClearInvalid(dtpDateMaintient.GetBindingExpression(DatePicker.SelectedDateProperty))
    End Sub
    Private Sub rdoEvaluationMaintient_Checked(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles rdoEvaluationMaintient.Checked
        Validation.ClearInvalid(dtpDateRealisation.GetBindingExpression(DatePicker.SelectedDateProperty))
    End Sub


    Private Sub PreviewPropertyChangedHandler(ByVal sender As Object, ByVal p As ViewModel.PreviewPropertyChangedEventArgs)
        If p.PropertyName = "NomEntreprise" Then
            ' Answering No cancels the NomEntreprise change, and Yes lets it go through.
            p.Cancel = (MainWindow.AfficherMessage(SousDossierVM.GetDomaineValeurMessage("NAV-170000"), MessageBoxButton.YesNo) = MessageBoxResult.No)
        End If

    End Sub
    Private Sub Enregistrer(ByVal passerAEtapeSuivante As Boolean)
        ' A save happens only when the data is not empty and has changed, and moving on requires
        ' the save to succeed; non-empty but unchanged data just shows the Error text, and empty
        ' data shows message OUV-020000.
        If Not SousDossierVM.EstVide Then
            If SousDossierVM.EstEtatChange Then
                If SousDossierVM.Sauvegarder Then
                    If passerAEtapeSuivante Then
                        MainWindow.MainWindowDataContext.PasserAEtapeSuivante()
                    End If
                End If
            End If
            txtbErreur.Text = SousDossierVM.Error
            txtNomEntreprise.Focus()
        Else
            txtbErreur.Text = SousDossierVM.GetDomaineValeurMessage("OUV-020000")
        End If
    End Sub
    Private Sub btnEnregistrer_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnEnregistrer.Click
        Enregistrer(False)
        txtNomEntreprise.Focus()
    End Sub
    Public Function CreerContexte(mainContexte As DataContext.MainWindowDataContext, etape As LORVODOR3.x.xml.Etape) As ViewModel.Base.ViewModelBase Implements LORVODOR.View.ILorvodorPage.CreerContexte
        ' Builds a separate instance with no CreerDossier callback, so it is not the one this page
        ' binds.
        Return New SousDossierViewModel(mainContexte, Nothing)
    End Function
    Public ReadOnly Property Contexte As LORVODOR.ViewModel.Base.ViewModelBase Implements LORVODOR.View.ILorvodorPage.Contexte
        Get
            Return SousDossierVM
        End Get
    End Property

    Private Sub _sousDossierVM_PropertyException(ByVal sender As Object, ByVal e As ViewModel.PropertyExceptionArgs) Handles _sousDossierVM.PropertyException
        MainWindow.AfficherMessage(e.Message, MessageBoxButton.OK)
    End Sub
    Public Function OverrideUriCibleAidePage() As System.Uri Implements LORVODOR.View.ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function

    ''' <summary>
    ''' A date entry error on the realisation date clears the error on the maintenance date picker.
    ''' </summary>
    Private Sub dtpDateRealisation_DateValidationError(ByVal sender As Object, ByVal e As System.Windows.Controls.DatePickerDateValidationErrorEventArgs) Handles dtpDateRealisation.DateValidationError
        Validation.ClearInvalid(dtpDateMaintient.GetBindingExpression(DatePicker.SelectedDateProperty))
    End Sub
End Class
