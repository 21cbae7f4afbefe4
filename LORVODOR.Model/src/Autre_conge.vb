' Keeps the global remuneration in step with this record type. Every insert, update and delete
' done through the base class is followed by a call to the dbo.calc_remun_glob stored procedure,
' using the benefit-group and sub-dossier IDs given to the constructor.
Imports LORVODOR.Data.Entites

Public Class Autre_conge
    Inherits LORVODOR.Model.Base.Autre_conge_Base

    ''' <summary>
    ''' Both IDs are fixed at construction and sent unchanged to every recalculation, so one
    ''' instance serves a single benefit group and sub-dossier.
    ''' </summary>
    Private _groupeAvantageId As Integer
    Private _sousDossierId As Integer

    Public Sub New(ByVal dossierID As Integer, ByVal groupeAvantageId As Integer, sousDossierID As Integer)
        MyBase.New(dossierId)
        _groupeAvantageId = groupeAvantageId
        _sousDossierId = sousDossierId
    End Sub

    Public Overrides Sub Insert(ByVal newElement As Autre_congeDataSet.Autre_congeRow)
        MyBase.Insert(newElement)
        CalculerRemunGlobale()
    End Sub

    Public Overrides Sub Update(ByVal updatedElement As Autre_congeDataSet.Autre_congeRow)
        MyBase.Update(updatedElement)
        CalculerRemunGlobale()
    End Sub

    Public Overrides Sub Delete(ByVal elementKey As Integer)
        MyBase.Delete(elementKey)
        CalculerRemunGlobale()
    End Sub

    ''' <summary>
    ''' Runs after the base operation has returned, so the procedure sees the changed row; its
    ''' scalar result is not read.
    ''' </summary>
    Private Sub CalculerRemunGlobale()

        Using cn As SqlClient.SqlConnection = Connexion

            cn.Open()

            Using cmdCalculerRemunGlobale As New SqlClient.SqlCommand("dbo.calc_remun_glob", cn)

                cmdCalculerRemunGlobale.CommandType = CommandType.StoredProcedure

                cmdCalculerRemunGlobale.Parameters.Add("@Groupe_avantage_id", SqlDbType.Int).Value = _groupeAvantageID
                cmdCalculerRemunGlobale.Parameters.Add("@Sous_DossierID", SqlDbType.Int).Value = _SousDossierID

                cmdCalculerRemunGlobale.ExecuteScalar()

            End Using
            cn.Close()
        End Using

    End Sub

End Class
