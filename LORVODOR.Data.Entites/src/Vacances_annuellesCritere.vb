' Extends CritereRechercheBase with three optional Int32 ids and one optional Single, each exposed
' through a property that returns or replaces its field unchanged. Every field starts as Nothing.
Imports LORVODOR.Data.Entites.Base
Imports LORVODOR.Utilitaires


Public Class Vacances_annuellesCritere
    Inherits CritereRechercheBase
#Region "Champs"

    Private _Groupe_avantage_id As Int32?
    ''' <summary>
    ''' Name used as it stands, and its value is not linked to any other field.
    ''' </summary>
    Private _Sous_type_avntg_idsous As Int32?
    Private _Vac_an_id As Int32?
    ''' <summary>
    ''' Single, so fractional values such as 1.5 are kept; 0.1 is stored only approximately.
    ''' </summary>
    Private _Vac_nbr_an_representatif As Single?

#End Region

#Region "Constructeurs"

#End Region

#Region "Propriétés"

    Public Property Groupe_avantage_id() As Int32?
        Get
            Return _Groupe_avantage_id
        End Get
        Set(value As Int32?)
            _Groupe_avantage_id = value
        End Set
    End Property

    Public Property Sous_type_avntg_idsous() As Int32?
        Get
            Return _Sous_type_avntg_idsous
        End Get
        Set(value As Int32?)
            _Sous_type_avntg_idsous = value
        End Set
    End Property

    Public Property Vac_an_id() As Int32?
        Get
            Return _Vac_an_id
        End Get
        Set(value As Int32?)
            _Vac_an_id = value
        End Set
    End Property

    Public Property Vac_nbr_an_representatif() As Single?
        Get
            Return _Vac_nbr_an_representatif
        End Get
        Set(value As Single?)
            _Vac_nbr_an_representatif = value
        End Set
    End Property

#End Region

End Class
