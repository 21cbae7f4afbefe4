' Abstract base for database access: each subclass names its SQL Server catalog, and the base
' builds connections to it from a shared connection-string helper. It also holds a dossier ID that
' subclasses use to pick which data they reach.
Imports System.Data.SqlClient

Namespace Base
    Public MustInherit Class BDBase
        Public Const TIME_OUT_ETENDU As Integer = 3000

        Private _dossierID As Integer

        Protected MustOverride ReadOnly Property Catalog As String

        Public Property DossierID() As Integer
            Get
                Return _dossierID
            End Get
            Set
                _dossierID = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        Public ReadOnly Property Connexion() As SqlConnection
            Get
                ' Every read of this property creates a new, unopened connection, so the caller
                ' must open it and dispose of it.
                Dim cn As New SqlConnection(Utilitaires.BD.GetConnectionString(Catalog))
                Return cn
            End Get
        End Property
    End Class
End Namespace
