''' <summary>
''' Concrete type over V_categ_CalculDesVersements_Base, bound to the file given here. It adds no members of its own.
''' </summary>
Public Class V_categ_CalculDesVersements
    Inherits Base.V_categ_CalculDesVersements_Base

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

End Class
