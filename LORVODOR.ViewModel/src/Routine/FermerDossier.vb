' Closes a sub-folder in order. It logs the current state and duplicates the sub-folder, generates
' the current and new display reports and files them in the display history, then exports the
' whole folder as a timestamped backup. Because of this order, the exported archive already holds
' the report PDFs that were just recorded. Executer keeps the backup path for the completion
' message, and Finaliser reloads the folder at the first opening step.
Imports LORVODOR.Data.Entites
Imports LORVODOR.ViewModel.Enums

Namespace Routine
Public Class FermerDossier
    Inherits Base.Routine_Base

    Public Property SousDossier As Sous_dossierDataSet.Sous_dossierRow

    ''' <summary>
    ''' Used only to fill the completion message.
    ''' </summary>
    Private Property NomProcessusPrecedent As String
    Private Property CheminFichierSauvegarde As String

    Public Sub New(ByVal mainWindowDataContext As DataContext.MainWindowDataContext _
                   , sousDossier As Sous_dossierDataSet.Sous_dossierRow _
                   , ByVal nomProcessusPrecedent As String)
        MyBase.New(mainWindowDataContext)
        _sousDossier = sousDossier
        Me.NomProcessusPrecedent = nomProcessusPrecedent
    End Sub


    Public Overrides Sub Executer()
        ''----------------------------------------------------------------------------------
        ''--Créer Sous dossier
        Dim Sous_dossiers As New Model.Sous_dossier(MainWindowDataContext.DossiersID)
        ' Logging and duplication both take the ID of the sub-folder being closed; the reports
        ' below are built from that original row, not from the duplicate.
        Sous_dossiers.JournaliserAvecDossierPrecedent(SousDossier.Sous_dossierID)
        Dim sdossier As Sous_dossierDataSet.Sous_dossierRow = Sous_dossiers.DupliquerSousDossier(SousDossier.Sous_dossierID)
        Dim ListeRapportsToGenerer As New List(Of Data.Entites.LORVODOR3.x.xml.Rapport)

        ''------------------------------------------------------------------------------------
        ''Génère le rapport de l'affichage actuel
        Dim AffichageMaitre As New AffichageViewModel(MainWindowDataContext)
        ListeRapportsToGenerer.Add(AffichageMaitre.GetRapportDefAffichage(SousDossier, MainWindowDataContext.ConfigXML))
        ListeRapportsToGenerer.Add(AffichageMaitre.GetRapportDefNouvelAffichage(SousDossier, MainWindowDataContext.ConfigXML))

        Dim AffichageRapportRoutine As New GenererRapport(MainWindowDataContext)
        AffichageRapportRoutine.SousDossierID = SousDossier.Sous_dossierID
        AffichageRapportRoutine.ListeRapport = ListeRapportsToGenerer.ToArray()
        ' Combination is not allowed for these two reports; the results are read back from
        ' RapportGeneres, keyed by report ID.
        AffichageRapportRoutine.EstCombinaisonPermise = False
        Dim GenereRapport As GenererRapport = AffichageRapportRoutine
        GenereRapport.Executer()

        '' Rattachement des rapports au dossier
        Dim Affichage = New Model.Historique_Affichage(MainWindowDataContext.DossiersID)
        Dim destinationFileName As String

        Dim NewAffichage_row As Historique_AffichageDataSet.Historique_AffichageRow


        For Each key As String In AffichageRapportRoutine.RapportGeneres.Keys
            destinationFileName = System.IO.Path.Combine(Utilitaires.Fichiers.RepertoiresLORVODOR.Rapports_Affichage, IO.Path.GetFileName(AffichageRapportRoutine.RapportGeneres(key)))
            ' File.Copy without overwrite throws if a PDF with the same name is already in the
            ' reports folder, which stops the loop before that report's history row is inserted.
            System.IO.File.Copy(AffichageRapportRoutine.RapportGeneres(key), destinationFileName)

            ''-----------------------------------------------------------------------------
            ''-- Insert Rapports dans la BD
            NewAffichage_row = New Historique_AffichageDataSet.Historique_AffichageDataTable().NewHistorique_AffichageRow()
            NewAffichage_row.histo_date_prod_rap_affich = Date.Now()
            NewAffichage_row.histo_nom_pdf_rap_affich = System.IO.Path.GetFileName(destinationFileName)
            ' History rows point at the original sub-folder and store only the file name, which
            ' ExporterDossier later joins to the reports folder.
            NewAffichage_row.rapportID = key
            NewAffichage_row.sous_dossier_ID = Me.SousDossier.Sous_dossierID
            Affichage.Insert(NewAffichage_row)
        Next

        ''-----------------------------------------------------------------------------
        ''--Sauvegarde
        Using exportdossier As New ExporterDossier(Me.MainWindowDataContext)
            exportdossier.AfficherDialogueFin = False
            ' Backups go to the fixed backup folder, and the full path is kept before the export
            ' so the completion message can show it.
            exportdossier.Chemin = Utilitaires.Fichiers.RepertoiresLORVODOR.Sauvegarde
            ' The name is the sub-file type, a space, a timestamp whose time part reads like
            ' 14h05m09s, then ".lorvodor".
            exportdossier.NomFichier = String.Concat(Me.SousDossier.sdoss_type, " ", System.DateTime.Now.ToString("yyyy-MM-dd-HH\hmm\mss\s"), ".lorvodor")
            Me.CheminFichierSauvegarde = IO.Path.Combine(exportdossier.Chemin, exportdossier.NomFichier)

            exportdossier.Executer()
        End Using

        SetResultat(ResultatOperation.ResultatEnum.SuccesAvecNavigationOuverture)
    End Sub

    Public Overrides Sub Finaliser()
        MainWindowDataContext.RechargerDossier(MainWindowDataContext.IDPremiereEtapeOuverture)
    End Sub


    Public Overrides ReadOnly Property TraitementCompleteDescription As String
        Get
            ' The message's format arguments are filled in order with the previous process name, a
            ' line break and the backup path, which stays unset until Executer has run.
            Return String.Format(MainWindowDataContext.GetDomaineValeurMessageCommun("AFF-020000"), NomProcessusPrecedent, ControlChars.NewLine, CheminFichierSauvegarde)
        End Get
    End Property

    Public Overrides ReadOnly Property TraitementDescription As String
        Get
            Return MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-999997")
        End Get
    End Property
End Class
End Namespace
