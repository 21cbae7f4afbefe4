' Wraps the inherited flexible remuneration period data access so that every insert, update and
' delete is followed by a global remuneration recalculation. The sub-dossier is fixed at
' construction. The benefit group sits behind a public read-write property, so it can be changed
' between writes, and each recalculation targets whichever group is current at that moment.
Imports LORVODOR.Data.Entites
Imports LORVODOR.BD
Imports LORVODOR.Utilitaires
Imports System.Data.SqlClient

Public Class Remun_flex_periode
    Inherits LORVODOR.Model.Base.Remun_flex_periode_Base
    Private _GroupeAvantageId As Integer
    ''' <summary>
    ''' Set only in the constructor; unlike the group, it has no property and cannot be changed
    ''' afterwards.
    ''' </summary>
    Private _sousDossierId As Integer

#Region "Propriétées"
    ''' <summary>
    ''' Callers may reassign this after construction; every later recalculation uses the current
    ''' value.
    ''' </summary>
    Public Property GroupeAvantageId() As Integer
        Get
            Return _GroupeAvantageId
        End Get
        Set(ByVal value As Integer)
            _GroupeAvantageId = value
        End Set
    End Property


#End Region

#Region " Constructors "

    Public Sub New(ByVal dossierID As Integer, ByVal groupeAvantageId As Integer, ByVal sousDossierID As Integer)
        MyBase.New(dossierID)
        ' Assigned through the property setter, which stores it in _GroupeAvantageId.
        Me.GroupeAvantageId = groupeAvantageId
        _sousDossierId = sousDossierID

    End Sub

#End Region

#Region " Overrides "

    Public Overrides Sub Insert(ByVal newElement As LORVODOR.Data.Entites.Remun_flex_periodeDataSet.Remun_flex_periodeRow)
        ' The row is written before recalculating so the procedure includes it.
        MyBase.Insert(newElement)
        CalculerRemunGlobale()

    End Sub

    Public Overrides Sub Update(ByVal updatedElement As LORVODOR.Data.Entites.Remun_flex_periodeDataSet.Remun_flex_periodeRow)
        MyBase.Update(updatedElement)
        CalculerRemunGlobale()
    End Sub

    Public Overrides Sub Delete(ByVal elementKey As Integer)
        MyBase.Delete(elementKey)
        ' Recalculation follows the delete so totals no longer count the removed period.
        CalculerRemunGlobale()
    End Sub

#End Region
#Region "Methodes"
    Private Sub CalculerRemunGlobale()
        Using Connection As SqlConnection = Connexion
            Connection.Open()
            Using Command As New SqlCommand("dbo.calc_remun_glob", Connection)
                Command.CommandType = CommandType.StoredProcedure
                ' Read at call time, so changing GroupeAvantageId between writes changes which
                ' group is recalculated.
                Command.Parameters.Add("@Groupe_avantage_id", SqlDbType.Int).Value = Me.GroupeAvantageId
                Command.Parameters.Add("@Sous_DossierID", SqlDbType.Int).Value = _sousDossierId
                Command.ExecuteScalar()
            End Using
            Connection.Close()
        End Using
    End Sub
#End Region
End Class
