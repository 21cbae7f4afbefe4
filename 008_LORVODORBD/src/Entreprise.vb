Public Class Entreprise
    Inherits Base.BDBase

    Private _nomBaseDeDonnes As String

    Protected Overrides ReadOnly Property Catalog() As String
        Get
            Return NomBaseDeDonnes
        End Get
    End Property

    Public Sub New()

    End Sub

    Public Sub New(dossierID As Integer)
        MyClass.New()
        Me.DossierID = dossierID
    End Sub

    Public ReadOnly Property NomBaseDeDonnes As String
        Get
            ' Cached after the first lookup; changing DossierID later does not refresh it, and
            ' an empty answer is queried again.
            If String.IsNullOrEmpty(_nomBaseDeDonnes) Then
                Dim mainBd As New Main()
                _nomBaseDeDonnes = mainBd.GetDossierNomBd(Me.DossierID)
            End If

            Return _nomBaseDeDonnes
        End Get
    End Property
End Class
