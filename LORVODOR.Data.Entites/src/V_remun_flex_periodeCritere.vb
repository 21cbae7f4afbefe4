' Extends CritereRechercheBase with thirteen optional values, one private field per public
' property. Each getter returns its field unchanged and each setter replaces it, with no
' conversion or cross-checks. Ids, descriptions and amounts are independent, so setting
' Sous_type_avntg_id leaves Sous_type_avntg_desc as it was. There is no declared constructor, so
' every field starts as Nothing and stays so until a caller assigns it.
Imports LORVODOR.Data.Entites.Base
Imports LORVODOR.Utilitaires
Public Class V_remun_flex_periodeCritere
    Inherits CritereRechercheBase
#Region "Champs"

    Private _Remun_flex_id As Int32?
    Private _Remun_flex_periode_int As Int32?
    ''' <summary>
    ''' Single cannot hold most decimal fractions exactly: an amount of 0.1 is stored as about
    ''' 0.100000001.
    ''' </summary>
    Private _Remun_mnt_period As Single?
    Private _Remun_num_period As Int32?
    ''' <summary>
    ''' String needs no ? suffix because it already accepts Nothing, which is its starting value
    ''' here.
    ''' </summary>
    Private _Renum_type_period As String
    ''' <summary>
    ''' Kept separately from Remun_num_period; the class does not compare them, so a number larger
    ''' than this count is accepted as given.
    ''' </summary>
    Private _Remun_nbr_period As Int32?
    Private _Remun_typeDonnees As Int32?
    Private _Remun_desc As String
    Private _Groupe_avantage_id As Int32?
    ''' <summary>
    ''' Text only, not derived from any id field, so callers that change an id must also set this
    ''' themselves if it should match.
    ''' </summary>
    Private _Type_period_desc As String
    Private _Remun_flex_periode_desc As String
    Private _Sous_type_avntg_id As Int32?
    Private _Sous_type_avntg_desc As String

#End Region

#Region "Constructeurs"

#End Region

#Region "Propriétés"

    ''' <summary>
    ''' The getter returns the nullable as stored, and reading .Value while it is Nothing throws
    ''' InvalidOperationException, so callers should check HasValue first.
    ''' </summary>
    Public Property Remun_flex_id() As Int32?
        Get
            Return _Remun_flex_id
        End Get
        Set(value As Int32?)
            _Remun_flex_id = value
        End Set
    End Property

    Public Property Remun_flex_periode_int() As Int32?
        Get
            Return _Remun_flex_periode_int
        End Get
        Set(value As Int32?)
            _Remun_flex_periode_int = value
        End Set
    End Property

    Public Property Remun_mnt_period() As Single?
        Get
            Return _Remun_mnt_period
        End Get
        Set(value As Single?)
            _Remun_mnt_period = value
        End Set
    End Property

    Public Property Remun_num_period() As Int32?
        Get
            Return _Remun_num_period
        End Get
        Set(value As Int32?)
            _Remun_num_period = value
        End Set
    End Property

    Public Property Renum_type_period() As String
        Get
            Return _Renum_type_period
        End Get
        Set(value As String)
            _Renum_type_period = value
        End Set
    End Property

    Public Property Remun_nbr_period() As Int32?
        Get
            Return _Remun_nbr_period
        End Get
        Set(value As Int32?)
            _Remun_nbr_period = value
        End Set
    End Property

    Public Property Remun_typeDonnees() As Int32?
        Get
            Return _Remun_typeDonnees
        End Get
        Set(value As Int32?)
            _Remun_typeDonnees = value
        End Set
    End Property

    Public Property Remun_desc() As String
        Get
            Return _Remun_desc
        End Get
        Set(value As String)
            _Remun_desc = value
        End Set
    End Property

    Public Property Groupe_avantage_id() As Int32?
        Get
            Return _Groupe_avantage_id
        End Get
        Set(value As Int32?)
            _Groupe_avantage_id = value
        End Set
    End Property

    Public Property Type_period_desc() As String
        Get
            Return _Type_period_desc
        End Get
        Set(value As String)
            _Type_period_desc = value
        End Set
    End Property

    Public Property Remun_flex_periode_desc() As String
        Get
            Return _Remun_flex_periode_desc
        End Get
        Set(value As String)
            _Remun_flex_periode_desc = value
        End Set
    End Property

    Public Property Sous_type_avntg_id() As Int32?
        Get
            Return _Sous_type_avntg_id
        End Get
        Set(value As Int32?)
            _Sous_type_avntg_id = value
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

#End Region

End Class
