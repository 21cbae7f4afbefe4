' Packs the open folder into one archive: a database backup, the folder row as XML, the
' application version and each stored display report PDF that still exists on disk. Chemin and
' NomFichier must be set before Executer. The three working files go to the temporary folder and
' to Chemin and are deleted once they are zipped. Finaliser then clears the open folder ID.
Imports System.IO
Imports LORVODOR.Data.Entites
Imports LORVODOR.Utilitaires
Imports LORVODOR.ViewModel.Enums

Namespace Routine
Public Class ExporterDossier
    Inherits Base.OperationFichier_Base

    Public Sub New(ByVal mainWindowDataContext As DataContext.MainWindowDataContext)
        MyBase.New(mainWindowDataContext)
    End Sub

    Public Overrides Sub Executer()
        Dim BD = New Utilitaires.BD()
        ' The backup is named after the folder's database, so a database named ABC gives ABC.bak
        ' in the temporary folder.
        Dim dossierbak = System.IO.Path.Combine(Fichiers.RepertoiresLORVODOR.Tempo, String.Format("{0}.bak", MainWindowDataContext.Dossier.doss_Nom_BD))
        Dim fichierXML = System.IO.Path.Combine(Me.Chemin, "dossier.xml")
        Dim fichierversion = System.IO.Path.Combine(Me.Chemin, "Version")
        Dim fichierZIP = Path.Combine(Me.Chemin, Me.NomFichier)

        ''-----------------------------------------------------------------------------
        ''--BD
        BD.BackupDB(MainWindowDataContext.Dossier.doss_Nom_BD, dossierbak)

        Dim DossiersTable As New DossiersDataSet.DossiersDataTable
        ' ImportRow copies the row into a fresh table, because a DataRow can belong to only one
        ' table, so only this one row is written to the XML.
        DossiersTable.ImportRow(MainWindowDataContext.Dossier)
        DossiersTable.WriteXml(Path.Combine(Me.Chemin, "dossier.xml"))

        ' %% Ecrire version application dans fichier texte
        File.WriteAllText(fichierversion, MainWindowDataContext.Version)

        ''-----------------------------------------------------------------------------
        ''--Zip
        Zip.AjouterFichier(dossierbak, fichierZIP)
        Zip.AjouterFichier(fichierversion, fichierZIP)
        Zip.AjouterFichier(fichierXML, fichierZIP)

        ''-----------------------------------------------------------------------------
        ''--Ajout des rapports au dossier
        Dim Hist_affich = New Model.Historique_Affichage(MainWindowDataContext.DossiersID)
        Dim Affichage_tbl = Hist_affich.GetData(New Historique_AffichageCritere())
        For Each aff_row In Affichage_tbl
            Dim destinationFileName As String = System.IO.Path.Combine(Utilitaires.Fichiers.RepertoiresLORVODOR.Rapports_Affichage, aff_row.histo_nom_pdf_rap_affich)
            ' History rows whose PDF is no longer in the reports folder are skipped instead of
            ' failing the export.
            If (System.IO.File.Exists(destinationFileName)) Then
                Zip.AjouterFichier(destinationFileName, fichierZIP)
            End If
        Next

        ''-----------------------------------------------------------------------------
        ''--Delete tempo File
        File.Delete(dossierbak)
        ' The archive at Chemin keeps its copies; only the loose working files are removed.
        File.Delete(fichierversion)
        File.Delete(fichierXML)

        SetResultat(ResultatOperation.ResultatEnum.SuccesAvecNavigationDossier)
    End Sub

    Public Overrides Sub Finaliser()
        ' A context ID of 0 leaves no folder open after the export.
        MainWindowDataContext.DossiersID = 0
    End Sub

    Public Overrides ReadOnly Property TraitementCompleteDescription As String
        Get
            Return MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-060000")
        End Get
    End Property

    Public Overrides ReadOnly Property TraitementDescription As String
        Get
            Return MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-930000")
        End Get
    End Property

    Public Shared ReadOnly Property RepertoireInitial As String
        Get
            Return LORVODOR.Utilitaires.Fichiers.RepertoiresLORVODOR.Export
        End Get
    End Property
End Class


End Namespace
