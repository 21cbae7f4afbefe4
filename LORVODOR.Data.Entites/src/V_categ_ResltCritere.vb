' Holds identifiers, amounts and several gap values together with text forms of those gaps, each
' in a private field behind a read/write property that returns or overwrites the field with no
' checks. Two amounts are Nullable(Of Single) while the gap and related values are Nullable(Of
' Double), so moving values between the two float types changes precision. Each gap has a separate
' String counterpart that the class never fills from the number, so a caller must assign both. The
' class extends CritereRechercheBase and adds no methods.
Imports LORVODOR.Data.Entites.Base

Public Class V_categ_ResltCritere
    Inherits CritereRechercheBase

#Region "Propriétés"

    ''' <summary>
    ''' Nothing until assigned; no constructor or property here forces a value.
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

    Private _Categ_nom As String
    Public Property Categ_nom() As String
        Get
            Return _Categ_nom
        End Get
        Set(ByVal value As String)
            _Categ_nom = value
        End Set
    End Property

    ''' <summary>
    ''' Integer only, so a fractional value must be converted by the caller before assignment.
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

    Private _Categ_choix_mod_ind As Nullable(Of Integer)
    Public Property Categ_choix_mod_ind() As Nullable(Of Integer)
        Get
            Return _Categ_choix_mod_ind
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _Categ_choix_mod_ind = value
        End Set
    End Property

    ''' <summary>
    ''' Single, unlike the Double fields below. Storing a Double such as 0.1 here narrows it, and
    ''' reading it back as a Double gives 0.100000001490116, so comparisons with the Double fields
    ''' can differ in the last digits.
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
    ''' Also Single. Mixing it with a Double field in arithmetic widens it first, which carries its
    ''' rounding into the Double result.
    ''' </summary>
    Private _Renum_glob As Nullable(Of Single)
    Public Property Renum_glob() As Nullable(Of Single)
        Get
            Return _Renum_glob
        End Get
        Set(ByVal value As Nullable(Of Single))
            _Renum_glob = value
        End Set
    End Property

    ''' <summary>
    ''' The numeric fields from here to the text fields are Nullable(Of Double), which hold about
    ''' fifteen to sixteen significant digits.
    ''' </summary>
    Private _Methd_globl_taux_calcl As Nullable(Of Double)
    Public Property Methd_globl_taux_calcl() As Nullable(Of Double)
        Get
            Return _Methd_globl_taux_calcl
        End Get
        Set(ByVal value As Nullable(Of Double))
            _Methd_globl_taux_calcl = value
        End Set
    End Property

    ''' <summary>
    ''' Each Ecart_ value is stored as given; nothing here subtracts one field from another to
    ''' produce it. Changing Methd_globl_taux_calcl or a similar field therefore leaves the matching
    ''' Ecart_ value stale.
    ''' </summary>
    Private _Ecart_methd_globl As Nullable(Of Double)
    Public Property Ecart_methd_globl() As Nullable(Of Double)
        Get
            Return _Ecart_methd_globl
        End Get
        Set(ByVal value As Nullable(Of Double))
            _Ecart_methd_globl = value
        End Set
    End Property

    Private _Paire As Nullable(Of Double)
    Public Property Paire() As Nullable(Of Double)
        Get
            Return _Paire
        End Get
        Set(ByVal value As Nullable(Of Double))
            _Paire = value
        End Set
    End Property

    Private _Ecart_methd_inv_paire As Nullable(Of Double)
    Public Property Ecart_methd_inv_paire() As Nullable(Of Double)
        Get
            Return _Ecart_methd_inv_paire
        End Get
        Set(ByVal value As Nullable(Of Double))
            _Ecart_methd_inv_paire = value
        End Set
    End Property

    ''' <summary>
    ''' In VB, arithmetic on two Nullable(Of Double) values yields Nothing if either one is Nothing.
    ''' An unset value here therefore makes any sum or product built from it Nothing as well.
    ''' </summary>
    Private _M_ind_point As Nullable(Of Double)
    Public Property M_ind_point() As Nullable(Of Double)
        Get
            Return _M_ind_point
        End Get
        Set(ByVal value As Nullable(Of Double))
            _M_ind_point = value
        End Set
    End Property

    Private _Ecart_methd_inv_valPoint As Nullable(Of Double)
    Public Property Ecart_methd_inv_valPoint() As Nullable(Of Double)
        Get
            Return _Ecart_methd_inv_valPoint
        End Get
        Set(ByVal value As Nullable(Of Double))
            _Ecart_methd_inv_valPoint = value
        End Set
    End Property

    Private _Regle_trois As Nullable(Of Double)
    Public Property Regle_trois() As Nullable(Of Double)
        Get
            Return _Regle_trois
        End Get
        Set(ByVal value As Nullable(Of Double))
            _Regle_trois = value
        End Set
    End Property

    Private _Ecart_methd_inv_RegTrois As Nullable(Of Double)
    Public Property Ecart_methd_inv_RegTrois() As Nullable(Of Double)
        Get
            Return _Ecart_methd_inv_RegTrois
        End Get
        Set(ByVal value As Nullable(Of Double))
            _Ecart_methd_inv_RegTrois = value
        End Set
    End Property

    ''' <summary>
    ''' Text counterpart of Ecart_methd_globl. The class never formats the Double into it, so the
    ''' two can disagree until the caller sets both.
    ''' </summary>
    Private _Ecart_methd_globlAffiche As String
    Public Property Ecart_methd_globlAffiche() As String
        Get
            Return _Ecart_methd_globlAffiche
        End Get
        Set(ByVal value As String)
            _Ecart_methd_globlAffiche = value
        End Set
    End Property

    Private _Ecart_methd_inv_paireAffiche As String
    Public Property Ecart_methd_inv_paireAffiche() As String
        Get
            Return _Ecart_methd_inv_paireAffiche
        End Get
        Set(ByVal value As String)
            _Ecart_methd_inv_paireAffiche = value
        End Set
    End Property

    Private _Ecart_methd_inv_valPointAffiche As String
    Public Property Ecart_methd_inv_valPointAffiche() As String
        Get
            Return _Ecart_methd_inv_valPointAffiche
        End Get
        Set(ByVal value As String)
            _Ecart_methd_inv_valPointAffiche = value
        End Set
    End Property

    Private _Ecart_methd_inv_RegTroisAffiche As String
    Public Property Ecart_methd_inv_RegTroisAffiche() As String
        Get
            Return _Ecart_methd_inv_RegTroisAffiche
        End Get
        Set(ByVal value As String)
            _Ecart_methd_inv_RegTroisAffiche = value
        End Set
    End Property

    ''' <summary>
    ''' The four Comparateur strings are independent free text. No property checks them against the
    ''' Double values or against each other.
    ''' </summary>
    Private _ComparateurValPtLong As String
    Public Property ComparateurValPtLong() As String
        Get
            Return _ComparateurValPtLong
        End Get
        Set(ByVal value As String)
            _ComparateurValPtLong = value
        End Set
    End Property

    Private _ComparateurRegle3Long As String
    Public Property ComparateurRegle3Long() As String
        Get
            Return _ComparateurRegle3Long
        End Get
        Set(ByVal value As String)
            _ComparateurRegle3Long = value
        End Set
    End Property

    Private _ComparateurCourt As String
    Public Property ComparateurCourt() As String
        Get
            Return _ComparateurCourt
        End Get
        Set(ByVal value As String)
            _ComparateurCourt = value
        End Set
    End Property

    ''' <summary>
    ''' This is the last of the text fields; like the rest, it accepts Nothing and text of any
    ''' length.
    ''' </summary>
    Private _ComparateurLong As String
    Public Property ComparateurLong() As String
        Get
            Return _ComparateurLong
        End Get
        Set(ByVal value As String)
            _ComparateurLong = value
        End Set
    End Property

#End Region

End Class
