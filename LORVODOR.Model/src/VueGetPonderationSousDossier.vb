''' <summary>
''' Concrete type over VueGetPonderationSousDossier_Base, bound to the file given here. It adds no members of its own.
''' </summary>
Public Class VueGetPonderationSousDossier
    Inherits Base.VueGetPonderationSousDossier_Base

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

End Class
