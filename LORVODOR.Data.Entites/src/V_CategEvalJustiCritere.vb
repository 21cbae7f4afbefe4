' Holds eight optional values in private fields, each behind a read/write property. Each getter
' returns its field, and each setter overwrites it with no checks or conversion. The class extends
' CritereRechercheBase and adds no methods of its own, so a caller fills whichever properties it
' needs and leaves the rest at their defaults. Numbers are Nullable(Of Integer), so a property
' that was never set reads as Nothing, which stays distinct from 0.
Imports LORVODOR.Data.Entites.Base

Public Class V_CategEvalJustiCritere
    Inherits CritereRechercheBase

#Region "Propriétés"

    ''' <summary>
    ''' A new instance holds Nothing here until the setter runs. Check HasValue before reading
    ''' Value, because reading Value while it is Nothing throws InvalidOperationException.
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

    Private _Criter_just_ID As Nullable(Of Integer)
    Public Property Criter_just_ID() As Nullable(Of Integer)
        Get
            Return _Criter_just_ID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _Criter_just_ID = value
        End Set
    End Property

    ''' <summary>
    ''' This number and Evaluation_just_texte below are separate fields. Setting one never updates
    ''' the other, so a caller that wants both filled must assign both.
    ''' </summary>
    Private _Evaluation_just_valeur As Nullable(Of Integer)
    Public Property Evaluation_just_valeur() As Nullable(Of Integer)
        Get
            Return _Evaluation_just_valeur
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _Evaluation_just_valeur = value
        End Set
    End Property

    Private _Evaluation_just_texte As String
    Public Property Evaluation_just_texte() As String
        Get
            Return _Evaluation_just_texte
        End Get
        Set(ByVal value As String)
            _Evaluation_just_texte = value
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

#End Region

End Class
