' Adds two sub-dossier operations to the inherited per-dossier data access, each running one
' stored procedure on a connection taken from the base Connexion property. Every call opens and
' disposes its own connection, so the methods share no state and need no particular calling order.
Imports LORVODOR.Data.Entites
Imports LORVODOR.BD
Imports LORVODOR.Utilitaires
Imports System.Data.SqlClient

Public Class Comite
    Inherits LORVODOR.Model.Base.Comite_Base

#Region " Constructors "

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

#End Region

#Region "Méthodes"
    ''' <summary>
    ''' Removes the committee rows of one sub-dossier through the stored procedure; the affected-row
    ''' count from ExecuteNonQuery is discarded, so an empty sub-dossier goes unnoticed.
    ''' </summary>
    Public Sub DeleteBySousDossierID(ByVal sousDossierID As Integer)
        Using Connection As SqlConnection = Connexion
            Connection.Open()
            Using Command As SqlCommand = New SqlCommand("dbo.DeleteComiteBySous_DossierID", Connection)
                Command.CommandType = CommandType.StoredProcedure
                Command.Parameters.Add("@Sous_dossierID", SqlDbType.Int).Value = sousDossierID
                Command.ExecuteNonQuery()
            End Using
            Connection.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Hands both sub-dossier identifiers to the stored procedure, which decides what becomes of
    ''' the source's committee rows for the destination; no check is made that the two identifiers
    ''' differ.
    ''' </summary>
    Public Sub AssignerASousDossier(ByVal sourceSousDossier As Integer, ByVal destinationSousDossier As Integer)
        Using Connection As SqlConnection = Connexion
            Connection.Open()
            Using Command As SqlCommand = New SqlCommand("dbo.AssignerComiteASousDossier", Connection)
                Command.CommandType = CommandType.StoredProcedure
                Command.Parameters.Add("@Sous_dossierIDSource", SqlDbType.Int).Value = sourceSousDossier
                Command.Parameters.Add("@Sous_dossierIDDestination", SqlDbType.Int).Value = destinationSousDossier
                Command.ExecuteNonQuery()
            End Using
            Connection.Close()
        End Using
    End Sub
#End Region
End Class
