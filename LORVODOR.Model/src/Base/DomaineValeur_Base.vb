' Reads and updates DomaineValeur rows, keyed by a string ID, through the GetDomaineValeur and
' UpdateDomaineValeur stored procedures, implementing Fill and Update from ServiceBase over the
' Main database class. Both methods open the connection from the inherited Connexion property, run
' one procedure and let Using dispose the connection. Fill turns each empty criterion into NULL
' and sorts the default view of the result by ID.
Imports System.Data.SqlClient
Imports LORVODOR.BD
Imports LORVODOR.Data.Entites
Imports LORVODOR.Utilitaires

Namespace Base

    Public MustInherit Class DomaineValeur_Base
        Inherits ServiceBase(Of DomaineValeurDataSet,
                                    DomaineValeurDataSet.DomaineValeurDataTable,
                                    DomaineValeurDataSet.DomaineValeurRow,
                                    DomaineValeurCritere,
                                    String,
                                    Main)

        ''' <summary>
        ''' No dossier id is passed, so DossierID stays 0 and the Main object built by BD receives
        ''' 0.
        ''' </summary>
        Public Sub New()
        End Sub

        Overrides Sub Fill(ByRef sourceDataset As DomaineValeurDataSet, criteria As DomaineValeurCritere)

            Using _connection As SqlConnection = Connexion
                _connection.Open()


                Using _dataAdapter As New SqlDataAdapter("dbo.GetDomaineValeur", _connection)

                    _dataAdapter.SelectCommand.CommandType = CommandType.StoredProcedure
                    ' Text criteria that are Nothing or empty go out as NULL; the ID parameter is
                    ' sized at 10 characters and Domaine at 25.
                    _dataAdapter.SelectCommand.Parameters.Add("@iD", SqlDbType.VarChar, 10).Value = If(String.IsNullOrEmpty(criteria.ID),
                                                                                 DBNull.Value,
                                                                                 criteria.ID)
                    _dataAdapter.SelectCommand.Parameters.Add("@domaine", SqlDbType.VarChar, 25).Value = If(String.IsNullOrEmpty(criteria.Domaine),
                                                                                 DBNull.Value,
                                                                                 criteria.Domaine)
                    ' No size is given for the message, so the parameter length is taken from the
                    ' value actually sent.
                    _dataAdapter.SelectCommand.Parameters.Add("@message", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Message),
                                                                                 DBNull.Value,
                                                                                 criteria.Message)
                    _dataAdapter.SelectCommand.Parameters.Add("@commentaireInterne", SqlDbType.VarChar, 255).Value = If(String.IsNullOrEmpty(criteria.CommentaireInterne),
                                                                                 DBNull.Value,
                                                                                 criteria.CommentaireInterne)

                    ' DateCreation is the only non-text filter, so HasValue rather than an
                    ' empty-string test decides whether it is sent or replaced by NULL.
                    _dataAdapter.SelectCommand.Parameters.Add("@dateCreation", SqlDbType.DateTime).Value = If(criteria.DateCreation.HasValue,
                                                                                 criteria.DateCreation.Value,
                                                                                 DBNull.Value)
                    _dataAdapter.Fill(sourceDataset.DomaineValeur)

                End Using

                _connection.Close()

            End Using

            ' Sorting affects only the default view; the table rows keep the order in which the
            ' adapter loaded them.
            sourceDataset.DomaineValeur.DefaultView.Sort = "ID ASC"

        End Sub

        ''' <summary>
        ''' Update the row
        ''' </summary>
        ''' <param name="updatedElement">The modified row</param>
        Public Overrides Sub Update(updatedElement As DomaineValeurDataSet.DomaineValeurRow)
            Using _connection As SqlConnection = Me.Connexion
                _connection.Open()

                Using _cmd As New SqlCommand("dbo.UpdateDomaineValeur", _connection)

                    With _cmd
                        .CommandType = CommandType.StoredProcedure
                        .Parameters.Add("@iD", SqlDbType.VarChar, 10).Value = updatedElement.ID
                        .Parameters.Add("@domaine", SqlDbType.VarChar, 25).Value = updatedElement.Domaine
                        .Parameters.Add("@message", SqlDbType.VarChar).Value = updatedElement.Message
                        ' CommentaireInterne is tested with its Is...Null method first because the
                        ' typed getter throws on a null value, which lets a row without a comment
                        ' be saved.
                        .Parameters.Add("@commentaireInterne", SqlDbType.VarChar, 255).Value = If(updatedElement.IsCommentaireInterneNull,
                                                                                 DBNull.Value,
                                                                                 updatedElement.CommentaireInterne)

                        ' DateCreation is read unchecked, so the row must carry a creation date or
                        ' the typed getter throws before the procedure runs.
                        .Parameters.Add("@dateCreation", SqlDbType.DateTime).Value = updatedElement.DateCreation
                        .ExecuteNonQuery()

                    End With
                End Using
                _connection.Close()
            End Using
        End Sub

    End Class

End Namespace
