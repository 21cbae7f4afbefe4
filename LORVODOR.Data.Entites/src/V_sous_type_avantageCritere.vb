' Extends CritereRechercheBase with six optional values: three nullable Int32 ids or codes and
' three strings, each exposed through a property that returns or overwrites its field unchanged.
' With no declared constructor, every field starts as Nothing. The properties are independent and
' can be set in any order.
Imports LORVODOR.Data.Entites.Base
Imports LORVODOR.Utilitaires
Public Class V_sous_type_avantageCritere
    Inherits CritereRechercheBase
#Region "Champs"

    Private _Sous_type_avntg_id As Int32?
    Private _Type_avantage_id As Int32?
    Private _Sous_type_avntg_desc As String
    ''' <summary>
    ''' Nullable Int32, so any integer is accepted as given and Nothing is its unset state.
    ''' </summary>
    Private _Type_avntg_type_donne As Int32?
    Private _Type_avantage_desc As String
    ''' <summary>
    ''' Plain String with no check against a list, so any text passes through.
    ''' </summary>
    Private _Type_renum As String

#End Region

#Region "Constructeurs"

#End Region

#Region "Propriétés"

    Public Property Sous_type_avntg_id() As Int32?
        Get
            Return _Sous_type_avntg_id
        End Get
        Set(value As Int32?)
            _Sous_type_avntg_id = value
        End Set
    End Property

    Public Property Type_avantage_id() As Int32?
        Get
            Return _Type_avantage_id
        End Get
        Set(value As Int32?)
            _Type_avantage_id = value
        End Set
    End Property

    Public Property Sous_type_avntg_desc() As String
        Get
            Return _Sous_type_avntg_desc
        End Get
        Set(value As String)
            _Sous_type_avntg_desc = value
        End Set
    End Property

    Public Property Type_avntg_type_donne() As Int32?
        Get
            Return _Type_avntg_type_donne
        End Get
        Set(value As Int32?)
            _Type_avntg_type_donne = value
        End Set
    End Property

    Public Property Type_avantage_desc() As String
        Get
            Return _Type_avantage_desc
        End Get
        Set(value As String)
            _Type_avantage_desc = value
        End Set
    End Property

    Public Property Type_renum() As String
        Get
            Return _Type_renum
        End Get
        Set(value As String)
            _Type_renum = value
        End Set
    End Property

#End Region

End Class
