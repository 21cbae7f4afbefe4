''' <summary>
''' Concrete type over V_CategEvalJusti_Base (read-only view), bound to the file given here.
''' </summary>
Public Class V_CategEvalJusti
    Inherits Base.V_CategEvalJusti_Base

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

End Class
