''' <summary>
''' Read-only view over its base, which supplies Fill. The screens only read it through GetData,
''' so Insert, Update and Delete are refused.
''' </summary>
Public Class V_sous_type_avantage
    Inherits Base.V_sous_type_avantage_Base

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

    Public Overrides Sub Insert(ByVal newElement As Data.Entites.V_sous_type_avantageDataSet.V_sous_type_avantageRow)
        Throw New NotSupportedException()
    End Sub

    Public Overrides Sub Update(ByVal updatedElement As Data.Entites.V_sous_type_avantageDataSet.V_sous_type_avantageRow)
        Throw New NotSupportedException()
    End Sub

    Public Overrides Sub Delete(ByVal elementKey As Integer)
        Throw New NotSupportedException()
    End Sub

End Class
