''' <summary>
''' Concrete type over VueCategorieEmplois_Evaluation_JustificationCrossTab_Base, bound to the file given here. It adds no members of its own.
''' </summary>
Public Class VueCategorieEmplois_Evaluation_JustificationCrossTab
    Inherits Base.VueCategorieEmplois_Evaluation_JustificationCrossTab_Base

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

End Class
