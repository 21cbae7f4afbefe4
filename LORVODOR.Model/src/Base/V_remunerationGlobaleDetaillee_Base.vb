' Binds ServiceBase to this view's dataset, table, row, criteria and Integer key types. The
' constructor only forwards dossierID to the base.
Namespace Base
Public MustInherit Class V_remunerationGlobaleDetaillee_Base
    Inherits ServiceBase(Of Data.Entites.V_remunerationGlobaleDetailleeDataSet, Data.Entites.V_remunerationGlobaleDetailleeDataSet.V_remunerationGlobaleDetailleeDataTable, Data.Entites.V_remunerationGlobaleDetailleeDataSet.V_remunerationGlobaleDetailleeRow, Data.Entites.V_remunerationGlobaleDetailleeCritere, Integer, BD.Entreprise)

    Public Sub New(dossierID As Integer)
        MyBase.New(dossierID)
    End Sub
End Class
End Namespace
