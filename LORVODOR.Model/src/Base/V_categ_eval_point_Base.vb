' Loads rows from the stored procedure dbo.GetV_categ_eval_point into the V_categ_eval_point table
' of a typed DataSet, and rejects every write. Like the payment-calculation service, it builds on
' ServiceBase with an Integer key and uses the inherited Connexion member. Fill sends one
' parameter per criteria field, with any unset field sent as NULL. It then sorts the default view
' by categ_empl_ID.
Imports System.Data.SqlClient

Imports LORVODOR.BD

Imports LORVODOR.Data.Entites

Imports LORVODOR.Utilitaires

Namespace Base

    ''' <summary>
    ''' Offre des services pour la gestion de la classe V_categ_eval_point
    ''' </summary>
    Public MustInherit Class V_categ_eval_point_Base

        Inherits ServiceBase(Of V_categ_eval_pointDataSet, V_categ_eval_pointDataSet.V_categ_eval_pointDataTable, V_categ_eval_pointDataSet.V_categ_eval_pointRow, V_categ_eval_pointCritere, Integer, Entreprise)

        ''' <summary>
        ''' Initialise une nouvelle instance de la classe <see cref="V_categ_eval_point_Base"/>.
        ''' </summary>
        ''' <param name="dossierID">Dossier de l'entreprise</param>
        Public Sub New(ByVal dossierID As Integer)
            ' Only forwards dossierID to ServiceBase; the connection Fill uses comes from that
            ' base.
            MyBase.New(dossierID)
        End Sub

        ''' <summary>
        ''' Non supporté pour la présente entité.
        ''' </summary>
        Public Overrides Sub Delete(ByVal elementKey As Integer)
            ' Throws for any key, so this entity is read-only through this service.
            Throw New NotSupportedException()
        End Sub

        ''' <summary>
        ''' Rempli un DataSet à partir des éléments répondant aux critères spécifiés.
        ''' </summary>
        ''' <param name="sourceDataset">DataSet à remplir.</param>
        ''' <param name="criteria">Critères requis.</param>
        Public Overrides Sub Fill(ByRef sourceDataset As V_categ_eval_pointDataSet,
                                  ByVal criteria As V_categ_eval_pointCritere)

            ' The Using block disposes the inherited connection even when Fill throws. The Open
            ' just below keeps it open for the adapter.
            Using connection As SqlConnection = Me.Connexion

                connection.Open()

                Using adapter As New SqlDataAdapter("dbo.GetV_categ_eval_point", connection)

                    adapter.SelectCommand.CommandType = CommandType.StoredProcedure
                    ' A criteria object that is Nothing fails on this first property access.
                    ' Numeric fields become NULL only when they are Nothing, so 0 is sent as 0.
                    adapter.SelectCommand.Parameters.Add("@categ_num", SqlDbType.Int).Value = If(criteria.Categ_num Is Nothing, DBNull.Value, criteria.Categ_num)
                    ' An empty or missing name is sent as NULL, and the cast to Object lets If
                    ' pair the string with DBNull.Value.
                    adapter.SelectCommand.Parameters.Add("@categ_nom", SqlDbType.VarChar, 75).Value = If(String.IsNullOrEmpty(criteria.Categ_nom), DBNull.Value, CType(criteria.Categ_nom, Object))
                    adapter.SelectCommand.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = If(criteria.Categ_empl_ID Is Nothing, DBNull.Value, criteria.Categ_empl_ID)
                    adapter.SelectCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = If(criteria.Sous_dossierID Is Nothing, DBNull.Value, criteria.Sous_dossierID)
                    ' The eleven criteria from formation through total_pointage are all nullable
                    ' Integer fields sent as Int. Each one is independent, and no check ties
                    ' total_pointage to the others.
                    adapter.SelectCommand.Parameters.Add("@formation", SqlDbType.Int).Value = If(criteria.Formation Is Nothing, DBNull.Value, criteria.Formation)
                    adapter.SelectCommand.Parameters.Add("@experience", SqlDbType.Int).Value = If(criteria.Experience Is Nothing, DBNull.Value, criteria.Experience)
                    adapter.SelectCommand.Parameters.Add("@dexterite", SqlDbType.Int).Value = If(criteria.Dexterite Is Nothing, DBNull.Value, criteria.Dexterite)
                    adapter.SelectCommand.Parameters.Add("@imputabilite", SqlDbType.Int).Value = If(criteria.Imputabilite Is Nothing, DBNull.Value, criteria.Imputabilite)
                    adapter.SelectCommand.Parameters.Add("@communications", SqlDbType.Int).Value = If(criteria.Communications Is Nothing, DBNull.Value, criteria.Communications)
                    adapter.SelectCommand.Parameters.Add("@supervision", SqlDbType.Int).Value = If(criteria.Supervision Is Nothing, DBNull.Value, criteria.Supervision)
                    adapter.SelectCommand.Parameters.Add("@effortIntellectuel", SqlDbType.Int).Value = If(criteria.EffortIntellectuel Is Nothing, DBNull.Value, criteria.EffortIntellectuel)
                    adapter.SelectCommand.Parameters.Add("@concentration", SqlDbType.Int).Value = If(criteria.Concentration Is Nothing, DBNull.Value, criteria.Concentration)
                    adapter.SelectCommand.Parameters.Add("@effortPhysique", SqlDbType.Int).Value = If(criteria.EffortPhysique Is Nothing, DBNull.Value, criteria.EffortPhysique)
                    adapter.SelectCommand.Parameters.Add("@inconvenients", SqlDbType.Int).Value = If(criteria.Inconvenients Is Nothing, DBNull.Value, criteria.Inconvenients)
                    adapter.SelectCommand.Parameters.Add("@total_pointage", SqlDbType.Int).Value = If(criteria.Total_pointage Is Nothing, DBNull.Value, criteria.Total_pointage)

                    ' Adds the returned rows to the caller's existing table in place; ByRef is not
                    ' used to swap the DataSet.
                    adapter.Fill(sourceDataset.V_categ_eval_point)

                End Using

                connection.Close()

            End Using

            ' Sets the sort on DefaultView only, so bound views list rows by ascending
            ' categ_empl_ID, while the table's Rows collection keeps the order the rows were
            ' loaded in.
            sourceDataset.V_categ_eval_point.DefaultView.Sort = "categ_empl_ID ASC"

        End Sub

        ''' <summary>
        ''' Non supporté pour la présente entité.
        ''' </summary>
        Public Overrides Sub Insert(ByVal newElement As V_categ_eval_pointDataSet.V_categ_eval_pointRow)
            ' Inserting is refused, so locally added rows can't be saved through this service.
            Throw New NotSupportedException()
        End Sub

        ''' <summary>
        ''' Non supporté pour la présente entité.
        ''' </summary>
        Public Overrides Sub Update(ByVal updatedElement As V_categ_eval_pointDataSet.V_categ_eval_pointRow)
            ' Updating is refused for any row, so changes to filled rows stay local.
            Throw New NotSupportedException()
        End Sub

    End Class

End Namespace
