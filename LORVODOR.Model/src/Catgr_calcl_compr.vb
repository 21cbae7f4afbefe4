' Relies entirely on the inherited data access, with a constructor that only forwards the dossier
' identifier.
Imports LORVODOR.Data.Entites
Imports LORVODOR.BD
Imports LORVODOR.Utilitaires
Imports System.Data.SqlClient

Public Class Catgr_calcl_compr
    Inherits LORVODOR.Model.Base.Catgr_calcl_compr_Base

#Region " Constructors "

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

#End Region

End Class
