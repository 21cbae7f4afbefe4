''' <summary>
''' Concrete type over V_categ_eval_point_Base, bound to the file given here. It adds no members of its own.
''' </summary>
Public Class V_categ_eval_point
    Inherits Base.V_categ_eval_point_Base

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

End Class
