' Extends CritereRechercheBase with eight optional values, each stored in its own private field
' and exposed through a property that returns or replaces it unchanged. Two are ids, two are
' numbers and four are texts. None is derived from another, so a description never follows its id
' automatically.
Imports LORVODOR.Data.Entites.Base
Imports LORVODOR.Utilitaires
Public Class V_remuneration_flexibleCritere
    Inherits CritereRechercheBase
#Region "Champs"

    Private _Groupe_avantage_id As Int32?
    Private _Sous_type_avntg_id As Int32?
    Private _Grp_avntg_ss_t_avntg_TypeDonnee As Int32?
    ''' <summary>
    ''' Single keeps about seven significant digits, so 1234567.89 is held as 1234567.875.
    ''' </summary>
    Private _Grp_avntg_ss_t_avntg_Valeur As Single?
    Private _Grp_avntg_ss_t_avntg_Desc As String
    ''' <summary>
    ''' Text stored apart from the Int32? Grp_avntg_ss_t_avntg_TypeDonnee, and the two are never
    ''' synchronised here.
    ''' </summary>
    Private _Grp_avntg_ss_t_avntg_TypeDonneeDesc As String
    Private _Sous_type_avntg_desc As String
    Private _DescriptionRemunFlexible As String

#End Region

#Region "Constructeurs"

#End Region

#Region "Propriétés"

    ''' <summary>
    ''' Reading .Value while this is Nothing throws InvalidOperationException, so check HasValue
    ''' first.
    ''' </summary>
    Public Property Groupe_avantage_id() As Int32?
        Get
            Return _Groupe_avantage_id
        End Get
        Set(value As Int32?)
            _Groupe_avantage_id = value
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

    Public Property Grp_avntg_ss_t_avntg_TypeDonnee() As Int32?
        Get
            Return _Grp_avntg_ss_t_avntg_TypeDonnee
        End Get
        Set(value As Int32?)
            _Grp_avntg_ss_t_avntg_TypeDonnee = value
        End Set
    End Property

    Public Property Grp_avntg_ss_t_avntg_Valeur() As Single?
        Get
            Return _Grp_avntg_ss_t_avntg_Valeur
        End Get
        Set(value As Single?)
            _Grp_avntg_ss_t_avntg_Valeur = value
        End Set
    End Property

    Public Property Grp_avntg_ss_t_avntg_Desc() As String
        Get
            Return _Grp_avntg_ss_t_avntg_Desc
        End Get
        Set(value As String)
            _Grp_avntg_ss_t_avntg_Desc = value
        End Set
    End Property

    Public Property Grp_avntg_ss_t_avntg_TypeDonneeDesc() As String
        Get
            Return _Grp_avntg_ss_t_avntg_TypeDonneeDesc
        End Get
        Set(value As String)
            _Grp_avntg_ss_t_avntg_TypeDonneeDesc = value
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

    Public Property DescriptionRemunFlexible() As String
        Get
            Return _DescriptionRemunFlexible
        End Get
        Set(value As String)
            _DescriptionRemunFlexible = value
        End Set
    End Property


#End Region

End Class
