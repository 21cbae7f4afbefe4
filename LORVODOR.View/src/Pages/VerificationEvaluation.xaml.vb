' Page whose button runs a report routine that verifies how the categories were evaluated. A
' PagesAcceuilViewModel is built on first access from the host MainWindow's data context and then
' cached. It serves both as the page's DataContext on load and as its Contexte. The convert button
' builds a GenererRapport routine holding one Rapport, identified by a fixed name and the shared
' XML configuration, and hands it to the main window to run. MainWindow looks up the host window
' on every access, so these members need the page already placed in a MainWindow.
Imports LORVODOR.ViewModel
Imports System.ComponentModel
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml
Imports LORVODOR.ViewModel.Routine


Partial Public Class VerificationEvaluation
    Implements ILorvodorPage


#Region "Attributs"
    Private _pageAcceuilVM As PagesAcceuilViewModel
#End Region


#Region "Constructeur"
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

#Region "Propriétés"
    Private ReadOnly Property PageAcceuilVM As PagesAcceuilViewModel
        Get
            If _pageAcceuilVM Is Nothing Then
                _pageAcceuilVM = New PagesAcceuilViewModel(DirectCast(MainWindow.DataContext, MainWindowDataContext))
            End If
            Return _pageAcceuilVM
        End Get
    End Property

    Private ReadOnly Property MainWindow As MainWindow
        Get
            ' CType throws if the host window is not a MainWindow, and yields Nothing if the page
            ' has no window.
            Return CType(Window.GetWindow(Me), MainWindow)
        End Get
    End Property
#End Region

#Region "Creer Contexte"
    Public Function CreerContexte(mainContexte As MainWindowDataContext, etape As Etape) As ViewModelBase Implements ILorvodorPage.CreerContexte
        ' Returns a fresh view model, not the cached PageAcceuilVM instance.
        Return New PagesAcceuilViewModel(mainContexte)
    End Function
    Public ReadOnly Property Contexte As ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return PageAcceuilVM
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Lorsque la page se charge
    ''' </summary>
    Private Sub VerificationEvaluation_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Me.DataContext = PageAcceuilVM
    End Sub

    Private Sub btnConvertir_Click(sender As Object, e As RoutedEventArgs) Handles btnConvertir.Click
        Dim RC As New GenererRapport(MainWindow.MainWindowDataContext)

        ' The report is identified by this fixed name together with the main context's ConfigXML.
        Dim RVE As New Data.Entites.LORVODOR3.x.xml.Rapport("VerificationDeLEvaluationDesCategories", MainWindow.MainWindowDataContext.ConfigXML)

        ' A one-element array, so the routine carries exactly this one report.
        RC.ListeRapport = {RVE}

        ' The main window runs the routine, so this page does not manage its execution.
        MainWindow.ExecuterRoutine(RC)
    End Sub

#Region "Aide"
    'A ajouter a la page pour indiquer qu'il n'y a pas de page d'aide associé
    Public Function OverrideUriCibleAidePage() As Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function
#End Region

End Class
