Imports System.Windows.Media.Animation
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.Base
Imports System.ComponentModel

Namespace UserControl
''' <summary>
''' Shows exception messages raised by the view model in DataContext. It stays collapsed whenever
''' the text is empty.
''' </summary>
Public Class AffichageErreur

#Region "attributs"
    Private _contexte As ViewModelBase
#End Region

#Region "Propriétés"
    ''' <summary>
    ''' Object representant le message
    ''' </summary>
    Private ReadOnly Property Contexte As ViewModelBase
        Get
            Return _contexte
        End Get
    End Property

    ''' <summary>
    ''' Texte d'erreur
    ''' </summary>
    Public Property Text As String
        Get
            Return txtbErreur.Text
        End Get
        Set(value As String)
            txtbErreur.Text = value
            ' Every assignment re-evaluates visibility, so Nothing or an empty string collapses
            ' the control.
            BasculerVisibilite()
        End Set
    End Property

    ''' <summary>
    ''' Affiche automatiquement les exceptions survenues
    ''' </summary>
    Public Property AfficherException() As Boolean = True
#End Region

#Region "Fonctions"
    ''' <summary>
    ''' Methode privé qui gere le comportement de la visibilite de l'erreur
    ''' </summary>
    Private Sub BasculerVisibilite()
        If Not String.IsNullOrEmpty(txtbErreur.Text) Then
            Me.Visibility = Visibility.Visible
        Else
            Me.Visibility = Visibility.Collapsed
        End If
    End Sub
#End Region

#Region "Piloters"
    ''' <summary>
    ''' Évènement de chargement du control
    ''' </summary>
    Private Sub AffichageErreur_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        'Verifier si le control est dans Blend (DesignMode)
        If (ComponentModel.DesignerProperties.GetIsInDesignMode(Me)) Then Return


        'Association du Contexte
        BasculerVisibilite()
        ' Visibility is set before the context is attached. DataContext must already be a
        ' ViewModelBase when Loaded fires: the cast throws otherwise, and a Nothing context makes
        ' the AddHandler calls below fail.
        _contexte = DirectCast(Me.DataContext, ViewModelBase)

        'Écouteur d'évènement Erreur
        AddHandler Contexte.PropertyChanged, AddressOf _contexte_PropertyChanged
        AddHandler Contexte.PropertyException, AddressOf _contexte_PropertyException
        AddHandler Contexte.Disposed, AddressOf _contexte_Disposed
    End Sub

    ''' <summary>
    ''' Change la propriete message 
    ''' </summary>
    Private Sub _contexte_PropertyChanged(sender As Object, e As PropertyChangedEventArgs)
        ' Any property change clears the message, so an error stays visible only until the next
        ' change succeeds.
        Text = Nothing
    End Sub

    ''' <summary>
    ''' Change la propriete message de l'erreur
    ''' </summary>
    Private Sub _contexte_PropertyException(sender As Object, e As PropertyExceptionArgs)
        ' When AfficherException is False, exceptions are ignored, but property changes still
        ' clear the text.
        If AfficherException Then Text = e.Message
    End Sub

    ''' <summary>
    ''' Retirer l'association precedente lors d'un changement de contexte
    ''' </summary>
    Private Sub _contexte_Disposed(sender As Object, e As EventArgs)
        ' The guard makes a repeated Disposed a no-op. After detaching, the control reacts to
        ' nothing until Loaded runs again.
        If _contexte IsNot Nothing Then
            'Enlever les Piloteurs
            RemoveHandler Contexte.PropertyChanged, AddressOf _contexte_PropertyChanged
            RemoveHandler Contexte.PropertyException, AddressOf _contexte_PropertyException
            RemoveHandler Contexte.Disposed, AddressOf _contexte_Disposed

            _contexte = Nothing
        End If
    End Sub
#End Region

End Class
End Namespace
