' Moves the previous version's folders into the new layout in two guarded passes: the Documents
' tree when its old Rapports_Affichage folder exists, then the common application data folder when
' it exists. Each pass copies, deletes the old folder, then leaves a LisezMoi.txt naming the new
' location.
Imports LORVODOR.Utilitaires.Fichiers
Imports System.IO
Public Class UtilitaireInstallation
       Public Shared Sub MigrerDossiers()

           'Migration de l'ancien répertoire des documents vers le nouveau sous-répertoire du dossier Mes Documents
           If Directory.Exists(RepertoiresLORVODOR.Rapports_AffichageAncienneVersion) Then
               RepertoiresLORVODOR.CopierDossier(RepertoiresLORVODOR.RacineDocumentsAncienneVersion, Path.Combine(RepertoiresLORVODOR.RacineCopieDocuments))

               ' Files already at the destination are kept, because CopierFichier skips existing
               ' names.
               RepertoiresLORVODOR.CopierDossier(RepertoiresLORVODOR.Rapports_AffichageAncienneVersion, Path.Combine(RepertoiresLORVODOR.Rapports_Affichage))

               ' Deletion must follow the copies. The next call recreates the folder through
               ' ValiderDossier to hold the note.
               RepertoiresLORVODOR.SupprimerDossier(RepertoiresLORVODOR.RacineDocumentsAncienneVersion)

               RepertoiresLORVODOR.CreerFichierInformation(RepertoiresLORVODOR.RacineDocumentsAncienneVersion, Path.Combine(RepertoiresLORVODOR.RacineCopieDocuments))

           End If

           'Migration des fichiers commun de l'ancienne structure vers la nouvelle structure
           If Directory.Exists(RepertoiresLORVODOR.RacineCommunAppDataAncienneVersion) Then
               RepertoiresLORVODOR.CopierDossier(RepertoiresLORVODOR.RacineCommunAppDataAncienneVersion, RepertoiresLORVODOR.RacineCommunAppData)

               RepertoiresLORVODOR.SupprimerDossier(RepertoiresLORVODOR.RacineCommunAppDataAncienneVersion)

               RepertoiresLORVODOR.CreerFichierInformation(RepertoiresLORVODOR.RacineCommunAppDataAncienneVersion, RepertoiresLORVODOR.RacineCommunAppData)
           End If
           
	End Sub
End Class
