' Edits payment calculations in a grid bound to a view model that is built lazily from the hosting
' window's DataContext. The view model gets an empty preview handler when it is created. On each
' Loaded the page subscribes to the view model's message requests, binds the view model and
' restores the selected category. It then shows a borderless, non-resizable gap popup through the
' main window when detailed percentage rows exist, and labels the grid's third column. The save
' button only saves after the view model's error text and the date picker's validation both pass.
' The cancel button reselects the current row so the grid reloads it.
Imports System.ComponentModel
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.Base
Imports System.Windows
Imports System.Windows.Controls
Partial Public Class CalculDesVersements
    Inherits Page
    Implements ILorvodorPage

#Region "PageLoaded/UnLoaded"
    Private Sub CalculDesVersements_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' Loaded can fire more than once for the same cached view model, so removing the handler
        ' first keeps exactly one subscription and each request shows one dialog.
        RemoveHandler CalculDesVersementsVM.AfficherMessageRequete, AddressOf CalculDesVersements_AfficherMessageRequete
        AddHandler CalculDesVersementsVM.AfficherMessageRequete, AddressOf CalculDesVersements_AfficherMessageRequete
        Me.DataContext = CalculDesVersementsVM

        CalculDesVersementsVM.CategorieSelectionne = CalculDesVersementsVM.SelectionnerCategorie

        ' The popup only appears when the view model reports at least one detailed percentage
        ' entry; a count of zero skips it.
        If CalculDesVersementsVM.Count_RemunerationGlobaleDetaille_Pct > 0 Then
            ' This cast requires the hosting window to be a View.MainWindow, which provides
            ' AfficherPopup.
            Dim fenetrePrincipale = CType(Window.GetWindow(Me), View.MainWindow)
            Dim popup As New LORVODOR.View.EcartRemuneration()
            popup.ResizeMode = ResizeMode.NoResize
            popup.WindowStyle = WindowStyle.None
            fenetrePrincipale.AfficherPopup(popup)
        End If

        ' Columns.Item(2) is the third column counted from zero, so the header depends on the
        ' column order declared in the XAML.
        If CalculDesVersementsVM.EstEvenementEcartPresent Then
            dtgCalculDesVersements.Columns.Item(2).Header = "Taux de comparaison ($/h)"
        Else
            dtgCalculDesVersements.Columns.Item(2).Header = "Rémunération globale ($/h)"
        End If

    End Sub

#End Region

#Region "Propriétés et variables"
    Private ReadOnly Property MainWindow As View.MainWindow
        Get
            Return CType(Window.GetWindow(Me), View.MainWindow)
        End Get
    End Property

    Public ReadOnly Property Contexte As ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return Me.CalculDesVersementsVM
        End Get
    End Property
#End Region

#Region "Private"

    Private WithEvents _calculDesVersementsVM As CalculDesVersementsViewModel

    ''' <summary>
    ''' Va chercher ou créer un objet ViewModel
    ''' Pourrait probablement être déplacer dans la fabrique de ViewModel
    ''' </summary> 
    ''' <returns>Objet ViewModel</returns>
    Private ReadOnly Property CalculDesVersementsVM As CalculDesVersementsViewModel
        Get
            If _calculDesVersementsVM Is Nothing Then
                _calculDesVersementsVM = New CalculDesVersementsViewModel(Window.GetWindow(Me).DataContext)
                ' The preview handler is attached only here, when the view model is created, so it
                ' is set once per instance.
                _calculDesVersementsVM.PreviewPropertyChangedHandler = New ViewModelBase.PreviewPropertyChanged(AddressOf CalculDesVersementsVM_PreviewPropertyChanged)
            End If
            Return _calculDesVersementsVM
        End Get
    End Property


#End Region

#Region "constructor"
    Public Sub New()
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
    End Sub
#End Region

#Region "Bouton"
    Private Sub btnEnregistrer_Click(sender As Object, e As RoutedEventArgs) Handles btnEnregistrer.Click

        ' The view model's aggregated error text is shown to the user, and an empty string is what
        ' allows the save.
        ucErreur.Text = CalculDesVersementsVM.Error
        ' Validation.GetHasError also catches a date the picker could not convert, which never
        ' reaches the view model and so is absent from its Error text.
        If String.IsNullOrEmpty(ucErreur.Text) AndAlso Not Validation.GetHasError(dtpDatePremierVersement) Then
            CalculDesVersementsVM.Sauvegarder()
        End If

    End Sub

    Private Sub btnAnnuler_Click(sender As Object, e As RoutedEventArgs) Handles btnAnnuler.Click
        ' Annuler la ligne de la base de données dans la grille.

        ' Cela force la grille à reprendre les valeurs de la base de données.
        If dtgCalculDesVersements.SelectedItem IsNot Nothing Then
            Dim selectedItemTemp = dtgCalculDesVersements.SelectedItem
            ' Going through Nothing is needed because assigning the same item again would not
            ' register as a selection change.
            dtgCalculDesVersements.SelectedItem = Nothing
            dtgCalculDesVersements.SelectedItem = selectedItemTemp
        End If


    End Sub
#End Region

#Region "Implémentation ILorvodorPage"

    Public Function CreerContexte(mainContexte As DataContext.MainWindowDataContext, etape As Data.Entites.LORVODOR3.x.xml.Etape) As ViewModelBase Implements ILorvodorPage.CreerContexte
        Return New CalculDesVersementsViewModel(mainContexte)
    End Function

    Public Function OverrideUriCibleAidePage() As Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function

    Private Sub CalculDesVersementsVM_PreviewPropertyChanged(sender As Object, e As PreviewPropertyChangedEventArgs)
    End Sub

#End Region

    Public Sub CalculDesVersements_AfficherMessageRequete(sender As Object, e As AfficherMessageEventArgs)
        ' The user's answer is written back into the event args, so the view model can read it
        ' once the event has been raised.
        e.resultat = MainWindow.AfficherMessage(e.message, e.messageBoutons)
    End Sub

End Class
