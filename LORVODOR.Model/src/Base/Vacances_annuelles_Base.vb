' Maps vacances_annuelles rows to the Addvacances_annuelles, Getvacances_annuelles,
' Updatevacances_annuelles and Deletevacances_annuelles procedures, with vac_an_id as the integer
' key. Insert sends Groupe_avantage_id, Sous_type_avntg_idsous, vac_nbr_an_representatif and
' vac_an_num, then stores the returned key in the row. Update sends those four plus vac_an_id, and
' Delete sends the key alone. Fill applies four optional criteria and sorts the default view by
' vac_an_id. Each method opens and disposes its own connection from Connexion.
Imports System.Data.SqlClient
Imports LORVODOR.BD
Imports LORVODOR.Data.Entites

Namespace Base
Public MustInherit Class Vacances_annuelles_Base
    Inherits ServiceBase(Of Vacances_annuellesDataSet, Vacances_annuellesDataSet.vacances_annuellesDataTable, Vacances_annuellesDataSet.vacances_annuellesRow, Vacances_annuellesCritere, Integer, LORVODOR.BD.Entreprise)

    Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub
    ''' <summary>
    ''' newvac_an_id is the row being added, not an id. Its vac_an_id column is overwritten with the
    ''' value the procedure returns.
    ''' </summary>
    Public Overrides Sub Insert(ByVal newvac_an_id As Vacances_annuellesDataSet.vacances_annuellesRow)
    Using cnn = connexion
        cnn.Open()
    Using cmd As New SqlCommand("dbo.Addvacances_annuelles", cnn)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = newvac_an_id.Groupe_avantage_id
        cmd.Parameters.Add("@sous_type_avntg_idsous", SqlDbType.Int).Value = newvac_an_id.Sous_type_avntg_idsous
        cmd.Parameters.Add("@vac_nbr_an_representatif", SqlDbType.Decimal).Value = newvac_an_id.vac_nbr_an_representatif
          ' Values are read straight from typed properties, so each of these four columns must be
          ' non-null in the row before Insert is called.
          cmd.Parameters.Add("@vac_an_num", SqlDbType.Int).Value = newvac_an_id.vac_an_num
        ' DirectCast needs the scalar boxed as an Integer. For example, a returned 42 sets
        ' vac_an_id to 42, the key later Update or Delete calls rely on.
        newvac_an_id.vac_an_id = DirectCast(cmd.ExecuteScalar(), Integer)
    End Using
        cnn.Close()
    End Using
    End Sub

    Public Overrides Sub Fill(ByRef sourceDataset As Vacances_annuellesDataSet, ByVal criteria As Vacances_annuellesCritere)
        Using cnn = Connexion
            cnn.Open()
            Using cmd As New SqlDataAdapter("dbo.Getvacances_annuelles", cnn)
                cmd.SelectCommand.CommandType = CommandType.StoredProcedure

                ' Each criterion left at Nothing becomes SQL NULL. The Object cast gives If one
                ' result type for DBNull and the value.
                cmd.SelectCommand.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value =
                        If(criteria.Groupe_avantage_id Is Nothing, DBNull.Value, CType(criteria.Groupe_avantage_id, Object))
                cmd.SelectCommand.Parameters.Add("@sous_type_avntg_idsous", SqlDbType.Int).Value =
                        If(criteria.Sous_type_avntg_idsous Is Nothing, DBNull.Value, CType(criteria.Sous_type_avntg_idsous, Object))
                cmd.SelectCommand.Parameters.Add("@vac_an_id", SqlDbType.Int).Value =
                        If(criteria.Vac_an_id Is Nothing, DBNull.Value, CType(criteria.Vac_an_id, Object))
                cmd.SelectCommand.Parameters.Add("@vac_nbr_an_representatif", SqlDbType.Decimal).Value =
                        If(criteria.Vac_nbr_an_representatif Is Nothing, DBNull.Value, CType(criteria.Vac_nbr_an_representatif, Object))
                cmd.Fill(sourceDataset.vacances_annuelles)
            End Using
            cnn.Close()
        End Using    'Valeur de tri par défaut 
    ' This runs after the connection is disposed and orders only the DefaultView, so ids fetched
    ' as 9, 2, 5 read 2, 5, 9 through the view while the table keeps fetch order.
    sourceDataset.vacances_annuelles.DefaultView.Sort = "vac_an_id ASC"
    End Sub

    Public Overrides Sub Update(ByVal updatedElement As Vacances_annuellesDataSet.vacances_annuellesRow)
   Using cnn = Connexion
            cnn.Open()
            Using cmd As New SqlCommand("dbo.Updatevacances_annuelles", cnn)
                cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = updatedElement.Groupe_avantage_id
        cmd.Parameters.Add("@sous_type_avntg_idsous", SqlDbType.Int).Value = updatedElement.Sous_type_avntg_idsous
        ' vac_an_id, set on the row by Insert or loaded by Fill, is the key sent alongside the
        ' four data columns.
        cmd.Parameters.Add("@vac_an_id", SqlDbType.Int).Value = updatedElement.vac_an_id
        cmd.Parameters.Add("@vac_nbr_an_representatif", SqlDbType.Decimal).Value = updatedElement.vac_nbr_an_representatif
                cmd.Parameters.Add("@vac_an_num", SqlDbType.Int).Value = updatedElement.vac_an_num
                cmd.ExecuteNonQuery()
            End Using
            cnn.Close()
        End Using
    End Sub
    Public Overrides Sub Delete(ByVal elementKey As Integer)
    Using cnn = Connexion
        cnn.Open()
    Using cmd As New SqlCommand("dbo.Deletevacances_annuelles", cnn)
        cmd.CommandType = CommandType.StoredProcedure
        ' Only the key is sent, so rows already loaded into a dataset are not removed by this
        ' call.
        cmd.Parameters.Add("@vac_an_id", SqlDbType.Int).Value = elementKey
        cmd.ExecuteNonQuery()
        End Using
        cnn.Close()
    End Using
    End Sub


End Class
End Namespace
