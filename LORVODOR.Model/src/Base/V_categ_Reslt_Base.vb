' Loads rows from dbo.GetV_categ_Reslt into a typed dataset, and only reading works. Fill opens
' the connection supplied by the base class and maps each of the criteria's twenty-four fields
' onto a procedure parameter. It then fills the V_categ_Reslt table and orders its default view by
' categ_num. Delete, Insert and Update each throw NotSupportedException, so callers must treat
' these rows as read-only.
Imports LORVODOR.BD
Imports LORVODOR.Data.Entites
Imports System.Data.SqlClient
Imports LORVODOR.Data.Entites.V_categ_ResltDataSet

Namespace Base
    Partial Public MustInherit Class V_categ_Reslt_Base
        Inherits ServiceBase(Of V_categ_ResltDataSet, V_categ_ResltDataTable, V_categ_ResltRow, V_categ_ResltCritere, Integer, Entreprise)

        ''' <summary>
        ''' The dossier identifier is only forwarded to the base constructor; nothing else is stored
        ''' here.
        ''' </summary>
        Public Sub New(ByVal dossierID As Int32)
            MyBase.New(dossierID)
        End Sub

        ''' <summary>
        ''' Rejected like Insert and Update; the key passed in is never looked at.
        ''' </summary>
        Public Overloads Overrides Sub Delete(ByVal elementKey As Integer)
            Throw New NotSupportedException()
        End Sub

        ''' <summary>
        ''' The connection is opened before any parameter is built. A null criteria therefore fails
        ''' with NullReferenceException on the first parameter line, and the Using blocks close the
        ''' connection again.
        ''' </summary>
        Public Overloads Overrides Sub Fill(ByRef sourceDataset As V_categ_ResltDataSet, _
                                            ByVal criteria As V_categ_ResltCritere)
            Using cnx As SqlConnection = Me.Connexion
                cnx.Open()
                Using da As New SqlDataAdapter("dbo.GetV_categ_Reslt", cnx)
                    da.SelectCommand.CommandType = CommandType.StoredProcedure

                    ' Each nullable criterion becomes DBNull when it has no value, so an unset
                    ' filter and a filter of 0 reach the procedure as different values.
                    da.SelectCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = If(criteria.Sous_dossierID.HasValue, criteria.Sous_dossierID.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = If(criteria.Categ_empl_ID.HasValue, criteria.Categ_empl_ID.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@categ_num", SqlDbType.Int).Value = If(criteria.Categ_num.HasValue, criteria.Categ_num.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@categ_nom", SqlDbType.VarChar, 75).Value = If(String.IsNullOrEmpty(criteria.Categ_nom), DBNull.Value, criteria.Categ_nom)
                    da.SelectCommand.Parameters.Add("@categ_valeur_pontg", SqlDbType.Int).Value = If(criteria.Categ_valeur_pontg.HasValue, criteria.Categ_valeur_pontg.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@categ_choix_mod_ind", SqlDbType.Int).Value = If(criteria.Categ_choix_mod_ind.HasValue, criteria.Categ_choix_mod_ind.Value, DBNull.Value)
                    ' These Decimal parameters declare no precision or scale, so SqlClient derives
                    ' both from the value being sent.
                    da.SelectCommand.Parameters.Add("@categ_taux_horaire", SqlDbType.Decimal).Value = If(criteria.Categ_taux_horaire.HasValue, criteria.Categ_taux_horaire.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@renum_glob", SqlDbType.Decimal).Value = If(criteria.Renum_glob.HasValue, criteria.Renum_glob.Value, DBNull.Value)
                    ' SqlDbType.Float is the SQL float type, an 8-byte floating value that
                    ' corresponds to Double on the .NET side.
                    da.SelectCommand.Parameters.Add("@methd_globl_taux_calcl", SqlDbType.Float).Value = If(criteria.Methd_globl_taux_calcl.HasValue, criteria.Methd_globl_taux_calcl.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@ecart_methd_globl", SqlDbType.Float).Value = If(criteria.Ecart_methd_globl.HasValue, criteria.Ecart_methd_globl.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@paire", SqlDbType.Float).Value = If(criteria.Paire.HasValue, criteria.Paire.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@ecart_methd_inv_paire", SqlDbType.Float).Value = If(criteria.Ecart_methd_inv_paire.HasValue, criteria.Ecart_methd_inv_paire.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@m_ind_point", SqlDbType.Float).Value = If(criteria.M_ind_point.HasValue, criteria.M_ind_point.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@ecart_methd_inv_valPoint", SqlDbType.Float).Value = If(criteria.Ecart_methd_inv_valPoint.HasValue, criteria.Ecart_methd_inv_valPoint.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@regle_trois", SqlDbType.Float).Value = If(criteria.Regle_trois.HasValue, criteria.Regle_trois.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@ecart_methd_inv_RegTrois", SqlDbType.Float).Value = If(criteria.Ecart_methd_inv_RegTrois.HasValue, criteria.Ecart_methd_inv_RegTrois.Value, DBNull.Value)
                    ' The display strings are limited to 10 characters; a longer value is
                    ' truncated to that size when sent, and an empty one counts as unset and goes
                    ' as NULL.
                    da.SelectCommand.Parameters.Add("@ecart_methd_globlAffiche", SqlDbType.VarChar, 10).Value = If(String.IsNullOrEmpty(criteria.Ecart_methd_globlAffiche), DBNull.Value, criteria.Ecart_methd_globlAffiche)
                    da.SelectCommand.Parameters.Add("@ecart_methd_inv_paireAffiche", SqlDbType.VarChar, 10).Value = If(String.IsNullOrEmpty(criteria.Ecart_methd_inv_paireAffiche), DBNull.Value, criteria.Ecart_methd_inv_paireAffiche)
                    da.SelectCommand.Parameters.Add("@ecart_methd_inv_valPointAffiche", SqlDbType.VarChar, 10).Value = If(String.IsNullOrEmpty(criteria.Ecart_methd_inv_valPointAffiche), DBNull.Value, criteria.Ecart_methd_inv_valPointAffiche)
                    da.SelectCommand.Parameters.Add("@ecart_methd_inv_RegTroisAffiche", SqlDbType.VarChar, 10).Value = If(String.IsNullOrEmpty(criteria.Ecart_methd_inv_RegTroisAffiche), DBNull.Value, criteria.Ecart_methd_inv_RegTroisAffiche)
                    ' The comparison texts allow up to 3000 characters each, except
                    ' comparateurCourt, which is declared with size 3003.
                    da.SelectCommand.Parameters.Add("@comparateurValPtLong", SqlDbType.VarChar, 3000).Value = If(String.IsNullOrEmpty(criteria.ComparateurValPtLong), DBNull.Value, criteria.ComparateurValPtLong)
                    da.SelectCommand.Parameters.Add("@comparateurRegle3Long", SqlDbType.VarChar, 3000).Value = If(String.IsNullOrEmpty(criteria.ComparateurRegle3Long), DBNull.Value, criteria.ComparateurRegle3Long)
                    da.SelectCommand.Parameters.Add("@comparateurCourt", SqlDbType.VarChar, 3003).Value = If(String.IsNullOrEmpty(criteria.ComparateurCourt), DBNull.Value, criteria.ComparateurCourt)
                    da.SelectCommand.Parameters.Add("@comparateurLong", SqlDbType.VarChar, 3000).Value = If(String.IsNullOrEmpty(criteria.ComparateurLong), DBNull.Value, criteria.ComparateurLong)

                    ' Fill appends to the table's existing rows, so a second call on an uncleared
                    ' dataset keeps the earlier rows alongside the new ones.
                    da.Fill(sourceDataset.V_categ_Reslt)
                End Using
                cnx.Close()
            End Using

            ' The sort is set after loading and applies to DefaultView only. Anything bound to the
            ' default view lists rows by ascending categ_num, while the Rows collection keeps the
            ' procedure's order.
            sourceDataset.V_categ_Reslt.DefaultView.Sort = "categ_num ASC"

        End Sub

        ''' <summary>
        ''' Writes are not supported for these rows.
        ''' </summary>
        Public Overloads Overrides Sub Insert(ByVal newElement As V_categ_ResltRow)
            Throw New NotSupportedException()
        End Sub

        Public Overloads Overrides Sub Update(ByVal updatedElement As V_categ_ResltRow)
            Throw New NotSupportedException()
        End Sub

    End Class

End Namespace
