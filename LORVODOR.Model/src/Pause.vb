' Wraps the inherited pause data access so that each insert, update and delete is followed by a
' global remuneration recalculation. Both identifiers the recalculation needs are captured by the
' constructor and never changed. Every write on an instance therefore recalculates the same
' benefit group in the same sub-dossier, whichever row was touched.
Imports LORVODOR.Data.Entites
Imports LORVODOR.BD
Imports LORVODOR.Utilitaires
Imports System.Data.SqlClient
Public Class Pause
    Inherits LORVODOR.Model.Base.Pause_Base

    ''' <summary>
    ''' Set only in the constructor; passed unchanged to each recalculation.
    ''' </summary>
    Private _groupeAvantageId As Integer
    Private _sousDossierId As Integer

#Region " Constructors "

    Public Sub New(ByVal dossierID As Integer, ByVal groupeAvantageId As Integer, ByVal sousDossierID As Integer)
        MyBase.New(dossierID)
        _groupeAvantageId = groupeAvantageId
        _sousDossierId = sousDossierID

    End Sub

#End Region

#Region " Overrides "

    Public Overrides Sub Insert(ByVal newElement As LORVODOR.Data.Entites.PauseDataSet.PauseRow)
        ' The write happens before the recalculation so the stored procedure works from the
        ' updated data; an exception here skips the recalculation.
        MyBase.Insert(newElement)
        CalculerRemunGlobale()

    End Sub

    Public Overrides Sub Update(ByVal updatedElement As LORVODOR.Data.Entites.PauseDataSet.PauseRow)
        MyBase.Update(updatedElement)
        CalculerRemunGlobale()

    End Sub

    Public Overrides Sub Delete(ByVal elementKey As Integer)
        MyBase.Delete(elementKey)
        ' Recalculating after a delete lets the total drop the removed pause.
        CalculerRemunGlobale()

    End Sub

#End Region
#Region "Méthodes"
    ''' <summary>
    ''' ExecuteScalar is used only to run the procedure; whatever it returns is discarded.
    ''' </summary>
    Private Sub CalculerRemunGlobale()
        Using Connection As SqlConnection = Connexion
            Connection.Open()
            Using Command As New SqlCommand("dbo.calc_remun_glob", Connection)
                Command.CommandType = CommandType.StoredProcedure
                Command.Parameters.Add("@Groupe_avantage_id", SqlDbType.Int).Value = _groupeAvantageId
                Command.Parameters.Add("@Sous_DossierID", SqlDbType.Int).Value = _sousDossierId
                Command.ExecuteScalar()
            End Using
            Connection.Close()
        End Using
    End Sub
#End Region
End Class
