' Carries a flat set of optional values, each in a private field behind a read/write property. The
' property returns the field on read and overwrites it on write, with no validation, conversion or
' cross-checking. Amounts use Nullable(Of Single), counts and identifiers use Nullable(Of
' Integer), yes/no answers use Nullable(Of Boolean), one date uses Nullable(Of DateTime), and free
' text uses String, so every property can hold Nothing until it is set. The class extends
' CritereRechercheBase and defines no methods, so nothing in it computes the totals, gaps or
' per-payment amounts it stores; they are kept exactly as assigned.
Imports LORVODOR.Data.Entites.Base

Public Class V_categ_CalculDesVersementsCritere
    Inherits CritereRechercheBase

#Region "Propriétés"

    ''' <summary>
    ''' Nothing here means not set, which is kept apart from a real 0. Assigning Nothing through the
    ''' setter clears a value that was set earlier.
    ''' </summary>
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
    ''' Single keeps about seven significant digits, so large amounts round. For example, 123456.78
    ''' is stored as exactly 123456.78125, and that is what appears when it is widened to Double.
    ''' </summary>
    Private _Categ_remun_globale As Nullable(Of Single)
    Public Property Categ_remun_globale() As Nullable(Of Single)
        Get
            Return _Categ_remun_globale
        End Get
        Set(ByVal value As Nullable(Of Single))
            _Categ_remun_globale = value
        End Set
    End Property

    ''' <summary>
    ''' Neither gap is derived from the other or from Categ_remun_globale. Setting a dollar gap of
    ''' 500 leaves the percentage as it was, so callers must set both to keep them consistent.
    ''' </summary>
    Private _Categ_ecart_calc_dollar As Nullable(Of Single)
    Public Property Categ_ecart_calc_dollar() As Nullable(Of Single)
        Get
            Return _Categ_ecart_calc_dollar
        End Get
        Set(ByVal value As Nullable(Of Single))
            _Categ_ecart_calc_dollar = value
        End Set
    End Property

    Private _Categ_ecart_calc_pourcen As Nullable(Of Single)
    Public Property Categ_ecart_calc_pourcen() As Nullable(Of Single)
        Get
            Return _Categ_ecart_calc_pourcen
        End Get
        Set(ByVal value As Nullable(Of Single))
            _Categ_ecart_calc_pourcen = value
        End Set
    End Property

    ''' <summary>
    ''' This count is not tied to the five Versement_ slots below. A count of 3 is accepted even if
    ''' Versement_4 and Versement_5 hold values, and nothing clears the unused slots.
    ''' </summary>
    Private _Categ_nbr_versement As Nullable(Of Integer)
    Public Property Categ_nbr_versement() As Nullable(Of Integer)
        Get
            Return _Categ_nbr_versement
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _Categ_nbr_versement = value
        End Set
    End Property


    ''' <summary>
    ''' Nullable(Of DateTime) lets the date stay unset. Without it, the default would be
    ''' DateTime.MinValue, which could pass for a real date.
    ''' </summary>
    Private _Sdoss_date_premier_versement As Nullable(Of DateTime)
    Public Property Sdoss_date_premier_versement() As Nullable(Of DateTime)
        Get
            Return _Sdoss_date_premier_versement
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            _Sdoss_date_premier_versement = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given; it is not recomputed when the amounts, the count or the date above change.
    ''' </summary>
    Private _Calcul_versement As Nullable(Of Single)
    Public Property Calcul_versement() As Nullable(Of Single)
        Get
            Return _Calcul_versement
        End Get
        Set(ByVal value As Nullable(Of Single))
            _Calcul_versement = value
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

    Private _Sous_dossierID As Nullable(Of Integer)
    Public Property Sous_dossierID() As Nullable(Of Integer)
        Get
            Return _Sous_dossierID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _Sous_dossierID = value
        End Set
    End Property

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
    ''' An integer held as is. The setter does not restrict it to any set of values, so any Integer,
    ''' negative ones included, is accepted.
    ''' </summary>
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
    ''' Each Nullable(Of Boolean) here has three states: True, False, and Nothing for no answer. In
    ''' VB a test such as If Categ_resp_semb Then treats Nothing as False, so check HasValue
    ''' wherever the unanswered case matters.
    ''' </summary>
    Private _Categ_resp_semb As Nullable(Of Boolean)
    Public Property Categ_resp_semb() As Nullable(Of Boolean)
        Get
            Return _Categ_resp_semb
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            _Categ_resp_semb = value
        End Set
    End Property

    Private _Categ_taux_unique As Nullable(Of Boolean)
    Public Property Categ_taux_unique() As Nullable(Of Boolean)
        Get
            Return _Categ_taux_unique
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            _Categ_taux_unique = value
        End Set
    End Property

    Private _Categ_meme_echelle As Nullable(Of Boolean)
    Public Property Categ_meme_echelle() As Nullable(Of Boolean)
        Get
            Return _Categ_meme_echelle
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            _Categ_meme_echelle = value
        End Set
    End Property

    Private _Categ_progression As Nullable(Of Boolean)
    Public Property Categ_progression() As Nullable(Of Boolean)
        Get
            Return _Categ_progression
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            _Categ_progression = value
        End Set
    End Property

    Private _Categ_flex_av_semb As Nullable(Of Boolean)
    Public Property Categ_flex_av_semb() As Nullable(Of Boolean)
        Get
            Return _Categ_flex_av_semb
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            _Categ_flex_av_semb = value
        End Set
    End Property


    ''' <summary>
    ''' Free text accepted at any length, including Nothing; the class neither trims nor checks it.
    ''' </summary>
    Private _Categ_justification As String
    Public Property Categ_justification() As String
        Get
            Return _Categ_justification
        End Get
        Set(ByVal value As String)
            _Categ_justification = value
        End Set
    End Property

    ''' <summary>
    ''' The two head counts are independent. No total is kept, and a negative count is accepted
    ''' because the setter does no checking.
    ''' </summary>
    Private _Categ_nbr_femme As Nullable(Of Integer)
    Public Property Categ_nbr_femme() As Nullable(Of Integer)
        Get
            Return _Categ_nbr_femme
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _Categ_nbr_femme = value
        End Set
    End Property

    Private _Categ_nbr_homme As Nullable(Of Integer)
    Public Property Categ_nbr_homme() As Nullable(Of Integer)
        Get
            Return _Categ_nbr_homme
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _Categ_nbr_homme = value
        End Set
    End Property

    Private _Categ_stereotype As String
    Public Property Categ_stereotype() As String
        Get
            Return _Categ_stereotype
        End Get
        Set(ByVal value As String)
            _Categ_stereotype = value
        End Set
    End Property


    Private _Categ_historique As String
    Public Property Categ_historique() As String
        Get
            Return _Categ_historique
        End Get
        Set(ByVal value As String)
            _Categ_historique = value
        End Set
    End Property

    ''' <summary>
    ''' Held as a String, unlike the numeric amounts, so whatever text is assigned is kept as is.
    ''' Code that needs a number must parse it and handle text that does not parse.
    ''' </summary>
    Private _Categ_pourcen_effectif As String
    Public Property Categ_pourcen_effectif() As String
        Get
            Return _Categ_pourcen_effectif
        End Get
        Set(ByVal value As String)
            _Categ_pourcen_effectif = value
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
    ''' The decision and its justification text are separate fields; clearing one leaves the other
    ''' set.
    ''' </summary>
    Private _Categ_just_decis_predomin As String
    Public Property Categ_just_decis_predomin() As String
        Get
            Return _Categ_just_decis_predomin
        End Get
        Set(ByVal value As String)
            _Categ_just_decis_predomin = value
        End Set
    End Property

    ''' <summary>
    ''' Held as Integer, so only whole numbers fit. A fractional value must be converted before
    ''' assignment, and VB's CInt uses banker's rounding, turning 2.5 into 2.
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

    Private _Groupe_avantage_id As Nullable(Of Integer)
    Public Property Groupe_avantage_id() As Nullable(Of Integer)
        Get
            Return _Groupe_avantage_id
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _Groupe_avantage_id = value
        End Set
    End Property

    ''' <summary>
    ''' Another Single amount with the same seven-digit precision as Categ_remun_globale. No sum of
    ''' the amount fields is kept here.
    ''' </summary>
    Private _Categ_remun_flexible As Nullable(Of Single)
    Public Property Categ_remun_flexible() As Nullable(Of Single)
        Get
            Return _Categ_remun_flexible
        End Get
        Set(ByVal value As Nullable(Of Single))
            _Categ_remun_flexible = value
        End Set
    End Property

    Private _Categ_avantage_pecun As Nullable(Of Single)
    Public Property Categ_avantage_pecun() As Nullable(Of Single)
        Get
            Return _Categ_avantage_pecun
        End Get
        Set(ByVal value As Nullable(Of Single))
            _Categ_avantage_pecun = value
        End Set
    End Property

    ''' <summary>
    ''' The allowed gap and its text justification below are stored separately. Nothing compares
    ''' Categ_ecart_autorise with the gap values above.
    ''' </summary>
    Private _Categ_ecart_autorise As Nullable(Of Single)
    Public Property Categ_ecart_autorise() As Nullable(Of Single)
        Get
            Return _Categ_ecart_autorise
        End Get
        Set(ByVal value As Nullable(Of Single))
            _Categ_ecart_autorise = value
        End Set
    End Property

    Private _Categ_just_ecart_autorise As String
    Public Property Categ_just_ecart_autorise() As String
        Get
            Return _Categ_just_ecart_autorise
        End Get
        Set(ByVal value As String)
            _Categ_just_ecart_autorise = value
        End Set
    End Property

    ''' <summary>
    ''' Text only. The class does not limit it to any set of values, and it is not linked to the
    ''' payment slots or to the count.
    ''' </summary>
    Private _Sdoss_mode_versement As String
    Public Property Sdoss_mode_versement() As String
        Get
            Return _Sdoss_mode_versement
        End Get
        Set(ByVal value As String)
            _Sdoss_mode_versement = value
        End Set
    End Property

    ''' <summary>
    ''' Payments sit in five fixed slots rather than a list, so at most five amounts fit in one
    ''' object; a sixth has no slot.
    ''' </summary>
    Private _Versement_1 As Nullable(Of Single)
    Public Property Versement_1() As Nullable(Of Single)
        Get
            Return _Versement_1
        End Get
        Set(ByVal value As Nullable(Of Single))
            _Versement_1 = value
        End Set
    End Property

    Private _Versement_2 As Nullable(Of Single)
    Public Property Versement_2() As Nullable(Of Single)
        Get
            Return _Versement_2
        End Get
        Set(ByVal value As Nullable(Of Single))
            _Versement_2 = value
        End Set
    End Property

    Private _Versement_3 As Nullable(Of Single)
    Public Property Versement_3() As Nullable(Of Single)
        Get
            Return _Versement_3
        End Get
        Set(ByVal value As Nullable(Of Single))
            _Versement_3 = value
        End Set
    End Property

    Private _Versement_4 As Nullable(Of Single)
    Public Property Versement_4() As Nullable(Of Single)
        Get
            Return _Versement_4
        End Get
        Set(ByVal value As Nullable(Of Single))
            _Versement_4 = value
        End Set
    End Property

    Private _Versement_5 As Nullable(Of Single)
    Public Property Versement_5() As Nullable(Of Single)
        Get
            Return _Versement_5
        End Get
        Set(ByVal value As Nullable(Of Single))
            _Versement_5 = value
        End Set
    End Property

    ''' <summary>
    ''' Each VersementAffiche_ string sits beside the Versement_ amount with the same number, but
    ''' the class never formats one from the other. Setting Versement_1 to 1500 leaves
    ''' VersementAffiche_1 unchanged until a caller assigns it.
    ''' </summary>
    Private _VersementAffiche_1 As String
    Public Property VersementAffiche_1() As String
        Get
            Return _VersementAffiche_1
        End Get
        Set(ByVal value As String)
            _VersementAffiche_1 = value
        End Set
    End Property

    Private _VersementAffiche_2 As String
    Public Property VersementAffiche_2() As String
        Get
            Return _VersementAffiche_2
        End Get
        Set(ByVal value As String)
            _VersementAffiche_2 = value
        End Set
    End Property

    Private _VersementAffiche_3 As String
    Public Property VersementAffiche_3() As String
        Get
            Return _VersementAffiche_3
        End Get
        Set(ByVal value As String)
            _VersementAffiche_3 = value
        End Set
    End Property

    Private _VersementAffiche_4 As String
    Public Property VersementAffiche_4() As String
        Get
            Return _VersementAffiche_4
        End Get
        Set(ByVal value As String)
            _VersementAffiche_4 = value
        End Set
    End Property

    ''' <summary>
    ''' This is the last text slot. Like the others, it keeps its value when Versement_5 is set to
    ''' Nothing.
    ''' </summary>
    Private _VersementAffiche_5 As String
    Public Property VersementAffiche_5() As String
        Get
            Return _VersementAffiche_5
        End Get
        Set(ByVal value As String)
            _VersementAffiche_5 = value
        End Set
    End Property

#End Region

End Class
