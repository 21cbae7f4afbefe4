' Runs the stored procedure dbo.GetvueCategorieEmplois_Evaluation_JustificationCrossTab and loads
' its rows into the typed dataset's cross-tab table, then sorts that table's default view by
' categ_num. The criteria object supplies one optional filter per procedure parameter, and any
' unset value is sent as DBNull. Fill is the only working operation, because Insert, Update and
' Delete all throw NotSupportedException, so callers can read through this service but never
' write. The connection comes from the inherited Connexion member, and the dossier ID is only
' passed on to ServiceBase.
Imports LORVODOR.Data.Entites
Imports LORVODOR.BD
Imports LORVODOR.Utilitaires

Namespace Base

    ''' <summary>
    ''' The generic arguments fix the dataset, table, row and criteria types that Fill and the
    ''' throwing members use, and make Integer the key type taken by Delete.
    ''' </summary>
    Public MustInherit Class VueCategorieEmplois_Evaluation_JustificationCrossTab_Base
        Inherits ServiceBase(Of VueCategorieEmplois_Evaluation_JustificationCrossTabDataSet, VueCategorieEmplois_Evaluation_JustificationCrossTabDataSet.vueCategorieEmplois_Evaluation_JustificationCrossTabDataTable, VueCategorieEmplois_Evaluation_JustificationCrossTabDataSet.vueCategorieEmplois_Evaluation_JustificationCrossTabRow, vueCategorieEmplois_Evaluation_JustificationCrossTabCritere, Integer, Entreprise)

        ''' <summary>
        ''' The dossier ID is passed to the base constructor unchanged. No check is made on it here.
        ''' </summary>
        Public Sub New(dossierID As Integer)
            MyBase.New(dossierID)
        End Sub

        ''' <summary>
        ''' Rows cannot be added through this service, and any call fails at once.
        ''' </summary>
        Public Overrides Sub Insert(newElement As VueCategorieEmplois_Evaluation_JustificationCrossTabDataSet.vueCategorieEmplois_Evaluation_JustificationCrossTabRow)
            Throw New NotSupportedException
        End Sub

        ''' <summary>
        ''' Both arguments must be non-Nothing, because every criteria property is read and the
        ''' dataset's table is filled directly. The method leaves the dataset reference as it is and
        ''' only adds rows to the table inside it.
        ''' </summary>
        Public Overrides Sub Fill(ByRef sourceDataset As VueCategorieEmplois_Evaluation_JustificationCrossTabDataSet, criteria As vueCategorieEmplois_Evaluation_JustificationCrossTabCritere)

            Using connection = Me.Connexion

                ' Because the connection is opened first, the adapter's Fill leaves it open and
                ' does not open and close it by itself. Both Using blocks release the adapter and
                ' the connection even if the query throws.
                connection.Open()

                Using adapter As New SqlClient.SqlDataAdapter("dbo.GetvueCategorieEmplois_Evaluation_JustificationCrossTab", connection)

                    ' With StoredProcedure, SqlClient binds parameters by name, so each name added
                    ' below must match a parameter declared by the procedure, while the order of
                    ' the Add calls does not matter.
                    adapter.SelectCommand.CommandType = CommandType.StoredProcedure

                    ' A nullable criterion sends its value when it is set and DBNull when it is
                    ' not. For example, Sous_dossierID = 12 sends 12, while an unset
                    ' Sous_dossierID sends NULL, and the procedure decides what NULL means.
                    adapter.SelectCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = If(criteria.Sous_dossierID.HasValue, criteria.Sous_dossierID.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = If(criteria.Categ_empl_ID.HasValue, criteria.Categ_empl_ID.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@categ_num", SqlDbType.Int).Value = If(criteria.Categ_num.HasValue, criteria.Categ_num.Value, DBNull.Value)
                    ' Nothing and an empty string both become DBNull, so an empty name cannot be
                    ' sent as a filter value. A name longer than the declared 75 characters is
                    ' truncated to that size.
                    adapter.SelectCommand.Parameters.Add("@categ_nom", SqlDbType.VarChar, 75).Value = If(String.IsNullOrEmpty(criteria.Categ_nom), DBNull.Value, criteria.Categ_nom)
                    adapter.SelectCommand.Parameters.Add("@categ_decis_predomin", SqlDbType.Char, 1).Value = If(String.IsNullOrEmpty(criteria.Categ_decis_predomin), DBNull.Value, criteria.Categ_decis_predomin)
                    ' The ten integer parameters from here to the end follow the same rule as the
                    ' IDs, with one optional value each.
                    adapter.SelectCommand.Parameters.Add("@formation", SqlDbType.Int).Value = If(criteria.Formation.HasValue, criteria.Formation.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@experience", SqlDbType.Int).Value = If(criteria.Experience.HasValue, criteria.Experience.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@dexteriteetcoordination", SqlDbType.Int).Value = If(criteria.Dexteriteetcoordination.HasValue, criteria.Dexteriteetcoordination.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@imputabilite", SqlDbType.Int).Value = If(criteria.Imputabilite.HasValue, criteria.Imputabilite.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@communications", SqlDbType.Int).Value = If(criteria.Communications.HasValue, criteria.Communications.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@supervision", SqlDbType.Int).Value = If(criteria.Supervision.HasValue, criteria.Supervision.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@effortintellectuel", SqlDbType.Int).Value = If(criteria.Effortintellectuel.HasValue, criteria.Effortintellectuel.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@concentrationetattentionsensorielle", SqlDbType.Int).Value = If(criteria.Concentrationetattentionsensorielle.HasValue, criteria.Concentrationetattentionsensorielle.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@effortphysique", SqlDbType.Int).Value = If(criteria.Effortphysique.HasValue, criteria.Effortphysique.Value, DBNull.Value)
                    adapter.SelectCommand.Parameters.Add("@inconvenientsetrisques", SqlDbType.Int).Value = If(criteria.Inconvenientsetrisques.HasValue, criteria.Inconvenientsetrisques.Value, DBNull.Value)

                    ' Fill appends to the table already in the dataset and does not clear rows
                    ' loaded by an earlier call.
                    adapter.Fill(sourceDataset.vueCategorieEmplois_Evaluation_JustificationCrossTab)

                End Using

                connection.Close()

            End Using

            ' The sort applies only to DefaultView and to anything bound to it. The Rows
            ' collection keeps the order in which the procedure returned the rows, and the sort
            ' string must name a column of the table.
            sourceDataset.vueCategorieEmplois_Evaluation_JustificationCrossTab.DefaultView.Sort = "categ_num ASC"

        End Sub

        ''' <summary>
        ''' The view cannot be changed through this service, and any call fails at once.
        ''' </summary>
        Public Overrides Sub Update(updatedElement As VueCategorieEmplois_Evaluation_JustificationCrossTabDataSet.vueCategorieEmplois_Evaluation_JustificationCrossTabRow)
            Throw New NotSupportedException
        End Sub

        ''' <summary>
        ''' The Integer key type comes from the class's generic arguments, but deletion is not
        ''' allowed and any call fails at once.
        ''' </summary>
        Public Overrides Sub Delete(elementKey As Integer)
            Throw New NotSupportedException
        End Sub

    End Class

End Namespace
