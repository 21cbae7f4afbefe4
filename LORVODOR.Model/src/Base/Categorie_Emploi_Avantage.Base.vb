' Provides the data-access base for Categorie_Emploi_Avantage records, each identified by
' categ_empl_ID together with Sous_type_avntg_id, the two values held in the nested
' Categorie_Emploi_AvantageKey class. Insert and Update pass all six columns of a typed row to
' their stored procedures and map each null optional column to SQL NULL. Delete sends just the two
' key values. Fill sends all six criteria, as NULL where unset or empty, adds the returned rows to
' the dataset's table, and orders its default view by categ_empl_ID. Every call opens and disposes
' its own connection from Connexion.
Imports Microsoft.VisualBasic
Imports LORVODOR.Data.Entites
Imports System.Data.SqlClient
Imports LORVODOR.BD
Namespace Base

''' <summary>
''' The key class is nested inside this type and named in its own generic argument list. From
''' outside, it must be written as Categorie_Emploi_Avantage_Base.Categorie_Emploi_AvantageKey.
''' </summary>
Public MustInherit Class Categorie_Emploi_Avantage_Base
    Inherits ServiceBase(Of _
            Categorie_Emploi_AvantageDataSet, _
            Categorie_Emploi_AvantageDataSet.Categorie_Emploi_AvantageDataTable, _
            Categorie_Emploi_AvantageDataSet.Categorie_Emploi_AvantageRow, _
            Categorie_Emploi_AvantageCritere, _
            Categorie_Emploi_Avantage_Base.Categorie_Emploi_AvantageKey, _
            LORVODOR.BD.Entreprise)

    ''' <summary>
    ''' Pairs categ_empl_ID with Sous_type_avntg_id for Delete. Either property left unassigned
    ''' stays 0.
    ''' </summary>
    Public Class Categorie_Emploi_AvantageKey
        ' Valeurs des champs de la clé 
        Private _Categ_empl_ID As Integer
        Private _Sous_type_avntg_id As Integer

        ''' <summary>
        ''' Empty constructor; both key parts are set through the properties afterwards.
        ''' </summary>
        Public Sub New()

        End Sub

        Public Property Categ_empl_ID() As Integer
            Get
                Return _Categ_empl_ID
            End Get
            Set(ByVal Value As Integer)
                _Categ_empl_ID = Value
            End Set
        End Property
        Public Property Sous_type_avntg_id() As Integer
            Get
                Return _Sous_type_avntg_id
            End Get
            Set(ByVal Value As Integer)
                _Sous_type_avntg_id = Value
            End Set
        End Property
    End Class

#Region " Constructeur "

    ''' <summary>
    ''' Passes dossierID to ServiceBase unchanged.
    ''' </summary>
    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub
#End Region

#Region " Insert "
    ''' <summary>
    ''' Nothing is read back from the procedure, since the caller supplies both key columns in the
    ''' row. The row count from ExecuteNonQuery is not used.
    ''' </summary>
    Public Overrides Sub Insert(ByVal newCategorie_Emploi_Avantage As Categorie_Emploi_AvantageDataSet.Categorie_Emploi_AvantageRow)

        Using conn As SqlConnection = Me.Connexion
            conn.Open()

            Using cmd As New SqlCommand("dbo.AddCategorie_Emploi_Avantage", conn)
                ' Déclaration du type de commande
                cmd.CommandType = CommandType.StoredProcedure

                ' Alimentation des paramètres
                cmd.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = newCategorie_Emploi_Avantage.categ_empl_ID
                ' The two key columns are read without a null check, so the row must hold them.
                ' The four columns that follow may each be null and are then sent as NULL.
                cmd.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value = newCategorie_Emploi_Avantage.Sous_type_avntg_id
                cmd.Parameters.Add("@categorie_Emploi_AvantageTypeDonnee", SqlDbType.Int).Value = If(newCategorie_Emploi_Avantage.IsCategorie_Emploi_AvantageTypeDonneeNull, DBNull.Value, newCategorie_Emploi_Avantage.Categorie_Emploi_AvantageTypeDonnee)
                ' The Decimal parameter is given no precision or scale here, so both are taken
                ' from the value being sent.
                cmd.Parameters.Add("@categorie_Emploi_AvantageValeur", SqlDbType.Decimal).Value = If(newCategorie_Emploi_Avantage.IsCategorie_Emploi_AvantageValeurNull, DBNull.Value, newCategorie_Emploi_Avantage.Categorie_Emploi_AvantageValeur)
                ' These VarChar parameters have no size, so the length sent follows the string
                ' itself rather than a fixed cap like the 100 used for avp_desc.
                cmd.Parameters.Add("@categorie_Emploi_avantageDesc", SqlDbType.VarChar).Value = If(newCategorie_Emploi_Avantage.IsCategorie_Emploi_avantageDescNull, DBNull.Value, newCategorie_Emploi_Avantage.Categorie_Emploi_avantageDesc)
                cmd.Parameters.Add("@categorie_Emploi_AvantageJustification", SqlDbType.VarChar).Value = If(newCategorie_Emploi_Avantage.IsCategorie_Emploi_AvantageJustificationNull, DBNull.Value, newCategorie_Emploi_Avantage.Categorie_Emploi_AvantageJustification)
                ' Execution de la commande SQL
                cmd.ExecuteNonQuery()

            End Using
            ' Skipped when an earlier line throws; the Using block still disposes the connection.
            conn.Close()

        End Using
    End Sub
#End Region

#Region " Fill "

    ''' <summary>
    ''' Adds the rows matching criteria to sourceDataset.Categorie_Emploi_Avantage, on top of any
    ''' rows the table already holds.
    ''' </summary>
    Public Overrides Sub Fill(ByRef sourceDataset As Categorie_Emploi_AvantageDataSet, ByVal criteria As Categorie_Emploi_AvantageCritere)
        Using conn As SqlConnection = Me.Connexion
            conn.Open()
            ' Creation de la commande
            Using dataAdapter As New SqlDataAdapter("dbo.GetCategorie_Emploi_Avantage", conn)

                dataAdapter.SelectCommand.CommandType = CommandType.StoredProcedure

                ' Alimentation des paramètres
                dataAdapter.SelectCommand.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = If(criteria.Categ_empl_ID.HasValue, criteria.Categ_empl_ID.Value, DBNull.Value)
                ' All six parameters are always present in the call, and each nullable criterion
                ' without a value is sent as NULL.
                dataAdapter.SelectCommand.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value = If(criteria.Sous_type_avntg_id.HasValue, criteria.Sous_type_avntg_id.Value, DBNull.Value)
                dataAdapter.SelectCommand.Parameters.Add("@categorie_Emploi_AvantageTypeDonnee", SqlDbType.Int).Value = If(criteria.Categorie_Emploi_AvantageTypeDonnee.HasValue, criteria.Categorie_Emploi_AvantageTypeDonnee.Value, DBNull.Value)
                dataAdapter.SelectCommand.Parameters.Add("@categorie_Emploi_AvantageValeur", SqlDbType.Decimal).Value = If(criteria.Categorie_Emploi_AvantageValeur.HasValue, criteria.Categorie_Emploi_AvantageValeur.Value, DBNull.Value)
                ' For the description and the justification alike, Nothing and an empty string
                ' both become NULL, so an empty string is never sent as a criterion.
                dataAdapter.SelectCommand.Parameters.Add("@categorie_Emploi_avantageDesc", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Categorie_Emploi_avantageDesc), DBNull.Value, criteria.Categorie_Emploi_avantageDesc)
                dataAdapter.SelectCommand.Parameters.Add("@categorie_Emploi_AvantageJustification", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Categorie_Emploi_AvantageJustification), DBNull.Value, criteria.Categorie_Emploi_AvantageJustification)

                ' Execution de la commande SQL
                dataAdapter.Fill(sourceDataset.Categorie_Emploi_Avantage)

            End Using
            ' The default order set after this block affects only DefaultView and uses
            ' categ_empl_ID alone. Rows sharing a categ_empl_ID are not ordered by
            ' Sous_type_avntg_id.
            conn.Close()

        End Using

        ' Tri par defaut
        sourceDataset.Categorie_Emploi_Avantage.DefaultView.Sort = "categ_empl_ID ASC"

    End Sub
#End Region

#Region " Update "

    ''' <summary>
    ''' Sends the row's current values for all six columns, with the two key columns naming which
    ''' record the procedure changes.
    ''' </summary>
    Public Overrides Sub Update(ByVal updatedCategorie_Emploi_Avantage As Categorie_Emploi_AvantageDataSet.Categorie_Emploi_AvantageRow)
        Using conn As SqlConnection = Me.Connexion
            conn.Open()

            Using cmd As New SqlCommand("dbo.UpdateCategorie_Emploi_Avantage", conn)
                ' Déclaration du type de commande
                cmd.CommandType = CommandType.StoredProcedure

                ' Alimentation des paramètres
                cmd.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = updatedCategorie_Emploi_Avantage.categ_empl_ID
                ' If either key column was changed in the row before this call, the new pair is
                ' sent rather than the one originally loaded.
                cmd.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value = updatedCategorie_Emploi_Avantage.Sous_type_avntg_id
                cmd.Parameters.Add("@categorie_Emploi_AvantageTypeDonnee", SqlDbType.Int).Value = If(updatedCategorie_Emploi_Avantage.IsCategorie_Emploi_AvantageTypeDonneeNull, DBNull.Value, updatedCategorie_Emploi_Avantage.Categorie_Emploi_AvantageTypeDonnee)
                cmd.Parameters.Add("@categorie_Emploi_AvantageValeur", SqlDbType.Decimal).Value = If(updatedCategorie_Emploi_Avantage.IsCategorie_Emploi_AvantageValeurNull, DBNull.Value, updatedCategorie_Emploi_Avantage.Categorie_Emploi_AvantageValeur)
                cmd.Parameters.Add("@categorie_Emploi_avantageDesc", SqlDbType.VarChar).Value = If(updatedCategorie_Emploi_Avantage.IsCategorie_Emploi_avantageDescNull, DBNull.Value, updatedCategorie_Emploi_Avantage.Categorie_Emploi_avantageDesc)
                cmd.Parameters.Add("@categorie_Emploi_AvantageJustification", SqlDbType.VarChar).Value = If(updatedCategorie_Emploi_Avantage.IsCategorie_Emploi_AvantageJustificationNull, DBNull.Value, updatedCategorie_Emploi_Avantage.Categorie_Emploi_AvantageJustification)
                ' Execution de la commande SQL
                cmd.ExecuteNonQuery()

            End Using
            conn.Close()

        End Using
    End Sub
#End Region

#Region " Delete "

    ''' <summary>
    ''' Takes the composite key rather than a row, so a caller can delete without first loading the
    ''' record.
    ''' </summary>
    Public Overrides Sub Delete(ByVal elementKey As Categorie_Emploi_AvantageKey)
        Using conn As SqlConnection = Me.Connexion
            conn.Open()

            Using cmd As New SqlCommand("dbo.DeleteCategorie_Emploi_Avantage", conn)
                ' Declaration du type de commande
                cmd.CommandType = CommandType.StoredProcedure

                ' Alimentation des paramètres
                cmd.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = elementKey.Categ_empl_ID
                ' A key whose Sous_type_avntg_id was never set sends 0 here.
                cmd.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value = elementKey.Sous_type_avntg_id

                ' Execution de la commande SQL
                cmd.ExecuteNonQuery()

            End Using
            ' Not reached if the procedure throws; End Using then closes and disposes the
            ' connection.
            conn.Close()
        End Using
    End Sub
#End Region

End Class
End Namespace
