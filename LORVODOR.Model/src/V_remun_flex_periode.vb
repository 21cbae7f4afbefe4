''' <summary>
''' Read-only view over its base, which supplies Fill. The screens only read it through GetData,
''' so Insert, Update and Delete are refused.
''' </summary>
Public Class V_remun_flex_periode
    Inherits Base.V_remun_flex_periode_Base

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

    Public Overrides Sub Insert(ByVal newElement As Data.Entites.V_remun_flex_periodeDataSet.V_remun_flex_periodeRow)
        Throw New NotSupportedException()
    End Sub

    Public Overrides Sub Update(ByVal updatedElement As Data.Entites.V_remun_flex_periodeDataSet.V_remun_flex_periodeRow)
        Throw New NotSupportedException()
    End Sub

    Public Overrides Sub Delete(ByVal elementKey As Integer)
        Throw New NotSupportedException()
    End Sub

End Class
