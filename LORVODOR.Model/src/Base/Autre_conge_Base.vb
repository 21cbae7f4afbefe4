' Reads and writes Autre_conge rows for one dossier through four SQL Server stored procedures,
' implementing the Insert, Fill, Update and Delete members required by ServiceBase. Each method
' takes a connection from the inherited Connexion property, opens it, runs one procedure with
' parameters copied from a typed row, a criteria object or a key, and lets Using dispose the
' connection. The dossier id given to the constructor is copied into the Entreprise database
' object that ServiceBase builds on first use, and that object supplies the connection.
Imports LORVODOR.BD
Imports LORVODOR.Data.Entites
Imports System.Data.SqlClient

Namespace Base
    Public MustInherit Class Autre_conge_Base
        Inherits ServiceBase(Of Autre_congeDataSet,
                                    Autre_congeDataSet.Autre_congeDataTable,
                                    Autre_congeDataSet.Autre_congeRow,
                                    Autre_congeCritere,
                                    Integer,
                                    Entreprise)

        ''' <summary>
        ''' Constructeur
        ''' </summary>
        Public Sub New(ByVal dossierID As Integer)
            ' This is the only constructor declared, so every instance carries a dossier id;
            ' ServiceBase stores it and later hands it to the Entreprise object it creates in BD.
            MyBase.New(dossierID)
        End Sub

        ''' <summary>
        ''' Insert a new element
        ''' </summary>
        Public Overrides Sub Insert(ByVal newElement As Autre_congeDataSet.Autre_congeRow)
            ' Using disposes the connection even when the procedure call throws; the explicit
            ' Close further down runs only when every step succeeded.
            Using _connection As SqlConnection = Me.Connexion
                _connection.Open()

                Using _cmd As New SqlCommand("dbo.AddAutre_conge", _connection)
                    With _cmd
                        .CommandType = CommandType.StoredProcedure

                        ' The typed row getters are read without null checks, so all four columns
                        ' must hold values; a typed DataSet row throws StrongTypingException when
                        ' a null column is read.
                        .Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = newElement.Groupe_avantage_id
                        .Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value = newElement.Sous_type_avntg_id
                        .Parameters.Add("@autre_conge_desc", SqlDbType.VarChar, 100).Value = newElement.Autre_conge_desc
                        .Parameters.Add("@autre_conge_nbr_jrs", SqlDbType.Decimal).Value = newElement.Autre_conge_nbr_jrs
                        ' ExecuteScalar returns the first column of the first row the procedure
                        ' sends back; DirectCast needs it to be a boxed Integer, so a DBNull or a
                        ' Decimal there throws InvalidCastException instead of setting the key.
                        newElement.Autre_conge_id = DirectCast(.ExecuteScalar, Integer) ' Killing two birds with one stone

                    End With
                End Using

                _connection.Close()
            End Using

        End Sub

        ''' <summary>
        ''' Obtain a data set of element using empty or complete criteria
        ''' </summary>
        Public Overrides Sub Fill(ByRef sourceDataset As Autre_congeDataSet, criteria As Autre_congeCritere)
            Using _connection As SqlConnection = Me.Connexion
                _connection.Open()

                Using _dataAdapter As New SqlDataAdapter("dbo.GetAutre_conge", _connection)
                    With _dataAdapter
                        .SelectCommand.CommandType = CommandType.StoredProcedure
                        ' Each unset criterion is sent as DBNull, so the procedure receives SQL
                        ' NULL for it; for example criteria holding only Autre_conge_id = 5 send 5
                        ' for that parameter and NULL for the other four.
                        .SelectCommand.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = If(criteria.Groupe_avantage_id.HasValue,
                                                                                                    criteria.Groupe_avantage_id.Value,
                                                                                                    DBNull.Value)
                        .SelectCommand.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value = If(criteria.Sous_type_avntg_id.HasValue,
                                                                                                    criteria.Sous_type_avntg_id.Value,
                                                                                                    DBNull.Value)
                        .SelectCommand.Parameters.Add("@autre_conge_id", SqlDbType.Int).Value = If(criteria.Autre_conge_id.HasValue,
                                                                                                    criteria.Autre_conge_id.Value,
                                                                                                    DBNull.Value)
                        ' Both Nothing and an empty string become NULL, so searching for an empty
                        ' description is the same as giving no description filter.
                        .SelectCommand.Parameters.Add("@autre_conge_desc", SqlDbType.VarChar, 100).Value = If(String.IsNullOrEmpty(criteria.Autre_conge_desc),
                                                                                                    DBNull.Value,
                                                                                                    criteria.Autre_conge_desc)
                        .SelectCommand.Parameters.Add("@autre_conge_nbr_jrs", SqlDbType.Decimal).Value = If(criteria.Autre_conge_nbr_jrs.HasValue,
                                                                                                    criteria.Autre_conge_nbr_jrs.Value,
                                                                                                    DBNull.Value)
                        ' Fill adds the returned rows to the table already in the dataset rather
                        ' than replacing it, so two calls on one dataset accumulate rows unless a
                        ' primary key lets the adapter match them.
                        .Fill(sourceDataset.Autre_conge)
                    End With
                End Using
                _connection.Close()
            End Using

            ' Only the default view is ordered by key; the rows inside the table keep their load
            ' order, and that table is what GetData returns.
            sourceDataset.Autre_conge.DefaultView.Sort = "Autre_conge_id ASC"
        End Sub

        ''' <summary>
        ''' Update the row
        ''' </summary>
        ''' <param name="updatedElement">The modified row</param>
        Public Overrides Sub Update(updatedElement As Autre_congeDataSet.Autre_congeRow)
            Using _connection As SqlConnection = Me.Connexion
                _connection.Open()

                Using _cmd As New SqlCommand("dbo.UpdateAutre_conge", _connection)
                    With _cmd
                        .CommandType = CommandType.StoredProcedure

                        .Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = updatedElement.Groupe_avantage_id
                        .Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value = updatedElement.Sous_type_avntg_id
                        ' Unlike Insert, Update also sends the key read from the row, next to the
                        ' same four value columns, which again must all be non-null.
                        .Parameters.Add("@autre_conge_id", SqlDbType.Int).Value = updatedElement.Autre_conge_id
                        .Parameters.Add("@autre_conge_desc", SqlDbType.VarChar, 100).Value = updatedElement.Autre_conge_desc
                        .Parameters.Add("@autre_conge_nbr_jrs", SqlDbType.Decimal).Value = updatedElement.Autre_conge_nbr_jrs
                        .ExecuteNonQuery()

                    End With
                End Using

                _connection.Close()
            End Using
        End Sub

        ''' <summary>
        ''' Delete a row
        ''' </summary>
        ''' <param name="elementKey">The ID of the row to delete</param>
        Public Overrides Sub Delete(elementKey As Integer)
            Using _connection As SqlConnection = Me.Connexion
                _connection.Open()

                Using _cmd As New SqlCommand("dbo.DeleteAutre_conge", _connection)
                    With _cmd
                        .CommandType = CommandType.StoredProcedure

                        ' The key is the only input, so a caller can delete without loading the
                        ' row first.
                        .Parameters.Add("@autre_conge_id", SqlDbType.Int).Value = elementKey
                        .ExecuteNonQuery()

                    End With
                End Using

                _connection.Close()
            End Using
        End Sub

    End Class

End Namespace
