' Reads and writes Avantage_val_pecuniaire records through four stored procedures, one per
' operation, and each operation opens and disposes its own connection from Connexion. Insert sends
' the columns of a typed row and copies the integer the procedure returns into the row's avp_id.
' Update uses that avp_id to target the record, and Delete takes it as its Integer key. Fill turns
' each unset criterion into a NULL parameter, adds the matching rows to the dataset's table, and
' orders its default view by avp_id.
Imports Microsoft.VisualBasic
Imports LORVODOR.Data.Entites
Imports System.Data.SqlClient
Imports LORVODOR.BD
Namespace Base
''' <summary>
''' Abstract, so only subclasses construct it. The fifth generic argument, Integer, is the key type
''' that Delete receives.
''' </summary>
Public MustInherit Class Avantage_val_pecuniaire_Base
    Inherits ServiceBase(Of _
            Avantage_val_pecuniaireDataSet, _
            Avantage_val_pecuniaireDataSet.Avantage_val_pecuniaireDataTable, _
            Avantage_val_pecuniaireDataSet.Avantage_val_pecuniaireRow, _
            Avantage_val_pecuniaireCritere, _
            Integer, _
            LORVODOR.BD.Entreprise)

#Region " Constructeur "

    ''' <summary>
    ''' Passes dossierID to ServiceBase unchanged and stores nothing of its own.
    ''' </summary>
    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub
#End Region

#Region " Insert "

    Public Overrides Sub Insert(ByVal newElement As Avantage_val_pecuniaireDataSet.Avantage_val_pecuniaireRow)

        ' The Using block disposes the connection even when adding parameters or running the
        ' procedure throws, so cleanup never depends on reaching the explicit Close below.
        Using conn As SqlConnection = Me.Connexion
            conn.Open()

            Using cmd As New SqlCommand("dbo.AddAvantage_val_pecuniaire", conn)
                ' Déclaration du type de commande
                cmd.CommandType = CommandType.StoredProcedure

                ' Alimentation des paramètres
                cmd.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = newElement.Groupe_avantage_id
                ' Both identifiers and avp_valeur are read without a null check, so the row must
                ' hold values for them. Only the description and the data type may go out as SQL
                ' NULL.
                cmd.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value = newElement.Sous_type_avntg_id
                ' The parameter size of 100 caps how many characters of the description are sent.
                cmd.Parameters.Add("@avp_desc", SqlDbType.VarChar, 100).Value = If(newElement.IsAvp_descNull, DBNull.Value, newElement.Avp_desc)
                cmd.Parameters.Add("@avp_typeDonnees", SqlDbType.Int).Value = If(newElement.Isavp_typeDonneesNull, DBNull.Value, newElement.avp_typeDonnees)
                ' ExecuteScalar returns the first column of the first result row, which is cast to
                ' Integer and written into the row's avp_id. After Insert, the caller's row
                ' therefore carries the new identifier. If the procedure returns no row, the cast
                ' of Nothing gives 0.
                cmd.Parameters.Add("@avp_valeur", SqlDbType.Decimal).Value = newElement.avp_valeur
                ' Execution de la commande SQL
                newElement.avp_id = CType(cmd.ExecuteScalar, Integer)

            End Using
            ' Skipped if anything above throws; in that case the enclosing Using still closes and
            ' disposes the connection.
            conn.Close()

        End Using
    End Sub
#End Region

#Region " Fill "

    ''' <summary>
    ''' Loads rows matching criteria into sourceDataset.Avantage_val_pecuniaire. The adapter adds to
    ''' the rows the table already holds rather than replacing the table.
    ''' </summary>
    Public Overrides Sub Fill(ByRef sourceDataset As Avantage_val_pecuniaireDataSet, ByVal criteria As Avantage_val_pecuniaireCritere)
        Using conn As SqlConnection = Me.Connexion
            conn.Open()
            ' Creation de la commande
            Using dataAdapter As New SqlDataAdapter("dbo.GetAvantage_val_pecuniaire", conn)

                dataAdapter.SelectCommand.CommandType = CommandType.StoredProcedure

                ' Alimentation des paramètres
                dataAdapter.SelectCommand.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = If(criteria.Groupe_avantage_id.HasValue, criteria.Groupe_avantage_id.Value, DBNull.Value)
                ' Every one of the six parameters is always added, and an unset criterion is sent
                ' as NULL rather than being left out of the call.
                dataAdapter.SelectCommand.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value = If(criteria.Sous_type_avntg_id.HasValue, criteria.Sous_type_avntg_id.Value, DBNull.Value)
                dataAdapter.SelectCommand.Parameters.Add("@avp_id", SqlDbType.Int).Value = If(criteria.Avp_id.HasValue, criteria.Avp_id.Value, DBNull.Value)
                ' Both Nothing and an empty string become NULL, so an empty string is never sent
                ' as a description criterion.
                dataAdapter.SelectCommand.Parameters.Add("@avp_desc", SqlDbType.VarChar, 100).Value = If(String.IsNullOrEmpty(criteria.Avp_desc), DBNull.Value, criteria.Avp_desc)
                dataAdapter.SelectCommand.Parameters.Add("@avp_typeDonnees", SqlDbType.Int).Value = If(criteria.Avp_typeDonnees.HasValue, criteria.Avp_typeDonnees.Value, DBNull.Value)
                dataAdapter.SelectCommand.Parameters.Add("@avp_valeur", SqlDbType.Decimal).Value = If(criteria.Avp_valeur.HasValue, criteria.Avp_valeur.Value, DBNull.Value)

                ' Execution de la commande SQL
                dataAdapter.Fill(sourceDataset.Avantage_val_pecuniaire)

            End Using
            ' The default sort set after this block changes only DefaultView and leaves the
            ' table's rows in load order. For example, rows loaded as avp_id 9 then 4 are listed
            ' as 4, 9 through the view.
            conn.Close()

        End Using

        ' Tri par defaut
        sourceDataset.Avantage_val_pecuniaire.DefaultView.Sort = "avp_id ASC"

    End Sub
#End Region

#Region " Update "

    ''' <summary>
    ''' Sends the row's current values, with avp_id naming the record to change. The affected-row
    ''' count from ExecuteNonQuery is not read.
    ''' </summary>
    Public Overrides Sub Update(ByVal updatedElement As Avantage_val_pecuniaireDataSet.Avantage_val_pecuniaireRow)
        Using conn As SqlConnection = Me.Connexion
            conn.Open()

            Using cmd As New SqlCommand("dbo.UpdateAvantage_val_pecuniaire", conn)
                ' Déclaration du type de commande
                cmd.CommandType = CommandType.StoredProcedure

                ' Alimentation des paramètres
                cmd.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = updatedElement.Groupe_avantage_id
                cmd.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value = updatedElement.Sous_type_avntg_id
                ' avp_id here is the value Insert wrote back or Fill loaded. Changing it in the
                ' row before Update targets a different record.
                cmd.Parameters.Add("@avp_id", SqlDbType.Int).Value = updatedElement.avp_id
                cmd.Parameters.Add("@avp_desc", SqlDbType.VarChar, 100).Value = If(updatedElement.IsAvp_descNull, DBNull.Value, updatedElement.Avp_desc)
                cmd.Parameters.Add("@avp_typeDonnees", SqlDbType.Int).Value = If(updatedElement.Isavp_typeDonneesNull, DBNull.Value, updatedElement.avp_typeDonnees)
                cmd.Parameters.Add("@avp_valeur", SqlDbType.Decimal).Value = updatedElement.avp_valeur

                ' Execution de la commande SQL
                cmd.ExecuteNonQuery()

            End Using
            conn.Close()
        End Using

    End Sub
#End Region

#Region " Delete "

    ''' <summary>
    ''' The single avp_id is the whole key, so no other column is sent to remove the record.
    ''' </summary>
    Public Overrides Sub Delete(ByVal elementKey As Integer)

        Using conn As SqlConnection = Me.Connexion
            conn.Open()

            Using cmd As New SqlCommand("dbo.DeleteAvantage_val_pecuniaire", conn)
                ' Declaration du type de commande
                cmd.CommandType = CommandType.StoredProcedure

                ' Alimentation des paramètres
                cmd.Parameters.Add("@avp_id", SqlDbType.Int).Value = elementKey

                ' Execution de la commande SQL
                cmd.ExecuteNonQuery()

            End Using
            conn.Close()
        End Using
    End Sub
#End Region

End Class
End Namespace
