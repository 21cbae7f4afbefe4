Imports LORVODOR.Data.Entites.Base

''' <summary>
''' Filter values for the overall-pay result view of a job category. Value-type properties are
''' Nullable, so an unset value stays Nothing.
''' </summary>
Public Class V_categ_reslt_renmr_globlCritere
    Inherits CritereRechercheBase

#Region "Propriétés"

    ''' <summary>
    ''' These identifiers share names with the evaluation-points filter but live in a separate class
    ''' with no shared state. Moving values between the two needs one assignment per property.
    ''' </summary>
    Private _Sous_dossierID As Nullable(Of Integer)
    Public Property Sous_dossierID() As Nullable(Of Integer)
        Get
            Return _Sous_dossierID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _Sous_dossierID = value
        End Set
    End Property

    Private _Categ_empl_ID As Nullable(Of Integer)
    Public Property Categ_empl_ID() As Nullable(Of Integer)
        Get
            Return _Categ_empl_ID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _Categ_empl_ID = value
        End Set
    End Property

    Private _Categ_num As Nullable(Of Integer)
    Public Property Categ_num() As Nullable(Of Integer)
        Get
            Return _Categ_num
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _Categ_num = value
        End Set
    End Property

    ''' <summary>
    ''' Categ_nom and Categ_decis_predomin are plain Strings. Their content is not checked, and an
    ''' empty string is kept as a set value.
    ''' </summary>
    Private _Categ_nom As String
    Public Property Categ_nom() As String
        Get
            Return _Categ_nom
        End Get
        Set(ByVal value As String)
            _Categ_nom = value
        End Set
    End Property

    Private _Categ_decis_predomin As String
    Public Property Categ_decis_predomin() As String
        Get
            Return _Categ_decis_predomin
        End Get
        Set(ByVal value As String)
            _Categ_decis_predomin = value
        End Set
    End Property

    ''' <summary>
    ''' A Single holds about seven significant digits, so a rate such as 123456.789 is stored as
    ''' 123456.7890625.
    ''' </summary>
    Private _Categ_taux_horaire As Nullable(Of Single)
    Public Property Categ_taux_horaire() As Nullable(Of Single)
        Get
            Return _Categ_taux_horaire
        End Get
        Set(ByVal value As Nullable(Of Single))
            _Categ_taux_horaire = value
        End Set
    End Property

    ''' <summary>
    ''' Categ_valeur_pontg is Integer while the hourly rate is Single. In Visual Basic, an Integer
    ''' times a Single gives a Single, so 400 * 23.5F yields the Single 9400.
    ''' </summary>
    Private _Categ_valeur_pontg As Nullable(Of Integer)
    Public Property Categ_valeur_pontg() As Nullable(Of Integer)
        Get
            Return _Categ_valeur_pontg
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _Categ_valeur_pontg = value
        End Set
    End Property

    ''' <summary>
    ''' Renum_flex_dolrd and Categ_remun_flexible are two separate Single fields. Setting one
    ''' does not change the other.
    ''' </summary>
    Private _Renum_flex_dolrd As Nullable(Of Single)
    Public Property Renum_flex_dolrd() As Nullable(Of Single)
        Get
            Return _Renum_flex_dolrd
        End Get
        Set(ByVal value As Nullable(Of Single))
            ' The value is stored without rounding or conversion. Categ_remun_flexible keeps
            ' whatever was last assigned to it.
            _Renum_flex_dolrd = value
        End Set
    End Property

    Private _Categ_remun_flexible As Nullable(Of Single)
    Public Property Categ_remun_flexible() As Nullable(Of Single)
        Get
            Return _Categ_remun_flexible
        End Get
        Set(ByVal value As Nullable(Of Single))
            _Categ_remun_flexible = value
        End Set
    End Property

    ''' <summary>
    ''' Renum_Flex, Avant_pecn and Renum_global are Double, while the flexible-pay fields and
    ''' Ecart_autorise are Single. Widening a Single to Double is exact, but it keeps the
    ''' Single's rounding: 0.1 stored as Single becomes 0.100000001490116 as Double.
    ''' </summary>
    Private _Renum_Flex As Nullable(Of Double)
    Public Property Renum_Flex() As Nullable(Of Double)
        Get
            Return _Renum_Flex
        End Get
        Set(ByVal value As Nullable(Of Double))
            _Renum_Flex = value
        End Set
    End Property

    ''' <summary>
    ''' Avant_pecn is a separate stored Double. Nothing here derives it from Renum_Flex or
    ''' Renum_global.
    ''' </summary>
    Private _Avant_pecn As Nullable(Of Double)
    Public Property Avant_pecn() As Nullable(Of Double)
        Get
            Return _Avant_pecn
        End Get
        Set(ByVal value As Nullable(Of Double))
            _Avant_pecn = value
        End Set
    End Property

    ''' <summary>
    ''' In Visual Basic, mixing Double and Single operands gives a Double. Renum_global -
    ''' Ecart_autorise is therefore a Double that carries the Single's rounding of Ecart_autorise.
    ''' </summary>
    Private _Ecart_autorise As Nullable(Of Single)
    Public Property Ecart_autorise() As Nullable(Of Single)
        Get
            Return _Ecart_autorise
        End Get
        Set(ByVal value As Nullable(Of Single))
            _Ecart_autorise = value
        End Set
    End Property

    ''' <summary>
    ''' Renum_global is stored, not computed. Setting Renum_Flex to 1000 and Avant_pecn to 500
    ''' leaves it at its previous value, or Nothing, until it is assigned.
    ''' </summary>
    Private _Renum_global As Nullable(Of Double)
    Public Property Renum_global() As Nullable(Of Double)
        Get
            Return _Renum_global
        End Get
        Set(ByVal value As Nullable(Of Double))
            _Renum_global = value
        End Set
    End Property

#End Region

End Class
