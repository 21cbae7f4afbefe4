' Reads rows from dbo.GetV_categ_reslt_renmr_globl into a typed dataset and supports no writes.
' Fill turns the thirteen criteria into procedure parameters, loads the V_categ_reslt_renmr_globl
' table and orders its default view by categ_num. Delete, Insert and Update throw
' NotSupportedException, so Fill is the only usable operation.
Imports LORVODOR.BD
Imports LORVODOR.Data.Entites
Imports System.Data.SqlClient
Imports LORVODOR.Data.Entites.V_categ_reslt_renmr_globlDataSet

Namespace Base
    Partial Public MustInherit Class V_categ_reslt_renmr_globl_Base
        Inherits ServiceBase(Of V_categ_reslt_renmr_globlDataSet, V_categ_reslt_renmr_globlDataTable, V_categ_reslt_renmr_globlRow, V_categ_reslt_renmr_globlCritere, Integer, Entreprise)

        ''' <summary>
        ''' Only forwards the dossier identifier to the base constructor.
        ''' </summary>
        Public Sub New(ByVal dossierID As Int32)
            MyBase.New(dossierID)
        End Sub

        ''' <summary>
        ''' The key is ignored because deletion is always refused.
        ''' </summary>
        Public Overloads Overrides Sub Delete(ByVal elementKey As Integer)
            Throw New NotSupportedException()
        End Sub

        ''' <summary>
        ''' Both arguments must be non-null. The connection is opened before the parameters are
        ''' built, and the Using blocks release it and the adapter if building a parameter or
        ''' running the procedure throws.
        ''' </summary>
        Public Overloads Overrides Sub Fill(ByRef sourceDataset As V_categ_reslt_renmr_globlDataSet, _
                                            ByVal criteria As V_categ_reslt_renmr_globlCritere)
            Using cnx As SqlConnection = Me.Connexion
                cnx.Open()
                Using da As New SqlDataAdapter("dbo.GetV_categ_reslt_renmr_globl", cnx)
                    da.SelectCommand.CommandType = CommandType.StoredProcedure

                    ' A criterion without a value is sent as NULL, so an unset Sous_dossierID is
                    ' not the same as Sous_dossierID = 0.
                    da.SelectCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = If(criteria.Sous_dossierID.HasValue, criteria.Sous_dossierID.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = If(criteria.Categ_empl_ID.HasValue, criteria.Categ_empl_ID.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@categ_num", SqlDbType.Int).Value = If(criteria.Categ_num.HasValue, criteria.Categ_num.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@categ_nom", SqlDbType.VarChar, 75).Value = If(String.IsNullOrEmpty(criteria.Categ_nom), DBNull.Value, criteria.Categ_nom)
                    ' Char of size 1 carries a single character; Nothing or an empty string goes
                    ' as NULL.
                    da.SelectCommand.Parameters.Add("@categ_decis_predomin", SqlDbType.Char, 1).Value = If(String.IsNullOrEmpty(criteria.Categ_decis_predomin), DBNull.Value, criteria.Categ_decis_predomin)
                    ' The Decimal parameters here have no fixed precision or scale, so each is
                    ' derived from the value actually sent.
                    da.SelectCommand.Parameters.Add("@categ_taux_horaire", SqlDbType.Decimal).Value = If(criteria.Categ_taux_horaire.HasValue, criteria.Categ_taux_horaire.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@categ_valeur_pontg", SqlDbType.Int).Value = If(criteria.Categ_valeur_pontg.HasValue, criteria.Categ_valeur_pontg.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@renum_flex_dolrd", SqlDbType.Decimal).Value = If(criteria.Renum_flex_dolrd.HasValue, criteria.Renum_flex_dolrd.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@categ_remun_flexible", SqlDbType.Decimal).Value = If(criteria.Categ_remun_flexible.HasValue, criteria.Categ_remun_flexible.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@renum_Flex", SqlDbType.Float).Value = If(criteria.Renum_Flex.HasValue, criteria.Renum_Flex.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@avant_pecn", SqlDbType.Float).Value = If(criteria.Avant_pecn.HasValue, criteria.Avant_pecn.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@ecart_autorise", SqlDbType.Decimal).Value = If(criteria.Ecart_autorise.HasValue, criteria.Ecart_autorise.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@renum_global", SqlDbType.Float).Value = If(criteria.Renum_global.HasValue, criteria.Renum_global.Value, DBNull.Value)

                    ' Rows are appended to whatever the table already holds.
                    da.Fill(sourceDataset.V_categ_reslt_renmr_globl)
                End Using
                cnx.Close()
            End Using

            ' Only the default view is sorted by categ_num; the underlying Rows keep the
            ' procedure's order.
            sourceDataset.V_categ_reslt_renmr_globl.DefaultView.Sort = "categ_num ASC"

        End Sub

        ''' <summary>
        ''' Insert and Update reject every row.
        ''' </summary>
        Public Overloads Overrides Sub Insert(ByVal newElement As V_categ_reslt_renmr_globlRow)
            Throw New NotSupportedException()
        End Sub

        Public Overloads Overrides Sub Update(ByVal updatedElement As V_categ_reslt_renmr_globlRow)
            Throw New NotSupportedException()
        End Sub

    End Class

End Namespace
