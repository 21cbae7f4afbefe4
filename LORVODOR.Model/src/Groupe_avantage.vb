' Extends the inherited benefit group data access so that each write also triggers the global
' remuneration recalculation for the affected group. Unlike the per-row classes that hold a fixed
' group, this class takes the group identifier from the row or key being written. The sub-dossier
' is fixed at construction and is also passed to the base. Inserts also fetch a group number from
' the database and store it on the row before recalculating.
Imports LORVODOR.Data.Entites
Imports LORVODOR.BD
Imports LORVODOR.Utilitaires
Imports System.Data.SqlClient
Public Class Groupe_avantage
    Inherits LORVODOR.Model.Base.Groupe_avantage_Base

    ''' <summary>
    ''' Kept locally because the recalculation needs it; the same value is also handed to the base
    ''' constructor.
    ''' </summary>
    Private _sousDossierId As Integer

#Region " Constructors "

    Public Sub New(ByVal dossierID As Integer, ByVal sousDossierID As Integer)
        MyBase.New(dossierID, sousDossierID)
        _sousDossierId = sousDossierID
    End Sub

#End Region

#Region " Overrides "

    Public Overrides Sub Insert(ByVal newElement As LORVODOR.Data.Entites.Groupe_avantageDataSet.Groupe_avantageRow)
        ' The base insert must come before numbering so that Groupe_avantage_id is populated for
        ' the procedure.
        MyBase.Insert(newElement)

        'Assigner le numéro du groupe avantage
        Using Connection As SqlConnection = Connexion
            Connection.Open()
            Using Command As New SqlCommand("dbo.UpdateGroupe_avantageNum", Connection)
                Command.CommandType = CommandType.StoredProcedure
                Command.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = newElement.Groupe_avantage_id

                ' The number returned by the procedure is written back into the caller's row.
                newElement.num_group_avantage = Command.ExecuteScalar()
            End Using
            Connection.Close()
        End Using

        ' Recalculation follows numbering, so it runs once the group row and its number are both
        ' stored.
        CalculerRemunGlobale(newElement.Groupe_avantage_id)
    End Sub

    Public Overrides Sub Update(ByVal updatedElement As LORVODOR.Data.Entites.Groupe_avantageDataSet.Groupe_avantageRow)
        MyBase.Update(updatedElement)
        CalculerRemunGlobale(updatedElement.Groupe_avantage_id)

    End Sub

    Public Overrides Sub Delete(ByVal elementKey As Integer)
        MyBase.Delete(elementKey)
        ' The recalculation receives the deleted group's key after its row is gone; how the
        ' procedure handles that key is decided in the database.
        CalculerRemunGlobale(elementKey)
    End Sub
#End Region
#Region "Méthodes"
    ''' <summary>
    ''' Unlike the per-row classes, the group comes in as an argument, while the sub-dossier comes
    ''' from the field.
    ''' </summary>
    Private Sub CalculerRemunGlobale(ByVal groupeAvantageId As Integer)
        Using Connection As SqlConnection = Connexion
            Connection.Open()
            Using Command As New SqlCommand("dbo.calc_remun_glob", Connection)
                Command.CommandType = CommandType.StoredProcedure
                Command.Parameters.Add("@Groupe_avantage_id", SqlDbType.Int).Value = groupeAvantageId
                Command.Parameters.Add("@Sous_DossierID", SqlDbType.Int).Value = _sousDossierId
                Command.ExecuteScalar()
            End Using
            Connection.Close()
        End Using
    End Sub
#End Region
End Class
