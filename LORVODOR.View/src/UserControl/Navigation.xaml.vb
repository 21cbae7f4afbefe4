' Navigation bar that moves the main window's wizard to its next or previous step, first asking
' the user when the page's view model reports unsaved changes. The host window and the view model
' are looked up lazily from the visual tree and from DataContext, then cached. The view model's
' Disposed event clears its cached reference, so a later access reads DataContext again. Both
' button handlers go through ValiderPageHote, and only a True result lets the main window's data
' context change step. On load, a button is hidden when the main window has no identifier for the
' step it would lead to.
Namespace UserControl
    ''' <summary>
    ''' Logique d'interaction pour Navigation.xaml
    ''' </summary>
    Public Class Navigation

        ''' <summary>
        ''' Filled on first access through MainWindow; while the control is not yet inside a window,
        ''' the lookup yields Nothing and is tried again on the next access.
        ''' </summary>
        Private _mainWindow As MainWindow
        Private _contexte As ViewModel.Base.ViewModelBase

        Private Overloads ReadOnly Property MainWindow As MainWindow
            Get
                If _mainWindow Is Nothing Then
                    _mainWindow = CType(Window.GetWindow(Me), MainWindow)
                End If
                Return _mainWindow
            End Get
        End Property

        Private ReadOnly Property Contexte As ViewModel.Base.ViewModelBase
            Get
                If _contexte Is Nothing Then
                    ' Stays Nothing while DataContext is unset, so the Disposed handler is
                    ' attached only once a view model is present; a DataContext of another type
                    ' makes DirectCast throw.
                    _contexte = DirectCast(Me.DataContext, ViewModel.Base.ViewModelBase)
                    If _contexte IsNot Nothing Then
                        AddHandler _contexte.Disposed, AddressOf _contexte_Disposed
                    End If
                End If
                Return _contexte
            End Get
        End Property

        Private Sub _contexte_Disposed(sender As Object, e As EventArgs)
            If (_contexte IsNot Nothing) Then
                ' Contexte still returns the cached instance here because _contexte is not
                ' Nothing, so the handler is removed from the same object it was added to.
                RemoveHandler Contexte.Disposed, AddressOf _contexte_Disposed
                _contexte = Nothing
            End If
        End Sub

        Private Sub btnSuivant_Click(sender As Object, e As RoutedEventArgs) Handles btnSuivant.Click
            If ValiderPageHote(True) Then
                MainWindow.MainWindowDataContext.PasserAEtapeSuivante()
            End If
        End Sub

        Private Sub btnPrecedent_Click(sender As Object, e As RoutedEventArgs) Handles btnPrecedent.Click
            If ValiderPageHote(False) Then
                MainWindow.MainWindowDataContext.PasserAEtapePrecedente()
            End If
        End Sub

        ''' <summary>
        ''' Returns True when nothing has changed. With changes, it shows the message for the chosen
        ''' direction, and the dialog offers Cancel only if the view model allows cancelling for
        ''' that direction. The result is True only when that option is on and the user picks OK.
        ''' Example: going forward with NavigationPeutAnnulerSaisieEtapeSuivante False shows an
        ''' OK-only box and returns False, so no step change happens.
        ''' </summary>
        Private Function ValiderPageHote(navigationVersAvant As Boolean) As Boolean
            Dim estValide As Boolean = True

            ' Si la donnée a changé, on affiche le message de confirmation
            If Contexte IsNot Nothing AndAlso Contexte.EstEtatChange Then
                Dim boutons As MessageBoxButton
                Dim message As String
                ' On récupère le bouton à afficher
                Dim bntAnnuler As Boolean = Contexte.NavigationPeutAnnulerSaisieEtapeSuivante
                If navigationVersAvant = False Then
                    bntAnnuler = Contexte.NavigationPeutAnnulerSaisieEtapePrecedente
                End If
                ' On affiche le message correspondant
                message = Contexte.MessageNavigationEtapeSuivante
                If navigationVersAvant = False Then
                    message = Contexte.MessageNavigationEtapePrecedente
                End If
                ' On récupère le type de bouton demandé par le viewmodel 
                boutons = MessageBoxButton.OK
                If bntAnnuler Then
                    boutons = MessageBoxButton.OKCancel
                End If
                ' On demande si l'utilisateur veut sauvegarder (si OK)
                estValide = (MainWindow.AfficherMessage(message, boutons) = MessageBoxResult.OK AndAlso bntAnnuler)
            End If
            Return estValide
        End Function

        Private Sub Navigation_Loaded(sender As Object, e As RoutedEventArgs) Handles MyBase.Loaded
            ' Skipped in the designer and before the control sits in a MainWindow, since the step
            ' identifiers come from the main window's data context.
            If Not System.ComponentModel.DesignerProperties.GetIsInDesignMode(Me) AndAlso MainWindow IsNot Nothing Then
                If String.IsNullOrEmpty(MainWindow.MainWindowDataContext.IDEtapePrecedente) Then
                    ' Hidden rather than Collapsed, so the button keeps its layout space.
                    btnPrecedent.Visibility = Windows.Visibility.Hidden
                End If

                If String.IsNullOrEmpty(MainWindow.MainWindowDataContext.IDEtapeSuivante) Then
                    btnSuivant.Visibility = Windows.Visibility.Hidden
                End If
            End If
        End Sub
    End Class
End Namespace
