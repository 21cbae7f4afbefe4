' Persists Conge rows, each identified by groupe_avantage_id and carrying fifteen bit flags
' ferie_vac01 through ferie_vac15, through one stored procedure per operation. Every method opens
' the connection from the inherited Connexion property, binds parameters by name and disposes the
' connection at the end of its Using block. Insert and Update send all sixteen values from a typed
' row, Fill sends each as an optional filter, and Delete needs only the integer
' groupe_avantage_id, the key type chosen in the generic arguments. Insert returns nothing, so the
' caller supplies groupe_avantage_id itself.
Namespace Base
''' <summary>
''' Being MustInherit, it is used through a derived class; its constructor only forwards dossierID
''' to ServiceBase.
''' </summary>
Public MustInherit Class Conge_Base
Inherits LORVODOR.Model.Base.ServiceBase(Of LORVODOR.Data.Entites.CongeDataSet,
                                  LORVODOR.Data.Entites.CongeDataSet.CongeDataTable,
                                  LORVODOR.Data.Entites.CongeDataSet.CongeRow,
                                  LORVODOR.Data.Entites.CongeCritere,
                                  Integer,
                                  LORVODOR.BD.Entreprise)

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

    Public Overrides Sub Insert(ByVal newElement As Data.Entites.CongeDataSet.CongeRow)
        Using cn As SqlClient.SqlConnection = Me.Connexion
            cn.Open()
            ' With CommandType.StoredProcedure the parameters bind by name, so their order here
            ' does not matter, but a misspelt name makes SQL Server reject the call.
            Using cde As New SqlClient.SqlCommand("dbo.AddConge", cn)
                cde.CommandType = CommandType.StoredProcedure
                ' No key is generated here: whatever Groupe_avantage_id the row already holds is
                ' written as is.
                cde.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = newElement.Groupe_avantage_id
                ' Typed-row Boolean properties throw StrongTypingException when the column is
                ' DBNull, so every flag must hold True or False before Insert.
                cde.Parameters.Add("@ferie_vac01", SqlDbType.Bit).Value = newElement.ferie_vac01
                cde.Parameters.Add("@ferie_vac02", SqlDbType.Bit).Value = newElement.ferie_vac02
                cde.Parameters.Add("@ferie_vac03", SqlDbType.Bit).Value = newElement.ferie_vac03
                cde.Parameters.Add("@ferie_vac04", SqlDbType.Bit).Value = newElement.ferie_vac04
                cde.Parameters.Add("@ferie_vac05", SqlDbType.Bit).Value = newElement.ferie_vac05
                cde.Parameters.Add("@ferie_vac06", SqlDbType.Bit).Value = newElement.ferie_vac06
                cde.Parameters.Add("@ferie_vac07", SqlDbType.Bit).Value = newElement.ferie_vac07
                cde.Parameters.Add("@ferie_vac08", SqlDbType.Bit).Value = newElement.ferie_vac08
                cde.Parameters.Add("@ferie_vac09", SqlDbType.Bit).Value = newElement.ferie_vac09
                cde.Parameters.Add("@ferie_vac10", SqlDbType.Bit).Value = newElement.ferie_vac10
                cde.Parameters.Add("@ferie_vac11", SqlDbType.Bit).Value = newElement.ferie_vac11
                cde.Parameters.Add("@ferie_vac12", SqlDbType.Bit).Value = newElement.ferie_vac12
                cde.Parameters.Add("@ferie_vac13", SqlDbType.Bit).Value = newElement.ferie_vac13
                cde.Parameters.Add("@ferie_vac14", SqlDbType.Bit).Value = newElement.ferie_vac14
                cde.Parameters.Add("@ferie_vac15", SqlDbType.Bit).Value = newElement.ferie_vac15
                ' The affected-row count is discarded, so an insert that changes nothing raises no
                ' error here unless the procedure itself signals one.
                cde.ExecuteNonQuery()
            End Using
            cn.Close()
        End Using
    End Sub

    Public Overrides Sub Fill(ByRef sourceDataset As Data.Entites.CongeDataSet, ByVal criteria As Data.Entites.CongeCritere)
        Using cn As SqlClient.SqlConnection = Me.Connexion
            cn.Open()
            Using adapter As New SqlClient.SqlDataAdapter("dbo.GetConge", cn)
                adapter.SelectCommand.CommandType = CommandType.StoredProcedure
                ' Each Nullable criterion becomes DBNull when unset; for example, criteria with
                ' only Ferie_vac03 = True send 1 for @ferie_vac03 and NULL for the other fifteen
                ' parameters, leaving the procedure to decide what NULL matches.
                adapter.SelectCommand.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = If(criteria.Groupe_avantage_id.HasValue, criteria.Groupe_avantage_id.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@ferie_vac01", SqlDbType.Bit).Value = If(criteria.Ferie_vac01.HasValue, criteria.Ferie_vac01.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@ferie_vac02", SqlDbType.Bit).Value = If(criteria.Ferie_vac02.HasValue, criteria.Ferie_vac02.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@ferie_vac03", SqlDbType.Bit).Value = If(criteria.Ferie_vac03.HasValue, criteria.Ferie_vac03.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@ferie_vac04", SqlDbType.Bit).Value = If(criteria.Ferie_vac04.HasValue, criteria.Ferie_vac04.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@ferie_vac05", SqlDbType.Bit).Value = If(criteria.Ferie_vac05.HasValue, criteria.Ferie_vac05.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@ferie_vac06", SqlDbType.Bit).Value = If(criteria.Ferie_vac06.HasValue, criteria.Ferie_vac06.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@ferie_vac07", SqlDbType.Bit).Value = If(criteria.Ferie_vac07.HasValue, criteria.Ferie_vac07.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@ferie_vac08", SqlDbType.Bit).Value = If(criteria.Ferie_vac08.HasValue, criteria.Ferie_vac08.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@ferie_vac09", SqlDbType.Bit).Value = If(criteria.Ferie_vac09.HasValue, criteria.Ferie_vac09.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@ferie_vac10", SqlDbType.Bit).Value = If(criteria.Ferie_vac10.HasValue, criteria.Ferie_vac10.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@ferie_vac11", SqlDbType.Bit).Value = If(criteria.Ferie_vac11.HasValue, criteria.Ferie_vac11.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@ferie_vac12", SqlDbType.Bit).Value = If(criteria.Ferie_vac12.HasValue, criteria.Ferie_vac12.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@ferie_vac13", SqlDbType.Bit).Value = If(criteria.Ferie_vac13.HasValue, criteria.Ferie_vac13.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@ferie_vac14", SqlDbType.Bit).Value = If(criteria.Ferie_vac14.HasValue, criteria.Ferie_vac14.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@ferie_vac15", SqlDbType.Bit).Value = If(criteria.Ferie_vac15.HasValue, criteria.Ferie_vac15.Value, DBNull.Value)
                ' Rows are loaded into the Conge table of the dataset the caller passed; rows
                ' already there are kept, and if the table defines a primary key, matching rows
                ' are refreshed rather than duplicated.
                adapter.Fill(sourceDataset.Conge)
            End Using
            cn.Close()
        End Using
        ' Sorting the default view, not the table, orders anything bound to it by
        ' Groupe_avantage_id; e.g. loaded ids 12, 5, 8 read back 5, 8, 12 through the view.
        sourceDataset.Conge.DefaultView.Sort = "Groupe_avantage_id ASC"
    End Sub

    Public Overrides Sub Update(ByVal updatedElement As Data.Entites.CongeDataSet.CongeRow)
        Using cn As SqlClient.SqlConnection = Me.Connexion
            cn.Open()
            Using cde As New SqlClient.SqlCommand("dbo.UpdateConge", cn)
                cde.CommandType = CommandType.StoredProcedure
                ' Update sends the same sixteen values as Insert, with only the procedure name
                ' differing, so the two lists have to change together when a flag is added or
                ' removed.
                cde.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = updatedElement.Groupe_avantage_id
                cde.Parameters.Add("@ferie_vac01", SqlDbType.Bit).Value = updatedElement.ferie_vac01
                cde.Parameters.Add("@ferie_vac02", SqlDbType.Bit).Value = updatedElement.ferie_vac02
                cde.Parameters.Add("@ferie_vac03", SqlDbType.Bit).Value = updatedElement.ferie_vac03
                cde.Parameters.Add("@ferie_vac04", SqlDbType.Bit).Value = updatedElement.ferie_vac04
                cde.Parameters.Add("@ferie_vac05", SqlDbType.Bit).Value = updatedElement.ferie_vac05
                cde.Parameters.Add("@ferie_vac06", SqlDbType.Bit).Value = updatedElement.ferie_vac06
                cde.Parameters.Add("@ferie_vac07", SqlDbType.Bit).Value = updatedElement.ferie_vac07
                cde.Parameters.Add("@ferie_vac08", SqlDbType.Bit).Value = updatedElement.ferie_vac08
                cde.Parameters.Add("@ferie_vac09", SqlDbType.Bit).Value = updatedElement.ferie_vac09
                cde.Parameters.Add("@ferie_vac10", SqlDbType.Bit).Value = updatedElement.ferie_vac10
                cde.Parameters.Add("@ferie_vac11", SqlDbType.Bit).Value = updatedElement.ferie_vac11
                cde.Parameters.Add("@ferie_vac12", SqlDbType.Bit).Value = updatedElement.ferie_vac12
                cde.Parameters.Add("@ferie_vac13", SqlDbType.Bit).Value = updatedElement.ferie_vac13
                cde.Parameters.Add("@ferie_vac14", SqlDbType.Bit).Value = updatedElement.ferie_vac14
                cde.Parameters.Add("@ferie_vac15", SqlDbType.Bit).Value = updatedElement.ferie_vac15
                ' As with Insert, the row count is ignored, so an update that matches no row
                ' raises nothing here unless the procedure itself raises an error.
                cde.ExecuteNonQuery()
            End Using
            cn.Close()
        End Using
    End Sub

    Public Overrides Sub Delete(ByVal elementKey As Integer)
        Using cn As SqlClient.SqlConnection = Me.Connexion
            cn.Open()
            Using cde As New SqlClient.SqlCommand("dbo.DeleteConge", cn)
                cde.CommandType = CommandType.StoredProcedure
                ' A single integer identifies the record to delete; nothing here checks that it
                ' exists first.
                cde.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = elementKey
                cde.ExecuteNonQuery()
            End Using
            cn.Close()
        End Using
    End Sub

End Class
End Namespace
