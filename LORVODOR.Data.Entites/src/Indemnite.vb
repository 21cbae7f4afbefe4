Imports System.ComponentModel

''' <summary>
''' Une ligne d'indemnité : l'écart en vigueur à une date de paie, multiplié par les heures
''' travaillées (versement en $) ou le salaire versé (versement en %) pendant la période.
''' </summary>
Public Class Indemnite
    Implements INotifyPropertyChanged

    Private _nombreAgentMultiplicateur As Decimal

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub New()
    End Sub

    ''' <summary>Le multiplicateur vaut au départ le nombre d'heures suggéré.</summary>
    Public Sub New(datePaie As Date, nombreHeures As Decimal, ecartCalcul As Decimal, modeVersement As String)
        Me.DatePaie = datePaie
        Me.EcartCalcul = ecartCalcul
        Me.ModeVersement = modeVersement
        _nombreAgentMultiplicateur = nombreHeures
    End Sub

    Public Property DatePaie As Date
    Public Property EcartCalcul As Decimal
    Public Property ModeVersement As String

    Public Property NombreAgentMultiplicateur As Decimal
        Get
            Return _nombreAgentMultiplicateur
        End Get
        Set(value As Decimal)
            _nombreAgentMultiplicateur = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("NombreAgentMultiplicateur"))
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("MontantIndemnite"))
        End Set
    End Property

    ''' <summary>Montant de la ligne, arrondi au cent.</summary>
    Public ReadOnly Property MontantIndemnite As Decimal
        Get
            Return Math.Round(EcartCalcul * NombreAgentMultiplicateur, 2)
        End Get
    End Property

End Class
