' Fills a typed dataset from rpt.GetV_estimationDesEcartsGraphique, the only procedure here taken
' from the rpt schema instead of dbo. Fill is the single operation this class defines. It passes
' fourteen criteria, including separate Masc and Fem variants of the pontg value and the hourly
' rate, and sends unset ones as NULL. It then loads the V_estimationDesEcartsGraphique table and
' orders its default view by categ_num.
Imports LORVODOR.BD
Imports LORVODOR.Data.Entites
Imports System.Data.SqlClient
Imports LORVODOR.Data.Entites.V_estimationDesEcartsGraphiqueDataSet

Namespace Base
''' <summary>
''' Requete de la vue Estimation des ecarts ideal
''' Aucun update ou insert
''' </summary>
Partial Public MustInherit Class V_estimationDesEcartsGraphique_Base
    Inherits ServiceBase(Of V_estimationDesEcartsGraphiqueDataSet, V_estimationDesEcartsGraphiqueDataTable, V_estimationDesEcartsGraphiqueRow, V_estimationDesEcartsGraphiqueCritere, Integer, Entreprise)

    ''' <summary>
    ''' Forwards the dossier identifier to the base constructor and does nothing else.
    ''' </summary>
    Public Sub New(ByVal dossierID As Int32)
        MyBase.New(dossierID)
    End Sub

    ''' <summary>
    ''' Both sourceDataset and criteria must be non-null; the connection is opened first, and the
    ''' Using blocks close it and dispose the adapter even when a later step throws.
    ''' </summary>
    Public Overloads Overrides Sub Fill(ByRef sourceDataset As V_estimationDesEcartsGraphiqueDataSet, _
                                        ByVal criteria As V_estimationDesEcartsGraphiqueCritere)
        Using cnx As SqlConnection = Me.Connexion
            cnx.Open()
            Using da As New SqlDataAdapter("rpt.GetV_estimationDesEcartsGraphique", cnx)
                da.SelectCommand.CommandType = CommandType.StoredProcedure

                ' Each nullable criterion is sent as NULL when unset; for example, an unset
                ' Categ_empl_ID and Categ_empl_ID = 0 reach the procedure differently.
                da.SelectCommand.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = If(criteria.Categ_empl_ID.HasValue, criteria.Categ_empl_ID.Value, DBNull.Value)
                da.SelectCommand.Parameters.Add("@categ_num", SqlDbType.Int).Value = If(criteria.Categ_num.HasValue, criteria.Categ_num.Value, DBNull.Value)
                da.SelectCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = If(criteria.Sous_dossierID.HasValue, criteria.Sous_dossierID.Value, DBNull.Value)
                da.SelectCommand.Parameters.Add("@categ_valeur_pontg", SqlDbType.Int).Value = If(criteria.Categ_valeur_pontg.HasValue, criteria.Categ_valeur_pontg.Value, DBNull.Value)
                da.SelectCommand.Parameters.Add("@categ_valeur_pontgMasc", SqlDbType.Int).Value = If(criteria.Categ_valeur_pontgMasc.HasValue, criteria.Categ_valeur_pontgMasc.Value, DBNull.Value)
                da.SelectCommand.Parameters.Add("@categ_valeur_pontgFem", SqlDbType.Int).Value = If(criteria.Categ_valeur_pontgFem.HasValue, criteria.Categ_valeur_pontgFem.Value, DBNull.Value)
                da.SelectCommand.Parameters.Add("@categ_taux_horaire", SqlDbType.Decimal).Value = If(criteria.Categ_taux_horaire.HasValue, criteria.Categ_taux_horaire.Value, DBNull.Value)
                da.SelectCommand.Parameters.Add("@categ_taux_horaireMasc", SqlDbType.Decimal).Value = If(criteria.Categ_taux_horaireMasc.HasValue, criteria.Categ_taux_horaireMasc.Value, DBNull.Value)
                da.SelectCommand.Parameters.Add("@categ_taux_horaireFem", SqlDbType.Decimal).Value = If(criteria.Categ_taux_horaireFem.HasValue, criteria.Categ_taux_horaireFem.Value, DBNull.Value)
                ' Here categ_decis_predomin is declared as VarChar of size 1 rather than Char; an
                ' empty value still goes as NULL, and only one character is sent.
                da.SelectCommand.Parameters.Add("@categ_decis_predomin", SqlDbType.VarChar, 1).Value = If(String.IsNullOrEmpty(criteria.Categ_decis_predomin), DBNull.Value, criteria.Categ_decis_predomin)
                ' CourbeX is sent as Int, while TauxPente, OrdonneOrigine and CourbeY are Float,
                ' so only CourbeX cannot carry a fractional value.
                da.SelectCommand.Parameters.Add("@courbeX", SqlDbType.Int).Value = If(criteria.CourbeX.HasValue, criteria.CourbeX.Value, DBNull.Value)
                da.SelectCommand.Parameters.Add("@tauxPente", SqlDbType.Float).Value = If(criteria.TauxPente.HasValue, criteria.TauxPente.Value, DBNull.Value)
                da.SelectCommand.Parameters.Add("@ordonneOrigine", SqlDbType.Float).Value = If(criteria.OrdonneOrigine.HasValue, criteria.OrdonneOrigine.Value, DBNull.Value)
                da.SelectCommand.Parameters.Add("@courbeY", SqlDbType.Float).Value = If(criteria.CourbeY.HasValue, criteria.CourbeY.Value, DBNull.Value)

                ' Fill adds rows to the table's existing content, so repeated calls on the same
                ' dataset accumulate rows unless the table is cleared first.
                da.Fill(sourceDataset.V_estimationDesEcartsGraphique)
            End Using
            cnx.Close()
        End Using

        ' The order applies to DefaultView alone; reading the Rows collection directly still gives
        ' the procedure's order.
        sourceDataset.V_estimationDesEcartsGraphique.DefaultView.Sort = "categ_num ASC"

    End Sub


End Class
End Namespace
