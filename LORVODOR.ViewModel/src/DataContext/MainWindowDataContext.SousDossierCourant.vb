Imports LORVODOR.Data.Entites
Imports LORVODOR.ViewModel.Enums

Namespace DataContext
    Partial Public Class MainWindowDataContext

        ''' <summary>
        ''' Sous-dossier courant du dossier chargé : celui de l'événement en cours s'il y en a un, sinon le
        ''' sous-dossier ouvert (sans date effective) le plus récent hors événement, sinon le dernier fermé.
        ''' Fixe aussi SousDossierMaintienCourant : le maintien de l'événement, ou le courant s'il est un maintien.
        ''' </summary>
        Private Function IdentifierDossierCourant() As Sous_dossierDataSet.Sous_dossierRow
            If Me.DossiersID <= 0 Then Return Nothing
            Dim sousDossiers As Sous_dossierDataSet.Sous_dossierDataTable = New Model.Sous_dossier(Me.DossiersID).GetData(New Sous_dossierCritere With {.DossierID = Me.DossiersID})
            Dim courant As Sous_dossierDataSet.Sous_dossierRow = Nothing

            If Me._evenementEnCours IsNot Nothing Then
                courant = sousDossiers.FirstOrDefault(Function(sd) sd.Sous_dossierID = Me._evenementEnCours.SousDossierID)
                Me.SousDossierMaintienCourant = sousDossiers.FirstOrDefault(Function(sd) sd.Sous_dossierID = Me._evenementEnCours.SousDossierMaintienID)
            End If
            If courant Is Nothing Then
                courant = sousDossiers.Where(Function(sd) sd.Issdoss_date_effectiveNull AndAlso (sd.Issdoss_typeNull OrElse Not sd.sdoss_type.StartsWith("V"))) _
                                      .OrderByDescending(Function(sd) sd.Sous_dossierID).FirstOrDefault()
            End If
            If courant Is Nothing Then courant = Model.Sous_dossier.ChoisirSousDossierPrecedent(sousDossiers)

            If Me._evenementEnCours Is Nothing AndAlso courant IsNot Nothing AndAlso Not courant.Issdoss_typeNull AndAlso TypeSousDossier.EstDossierMaintient(courant.sdoss_type) Then
                Me.SousDossierMaintienCourant = courant
            End If
            Return courant
        End Function

    End Class
End Namespace
