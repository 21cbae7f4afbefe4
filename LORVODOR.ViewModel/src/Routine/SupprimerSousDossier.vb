Imports LORVODOR.BD
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model
Imports LORVODOR.Model.Base
Imports LORVODOR.Utilitaires
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.ViewModel.Routine.Base

Namespace Routine

    ''' <summary>
    ''' Deletes the current maintenance sub-file with its events, clears the effective date of the
    ''' chronologically previous sub-file so it becomes current again, then returns to the opening
    ''' step.
    ''' </summary>
    Public Class SupprimerSousDossier
        Inherits Routine_Base

#Region "Constructeurs"

        ''' <summary>
        ''' Constructeur de Class
        ''' </summary>
        ''' <param name="MainWindowDataContext">Le DataContext contenant les informations pour la supression de sous-dossier</param>
        Public Sub New(ByVal mainWindowDataContext As MainWindowDataContext)
            MyBase.New(mainWindowDataContext)

        End Sub

#End Region

#Region "Méthodes d'instance"

        ''' <summary>
        ''' Exécute la routine
        ''' </summary>
        Public Overrides Sub Executer()
            Try
                Dim sousdossierDAO As Sous_dossier = New Sous_dossier(MainWindowDataContext.DossiersID)
                'Recupertaion du sous-dossier précédent chronologiquement
                Dim criteres As New Sous_dossierCritere()
                criteres.DossierID = MainWindowDataContext.DossiersID
                ' This previous sub-file is the one updated and whose display history is cleared
                ' further down.
                Dim sousDossier As Sous_dossierDataSet.Sous_dossierRow = sousdossierDAO.GetSousDossierPrecedent(criteres)

                'Determine le sousdossier a supprimer
                Dim sousdossierSupprimerID As Integer = MainWindowDataContext.SousDossierID
                ' A current maintenance sub-file, when set, is deleted instead of SousDossierID.
                If (MainWindowDataContext.SousDossierMaintienCourantID.HasValue) Then
                    sousdossierSupprimerID = MainWindowDataContext.SousDossierMaintienCourantID.Value
                End If

                'Met la date effective a null avant delete
                sousDossier.Setsdoss_date_effectiveNull()

                'Recupertaion des evenements du sous-dossier a supprimer
                Dim serviceGestionEvenement As IServiceGestionEvenement = New ServiceGestionEvenement(MainWindowDataContext.DossiersID)
                ' The events are collected before the delete, while the sub-file still exists.
                Dim listeEvenementSousDossierSupprimer As List(Of Evenement) = serviceGestionEvenement.ObtenirListeEvenement(New IntrantObtenirListeEvenement With {.SousDossierMaintienID = sousdossierSupprimerID}).ListeEvenements

                'Suppression du sous-dossier
                sousdossierDAO.Delete(sousdossierSupprimerID)

                'Suppression des evenements du sous-dossier a supprimer
                If (listeEvenementSousDossierSupprimer IsNot Nothing AndAlso listeEvenementSousDossierSupprimer.Any) Then
                    For Each evenement As Evenement In listeEvenementSousDossierSupprimer
                        ' Each event is removed by deleting the sub-file row its SousDossierID
                        ' points to.
                        sousdossierDAO.Delete(evenement.SousDossierID)
                    Next
                End If

                ' Saved only after the deletes, so the cleared effective date is stored once the
                ' deleted rows are gone.
                sousdossierDAO.Update(sousDossier)

                Dim historiqueAffichageDAO As Historique_Affichage = New Historique_Affichage(MainWindowDataContext.DossiersID)
                historiqueAffichageDAO.DeleteBySousDossierID(sousDossier.Sous_dossierID)

                SetResultat(ResultatOperation.ResultatEnum.Success)

            Catch ex As Exception
                Throw ex
            End Try

        End Sub

        ''' <summary>
        ''' Finalise la routine.
        ''' </summary>
        Public Overrides Sub Finaliser()
            ' Reloaded before navigating so the opening step shows the reopened sub-file.
            MainWindowDataContext.RechargerDossier()
            MainWindowDataContext.NaviguerAEtapeOuverture()
        End Sub

#End Region

#Region "Propriétés"

        ''' <summary>
        ''' Obtient la description du traitement complété.
        ''' </summary>
        Public Overrides ReadOnly Property TraitementCompleteDescription As String
            Get
                Return MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-330000")
            End Get
        End Property

        ''' <summary>
        ''' Obtient la description du traitement à exécuter.
        ''' </summary>
        Public Overrides ReadOnly Property TraitementDescription As String
            Get
                Return MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-940000")
            End Get
        End Property

#End Region

    End Class

End Namespace
