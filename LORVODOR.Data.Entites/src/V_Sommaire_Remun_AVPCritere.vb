' Extends CritereRechercheBase with nine optional values, each held in its own private field and
' exposed through a public property whose getter returns the field and whose setter overwrites it.
' Nothing is computed, checked or shared between properties, so they can be set in any order. With
' no declared constructor, the implicit parameterless one leaves every field Nothing until a
' caller assigns it.
Imports LORVODOR.Data.Entites.Base
Imports LORVODOR.Utilitaires
Public Class V_Sommaire_Remun_AVPCritere
    Inherits CritereRechercheBase
#Region "Champs"

    ''' <summary>
    ''' Nullable, so the starting Nothing stays distinct from an explicit 0.
    ''' </summary>
    Private _Reforder As Int32?
    Private _Type_gen As String
    Private _Type_avantage_desc As String
    Private _Description As String
    ''' <summary>
    ''' Single keeps about seven significant digits, so 1234567.89 is held as 1234567.875.
    ''' </summary>
    Private _Grp_avntg_ss_t_avntg_Valeur As Single?
    ''' <summary>
    ''' Stored apart from Grp_avntg_ss_t_avntg_Valeur, and the class does not link the two, so
    ''' either can be set alone.
    ''' </summary>
    Private _Grp_avntg_ss_t_avntg_TypeDonnee As Int32?
    ''' <summary>
    ''' Stored without scaling, so 12.5 stays 12.5 and 0.125 stays 0.125.
    ''' </summary>
    Private _Pourcentage As Single?
    Private _Valeur As Single?
    Private _Groupe_avantage_id As Int32?

#End Region

#Region "Constructeurs"

#End Region

#Region "Propriétés"

    Public Property Reforder() As Int32?
        Get
            Return _Reforder
        End Get
        Set(value As Int32?)
            _Reforder = value
        End Set
    End Property

    Public Property Type_gen() As String
        Get
            Return _Type_gen
        End Get
        Set(value As String)
            _Type_gen = value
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

    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(value As String)
            _Description = value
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

    Public Property Grp_avntg_ss_t_avntg_TypeDonnee() As Int32?
        Get
            Return _Grp_avntg_ss_t_avntg_TypeDonnee
        End Get
        Set(value As Int32?)
            _Grp_avntg_ss_t_avntg_TypeDonnee = value
        End Set
    End Property

    Public Property Pourcentage() As Single?
        Get
            Return _Pourcentage
        End Get
        Set(value As Single?)
            _Pourcentage = value
        End Set
    End Property

    Public Property Valeur() As Single?
        Get
            Return _Valeur
        End Get
        Set(value As Single?)
            _Valeur = value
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


#End Region

End Class
