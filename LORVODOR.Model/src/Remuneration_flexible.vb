' Wraps the inherited flexible remuneration data access so that each insert, update and delete is
' followed by a global remuneration recalculation. Both identifiers sent to the recalculation are
' captured in the constructor and kept in private fields. Every recalculation from an instance
' therefore targets one fixed benefit group and sub-dossier.
Imports LORVODOR.Data.Entites
Imports LORVODOR.BD
Imports LORVODOR.Utilitaires
Imports System.Data.SqlClient
Public Class Remuneration_flexible
    Inherits LORVODOR.Model.Base.Remuneration_flexible_Base

    ''' <summary>
    ''' Fixed at construction; combined with the sub-dossier to select what the procedure
    ''' recalculates.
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

    Public Overrides Sub Insert(ByVal newElement As LORVODOR.Data.Entites.Remuneration_flexibleDataSet.remuneration_flexibleRow)
        ' Inserting first ensures the recalculation sees the new flexible remuneration row.
        MyBase.Insert(newElement)
        CalculerRemunGlobale()

    End Sub

    Public Overrides Sub Update(ByVal updatedElement As LORVODOR.Data.Entites.Remuneration_flexibleDataSet.remuneration_flexibleRow)
        ' The update is committed by the base before totals are recomputed.
        MyBase.Update(updatedElement)
        CalculerRemunGlobale()

    End Sub

    Public Overrides Sub Delete(ByVal elementKey As Integer)
        MyBase.Delete(elementKey)
        ' If the base delete throws, the recalculation is skipped.
        CalculerRemunGlobale()

    End Sub

#End Region

#Region "Methodes"
    ''' <summary>
    ''' Runs the shared recalculation procedure on its own connection; ExecuteScalar's result is not
    ''' used.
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
