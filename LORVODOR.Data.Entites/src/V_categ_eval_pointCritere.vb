Imports LORVODOR.Data.Entites.Base

''' <summary>
''' Filter values for the view of evaluation points per factor for a job category. Value-type
''' properties are Nullable, so an unset factor is Nothing, not a score of 0.
''' </summary>
Public Class V_categ_eval_pointCritere
    Inherits CritereRechercheBase

#Region "Propriétés"

    ''' <summary>
    ''' Categ_num and Categ_empl_ID are separate Nullable Integer fields, so setting one never
    ''' changes the other. The setter stores any Integer as given, so zero or a negative number is
    ''' kept and not treated as unset.
    ''' </summary>
    Private _Categ_num As Nullable(Of Integer)
    Public Property Categ_num() As Nullable(Of Integer)
        Get
            ' Returns the stored Nullable as is. Reading .Value while it is Nothing throws
            ' InvalidOperationException, so callers should check HasValue or use
            ' GetValueOrDefault.
            Return _Categ_num
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _Categ_num = value
        End Set
    End Property

    ''' <summary>
    ''' Categ_nom is a String, a reference type, so it starts as Nothing without a Nullable wrapper.
    ''' An empty string "" is a set value, distinct from Nothing.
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

    ''' <summary>
    ''' Nothing in this class links Categ_empl_ID to Categ_num or Sous_dossierID. Each is read and
    ''' written on its own.
    ''' </summary>
    Private _Categ_empl_ID As Nullable(Of Integer)
    Public Property Categ_empl_ID() As Nullable(Of Integer)
        Get
            Return _Categ_empl_ID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _Categ_empl_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Sous_dossierID defaults to Nothing like every other Nullable field here, so a new instance
    ''' carries no value in any property.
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

    ''' <summary>
    ''' The ten factor scores, Formation through Inconvenients, are all Integer. A fractional
    ''' score cannot be held.
    ''' </summary>
    Private _Formation As Nullable(Of Integer)
    ''' <summary>
    ''' The setter has no range check, so any Integer score is accepted. Assigning 0 gives HasValue
    ''' True and Value 0, while assigning Nothing returns the factor to unset.
    ''' </summary>
    Public Property Formation() As Nullable(Of Integer)
        Get
            Return _Formation
        End Get
        Set(ByVal value As Nullable(Of Integer))
            ' Storing Nothing here clears an earlier score. No other field is touched, so
            ' Total_pointage keeps its old value.
            _Formation = value
        End Set
    End Property

    Private _Experience As Nullable(Of Integer)
    Public Property Experience() As Nullable(Of Integer)
        Get
            Return _Experience
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _Experience = value
        End Set
    End Property

    Private _Dexterite As Nullable(Of Integer)
    Public Property Dexterite() As Nullable(Of Integer)
        Get
            Return _Dexterite
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _Dexterite = value
        End Set
    End Property

    Private _Imputabilite As Nullable(Of Integer)
    Public Property Imputabilite() As Nullable(Of Integer)
        Get
            Return _Imputabilite
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _Imputabilite = value
        End Set
    End Property

    Private _Communications As Nullable(Of Integer)
    Public Property Communications() As Nullable(Of Integer)
        Get
            ' In Visual Basic, arithmetic on Nullable operands yields Nothing if any operand is
            ' Nothing. With Formation = 50 and Communications unset, Formation + Communications is
            ' Nothing, not 50.
            Return _Communications
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _Communications = value
        End Set
    End Property

    Private _Supervision As Nullable(Of Integer)
    Public Property Supervision() As Nullable(Of Integer)
        Get
            Return _Supervision
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _Supervision = value
        End Set
    End Property

    Private _EffortIntellectuel As Nullable(Of Integer)
    Public Property EffortIntellectuel() As Nullable(Of Integer)
        Get
            Return _EffortIntellectuel
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _EffortIntellectuel = value
        End Set
    End Property

    Private _Concentration As Nullable(Of Integer)
    Public Property Concentration() As Nullable(Of Integer)
        Get
            Return _Concentration
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _Concentration = value
        End Set
    End Property

    Private _EffortPhysique As Nullable(Of Integer)
    Public Property EffortPhysique() As Nullable(Of Integer)
        Get
            Return _EffortPhysique
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _EffortPhysique = value
        End Set
    End Property

    Private _Inconvenients As Nullable(Of Integer)
    Public Property Inconvenients() As Nullable(Of Integer)
        Get
            Return _Inconvenients
        End Get
        Set(ByVal value As Nullable(Of Integer))
            ' Inconvenients is the last of the ten factors. A sum over all ten gives Nothing
            ' unless every one of them HasValue.
            _Inconvenients = value
        End Set
    End Property

    ''' <summary>
    ''' Total_pointage is stored, not computed from the ten factors in this class. If the
    ''' factors are changed to sum to 420, this still holds whatever was last set, for example
    ''' 400, until it is set again.
    ''' </summary>
    Private _Total_pointage As Nullable(Of Integer)
    Public Property Total_pointage() As Nullable(Of Integer)
        Get
            Return _Total_pointage
        End Get
        Set(ByVal value As Nullable(Of Integer))
            ' The setter stores any Integer, including one that does not match the factors. It
            ' also accepts Nothing while the factors are set.
            _Total_pointage = value
        End Set
    End Property

#End Region

End Class
