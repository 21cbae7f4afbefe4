' Gives derived services the same lazily built database object and connection as ServiceBase,
' without the typed dataset members, for classes that only need a connection tied to a dossier id.
Imports System.Data.SqlClient

Namespace Base
    Public MustInherit Class ServiceBase2(Of DataBase As {New, LORVODOR.BD.Base.BDBase})

        Private _dossierID As Integer
        Private _bD As DataBase

        ''' <summary>
        ''' DossierID.
        ''' Déclaration automatique si le Dossier ID est donné
        ''' </summary>
        Protected Property DossierID() As Integer
            Get
                Return _dossierID
            End Get
            Set(ByVal value As Integer)
                _dossierID = value
            End Set
        End Property

        Sub New(ByVal dossierIdEnCours As Integer)
            _dossierID = dossierIdEnCours
        End Sub

        ''' <summary>
        ''' The parameterless constructor leaves DossierID at its default of 0.
        ''' </summary>
        Sub New()
        End Sub

        ''' <summary>
        ''' Intialisation des Paramètre du dossier de sauvegarde.
        ''' </summary>
        Protected ReadOnly Property BD As DataBase
            Get
                If _bD Is Nothing Then

                    _bD = New DataBase
                    ' The id is copied once when BD is first built; changing DossierID afterwards
                    ' does not reach the existing object.
                    _bD.DossierID = DossierID

                End If

                Return _bD
            End Get
        End Property

        Protected ReadOnly Property Connexion As SqlConnection
            Get
                Return BD.Connexion
            End Get
        End Property

    End Class

End Namespace
