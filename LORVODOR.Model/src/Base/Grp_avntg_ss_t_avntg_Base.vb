' Maps rows of the grp_avntg_ss_t_avntg table to four stored procedures. Insert, Update and Delete
' each run one command, and Fill loads the rows that match a criteria object into a typed dataset
' table. Every method gets its connection from the inherited Connexion, opens it, runs one
' procedure and disposes it before returning, so no connection state carries from one call to the
' next. A row is identified by the pair Groupe_avantage_id and Sous_type_avntg_id, which the
' nested key class carries into Delete. Option Strict Off lets the If expressions that mix a value
' with DBNull.Value compile with Object as their common type.
Option Strict Off
Imports LORVODOR.Data.Entites.Grp_avntg_ss_t_avntgDataSet
Imports System.Data.SqlClient
Imports System.Data
Imports LORVODOR.BD

Namespace Base

    ''' <summary>
    ''' Subclasses inherit this mapping unchanged. The generic arguments bind the dataset, table,
    ''' row and criteria types together, and the nested Grp_avntg_ss_t_avntgKey is the key type, so
    ''' Delete receives both ids in one object.
    ''' </summary>
    Public MustInherit Class Grp_avntg_ss_t_avntg_Base
        Inherits ServiceBase(Of Data.Entites.Grp_avntg_ss_t_avntgDataSet, grp_avntg_ss_t_avntgDataTable, grp_avntg_ss_t_avntgRow, Data.Entites.Grp_avntg_ss_t_avntgCritere, Grp_avntg_ss_t_avntg_Base.Grp_avntg_ss_t_avntgKey, Entreprise)

        Public Sub New(dossierID As Integer)
            MyBase.New(dossierID)
        End Sub

        ''' <summary>
        ''' Both ids are sent without a null check, so the row must have them set. Nothing is read
        ''' back because the caller supplies the whole key, which differs from the single-id
        ''' services.
        ''' </summary>
        Public Overrides Sub Insert(newgrp_avntg_ss_t_avntg As grp_avntg_ss_t_avntgRow)
            Using cn As SqlConnection = Connexion
                cn.Open()
                Using cmd As New SqlCommand("dbo.Addgrp_avntg_ss_t_avntg", cn)
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = newgrp_avntg_ss_t_avntg.Groupe_avantage_id
                    cmd.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value = newgrp_avntg_ss_t_avntg.Sous_type_avntg_id
                    ' Each optional column tests its Is...Null flag before it reads the typed
                    ' property, because reading a null column through that property throws. A null
                    ' column is sent as DBNull.Value.
                    cmd.Parameters.Add("@grp_avntg_ss_t_avntg_TypeDonnee", SqlDbType.Int).Value = If(Not newgrp_avntg_ss_t_avntg.Isgrp_avntg_ss_t_avntg_TypeDonneeNull, newgrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_TypeDonnee, DBNull.Value)
                    cmd.Parameters.Add("@grp_avntg_ss_t_avntg_Valeur", SqlDbType.Decimal).Value = If(Not newgrp_avntg_ss_t_avntg.Isgrp_avntg_ss_t_avntg_ValeurNull, newgrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_Valeur, DBNull.Value)
                    ' The string columns test the flag the other way round, If(IsNull, DBNull,
                    ' value), and this has the same result as the numeric form. With no size
                    ' given, the parameter size comes from the length of the value.
                    cmd.Parameters.Add("@grp_avntg_ss_t_avntg_Desc", SqlDbType.VarChar).Value = If(newgrp_avntg_ss_t_avntg.Isgrp_avntg_ss_t_avntg_DescNull, DBNull.Value, newgrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_Desc)
                    cmd.Parameters.Add("@grp_avntg_ss_t_avntg_Valeur_afich", SqlDbType.Decimal).Value = If(Not newgrp_avntg_ss_t_avntg.Isgrp_avntg_ss_t_avntg_Valeur_afichNull, newgrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_Valeur_afich, DBNull.Value)
                    cmd.Parameters.Add("@grp_avntg_ss_t_avntg_Justification", SqlDbType.VarChar).Value = If(newgrp_avntg_ss_t_avntg.Isgrp_avntg_ss_t_avntg_JustificationNull, DBNull.Value, newgrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_Justification)
                    cmd.ExecuteNonQuery()
                End Using
                cn.Close()
            End Using
        End Sub

        Public Overrides Sub Fill(ByRef sourceDataset As Data.Entites.Grp_avntg_ss_t_avntgDataSet, criteria As Data.Entites.Grp_avntg_ss_t_avntgCritere)
            Using cn As SqlConnection = Connexion
                cn.Open()
                Using da As New SqlDataAdapter("dbo.Getgrp_avntg_ss_t_avntg", cn)
                    da.SelectCommand.CommandType = CommandType.StoredProcedure
                    ' A criterion with no value becomes DBNull.Value. For example, criteria with
                    ' only Groupe_avantage_id = 5 send 5 for that parameter and NULL for the other
                    ' six.
                    da.SelectCommand.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = If(criteria.Groupe_avantage_id.HasValue, criteria.Groupe_avantage_id.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value = If(criteria.Sous_type_avntg_id.HasValue, criteria.Sous_type_avntg_id.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@grp_avntg_ss_t_avntg_TypeDonnee", SqlDbType.Int).Value = If(criteria.Grp_avntg_ss_t_avntg_TypeDonnee.HasValue, criteria.Grp_avntg_ss_t_avntg_TypeDonnee.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@grp_avntg_ss_t_avntg_Valeur", SqlDbType.Decimal).Value = If(criteria.Grp_avntg_ss_t_avntg_Valeur.HasValue, criteria.Grp_avntg_ss_t_avntg_Valeur.Value, DBNull.Value)
                    ' String criteria go through IsNullOrEmpty, so an empty string is sent as
                    ' NULL, the same as Nothing. It cannot be used to match an empty description.
                    da.SelectCommand.Parameters.Add("@grp_avntg_ss_t_avntg_Desc", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Grp_avntg_ss_t_avntg_Desc), DBNull.Value, criteria.Grp_avntg_ss_t_avntg_Desc)
                    da.SelectCommand.Parameters.Add("@grp_avntg_ss_t_avntg_Valeur_afich", SqlDbType.Decimal).Value = If(criteria.Grp_avntg_ss_t_avntg_Valeur_afich.HasValue, criteria.Grp_avntg_ss_t_avntg_Valeur_afich.Value, DBNull.Value)
                    da.SelectCommand.Parameters.Add("@grp_avntg_ss_t_avntg_Justification", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Grp_avntg_ss_t_avntg_Justification), DBNull.Value, criteria.Grp_avntg_ss_t_avntg_Justification)
                    ' Fill adds rows to the table already in sourceDataset and does not clear it
                    ' first, so a second call adds its results to the first unless the table's
                    ' primary key lets the adapter merge matching rows.
                    da.Fill(sourceDataset.grp_avntg_ss_t_avntg)
                End Using
                cn.Close()
            End Using
            ' The sort applies only to DefaultView. The table keeps its rows in the order the
            ' procedure returned them.
            sourceDataset.grp_avntg_ss_t_avntg.DefaultView.Sort = "Groupe_avantage_id ASC"
        End Sub

        ''' <summary>
        ''' This uses the same seven-parameter mapping as Insert. Keep the two lists in step when a
        ''' column changes.
        ''' </summary>
        Public Overrides Sub Update(updatedgrp_avntg_ss_t_avntg As grp_avntg_ss_t_avntgRow)
            Using cn As SqlConnection = Connexion
                cn.Open()
                Using cmd As New SqlCommand("dbo.Updategrp_avntg_ss_t_avntg", cn)
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = updatedgrp_avntg_ss_t_avntg.Groupe_avantage_id
                    cmd.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value = updatedgrp_avntg_ss_t_avntg.Sous_type_avntg_id
                    cmd.Parameters.Add("@grp_avntg_ss_t_avntg_TypeDonnee", SqlDbType.Int).Value = If(Not updatedgrp_avntg_ss_t_avntg.Isgrp_avntg_ss_t_avntg_TypeDonneeNull, updatedgrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_TypeDonnee, DBNull.Value)
                    cmd.Parameters.Add("@grp_avntg_ss_t_avntg_Valeur", SqlDbType.Decimal).Value = If(Not updatedgrp_avntg_ss_t_avntg.Isgrp_avntg_ss_t_avntg_ValeurNull, updatedgrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_Valeur, DBNull.Value)
                    cmd.Parameters.Add("@grp_avntg_ss_t_avntg_Desc", SqlDbType.VarChar).Value = If(updatedgrp_avntg_ss_t_avntg.Isgrp_avntg_ss_t_avntg_DescNull, DBNull.Value, updatedgrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_Desc)
                    cmd.Parameters.Add("@grp_avntg_ss_t_avntg_Valeur_afich", SqlDbType.Decimal).Value = If(Not updatedgrp_avntg_ss_t_avntg.Isgrp_avntg_ss_t_avntg_Valeur_afichNull, updatedgrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_Valeur_afich, DBNull.Value)
                    cmd.Parameters.Add("@grp_avntg_ss_t_avntg_Justification", SqlDbType.VarChar).Value = If(updatedgrp_avntg_ss_t_avntg.Isgrp_avntg_ss_t_avntg_JustificationNull, DBNull.Value, updatedgrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_Justification)
                    cmd.ExecuteNonQuery()
                End Using
                cn.Close()
            End Using
        End Sub

        Public Overrides Sub Delete(elementKey As Grp_avntg_ss_t_avntgKey)
            Using cn As SqlConnection = Connexion
                cn.Open()
                Using cmd As New SqlCommand("dbo.Deletegrp_avntg_ss_t_avntg", cn)
                    cmd.CommandType = CommandType.StoredProcedure
                    ' Only the two ids are sent. A key object built without setting them sends 0
                    ' for both.
                    cmd.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = elementKey.Groupe_avantage_id
                    cmd.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value = elementKey.Sous_type_avntg_id
                    cmd.ExecuteNonQuery()
                End Using
                cn.Close()
            End Using
        End Sub

        ''' <summary>
        ''' Composite key used as ServiceBase's key type. Both properties are plain Integers, so an
        ''' unset one is 0, not missing.
        ''' </summary>
        Public Class Grp_avntg_ss_t_avntgKey
            Public Property Groupe_avantage_id As Integer
            Public Property Sous_type_avntg_id As Integer
        End Class

    End Class

End Namespace
