' Maps vacance_service rows to the Addvacance_service, Getvacance_service, Updatevacance_service
' and Deletevacance_service procedures, with vac_serv_id as the integer key. Insert sends
' vac_an_id and the three decimals, then writes the key the procedure returns back into the row.
' Update sends the same columns plus vac_serv_id, and Delete sends only the key. Each method opens
' its own connection from Connexion and disposes it at the end, so the methods share no state
' beyond that member. A new row gets its vac_serv_id from Insert, which Update and Delete then
' use.
Imports System.Data.SqlClient
Imports LORVODOR.BD
Imports LORVODOR.Data.Entites

Namespace Base
Public MustInherit Class Vacance_service_Base
    Inherits ServiceBase(Of Vacance_serviceDataSet, Vacance_serviceDataSet.vacance_serviceDataTable, Vacance_serviceDataSet.vacance_serviceRow, Vacance_serviceCritere, Integer, LORVODOR.BD.Entreprise)

    Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub
    Public Overrides Sub Insert(ByVal newElement As Vacance_serviceDataSet.vacance_serviceRow)
    Using cnn = connexion
        cnn.Open()
    Using cmd As New SqlCommand("dbo.Addvacance_service", cnn)
        cmd.CommandType = CommandType.StoredProcedure
        ' Typed row properties are read directly, so each of these four columns must hold a value.
        ' vac_serv_id is not sent because the procedure supplies it.
        cmd.Parameters.Add("@vac_an_id", SqlDbType.Int).Value = newElement.vac_an_id
        cmd.Parameters.Add("@vac_nbr_an_min", SqlDbType.Decimal).Value = newElement.vac_nbr_an_min
        cmd.Parameters.Add("@vac_nbr_an_max", SqlDbType.Decimal).Value = newElement.vac_nbr_an_max
        cmd.Parameters.Add("@vac_nbr_sem", SqlDbType.Decimal).Value = newElement.vac_nbr_sem

        ' ExecuteScalar returns the first column of the first row. DirectCast does no numeric
        ' conversion, so the procedure must return the key as an int; for example, a returned 15
        ' becomes newElement.vac_serv_id = 15.
        newElement.vac_serv_id = DirectCast(cmd.ExecuteScalar(), Integer)
    End Using
        cnn.Close()
    End Using
    End Sub

    Public Overrides Sub Fill(ByRef sourceDataset As Vacance_serviceDataSet, ByVal criteria As Vacance_serviceCritere)
        Using cnn = Connexion
            cnn.Open()
            Using cmd As New SqlDataAdapter("dbo.Getvacance_service", cnn)
                cmd.SelectCommand.CommandType = CommandType.StoredProcedure

                ' Each Nothing criterion goes to the procedure as SQL NULL. The Object cast lets
                ' If mix DBNull with a value.
                cmd.SelectCommand.Parameters.Add("@vac_an_id", SqlDbType.Int).Value =
                        If(criteria.Vac_an_id Is Nothing, DBNull.Value, CType(criteria.Vac_an_id, Object))
                cmd.SelectCommand.Parameters.Add("@vac_serv_id", SqlDbType.Int).Value =
                        If(criteria.Vac_serv_id Is Nothing, DBNull.Value, CType(criteria.Vac_serv_id, Object))
                cmd.SelectCommand.Parameters.Add("@vac_nbr_an_min", SqlDbType.Decimal).Value =
                        If(criteria.Vac_nbr_an_min Is Nothing, DBNull.Value, CType(criteria.Vac_nbr_an_min, Object))
                cmd.SelectCommand.Parameters.Add("@vac_nbr_an_max", SqlDbType.Decimal).Value =
                        If(criteria.Vac_nbr_an_max Is Nothing, DBNull.Value, CType(criteria.Vac_nbr_an_max, Object))
                cmd.SelectCommand.Parameters.Add("@vac_nbr_sem", SqlDbType.Decimal).Value =
                        If(criteria.Vac_nbr_sem Is Nothing, DBNull.Value, CType(criteria.Vac_nbr_sem, Object))

                ' No default sort is set here, so the view keeps the order in which the procedure
                ' returns the rows.
                cmd.Fill(sourceDataset.vacance_service)
            End Using
            cnn.Close()
        End Using
    End Sub

    Public Overrides Sub Update(ByVal updatedElement As Vacance_serviceDataSet.vacance_serviceRow)
        Using cnn = Connexion
            cnn.Open()
            Using cmd As New SqlCommand("dbo.Updatevacance_service", cnn)
                cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add("@vac_an_id", SqlDbType.Int).Value = updatedElement.vac_an_id
        ' vac_serv_id identifies the row to change. The other four values are sent as they stand
        ' in the row, so all must be set even when unchanged.
        cmd.Parameters.Add("@vac_serv_id", SqlDbType.Int).Value = updatedElement.vac_serv_id
        cmd.Parameters.Add("@vac_nbr_an_min", SqlDbType.Decimal).Value = updatedElement.vac_nbr_an_min
        cmd.Parameters.Add("@vac_nbr_an_max", SqlDbType.Decimal).Value = updatedElement.vac_nbr_an_max
        cmd.Parameters.Add("@vac_nbr_sem", SqlDbType.Decimal).Value = updatedElement.vac_nbr_sem

                cmd.ExecuteNonQuery()
            End Using
            cnn.Close()
        End Using
    End Sub
    Public Overrides Sub Delete(ByVal elementKey As Integer)
    Using cnn = Connexion
        cnn.Open()
    Using cmd As New SqlCommand("dbo.Deletevacance_service", cnn)
        cmd.CommandType = CommandType.StoredProcedure
        ' Only the key is sent, so a copy of the row already loaded into a dataset is left as it
        ' is by this call.
        cmd.Parameters.Add("@vac_serv_id", SqlDbType.Int).Value = elementKey
        cmd.ExecuteNonQuery()
        End Using
        cnn.Close()
    End Using
    End Sub


End Class
End Namespace
