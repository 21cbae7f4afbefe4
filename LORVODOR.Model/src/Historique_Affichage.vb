' Adds sub-dossier-level maintenance of display history to the inherited data access. One method
' deletes all history of a sub-dossier, and the other duplicates history from one sub-dossier to
' another. Each runs a stored procedure on its own connection.
Imports LORVODOR.Data.Entites
Imports LORVODOR.BD
Imports LORVODOR.Utilitaires
Imports System.Data.SqlClient

Public Class Historique_Affichage
    Inherits LORVODOR.Model.Base.Historique_Affichage_Base

#Region " Constructors "

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub
#End Region

#Region "Methodes"
    ''' <summary>
    ''' The affected-row count is ignored, so a sub-dossier with no history behaves like any other.
    ''' </summary>
    Public Sub DeleteBySousDossierID(ByVal sous_dossierID As Integer)
        Using Connection As SqlConnection = Connexion
            Connection.Open()
            Using Command As SqlCommand = New SqlCommand("dbo.DeleteHistorique_AffichageBysous_dossier_ID", Connection)
                Command.CommandType = CommandType.StoredProcedure
                Command.Parameters.Add("@sous_dossier_ID", SqlDbType.Int).Value = sous_dossierID
                Command.ExecuteNonQuery()
            End Using
            Connection.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Passes the source and destination identifiers to the duplication procedure; no check is made
    ''' that they differ.
    ''' </summary>
    Public Sub DupliquerHistorique(ByVal sous_dossierIDSource As Integer, ByVal sous_dossierIDDestination As Integer)
        Using Connection As SqlConnection = Connexion
            Connection.Open()
            Using Command As SqlCommand = New SqlCommand("dbo.DupliquerHistorique", Connection)
                Command.CommandType = CommandType.StoredProcedure
                Command.Parameters.Add("@Sous_dossierIDSource", SqlDbType.Int).Value = sous_dossierIDSource
                ' The parameter name must match the procedure's declaration exactly, so its
                ' spelling cannot change here without changing the procedure.
                Command.Parameters.Add("@Sous_dossierIDDestinaton", SqlDbType.Int).Value = sous_dossierIDDestination
                Command.ExecuteNonQuery()
            End Using
            Connection.Close()
        End Using
    End Sub
#End Region
End Class
