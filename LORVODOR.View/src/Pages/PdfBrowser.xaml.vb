Imports System.Windows
Imports LORVODOR.Utilitaires.Fichiers
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext
Imports System.ComponentModel
Imports System.Windows.Navigation
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml

''' <summary>
''' PdfBrowser.xaml
''' </summary>
Partial Public Class PdfBrowser : Inherits System.Windows.Controls.Page : Implements ILorvodorPage
#Region "Attributs"
    ''' <summary>
    ''' True once the page's own document has been requested; from then on wBrowser_Navigating
    ''' cancels navigation and opens the target outside the app.
    ''' </summary>
    Private _RedirigerVersBrowser As Boolean
    Private _pdfViewerVM As ViewModel.PdfViewerViewModel
    Private _mainWindowDataContext As MainWindowDataContext
#End Region

#Region "Constructeurs"
    Public Sub New()
        RedirigerVersBrowser = False
        InitializeComponent()
    End Sub
#End Region

#Region "Propriétés"
    ''' <summary>
    ''' Obtient ou définit un indicateur qui permet de demander à ouvrir le document dans une 
    ''' nouvelle fenêtre du browser
    ''' </summary>
    Private Property RedirigerVersBrowser As Boolean
        Get
            Return _RedirigerVersBrowser
        End Get
        Set(value As Boolean)
            _RedirigerVersBrowser = value
        End Set
    End Property

    Private ReadOnly Property PdfViewerVM As ViewModel.PdfViewerViewModel
        Get
            If _pdfViewerVM Is Nothing Then
                ' Created on first use from the hosting window's DataContext, so it is only usable
                ' once the page is in a window. DirectCast throws if that DataContext is not a
                ' MainWindowDataContext.
                _pdfViewerVM = New ViewModel.PdfViewerViewModel(DirectCast(Window.GetWindow(Me).DataContext, MainWindowDataContext))
            End If
            Return _pdfViewerVM
        End Get
    End Property

    Private ReadOnly Property MainWindowDataContext As MainWindowDataContext
        Get
            If _mainWindowDataContext Is Nothing Then
                ' Cached on first read, so a later change of the window's DataContext is not
                ' picked up.
                _mainWindowDataContext = DirectCast(Window.GetWindow(Me).DataContext, MainWindowDataContext)
            End If
            Return _mainWindowDataContext
        End Get
    End Property
#End Region

#Region "Méthodes"
    Private Sub PdfViewer_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' Reset on every Loaded so that a reloaded page can navigate to its own document again.
        RedirigerVersBrowser = False
        ' The file name comes from the current step's arguments and is resolved against the
        ' application folder.
        Dim cheminFichierPDF As String = IO.Path.Combine(RepertoiresLORVODOR.AppPath, MainWindowDataContext.ArgsEtapeCourante)
        If IO.File.Exists(cheminFichierPDF) Then
            wBrowser.Navigate(cheminFichierPDF)
        Else
            ' The missing-file notice shows the full path that was tried.
            wBrowser.NavigateToString(String.Format("<html><body><p>Le fichier <strong>{0}</strong> est manquant</p></body></html>", cheminFichierPDF))
        End If
        ' Set only after the document has been requested, so that first navigation is let through.
        RedirigerVersBrowser = True
        ' The DataContext is assigned only after the browser has been given its content.
        DataContext = PdfViewerVM
    End Sub

    ''' <summary>
    ''' Crée le ViewModel associé à cette page. Pour cette page, on retourne Nothing 
    ''' </summary>
    Public Function CreerContexte(mainContexte As MainWindowDataContext, etape As Etape) As ViewModelBase Implements ILorvodorPage.CreerContexte
        Return Nothing
    End Function

    ''' <summary>
    ''' Obtient le viewModel associé à la page
    ''' </summary>
    Public ReadOnly Property Contexte As ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Gère la destination du document qui va être affiché dans le browser(Internet Explorer)
    ''' </summary>
    Private Sub wBrowser_Navigating(sender As Object, e As NavigatingCancelEventArgs) Handles wBrowser.Navigating
        'le boolean redirigerVersBrowser permet de savoir si c'est la première fois qu'on demande 
        'de naviguer vers le fichier pour la première fois. Si c'est la première fois alors on laisse le browser 
        'faire l'opération de navigation. Ceci est nécessaire parce que si on essaie d'annuler toute navigation, même
        'la première entraînera une erreur.
        'On doit s'assurer qu'on est pas en train de rapper le browser au cas où nous sommes déjà en train
        'd'essayer de ne pas supporter cette navigation
        If RedirigerVersBrowser Then
            ' Later navigations are cancelled in the embedded browser and the URI is handed to the
            ' shell to open.
            e.Cancel = True
            Process.Start(e.Uri.ToString())
        End If
    End Sub

    ''' <summary>
    ''' Fournit l'Url du fichier documentation d'aide en référence à cette page. 
    ''' </summary>
    ''' <returns>Si non null, L'Url doit être complet à partir du dossier 'Aide'. Il est assumé que 
    ''' le fichier référencé se situe dans le sous-répertoire de la langue 'FR' ou 'EN' </returns>
    Public Function OverrideUriCibleAidePage() As Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function
#End Region
End Class
