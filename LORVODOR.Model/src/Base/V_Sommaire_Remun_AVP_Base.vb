' Runs dbo.GetV_Sommaire_Remun_AVP with one parameter per criteria field and loads the resulting
' rows into the dataset's V_Sommaire_Remun_AVP table. The connection comes from the inherited
' Connexion property and is opened before the adapter is built, so Fill does not depend on the
' adapter opening it. No default sort is set, so the table's view keeps the order in which the
' adapter added the rows.
Namespace Base
Public MustInherit Class V_Sommaire_Remun_AVP_Base
    Inherits ServiceBase(Of Data.Entites.V_Sommaire_Remun_AVPDataSet, Data.Entites.V_Sommaire_Remun_AVPDataSet.V_Sommaire_Remun_AVPDataTable, Data.Entites.V_Sommaire_Remun_AVPDataSet.V_Sommaire_Remun_AVPRow, Data.Entites.V_Sommaire_Remun_AVPCritere, Integer, BD.Entreprise)

    Public Sub New(dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

    Public Overrides Sub Fill(ByRef sourceDataset As Data.Entites.V_Sommaire_Remun_AVPDataSet, criteria As Data.Entites.V_Sommaire_Remun_AVPCritere)
        Using MaConn As SqlClient.SqlConnection = Connexion
            MaConn.Open()
            Using monAdapter As New SqlClient.SqlDataAdapter("dbo.GetV_Sommaire_Remun_AVP", MaConn)
                monAdapter.SelectCommand.CommandType = CommandType.StoredProcedure

                ' Ajout des parametres standards
                monAdapter.SelectCommand.Parameters.Add("@reforder", SqlDbType.Int).Value = If(criteria.Reforder.HasValue, criteria.Reforder.Value, DBNull.Value)
                ' An empty or Nothing Type_gen is sent as NULL. Any other text is capped at 50
                ' characters by the parameter size.
                monAdapter.SelectCommand.Parameters.Add("@type_gen", SqlDbType.VarChar, 50).Value = If(String.IsNullOrEmpty(criteria.Type_gen), DBNull.Value, criteria.Type_gen)

                ' No size is given here, so the parameter size follows the length of the text
                ' supplied.
                monAdapter.SelectCommand.Parameters.Add("@type_avantage_desc", System.Data.SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Type_avantage_desc), DBNull.Value, criteria.Type_avantage_desc)
                monAdapter.SelectCommand.Parameters.Add("@description", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Description), DBNull.Value, criteria.Description)
                monAdapter.SelectCommand.Parameters.Add("@grp_avntg_ss_t_avntg_Valeur", SqlDbType.Decimal).Value = If(criteria.Grp_avntg_ss_t_avntg_Valeur.HasValue, criteria.Grp_avntg_ss_t_avntg_Valeur.Value, DBNull.Value)
                monAdapter.SelectCommand.Parameters.Add("@grp_avntg_ss_t_avntg_TypeDonnee", SqlDbType.Int).Value = If(criteria.Grp_avntg_ss_t_avntg_TypeDonnee.HasValue, criteria.Grp_avntg_ss_t_avntg_TypeDonnee.Value, DBNull.Value)
                monAdapter.SelectCommand.Parameters.Add("@pourcentage", SqlDbType.Decimal).Value = If(criteria.Pourcentage.HasValue, criteria.Pourcentage.Value, DBNull.Value)
                ' Here Valeur is a nullable number sent as Decimal, not text.
                monAdapter.SelectCommand.Parameters.Add("@valeur", SqlDbType.Decimal).Value = If(criteria.Valeur.HasValue, criteria.Valeur.Value, DBNull.Value)
                monAdapter.SelectCommand.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = If(criteria.Groupe_avantage_id.HasValue, criteria.Groupe_avantage_id.Value, DBNull.Value)
                ' Remplit la table
                monAdapter.Fill(sourceDataset.V_Sommaire_Remun_AVP)
            End Using
            ' Close runs only when Fill returns normally. On an exception, the Using block still
            ' disposes the connection.
            MaConn.Close()
        End Using

    End Sub
End Class
End Namespace
