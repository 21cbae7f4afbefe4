' Extends CritereRechercheBase with thirty-one optional values held in private fields and exposed
' through matching properties. The mix is nullable Int32 ids and counts, Single rates and amounts,
' five Boolean? switches and several texts. Each getter returns its field as stored and each
' setter replaces it, with no conversion, range check or derived value. Totals, gaps and counts
' are kept side by side but never computed from one another, so a caller that changes one must
' update the related ones itself. With no declared constructor, every field starts as Nothing, and
' properties may be set in any order.
Imports LORVODOR.Data.Entites.Base
Imports LORVODOR.Utilitaires

Public Class vueCategorie_Emploi_Groupe_avantageCritere
    Inherits CritereRechercheBase
#Region "Champs"

    ''' <summary>
    ''' Nullable Int32, so an unset id (Nothing) stays distinct from 0.
    ''' </summary>
    Private _Categ_empl_ID As Int32?
    Private _Sous_dossierID As Int32?
    Private _Categ_num As Int32?
    Private _Categ_nom As String
    ''' <summary>
    ''' Single keeps about seven significant digits, so 1234567.89 is held as 1234567.875.
    ''' </summary>
    Private _Categ_taux_horaire As Single?
    ''' <summary>
    ''' Stored beside Categ_ecart_calc_pourcen; neither is computed from the other here.
    ''' </summary>
    Private _Categ_ecart_calc_dollar As Single?
    Private _Categ_ecart_calc_pourcen As Single?
    ''' <summary>
    ''' Any integer is accepted, zero and negatives included.
    ''' </summary>
    Private _Categ_nbr_versement As Int32?
    Private _Categ_choix_mod_ind As Int32?
    ''' <summary>
    ''' Boolean? has three states, True, False and Nothing, so "not set" is not the same as False.
    ''' </summary>
    Private _Categ_resp_semb As Boolean?
    Private _Categ_taux_unique As Boolean?
    Private _Categ_meme_echelle As Boolean?
    Private _Categ_progression As Boolean?
    ''' <summary>
    ''' Last of five Boolean? fields in a row, all with the same three-state behaviour.
    ''' </summary>
    Private _Categ_flex_av_semb As Boolean?
    Private _Categ_justification As String
    ''' <summary>
    ''' Stored apart from Categ_nbr_homme with no total kept; for 12 and 8, a caller must add them
    ''' to get 20.
    ''' </summary>
    Private _Categ_nbr_femme As Int32?
    Private _Categ_nbr_homme As Int32?
    Private _Categ_stereotype As String
    Private _Categ_historique As String
    ''' <summary>
    ''' A String, not a number, so text such as "45" or "45 %" is kept exactly as given.
    ''' </summary>
    Private _Categ_pourcen_effectif As String
    Private _Categ_decis_predomin As String
    Private _Categ_just_decis_predomin As String
    ''' <summary>
    ''' Nullable Int32 with no range applied by the setter.
    ''' </summary>
    Private _Categ_valeur_pontg As Int32?
    Private _Groupe_avantage_id As Int32?
    ''' <summary>
    ''' One of several Single amounts kept side by side with no arithmetic between them.
    ''' </summary>
    Private _Categ_remun_flexible As Single?
    Private _Categ_avantage_pecun As Single?
    Private _Categ_ecart_autorise As Single?
    ''' <summary>
    ''' Stored apart from Nom_group_avantage and Groupe_avantage_id; the class keeps no link among
    ''' the three.
    ''' </summary>
    Private _Num_group_avantage As Int32?
    Private _Nom_group_avantage As String
    ''' <summary>
    ''' Not summed from Categ_remun_flexible or Categ_avantage_pecun; it holds only what a caller
    ''' assigns.
    ''' </summary>
    Private _Categ_remun_globale As Single?
    Private _Categ_just_ecart_autorise As String
#End Region

#Region "Constructeurs"

#End Region

#Region "Propriétés"

    ''' <summary>
    ''' Reading .Value while this is Nothing throws InvalidOperationException, so check HasValue
    ''' first.
    ''' </summary>
    Public Property Categ_empl_ID() As Int32?
        Get
            Return _Categ_empl_ID
        End Get
        Set(value As Int32?)
            _Categ_empl_ID = value
        End Set
    End Property

    Public Property Sous_dossierID() As Int32?
        Get
            Return _Sous_dossierID
        End Get
        Set(value As Int32?)
            _Sous_dossierID = value
        End Set
    End Property

    Public Property Categ_num() As Int32?
        Get
            Return _Categ_num
        End Get
        Set(value As Int32?)
            _Categ_num = value
        End Set
    End Property

    Public Property Categ_nom() As String
        Get
            Return _Categ_nom
        End Get
        Set(value As String)
            _Categ_nom = value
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

    Public Property Categ_ecart_calc_dollar() As Single?
        Get
            Return _Categ_ecart_calc_dollar
        End Get
        Set(value As Single?)
            _Categ_ecart_calc_dollar = value
        End Set
    End Property

    Public Property Categ_ecart_calc_pourcen() As Single?
        Get
            Return _Categ_ecart_calc_pourcen
        End Get
        Set(value As Single?)
            _Categ_ecart_calc_pourcen = value
        End Set
    End Property

    Public Property Categ_nbr_versement() As Int32?
        Get
            Return _Categ_nbr_versement
        End Get
        Set(value As Int32?)
            _Categ_nbr_versement = value
        End Set
    End Property

    Public Property Categ_choix_mod_ind() As Int32?
        Get
            Return _Categ_choix_mod_ind
        End Get
        Set(value As Int32?)
            _Categ_choix_mod_ind = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored Boolean?, so If Categ_resp_semb.GetValueOrDefault() treats Nothing as
    ''' False, while = True with Nothing yields Nothing.
    ''' </summary>
    Public Property Categ_resp_semb() As Boolean?
        Get
            Return _Categ_resp_semb
        End Get
        Set(value As Boolean?)
            _Categ_resp_semb = value
        End Set
    End Property

    Public Property Categ_taux_unique() As Boolean?
        Get
            Return _Categ_taux_unique
        End Get
        Set(value As Boolean?)
            _Categ_taux_unique = value
        End Set
    End Property

    Public Property Categ_meme_echelle() As Boolean?
        Get
            Return _Categ_meme_echelle
        End Get
        Set(value As Boolean?)
            _Categ_meme_echelle = value
        End Set
    End Property

    Public Property Categ_progression() As Boolean?
        Get
            Return _Categ_progression
        End Get
        Set(value As Boolean?)
            _Categ_progression = value
        End Set
    End Property

    Public Property Categ_flex_av_semb() As Boolean?
        Get
            Return _Categ_flex_av_semb
        End Get
        Set(value As Boolean?)
            _Categ_flex_av_semb = value
        End Set
    End Property

    Public Property Categ_justification() As String
        Get
            Return _Categ_justification
        End Get
        Set(value As String)
            _Categ_justification = value
        End Set
    End Property

    Public Property Categ_nbr_femme() As Int32?
        Get
            Return _Categ_nbr_femme
        End Get
        Set(value As Int32?)
            _Categ_nbr_femme = value
        End Set
    End Property

    Public Property Categ_nbr_homme() As Int32?
        Get
            Return _Categ_nbr_homme
        End Get
        Set(value As Int32?)
            _Categ_nbr_homme = value
        End Set
    End Property

    Public Property Categ_stereotype() As String
        Get
            Return _Categ_stereotype
        End Get
        Set(value As String)
            _Categ_stereotype = value
        End Set
    End Property

    ''' <summary>
    ''' Plain text, stored and returned unchanged.
    ''' </summary>
    Public Property Categ_historique() As String
        Get
            Return _Categ_historique
        End Get
        Set(value As String)
            _Categ_historique = value
        End Set

    End Property

    Public Property Categ_pourcen_effectif() As String
        Get
            Return _Categ_pourcen_effectif
        End Get
        Set(value As String)
            _Categ_pourcen_effectif = value
        End Set
    End Property

    Public Property Categ_decis_predomin() As String
        Get
            Return _Categ_decis_predomin
        End Get
        Set(value As String)
            _Categ_decis_predomin = value
        End Set
    End Property

    Public Property Categ_just_decis_predomin() As String
        Get
            Return _Categ_just_decis_predomin
        End Get
        Set(value As String)
            _Categ_just_decis_predomin = value
        End Set
    End Property

    Public Property Categ_valeur_pontg() As Int32?
        Get
            Return _Categ_valeur_pontg
        End Get
        Set(value As Int32?)
            _Categ_valeur_pontg = value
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

    Public Property Categ_remun_flexible() As Single?
        Get
            Return _Categ_remun_flexible
        End Get
        Set(value As Single?)
            _Categ_remun_flexible = value
        End Set
    End Property

    Public Property Categ_avantage_pecun() As Single?
        Get
            Return _Categ_avantage_pecun
        End Get
        Set(value As Single?)
            _Categ_avantage_pecun = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given, with no comparison against Categ_ecart_calc_dollar or
    ''' Categ_ecart_calc_pourcen.
    ''' </summary>
    Public Property Categ_ecart_autorise() As Single?
        Get
            Return _Categ_ecart_autorise
        End Get
        Set(value As Single?)
            _Categ_ecart_autorise = value
        End Set
    End Property

    Public Property Num_group_avantage() As Int32?
        Get
            Return _Num_group_avantage
        End Get
        Set(value As Int32?)
            _Num_group_avantage = value
        End Set
    End Property

    Public Property Nom_group_avantage() As String
        Get
            Return _Nom_group_avantage
        End Get
        Set(value As String)
            _Nom_group_avantage = value
        End Set
    End Property

    Public Property Categ_remun_globale() As Single?
        Get
            Return _Categ_remun_globale
        End Get
        Set(value As Single?)
            _Categ_remun_globale = value
        End Set
    End Property

    ''' <summary>
    ''' Text stored apart from Categ_ecart_autorise, so either can be set without the other.
    ''' </summary>
    Public Property Categ_just_ecart_autorise() As String
        Get
            Return _Categ_just_ecart_autorise
        End Get
        Set(value As String)
            _Categ_just_ecart_autorise = value
        End Set
    End Property

#End Region

End Class
