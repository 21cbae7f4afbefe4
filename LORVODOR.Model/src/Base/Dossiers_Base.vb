' Manages the Dossiers table of the Main database: Insert, Fill, Update and Delete each call one
' stored procedure over a connection taken from the inherited Connexion property. No constructor
' is declared, so the implicit one runs the parameterless ServiceBase constructor and DossierID
' stays 0 when BD creates the Main object. Rows map to parameters column by column, with group
' name, NT user and example flag allowed to be null and the other columns required. Insert writes
' the new DossiersID back into the row, and Fill narrows results by whichever criteria are set.
Imports System.Data.SqlClient
Imports LORVODOR.BD
Imports LORVODOR.Data.Entites
Imports LORVODOR.Utilitaires

Namespace Base
    ''' <summary>
    ''' Service de gestion de dossiers
    ''' </summary>
    Public MustInherit Class Dossiers_Base
        Inherits ServiceBase(Of DossiersDataSet,
                                DossiersDataSet.DossiersDataTable,
                                DossiersDataSet.DossiersRow,
                                DossiersCritere,
                                Integer,
                                Main)

        ''' <summary>
        ''' Insert a new Dossier
        ''' </summary>
        ''' <param name="newElement">The new row to insert</param>
        Public Overrides Sub Insert(ByVal newElement As DossiersDataSet.DossiersRow)
            ' The connection comes from BD, which is created on first access and then reused by
            ' later calls on the same instance.
            Using _connection As SqlConnection = Connexion
                _connection.Open()

                Using _cmd As New SqlCommand("dbo.AddDossiers", _connection)

                    With _cmd
                        .CommandType = CommandType.StoredProcedure
                        ' Company name, folder path and database name are read without null
                        ' checks, so a row missing any of them makes the typed getter throw before
                        ' the procedure runs.
                        .Parameters.Add("@doss_nom_entreprise", SqlDbType.VarChar, 75).Value = newElement.doss_nom_entreprise

                        ' Nullable columns are tested with the generated Is...Null methods first;
                        ' a null group name is sent as NULL instead of reading the getter, which
                        ' would throw.
                        .Parameters.Add("@doss_nom_groupe", SqlDbType.VarChar, 75).Value = If(newElement.Isdoss_nom_groupeNull,
                                                                                                     DBNull.Value,
                                                                                                     newElement.doss_nom_groupe)

                        ' The parameter sizes bound the path at 500 characters and, on the next
                        ' parameter, the database name at 150.
                        .Parameters.Add("@doss_path_dossier", SqlDbType.VarChar, 500).Value = newElement.doss_path_dossier

                        .Parameters.Add("@doss_Nom_BD", SqlDbType.VarChar, 150).Value = newElement.doss_Nom_BD

                        .Parameters.Add("@doss_user_nt", SqlDbType.VarChar, 50).Value = If(newElement.Isdoss_user_ntNull, DBNull.Value, newElement.doss_user_nt)

                        ' The example flag goes out as a Bit, so True and False map to 1 and 0,
                        ' and a null flag is sent as NULL.
                        .Parameters.Add("@doss_estDossierExemple", SqlDbType.Bit).Value = If(newElement.Isdoss_estDossierExempleNull,
                                                                                           DBNull.Value,
                                                                                           newElement.doss_estDossierExemple)

                        ' The scalar must be a boxed Integer for DirectCast to succeed; the id is
                        ' then stored in the row so the caller can pass it to Update or Delete
                        ' without reloading.
                        newElement.DossiersID = DirectCast(.ExecuteScalar, Integer) ' Killing two birds with one stone

                    End With
                End Using

                _connection.Close()
            End Using

        End Sub

        ''' <summary>
        ''' Get Dossiers by Search Criteria
        ''' </summary>
        ''' <param name="criteria">Set of Values to check</param>
        Public Overrides Sub Fill(ByRef sourceDataset As DossiersDataSet, criteria As DossiersCritere)
            Using _connection As SqlConnection = Connexion
                _connection.Open()

                Using _dataAdapter As New SqlDataAdapter("dbo.GetDossiers", _connection)

                    _dataAdapter.SelectCommand.CommandType = CommandType.StoredProcedure

                    ' Each unset criterion is passed as NULL; for instance criteria holding only
                    ' DossiersID = 3 send 3 and NULL for the six other parameters.
                    _dataAdapter.SelectCommand.Parameters.Add("@dossiersID", SqlDbType.Int).Value = If(criteria.DossiersID.HasValue,
                                                                                                      criteria.DossiersID.Value,
                                                                                                      DBNull.Value)

                    ' String criteria treat Nothing and an empty string alike, both becoming NULL.
                    _dataAdapter.SelectCommand.Parameters.Add("@doss_nom_entreprise", SqlDbType.VarChar, 75).Value = If(String.IsNullOrEmpty(criteria.Doss_nom_entreprise),
                                                                                                                        DBNull.Value,
                                                                                                                        criteria.Doss_nom_entreprise)

                    _dataAdapter.SelectCommand.Parameters.Add("@doss_nom_groupe", SqlDbType.VarChar, 75).Value = If(String.IsNullOrEmpty(criteria.Doss_nom_groupe),
                                                                                                                      DBNull.Value,
                                                                                                                      criteria.Doss_nom_groupe)

                    _dataAdapter.SelectCommand.Parameters.Add("@doss_path_dossier", SqlDbType.VarChar, 500).Value = If(String.IsNullOrEmpty(criteria.Doss_path_dossier),
                                                                                                                       DBNull.Value,
                                                                                                                       criteria.Doss_path_dossier)

                    _dataAdapter.SelectCommand.Parameters.Add("@doss_Nom_BD", SqlDbType.VarChar, 150).Value = If(String.IsNullOrEmpty(criteria.Doss_Nom_BD),
                                                                                                                  DBNull.Value,
                                                                                                                  criteria.Doss_Nom_BD)

                    _dataAdapter.SelectCommand.Parameters.Add("@doss_user_nt", SqlDbType.VarChar, 50).Value = If(String.IsNullOrEmpty(criteria.Doss_user_nt),
                                                                                                                 DBNull.Value,
                                                                                                                 criteria.Doss_user_nt)

                    ' The example-flag criterion is a nullable Boolean, so False is still sent as
                    ' 0 and only an unset value becomes NULL.
                    _dataAdapter.SelectCommand.Parameters.Add("@doss_estDossierExemple", SqlDbType.Bit).Value = If(criteria.Doss_estDossierExemple.HasValue,
                                                                                                                       criteria.Doss_estDossierExemple.Value,
                                                                                                                       DBNull.Value)
                    ' Rows are added to whatever the Dossiers table already holds, unless a
                    ' primary key lets the adapter match and refresh existing rows.
                    _dataAdapter.Fill(sourceDataset.Dossiers)

                End Using

                _connection.Close()
            End Using

            ' Only the default view is ordered, by company name then group name, both ascending; a
            ' company with groups B and A lists A first, while the table rows keep their load
            ' order.
            sourceDataset.Dossiers.DefaultView.Sort = "doss_nom_entreprise, doss_nom_groupe ASC "
        End Sub

        ''' <summary>
        ''' Update the info dossier
        ''' </summary>
        ''' <param name="updatedElement">The modified row</param>
        Public Overrides Sub Update(updatedElement As DossiersDataSet.DossiersRow)
            Using _connection As SqlConnection = Connexion
                _connection.Open()

                Using _cmd As New SqlCommand("dbo.UpdateDossiers", _connection)

                    With _cmd
                        .CommandType = CommandType.StoredProcedure

                        ' The key is read from the row itself, so the row must have been loaded or
                        ' inserted with its DossiersID set.
                        .Parameters.Add("@dossiersID", SqlDbType.Int).Value = updatedElement.DossiersID

                        .Parameters.Add("@doss_nom_entreprise", SqlDbType.VarChar, 75).Value = updatedElement.doss_nom_entreprise

                        ' Update mirrors the null handling of Insert: group name, NT user and
                        ' example flag may be null, the other columns must hold values.
                        .Parameters.Add("@doss_nom_groupe", SqlDbType.VarChar, 75).Value = If(updatedElement.Isdoss_nom_groupeNull,
                                                                                              DBNull.Value,
                                                                                              updatedElement.doss_nom_groupe)

                        .Parameters.Add("@doss_path_dossier", SqlDbType.VarChar, 500).Value = updatedElement.doss_path_dossier

                        .Parameters.Add("@doss_Nom_BD", SqlDbType.VarChar, 150).Value = updatedElement.doss_Nom_BD

                        .Parameters.Add("@doss_user_nt", SqlDbType.VarChar, 50).Value = If(updatedElement.Isdoss_user_ntNull, DBNull.Value, updatedElement.doss_user_nt)

                        .Parameters.Add("@doss_estDossierExemple", SqlDbType.Bit).Value = If(updatedElement.Isdoss_estDossierExempleNull,
                                                                                             DBNull.Value,
                                                                                             updatedElement.doss_estDossierExemple)
                        .ExecuteNonQuery()

                    End With
                End Using
                _connection.Close()
            End Using
        End Sub

        ''' <summary>
        ''' Delete Dossier
        ''' </summary>
        ''' <param name="elementKey">The dossiersID</param>
        Public Overrides Sub Delete(elementKey As Integer)
            Using _connection As SqlConnection = Connexion
                _connection.Open()

                Using _cmd As New SqlCommand("dbo.DeleteDossiers", _connection)
                    With _cmd
                        .CommandType = CommandType.StoredProcedure
                        ' Deletion needs only the integer key, not a loaded row.
                        .Parameters.Add("@dossiersID", SqlDbType.Int).Value = elementKey
                        .ExecuteNonQuery()
                    End With
                End Using
                _connection.Close()
            End Using
        End Sub

    End Class

End Namespace
