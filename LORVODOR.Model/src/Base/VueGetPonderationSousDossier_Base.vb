' Fetches rows from dbo.GetvueGetPonderationSousDossier into the typed dataset's table, optionally
' filtered by sub-dossier, justification criterion, factor titles, weighting values and a maximum,
' and then orders the default view by Sous_DossierID. Criteria without a value are passed as
' DBNull. Fill opens the inherited connection, binds the parameters and runs the adapter, while
' Insert, Update and Delete each reject the call with NotSupportedException.
Imports LORVODOR.Data.Entites
Imports LORVODOR.BD
Imports LORVODOR.Utilitaires

Namespace Base

    ''' <summary>
    ''' This abstract read-only service takes its dataset, table, row and criteria types, and its
    ''' Integer key, from the ServiceBase generic arguments.
    ''' </summary>
    Public MustInherit Class VueGetPonderationSousDossier_Base
        Inherits ServiceBase(Of VueGetPonderationSousDossierDataSet, VueGetPonderationSousDossierDataSet.vueGetPonderationSousDossierDataTable, VueGetPonderationSousDossierDataSet.vueGetPonderationSousDossierRow, vueGetPonderationSousDossierCritere, Integer, Entreprise)

        ''' <summary>
        ''' The dossier ID is forwarded to the base class with no other setup.
        ''' </summary>
        Public Sub New(dossierID As Integer)
            MyBase.New(dossierID)
        End Sub

        Public Overrides Sub Insert(newElement As VueGetPonderationSousDossierDataSet.vueGetPonderationSousDossierRow)
            Throw New NotSupportedException
        End Sub

        ''' <summary>
        ''' The criteria and sourceDataset arguments must not be Nothing, because every criteria
        ''' property is read and the dataset's table receives the rows.
        ''' </summary>
        Public Overrides Sub Fill(ByRef sourceDataset As VueGetPonderationSousDossierDataSet, criteria As vueGetPonderationSousDossierCritere)

            Using connection = Me.Connexion

                ' Opening the connection before Fill means the adapter leaves it as it finds it.
                ' The surrounding Using blocks release it even on error.
                connection.Open()

                Using adapter As New SqlClient.SqlDataAdapter("dbo.GetvueGetPonderationSousDossier", connection)

                    adapter.SelectCommand.CommandType = CommandType.StoredProcedure

                    ' The nullable ID criteria send their value when set and DBNull otherwise. For
                    ' example, Sous_DossierID = 3 sends 3, while Nothing sends NULL.
                    adapter.SelectCommand.Parameters.Add("@sous_DossierID", SqlDbType.Int).Value = If(criteria.Sous_DossierID.HasValue, criteria.Sous_DossierID.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@critereJustificationID", SqlDbType.Int).Value = If(criteria.CritereJustificationID.HasValue, criteria.CritereJustificationID.Value, DBNull.Value)
                    ' The two title filters are limited to 25 and 40 characters, and longer text
                    ' is truncated to those sizes. Nothing and an empty string both send DBNull.
                    adapter.SelectCommand.Parameters.Add("@criter_titre_facteur", SqlDbType.VarChar, 25).Value = If(String.IsNullOrEmpty(criteria.Criter_titre_facteur), DBNull.Value, criteria.Criter_titre_facteur)
                    adapter.SelectCommand.Parameters.Add("@criter_titre_sous_facteur", SqlDbType.VarChar, 40).Value = If(String.IsNullOrEmpty(criteria.Criter_titre_sous_facteur), DBNull.Value, criteria.Criter_titre_sous_facteur)
                    adapter.SelectCommand.Parameters.Add("@ponderation_valeur", SqlDbType.Int).Value = If(criteria.Ponderation_valeur.HasValue, criteria.Ponderation_valeur.Value, DBNull.Value)
                    ' The seven numbered weighting values are independent optional integers, so
                    ' any subset can be set and the others go as NULL.
                    adapter.SelectCommand.Parameters.Add("@ponderation_1", SqlDbType.Int).Value = If(criteria.Ponderation_1.HasValue, criteria.Ponderation_1.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@ponderation_2", SqlDbType.Int).Value = If(criteria.Ponderation_2.HasValue, criteria.Ponderation_2.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@ponderation_3", SqlDbType.Int).Value = If(criteria.Ponderation_3.HasValue, criteria.Ponderation_3.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@ponderation_4", SqlDbType.Int).Value = If(criteria.Ponderation_4.HasValue, criteria.Ponderation_4.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@ponderation_5", SqlDbType.Int).Value = If(criteria.Ponderation_5.HasValue, criteria.Ponderation_5.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@ponderation_6", SqlDbType.Int).Value = If(criteria.Ponderation_6.HasValue, criteria.Ponderation_6.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@ponderation_7", SqlDbType.Int).Value = If(criteria.Ponderation_7.HasValue, criteria.Ponderation_7.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@maximum", SqlDbType.Int).Value = If(criteria.Maximum.HasValue, criteria.Maximum.Value, DBNull.Value)

                    ' Rows are added to the existing table without clearing earlier results.
                    adapter.Fill(sourceDataset.vueGetPonderationSousDossier)

                End Using

                connection.Close()

            End Using

            ' Only DefaultView is sorted, and the Rows collection keeps the order in which the
            ' procedure returned the rows.
            sourceDataset.vueGetPonderationSousDossier.DefaultView.Sort = "Sous_DossierID ASC"

        End Sub

        ''' <summary>
        ''' Updates are not supported, and any call fails at once.
        ''' </summary>
        Public Overrides Sub Update(updatedElement As VueGetPonderationSousDossierDataSet.vueGetPonderationSousDossierRow)
            Throw New NotSupportedException
        End Sub

        ''' <summary>
        ''' Deletion is not supported, and any call fails at once.
        ''' </summary>
        Public Overrides Sub Delete(elementKey As Integer)
            Throw New NotSupportedException
        End Sub

    End Class

End Namespace
