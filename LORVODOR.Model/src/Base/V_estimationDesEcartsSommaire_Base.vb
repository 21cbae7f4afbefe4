' Loads rows from the stored procedure rpt.GetV_estimationDesEcartsSommaire into the dataset's
' V_estimationDesEcartsSommaire table. Fill turns each optional criterion into a named procedure
' parameter and runs the procedure through a SqlDataAdapter on the connection that ServiceBase
' supplies. Once the connection block ends, it orders the table's default view by categ_num. The
' class is abstract, so it is used through a derived service.
Imports LORVODOR.BD
Imports LORVODOR.Utilitaires


Namespace Base

''' <summary>
''' ServiceBase is closed over this view's dataset, table, row and criteria types, with Integer and
''' Entreprise as its last two type arguments. This class adds only the constructor and the Fill
''' override.
''' </summary>
Public MustInherit Class V_estimationDesEcartsSommaire_Base
    Inherits ServiceBase(Of LORVODOR.Data.Entites.V_estimationDesEcartsSommaireDataSet, Data.Entites.V_estimationDesEcartsSommaireDataSet.V_estimationDesEcartsSommaireDataTable, LORVODOR.Data.Entites.V_estimationDesEcartsSommaireDataSet.V_estimationDesEcartsSommaireRow, LORVODOR.Data.Entites.V_estimationDesEcartsSommaireCritere, Integer, Entreprise)

#Region "Methodes Base"
    ''' <summary>
    ''' Passes dossierID unchanged to ServiceBase; nothing else is set up here.
    ''' </summary>
    Public Sub New(dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

    ''' <summary>
    ''' criteria must not be Nothing, since every parameter line reads one of its properties. The
    ''' dataset is filled in place, and the ByRef reference is never reassigned. Rows already in the
    ''' table are not cleared first, so a second call adds to them, or refreshes them where the
    ''' table has a primary key.
    ''' </summary>
    Public Overrides Sub Fill(ByRef sourceDataset As LORVODOR.Data.Entites.V_estimationDesEcartsSommaireDataSet, ByVal criteria As LORVODOR.Data.Entites.V_estimationDesEcartsSommaireCritere)
        Using oConnection = Me.Connexion
            ' The connection is opened explicitly. A SqlDataAdapter given an already open
            ' connection leaves it open, so the Close below and the Using block decide when it
            ' ends.
            oConnection.Open()
            Using adapter = New SqlClient.SqlDataAdapter("rpt.GetV_estimationDesEcartsSommaire", oConnection)
                ' Without StoredProcedure, the procedure name would be run as plain command text
                ' instead of as a call that binds the named parameters below.
                adapter.SelectCommand.CommandType = CommandType.StoredProcedure

                ' Every parameter follows one rule. A Nullable with no value, or a string that is
                ' Nothing or empty, is sent as DBNull; anything else is sent as its value. An
                ' empty string and a missing one therefore reach the procedure identically, and
                ' the procedure alone decides what NULL means. Names must match the procedure's
                ' parameters exactly.
                adapter.SelectCommand.Parameters.Add("@dossiersID", SqlDbType.Int).Value = If(criteria.DossiersID.HasValue, criteria.DossiersID.Value, DBNull.Value)
                ' Size 75 caps what is transmitted, so an 80-character company name reaches the
                ' server as its first 75 characters.
                adapter.SelectCommand.Parameters.Add("@doss_nom_entreprise", SqlDbType.VarChar, 75).Value = If(String.IsNullOrEmpty(criteria.Doss_nom_entreprise), DBNull.Value, criteria.Doss_nom_entreprise)
                adapter.SelectCommand.Parameters.Add("@doss_nom_groupe", SqlDbType.VarChar, 75).Value = If(String.IsNullOrEmpty(criteria.Doss_nom_groupe), DBNull.Value, criteria.Doss_nom_groupe)
                adapter.SelectCommand.Parameters.Add("@sdoss_date_delai_real", SqlDbType.DateTime).Value = If(criteria.Sdoss_date_delai_real.HasValue, criteria.Sdoss_date_delai_real.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@sdoss_date_effective", SqlDbType.DateTime).Value = If(criteria.Sdoss_date_effective.HasValue, criteria.Sdoss_date_effective.Value, DBNull.Value)
                ' Size 6 applies here, so a 9-character type code would be sent cut to 6
                ' characters.
                adapter.SelectCommand.Parameters.Add("@sdoss_type", SqlDbType.VarChar, 6).Value = If(String.IsNullOrEmpty(criteria.Sdoss_type), DBNull.Value, criteria.Sdoss_type)
                ' No size is given, so the parameter length follows the value passed.
                adapter.SelectCommand.Parameters.Add("@sdoss_type_desc", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Sdoss_type_desc), DBNull.Value, criteria.Sdoss_type_desc)
                adapter.SelectCommand.Parameters.Add("@sdoss_taille_entreprise", SqlDbType.Int).Value = If(criteria.Sdoss_taille_entreprise.HasValue, criteria.Sdoss_taille_entreprise.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@sdoss_taille_entreprise_desc", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Sdoss_taille_entreprise_desc), DBNull.Value, criteria.Sdoss_taille_entreprise_desc)
                adapter.SelectCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = If(criteria.Sous_dossierID.HasValue, criteria.Sous_dossierID.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@expr1", SqlDbType.Int).Value = If(criteria.Expr1.HasValue, criteria.Expr1.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = If(criteria.Categ_empl_ID.HasValue, criteria.Categ_empl_ID.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@categ_num", SqlDbType.Int).Value = If(criteria.Categ_num.HasValue, criteria.Categ_num.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@categ_nom", SqlDbType.VarChar, 75).Value = If(String.IsNullOrEmpty(criteria.Categ_nom), DBNull.Value, criteria.Categ_nom)
                adapter.SelectCommand.Parameters.Add("@categ_valeur_pontg", SqlDbType.Int).Value = If(criteria.Categ_valeur_pontg.HasValue, criteria.Categ_valeur_pontg.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@categ_choix_mod_ind", SqlDbType.Int).Value = If(criteria.Categ_choix_mod_ind.HasValue, criteria.Categ_choix_mod_ind.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@categ_taux_horaire", SqlDbType.Decimal).Value = If(criteria.Categ_taux_horaire.HasValue, criteria.Categ_taux_horaire.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@renum_glob", SqlDbType.Decimal).Value = If(criteria.Renum_glob.HasValue, criteria.Renum_glob.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@methd_globl_taux_calcl", SqlDbType.Float).Value = If(criteria.Methd_globl_taux_calcl.HasValue, criteria.Methd_globl_taux_calcl.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@ecart_methd_globl", SqlDbType.Float).Value = If(criteria.Ecart_methd_globl.HasValue, criteria.Ecart_methd_globl.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@paire", SqlDbType.Float).Value = If(criteria.Paire.HasValue, criteria.Paire.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@ecart_methd_inv_paire", SqlDbType.Float).Value = If(criteria.Ecart_methd_inv_paire.HasValue, criteria.Ecart_methd_inv_paire.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@m_ind_point", SqlDbType.Float).Value = If(criteria.M_ind_point.HasValue, criteria.M_ind_point.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@ecart_methd_inv_valPoint", SqlDbType.Float).Value = If(criteria.Ecart_methd_inv_valPoint.HasValue, criteria.Ecart_methd_inv_valPoint.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@regle_trois", SqlDbType.Float).Value = If(criteria.Regle_trois.HasValue, criteria.Regle_trois.Value, DBNull.Value)
                adapter.SelectCommand.Parameters.Add("@ecart_methd_inv_RegTrois", SqlDbType.Float).Value = If(criteria.Ecart_methd_inv_RegTrois.HasValue, criteria.Ecart_methd_inv_RegTrois.Value, DBNull.Value)
                ' Size 20 caps this description, so a 25-character value is sent as its first 20
                ' characters.
                adapter.SelectCommand.Parameters.Add("@sdoss_methode_estimation_desc", SqlDbType.VarChar, 20).Value = If(String.IsNullOrEmpty(criteria.Sdoss_methode_estimation_desc), DBNull.Value, criteria.Sdoss_methode_estimation_desc)
                adapter.SelectCommand.Parameters.Add("@sdoss_methode_estimation", SqlDbType.Int).Value = If(criteria.Sdoss_methode_estimation.HasValue, criteria.Sdoss_methode_estimation.Value, DBNull.Value)

                ' Fill adds the procedure's result rows to the typed table, matching result
                ' columns to table columns by name.
                adapter.Fill(sourceDataset.V_estimationDesEcartsSommaire)

            End Using
            ' The connection is closed here, and End Using then disposes it.
            oConnection.Close()
        End Using

        ' Only DefaultView is sorted. The rows keep their load order in the table, and only
        ' consumers reading through the default view see them by ascending categ_num. The sort
        ' runs only if the load did not throw.
        sourceDataset.V_estimationDesEcartsSommaire.DefaultView.Sort = "categ_num ASC"
    End Sub
#End Region


End Class

End Namespace
