Imports System.Configuration
Imports System.ComponentModel
Imports System.Xml
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media
Imports LORVODOR.ViewModel
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml
Imports LORVODOR.ViewModel.Routine
Imports LORVODOR.ViewModel.Routine.Base
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.Utilitaires
Imports LORVODOR.Utilitaires.Fichiers
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.Enums.ResultatOperation
Imports Microsoft.Win32
Imports System.IO


''' <summary>
''' The main window hosts the step menu, the page frame and the help pane. Every dialog it opens
''' blurs it, and FermerDialogue restores it.
''' </summary>
Public Class MainWindow

    'FORMAT du texte à utiliser pour la création des nom d'item du treeview qui contient les étapes
    Private Const ETAPE_ITEM_NAME_FORMAT As String = "etape_{0}"

    'URI de base de la page des pages explicatives
    Private Const URI_PAGE_EXPLICATIVE As String = "Pages/PdfBrowser.xaml"

    'Style de la page explicative
    Private Const STYLE_PAGE_EXPLICATIVE As String = "itemPageExplicative"

    'Propriété pour désactiver la redirection de navigation vers le browser
    Private Property RedirigerAideVersBrowser As Boolean = False

    ''' <summary>
    ''' This is the last menu item whose navigation succeeded.
    ''' </summary>
    Private Property DernierItemClique As TreeViewItem

    'indique si la navigation à partir du Menu doit s'effectuer sans déclencher de validations de navigation
    Private m_nePasValider As Boolean = False

    'indique si une navigation automatique en mode (navigation vers affichage) est en cours
    Private m_navigationVersAffichageEnCours As Boolean = False

#Region "Création modèle de fenêtre"

    ''' <summary>
    ''' Created lazily by MainWindowDataContext. Its PropertyChanged events drive the frame and the
    ''' menu.
    ''' </summary>
    Private WithEvents _mainWindowDataContext As MainWindowDataContext

    ''' <summary>
    ''' Obtient la référence au DataContext propre au Model de la fenêtre ainsi que celui de lorvodor pages
    ''' </summary>
    Public ReadOnly Property MainWindowDataContext() As MainWindowDataContext
        Get
            If _mainWindowDataContext Is Nothing Then
                _mainWindowDataContext = New MainWindowDataContext(Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString())
                ' The handler is attached when the context is created, so every step change goes
                ' through the validation in mainWindowDataContext_PreviewEtapeChanged.
                _mainWindowDataContext.PreviewEtapeChangedHandler = AddressOf mainWindowDataContext_PreviewEtapeChanged
            End If
            Return _mainWindowDataContext
        End Get
    End Property

#End Region

#Region "Constructeur et événements de la fenêtre"

    Private Sub MainWindow_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        'Si la sauvegarde est non complétée, nous annulons la fermeture de la fenêtre
        e.Cancel = Not SauvegarderChangementEnCours()
    End Sub

    Private Sub MainWindow_Initialized(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Initialized

        Try
            Using baseDonnees As New Utilitaires.BD
                Dim resultatValidation As Utilitaires.BD.ResultatValidationConfiguration = baseDonnees.ValiderConfigurationSQLMinimale(True)
                If resultatValidation = Utilitaires.BD.ResultatValidationConfiguration.BdCrees OrElse _
                   resultatValidation = Utilitaires.BD.ResultatValidationConfiguration.Reussis OrElse _
                   resultatValidation = Utilitaires.BD.ResultatValidationConfiguration.FichierAttaches Then
                    ' Case files are checked only when the database already existed, meaning it is
                    ' valid or was just updated.
                    If resultatValidation <> Utilitaires.BD.ResultatValidationConfiguration.BdCrees Then MainWindowDataContext.VerifierDossiers()

                    'Affectation du DataContext de la fenêtre
                    Me.DataContext = Me.MainWindowDataContext

                    ChargerMenu()
                Else
                    ' Any other validation result ends up in AfficherErreur. The DataContext and
                    ' the menu are then never set.
                    Throw New Exception("Échec de la validation de la configuration minimale")
                End If
            End Using
        Catch ex As Exception
            AfficherErreur(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Charge le menu en fonction des étapes relatives aux scénarios
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ChargerMenu()
        ' While the menu is rebuilt, selection changes made by AfficherEtapeCourante must not ask
        ' for confirmation. m_nePasValider suppresses that prompt until the rebuild ends.
        m_nePasValider = True
        trvMenu.Items.Clear()

        Dim treeItemEtape As TreeViewItem
        For Each etape In MainWindowDataContext.EtapesHierarchiques
            treeItemEtape = EtapeToTreeViewItem(etape)
            For Each sousEtape In etape.SousEtapes
                treeItemEtape.Items.Add(EtapeToTreeViewItem(sousEtape))
            Next
            trvMenu.Items.Add(treeItemEtape)
        Next

        AfficherEtapeCourante()
        m_nePasValider = False

        ' A rebuild ends any automatic navigation to the display step, so menu clicks are accepted
        ' again.
        m_navigationVersAffichageEnCours = False
    End Sub

    ''' <summary>
    ''' Charge le menu en fonction des étapes relatives aux scénarios
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ChargerMenuSansAfficherEtape()
        ' This is the same rebuild as ChargerMenu, but it does not call AfficherEtapeCourante. The
        ' frame and help keep their current page, and no item is reselected.
        m_nePasValider = True

        trvMenu.Items.Clear()

        Dim treeItemEtape As TreeViewItem
        For Each etape In MainWindowDataContext.EtapesHierarchiques
            treeItemEtape = EtapeToTreeViewItem(etape)
            For Each sousEtape In etape.SousEtapes
                treeItemEtape.Items.Add(EtapeToTreeViewItem(sousEtape))
            Next
            trvMenu.Items.Add(treeItemEtape)
        Next

        m_nePasValider = False

        m_navigationVersAffichageEnCours = False
    End Sub

    ''' <summary>
    ''' Transforme un object etape en treeviewItem
    ''' </summary>
    ''' <param name="etape"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function EtapeToTreeViewItem(ByVal etape As Etape) As TreeViewItem

        Dim treeItem As TreeViewItem = Nothing

        treeItem = New TreeViewItem
        treeItem.Header = etape.Libelle
        ' SelectionnerMenuEtapeCourante finds items by this name, for example ID 12 gives
        ' "etape_12". WPF rejects a Name that is not a valid identifier, so step IDs may only hold
        ' identifier characters.
        treeItem.Name = FormatNomEtapeItem(etape.EtapeID)
        treeItem.IsExpanded = True
        ' Keeps the Tab key from cycling through the step menu.
        treeItem.IsTabStop = False

        'Pour les pages explicatives et le mode démarrage en mode Affichage, nous affectons une style spécifique
        If Not etape.Uri Is Nothing Then
            If etape.Uri.ToString = URI_PAGE_EXPLICATIVE OrElse _
               etape.Args = "AfficherOrange" Then
                ' FindResource throws when the itemPageExplicative style is missing from
                ' application resources.
                Dim style As Style = CType(Application.Current.FindResource(STYLE_PAGE_EXPLICATIVE), Style)

                treeItem.Style = style
            End If
        End If

        'On cache les items dont l'argument cache est appelé
        If etape.Args = "cache" Then
            ' Hidden steps stay in the tree so they can still be found and selected by name.
            treeItem.Visibility = Windows.Visibility.Collapsed
        End If

        Return treeItem
    End Function

    ''' <summary>
    ''' Formate le nom d'un item du treeview des étapes
    ''' </summary>
    ''' <param name="etapeID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function FormatNomEtapeItem(ByVal etapeID As String) As String
        Return String.Format(ETAPE_ITEM_NAME_FORMAT, etapeID)
    End Function

    ''' <summary>
    ''' Obtient un etapeID à partir du nom d'un item du treeview des étapes
    ''' </summary>
    ''' <param name="itemName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetEtapeIDFromEtapeItem(ByVal itemName As String) As String
        Dim prefixe As String = String.Format(ETAPE_ITEM_NAME_FORMAT, "")
        Return If(itemName.StartsWith(prefixe), itemName.Substring(prefixe.Length), itemName)
    End Function

    Private Sub SelectionnerMenuEtapeCourante()
        ' The current step ID is turned into its menu item name, then that item is selected.
        Dim nomItem As String = FormatNomEtapeItem(MainWindowDataContext.IDEtapeCourante)

        TrouverTreeViewItem(nomItem, trvMenu.Items)
    End Sub

    ''' <summary>
    ''' Recherche récursivement un Treeview item dans un ItemCollection et le sélectionne
    ''' </summary>
    ''' <param name="nomTreeViewItem"></param>
    ''' <param name="root"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function TrouverTreeViewItem(ByVal nomTreeViewItem As String, ByVal root As ItemCollection) As Boolean
        Dim trouve As Boolean = False
        ' Found the node
        For Each objet In root
            If TypeOf objet Is TreeViewItem Then
                Dim itemControle As TreeViewItem = CType(objet, TreeViewItem)

                If itemControle.Name = nomTreeViewItem Then
                    ' Selection and focus are set only when the item isn't already selected, so no
                    ' extra SelectedItemChanged is raised.
                    If itemControle.IsSelected = False Then
                        itemControle.IsSelected = True
                        itemControle.Focus()
                    End If

                    trouve = True
                    Return trouve
                Else
                    ' Recursively Search Child Node
                    If itemControle.Items.Count > 0 Then
                        If TrouverTreeViewItem(nomTreeViewItem, itemControle.Items) = True Then Return trouve
                    End If
                End If
            End If
        Next

        Return trouve
    End Function

    ''' <summary>
    ''' Valide si on peut effectuer le changement de sélection lorsque l'utilisateur clique sur un autre élément du menu
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub trvMenu_SelectedItemChanged(ByVal sender As Object, ByVal e As RoutedPropertyChangedEventArgs(Of Object)) Handles trvMenu.SelectedItemChanged

        'La valeur retournée par le handle du Click ne semble pas fonctionner. Nous préférons gerer nous même la propagation de l'évènement
        'en utilisant la propriété Handle de l'argument
        If e.Handled = False Then
            ' The event is marked handled first so that a re-entrant call made by the selection
            ' changes below does nothing.
            e.Handled = True

            If Not trvMenu.SelectedItem Is Nothing Then
                Dim item As TreeViewItem = CType(trvMenu.SelectedItem, TreeViewItem)

                ' Setting IsSelected to False elsewhere also raises this event. Only an item that
                ' is actually selected starts a navigation.
                If item.IsSelected Then
                    Dim autoriserChangementEtape As Boolean = True
                    ' CType gives Nothing when the frame is empty. Content that does not implement
                    ' ILorvodorPage throws InvalidCastException here.
                    Dim pgCourante As ILorvodorPage = CType(frmPrincipal.Content, ILorvodorPage)

                    'Si la page affichée est changée, affichage d'un message pour confirmer la navigation
                    If Not m_nePasValider AndAlso _
                        Not pgCourante Is Nothing AndAlso _
                        CType(frmPrincipal.Content, Page).IsLoaded AndAlso _
                        Not pgCourante.Contexte Is Nothing AndAlso _
                        pgCourante.Contexte.EstEtatChange AndAlso _
                        Not String.IsNullOrEmpty(pgCourante.Contexte.MessageNavigationEtape) Then

                        ' Confirmation is asked only when the page is loaded, has changes and
                        ' provides a navigation message. Cancelling keeps the user on the current
                        ' page.
                        autoriserChangementEtape = AfficherMessage(pgCourante.Contexte.MessageNavigationEtape, MessageBoxButton.OKCancel) = MessageBoxResult.OK

                    End If

                    If autoriserChangementEtape Then
                        'Obtient l'étape associée et navigue
                        Dim etapeID As String = GetEtapeIDFromEtapeItem(item.Name)

                        'On ne permet pas de cliquer sur le menu durant l'opération de navigation en mode affichage
                        If Not m_navigationVersAffichageEnCours Then
                            ' Naviguer returns False when the step is refused, for example when
                            ' PreviewEtapeChanged cancels it. The item is then deselected so the
                            ' menu never highlights a step that isn't displayed.
                            If MainWindowDataContext.Naviguer(etapeID) Then
                                Me.DernierItemClique = item

                                'Garde en mémoire l'item du menu cliqué pour revenir à celui-ci au besoin
                                If item.IsSelected Then
                                    item.Focus()

                                    item.IsSelected = True
                                End If
                            Else
                                item.IsSelected = False

                            End If
                        End If
                    Else
                        ' On a refused change, the clicked item is deselected only when an earlier
                        ' item exists to fall back to.
                        If Not Me.DernierItemClique Is Nothing Then
                            'Annule la sélection courante d'un item de menu
                            item.IsSelected = False
                        End If
                    End If

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Événement déclencher lors de la tentative de changement d'étape dans le processus
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="args"></param>
    ''' <remarks></remarks>
    Private Sub mainWindowDataContext_PreviewEtapeChanged(ByVal sender As Object, args As EtapeChangedArgs)
        'On ne déclenche pas de processus de validation lorsqu'on est en mode navigation vers un mode d'affichage
        If Not m_navigationVersAffichageEnCours Then
            If Not args.Etape.Uri Is Nothing Then
                'Création de la Page
                Dim page As ILorvodorPage = CType(Application.LoadComponent(args.Etape.Uri), ILorvodorPage)
                Using contexte As ViewModelBase = page.CreerContexte(Me.MainWindowDataContext, args.Etape)
                    ' When CreerContexte returns Nothing, no validation runs and the navigation
                    ' goes ahead.
                    If Not contexte Is Nothing Then

                        'Validation s'il y a lieu
                        Dim exc As PropertyExceptionArgs = contexte.ValiderEtape(args.Args)

                        'Affiche un message en fonction de la validation (erreur, avertissement, information)
                        Dim messageBoutons As MessageBoxButton = MessageBoxButton.OK

                        If Not exc Is Nothing Then
                            'Sélectionne les boutons associés
                            'Peut mettre à jour la réponse avec les dialogues customisés
                            Dim reponse As MessageBoxResult = MessageBoxResult.None
                            Select Case exc.Type
                                Case ResultatEnum.AffichageResultatOuCategorie
                                    messageBoutons = MessageBoxButton.YesNo

                                    'La valeur "Yes" par défaut est utile seulement lorsque la navigation est effectuée automatiquement
                                    '(i.e.: navigation vers affichage ou sauvegarde) 
                                    'Lorsque cliqué, il y a toujours déplacement vers la page suivante
                                    If m_navigationVersAffichageEnCours Then
                                        reponse = MessageBoxResult.Yes
                                    End If

                                Case ResultatEnum.ErreurAucuneCategoriePredomM

                                    'Si la case à cocher vaut vrai, le bouton Oui est sélectionné
                                    reponse = If(AfficherPopup(New PredominanceMasc).Value = True, MessageBoxResult.Yes, MessageBoxResult.No)

                                Case ResultatEnum.ErreurAucuneCategoriePredomM_Maintient

                                    'Afin de ne pas bloquer le processus lors de la navigation automatique vers une autre étape,
                                    'la valeur Yes par défaut est utilisée.
                                    If m_navigationVersAffichageEnCours = False Then
                                        'Si la case à cocher vaut vrai, le bouton Oui est sélectionné
                                        reponse = If(AfficherPopup(New PredominanceMasc_Maintient).Value = True, MessageBoxResult.Yes, MessageBoxResult.No)
                                    Else
                                        reponse = MessageBoxResult.Yes
                                    End If

                                Case Else
                                    'Agir en fonction du type d'erreur
                                    messageBoutons = MessageBoxButton.OK
                            End Select

                            ' The standard message dialog is shown only when no popup or automatic
                            ' navigation has already set the answer.
                            If reponse = MessageBoxResult.None Then
                                reponse = AfficherMessage(exc.Message, messageBoutons)
                            End If

                            ' Any validation result cancels the requested step, even when the user
                            ' answers Yes. The Yes path of a warning goes to the display step
                            ' instead of the step that was clicked.
                            args.Cancel = True

                            Dim pgTabs As ILorvodorTabPage
                            If TypeOf (Me.frmPrincipal.Content) Is ILorvodorTabPage Then
                                pgTabs = CType(Me.frmPrincipal.Content, ILorvodorTabPage)
                                pgTabs.SelectionnerTab(MainWindowDataContext.TabIDEtapeCourante)
                            End If

                            Select Case exc.Type
                                'Action après le message d'avertissement

                                Case ResultatEnum.AffichageResultatOuCategorie

                                    'Si l'utilisateur souhaite poursuivre le processus avec les erreurs présentes
                                    If reponse = MessageBoxResult.Yes Then
                                        'Effacer la sélection de base d'une action cliqué dans le menu
                                        Me.ClearMenuSelection()

                                        ' The flag is set only when a step change will actually
                                        ' happen. While it is set, menu clicks are ignored and
                                        ' previews skip validation until the display step becomes
                                        ' current.
                                        If MainWindowDataContext.IDEtapeCourante <> MainWindowDataContext.IDEtapeAffichage Then
                                            Me.m_navigationVersAffichageEnCours = True
                                        End If

                                        'Navigation vers l'étape d'affichage
                                        MainWindowDataContext.NaviguerAEtapeAffichage()
                                    End If

                            End Select

                            'Sélectionne l'item de menu avec le focus pour s'assurer que le focus reste sur l'item
                            'doit s'assurer que le handler n'est pas appelé de façon récursive et contrecarrer l'action de navigation
                            If Me.trvMenu.SelectedItem IsNot Nothing Then
                                Dim itemTreeview As TreeViewItem = CType(Me.trvMenu.SelectedItem, TreeViewItem)
                                ' Deselecting the item re-enters trvMenu_SelectedItemChanged. That
                                ' handler ignores the call because the item is no longer selected.
                                itemTreeview.IsSelected = False
                            End If

                        End If
                    End If
                End Using
                page = Nothing
            End If
        Else
            'S'il s'agit de l'étape d'affichage, nous changeons le mode de navigation de "navigation vers affichage" 
            'permettant le changement de la valeur de la propriété Etape Eourante
            If MainWindowDataContext.IDEtapeCourante = MainWindowDataContext.IDEtapeAffichage Then
                Me.m_navigationVersAffichageEnCours = False
            End If
        End If
    End Sub

    Private Sub ClearMenuSelection()
        ClearTreeViewControlSelection(Me.trvMenu.Items, Me.trvMenu.ItemContainerGenerator)
    End Sub

    Private Sub ClearTreeViewControlSelection(ByVal items As ItemCollection, ByVal containerGen As ItemContainerGenerator)
        Dim treeViewItem As TreeViewItem, containerCourant As ItemContainerGenerator, itemsCourants As ItemCollection

        If Not items Is Nothing AndAlso Not containerGen Is Nothing Then

            For i As Integer = 0 To items.Count
                ' ContainerFromIndex returns Nothing for items whose container has not been
                ' generated, so those items are skipped.
                treeViewItem = CType(containerGen.ContainerFromIndex(i), TreeViewItem)

                If Not treeViewItem Is Nothing Then
                    itemsCourants = treeViewItem.Items
                    containerCourant = treeViewItem.ItemContainerGenerator

                    'Récursive
                    ClearTreeViewControlSelection(itemsCourants, containerCourant)

                    treeViewItem.IsSelected = False
                End If
            Next
        End If
    End Sub


    'Événement engendré par le frame pour s'assurer que l'entrée de navigation est enlevée de l'historique
    Private Sub frmPrincipal_Navigated(ByVal sender As Object, ByVal e As System.Windows.Navigation.NavigationEventArgs) Handles frmPrincipal.Navigated
        ' The TabChanged handler is attached on every navigation to a tab page.
        ' DisposeFrameContent detaches it before the frame is released, so a page never keeps a
        ' live handler.
        If TypeOf (e.Content) Is ILorvodorTabPage Then
            Dim pg As ILorvodorTabPage = CType(e.Content, ILorvodorTabPage)
            pg.SelectionnerTab(MainWindowDataContext.TabIDEtapeCourante)

            'Event Handler pour capter le changement de tab
            AddHandler pg.TabChanged, AddressOf PageTabChanged
        End If

        'Note: blindage pour toujours associer une entrée de l'historique avec la navigation effectué via le menu principal (clic du menu)
        'renommé par la suite "en avant" -> Les deux approches sont fonctionnelles
        'si on veut permettre les boutons avant et arrière, il suffit de commenter la ligne de removeBackEntry
        If frmPrincipal.NavigationService.CanGoBack Then frmPrincipal.NavigationService.RemoveBackEntry()

        SelectionnerMenuEtapeCourante()
        ' With no control given, AfficherAide shows the page-level help for the new page.
        AfficherAide(Nothing)

        If MainWindowDataContext.IDEtapeCourante = MainWindowDataContext.IDEtapeAffichage Then
            Me.m_navigationVersAffichageEnCours = False
        End If
    End Sub

    ''' <summary>
    ''' Changement d'un tab -> NOTE pour éviter de lever un event qui possiblement n'est pas capter par le menu,
    ''' Le changement se fait "à travers" la navirgation de l'étape et l'ajout du tabId sur l'URI en argument
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PageTabChanged(ByVal sender As Object, ByVal e As ILorvodorTabPage.TabChangedEventArgs)
        Dim autoriserChangementEtape As Boolean = True
        Dim contexte As ViewModelBase
        Dim pgOnglet As ILorvodorTabPage


        'compare le tabID du MainWindowDataContext avec le nouvellement sélectionné sent seulement la navigation si différent
        If MainWindowDataContext.TabIDEtapeCourante <> e.TabID Then
            'On pourrait valider avec l'historique et la page dans le frame mais ça crée trop de dépandance
            'On valide directement avec le contexte courant
            btnFocus.Focus()

            pgOnglet = CType(Me.frmPrincipal.Content, ILorvodorTabPage)

            'Récuperer le contexte de l'onglet ciblé
            contexte = pgOnglet.GetContexteByTabID(MainWindowDataContext.TabIDEtapeCourante)

            'Si la page affichée est changée, affichage d'un message pour confirmer la navigation
            If contexte.EstEtatChange Then
                autoriserChangementEtape = AfficherMessage(contexte.MessageNavigationEtape, MessageBoxButton.OKCancel) = MessageBoxResult.OK
            End If

            'Continue si autorisé (le reste du state est OK ou l'usager choisit de poursuivre)
            If autoriserChangementEtape Then
                Dim etapeID As String = MainWindowDataContext.GetEtapeIDParTabIdUri(e.TabID, Me.frmPrincipal.NavigationService.CurrentSource)

                MainWindowDataContext.Naviguer(etapeID)

                'Sélection du menu de l'étape courante
                SelectionnerMenuEtapeCourante()

                AfficherAide(Nothing)

                'Rafraichit la navigation du frame de l'hote (parent direct du onglet) -> Permet le changement du tabID inséré dans l'URI par cette action
                e.FrameHote.NavigationService.Refresh()

            Else
                'Garde le focus sur l'étape courante
                pgOnglet.SelectionnerTab(MainWindowDataContext.TabIDEtapeCourante)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Affiche la page correspondant à l'étape courante.
    ''' Ne force pas la navigation si la page est déjà affichée.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub AfficherEtapeCourante()

        Dim uriEtapeCourante As Uri = MainWindowDataContext.UriEtapeCourante

        'S'assure que la page est affichée
        If Me.frmPrincipal.NavigationService.CurrentSource Is Nothing OrElse _
           System.Uri.Compare(Me.frmPrincipal.NavigationService.CurrentSource, uriEtapeCourante, UriComponents.Path, UriFormat.SafeUnescaped, StringComparison.CurrentCultureIgnoreCase) <> 0 Then

            'Libérer le Frame
            DisposeFrameContent(Me.frmPrincipal)

            GC.WaitForPendingFinalizers()
            GC.Collect()

            Me.frmPrincipal.Navigate(uriEtapeCourante)
        Else : If Not Me.frmPrincipal.Content Is Nothing AndAlso TypeOf (Me.frmPrincipal.Content) Is ILorvodorTabPage Then
                Dim pg As ILorvodorTabPage = CType(Me.frmPrincipal.Content, ILorvodorTabPage)

                'SelectionnerTab déclenche un changement d'étape si tabID différent
                pg.SelectionnerTab(MainWindowDataContext.TabIDEtapeCourante)
            Else
                'En fonction de l'approche choisie de raffraichissement de page (bouton F5 ou cliqué du menu)
                'l'aide sera appelé avec ou sans le contexte

                If Not String.IsNullOrEmpty(Me.MainWindowDataContext.ArgsEtapeCourante) Then
                    frmPrincipal.Refresh()
                End If
            End If
        End If

        ' The menu selection is resynchronised in every branch, including when nothing was
        ' reloaded.
        SelectionnerMenuEtapeCourante()

    End Sub

    ''' <summary>
    ''' Affiche un dialogue
    ''' </summary>
    ''' <param name="fenetre"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function AfficherPopup(ByVal fenetre As Window) As Boolean?

        mnuGestionDossier.IsOpen = False
        ' Blurring the window and hiding the frame, help browser and menu marks it inactive while
        ' the dialog is open. Dialogue_Closed restores everything through FermerDialogue.
        Me.Opacity = 0.5
        Me.Effect = New System.Windows.Media.Effects.BlurEffect()
        frmPrincipal.Visibility = Windows.Visibility.Hidden

        fenetre.ShowInTaskbar = False
        ' WPF refuses an Owner window that has not been shown yet. The owner is therefore set only
        ' once this window is loaded.
        If Me.IsLoaded Then fenetre.Owner = Me
        fenetre.WindowStartupLocation = WindowStartupLocation.CenterOwner
        fenetre.SizeToContent = Windows.SizeToContent.WidthAndHeight
        fenetre.ResizeMode = ResizeMode.NoResize
        fenetre.WindowStyle = Windows.WindowStyle.None
        fenetre.ShowInTaskbar = False

        ' The WebBrowser is a hosted native window that draws above WPF content, including the
        ' blur, so it is hidden.
        webbAideContextuelle.Visibility = Windows.Visibility.Hidden
        stkMenu.Visibility = Windows.Visibility.Collapsed

        AddHandler fenetre.Closed, AddressOf Dialogue_Closed

        Return fenetre.ShowDialog()

    End Function

    ''' <summary>
    ''' Méthode pour libérer un Frame W
    ''' </summary>
    ''' <param name="f"></param>
    ''' <remarks></remarks>
    Private Sub DisposeFrameContent(ByVal f As Frame)

        If Not f.Content Is Nothing AndAlso TypeOf (f.Content) Is Page Then

            'Disposer de la page du Frame
            If Not CType(f.Content, Page).DataContext Is Nothing Then
                ' The page's DataContext is cast to ViewModelBase, so any non-Nothing DataContext
                ' on a page shown here must derive from it.
                CType(CType(f.Content, Page).DataContext, ViewModelBase).Dispose()
            End If

            'Supprimer les événements
            If TypeOf (f.Content) Is ILorvodorTabPage Then

                RemoveHandler CType(f.Content, ILorvodorTabPage).TabChanged, AddressOf PageTabChanged

                'Disposer des Frames contenu dans l'onglet et de toutes les refs
                For Each frame In CType(f.Content, ILorvodorTabPage).GetTabs()
                    DisposeFrameContent(frame)
                Next
            End If

            'Nous libérons le Frame par la suite
            f.Navigate(Nothing)

        End If

    End Sub

    ''' <summary>
    ''' Traite les éventements provenant du modèle DataContext de la fenêtre principale
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MainWindowDataContext_PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Handles _mainWindowDataContext.PropertyChanged

        Select Case e.PropertyName
            Case "IDEtapeCourante"
                AfficherEtapeCourante()
            ' A change of scenarios or of the loaded case rebuilds the menu and shows the current
            ' step. Scenarios2 rebuilds the menu only.
            Case "Scenarios", "EstDossierCharge"
                ChargerMenu()
            Case "Scenarios2"
                ChargerMenuSansAfficherEtape()
        End Select

    End Sub

#End Region

#Region "Gestion des événements de la fenêtre principale"

    Private Sub btnDossier_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnDossier.Click
        mnuGestionDossier.IsOpen = True

    End Sub
    Private Sub btnHistorique_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnHistorique.Click
        Me.frmPrincipal.Navigate(New Uri("Pages/historique.xaml", UriKind.Relative))
    End Sub

    Private Sub btnRapports_Click(sender As Object, e As RoutedEventArgs) Handles btnRapports.Click
        Me.frmPrincipal.Navigate(New Uri("Pages/rapport.xaml", UriKind.Relative))
    End Sub

    Private Sub btnSiteWeb_Click(sender As Object, e As RoutedEventArgs) Handles btnSiteWeb.Click
        System.Diagnostics.Process.Start(ConfigurationManager.AppSettings("siteWebLORVODOR"))
    End Sub

    Private Sub btnTutoriel_Click(sender As Object, e As RoutedEventArgs) Handles btnTutoriel.Click
        System.Diagnostics.Process.Start(Path.Combine(RepertoiresLORVODOR.Aides, "Guide.pdf"))
    End Sub

    Private Sub btnAPropos_Click(sender As Object, e As RoutedEventArgs) Handles btnAPropos.Click

        mnuGestionDossier.IsOpen = False
        Me.Opacity = 0.5
        Me.Effect = New System.Windows.Media.Effects.BlurEffect()
        frmPrincipal.Visibility = Windows.Visibility.Hidden

        Dim fenetreAPropos As New APropos

        fenetreAPropos.ResizeMode = ResizeMode.NoResize
        fenetreAPropos.WindowStyle = Windows.WindowStyle.None
        fenetreAPropos.ShowInTaskbar = False
        If Me.IsLoaded Then fenetreAPropos.Owner = Me
        fenetreAPropos.WindowStartupLocation = WindowStartupLocation.CenterOwner
        fenetreAPropos.SizeToContent = Windows.SizeToContent.WidthAndHeight

        webbAideContextuelle.Visibility = Windows.Visibility.Hidden
        stkMenu.Visibility = Windows.Visibility.Collapsed

        AddHandler fenetreAPropos.Closed, AddressOf Dialogue_Closed

        ' The version file is read each time this dialog opens. The result is Nothing when no
        ' different version is found or the read fails.
        fenetreAPropos.UrlTelechargement = GetUrlNouvelleVersion()
        fenetreAPropos.DataContext = DataContext

        ' Modeless: the main window stays blurred until the dialog's Closed event.
        fenetreAPropos.Show()

    End Sub


#End Region

#Region "Affichage de l'Aide en Contexte"

    Private Sub GotKeyboardFocusEvent_Handler(sender As Object, e As System.Windows.Input.KeyboardFocusChangedEventArgs)
        Dim ctrlWithFocus As DependencyObject = Nothing

        If Not e.NewFocus Is Nothing AndAlso TypeOf (e.NewFocus) Is DependencyObject Then
            ctrlWithFocus = CType(e.NewFocus, DependencyObject)
        End If

        AfficherAide(ctrlWithFocus)

    End Sub

    ''' <summary>
    ''' Affiche l'aide en contexte en fonction de l'URI de la page courante et du contrôle sélectionné.
    ''' Si le contrôle sélectionné n'a pas de nom, on remonte dans les groupboxes parents pour essayer de trouver un nom.
    ''' </summary>
    ''' <param name="ctrl"></param>
    ''' <remarks></remarks>
    Public Sub AfficherAide(ByVal ctrl As DependencyObject)
        Dim aideTexte As String = ""

        'Obtient l'URI de la page courante
        Dim tabIDCourant As String
        Dim optionCourante As String
        Dim uriCourante As String = Nothing

        'S'il n'y a pas d'onglets, nous cherchons la présence du tabID avec l'URI (onglet = 0)
        tabIDCourant = MainWindowDataContext.TabIDEtapeCourante
        optionCourante = MainWindowDataContext.OptionPageEtapeCourante

        ' A tab page can redirect help to another tab ID, for example a sub-tab it is showing.
        If Not Me.frmPrincipal.Content Is Nothing AndAlso _
            TypeOf (Me.frmPrincipal.Content) Is ILorvodorTabPage AndAlso _
            Not String.IsNullOrEmpty(CType(Me.frmPrincipal.Content, ILorvodorTabPage).OverrideTabIDCibleAidePage()) Then
            ' le onglets modifie la valeur selon ce qui est présentement courant 
            tabIDCourant = CType(Me.frmPrincipal.Content, ILorvodorTabPage).OverrideTabIDCibleAidePage()
        End If

        ' The page can override the help URI. Otherwise the frame's current source is used, and
        ' with neither no help is shown.
        If Not Me.frmPrincipal.Content Is Nothing AndAlso _
            TypeOf (Me.frmPrincipal.Content) Is ILorvodorPage AndAlso _
            Not CType(Me.frmPrincipal.Content, ILorvodorPage).OverrideUriCibleAidePage Is Nothing Then

            uriCourante = CType(Me.frmPrincipal.Content, ILorvodorPage).OverrideUriCibleAidePage().ToString()
        Else
            If Not Me.frmPrincipal.NavigationService.CurrentSource Is Nothing Then
                uriCourante = Me.frmPrincipal.NavigationService.CurrentSource.ToString()
            End If
        End If

        If Not String.IsNullOrEmpty(uriCourante) Then

            'Le contrôle doit appartenir uniquement aux pages (ex: Aide du Menu, du PopIn ...)
            If Not ctrl Is Nothing AndAlso TypeOf (ctrl) Is Control Then
                Dim ctrlName As String = CType(ctrl, Control).Name

                'Si le contrôle a un nom
                If Not String.IsNullOrEmpty(ctrlName) Then
                    aideTexte = GetAideParControl(uriCourante, tabIDCourant, ctrlName)
                End If

                'Sinon, on remonte dans les groupboxes parents pour essayer de trouver un nom valide
                If String.IsNullOrEmpty(aideTexte) Then
                    ' An unnamed control, or one with no entry, falls back to the nearest GroupBox
                    ' ancestor's name.
                    Dim nomParentGroupBox As String = FindParentGroupBoxName(ctrl)
                    If Not String.IsNullOrEmpty(nomParentGroupBox) Then
                        aideTexte = GetAideParControl(uriCourante, tabIDCourant, nomParentGroupBox)
                    End If
                End If

            End If

            ' The generic page entry is looked up first. When a tab or an option is known, the
            ' more specific result replaces it even when that result is Nothing, so such pages
            ' need their own entry.
            If String.IsNullOrEmpty(aideTexte) Then
                Dim nodeAidePage As XmlNode
                ' Values are placed inside single-quoted XPath literals. URIs, tab IDs, options
                ' and control names must therefore not contain a single quote.
                Dim formatXPath As String = "//pages/page[uri='{0}']/aidePage"
                nodeAidePage = MainWindowDataContext.AideEnContexteXML.SelectSingleNode(String.Format(formatXPath, uriCourante))

                If Not String.IsNullOrEmpty(tabIDCourant) AndAlso Not String.IsNullOrEmpty(optionCourante) Then
                    'on a deux status 
                    ' on a un tab courant et une option
                    formatXPath = "//pages/page[uri='{0}' and tabId='{1}' and option='{2}']/aidePage"
                    nodeAidePage = MainWindowDataContext.AideEnContexteXML.SelectSingleNode(String.Format(formatXPath, uriCourante, tabIDCourant, optionCourante))
                ElseIf Not String.IsNullOrEmpty(tabIDCourant) Then
                    ' on a seulement un tab courant
                    formatXPath = "//pages/page[uri='{0}' and tabId='{1}']/aidePage"
                    nodeAidePage = MainWindowDataContext.AideEnContexteXML.SelectSingleNode(String.Format(formatXPath, uriCourante, tabIDCourant))
                ElseIf Not String.IsNullOrEmpty(optionCourante) Then
                    '	on a seulement une option
                    formatXPath = "//pages/page[uri='{0}'and option='{1}']/aidePage"
                    nodeAidePage = MainWindowDataContext.AideEnContexteXML.SelectSingleNode(String.Format(formatXPath, uriCourante, optionCourante))
                End If

                If Not nodeAidePage Is Nothing Then
                    aideTexte = nodeAidePage.InnerText
                End If
            End If

            ' The flag is lowered around the load so that the Navigating handler does not treat
            ' the generated HTML as a link click. Afterwards clicked links are redirected.
            RedirigerAideVersBrowser = False
            webbAideContextuelle.NavigateToString(FormatHtmlString(aideTexte))
            RedirigerAideVersBrowser = True
        Else
            webbAideContextuelle.NavigateToString(FormatHtmlString(""))
        End If

    End Sub

    Private Function GetAideParControl(ByVal uriCourante As String, ByVal tabID As String, ByVal ctrlName As String) As String
        Dim aideTexte As String = Nothing

        If Not String.IsNullOrEmpty(ctrlName) AndAlso Not String.IsNullOrEmpty(uriCourante) Then
            ' The {2} slot is the control name. The tab ID {1} is used only in the format chosen
            ' when a tab is known.
            Dim formatXPath As String = "//pages/page[uri='{0}']/aideEnContexte/aide[@id='{2}']"
            If Not String.IsNullOrEmpty(tabID) Then formatXPath = "//pages/page[uri='{0}' and tabId='{1}']/aideEnContexte/aide[@id='{2}']"

            Dim xPathCommande = String.Format(formatXPath, uriCourante, tabID, ctrlName)

            Dim nodeAide As XmlNode = MainWindowDataContext.AideEnContexteXML.SelectSingleNode(xPathCommande)

            If Not nodeAide Is Nothing Then
                aideTexte = nodeAide.InnerText
            End If
        End If

        Return aideTexte
    End Function

    Private Function FindParentGroupBoxName(ByVal src As DependencyObject) As String

        Dim objetParent As DependencyObject = VisualTreeHelper.GetParent(src)

        ' Hors des limites de la page si la référence est nothing
        If Not objetParent Is Nothing AndAlso TypeOf (objetParent) Is GroupBox Then
            Return CType(objetParent, GroupBox).Name
        End If

        If objetParent Is Nothing Then
            Return Nothing
        Else
            Return FindParentGroupBoxName(objetParent)
        End If

    End Function

    Private Function FormatHtmlString(ByVal value As String) As String
        ' The help text is inserted without escaping because it is HTML markup.
        Dim reponse As String = String.Format("<html><meta http-equiv=""Content-type"" content=""text/html;charset=UTF-8""> <body style=""background-color:#DDDDDD; font-family:Segoe UI; font-size:12; "">{0}</body></html>", value)

        ' "{cheminPDF}" in the help text becomes the placeholder host "affichePDF.org".
        ' webbAideContextuelle_Navigating swaps it for the help directory when a link is clicked.
        reponse = reponse.Replace("{cheminPDF}", "affichePDF.org")

        Return reponse
    End Function

#End Region

#Region "Erreur"

    Public Sub AfficherErreur(ByVal erreur As Exception)
        mnuGestionDossier.IsOpen = False
        Me.Opacity = 0.5
        Me.Effect = New System.Windows.Media.Effects.BlurEffect()
        frmPrincipal.Visibility = Windows.Visibility.Hidden

        Dim dlgErreur As New erreur

        ' Modeless and resizable, so long error details can be read. The owner is set only once
        ' loaded because this also runs from Initialized.
        dlgErreur.ResizeMode = ResizeMode.CanResizeWithGrip
        dlgErreur.WindowStyle = Windows.WindowStyle.None
        dlgErreur.ShowInTaskbar = False
        If Me.IsLoaded Then dlgErreur.Owner = Me
        dlgErreur.WindowStartupLocation = WindowStartupLocation.CenterOwner
        dlgErreur.SizeToContent = Windows.SizeToContent.WidthAndHeight

        webbAideContextuelle.Visibility = Windows.Visibility.Hidden
        stkMenu.Visibility = Windows.Visibility.Collapsed

        AddHandler dlgErreur.Closed, AddressOf Dialogue_Closed

        dlgErreur.Erreur = erreur

        dlgErreur.Show()
    End Sub

#End Region

#Region "Routine"

    ''' <summary>
    ''' Afficher un dialogue de processus pour exécuter une routine
    ''' </summary>
    ''' <param name="instigateur"></param>
    ''' <remarks></remarks>
    Public Sub ExecuterRoutine(ByVal instigateur As Routine_Base)

        mnuGestionDossier.IsOpen = False
        Me.Opacity = 0.5
        Me.Effect = New System.Windows.Media.Effects.BlurEffect()
        frmPrincipal.Visibility = Windows.Visibility.Hidden

        Dim dlgPatienter As New Patienter(instigateur)

        dlgPatienter.ResizeMode = ResizeMode.CanResizeWithGrip
        dlgPatienter.WindowStyle = Windows.WindowStyle.None
        dlgPatienter.ShowInTaskbar = False
        ' The routine dialog is modeless. Its outcome arrives through TraitementComplete, not a
        ' return value.
        dlgPatienter.Owner = Me
        dlgPatienter.WindowStartupLocation = WindowStartupLocation.CenterOwner
        dlgPatienter.SizeToContent = Windows.SizeToContent.WidthAndHeight

        webbAideContextuelle.Visibility = Windows.Visibility.Hidden
        stkMenu.Visibility = Windows.Visibility.Collapsed

        AddHandler dlgPatienter.Closed, AddressOf Dialogue_Closed
        AddHandler dlgPatienter.TraitementComplete, AddressOf Dialogue_TraitementComplete

        dlgPatienter.Show()
    End Sub

    Private Sub Dialogue_Closed(ByVal sender As Object, ByVal e As EventArgs)

        FermerDialogue()

    End Sub

    Private Sub Dialogue_TraitementComplete(sender As Object, e As Patienter.TraitementCompleteArgs)
        Dim dialogue As Patienter = CType(sender, Patienter)

        If TypeOf e.Instigateur Is MiseAJourBDProgiciel Then MainWindowDataContext.RechargerDomaineValeur()

        ' Each result code below is raised only by the routine type it is cast to, for example
        ' ErreuravecIssue comes from ImporterDossier. Another routine returning it would throw
        ' InvalidCastException.
        Select Case e.Instigateur.Resultat
            Case ResultatEnum.DossierExistant
                If AfficherMessage(MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-080000"), MessageBoxButton.YesNo) = MessageBoxResult.Yes Then
                    ' The user agreed to overwrite, so the same dialog runs the routine again with
                    ' the flag set.
                    DirectCast(e.Instigateur, ImporterDossier).EcraserSousDossier = True
                    dialogue.Executer()
                Else
                    ' On refusal the dialog stays open, showing the cancel message and a close
                    ' button.
                    dialogue.Text = MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-900000")
                    dialogue.AfficherFermer()
                End If
            Case ResultatEnum.ErreurMetaDonnees
                dialogue.Text = MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-910000")
                dialogue.AfficherFermer()
            Case ResultatEnum.SuccesAvecRafraichissement
                Me.frmPrincipal.Refresh()
            Case ResultatEnum.SuccesAvecNavigationDossier
                Me.frmPrincipal.Navigate(New Dossier)
            Case ResultatEnum.SuccesAvecNavigationOuverture
                MainWindowDataContext.NaviguerAEtapeOuverture()
            Case ResultatEnum.SuccesAvecImpresionDocument
                Dim dialog As New System.Windows.Controls.PrintDialog()
                If dialog.ShowDialog().GetValueOrDefault() Then

                    'Britanique Acrobat Reader v7.0.8
                    'Cette méthode ne fonctionne plus en milieu anglais
                    'http://stackoverflow.com/questions/21498778/print-pdf-to-designated-printer-using-acrobat-reader-vista 


                    Dim chemin As String
                    ' Each report is sent to the queue picked in the print dialog through the
                    ' command line of the executable registered under App Paths. One hidden
                    ' process is started per report and none is awaited.
                    For Each chemin In CType(e.Instigateur, GenererRapport).RapportGeneres.Values
                        Dim acrobatPath As String
                        Using cleAcrobat As RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\AcroRd32.exe")
                            acrobatPath = cleAcrobat.GetValue("").ToString()
                        End Using

                        Dim varProcess As New Process()
                        varProcess.EnableRaisingEvents = True

                        Dim varStartInfo = New ProcessStartInfo()
                        varStartInfo.FileName = acrobatPath
                        ' The print queue name fills both printer slots, for example "/n /t
                        ' "r.pdf" "Q" "Q"".
                        varStartInfo.Arguments = String.Format("/n /t ""{0}"" ""{1}"" ""{1}""", chemin, dialog.PrintQueue.FullName)
                        varStartInfo.WindowStyle = ProcessWindowStyle.Hidden
                        varStartInfo.CreateNoWindow = True
                        varStartInfo.UseShellExecute = False

                        varProcess.StartInfo = varStartInfo

                        varProcess.Start()
                        varProcess.Dispose()
                    Next
                End If
            Case ResultatEnum.SuccesAvecOuvertureDocument
                For Each chemin In CType(e.Instigateur, GenererRapport).RapportGeneres.Values
                    Process.Start(chemin)
                Next

            Case ResultatEnum.ErreurConversionCategorieSansNom, _
                 ResultatEnum.ErreurConversionCategorieSansTaux, _
                 ResultatEnum.ErreurConversionVersionFichier
                ' Conversion errors are shown, and then the routine dialog and the overlay are
                ' closed right away.
                AfficherMessage(DirectCast(e.Instigateur, ConvertirDossier).Erreurs, MessageBoxButton.OK)

                dialogue.Close()

                FermerDialogue()

            Case ResultatEnum.ErreurConversionFichierExistant
                If AfficherMessage(MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-080000"), MessageBoxButton.YesNo) = MessageBoxResult.Yes Then
                    DirectCast(e.Instigateur, ConvertirDossier).EcraserFichierConversion = True
                    dialogue.Executer()
                Else
                    dialogue.Text = MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-900000")
                    dialogue.AfficherFermer()
                End If

            Case ResultatEnum.ErreurConversionDossierExistant
                If AfficherMessage(MainWindowDataContext.GetDomaineValeurMessageCommun("CONV-0003"), MessageBoxButton.YesNo) = MessageBoxResult.Yes Then
                    If TypeOf (e.Instigateur) Is ConvertirDossier Then
                        DirectCast(e.Instigateur, ConvertirDossier).EcraserDossierEntreprise = True
                    ElseIf TypeOf (e.Instigateur) Is OuvrirExemple Then
                        DirectCast(e.Instigateur, OuvrirExemple).EcraserSousDossier = True
                    End If
                    dialogue.Executer()
                Else
                    dialogue.Text = MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-900000")
                    dialogue.AfficherFermer()
                End If

            Case ResultatEnum.ErreurConversionOutilDeCalcul
                AfficherMessage(MainWindowDataContext.GetDomaineValeurMessageCommun("CONV-0005"), MessageBoxButton.OK)
                ' After the notice, the tool is treated as confirmed and the conversion is run
                ' again.
                DirectCast(e.Instigateur, ConvertirDossier).PresenceOutilCalculConfirmee = True
                dialogue.Executer()

            Case ResultatEnum.ErreurConversionDossierPDF
                Dim conv As ConvertirDossier = CType(e.Instigateur, ConvertirDossier)
                Dim reponseMessage As MessageBoxResult = AfficherMessage(String.Format(MainWindowDataContext.GetDomaineValeurMessageCommun("CONV-0006"), conv.CheminPDF, Environment.NewLine), MessageBoxButton.YesNoCancel)

                Select Case reponseMessage
                    Case MessageBoxResult.Yes
                        Dim dlgCheminPDF As System.Windows.Forms.FolderBrowserDialog = New  _
                                                        System.Windows.Forms.FolderBrowserDialog()

                        ' The folder browser starts at the current PDF path. It changes only when
                        ' the user confirms, but the routine reruns either way.
                        dlgCheminPDF.SelectedPath = conv.CheminPDF
                        dlgCheminPDF.ShowNewFolderButton = False

                        'Afficher le FolderBrowserDialog.
                        Dim resultat As System.Windows.Forms.DialogResult = dlgCheminPDF.ShowDialog()

                        'Valider si on doit sauvegarder le chemin
                        If resultat = Windows.Forms.DialogResult.OK Then
                            conv.CheminPDF = dlgCheminPDF.SelectedPath
                        End If

                        dialogue.Executer()
                    Case MessageBoxResult.No
                        ' No reruns the conversion with the PDF path check turned off. Cancel
                        ' aborts.
                        conv.ValiderCheminPDF = False
                        dialogue.Executer()
                    Case Else
                        dialogue.Text = MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-900000")
                        dialogue.AfficherFermer()
                End Select

            Case ResultatEnum.ErreurImportVersionIncompatible
                AfficherMessage(MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-999996"), MessageBoxButton.OK)

                dialogue.Close()

                FermerDialogue()


        End Select

        ' Whatever the result, the case-file menu is closed.
        FermerMenu()

    End Sub

    Private Sub FermerDialogue()
        ' This undoes the overlay set by every dialog helper: opacity, blur and the hidden frame,
        ' menu and help pane.
        Me.Opacity = 1
        Me.Effect = Nothing
        frmPrincipal.Visibility = Windows.Visibility.Visible
        stkMenu.Visibility = Windows.Visibility.Visible
        webbAideContextuelle.Visibility = Windows.Visibility.Visible
        Me.Focus()
    End Sub

    Public Function AfficherMessage(ByVal message As String, ByVal messageBoutons As MessageBoxButton) As MessageBoxResult
        mnuGestionDossier.IsOpen = False
        Dim dlgMessage As New Message With {.MessageBoutons = messageBoutons}
        dlgMessage.AjouterMessage(message)

        Me.Opacity = 0.5
        Me.Effect = New System.Windows.Media.Effects.BlurEffect()
        frmPrincipal.Visibility = Windows.Visibility.Hidden

        dlgMessage.ResizeMode = ResizeMode.NoResize
        dlgMessage.WindowStyle = Windows.WindowStyle.None
        dlgMessage.ShowInTaskbar = False
        dlgMessage.Owner = Me
        dlgMessage.WindowStartupLocation = WindowStartupLocation.CenterOwner
        dlgMessage.SizeToContent = Windows.SizeToContent.WidthAndHeight

        webbAideContextuelle.Visibility = Windows.Visibility.Hidden
        stkMenu.Visibility = Windows.Visibility.Collapsed

        AddHandler dlgMessage.Closed, AddressOf Dialogue_Closed

        ' Modal: Reponse holds the button chosen once the dialog closes.
        dlgMessage.ShowDialog()
        Return dlgMessage.Reponse
    End Function


#End Region

#Region "Menu"

    Private Sub mnuGestionDossier_MouseLeave(sender As Object, e As System.Windows.Input.MouseEventArgs) Handles mnuGestionDossier.MouseLeave
        FermerMenu()
    End Sub
    Private Sub stkMenu_MouseLeave(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles stkMenu.MouseLeave
        FermerMenu()
    End Sub
    Private Sub FermerMenu()
        mnuGestionDossier.IsOpen = False
    End Sub

    Private Sub MnuGestionDossier_Nouveau_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        e.Handled = True
        FermerMenu()

        ' Clearing DossiersID first means the new sub-folder page starts with no open case.
        MainWindowDataContext.DossiersID = Nothing
        Me.frmPrincipal.Navigate(New Uri("Pages/SousDossier.xaml", UriKind.Relative))
    End Sub
    Private Sub MnuGestionDossier_Ouvrir_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        e.Handled = True
        FermerMenu()
        Me.frmPrincipal.Navigate(New Uri("Pages/Dossier.xaml", UriKind.Relative))
    End Sub

    Private Sub MnuGestionDossier_Convertir_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)

        e.Handled = True
        FermerMenu()
        ConvertirFichier()
    End Sub

    Public Sub ConvertirFichier()
        Dim dialogueOuvrir As New OpenFileDialog() With {.DefaultExt = String.Format(".{0}", "lorvodor"),
                                                          .Filter = String.Format("Ficiers LORVODOR (.{0})|*.{0}", "lorvodor"),
                                                          .InitialDirectory = ConvertirDossier.RepertoireInitial}

        Dim bresult As Boolean? = dialogueOuvrir.ShowDialog()
        If bresult IsNot Nothing AndAlso bresult Then
            Dim operation As New ConvertirDossier(MainWindowDataContext) With {
                                                    .Chemin = Path.GetDirectoryName(dialogueOuvrir.FileName),
                                                    .NomFichier = Path.GetFileName(dialogueOuvrir.FileName)
                                                    }

            ExecuterRoutine(operation)
        End If

    End Sub

    Private Sub MnuGestionDossier_Importer_Click(sender As Object, e As RoutedEventArgs)
        e.Handled = True
        FermerMenu()

        Dim dialogueOuvrir As New OpenFileDialog() With {
                    .InitialDirectory = ImporterDossier.RepertoireInitial,
                    .DefaultExt = String.Format(".{0}", "lorvodor"),
                    .Filter = String.Format("Ficiers LORVODOR (.{0})|*.{0}", "lorvodor")
                    }

        Dim bresult As Boolean? = dialogueOuvrir.ShowDialog()
        If bresult IsNot Nothing AndAlso bresult Then
            Dim operation As New ImporterDossier(MainWindowDataContext) With {
                            .Chemin = Path.GetDirectoryName(dialogueOuvrir.FileName),
                            .NomFichier = Path.GetFileName(dialogueOuvrir.FileName)
                }

            ExecuterRoutine(operation)
        End If

        ' The page goes to the case list even when the file dialog is cancelled, and while the
        ' modeless import is still running.
        Me.frmPrincipal.Navigate(New Uri("Pages/Dossier.xaml", UriKind.Relative))
    End Sub

    Private Sub MnuGestionDossier_Exporter_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        e.Handled = True
        FermerMenu()

        ' Exporting requires confirming or dropping unsaved changes first, so the export reflects
        ' saved data.
        If SauvegarderChangementEnCours() Then

            Dim operation As New ExporterDossier(MainWindowDataContext)
            Dim dialogueEnregistrer As New SaveFileDialog With {
                            .InitialDirectory = ExporterDossier.RepertoireInitial,
                            .FileName = operation.NomFichier,
                            .DefaultExt = String.Format(".{0}", "lorvodor"),
                            .Filter = String.Format("Ficiers LORVODOR (.{0})|*.{0}", "lorvodor")
                        }

            Dim bresult As Boolean? = dialogueEnregistrer.ShowDialog()
            If bresult IsNot Nothing AndAlso bresult Then
                operation.Chemin = Path.GetDirectoryName(dialogueEnregistrer.FileName)
                operation.NomFichier = Path.GetFileName(dialogueEnregistrer.FileName)

                ExecuterRoutine(operation)
            End If

        End If
    End Sub

    Private Sub MnuGestionDossier_Supprimer_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim bouton As MessageBoxResult

        e.Handled = True

        ' Deleting asks only for this confirmation and does not check for unsaved changes.
        bouton = AfficherMessage(MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-100000"), MessageBoxButton.YesNo)

        If bouton = MessageBoxResult.Yes Then
            Dim operation As New SupprimerDossier(MainWindowDataContext)
            ExecuterRoutine(operation)
        End If
        FermerMenu()
    End Sub

    Private Sub MnuGestionDossier_Reculer_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        e.Handled = True
        FermerMenu()

        If SauvegarderChangementEnCours() Then
            Me.frmPrincipal.Navigate(New Uri("Pages/ReculerSousDossier.xaml", UriKind.Relative))
        End If
    End Sub

    Private Sub MnuGestionDossier_Fermer_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        e.Handled = True
        FermerMenu()
        If SauvegarderChangementEnCours() Then
            ' The case is closed only after the user accepts leaving unsaved changes.
            MainWindowDataContext.DossiersID = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Déclenche la sauvegarde automatique s'il y a lieu et demande la confirmation à l'utilisateur avant une action de fermeture de session
    ''' </summary>
    ''' <returns>True si la navigation est autorisée par l'utilisateur</returns>
    ''' <remarks></remarks>
    Public Function SauvegarderChangementEnCours() As Boolean
        Dim retour As Boolean = True

        'Sauvegarde et demande de confirmation avant de quitter la page en cours
        If Me.frmPrincipal.Content IsNot Nothing AndAlso TypeOf (Me.frmPrincipal.Content) Is ILorvodorPage Then

            'Force la prise en compte du contenu du controle avec un data binding
            btnFocus.Focus()
            ' Running an empty action at Background priority lets pending higher-priority
            ' dispatcher work finish first, such as binding updates started by the focus move.
            ' EstEtatChange then reflects the last edit before it is read.
            Application.Current.Dispatcher.Invoke(New Action(Function() True), Windows.Threading.DispatcherPriority.Background)
            'Récupère le contexte pour effectuer la sauvegarde
            Dim pg As ILorvodorPage = CType(Me.frmPrincipal.Content, ILorvodorPage)

            ' True comes back when there is no page, no context or no changes. Otherwise the
            ' user's OK or Cancel decides.
            If Not pg.Contexte() Is Nothing AndAlso pg.Contexte.EstEtatChange Then
                retour = AfficherMessage(pg.Contexte.MessageNavigationEtape, MessageBoxButton.OKCancel) = MessageBoxResult.OK
            End If

        End If

        Return retour
    End Function

#End Region

#Region "Mise-à-jour"

    Private Sub MainWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Application.CoInternetSetFeatureEnabled(21, 2, True)

        Dim urlTelechargement As String

        'Mise à jour de la base de données du progiciel s'il y a lieu
        Try
            Dim miseAJourBD As New MiseAJourBDProgiciel(MainWindowDataContext)
            ' A database update failure is only traced and never stops start-up.
            If Not miseAJourBD.EstAJour Then
                ExecuterRoutine(miseAJourBD)
                ' Première ouverture d'une nouvelle version : les nouveautés sont présentées.
                AfficherPopup(New OutilCalcul)
            End If
        Catch ex As Exception
            Trace.WriteLine("échec de la vérification de la mise-à-jour de progicielLORVODOR")
        End Try

        'Affiche le dialogue de mise à jour si une nouvelle version est disponible
        urlTelechargement = GetUrlNouvelleVersion()
        ' The update dialog opens only when the version file names a different version.
        If Not String.IsNullOrEmpty(urlTelechargement) Then
            Me.Opacity = 0.5
            Me.Effect = New System.Windows.Media.Effects.BlurEffect()
            frmPrincipal.Visibility = Windows.Visibility.Hidden

            Dim dlgMiseAJour As New MiseAJour

            dlgMiseAJour.ResizeMode = ResizeMode.NoResize
            dlgMiseAJour.WindowStyle = Windows.WindowStyle.None
            dlgMiseAJour.ShowInTaskbar = False
            dlgMiseAJour.Owner = Me
            dlgMiseAJour.WindowStartupLocation = WindowStartupLocation.CenterOwner
            dlgMiseAJour.SizeToContent = Windows.SizeToContent.WidthAndHeight

            webbAideContextuelle.Visibility = Windows.Visibility.Hidden
            stkMenu.Visibility = Windows.Visibility.Collapsed

            AddHandler dlgMiseAJour.Closed, AddressOf Dialogue_Closed

            dlgMiseAJour.UrlTelechargement = urlTelechargement

            dlgMiseAJour.Show()
        End If
    End Sub

    ''' <summary>
    ''' Vérifie si un nouvelle version de LORVODOR est disponible et si oui, affiche la bonne version à la page de téléchargement
    ''' </summary>
    ''' <returns>String vide si pas de nouvelle version ou adresse web de la nouvelle version</returns>
    ''' <remarks></remarks>
    Private Function GetUrlNouvelleVersion() As String
        Try
            Dim adresse As String = ConfigurationManager.AppSettings("urlMiseAJour")
            Dim nouvelleVersion As Boolean = False
            Dim urlTelechargement As String = Nothing
            Dim xDoc As XmlDocument = New XmlDocument()

            'Valider l'existance d'une nouvelle version sur le site
            Dim parametresLecture As New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Prohibit}
            Using lecteur As XmlReader = XmlReader.Create(adresse, parametresLecture)
                xDoc.Load(lecteur)
            End Using

            Dim xNode As XmlNode = xDoc.SelectSingleNode("versions/version[@courante='true']")

            If Not xNode Is Nothing Then
                nouvelleVersion = (xNode.SelectSingleNode("no").InnerText <> MainWindowDataContext.Version)
                urlTelechargement = xNode.SelectSingleNode("url").InnerText
            End If

            If nouvelleVersion Then

                Return urlTelechargement

            End If

            Return Nothing
        Catch ex As Exception
            ' A network, parse or missing-node error is treated as "no new version".
            Return Nothing  'Pas d'erreur
        End Try
    End Function

#End Region

    Private Sub webbAideContextuelle_Navigating(sender As Object, e As System.Windows.Navigation.NavigatingCancelEventArgs) Handles webbAideContextuelle.Navigating
        If RedirigerAideVersBrowser AndAlso Not e.Uri Is Nothing Then
            ' Link clicks are cancelled in the help pane and opened by the shell instead.
            e.Cancel = True

            Dim url As String = e.Uri.ToString()

            If url.Contains("affichePDF.org") Then
                ' The placeholder host becomes the help directory. Any "about:" prefix the browser
                ' adds to such links is removed so the rest is a path that Process.Start can open.
                url = url.Replace("affichePDF.org", RepertoiresLORVODOR.Aides)

                If url.StartsWith("about:") Then url = url.Replace("about:", "")
            End If

            System.Diagnostics.Process.Start(url)
        End If

    End Sub
End Class
