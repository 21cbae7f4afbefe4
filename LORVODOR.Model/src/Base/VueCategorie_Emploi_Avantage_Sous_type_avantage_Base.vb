' Exposes a read-only query over the vueCategorie_Emploi_Avantage_Sous_type_avantage result set.
' Fill runs dbo.GetvueCategorie_Emploi_Avantage_Sous_type_avantage with thirteen optional filters
' and sorts the default view by categ_empl_ID. Insert, Update and Delete throw
' NotSupportedException. No Imports covers LORVODOR.Data.Entites in this file, so the dataset,
' table, row and criteria types are written with their full namespace.
Imports System.Data.SqlClient
Imports LORVODOR.BD

Namespace Base
Public MustInherit Class VueCategorie_Emploi_Avantage_Sous_type_avantage_Base
    Inherits ServiceBase(Of LORVODOR.Data.Entites.VueCategorie_Emploi_Avantage_Sous_type_avantageDataSet, LORVODOR.Data.Entites.VueCategorie_Emploi_Avantage_Sous_type_avantageDataSet.vueCategorie_Emploi_Avantage_Sous_type_avantageDataTable, LORVODOR.Data.Entites.VueCategorie_Emploi_Avantage_Sous_type_avantageDataSet.vueCategorie_Emploi_Avantage_Sous_type_avantageRow, LORVODOR.Data.Entites.vueCategorie_Emploi_Avantage_Sous_type_avantageCritere, Integer, LORVODOR.BD.Entreprise)

    Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

    Public Overrides Sub Insert(ByVal newElement As LORVODOR.Data.Entites.VueCategorie_Emploi_Avantage_Sous_type_avantageDataSet.vueCategorie_Emploi_Avantage_Sous_type_avantageRow)
        ' Any attempt to add a row fails immediately, before a connection is opened.
        Throw New NotSupportedException()
    End Sub

    ''' <summary>
    ''' Every criterion is optional. Nothing, or an empty string for the three text fields, is sent
    ''' as SQL NULL, so a criteria object with nothing set sends thirteen NULLs to the procedure.
    ''' </summary>
    Public Overrides Sub Fill(ByRef sourceDataset As LORVODOR.Data.Entites.VueCategorie_Emploi_Avantage_Sous_type_avantageDataSet, ByVal criteria As LORVODOR.Data.Entites.vueCategorie_Emploi_Avantage_Sous_type_avantageCritere)
        Using cnn = Connexion
            cnn.Open()
            Using cmd As New SqlDataAdapter("dbo.GetvueCategorie_Emploi_Avantage_Sous_type_avantage", cnn)
                cmd.SelectCommand.CommandType = CommandType.StoredProcedure
                cmd.SelectCommand.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value =
                        If(criteria.Sous_type_avntg_id Is Nothing, DBNull.Value, CType(criteria.Sous_type_avntg_id, Object))
                cmd.SelectCommand.Parameters.Add("@type_avantage_id", SqlDbType.Int).Value =
                        If(criteria.Type_avantage_id Is Nothing, DBNull.Value, CType(criteria.Type_avantage_id, Object))
                ' The text filters are unsized VarChar, so each parameter's length is taken from
                ' the string passed rather than capped.
                cmd.SelectCommand.Parameters.Add("@sous_type_avntg_desc", SqlDbType.VarChar).Value =
                        If(String.IsNullOrEmpty(criteria.Sous_type_avntg_desc), DBNull.Value, CType(criteria.Sous_type_avntg_desc, Object))
                cmd.SelectCommand.Parameters.Add("@type_avntg_type_donne", SqlDbType.Int).Value =
                        If(criteria.Type_avntg_type_donne Is Nothing, DBNull.Value, CType(criteria.Type_avntg_type_donne, Object))
                cmd.SelectCommand.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value =
                        If(criteria.Categ_empl_ID Is Nothing, DBNull.Value, CType(criteria.Categ_empl_ID, Object))
                cmd.SelectCommand.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value =
                        If(criteria.Groupe_avantage_id Is Nothing, DBNull.Value, CType(criteria.Groupe_avantage_id, Object))
                cmd.SelectCommand.Parameters.Add("@typeDonnee", SqlDbType.Int).Value =
                        If(criteria.TypeDonnee Is Nothing, DBNull.Value, CType(criteria.TypeDonnee, Object))
                cmd.SelectCommand.Parameters.Add("@valeur", SqlDbType.Decimal).Value =
                        If(criteria.Valeur Is Nothing, DBNull.Value, CType(criteria.Valeur, Object))
                cmd.SelectCommand.Parameters.Add("@descrip", SqlDbType.VarChar).Value =
                        If(String.IsNullOrEmpty(criteria.Descrip), DBNull.Value, CType(criteria.Descrip, Object))
                cmd.SelectCommand.Parameters.Add("@justification", SqlDbType.VarChar).Value =
                        If(String.IsNullOrEmpty(criteria.Justification), DBNull.Value, CType(criteria.Justification, Object))
                cmd.SelectCommand.Parameters.Add("@categ_taux_horaire", SqlDbType.Decimal).Value =
                        If(criteria.Categ_taux_horaire Is Nothing, DBNull.Value, CType(criteria.Categ_taux_horaire, Object))
                cmd.SelectCommand.Parameters.Add("@isSous_type_avantageAutre", SqlDbType.Int).Value =
                        If(criteria.IsSous_type_avantageAutre Is Nothing, DBNull.Value, CType(criteria.IsSous_type_avantageAutre, Object))
                cmd.SelectCommand.Parameters.Add("@isGroupeAvantage", SqlDbType.Int).Value =
                        If(criteria.IsGroupeAvantage Is Nothing, DBNull.Value, CType(criteria.IsGroupeAvantage, Object))

                ' Rows are added to the caller's table. The sort set afterwards orders only
                ' DefaultView, so categ_empl_ID values fetched as 12, 4, 8 read 4, 8, 12 through
                ' it while the table keeps fetch order.
                cmd.Fill(sourceDataset.vueCategorie_Emploi_Avantage_Sous_type_avantage)
            End Using
            cnn.Close()
        End Using
        'Valeur de tri par défaut 
        sourceDataset.vueCategorie_Emploi_Avantage_Sous_type_avantage.DefaultView.Sort = "categ_empl_ID ASC"
    End Sub

    Public Overrides Sub Update(ByVal updatedElement As LORVODOR.Data.Entites.VueCategorie_Emploi_Avantage_Sous_type_avantageDataSet.vueCategorie_Emploi_Avantage_Sous_type_avantageRow)
        ' Updates fail immediately as well. Fill is the only override here that reaches the
        ' database.
        Throw New NotSupportedException()
    End Sub

    Public Overrides Sub Delete(ByVal elementKey As Integer)
        ' Delete keeps the Integer key signature of the other services but always throws, so
        ' callers cannot remove rows through this class.
        Throw New NotSupportedException()
    End Sub
End Class
End Namespace
