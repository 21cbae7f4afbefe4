Imports LORVODOR.Data.Entites
Imports LORVODOR.BD
Imports LORVODOR.Utilitaires
Imports System.Data.SqlClient
''' <summary>
''' Any behaviour other than blocking writes is inherited from the base class, which is built with
''' the file ID.
''' </summary>
Public Class Critere_Justification
    Inherits LORVODOR.Model.Base.Critere_Justification_Base

#Region " Constructors "

    ''' <summary>
    ''' The file ID only goes to the base constructor; this class keeps no state of its own.
    ''' </summary>
    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

#End Region
    ''' <summary>
    ''' Criteria cannot be changed through this class. Delete, insert and update always throw
    ''' InvalidOperationException.
    ''' </summary>
    Public Overrides Sub Delete(ByVal elementKey As Integer)
        Throw New InvalidOperationException
    End Sub

    ''' <summary>
    ''' The exception is thrown before the row is touched, so nothing is written to the database.
    ''' </summary>
    Public Overrides Sub Insert(ByVal newElement As Data.Entites.Critere_JustificationDataSet.Critere_JustificationRow)
        Throw New InvalidOperationException
    End Sub

    Public Overrides Sub Update(ByVal updatedElement As Data.Entites.Critere_JustificationDataSet.Critere_JustificationRow)
        Throw New InvalidOperationException
    End Sub
End Class
