''' <summary>
''' Read-only view over its base, which supplies Fill. The screens only read it through GetData,
''' so Insert, Update and Delete are refused.
''' </summary>
Public Class V_periode_hrs_norm_renum
    Inherits Base.V_periode_hrs_norm_renum_Base

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

    Public Overrides Sub Insert(ByVal newElement As Data.Entites.V_periode_hrs_norm_renumDataSet.V_periode_hrs_norm_renumRow)
        Throw New NotSupportedException()
    End Sub

    Public Overrides Sub Update(ByVal updatedElement As Data.Entites.V_periode_hrs_norm_renumDataSet.V_periode_hrs_norm_renumRow)
        Throw New NotSupportedException()
    End Sub

    Public Overrides Sub Delete(ByVal elementKey As Integer)
        Throw New NotSupportedException()
    End Sub

End Class
