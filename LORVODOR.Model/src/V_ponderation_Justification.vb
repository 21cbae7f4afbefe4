''' <summary>
''' Read-only view of the sub-factor weightings with their titles and recommended bounds. Its base
''' has no dossier constructor, so the dossier is set here. Insert, Update and Delete are refused.
''' </summary>
Public Class V_ponderation_Justification
    Inherits Base.V_ponderation_Justification_Base

    Public Sub New(ByVal dossierID As Integer)
        Me.DossierID = dossierID
    End Sub

    Public Overrides Sub Insert(ByVal newElement As Data.Entites.V_ponderation_JustificationDataSet.V_ponderation_JustificationRow)
        Throw New NotSupportedException()
    End Sub

    Public Overrides Sub Update(ByVal updatedElement As Data.Entites.V_ponderation_JustificationDataSet.V_ponderation_JustificationRow)
        Throw New NotSupportedException()
    End Sub

    Public Overrides Sub Delete(ByVal elementKey As Integer)
        Throw New NotSupportedException()
    End Sub

End Class
