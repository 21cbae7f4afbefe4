' Reads and writes Type_avantage rows through dbo.AddType_avantage, dbo.GetType_avantage,
' dbo.UpdateType_avantage and dbo.DeleteType_avantage, each data method opening and closing its
' own connection from Connexion. It follows the same pattern as the sub-type service beside it,
' but with only two columns, the key and a description, and it passes the key as @type_avantage_id
' in every call.
Imports LORVODOR.Data.Entites
Imports LORVODOR.BD

Namespace Base

    Partial Public MustInherit Class Type_avantage_Base
        Inherits ServiceBase(Of Type_avantageDataSet, Type_avantageDataSet.Type_avantageDataTable, Type_avantageDataSet.Type_avantageRow, Type_avantageCritere, Integer, Entreprise)

#Region "Implementations"
        Public Sub New(ByVal dossierID As Integer)
            MyBase.New(dossierID)
        End Sub
        ''' <summary>
        ''' The caller supplies Type_avantage_id, which is passed as it stands with the description;
        ''' a VarChar parameter declared without a size takes its length from the value sent.
        ''' </summary>
        Public Overrides Sub Insert(ByVal newElement As Type_avantageDataSet.Type_avantageRow)
            Using Cn As SqlClient.SqlConnection = Me.Connexion()
                Cn.Open()
                Using controleur As New SqlClient.SqlCommand("dbo.AddType_avantage", Cn)
                    controleur.CommandType = CommandType.StoredProcedure
                    controleur.Parameters.Add("@type_avantage_id", SqlDbType.Int).Value = newElement.Type_avantage_id
                    controleur.Parameters.Add("@type_avantage_desc", SqlDbType.VarChar).Value = newElement.Type_avantage_desc
                    controleur.ExecuteNonQuery()
                End Using
                Cn.Close()
            End Using
        End Sub

        ''' <summary>
        ''' Null or empty criteria are sent as SQL NULL, so with both unset both parameters are NULL
        ''' and the database decides what that returns; rows are added to whatever the Type_avantage
        ''' table already holds.
        ''' </summary>
        Public Overrides Sub Fill(ByRef sourceDataset As Type_avantageDataSet, ByVal criteria As Type_avantageCritere)
            Using Cn As SqlClient.SqlConnection = Me.Connexion()
                Cn.Open()
                Using DaController As New SqlClient.SqlDataAdapter("dbo.GetType_avantage", Cn)
                    DaController.SelectCommand.CommandType = CommandType.StoredProcedure
                    DaController.SelectCommand.Parameters.Add("@type_avantage_id", SqlDbType.Int).Value = If(criteria.Type_avantage_id.HasValue, CType(criteria.Type_avantage_id.Value, Object), DBNull.Value)
                    DaController.SelectCommand.Parameters.Add("@type_avantage_desc", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Type_avantage_desc), CType(DBNull.Value, Object), CType(criteria.Type_avantage_desc, Object))
                    DaController.Fill(sourceDataset.Type_avantage)
                End Using
                Cn.Close()
            End Using
            ' Ascending key order applies to the default view only, so a grid bound to the table
            ' shows id 1 before id 2 whatever order the rows arrived in.
            sourceDataset.Type_avantage.DefaultView.Sort = "Type_avantage_id ASC"
        End Sub

        ''' <summary>
        ''' Writes the description for the row's key; the row's own RowState is left as it was,
        ''' since nothing here calls AcceptChanges.
        ''' </summary>
        Public Overrides Sub Update(ByVal updatedElement As Type_avantageDataSet.Type_avantageRow)
            Using Cn As SqlClient.SqlConnection = Me.Connexion()
                Cn.Open()
                Using controleur As New SqlClient.SqlCommand("dbo.UpdateType_avantage", Cn)
                    controleur.CommandType = CommandType.StoredProcedure
                    controleur.Parameters.Add("@type_avantage_id", SqlDbType.Int).Value = updatedElement.Type_avantage_id
                    controleur.Parameters.Add("@type_avantage_desc", SqlDbType.VarChar).Value = updatedElement.Type_avantage_desc
                    controleur.ExecuteNonQuery()
                End Using
                Cn.Close()
            End Using

        End Sub

        ''' <summary>
        ''' Deletes by key alone; elementKey is the Integer key type given to ServiceBase.
        ''' </summary>
        Public Overrides Sub Delete(ByVal elementKey As Integer)
            Using Cn As SqlClient.SqlConnection = Me.Connexion()
                Cn.Open()
                Using controleur As New SqlClient.SqlCommand("dbo.DeleteType_avantage", Cn)
                    controleur.CommandType = CommandType.StoredProcedure
                    controleur.Parameters.Add("@type_avantage_id", SqlDbType.Int).Value = elementKey
                    controleur.ExecuteNonQuery()
                End Using
                Cn.Close()
            End Using
        End Sub

#End Region

    End Class

End Namespace
