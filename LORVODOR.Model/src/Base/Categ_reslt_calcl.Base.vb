' Provides a composite key class and a data-access base for categ_reslt_calcl records, each
' identified by the pair sous_dossierID and categ_empl_ID. Insert and Update send all eight
' columns of a typed row to their stored procedures, turning each null calculation column into SQL
' NULL. Delete needs only the two key values held in a Categ_reslt_calclKey. Fill sends every
' criterion, as NULL where unset, adds the result to the dataset's table, and orders its default
' view by sous_dossierID. Each operation opens and disposes its own connection from Connexion.
Imports Microsoft.VisualBasic
Imports LORVODOR.Data.Entites
Imports System.Data.SqlClient
Imports LORVODOR.BD
Namespace Base

#Region " Classe CLE "
''' <summary>
''' Holds the two integers that together identify one record, and Delete reads both. A property that
''' is never assigned keeps the Integer default 0 and is sent as 0.
''' </summary>
Public Class Categ_reslt_calclKey
    ' Valeurs des champs de la clé 
    Private _Sous_dossierID As Integer
    Private _Categ_empl_ID As Integer


    ''' <summary>
    ''' Empty constructor; the key is filled through its two properties after creation.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Property Sous_dossierID() As Integer
        Get
            Return _Sous_dossierID
        End Get
        Set(ByVal Value As Integer)
            _Sous_dossierID = Value
        End Set
    End Property
    Public Property Categ_empl_ID() As Integer
        Get
            Return _Categ_empl_ID
        End Get
        Set(ByVal Value As Integer)
            _Categ_empl_ID = Value
        End Set
    End Property
End Class
#End Region

''' <summary>
''' Abstract. Its key type argument is Categ_reslt_calclKey, a pair of integers, which is what
''' Delete receives instead of the single Integer used by Avantage_val_pecuniaire_Base.
''' </summary>
Public MustInherit Class Categ_reslt_calcl_Base
    Inherits ServiceBase(Of _
            Categ_reslt_calclDataSet, _
            Categ_reslt_calclDataSet.categ_reslt_calclDataTable, _
            Categ_reslt_calclDataSet.categ_reslt_calclRow, _
            Categ_reslt_calclCritere, _
            Categ_reslt_calclKey, _
            LORVODOR.BD.Entreprise)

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
    ''' No identifier is read back, because the caller already supplies both key columns in the row.
    ''' The row count from ExecuteNonQuery is ignored.
    ''' </summary>
    Public Overrides Sub Insert(ByVal newElement As Categ_reslt_calclDataSet.categ_reslt_calclRow)

        Using conn As SqlConnection = Me.Connexion
            conn.Open()

            Using cmd As New SqlCommand("dbo.Addcateg_reslt_calcl", conn)
                ' Déclaration du type de commande
                cmd.CommandType = CommandType.StoredProcedure

                ' Alimentation des paramètres
                cmd.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = newElement.sous_dossierID
                ' The two key columns are read without a null check, so they must be set. Each of
                ' the six calculation columns below may be null and is then sent as NULL.
                cmd.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = newElement.categ_empl_ID
                ' SqlDbType.Float is SQL float, a binary floating-point type, so these values are
                ' not held to a fixed decimal scale like the Decimal parameters used for the other
                ' tables.
                cmd.Parameters.Add("@methd_globl_m", SqlDbType.Float).Value = If(newElement.Ismethd_globl_mNull, DBNull.Value, newElement.methd_globl_m)
                cmd.Parameters.Add("@methd_globl_b", SqlDbType.Float).Value = If(newElement.Ismethd_globl_bNull, DBNull.Value, newElement.methd_globl_b)
                cmd.Parameters.Add("@methd_globl_taux_calcl", SqlDbType.Float).Value = If(newElement.Ismethd_globl_taux_calclNull, DBNull.Value, newElement.methd_globl_taux_calcl)
                cmd.Parameters.Add("@methd_indiv_paire", SqlDbType.Float).Value = If(newElement.Ismethd_indiv_paireNull, DBNull.Value, newElement.methd_indiv_paire)
                cmd.Parameters.Add("@methd_indiv_regle_trois", SqlDbType.Float).Value = If(newElement.Ismethd_indiv_regle_troisNull, DBNull.Value, newElement.methd_indiv_regle_trois)
                cmd.Parameters.Add("@methd_indiv_valr_point", SqlDbType.Float).Value = If(newElement.Ismethd_indiv_valr_pointNull, DBNull.Value, newElement.methd_indiv_valr_point)

                ' Execution de la commande SQL
                cmd.ExecuteNonQuery()

            End Using
            ' Skipped when an earlier step throws; the Using block still closes the connection on
            ' that path.
            conn.Close()
        End Using

    End Sub
#End Region

#Region " Fill "

    ''' <summary>
    ''' Adds rows matching criteria to sourceDataset.categ_reslt_calcl without clearing what the
    ''' table already holds.
    ''' </summary>
    Public Overrides Sub Fill(ByRef sourceDataset As Categ_reslt_calclDataSet, ByVal criteria As Categ_reslt_calclCritere)
        Using conn As SqlConnection = Me.Connexion
            conn.Open()
            ' Creation de la commande
            Using dataAdapter As New SqlDataAdapter("dbo.Getcateg_reslt_calcl", conn)

                dataAdapter.SelectCommand.CommandType = CommandType.StoredProcedure

                ' Alimentation des paramètres
                dataAdapter.SelectCommand.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = If(criteria.Sous_dossierID.HasValue, criteria.Sous_dossierID.Value, DBNull.Value)
                ' All eight criteria are always passed, each as NULL when its nullable value has
                ' no value. None is a string, so there is no empty-string case here.
                dataAdapter.SelectCommand.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = If(criteria.Categ_empl_ID.HasValue, criteria.Categ_empl_ID.Value, DBNull.Value)
                dataAdapter.SelectCommand.Parameters.Add("@methd_globl_m", SqlDbType.Float).Value = If(criteria.Methd_globl_m.HasValue, criteria.Methd_globl_m.Value, DBNull.Value)
                dataAdapter.SelectCommand.Parameters.Add("@methd_globl_b", SqlDbType.Float).Value = If(criteria.Methd_globl_b.HasValue, criteria.Methd_globl_b.Value, DBNull.Value)
                dataAdapter.SelectCommand.Parameters.Add("@methd_globl_taux_calcl", SqlDbType.Float).Value = If(criteria.Methd_globl_taux_calcl.HasValue, criteria.Methd_globl_taux_calcl.Value, DBNull.Value)
                dataAdapter.SelectCommand.Parameters.Add("@methd_indiv_paire", SqlDbType.Float).Value = If(criteria.Methd_indiv_paire.HasValue, criteria.Methd_indiv_paire.Value, DBNull.Value)
                dataAdapter.SelectCommand.Parameters.Add("@methd_indiv_regle_trois", SqlDbType.Float).Value = If(criteria.Methd_indiv_regle_trois.HasValue, criteria.Methd_indiv_regle_trois.Value, DBNull.Value)
                dataAdapter.SelectCommand.Parameters.Add("@methd_indiv_valr_point", SqlDbType.Float).Value = If(criteria.Methd_indiv_valr_point.HasValue, criteria.Methd_indiv_valr_point.Value, DBNull.Value)

                ' Execution de la commande SQL
                dataAdapter.Fill(sourceDataset.categ_reslt_calcl)

            End Using
            ' After the connection closes, the default view is ordered by sous_dossierID alone.
            ' Rows sharing a sous_dossierID are not ordered among themselves by categ_empl_ID, so
            ' (5,2) is not placed after (5,1) by this sort.
            conn.Close()

        End Using

        ' Tri par defaut
        sourceDataset.categ_reslt_calcl.DefaultView.Sort = "sous_dossierID ASC"

    End Sub
#End Region

#Region " Update "

    ''' <summary>
    ''' Sends all eight values from the row, so a null calculation column goes out as NULL rather
    ''' than being omitted from the call.
    ''' </summary>
    Public Overrides Sub Update(ByVal updatedElement As Categ_reslt_calclDataSet.categ_reslt_calclRow)
        Using conn As SqlConnection = Me.Connexion
            conn.Open()

            Using cmd As New SqlCommand("dbo.Updatecateg_reslt_calcl", conn)
                ' Déclaration du type de commande
                cmd.CommandType = CommandType.StoredProcedure

                ' Alimentation des paramètres
                cmd.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = updatedElement.sous_dossierID
                ' sous_dossierID and categ_empl_ID locate the record. If either was changed in the
                ' row before Update, the new pair is sent, not the one originally loaded.
                cmd.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = updatedElement.categ_empl_ID
                cmd.Parameters.Add("@methd_globl_m", SqlDbType.Float).Value = If(updatedElement.Ismethd_globl_mNull, DBNull.Value, updatedElement.methd_globl_m)
                cmd.Parameters.Add("@methd_globl_b", SqlDbType.Float).Value = If(updatedElement.Ismethd_globl_bNull, DBNull.Value, updatedElement.methd_globl_b)
                cmd.Parameters.Add("@methd_globl_taux_calcl", SqlDbType.Float).Value = If(updatedElement.Ismethd_globl_taux_calclNull, DBNull.Value, updatedElement.methd_globl_taux_calcl)
                cmd.Parameters.Add("@methd_indiv_paire", SqlDbType.Float).Value = If(updatedElement.Ismethd_indiv_paireNull, DBNull.Value, updatedElement.methd_indiv_paire)
                cmd.Parameters.Add("@methd_indiv_regle_trois", SqlDbType.Float).Value = If(updatedElement.Ismethd_indiv_regle_troisNull, DBNull.Value, updatedElement.methd_indiv_regle_trois)
                cmd.Parameters.Add("@methd_indiv_valr_point", SqlDbType.Float).Value = If(updatedElement.Ismethd_indiv_valr_pointNull, DBNull.Value, updatedElement.methd_indiv_valr_point)

                ' Execution de la commande SQL
                cmd.ExecuteNonQuery()

            End Using
            conn.Close()
        End Using
    End Sub
#End Region

#Region " Delete "

    ''' <summary>
    ''' Needs both parts of the composite key, taken from Categ_reslt_calclKey rather than from a
    ''' row.
    ''' </summary>
    Public Overrides Sub Delete(ByVal elementKey As Categ_reslt_calclKey)

        Using conn As SqlConnection = Me.Connexion
            conn.Open()

            Using cmd As New SqlCommand("dbo.Deletecateg_reslt_calcl", conn)
                ' Declaration du type de commande
                cmd.CommandType = CommandType.StoredProcedure

                ' Alimentation des paramètres
                cmd.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = elementKey.Sous_dossierID
                ' A key with only one property set sends 0 for the other part.
                cmd.Parameters.Add("@categ_empl_ID", SqlDbType.Int).Value = elementKey.Categ_empl_ID

                ' Execution de la commande SQL
                cmd.ExecuteNonQuery()

            End Using
            ' Not reached if ExecuteNonQuery throws; disposal at End Using then closes the
            ' connection.
            conn.Close()
        End Using
    End Sub
#End Region

End Class
End Namespace
