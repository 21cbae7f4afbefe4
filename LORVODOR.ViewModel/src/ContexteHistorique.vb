Imports LORVODOR.Data.Entites
Imports LORVODOR.ViewModel.Enums

''' <summary>
''' Sous-dossier consulté dans l'historique (ou courant, pour les pages Rapports et Affichage) et l'état qui en
''' découle pour le choix des rapports.
''' </summary>
Public Class ContexteHistorique

    Public Sub New(ByVal sousDossier As Sous_dossierDataSet.Sous_dossierRow)
        Me.SousDossier = sousDossier
    End Sub

    Public ReadOnly Property SousDossier As Sous_dossierDataSet.Sous_dossierRow

    ''' <summary>
    ''' M{n}NA : CD; M{n}A : CA; EA, ENA, EA1 ... : CB; tout autre type (événement) : AU.
    ''' </summary>
    Public ReadOnly Property EtatApplication As EnumEtatApplication
        Get
            If TypeSousDossier.EstDossierMaintientNouvelleAffichage(SousDossier.sdoss_type) Then
                Return EnumEtatApplication.CD
            ElseIf TypeSousDossier.EstDossierMaintient(SousDossier.sdoss_type) Then
                Return EnumEtatApplication.CA
            ElseIf SousDossier.sdoss_type.StartsWith("E") Then
                Return EnumEtatApplication.CB
            End If
            Return EnumEtatApplication.AU
        End Get
    End Property
End Class
