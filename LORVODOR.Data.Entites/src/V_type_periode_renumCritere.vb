' Extends CritereRechercheBase with four text values and one optional date, each exposed through a
' property that returns or replaces its field without conversion. Every field starts as Nothing,
' and the properties can be set in any order.
Imports LORVODOR.Data.Entites.Base
Imports LORVODOR.Utilitaires
Public Class V_type_periode_renumCritere
    Inherits CritereRechercheBase
#Region "Champs"

    ''' <summary>
    ''' ID is a String, so comparisons are textual: "7" and "07" are different values.
    ''' </summary>
    Private _ID As String
    Private _Domaine As String
    Private _Message As String
    Private _CommentaireInterne As String
    ''' <summary>
    ''' Date? keeps Nothing as its unset state, whereas a plain Date would start at 1 January 0001,
    ''' midnight.
    ''' </summary>
    Private _DateCreation As Date?
#End Region

#Region "Constructeurs"

#End Region

#Region "Propriétés"

    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(value As String)
            _ID = value
        End Set
    End Property

    Public Property Domaine() As String
        Get
            Return _Domaine
        End Get
        Set(value As String)
            _Domaine = value
        End Set
    End Property

    Public Property Message() As String
        Get
            Return _Message
        End Get
        Set(value As String)
            _Message = value
        End Set
    End Property

    Public Property CommentaireInterne() As String
        Get
            Return _CommentaireInterne
        End Get
        Set(value As String)
            _CommentaireInterne = value
        End Set
    End Property

    Public Property DateCreation() As Date?
        Get
            Return _DateCreation
        End Get
        Set(value As Date?)
            _DateCreation = value
        End Set
    End Property


#End Region

End Class
