Imports System.ComponentModel

''' <summary>
''' Lignes d'indemnité d'un calcul, triées par date de paie.
''' </summary>
Public Class DonneesIndemnite
    Inherits List(Of Indemnite)
    Implements INotifyPropertyChanged

    ''' <summary>Levé ("IndemniteTotal") quand une ligne change, après ActiverNotification.</summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub Ajouter(indemnite As Indemnite)
        Add(indemnite)
    End Sub

    Public ReadOnly Property IndemniteTotal As Decimal
        Get
            Return Me.Sum(Function(indemnite) indemnite.MontantIndemnite)
        End Get
    End Property

    ''' <summary>
    ''' Relie chaque ligne à la liste (les lignes lues du XML ne le sont pas) pour qu'une ligne modifiée
    ''' signale le nouveau total.
    ''' </summary>
    Public Sub ActiverNotification()
        For Each indemnite In Me
            RemoveHandler indemnite.PropertyChanged, AddressOf IndemniteModifiee
            AddHandler indemnite.PropertyChanged, AddressOf IndemniteModifiee
        Next
    End Sub

    Private Sub IndemniteModifiee(sender As Object, e As PropertyChangedEventArgs)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("IndemniteTotal"))
    End Sub

End Class
