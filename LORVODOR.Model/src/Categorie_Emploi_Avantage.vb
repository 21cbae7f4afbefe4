' Adds nothing to the inherited per-dossier data access beyond a constructor that forwards the
' dossier identifier to the base.
Imports LORVODOR.Data.Entites
Imports LORVODOR.BD
Imports LORVODOR.Utilitaires
Imports System.Data.SqlClient

Public Class Categorie_Emploi_Avantage
    Inherits LORVODOR.Model.Base.Categorie_Emploi_Avantage_Base

#Region " Constructors "

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

#End Region

End Class
