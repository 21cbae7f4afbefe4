#Region "Imports"

Imports System.Windows
Imports LORVODOR.Utilitaires
Imports LORVODOR.View.UserControl
Imports LORVODOR.Utilitaires.Enumeration
Imports LORVODOR.Data.Entites
Imports LORVODOR.ViewModel

#End Region

Partial Public Class CategorieEmplois
    Inherits System.Windows.Controls.Page
    Implements ILorvodorPage


#Region "Attributs"

    Private _categorieEmploisVM As CategorieEmploiViewModel

#End Region

#Region "Propriétés"

    ''' <summary>
    ''' Returns Nothing while the page is not hosted in a window.
    ''' </summary>
    Private ReadOnly Property MainWindow() As MainWindow
        Get
            Return Window.GetWindow(Me)
        End Get
    End Property

    Private ReadOnly Property CategorieEmploisVM() As CategorieEmploiViewModel
        Get
            If _categorieEmploisVM Is Nothing Then
                ' Created on first access from the hosting window's DataContext, so the page must
                ' already be inside a window; Window.GetWindow returns Nothing before that. Later
                ' accesses reuse the same instance.
                _categorieEmploisVM = New CategorieEmploiViewModel(Window.GetWindow(Me).DataContext)
            End If
            rdoMemeAvantagesValPecunieresNon.Content = ""
            Return _categorieEmploisVM
        End Get
    End Property

#End Region

#Region "Constructeur"

    '   Constructeur principal
    Public Sub New()
        ' Cet appel est nécessaire pour concevoir le concepteur.
        InitializeComponent()
    End Sub

#End Region

#Region "Méthodes"

#Region "Private"

#Region "LoadedEvent"

    ''' <summary>
    ''' L'évènement Loaded se produit lorsque tous les éléments de l'interface sont initialisés
    ''' </summary>
    ''' <param name="sender">Objet envoyant l'evenement.</param>
    ''' <param name="e">Parametres de l'evenement .</param>
    ''' <remarks>Modifiée le 2012-01-20 - Ajout de la selection de l'element a la fin de la liste dans dvgCategorieEmplois</remarks>
    Private Sub categorieEmplois_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded

        ' The list and the selection are reset before the DataContext is bound, so the page always
        ' opens with no category selected.
        CategorieEmploisVM.CategoriesEmplois = Nothing
        dtgCategorieEmplois.SelectedItem = Nothing

        Me.DataContext = CategorieEmploisVM

        txtNomCategorie.Focus()
        ' When the application is in ConsultationDossierTerminé, this code leaves btnEnregistrer
        ' as it is. The same rule applies in txtNomCategorie_TextChanged.
        If Me.MainWindow.MainWindowDataContext.EtatApplication <> EnumEtatApplication.ConsultationDossierTerminé Then
            btnEnregistrer.IsEnabled = Not String.IsNullOrEmpty(txtNomCategorie.Text)
        End If

        ' Loaded can fire again each time the page is shown, so this flag keeps
        ' AfficherMessageRequete from being subscribed twice. Two subscriptions would show the
        ' user the same question twice.
        If Not EventHandled Then
            AddHandler CategorieEmploisVM.AfficherMessageRequete, AddressOf CategorieEmplois_AfficherMessageRequete
            EventHandled = True
        End If

        ' _categorieEmploisVM is already set here because the CategorieEmploisVM property was read
        ' above.
        _categorieEmploisVM.EtatChangeFalse()

    End Sub

    ''' <summary>
    ''' Informe l'utilisateur à propos du choix qu'il doit faire
    ''' </summary>
    ''' <remarks>
    ''' Créé le 18 janvier 2012
    ''' </remarks>
    Public Sub CategorieEmplois_AfficherMessageRequete(sender As Object, e As AfficherMessageEventArgs)
        ' The user's answer goes back through the event arguments, so this handler has to finish
        ' before the view model reads e.resultat.
        e.resultat = MainWindow.AfficherMessage(e.message, e.messageBoutons)
    End Sub

    ''' <summary>
    ''' Retire EventHandler AfficherMessageRequete
    ''' </summary>
    ''' <remarks>
    ''' Créé le 18 janvier 2012
    ''' </remarks>
    Public Sub RemoveHandlerAfficherMessageRequete()
        RemoveHandler CategorieEmploisVM.AfficherMessageRequete, AddressOf CategorieEmplois_AfficherMessageRequete
    End Sub

#End Region

#Region "Button"

    ''' <summary>
    ''' Lorsq'un clique est déclenche sur btnAjouterUn, on desire ajouter les emplois selectionne dans dgtEmploisDisponibles a dgtEmploisAssignes
    ''' </summary>
    ''' <param name="sender">Objet envoyant l'evenement.</param>
    ''' <param name="e">Parametres de l'evenement .</param>
    ''' <remarks>En affichant une erreur, si plusieurs choix sont possible lorsq'une categorie d'emploi est selectioune(OUV-000700)</remarks>
    Private Sub btnAjouterUn_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnAjouterUn.Click
        ' The job IDs are collected before any assignment so that grid changes made by
        ' AssignerEmplois cannot alter the selection being walked. An empty selection leaves both
        ' loops doing nothing.
        Dim lList As New List(Of Integer)

        For Each Row As System.Data.DataRowView In dtgEmploisDisponibles.SelectedItems
            lList.Add(CType(Row.Row, EmploisDataSet.EmploisRow).empl_id)
        Next

        For Each IDEmploi As Integer In lList
            Dim IDEmploiSelectionne = IDEmploi
            CategorieEmploisVM.AssignerEmplois(IDEmploiSelectionne)
        Next

        ' The OUV-000700 message appears only when a category is selected and, after the add, more
        ' than one job is assigned to it.
        If Not dtgCategorieEmplois.SelectedItem Is Nothing Then
            If dtgEmploisAssignes.Items.Count > 1 Then
                ucErreur.Text = CategorieEmploisVM.GetDomaineValeurMessage("OUV-000700")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lorsq'un clique est déclenche sur btnAjouterCateg, on desire ajouter une categorie d'emploie
    ''' </summary>
    ''' <param name="sender">Objet envoyant l'evenement.</param>
    ''' <param name="e">Parametres de l'evenement .</param>
    Private Sub btnAjouterCateg_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnAjouterCateg.Click

        Dim winCategorieEmploisAjout As New CategorieEmploisAjout(MainWindow)
        Dim res = winCategorieEmploisAjout.Ouvrir

        ' The dialog's values are copied into the view model whatever the user chose. Saving
        ' happens only when EstAssociationCategorie is set.
        CategorieEmploisVM.NomCategorie = res.NomCategorie
        CategorieEmploisVM.NumeroCategorie = res.NumeroCategorie
        CategorieEmploisVM.SalaireMaximum = res.SalaireCategorie
        CategorieEmploisVM.Justification = res.JustificationCategorie

        If res.EstAssociationCategorie IsNot Nothing Then
            CategorieEmploisVM.EstAssociation = res.EstAssociationCategorie
            If Not CategorieEmploisVM.Sauvegarder() Then
                ucErreur.Text = CategorieEmploisVM.Error
            End If

        End If

    End Sub

    ''' <summary>
    ''' Lorsq'un clique est déclenche sur btnRetirerUn, on desire retirer les emplois selectionne dans dgtEmploisAssignes pour les mettre dans dgtEmploisDisponibles
    ''' </summary>
    ''' <param name="sender">Objet envoyant l'evenement.</param>
    ''' <param name="e">Parametres de l'evenement .</param>
    Private Sub btnRetirerUn_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnRetirerUn.Click
        ' The IDs are gathered first for the same reason as in btnAjouterUn_Click.
        Dim lList As New List(Of Integer)

        For Each Row As System.Data.DataRowView In dtgEmploisAssignes.SelectedItems
            lList.Add(CType(Row.Row, EmploisDataSet.EmploisRow).empl_id)
        Next

        For Each IDEmploi As Integer In lList
            Dim IDEmploiSelectionne = IDEmploi
            CategorieEmploisVM.RetirerEmplois(IDEmploiSelectionne)
        Next
    End Sub

#End Region

#Region "Datagrid"

    ''' <summary>
    ''' Gestionaire de l'eveneement survenant alors q'un emploi est selectionner dans dgtEmploisDisponibles. Si aucun emploi n'est selectionner alors btnAjouterUn est disable
    ''' </summary>
    ''' <param name="sender">Objet envoyant l'evenement.</param>
    ''' <param name="e">Parametres de l'evenement .</param>
    Private Sub dtgEmploisDisponibles_SelectionChanged(sender As System.Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles dtgEmploisDisponibles.SelectionChanged
        btnAjouterUn.IsEnabled = Not (dtgEmploisDisponibles.SelectedItem Is Nothing)
    End Sub

    ''' <summary>
    ''' Gestionaire de l'eveneement survenant alors q'un emploi est selectionner dans dgtEmploisAssignes. Si aucun emploi n'est selectionner alors btnRetirerUn est disable
    ''' </summary>
    ''' <param name="sender">Objet envoyant l'evenement.</param>
    ''' <param name="e">Parametres de l'evenement .</param>
    Private Sub dtgEmploisAssignes_SelectionChanged(sender As System.Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles dtgEmploisAssignes.SelectionChanged
        btnRetirerUn.IsEnabled = Not (dtgEmploisAssignes.SelectedItem Is Nothing)
    End Sub

    ''' <summary>
    ''' Gestionaire de l'eveneement survenant alors q'une categorie est selectionner dans dtgCategorieEmplois.
    ''' </summary>
    ''' <param name="sender">Objet envoyant l'evenement.</param>
    ''' <param name="e">Parametres de l'evenement .</param>
    Private Sub dtgCategorieEmplois_SelectionChanged(sender As Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles dtgCategorieEmplois.SelectionChanged
        ' 0 means that no category is selected.
        Dim IDCategorieEmploisSelectionne As Integer = 0
        If Not dtgCategorieEmplois.SelectedItem Is Nothing Then
            IDCategorieEmploisSelectionne = CType(CType(dtgCategorieEmplois.SelectedItem, System.Data.DataRowView).Row, Data.Entites.Categorie_EmploiDataSet.Categorie_EmploiRow).categ_empl_ID
        End If
        CategorieEmploisVM.IDCategorieEmploisSelectionne = IDCategorieEmploisSelectionne
        ' Changing the category clears any message shown, including OUV-000700.
        ucErreur.Text = ""
    End Sub

#End Region

#Region "Text Box"

    ''' <summary>
    ''' Evenement genere alors que le texte de NomCategorie est changer. Si le text vaut null ou est vide alors btnEnregistrer est disable.
    ''' </summary>
    ''' <param name="sender">Objet envoyant l'evenement.</param>
    ''' <param name="e">Parametres de l'evenement .</param>
    Private Sub txtNomCategorie_TextChanged(sender As Object, e As System.EventArgs)
        If Me.MainWindow.MainWindowDataContext.EtatApplication <> EnumEtatApplication.ConsultationDossierTerminé Then
            btnEnregistrer.IsEnabled = Not String.IsNullOrEmpty(txtNomCategorie.Text)
        End If
    End Sub

#End Region

#Region "Bouton 2.0"

    ''' <summary>
    ''' Enregistre la categorie d'emplois en cours. Si aucune erreur n'est retournee et qu'aucune categorie n'est selectionnee, la derniere categorie de la liste est affichee.
    ''' </summary>
    ''' <param name="sender">Objet envoyant l'evenement.</param>
    ''' <param name="e">Parametres de l'evenement .</param>
    Private Sub btnEnregistrer_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnEnregistrer.Click
        ' Success is judged from the view model's Error text rather than from the return value; an
        ' empty text means the save worked.
        CategorieEmploisVM.Sauvegarder()
        ucErreur.Text = CategorieEmploisVM.Error
        If String.IsNullOrEmpty(ucErreur.Text) Then
            ' The last row is scrolled into view only when nothing was selected. Either way, the
            ' selection is then cleared.
            If dtgCategorieEmplois.SelectedItem Is Nothing Then
                Me.dtgCategorieEmplois.ScrollIntoView(dtgCategorieEmplois.Items.Item(dtgCategorieEmplois.Items.Count - 1))
            End If
            dtgCategorieEmplois.SelectedItem = Nothing
        End If
        txtNomCategorie.Focus()
    End Sub

    ''' <summary>
    ''' Annuler le traitement en cours. Remet à zéro le contexte et le lie de nouveau à la page d'affichage
    ''' </summary>
    ''' <param name="sender">Objet envoyant l'evenement.</param>
    ''' <param name="e">Parametres de l'evenement .</param>
    Private Sub btnAnnuler_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnAnnuler.Click
        CategorieEmploisVM.RemiseAZero()
        ' On remet le dataconte de la page à nothing pour forcer le binding à se refaire
        Me.DataContext = Nothing
        Me.DataContext = CategorieEmploisVM
        ucErreur.Text = ""
        txtNomCategorie.Focus()
    End Sub

    ''' <summary>
    ''' Lorsq'un clique est déclenche sur btnSupprimer, on desire supprimer la categorie d'emplois
    ''' </summary>
    ''' <param name="sender">Objet envoyant l'evenement.</param>
    ''' <param name="e">Parametres de l'evenement .</param>
    Private Sub btnSupprimer_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnSupprimer.Click
        ' The category is deleted only on OK. Cancel, or closing the message, leaves it in place.
        If MainWindow.AfficherMessage(CategorieEmploisVM.GetDomaineValeurMessage("OUV-070000"), System.Windows.MessageBoxButton.OKCancel) = Windows.MessageBoxResult.OK Then
            CategorieEmploisVM.Supprimer()
        End If
        txtNomCategorie.Focus()
    End Sub

#End Region
#End Region

#End Region

#Region "Interface Cespage"

    ''' <summary>
    ''' A fresh view model is returned here, separate from the one cached for the Contexte property.
    ''' </summary>
    Public Function CreerContexte(ByVal mainContexte As DataContext.MainWindowDataContext, ByVal etape As LORVODOR.Data.Entites.LORVODOR3.x.xml.Etape) As Base.ViewModelBase Implements ILorvodorPage.CreerContexte
        Return New CategorieEmploiViewModel(mainContexte)
    End Function

    Public ReadOnly Property Contexte() As LORVODOR.ViewModel.Base.ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return Me.CategorieEmploisVM
        End Get
    End Property

    Public Function OverrideUriCibleAidePage() As Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function

#End Region

#Region "EventHandled"

    ''' <summary>
    ''' This is False until the first Loaded, then stays True. RemoveHandlerAfficherMessageRequete
    ''' does not reset it.
    ''' </summary>
    Private Property EventHandled() As Boolean

#End Region

End Class
