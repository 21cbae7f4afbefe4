' Reads rows from dbo.GetV_type_periode_renum into the caller's typed dataset, using the five
' criteria fields as optional filters. It then sorts the table's default view by ID ascending.
' Only Fill is overridden here.
Imports System.Data.SqlClient
Imports LORVODOR.BD
Imports LORVODOR.Data.Entites

Namespace Base
Public MustInherit Class V_type_periode_renum_Base
    Inherits ServiceBase(Of V_type_periode_renumDataSet, V_type_periode_renumDataSet.V_type_periode_renumDataTable, V_type_periode_renumDataSet.V_type_periode_renumRow, V_type_periode_renumCritere, Integer, LORVODOR.BD.Entreprise)

    Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

    ''' <summary>
    ''' The dataset is taken ByRef, but the method only adds rows to its V_type_periode_renum table
    ''' and never replaces the reference.
    ''' </summary>
    Public Overrides Sub Fill(ByRef sourceDataset As V_type_periode_renumDataSet, ByVal criteria As V_type_periode_renumCritere)
        Using cnn = Connexion
            cnn.Open()
            Using cmd As New SqlDataAdapter("dbo.GetV_type_periode_renum", cnn)
                cmd.SelectCommand.CommandType = CommandType.StoredProcedure
                ' ID is a string criterion sized to 10 characters, so an 11-character ID is cut to
                ' its first 10 before reaching the procedure. An empty ID is sent as NULL, the
                ' same as Nothing.
                cmd.SelectCommand.Parameters.Add("@iD", SqlDbType.VarChar, 10).Value =
                        If(String.IsNullOrEmpty(criteria.ID), DBNull.Value, CType(criteria.ID, Object))
                cmd.SelectCommand.Parameters.Add("@domaine", SqlDbType.VarChar, 25).Value =
                        If(String.IsNullOrEmpty(criteria.Domaine), DBNull.Value, CType(criteria.Domaine, Object))
                cmd.SelectCommand.Parameters.Add("@message", SqlDbType.VarChar).Value =
                        If(String.IsNullOrEmpty(criteria.Message), DBNull.Value, CType(criteria.Message, Object))
                cmd.SelectCommand.Parameters.Add("@commentaireInterne", SqlDbType.VarChar, 255).Value =
                        If(String.IsNullOrEmpty(criteria.CommentaireInterne), DBNull.Value, CType(criteria.CommentaireInterne, Object))
                ' DateCreation is tested with Is Nothing rather than IsNullOrEmpty, so only a
                ' missing date becomes NULL and any date set is passed as a DateTime filter.
                cmd.SelectCommand.Parameters.Add("@dateCreation", SqlDbType.DateTime).Value =
                        If(criteria.DateCreation Is Nothing, DBNull.Value, CType(criteria.DateCreation, Object))

                cmd.Fill(sourceDataset.V_type_periode_renum)
            End Using
            cnn.Close()
        End Using
        'Valeur de tri par défaut 
        sourceDataset.V_type_periode_renum.DefaultView.Sort = "ID ASC"
    End Sub

End Class
End Namespace
