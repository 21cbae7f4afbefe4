' Offers buttons that open one of two bundled examples and a context help PDF. Each example button
' writes its choice to the main window's shared data context, then builds an OuvrirExemple routine
' over that same context and has the main window run it, so the choice has to be set before the
' routine is created. The page's view model is built lazily from that context.
Imports System.Windows
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.ViewModel.Routine
Imports System.IO
Imports LORVODOR.Utilitaires.Fichiers
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml

Public Class OuvrirUnExemple
  Inherits System.Windows.Controls.Page
  Implements ILorvodorPage

  Private _pageAcceuilVM As PagesAcceuilViewModel

  Private ReadOnly Property PageAcceuilVM() As PagesAcceuilViewModel
    Get
      ' Created on first access, which requires the page to already be hosted in a MainWindow;
      ' Contexte then keeps returning this same instance.
      If _pageAcceuilVM Is Nothing Then
        _pageAcceuilVM = New PagesAcceuilViewModel(DirectCast(Me.MainWindow.DataContext, MainWindowDataContext))
      End If

      Return _pageAcceuilVM
    End Get
  End Property


  Private ReadOnly Property MainWindow() As MainWindow
    Get
      Return DirectCast(Window.GetWindow(Me), MainWindow)
    End Get
  End Property

  Public Function CreerContexte(mainContexte As MainWindowDataContext, etape As Etape) As Base.ViewModelBase Implements ILorvodorPage.CreerContexte
    Return New PagesAcceuilViewModel(mainContexte)
  End Function

  Public ReadOnly Property Contexte As Base.ViewModelBase Implements ILorvodorPage.Contexte
    Get
      Return PageAcceuilVM
    End Get
  End Property

  Private Sub btnOuvrirExempleMaintien_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnOuvrirExempleMaintien.Click
    Me.MainWindow.MainWindowDataContext.ExempleAOuvrir = ExempleAOuvrirEnum.EvaluationMaintien

    Dim routine As New LORVODOR.ViewModel.Routine.OuvrirExemple(Me.MainWindow.MainWindowDataContext)
    Me.MainWindow.ExecuterRoutine(routine)
  End Sub

  Private Sub btnOuvrirExempleExercice_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnOuvrirExempleExercice.Click
    Me.MainWindow.MainWindowDataContext.ExempleAOuvrir = ExempleAOuvrirEnum.ExerciceInitial

    Dim routine As New LORVODOR.ViewModel.Routine.OuvrirExemple(Me.MainWindow.MainWindowDataContext)
    Me.MainWindow.ExecuterRoutine(routine)
  End Sub

  Private Sub btnContexte_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnContexte.Click
    ' The PDF path is resolved from the application directory and handed to the shell, which opens
    ' it with the default PDF handler.
    System.Diagnostics.Process.Start(Path.Combine(RepertoiresLORVODOR.AppPath, "AideContextuelle/Contexte.pdf"))
  End Sub

  Function OverrideUriCibleAidePage() As System.Uri Implements ILorvodorPage.OverrideUriCibleAidePage
    ' Returning Nothing gives the help page no override target for this page.
    Return Nothing
  End Function

End Class
