' Extends CritereRechercheBase with two optional ids and three optional Single quantities, each
' exposed through a property that returns or overwrites its field unchanged. Fields start as
' Nothing, and nothing relates one property to another.
Imports LORVODOR.Data.Entites.Base
Imports LORVODOR.Utilitaires
Public Class Vacance_serviceCritere
    Inherits CritereRechercheBase
#Region "Champs"

    Private _Vac_an_id As Int32?
    Private _Vac_serv_id As Int32?
    ''' <summary>
    ''' Single allows fractional values such as 2.5.
    ''' </summary>
    Private _Vac_nbr_an_min As Single?
    ''' <summary>
    ''' Nothing here enforces Vac_nbr_an_min ≤ Vac_nbr_an_max, so a min of 10 with a max of 5 is
    ''' stored as given.
    ''' </summary>
    Private _Vac_nbr_an_max As Single?
    Private _Vac_nbr_sem As Single?

#End Region

#Region "Constructeurs"

#End Region

#Region "Propriétés"

    Public Property Vac_an_id() As Int32?
        Get
            Return _Vac_an_id
        End Get
        Set(value As Int32?)
            _Vac_an_id = value
        End Set
    End Property

    Public Property Vac_serv_id() As Int32?
        Get
            Return _Vac_serv_id
        End Get
        Set(value As Int32?)
            _Vac_serv_id = value
        End Set
    End Property

    Public Property Vac_nbr_an_min() As Single?
        Get
            Return _Vac_nbr_an_min
        End Get
        Set(value As Single?)
            _Vac_nbr_an_min = value
        End Set
    End Property

    Public Property Vac_nbr_an_max() As Single?
        Get
            Return _Vac_nbr_an_max
        End Get
        Set(value As Single?)
            _Vac_nbr_an_max = value
        End Set
    End Property

    Public Property Vac_nbr_sem() As Single?
        Get
            Return _Vac_nbr_sem
        End Get
        Set(value As Single?)
            _Vac_nbr_sem = value
        End Set
    End Property


#End Region

End Class
