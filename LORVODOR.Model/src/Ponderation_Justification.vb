Imports LORVODOR.Data.Entites
Imports LORVODOR.BD
Imports LORVODOR.Utilitaires
Imports System.Data.SqlClient
''' <summary>
''' Adds one bulk delete to the base class, keyed by a sub-file ID rather than by the file ID given
''' at construction.
''' </summary>
Public Class Ponderation_Justification
    Inherits LORVODOR.Model.Base.Ponderation_Justification_Base

#Region " Constructors "

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

#End Region

#Region "Méthodes"
    ''' <summary>
    ''' Calls the stored procedure once for the whole sub-file. The affected-row count from
    ''' ExecuteNonQuery is discarded, so callers cannot tell whether any rows were removed.
    ''' </summary>
    Public Sub DeleteBySousDossier(ByVal sousDossierID As Integer)
        Using Connection As SqlConnection = Connexion
            Connection.Open()
            Using Command As SqlCommand = New SqlCommand("dbo.DeletePonderation_JustificationBySousDossier", Connection)
                Command.CommandType = CommandType.StoredProcedure
                Command.Parameters.Add("@sous_dossier_ID", SqlDbType.Int).Value = sousDossierID
                Command.ExecuteNonQuery()
            End Using
            ' Leaving the Using block also closes the connection, so this call only releases it a
            ' little earlier.
            Connection.Close()
        End Using
    End Sub
#End Region
End Class
