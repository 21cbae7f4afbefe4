Imports LORVODOR.Utilitaires
Imports LORVODOR.Utilitaires.SqlServer
Imports System.ComponentModel
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model

Namespace Routine
''' <summary>
''' Steps the current dossier back from its current sub-folder to the previous one. The current
''' sub-folder takes the previous sub-folder's type and, for EA2, its entered display data. The
''' previous sub-folder is then deleted.
''' </summary>
Public Class ReculerSousDossier
    Inherits Base.Routine_Base

    Public Sub New(mainWindowDataContext As DataContext.MainWindowDataContext)
        MyBase.New(mainWindowDataContext)
    End Sub

    Public Overrides Sub Executer()
        Try
            'Création de la variable pour le modèle Sous-dossier
            Dim m As New Sous_dossier(MainWindowDataContext.DossiersID)

            'Récupération du sous-dossier precedent 
            Dim dr As Sous_dossierDataSet.Sous_dossierRow = m.GetSousDossierPrecedent(New Sous_dossierCritere() With {.DossierID = MainWindowDataContext.DossiersID})

            'Si le type de sous-dossier actuel est EA2, on conserve toutes les 
            'données saisies à l’étape : Affichage des Avis de modification 
            'avant d’être revenu à l’étape précédente (2e étape de Maintien de l’équité). 
            If MainWindowDataContext.SousDossier.sdoss_type = "EA2" Then
                ' Each field is copied only when the previous row has a value. A null field leaves
                ' the current value unchanged.
                If dr.Issdoss_date_avis_affichNull = False Then
                    MainWindowDataContext.SousDossier.sdoss_date_avis_affich = dr.sdoss_date_avis_affich
                End If
                If dr.Issdoss_moyens_avis_affichNull = False Then
                    MainWindowDataContext.SousDossier.sdoss_moyens_avis_affich = dr.sdoss_moyens_avis_affich
                End If
                If dr.Issdoss_emis_avis_affichNull = False Then
                    MainWindowDataContext.SousDossier.sdoss_emis_avis_affich = dr.sdoss_emis_avis_affich
                End If
                If dr.Issdoss_date_affichNull = False Then
                    MainWindowDataContext.SousDossier.sdoss_date_affich = dr.sdoss_date_affich
                End If
                If dr.Issdoss_modif_nouv_affichNull = False Then
                    MainWindowDataContext.SousDossier.sdoss_modif_nouv_affich = dr.sdoss_modif_nouv_affich
                End If
                If dr.Issdoss_date_nouv_affichNull = False Then
                    MainWindowDataContext.SousDossier.sdoss_date_nouv_affich = dr.sdoss_date_nouv_affich
                End If
                If dr.Issdoss_precis_modif_nouv_affichNull = False Then
                    MainWindowDataContext.SousDossier.sdoss_precis_modif_nouv_affich = dr.sdoss_precis_modif_nouv_affich
                End If
                If dr.Issdoss_maintien_realise_parNull = False Then
                    MainWindowDataContext.SousDossier.sdoss_maintien_realise_par = dr.sdoss_maintien_realise_par
                End If
                If dr.Issdoss_description_affich_maintienNull = False Then
                    MainWindowDataContext.SousDossier.sdoss_description_affich_maintien = dr.sdoss_description_affich_maintien
                End If
                If dr.Issdoss_maintien_affich_listeNull = False Then
                    MainWindowDataContext.SousDossier.sdoss_maintien_affich_liste = dr.sdoss_maintien_affich_liste
                End If
                If dr.Issdoss_date_donneeNull = False Then
                    MainWindowDataContext.SousDossier.sdoss_date_donnee = dr.sdoss_date_donnee
                End If
                If dr.Issdoss_date_donnee_finNull = False Then
                    MainWindowDataContext.SousDossier.sdoss_date_donnee_fin = dr.sdoss_date_donnee_fin
                End If
                If dr.IsSdoss_modif_étapesNull = False Then
                    MainWindowDataContext.SousDossier.Sdoss_modif_étapes = dr.Sdoss_modif_étapes
                End If
                If dr.IsSdoss_precision_modif_etapeNull = False Then
                    MainWindowDataContext.SousDossier.Sdoss_precision_modif_etape = dr.Sdoss_precision_modif_etape
                End If
                If dr.IsSdoss_nbr_membre_comiteNull = False Then
                    MainWindowDataContext.SousDossier.Sdoss_nbr_membre_comite = dr.Sdoss_nbr_membre_comite
                End If
                If dr.Issdoss_comite_equite_salarialeNull = False Then
                    MainWindowDataContext.SousDossier.sdoss_comite_equite_salariale = dr.sdoss_comite_equite_salariale
                End If

                Dim c As New Comite(MainWindowDataContext.DossiersID)
                ' Committee assignments are moved from the previous sub-folder to the current one
                ' before the previous one is deleted.
                c.AssignerASousDossier(dr.Sous_dossierID, MainWindowDataContext.SousDossier.Sous_dossierID)
            End If

            'Suppression des données d'historique d'affichage
            Dim histoAffiche As New Historique_Affichage(MainWindowDataContext.DossiersID)
            ' The current sub-folder's display history is removed.
            histoAffiche.DeleteBySousDossierID(MainWindowDataContext.SousDossier.Sous_dossierID)

            'suppression des données de postes et d'événements
            MainWindowDataContext.SousDossier.sdoss_type = dr.sdoss_type

            Dim m_eventAction As IServiceGestionEvenement = New ServiceGestionEvenement(MainWindowDataContext.DossiersID)
            ' Events are listed by the previous sub-folder's id while that row still exists,
            ' before the Delete below.
            Dim listeEvenement As List(Of Evenement) = m_eventAction.ObtenirListeEvenement(New IntrantObtenirListeEvenement() With {.SousDossierMaintienID = dr.Sous_dossierID}).ListeEvenements

            'Suppression du sous-dossier choisie
            m.Delete(dr.Sous_dossierID)

            'Suppression des événements du sous-dossier antérieur
            If listeEvenement IsNot Nothing AndAlso listeEvenement.Any Then
                For Each elt As Evenement In listeEvenement
                    ' The sub-folder Delete is called with the SousDossierID of each listed event.
                    m.Delete(elt.SousDossierID)
                Next
            End If

            'Mise à jour du sous-dossier en cours
            m.Update(MainWindowDataContext.SousDossier)
            SetResultat(Enums.ResultatOperation.ResultatEnum.Success)

        Catch ex As Exception
            ' Any failure is rethrown to the caller.
            Throw ex
        End Try
    End Sub

    Public Overrides Sub Finaliser()
        ' The dossier is reloaded so the context reflects the deleted and updated sub-folders
        ' before navigation.
        MainWindowDataContext.RechargerDossier()
        MainWindowDataContext.NaviguerAEtapeOuverture()
    End Sub

    Public Overrides ReadOnly Property TraitementCompleteDescription() As String
        Get
            Return Me.MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-999999")
        End Get
    End Property

    Public Overrides ReadOnly Property TraitementDescription() As String
        Get
            Return Me.MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-940000")
        End Get
    End Property
End Class
End Namespace
