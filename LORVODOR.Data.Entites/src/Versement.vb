Imports System.ComponentModel

''' <summary>
''' Un versement de l'indemnité forfaitaire, dû à une date anniversaire du premier versement.
''' </summary>
Public Class Versement
    Implements INotifyPropertyChanged

    Private _totalAVerser As Decimal

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Property DateVersement As Date

    Public Property TotalAVerser As Decimal
        Get
            Return _totalAVerser
        End Get
        Set(value As Decimal)
            _totalAVerser = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("TotalAVerser"))
        End Set
    End Property

End Class
