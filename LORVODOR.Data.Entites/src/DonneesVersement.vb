Imports System.ComponentModel

''' <summary>
''' Modalités de versement de l'indemnité forfaitaire : un versement par année à partir de la date
''' du premier versement.
''' </summary>
Public Class DonneesVersement
    Inherits List(Of Versement)
    Implements INotifyPropertyChanged

    Private _abonnes As PropertyChangedEventHandler

    Public Sub New()
    End Sub

    Public Sub New(total As Decimal, nombreVersement As Integer, datePremierVersement As Date)
        For annee As Integer = 0 To nombreVersement - 1
            Add(New Versement With {.DateVersement = datePremierVersement.AddYears(annee)})
        Next
        Repartir(total)
    End Sub

    ''' <summary>
    ''' Levé ("VersementTotal") quand un versement change. Les versements (aussi ceux lus du XML) sont
    ''' reliés à la liste dès qu'un abonné s'inscrit.
    ''' </summary>
    Public Custom Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        AddHandler(value As PropertyChangedEventHandler)
            For Each versement In Me
                RemoveHandler versement.PropertyChanged, AddressOf VersementModifie
                AddHandler versement.PropertyChanged, AddressOf VersementModifie
            Next
            _abonnes = DirectCast([Delegate].Combine(_abonnes, value), PropertyChangedEventHandler)
        End AddHandler
        RemoveHandler(value As PropertyChangedEventHandler)
            _abonnes = DirectCast([Delegate].Remove(_abonnes, value), PropertyChangedEventHandler)
        End RemoveHandler
        RaiseEvent(sender As Object, e As PropertyChangedEventArgs)
            If _abonnes IsNot Nothing Then _abonnes.Invoke(sender, e)
        End RaiseEvent
    End Event

    Public ReadOnly Property VersementTotal As Decimal
        Get
            Return Me.Sum(Function(versement) versement.TotalAVerser)
        End Get
    End Property

    ''' <summary>
    ''' Répartit à nouveau un nouveau total d'indemnité sur les mêmes versements.
    ''' </summary>
    Public Sub Notifier(total As Decimal)
        Repartir(total)
    End Sub

    ''' <summary>
    ''' Parts égales arrondies au cent ; le dernier versement reçoit le reste, pour que la somme des
    ''' versements soit le total (100 $ en 3 : 33,33, 33,33 et 33,34).
    ''' </summary>
    Private Sub Repartir(total As Decimal)
        If Count = 0 Then Return
        Dim part As Decimal = Math.Round(total / Count, 2)
        For index As Integer = 0 To Count - 1
            Me(index).TotalAVerser = If(index = Count - 1, total - part * (Count - 1), part)
        Next
    End Sub

    Private Sub VersementModifie(sender As Object, e As PropertyChangedEventArgs)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("VersementTotal"))
    End Sub

End Class
