' Writes and reads rows of the Sous_type_avantage typed dataset through four stored procedures,
' one per operation. Insert, Update and Delete each open their own connection from the inherited
' Connexion, run one command and close it again. Fill loads the matching rows into the dataset's
' table. The methods share no fields of their own, so they can be called in any order.
Imports LORVODOR.Data.Entites
Imports LORVODOR.BD

Namespace Base

    Partial Public MustInherit Class Sous_type_avantage_Base
        Inherits ServiceBase(Of Sous_type_avantageDataSet, Sous_type_avantageDataSet.Sous_type_avantageDataTable, Sous_type_avantageDataSet.Sous_type_avantageRow, Sous_type_avantageCritere, Integer, Entreprise)

#Region "Implementations"
        ''' <summary>
        ''' Hands the dossier identifier to ServiceBase; none of the methods here read it directly,
        ''' they only call the inherited Connexion.
        ''' </summary>
        Public Sub New(ByVal dossierID As Integer)
            MyBase.New(dossierID)
        End Sub

        ''' <summary>
        ''' Sends the row's key along with its other three columns, so the identifier comes from the
        ''' caller's row and is not generated here; any SQL error surfaces as an exception once the
        ''' Using blocks have disposed the command and connection.
        ''' </summary>
        Public Overrides Sub Insert(ByVal newElement As Sous_type_avantageDataSet.Sous_type_avantageRow)
            Using Cn As SqlClient.SqlConnection = Me.Connexion()
                Cn.Open()
                Using controleur As New SqlClient.SqlCommand("dbo.AddSous_type_avantage", Cn)
                    controleur.CommandType = CommandType.StoredProcedure
                    controleur.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value = newElement.Sous_type_avntg_id
                    controleur.Parameters.Add("@type_avantage_id", SqlDbType.Int).Value = newElement.Type_avantage_id
                    controleur.Parameters.Add("@sous_type_avntg_desc", SqlDbType.VarChar).Value = newElement.Sous_type_avntg_desc
                    controleur.Parameters.Add("@type_avntg_type_donne", SqlDbType.Int).Value = newElement.Type_avntg_type_donne
                    controleur.ExecuteNonQuery()
                End Using
                Cn.Close()
            End Using
        End Sub

        ''' <summary>
        ''' Appends the rows returned by dbo.GetSous_type_avantage to the table already in
        ''' sourceDataset; DataAdapter.Fill adds rows, or refreshes rows with the same primary key
        ''' if the table has one, so rows loaded by an earlier call stay unless the caller clears
        ''' the table.
        ''' </summary>
        Public Overrides Sub Fill(ByRef sourceDataset As Sous_type_avantageDataSet, ByVal criteria As Sous_type_avantageCritere)
            Using Cn As SqlClient.SqlConnection = Me.Connexion()
                Cn.Open()
                Using DaController As New SqlClient.SqlDataAdapter("dbo.GetSous_type_avantage", Cn)
                    DaController.SelectCommand.CommandType = CommandType.StoredProcedure
                    ' Each unset nullable criterion becomes DBNull, so the procedure receives SQL
                    ' NULL for that parameter; for example, a criteria object with only
                    ' Type_avantage_id = 3 sends 3 there and NULL for the other three.
                    DaController.SelectCommand.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value = If(criteria.Sous_type_avntg_id.HasValue, CType(criteria.Sous_type_avntg_id.Value, Object), DBNull.Value)
                    DaController.SelectCommand.Parameters.Add("@type_avantage_id", SqlDbType.Int).Value = If(criteria.Type_avantage_id.HasValue, CType(criteria.Type_avantage_id.Value, Object), DBNull.Value)
                    ' An empty description is treated like a missing one and sent as NULL, so this
                    ' filter cannot ask for rows whose description is the empty string.
                    DaController.SelectCommand.Parameters.Add("@sous_type_avntg_desc", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Sous_type_avntg_desc), CType(DBNull.Value, Object), CType(criteria.Sous_type_avntg_desc, Object))
                    DaController.SelectCommand.Parameters.Add("@type_avntg_type_donne", SqlDbType.Int).Value = If(criteria.Type_avntg_type_donne.HasValue, CType(criteria.Type_avntg_type_donne.Value, Object), DBNull.Value)
                    DaController.Fill(sourceDataset.Sous_type_avantage)
                End Using
                Cn.Close()
            End Using
            ' The sort is set on DefaultView after the connection has closed; it orders only views
            ' of the table by ascending id, while the rows in the table keep the order in which
            ' the procedure returned them.
            sourceDataset.Sous_type_avantage.DefaultView.Sort = "Sous_type_avntg_id ASC"
        End Sub

        ''' <summary>
        ''' Sends the same four parameters as Insert, with the key taken from the row itself; the
        ''' row's RowState is neither read nor changed, so the DataSet still sees the row as
        ''' modified after the call.
        ''' </summary>
        Public Overrides Sub Update(ByVal updatedElement As Sous_type_avantageDataSet.Sous_type_avantageRow)
            Using Cn As SqlClient.SqlConnection = Me.Connexion()
                Cn.Open()
                Using controleur As New SqlClient.SqlCommand("dbo.UpdateSous_type_avantage", Cn)
                    controleur.CommandType = CommandType.StoredProcedure
                    controleur.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value = updatedElement.Sous_type_avntg_id
                    controleur.Parameters.Add("@type_avantage_id", SqlDbType.Int).Value = updatedElement.Type_avantage_id
                    controleur.Parameters.Add("@sous_type_avntg_desc", SqlDbType.VarChar).Value = updatedElement.Sous_type_avntg_desc
                    controleur.Parameters.Add("@type_avntg_type_donne", SqlDbType.Int).Value = updatedElement.Type_avntg_type_donne
                    controleur.ExecuteNonQuery()
                End Using
                Cn.Close()
            End Using
        End Sub

        ''' <summary>
        ''' Takes only the key, not a row, so the caller's dataset keeps its copy of the deleted row
        ''' until it is removed there too.
        ''' </summary>
        Public Overrides Sub Delete(ByVal elementKey As Integer)
            Using Cn As SqlClient.SqlConnection = Me.Connexion()
                Cn.Open()
                Using controleur As New SqlClient.SqlCommand("dbo.DeleteSous_type_avantage", Cn)
                    controleur.CommandType = CommandType.StoredProcedure
                    controleur.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value = elementKey
                    controleur.ExecuteNonQuery()
                End Using
                Cn.Close()
            End Using
        End Sub

#End Region

    End Class

End Namespace
