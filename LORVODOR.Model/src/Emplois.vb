' Extends the inherited job data access in two ways. An insert also asks the database for a job
' number and writes it back into the inserted row. A count query returns the number of unassigned
' jobs, optionally limited to one sub-dossier.
Imports LORVODOR.Data.Entites
Imports LORVODOR.BD
Imports LORVODOR.Utilitaires
Imports System.Data.SqlClient

Public Class Emplois
    Inherits LORVODOR.Model.Base.Emplois_Base

#Region " Constructors "

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

#End Region

#Region " Overrides "

    Public Overrides Sub Insert(ByVal newElement As LORVODOR.Data.Entites.EmploisDataSet.EmploisRow)
        ' The base insert must run first so that newElement.empl_id holds the key the numbering
        ' procedure needs.
        MyBase.Insert(newElement)

        Using Connection As SqlConnection = Connexion
            Connection.Open()
            Using Command As New SqlCommand("dbo.UpdateEmploisNum", Connection)
                Command.CommandType = CommandType.StoredProcedure
                Command.Parameters.Add("@empl_id", SqlDbType.Int).Value = newElement.empl_id

                ' The scalar returned by the procedure is stored in the caller's row, so the
                ' caller sees the assigned number without reloading.
                newElement.empl_Num = Command.ExecuteScalar()
            End Using
            Connection.Close()
        End Using

    End Sub

#End Region
#Region "Méthodes"
    Public Function GetNombreEmploisNonAssignes(ByVal criteria As EmploisCritere) As Integer
        ' Nothing for an Integer is simply 0.
        Dim result As Integer = Nothing

        Using Connection As SqlConnection = Connexion
            Connection.Open()
            Using Command As New SqlCommand("dbo.GetEmploisNombreNonAssignes", Connection)
                Command.CommandType = CommandType.StoredProcedure
                ' A missing sub-dossier becomes DBNull, leaving the procedure to decide how an
                ' absent filter is handled.
                Command.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = If(criteria.Sous_dossierID.HasValue, criteria.Sous_dossierID.Value, DBNull.Value)

                ' The scalar result is converted implicitly to Integer.
                result = Command.ExecuteScalar()
            End Using
            Connection.Close()
        End Using

        Return result
    End Function

#End Region
End Class
