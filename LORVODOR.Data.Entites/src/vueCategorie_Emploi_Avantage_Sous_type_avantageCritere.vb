' Extends CritereRechercheBase with thirteen optional values: ids, type codes, two Single amounts,
' two texts and two integer flags. Each private field backs one public property that returns or
' overwrites it unchanged. No value is derived from another, and no constructor is declared, so
' every field starts as Nothing and a caller sets only what it needs.
Imports LORVODOR.Data.Entites.Base
Imports LORVODOR.Utilitaires


Public Class vueCategorie_Emploi_Avantage_Sous_type_avantageCritere
    Inherits CritereRechercheBase


#Region "Champs"

    Private _Sous_type_avntg_id As Int32?
    Private _Type_avantage_id As Int32?
    Private _Sous_type_avntg_desc As String
    ''' <summary>
    ''' Stored apart from TypeDonnee, and the class never makes the two agree.
    ''' </summary>
    Private _Type_avntg_type_donne As Int32?
    Private _Categ_empl_ID As Int32?
    Private _Groupe_avantage_id As Int32?
    ''' <summary>
    ''' A second, independent type code; setting it leaves Type_avntg_type_donne untouched.
    ''' </summary>
    Private _TypeDonnee As Int32?
    ''' <summary>
    ''' Single keeps about seven significant digits, so 1234567.89 is held as 1234567.875.
    ''' </summary>
    Private _Valeur As Single?
    Private _Descrip As String
    Private _Justification As String
    ''' <summary>
    ''' Separate from Valeur, with no arithmetic between the two here.
    ''' </summary>
    Private _Categ_taux_horaire As Single?
    ''' <summary>
    ''' Int32? rather than Boolean?, so any integer (0, 1, 2, -1) is stored as given and Nothing
    ''' means unset.
    ''' </summary>
    Private _IsSous_type_avantageAutre As Int32?
    ''' <summary>
    ''' Same shape as IsSous_type_avantageAutre: any integer or Nothing is accepted.
    ''' </summary>
    Private _IsGroupeAvantage As Int32?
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

    Public Property Categ_empl_ID() As Int32?
        Get
            Return _Categ_empl_ID
        End Get
        Set(value As Int32?)
            _Categ_empl_ID = value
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

    Public Property TypeDonnee() As Int32?
        Get
            Return _TypeDonnee
        End Get
        Set(value As Int32?)
            _TypeDonnee = value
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

    Public Property Descrip() As String
        Get
            Return _Descrip
        End Get
        Set(value As String)
            _Descrip = value
        End Set
    End Property

    Public Property Justification() As String
        Get
            Return _Justification
        End Get
        Set(value As String)
            _Justification = value
        End Set
    End Property

    Public Property Categ_taux_horaire() As Single?
        Get
            Return _Categ_taux_horaire
        End Get
        Set(value As Single?)
            _Categ_taux_horaire = value
        End Set
    End Property

    ''' <summary>
    ''' Callers testing this as a flag must choose how to treat values other than 0 and 1, since the
    ''' setter accepts any integer.
    ''' </summary>
    Public Property IsSous_type_avantageAutre() As Int32?
        Get
            Return _IsSous_type_avantageAutre
        End Get
        Set(value As Int32?)
            _IsSous_type_avantageAutre = value
        End Set
    End Property

    Public Property IsGroupeAvantage() As Int32?
        Get
            Return _IsGroupeAvantage
        End Get
        Set(value As Int32?)
            _IsGroupeAvantage = value
        End Set
    End Property


#End Region

End Class
