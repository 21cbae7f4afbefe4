''' <summary>
''' Reaches the database of one dossier, whose name is looked up once through Main and then reused
''' as the catalog for connections.
''' </summary>
Public Class Entreprise
    Inherits Base.BDBase

    Private _nomBaseDeDonnees As String

    Protected Overrides ReadOnly Property Catalog() As String
        Get
            Return NomBaseDeDonnees
        End Get
    End Property

    Public Sub New()

    End Sub

    Public Sub New(dossierID As Integer)
        MyClass.New()
        Me.DossierID = dossierID
    End Sub

    Public ReadOnly Property NomBaseDeDonnees As String
        Get
            ' DossierID must be set before the first read; an empty name from the lookup is not
            ' cached, so the next read queries again.
            If String.IsNullOrEmpty(_nomBaseDeDonnees) Then
                Dim mainBd As New Main()
                _nomBaseDeDonnees = mainBd.GetDossierNomBd(Me.DossierID)
            End If

            Return _nomBaseDeDonnees
        End Get
    End Property
End Class
