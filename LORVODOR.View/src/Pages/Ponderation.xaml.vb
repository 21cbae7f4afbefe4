' Displays and edits sub-factor weightings in a data grid bound to a PonderationViewModel, which
' is built once from the hosting window's MainWindowDataContext. On load the page binds that view
' model, selects the row it nominates and subscribes to its message requests, forwarding them to
' MainWindow.AfficherMessage; it unsubscribes on unload. Selecting a row pushes its
' "criter_titre_facteur" value into FacteurSelectionne, and each cell selection change then adds
' every row of that factor's group to the selection. The save and cancel buttons delegate to the
' view model and refresh the error text.
Imports System.Windows
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext
Imports System.ComponentModel
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml

''' <summary>
''' Interaction logic for Ponderation.xaml
''' </summary>
Partial Public Class Ponderation : Inherits System.Windows.Controls.Page : Implements ILorvodorPage

#Region "Attributs"
    Private _ponderationVM As PonderationViewModel
#End Region

#Region "Propriétés"

    Private ReadOnly Property MainWindow As MainWindow
        Get
            ' DirectCast throws if the page is not hosted in a MainWindow, and Window.GetWindow
            ' returns Nothing before the page is attached to a window.
            Return DirectCast(Window.GetWindow(Me), MainWindow)
        End Get
    End Property

    Private ReadOnly Property PonderationVM As PonderationViewModel
        Get
            If _ponderationVM Is Nothing Then
                ' Created on first access and cached, so it must not be read before the page sits
                ' in a window; Loaded is the earliest point used here.
                _ponderationVM = New PonderationViewModel(DirectCast(Window.GetWindow(Me).DataContext, MainWindowDataContext))
            End If
            Return _ponderationVM
        End Get
    End Property

#End Region

#Region "Méthodes"
    Private Sub Page_Loaded(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded

        DataContext = PonderationVM

        dtgPonderation.SelectedItems.Clear()
        ' Clearing first leaves only the nominated row selected; adding it raises
        ' SelectionChanged, which writes that row's factor back into FacteurSelectionne.
        dtgPonderation.SelectedItems.Add(PonderationVM.SelectionnerSousFacteur())

        ' Paired with the RemoveHandler in Page_Unloaded so the view model holds no link to an
        ' unloaded page.
        AddHandler PonderationVM.AfficherMessageRequete, AddressOf Me.Ponderation_AfficherMessageRequete
    End Sub

    Private Sub Page_Unloaded(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles Me.Unloaded

        RemoveHandler PonderationVM.AfficherMessageRequete, AddressOf Me.Ponderation_AfficherMessageRequete
    End Sub

    Public Sub Ponderation_AfficherMessageRequete(sender As Object, e As LORVODOR.ViewModel.AfficherMessageEventArgs)
        ' The answer is written into the event args so the view model that raised the event can
        ' read it as soon as the raise returns.
        e.resultat = MainWindow.AfficherMessage(e.message, e.messageBoutons)
    End Sub

    Private Sub dtgPonderation_SelectedCellsChanged(sender As System.Object, e As System.Windows.Controls.SelectedCellsChangedEventArgs) Handles dtgPonderation.SelectedCellsChanged
        ' Clicking one row extends the selection to the whole group of rows that share its factor.
        Me.SelectionnerDataGrid(PonderationVM.FacteurSelectionne)
    End Sub

    Private Sub dtgPonderation_SelectionChanged(sender As System.Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles dtgPonderation.SelectionChanged
        ' With no row selected, FacteurSelectionne becomes Nothing and no group is reselected.
        Dim facteurSelectionne As String = Nothing

        If dtgPonderation.SelectedItem IsNot Nothing Then
            facteurSelectionne = DirectCast(DirectCast(dtgPonderation.SelectedItem, DataRowView).Row.Item("criter_titre_facteur"), String)
        End If

        PonderationVM.FacteurSelectionne = facteurSelectionne
    End Sub

    Private Sub btnEnregistrer_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnEnregistrer.Click

        ' The error text follows every save: empty once saved, otherwise why the save was refused. On
        ' failure the grid selection stays as it was.
        Dim estSauvegarde As Boolean = PonderationVM.Sauvegarder()
        Me.txtbErreur.Text = PonderationVM.Error
        If estSauvegarde Then
            dtgPonderation.SelectedItems.Clear()
            SelectionnerDataGrid(PonderationVM.FacteurSelectionne)
        End If

    End Sub

    Private Sub btnAnnuler_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnAnnuler.Click
        ' Only the view model and the error text are reset; the grid selection is left unchanged.
        PonderationVM.RemiseAZero()
        Me.txtbErreur.Text = ""
    End Sub

    Public Function CreerContexte(mainContexte As MainWindowDataContext, etape As Etape) As ViewModelBase Implements ILorvodorPage.CreerContexte
        ' Returns a fresh view model and leaves the page's cached one untouched; Contexte exposes
        ' the cached one.
        Return New PonderationViewModel(mainContexte)
    End Function

    Public ReadOnly Property Contexte As ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return PonderationVM
        End Get
    End Property

    Private Sub SelectionnerDataGrid(facteurSelectionne As String)

        ' Groups are fixed row positions, so "Efforts requis" selects rows 6, 7 and 8, while a
        ' name with no matching case, including Nothing, selects no rows.
        If dtgPonderation.Items.Count > 0 Then
            Select Case facteurSelectionne
                Case "Qualifications requises"
                    dtgPonderation.SelectedItems.Add(dtgPonderation.Items(0))
                    dtgPonderation.SelectedItems.Add(dtgPonderation.Items(1))
                    dtgPonderation.SelectedItems.Add(dtgPonderation.Items(2))
                Case "Responsabilités assumées"
                    dtgPonderation.SelectedItems.Add(dtgPonderation.Items(3))
                    dtgPonderation.SelectedItems.Add(dtgPonderation.Items(4))
                    dtgPonderation.SelectedItems.Add(dtgPonderation.Items(5))
                Case "Efforts requis"
                    dtgPonderation.SelectedItems.Add(dtgPonderation.Items(6))
                    dtgPonderation.SelectedItems.Add(dtgPonderation.Items(7))
                    dtgPonderation.SelectedItems.Add(dtgPonderation.Items(8))
                Case "Conditions de travail"
                    dtgPonderation.SelectedItems.Add(dtgPonderation.Items(9))
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Fournit l'Url du fichier documentation d'aide en référence à cette page. 
    ''' </summary>
    ''' <returns>Si non null, L'Url doit être complet à partir du dossier 'Aide'. Il est assumé que 
    ''' le fichier référencé se situe dans le sous-répertoire de la langue 'FR' ou 'EN' </returns>
    Public Function OverrideUriCibleAidePage() As Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        ' Nothing means this page supplies no page-specific help address.
        Return Nothing
    End Function

#End Region

End Class
