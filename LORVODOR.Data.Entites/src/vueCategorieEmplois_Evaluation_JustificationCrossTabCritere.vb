' Extends CritereRechercheBase with fifteen optional values: two ids, a number, two texts and ten
' nullable Int32 scores from Formation through Inconvenientsetrisques. Each private field backs
' one public property whose getter returns it and whose setter replaces it, with no range check,
' total or other computation. A score is never derived from another, so a sum of the ten must be
' computed by the caller, skipping any that are Nothing. With no declared constructor, every field
' starts as Nothing, so a caller can set only the values it has.
Imports LORVODOR.Data.Entites.Base
Imports LORVODOR.Utilitaires

Public Class vueCategorieEmplois_Evaluation_JustificationCrossTabCritere
    Inherits CritereRechercheBase
#Region "Champs"

    ''' <summary>
    ''' Nullable Int32, so the starting Nothing stays distinct from an id of 0.
    ''' </summary>
    Private _Sous_dossierID As Int32?
    Private _Categ_empl_ID As Int32?
    Private _Categ_num As Int32?
    Private _Categ_nom As String
    ''' <summary>
    ''' Free text and not tied to the ten score fields below.
    ''' </summary>
    Private _Categ_decis_predomin As String
    ''' <summary>
    ''' First of ten nullable Int32 scores with the same shape, each accepting any integer (negative
    ''' included) or Nothing.
    ''' </summary>
    Private _Formation As Int32?
    Private _Experience As Int32?
    Private _Dexteriteetcoordination As Int32?
    Private _Imputabilite As Int32?
    Private _Communications As Int32?
    Private _Supervision As Int32?
    Private _Effortintellectuel As Int32?
    Private _Concentrationetattentionsensorielle As Int32?
    Private _Effortphysique As Int32?
    ''' <summary>
    ''' Last of the ten scores; adding another one means adding both a field and a matching
    ''' property.
    ''' </summary>
    Private _Inconvenientsetrisques As Int32?
#End Region

#Region "Constructeurs"

#End Region

#Region "Propriétés"

    ''' <summary>
    ''' Reading .Value while this is Nothing throws InvalidOperationException, so check HasValue
    ''' first.
    ''' </summary>
    Public Property Sous_dossierID() As Int32?
        Get
            Return _Sous_dossierID
        End Get
        Set(value As Int32?)
            _Sous_dossierID = value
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

    Public Property Categ_decis_predomin() As String
        Get
            Return _Categ_decis_predomin
        End Get
        Set(value As String)
            _Categ_decis_predomin = value
        End Set
    End Property

    ''' <summary>
    ''' Stores the value as given, so 0 and Nothing stay different and a caller summing the scores
    ''' must decide how to treat Nothing.
    ''' </summary>
    Public Property Formation() As Int32?
        Get
            Return _Formation
        End Get
        Set(value As Int32?)
            _Formation = value
        End Set
    End Property

    Public Property Experience() As Int32?
        Get
            Return _Experience
        End Get
        Set(value As Int32?)
            _Experience = value
        End Set
    End Property

    Public Property Dexteriteetcoordination() As Int32?
        Get
            Return _Dexteriteetcoordination
        End Get
        Set(value As Int32?)
            _Dexteriteetcoordination = value
        End Set
    End Property

    Public Property Imputabilite() As Int32?
        Get
            Return _Imputabilite
        End Get
        Set(value As Int32?)
            _Imputabilite = value
        End Set
    End Property

    Public Property Communications() As Int32?
        Get
            Return _Communications
        End Get
        Set(value As Int32?)
            _Communications = value
        End Set
    End Property

    Public Property Supervision() As Int32?
        Get
            Return _Supervision
        End Get
        Set(value As Int32?)
            _Supervision = value
        End Set
    End Property

    Public Property Effortintellectuel() As Int32?
        Get
            Return _Effortintellectuel
        End Get
        Set(value As Int32?)
            _Effortintellectuel = value
        End Set
    End Property

    Public Property Concentrationetattentionsensorielle() As Int32?
        Get
            Return _Concentrationetattentionsensorielle
        End Get
        Set(value As Int32?)
            _Concentrationetattentionsensorielle = value
        End Set
    End Property

    Public Property Effortphysique() As Int32?
        Get
            Return _Effortphysique
        End Get
        Set(value As Int32?)
            _Effortphysique = value
        End Set
    End Property

    ''' <summary>
    ''' The getter hands back exactly what the setter last stored, with no default substituted.
    ''' </summary>
    Public Property Inconvenientsetrisques() As Int32?
        Get
            Return _Inconvenientsetrisques
        End Get
        Set(value As Int32?)
            _Inconvenientsetrisques = value
        End Set
    End Property


#End Region

End Class
