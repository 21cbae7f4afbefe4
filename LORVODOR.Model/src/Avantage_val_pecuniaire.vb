' Follows the same pattern as Autre_conge, for pecuniary-value benefits. Base insert, update and
' delete are each followed by the dbo.calc_remun_glob recalculation for the benefit group and
' sub-dossier set in the constructor. Here, however, the automatic call can be switched off, and
' the recalculation is public.
Imports LORVODOR.Data.Entites

Public Class Avantage_val_pecuniaire
    Inherits LORVODOR.Model.Base.Avantage_val_pecuniaire_Base

    Private _groupeAvantageId As Integer
    ''' <summary>
    ''' Defaults to True; setting it to False lets a caller make several changes without a
    ''' recalculation after each, then call CalculerRemunGlobale once.
    ''' </summary>
    Public Property EstCalculRemunGlobalAutomatique As Boolean = True
    Private _sousDossierId As Integer

    Public Sub New(ByVal dossierID As Integer, ByVal groupeAvantageId As Integer, sousDossierID As Integer)
        MyBase.New(dossierId)
        _groupeAvantageId = groupeAvantageId
        _sousDossierId = sousDossierId
    End Sub

    Public Overrides Sub Insert(ByVal newElement As Avantage_val_pecuniaireDataSet.Avantage_val_pecuniaireRow)
        MyBase.Insert(newElement)
        If (EstCalculRemunGlobalAutomatique) Then
            CalculerRemunGlobale()
        End If
    End Sub

    Public Overrides Sub Update(ByVal updatedElement As Avantage_val_pecuniaireDataSet.Avantage_val_pecuniaireRow)
        MyBase.Update(updatedElement)
        If (EstCalculRemunGlobalAutomatique) Then
            CalculerRemunGlobale()
        End If

    End Sub

    Public Overrides Sub Delete(ByVal elementKey As Integer)
        MyBase.Delete(elementKey)
        If (EstCalculRemunGlobalAutomatique) Then
            CalculerRemunGlobale()
        End If

    End Sub

    ''' <summary>
    ''' Public so it can be run on demand when the automatic flag is off; it uses only the
    ''' constructor IDs, never the data of a row.
    ''' </summary>
    Public Sub CalculerRemunGlobale()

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
