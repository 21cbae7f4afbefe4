' Reads rows from the stored procedure dbo.GetV_CategEvalJusti into a typed dataset and rejects
' every write. Fill turns each criterion into a procedure parameter and sends an unset one as SQL
' NULL. It then loads the V_CategEvalJusti table and orders that table's default view, while
' Insert, Update and Delete all throw NotSupportedException.
Imports LORVODOR.BD
Imports LORVODOR.Data.Entites
Imports System.Data.SqlClient
Imports LORVODOR.Data.Entites.V_CategEvalJustiDataSet

Namespace Base
    Partial Public MustInherit Class V_CategEvalJusti_Base
        Inherits ServiceBase(Of V_CategEvalJustiDataSet, V_CategEvalJustiDataTable, V_CategEvalJustiRow, V_CategEvalJustiCritere, Integer, Entreprise)

        Public Sub New(ByVal dossierID As Int32)
            MyBase.New(dossierID)
        End Sub

    ''' <summary>
    ''' Writes are refused outright, so Fill is the only way to use these rows.
    ''' </summary>
    Public Overloads Overrides Sub Insert(ByVal newElement As V_CategEvalJustiRow)
        Throw New NotSupportedException()
    End Sub

        ''' <summary>
        ''' Both sourceDataset and criteria must be non-null; the Using blocks release the
        ''' connection and the adapter even when the procedure call throws.
        ''' </summary>
        Public Overloads Overrides Sub Fill(ByRef sourceDataset As V_CategEvalJustiDataSet, _
                                            ByVal criteria As V_CategEvalJustiCritere)
            Using cnx As SqlConnection = Me.Connexion
                cnx.Open()
                Using da As New SqlDataAdapter("dbo.GetV_CategEvalJusti", cnx)
                    da.SelectCommand.CommandType = CommandType.StoredProcedure

                    ' An unset nullable criterion is sent as NULL, not zero: an unset Categ_num
                    ' reaches the procedure as NULL, while Categ_num = 0 is sent as 0.
                    da.SelectCommand.Parameters.Add("@categ_num", SqlDbType.Int).Value = If(criteria.Categ_num.HasValue, criteria.Categ_num.Value, DBNull.Value)
                    ' Nothing and an empty string are both sent as NULL, and a name longer than 75
                    ' characters is cut to 75 when sent.
                    da.SelectCommand.Parameters.Add("@categ_nom", SqlDbType.VarChar, 75).Value = If(String.IsNullOrEmpty(criteria.Categ_nom), DBNull.Value, criteria.Categ_nom)
                    da.SelectCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = If(criteria.Sous_dossierID.HasValue, criteria.Sous_dossierID.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = If(criteria.Categ_empl_ID.HasValue, criteria.Categ_empl_ID.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@criter_just_ID", SqlDbType.Int).Value = If(criteria.Criter_just_ID.HasValue, criteria.Criter_just_ID.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@evaluation_just_valeur", SqlDbType.Int).Value = If(criteria.Evaluation_just_valeur.HasValue, criteria.Evaluation_just_valeur.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@evaluation_just_texte", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Evaluation_just_texte), DBNull.Value, criteria.Evaluation_just_texte)
                    da.SelectCommand.Parameters.Add("@categ_decis_predomin", SqlDbType.Char, 1).Value = If(String.IsNullOrEmpty(criteria.Categ_decis_predomin), DBNull.Value, criteria.Categ_decis_predomin)

                    ' Rows are added to what the table already holds, so a second Fill on an
                    ' uncleared dataset keeps the earlier rows.
                    da.Fill(sourceDataset.V_CategEvalJusti)
                End Using
                cnx.Close()
            End Using

            ' Only the default view is ordered; the table's Rows collection keeps the order the
            ' procedure returned.
            sourceDataset.V_CategEvalJusti.DefaultView.Sort = "categ_empl_ID ASC"

        End Sub

    Public Overloads Overrides Sub Update(ByVal updatedElement As V_CategEvalJustiRow)
        Throw New NotSupportedException()
    End Sub

    Public Overrides Sub Delete(ByVal elementKey As Integer)
        Throw New NotSupportedException()
    End Sub

End Class
End Namespace
